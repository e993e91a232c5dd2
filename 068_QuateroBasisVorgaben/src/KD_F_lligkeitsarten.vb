' Loads every row of KD_FälligkeitenArten into an editable grid through the binding source when
' the form opens. When the form closes, it writes the grid's edits back through the same connect
' result, unless saving is switched off or nothing was loaded.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Public Class KDFälligkeitsarten

    Dim SqlRe As Datenbank.SqlConnectResult

    Private Sub KDFälligkeitsarten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM KD_FälligkeitenArten")
        bs.DataSource = SqlRe.DataTable
        GridFälligkeiten.DataSource = bs
        '
        ' Spaltentitel umbennen
        GridFälligkeiten.Columns("Bezeichnung").HeaderText = "Fälligkeits-Art"
    End Sub

    Private Sub KDFälligkeitsarten_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not VorgabeFormSaveValues Then Exit Sub
        If SqlRe Is Nothing Then Exit Sub

        ' Commits the cell that is still being edited, so that its value reaches the bound table
        ' before SaveChanges runs.
        GridFälligkeiten.EndEdit()
        SqlRe.DataTable = bs.DataSource
        SqlRe.SaveChanges()

    End Sub
End Class
