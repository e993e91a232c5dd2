' Edits the user-defined label rows in AdressenUserdefBezeichnung for one address group picked in
' the combo box. Loading the form and committing a new group both run the same query, and each
' stores the editable result in SqlRe and binds its table to the grid. The add button appends a
' row with the next number and the current group. Cell validation keeps each Nummer within 1 to 12
' and unique. On close, the table is saved through SqlRe if the form's save flag is set.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets

Public Class AdrSelektionen

    ''' <summary>
    ''' Holds the editable result for the group currently shown. Each group change replaces it, and
    ''' FormClosed saves through it.
    ''' </summary>
    Dim SqlRe As Datenbank.SqlConnectResult

    '===============================================================
    'Handles
    '===============================================================

    Private Sub AdrSelektionen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.cmdAnlegenTS.Image = VorgabeMainForm.BaumBilder.Images("Plus")

        ' Gruppe
        CBGruppe.DataSource = DbConnect.SqlConnector.GetData("SELECT Gruppe,Nummer FROM AdrGruppe")
        CBGruppe.DisplayMember = "Gruppe"
        CBGruppe.ValueMember = "Nummer"

        ' Must run after DisplayMember and ValueMember are set, because the filter reads the
        ' combo's SelectedValue.
        Dim CommandText As String = "SELECT * FROM AdressenUserdefBezeichnung WHERE GRUPPE = " & UtilInt.NZ(CBGruppe.SelectedValue)
        SqlRe = DbConnect.SqlConnector.GetDataEdit(CommandText)
        bs.DataSource = SqlRe.DataTable

        GridSelektion.DataSource = bs
        GridSelektion.EvrovanDGVColsNotInvisible = {"Gruppe"}

    End Sub

    Private Sub AdrSelektionen_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' EndEdit commits a cell still in edit mode, so its value reaches the table before
        ' SaveChanges runs.
        If Me.VorgabeFormSaveValues Then
            If SqlRe IsNot Nothing Then
                GridSelektion.EndEdit()
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Sub CBGruppe_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles CBGruppe.SelectionChangeCommitted
        Dim CommandText As String = "SELECT * FROM AdressenUserdefBezeichnung WHERE GRUPPE = " & UtilInt.NZ(CBGruppe.SelectedValue)
        SqlRe = DbConnect.SqlConnector.GetDataEdit(CommandText)
        bs.DataSource = SqlRe.DataTable
        GridSelektion.DataSource = bs
    End Sub

    Private Sub cmdAnlegenTS_Click(sender As System.Object, e As System.EventArgs) Handles cmdAnlegenTS.Click
        Dim RowCount As Integer = GridSelektion.RowCount
        ' Nur bis  12
        If RowCount >= 12 Then
            EvrovanMsgBox.Show("Es sind nicht mehr als 12 Definitionen pro Gruppe möglich!", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        Else
            ' The new row follows the existing ones, so index RowCount addresses it. For example,
            ' with three rows the new row is index 3 and gets Nummer 4.
            GridSelektion.DataSource.AddNew()
            Dim I As Integer = RowCount
            GridSelektion.Rows(I).Cells("Nummer").Value = I + 1
            GridSelektion.Rows(I).Cells("Gruppe").Value = UtilInt.NZ(CBGruppe.SelectedValue)
            GridSelektion.Refresh()
        End If
    End Sub

    Private Sub GridSelektion_CellValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles GridSelektion.CellValidating

        ' Überprüfung der Gültigkeit der Eingabe
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso GridSelektion.Columns.Count > 0 Then
            ' Setting e.Cancel keeps the user in the cell when the value is empty, already used by
            ' another row, or outside 1 to 12.
            If e.ColumnIndex = GridSelektion.Columns("Nummer").Index Then
                If UtilString.IsStringLeer(e.FormattedValue) = True Then e.Cancel = True
                If CheckZeilenNummerExists(UtilInt.NZ(e.FormattedValue), e.RowIndex) = True Then e.Cancel = True
                If UtilInt.NZ(e.FormattedValue) > 12 OrElse UtilInt.NZ(e.FormattedValue) < 1 Then e.Cancel = True

            End If
        End If

    End Sub

    '===============================================================
    '   Functions
    '===============================================================

    Private Function CheckZeilenNummerExists(nZeilenNummer As Integer, RowIndex As Integer) As Boolean

        For Each DataGridViewRow As DataGridViewRow In GridSelektion.Rows
            If DataGridViewRow IsNot Nothing Then
                ' Skips the row being edited so its own value is not reported as a duplicate.
                ' Returns True at the first other row with the same number.
                If DataGridViewRow.Index <> RowIndex Then
                    If UtilInt.NZ(DataGridViewRow.Cells("Nummer").Value) = nZeilenNummer Then Return True
                End If
            End If
        Next

        Return False

    End Function


End Class
