''' <summary>
''' A small window, shown while addresses are looked up for the map, telling the user that the
''' map is being prepared. One window is shared; showing it again brings it to the front.
''' </summary>
Public Class frmMapsInfo
    Inherits Form

    Private Shared s_Fenster As frmMapsInfo

    Public Sub New()
        Me.Text = "Karte"
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(320, 60)
        Me.TopMost = True
        Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, _
                                        .Text = "Die Adressen werden für die Karte ermittelt ..."})
    End Sub

    Public Shared Sub ShowInfoFenster()
        If s_Fenster Is Nothing OrElse s_Fenster.IsDisposed Then s_Fenster = New frmMapsInfo
        s_Fenster.Show()
        s_Fenster.BringToFront()
        s_Fenster.Refresh()
    End Sub

End Class
