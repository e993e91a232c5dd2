''' <summary>
''' A borderless-style viewer that shows one cover enlarged over a main form. ShowBig stores the
''' main form and the clsUtils helper, then Einblenden disables the main form, sizes this form to
''' the image, positions it with setlocation, centres the cursor over it and fades it in. When the
''' mouse leaves the form or the picture, StopInit fades it out, re-enables the main form and closes
''' it. Left click or wheel up grows the form, and right click or wheel down shrinks it, in steps of
''' about 50 pixels through Zoom.
''' </summary>
Public Class CoverView
    Private objutil As clsUtils
    Private m_mainform As Form
    Private initBeendet As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Zeigt das Cover in groß an
    ''' </summary>
    Public Sub ShowBig(ByRef Mainform As Form, ByRef util As clsUtils, img As Drawing.Image)
        ' Both fields must be set before Einblenden, StopInit or Zoom run, which is why the view
        ' is opened through ShowBig.
        objutil = util
        m_mainform = Mainform
        Einblenden(img)
    End Sub

    ''' <summary>
    ''' Blendet das Bild groß ein
    ''' </summary>
    Private Sub Einblenden(img As Drawing.Image)
        ' The main form takes no input until StopInit enables it again.
        m_mainform.Enabled = False
        ' Kept fully transparent after Show until initVisibility fades it in.
        Me.Opacity = 0
        Me.Show()
        Cover.Image = img
        Cover.Focus()
        ' The image's own pixel size is the starting size and also the smallest size Zoom shrinks
        ' to.
        Me.Width = img.Width
        Me.Height = img.Height
        objutil.setlocation(Me, m_mainform)
        ' Puts the cursor inside the form, because a MouseLeave on the form or the picture closes
        ' it right away.
        System.Windows.Forms.Cursor.Position = New Point(Me.Left + Me.Width / 2, Me.Top + Me.Height / 2)
        objutil.initVisibility(Me, BlendDirection.Einblenden, BlendSpeed.middle, True)
        'Zur Sicherheit nochmals den Mauszeiger positionieren
        System.Windows.Forms.Cursor.Position = New Point(Me.Left + Me.Width / 2, Me.Top + Me.Height / 2)
        initBeendet = True
    End Sub

    ''' <summary>
    ''' Fades out while the main form is still disabled, then re-enables it before closing.
    ''' </summary>
    Public Sub StopInit()
        objutil.initVisibility(Me, BlendDirection.Ausblenden, BlendSpeed.middle, True)
        m_mainform.Enabled = True
        Me.Close()
    End Sub
    Private Sub CoverView_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        StopInit()
    End Sub

    Private Sub Cover_MouseLeave(sender As Object, e As EventArgs) Handles Cover.MouseLeave
        StopInit()
    End Sub
    Private Sub Zoom(mode As ZoomMode)
        If mode = ZoomMode.ZoomIn Then

            ' Zooms in only while the form fits on the primary monitor and there is still 50
            ' pixels of room in both directions.
            If Me.Width <= Windows.Forms.SystemInformation.PrimaryMonitorSize.Width And Me.Height <= Windows.Forms.SystemInformation.PrimaryMonitorSize.Height Then
                If Me.Width + 50 < Windows.Forms.SystemInformation.PrimaryMonitorSize.Width And Me.Height + 50 < Windows.Forms.SystemInformation.PrimaryMonitorSize.Height Then
                    ' Scale multiplies the current size each pass, so the factors 1, 1.01, 1.02
                    ' and so on compound. A width of 400 goes roughly 400, 404, 412, 424, 441, 463
                    ' and stops once it reaches 450, or after the factor passes 1.1.
                    Dim intTarget As Double = Me.Width + 50
                    Dim i As Single = 0
                    Do
                        Me.Scale(New System.Drawing.SizeF(1 + i, 1 + i))
                        Threading.Thread.Sleep(1)
                        objutil.setlocation(Me, m_mainform)
                        Me.Refresh()
                        Application.DoEvents()
                        If Me.Width >= intTarget Then Exit Do
                        i += 0.01F
                    Loop Until i > 0.1F

                End If
            End If
        Else ' Rausszoomen
            ' Shrinks only while the form is larger than the image in both dimensions. Within 50
            ' pixels, it snaps straight to the image size.
            If Me.Width > Cover.Image.Width And Me.Height > Cover.Image.Height Then
                If Me.Width - 50 < Cover.Image.Width And Me.Height - 50 < Cover.Image.Height Then
                    Me.Width = Cover.Image.Width
                    Me.Height = Cover.Image.Height
                Else
                    Dim intTarget As Double = Me.Width - 50
                    Dim i As Single = 0.0
                    Do
                        ' Factors 1, 0.99, 0.98 and so on compound the same way, stopping at 50
                        ' pixels narrower or after the factor drops below 0.9.
                        Me.Scale(New System.Drawing.SizeF(1 - i, 1 - i))
                        Threading.Thread.Sleep(1)
                        objutil.setlocation(Me, m_mainform)
                        Me.Refresh()
                        Application.DoEvents()
                        If Me.Width <= intTarget Then Exit Do
                        i += 0.01F
                    Loop Until i > 0.1F
                End If
            End If
        End If
        ' Re-centres the form after every zoom, including when no resize happened.
        objutil.setlocation(Me, m_mainform)
    End Sub

    Private Sub Cover_MouseClick(sender As Object, e As MouseEventArgs) Handles Cover.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Zoom(ZoomMode.ZoomIn)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Zoom(ZoomMode.ZoomOut)
        End If
    End Sub


    Private Sub Cover_MouseWheel(sender As Object, e As MouseEventArgs) Handles Cover.MouseWheel
        If e.Delta >= 0 Then
            Zoom(ZoomMode.ZoomIn)
        ElseIf e.Delta < 0 Then
            Zoom(ZoomMode.ZoomOut)
        End If
    End Sub

    Private Sub Cover_MouseEnter(sender As Object, e As EventArgs) Handles Cover.MouseEnter
        ' Gives the picture box focus as the mouse enters so that it receives MouseWheel events.
        DirectCast(sender, PictureBox).Focus()
    End Sub
End Class
