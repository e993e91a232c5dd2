''' <summary>
''' Shows an always-on-top notice that slides up from the bottom-right of the screen's working area,
''' stays for a given number of seconds, then slides down and closes. The public showMessage
''' overloads feed the private anzeigen pair. The download variant first stores an address and a
''' button text, which the display step and the button click read later. A timer triggers the close,
''' hovering pauses it, and each close path runs the slide-down first.
''' </summary>
Public Class PushInfo

    ''' <summary>
    ''' Download state is written by the four-argument anzeigen. m_WithDownload stays False unless
    ''' an address was parsed, which shortens the form and stops the click from opening anything.
    ''' </summary>
    Dim m_DownloadURL   As System.Uri
    Dim m_DownloadInfoText As String
    Dim m_WithDownload As Boolean

    Private Sub PushInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lbl_Info.BorderStyle = BorderStyle.None

    End Sub

    Private Sub anzeigen(ByVal strInfo As String, ByVal AnzeigeDauerSekunden As Integer, ByVal DownloadURL As String, ByVal DownloadInfoText As String)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Language Push Nachricht
        ' ----------------------------------------------------------------------------------------------------------------
        Try
            ' If the address cannot be parsed as an absolute Uri, the catch clears all download
            ' state and the notice is not shown. Errors from the inner display call land in the
            ' same catch.
            m_DownloadURL = New System.Uri(DownloadURL)
            m_DownloadInfoText = DownloadInfoText
            m_WithDownload = True
            Me.anzeigen(strInfo, AnzeigeDauerSekunden)
        Catch ex As Exception
            m_DownloadURL = Nothing
            m_DownloadInfoText = ""
            m_WithDownload = False
            Debug.Print(ex.Message)
        End Try

    End Sub

    Private Sub anzeigen(ByVal strInfo As String, ByVal anzeigeDauerSekunden As Integer)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Nachricht
        ' ----------------------------------------------------------------------------------------------------------------
        StartPosition = FormStartPosition.Manual
        ' Top starts at the working-area height, so the form sits just below the visible area,
        ' right-aligned to its edge, before it slides in.
        Me.Top = My.Computer.Screen.WorkingArea.Height
        Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width

        lbl_Info.Text = strInfo

        If m_WithDownload Then
            cmd_DoAction.Text = m_DownloadInfoText
        Else
            ' Without a download, the form is cut off at the label's bottom, hiding everything
            ' placed below it.
            Me.Height = lbl_Info.Top + lbl_Info.Height
        End If

        ShowInTaskbar = False
        TopMost = True

        Me.Show()

        ' Moves up one pixel per pass, repainting each time, until the bottom edge meets the
        ' working area. With a working height of 1040 and a form height of 120, it runs from 1040
        ' to 920.
        For i As Integer = Me.Top To My.Computer.Screen.WorkingArea.Height - Me.Height Step -1
            Me.Top = i
            Me.Update()
        Next

        ' Converts seconds to milliseconds: 10 becomes 10000.
        timer_Close.Interval = anzeigeDauerSekunden * 1000

        timer_Close.Start()

    End Sub

    Public Sub showMessage(ByVal strInfo As String, ByVal anzeigeDauerSekunden As Integer)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Language Push Nachricht
        ' ----------------------------------------------------------------------------------------------------------------
        Me.anzeigen(strInfo, anzeigeDauerSekunden)

    End Sub

    Public Sub showMessage(ByVal strInfo As String, ByVal AnzeigeDauerSekunden As Integer, ByVal DownloadURL As String, ByVal DownloadInfoText As String)
        ' ----------------------------------------------------------------------------------------------------------------
        ' Anzeige einer Language Push Nachricht
        ' ----------------------------------------------------------------------------------------------------------------
        Me.anzeigen(strInfo, AnzeigeDauerSekunden, DownloadURL, DownloadInfoText)

    End Sub

    Private Sub timer_Close_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Close.Tick
        timer_Close.Stop()
        CloseMe(True)
    End Sub

    Private Sub CloseMe(ByVal withFormCLose As Object)
        ' Slides down one pixel per pass until Top reaches the working-area height, just off the
        ' visible area.
        For i As Integer = Me.Top To My.Computer.Screen.WorkingArea.Height
            Me.Top = i
            Me.Update()
        Next

        If withFormCLose = True Then
            Me.Close()
        End If
    End Sub

    Private Sub PushInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            timer_Close.Stop()
        Catch ex As Exception

        End Try

        ' Passes False because calling Close here would raise FormClosing again. The form is
        ' already closing, so only the slide-down is wanted.
        CloseMe(False)

    End Sub

    ''' <summary>
    ''' The button shows only with a download: it opens the download address and closes the notice.
    ''' </summary>
    Private Sub cmd_DoAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_DoAction.Click
        If m_WithDownload AndAlso m_DownloadURL IsNot Nothing Then Process.Start(m_DownloadURL.AbsoluteUri)
        timer_Close.Stop()
        CloseMe(True)
    End Sub

    Private Sub cmd_DoAction_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_DoAction.MouseEnter, lbl_Info.MouseEnter, MyBase.MouseEnter
        ' Hovering the form, the label or the button holds the notice open. Leaving the form
        ' starts the timer again with the full interval.
        timer_Close.Stop()
    End Sub

    Private Sub cmd_DoAction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        timer_Close.Start()
    End Sub

End Class
