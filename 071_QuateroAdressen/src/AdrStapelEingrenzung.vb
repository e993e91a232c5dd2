' Filter form hosted in the batch preview, scoped to one address group. It offers range pairs for
' Suchname, Name1, Nummer, Straße and PLZ, plus Ort, Bemerkung, a user-defined field selection and
' a Markiert box. On Load it fills the group combo and loads per-group lookup tables that back the
' combos' autocomplete lists and their just-in-time dropdown grids; choosing another group reloads
' all of them. Edits to the inputs set EingabenGeändert, which the preview reads and clears to
' decide whether to query again, and GetFilter turns the current inputs into an AdrEingrFilter.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class AdrStapelEingrenzung

#Region "Properties"

    ''' <summary>
    ''' The preview reads this before querying and sets it back to False there.
    ''' </summary>
    Public Property EingabenGeändert() As Boolean
        Get
            Return blnEingabenGeändert
        End Get
        Set(ByVal value As Boolean)
            blnEingabenGeändert = value
        End Set
    End Property
    Private blnEingabenGeändert As Boolean = False

#End Region

#Region "Eigene Funktionen/Prozeduren"

    ''' <summary>
    ''' The group is stored before Load, so LoadFormular's queries and the group combo use it.
    ''' </summary>
    Public Sub New(ByVal nGruppe As AdrGruppe)

        InitializeComponent()
        m_Gruppe = nGruppe

    End Sub

#End Region

#Region "Form Event Funktionen/Prozeduren"

    Private Sub AdrStapelEingrenzung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadFormular()

    End Sub

    Private Sub AdrStapelEingrenzung_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

#End Region

