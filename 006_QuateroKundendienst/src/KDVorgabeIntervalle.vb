''' <summary>
''' Edits the due-date interval table. On load it reads KD_FälligkeitenIntervalle, sorted by SortID,
''' into an editable result and binds it through bsIntervalle to both the grid and the navigator.
''' The key column is hidden, and Intervall is read-only and painted light gray. On close, edits are
''' written back only when VorgabeFormSaveValues is set.
''' </summary>
Public Class KDVorgabeIntervalle
    Private _SqlReIntervalle As Basis.Datenbank.SqlConnectResult

    Private Sub KDVorgabeIntervalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowIntervalle()
    End Sub

    Private Sub KDVorgabeIntervalle_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then Speichern()
    End Sub

#Region "Load Page Data"
    Private Sub ShowIntervalle()
        ' The result is kept in a field so that Speichern later saves the same DataTable the grid
        ' edits.
        _SqlReIntervalle = Kundendienst.Allgemein.KDConnect.SqlConnector.GetDataEdit("SELECT Nummer, Sichtbar, Intervall, SortID FROM KD_FälligkeitenIntervalle ORDER BY SortID")
        Me.bsIntervalle.DataSource = _SqlReIntervalle.DataTable
        Me.bNavIntervalle.BindingSource = Me.bsIntervalle

        Me.grdIntervalle.EvrovanDGVColsNotInvisible = New String() {"Nummer"}
        Me.grdIntervalle.DataSource = Nothing
        Me.grdIntervalle.DataSource = Me.bsIntervalle
        Me.grdIntervalle.Columns("Nummer").Visible = False
        Me.grdIntervalle.Columns("Sichtbar").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.grdIntervalle.Columns("Intervall").ReadOnly = True
    End Sub
#End Region 'Load Page Data

    Private Sub grdIntervalle_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdIntervalle.CellPainting
        ' Row index -1 is the header row, so the header keeps its normal color.
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = grdIntervalle.Columns("Intervall").Index Then
                e.CellStyle.BackColor = Color.LightGray
            End If
        End If
    End Sub

    Private Sub Speichern()
        ' The field stays empty until ShowIntervalle has run, and in that case nothing is saved.
        If Me._SqlReIntervalle IsNot Nothing Then
            ' Both EndEdit calls commit any pending cell edit into the DataTable before
            ' SaveChanges, so the last typed value is not lost.
            Me.bsIntervalle.EndEdit()
            Me.grdIntervalle.EndEdit()
            Me._SqlReIntervalle.SaveChanges()
        End If
    End Sub

    Private Sub grdFavoriten_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdIntervalle.DataError
        ' Handling this event suppresses the grid's default error dialog for invalid cell values.
        e.Cancel = True
    End Sub

End Class
