Namespace My
    ''' <summary>The program starts with the POS client window (it hides itself to the tray).</summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Belletra.POS.Client.POSClient
            ' The window goes to the tray in its Load (minimzeToTray). Set before its handle exists, the
            ' taskbar flag needs no new window there, which Mono's X11 driver can't build during Load.
            Me.MainForm.ShowInTaskbar = False
        End Sub
    End Class
End Namespace
