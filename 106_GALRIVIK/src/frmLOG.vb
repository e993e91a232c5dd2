''' <summary>
''' Shows the program's log entries (LogDB), of all modules or of the module chosen.
''' </summary>
Public Class frmLOG
    Inherits Form

    Private WithEvents cmbModul As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly grdLog As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}

    Public Sub New()
        Me.Text = "Protokoll"
        Me.ClientSize = New Size(700, 450)
        Me.Controls.Add(grdLog)
        Me.Controls.Add(cmbModul)
        ' Every LOGMODUL value, ALL included, becomes an item, so SelectedItem can be cast
        ' straight back to LOGMODUL.
        For Each modul As LOGMODUL In [Enum].GetValues(GetType(LOGMODUL))
            cmbModul.Items.Add(modul)
        Next
        ' Moving the selection from none to ALL raises SelectedIndexChanged, which fills the grid
        ' with all modules' entries as the window opens.
        cmbModul.SelectedItem = LOGMODUL.ALL
    End Sub

    Private Sub cmbModul_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModul.SelectedIndexChanged
        grdLog.DataSource = LogDB.getLogs(CType(cmbModul.SelectedItem, LOGMODUL))
    End Sub

End Class
