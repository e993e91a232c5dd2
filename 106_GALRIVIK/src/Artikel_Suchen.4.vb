' Handles the article search on the main form: picking a source database from the toolbar,
' starting and stopping a search, and the startup sequence that loads settings, exchange rates and
' optional modules. ToogleSuche sets the filter for the clicked source and, when its result list
' is empty, calls NachArtikelSuchen. NachArtikelSuchen checks the demo quota, resets the results,
' hands the term to DetailSucheAnstossen and records the start time in SuchDauer. sucheAnhalten
' reads SuchDauer back to report the duration. When nothing was found in a single source, it can
' restart the search across all sources through ToogleSuche. initBib runs the startup steps in a
' fixed order, with initVariables first.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.MouseButtons
Imports System.Threading
Imports System.Security.Principal
Imports System.Web.Services
Imports Quatero.Basis.Forms
Imports clsGrunddaten
Imports System.Timers
Imports Quatero.Controls
Imports Quatero.Artikel
Imports System.Globalization

Partial Public Class Artikel_Suchen
    Inherits EvrovanForm

    ''' <summary>
    ''' Toolbar handler that makes the clicked source the only checked button, like a radio group.
    ''' The optional flags let code callers decide whether a search may start: mitSucheBeiAlle gates
    ''' any search, and forceSuche starts one on the all-sources button even when StartSearchOnAll
    ''' is off.
    ''' </summary>
    Public Sub ToogleSuche(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal mitSucheBeiAlle As Boolean = True, Optional forceSuche As Boolean = False) Handles cmd_AbeBooks.Click, cmd_Alle.Click, cmd_Amazon.Click, cmd_Booklooker.Click, cmd_Buchfreund.Click, cmd_KNV.Click, cmd_KNVBG.Click, cmd_KOE.Click, cmd_Libras.Click, cmd_Umbreit.Click, cmd_VLB.Click, cmd_VLB_Schulbuch.Click

        ' Leaving the start page switches to the configured default view and builds its subform,
        ' so the results have a grid to show in.
        If m_Maskenmodus = MaskenModus.StartPage Then
            m_Maskenmodus = ObjectHandler.Grunddaten.Allgemein.StandardAnsicht
            SubFormSetzen(True, False)
        End If

        ' The sender must be a ToolStripButton, or this cast throws; sucheAnhalten passes cmd_Alle
        ' directly for this reason.
        Dim curTool = CType(sender, System.Windows.Forms.ToolStripButton)
        Dim curItem As System.Windows.Forms.ToolStripItem
        ' The first case whose name check matches wins, and Contains matches prefixes. For
        ' example, "cmd_KNVBG".Contains("cmd_KNV") is true, so cmd_KNVBG selects the KNV filter,
        ' and cmd_VLB_Schulbuch likewise selects VLB. Any new button must be ordered with this in
        ' mind.
        Select Case True
            Case curTool.Name.Contains(cmd_Alle.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Allgemein, False)
            Case curTool.Name.Contains(cmd_KNV.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.KNV, False)
            Case curTool.Name.Contains(cmd_KOE.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.KOE, False)
            Case curTool.Name.Contains(cmd_Bratavan.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Bratavan, False)
            Case curTool.Name.Contains(cmd_VLB.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.VLB, False)
            Case curTool.Name.Contains(cmd_Umbreit.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Umbreit, False)
            Case curTool.Name.Contains(cmd_Libras.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Libras, False)
            Case curTool.Name.Contains(cmd_AbeBooks.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.AbeBooks, False)
            Case curTool.Name.Contains(cmd_Amazon.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.AMAZON, False)
            Case curTool.Name.Contains(cmd_Booklooker.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Booklooker, False)
            Case curTool.Name.Contains(cmd_Buchfreund.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Buchfreund, False)
            Case curTool.Name.Contains(cmd_BelletraWebserviceBelletra.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.BelletraWebserviceBelletra, False)
            Case curTool.Name.Contains(cmd_BelletraWebserviceAngebote.Name)
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.BelletraWebserviceAngebote, False)
            Case curTool.Name.Contains(cmd_BelletraWebserviceGesuche.Name) 'Bei Gesuch Anzeige der bisherigen Liste ermöglichen
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.BelletraWebserviceGesuche, False)
                ' Earlier request results are copied in only when the finished list is empty, so
                ' switching back to this button repeatedly does not add them twice. Both sides are
                ' evaluated, because And does not short-circuit.
                If ArtikelHandler.fertigeArtikel.Count = 0 And ArtikelHandler.GefundeneArtikel_BelletraGesuche.Count > 0 Then
                    ArtikelHandler.fertigeArtikel.AddRange(ArtikelHandler.GefundeneArtikel_BelletraGesuche)
                End If
            Case Else
                ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Allgemein, False)
        End Select

        ' The exact type name is compared, so only plain ToolStripButtons are unchecked;
        ' separators, labels and derived button types are left as they are.
        For Each curItem In SuchAnbieter.Items
            If curItem.GetType.Name.Equals("ToolStripButton") Then
                CType(curItem, ToolStripButton).Checked = False
            End If
        Next

        CType(sender, ToolStripButton).Checked = True
        ' A search starts only when the selected source has no results yet. It also needs either a
        ' single source selected, the all-sources search enabled in the settings, or forceSuche
        ' set. For example, clicking back to a source that already holds hits only redisplays
        ' them.
        If mitSucheBeiAlle AndAlso (Not cmd_Alle.Checked Or ObjectHandler.Grunddaten.Allgemein.StartSearchOnAll Or forceSuche) AndAlso getCurArtikelListBySelectedDB.Count = 0 Then
            If Suchbegriff.Text <> "" Then
                ' A temporary max-hits override is reverted to the standard before the new search,
                ' the same way sucheAnhalten does at the end of a search.
                If resetMaxHits Then
                    resetMaxHits = False
                    ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = MaxHitsSTandard
                End If
                If cmd_BelletraWebserviceGesuche.Checked Then
                    highlightSpecified(cmd_BelletraWebserviceGesuche, 0)
                End If
                Call NachArtikelSuchen(False, True)
            Else
                ' With the requests button checked, a search runs even with an empty term,
                ' matching the check in NachArtikelSuchen.
                If cmd_BelletraWebserviceGesuche.Checked Then
                    Call NachArtikelSuchen(False, True)
                End If
            End If
        End If
        ' Runs whether or not a search was started, so the grid always shows the list of the
        ' currently selected source.
        fertigeArtikelLaden(getCurArtikelListBySelectedDB)

    End Sub

    Private Sub Suchbegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Suchbegriff.KeyDown
        CheckKeyForSearch(e)
    End Sub

    ''' <summary>
    ''' withReset clears previous results before searching; ToogleSuche passes False because the
    ''' selected list is already empty there. manuell is passed through to DetailSucheAnstossen. The
    ''' search button is disabled first and re-enabled here only on the failure branches.
    ''' </summary>
    Friend Sub NachArtikelSuchen(Optional ByVal withReset As Boolean = True, Optional ByVal manuell As Boolean = False)
        SuchstringVolltext = ""

        btnSuchen.Enabled = False


        ' An empty term is accepted only when the requests source is checked.
        If Not Suchbegriff.Text.Equals(String.Empty) Or cmd_BelletraWebserviceGesuche.Checked Then 'Falls ein Suchbegriff eingegeben wurde
            If keineDBAktiv = False Then

                ' Demo (Direkt bei der Suche die Sperre eintragen)
                If ObjectHandler.GlobaleVariablen.DemoExpired Then
                    ' In an expired demo the counter allows four searches. The fourth call still
                    ' increments and searches, and the fifth call lands here. It sets today's
                    ' requests to 99, stores the date as yyyy-MM-dd, saves the settings and leaves
                    ' without searching.
                    If demoSearchCount >= 4 Then
                        ObjectHandler.Grunddaten.Allgemein.DemoRequestsToday = 99

                        If demoSearchCount >= 4 Then
                            objUtil.showMessageOK("Die letzte offene Suchanfrage wurde verbraucht. Weitere Suchen sind nicht mehr möglich.", "Demo abgelaufen")
                        ElseIf demoSearchCount >= 5 Then
                            objUtil.showMessageOK("Sie haben die maximal erlaubte Anzahl von Suchanfragen für diese Demoversion erreicht. Suche wird abgebrochen.", "Demo abgelaufen")
                        End If

                        ObjectHandler.Grunddaten.Allgemein.DemoLastUsedDate = Date.Now.Year.ToString & "-" & Strings.Format(Date.Now.Month, "00") & "-" & Strings.Format(Date.Now.Day, "00")
                        objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)

                        ObjectHandler.WaitHandler.close()

                        Exit Sub
                    Else
                        ' The count is saved to the settings file on every demo search, so it
                        ' holds across restarts. The remaining number is 5 minus the new count;
                        ' going from 1 to 2 shows 3.
                        demoSearchCount = demoSearchCount + 1
                        ObjectHandler.Grunddaten.Allgemein.DemoRequestsToday = demoSearchCount
                        objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)

                        objUtil.showMessageOK("Sie haben für heute noch " & CStr(5 - demoSearchCount) & " Suchanfragen offen bevor GALRIVIK beendet wird", "DEMO")
                    End If
                End If

                ' The start time is kept as a string and later parsed with Convert.ToDateTime in
                ' sucheAnhalten to compute the duration.
                SuchDauer = Date.Now.ToString

                If withReset Then
                    ' The second argument carries the requests button state into the reset.
                    Call sucheZurücksetzen(True, cmd_BelletraWebserviceGesuche.Checked)
                End If

                InfoLeisteSetzen("Suche läuft, bitte warten...", HinweisTyp.Ok)
                ' Forces a repaint of the toolbar so the new status text appears before the search
                ' starts.
                SuchAnbieter.Update()

                If ObjectHandler.Grunddaten.Allgemein.DisposeFilterOnSearch Then
                    filterAusblenden()
                End If

                objSearchHandler = ObjectHandler.Searchhandler
                picture_LoadWait.Visible = True
                DetailSucheAnstossen(Suchbegriff.Text, False, manuell)

                'Verlauf speichern
                list_SearchHistory.Items.Insert(0, clsBaseFunctions.nz(Replace(Suchbegriff.Text, " UND ", " "), ""))
            Else
                InfoLeisteSetzen("Es wurde keine aktive Datenbank gefunden. Suche kann nicht fortgesetzt werden.", HinweisTyp.Vorsicht)
                btnSuchen.Enabled = True
            End If
        Else
            ' eintrag in Infoleiste senden um Sie darauf hinzuweisen dass Sie einen Begriff eingeben sollen...
            InfoLeisteSetzen("Sie haben keinen Suchbegriff eingegeben. Bitte versuchen Sie es erneut", HinweisTyp.Vorsicht)
            btnSuchen.Enabled = True
        End If
        ' Runs on every path, including the error branches, so keyboard focus returns to the grid
        ' of the current view.
        Select Case Maskenmodus
            Case MaskenModus.Einzel : ObjectHandler.propArtikel_Suche_Einzel.grdArtikel.Focus()
            Case MaskenModus.Liste : ObjectHandler.propArtikel_Suche_Liste.grdArtikel.Focus()
            Case MaskenModus.Spalten : ObjectHandler.propArtikel_Suche_Spalte.grdArtikel.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter starts a search with a full reset, and Escape stops or clears. Other keys are ignored
    ''' and e is not changed.
    ''' </summary>
    Public Sub CheckKeyForSearch(ByRef e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            NachArtikelSuchen()
        ElseIf e.KeyCode = Keys.Escape Then
            Escape()
        End If
    End Sub

    ''' <summary>
    ''' When search threads are still running, Escape stops the search, and the ClearResultsOnStop
    ''' setting decides whether results are dropped. When all threads are idle, it instead clears
    ''' the term and the filter. The search bar is cleared and focused in both cases.
    ''' </summary>
    Private Sub Escape()
        If Not ThreadHandler.checkAllThreadsStoppedBool Then
            Call sucheZurücksetzen(ObjectHandler.Grunddaten.Allgemein.ClearResultsOnStop, False)
            InfoLeisteSetzen("Die Suche wurde angehalten.", HinweisTyp.Ok)
        Else
            Suchbegriff.Text = ""
            ObjectHandler.propArtikel_Filter.FilterLeeren(Not check_Volltext.Checked)
        End If
        ClearAndFocusSearchbar()

    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        NachArtikelSuchen()
    End Sub

