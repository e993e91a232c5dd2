Namespace My
    ''' <summary>The program starts with the POS client window (it hides itself to the tray).</summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Belletra.POS.Client.POSClient
        End Sub
    End Class
End Namespace
