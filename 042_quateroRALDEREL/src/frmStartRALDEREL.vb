''' <summary>
''' Wait window of the RALDEREL part: shown while the tree, the add-ins or an import load; Label2
''' tells what runs.
''' </summary>
Public Class frmStartRALDEREL
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Public Sub New()
        Label1 = New System.Windows.Forms.Label With {.Text = "RALDEREL", .Font = New Font("Arial", 14, FontStyle.Bold), .Location = New Point(20, 20), .AutoSize = True}
        Label2 = New System.Windows.Forms.Label With {.Text = "Daten werden geladen...", .Location = New Point(20, 60), .Size = New Size(300, 20)}
        Controls.Add(Label1)
        Controls.Add(Label2)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(340, 100)
        ShowInTaskbar = False
        Text = "RALDEREL"
    End Sub

End Class
