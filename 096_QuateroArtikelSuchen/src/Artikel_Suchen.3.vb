' Runs the article search form: it fills the filter dropdowns and macro combos, builds the result
' subform that matches the current mask mode, and handles the popup actions for deep links and
' internet searches. A constructor overload stores the caller's search term, WHERE condition and
' selection mode, and most overloads then call Init to apply a stock location, dealer code, price
' flag and search index. The Load handler then reads the global defaults, fills the dropdowns and
' calls SubFormSetzen. That builds the subform from the shared fields and starts a search at once
' if the search field already holds text. The mask mode and the notes panel visibility are written
' back to the global defaults, so the next start reopens the same view.
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Wrapper.Where
Imports Quatero.Basis.Wrapper
Imports Quatero.Basis.Microsoft.MicrosoftOfficeWrapper
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Controls.DataGridViewCustomCells
Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten.XPortal.XP_EvrovanArtikelTextSuche
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Daten.XPortal
Imports Quatero.XPortal.XP_EvrovanArtikelTextSuche
Imports Quatero.Artikel.Daten.ArtikelSuche


Imports Quatero.Basis.Windows.EvrovanWindows
Imports Quatero.Basis.Windows
Imports Quatero.XPortal

Imports Quatero.Basis
Imports Quatero.Basis.Datenbank

''' <summary>
''' Implementierung für einfache Artikelsuche
''' </summary>
''' <remarks></remarks>
Partial Public Class Artikel_Suchen
  Inherits EvrovanForm

#Region "Eigenschaften"

  Private AsyncSuche As Boolean = False
  Private m_BeimLaden2 As Boolean = True
  Private m_SuchOptionen(14) As String 'Wird zur Zeit nicht benötigt

  'Infobox Notizblock
  ''' <summary>
  ''' This is the default search index. A value passed at start replaces it.
  ''' </summary>
  Private m_Suchindex As Integer = 1

  Private m_BeschreibungSuchFeld As String = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"

  Private MakroWirdgeelert As Boolean = False
  Private EigenCheckBoxGeändert As Boolean = False


#End Region

#Region "Gui Funktionen"

#Region "Öffentliche Variablen die Formübergreifend genutzt werden"


  ''' <summary>
  ''' Set in Load from the global default for the number of articles in the search form.
  ''' </summary>
  Public Property MaxArtikelInGrid As Integer
  ''' <summary>
  ''' The parameterless constructor disables the back button, so a new form starts with no way back.
  ''' </summary>
  Public Sub ZurückSchalterEnable(ByVal Aktiviert As Boolean)
    btnSuchenZurück.Enabled = Aktiviert
  End Sub

  ''' <summary>
  ''' Load resets the basket sort counter to 0; callers advance it one step at a time through
  ''' IncSortWarenkorb.
  ''' </summary>
  Public Sub InitSortWarenkorb()
    SortWarenkorb = 0
  End Sub

  Public Sub IncSortWarenkorb()
    SortWarenkorb += 1
  End Sub

  Public Property SortWarenkorb As Integer

  ''' <summary>
  ''' Set by the overloads with a MitVkZahlen parameter, both directly and again inside Init.
  ''' </summary>
  Public Property m_MitVkZahlen As Boolean

