' Edits the address group table in a grid and writes changes back when the form closes. Loading
' fetches an editable AdrGruppe result, numbers new rows after the highest stored Nummer and binds
' the table to the grid. Closing saves only when the save flag is set. Validation keeps each
' Nummer filled, non-negative and unique among the grid's rows.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

Public Class AdrAdressgruppen
    Private SqlRe As Quatero.Basis.Datenbank.SqlConnectResult

    Private Sub AdrAdressgruppen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sSql As String = "SELECT * FROM AdrGruppe"
        SqlRe = DbConnect.SqlConnector.GetDataEdit(sSql)

        SqlRe.DataTable.Columns("Nummer").AutoIncrement = True
        ' Seeding above the stored maximum keeps new numbers clear of existing ones; with a
        ' maximum of 7, new rows get 8, 9 and so on.
        SqlRe.DataTable.Columns("Nummer").AutoIncrementSeed = GetMaxGruppenNummer() + 1
        SqlRe.DataTable.Columns("Nummer").AutoIncrementStep = 1

        ' New groups start active.
        SqlRe.DataTable.Columns("Aktiv").DefaultValue = 1
        bs.DataSource = SqlRe.DataTable
        GridAdressgruppen.DataSource = bs
        GridAdressgruppen.Columns("Aktiv").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Sub AdrAdressgruppen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.VorgabeFormSaveValues Then
            If Not SqlRe Is Nothing Then
                ' Commits the cell being edited so its value reaches the table before saving.
                GridAdressgruppen.EndEdit()
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Function GetMaxGruppenNummer() As Integer
        Return UtilInt.NZ(DbConnect.SqlConnector.DMax("Nummer", "AdrGruppe", ""))
    End Function

    Private Sub GridAdressgruppen_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles GridAdressgruppen.CellValidating
        If Not (e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0) Then Exit Sub
        If Not (GridAdressgruppen.Columns.Count > 0) Then Exit Sub

        If e.ColumnIndex = GridAdressgruppen.Columns("Nummer").Index Then
            ' Any of the three checks can set Cancel, which keeps the focus in the cell until the
            ' value passes.
            If UtilString.IsStringLeer(e.FormattedValue) Then e.Cancel = True

            If CheckZeilenNummerExists(UtilInt.NZ(e.FormattedValue), e.RowIndex) Then e.Cancel = True

            If UtilInt.NZ(e.FormattedValue) < 0 Then e.Cancel = True
        End If
    End Sub

    Private Function CheckZeilenNummerExists(nZeilenNummer As Integer, RowIndex As Integer) As Boolean
        For Each dgvr As DataGridViewRow In GridAdressgruppen.Rows
            If Not dgvr Is Nothing Then
                ' The validated row is skipped, so a row keeping its own number is not a
                ' duplicate.
                If Not dgvr.Index = RowIndex Then
                    If UtilInt.NZ(dgvr.Cells("Nummer").Value) = nZeilenNummer Then
                        Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function

End Class
