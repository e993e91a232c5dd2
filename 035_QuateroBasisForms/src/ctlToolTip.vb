Imports System.Windows.Forms
''' <summary>
''' Borderless topmost hint window that appears below the mouse pointer only after the pointer has
''' rested for a given time.
''' </summary>
Public Class ctlToolTip

    Const MOUSEHEIGHT As Integer = 20
    Const LINEHEIGHT As Integer = 16
    Const LINEWIDHTKEY As Integer = 6

    Private m_x As Integer
    Private m_y As Integer
    Private m_Text As String
    Private m_Form As Form

    Dim t As New Timer

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Visible = False
        AddHandler t.Tick, AddressOf Me.TimerEventProcessor

    End Sub

    ''' <summary>
    ''' Nothing is shown yet: the cursor position is recorded and the timer started. The duration is
    ''' in milliseconds and must be at least 1, or the timer rejects it. The form passed in must not
    ''' be Nothing.
    ''' </summary>
    Public Sub Show(ByVal text As String, ByVal form As Form, ByVal duration As Integer)

        Me.m_Text = text
        Me.m_Form = form

        Me.m_x = Cursor.Position.X
        Me.m_y = Cursor.Position.Y

        Me.t.Interval = duration
        Me.t.Start()
        Exit Sub

    End Sub

    Public Sub TimerEventProcessor(ByVal myObject As Object, _
                                ByVal myEventArgs As EventArgs)

        Dim lines() As String
        Dim RectLen As Integer = 0
        Dim RectHgt As Integer = 0
        Dim x As Integer
        Dim y As Integer
        Dim NoLines As Integer

        Dim vrect As Drawing.Rectangle = SystemInformation.VirtualScreen

        ' Stopped first so each Show produces at most one tick.
        Me.t.Stop()

        If Not (Cursor.Position.X = Me.m_x) Or _
            Not (Cursor.Position.Y = Me.m_y) Then

            Exit Sub ' List was moved so don't show!

        End If

        ' Prüfe ob Anzeige rechts oder links vom Cursor ausgegeben wird

        lines = Me.m_Text.Split(vbCrLf)

        For i As Integer = 0 To lines.Length - 1

            If lines(i).Length > RectLen Then

                RectLen = lines(i).Length

            End If

        Next

        y = lines.Length

        ' Width is 6 px per character of the longest line, so 30 characters give 180 px. A box
        ' that would pass the right screen edge is shifted left to end 1 px inside it.
        RectLen = (RectLen * LINEWIDHTKEY)
        ' Depending in string length, should box right or left of mouse?
        If Me.m_x + RectLen > vrect.Right Then

            ' Will not fit to the right of mouse, so try left
            Me.m_x = vrect.Right - RectLen - 1

        End If

        ' Height is 16 px per line, so 3 lines give 48 px.
        RectHgt = (y * LINEHEIGHT)
        ' Depending on # of lines, should box up or down of mouse?
        If Me.m_y + MOUSEHEIGHT + RectHgt > vrect.Bottom Then
            ' Will not fit below, so try top
            Me.m_y = vrect.Bottom - RectHgt - MOUSEHEIGHT - 1
        End If

        Me.Height = RectHgt
        Me.Width = RectLen
        Me.lblText.Text = Me.m_Text

        Me.Visible = True

        Me.Location = New System.Drawing.Point(Me.m_x, Me.m_y + MOUSEHEIGHT)
        Me.m_Form.Focus()

    End Sub

    ''' <summary>
    ''' Stopping the timer also cancels a hint that is still waiting to appear.
    ''' </summary>
    Public Overloads Sub Hide()

        Me.t.Stop()
        Me.Visible = False

    End Sub

    Private Sub lblText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblText.Click

        Me.Hide()

    End Sub

End Class
