''' <summary>
''' Shows an error of a job and lets the user send it to the support by mail (clsMapiClient).
''' The window opens when it is made.
''' </summary>
Public Class FehlerSenden
    Inherits Form

    Private ReadOnly strBetreff As String
    Private ReadOnly txtFehler As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
    Private WithEvents cmdSenden As New Button With {.Text = "An den Support senden", .Dock = DockStyle.Bottom}

    Public Sub New(ByVal owner As Form, ByVal fehler As String, ByVal herkunft As String, ByVal details As String)
        strBetreff = "GALRIVIK Fehler: " & fehler
        Me.Text = "Fehler"
        Me.ClientSize = New Size(420, 220)
        txtFehler.Text = fehler & vbCrLf & "Herkunft: " & herkunft & vbCrLf & details
        Me.Controls.Add(txtFehler)
        Me.Controls.Add(cmdSenden)
        Me.StartPosition = FormStartPosition.Manual
        clsUtils.setlocation(Me, owner)
        Me.Show(owner)
    End Sub

    Private Sub cmdSenden_Click(sender As Object, e As EventArgs) Handles cmdSenden.Click
        Dim mail As New clsMapiClient
        If mail.AddRecipientTo("support@nordsoft.example") Then mail.SendMailPopup(strBetreff, txtFehler.Text)
        Me.Close()
    End Sub

End Class
