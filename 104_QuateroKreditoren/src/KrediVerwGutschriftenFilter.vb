''' <summary>
''' Holds filter criteria, namely an Art option, LiefNr and LiefName patterns and a GsBetragVon to
''' GsBetragBis amount range, whose defaults match everything until a constructor or the properties
''' narrow them.
''' </summary>
Public Class KrediVerwGutschriftenFilter
    Private m_Art As KrediVerwGutschriftenAuswahlOption = KrediVerwGutschriftenAuswahlOption.Alle
    ''' <summary>
    ''' A lone % is a wildcard matching any text, so number and name are unrestricted by default.
    ''' </summary>
    Private m_LiefNr As String = "%"
    Private m_LiefName As String = "%"
    ''' <summary>
    ''' Bounds of minus and plus one billion leave amounts effectively unrestricted unless set.
    ''' </summary>
    Private m_GsBetragVon As Double = -1.0E+09 '-1 Milliarde
    Private m_GsBetragBis As Double = 1.0E+09  '+1 Milliarde

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Both patterns receive the same search term. If Ungenau is set, it is wrapped in %, so abc
    ''' becomes %abc%; otherwise each * is turned into %.
    ''' </summary>
    Public Sub New(ByVal SuchBegriff As String, ByVal Ungenau As Boolean)
        If Ungenau Then
            m_LiefNr = "%" & SuchBegriff & "%"
            m_LiefName = "%" & SuchBegriff & "%"
        Else
            SuchBegriff = Replace(SuchBegriff, "*", "%")
            m_LiefNr = SuchBegriff
            m_LiefName = SuchBegriff
        End If
    End Sub

    Public Property Art() As KrediVerwGutschriftenAuswahlOption
        Get
            Return Me.m_Art
        End Get
        Set(ByVal value As KrediVerwGutschriftenAuswahlOption)
            Me.m_Art = value
        End Set
    End Property

    Public Property LiefNr() As String
        Get
            Return Me.m_LiefNr
        End Get
        Set(ByVal value As String)
            Me.m_LiefNr = value
        End Set
    End Property

    Public Property LiefName() As String
        Get
            Return Me.m_LiefName
        End Get
        Set(ByVal value As String)
            Me.m_LiefName = value
        End Set
    End Property

    Public Property GsBetragVon() As Double
        Get
            Return Me.m_GsBetragVon
        End Get
        Set(ByVal value As Double)
            Me.m_GsBetragVon = value
        End Set
    End Property

    Public Property GsBetragBis() As Double
        Get
            Return Me.m_GsBetragBis
        End Get
        Set(ByVal value As Double)
            Me.m_GsBetragBis = value
        End Set
    End Property
End Class