#Region "Formular Laden und Vorbereiten"

    ''' <summary>
    ''' Current group number. The lookup queries insert it into their WHERE clause, and GetFilter
    ''' copies it into the filter.
    ''' </summary>
    Dim m_Gruppe As AdrGruppe

    Private Sub LoadFormular()

        ' Fixed group list: 1 Kunden, 3 Lieferanten, 4 Personal. Selecting m_Gruppe shows the
        ' group the form was built for.
        cmbGruppe.DataSource = AdrConnect.SqlConnector.GetData("SELECT 1 as Nummer, 'Kunden' as Gruppe UNION " & _
                                                               "SELECT 3 as Nummer, 'Lieferanten' as Gruppe UNION " & _
                                                               "SELECT 4 as Nummer, 'Personal' as Gruppe")
        cmbGruppe.DisplayMember = "Gruppe"
        cmbGruppe.ValueMember = "Nummer"
        cmbGruppe.SelectedValue = m_Gruppe

        ' Order matters here: LoadSelectionCombo reads cmbGruppe.SelectedValue, so the group must
        ' already be selected.
        LoadcmbSuchName()
        LoadcmbName1()
        LoadcmbNummer()
        LoadSelectionCombo()

    End Sub

    ''' <summary>
    ''' Shared by both Suchname combos and their dropdown handler. It stays Nothing until
    ''' LoadcmbSuchName runs, and until then the handler leaves the dropdown unbound.
    ''' </summary>
    Dim m_SuchNameDataTable As DataTable

    Private Sub LoadcmbSuchName()

        ' Distinct SuchName, Nummer and Ort rows of the current group, leaving out rows with an
        ' empty SuchName and sorted by name.
        m_SuchNameDataTable = SQLConnect.GetData("SELECT DISTINCT SuchName, Nummer, Ort FROM Adressen WHERE LEN(SuchName) > 0 AND Gruppe=" & CStr(m_Gruppe) & " ORDER BY SuchName ", False)

        ' The 65 and 90 match the Nummer and Ort column widths the dropdown handler sets, plus 25.
        ' A 120-pixel combo gets a 300-pixel dropdown.
        cmbSuchnameVon.DropDownWidth = cmbSuchnameVon.Width + 65 + 90 + 25
        cmbSuchnameVon.DisplayMember = "SuchName"
        cmbSuchnameVon.ValueMember = "SuchName"
        cmbSuchnameVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbSuchnameVon.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' Autocomplete offers only the SuchName column of the shared table.
        cmbSuchnameVon.LoadAutoCompleteCustomSource(m_SuchNameDataTable, "SuchName")

        cmbSuchnameBis.DropDownWidth = cmbSuchnameBis.Width + 65 + 90 + 25
        cmbSuchnameBis.DisplayMember = "SuchName"
        cmbSuchnameBis.ValueMember = "SuchName"
        cmbSuchnameBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbSuchnameBis.AutoCompleteSource = AutoCompleteSource.CustomSource

        cmbSuchnameBis.LoadAutoCompleteCustomSource(m_SuchNameDataTable, "SuchName")
    End Sub

    ''' <summary>
    ''' Raised by both combos and again by reloadcombos. Both grids size the SuchName column to
    ''' cmbSuchnameVon's width, so the Von and Bis dropdowns look the same.
    ''' </summary>
    Private Sub cmbSuchname_BelletraDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) _
    Handles cmbSuchnameVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbSuchnameBis.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_SuchNameDataTable Is Nothing Then
            Exit Sub
        End If

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_SuchNameDataTable)
        JITDataGridView.Columns("SuchName").Width = cmbSuchnameVon.Width
        JITDataGridView.Columns("SuchName").HeaderText = "Suchname"
        JITDataGridView.Columns("Nummer").Width = 65
        JITDataGridView.Columns("Ort").Width = 90

    End Sub

    Dim m_Name1DataTable As DataTable

    Private Sub LoadcmbName1()

        ' Same shape as the Suchname lookup, keyed on Name1, with empty names left out.
        m_Name1DataTable = SQLConnect.GetData("SELECT DISTINCT Name1, Nummer, Ort FROM Adressen WHERE LEN(Name1) > 0 AND Gruppe=" & CStr(m_Gruppe) & " ORDER BY Name1 ", False)

        ' Items and autocomplete entries are cleared first, so a group change does not leave the
        ' previous group's names behind.
        cmbName1Von.Items.Clear()
        cmbName1Von.AutoCompleteCustomSource.Clear()
        cmbName1Von.DropDownWidth = cmbName1Von.Width + 65 + 90 + 25
        cmbName1Von.DisplayMember = "Name1"
        cmbName1Von.ValueMember = "Name1"
        cmbName1Von.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbName1Von.AutoCompleteSource = AutoCompleteSource.CustomSource

        cmbName1Von.LoadAutoCompleteCustomSource(m_Name1DataTable, "Name1")

        cmbName1Bis.Items.Clear()
        cmbName1Bis.AutoCompleteCustomSource.Clear()
        cmbName1Bis.DropDownWidth = cmbName1Bis.Width + 65 + 90 + 25
        cmbName1Bis.DisplayMember = "Name1"
        cmbName1Bis.ValueMember = "Name1"
        cmbName1Bis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbName1Bis.AutoCompleteSource = AutoCompleteSource.CustomSource

        cmbName1Bis.LoadAutoCompleteCustomSource(m_Name1DataTable, "Name1")
    End Sub

    Private Sub cmbName1_BelletraDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) _
    Handles cmbName1Von.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbName1Bis.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_Name1DataTable Is Nothing Then
            Exit Sub
        End If

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_Name1DataTable)
        JITDataGridView.Columns("Name1").Width = cmbName1Von.Width
        JITDataGridView.Columns("Name1").HeaderText = "Name1"
        JITDataGridView.Columns("Nummer").Width = 65
        JITDataGridView.Columns("Ort").Width = 90

    End Sub

    Dim m_NummerDataTable As DataTable

    Private Sub LoadcmbNummer()

        ' Unlike the name queries, no row is left out, so every number of the group is offered,
        ' with its Suchname and Ort.
        m_NummerDataTable = SQLConnect.GetData("SELECT DISTINCT Nummer, Suchname, Ort FROM Adressen WHERE Gruppe=" & CStr(m_Gruppe) & " ORDER BY Nummer ", False)

        cmbNummerVon.Items.Clear()
        cmbNummerVon.AutoCompleteCustomSource.Clear()
        ' The two 90s match the Suchname and Ort column widths set in the dropdown handler below.
        cmbNummerVon.DropDownWidth = cmbNummerVon.Width + 90 + 90 + 25
        cmbNummerVon.DisplayMember = "Nummer"
        cmbNummerVon.ValueMember = "Nummer"
        cmbNummerVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbNummerVon.AutoCompleteSource = AutoCompleteSource.CustomSource

        cmbNummerVon.LoadAutoCompleteCustomSource(m_NummerDataTable, "Nummer")


        cmbNummerBis.Items.Clear()
        cmbNummerBis.AutoCompleteCustomSource.Clear()
        cmbNummerBis.DropDownWidth = cmbNummerBis.Width + 90 + 90 + 25
        cmbNummerBis.DisplayMember = "Nummer"
        cmbNummerBis.ValueMember = "Nummer"
        cmbNummerBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbNummerBis.AutoCompleteSource = AutoCompleteSource.CustomSource

        cmbNummerBis.LoadAutoCompleteCustomSource(m_NummerDataTable, "Nummer")

    End Sub

    Private Sub cmbNummer_BelletraDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) _
    Handles cmbNummerVon.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbNummerBis.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_NummerDataTable Is Nothing Then
            Exit Sub
        End If

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_NummerDataTable)
        JITDataGridView.Columns("Nummer").Width = cmbNummerVon.Width
        JITDataGridView.Columns("Suchname").Width = 90
        JITDataGridView.Columns("Ort").Width = 90

    End Sub

    ''' <summary>
    ''' The empty first row with -1 lets the user choose no selection. The group number goes into
    ''' both sides of the OR: group 3 gives "Gruppe=3 OR -1=3" and only that group's fields, while
    ''' no group value gives -1, and "-1=-1" lists the fields of all groups.
    ''' </summary>
    Private Sub LoadSelectionCombo()
        cmbSelektion.DataSource = AdrConnect.SqlConnector.GetData("SELECT '' As Feldname, -1 As UserDefNummer UNION ALL " & _
                " SELECT DISTINCT Bezeichnung As Feldname, Nummer As UserDefNummer FROM AdressenUserdefBezeichnung" & _
                " WHERE (Gruppe=" & UtilInt.NZ(cmbGruppe.SelectedValue, -1) & " OR  -1=" & UtilInt.NZ(cmbGruppe.SelectedValue, -1) & ") ")
        cmbSelektion.DisplayMember = "Feldname"
        cmbSelektion.ValueMember = "Feldname"
        cmbSelektion.SelectedValue = -1
    End Sub

    Private Sub cmbGruppe_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGruppe.SelectionChangeCommitted

        ' m_Gruppe changes first, because every reload below queries with it.
        m_Gruppe = cmbGruppe.SelectedValue

        LoadcmbSuchName()
        LoadcmbName1()
        LoadcmbNummer()
        LoadSelectionCombo()

        ' The loaders only replace the cached tables. Raising the load event makes each dropdown
        ' grid rebind to its new table.
        reloadcombos()

    End Sub

    Private Sub reloadcombos()
        cmbSuchnameVon.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbSuchnameBis.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbName1Von.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbName1Bis.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbNummerVon.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbNummerBis.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
    End Sub

#End Region

#Region "Aktionen nach dem Speichern"

    ''' <summary>
    ''' Liefert den Filter zurück
    ''' </summary>
    ''' <returns>Filter</returns>
    ''' <remarks></remarks>
    Public Function GetFilter() As AdrEingrFilter

        Dim ergFilter As New AdrEingrFilter
        ' Gruppe comes from the stored group and UnterGruppe from the combo's current value.
        ergFilter.Gruppe = m_Gruppe
        ergFilter.UnterGruppe = cmbGruppe.SelectedValue
        ' A range is set only when both ends hold text. The mirror handlers below fill an empty
        ' end, so one typed value becomes a one-value range.
        If UtilString.IsStringLeer(cmbSuchnameVon.Text) = False AndAlso UtilString.IsStringLeer(cmbSuchnameBis.Text) = False Then
            ergFilter.SuchnameVon = cmbSuchnameVon.Text
            ergFilter.SuchnameBis = cmbSuchnameBis.Text
        End If
        If UtilString.IsStringLeer(cmbName1Von.Text) = False AndAlso UtilString.IsStringLeer(cmbName1Bis.Text) = False Then
            ergFilter.Name1Von = cmbName1Von.Text
            ergFilter.Name1Bis = cmbName1Bis.Text
        End If
        If UtilString.IsStringLeer(cmbNummerVon.Text) = False AndAlso UtilString.IsStringLeer(cmbNummerBis.Text) = False Then
            ' Text that is not a number keeps the filter's own default through NZ's fallback
            ' argument.
            ergFilter.NummerVon = UtilInt.NZ(cmbNummerVon.Text, ergFilter.NummerVon)
            ergFilter.NummerBis = UtilInt.NZ(cmbNummerBis.Text, ergFilter.NummerBis)
        End If

        If UtilString.IsStringLeer(txtStraßeVon.Text) = False AndAlso UtilString.IsStringLeer(txtStraßeBis.Text) = False Then
            ergFilter.StraßeVon = txtStraßeVon.Text
            ' Appending "zzz" lifts the upper bound above longer values that begin with the Bis
            ' text, if they are compared as text. Straße bis "B" becomes "Bzzz", so
            ' "Bahnhofstraße", which sorts above "B", still falls inside.
            ergFilter.StraßeBis = (txtStraßeBis.Text & "zzz")
        End If

        If UtilString.IsStringLeer(txtPLZVon.Text) = False AndAlso UtilString.IsStringLeer(txtPLZBis.Text) = False Then
            ergFilter.PLZVon = txtPLZVon.Text
            ' Same widening for postcodes: PLZ bis "80" becomes "80zzz", so "80331" falls inside.
            ergFilter.PLZBis = (txtPLZBis.Text & "zzz")
        End If

        If UtilString.IsStringLeer(txtOrt.Text) = False Then
            ' The % wildcards of SQL LIKE make this a contains-match: "berg" becomes "%berg%".
            ergFilter.Ort = "%" & txtOrt.Text & "%"
        End If


        ' A selection needs a field name. The compared value may be empty, in which case NZ
        ' supplies the fallback text.
        If UtilString.IsStringLeer(cmbSelektion.Text) = False Then
            Dim selektioneingrenzung As New Quatero.Adressen.Allgemein.AdrEingrenzFilterFeldEingrenzung

            selektioneingrenzung.FilterFeldName = cmbSelektion.Text
            ' The user-defined number comes from the selected row's second column, UserDefNummer.
            selektioneingrenzung.FilterFeldUserDefNummer = CType(CType(cmbSelektion.SelectedItem, System.Data.DataRowView).Row.ItemArray(1), Integer)
            selektioneingrenzung.FilterVergleichMit = (UtilString.NZ(txtSelektion.Text))
            ' The selection always compares for equality.
            selektioneingrenzung.FilterVergleich = AdrEingrenzFilterVergleichOption.Gleich

            ergFilter.Selektion = selektioneingrenzung
        End If

        If UtilString.IsStringLeer(txtBemerkung.Text) = False Then
            ergFilter.Bemerkung = "%" & txtBemerkung.Text & "%"
        End If


        ' Markiert is passed on whether checked or not, unlike the text fields, which are only set
        ' when filled.
        ergFilter.Markiert = chkMarkiert.Checked


        Return ergFilter

    End Function

    ''' <summary>
    ''' The preview passes its tab colour so the form blends in. The background image is cleared so
    ''' that the colour shows.
    ''' </summary>
    Public Sub SetBackColor(ByVal color As System.Drawing.Color, ByVal ErrorColor As System.Drawing.Color)

        Try
            Me.BackgroundImage = Nothing
            Me.BackColor = color
        Catch ex As ArgumentException
            Me.BackColor = ErrorColor
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Copying into an empty partner turns one typed value into a one-value range: Nummer von 1000
    ''' gives bis 1000 as well. A partner that already holds text is left alone.
    ''' </summary>
    Private Sub cmbSuchnameVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuchnameVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbSuchnameBis.Text) Then cmbSuchnameBis.Text = cmbSuchnameVon.Text
    End Sub

    Private Sub cmbSuchnameBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuchnameBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbSuchnameVon.Text) Then cmbSuchnameVon.Text = cmbSuchnameBis.Text
    End Sub

    Private Sub cmbName1Von_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName1Von.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbName1Bis.Text) Then cmbName1Bis.Text = cmbName1Von.Text
    End Sub

    Private Sub cmbName1Bis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName1Bis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbName1Von.Text) Then cmbName1Von.Text = cmbName1Bis.Text
    End Sub

    Private Sub cmbNummerVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNummerVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbNummerBis.Text) Then cmbNummerBis.Text = cmbNummerVon.Text
    End Sub

    Private Sub cmbNummerBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNummerBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbNummerVon.Text) Then cmbNummerVon.Text = cmbNummerBis.Text
    End Sub

    Private Sub txtStraßeVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
        If UtilString.IsStringLeer(txtStraßeBis.Text) Then txtStraßeBis.Text = txtStraßeVon.Text
    End Sub

    Private Sub txtStraßeBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
        If UtilString.IsStringLeer(txtStraßeVon.Text) Then txtStraßeVon.Text = txtStraßeBis.Text
    End Sub

    Private Sub txtPLZVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
        If UtilString.IsStringLeer(txtPLZBis.Text) Then txtPLZBis.Text = txtPLZVon.Text
    End Sub

    Private Sub txtPLZBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
        If UtilString.IsStringLeer(txtPLZVon.Text) Then txtPLZVon.Text = txtPLZBis.Text
    End Sub

    ''' <summary>
    ''' Named after cmbGruppe but handles every combo, so group, selection, number and name edits
    ''' all flag a new query.
    ''' </summary>
    Private Sub cmbGruppe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelektion.TextChanged, cmbNummerBis.TextChanged, cmbNummerVon.TextChanged, cmbName1Von.TextChanged, cmbName1Bis.TextChanged, cmbGruppe.TextChanged, cmbSuchnameVon.TextChanged, cmbSuchnameBis.TextChanged
        blnEingabenGeändert = True
    End Sub

    ''' <summary>
    ''' Toggling Markiert also changes the filter and so flags a new query.
    ''' </summary>
    Private Sub chkMarkiert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMarkiert.CheckedChanged
        blnEingabenGeändert = True
    End Sub


    ''' <summary>
    ''' Text boxes report edits through TextWurdeGeaendert. The Straße, PLZ, Ort, Bemerkung and
    ''' selection value boxes are all included.
    ''' </summary>
    Private Sub txtBemerkung_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBemerkung.TextWurdeGeaendert, txtOrt.TextWurdeGeaendert, txtPLZBis.TextWurdeGeaendert, txtPLZVon.TextWurdeGeaendert, txtStraßeBis.TextWurdeGeaendert, txtStraßeVon.TextWurdeGeaendert, txtSelektion.TextWurdeGeaendert
        blnEingabenGeändert = True
    End Sub

End Class
