Imports Quatero.Basis.Datenbank

''' <summary>
''' The dialog behind "new group" on frmMain: takes the number (next free one proposed) and the
''' name of a worker group and saves it to MZeitGruppe; frmMain reloads its group grid afterwards.
''' </summary>
Public Class frmAddGruppe
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents txtNr As New NumericUpDown With {.Location = New Point(80, 12), .Maximum = Integer.MaxValue, .Minimum = 1}
    Friend WithEvents txtName As New TextBox With {.Location = New Point(80, 40), .Width = 180}
    Friend WithEvents cmdOK As New Button With {.Location = New Point(185, 70), .Text = "OK"}

    Public Sub New()
        Text = "Neue Gruppe"
        ClientSize = New Size(275, 105)
        Controls.AddRange(New Control() {New Label With {.Text = "Nummer", .Location = New Point(10, 14)}, txtNr,
                                         New Label With {.Text = "Name", .Location = New Point(10, 42)}, txtName, cmdOK})
        AcceptButton = cmdOK
        txtNr.Value = CInt(Val(SqlConnect.DMax("Nr", "MZeitGruppe"))) + 1
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If txtName.Text.Trim = "" Then Return
        Dim insert As New SqlShortInsert("MZeitGruppe")
        insert.AddFeldWithValue("Nr", CInt(txtNr.Value))
        insert.AddFeldWithValue("Name", txtName.Text.Trim)
        insert.Execute()
        DialogResult = DialogResult.OK
    End Sub
End Class
