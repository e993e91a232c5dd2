' Lets the user pick an incoming invoice from the open-item list. The constructor runs a first
' search with the given word, Enter in the box searches again, and Enter or a double click on a
' row takes that row's invoice. The caller reads the choice through AuswahlKreditor once the
' dialog has closed with OK.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein

''' <summary>
''' Search for an incoming invoice by supplier number or name (Kreditor.Suchen): the open-item list
''' for the search word and kind; Enter or a double click takes the selected invoice.
''' </summary>
Public Class KrediSuche
    Inherits EvrovanForm

    ''' <summary>
    ''' Fixed for the window's lifetime; every search uses it as the filter kind.
    ''' </summary>
    Private ReadOnly m_RechArt As KrediRechArt
    Private m_Kreditor As Kreditor
    Friend WithEvents txtSuchwort As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents grdSuche As New Quatero.Controls.EvrovanDataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                                               .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}

    Public Sub New(ByVal SuchWort As String, ByVal RechArt As KrediRechArt)
        Me.Text = "Kreditor suchen"
        m_RechArt = RechArt
        ' The filling grid is added before the top-docked box, so the box takes the top edge and
        ' the grid fills the space left.
        Me.Controls.Add(grdSuche)
        Me.Controls.Add(txtSuchwort)
        Me.EvrovanFormTabWithEnterExcludeControls.Add(txtSuchwort)
        txtSuchwort.Text = SuchWort
        Suchen()
    End Sub

    ''' <summary>The chosen invoice, or Nothing when the search was left without a choice.</summary>
    Public ReadOnly Property AuswahlKreditor() As Kreditor
        Get
            Return m_Kreditor
        End Get
    End Property

    Private Sub Suchen()
        ' Each search builds a new filter from the current text and replaces the grid's data
        ' source.
        Dim Filter As New KrediGetOPFilter(txtSuchwort.Text, True)
        Filter.Art = m_RechArt
        grdSuche.DataSource = KrediConnect.GetKreditoren_OPListe(Filter)
    End Sub

    Private Sub Auswählen()
        If grdSuche.SelectedRows.Count = 0 Then Return
        ' NZ turns null cells into an empty string or zero. The invoice is read with Nachlesen
        ' before the dialog closes with OK; without a selected row m_Kreditor stays as it was.
        m_Kreditor = New Kreditor(UtilString.NZ(grdSuche.SelectedRows(0).Cells("RechNr").Value), UtilInt.NZ(grdSuche.SelectedRows(0).Cells("LiefNr").Value))
        m_Kreditor.Nachlesen()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSuchwort_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuchwort.KeyDown
        If e.KeyCode = Keys.Enter Then Suchen()
    End Sub

    Private Sub grdSuche_KeyDown(sender As Object, e As KeyEventArgs) Handles grdSuche.KeyDown
        ' Both statements after Then belong to the If. Handled stops the grid from moving to the
        ' next row, so the row taken is the one selected.
        If e.KeyCode = Keys.Enter Then e.Handled = True : Auswählen()
    End Sub

    Private Sub grdSuche_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdSuche.CellDoubleClick
        ' Row index -1 is the header row, which holds no invoice.
        If e.RowIndex >= 0 Then Auswählen()
    End Sub

End Class
