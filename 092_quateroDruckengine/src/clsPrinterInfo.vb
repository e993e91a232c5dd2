' Holds one printer's device name, its paper trays and a few numeric settings, and writes or reads
' them as a line-oriented record in a file opened with the VB file functions. Save writes "begin",
' the device name, one name line and one number line per tray, then keyword/value pairs, and
' finally "end". Load reads the same layout back and treats any line that is not a known keyword
' as a tray name. The nested clsPrinterPaperSource and clsPrinterPaperSourceList store the trays
' in a 1-based Collection that enumerates itself. FirstPaperSource and NextPaperSource walk the
' same list with a separate cursor, m_intPaperSource.
Option Compare Text

Imports System.Drawing.Printing
Imports Quatero.Basis.Datentypen
Imports quatero.DebugOutput

''' <summary>
''' Beschreibt die Infomationen zu einem Drucker.
''' </summary>
''' <remarks>
'''   Änderungshistorie:
'''   01.12.03.1.26: Erstellung
''' </remarks>
Public Class clsPrinterInfo


    ''' <summary>
    ''' Listet die Schächte auf die ein Drucker besitzt.
    ''' </summary>
    ''' <remarks>
    '''   Änderungshistorie:
    '''   01.12.03.1.26: Erstellung
    ''' </remarks>
    Public Class clsPrinterPaperSource
        Public Property SchachtName() As String
        Public Property SchachtNummer() As Integer

        Public Sub New(SchachtName As String, SchachtNr As Integer)
            ' The name is trimmed so that lookups through PaperSource(name), which also trim, can
            ' match.
            Me.SchachtName = Trim(SchachtName)
            Me.SchachtNummer = SchachtNr
        End Sub

        Public Sub Save(intFileNr As Integer)
            Dim strResult As String

            Try
                ' Each tray takes two lines, name then number, which Load reads back in its Case
                ' Else branch.
                strResult = Trim(SchachtName) & vbCrLf & SchachtNummer & vbCrLf
                Print(intFileNr, strResult)
            Catch ex As Exception
                'Leere Printerliste
            End Try
        End Sub
    End Class


    ''' <summary>
    ''' Collection der Schächte
    ''' </summary>
    Public Class clsPrinterPaperSourceList
        Implements System.Collections.IEnumerable, System.Collections.IEnumerator

        ''' <summary>
        ''' Trays in insertion order, at 1-based positions.
        ''' </summary>
        Private objCol As New Collection
        ''' <summary>
        ''' Enumeration cursor shared by every For Each over this list, as GetEnumerator returns the
        ''' list itself.
        ''' </summary>
        Private intCurSchacht As Integer = 0

        Public Sub Save(intFileNr As Integer)
            For Each Schacht As clsPrinterInfo.clsPrinterPaperSource In objCol
                Schacht.Save(intFileNr)
            Next
        End Sub

        ''' <summary>
        ''' Default property, so list(1) returns the first tray. An index outside 1 to Count throws.
        ''' </summary>
        Default ReadOnly Property Item(intIndex As Integer) As clsPrinterInfo.clsPrinterPaperSource
            Get
                Return objCol(intIndex)
            End Get

        End Property

        ''' <summary>
        ''' Finds a tray number by name, case-insensitively. If nothing is found, Nothing becomes 0,
        ''' so an unknown name looks the same as tray number 0.
        ''' </summary>
        Public Function PaperSource(SchachtName As String) As Integer
            Dim objSource As clsPrinterInfo.clsPrinterPaperSource

            SchachtName = Trim(SchachtName)
            For Each objSource In objCol
                If objSource.SchachtName = SchachtName Then Return objSource.SchachtNummer
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Reverse lookup by tray number. If no tray matches, the Integer 0 is converted and the
        ''' caller receives the string "0".
        ''' </summary>
        Public Function PaperSource(SchachtNr As Integer) As String
            Dim objSource As clsPrinterInfo.clsPrinterPaperSource

            For Each objSource In objCol
                If objSource.SchachtNummer = SchachtNr Then Return objSource.SchachtName
            Next
            Return 0
        End Function

        Public Sub AddPaperSource(SchachtName As String, SchachtNr As Integer)
            AddPaperSource(New clsPrinterPaperSource(SchachtName, SchachtNr))
        End Sub


        Public Sub AddPaperSource(PS As clsPrinterPaperSource)
            objCol.Add(PS)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me
        End Function

        ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                If intCurSchacht <= objCol.Count Then
                    Return objCol(intCurSchacht)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' Cursor goes from 0 up to Count; Current reads the position reached.
            If intCurSchacht < objCol.Count Then
                intCurSchacht = intCurSchacht + 1
                Return True
            Else
                Return False
            End If

        End Function
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            intCurSchacht = 0
        End Sub
    End Class

    ''' <summary>
    ''' Created in the constructor, so the tray list is available as soon as an instance exists.
    ''' </summary>
    Private m_objPaperSource As clsPrinterPaperSourceList
    ''' <summary>
    ''' Cursor of FirstPaperSource and NextPaperSource, independent of the list's own enumerator.
    ''' </summary>
    Private m_intPaperSource As Integer = 0
    Private m_strDeviceName As String = ""
    ''' <summary>
    ''' This value and the three settings below are set only by Load in this class. Otherwise they
    ''' stay 0, and Save writes them as 0.
    ''' </summary>
    Private m_intDefaultPaperSource As Integer = 0
    Private m_intOrientation As Integer = 0 ' Ausrichtung 
    Private m_intPaperSize As Integer = 0       ' Format
    Private m_intPaperLength As Integer = 0 ' Länge
    Private m_intPaperWidth As Integer = 0  ' Breite
    Private m_intPrintQuality As Integer = 0    ' Druckqualität

    ReadOnly Property SchachtListe() As clsPrinterPaperSourceList
        Get
            Return m_objPaperSource
        End Get
    End Property

    '''<summary>
    ''' Devicename des Printers
    '''</summary>
    Property DeviceName() As String
        Get
            Return m_strDeviceName
        End Get
        Set(value As String)
            m_strDeviceName = value
        End Set
    End Property

    ReadOnly Property DefaultPaperSourceNr() As Integer
        Get
            Return m_intDefaultPaperSource
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns 0 without a lookup. Errors are logged and also give 0.
    ''' </summary>
    Public Function PaperSourceNr(strPaperSource As String) As Integer
        On Error GoTo Errorhandler
        If strPaperSource <> "" Then
            Return m_objPaperSource.PaperSource(strPaperSource)
        Else
            Return 0
        End If
Ende:
        Exit Function

Errorhandler:
        ProgVars.AddDebug(TypDebugMeldungsArt.ErrorMsg, Err.Description)
        PaperSourceNr = 0
        Resume Ende
    End Function

    ''' <summary>
    ''' Lookup errors are logged and give an empty string.
    ''' </summary>
    Public Function PaperSourceName(lngPaperSource As Integer) As String
        Try
            Return m_objPaperSource.PaperSource(lngPaperSource)
        Catch ex As Exception
            PaperSourceName = ""
            ProgVars.AddDebug(TypDebugMeldungsArt.ErrorMsg, ex.Message)
            Exit Function
        End Try
    End Function

    '''<summary>
    ''' Lieft die Informationen der ersten Schachtes
    '''</summary>
    '''<param name="Bezeichnung">enthält nach erfolgreichemn Lauf den Bezeichner des Schachts</param>
    '''<param name="Number">enthält nach erfolgreichem Lauf die Nummer des Schachts</param>
    '''<Returns>Wahr : erfolgreich; Falsch:nicht erfolgreich</Returns>
    ''' <history>
    '''   01.12.03.1.24: Erstellung
    ''' </history>
    Function FirstPaperSource(ByRef Bezeichnung As String, ByRef Number As Integer) As Boolean
        Try
            ' Resets the cursor to the first tray. If there are no trays, Item(1) throws, and the
            ' error is logged before False is returned.
            m_intPaperSource = 1
            Bezeichnung = m_objPaperSource.Item(m_intPaperSource).SchachtName
            Number = m_objPaperSource.Item(m_intPaperSource).SchachtNummer
            FirstPaperSource = True
        Catch ex As Exception
            ProgVars.AddDebug(TypDebugMeldungsArt.ErrorMsg, "clsPrinterInfo.FirstPaperSource: " & ex.Message)
            FirstPaperSource = False
        End Try
    End Function

    '''<summary>
    ''' Liefert die nächsten Infos zu den Schächten
    ''' </summary>
    ''' <param name="Bezeichnung">enthält nach erfolgreichem Lauf den Bezeichner des Schachts</param>
    ''' <param name="Number">enthält nach erfolgreichem Lauf die Nummer des Schachts</param>
    ''' <returns>Wahr:erfolgreich; Falsch:Nicht erfolgreich</returns>
    ''' <history>
    '''   01.12.03.1.24: Erstellung
    ''' </history>
    Public Function NextPaperSource(ByRef Bezeichnung As String, ByRef Number As Integer) As Boolean
        On Error GoTo Errorhandler

        ' Reads the next tray before the cursor is incremented, so a failed call past the end
        ' leaves the cursor unchanged and returns False without logging.
        Bezeichnung = m_objPaperSource.Item(m_intPaperSource + 1).SchachtName
        Number = m_objPaperSource.Item(m_intPaperSource + 1).SchachtNummer
        m_intPaperSource = m_intPaperSource + 1
        NextPaperSource = True
