''' <summary>Stellt einen Datumsbereich zwischen zwei Datumswerten zur Verfügung</summary>
Public Class DateRange
    ''' <summary>
    ''' Immutable after construction. Von and Bis are stored as given, and no order between them
    ''' is enforced.
    ''' </summary>
    Private m_Von As Date
    Private m_Bis As Date

    ''' <summary>Erstellt eine neue DateRange-Instanz</summary>
    Sub New(ByVal Von As Date, ByVal bis As Date)
        Me.m_Von = Von
        Me.m_Bis = bis
    End Sub

    ReadOnly Property Von() As Date
        Get
            Von = m_Von
        End Get
    End Property

    ReadOnly Property Bis() As Date
        Get
            Return m_Bis
        End Get
    End Property
End Class
