' When another copy of the program is started, this handler restores the running instance's main
' form from the tray, shows it in the taskbar and pulls it in front of other windows; any error is
' shown in a message box.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            Try
                ObjectHandler.MainForm.WindowState = FormWindowState.Normal
                ObjectHandler.MainForm.ShowInTaskbar = True
                ObjectHandler.MainForm.Visible = True
                ObjectHandler.MainForm.TrayIcon.Visible = False
                ObjectHandler.MainForm.Focus()
                'Activate window
                ObjectHandler.MainForm.TopMost = True
                ObjectHandler.MainForm.BringToFront()
                ' TopMost is only set briefly: pumping messages here lets the raise take effect
                ' before TopMost is cleared, so the form does not stay always on top.
                My.Application.DoEvents()
                ObjectHandler.MainForm.TopMost = False
                ObjectHandler.MainForm.BringToFront()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub

    End Class
End Namespace