Ende:
        Exit Function

Errorhandler:
        NextPaperSource = False
        Resume Ende
    End Function


    ''' <summary>
    ''' Sichert Printerinfos in eine Datei.
    ''' </summary>
    ''' <param name="intFileNr">Zu verwendendes File-handle</param>
    '''<remarks>
    ''' VB00009	10.02.04	Erstellung
    ''' </remarks>
    Public Sub [Save](intFileNr As Integer)
        Dim strResult As String

        ' Example record: begin, the device name, Tray 1, 7, Printer.PaperSource, 0, and so on up
        ' to end, each on its own line.
        Print(intFileNr, "begin", vbCrLf)
        Print(intFileNr, DeviceName, vbCrLf)
        ' Trays come before the settings. Load tells them apart only by the keyword names.
        m_objPaperSource.Save(intFileNr)
        Try
            strResult = "Printer.PaperSource" & vbCrLf & m_intDefaultPaperSource & vbCrLf
            Print(intFileNr, strResult)
        Catch ex As Exception

        End Try
        Try

            strResult = "Printer.Orientation" & vbCrLf & m_intOrientation & vbCrLf
            Print(intFileNr, strResult)
        Catch ex As Exception

        End Try
        Try
            strResult = "Printer.PaperSize" & vbCrLf & m_intPaperSize & vbCrLf
            Print(intFileNr, strResult)
        Catch ex As Exception

        End Try
        Try
            strResult = "Printer.PrintQuality" & vbCrLf & m_intPrintQuality & vbCrLf
            Print(intFileNr, strResult)
        Catch ex As Exception

        End Try
        Print(intFileNr, "end", vbCrLf)
    End Sub

    ''' <summary>
    '''   Ladet die informationen zum Drucker.
    ''' </summary>
    ''' <param name="intFileNr">Zu verwendendes File-handle</param>
    '''<remarks>
    ''' VB00009	10.02.04	Erstellung
    ''' </remarks>
    Public Sub [Load](intFileNr As Integer)
        Dim strLine As String
        Dim strValue As String

        ' The first line, written as "begin", is read and discarded without a check.
        strLine = LineInput(intFileNr)
        strLine = LineInput(intFileNr)
        DeviceName = RTrim(strLine)
        Do
            strLine = Trim(LineInput(intFileNr))
            ' Checked before the value is read, because "end" has no value line after it.
            If LTrim(strLine) = "end" Then Exit Do
            strValue = Trim(LineInput(intFileNr))
            Select Case strLine
                Case "Printer.PaperSource"
                    m_intDefaultPaperSource = Val(strValue)
                Case "Printer.Orientation"
                    m_intOrientation = Val(strValue)
                Case "Printer.PaperSize"
                    m_intPaperSize = Val(strValue)
                Case "Printer.PrintQuality"
                    m_intPrintQuality = Val(strValue)
                Case Else
                    ' Any other line is a tray name. Its following line gives the number, so "Tray
                    ' 1" followed by "7" adds the tray ("Tray 1", 7).
                    SchachtListe.AddPaperSource(strLine, Val(strValue))
            End Select
        Loop Until strLine = "end" Or EOF(intFileNr)
    End Sub


    Public Sub New()
        ' The tray list is created here so that SchachtListe and Load can add trays without a
        ' Nothing check.
        m_objPaperSource = New clsPrinterPaperSourceList
    End Sub
End Class
