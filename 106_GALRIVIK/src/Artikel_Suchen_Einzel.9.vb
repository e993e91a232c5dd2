' Subform of the article search that shows the found articles in grdArtikel and the details of the
' article in m_CurShownArtikel. Most actions branch on how many grid rows are selected. With more
' than one row, they build an article list from objUtil's internal numbers and
' ArtikelHandler.fertigeArtikel. With exactly one row, they use the shown article or the main
' form's current list. Search actions fill the main form's Suchbegriff, pick a source with
' ToogleSuche and then call NachArtikelSuchen. Background lookups store their threads in
' ThreadHandler, and some also start the main form's wait display and ThreadTimer.
Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm

    Implements IArtikel_Suchen_Unterform

#Region "Globale Variablen"

#End Region

    ''' <summary>
    ''' Disables the main form's cart grid while objUtil adds the selection and enables it again
    ''' afterwards. True means a multi-row add and False a single-row add. With zero selected rows
    ''' nothing is added, but the grid is still toggled off and on.
    ''' </summary>
    Private Sub ArtikelToWarenkorb()
        If Me.grdArtikel.SelectedRows IsNot Nothing Then
            ObjectHandler.MainForm.grdWarenkorb.Enabled = False
            If Me.grdArtikel.SelectedRows.Count > 1 Then
                objUtil.addToWarenkorb(True)
            ElseIf Me.grdArtikel.SelectedRows.Count = 1 Then
                objUtil.addToWarenkorb(False)
            End If
            ObjectHandler.MainForm.grdWarenkorb.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' With several rows selected, the article objects come from objUtil's internal-number list
    ''' matched against fertigeArtikel. With one row, m_CurShownArtikel is printed, so that field
    ''' must already hold the article for the selected row.
    ''' </summary>
    Public Sub printArtikelDetaills()
        Dim objPrinting As New clsPrintingService

        If Me.grdArtikel.SelectedRows IsNot Nothing Then
            If Me.grdArtikel.SelectedRows.Count > 1 Then
                objPrinting.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel))
            ElseIf Me.grdArtikel.SelectedRows.Count = 1 Then
                objPrinting.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, Me.m_CurShownArtikel)
            End If
        End If

        ' Only drops the local reference. The printing service is created anew on each call.
        objPrinting = Nothing
    End Sub

    ''' <summary>
    ''' With one row selected, this prints the list from the main form's
    ''' getCurArtikelListBySelectedDB rather than a list holding only that row. The template comes
    ''' from PfadArtikelliste.
    ''' </summary>
    Private Sub printArtikelList()
        Dim objPrinting As New clsPrintingService

        If Me.grdArtikel.SelectedRows IsNot Nothing Then
            If Me.grdArtikel.SelectedRows.Count > 1 Then
                objPrinting.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel), Printformat.A4, False, "", True, False)
            ElseIf Me.grdArtikel.SelectedRows.Count = 1 Then
                objPrinting.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, ObjectHandler.MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, False)
            End If
        End If

        objPrinting = Nothing
    End Sub

    ''' <summary>
    ''' Same branching and arguments as printArtikelList, except for the PfadSchnellDruck template
    ''' and True as the last argument, which are the only differences between the two.
    ''' </summary>
    Private Sub printQuickArtikelList()
        Dim objPrinting As New clsPrintingService

        If Me.grdArtikel.SelectedRows IsNot Nothing Then
            If Me.grdArtikel.SelectedRows.Count > 1 Then
                objPrinting.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadSchnellDruck, objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel), Printformat.A4, False, "", True, True)
            ElseIf Me.grdArtikel.SelectedRows.Count = 1 Then
                objPrinting.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadSchnellDruck, ObjectHandler.MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, True)
            End If
        End If

        objPrinting = Nothing
    End Sub


    ''' <summary>
    ''' With several rows, the resolved list is checked for Nothing, so no export happens if
    ''' resolving fails. With one row, the shown article goes through exportSingleArtikel with the
    ''' flags True and False.
    ''' </summary>
    Public Sub directExport()
        Dim objExport As New clsExport
        Dim objartikelListe As List(Of clsBaseArtikel)

        If Me.grdArtikel.SelectedRows IsNot Nothing Then
            If Me.grdArtikel.SelectedRows.Count > 1 Then
                objartikelListe = objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel)
                If objartikelListe IsNot Nothing Then
                    objExport.ExportListArtikel(objartikelListe)
                End If
            ElseIf Me.grdArtikel.SelectedRows.Count = 1 Then
                objExport.exportSingleArtikel(m_CurShownArtikel, True, False)
            End If
        End If

        objExport = Nothing
    End Sub


    ''' <summary>
    ''' Resolves one article from objUtil's single internal number within fertigeArtikel and hands
    ''' it to ShowArtikelBestaende with the main form as owner.
    ''' </summary>
    Private Sub checkBestaende()
        objUtil.ShowArtikelBestaende(ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True), ObjectHandler.MainForm)
    End Sub


    ''' <summary>
    ''' Enter repeats the cart logic of ArtikelToWarenkorb line for line, so any change to one
    ''' should be copied to the other.
    ''' </summary>
    Private Sub Artikel_Suchen_Einzel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.grdArtikel.SelectedRows IsNot Nothing Then
                ObjectHandler.MainForm.grdWarenkorb.Enabled = False

                If Me.grdArtikel.SelectedRows.Count > 1 Then
                    objUtil.addToWarenkorb(True)
                ElseIf Me.grdArtikel.SelectedRows.Count = 1 Then
                    objUtil.addToWarenkorb(False)
                End If

                ObjectHandler.MainForm.grdWarenkorb.Enabled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Handles right mouse-up on both the ISBN and the EAN box. The search entry is offered only
    ''' for the box that was clicked, and only if that box is non-empty.
    ''' </summary>
    Private Sub showPopUpMenu(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Detaill_ISBN.MouseUp, Detaill_EAN.MouseUp
        Dim objPopUp As Quatero.Basis.Forms.PopUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            objPopUp = New Quatero.Basis.Forms.PopUp(Me)
            ' Stores the clicked box's raw text as ObjectHandler.InternetSuchbegriff, for use by
            ' the standard popup items that objUtil adds.
            ObjectHandler.InternetSuchbegriff = CType(sender, Control).Text

            If objUtil.checkStandardPopUpAktiv = True Then
                Select Case CType(sender, TextBox).Name
                    Case Detaill_EAN.Name
                        ' Hyphens are stripped before the emptiness test, so a box holding only
                        ' "--" gets no search entry.
                        If Trim(Replace(Detaill_EAN.Text, "-", "")) <> "" Then
                            objPopUp.AddItem("EAN Suche starten", AddressOf searchEAN)
                        End If
                    Case Detaill_ISBN.Name
                        If Trim(Replace(Detaill_ISBN.Text, "-", "")) <> "" Then
                            objPopUp.AddItem("ISBN Suche starten", AddressOf searchISBN)
                        End If
                End Select

                objUtil.addPopUpStandardItems(objPopUp)
            End If
            ' Show runs even when the standard popup is off, and in that case this method has
            ' added no entries.
            objPopUp.Show()
        End If
    End Sub

    ''' <summary>
    ''' Clears the filter, then sets the search text to the IS= prefix plus the ISBN without
    ''' hyphens, for example "978-3-16" becomes "IS=978316". It then switches to the all-sources
    ''' button before searching.
    ''' </summary>
    Private Sub searchISBN()
        ObjectHandler.propArtikel_Filter.FilterLeeren(True)
        ObjectHandler.MainForm.Suchbegriff.Text = "IS=" & Replace(m_CurShownArtikel.ISBN, "-", "")
        ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_Alle, New System.EventArgs, False, False)
        ObjectHandler.MainForm.NachArtikelSuchen(True, True)
    End Sub


    Private Sub searchEAN()
        ObjectHandler.propArtikel_Filter.FilterLeeren(True)
        ObjectHandler.MainForm.Suchbegriff.Text = "EA=" & Replace(m_CurShownArtikel.EAN, "-", "")
        ' Unlike searchISBN, this rebuilds the filter's keyword with StichwortBasteln after the
        ' text is set, and passes False as the second argument to NachArtikelSuchen.
        ObjectHandler.propArtikel_Filter.suchString.StichwortBasteln()
        ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_Alle, New System.EventArgs, False, False)
        ObjectHandler.MainForm.NachArtikelSuchen(True, False)
    End Sub


    Private Sub Detaill_PDF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Detaill_PDF.MouseClick
        Dim objPDF As New clsDownloadFile

        If Me.m_CurShownArtikel.PDFURL <> "" And Me.m_CurShownArtikel.PDFURL <> "-1" Then
            ' URLs containing one of the listed preview hosts are opened with Process.Start in the
            ' default handler. Any other URL goes to downloadPDF.
            If Me.m_CurShownArtikel.PDFURL.Contains("libreka.de") = True Or Me.m_CurShownArtikel.PDFURL.Contains("http://www.digital-media-repository.com") = True _
                Or Me.m_CurShownArtikel.PDFURL.Contains("book2look.com") = True Or Me.m_CurShownArtikel.PDFURL.Contains("gbspreview") = True _
                Or Me.m_CurShownArtikel.PDFURL.Contains("blickinsbuch.de") = True Then
                System.Diagnostics.Process.Start(Me.m_CurShownArtikel.PDFURL)
            Else
                objPDF.downloadPDF(Me.m_CurShownArtikel.PDFURL)
            End If
        ElseIf Me.m_CurShownArtikel.DatenbankHerkunft.Contains(ObjectHandler.Grunddaten.AmazonZugang.Anzeigename) = True And Detaill_PDF.Text <> "nicht verfügbar" Then
            ' The download call is expected to fill PDFURL, and the following test reads that
            ' field to choose between success and failure.
            objUtil.donwloadAmazonPDF(m_CurShownArtikel)
            If Me.m_CurShownArtikel.PDFURL <> "" Then
                Me.Detaill_PDF.Text = "PDF Datei öffnen"
                ObjectHandler.MainForm.InfoLeisteSetzen("Es wurde eine PDF Datei gefunden. Zum abrufen bitte anklicken.", HinweisTyp.Ok)
            Else
                ' Records the failed lookup so that the first branch is skipped on the next click.
                Me.m_CurShownArtikel.PDFURL = "-1"
                Me.Detaill_PDF.Text = "nicht verfügbar"
                Me.Detaill_PDF.ForeColor = Color.Black
                ObjectHandler.MainForm.InfoLeisteSetzen("Es konnte keine PDF Datei gefunden werden.", HinweisTyp.Ok)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty VideoURL is ignored. Otherwise, the URL goes to downloadVideo.
    ''' </summary>
    Private Sub Detaill_Video_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Detaill_Video.MouseClick
        Dim objVideo As New clsDownloadFile

        If Me.m_CurShownArtikel.VideoURL <> "" Then
            objVideo.downloadVideo(Me.m_CurShownArtikel.VideoURL)
        End If
    End Sub

    ''' <summary>
    ''' Same as the video handler, but the parent form is also passed to downloadAudio.
    ''' </summary>
    Private Sub Detaill_Audio_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Detaill_Audio.MouseClick
        Dim objAUDIO As New clsDownloadFile

        If Me.m_CurShownArtikel.AudioURL <> "" Then
            objAUDIO.downloadAudio(Me.m_CurShownArtikel.AudioURL, Me.ParentForm)
        End If
    End Sub

    Private Sub getReiheUmbreit()
        ObjectHandler.MainForm.InfoLeisteSetzen("Reihensuche wird gestartet, bitte warten...", HinweisTyp.Ok)
        ' Stops any running search before the search text and hit-limit settings are overwritten.
        ObjectHandler.MainForm.sucheAnhalten(True)
        ' This search uses the whole trimmed identifier as one criterion. The Bratavan and KNV
        ' searches split it on spaces.
        ObjectHandler.MainForm.Suchbegriff.Text = SuchArt.kritReihe & Trim(Me.m_CurShownArtikel.SeriesIdentifier)
        ' Copies the current DisableMaxHits into MaxHitsSTandard and sets resetMaxHits before
        ' forcing DisableMaxHits to True. This keeps the earlier setting on the main form while
        ' this search runs without a hit limit.
        ObjectHandler.MainForm.MaxHitsSTandard = ObjectHandler.Grunddaten.Allgemein.DisableMaxHits
        ObjectHandler.MainForm.resetMaxHits = True
        ObjectHandler.MainForm.manuelleSuche = True
        ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = True
        ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_Umbreit, New System.EventArgs, False, False)
        ObjectHandler.MainForm.NachArtikelSuchen(True, True)
    End Sub

    ''' <summary>
    ''' Each space in the trimmed identifier becomes an AND with a new series criterion. For
    ''' example, "Alpha Beta" becomes kritReihe &amp; "Alpha UND " &amp; kritReihe &amp; "Beta".
    ''' </summary>
    Private Sub getReiheBratavan()
        ObjectHandler.MainForm.InfoLeisteSetzen("Reihensuche wird gestartet, bitte warten...", HinweisTyp.Ok)
        ObjectHandler.MainForm.sucheAnhalten(True)
        ObjectHandler.MainForm.Suchbegriff.Text = SuchArt.kritReihe & Trim(Me.m_CurShownArtikel.SeriesIdentifier).Replace(" ", " UND " & SuchArt.kritReihe)
        ObjectHandler.MainForm.MaxHitsSTandard = ObjectHandler.Grunddaten.Allgemein.DisableMaxHits
        ObjectHandler.MainForm.resetMaxHits = True
        ObjectHandler.MainForm.manuelleSuche = True
        ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = True
        ' Only the two origins for which getSeries calls this method select a source. Any other
        ' origin would search on the source already active.
        Select Case Me.m_CurShownArtikel.DatenbankHerkunft
            Case SuchArt.DB_KOE
                ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_KOE, New System.EventArgs, False, False)
            Case SuchArt.DB_Bratavan
                ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_Bratavan, New System.EventArgs, False, False)
        End Select
        ObjectHandler.MainForm.NachArtikelSuchen(True, True)
    End Sub

    ''' <summary>
    ''' Takes the series text as a parameter, because getSeries can pass either the referenced
    ''' series from the menu text or the article's own identifier.
    ''' </summary>
    Private Sub getReiheKNV(ByVal ReihenText As String)
        ObjectHandler.MainForm.InfoLeisteSetzen("Reihensuche wird gestartet, bitte warten...", HinweisTyp.Ok)
        ObjectHandler.MainForm.sucheAnhalten(True)
        ' Uses kritReihenTitel instead of kritReihe and splits on spaces in the same way. For
        ' example, "Alpha Beta" becomes kritReihenTitel & "Alpha UND " & kritReihenTitel & "Beta".
        ObjectHandler.MainForm.Suchbegriff.Text = SuchArt.kritReihenTitel & Trim(ReihenText).Replace(" ", " UND " & SuchArt.kritReihenTitel)
        ObjectHandler.MainForm.MaxHitsSTandard = ObjectHandler.Grunddaten.Allgemein.DisableMaxHits
        ObjectHandler.MainForm.resetMaxHits = True
        ObjectHandler.MainForm.manuelleSuche = True
        ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = True
        Select Case Me.m_CurShownArtikel.DatenbankHerkunft
            Case SuchArt.DB_KNV
                ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_KNV, New System.EventArgs, False, False)
            Case SuchArt.DB_KNVBG
                ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_KNVBG, New System.EventArgs, False, False)
        End Select
        ObjectHandler.MainForm.NachArtikelSuchen(True, True)
    End Sub

    ''' <summary>
    ''' Dispatches on the shown article's database origin. Three origin groups start a series search
    ''' on the main form, and all other origins run a background series-title lookup.
    ''' </summary>
    Private Sub getSeries(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Me.m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_KNV Or Me.m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_KNVBG Then
            ' For this origin group, sender must be a ToolStripMenuItem, because DirectCast throws
            ' for any other type.
            If DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Text.Contains("Verwiesene Reihe:") = True Then
                ' Removes the label prefix and trims the rest, so "Verwiesene Reihe: Alpha"
                ' becomes "Alpha".
                getReiheKNV(Trim(CType(sender, ToolStripMenuItem).Text.Replace("Verwiesene Reihe:", "")))
            Else
                getReiheKNV(Me.m_CurShownArtikel.SeriesIdentifier)
            End If
        ElseIf Me.m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_UMBREIT Then
            getReiheUmbreit()
        ElseIf Me.m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_Bratavan Or Me.m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_KOE Then
            getReiheBratavan()
        Else
            ObjectHandler.MainForm.InfoLeisteSetzen("Serientitel werden abgerufen, bitte warten...", HinweisTyp.Ok)
            ObjectHandler.MainForm.sucheAnhalten(True)
            Dim objVLB As New clsVLBAPI
            objVLB.OpenDatabase()
            objVLB.curDB = SuchArt.DB_VLB
            ' The lookup runs on a separate thread that receives SeriesIdentifier as its start
            ' parameter. The wait indicator and ThreadTimer are started after Thread.Start, and
            ' nothing in this method waits for the result.
            ThreadHandler.getSeriesThread = New Threading.Thread(AddressOf objVLB.getSerienTitel)
            ThreadHandler.getSeriesThread.Start(CType(Me.m_CurShownArtikel.SeriesIdentifier, String))
            ObjectHandler.MainForm.picture_LoadWait.Visible = True
            ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)
            ObjectHandler.MainForm.ThreadTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same threaded pattern as the series lookup in getSeries and calls the same
    ''' getSerienTitel method, but passes HierarchyIdentifier and does not set curDB.
    ''' </summary>
    Private Sub getHierarchie()
        ObjectHandler.MainForm.InfoLeisteSetzen("Hierarchie wird abgerufen, bitte warten...", HinweisTyp.Ok)
        ObjectHandler.MainForm.sucheAnhalten(True)
        Dim objVLB As New clsVLBAPI
        objVLB.OpenDatabase()
        ThreadHandler.getHierarchyThread = New Threading.Thread(AddressOf objVLB.getSerienTitel)
        ThreadHandler.getHierarchyThread.Start(CType(Me.m_CurShownArtikel.HierarchyIdentifier, String))
        ObjectHandler.MainForm.picture_LoadWait.Visible = True
        ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)
        ObjectHandler.MainForm.ThreadTimer.Start()
    End Sub

    ''' <summary>
    ''' Starts the publisher-series lookup on its own thread with Verlagsreihe as the parameter.
    ''' Unlike getSeries and getHierarchie, it does not show the wait indicator or start
    ''' ThreadTimer.
    ''' </summary>
    Private Sub getVerlagsreihe()
        ObjectHandler.MainForm.InfoLeisteSetzen("Verlagsreihe wird abgerufen, bitte warten...", HinweisTyp.Ok)
        ObjectHandler.MainForm.sucheAnhalten(True)
        Dim objKNV As New clsKNVAPI
        ThreadHandler.getVerlagsreihenThread = New Threading.Thread(AddressOf objKNV.getVerlagsreihe)
        ThreadHandler.getVerlagsreihenThread.Start(CType(Me.m_CurShownArtikel.Verlagsreihe, String))
    End Sub

    Private Sub getTitelViaAllgemeinesStichwort()
        ObjectHandler.MainForm.InfoLeisteSetzen("Allgemeine Titelsuche wird gestartet, bitte warten...", HinweisTyp.Ok)
        ObjectHandler.MainForm.sucheAnhalten(True)

        ' Searches by writing AllgemeinesStichwort into the filter's title field.
        ' StartCheckSuchbegriff then processes that text, and no source is toggled, so the
        ' currently active sources are searched.
        ObjectHandler.propArtikel_Filter.Titel_Filter.Text = Me.m_CurShownArtikel.AllgemeinesStichwort
        ObjectHandler.propArtikel_Filter.StartCheckSuchbegriff()
        ' Applies the same hit-limit handling as the series searches: the old value is saved,
        ' resetMaxHits is set and DisableMaxHits is forced to True.
        ObjectHandler.MainForm.MaxHitsSTandard = ObjectHandler.Grunddaten.Allgemein.DisableMaxHits
        ObjectHandler.MainForm.resetMaxHits = True
        ObjectHandler.MainForm.manuelleSuche = True
        ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = True

        ObjectHandler.MainForm.NachArtikelSuchen(True, True)
    End Sub

    ''' <summary>
    ''' Builds an order form for the shown article and initialises it with a new API client.
    ''' KNVOrderEbook follows the same pattern with a different client and init method.
    ''' </summary>
    Private Sub UmbreitOrderEbook()
        Dim objOrderForm As New frmOrderEbook(m_CurShownArtikel, ObjectHandler.MainForm)
        objOrderForm.initOrderUmbreit(New clsUmbreitAPI)
    End Sub

    Private Sub KNVOrderEbook()
        Dim objOrderForm As New frmOrderEbook(m_CurShownArtikel, ObjectHandler.MainForm)
        objOrderForm.InitOrderKNV(New clsKNVAPI)
    End Sub

    Private Sub WebserviceAngebotKaufen()
        ' The constructor selects offers. The purchase then uses the online customer ID from
        ' GlobaleVariablen and the customer group given here. WebserviceGesuchVerkaufen mirrors
        ' this with requests and sellGesuch.
        Dim objWebservice As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, "", False, False)
        objWebservice.buyAngebot(m_CurShownArtikel, ObjectHandler.GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)
    End Sub

    Private Sub WebserviceGesuchVerkaufen()
        Dim objWebservice As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, "", False, False)
        objWebservice.sellGesuch(m_CurShownArtikel, ObjectHandler.GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)
    End Sub

    Private Sub Picture_main_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture_main.MouseDown
        ' The popup is created on every mouse-down, but it is shown only for a right click when
        ' the article has a non-empty ImageURL.
        Dim objPopUp As New Quatero.Basis.Forms.PopUp(Me.Picture_main)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.m_CurShownArtikel.ImageURL <> "" Then
                objPopUp.AddItem("Dieses Cover auf dem Computer Speichern", AddressOf downloadCover)
                objPopUp.Show()
            End If
        End If
    End Sub

    Private Sub downloadCover()
        ' The notice is shown before the save dialog, with 5 passed to showPushInfo.
        objUtil.showPushInfo("GALRIVIK berechtigt Sie nur zum Speichern, aufgrund möglicher Urherberrechtsverletzungen aber nicht zur Weitergabe oder Weiternutzung von Coverbildern.", 5)
        Dim objCover As New clsDownloadFile
        objCover.SaveCover(m_CurShownArtikel.Image)
    End Sub


