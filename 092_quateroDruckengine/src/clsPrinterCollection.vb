' Keeps the list of printers installed at this terminal, with their paper trays, cached in the
' file sykaprntnet.ini in the local program path. The constructor reads that file record by record
' through clsPrinterInfo.Load. If the file is missing, has no header line, or its header reports a
' different printer count than the system, PrinterIniNeuAufbauen rebuilds it: each installed
' printer is queried with LoadPrinterOptions and written back with clsPrinterInfo.Save. The class
' is its own enumerator, so GetEnumerator, MoveNext, Current and Reset all share the cursor
' m_EnumPrinter, and Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Docbox.Allgemein
Imports quatero.DebugOutput

''' <summary>
''' Beschreibt die einzelnen Druckerobjekte die an diesem Teminal liegen.
''' </summary>
''' <remarks>
'''   Änderungshistorie:
'''   01.12.03.1.26: Erstellung
''' </remarks>
Public Class clsPrinterCollection
    Implements System.Collections.IEnumerable, System.Collections.IEnumerator

    ''' <summary>
    ''' Holds clsPrinterInfo objects in a 1-based VB Collection, which the constructor replaces
    ''' before loading and the rebuild appends to.
    ''' </summary>
    Private m_objPrinterList As New Collection
    ''' <summary>
    ''' Enumeration cursor, 0 before the first MoveNext. Because GetEnumerator hands out this
    ''' instance, every For Each over the same collection shares this value.
    ''' </summary>
    Private m_EnumPrinter As Integer = 0

    ''' <summary>
    ''' Linear search by device name. Under Option Compare Text, "hp laser" matches "HP Laser".
    ''' Entries whose DeviceName access throws are skipped, and Nothing is returned when no entry
    ''' matches.
    ''' </summary>
    Public Function Printer(DeviceName As String) As clsPrinterInfo
        Dim loopPr As Integer
        For loopPr = 1 To m_objPrinterList.Count
            Try
                If m_objPrinterList.Item(loopPr).DeviceName = DeviceName Then
                    Return m_objPrinterList.Item(loopPr)
                End If
            Catch ex As Exception
                'Falsche items
            End Try
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' intI is a 1-based position, as in the underlying Collection.
    ''' </summary>
    Public Function Item(intI As Integer) As clsPrinterInfo
        Return m_objPrinterList(intI)
    End Function

    Public Function Count() As Integer
        Return m_objPrinterList.Count
    End Function

    ''' <summary>
    ''' Liefert Pfad und Dateinamen für die Datei sykaprntnet.ini für dieses Terminal.
    ''' </summary>
    Private ReadOnly Property FileName_PrinterIni() As String
        Get
            Return UtilDienst.GetPathName(ProgVars.LokalerPfad) & "sykaprntnet.ini"
        End Get
    End Property

    ''' <summary>
    ''' Liefert den Inhalt der Datei in der die Printer aufgeführt sind die
    ''' ignoriert werden sollen.
    ''' </summary>
    Private ReadOnly Property FileName_IgnorePrinters() As String
        Get
            ' Without program variables no local path is known, so the ignore list is empty.
            If IsNothing(ProgVars) Then
                Return ""
            End If
            ' Returns the whole content of the ignore file, not its name. The rebuild searches
            ' this text for a printer name followed by CRLF, so each ignored printer belongs on
            ' its own line.
            If UtilSystem.FileExist(UtilDienst.GetPathName(ProgVars.LokalerPfad) & "sykaprntnetignore.ini") Then
                Return UtilSystem.FileToString(UtilDienst.GetPathName(ProgVars.LokalerPfad) & "sykaprntnetignore.ini")
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    '''   Baut die informationen zu allen Druckern auf
    ''' </summary>
    ''' <remarks>
    '''   Änderungshistorie:
    '''     01.12.03.1.00: Erstellung
    ''' </remarks>
    Public Sub New()
        Dim objPrinterInfo As clsPrinterInfo
        Dim LineInput, N As String
        Dim FileNumber As Integer
        Dim strIgnorePrinters As String = ""
        Dim dat As DateTime
        Dim PrinterIniExist As Boolean = False
        Dim IniDeleted As Boolean

        Try

            ' The ignore list is read first so that it can be passed on if the cache has to be
            ' rebuilt.
            strIgnorePrinters = FileName_IgnorePrinters
            LineInput = FileName_PrinterIni

            ' Only the existence of the cache file decides whether it is read or rebuilt from
            ' scratch.
            If UtilSystem.FileExist(LineInput) Then
                dat = FileDateTime(LineInput)
                If DateSerial(Year(dat), Month(dat), Microsoft.VisualBasic.Day(dat)) = Date.Today Then
                    PrinterIniExist = True
                Else
                    PrinterIniExist = True
                End If
            Else
                PrinterIniExist = False
            End If

            ' Starts from an empty list so that a repeated load does not keep old entries.
            m_objPrinterList = New Collection()
            FileNumber = FreeFile()
            If PrinterIniExist AndAlso UtilSystem.FileExist(LineInput) Then
                FileOpen(FileNumber, LineInput, OpenMode.Input, OpenAccess.Read)
                If Not EOF(FileNumber) Then
                    N = FileSystem.LineInput(FileNumber)
                    ' The header has the form "Anzahl Printer 3", with the count starting at
                    ' column 15. Here Mid gives "3" and Val gives 3, which is compared with the
                    ' number of installed printers. A mismatch only marks the file for a rebuild;
                    ' the records are still read.
                    If Left(N, 14) = "Anzahl Printer" Then
                        If Val(Mid(N, 15, 3)) <> PrinterSettings.InstalledPrinters.Count Then
                            IniDeleted = True
                        End If
                    Else
                        ' Without a header the file is reopened so that the first record is not
                        ' lost, and a rebuild is still marked.
                        IniDeleted = True
                        FileClose(FileNumber)
                        FileOpen(FileNumber, LineInput, OpenMode.Input, OpenAccess.Read)
                    End If
                End If
                ' Each Load consumes one record from "begin" to "end".
                Do While Not EOF(FileNumber)
                    objPrinterInfo = New clsPrinterInfo
                    objPrinterInfo.Load(FileNumber)
                    m_objPrinterList.Add(objPrinterInfo)
                Loop
                FileClose(FileNumber)

                ' The rebuild runs only after FileClose because it reopens the same path for
                ' output.
                If IniDeleted Then PrinterIniNeuAufbauen(LineInput, strIgnorePrinters)
            Else
                PrinterIniNeuAufbauen(LineInput, strIgnorePrinters)
            End If
        Catch
            ' Any error ends construction silently, leaving the list with whatever was loaded up
            ' to that point.
            Exit Sub
        End Try
    End Sub

    Public Sub PrinterIniNeuAufbauen()
        ' Rereads both the ini path and the ignore file content before rebuilding.
        PrinterIniNeuAufbauen(FileName_PrinterIni, FileName_IgnorePrinters)
    End Sub

    ''' <summary>
    ''' Rewrites the cache file from the installed printers. If a printer yields no info, it is
    ''' remembered in the local ignore list and the whole file is written again from the start,
    ''' because FileOpen in Output mode truncates it.
    ''' </summary>
    Public Sub PrinterIniNeuAufbauen(strIniFile As String, strIgnorePrintersDefault As String)
        Dim objfrmInfo As frmInfoFenster
        Dim FileNumber As Integer
        Dim strIgnorePrinters As String
        Dim shtLoopCount As Short
        Dim strDefaultPrinter As String
        Dim IniDeleted As Boolean
        Dim objPrinterInfo As clsPrinterInfo = Nothing
        ' Turns off error handling, so failures reach the caller, such as the constructor's Catch.
        On Error GoTo 0

        strIgnorePrinters = ""
        objfrmInfo = New frmInfoFenster
        objfrmInfo.Visible = True
        objfrmInfo.SetInfoText("installierte Drucker werden ermittelt")
        objfrmInfo.cmdCancel.Visible = False
        ' Lets the info window paint before the slow printer queries begin.
        Application.DoEvents()

        shtLoopCount = 0
        Do
            FileNumber = FreeFile()
            IniDeleted = False
            FileOpen(FileNumber, strIniFile, OpenMode.Output)
            ' The header is written first. The constructor later reads its count back from column
            ' 15.
            Print(FileNumber, "Anzahl Printer " & PrinterSettings.InstalledPrinters.Count - UtilString.CountStringInString(strIgnorePrinters, ";"), vbCrLf)
            For Each strDefaultPrinter In PrinterSettings.InstalledPrinters
                ' A printer is skipped when its name followed by CRLF occurs in the ignore file
                ' content or in the local ignore list. The match is case-insensitive.
                If InStr(strIgnorePrintersDefault & ";" & strIgnorePrinters, strDefaultPrinter & vbCrLf, CompareMethod.Text) = 0 Then
                    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "->LoadPrinterOptions " & strDefaultPrinter)
                    objfrmInfo.strInfo.Text = "Druckerdaten ermitteln " & vbCrLf & "lese Drucker " & strDefaultPrinter
                    ' objPrinterInfo is passed ByRef and replaced by a new object for this
                    ' printer.
                    LoadPrinterOptions(strDefaultPrinter, objPrinterInfo)
                    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "LoadPrinterOptions " & strDefaultPrinter & "->")
                    If Not IsNothing(objPrinterInfo) Then
                        ' Drucker in Collection einfügen
                        m_objPrinterList.Add(objPrinterInfo)
                        objPrinterInfo.Save(FileNumber)
                    Else
                        ' Drucker kann nicht verwendet werden
                        strIgnorePrinters = strIgnorePrinters & strDefaultPrinter & vbCrLf
                        ' Marks the pass as failed and abandons it, so that the Do loop writes the
                        ' file again without this printer.
                        IniDeleted = True
                        shtLoopCount += 1
                        Exit For
                    End If
                End If
            Next
            FileClose(FileNumber)
            ' Stops after a pass with no failure, or once the retries reach the number of
            ' installed printers. For example, with 4 printers there are at most 4 passes that end
            ' in a failure.
            If (IniDeleted = False) Or (shtLoopCount >= PrinterSettings.InstalledPrinters.Count) Then
                Exit Do
            End If
        Loop

        objfrmInfo.Close()
        objfrmInfo = Nothing

        ' Tells the user which printers were left out of the file.
        If strIgnorePrinters <> "" Then
            MsgBox("Für folgende Drucker konnten keine Infos ermittelt werden" & vbCrLf & vbCrLf & strIgnorePrinters)
        End If
    End Sub

    '''<summary>
    ''' Diese Funktion ermittelt alle Daten eines Druckers und legt diese in einem TYPE ab.
    ''' </summary>
    '''<param name="PrinterName">Name des Installierten Druckers</param>
    '''<history>
    '''   01.12.03.1.24: Erstellung auf Basis der Funktion SYKKON008.LoadPrinterOptions
    ''' </history>
    Public Shared Sub LoadPrinterOptions(PrinterName As String, ByRef objPrinterInfo As clsPrinterInfo)
        ' Creates PrinterSettings for the named printer and copies the name and RawKind of each
        ' paper source as a tray. The other fields of clsPrinterInfo keep their defaults of 0.
        Dim LoadPrinter As PrinterSettings

        LoadPrinter = New PrinterSettings
        LoadPrinter.PrinterName = PrinterName

        objPrinterInfo = New clsPrinterInfo
        objPrinterInfo.DeviceName = PrinterName
        For Each zaehl As PaperSource In LoadPrinter.PaperSources
            objPrinterInfo.SchachtListe.AddPaperSource(zaehl.SourceName, zaehl.RawKind)
        Next

    End Sub

    ''' <summary>
    ''' Aufzählung der Drucker
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        ' No separate enumerator object exists; iteration state lives in m_EnumPrinter.
        Return Me
    End Function

    ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
        Get
            ' After the first MoveNext the cursor is 1, the first Collection position.
            If m_EnumPrinter <= m_objPrinterList.Count Then
                Return m_objPrinterList.Item(m_EnumPrinter)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        ' Advances until the cursor equals Count. With 3 printers it returns True three times
        ' (cursor 1, 2, 3) and then False.
        If m_EnumPrinter < m_objPrinterList.Count AndAlso m_objPrinterList.Count > 0 Then
            m_EnumPrinter += 1
            Return True
        Else
            Return False
        End If

    End Function
    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
        ' Sets the cursor back to before the first element.
        m_EnumPrinter = 0
    End Sub
End Class
