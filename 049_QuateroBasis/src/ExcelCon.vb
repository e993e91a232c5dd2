' Wraps one late-bound Excel instance so a DataTable can be written into a workbook. The
' constructor starts Excel through COM, and each public method first checks that this reference is
' still held, doing nothing otherwise. Callers add or open a workbook, may set the field formats
' and the hidden-column list, call Export, and finally call Show. By default Show also releases
' the COM reference, after which this object can no longer drive Excel.
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Quatero.Basis.Datentypen

Public Class ExcelCon

    Dim xApp As Microsoft.Office.Interop.Excel.Application = Nothing
    Dim m_FeldFormatColl As ExcelConFeldFormatCollection
    Dim m_InvisibleColsColl As New List(Of String)

    ReadOnly Property ExcelApp() As Microsoft.Office.Interop.Excel.Application
        Get
            Return xApp
        End Get
    End Property

    Public Sub New()
        Try
            ' When Excel cannot be created the reference stays Nothing, so the constructor does
            ' not throw and IsInstalled reports False.
            xApp = CreateObject("Excel.Application")
        Catch ex As Exception
            xApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the warning when no Excel reference is held and then returns the default False.
    ''' </summary>
    Public Function CheckExcel() As Boolean
        If IsInstalled Then
            Return True
        Else
            MsgBox("Microsoft Excel ist an Ihrem Arbeitsplatz nicht installiert!", MsgBoxStyle.Exclamation, "!!! Hinweise !!!")
        End If
    End Function

    Public Sub Show()
        Show(True)
    End Sub

    ''' <summary>
    ''' With DisconnectFromExcelAfterShow the user keeps the visible Excel window, but this object
    ''' drops its reference, so later calls do nothing.
    ''' </summary>
    Public Sub Show(DisconnectFromExcelAfterShow As Boolean)
        If IsInstalled Then
            xApp.Visible = True
            If DisconnectFromExcelAfterShow Then
                Disconnect()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new workbook becomes the active one that Export writes into; COM errors are shown in a
    ''' message box instead of being thrown.
    ''' </summary>
    Public Sub NewWorkbook(Optional path As String = Nothing)
        Try
            If IsInstalled Then
                Dim wb = xApp.Workbooks.Add
                If path IsNot Nothing Then
                    wb.SaveAs(path)
                End If
            End If
        Catch ex As System.Exception
            MsgBox("#ExcelCon:NewWorkbook#" & vbNewLine & ex.Message)
        End Try
    End Sub

    Public Sub OpenWorkbook(path As String)
        Try
            If IsInstalled Then
                xApp.Workbooks.Open(path)
            End If
        Catch ex As System.Exception
            MsgBox("#ExcelCon:OpenWorkbook#" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes into the active sheet of the active workbook from A1, with an optional bold header
    ''' row, and does nothing when no workbook is open. Hidden columns are left out and the rest
    ''' close up: with columns A, B and C where B is hidden, A lands in column 1 and C in column 2.
    ''' Headers are matched against the hidden list by Caption, data cells by ColumnName.
    ''' </summary>
    Public Sub Export(dt As DataTable, Optional ExportHeaders As Boolean = True)
        If HasWorkbook Then
            Dim xCell As Excel.Range
            Dim iRow, iCol As Integer
            Dim dr As DataRow
            Dim dc As DataColumn

            iRow = 1
            iCol = 1

            xCell = xApp.ActiveWorkbook.ActiveSheet.Range("A1")

            If ExportHeaders Then
                For Each dc In dt.Columns
                    If Not m_InvisibleColsColl.Contains(dc.Caption) Then
                        xCell.Cells(iRow, iCol).Value = dc.Caption
                        xCell.Cells(iRow, iCol).Font.Bold = True
                        iCol += 1
                    End If
                Next
                iRow = 2
            End If

            For Each dr In dt.Rows
                Dim CellValue As Object
                Dim ColumnName As String
                ' ColumnIdx counts only visible columns and gives the target Excel column, while i
                ' walks every column of the row.
                Dim ColumnIdx As Integer = 0
                For i = 0 To dr.ItemArray.Count - 1
                    ' Every value becomes text first; a DBNull becomes an empty string.
                    CellValue = dr.Item(i).ToString
                    ColumnName = dt.Columns.Item(i).ColumnName
                    If Not m_InvisibleColsColl.Contains(ColumnName) Then
                        If m_FeldFormatColl IsNot Nothing AndAlso m_FeldFormatColl.Contains(ColumnName) Then
                            Dim FeldFormat = m_FeldFormatColl.Item(ColumnName)
                            Select Case FeldFormat.FormatType
                                ' Numeric and date types get a NumberFormat so Excel shows the
                                ' stored number with FormatString; every other type writes the
                                ' text built by the field format.
                                Case UtilDatentyp.TypDate, UtilDatentyp.TypInteger, UtilDatentyp.TypDouble,
                                    UtilDatentyp.TypDecimal
                                    Dim c = xCell.Cells(iRow, ColumnIdx + 1)
                                    c.NumberFormat = FeldFormat.FormatString
                                    ' Excel keeps a date as its day number, which the NumberFormat shows as a date.
                                    If FeldFormat.FormatType = UtilDatentyp.TypDate AndAlso IsDate(CellValue) Then CellValue = CDate(CellValue).ToOADate()
                                    CellValue = UtilDouble.NZ(CellValue, 0)
                                Case Else
                                    CellValue = FeldFormat.GetFormattetText(CellValue)
                            End Select
                        End If
                        xCell.Cells(iRow, ColumnIdx + 1) = CellValue
                        ColumnIdx += 1
                    End If
                Next
                iRow += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Releasing Nothing throws, and that exception is caught, so a second call has no effect.
    ''' Afterwards IsInstalled is False.
    ''' </summary>
    Public Sub Disconnect()
        Try
            ' Release the COM wrapper which disconnects your session from Excel
            Marshal.ReleaseComObject(xApp)
            xApp = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' True only while the COM reference from the constructor is held; it does not query the
    ''' system.
    ''' </summary>
    Public ReadOnly Property IsInstalled As Boolean
        Get
            If xApp Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property HasWorkbook As Boolean
        Get
            If IsInstalled Then
                If xApp.Workbooks.Count > 0 Then
                    Return True
                End If
            End If
            Return False
        End Get
    End Property

    Property FeldFormatColl As ExcelConFeldFormatCollection
        Set(value As ExcelConFeldFormatCollection)
            m_FeldFormatColl = value
        End Set
        Get
            Return m_FeldFormatColl
        End Get
    End Property

    Property InvisibleColsColl As List(Of String)
        Set(value As List(Of String))
            m_InvisibleColsColl = value
        End Set
        Get
            Return m_InvisibleColsColl
        End Get
    End Property
End Class