#End Region

  ''' <summary>
  ''' SubForm setzen und SuchFeld setzen
  ''' </summary>
  ''' <remarks>Dieser Code wird auch für die Formbreiten Ermittlung ausgeführt</remarks>
  Private Sub SubFormSetzen()
    ' All four branches copy the same WHERE condition, single-selection flag, search term and
    ' search index into the new subform; only the subform class differs by mask mode.
    Select Case m_Maskenmodus
      Case MaskenModus.Händler
        m_CurrentSuchErgebnisForm = New Artikel_Suchen_Händler(Me, m_MitLeeremFormStart)
        m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
        m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
        m_CurrentSuchErgebnisForm.Suchbegriff = NZ(Suchbegriff.Text)
        m_CurrentSuchErgebnisForm.SuchIndex = m_Suchindex
        sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
      Case MaskenModus.Informativ

        m_CurrentSuchErgebnisForm = New Artikel_Suchen_Einzel(Me, m_MitLeeremFormStart)
        m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
        m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
        m_CurrentSuchErgebnisForm.Suchbegriff = NZ(Suchbegriff.Text)
        m_CurrentSuchErgebnisForm.SuchIndex = m_Suchindex
        sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
      Case MaskenModus.MitArtikelBild
        m_CurrentSuchErgebnisForm = New Artikel_Suchen_Liste(Me, m_MitLeeremFormStart)
        m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
        m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
        m_CurrentSuchErgebnisForm.Suchbegriff = NZ(Suchbegriff.Text)
        m_CurrentSuchErgebnisForm.SuchIndex = m_Suchindex
        sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
      Case MaskenModus.MinimalMitPartnerNummer
        m_CurrentSuchErgebnisForm = New Artikel_Suchen_Spalten(Me, m_MitLeeremFormStart)
        m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
        m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
        m_CurrentSuchErgebnisForm.Suchbegriff = NZ(Suchbegriff.Text)
        m_CurrentSuchErgebnisForm.SuchIndex = m_Suchindex
        sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
    End Select
    'Die letzt genutzte Grid Ansicht sofort zurückschreiben. Damit wird der Dialog bei Neustart geöffnet
    VorgabenVerwalten.globalVorgaben.Suche_StandardMaskenModus = m_Maskenmodus

    'Wenn ein Artikel in der Suche vorhanden ist den Deeplink anpassen.
    DeepLinkIdSetzen()
    ' The subform has just been replaced, so the basket and note grids are set up again for it.
    grdArtikelWarenkorbSetzen()
    grdNotizZettelSetzen()

    ' A search term passed to a constructor is still in the field here, so opening the form with a
    ' term runs the search straight away.
    If Not IsStringLeer(Suchbegriff.textInhalt) Then
      NachArtikelSuchen()
    End If
  End Sub

  Private Sub DeepLinkIdSetzen()
    ' The deep link ID is only taken when web companies were loaded; it comes from column 4 of the
    ' combo's selected entry, converted with UtilInt.NZ.
    If cboArtikelWebFirmen.Items.Count > 0 Then
      m_CurrentSuchErgebnisForm.ID_ArtikelDeepLink = UtilInt.NZ((New Artikel_FormularControls()).Get_SpaltenWert_From_Combo(cboArtikelWebFirmen, 4))
    End If
  End Sub

  ''' <summary>
  ''' Kopfdaten eines Notizblockes lesen
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub NotizBlockInit()
    Dim pArtikel_FormularControls = New Artikel_FormularControls()
    pArtikel_FormularControls.NotizZettelComboSetzen(cboNotizzettel)
    ' When notes exist, the first one is selected and its header ID is read from column 2.
    ' Otherwise the combo shows a placeholder text. The notes grid is refreshed in both cases.
    If cboNotizzettel.SourceDataTable.Rows.Count > 0 Then
      cboNotizzettel.SelectedIndex = 0
      m_NotizKopfId = pArtikel_FormularControls.Get_SpaltenWert_From_Combo(cboNotizzettel, 2)
      grdNotizZettelSetzen()
    Else
      'Keinen Notizzettel vorhanden
      cboNotizzettel.Text = "<Neuer Notizzettel>"
      grdNotizZettelSetzen()
    End If
  End Sub

  ''' <summary>
  ''' Momentan nur zum allgemeinen Suchen nutzen
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub DropDownsSetzen(Optional NurHKZDropsAktualisieren As Boolean = False)
    Dim pArtikel_FormularControls As New Artikel_FormularControls()

    Try
      ' With NurHKZDropsAktualisieren set, the web companies, the dealer combo and the notes are
      ' left alone, and only the groups that depend on the dealer code are reloaded.
      If Not NurHKZDropsAktualisieren Then
        Dim ArtikelWS As New Artikel_WebService()
        ArtikelWS.ArtikelDeepFirmenComboSetzen(cboArtikelWebFirmen, True)
        If cboArtikelWebFirmen.SourceDataTable.Rows.Count > 0 Then
          cboArtikelWebFirmen.SelectedIndex = 0
        End If
        pArtikel_FormularControls.HändlerComboSetzen(HKZ_Filter, False)
        NotizBlockInit()
      End If
      ' Both group combos are filtered by the dealer code in HKZ_Filter; the last argument is True
      ' when that field is empty.
      pArtikel_FormularControls.HauptWarenGruppeComboSetzen(WarenGruppe_Filter, HKZ_Filter.Text, IsStringLeer(HKZ_Filter.Text))
      pArtikel_FormularControls.RabattGruppeComboSetzen(RabattGr_Filter, HKZ_Filter.Text, IsStringLeer(HKZ_Filter.Text))

      ' The stock and macro group combos are only filled while they have no data source, so later
      ' calls keep the user's current choice.
      If Lager.DataSource Is Nothing Then
        pArtikel_FormularControls.LagerComboSetzen(Lager, True)
        If Lager.DataSource IsNot Nothing AndAlso Lager.DataSource.Rows.Count > 0 Then
          Lager.SelectedIndex = 0
        End If
      End If

      If cbxMakroGruppe.DataSource Is Nothing Then
        'MakroGruppe
        pArtikel_FormularControls.MakroGruppeComboSetzen(cbxMakroGruppe, True)

        If cbxMakroGruppe.DataSource IsNot Nothing AndAlso cbxMakroGruppe.DataSource.Rows.Count > 0 Then
          cbxMakroGruppe.SelectedIndex = 0
        End If
      End If
    Catch ex As Exception
      MsgBox(ex.ToString())
    End Try
  End Sub

  Private Sub Artikel_Suchen_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
    ' Saves True when the notes panel is expanded; Load reads the value back through
    ' NotizzettelAnzeigen with the opposite sign.
    VorgabenVerwalten.globalVorgaben.Suche_NotizzettelAnzeigen = Not ContainerVertikal.Panel1Collapsed
  End Sub

  Private Sub NotizzettelAnzeigen(Optional ByVal UnsichtSichtbar As Boolean = False)
    ' Passing True collapses the notes panel, that is, hides it.
    ContainerVertikal.Panel1Collapsed = UnsichtSichtbar
  End Sub

