''' <summary>A small window that tells the user what is being done (lblText) while the portal works.</summary>
Public Class MareonStatus
    Inherits Form

    Public ReadOnly lblText As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Text = "Mareon"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        Size = New Size(360, 110)
        Controls.Add(lblText)
    End Sub
End Class
