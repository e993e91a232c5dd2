' Exports a four-level tree of RALDERELElement nodes, starting at the shared objRoot, to a
' semicolon-separated text file. WriteExportFile writes a header line, then walks the levels with
' nested loops and writes one row for each fourth-level element, along with the number and name of
' its three ancestors. Every line goes through WriteInLogFile, which appends, so objRoot must be
' set before exporting and any earlier file content is kept. GetQuateroZeilentyp maps export
' options to row-type codes on its own, without taking part in the export.
Imports Quatero.Controls
Imports System.IO

Module Export
    Friend Enum TypExportMöglichkeiten
        KeinExport = 1
        AlsHauptabschnitt = 2
        AlsAbschnitt = 3
        AlsLos = 4
        AlsTitel = 5
        AlsPosition = 6
        AlsBeschreibungsposition = 7
        BauelementAlsPaketanfang_LeistungAlsPaketpos = 8
        BauelementAlsPosition_LeistungAlsUnterpos = 9
    End Enum

    Structure structLeistung
        Dim Nr As Integer
        Dim Text As String
        Dim Ausführung As String
        Dim Zyklus As String
        Dim Lohnminute As String
    End Structure

    Public objRoot As RALDERELElement

    ''' <summary>
    ''' Returns 40, 30, 20 or 10 for the section, lot and title levels. The position-like options
    ''' all give 0, and KeinExport and BauelementAlsPosition_LeistungAlsUnterpos fall into Else and
    ''' give -1.
    ''' </summary>
    Function GetQuateroZeilentyp(ByVal ExportVariante As TypExportMöglichkeiten) As Integer
        Select Case ExportVariante
            Case TypExportMöglichkeiten.AlsHauptabschnitt
                Return 40
            Case TypExportMöglichkeiten.AlsAbschnitt
                Return 30
            Case TypExportMöglichkeiten.AlsLos
                Return 20
            Case TypExportMöglichkeiten.AlsTitel
                Return 10
            Case TypExportMöglichkeiten.AlsPosition
                Return 0
            Case TypExportMöglichkeiten.BauelementAlsPaketanfang_LeistungAlsPaketpos
                Return 0
            Case TypExportMöglichkeiten.AlsBeschreibungsposition
                Return 0
            Case Else
                Return -1
        End Select
    End Function

    Public Sub WriteExportFile(ByRef strFile As String)
        Dim strValue As String = ""

        strValue = "KapitelNr;KapitelText;BaugruppeNr;BaugruppeText;BauelementNr;BauelementText;" & _
                        "LeistungNr;LeistungText;Ausführung;Zyklus;Lohnminute"
        Call WriteInLogFile(strFile, strValue)

        Dim objChild1 As RALDERELElement
        Dim objChild2 As RALDERELElement
        Dim objChild3 As RALDERELElement
        Dim objChild4 As RALDERELElement

        Dim intCntChild As Integer

        ' Children are read with 1-based indexes. Only elements at depth four produce rows, so a
        ' branch that stops at three levels or fewer writes nothing.
        Dim intCount As Integer = objRoot.ChildsCount

        For intCntChild = 1 To intCount
            objChild1 = CType(objRoot.Child(intCntChild), RALDERELElement)

            For intCnt2 As Integer = 1 To objChild1.ChildsCount
                objChild2 = CType(objChild1.Child(intCnt2), RALDERELElement)

                For intCnt3 As Integer = 1 To objChild2.ChildsCount
                    objChild3 = CType(objChild2.Child(intCnt3), RALDERELElement)

                    For intCnt4 As Integer = 1 To objChild3.ChildsCount
                        objChild4 = CType(objChild3.Child(intCnt4), RALDERELElement)

                        ' Columns follow the header order, and the Ausführung, Zyklus and
                        ' Lohnminuten fields come from the fourth-level element only.
                        strValue = objChild1.Nr & ";" & objChild1.Bezeichnung & ";" & _
                        objChild2.Nr & ";" & objChild2.Bezeichnung & ";" & _
                        objChild3.Nr & ";" & objChild3.Bezeichnung & ";" & _
                        objChild4.Nr & ";" & objChild4.Bezeichnung & ";" & _
                        objChild4.Ausführung & ";" & _
                        objChild4.Zyklus & ";" & _
                        objChild4.Lohnminuten

                        Call WriteInLogFile(strFile, strValue)
                    Next
                Next
            Next
        Next
        MsgBox("Die Daten wurden in die Datei " & strFile & " exportiert.", MsgBoxStyle.Information, "!!! INFO !!!")
    End Sub

    Public Sub WriteInLogFile(ByVal strFile As String, ByVal strValue As String)
        Dim objStreamWriter As StreamWriter

        ' Any error while opening, writing or closing is skipped, so this call then writes nothing
        ' for that line and gives no message.
        On Error Resume Next

        ' AppendText creates the file if it is missing, and the file is opened and closed again
        ' for every line.
        objStreamWriter = File.AppendText(strFile)

        objStreamWriter.WriteLine(strValue)

        objStreamWriter.Close()
    End Sub

    Public Sub BackupRALDERELDaten()
    End Sub

End Module
