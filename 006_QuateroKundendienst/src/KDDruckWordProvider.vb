' Fills a Word template once for each work order row of a customer-service batch and hands each
' filled document on for printing. KDStapel_Drucken loads the rows and resets the print state
' fields shared across one batch: printer, copies, abort flag, ELO question flags and the ELO
' provider. It then calls WordDruck for each row, stopping when a row fails or _DruckAborted is
' set. WordDruck opens the template read-only and replaces every "{...}" placeholder, either with
' an inserted block or with field text. It then fills the bookmarks and calls WordDruckerWählen.
' Word is quit after the batch only when not previewing.
Imports Microsoft.VisualBasic.ControlChars
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten
Imports System.Windows.Forms
Imports Microsoft.Win32

Partial Public Class KDDruckWordProvider
    ''' <summary>
    ''' Word enumeration values are written as integer constants because the Word objects here are
    ''' held as Object and called late-bound.
    ''' </summary>
    Private Const wdPageBreak As Integer = 7
    Private Const wdTableFormatSimple3 As Integer = 3
    Private Const wdFindContinue As Integer = 1
    Private Const wdLineBreak As Integer = 6
    Private Const wdAlignParagraphRight As Integer = 2
    Private Const wdAutoFitContent As Integer = 1
    Private Const wdBorderBottom As Integer = -3
    Private Const wdLineStyleSingle As Integer = 1
    Private Const wdTableFormatGrid1 As Integer = 16
    Private Const wdDoNotSaveChanges As Integer = 0
    Private Const wdDialogFilePrintSetup As Integer = 97
    Private Const wdDialogFilePrint As Integer = 88

    ''' <summary>
    ''' Activated before a message box so the box appears in front of it; it is Nothing when the
    ''' parameterless constructor is used.
    ''' </summary>
    Private _StartForm As Form

    Private _FussDoc As String

    ''' <summary>
    ''' These fields hold print state for one whole batch, so they are reset at the start of each
    ''' KDStapel_Drucken and read while the rows are processed.
    ''' </summary>
    Private _DruckSelectedPrinter As String
    Private _DruckNumCopies As Integer = 1
    Private _DruckAborted As Boolean = False
    Private _DruckELOFrageGestellt As Boolean = False
    Private _DruckELOVerarbeiten As Boolean = True
    Private _DruckEloProv As KDELOProvider

    Public Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' _WordApp is only assigned when CheckWord succeeds; otherwise it stays Nothing and both print
    ''' methods return False without doing anything.
    ''' </summary>
    Public Sub New(ByVal nStartForm As Form)
        _StartForm = nStartForm
        Dim wrdCon As New Basis.WordCon
        If wrdCon.CheckWord = True Then
            _WordApp = wrdCon.WordApplication
        End If
    End Sub

    Public Function KDStapel_Drucken(ByVal nStapelErstellOption As Kundendienst.Allgemein.KDStapelProvider.KDStapelErstellenOption, _
    ByVal nDruckSortierung As Allgemein.KDDruckProviderBasis.DruckSortierung, ByVal nWordDocName As String, ByVal nVorschau As Boolean, nELOÜbergabe As Boolean) As Boolean
        If _WordApp Is Nothing OrElse UtilString.IsStringLeer(nWordDocName) Then Return False
        KDStapel_Drucken = False
        Dim KDDatatable As Data.DataTable = KDConnect.KD_GetArbeitsaufträgeStapelErweitert(nStapelErstellOption, nDruckSortierung, True)
        ' The reset keeps a printer choice, copy count or abort from an earlier batch from
        ' carrying over to this one.
        _DruckSelectedPrinter = ""
        _DruckNumCopies = 1
        _DruckAborted = False
        _DruckELOFrageGestellt = False
        _DruckELOVerarbeiten = True
        _DruckEloProv = New KDELOProvider

        ' The result of the last processed row becomes the return value; with no rows it stays
        ' False.
        For Each dr As Data.DataRow In KDDatatable.Rows
            KDStapel_Drucken = WordDruck(nWordDocName, dr, nVorschau, nELOÜbergabe)
            If KDStapel_Drucken = False OrElse _DruckAborted = True Then
                Exit For
            End If
        Next dr
        ' In preview mode Word is left open and visible so the user can inspect the filled
        ' documents.
        If nVorschau = False Then
            _WordApp.Quit()
            _WordApp = Nothing
        End If
    End Function

    Private Function WordDruck(ByVal nWordDocName As String, ByVal nDrDaten As Data.DataRow, ByRef nVorschau As Boolean, nELOÜbergabe As Boolean) As Boolean
        Dim oDoc As Object
        Dim i As Object
        Dim modul As Object
        Dim aktFontSizeVal As Single
        Dim aktFontNameVal As String
        Dim aktFeld As String
        Dim aktEnde As Long
        Dim aktAdrNr As Integer

        If _WordApp Is Nothing Then Return False
        ' Only leading spaces are removed from the file name before opening.
        nWordDocName = nWordDocName.TrimStart(" ")
        With _WordApp
            oDoc = .Documents.Open(FileName:=nWordDocName, ReadOnly:=True)
            ' Setting the print view is optional, so a failure here is ignored and processing
            ' continues.
            Try
                oDoc.ActiveWindow.View = 4 'wdPrintView
            Catch oEx As Exception
            End Try
            .visible = True
            modul = oDoc.StoryRanges(1)

            ' Each story range is searched in turn; the outer loop ends when NextStoryRange
            ' returns Nothing.
            Do Until modul Is Nothing
                With modul.Find
                    .Text = "{"
                    .Replacement.Text = ""
                    .Forward = True
                    .Wrap = 1 'wdFindContinue
                    .Format = False
                    .MatchCase = False
                    .MatchWholeWord = False
                    .MatchWildcards = False
                    .MatchSoundsLike = False
                    .MatchAllWordForms = False
                End With
                ' Each successful Execute narrows modul to the found "{". The inner loop then
                ' widens it one character at a time until it ends with "}". For "{Kunde}",
                ' Mid(text, 2, 7 - 2) yields "Kunde".
                Do While modul.Find.Execute
                    Do
                        modul.End = modul.End + 1
                    Loop Until Right(modul.Text, 1) = "}"
                    aktFeld = Trim(Mid(modul.Text, 2, Len(modul.Text) - 2))
                    ' Placeholders starting with "Tabelle(" only produce a warning and are removed
                    ' from the document.
                    If Left(aktFeld, 8) = "Tabelle(" Then
                        If _StartForm IsNot Nothing Then _StartForm.Activate()
                        MsgBox("{Tabelle} Platzhalter wird in der aktuellen Version des Kundenienst-Ausdrucks nicht mehr unterstützt.", _
                               MsgBoxStyle.Exclamation, "Kundendienst drucken")
                        modul.Delete()
                    ElseIf aktFeld.ToUpper = "Ausstattung".ToUpper Or Left(aktFeld, 12).ToUpper = "Ausstattung,".ToUpper Then
                        ' The placeholder font is read before Delete, so the appended content uses
                        ' the same font as the placeholder.
                        aktFontSizeVal = modul.Font.Size
                        aktFontNameVal = modul.Font.Name
                        Dim CommaPos As Integer = InStr(1, aktFeld, ",")
                        Dim aktTextSize As Integer
                        If CommaPos > 0 Then
                            Dim sTextSize As String = Trim(Mid(aktFeld, CommaPos + 1))
                            aktTextSize = CInt(sTextSize)
                        Else
                            aktTextSize = 3
                        End If
                        modul.Delete()
                        If UtilString.IsStringLeer(nDrDaten("AusstattungsNummer")) = False Then   'Ausstattung nicht leer
                            ' The page break goes into the last paragraph, so the equipment block
                            ' starts on a new page at the end of the document.
                            aktEnde = oDoc.Paragraphs.Count
                            oDoc.Paragraphs(aktEnde).Range.InsertBreak(7) 'wdPageBreak)
                            AusstattungAnhängen(oDoc, UtilInt.NZ(nDrDaten("MakroID")), UtilInt.NZ(nDrDaten("AusstattungsNummer")), _
                            aktFontNameVal, aktFontSizeVal, aktTextSize)
                        End If
                    ElseIf aktFeld.ToUpper = "Checkliste".ToUpper Then
                        aktFontSizeVal = modul.Font.Size
                        aktFontNameVal = modul.Font.Name
                        modul.Delete()
                        CheckListeAnhängen(oDoc, UtilInt.NZ(nDrDaten("CheckListenID")), aktFontNameVal, aktFontSizeVal, modul)
                    ElseIf aktFeld.ToUpper = "individuelleCheckliste".ToUpper Then
                        aktFontSizeVal = modul.Font.Size
                        aktFontNameVal = modul.Font.Name
                        modul.Delete()
                        IndividuelleCheckListeAnhängen(oDoc, UtilInt.NZ(nDrDaten("CheckListenID")), aktFontNameVal, aktFontSizeVal, modul)
                    ElseIf aktFeld.ToUpper = "Fälligkeiten".ToUpper Then
                        aktFontSizeVal = modul.Font.Size
                        aktFontNameVal = modul.Font.Name
                        modul.Delete()
                        FälligkeitenAnhängen(oDoc, UtilInt.NZ(nDrDaten("AusstattungsNummer")), aktFontNameVal, aktFontSizeVal, modul)
                    ElseIf Left(aktFeld, 15).ToUpper = "RegiePositionen".ToUpper Then
                        aktFontSizeVal = modul.Font.Size
                        aktFontNameVal = modul.Font.Name
                        modul.Delete()
                        If UtilString.IsStringLeer(nDrDaten("KT_VorgangsNr")) = False Then
                            ' The option words are matched as case-insensitive substrings.
                            ' "RegiePositionen,EinzelPreis" gives MitEinzelPreis True and
                            ' MitGesamtPreis False.
                            Dim MitEinzelPreis As Boolean = InStr(1, aktFeld.ToUpper, "EinzelPreis".ToUpper) > 0
                            Dim MitGesamtPreis As Boolean = InStr(1, aktFeld.ToUpper, "GesamtPreis".ToUpper) > 0
                            RegiePositionenAnhängen(oDoc, UtilString.NZ(nDrDaten("KT_VorgangsNr")), aktFontNameVal, aktFontSizeVal, modul, _
                                                    MitEinzelPreis, MitGesamtPreis)
                        End If
                    Else
                        ' Any other placeholder is treated as a field name, and its value for this
                        ' row replaces it at the same spot.
                        modul.Delete()
                        modul.Text = KD_GetFeld(aktFeld, nDrDaten)
                    End If
                Loop
                modul = modul.NextStoryRange
            Loop
            ' Each bookmark is filled by selecting it and assigning the field value looked up
            ' under the bookmark name.
            For Each i In oDoc.Bookmarks
                i.Select()
                _WordApp.Selection = KD_GetFeld(i.Name, nDrDaten)
            Next
            ' The invoice address number of the row is passed to printer selection together with
            ' the preview and ELO flags.
            aktAdrNr = UtilInt.NZ(nDrDaten("Rech_AdrNummer"))
            WordDruckerWählen(nVorschau, nELOÜbergabe, aktAdrNr, nWordDocName)
            Return True
        End With
    End Function

End Class
