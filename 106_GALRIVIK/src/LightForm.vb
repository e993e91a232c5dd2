''' <summary>
''' A form that draws a one-pixel black frame, keeps its close and maximize/restore buttons pinned
''' to the top-right corner, and moves when dragged with the left mouse button. The constructor
''' leaves it at zero opacity. Most Show and ShowDialog overloads set full opacity directly, while
''' the two-argument Show hands fading in to clsUtils.initVisibility at the blend speed. Shared
''' flags decide whether size changes repaint, which buttons are visible and whether dragging is
''' allowed. Closing fades out, re-enables ObjectHandler.MainForm and then closes.
''' </summary>
Public Class LightForm


    Private objUtil As clsUtils
    Private blnChangeSizeEnabled As Boolean = True
    Private blnOnSizeChangedRefresh As Boolean = True
    Private blnExitVisible As Boolean = True
    Private blnAllowMovingForm As Boolean = True


    ''' <summary>
    ''' Cursor position inside the form at mouse-down; MouseMove compares against it to shift the
    ''' form.
    ''' </summary>
    Dim XPos As Long
    Dim YPos As Long


    Dim speed As Integer

    Public Property SpeedBlend() As Integer
        Get
            ' For an Integer, Nothing is 0, so both tests match the same case: an unset or zero
            ' speed is stored and returned as 4.
            If speed = 0 Or speed = Nothing Then speed = 4 ' Default Speed
            Return speed
        End Get
        Set(ByVal value As Integer)
            speed = value
        End Set
    End Property
    ''' <summary>
    ''' Shadows hides the base member, so only calls made through a LightForm reference trigger the
    ''' optional refresh.
    ''' </summary>
    Public Shadows Property Height() As Integer
        Get
            Return MyBase.Height
        End Get
        Set(ByVal value As Integer)
            MyBase.Height = value
            If blnOnSizeChangedRefresh = True Then Me.Refresh()
        End Set
    End Property
    Public Shadows Property Width() As Integer
        Get
            Return MyBase.Width
        End Get
        Set(ByVal value As Integer)
            MyBase.Width = value
            If blnOnSizeChangedRefresh = True Then Me.Refresh()
        End Set
    End Property

    'colors the border of the light form black
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        Dim objPen As New Pen(Color.Black)

        With e.Graphics
            ' The bottom and right edges use Height-1 and Width-1 because the last pixel row is
            ' size minus one; a width of 200 draws the right edge at x=199.
            .DrawLine(objPen, New Point(0, 0), New Point(Me.Width, 0))
            .DrawLine(objPen, New Point(0, Me.Height - 1), New Point(Me.Width, Me.Height - 1))
            .DrawLine(objPen, New Point(0, 0), New Point(0, Me.Height))
            .DrawLine(objPen, New Point(Me.Width - 1, 0), New Point(Me.Width - 1, Me.Height))
        End With
        MyBase.OnPaint(e)
    End Sub


    Public Sub New()
        MyBase.New()
        'Dieser Aufruf ist für den Windows Form-Designer notwendig.
        InitializeComponent()

        ' Sits one pixel in from the top and right so it stays inside the black frame.
        btn_close.Location = New Point(Me.Size.Width - btn_close.Width - 1, 1)
        objUtil = New clsUtils()
        ' Starts invisible so a fade-in can raise opacity; every Show path must set it again.
        Me.Opacity = 0

        ' Main Form Attribute
        cmd_MiniMaxi.Visible = blnChangeSizeEnabled
        btn_close.Visible = blnExitVisible
    End Sub

    Public Property ChangeSizeEnabled() As Boolean
        Get
            Return blnChangeSizeEnabled
        End Get
        Set(ByVal value As Boolean)
            cmd_MiniMaxi.Visible = value
            blnChangeSizeEnabled = value
        End Set
    End Property

    Public Overloads Sub Show()
        ' Needed because the constructor set opacity to 0; otherwise the form would show fully
        ' transparent.
        Me.Opacity = 1
        Me.WindowState = FormWindowState.Normal
        Me.Visible = True
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' The Integer state converts implicitly to FormWindowState, e.g. 2 maximizes; a blendSpeed of
    ''' 0 falls back to 4 via SpeedBlend.
    ''' </summary>
    Public Overloads Sub Show(ByVal formWindowState As Integer, ByVal blendSpeed As Integer)
        ' Shown first, still transparent, so initVisibility has a visible window to fade in.
        MyBase.Show()
        Me.SpeedBlend = blendSpeed
        Me.WindowState = formWindowState
        objUtil.initVisibility(Me, BlendDirection.Einblenden, CType(Me.SpeedBlend, BlendSpeed), True)
    End Sub
    Public Overloads Sub Show(ByVal formWindowState As Integer)
        Me.Opacity = 1
        Me.WindowState = formWindowState
        Me.Visible = True
        MyBase.Show()
    End Sub
    Public Overloads Sub ShowDialog()
        Me.Opacity = 1
        Me.WindowState = FormWindowState.Normal
        MyBase.ShowDialog()
    End Sub
    Public Overloads Sub ShowDialog(ByVal formWindowState As Integer)
        Me.Opacity = 1
        Me.WindowState = formWindowState
        MyBase.ShowDialog()
    End Sub

    Public Sub setSize(ByVal width As Integer, ByVal height As Integer)
        ' Sets the client area, not the outer size that the Width and Height properties change.
        Me.ClientSize = New System.Drawing.Size(width, height)
        If blnOnSizeChangedRefresh = True Then Me.Refresh()
    End Sub

    Public Sub setLocation(ByVal x As Integer, ByVal y As Integer)
        Me.Location = New System.Drawing.Point(x, y)
    End Sub
    Public Sub setOpacity(ByVal opacity As Double)
        Me.Opacity = opacity
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' The fade runs before the main form is re-enabled and this form is closed.
        objUtil.initVisibility(Me, BlendDirection.Ausblenden, CType(Me.SpeedBlend, BlendSpeed), True)
        ObjectHandler.MainForm.Enabled = True
        Me.Close()

    End Sub
    Private Sub LightForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        btn_close.Location = New Point(Me.Size.Width - btn_close.Width - 1, 1)
        ' Assumes both buttons share a width; at form width 300 and 20-pixel buttons, close sits
        ' at x=279 and this button at x=259.
        cmd_MiniMaxi.Location = New Point(Me.Size.Width - 2 * btn_close.Width - 1, 1)

        If blnOnSizeChangedRefresh = True Then Me.Refresh()
    End Sub
    Private Sub cmd_MiniMaxi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_MiniMaxi.Click
        ' A minimized form is left unchanged.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Maximized
        End If
        If blnOnSizeChangedRefresh = True Then Me.Refresh()
    End Sub

    ''' <summary>
    ''' Shares blnChangeSizeEnabled with ChangeSizeEnabled; both setters behave identically.
    ''' </summary>
    Public Property BELLETRA_MiniMaxiVisible() As Boolean
        Get
            Return blnChangeSizeEnabled
        End Get
        Set(ByVal value As Boolean)
            cmd_MiniMaxi.Visible = value
            blnChangeSizeEnabled = value
        End Set
    End Property
    Public Property BELLETRA_ExitVisible() As Boolean
        Get
            Return blnExitVisible
        End Get
        Set(ByVal value As Boolean)
            btn_close.Visible = value
            blnExitVisible = value
        End Set
    End Property
    ''' <summary>
    ''' This flag governs the refresh in the Height and Width setters, setSize, Resize and the
    ''' maximize/restore click.
    ''' </summary>
    Public Property BELLETRA_OnPaintRefresh() As Boolean
        Get
            Return blnOnSizeChangedRefresh
        End Get
        Set(ByVal value As Boolean)
            blnOnSizeChangedRefresh = value
        End Set
    End Property
    Public Property BELLETRA_AllowMovingForm() As Boolean
        Get
            Return blnAllowMovingForm
        End Get
        Set(ByVal value As Boolean)
            blnAllowMovingForm = value
        End Set
    End Property

    Private Sub LightForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        XPos = e.X
        YPos = e.Y
    End Sub

    Private Sub LightForm_MousMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If BELLETRA_AllowMovingForm And Me.WindowState = FormWindowState.Normal Then
                ' Pressed at x=10 and now at x=15, the form moves 5 pixels right, keeping the grab
                ' point under the cursor; only in Normal state.
                Me.Left -= (XPos - e.X)
                Me.Top -= (YPos - e.Y)
            End If
        End If
    End Sub

End Class
