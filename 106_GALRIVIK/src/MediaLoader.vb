''' <summary>
''' Plays a stream from a URL in the embedded MediaPlayer control, then places this form relative to
''' MainForm through the shared clsUtils instance. initVideoStream can maximize the window and turns
''' on windowless video after placing it, while initAudioStream first shrinks the form to height 90
''' with a fixed dialog border. An empty URL skips loading but still runs setLocation, and so does a
''' caught load error.
''' </summary>
Public Class MediaLoader
    Dim objutil As New clsUtils

    Private Sub MediaLoader_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    Public Sub initVideoStream(ByVal URL As String, Optional ByVal fullscreen As Boolean = False)
        Try
            If URL <> "" Then
                MediaPlayer.currentMedia = MediaPlayer.newMedia(URL)
                MediaPlayer.Ctlcontrols.play()
            End If
        Catch ex As Exception

        End Try
        setLocation()

        If fullscreen Then Me.WindowState = FormWindowState.Maximized
        MediaPlayer.windowlessVideo = True
    End Sub

    Public Sub initAudioStream(ByVal URL As String)
        Try
            Me.Height = 90
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

            If URL <> "" Then
                MediaPlayer.currentMedia = MediaPlayer.newMedia(URL)
                MediaPlayer.Ctlcontrols.play()
            End If
        Catch ex As Exception

        End Try

        setLocation()
    End Sub

    Private Sub setLocation()
        objutil.setlocation(Me, MainForm)
    End Sub

End Class
