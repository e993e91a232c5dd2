' Implements the article-search sub-form in column layout. The parent form sets the search term,
' macro number, free SQL and filter properties, then calls StartSuche. StartSuche either shows the
' initial view (FensterInit) or copies all settings into the shared ArtikelSuche instance, and
' ArtikelSuche.ArtikelSuchFenster_Evrovan then fills the dealer, product-group and article grids.
' Clicks in the dealer and group grids narrow the search and run it again. Double-clicks and the
' article context menu mark ArtikelUGS rows as taken over, with a sort number from the parent
' form, and ask the parent to refresh its basket grid. The steps run in order: the constructor
' wires the dealer grid, Load sets defaults, and Shown shows the initial view. Option Compare Text
' makes string comparisons such as the check for "Alle" case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Artikel_Suchen_Spalten
    Implements IArtikel_Suchen_Unterform

#Region "Public Properties"
    ''' <summary>
    ''' Backed by m_HKZ. Load and dealer-grid clicks also overwrite that field, so the property
    ''' always returns the dealer currently chosen in this form; an empty value means no dealer
    ''' restriction.
    ''' </summary>
    Public Property HKZ() As String Implements IArtikel_Suchen_Unterform.HKZ
        Get
            Return m_HKZ
        End Get
        Set(ByVal value As String)
            m_HKZ = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_NeuerSuchVorgang and handed to m_clsSuchen on every database search. Dealer
    ''' clicks, choosing the "Alle" group and NachArtikelSuchen set it to True.
    ''' </summary>
    Public Property NeuerSuchvorgang() As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get
            Return m_NeuerSuchVorgang
        End Get
        Set(ByVal value As Boolean)
            m_NeuerSuchVorgang = value
        End Set
    End Property

    ''' <summary>
    ''' Forwarded to ArtikelSuche.ZurückBlättern when the next database search is prepared.
    ''' </summary>
    Public Property SucheZurück() As Boolean Implements IArtikel_Suchen_Unterform.SucheZurück
    ''' <summary>
    ''' Selects which grids ArtikelSuchFensterBesetzen refills. Handlers set it just before
    ''' StartSuche. After each database search and on Load it is reset to SuchFensterSpalten, so a
    ''' narrowed refresh never carries over to the next search.
    ''' </summary>
    Public Property GridsInSuchfensterAktualisieren() As ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren

    Public Property Suchbegriff() As String Implements IArtikel_Suchen_Unterform.Suchbegriff
    Public Property MakroNummer() As String Implements IArtikel_Suchen_Unterform.MakroNummer
    ''' <summary>
    ''' Holds a complete query, written by the product-group click, that is passed on as
    ''' FreieSuchAbfrage. DatenBankSucheStarten clears it at the end, so it applies to one search
    ''' only. A non-empty value also makes StartSuche run a database search.
    ''' </summary>
    Public Property FreierSqlCode() As String Implements IArtikel_Suchen_Unterform.FreierSqlCode
    ''' <summary>
    ''' The product-group click sets this to 500 to match the TOP 500 in the query it builds.
    ''' </summary>
    Public Property MaxAnzahlArtikel() As Integer Implements IArtikel_Suchen_Unterform.MaxAnzahlArtikel
    ''' <summary>
    ''' When True, StartSuche skips the empty-criteria check and refreshes the grids from the
    ''' database. The flag is passed to ArtikelSuchFensterBesetzen and set back to False right
    ''' after.
    ''' </summary>
    Public Property ArtikelGridRefreshOhneSuche() As Boolean Implements IArtikel_Suchen_Unterform.ArtikelGridRefreshOhneSuche
    Public Property Lager() As Integer Implements IArtikel_Suchen_Unterform.Lager
    Public Property AlleHändler() As Boolean Implements IArtikel_Suchen_Unterform.AlleHändler
    Public Property EkPreiseAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.EkPreiseAnzeigen
    ''' <summary>
    ''' Converted with CStr to the text "True" or "False" for ArtikelSuche.SuchErgebnisFiltern.
    ''' Reset to False on Load and after every database search.
    ''' </summary>
    Public Property ErgebnisFiltern() As Boolean Implements IArtikel_Suchen_Unterform.ErgebnisFiltern
    Public Property MakroMengenMulti() As Integer Implements IArtikel_Suchen_Unterform.MakroMengenMulti
#End Region

