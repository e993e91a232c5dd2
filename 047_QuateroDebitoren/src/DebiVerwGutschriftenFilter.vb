''' <summary>
''' Holds the search criteria for selecting credit notes: a selection option, customer-number and
''' customer-name patterns, and an amount range. By default it matches everything, with both
''' patterns set to the wildcard "%" and the amount bounds at minus and plus one billion. The second
''' constructor builds both patterns from one search term, so number and name start out identical.
''' </summary>
Public Class DebiVerwGutschriftenFilter
    Private m_Art As DebiVerwGutschriftenAuswahlOption = DebiVerwGutschriftenAuswahlOption.Alle
    Private m_KdNr As String = "%"
    Private m_KdName As String = "%"
    Private m_GsBetragVon As Double = -1000000000
    Private m_GsBetragBis As Double = 1000000000

    Public Sub New()
    End Sub

    ''' <summary>
    ''' When Ungenau is set, the term is wrapped in "%" on both sides, so "Meier" becomes "%Meier%".
    ''' Otherwise a typed "*" becomes "%", so "Mei*" becomes "Mei%".
    ''' </summary>
    Public Sub New(SuchBegriff As String, Ungenau As Boolean)
        If Ungenau Then
            m_KdNr = "%" & SuchBegriff & "%"
            m_KdName = "%" & SuchBegriff & "%"
        Else
            SuchBegriff = Replace(SuchBegriff, "*", "%")
            m_KdNr = SuchBegriff
            m_KdName = SuchBegriff
        End If
    End Sub

    Public Property Art As DebiVerwGutschriftenAuswahlOption
        Get
            Return m_Art
        End Get
        Set(ByVal value As DebiVerwGutschriftenAuswahlOption)
            m_Art = value
        End Set
    End Property

    Public Property KdNr As String
        Get
            Return m_KdNr
        End Get
        Set(ByVal value As String)
            m_KdNr = value
        End Set
    End Property

    Public Property KdName As String
        Get
            Return m_KdName
        End Get
        Set(ByVal value As String)
            m_KdName = value
        End Set
    End Property

    Public Property GsBetragVon As Double
        Get
            Return m_GsBetragVon
        End Get
        Set(ByVal value As Double)
            m_GsBetragVon = value
        End Set
    End Property

    Public Property GsBetragBis As Double
        Get
            Return m_GsBetragBis
        End Get
        Set(ByVal value As Double)
            m_GsBetragBis = value
        End Set
    End Property

End Class