#End Region

  Private Sub TabellenInit()
    ' Deletes this program instance's rows from three work tables; single quotes in the ID are
    ' doubled so they stay inside the SQL literal.
    SqlConnector.RunSql("DELETE FROM Artikel_GefundenMerken WHERE ProgId='" & Replace(m_progId, "'", "''") & "'")
    SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE ProgId='" & Replace(m_progId, "'", "''") & "'")
    SqlConnector.RunSql("DELETE FROM ArtikelUGS_UnterPOs WHERE ProgId='" & Replace(m_progId, "'", "''") & "'")
  End Sub

  Private Sub InitSuche()

  End Sub


#Region "Multi User Funktionen"

#End Region

#Region "SuchFeld Funktionen"


#End Region

  Private WithEvents TimerEingabe As New Timer

#Region "Suchen mit Timer"


#End Region

#Region "InitialisierungsProceduren und Eigenschaften"

  ''' <summary>
  ''' True only when Init received a search index from the caller.
  ''' </summary>
  Private Property SuchIndexWurdeBeimStartÜbergeben As Boolean = False


#End Region

#Region "Makros Funktionen"

#Region "Makro Combottelungen"

  ''' <summary>
  ''' Builds the macro query. An empty group or a group of -1 gives " 1=1 ", which means no group
  ''' filter; a group of 3 gives " Gruppe=3 ".
  ''' </summary>
  Private ReadOnly Property m_MakroSqlStr As String
    Get
      Dim GruppenFilter As String = NZ(GetMakroGruppe)
      If IsStringLeer(GruppenFilter) OrElse UtilInt.NZ(GruppenFilter) = -1 Then
        GruppenFilter = " 1=1 "
      Else
        GruppenFilter = " Gruppe=" & GruppenFilter & " "
      End If
      ' The own-macros box restricts the query to dealer code '0000'. In VB a string equals
      ' Nothing when it is empty as well, so an empty HKZ also lists macros of all dealers.
      If chkNurEigenMakros.Checked Then
        Return "SELECT Makronummer as MakroNummer, Bezeichnung,  HKZ  FROM ArtikelMakro_Kopf WHERE HKZ='0000' AND " & GruppenFilter & " ORDER BY MakroNummer "
      ElseIf HKZ = Nothing Then
        Return "SELECT  Makronummer as MakroNummer, Bezeichnung,  HKZ FROM ArtikelMakro_Kopf WHERE " & GruppenFilter & " ORDER BY MakroNummer"
      Else
        Return "SELECT Makronummer as MakroNummer, Bezeichnung,  HKZ  FROM ArtikelMakro_Kopf WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND " & GruppenFilter & " ORDER BY MakroNummer"
      End If
    End Get
  End Property

  Private Sub LoadcboMakroNummer()
    ' The result is kept in m_MakroDataTable, so the combo's load handler can use it without a
    ' second query.
    m_MakroDataTable = SqlConnect.GetData(m_MakroSqlStr)
    cboMakroNummer.EvrovanJITDataTable = Nothing
    cboMakroNummer.EvrovanJITDataTable = m_MakroDataTable
    cboMakroNummer.DropDownWidth = cboMakroNummer.Width + 450
    cboMakroNummer.DisplayMember = "Bezeichnung"
    cboMakroNummer.ValueMember = "Makronummer"
    cboMakroNummer.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    cboMakroNummer.AutoCompleteSource = AutoCompleteSource.CustomSource
    ' Autocomplete suggestions come from the Bezeichnung column of the same table the combo shows.
    cboMakroNummer.LoadAutoCompleteCustomSource(m_MakroDataTable, "Bezeichnung")
    ' Raises the combo's load event, which is handled by
    ' cboMakroNummer_EvrovanDataGridViewJustInTimeComboCtl_Load below.
    cboMakroNummer.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
  End Sub

  Private Sub cboMakroNummer_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cboMakroNummer.EvrovanDataGridViewJustInTimeComboCtl_Load
    Dim MakroTabelle As DataTable
    ' Uses the cached macro table when there is one; otherwise it runs the same query again.
    If m_MakroDataTable Is Nothing Then
      MakroTabelle = SqlConnect.GetData(m_MakroSqlStr)
    Else
      MakroTabelle = m_MakroDataTable
    End If
    JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(MakroTabelle)
    ' The drop-down grid shows the description first at the combo's width, then the macro number
    ' at 100 and the dealer code at 150 pixels.
    JITDataGridView.Columns("Bezeichnung").DisplayIndex = 0
    JITDataGridView.Columns("Bezeichnung").Width = cboMakroNummer.Width
    JITDataGridView.Columns("Bezeichnung").HeaderText = "Makro"
    JITDataGridView.Columns("Makronummer").DisplayIndex = 1
    JITDataGridView.Columns("Makronummer").Width = 100
    JITDataGridView.Columns("HKZ").DisplayIndex = 2
    JITDataGridView.Columns("HKZ").Width = 150
  End Sub

#End Region

#End Region

#Region "Eigenschaften zur Steuerung"


#End Region

#Region "PopUp Menüs"

#End Region


  Private Sub Artikel_Suchen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    Dim Artikel_FormularControls As New Artikel_FormularControls

    InitSuche()

    chkIDS.Checked = False
    MaxArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel
    m_DatenBeiEingabeAnzeigen = VorgabenVerwalten.globalVorgaben.Suche_DatenAufEinmalBereitstellen
    Einstellungen.Image = Basis.App.Bilder.GetMenueImage("Einstellungen")
    ' The program ID identifies this instance's rows in the work tables that TabellenInit clears.
    m_progId = SharedFunktionen.GetProgId
    m_ErgebnisFiltern = False

    InitSortWarenkorb()

    'Preise anzeigen
    MitKupfer = VorgabenVerwalten.globalVorgaben.Artikel_MitKupferzuschlag

    EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen
    ' Both purchase price filters are shown only when purchase prices may be displayed.
    EKVon_Filter.Visible = EkPreiseAnzeigen

    EkBis_Filter.Visible = EkPreiseAnzeigen

    'Menge mit zählen erhöht
    MengeErhöhen.Checked = VorgabenVerwalten.globalVorgaben.SuchFenster_OKBeiKlick

    chkMakroSofortInWK.Checked = VorgabenVerwalten.globalVorgaben.SuchFenster_MakroArtikelInWK

    DropDownsSetzen()
    LoadcboMakroNummer()

    ' The second macro combo uses the same own-macros flag and macro group as the query built in
    ' m_MakroSqlStr.
    Artikel_FormularControls.MakroComboSetzen(cboMakroNummer_2, chkNurEigenMakros.Checked, Nothing, GetMakroGruppe)

    Suchbegriff.ContextMenu = New ContextMenu()

    ' The mask mode must be read before SubFormSetzen, which picks the subform from it and writes
    ' it back to the defaults.
    m_Maskenmodus = VorgabenVerwalten.globalVorgaben.Suche_StandardMaskenModus

    m_MakroMengenMulti = 1
    SuchFeldInit()
    ' The subform is built while m_BeimLaden is still True and gets the empty-start flag before
    ' that flag is reset on the next lines.
    SubFormSetzen()
    m_BeimLaden = False
    m_DatenAnAnwendungÜbergeben = False
    m_MitLeeremFormStart = False

    Suchbegriff.Focus()
    m_MakroSucheAktiv = False
    m_NeuerSuchVorgang = True
    m_MakroNummer = ""
    ' HKZ is taken from the dealer filter only after the dropdowns are filled, so
    ' LoadcboMakroNummer above used the HKZ value it had before this line.
    HKZ = NZ(HKZ_Filter.Text)
    MakroNummerLeermachen()
    ' A stored True, meaning show the notes, becomes False here, so the panel stays expanded.
    NotizzettelAnzeigen(Not VorgabenVerwalten.globalVorgaben.Suche_NotizzettelAnzeigen)
    chkMitVkZahlen.Checked = False
    Zeitraum.Text = "aktuelles Jahr"

    ' The wait cursor covers the full-text check; DoEvents lets the cursor change paint before and
    ' after it.
    Cursor = Cursors.WaitCursor
    Application.DoEvents()

    SharedFunktionen.ArtikelVollTextSucheCheck()

    Cursor = Cursors.Default
    Application.DoEvents()
  End Sub

  Public Sub New()
    InitializeComponent()
    ' The global defaults are reread first, so every later step and the Load handler see current
    ' values.
    VorgabenVerwalten.globalVorgabenNachlesen()


    Dim aArtikelUGS_Verarbeiten As New ArtikelUGS_Verarbeiten()
    ' Clears the UGS work data before the form is used.
    aArtikelUGS_Verarbeiten.ArtikelUGSLöschen(True)
    m_ArtikelZurück = False
    ZurückSchalterEnable(False)
    m_BeimLaden = True
    m_MitLeeremFormStart = False


  End Sub

  Public Sub New(ByVal MitLeeremFormStart As Boolean, AufrufVonModul As AufrufModul, SuchBegriff As String, ByVal WhereBedingung As String, ByVal NurEinArtikelWählbar As Boolean)
    Me.New()
    m_WhereBedingung = WhereBedingung
    m_MitLeeremFormStart = MitLeeremFormStart
    m_AufrufVonModul = AufrufVonModul
    m_NurEinArtikelWählbar = NurEinArtikelWählbar

    ' The term stays in the field until Load, where SubFormSetzen finds it and starts the search.
    Me.Suchbegriff.Text = NZ(SuchBegriff)

  End Sub

  Public Shared Function Create() As Artikel_Suchen
    ' The new instance is also stored in the shared field m_Artikel_Suchen before it is returned.
    Dim aArtikel_Suchen As New Artikel_Suchen
    m_Artikel_Suchen = aArtikel_Suchen
    Return m_Artikel_Suchen
  End Function

  Public Sub New(ByVal MitLeeremFormStart As Boolean, AufrufVonModul As AufrufModul, SuchBegriff As String, ByVal WhereBedingung As String, ByVal NurEinArtikelWählbar As Boolean, MitVkZahlen As Boolean)
    Me.New(MitLeeremFormStart, AufrufVonModul, SuchBegriff, WhereBedingung, NurEinArtikelWählbar)
    m_MitVkZahlen = MitVkZahlen
    'init immer direkt ausführen. Obwohl chkMitVkZahlen.Checked nicht in Init aufgerufen ist
    Init(0, Nothing, MitVkZahlen, Nothing)
  End Sub

  Public Sub New(ByVal MitLeeremFormStart As Boolean, AufrufVonModul As AufrufModul, SuchBegriff As String, ByVal WhereBedingung As String, ByVal NurEinArtikelWählbar As Boolean, MitVkZahlen As Boolean, FilterHKZ As String)
    Me.New(MitLeeremFormStart, AufrufVonModul, SuchBegriff, WhereBedingung, NurEinArtikelWählbar)

    ' Stock location 0 skips the stock selection; only the dealer code and the price flag are
    ' applied.
    Init(0, FilterHKZ, MitVkZahlen, Nothing)
  End Sub

  Public Sub New(ByVal MitLeeremFormStart As Boolean, AufrufVonModul As AufrufModul, SuchBegriff As String, ByVal WhereBedingung As String, ByVal NurEinArtikelWählbar As Boolean, MitVkZahlen As Boolean, FilterHKZ As String, LagerNummer As Integer, SuchIndex As SuchIndexe)
    Me.New(MitLeeremFormStart, AufrufVonModul, SuchBegriff, WhereBedingung, NurEinArtikelWählbar)
    Init(LagerNummer, FilterHKZ, MitVkZahlen, SuchIndex)
  End Sub

  Public Sub New(ByVal MitLeeremFormStart As Boolean, AufrufVonModul As AufrufModul, SuchBegriff As String, ByVal WhereBedingung As String, ByVal NurEinArtikelWählbar As Boolean, MitVkZahlen As Boolean, FilterHKZ As String, LagerNummer As Integer)
    Me.New(MitLeeremFormStart, AufrufVonModul, SuchBegriff, WhereBedingung, NurEinArtikelWählbar)
    Init(LagerNummer, FilterHKZ, MitVkZahlen, Nothing)
  End Sub

  Private Sub Init(LagerNummer As Integer, FilterHKZ As String, MitVkZahlen As Boolean, ByVal SuchIndex As Object)
    ' Only a positive stock location is selected; it also ticks the stock-only filter. A value of
    ' 0 or less leaves both unchanged.
    If LagerNummer <> 0 AndAlso LagerNummer > 0 Then
      Lager.SelectedValue = LagerNummer
      chkNurBestand.Checked = True
    End If

    ' An empty FilterHKZ also equals Nothing, so an empty value leaves the dealer field unchanged.
    If FilterHKZ <> Nothing Then
      HKZ_Filter.Text = NZ(FilterHKZ)
    End If

    ' "ALL" is turned into an empty dealer filter, for example FilterHKZ "ALL" leads to an empty
    ' HKZ_Filter.
    If NZ(HKZ_Filter.Text, "") = "ALL" Then
      HKZ_Filter.Text = ""
    End If

    m_MitVkZahlen = MitVkZahlen
    ' With no index passed, the default index 1 stays; a passed value is converted to Integer when
    ' it is assigned.
    If Not SuchIndex Is Nothing Then
      m_Suchindex = SuchIndex
      SuchIndexWurdeBeimStartÜbergeben = True
    End If
    ' Every Init call ticks the own-macros box, so the first macro query in Load uses the '0000'
    ' dealer branch.
    chkNurEigenMakros.Checked = True
  End Sub


#Region "Popup"

  Protected Sub popUp_SuchenStart_Click(ByVal sender As Object, ByVal e As EventArgs)
    ' Marks a new search run before the search starts.
    m_NeuerSuchVorgang = True
    SucheStarten("", False, False)
  End Sub

  Protected Sub popUp_SuchenDeepLink_Click(ByVal sender As Object, ByVal e As EventArgs)
    Dim pArtikel_FormularControls As New Artikel_FormularControls()
    Dim ArtikelWS As New Artikel_WebService()
    Dim DeepLink As New Artikel_WebService.ArtikelDeepLink(ArtikelWS)
    ' The deep link ID is looked up for the dealer of the current grid row, and only among entries
    ' whose user, password and customer number are not empty.
    ArtikelWS.HKZ = m_GridHKZ
    ID_ArtikelDeepLink = ArtikelWS.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)
    ' No ID found means the dealer has no deep link or no stored login, and the user gets a notice
    ' instead.
    If UtilInt.NumLeer(ID_ArtikelDeepLink) Then
      EvrovanMsgBox.Show("Funktion wird von diesem Händler nicht unterstützt, bzw. es wurden keine Zugangsdaten hinterlegt", EvrovanMsgBoxStyle.Information)
    Else
      ArtikelWS.ZugangsDatenLesen(ID_ArtikelDeepLink, True)
      ' The link is built for the order number of the current search.
      DeepLink.BestellNummer = m_SuchBestellnummer
      DeepLink.EvrovanService_ArtikelDeepLink()
    End If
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

#End Region

#Region "Internetanbindung"

  Private Sub InternetSucheAufbauen(ByVal SuchAnbieter As String)
    Dim InternetSuche As New Basis.Internet()
    InternetSuche.SuchAnbieter = SuchAnbieter
    ' Single and double quotes are removed from the stored term itself, not from a copy, before it
    ' is handed to the search provider.
    m_InternetSuchBegriff = m_InternetSuchBegriff.Replace("'", "")
    m_InternetSuchBegriff = m_InternetSuchBegriff.Replace("""", "")
    InternetSuche.InternetSuchBegriff = m_InternetSuchBegriff
    InternetSuche.InternetSucheStart()
  End Sub

#End Region


End Class
