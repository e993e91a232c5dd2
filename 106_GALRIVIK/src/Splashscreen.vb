''' <summary>
''' Start window of the program (My.Application's main form): shows what the start is doing
''' (SetInfo) while the search window loads the bibliography (initBib with the start screens),
''' then opens the search window and stays hidden while it runs.
''' </summary>
Public Class Splashscreen
    Inherits Form

    Private lblInfo As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .TextAlign = ContentAlignment.MiddleCenter}
    Private lblTitel As New Label With {.Dock = DockStyle.Fill, .Text = "GALRIVIK", .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(FontFamily.GenericSansSerif, 28, FontStyle.Bold)}

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(420, 220)
        Me.Controls.AddRange(New Control() {lblTitel, lblInfo})
    End Sub

    Public Sub SetInfo(ByVal text As String)
        lblInfo.Text = text
        lblInfo.Refresh()
    End Sub

    Private Sub Splashscreen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        Dim suche As New Artikel_Suchen(Me)
        suche.initBib(True)
        AddHandler suche.FormClosed, Sub() Me.Close()
        suche.Show()
        Me.Hide()
    End Sub

End Class
