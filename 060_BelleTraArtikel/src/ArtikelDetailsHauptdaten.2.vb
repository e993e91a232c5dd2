' Shows and edits the main data of one article inside the article main form, binding its combo
' boxes to lookup lists read by SQL. The constructor sets up the base form's enabling and
' Enter-as-Tab behaviour, loads the publisher, publisher-group and delivery lists, and keeps the
' article and main form. The Load handler then fills the other lookups and displays the article
' while m_BeimLaden is True. While that flag is set, the two publisher lists come from reduced Top
' 1 queries; only a call with the flag cleared loads the full distinct list and sets
' m_loadVerlagSource or m_loadVerlagOrgSource. On closing, changes are passed to the main form.
Partial Public Class ArtikelDetailsHauptdaten
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm




    Public Sub New(ByVal nArtikel As Artikel,
                   ByVal nMainForm As ArtikelMain)
        ' Flags and the two saved combo texts are reset before InitializeComponent, so they
        ' already hold defined values while the designer code builds the controls.
        m_BeimLaden = False
        m_Zusammenschluss = ""
        m_Auslieferung = ""
        m_loadVerlagOrgSource = False
        m_loadVerlagSource = False

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.EvrovanFormAutoBackColorEnabled = False

        ' Turns on the base form's automatic enabling of controls; each control added to
        ' ControlsDoNotEnabledSetzen below is exempted from it and keeps its own Enabled state.
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)

        'Artikeldaten_Details
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_BestellAnzahl)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtArtikelident)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_ISBNFormatiert)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_AOAnzahl)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_Verplant)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_Disponibel)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_Abholfach)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_BestandAnzeige)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_Spanne)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmb_Bestellt)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txt_Bestand)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmd_CoverHolen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmd_CoverLöschen)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(imgVKBLockiert)


        ' Enter does not move focus like Tab in these controls, nor in btnNext, which is added
        ' further down.
        Me.EvrovanFormTabWithEnterExcludeControls.Add(txtArtikelNummer)
        Me.EvrovanFormTabWithEnterExcludeControls.Add(txt_ISBNFormatiert)

        Me.EvrovanFormMouseDownEnabled = True

        Me.BackColor = Color.Transparent

        Me.EvrovanFormTabWithEnterExcludeControls.Add(Me.btnNext)

        ' Must be set before the loaders run, so loadVerlagSource and loadVerlagOrgSource take
        ' their reduced queries; the flag stays True until the Load handler clears it.
        m_BeimLaden = True

        loadVerlagSource()
        loadVerlagOrgSource()
        loadAuslieferungSource()

        m_Artikel = nArtikel

        m_MainForm = nMainForm

        ' When subscription reservations are created on ordering, the single planned-quantity box
        ' is hidden and two boxes are shown instead, with the label changed to match.
        If Belletra.Basis.Variables.GlobalVar.Artikel_ReservierungenAusAbosBeimBestellenErzeugen Then
            Me.labelVerpl.Text = "Res. / Abo"
            Me.txt_Verplant_Abo.Visible = True
            Me.txt_Verplant_Normal.Visible = True
            Me.txt_Verplant.Visible = False
        End If
    End Sub

    Private Sub ArtikelDetailsHauptdaten_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ShowArtikel runs while the flag is True; it is cleared only after the controls have been
        ' filled.
        m_BeimLaden = True
        LoadFormular()
        ShowArtikel()
        m_BeimLaden = False

    End Sub

    Private Sub ArtikelDetailsHauptdaten_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on every close, whatever the reason, to hand data changes to the main form.
        SetDataChangesToMain()
    End Sub

    ''' <summary>
    ''' Binds cmbVerlagOrg to an empty entry plus Verlag_Org values from Artikel. During loading
    ''' only the first value in sort order is added; otherwise all distinct values are read and
    ''' m_loadVerlagOrgSource is set to mark that the full list is bound.
    ''' </summary>
    Private Sub loadVerlagOrgSource()
        Me.Cursor = Cursors.WaitCursor
        ' Clearing the DataSource first detaches the old table before the new one is bound and the
        ' member names are set again.
        Me.cmbVerlagOrg.DataSource = Nothing
        If m_BeimLaden Then
            Me.cmbVerlagOrg.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select '' as Verlag_Org UNION SELECT Top 1 a.Verlag_Org FROM Artikel as a Order By Verlag_Org", False)
        Else
            Me.cmbVerlagOrg.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select '' as Verlag_Org UNION SELECT DISTINCT a.Verlag_Org FROM Artikel as a Order By Verlag_Org", False)
            m_loadVerlagOrgSource = True
        End If
        Me.cmbVerlagOrg.DisplayMember = "Verlag_Org"
        Me.cmbVerlagOrg.ValueMember = "Verlag_Org"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Binds cmbVerlagszusammenschluss. During loading with the .NET grouping inactive, one history
    ''' value and no empty entry is loaded. Otherwise the full list with an empty first entry is
    ''' read, from the history table or, with the grouping active, from the assignments, and
    ''' m_loadVerlagSource is set.
    ''' </summary>
    Private Sub loadVerlagSource()
        Me.Cursor = Cursors.WaitCursor
        Me.cmbVerlagszusammenschluss.DataSource = Nothing
        If m_BeimLaden And Not Belletra.Basis.Variables.GlobalVar.DotNetAktiv_Verlagszusammenschluss Then
            Me.cmbVerlagszusammenschluss.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select Top 1 VerlagBez FROM Artikel_HistoryVerlage ORDER BY VerlagBez", False)
        Else
            If Not Belletra.Basis.Variables.GlobalVar.DotNetAktiv_Verlagszusammenschluss Then
                Me.cmbVerlagszusammenschluss.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select '' as VerlagBez UNION Select DISTINCT VerlagBez FROM Artikel_HistoryVerlage ORDER BY VerlagBez", False)
            Else
                ' With the grouping active this branch is taken even during loading, so the full
                ' list is always bound; only assignments whose group address has Gruppe 3 are
                ' included.
                Me.cmbVerlagszusammenschluss.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select '' as VerlagBez UNION SELECT DISTINCT av.Bezeichnung as VerlagBez FROM Artikel_Verlagszuweisung as av INNER JOIN Adressen as a ON (av.Zusammenschluss_AdrNummer = a.Nummer AND a.Gruppe = 3)", False)
            End If


            m_loadVerlagSource = True
        End If
        Me.cmbVerlagszusammenschluss.DisplayMember = "VerlagBez"
        Me.cmbVerlagszusammenschluss.ValueMember = "VerlagBez"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike the publisher lists, this always loads the full list; only the query for the active
    ''' grouping adds an empty first entry and joins on addresses with Gruppe 3.
    ''' </summary>
    Private Sub loadAuslieferungSource()
        Me.cmbAuslieferung.DataSource = Nothing
        If Not Belletra.Basis.Variables.GlobalVar.DotNetAktiv_Verlagszusammenschluss Then
            Me.cmbAuslieferung.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select DISTINCT VerlagzusammenschlussBezeichnung as Auslieferung FROM Artikel_Verlagszuweisung ORDER BY VerlagzusammenschlussBezeichnung", False)
        Else
            Me.cmbAuslieferung.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("Select '' as Auslieferung UNION SELECT DISTINCT av.VerlagzusammenschlussBezeichnung AS Auslieferung FROM Artikel_Verlagszuweisung as av INNER JOIN Adressen as a ON (av.Auslieferung_AdrNummer = a.Nummer AND a.Gruppe = 3)", False)
        End If
        Me.cmbAuslieferung.DisplayMember = "Auslieferung"
        Me.cmbAuslieferung.ValueMember = "Auslieferung"
    End Sub

    ''' <summary>
    ''' Fills the unit, product group, group index, author and VAT lists, sets the order display,
    ''' and saves the texts of the two grouping combos once they are bound.
    ''' </summary>
    Private Sub LoadFormular()
        Dim dt As New DataTable

        dt.Columns.Add("Einheit", GetType(String))
        dt.Columns.Add("Bezeichnung", GetType(String))

        ' The empty first row lets the unit be left unset.
        dt.Rows.Add("", "")
        dt.Rows.Add("BG", "Bogen")
        dt.Rows.Add("BK", "Blisterkarte")
        dt.Rows.Add("BL", "Blatt")
        dt.Rows.Add("BT", "Beutel")
        dt.Rows.Add("DS", "Dose")
        dt.Rows.Add("ET", "Etui")
        dt.Rows.Add("FL", "Flasche")
        dt.Rows.Add("GA", "Garnitur")
        dt.Rows.Add("GL", "Glas")
        dt.Rows.Add("KA", "Karton")
        dt.Rows.Add("P", "Palette")
        dt.Rows.Add("PA", "Pack")
        dt.Rows.Add("PG", "Packung")
        dt.Rows.Add("RL", "Rolle")
        dt.Rows.Add("SA", "Satz")
        dt.Rows.Add("SC", "Schachtel")
        dt.Rows.Add("SET", "Set")
        dt.Rows.Add("SO", "Sortiment")
        dt.Rows.Add("ST", "Stück")
        dt.Rows.Add("TB", "Tube")

        ' A Null code with empty description heads the list; real codes are trimmed of surrounding
        ' spaces.
        m_dtWarGr = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT Null as Warengruppe, '' as Bezeichnung UNION SELECT LTrim(RTRIM(Warengruppen.Warengruppe)) as Warengruppe , Warengruppen.Bezeichnung as Bezeichnung FROM Warengruppen", False)
        Me.cmb_WarGr.MehrspaltigeComboBoxSetzen(m_dtWarGr, 2, New String() {"Warengruppe", "Bezeichnung", "Maskenart"}, "50;300")

        ' The first index entry is '0' with an empty description.
        m_dtWarGrIndex = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT '0' as WarGrIndex, '' as Bezeichnung UNION SELECT Artikel_WarGrIndex.WarGrIndex as WarGrIndex, Artikel_WarGrIndex.Bezeichnung as Bezeichnung FROM Artikel_WarGrIndex", False)
        Me.cmb_WarGrIndex.MehrspaltigeComboBoxSetzen(m_dtWarGrIndex, 2, New String() {"WarGrIndex", "Bezeichnung"}, "30;300")

        Me.cmbMengenEinheit.MehrspaltigeComboBoxSetzen(dt, 2, New String() {"Einheit", "Bezeichnung"}, "30;300")

        ' Authors come from the history table; SuggestAppend completes typed text from these list
        ' items.
        Me.cmb_Autor.DataSource = BelleTra.Artikel.Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT DISTINCT Artikel_HistoryAutoren.AutorName FROM Artikel_HistoryAutoren ORDER BY Artikel_HistoryAutoren.AutorName;", False)
        Me.cmb_Autor.ValueMember = "AutorName"
        Me.cmb_Autor.DisplayMember = "AutorName"
        Me.cmb_Autor.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmb_Autor.AutoCompleteSource = AutoCompleteSource.ListItems

        Me.cmb_MWST.Items.Clear()
        Me.cmb_MWST.Items.Add("n.d.")
        ' Full and reduced rates appear as whole percents: a factor of 0.19 gives CInt(19.0) = 19.
        ' The entry for no VAT is added as the factor itself, without scaling.
        Me.cmb_MWST.Items.Add(CInt(BelleTra.Artikel.Allgemein.ArtikelBase.GetMwstFaktor(BelleTra.Artikel.Allgemein.ArtikelBase.TypMwstArt.VOLL) * 100))
        Me.cmb_MWST.Items.Add(CInt(BelleTra.Artikel.Allgemein.ArtikelBase.GetMwstFaktor(BelleTra.Artikel.Allgemein.ArtikelBase.TypMwstArt.HALB) * 100))
        Me.cmb_MWST.Items.Add(BelleTra.Artikel.Allgemein.ArtikelBase.GetMwstFaktor(BelleTra.Artikel.Allgemein.ArtikelBase.TypMwstArt.ohne))

        Me.txt_BestandAnzeige.ReadOnly = True

        ' A setting of 1 selects the first order display and hides the AO count; any other value
        ' selects the second and shows it.
        If Belletra.Basis.Variables.GlobalVar.Artikel_BestellAnzeige = 1 Then
            Me.cmb_Bestellt.SelectedText = "bestellt"
            Me.cmb_Bestellt.SelectedIndex = 0
            Me.txt_AOAnzahl.Visible = False
        Else
            Me.cmb_Bestellt.SelectedText = "best. AO/BE"
            Me.cmb_Bestellt.SelectedIndex = 1
            Me.txt_AOAnzahl.Visible = True
        End If

        ' These hold the texts the two combos show right after binding.
        m_Zusammenschluss = Me.cmbVerlagszusammenschluss.Text
        m_Auslieferung = Me.cmbAuslieferung.Text

    End Sub

    ''' <summary>
    ''' Shows the article by passing Nothing to the overload taking one argument.
    ''' </summary>
    Private Sub ShowArtikel()
        ShowArtikel(Nothing)
    End Sub

    ''' <summary>
    ''' Refills the VAT list from the global rates instead of ArtikelBase and adds every entry as a
    ''' string, whereas LoadFormular adds the rate entries as integers; with Mwst_Voll 0.19 the
    ''' second item is "19".
    ''' </summary>
    Public Sub LoadMwst()
        Me.cmb_MWST.Items.Clear()
        Me.cmb_MWST.Items.Add("n.d.")
        Me.cmb_MWST.Items.Add(CStr(CInt(Belletra.Basis.Variables.GlobalVar.Mwst_Voll * 100)))
        Me.cmb_MWST.Items.Add(CStr(CInt(Belletra.Basis.Variables.GlobalVar.Mwst_Halb * 100)))
        Me.cmb_MWST.Items.Add("0")
    End Sub

End Class
