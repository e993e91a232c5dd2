' Builds a form where the user narrows a batch of customer-service records by ranges of search
' name, Name1, number, street and postal code, plus place, remark, a user-defined field and a
' marked flag. GetFilter packs these into a KDEingrFilter. On Load the combos are filled from the
' Adressen table, and the three DataTables are kept in fields so each combo pair's dropdown grid
' reuses them without a second query. Change handlers copy one end of a range into its empty other
' end, and GetFilter takes a range only when both ends hold text.
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein

''' <summary>
''' Callers reach this form through IKDStapelEingrForm, which exposes only GetFilter and
''' SetBackColor.
''' </summary>
Public Class KDStapelEingrenzung
    Inherits EvrovanForm
    Implements IKDStapelEingrForm

    '==============================================================================
    ' Private Felder
    '==============================================================================
    Private m_SuchNameDataTable As Data.DataTable
    ''' <summary>
    ''' These cached result sets are written once by the Load… routines and read by the dropdown
    ''' Load handlers, which return early while a table is still Nothing.
    ''' </summary>
    Private m_Name1DataTable As Data.DataTable
    Private m_NummerDataTable As Data.DataTable


    '==============================================================================
    ' Sub New - Initialisierung des Formulars
    '==============================================================================
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Filling happens here rather than in the constructor, so the data is in place before the user
    ''' can open any dropdown.
    ''' </summary>
    Private Sub KDStapelEingrenzung_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        LoadFormular()
    End Sub

    Private Sub KDStapelEingrenzung_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' The three address queries must run before their combos' dropdown grids load, because those
    ''' handlers read the cached tables. LoadSelectionCombo builds its table locally and does not
    ''' depend on them.
    ''' </summary>
    Private Sub LoadFormular()
        LoadcmbSuchName()
        LoadcmbName1()
        LoadcmbNummer()
        LoadSelectionCombo()
    End Sub


    '==============================================================================
    ' Die ComboBoxen laden
    '==============================================================================
    Private Sub LoadcmbSuchName()

        ' One result set serves both the Von and the Bis combo. Rows with an empty SuchName are
        ' excluded, and the ORDER BY makes autocomplete suggestions and the dropdown appear
        ' alphabetically.
        m_SuchNameDataTable = Basis.Datenbank.SqlConnect.GetData("SELECT DISTINCT SuchName, Nummer, Ort FROM Adressen WHERE LEN(SuchName) > 0 AND Gruppe=" & 1 & " ORDER BY SuchName ") ' daten Holen

        ' The dropdown width adds the grid's fixed columns to the combo width: 65 for Nummer and
        ' 90 for Ort, plus 25 more. A 150-pixel combo therefore gets a 330-pixel dropdown.
        cmbSuchnameVon.DropDownWidth = cmbSuchnameVon.Width + 65 + 90 + 25
        cmbSuchnameVon.DisplayMember = "SuchName"
        cmbSuchnameVon.ValueMember = "SuchName"
        cmbSuchnameVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbSuchnameVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' Autocomplete uses a custom source filled from the SuchName column, so typed text is
        ' completed against the same rows the dropdown shows.
        cmbSuchnameVon.LoadAutoCompleteCustomSource(m_SuchNameDataTable, "SuchName")

        cmbSuchnameBis.DropDownWidth = cmbSuchnameBis.Width + 65 + 90 + 25
        cmbSuchnameBis.DisplayMember = "SuchName"
        cmbSuchnameBis.ValueMember = "SuchName"
        cmbSuchnameBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbSuchnameBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbSuchnameBis.LoadAutoCompleteCustomSource(m_SuchNameDataTable, "SuchName")

    End Sub

    ''' <summary>
    ''' This handler is shared by both SuchName combos and runs when either one's dropdown grid
    ''' loads. The column widths here match the DropDownWidth arithmetic in LoadcmbSuchName.
    ''' </summary>
    Private Sub cmbSuchname_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbSuchnameBis.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbSuchnameVon.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_SuchNameDataTable Is Nothing Then Return

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_SuchNameDataTable)
        ' The first column takes the Von combo's width even when the Bis grid is loading.
        JITDataGridView.Columns("SuchName").Width = cmbSuchnameVon.Width
        JITDataGridView.Columns("SuchName").HeaderText = "Suchname"
        JITDataGridView.Columns("Nummer").Width = 65
        JITDataGridView.Columns("Ort").Width = 90

    End Sub

    Private Sub LoadcmbName1()
        ' This mirrors LoadcmbSuchName, keyed on Name1 instead of SuchName, with empty names
        ' excluded.
        m_Name1DataTable = Basis.Datenbank.SqlConnect.GetData("SELECT DISTINCT Name1, Nummer, Ort FROM Adressen WHERE LEN(Name1) > 0 AND Gruppe=" & 1 & " ORDER BY Name1 ") ' daten Holen

        cmbName1Von.DropDownWidth = cmbName1Von.Width + 65 + 90 + 25
        cmbName1Von.DisplayMember = "Name1"
        cmbName1Von.ValueMember = "Name1"
        cmbName1Von.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbName1Von.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbName1Von.LoadAutoCompleteCustomSource(m_Name1DataTable, "Name1")

        cmbName1Bis.DropDownWidth = cmbName1Bis.Width + 65 + 90 + 25
        cmbName1Bis.DisplayMember = "Name1"
        cmbName1Bis.ValueMember = "Name1"
        cmbName1Bis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbName1Bis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbName1Bis.LoadAutoCompleteCustomSource(m_Name1DataTable, "Name1")
    End Sub

    ''' <summary>
    ''' This is shared by both Name1 combos. The Nummer width of 65 and Ort width of 90 add up with
    ''' the combo width to the DropDownWidth set in LoadcmbName1.
    ''' </summary>
    Private Sub cmbName1_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbName1Bis.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbName1Von.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_Name1DataTable Is Nothing Then Return

        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_Name1DataTable)
        JITDataGridView.Columns("Name1").Width = cmbName1Von.Width
        JITDataGridView.Columns("Name1").HeaderText = "Name1"
        JITDataGridView.Columns("Nummer").Width = 65
        JITDataGridView.Columns("Ort").Width = 90

    End Sub

    Private Sub LoadcmbNummer()


        ' There is no length check here, unlike the name queries. Rows are ordered by Nummer, and
        ' Suchname and Ort are carried along so the dropdown can show them.
        m_NummerDataTable = Basis.Datenbank.SqlConnect.GetData("SELECT DISTINCT Nummer, Suchname, Ort FROM Adressen WHERE Gruppe=" & 1 & " ORDER BY Nummer ")

        ' The sum here is 90 + 90 + 25 because both extra grid columns, Suchname and Ort, are 90
        ' wide in the Nummer dropdown handler.
        cmbNummerVon.DropDownWidth = cmbNummerVon.Width + 90 + 90 + 25
        cmbNummerVon.DisplayMember = "Nummer"
        cmbNummerVon.ValueMember = "Nummer"
        cmbNummerVon.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbNummerVon.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbNummerVon.LoadAutoCompleteCustomSource(m_NummerDataTable, "Nummer")


        cmbNummerBis.DropDownWidth = cmbNummerBis.Width + 90 + 90 + 25
        cmbNummerBis.DisplayMember = "Nummer"
        cmbNummerBis.ValueMember = "Nummer"
        cmbNummerBis.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbNummerBis.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbNummerBis.LoadAutoCompleteCustomSource(m_NummerDataTable, "Nummer")

    End Sub

    Private Sub cmbNummer_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbNummerBis.EvrovanDataGridViewJustInTimeComboCtl_Load, cmbNummerVon.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_NummerDataTable Is Nothing Then Return

        ' The grid columns are addressed as "Suchname", which is the spelling the Nummer query
        ' uses for that column.
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_NummerDataTable)
        JITDataGridView.Columns("Nummer").Width = cmbNummerVon.Width
        JITDataGridView.Columns("Suchname").Width = 90
        JITDataGridView.Columns("Ort").Width = 90

    End Sub

    ''' <summary>
    ''' Both combos get a separate query result each time this runs. Setting Text to "" after
    ''' binding clears the first item that binding would otherwise show.
    ''' </summary>
    Private Sub LoadFälligBezCombo()
        ' Fällige Bezeichnung Combo
        cmbFälligBezVon.DataSource = AdrConnect.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KD_Fälligkeiten WHERE (ISNULL(Bezeichnung,'')<>'') ORDER BY Bezeichnung")
        cmbFälligBezVon.DisplayMember = "Bezeichnung"
        cmbFälligBezVon.ValueMember = "Bezeichnung"
        cmbFälligBezVon.Text = ""

        cmbFälligBezBis.DataSource = AdrConnect.SqlConnector.GetData("SELECT DISTINCT Bezeichnung FROM KD_Fälligkeiten WHERE (ISNULL(Bezeichnung,'')<>'') ORDER BY Bezeichnung")
        cmbFälligBezBis.DisplayMember = "Bezeichnung"
        cmbFälligBezBis.ValueMember = "Bezeichnung"
        cmbFälligBezBis.Text = ""
    End Sub

    ''' <summary>
    ''' The table is built in code rather than loaded from the database. Its first row has an empty
    ''' name and value -1, so nothing is selected by default. The other rows map Userdef1 to
    ''' Userdef12 onto the numbers 1 to 12.
    ''' </summary>
    Private Sub LoadSelectionCombo()
        Dim nTable As New Data.DataTable
        nTable.Columns.Add("Feldname", GetType(String))
        nTable.Columns.Add("UserDefNummer", GetType(Int32))
        nTable.Rows.Add(New Object() {"", -1})
        nTable.Rows.Add(New Object() {"Userdef1", 1})
        nTable.Rows.Add(New Object() {"Userdef2", 2})
        nTable.Rows.Add(New Object() {"Userdef3", 3})
        nTable.Rows.Add(New Object() {"Userdef4", 4})
        nTable.Rows.Add(New Object() {"Userdef5", 5})
        nTable.Rows.Add(New Object() {"Userdef6", 6})
        nTable.Rows.Add(New Object() {"Userdef7", 7})
        nTable.Rows.Add(New Object() {"Userdef8", 8})
        nTable.Rows.Add(New Object() {"Userdef9", 9})
        nTable.Rows.Add(New Object() {"Userdef10", 10})
        nTable.Rows.Add(New Object() {"Userdef11", 11})
        nTable.Rows.Add(New Object() {"Userdef12", 12})

        cmbSelektion.DataSource = nTable
        cmbSelektion.DisplayMember = "Feldname"
        cmbSelektion.ValueMember = "UserDefNummer"

        ' Selecting -1 shows the blank row, which leaves cmbSelektion.Text empty so GetFilter adds
        ' no Selektion until the user picks a field.
        cmbSelektion.SelectedValue = -1
    End Sub

    ''' <summary>
    ''' This handler rebuilds the Selektion list, which also resets it to the blank row.
    ''' </summary>
    Private Sub cmbGruppe_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadSelectionCombo()
    End Sub

    '==============================================================================
    ' Interfaceimplementierungen
    '==============================================================================
    Public Function GetFilter() As Allgemein.KDStapelProvider.KDEingrFilter Implements IKDStapelEingrForm.GetFilter
        ' Unnötig zu sagen, dass das nicht wirklich schön ist...

        Dim nFilter As New Allgemein.KDStapelProvider.KDEingrFilter

        ' A range counts only when both ends hold text. A single filled end is normally mirrored
        ' into the other by the change handlers below, so a search name "Meier" becomes Meier to
        ' Meier.
        If Not Basis.Datentypen.UtilString.IsStringLeer(cmbSuchnameVon.Text) AndAlso Not Basis.Datentypen.UtilString.IsStringLeer(cmbSuchnameBis.Text) Then
            nFilter.SuchnameVon = cmbSuchnameVon.Text
            nFilter.SuchnameBis = cmbSuchnameBis.Text
        End If

        If Not Basis.Datentypen.UtilString.IsStringLeer(cmbName1Von.Text) AndAlso Not Basis.Datentypen.UtilString.IsStringLeer(cmbName1Bis.Text) Then
            nFilter.Name1Von = cmbName1Von.Text
            nFilter.Name1Bis = cmbName1Bis.Text
        End If


        If Not Basis.Datentypen.UtilString.IsStringLeer(cmbNummerVon.Text) AndAlso Not Basis.Datentypen.UtilString.IsStringLeer(cmbNummerBis.Text) Then
            ' Number text is converted through UtilInt.NZ, with the filter's current NummerVon or
            ' NummerBis passed as the second argument.
            nFilter.NummerVon = Basis.Datentypen.UtilInt.NZ(cmbNummerVon.Text, nFilter.NummerVon)
            nFilter.NummerBis = Basis.Datentypen.UtilInt.NZ(cmbNummerBis.Text, nFilter.NummerBis)
        End If


        If Not Basis.Datentypen.UtilString.IsStringLeer(txtStraßeVon.Text) AndAlso Not Basis.Datentypen.UtilString.IsStringLeer(txtStraßeBis.Text) Then
            nFilter.StraßeVon = txtStraßeVon.Text
            ' Appending "zzz" raises the upper bound so values that begin with the entered text
            ' still compare at or below it. With Bis "Haupt", "Hauptstraße" is below "Hauptzzz"
            ' because "s" sorts before "z".
            nFilter.StraßeBis = txtStraßeBis.Text & "zzz"
        End If

        If Not Basis.Datentypen.UtilString.IsStringLeer(txtPLZVon.Text) AndAlso Not Basis.Datentypen.UtilString.IsStringLeer(txtPLZBis.Text) Then
            nFilter.PLZVon = txtPLZVon.Text
            ' The same applies to postal codes: Bis "80" becomes "80zzz", so "80331" falls inside
            ' the range 80 to 80zzz.
            nFilter.PLZBis = txtPLZBis.Text & "zzz"
        End If

        If Not Basis.Datentypen.UtilString.IsStringLeer(txtOrt.Text) Then
            ' The place gets % on both sides, the SQL wildcard for any run of characters, so
            ' "berg" forms the pattern %berg%.
            nFilter.Ort = "%" & txtOrt.Text & "%"
        End If

        ' The check looks at the displayed text, so the blank first row set by LoadSelectionCombo
        ' skips this block.
        If Not Basis.Datentypen.UtilString.IsStringLeer(cmbSelektion.Text) Then
            Dim EingrenzFelder As New AdrEingrenzFilterFeldEingrenzung

            EingrenzFelder.FilterFeldName = cmbSelektion.Text
            ' The field's number, 1 to 12, comes from SelectedValue. The comparison text may be
            ' empty, and the comparison is always set to Enthält.
            EingrenzFelder.FilterFeldUserDefNummer = Basis.Datentypen.UtilInt.NZ(cmbSelektion.SelectedValue)
            EingrenzFelder.FilterVergleichMit = Basis.Datentypen.UtilString.NZ(txtSelektion.Text)
            EingrenzFelder.FilterVergleich = AdrEingrenzFilterVergleichOption.Enthält
            nFilter.Selektion = EingrenzFelder
        End If

        If Not Basis.Datentypen.UtilString.IsStringLeer(txtBemerkung.Text) Then
            ' The remark is wrapped in % like Ort, so it works as a contains pattern.
            nFilter.Bemerkung = "%" & txtBemerkung.Text & "%"
        End If

        ' Markiert is always copied, even when unchecked, unlike the text criteria, which stay
        ' unset when empty.
        nFilter.Markiert = chkMarkiert.Checked

        Return nFilter


    End Function

    ''' <summary>
    ''' Automatic coloring is turned off and the background image cleared so the given color
    ''' actually shows. If the form rejects the color with an ArgumentException, for example a
    ''' partly transparent color, ErrorColor is used instead.
    ''' </summary>
    Public Overloads Sub SetBackColor(ByVal color As System.Drawing.Color, ByVal ErrorColor As System.Drawing.Color) Implements IKDStapelEingrForm.SetBackColor

        Try
            EvrovanFormAutoBackColorEnabled = False
            Me.BackgroundImage = Nothing
            Me.BackColor = color
        Catch ex As System.ArgumentException
            Me.BackColor = ErrorColor
        End Try
    End Sub

    '==============================================================================
    ' Combobox-Verteiler
    '==============================================================================

    Private Sub cmbFälligBezVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFälligBezVon.TextWurdeGeaendert
        ' Each Von/Bis pair has two handlers that fill the other side only while it is empty. If
        ' the assignment raises the counterpart's handler, that handler finds this side filled and
        ' does nothing, so no loop occurs.
        If Basis.Datentypen.UtilString.IsStringLeer(cmbFälligBezBis.Text) Then cmbFälligBezBis.Text = cmbFälligBezVon.Text
    End Sub

    Private Sub cmbFälligBezBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFälligBezBis.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(cmbFälligBezVon.Text) Then cmbFälligBezVon.Text = cmbFälligBezBis.Text
    End Sub


    Private Sub cmbSuchnameVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuchnameVon.TextWurdeGeaendert
        ' Typing "M" into an empty pair copies it into Bis. Later edits to Von leave the now
        ' non-empty Bis unchanged.
        If Basis.Datentypen.UtilString.IsStringLeer(cmbSuchnameBis.Text) Then cmbSuchnameBis.Text = cmbSuchnameVon.Text
    End Sub

    Private Sub cmbSuchnameBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuchnameBis.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(cmbSuchnameVon.Text) Then cmbSuchnameVon.Text = cmbSuchnameBis.Text
    End Sub

    Private Sub cmbName1Von_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName1Von.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(cmbName1Bis.Text) Then cmbName1Bis.Text = cmbName1Von.Text
    End Sub

    Private Sub cmbName1Bis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName1Bis.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(cmbName1Von.Text) Then cmbName1Von.Text = cmbName1Bis.Text
    End Sub

    Private Sub cmbNummerVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNummerVon.TextWurdeGeaendert
        ' The Nummer pair is mirrored as text, so Von "100" with an empty Bis gives 100 to 100.
        If Basis.Datentypen.UtilString.IsStringLeer(cmbNummerBis.Text) Then cmbNummerBis.Text = cmbNummerVon.Text
    End Sub

    Private Sub cmbNummerBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNummerBis.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(cmbNummerVon.Text) Then cmbNummerVon.Text = cmbNummerBis.Text
    End Sub

    Private Sub txtStraßeVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStraßeVon.TextWurdeGeaendert
        ' A street typed into one end fills the other end, which GetFilter then extends with
        ' "zzz".
        If Basis.Datentypen.UtilString.IsStringLeer(txtStraßeBis.Text) Then txtStraßeBis.Text = txtStraßeVon.Text
    End Sub

    Private Sub txtStraßeBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStraßeBis.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(txtStraßeVon.Text) Then txtStraßeVon.Text = txtStraßeBis.Text
    End Sub

    Private Sub txtPLZVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPLZVon.TextWurdeGeaendert
        ' This is the last mirrored pair. GetFilter needs both postal-code ends filled before it
        ' sets PLZVon and PLZBis.
        If Basis.Datentypen.UtilString.IsStringLeer(txtPLZBis.Text) Then txtPLZBis.Text = txtPLZVon.Text
    End Sub

    Private Sub txtPLZBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPLZBis.TextWurdeGeaendert
        If Basis.Datentypen.UtilString.IsStringLeer(txtPLZVon.Text) Then txtPLZVon.Text = txtPLZBis.Text
    End Sub

End Class