#Region "Suchfilter"
    ''' <summary>
    ''' FilterUndBedinungenSetzen copies this block onto every ArtikelSuche before the grids are
    ''' filled. HKZ_Filter, together with the stock and sold flags below, counts as an important
    ''' filter in KeinWichtigerFilterGesetzt.
    ''' </summary>
    Public Property HKZ_Filter() As String Implements IArtikel_Suchen_Unterform.HKZ_Filter
    Public Property ArtikelNummer_Filter() As String Implements IArtikel_Suchen_Unterform.ArtikelNummer_Filter
    Public Property BestellNummer_Filter() As String Implements IArtikel_Suchen_Unterform.BestellNummer_Filter
    Public Property PreisVon_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisVon_Filter
    Public Property PreisBis_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisBis_Filter
    Public Property EkVon_Filter() As Double Implements IArtikel_Suchen_Unterform.EkVon_Filter
    Public Property EKBis_Filter() As Double Implements IArtikel_Suchen_Unterform.EKBis_Filter
    Public Property Kurztext_Filter() As String Implements IArtikel_Suchen_Unterform.Kurztext_Filter
    Public Property Matchcode_Filter() As String Implements IArtikel_Suchen_Unterform.Matchcode_Filter
    Public Property RabattGr_Filter() As String Implements IArtikel_Suchen_Unterform.RabattGr_Filter
    ''' <summary>
    ''' The product-group click sets this only for the duration of a single StartSuche and empties
    ''' it again afterwards.
    ''' </summary>
    Public Property WarenGruppe_Filter() As String Implements IArtikel_Suchen_Unterform.WarenGruppe_Filter
    ''' <summary>
    ''' Set by the deep-link menu handler to the ID of the access-data record it looked up.
    ''' </summary>
    Public Property ID_ArtikelDeepLink() As Long Implements IArtikel_Suchen_Unterform.ID_ArtikelDeepLink
    Public Property OkBeiClick() As Boolean Implements IArtikel_Suchen_Unterform.OkBeiClick
#End Region

#Region "Suchbedingungen die anderen Klassen zugewiesen werden müssen"

    Public Property DatenAufEinmalBereitstellen() As Boolean Implements IArtikel_Suchen_Unterform.DatenAufEinmalBereitstellen
    Public Property SuchIndex() As Integer Implements IArtikel_Suchen_Unterform.SuchIndex
    Public Property Verkauft_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Verkauft_Filter
    Public Property Bestand_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Bestand_Filter
    ''' <summary>
    ''' If this is empty when a product group is clicked, it is set to "1=1". That keeps the
    ''' concatenated "WHERE … AND HKZ=…" text valid, and the value then remains set for later
    ''' searches.
    ''' </summary>
    Public Property WhereBedingung() As String Implements IArtikel_Suchen_Unterform.WhereBedingung
    ''' <summary>
    ''' When True, the context-menu items for all and for selected articles receive a negated flag.
    ''' AktuellenArtikelÜbernehmen then refuses a second article once the parent basket holds a row.
    ''' </summary>
    Public Property NurEinArtikelWählbar() As Boolean Implements IArtikel_Suchen_Unterform.NurEinArtikelWählbar
    Public Property VkZahlenAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.VkZahlenAnzeigen
    Public Property VonVkDatum() As Date Implements IArtikel_Suchen_Unterform.VonVkDatum
    Public Property BisVkDatum() As Date Implements IArtikel_Suchen_Unterform.BisVkDatum

#End Region

#Region "Private Properties"
    ''' <summary>
    ''' Chooses the source for the dealer and group grids. True takes them from ArtikelUGS (the
    ''' search result); False takes the full dealer and product-group lists. StartSuche sets it
    ''' before either path, and Load resets it to False.
    ''' </summary>
    Private Property DatenAusSucheErmitteln() As Boolean

#End Region

