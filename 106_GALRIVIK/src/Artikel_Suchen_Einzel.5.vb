' Builds the rows of an article's detail view by adding label and value pairs to
' FlowPanel_Detaill, one section per kind of data, each left out when its source field is empty.
' Each section adds a 120-wide label that is usually followed by a text box made with
' getDetaillTextBox, so titles and values alternate in the flow panel. Lists add extra pairs whose
' label is blank, so further values line up under the first one. Two methods also change the
' article they are given: insertZusatztext may fill Klappentext through clsUmbreitAPI, and
' getPublisherDataVLB fills the publisher address and image through clsVLBAPI without adding any
' controls.
Imports Quatero.Controls.Forms
Imports Quatero.Basis
Imports Quatero.Artikel

Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform

#Region "Einfügen der Daten"

    ''' <summary>
    ''' Adds the Zusatztext and Klappentext rows. Both count as absent when they are Nothing or
    ''' empty (through objStrings.nz) or when they hold "0".
    ''' </summary>
    Private Sub insertZusatztext(ByRef aArtikel As clsBaseArtikel)

        ' "0" is excluded here as well, so a Zusatztext of "0" is treated like an empty one.
        If objStrings.nz(aArtikel.Zusatztext, "") <> String.Empty And objStrings.nz(aArtikel.Zusatztext, "") <> "0" Then
            FlowPanel_Detaill.Controls.Add(getDetaillLable("Zusatztext", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Zusatztext, False, "", True, FontStyle.Regular, True, False, False))
        End If

        ' The short text is fetched only when none is present yet and the article came from
        ' DB_UMBREIT. insertKlappentext writes its result straight into aArtikel.
        If objStrings.nz(aArtikel.Klappentext, "") = String.Empty AndAlso aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_UMBREIT) Then
            Dim objUmbr As New clsUmbreitAPI
            objUmbr.insertKlappentext(aArtikel, False)
            ' When the lookup finds nothing, "0" is stored instead. The check above then fails for
            ' this article object on the next call, so the lookup is not repeated, and the test
            ' below still hides the row.
            If objStrings.nz(aArtikel.Klappentext, "") = String.Empty Then
                aArtikel.Klappentext = "0"
            End If
        End If

        ' The row is titled "Kurzbeschreibung" but shows Klappentext. Its seventh argument to
        ' getDetaillTextBox is True, unlike the Zusatztext row.
        If objStrings.nz(aArtikel.Klappentext, "") <> String.Empty And aArtikel.Klappentext <> "0" Then
            FlowPanel_Detaill.Controls.Add(getDetaillLable("Kurzbeschreibung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Klappentext, False, "", True, FontStyle.Regular, True, True, False))
        End If

    End Sub

    ''' <summary>
    ''' Adds the branch stock and WWS info sections. Each is wrapped in its own Try that swallows
    ''' exceptions, so a failure in the branch part still lets the WWS part run.
    ''' </summary>
    Private Sub insertWWSInfo(ByRef aArtikel As clsBaseArtikel)
        Try
            ' Resets the separate branch label and hides its panel first, so a previous article's
            ' values never remain when this one has no branch stock.
            Detail_Filialbestände.Text = "nichts"

            panel_Filialbestand.Visible = False 'bis zum Beweis des gegenteils
            If aArtikel.Filialbestände.Count > 0 AndAlso aArtikel.Filialbestände(0) IsNot Nothing Then
                ' The panel becomes visible only when the first entry exists and the ShowFilialBox
                ' setting allows it. The rows in the flow panel are added either way.
                panel_Filialbestand.Visible = Grunddaten.Allgemein.ShowFilialBox
                Dim AnzeigeFilialbestand, FilialBestandForLabel As String
                AnzeigeFilialbestand = ""
                FilialBestandForLabel = ""
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Filialbestände", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Filialbestände(0), False, "", False, FontStyle.Regular, True, False, False))
                ' Collects every entry for Detail_Filialbestände, with entries separated by a
                ' blank line. For example, "A" and "B" become "A" CRLF CRLF "B".
                FilialBestandForLabel = aArtikel.Filialbestände(0)
                For i As Integer = 1 To aArtikel.Filialbestände.Count - 1
                    ' Later entries get a blank label in FlowPanelFarbe, so their text boxes sit
                    ' in the value column under the first one.
                    FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.FlowPanelFarbe, False))
                    FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Filialbestände(i), False, "", False, FontStyle.Regular, True, False, False))
                    FilialBestandForLabel &= vbCrLf & vbCrLf & aArtikel.Filialbestände(i)
                Next
                ' Assigned only after the loop completes. If an exception interrupts it, the label
                ' keeps "nichts", although some rows may already have been added.
                Detail_Filialbestände.Text = FilialBestandForLabel
            End If
        Catch ex As Exception


        End Try


        ' The whole section depends on the first entry being non-empty. Entries after it are shown
        ' even when they are empty.
        If aArtikel.WWSInfo IsNot Nothing Then
            Try
                If (aArtikel.WWSInfo(0) IsNot Nothing) AndAlso aArtikel.WWSInfo(0) <> "" Then
                    FlowPanel_Detaill.Controls.Add(getDetaillLable("WWS Info", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                    FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.WWSInfo(0), False, "", False, FontStyle.Regular, True, False, False))
                    For i As Integer = 1 To aArtikel.WWSInfo.Count - 1
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.FlowPanelFarbe, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.WWSInfo(i), False, "", False, FontStyle.Regular, True, False, False))
                    Next
                End If
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Adds optional rows for single fields, each only when its value is non-empty, and then rows
    ''' for three word lists. The zusaetze buffer is shared between the lists and cleared after each
    ''' one.
    ''' </summary>
    Private Sub insertZusatzInfo(ByRef aArtikel As clsBaseArtikel)
        Dim zusaetze As String = ""
        Try
            ' VB string comparison treats Nothing like "", so a missing value skips the row here
            ' and in the other single-field checks below.
            If aArtikel.BarsortimentSiegel <> "" Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Sigel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                ' Splits the value on "|" and puts each part on its own line. For example, "A|B"
                ' becomes "A" CRLF "B" CRLF.
                Dim strNeueArrayList = aArtikel.BarsortimentSiegel.Split("|"c)
                Dim strPotgesiegel As String

                strPotgesiegel = ""

                For i As Integer = 0 To strNeueArrayList.Count - 1
                    strPotgesiegel = strPotgesiegel & strNeueArrayList(i) & vbCrLf
                Next

                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(strPotgesiegel, False, "", True, FontStyle.Regular, True, False, False))
            End If


            If aArtikel.Ursprungsland <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Ursprungsland", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Ursprungsland, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.Publikationsort <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Publikationsort", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Publikationsort, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.Zolltarifnummer <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Zolltarifnummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Zolltarifnummer, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.EUGefahrenwarnung <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("EUGefahrenwarnung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.EUGefahrenwarnung, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.Erstverkaufstag <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Erstverkaufstag", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Erstverkaufstag, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.Ankündigungstermin <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Ankündigungstermin", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Ankündigungstermin, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.Produktform_Detailliert <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Produktform_Detailliert", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Produktform_Detailliert, False, "", False, FontStyle.Regular, True, False, False))
            End If

            If aArtikel.Sprachen IsNot Nothing Then
                For i As Integer = 0 To aArtikel.Sprachen.Count Step 1
                    ' Entries that are empty or "0" are skipped. The rest are joined with " - " as
                    ' separator.
                    If aArtikel.Sprachen(i) <> String.Empty And aArtikel.Sprachen(i) <> "0" Then
                        zusaetze &= aArtikel.Sprachen(i) & " - "
                    End If
                Next
            End If

            If zusaetze <> String.Empty Then
                ' Removes the trailing three-character " - ". For example, "de - en - " becomes
                ' "de - en".
                zusaetze = Mid(zusaetze, 1, zusaetze.Length - 3)
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Sprachen", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(zusaetze, False, "", True, FontStyle.Regular, True, False, False))
                ' Clearing the buffer lets the next list start empty and keeps the Sprachen text
                ' out of the Stichwörter row.
                zusaetze = ""
            End If


            If aArtikel.Stichwort IsNot Nothing Then
                For i As Integer = 0 To aArtikel.Stichwort.Count Step 1
                    If aArtikel.Stichwort(i) <> String.Empty And aArtikel.Stichwort(i) <> "0" Then
                        zusaetze &= aArtikel.Stichwort(i) & " - "
                    End If
                Next
            End If

            If zusaetze <> String.Empty Then
                zusaetze = Mid(zusaetze, 1, zusaetze.Length - 3)
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Stichwörter", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(zusaetze, False, "", True, FontStyle.Regular, True, False, False))
                zusaetze = ""
            End If

            If aArtikel.Schlagwort IsNot Nothing Then
                For i As Integer = 0 To aArtikel.Schlagwort.Count Step 1
                    ' Schlagwort entries are also checked for Nothing before they are compared.
                    If (aArtikel.Schlagwort(i) IsNot Nothing) AndAlso (aArtikel.Schlagwort(i) <> String.Empty And aArtikel.Schlagwort(i) <> "0") Then
                        zusaetze &= aArtikel.Schlagwort(i) & " - "
                    End If
                Next
            End If

            ' Here the buffer only signals that at least one usable keyword exists. The rows are
            ' built from the array itself, with each keyword in its own text box named
            ' "Detaill_Schlagwort" and True as the second argument.
            If zusaetze <> String.Empty Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Schlagwörter", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Schlagwort(0), True, "Detaill_Schlagwort", True, FontStyle.Regular, True, False, False))
                For i As Integer = 1 To aArtikel.Schlagwort.Count Step 1
                    If aArtikel.Schlagwort(i) <> String.Empty And aArtikel.Schlagwort(i) <> "0" Then
                        ' Continuation labels here use the Hervorgehoben colour, not
                        ' FlowPanelFarbe as in insertWWSInfo.
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Schlagwort(i), True, "Detaill_Schlagwort", True, FontStyle.Regular, True, False, False))
                    End If
                Next
            End If
        Catch ex As Exception
            MainForm.InfoLeisteSetzen("Zusatzinfos wurden geladen.", HinweisTyp.Ok)
        End Try
    End Sub

    ''' <summary>
    ''' Adds no controls. For DB_VLB articles whose publisher data is missing or has DatenGeholt =
    ''' False, it loads that data and the cover image into the article, and sections that display
    ''' them see the result.
    ''' </summary>
    Private Sub getPublisherDataVLB(ByRef aArtikel As clsBaseArtikel)
        If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB) Then
            If aArtikel.AdresseVerlag Is Nothing OrElse aArtikel.AdresseVerlag.DatenGeholt = False Then 'wenn die Suche von der VLB ausging, stehen die Verlagsdaten bereits
                Dim objVLBAPI As New clsVLBAPI
                ' The database is opened before either lookup is made.
                objVLBAPI.OpenDatabase()
                ' Each lookup has its own setting. VerlagsdatenOnDetail controls the publisher
                ' address, and MediaOnDetail controls the media URL.
                If Grunddaten.VLBZugang.VerlagsdatenOnDetail Then
                    aArtikel.AdresseVerlag = objVLBAPI.GetPublisherData(aArtikel.VLB_VerlagID)
                End If

                If Grunddaten.VLBZugang.MediaOnDetail Then
                    objVLBAPI.getMediaURL(aArtikel)
                    ' With MediaOnDetail the image is downloaded again whenever a URL is present,
                    ' even if one is already loaded. Otherwise it is downloaded only when a URL is
                    ' known and Image is still Nothing.
                    If aArtikel.ImageURL <> "" Then
                        aArtikel.Image = objStrings.DownloadPicture(aArtikel.ImageURL, True)
                    End If
                ElseIf aArtikel.ImageURL <> "" And aArtikel.Image Is Nothing Then
                    aArtikel.Image = objStrings.DownloadPicture(aArtikel.ImageURL, True)
                End If

                objVLBAPI = Nothing
            End If


        End If
    End Sub

    ''' <summary>
    ''' Adds a "Lesermeinung" title when the first entry exists, then one text box per non-empty
    ''' opinion.
    ''' </summary>
    Private Sub insertLesermeinung(ByRef aartikel As clsBaseArtikel)
        If aartikel.Lesermeinung IsNot Nothing AndAlso aartikel.Lesermeinung.Count > 0 Then
            If aartikel.Lesermeinung(0) IsNot Nothing Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Lesermeinung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
            End If
            For i As Integer = 0 To aartikel.Lesermeinung.Count - 1
                If aartikel.Lesermeinung(i) IsNot Nothing AndAlso aartikel.Lesermeinung(i) <> String.Empty Then
                    FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aartikel.Lesermeinung(i), False, "", False, FontStyle.Regular, True, False, False))
                    ' A " " label is inserted after an opinion only when the next entry is also
                    ' non-empty. That label takes the title column so the next text box lines up
                    ' under the previous one.
                    If aartikel.Lesermeinung(i + 1) IsNot Nothing AndAlso aartikel.Lesermeinung(i + 1) <> String.Empty Then
                        FlowPanel_Detaill.Controls.Add(getDetaillLable(" ", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the sales ranking as a star picture. KNV sends fixed codes, while Bratavan and KOE send a
    ''' numeric rank.
    ''' </summary>
    Private Sub insertVerkaufsranking(ByRef aartikel As clsBaseArtikel)
        ' When the RankingAusblenden setting is on, no ranking row is added at all.
        If Grunddaten.Allgemein.RankingAusblenden Then Exit Sub
        If aartikel.Verkaufsranking <> String.Empty Then
            ' The DB_KNV branch is checked first, so an article that also carries DB_Bratavan or
            ' DB_KOE uses the code mapping.
            If aartikel.DatenbankHerkunft.Contains(SuchArt.DB_KNV) Then
                FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsranking", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                ' The codes "001" through "006" map to zero through five stars. Any other code
                ' leaves the title with no picture after it.
                Select Case aartikel.Verkaufsranking
                    Case "001"
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern0von5))
                    Case "002"
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern1von5))
                    Case "003"
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern2von5))
                    Case "004"
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern3von5))
                    Case "005"
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern4von5))
                    Case "006"
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern5von5))
                End Select

            ElseIf aartikel.DatenbankHerkunft.Contains(SuchArt.DB_Bratavan) Or aartikel.DatenbankHerkunft.Contains(SuchArt.DB_KOE) Then
                Try
                    Dim rank As Integer
                    ' CInt throws on text that is not numeric. The Catch then swallows it, and no
                    ' row is added.
                    rank = CInt(aartikel.Verkaufsranking)
                    ' Bratavan and KOE ranks fall into bands of 2000 that map to one to five stars,
                    ' e.g. 4500 gives three stars and 8000 or more gives five; a negative rank
                    ' adds no row.
                    If rank >= 0 And rank < 2000 Then
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsranking", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern1von5))
                    ElseIf rank >= 2000 And rank < 4000 Then
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsranking", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern2von5))
                    ElseIf rank >= 4000 And rank < 6000 Then
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsranking", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern3von5))
                    ElseIf rank >= 6000 And rank < 8000 Then
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsranking", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern4von5))
                    ElseIf rank >= 8000 Then
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsranking", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                        FlowPanel_Detaill.Controls.Add(getDetaillPicture(My.Resources.Stern5von5))
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

#End Region

End Class
