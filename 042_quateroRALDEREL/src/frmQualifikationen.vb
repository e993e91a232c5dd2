' Loads the qualification table into an editable grid with a navigator, and writes changes back to
' the database each time a cell is validated or a new row is started. A new row's QualiID comes
' from a default value: the highest ID already in the database plus one.
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls

Public Class frmQualifikationen

    Private objData As SqlConnectResult

    Private Sub frmQualifikationen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        objData = SqlConnect.GetDataEdit("SELECT * FROM RALDEREL_tabQualifikation")

        objBS.DataSource = objData.DataTable
        EvrovanBindingNavigator1.BindingSource = objBS

        EvrovanDataGridView1.AutoGenerateColumns = False
        EvrovanDataGridView1.DataSource = objBS
        ' QualiID is hidden because the AddingNew handler supplies it as the column default.
        EvrovanDataGridView1.Columns("QualiID").Visible = False
    End Sub

    Public Sub Speichern()
        ' Pending grid and binding-source edits are committed first, so the current row's values
        ' reach the DataTable before it is saved.
        EvrovanDataGridView1.EndEdit()
        objBS.EndEdit()
        objData.DataTable = objBS.DataSource
        objData.SaveChanges()
    End Sub

    Private Sub objBS_AddingNew(sender As Object, e As System.ComponentModel.AddingNewEventArgs) Handles objBS.AddingNew
        Dim objDT As DataTable = objBS.DataSource
        Dim objDataSQL As DataSet = SqlConnect.OpenDataset("SELECT ISNULL(MAX(QualiID),0) AS MID FROM RALDEREL_tabQualifikation")
        ' Pending edits are saved before the new row is created.
        Speichern()

        If objDataSQL.Tables(0).Rows.Count = 0 Then
            objDT.Columns("QualiID").DefaultValue = 1
        Else
            ' ISNULL turns an empty table into MID 0, giving 1; if the maximum is 7, the new row
            ' defaults to 8.
            objDT.Columns("QualiID").DefaultValue = objDataSQL.Tables(0).Rows(0).Item("MID") + 1
        End If
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub EvrovanDataGridView1_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EvrovanDataGridView1.CellValidated
        ' The grid's placeholder row for new entries is skipped, so nothing is saved for it.
        If EvrovanDataGridView1.Rows(e.RowIndex).IsNewRow Then Exit Sub

        Speichern()
    End Sub
End Class
