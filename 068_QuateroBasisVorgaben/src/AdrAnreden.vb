' Loads the whole Anreden table into an editable grid through a binding source when the form
' opens, and on closing saves the grid's edits through the same SqlRe result, but only when
' VorgabeFormSaveValues is True.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Public Class AdrAnreden
    Private SqlRe As SqlConnectResult

    Private Sub AdrAnreden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sql As String = "SELECT * FROM Anreden"
        SqlRe = DbConnect.SqlConnector.GetDataEdit(sql)
        bs.DataSource = SqlRe.DataTable
        GridAnrede.DataSource = bs
    End Sub

    Private Sub AdrAnreden_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then
            If SqlRe Is Nothing = False Then
                ' Commits the cell still being edited so its value is part of the save.
                GridAnrede.EndEdit()
                SqlRe.DataTable = bs.DataSource
                SqlRe.SaveChanges()
            End If
        End If
    End Sub
End Class
