''' <summary>
''' Bundles one article with its ISBN, a status text, an image, the RegisterDB it was found in and a
''' Meldenummer. The properties are plain storage filled by either constructor, except Meldenummer,
''' which prefers the attached article's own value.
''' </summary>
<Serializable()>
Public Class clsStapelArtikel


    Private m_artikel As clsBaseArtikel
    Private m_Status As String
    Private m_img As System.Drawing.Image
    Private m_ISBN As String
    Private m_GefundenBei As RegisterDB
    Private m_Meldenummer As String = ""

    Public Property artikel() As clsBaseArtikel
        Get
            Return m_artikel
        End Get
        Set(ByVal value As clsBaseArtikel)
            m_artikel = value
        End Set
    End Property
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property
    Public Property img() As System.Drawing.Image
        Get
            Return m_img
        End Get
        Set(ByVal value As System.Drawing.Image)
            m_img = value
        End Set
    End Property
    Public Property ISBN() As String
        Get
            Return m_ISBN
        End Get
        Set(ByVal value As String)
            m_ISBN = value
        End Set
    End Property
    Public Property GefundenBei() As RegisterDB
        Get
            Return m_GefundenBei
        End Get
        Set(ByVal value As RegisterDB)
            m_GefundenBei = value
        End Set
    End Property
    Public Property Meldenummer() As String
        Get
            ' An attached article's Meldenummer always wins, so a value set here is visible only
            ' while artikel is Nothing. Objects built with the short constructor always have an
            ' article.
            If artikel Is Nothing Then
                Return m_Meldenummer
            Else
                Return artikel.Meldenummer
            End If
        End Get
        Set(ByVal value As String)
            m_Meldenummer = value
        End Set
    End Property

    Public Sub New(ByVal aArtikel As clsBaseArtikel, ByVal aISBN As String, ByVal aStatus As String, ByVal aImg As System.Drawing.Image, ByVal GefundenBeiDB As RegisterDB, ByVal aMeldenummer As String)
        m_artikel = aArtikel
        m_ISBN = aISBN
        m_Status = aStatus
        m_img = aImg
        m_GefundenBei = GefundenBeiDB
        m_Meldenummer = aMeldenummer
    End Sub

    ''' <summary>
    ''' Used for a bare ISBN: it creates an empty clsBaseArtikel and sets the source to
    ''' RegisterDB.Keine, so Meldenummer reads from that new article.
    ''' </summary>
    Public Sub New(ByVal aISBN As String, ByVal aStatus As String, ByVal aImg As System.Drawing.Image)
        Me.m_artikel = New clsBaseArtikel
        m_ISBN = aISBN
        m_Status = aStatus
        m_img = aImg
        m_GefundenBei = RegisterDB.Keine
        m_Meldenummer = ""
    End Sub

End Class
