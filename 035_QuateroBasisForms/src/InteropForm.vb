' Shows a form after a delay. OpenForm starts a Windows Forms timer, blocks the calling thread for
' the given milliseconds (1000 by default), then sets the form visible. When the timer first
' ticks, it stops itself and runs the form's message loop through Application.Run. The shared
' overloads wrap the form in a new instance and call the matching instance method.
Imports System.Threading

Public Class InteropForm

    Private m_frm As Form
    Public Sub New(ByVal frm As Form)
        m_frm = frm
    End Sub

    Public Shared Sub OpenForm(ByVal frm As Form)
        Dim iform As InteropForm
        iform = New InteropForm(frm)
        iform.OpenForm()
    End Sub

    Public Shared Sub OpenForm(ByVal frm As Form, ByVal FormOpenWarteZeit As Integer)
        Dim iform As InteropForm
        iform = New InteropForm(frm)
        iform.OpenForm(FormOpenWarteZeit)
    End Sub

    Public Sub OpenForm()
        OpenForm(1000)
    End Sub

    Public Sub OpenForm(ByVal FormOpenWarteZeit As Integer)
        Dim timer As System.Windows.Forms.Timer
        ' A form that is already visible is left alone, so neither the timer nor the wait is
        ' started.
        If Not m_frm.Visible Then
            timer = New System.Windows.Forms.Timer
            AddHandler timer.Tick, AddressOf FormTick
            timer.Start()

            'sleep 1 Sekunde
            Thread.Sleep(FormOpenWarteZeit)

            'open form
            m_frm.Visible = True
        End If
    End Sub

    Private Sub FormTick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim timer As System.Windows.Forms.Timer
        timer = TryCast(sender, System.Windows.Forms.Timer)
        timer.Stop()
        Application.Run(m_frm)
    End Sub

    Public Property Form() As Form
        Get
            Form = m_frm
        End Get
        Set(ByVal value As Form)
            m_frm = value
        End Set
    End Property

End Class
