' Builds an article filter from from–to ranges for matchcode, publisher, ISBN and description,
' entered in paired combo boxes and text boxes. On load, matchcode and publisher values are read
' from the Artikel table into DataTables held in fields. Each combo's drop-down grid binds to one
' of these tables only when that combo raises its just-in-time load event. Text-change handlers
' copy a filled range end into an empty partner and mark the form dirty, and GetFilter turns the
' current texts into an ArtikelEingrFilter.
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen

Public Class ArtikelStapelEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Eigenschaften"

    ''' <summary>
    ''' Becomes True on any handled input change; inside the form it is only ever set to True, so a
    ''' caller must reset it through EingabenGeändert.
    ''' </summary>
    Private blnEingabenGeändert As Boolean = False
    ''' <summary>
    ''' Each of these tables is shared by the Von and Bis combos of its field and is read again by
    ''' the just-in-time grid handlers.
    ''' </summary>
    Private m_MatchcodeDataTable As DataTable
    Private m_BezeichnungDataTable As DataTable
    Private m_VerlagDataTable As DataTable

    Public Property EingabenGeändert As Boolean
        Get
            Return blnEingabenGeändert
        End Get
        Set(ByVal value As Boolean)
            blnEingabenGeändert = value
        End Set
    End Property

#End Region

#Region "Konstruktor"

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#End Region

