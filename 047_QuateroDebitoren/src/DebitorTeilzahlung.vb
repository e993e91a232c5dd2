''' <summary>
''' Extends DebitorBuchung with one stored Double, AktOPBetrag, kept without any validation.
''' </summary>
Public Class DebitorTeilzahlung
    Inherits DebitorBuchung

    Private m_AktOPBetrag As Double

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Any Double is accepted and returned unchanged; it starts at zero.
    ''' </summary>
    Public Property AktOPBetrag As Double
        Get
            Return m_AktOPBetrag
        End Get
        Set(value As Double)
            m_AktOPBetrag = value
        End Set
    End Property

End Class