#Region "Private Variablen"

    Private m_Maskenmodus As Artikel_GlobalVar.MaskenModus

    ''' <summary>
    ''' Runs before Shown. It takes the default dealer and the purchase-price display setting from
    ''' the global defaults. It also fixes m_progId, which ArtikelInWarenkorbSchreiben uses to
    ''' restrict its ArtikelUGS updates.
    ''' </summary>
    Private Sub Artikel_Suchen_Spalten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DatenAusSucheErmitteln = False
        m_HKZ = VorgabenVerwalten.globalVorgaben.SuchHändler
        m_progId = SharedFunktionen.GetProgId
        ErgebnisFiltern = False
        EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Spalten
        ZuAktualisierendeGridsSetzen()
    End Sub

    ''' <summary>
    ''' Sets the stop flag on the shared m_clsSuchen, so it reaches a running database search.
    ''' DatenBankSucheStarten resets the flag to False when it starts, so a stop requested between
    ''' searches is discarded.
    ''' </summary>
    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop
        m_clsSuchen.ArtikelSuchenStoppen = True
    End Sub

    Private m_HKZ As String
    Private m_Warengruppe As String
    Private m_SqlRe_Artikel As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_dtArtikel As DataTable
    Private m_Anzeigeart As ArtikelSuche.AnzeigeArtArtikel
    Private m_NeuerSuchVorgang As Boolean
    Private m_BeimLaden As Boolean
    Private m_SuchOptionen(7) As String
    Private m_MakroSucheAktiv As Boolean
    Private m_progId As String
    Private m_InternetSuchBegriff As String
    Private m_SuchBestellnummer As String
    Private m_MouseDown As Boolean
    ''' <summary>
    ''' The parent search form. It owns the basket: IncSortWarenkorb and SortWarenkorb supply the
    ''' sort order, grdArtikelWarenkorbSetzen redraws the basket, and grdArtikelÜbernehmen is
    ''' checked in single-article mode.
    ''' </summary>
    Private m_ArtikelSucheHaupt As Artikel_Suchen
    Private m_UGSID As Integer
    ''' <summary>
    ''' When True, Shown skips FensterInit so the grids open empty. It is cleared after the first
    ''' Shown.
    ''' </summary>
    Private m_MitLeeremFormStarten As Boolean
    ''' <summary>
    ''' One instance is reused by every database search, so SuchenStop can reach it. FensterInit
    ''' builds its own separate instance instead.
    ''' </summary>
    Private m_clsSuchen As New ArtikelSuche
    ''' <summary>
    ''' Declared WithEvents so that grdCtrlHändler_MouseClick receives its clicks. The constructor
    ''' assigns it from the embedded dealer control.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView
#End Region

