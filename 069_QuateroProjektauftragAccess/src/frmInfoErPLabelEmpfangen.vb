' Shows a small notice form that slides up from the bottom edge of the primary screen to report
' received heating label data, and lets the user run an article update or dismiss it. SetInfoText
' must be called first: it stores the processing object, trims the layout to the buttons that
' apply, places the form and starts a timer. Each timer tick is driven by intTimerModus (negative
' slides up, zero waits, positive slides down), and OnClosed detaches the tick handler.
Imports Quatero.ProjektRegieauftrag.Basis

Public Class frmInfoErPLabelEmpfangen

    ''' <summary>
    ''' {0} receives ArtText and {1} receives VorgangInfotext.
    ''' </summary>
    Const cInfoText As String = "Für den {0} {1} wurden Heizungslabeldaten empfangen"

    Dim objTimer As System.Windows.Forms.Timer
    Dim intTimerModus As Integer

    Dim objErPDest As clsErPLabelVerarbeitung


    ''' <summary>
    ''' Detaching the handler keeps a pending tick from moving a closed form.
    ''' </summary>
    Protected Overrides Sub OnClosed(e As System.EventArgs)

        MyBase.OnClosed(e)
        If objTimer IsNot Nothing Then
            RemoveHandler objTimer.Tick, AddressOf Me.DisplayTimerTick
            objTimer = Nothing
        End If
    End Sub

    Private Sub DisplayTimerTick(ByVal sender As Object, ByVal E As System.EventArgs)

        ' Sliding up 10 pixels every 100 ms, the form snaps to the bottom edge once the next step
        ' would pass it.
        If intTimerModus < 0 Then
            'Modus hoch
            If Me.Top - 10 <= System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height Then
                Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height
                objTimer.Stop()
                ' With pending updates or created positions the timer stays stopped in mode 0, so
                ' the form waits for a button; otherwise it waits 5000 ms before sliding out.
                If objErPDest.ArtikelErPAktualisierungenVorhanden OrElse objErPDest.AngelegtePositionen.Count > 0 Then
                    intTimerModus = 0
                Else
                    objTimer.Interval = 5000
                    intTimerModus = 0
                    objTimer.Start()
                End If

            Else
                Me.Top -= 10
            End If
        ElseIf intTimerModus > 0 Then
            If Me.Top + 10 >= System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                objTimer.Stop()
                'Modus herunter
                If Not objErPDest.ArtikelErPAktualisierungenVorhanden Then Me.Close()
            Else
                Me.Top += 10
            End If
        Else
            ' Mode 0 is reached only after the 5000 ms wait and starts the slide-down at 10 pixels
            ' per 100 ms.
            objTimer.Stop()
            objTimer.Interval = 100
            intTimerModus = 10
            objTimer.Start()
        End If

    End Sub

    Public Sub SetInfoText(ErPDest As clsErPLabelVerarbeitung, ArtText As String, VorgangInfotext As String)
        objErPDest = ErPDest

        InfoTextBox.Text = String.Format(cInfoText, ArtText, VorgangInfotext)

        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width
        ' The form starts with only one pixel row visible, so the first ticks raise it into view.
        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 1
        If Not objErPDest.ArtikelErPAktualisierungenVorhanden AndAlso objErPDest.AngelegtePositionen.Count = 0 Then
            Me.Height -= SplitContainer1.Panel2.Height
            SplitContainer1.Panel2Collapsed = True
        Else
            ' When both conditions hold, Button3 is hidden and Panel1 is cut down to Button3's
            ' former top, shrinking the form by the removed height.
            If objErPDest.ArtikelErPAktualisierungenVorhanden AndAlso objErPDest.AngelegtePositionen.Count > 0 Then
                Button3.Visible = False
                Button3.Height = 1
                Dim intPos As Integer = Button3.Top
                Button3.Top = 1

                Me.Height -= (SplitContainer2.Panel1.Height - intPos)
                SplitContainer2.Panel1.Height = intPos
            ElseIf objErPDest.ArtikelErPAktualisierungenVorhanden Then
                Me.Height -= SplitContainer2.Panel1.Height
                SplitContainer2.Panel1Collapsed = True
            Else
                Me.Height -= SplitContainer2.Panel2.Height
                SplitContainer2.Panel2Collapsed = True
            End If
        End If
        objTimer = New System.Windows.Forms.Timer()
        objTimer.Interval = 100

        AddHandler objTimer.Tick, AddressOf Me.DisplayTimerTick
        intTimerModus = -10
        objTimer.Start()

        MyBase.Show()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        objErPDest.ArtikelAktualisieren()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
