''' <summary>
''' Plain serializable container for three contact strings, each starting as an empty string rather
''' than Nothing so readers can concatenate or compare them without null checks. Setters store
''' values unchanged, with no validation and no change notification.
''' </summary>
<Serializable()> _
Public Class clsRegData
    Private m_email_adress As String = ""
    Private m_Firmenname As String = ""
    Private m_Telefonnummer As String = ""
    Public Property EMail_Adresse() As String
        Get
            Return m_email_adress
        End Get
        Set(ByVal Value As String)
            m_email_adress = Value
        End Set
    End Property

    Public Property Firmenname() As String
        Get
            Return m_Firmenname
        End Get
        Set(ByVal Value As String)
            m_Firmenname = Value
        End Set
    End Property

    Public Property Telefonnummer() As String
        Get
            Return m_Telefonnummer
        End Get
        Set(ByVal Value As String)
            m_Telefonnummer = Value
        End Set
    End Property
End Class
