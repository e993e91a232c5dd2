Namespace Global.Belletra.Basis
    ''' <summary>
    ''' A short notice in a small window at the lower right of the screen that closes itself after the
    ''' given number of seconds. Where no window can be shown, the notice goes to the trace log.
    ''' </summary>
    Public Class clsPushNotification
        Public Shared Sub showPushInfo(Message As String, Optional AnzeigeDauer As Integer = 5)
            Trace.WriteLine(Message)
            Try
                Dim frm As New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .ShowInTaskbar = False, .TopMost = True,
                                          .StartPosition = FormStartPosition.Manual, .Size = New Size(360, 140)}
                frm.Controls.Add(New Label With {.Text = Message, .Dock = DockStyle.Fill, .Padding = New Padding(8)})
                Dim area = Screen.PrimaryScreen.WorkingArea
                frm.Location = New Point(area.Right - frm.Width, area.Bottom - frm.Height)
                Dim tmr As New Timer With {.Interval = Math.Max(1, AnzeigeDauer) * 1000}
                AddHandler tmr.Tick, Sub()
                                         tmr.Dispose()
                                         frm.Close()
                                     End Sub
                frm.Show()
                tmr.Start()
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