#Region "Load"

    Private Sub ArtikelStapelEingrenzung_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
    End Sub

    Private Sub ArtikelStapelEingrenzung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub LoadFormular()

        ' Each table is loaded before its combo can raise its grid load event, because the grid
        ' handlers leave the grid unbound while the field is still Nothing.
        LoadcmbMatchcode()
        LoadcmbVerlag()
    End Sub

    Private Sub LoadcmbMatchcode()
        ' DISTINCT covers the pair of columns, so a matchcode used by several articles is listed
        ' once per Artikelnummer. LEN ignores trailing blanks in SQL Server, so matchcodes made
        ' only of spaces are left out.
        m_MatchcodeDataTable = Quatero.Basis.Datenbank.SQLConnect.GetData("SELECT DISTINCT Matchcode, Artikelnummer FROM Artikel WHERE LEN(Matchcode) > 0 " &
                                                                                "ORDER BY Matchcode ", False)
        cmbMatchcodeVon.DropDownWidth = cmbMatchcodeVon.Width + 65 + 90 + 25
        cmbMatchcodeVon.DisplayMember = "Matchcode"
        cmbMatchcodeVon.ValueMember = "Matchcode"
        cmbMatchcodeVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbMatchcodeVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbMatchcodeVon.LoadAutoCompleteCustomSource(m_MatchcodeDataTable, "Matchcode")

        cmbMatchcodeBis.DropDownWidth = cmbMatchcodeBis.Width + 65 + 90 + 25
        cmbMatchcodeBis.DisplayMember = "Matchcode"
        cmbMatchcodeBis.ValueMember = "Matchcode"
        cmbMatchcodeBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbMatchcodeBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbMatchcodeBis.LoadAutoCompleteCustomSource(m_MatchcodeDataTable, "Matchcode")

    End Sub

    Private Sub LoadcmbBezeichnung()
        ' Unlike LEN, Datalength counts trailing blanks, so a description made only of spaces
        ' still passes this condition.
        m_BezeichnungDataTable = Quatero.Basis.Datenbank.SQLConnect.GetData("SELECT DISTINCT Bezeichnung, Artikelnummer FROM Artikel WHERE Datalength(Bezeichnung) > 0 " &
                                                                                "ORDER BY Bezeichnung ", False)
        cmbBezeichnungVon.DropDownWidth = cmbBezeichnungVon.Width + 65 + 90 + 25
        cmbBezeichnungVon.DisplayMember = "Bezeichnung"
        cmbBezeichnungVon.ValueMember = "Bezeichnung"
        cmbBezeichnungVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbBezeichnungVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbBezeichnungVon.LoadAutoCompleteCustomSource(m_BezeichnungDataTable, "Bezeichnung")

        cmbBezeichnungBis.DropDownWidth = cmbBezeichnungBis.Width + 65 + 90 + 25
        cmbBezeichnungBis.DisplayMember = "Bezeichnung"
        cmbBezeichnungBis.ValueMember = "Bezeichnung"
        cmbBezeichnungBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbBezeichnungBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbBezeichnungBis.LoadAutoCompleteCustomSource(m_BezeichnungDataTable, "Bezeichnung")
    End Sub

    Private Sub cmbSuchname_BelletraDataGridViewJustInTimeComboCtl_Load(JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbMatchcodeBis.EvrovanDataGridViewJustInTimeComboCtl_Load, _
                                                                                                           cmbMatchcodeVon.EvrovanDataGridViewJustInTimeComboCtl_Load
        ' If the combo raises its event before LoadcmbMatchcode has run, the grid is left unbound.
        If m_MatchcodeDataTable Is Nothing Then Exit Sub
        ' Both matchcode combos get grid sources built from the same DataTable.
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_MatchcodeDataTable)

        JITDataGridView.Columns("Matchcode").Width = cmbMatchcodeVon.Width
        JITDataGridView.Columns("Matchcode").HeaderText = "Matchcode"

    End Sub

    Private Sub LoadcmbVerlag()
        m_VerlagDataTable = Quatero.Basis.Datenbank.SQLConnect.GetData("SELECT DISTINCT Verlag, Artikelnummer FROM Artikel WHERE Verlag IS NOT NULL AND Verlag <> '' " &
                                                                                "ORDER BY Verlag ", False)
        ' Items and suggestions are cleared first, so a repeated call replaces the entries instead
        ' of appending to them.
        cmbVerlagVon.Items.Clear()
        cmbVerlagVon.AutoCompleteCustomSource.Clear()
        cmbVerlagVon.DropDownWidth = cmbVerlagVon.Width + 90 + 90 + 25
        cmbVerlagVon.DisplayMember = "Verlag"
        cmbVerlagVon.ValueMember = "Verlag"

        cmbVerlagVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbVerlagVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbVerlagVon.LoadAutoCompleteCustomSource(m_VerlagDataTable, "Verlag")

        cmbVerlagBis.Items.Clear()
        cmbVerlagBis.AutoCompleteCustomSource.Clear()
        cmbVerlagBis.DropDownWidth = cmbVerlagBis.Width + 90 + 90 + 25
        cmbVerlagBis.DisplayMember = "Verlag"
        cmbVerlagBis.ValueMember = "Verlag"

        cmbVerlagBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbVerlagBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbVerlagBis.LoadAutoCompleteCustomSource(m_VerlagDataTable, "Verlag")
    End Sub

    Private Sub cmbNummer_BelletraDataGridViewJustInTimeComboCtl_Load(JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbVerlagVon.EvrovanDataGridViewJustInTimeComboCtl_Load, _
                                                                                                             cmbVerlagBis.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_VerlagDataTable Is Nothing Then Exit Sub
        ' This grid sets widths for both the Artikelnummer and Verlag columns, while the matchcode
        ' grid sets only its Matchcode column.
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_VerlagDataTable)

        JITDataGridView.Columns("Artikelnummer").Width = 90
        JITDataGridView.Columns("Verlag").Width = cmbVerlagVon.Width
    End Sub

    ''' <summary>
    ''' Reloads both tables and then raises the grid load events, so the drop-down grids bind to the
    ''' new tables and not the old ones.
    ''' </summary>
    Private Sub cmbGruppe_SelectionChangeCommitted(sender As Object, e As EventArgs)
        LoadcmbMatchcode()
        LoadcmbVerlag()
        reloadcombos()
    End Sub

    ''' <summary>
    ''' Each raised event runs the matching just-in-time handler above for that combo.
    ''' </summary>
    Private Sub reloadcombos()
        cmbMatchcodeVon.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbMatchcodeBis.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()

        cmbVerlagVon.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        cmbVerlagBis.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
    End Sub

#End Region

#Region "Public"

    ''' <summary>
    ''' A range is set only when both of its ends hold text. Otherwise the filter keeps the default
    ''' values of a new ArtikelEingrFilter for that field.
    ''' </summary>
    Public Function GetFilter() As ArtikelEingrFilter
        Dim mFilter As New ArtikelEingrFilter

        If Not UtilString.IsStringLeer(cmbMatchcodeVon.Text) AndAlso Not UtilString.IsStringLeer(cmbMatchcodeBis.Text) Then
            mFilter.MatchcodeVon = cmbMatchcodeVon.Text
            mFilter.MatchcodeBis = cmbMatchcodeBis.Text
        End If

        If Not UtilString.IsStringLeer(cmbVerlagVon.Text) AndAlso Not UtilString.IsStringLeer(cmbVerlagBis.Text) Then
            ' The text goes through UtilInt.NZ with the filter's current value as fallback, and
            ' the result is turned back into a string with CStr.
            mFilter.VerlagVon = CStr(UtilInt.NZ(cmbVerlagVon.Text, mFilter.VerlagVon))
            mFilter.VerlagBis = CStr(UtilInt.NZ(cmbVerlagBis.Text, mFilter.VerlagBis))
        End If

        If Not UtilString.IsStringLeer(txtISBNVon.Text) AndAlso Not UtilString.IsStringLeer(txtISBNBis.Text) Then
            mFilter.ISBNVon = txtISBNVon.Text
            ' Appending "zzz" widens the upper bound to cover values that begin with the typed
            ' text. For example, Bis "978-3" becomes "978-3zzz", so "978-3-16" still sorts below
            ' it in a string comparison.
            mFilter.ISBNBis = txtISBNBis.Text & "zzz"
        End If

        If Not UtilString.IsStringLeer(cmbBezeichnungVon.Text) AndAlso Not UtilString.IsStringLeer(cmbBezeichnungBis.Text) Then
            mFilter.BezeichnungVon = cmbBezeichnungVon.Text
            ' Appended the same way as the ISBN upper bound, so "Abc" becomes "Abczzz" and
            ' "Abcdef" falls inside the range.
            mFilter.BezeichnungBis = cmbBezeichnungBis.Text & "zzz"
        End If

        Return mFilter
    End Function

    Public Sub SetBackColor(color As Color, ErrorColor As Color)
        ' The background image is cleared so that the new color is visible.
        Try
            'Hintergrundbild löschen
            Me.BackgroundImage = Nothing
            Me.BackColor = color
        Catch ex As ArgumentException
            ' The WinForms BackColor setter throws ArgumentException for colors it does not
            ' accept, such as a transparent color on a form that does not support it. In that case
            ' ErrorColor is used instead.
            Me.BackColor = ErrorColor
        End Try
    End Sub

#End Region

#Region "Private"

    Private Sub cmbSuchnameVon_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbMatchcodeVon.TextWurdeGeaendert
        ' The copy happens only while the other end is empty, so typing a single value gives the
        ' one-value range that GetFilter requires.
        If UtilString.IsStringLeer(cmbMatchcodeBis.Text) Then cmbMatchcodeBis.Text = cmbMatchcodeVon.Text
    End Sub

    Private Sub cmbSuchnameBis_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbMatchcodeBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbMatchcodeVon.Text) Then cmbMatchcodeVon.Text = cmbMatchcodeBis.Text
    End Sub

    Private Sub cmbNummerVon_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbVerlagVon.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbVerlagBis.Text) Then cmbVerlagBis.Text = cmbVerlagVon.Text
    End Sub

    Private Sub cmbNummerBis_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbVerlagBis.TextWurdeGeaendert
        If UtilString.IsStringLeer(cmbVerlagVon.Text) Then cmbVerlagVon.Text = cmbVerlagBis.Text
    End Sub

    Private Sub txtStraßeVon_TextWurdeGeaendert(sender As Object, e As EventArgs)
        ' Mirrors the combo handlers for the ISBN boxes, copying From into an empty To.
        If UtilString.IsStringLeer(txtISBNBis.Text) Then txtISBNBis.Text = txtISBNVon.Text
    End Sub

    Private Sub txtStraßeBis_TextWurdeGeaendert(sender As Object, e As EventArgs)
        If UtilString.IsStringLeer(txtISBNVon.Text) Then txtISBNVon.Text = txtISBNBis.Text
    End Sub

    ''' <summary>
    ''' Only text changes in the matchcode and publisher combos are handled here, while the ISBN
    ''' boxes mark the form dirty through txtBemerkung_TextWurdeGeaendert.
    ''' </summary>
    Private Sub cmbGruppe_TextChanged(sender As Object, e As EventArgs) Handles cmbMatchcodeVon.TextChanged, _
                                                                               cmbMatchcodeBis.TextChanged, _
                                                                               cmbVerlagVon.TextChanged, _
                                                                               cmbVerlagBis.TextChanged
        blnEingabenGeändert = True
    End Sub

    Private Sub chkMarkiert_CheckedChanged(sender As Object, e As EventArgs)
        blnEingabenGeändert = True
    End Sub

    ''' <summary>
    ''' Both ISBN boxes feed the same dirty flag that the combos set.
    ''' </summary>
    Private Sub txtBemerkung_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles txtISBNVon.TextWurdeGeaendert, _
                                                                                         txtISBNBis.TextWurdeGeaendert
        blnEingabenGeändert = True
    End Sub


#End Region

End Class