#Region "Subs"
    ''' <summary>
    ''' Copies all properties and filters onto m_clsSuchen, wraps it in a new
    ''' ArtikelSuchFenster_Evrovan, and fills the grids. Afterwards it resets the one-shot settings
    ''' (refresh flag, result filter, macro flag, grid selector, free SQL) so the next search starts
    ''' clean. DoEvents lets the wait cursor appear before the fill blocks the UI.
    ''' </summary>
    Private Sub DatenBankSucheStarten()
        Dim clsSuchFenster As New ArtikelSuche.ArtikelSuchFenster_Evrovan(m_clsSuchen)
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        m_clsSuchen.DatenAufEinmalBereitstellen = DatenAufEinmalBereitstellen
        ' SuchIndex is cast straight to the SuchIndexe enum; no range check is made here.
        m_clsSuchen.SuchIndex = CType(SuchIndex, ArtikelSuche.SuchIndexe)
        m_clsSuchen.ArtikelSuchenStoppen = False
        m_clsSuchen.LagerNummer = UtilInt.NZ(Lager, 0)
        m_clsSuchen.EkPreiseAnzeigen = EkPreiseAnzeigen
        m_clsSuchen.HKZ = UtilString.NZ(m_HKZ)
        m_clsSuchen.NeuerSuchVorgang = m_NeuerSuchVorgang
        m_clsSuchen.ZurückBlättern = SucheZurück
        m_clsSuchen.AnzeigeArt = 0
        m_clsSuchen.AlleHändler = AlleHändler
        m_clsSuchen.SuchBegriff = Suchbegriff
        m_clsSuchen.MakroNummer = MakroNummer
        m_clsSuchen.AbAktuelledieNaechsten100 = False
        m_clsSuchen.ArtikelSuchenBeiEingabe = False
        clsSuchFenster.AlleAnzeigen = False
        m_clsSuchen.MaxAnzahlArtikel = MaxAnzahlArtikel
        m_clsSuchen.SuchErgebnisFiltern = CStr(ErgebnisFiltern)
        m_clsSuchen.MakroMengenMulti = MakroMengenMulti
        FilterUndBedinungenSetzen(m_clsSuchen)
        ' Every route into this method sets the flag to True first, so the else branch applies
        ' only if the flag is changed elsewhere.
        If DatenAusSucheErmitteln Then
            clsSuchFenster.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS
            clsSuchFenster.WarengruppenDatenSource = ArtikelSuche.ArtikelSuchFenster_Evrovan.WarengruppenSourceFestlegen.ArtikelUGS
        Else
            clsSuchFenster.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.Händler
            clsSuchFenster.WarengruppenDatenSource = ArtikelSuche.ArtikelSuchFenster_Evrovan.WarengruppenSourceFestlegen.Warengruppen
        End If
        clsSuchFenster.VKZahlenAnzeigen = VkZahlenAnzeigen
        clsSuchFenster.VonVkDatum = VonVkDatum
        clsSuchFenster.BisVkDatum = BisVkDatum
        ' Receives the grids together with their binding navigators and binding sources. The
        ' refresh flag passed here is the caller's value, read before it is reset on the next
        ' line.
        clsSuchFenster.ArtikelSuchFensterBesetzen(m_grdHändler, grdWarengruppen, bNavWarengruppen, BS_Warengruppen, grdArtikel, bNavArtikel, BS_Artikel, m_dtArtikel, GridsInSuchfensterAktualisieren, ArtikelGridRefreshOhneSuche)
        ArtikelGridRefreshOhneSuche = False
        ErgebnisFiltern = False
        m_MakroSucheAktiv = False
        ZuAktualisierendeGridsSetzen()
        Me.Refresh()
        Me.Cursor = Cursors.Default
        FreierSqlCode = ""
    End Sub

    ''' <summary>
    ''' Reads the "Ebene" cell of the first article row and returns "5" through UtilString.NZ if it
    ''' has no value. An empty grid gives "0". For example, three rows whose first Ebene is empty
    ''' return "5".
    ''' </summary>
    Public Function SuchEbeneAusGridlesen() As String Implements IArtikel_Suchen_Unterform.SuchEbeneAusGridlesen
        If grdArtikel.Rows.Count > 0 Then
            Return UtilString.NZ(grdArtikel.Rows(0).Cells("Ebene").Value, "5")
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' True only if no dealer filter is set and neither the stock nor the sold filter is on. Price,
    ''' text, group and other filters do not count: a search with only a price filter and no term
    ''' still goes to FensterInit.
    ''' </summary>
    Private Function KeinWichtigerFilterGesetzt() As Boolean
        Return IsStringLeer(HKZ_Filter) AndAlso Not UtilBool.NZ(Bestand_Filter, False) AndAlso Not UtilBool.NZ(Verkauft_Filter, False)
    End Function

    ''' <summary>
    ''' Picks one of three routes. A pure refresh always queries. With no term, no macro, no free
    ''' SQL and no important filter, it shows the initial view. Anything else queries. Example:
    ''' empty term, macro and SQL, but Bestand_Filter True, leads to a database search with the
    ''' grids sourced from ArtikelUGS.
    ''' </summary>
    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche
        If ArtikelGridRefreshOhneSuche Then
            DatenAusSucheErmitteln = True
            DatenBankSucheStarten()
        Else
            ' Uses And rather than AndAlso, so KeinWichtigerFilterGesetzt is evaluated even when
            ' an earlier test is already False.
            If IsStringLeer(Suchbegriff) And IsStringLeer(MakroNummer) And IsStringLeer(FreierSqlCode) And KeinWichtigerFilterGesetzt() Then
                DatenAusSucheErmitteln = False
                FensterInit()
            Else
                DatenAusSucheErmitteln = True
                DatenBankSucheStarten()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the default grid selector, used on Load and after every database search.
    ''' </summary>
    Private Sub ZuAktualisierendeGridsSetzen()
        GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.SuchFensterSpalten
    End Sub

    Private Sub HändlerGridInit()
        m_grdHändler.HändlerMarkieren()
    End Sub

    ''' <summary>
    ''' Normalizes each filter through the NZ helpers while copying, so unset values arrive as
    ''' defaults. Both FensterInit and DatenBankSucheStarten call it, so the filters also apply to
    ''' the initial view.
    ''' </summary>
    Private Sub FilterUndBedinungenSetzen(ByRef clsArtSuchFenster As ArtikelSuche)
        clsArtSuchFenster.FreieSuchAbfrage = FreierSqlCode
        clsArtSuchFenster.Filter_HKZ = UtilString.NZ(HKZ_Filter)
        clsArtSuchFenster.Filter_ArtikelNr = UtilString.NZ(ArtikelNummer_Filter)
        clsArtSuchFenster.Filter_BestellNr = UtilString.NZ(BestellNummer_Filter)
        clsArtSuchFenster.Filter_VonPreis = UtilDouble.NZ(PreisVon_Filter)
        clsArtSuchFenster.Filter_BisPreis = UtilDouble.NZ(PreisBis_Filter)
        clsArtSuchFenster.Filter_VonEk = UtilDouble.NZ(EkVon_Filter)
        clsArtSuchFenster.Filter_BisEk = UtilDouble.NZ(EKBis_Filter)
        clsArtSuchFenster.Filter_Kurztext = UtilString.NZ(Kurztext_Filter)
        clsArtSuchFenster.Filter_Matchcode = UtilString.NZ(Matchcode_Filter)
        clsArtSuchFenster.Filter_Rabattgruppe = UtilString.NZ(RabattGr_Filter)
        clsArtSuchFenster.Filter_Warengruppe = UtilString.NZ(WarenGruppe_Filter)
        clsArtSuchFenster.Filter_Verkauft = UtilBool.NZ(Verkauft_Filter)
        clsArtSuchFenster.Filter_Bestand = UtilBool.NZ(Bestand_Filter)
        clsArtSuchFenster.WhereBedingung = UtilString.NZ(WhereBedingung)
    End Sub

    ''' <summary>
    ''' Builds the initial view on a fresh ArtikelSuche, with an empty term, without all dealers,
    ''' with "next 100 from current" on, and with counts for "Alle". The refresh flag is passed as
    ''' False. m_clsSuchen is not touched, so SuchenStop does not affect this fill.
    ''' </summary>
    Private Sub FensterInit()
        Dim clsSuchen As New ArtikelSuche
        Dim clsSuchFenster As New ArtikelSuche.ArtikelSuchFenster_Evrovan(clsSuchen)
        clsSuchen.HKZ = m_HKZ
        If DatenAusSucheErmitteln Then
            clsSuchFenster.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS
            clsSuchFenster.WarengruppenDatenSource = ArtikelSuche.ArtikelSuchFenster_Evrovan.WarengruppenSourceFestlegen.ArtikelUGS
        Else
            clsSuchFenster.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.Händler
            clsSuchFenster.WarengruppenDatenSource = ArtikelSuche.ArtikelSuchFenster_Evrovan.WarengruppenSourceFestlegen.Warengruppen
        End If
        clsSuchen.EkPreiseAnzeigen = EkPreiseAnzeigen
        clsSuchen.AlleHändler = False
        clsSuchen.AbAktuelledieNaechsten100 = True
        clsSuchen.SuchBegriff = ""
        FilterUndBedinungenSetzen(clsSuchen)
        clsSuchFenster.MitAnzahlBeiAlle = True
        clsSuchFenster.VKZahlenAnzeigen = VkZahlenAnzeigen
        clsSuchFenster.VonVkDatum = VonVkDatum
        clsSuchFenster.BisVkDatum = BisVkDatum
        clsSuchFenster.ArtikelSuchFensterBesetzen(m_grdHändler, grdWarengruppen, bNavWarengruppen, BS_Warengruppen, grdArtikel, bNavArtikel, BS_Artikel, m_dtArtikel, GridsInSuchfensterAktualisieren, False)
    End Sub

    ''' <summary>
    ''' m_BeimLaden stays True until Shown, which keeps NachArtikelSuchen inactive during startup.
    ''' The dealer grid is told to start empty before any data is loaded.
    ''' </summary>
    Public Sub New(ByVal ArtikelSucheHaupt As Artikel_Suchen, ByVal MitLeeremFormStarten As Boolean)

        MyBase.New()
        InitializeComponent()
        m_ArtikelSucheHaupt = ArtikelSucheHaupt
        m_BeimLaden = True
        m_grdHändler = Me.grdCtrlHändler.grdHändler
        m_grdHändler.LeerStarten = True
        m_MitLeeremFormStarten = MitLeeremFormStarten
    End Sub


    ''' <summary>
    ''' The local m_HKZ hides the field of the same name, so opening the editor does not change the
    ''' chosen dealer. It needs a selected row; the right-click handler selects one before the menu
    ''' opens. The Bestellnr captured at that right-click is passed to the finder dialog.
    ''' </summary>
    Private Sub ArtikelbearbeitungStarten()
        Dim m_HKZ As String
        m_HKZ = UtilString.NZ(grdArtikel.SelectedRows(0).Cells("HKZ").Value, "")
        If Not IsStringLeer(m_HKZ) Then
            Dim ArtFinder As New Artikel_Finder(m_HKZ, m_SuchBestellnummer, ArtikelMaskenModus.Finder_Artikelbearbeitung)
            ArtFinder.ShowDialog()
        Else
            EvrovanMsgBox.Show("Unvollständige Artikelangaben (HKZ fehlt)")
        End If

    End Sub

    ''' <summary>
    ''' Looks up the first access-data record whose user, password and customer number are all
    ''' non-empty. It stores that record's ID, reads its credentials, and opens the online deep link
    ''' for the Bestellnr captured at the right-click.
    ''' </summary>
    Protected Sub popUp_SuchenDeepLink_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim frmControls As New Artikel_FormularControls
        Dim clsWebArtikel As New Artikel_WebService
        Dim clsDeepLink As New Artikel_WebService.ArtikelDeepLink(clsWebArtikel)
        clsWebArtikel.HKZ = grdArtikel.SelectedRows(0).Cells("HKZ").Value
        ' Diese Zugangsdaten werden für den deep Link gebraucht
        Me.ID_ArtikelDeepLink = clsWebArtikel.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)
        clsWebArtikel.ZugangsDatenLesen(Me.ID_ArtikelDeepLink)
        clsDeepLink.BestellNummer = m_SuchBestellnummer
        clsDeepLink.EvrovanService_ArtikelDeepLink()
    End Sub

    ''' <summary>
    ''' Passes the provider name and the Kurztext captured at the right-click to the Internet
    ''' helper, which starts the search.
    ''' </summary>
    Private Sub InternetSucheAufbauen(ByVal SuchAnbieter As String)
        Dim clsInternet As New Internet
        clsInternet.SuchAnbieter = SuchAnbieter
        clsInternet.InternetSuchBegriff = m_InternetSuchBegriff
        clsInternet.InternetSucheStart()
    End Sub

    Protected Sub popUp_SuchenGoogle_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Google")
    End Sub

    Protected Sub popUp_SuchenAmazon_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Amazon")
    End Sub

    Protected Sub popUp_SuchenEbay_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Ebay")
    End Sub

    Protected Sub popUp_SuchenWiki_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Wiki")
    End Sub


    Private Sub MemberVarsAusGridlesen()
        Try
            m_HKZ = Me.m_grdHändler.SelectedRows(0).Cells("HKZ").Value
            m_Warengruppe = Me.grdWarengruppen.SelectedRows(0).Cells("Gruppe").Value
            m_SuchBestellnummer = grdArtikel.SelectedRows(0).Cells("Bestellnr").Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects the clicked dealer row and takes its HKZ. "Alle" in any letter case becomes an empty
    ''' HKZ, meaning no dealer restriction. It then sets the grid selector to enum value 3, marks a
    ''' new search and runs StartSuche. Without any criteria, that call shows the initial view for
    ''' the new dealer.
    ''' </summary>
    Private Sub grdCtrlHändler_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_grdHändler.MouseClick
        Dim m_RowIndex As Integer = Me.m_grdHändler.HitTest(e.X, e.Y).RowIndex
        If m_RowIndex >= 0 Then
            Me.m_grdHändler.Rows(m_RowIndex).Selected = True
            m_HKZ = Me.m_grdHändler.SelectedRows(0).Cells("HKZ").Value
            If m_HKZ = "Alle" Then
                m_HKZ = ""
            End If
            Me.GridsInSuchfensterAktualisieren = CType(3, ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster)
            m_NeuerSuchVorgang = True
            Me.StartSuche()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until the form has been shown. It forces all dealers and clears the macro, and
    ''' the new-search flag is True only for the duration of this single StartSuche.
    ''' </summary>
    Private Sub NachArtikelSuchen()
        If Not m_BeimLaden Then
            m_MakroSucheAktiv = False
            AlleHändler = True
            m_NeuerSuchVorgang = True
            MakroNummer = ""
            StartSuche()
            m_NeuerSuchVorgang = False
        End If
    End Sub
    ''' <summary>
    ''' Header cells (row index -1) are skipped. The second column, counted by position rather than
    ''' by name, is painted silver in every data row.
    ''' </summary>
    Private Sub grdArtikel_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdArtikel.CellPainting
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex = 1 Then
            e.CellStyle.BackColor = Color.Silver
        End If
    End Sub

    ''' <summary>
    ''' The ORDER BY column is the enum member name for the configured sort, or BestellNr when no
    ''' name is found. Without a search term, it builds a free query for up to 500 article numbers
    ''' of the current dealer, restricted to the group unless that is empty or "Alle". With a term,
    ''' the group becomes a one-search WarenGruppe_Filter instead.
    ''' </summary>
    Private Sub grdWarengruppenWurdeGeklickt()
        Dim gruppeGeklickt As String
        Dim sql As String
        gruppeGeklickt = System.Enum.GetName(GetType(ArtikelSuche.SucheSortieren), VorgabenVerwalten.globalVorgaben.Sortierung_ArtikelSuche)
        If IsStringLeer(gruppeGeklickt) Then
            gruppeGeklickt = ArtikelSuche.SucheSortieren.BestellNr.ToString
        End If

        sql = ""
        If IsStringLeer(Suchbegriff) Then
            If UtilString.NZ(m_Warengruppe) <> "Alle" And Not IsStringLeer(m_Warengruppe) Then
                If IsStringLeer(WhereBedingung) Then
                    WhereBedingung = "1=1"
                End If
                ' Single quotes are doubled before quoting, so a dealer code O'X is written as
                ' 'O''X' in the query.
                sql = "SELECT TOP 500 Nummer FROM Artikel WHERE " & WhereBedingung & " AND  HKZ='" & Replace(m_HKZ, "'", "''") & "' AND HauptWarenGruppe='" & Replace(m_Warengruppe, "'", "''") & "' Order By " & gruppeGeklickt
            Else
                If IsStringLeer(WhereBedingung) Then
                    WhereBedingung = "1=1"
                End If
                sql = "SELECT TOP 500 Nummer FROM Artikel WHERE " & WhereBedingung & " AND  HKZ='" & Replace(m_HKZ, "'", "''") & "' Order By " & gruppeGeklickt
            End If
            Me.FreierSqlCode = sql
            Me.MaxAnzahlArtikel = 500
        Else
            If UtilString.NZ(m_Warengruppe, "") <> "Alle" Then
                Me.WarenGruppe_Filter = m_Warengruppe
            Else
                ' Choosing "Alle" during a term search also marks a new search, so the results are
                ' built again without the group.
                m_NeuerSuchVorgang = True
                Me.WarenGruppe_Filter = ""
            End If
        End If
        Me.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
        Me.StartSuche()
        ' Cleared after the search so the clicked group does not restrict later searches.
        Me.WarenGruppe_Filter = ""
    End Sub

    Private Sub grdWarengruppen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdWarengruppen.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            m_Warengruppe = UtilString.NZ(grdWarengruppen.SelectedRows(0).Cells("Gruppe").Value, "")
            grdWarengruppenWurdeGeklickt()
        End If

    End Sub

    ''' <summary>
    ''' Any button selects the row and updates m_Warengruppe, but only the left button starts the
    ''' search; a right-click only changes the remembered group.
    ''' </summary>
    Private Sub grdWarengruppen_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWarengruppen.MouseClick
        Dim m_RowIndex As Integer = Me.grdWarengruppen.HitTest(e.X, e.Y).RowIndex
        If m_RowIndex >= 0 Then
            Me.grdWarengruppen.Rows(m_RowIndex).Selected = True
            m_Warengruppe = UtilString.NZ(grdWarengruppen.SelectedRows(0).Cells("Gruppe").Value, "")
            If e.Button = Windows.Forms.MouseButtons.Left Then
                grdWarengruppenWurdeGeklickt()
                Return
            End If
        End If

    End Sub

    Protected Sub popUp_ArtikelAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ArtikelbearbeitungStarten()
    End Sub

    ''' <summary>
    ''' Rows without an ID value are skipped. For each written row, the parent's counter is advanced
    ''' first and SortWarenkorb is then stored as Sortierung, limited to this program's ProgID and
    ''' the row's ID. A failing update is shown in a message box, and the caller moves on to the
    ''' next row.
    ''' </summary>
    Private Sub ArtikelInWarenkorbSchreiben(ByVal row As System.Windows.Forms.DataGridViewRow)
        If row.Cells("ID").Value IsNot Nothing Then

            Dim sql As New Basis.Datenbank.SqlShortUpdate("ArtikelUGS", "ProgID='" & Replace(m_progId, "'", "''") & "' AND ID=" & row.Cells("ID").Value)
            Try
                m_ArtikelSucheHaupt.IncSortWarenkorb()
                sql.AddFeldWithValue("Uebernehmen", 1)
                sql.AddFeldWithValue("Sortierung", m_ArtikelSucheHaupt.SortWarenkorb)
                sql.Execute()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Writes either every grid row or only the selected ones, then refreshes the parent basket
    ''' once at the end rather than per row.
    ''' </summary>
    Private Sub ArtikelInDenWarenkorb(Optional ByVal NurSelektierte As Boolean = False)
        If Not NurSelektierte Then

            For Each row As System.Windows.Forms.DataGridViewRow In grdArtikel.Rows
                ArtikelInWarenkorbSchreiben(row)
            Next
        Else
            For Each row As System.Windows.Forms.DataGridViewRow In grdArtikel.Rows
                If row.Selected Then
                    ArtikelInWarenkorbSchreiben(row)
                End If
            Next
        End If
        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()
    End Sub

    Protected Sub popUp_SelektierteAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ArtikelInDenWarenkorb(True)
    End Sub

    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ArtikelInDenWarenkorb(False)
    End Sub

    Protected Sub popUp_EinenAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        AktuellenArtikelÜbernehmen()
    End Sub

    ''' <summary>
    ''' Resets Uebernehmen and Menge on every ArtikelUGS row of this ProgID. It then reloads the
    ''' article grid through the refresh-without-search route, so the criteria check in StartSuche
    ''' is bypassed.
    ''' </summary>
    Protected Sub popUp_KeinenAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim clsGlobals As New Quatero.Basis.Globals
        Dim sql As String
        sql = "UPDATE ArtikelUGS SET Uebernehmen=0, Menge=0 WHERE ArtikelUGS.ProgID='" & Replace(clsGlobals.ProgID, "'", "''") & "'"
        DatenHandling_Tools.SqlConnector.RunSql(sql)

        Me.ArtikelGridRefreshOhneSuche = True
        Me.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
        Me.StartSuche()
    End Sub


    ''' <summary>
    ''' Only a right-click on a data row opens the menu. It first selects the row and captures
    ''' Kurztext, Bestellnr and ID, which the menu handlers read later; the two multi-article
    ''' entries receive Not NurEinArtikelWählbar.
    ''' </summary>
    Private Sub grdArtikel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseClick
        Dim m_ColIndex As Integer = Me.grdArtikel.HitTest(e.X, e.Y).ColumnIndex
        Dim m_RowIndex As Integer = Me.grdArtikel.HitTest(e.X, e.Y).RowIndex
        If m_RowIndex >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.grdArtikel.Rows(m_RowIndex).Selected = True
                m_InternetSuchBegriff = Me.grdArtikel.SelectedRows(0).Cells("Kurztext").Value
                m_SuchBestellnummer = Me.grdArtikel.SelectedRows(0).Cells("Bestellnr").Value
                m_UGSID = Me.grdArtikel.SelectedRows(0).Cells("ID").Value

            Else
                Exit Sub
            End If
            Dim menue As New Basis.Forms.PopUp(Me)
            menue.AddItem("Artikel anzeigen", "suchen", AddressOf popUp_ArtikelAnzeigen_Click)
            menue.AddItem("alle Artikel übernehmen", "", AddressOf popUp_AlleAuswählen_Click, Not NurEinArtikelWählbar)
            menue.AddItem("aktuellen Artikel übernehmen", "", AddressOf popUp_EinenAuswählen_Click)
            menue.AddItem("selektierte Artikel übernehmen", "", AddressOf popUp_SelektierteAuswählen_Click, Not NurEinArtikelWählbar)
            menue.AddItemSeperator()
            menue.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
            menue.AddItemSeperator()
            menue.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
            menue.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
            menue.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
            menue.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
            menue.AddItemSeperator()
            menue.Show()
        End If
    End Sub

    ''' <summary>
    ''' A single left press starts a copy drag with the ID of the first selected row as text; an ID
    ''' of 42 becomes "42". Double presses return early, leaving them to CellDoubleClick.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseDown
        Dim zeileString As String
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If e.Clicks = 2 Then
            Exit Sub
        End If
        Dim hti As System.Windows.Forms.DataGridView.HitTestInfo
        hti = grdArtikel.HitTest(e.X, e.Y)

        If (hti.RowIndex >= 0 AndAlso grdArtikel.SelectedRows.Count > 0) Then
            zeileString = UtilInt.NZ(grdArtikel.SelectedRows(0).Cells("ID").Value)
            grdArtikel.DoDragDrop(zeileString, DragDropEffects.Copy)
        End If

    End Sub

    ''' <summary>
    ''' Shows the initial view unless the form was asked to start empty. Both startup flags are
    ''' cleared afterwards, which enables NachArtikelSuchen from then on.
    ''' </summary>
    Private Sub Artikel_Suchen_Spalten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If Not m_MitLeeremFormStarten Then
            FensterInit()
        End If
        m_MitLeeremFormStarten = False
        m_BeimLaden = False
    End Sub

    ''' <summary>
    ''' In single-article mode it refuses as soon as the parent basket has any row. Otherwise each
    ''' selected row gets the next sort number from the parent and Uebernehmen=1 in ArtikelUGS, and
    ''' the basket is refreshed once at the end.
    ''' </summary>
    Private Sub AktuellenArtikelÜbernehmen()
        If NurEinArtikelWählbar AndAlso m_ArtikelSucheHaupt.grdArtikelÜbernehmen.RowCount > 0 Then
            EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen")
            Exit Sub
        End If
        Dim clsGlobals As New Globals
        Dim sql As String
        For Each dgr As DataGridViewRow In grdArtikel.SelectedRows
            m_ArtikelSucheHaupt.IncSortWarenkorb()
            sql = "UPDATE ArtikelUGS SET Uebernehmen=1, Sortierung=" & m_ArtikelSucheHaupt.SortWarenkorb & " WHERE ArtikelUGS.ProgID='" & Replace(clsGlobals.ProgID, "'", "''") & "' AND ID=" & UtilInt.NZ(dgr.Cells("ID").Value)
            DatenHandling_Tools.SqlConnector.RunSql(sql)
        Next
        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()
    End Sub

    ''' <summary>
    ''' Negative row indexes, as on the header, are ignored. The double-clicked row is selected and
    ''' its ID kept in m_UGSID before the selected rows are taken over.
    ''' </summary>
    Private Sub grdArtikel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellDoubleClick
        Dim rowIndex As Integer
        rowIndex = e.RowIndex
        If (rowIndex >= 0) Then
            grdArtikel.Rows(rowIndex).Selected = True
            m_UGSID = UtilInt.NZ(grdArtikel.SelectedRows(0).Cells("ID").Value)
            AktuellenArtikelÜbernehmen()
        End If
    End Sub
#End Region
End Class
