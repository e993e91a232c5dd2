Namespace Global.Belletra.Basis
    ''' <summary>
    ''' A small progress window: a title, the step being worked on (setAktText) and a bar from 0 to
    ''' MaxValue at CurrentValue. Abbrechbar is kept for the callers; no cancel button is offered.
    ''' </summary>
    Public Class FortschrittAnzeige
        Inherits Form

        Private ReadOnly m_Text As New Label With {.Dock = DockStyle.Top, .Height = 40, .Padding = New Padding(8)}
        Private ReadOnly m_Bar As New ProgressBar With {.Dock = DockStyle.Top}
        Public ReadOnly Property Abbrechbar As Boolean

        Public Sub New(Titel As String, Abbrechbar As Boolean)
            Me.Abbrechbar = Abbrechbar
            Text = Titel
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(420, 110)
            Controls.Add(m_Bar)
            Controls.Add(m_Text)
        End Sub

        Public Property MaxValue As Integer
            Get
                Return m_Bar.Maximum
            End Get
            Set(value As Integer)
                m_Bar.Maximum = Math.Max(0, value)
            End Set
        End Property

        Public Property CurrentValue As Integer
            Get
                Return m_Bar.Value
            End Get
            Set(value As Integer)
                m_Bar.Value = Math.Min(Math.Max(0, value), m_Bar.Maximum)
                Application.DoEvents()
            End Set
        End Property

        Public Sub setAktText(Text As String)
            m_Text.Text = Text
            Application.DoEvents()
        End Sub
    End Class
End Namespace