#Region " INIT "

    ''' <summary>
    ''' Startup sequence shown on the splash screen. initVariables runs first so that the main form
    ''' reference, the thread culture and the delegates are set before the cart, the notes, the
    ''' databases and the other modules load.
    ''' </summary>
    Public Sub initBib(ByVal showInfoScreens As Boolean)
        setSplashScreen("Die Bibliografie wird geladen, bitte warten...")
        initVariables(showInfoScreens)


        ' -- lädt den Warenkorb und die dazugehörigen Artikel
        objXML.WarenkorbLoad()

        initNotizzettel()

        DatenbankenEintragen()
        SubFormSetzen(True, True)

        checkForUpdates()
        initBestellDB()
        initImport()
        initGalrivikWebservice()
        initCurrencies()
        ShowNewFeatures()

        setSplashScreen("Die Bibliografie wurde geladen und kann nun verwendet werden.")
    End Sub

    Private Sub initCurrencies()

        ' Exchange rates are fetched only when automatic updating is enabled; otherwise the stored
        ' rates stay.
        If ObjectHandler.Grunddaten.Allgemein.AutoUpdateCurrencies Then
            setSplashScreen("Währungen werden aktualisiert...")
            Dim curDouble As clsDouble = New clsDouble
            Dim arrExchanges(1, 1) As String
            arrExchanges = curDouble.getECBCurrencyExchanges
            Try
                ' Index 0 is skipped, and the loop covers columns 1 to n-1 of the 2-by-n result.
                ' For example, a 2x5 array has Length 10, so i runs from 1 to 4. Row 0 holds the
                ' currency code and row 1 the rate.
                For i As Integer = 1 To (arrExchanges.Length / 2) - 1
                    If arrExchanges(1, i) <> "" Then
                        If arrExchanges(0, i).Contains("USD") Then
                            ' The dot is replaced by a comma before CDbl, which parses with the
                            ' thread culture set in initVariables, and the rate is inverted. For
                            ' example, "1.25" becomes 1/1.25 = 0.8.
                            ObjectHandler.Grunddaten.Allgemein.DollarInEuro = (1 / CDbl(arrExchanges(1, i).Replace(".", ",")))
                        ElseIf arrExchanges(0, i).Contains("GBP") Then
                            ObjectHandler.Grunddaten.Allgemein.PfundInEuro = (1 / CDbl(arrExchanges(1, i).Replace(".", ",")))
                        ElseIf arrExchanges(0, i).Contains("CHF") Then
                            ObjectHandler.Grunddaten.Allgemein.FrankenInEuro = (1 / CDbl(arrExchanges(1, i).Replace(".", ",")))
                        End If
                    End If
                Next
            Catch ex As Exception
                ' A parse error stops the loop, so rates assigned before it are kept and later
                ' ones keep their old values.
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim initialisieren der Umrechnungskurse")
            End Try
        End If
    End Sub

    Private Sub ShowNewFeatures()
        ' The dialog is modal, so startup waits until it is closed.
        If IO.File.Exists(Application.StartupPath & "\" & SuchArt.const_FeatureFileName) Then
            Dim objFrmNF As NewFeatures = New NewFeatures()
            objUtil.setlocation(objFrmNF, Me)
            objFrmNF.ShowDialog()
        End If
    End Sub

    Private Sub initBestellDB()
        Dim objBestDB As GALRIVIK_OrderV2
        If ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
            ' The order database is initialised only when the configured data folder exists. The
            ' connection is then closed right away, as this step only prepares the database.
            If IO.Directory.Exists(ObjectHandler.Grunddaten.SettingsOrder.PfadBestelldaten) Then
                setSplashScreen("Die Bestelldatenbank wird generiert.")
                objBestDB = New GALRIVIK_OrderV2(ObjectHandler.Grunddaten.SettingsOrder)
                objBestDB.InitSQL()
                objBestDB.closeDB()
                objBestDB = Nothing
            End If
        End If

    End Sub

    Private Sub initGalrivikWebservice()
        setSplashScreen("GALRIVIK Webservice wird geladen...")
        ' Posting and buying are enabled only when a registered customer number exists and equals
        ' the online customer ID. An empty number or a mismatch disables both.
        If ObjectHandler.Grunddaten.BelletraZugang.RegistrierteKundenNr <> "" Then
            If ObjectHandler.GlobaleVariablen.Online_KundenID <> ObjectHandler.Grunddaten.BelletraZugang.RegistrierteKundenNr Then
                ObjectHandler.Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv = False
                ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot = False
            Else
                ObjectHandler.Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv = True
                ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot = True
            End If
        Else
            ObjectHandler.Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv = False
            ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot = False
        End If

    End Sub

    Private Sub initImport()
        setSplashScreen("Importverarbeitung wird konfiguriert...")
        If ObjectHandler.Grunddaten.Import.ImportActivated Then
            ObjectHandler.AutoImport.show()
        Else
            ObjectHandler.AutoImport.close()
        End If
    End Sub

    Private Sub initNotizzettel()
        ' When the local and global notes paths are the same, both load buttons are hidden.
        ' Otherwise only the button for the set not loaded at startup is shown.
        If ObjectHandler.Grunddaten.Allgemein.isSpeicherpfadNotizzettelGleich Then
            cmd_LokaleNotizzettelLaden.Visible = False
            cmd_GlobaleNotizzettelLaden.Visible = False
        Else
            If ObjectHandler.Grunddaten.Allgemein.GlobalerNotizzettelBeimStart Then
                cmd_GlobaleNotizzettelLaden.Visible = False
                cmd_LokaleNotizzettelLaden.Visible = True
            Else
                cmd_GlobaleNotizzettelLaden.Visible = True
                cmd_LokaleNotizzettelLaden.Visible = False
            End If
        End If
        objNotizzettel.initNotizzettel(Me.combo_Notizzettel, CType(grdNotizZettel, EvrovanDataGridView), NotizzettelGlobalOderLokalAktiv)
    End Sub

    Private Sub checkForUpdates()
        ' Any update setting other than 3 triggers a check, with the value cast to
        ' AutomatischesUpdateNach.
        If ObjectHandler.Grunddaten.Allgemein.AutomatischesUpdate <> 3 Then
            Dim objUpdate As clsUpdate = New clsUpdate
            setSplashScreen("Nach Updates suchen...")
            objUpdate.checkForUpdatesOnStartup(CType(ObjectHandler.Grunddaten.Allgemein.AutomatischesUpdate, AutomatischesUpdateNach))

            objUpdate = Nothing
        End If

        objUtil.checkPushInfoExists(10)

    End Sub

    ''' <summary>
    ''' Does nothing when no splash form exists or it is hidden, so init steps can call it after
    ''' startup too.
    ''' </summary>
    Public Sub setSplashScreen(ByVal strText As String)
        If Not ObjectHandler.frmSplashscreen Is Nothing Then
            If ObjectHandler.frmSplashscreen.Visible Then
                ObjectHandler.frmSplashscreen.SetInfo(strText)
            End If
        End If
    End Sub

    Private Sub initVariables(ByVal showInfosScreens As Boolean)
        Dim objNewAppSettings As clsApplicationSettings = New clsApplicationSettings
        Try
            ' Everything in this Try shares one handler. A failure skips the remaining setup
            ' lines, logs the message, and continues with the user groups, demo and customer
            ' checks below.
            objUtil.LoadGlobalPath(ObjectHandler.GlobalPath.GlobalPath)

            ObjectHandler.MainForm = Me

            objweb = New clsWeb(Me, objUtil)

            setSplashScreen("Umgebungsvariablen werden geladen ...")

            ' Sets the culture for this thread only; the string-to-number conversions in
            ' initCurrencies depend on it.
            System.Threading.Thread.CurrentThread.CurrentCulture = ObjectHandler.CultureInfo

            'Startwert bei Allgemeiner Suche
            cmd_Alle.Checked = True
            'Immer in Einzelansicht starten!
            m_Maskenmodus = MaskenModus.Einzel

            ' m_Maskenmodus is set to single view here, but the Maskenmodus property is later set
            ' to the configured default view, which takes effect last.
            m_MitLeeremFormStart = True 'StadardWert immer beim Start ist das Maskenformat leer

            sfh_ArtikelFilter.SubForm = ObjectHandler.getNewArtikel_Filter
            Quatero.Basis.FormsCore.PopUpCore.PopUpBilder = Quatero.Basis.App.Bilder.ImageListMenueImage

            'Kleines Edelweiss anzeigen lassen!
            PopUp.PopUpBilder.Images.Add("edelweiss", My.Resources.edelweiss)

            'Suchfeldeinstellungen
            Suchbegriff.ContextMenu = New ContextMenu()

            ' -- delegates 
            AddArtikelToForm = AddressOf InsertArtikelIntoForm
            ' These delegates expose form methods such as the status bar, hit highlighting and
            ' stopping, so code outside this form can reach the form through them.
            SetInfoLeiste = AddressOf InfoLeisteSetzen
            setHighlight = AddressOf highlightAnzahlGefunden
            StopSearch = AddressOf sucheAnhalten
            System.Threading.Thread.CurrentThread.Priority = ThreadPriority.Normal

            '- LibraSSQL initialisieren
            ObjectHandler.LiBraSSQL.initConnection("", True)

            ' showInfosScreens is passed on, so the first-start checks and the user-group login
            ' dialog appear only when startup asks for them.
            ObjectHandler.Grunddaten.checkFirstStart(showInfosScreens)
            objUtil.setColorGrid(Me.grdWarenkorb)
            objUtil.setColorGrid(Me.grdNotizZettel)
            objUtil.LoadEvrovanDatagridOptions(Me.grdWarenkorb)
            objUtil.LoadEvrovanDatagridOptions(Me.grdNotizZettel)
            Maskenmodus = ObjectHandler.Grunddaten.Allgemein.StandardAnsicht
            SaveNewOptionsToXML()
            objNewAppSettings.writeConfigAfterSetup()
            cmd_Bestellen.Visible = ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders
            cmd_BestInfoBearbeiten.Visible = ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm
            cmd_BestellmodulAnzeigen.Visible = ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm
            BestellbuchÖffnenToolStripMenuItem.Enabled = ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm

            ' Not binds looser than =, so this reads as online use enabled and the requests
            ' database not Deaktiviert.
            GesuchEinstellenToolStripMenuItem.Enabled = ObjectHandler.Grunddaten.BelletraZugang.propOnlineBenutzen And Not ObjectHandler.Grunddaten.BelletraZugang.propUseDB_Gesuche = UseDBArt.Deaktiviert
            MeineGesucheToolStripMenuItem.Enabled = GesuchEinstellenToolStripMenuItem.Enabled
            MeineAngeboteToolStripMenuItem.Enabled = ObjectHandler.Grunddaten.BelletraZugang.propOnlineBenutzen And Not ObjectHandler.Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein = UseDBArt.Deaktiviert
            btn_benutzergruppenwahl.Visible = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated
            BenutzerToolStripMenuItem.Visible = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated


            If ObjectHandler.Grunddaten.Allgemein.StartMaximized = True Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            End If

        Catch ex As Exception
            setSplashScreen("Beim Laden der Umgebungsvariablen ist ein fehler aufgetreten. Bitte informieren Sie den Musterfirma Support.")
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "initVariables: " & ex.Message)
        End Try


        If showInfosScreens = True Then
            initBenutzergruppen()
        End If

        ObjectHandler.Grunddaten.checkDemoV2()

        ' If an online customer ID exists but differs from the registered number, a message is
        ' shown and posting and buying are turned off in the settings. Without an ID, or with
        ' posting inactive, buying is turned off.
        If ObjectHandler.GlobaleVariablen.Online_KundenID <> "" And ObjectHandler.Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv Then
            If ObjectHandler.GlobaleVariablen.Online_KundenID <> ObjectHandler.Grunddaten.BelletraZugang.RegistrierteKundenNr Then
                objUtil.showPushInfo("GALRIVIK hat festgestellt, dass Ihre Registrierungsinformationen für Angebote und Gesuche nicht stimmem. Das Kaufen und Einstellen von Angeboten und Gesuchen wird jetzt deaktiviert und ist erst nach erneuter Registrierung über die Einstellungen wieder möglich.", 20)
                ObjectHandler.Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv = False
                ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot = False
            Else
                ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot = True
            End If
        Else
            ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot = False
        End If

        checkIsKOECustomer()

    End Sub

    Private Sub initBenutzergruppen()

        Try
            ' With group mode active, a modal login dialog sets the mode; otherwise the user runs
            ' as Admin. setVisibility then applies the mode's visibility settings to this form.
            If ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated Then
                frmNutzerModusAuthentification = New GALRIVIK.NutzerModusAuthentification(True)
                objUtil.setlocation(frmNutzerModusAuthentification, Me)
                frmNutzerModusAuthentification.ShowDialog()
            Else
                ObjectHandler.GlobaleVariablen.setBenutzermodus(Benutzergruppenmodus.Admin)
            End If

            'Benutzergruppen public
            ObjectHandler.Grunddaten.Benutzergruppenmodus.setVisibility(Me)
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub checkIsKOECustomer()
        If ObjectHandler.GlobaleVariablen.isKoenemannModus Or ObjectHandler.GlobaleVariablen.online_isKOEMODE Then
            picture_Logo.Image = My.Resources.koenemann
        End If
    End Sub


    Private Sub SaveNewOptionsToXML()
    End Sub

#End Region


    ''' <summary>
    ''' Ends a search. It reports the result in the status bar, hides the wait indicator, stops
    ''' ThreadTimer and updates the hit highlighting; withClear also clears the results.
    ''' </summary>
    Public Sub sucheAnhalten(ByVal Optional withClear As Boolean = False)
        If resetMaxHits Then
            resetMaxHits = False
            ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = MaxHitsSTandard
        End If

        ObjectHandler.WaitHandler.close()

        ' Only a search with no hits, outside automatic and manual requests and with a single
        ' source selected, can trigger the automatic all-sources search.
        If ArtikelHandler.fertigeArtikel.Count = 0 Then
            InfoLeisteSetzen("Es wurden keine Artikel gefunden.", HinweisTyp.Vorsicht)
            If (Not AutoGesucheAktiv) And (Not cmd_BelletraWebserviceGesuche.Checked) Then
                If ObjectHandler.Grunddaten.Allgemein.NeueSucheBeiAlleWennKeineTreffer AndAlso (Not cmd_Alle.Checked) Then

                    Try
                        ' Counts every toolbar item whose lower-cased name contains "cmd", except
                        ' the two Belletra service buttons. Visibility and checked state are not
                        ' considered.
                        Dim anzDBsAktiv As Integer = (From elem In SuchAnbieter.Items Where CType(elem, ToolStripItem).Name.ToLower.Equals("cmd_belletrawebserviceangebote") = False _
                                                                                  And CType(elem, ToolStripItem).Name.ToLower.Equals("cmd_belletrawebservicegesuche") = False _
                                                                                  And CType(elem, ToolStripItem).Name.ToLower.Contains("cmd")).Count()
                        'Buchfreund, VLB, Libras, etc.
                        If anzDBsAktiv > 3 Then
                            objUtil.showPushInfo("Die aktuelle Datenbank lieferte keine Ergebnisse. Suche wird überall gestartet.", 5)
                            ' forceSuche makes the all-sources search start even when
                            ' StartSearchOnAll is off. Exit Sub leaves the wait indicator,
                            ' ThreadTimer and highlighting to the new search's own sucheAnhalten
                            ' call.
                            ToogleSuche(cmd_Alle, New System.EventArgs, True, True)
                            Exit Sub
                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If

        ElseIf SuchDauer <> String.Empty Then
            Try
                ' Duration is now minus the parsed start time, rounded by CInt. For example, a
                ' start at 10:00:00 and an end at 10:00:42 give 42 seconds; a parse failure leaves
                ' the status bar unchanged.
                InfoLeisteSetzen("Alle Artikel geladen. Die Suche dauerte " & CInt((Date.Now - Convert.ToDateTime(SuchDauer)).TotalSeconds).ToString & " Sekunden", HinweisTyp.Ok)
            Catch ex As Exception

            End Try
        Else
            InfoLeisteSetzen("Alle Artikel wurden geladen.", HinweisTyp.Ok)
        End If

        If AutoGesucheAktiv Then
            AutoGesucheAktiv = False
        End If

        picture_LoadWait.Visible = False

        ' Stops ThreadTimer, and only after the status text is set.
        ThreadTimer.Stop()
        If withClear Then
            sucheZurücksetzen(True, False)
        End If
        ' Runs after any clearing, so the highlighted hit counts match what remains.
        highlightAnzahlGefunden(True, False)

    End Sub

End Class
