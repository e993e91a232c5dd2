''' <summary>
''' Carries article search criteria (title, author, ISBN and price) as text properties. Nothing is
''' parsed or validated, and each value is Nothing until set.
''' </summary>
Public Class clsBaseSucheArtikeldaten
    Private strTitel As String
    Private strAutor As String
    Private strISBN As String
    Private strPreis As String
    Private objArtikelCol As Collection

    Public Sub New()

    End Sub

    Public Property propTitel As String
        Get
            Return strTitel
        End Get
        Set(ByVal value As String)
            strTitel = value
        End Set
    End Property

    Public Property propAutor As String
        Get
            Return strAutor
        End Get
        Set(ByVal value As String)
            strAutor = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, with no check-digit or format test.
    ''' </summary>
    Public Property propISBN As String
        Get
            Return strISBN
        End Get
        Set(ByVal value As String)
            strISBN = value
        End Set
    End Property

    ''' <summary>
    ''' Price kept as text, so comparing or summing prices requires converting them first.
    ''' </summary>
    Public Property propPreis As String
        Get
            Return strPreis
        End Get
        Set(ByVal value As String)
            strPreis = value
        End Set
    End Property

End Class
