' Implements a debtor search dialog. The constructor restores the fuzzy-search checkbox from the
' registry, fills the invoice-type combo and runs a first search. Each search builds a filter from
' the search word, fuzzy flag and invoice type, binds the result to grid and navigator, then
' selects the first row or focuses the text box. OK, double-click or Enter set m_OK and close;
' FormClosed then loads a Debitor by the selected row's RechNr and saves the checkbox state.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Debitoren.Allgemein

Public Class DebiSuche

#Region "Variable"
    Private Init As Boolean = True
    Private m_OK As Boolean
    ''' <summary>
    ''' Stays Nothing unless the dialog closed with m_OK set and a row selected.
    ''' </summary>
    Private m_Debitor As Debitor = Nothing
    Private m_RechArt As DebiRechArt = DebiRechArt.Alle
#End Region

#Region "ctor"
    Public Sub New()
        Me.New("", DebiRechArt.Alle)
    End Sub
    Public Sub New(ByVal SuchWort As String, ByVal RechArt As DebiRechArt)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_RechArt = RechArt
        chkUngenaueSuche.Checked = RegistryBool.GetSetting(RegistrySection.Suche, "Suche_UngenaueSuche", True)
        txtSuchwort.Text = SuchWort
        ' Must run before Suchen, which reads cmbArt.SelectedValue; otherwise the filter would not
        ' get m_RechArt.
        LoadFormular()
        Suchen()
        ' When a passed search word produced hits, the grid is put ahead of the text box in tab
        ' order.
        If Not UtilString.IsStringLeer(SuchWort) And grdSuche.RowCount > 0 Then
            grdSuche.TabIndex = 0
            txtSuchwort.TabIndex = 1
        End If
        Init = False
    End Sub
#End Region

#Region "Form"
    Private Sub DebiSuche_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub DebiSuche_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing with the window button leaves m_OK False, so no debtor is loaded.
        If m_OK And grdSuche.SelectedRows.Count > 0 Then
            m_Debitor = New Debitor()
            ' Only the RechNr column is read from the row, then Nachlesen is called on the new
            ' Debitor.
            m_Debitor.RechNr = CStr(grdSuche.SelectedRows.Item(0).Cells("RechNr").Value)
            m_Debitor.Nachlesen()
        End If
        ' Saved on every close, cancel included, so the next dialog opens with the last state.
        RegistryBool.SaveSetting(RegistrySection.Suche, "Suche_UngenaueSuche", chkUngenaueSuche.Checked)
    End Sub
#End Region

#Region "Private Sub/Function"
    Private Sub LoadFormular()
        ' The codes 0 to 3 are cast to DebiRechArt in Suchen, so they must match that enum's
        ' numeric values.
        cmbArt.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Alle Rechnungen;" + _
                                                              "1;Offene Rechnungen;" + _
                                                              "2;Bezahlte Rechnungen;" + _
                                                              "3;Überzahlte Rechnungen")
        cmbArt.DisplayMember = "Display"
        cmbArt.ValueMember = "Value"
        cmbArt.SelectedValue = CInt(m_RechArt)
    End Sub
#End Region

#Region "Kontrollen Events"
    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        Suchen()
    End Sub
    Private Sub txtSuchwort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuchwort.KeyDown
        If e.KeyCode = Keys.Return Then
            Suchen()
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_OK = True
        Me.Close()
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        m_OK = False
        Me.Close()
    End Sub
    Private Sub grdSuche_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSuche.CellDoubleClick
        ' Checks any rows, not selected ones; FormClosed still needs a selected row to load a
        ' debtor.
        If grdSuche.Rows.Count > 0 Then
            m_OK = True
            Me.Close()
        End If
    End Sub
    Private Sub grdSuche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSuche.KeyDown
        If e.KeyCode = Keys.Enter Then
            If grdSuche.SelectedRows.Count > 0 Then
                ' Keeps the grid from handling Enter itself and moving to the next row.
                e.SuppressKeyPress = True
                m_OK = True
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires only on user changes, not on the SelectedValue set in LoadFormular.
    ''' </summary>
    Private Sub cmbArt_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbArt.SelectionChangeCommitted
        Suchen()
    End Sub
#End Region

#Region "Click Events"
    ''' <summary>
    ''' Daten suchen
    ''' </summary>
    Private Sub Suchen()
        Dim Filter As New DebiGetOPFilter(txtSuchwort.Text, chkUngenaueSuche.Checked)
        Filter.Art = CType(CInt(cmbArt.SelectedValue), DebiRechArt)
        bs.DataSource = DebiConnect.Debitoren_Suche(Filter)
        bNavErgebnis.BindingSource = bs
        ' Clearing first forces the grid to rebind and rebuild its columns for the new result.
        grdSuche.DataSource = Nothing
        grdSuche.DataSource = bs
        grdSuche.Columns("OPBetrag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        SetFokus()
    End Sub
    ''' <summary>
    ''' Fokus zum Grid oder zum Suchfeld setzen, wenn keine Treffer
    ''' </summary>
    Private Sub SetFokus()
        If grdSuche.Rows.Count > 0 Then
            ' Makes SelectedRows non-empty so Enter or OK take the first hit at once.
            grdSuche.Rows(0).Selected = True
            grdSuche.Focus()
        Else
            txtSuchwort.Focus()
        End If
    End Sub
#End Region

#Region "Public Property"
    Public ReadOnly Property AuswahlDebitor() As Debitor
        Get
            Return m_Debitor
        End Get
    End Property
#End Region

End Class
