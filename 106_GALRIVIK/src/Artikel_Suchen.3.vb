' Hosts the article search window: it chooses which result subform fills sfhSuchErgebnis according
' to m_Maskenmodus, shows or hides the filter panel, decides which provider buttons in the
' SuchAnbieter toolbar are visible, and tears down a running search. View buttons call the
' setAnsicht_* methods, which set the mode and then rebuild the subform through SubFormSetzen.
' DatenbankenEintragen sets button visibility from the ObjectHandler.Grunddaten settings and then
' hands over to StandarsSucheAktivieren, which picks one default provider through ToogleSuche. The
' subforms, their grids and the main form are reached through ObjectHandler, so this code and
' those forms work on the same instances. sucheZurücksetzen stops the timer, databases and threads
' before it clears any grid.
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 13 entries, indices 0 to 12.
    ''' </summary>
    Private m_SuchOptionen(12) As String
    Private Programmstart As Boolean = False
    Private searchHistoryLeave As Boolean = False

    Public Property lastSelectedDataGrid As DataGridView = Nothing
    Public Property loadEigeneAngeboteGesuche As Boolean = False
    Public Property SortWarenkorb As Integer

    ''' <summary>
    ''' sucheZurücksetzen sets this back to 1 each time a search is stopped.
    ''' </summary>
    Private counter As Integer = 1
    Private PageNumber As Integer = 0
    Private PagesPerQuery As Integer = 10
    Public Property manuelleSuche As Boolean = False
    ''' <summary>
    ''' Starts True and is set to False by DatenbankenEintragen as soon as a visible provider button
    ''' other than "Alle" is found.
    ''' </summary>
    Private keineDBAktiv = True


    'Multi-Threading
    Private CoverThread As New System.Threading.Thread(AddressOf MediaDownload)

    'Klassen
    Private objStrings As New clsString
    Private objExport As New clsExport
    Private objXML As New clsXML
    Private objUtil As New clsUtils
    Private objNotizzettel As New clsNotizzettel(NotizzetelPfad.LokaleNotizzettel)
    Private objSettings As New clsApplicationSettings
    Private SuchDauer As String = ""
    Private strSuchstringVolltext As String = ""

    Private _demoSearchCount As Integer = 0


    Public Property lastSelectedArtikelEinzel As Long
        Get
            Return (_lastSelectedArtikelEinzel)
        End Get

        Set(ByVal value As Long)
            _lastSelectedArtikelEinzel = value
        End Set
    End Property

    Public Property lastSelectedArtikelListe As Long
        Get
            Return (_lastSelectedArtikelListe)
        End Get

        Set(ByVal value As Long)
            _lastSelectedArtikelListe = value
        End Set
    End Property
    Public Property lastSelectedArtikelCover As Long
        Get
            Return (_lastSelectedArtikelCover)
        End Get

        Set(ByVal value As Long)
            _lastSelectedArtikelCover = value
        End Set
    End Property

    Public Property resetMaxHits As Boolean
        Get
            Return (_resetMaxHits)
        End Get

        Set(ByVal value As Boolean)
            _resetMaxHits = value
        End Set
    End Property

    Public Property MaxHitsSTandard As Boolean
        Get
            Return (_MaxHitsSTandard)
        End Get

        Set(ByVal value As Boolean)
            _MaxHitsSTandard = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes _demoSearchCount, which starts at 0; the setter stores any value unchecked.
    ''' </summary>
    Public Property demoSearchCount As Integer
        Get
            Return (_demoSearchCount)
        End Get

        Set(ByVal value As Integer)
            _demoSearchCount = value
        End Set
    End Property
    Public Property AutoGesucheAktiv As Boolean = False
    Public Warenkorb_LoadArtikelOnRefreshErlaubt As Boolean = True

    Public Property SuchstringVolltext As String
        Get
            Return strSuchstringVolltext
        End Get

        Set(ByVal value As String)
            strSuchstringVolltext = value
        End Set
    End Property

    Public Property Maskenmodus As MaskenModus
        Get
            Return m_Maskenmodus
        End Get

        Set(ByVal value As MaskenModus)
            m_Maskenmodus = value
        End Set
    End Property

    ''' <summary>
    ''' Startup constructor: stores the splash screen in ObjectHandler.frmSplashscreen and, unlike
    ''' the parameterless constructor, does not load saved grid options for grdNotizZettel.
    ''' </summary>
    Public Sub New(ByVal Splash As Splashscreen)
        MyBase.New()
        InitializeComponent()
        ObjectHandler.frmSplashscreen = Splash
        objUtil.initFont(grdWarenkorb)
        objUtil.initFont(grdNotizZettel)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Saved layout options are applied to grdNotizZettel before initFont runs, so the font
        ' setup comes after the restored settings.
        objUtil.LoadEvrovanDatagridOptions(grdNotizZettel, Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll)
        objUtil.initFont(grdWarenkorb)
        objUtil.initFont(grdNotizZettel)
    End Sub

    ''' <summary>
    ''' Stops a search in a fixed order: message first, then timer, databases and threads, and only
    ''' then the grids. With gridsLeeren False the found articles stay loaded and only the view is
    ''' rebuilt.
    ''' </summary>
    Private Sub sucheZurücksetzen(Optional ByVal gridsLeeren As Boolean = True, Optional ByVal withGesucheReset As Boolean = False)
        ' InfoLeisteSetzen calls Update on the bar, so this text is painted before the blocking
        ' teardown below starts.
        InfoLeisteSetzen("Die Suche wird angehalten, bitte warten...", HinweisTyp.Vorsicht)
        picture_LoadWait.Visible = False
        ObjectHandler.WaitHandler.close()
        counter = 1
        ThreadTimer.Stop()
        Try
            If objSearchHandler IsNot Nothing Then
                objSearchHandler.CloseAllDatabases(False)
                objSearchHandler = Nothing
            End If
        Catch ex As Exception
            objSearchHandler = Nothing
        End Try
        ThreadHandler.killAllThreads()
        ' Handles pending window messages after the threads are killed and before the article data
        ' and grids are emptied.
        Application.DoEvents()
        If gridsLeeren Then
            ArtikelHandler.ClearAllArtikel()
            clsBaseFunctions.ClearAllDataGrids()
        End If
        ' Rebuilds the subform for the current mode without realigning the form and without the
        ' start page.
        SubFormSetzen(False, False)
        highlightAnzahlGefunden(True, withGesucheReset)
    End Sub

    Private Sub btnFilter_Aus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter_Aus.Click
        filterAusblenden()
        formularAusrichten()
    End Sub

    ''' <summary>
    ''' Collapses the filter panel. The search container is widened to the right edge of grpAnsicht
    ''' minus 5 pixels, for example Left 800 and Width 200 give 995. The click handler then calls
    ''' formularAusrichten.
    ''' </summary>
    Private Sub filterAusblenden()
        ObjectHandler.propArtikel_Filter.groupFilter.Visible = False
        btnFilter_Ein.Visible = True
        btnFilter_Aus.Visible = False
        ContainerHorizontal.Width = grpAnsicht.Left + grpAnsicht.Width - 5
        sfh_ArtikelFilter.Width = 0
    End Sub

    Private Sub btnFilterEin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter_Ein.Click
        filterEinblenden()
        formularAusrichten()
    End Sub

    ''' <summary>
    ''' Reverses filterAusblenden: the container falls back to grpSuchen.Width and the filter host
    ''' gets grpAnsicht's width.
    ''' </summary>
    Private Sub filterEinblenden()
        ObjectHandler.propArtikel_Filter.groupFilter.Visible = True
        btnFilter_Ein.Visible = False
        btnFilter_Aus.Visible = True
        ContainerHorizontal.Width = grpSuchen.Width
        sfh_ArtikelFilter.Width = grpAnsicht.Width
    End Sub

    Private Sub btnAnsicht_Spalten_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnsicht_Spalten.Click
        setAnsicht_Spalten()
    End Sub

    Private Sub btnAnsicht_Liste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnsicht_Liste.Click
        setAnsicht_Liste()
    End Sub

    Private Sub btnAnsicht_Einzel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnsicht_Einzel.Click
        setAnsicht_Einzel()
    End Sub

    Private Sub btnAnsicht_SlideShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnsicht_SlideShow.Click
        setAnsicht_SlideShow()
    End Sub

    ''' <summary>
    ''' Each setAnsicht_* method sets the mode and m_MitLeeremFormStart, then calls SubFormSetzen
    ''' with programmStart False so a fresh subform is built. The slideshow variant sets no grid
    ''' focus afterwards.
    ''' </summary>
    Public Sub setAnsicht_SlideShow()
        m_Maskenmodus = MaskenModus.Cover
        m_MitLeeremFormStart = True
        SubFormSetzen(True, False)
    End Sub

    Public Sub setAnsicht_Spalten()
        ' Users in Kunde mode get a message and the current view stays unchanged.
        If ObjectHandler.GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde Then
            objUtil.showMessageOK("Sie haben keine Berechtigungen diese Ansicht zu öffnen.", "Keine Berechtigung")
        Else
            m_Maskenmodus = MaskenModus.Spalten
            m_MitLeeremFormStart = True
            SubFormSetzen(True, False)
            ObjectHandler.propArtikel_Suche_Spalte.grdArtikel.Focus()
        End If
    End Sub

    Public Sub setAnsicht_Liste()
        m_Maskenmodus = MaskenModus.Liste
        m_MitLeeremFormStart = True
        SubFormSetzen(True, False)
        ObjectHandler.propArtikel_Suche_Liste.grdArtikel.Focus()
    End Sub

    Public Sub setAnsicht_Einzel()
        m_Maskenmodus = MaskenModus.Einzel
        m_MitLeeremFormStart = True
        SubFormSetzen(True, False)
        ObjectHandler.propArtikel_Suche_Einzel.grdArtikel.Focus()
    End Sub

    Public Sub SubformSetzen_Extern()
        SubFormSetzen(True, False)
    End Sub

    ''' <summary>
    ''' Picks and installs the result subform. The start page is shown only when programmStart is
    ''' True and the start page is not disabled. Otherwise a leftover StartPage mode is replaced by
    ''' the configured standard view, a new subform for the mode is created, and the current article
    ''' list for the selected database is loaded into it.
    ''' </summary>
    Private Sub SubFormSetzen(Optional ByVal mitFormularausrichtung As Boolean = True, Optional ByVal programmStart As Boolean = False)
        setSplashScreen("Benutzeroberfläche wird gezeichnet")
        If programmStart And Not ObjectHandler.Grunddaten.Allgemein.DisableArtikelStartpage Then
            Dim startPage As New Artikel_StartPage()
            startPage.loadArtikel()
            sfhSuchErgebnis.SubForm = startPage
            m_Maskenmodus = MaskenModus.StartPage
        Else
            If m_Maskenmodus = MaskenModus.StartPage Then
                ' StandardAnsicht is stored as a number and cast to MaskenModus. If it matches
                ' none of the cases below, SubForm keeps its old content.
                m_Maskenmodus = CType(ObjectHandler.Grunddaten.Allgemein.StandardAnsicht, MaskenModus)
            End If
            ' Exceptions while creating a subform are swallowed, so fertigeArtikelLaden still runs
            ' afterwards.
            Try
                Select Case m_Maskenmodus
                    Case MaskenModus.Einzel
                        sfhSuchErgebnis.SubForm = ObjectHandler.getNewArtikel_Suche_Einzel()
                        objUtil.setColorGrid(ObjectHandler.propArtikel_Suche_Einzel.grdArtikel)
                    Case MaskenModus.Liste
                        sfhSuchErgebnis.SubForm = ObjectHandler.getNewArtikel_Suche_Liste()
                        objUtil.setColorGrid(ObjectHandler.propArtikel_Suche_Liste.grdArtikel)
                    Case MaskenModus.Spalten
                        sfhSuchErgebnis.SubForm = ObjectHandler.getNewArtikel_Suche_Spalte()
                        objUtil.setColorGrid(ObjectHandler.propArtikel_Suche_Spalte.grdArtikel)
                        objUtil.setColorGrid(ObjectHandler.propArtikel_Suche_Spalte.grdLieferanten)
                        objUtil.setColorGrid(ObjectHandler.propArtikel_Suche_Spalte.grdWarengruppen)
                    ' The slideshow subform gets no grid colouring, unlike the three grid views.
                    Case MaskenModus.Cover
                        sfhSuchErgebnis.SubForm = ObjectHandler.getNewArtikel_Suche_SlideShow()
                End Select
            Catch ex As Exception
            End Try
            fertigeArtikelLaden(getCurArtikelListBySelectedDB())
        End If
        Try
            ' Right-aligns the header of column index 5 in both main-form grids. Columns(5) throws
            ' ArgumentOutOfRangeException when a grid has fewer than six columns, and the empty
            ' catch absorbs it.
            ObjectHandler.MainForm.grdNotizZettel.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ObjectHandler.MainForm.grdWarenkorb.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
        End Try
        If mitFormularausrichtung Then
            formularAusrichten()
        End If
        ' When DisposeTempArtikel is set, the note container is hidden on every subform change,
        ' not just at startup.
        If ObjectHandler.Grunddaten.Allgemein.DisposeTempArtikel Then
            NotizContainerAusblenden()
        End If
        Me.ShowInTaskbar = True
    End Sub

    Public Sub grdArtikelWarenkorbSetzen()
    End Sub

    Public Sub grdNotizZettelSetzen()
    End Sub

    ''' <summary>
    ''' Sets which provider buttons are visible. It first hides every item whose runtime type name
    ''' is exactly ToolStripButton, so a provider whose online flag is off keeps its button hidden.
    ''' Then it shows buttons for each provider that is enabled and fully configured, and finally
    ''' activates the default search.
    ''' </summary>
    Private Sub DatenbankenEintragen()
        setSplashScreen("Datenbanken werden initialisiert")
        ' The check compares the exact type name, so items of a ToolStripButton subclass are not
        ' hidden here.
        For Each item As ToolStripItem In SuchAnbieter.Items
            If item.GetType().Name.Equals("ToolStripButton") Then
                Try
                    CType(item, ToolStripButton).Visible = False
                Catch ex As Exception
                End Try
            End If
        Next
        cmd_Alle.Visible = True
        If ObjectHandler.Grunddaten.KNVZugang.propOnlineBenutzen Then
            ' Or evaluates both operands. The button shows only when the database is not
            ' Deaktiviert and alleDatenVersorgt is True.
            If ObjectHandler.Grunddaten.KNVZugang.propUseDB_KNV = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.KNVZugang.alleDatenVersorgt Then
                cmd_KNV.Visible = False
            Else
                cmd_KNV.Visible = True
            End If
            If ObjectHandler.Grunddaten.KNVZugang.propUseDB_KNVBG = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.KNVZugang.alleDatenVersorgt Then
                cmd_KNVBG.Visible = False
            Else
                cmd_KNVBG.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.KOEZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.KOEZugang.propUseDB_Koenemann = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.KOEZugang.alleDatenVersorgt Then
                cmd_KOE.Visible = False
            Else
                cmd_KOE.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.BratavanZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.BratavanZugang.propUseDB_Bratavan = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.BratavanZugang.alleDatenVersorgt Then
                cmd_Bratavan.Visible = False
            Else
                cmd_Bratavan.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.UmbreitZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.UmbreitZugang.propUseDB_Umbreit = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.UmbreitZugang.alleDatenVersorgt Then
                cmd_Umbreit.Visible = False
            Else
                cmd_Umbreit.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.VLBZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.VLBZugang.propUseDB_VLB = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.VLBZugang.alleDatenVersorgt Then
                cmd_VLB.Visible = False
            Else
                cmd_VLB.Visible = True
            End If
            If ObjectHandler.Grunddaten.VLBZugang.propUseDB_Schulbuch = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.VLBZugang.alleDatenVersorgt Then
                cmd_VLB_Schulbuch.Visible = False
            Else
                cmd_VLB_Schulbuch.Visible = True
            End If
            ' cmd_AbeBooks is set here from ZVAB settings. When ZVAB is online, the ZVAB block
            ' further down sets it again without the alleDatenVersorgt check, and that later value
            ' stays.
            If ObjectHandler.Grunddaten.ZVABZugang.propUseDB_ZVAB = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.ZVABZugang.alleDatenVersorgt Then
                cmd_AbeBooks.Visible = False
            Else
                cmd_AbeBooks.Visible = True
            End If
        End If
        ' Libras has no online flag check; it depends only on its UseDB setting and
        ' AlleDatenVerorgtUndAktiv.
        If ObjectHandler.Grunddaten.LibrasZugang.propUseDB_LiBras = UseDBArt.Deaktiviert Or Not ObjectHandler.Grunddaten.LibrasZugang.AlleDatenVerorgtUndAktiv Then
            cmd_Libras.Visible = False
        Else
            cmd_Libras.Visible = True
        End If
        If ObjectHandler.Grunddaten.AmazonZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.AmazonZugang.propUseDB_Amazon = UseDBArt.Deaktiviert Then
                cmd_Amazon.Visible = False
            ElseIf ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
                cmd_Amazon.Visible = True
                cmd_Amazon.Text = ObjectHandler.Grunddaten.AmazonZugang.Anzeigename
                ' ReplaceAmazonLogo swaps the Amazon image for the generic database icon; the
                ' label always comes from Anzeigename.
                If ObjectHandler.Grunddaten.AmazonZugang.ReplaceAmazonLogo Then
                    cmd_Amazon.Image = My.Resources.database
                Else
                    cmd_Amazon.Image = My.Resources.amazon
                End If
            End If
        End If
        If ObjectHandler.Grunddaten.BooklookerZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.BooklookerZugang.propUseDB_Booklooker = UseDBArt.Deaktiviert Then
                cmd_Booklooker.Visible = False
            Else
                cmd_Booklooker.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.ZVABZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.ZVABZugang.propUseDB_ZVAB = UseDBArt.Deaktiviert Then
                cmd_AbeBooks.Visible = False
            Else
                cmd_AbeBooks.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.BuchfreundZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.BuchfreundZugang.propUseDB_Buchfreund = UseDBArt.Deaktiviert Then
                cmd_Buchfreund.Visible = False
            Else
                cmd_Buchfreund.Visible = True
            End If
        End If
        If ObjectHandler.Grunddaten.BelletraZugang.propOnlineBenutzen Then
            If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_GratiaArtis = UseDBArt.Deaktiviert Then
                cmd_BelletraWebserviceBelletra.Visible = False
            Else
                cmd_BelletraWebserviceBelletra.Visible = True
            End If
            ' Enabling Gesuche also starts timer_Gesuche at 10000 ms, which is 10 seconds;
            ' disabling it stops the timer.
            If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_Gesuche = UseDBArt.Deaktiviert Then
                cmd_BelletraWebserviceGesuche.Visible = False
                timer_Gesuche.Stop()
            Else
                cmd_BelletraWebserviceGesuche.Visible = True
                timer_Gesuche.Interval = 10000
                timer_Gesuche.Start()
            End If
            If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein = UseDBArt.Deaktiviert Then
                cmd_BelletraWebserviceAngebote.Visible = False
            Else
                cmd_BelletraWebserviceAngebote.Visible = True
            End If
        End If
        ' Stops at the first visible button whose text is not "Alle". If none is found,
        ' keineDBAktiv keeps its earlier value.
        For Each item As ToolStripItem In SuchAnbieter.Items
            If item.GetType().Name.Equals("ToolStripButton") Then
                Try
                    If Not (CType(item, ToolStripButton).Text = "Alle") And CType(item, ToolStripButton).Visible Then
                        keineDBAktiv = False
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            End If
        Next
        StandarsSucheAktivieren()
        highlightAnzahlGefunden(True, False)
    End Sub

    Private Sub Einstellungen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Einstellungen.Click
        openSettings()
    End Sub

    ''' <summary>
    ''' Only an admin can open settings, and only when settings are not disabled. The form is
    ''' disabled while the modal dialog is open. After the dialog the session is logged out, and
    ''' then the app either restarts or calls initBib(False) and focuses the grid of the current
    ''' view.
    ''' </summary>
    Public Sub openSettings()
        If ObjectHandler.GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Admin And Not ObjectHandler.GlobaleVariablen.isSettingDisabled() Then
            Me.Enabled = False
            ObjectHandler.getNewFormSettings.ShowDialog()
            ObjectHandler.Grunddaten.doSessionLogout(ObjectHandler.GlobaleVariablen.RegDataOnline, objUtil)
            If blnRestartApp Then
                ' The Return skips the Me.Enabled = True at the end, so on this path the form
                ' stays disabled until the restart.
                Application.Restart()
                Return
            End If
            initBib(False)
            Select Case m_Maskenmodus
                Case MaskenModus.Cover
                    ObjectHandler.propArtikel_Suche_SlideShow.Flow_SlideShow.Focus()
                Case MaskenModus.Einzel
                    ObjectHandler.propArtikel_Suche_Einzel.grdArtikel.Focus()
                Case MaskenModus.Liste
                    ObjectHandler.propArtikel_Suche_Liste.grdArtikel.Focus()
                Case MaskenModus.Spalten
                    ObjectHandler.propArtikel_Suche_Spalte.grdArtikel.Focus()
            End Select
        Else
            objUtil.showMessageOK("Sie haben keine Berechtigungen die Einstellungen zu öffnen.", "Keine Berechtigung")
        End If
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' An empty Info shows the default prompt. A typ that matches no case keeps the previous
    ''' background colour. Update repaints at once, so the text shows even when the UI thread blocks
    ''' straight after the call.
    ''' </summary>
    Public Sub InfoLeisteSetzen(Optional ByVal Info As String = "", Optional ByVal typ As HinweisTyp = HinweisTyp.Ok)
        Try
            If Info = "" Then
                InfoLeiste.Text = "Bitte geben Sie den Suchbegriff ein"
            Else
                InfoLeiste.Text = Info
            End If
            Select Case typ
                Case HinweisTyp.Ok
                    InfoLeiste.BackColor = Color.FromKnownColor(KnownColor.Control)
                Case HinweisTyp.Vorsicht
                    InfoLeiste.BackColor = Color.FromArgb(255, 246, 220)
                Case HinweisTyp.Bad
                    InfoLeiste.BackColor = Color.LightCoral
            End Select
            InfoLeiste.Update()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the rows of all five result grids across the three grid subforms that ObjectHandler
    ''' holds; the slideshow is not touched.
    ''' </summary>
    Private Sub clearDataGrids()
        ObjectHandler.propArtikel_Suche_Einzel.grdArtikel.Rows.Clear()
        ObjectHandler.propArtikel_Suche_Liste.grdArtikel.Rows.Clear()
        ObjectHandler.propArtikel_Suche_Spalte.grdArtikel.Rows.Clear()
        ObjectHandler.propArtikel_Suche_Spalte.grdWarengruppen.Rows.Clear()
        ObjectHandler.propArtikel_Suche_Spalte.grdLieferanten.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Activates the default provider by calling ToogleSuche with that provider's button as sender.
    ''' The checks run in a fixed order and the first match wins. KNV is the only one whose button
    ''' visibility is not checked. If no provider matches, the general filter is selected and "Alle"
    ''' is toggled and checked.
    ''' </summary>
    Public Sub StandarsSucheAktivieren()
        If ObjectHandler.Grunddaten.KNVZugang.propIstStandardSuche Then
            ToogleSuche(cmd_KNV, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.KOEZugang.propIstStandardSuche And cmd_KOE.Visible Then
            ToogleSuche(cmd_KOE, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.BratavanZugang.propIstStandardSuche And cmd_Bratavan.Visible Then
            ToogleSuche(cmd_Bratavan, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.VLBZugang.propIstStandardSuche And cmd_VLB.Visible Then
            ToogleSuche(cmd_VLB, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.UmbreitZugang.propIstStandardSuche And cmd_Umbreit.Visible Then
            ToogleSuche(cmd_Umbreit, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.LibrasZugang.IstStandardSuche And cmd_Libras.Visible Then
            ToogleSuche(cmd_Libras, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.ZVABZugang.propIstStandardSuche And cmd_AbeBooks.Visible Then
            ToogleSuche(cmd_AbeBooks, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.AmazonZugang.propIstStandardSuche And cmd_Amazon.Visible Then
            ToogleSuche(cmd_Amazon, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.BooklookerZugang.propIstStandardSuche And cmd_Booklooker.Visible Then
            ToogleSuche(cmd_Booklooker, New EventArgs(), False, False)
        ElseIf ObjectHandler.Grunddaten.BuchfreundZugang.propIstStandardSuche And cmd_Buchfreund.Visible Then
            ToogleSuche(cmd_Buchfreund, New EventArgs(), False, False)
        Else
            ObjectHandler.propArtikel_Filter.SelectFilter(FilterModus.Allgemein, False)
            ToogleSuche(cmd_Alle, New EventArgs(), False, False)
            cmd_Alle.Checked = True
        End If
    End Sub

End Class