#Region "Steuerungselemente Filter"

    Private Sub FlowLayoutPanel1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel1.Resize
        ' Horizontal scrolling is turned off on every resize.
        FlowLayoutPanel1.HorizontalScroll.Enabled = False
        FlowLayoutPanel1.HorizontalScroll.Visible = False

        If ObjectHandler.Grunddaten.Allgemein.ShowFilialBox Then
            ' Scales the branch-stock panel in proportion to the flow panel's height. For example,
            ' a height of 350 gives 68 * (350 / 175) = 136. The panel is resized only when
            ' ShowFilialBox is set.
            panel_Filialbestand.Height = 68 * (FlowLayoutPanel1.Height / 175)
            FlowLayoutPanel1.Refresh()
        End If
    End Sub

    Private Sub FlowLayoutPanel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel1.MouseEnter, FlowPanel_Detaill.MouseEnter, FlowLayoutPanel1.MouseMove, FlowPanel_Detaill.MouseMove
        checkIsInBackground()
    End Sub

    Private Sub checkIsInBackground()
        If Me.isInBackground = True Then
        End If
    End Sub


#End Region

#Region "Läger holen"

    ''' <summary>
    ''' Shared by the availability and the quantity label. The fetch runs only while one of them
    ''' shows a placeholder text, so clicking a loaded value does nothing.
    ''' </summary>
    Private Sub Detaill_verfuegbar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detaill_verfuegbar.Click, Detaill_MengeLieferbar.Click
        If Detaill_verfuegbar.Text = "jetzt abrufen" Or Detaill_MengeLieferbar.Text = "jetzt abrufen" Or Detaill_MengeLieferbar.Text = "Meldenr abrufen" Then
            ' The wait display wraps a synchronous fetch, which runs on the UI thread.
            ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)
            LagerbestandHolen()
            ObjectHandler.WaitHandler.close()
        End If
    End Sub

    Private Sub LagerbestandHolen()
        ' Only origins whose name contains "KNV" are queried. All other origins skip straight to
        ' the redisplay at the end.
        If Me.m_CurShownArtikel.DatenbankHerkunft.Contains("KNV") = True Then
            Dim objKNV As New clsKNVAPI

            Dim objLieferbar As KNVWebserviceV2.OLAResponseType
            Dim objLieferbarRecord As KNVWebserviceV2.OLAResponseRecordType

            Try
                objLieferbar = Nothing
                If Me.m_CurShownArtikel.ISBN <> "" Then
                    ' The quick availability request is made only if the article has an ISBN or an
                    ' EAN. If it has neither, objLieferbar stays Nothing.
                    objLieferbar = objKNV.StartQuickOla(m_CurShownArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
                ElseIf Me.m_CurShownArtikel.EAN <> "" Then
                    objLieferbar = objKNV.StartQuickOla(m_CurShownArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
                End If

                ' Reads only the first response record. Any exception in this block, including a
                ' response that is Nothing, lands in the Catch, which sets the quantity to "0".
                objLieferbarRecord = objLieferbar.OLAResponseRecord(0)
                Me.m_CurShownArtikel.MengeLieferbar = objLieferbarRecord.Lieferbaremenge
                If objLieferbarRecord.Meldetext <> "" Then
                    Me.m_CurShownArtikel.MeldeText = objLieferbarRecord.Meldetext
                End If
                If objLieferbarRecord.MeldenummerSpecified = True Then
                    Me.m_CurShownArtikel.Meldenummer = objLieferbarRecord.Meldenummer
                End If
                Me.m_CurShownArtikel.Erscheinungsdatum = objLieferbarRecord.Erscheinungstermin

                objLieferbarRecord = Nothing
                ' A positive quantity marks the article as deliverable and clears the message
                ' number and text that were just copied from the response.
                If m_CurShownArtikel.MengeLieferbar > 0 Then
                    m_CurShownArtikel.Lieferbar = True
                    m_CurShownArtikel.Meldenummer = ""
                    m_CurShownArtikel.MeldeText = ""
                End If


            Catch ex As Exception
                Me.m_CurShownArtikel.MengeLieferbar = "0"
            End Try

            Try
                If m_CurShownArtikel.MengeLieferbar > 0 Then
                    m_CurShownArtikel.Lieferbar = True
                    m_CurShownArtikel.Meldenummer = ""
                    m_CurShownArtikel.MeldeText = ""
                End If
            Catch ex As Exception

            End Try

            objKNV = Nothing
        End If

        ' Always redisplays the shown article, whether or not a query was made. The discount flag
        ' comes from RabattImmerAnzeigen.
        showArtikel(m_CurShownArtikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, True, True)
    End Sub

#End Region


#Region "Allgemeine Ereignisse Detaillansicht"

    Private Sub Detaill_PreisD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Detaill_verfuegbar.KeyUp, Detaill_MengeLieferbar.KeyUp, Detaill_PreisA.KeyUp, _
                Detaill_BestNr.KeyUp, Detaill_PreisD.KeyUp, Detaill_PreisCH.KeyUp, Detaill_ISBN.KeyUp, Detaill_PDF.KeyUp, Detaill_EAN.KeyUp, _
                Detaill_AufLager.KeyUp, Detaill_Video.KeyUp, Detaill_Audio.KeyUp
        ' Pressing Up or Down in any detail box returns focus to the grid, so the arrow keys go
        ' back to moving between rows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            Me.grdArtikel.Focus()
            Me.grdArtikel.Select()
        End If

        Try
            ' Shortcuts are switched off again on every key-up. For senders that are not
            ' TextBoxes, the cast throws and the exception is ignored.
            DirectCast(sender, TextBox).ShortcutsEnabled = False
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Detaill_PreisD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Detaill_verfuegbar.KeyDown, Detaill_MengeLieferbar.KeyDown, Detaill_PreisA.KeyDown, _
            Detaill_BestNr.KeyDown, Detaill_PreisD.KeyDown, Detaill_PreisCH.KeyDown, Detaill_ISBN.KeyDown, Detaill_PDF.KeyDown, Detaill_EAN.KeyDown, _
            Detaill_AufLager.KeyDown, Detaill_Video.KeyDown, Detaill_Audio.KeyDown
        ' Shortcuts are enabled only when Control is the sole modifier. Together with the KeyUp
        ' handler, this limits them to the time the key is held.
        If e.Modifiers = Keys.Control Then
            Try
                DirectCast(sender, TextBox).ShortcutsEnabled = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The audio box never keeps focus, because entering it hands focus straight to the grid.
    ''' </summary>
    Private Sub Detaill_Audio_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detaill_Audio.Enter
        Me.grdArtikel.Focus()
    End Sub

#End Region

#Region "Cover Vergrössern"

    Private Sub FlowPanel_Detaill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowPanel_Detaill.Click
        ' Clicking the panel moves focus to the panel itself.
        FlowPanel_Detaill.Focus()
    End Sub

    Private Sub Picture_main_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture_main.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Try
                ' Both the article and its image are checked for Nothing first, and any exception
                ' while opening the enlarged view is swallowed.
                If Me.m_CurShownArtikel IsNot Nothing AndAlso m_CurShownArtikel.Image IsNot Nothing Then
                    ' The enlarged view opens only when the image does not equal the Buch resource
                    ' image.
                    If Me.m_CurShownArtikel.Image.Equals(My.Resources.Buch) = False Then
                        CoverLupe = New CoverView
                        CoverLupe.ShowBig(ObjectHandler.MainForm, objUtil, Me.m_CurShownArtikel.Image)
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Scans the rows linearly and compares cell 0 with lfdnrIntern. The first match is selected
    ''' and scrolled to the top of the view, and the loop then exits. If no row matches, the
    ''' selection and scroll position stay unchanged.
    ''' </summary>
    Public Sub setActiveRow(ByVal lfdnrIntern As Long)
        Dim intI As Integer

        For intI = 0 To Me.grdArtikel.Rows.Count - 1
            If Me.grdArtikel.Rows(intI).Cells(0).Value = lfdnrIntern Then
                Try
                    Me.grdArtikel.Rows(intI).Selected = True
                    Me.grdArtikel.FirstDisplayedScrollingRowIndex = intI
                    Me.grdArtikel.Refresh()
                Catch ex As Exception
                    'Grid kutzfristig disabled
                End Try
                Exit For
            End If
        Next

    End Sub

    Private Sub grdArtikel_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdArtikel.SelectionChanged
        ' While blnKeyDown is True, selection changes do not reload the detail view. When it is
        ' False, each change calls EinzelTitelAufrufen(False).
        If Me.blnKeyDown = False Then
            Me.EinzelTitelAufrufen(False)
        End If
    End Sub

End Class
