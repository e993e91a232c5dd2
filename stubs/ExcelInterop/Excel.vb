' STAND-IN: MS Excel's application object (Excel can't be had here), with only the members the
' code calls. A workbook is a grid of cell values: SaveAs writes it as a CSV file (";"-separated,
' the German Excel default; each cell as it shows), Workbooks.Open reads one back, and making the application visible
' saves each unsaved workbook under %TEMP%\Excel\ so that the user can open what was exported.
' CreateObject("Excel.Application") finds it by its ProgId under Mono.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application

        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Workbooks.Active
            End Get
        End Property

        ''' <summary>The active workbook's sheet; Nothing while no workbook is open.</summary>
        Public ReadOnly Property ActiveSheet As Object
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, ActiveWorkbook.ActiveSheet)
            End Get
        End Property

        ''' <summary>The active workbook's sheet; a workbook holds one, so any index gives it.</summary>
        Public ReadOnly Property Worksheets(ByVal Index As Object) As Worksheet
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, ActiveWorkbook.Worksheets(Index))
            End Get
        End Property

        Private m_Visible As Boolean
        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                m_Visible = value
                If value Then
                    For Each wb As Workbook In Workbooks.List
                        If wb.FullName Is Nothing Then
                            Dim dir As String = Path.Combine(Path.GetTempPath(), "Excel")
                            Directory.CreateDirectory(dir)
                            wb.SaveAs(Path.Combine(dir, "Mappe" & (Workbooks.List.IndexOf(wb) + 1) & "_" & Date.Now.ToString("yyyyMMddHHmmss") & ".csv"))
                        End If
                    Next
                End If
            End Set
        End Property

        ''' <summary>Closes every workbook; unsaved ones are dropped.</summary>
        Public Sub Quit()
            Workbooks.List.Clear()
            Workbooks.Active = Nothing
        End Sub

    End Class

    Public Class Workbooks
        Friend ReadOnly List As New List(Of Workbook)
        Friend Active As Workbook

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Add() As Workbook
            Active = New Workbook With {.Owner = Me}
            List.Add(Active)
            Return Active
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Dim wb As Workbook = Add()
            Dim r As Integer = 1
            For Each line As String In File.ReadAllLines(Filename)
                Dim c As Integer = 1
                For Each v As String In line.Split(";"c)
                    If v <> "" Then wb.Sheet.Values(Tuple.Create(r, c)) = v.Trim(""""c).Replace("""""", """")
                    c += 1
                Next
                r += 1
            Next
            wb.FullName = Filename
            wb.Sheet.Name = Path.GetFileNameWithoutExtension(Filename)
            Return wb
        End Function

        ''' <summary>Closes every workbook without saving.</summary>
        Public Sub Close()
            List.Clear()
            Active = Nothing
        End Sub
    End Class

    Public Class Workbook
        Friend ReadOnly Sheet As New Worksheet
        Friend Owner As Workbooks
        Public Property FullName As String

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Sheet)
            End Get
        End Property

        ''' <summary>Takes the workbook out of the application's list without saving it.</summary>
        Public Sub Close()
            Owner.List.Remove(Me)
            If Owner.Active Is Me Then Owner.Active = Owner.List.LastOrDefault()
        End Sub

        ''' <summary>Saves first to its file when SaveChanges is True and it has one.</summary>
        Public Sub Close(ByVal SaveChanges As Object)
            If CBool(SaveChanges) AndAlso FullName IsNot Nothing Then SaveAs(FullName)
            Close()
        End Sub

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return Sheet
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As String)
            Dim rows As Integer = 0, cols As Integer = 0
            For Each k In Sheet.Values.Keys
                rows = Math.Max(rows, k.Item1) : cols = Math.Max(cols, k.Item2)
            Next
            Using w As New StreamWriter(Filename, False, System.Text.Encoding.UTF8)
                For r As Integer = 1 To rows
                    Dim cells As New List(Of String)
                    For c As Integer = 1 To cols
                        Dim s As String = New Range(Sheet, r, c).Text
                        If s.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                        cells.Add(s)
                    Next
                    w.WriteLine(String.Join(";", cells))
                Next
            End Using
            FullName = Filename
        End Sub
    End Class

    ''' <summary>A workbook's sheets: Worksheets(Index) gives one, For Each goes through them.</summary>
    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly m_Sheet As Worksheet

        Friend Sub New(ByVal Sheet As Worksheet)
            m_Sheet = Sheet
        End Sub

        ''' <summary>A workbook holds one sheet: any index gives it.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                Return m_Sheet
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return {m_Sheet}.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Friend ReadOnly Formats As New Dictionary(Of Tuple(Of Integer, Integer), String)
        Friend ReadOnly Fonts As New Dictionary(Of Tuple(Of Integer, Integer), Font)
        Public Property Name As String = "Tabelle1"

        ''' <summary>The sheet's cells: Cells(row, column) gives one.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1)
            End Get
        End Property

        ''' <summary>A single cell address such as "A1" or "C12".</summary>
        Public Function Range(ByVal Cell1 As String) As Range
            Dim letters As String = New String(Cell1.TakeWhile(Function(ch) Char.IsLetter(ch)).ToArray()).ToUpper()
            Dim col As Integer = 0
            For Each ch As Char In letters
                col = col * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            Return New Range(Me, CInt(Cell1.Substring(letters.Length)), col)
        End Function
    End Class

    Public Class Range
        Private ReadOnly m_Sheet As Worksheet
        Private ReadOnly m_Key As Tuple(Of Integer, Integer)

        Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Column As Integer)
            m_Sheet = Sheet
            m_Key = Tuple.Create(Row, Column)
        End Sub

        ''' <summary>The cells counted from this range's top left cell, which is Cells(1, 1).</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Reading gives the cell; writing sets its value.</summary>
        Default Public Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
            Get
                Return New Range(m_Sheet, m_Key.Item1 + RowIndex - 1, m_Key.Item2 + ColumnIndex - 1)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                m_Sheet.Values.TryGetValue(m_Key, v)
                Return v
            End Get
            Set(value As Object)
                m_Sheet.Values(m_Key) = value
            End Set
        End Property

        ''' <summary>
        ''' The value as text, as the cell shows it: a number in its NumberFormat; a format with day or
        ''' year shows the number as the date of that day number (Excel's m is the month there).
        ''' </summary>
        Public ReadOnly Property Text As String
            Get
                Dim v As Object = Value, f As String = CStr(NumberFormat)
                If f = "" OrElse f = "General" OrElse f = "@" OrElse v Is Nothing OrElse TypeOf v Is String OrElse Not IsNumeric(v) Then Return Convert.ToString(v)
                If f.IndexOfAny("dDyY".ToCharArray()) >= 0 Then Return Date.FromOADate(CDbl(v)).ToString(If(f.IndexOfAny("hH".ToCharArray()) < 0, f.Replace("m"c, "M"c), f))
                Return CDbl(v).ToString(f)
            End Get
        End Property

        Public Property NumberFormat As Object
            Get
                Dim f As String = Nothing
                m_Sheet.Formats.TryGetValue(m_Key, f)
                Return f
            End Get
            Set(value As Object)
                m_Sheet.Formats(m_Key) = CStr(value)
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                If Not m_Sheet.Fonts.ContainsKey(m_Key) Then m_Sheet.Fonts(m_Key) = New Font
                Return m_Sheet.Fonts(m_Key)
            End Get
        End Property
    End Class

    Public Class Font
        Public Property Bold As Object = False
    End Class

End Namespace
