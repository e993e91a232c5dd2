''' <summary>
''' A reminder row of pm_TeilaufgabenMeldungen for the appointment ProjektId/LfdNr: Zeitabstand is
''' hours after the start, UserId the user who is reminded. The planner's tpErinnerung adds the
''' database work.
''' </summary>
Public Class tpErinnerungBase
    ''' <summary>
    ''' The fields are Protected so a derived class can fill them directly, for example from a
    ''' database row, without going through the properties; each property only reads or writes its
    ''' field.
    ''' </summary>
    Protected m_ID As Integer
    Protected m_ProjektId As Integer
    Protected m_LfdNr As Integer
    ''' <summary>
    ''' A Double keeps fractional distances such as 0.5; the setter accepts any value, negative ones
    ''' included.
    ''' </summary>
    Protected m_Zeitabstand As Double
    ''' <summary>
    ''' Meldung stays Nothing, not an empty string, until it is set.
    ''' </summary>
    Protected m_Meldung As String
    Protected m_UserId As Integer

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    Public Property ProjektId() As Integer
        Get
            Return m_ProjektId
        End Get
        Set(ByVal Value As Integer)
            m_ProjektId = Value
        End Set
    End Property

    Public Property LfdNr() As Integer
        Get
            Return m_LfdNr
        End Get
        Set(ByVal Value As Integer)
            m_LfdNr = Value
        End Set
    End Property

    Public Property Zeitabstand() As Double
        Get
            Return m_Zeitabstand
        End Get
        Set(ByVal Value As Double)
            m_Zeitabstand = Value
        End Set
    End Property

    Public Property Meldung() As String
        Get
            Return m_Meldung
        End Get
        Set(ByVal Value As String)
            m_Meldung = Value
        End Set
    End Property

    Public Property UserId() As Integer
        Get
            Return m_UserId
        End Get
        Set(ByVal Value As Integer)
            m_UserId = Value
        End Set
    End Property
End Class
