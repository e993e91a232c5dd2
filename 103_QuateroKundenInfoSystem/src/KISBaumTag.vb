' Holds the data attached to one node of the KIS tree: an address, an image key, the element type
' and an optional key object. Both constructors set these four values. MitArtikelSucheFilter is
' set only through its property.
Imports Quatero.Adressen.Allgemein

Public Class KISBaumTag

    Public Property BaumAdresse As Adresse
    Public Property MitArtikelSucheFilter As Boolean
    Public Property ImageKey As String
    Public Property ElementTyp As KISBaumProvider.KISBaumElementOption
    Public Property KISBaumKey As Object

    ''' <summary>
    ''' Delegates to the full constructor with KISBaumKey set to Nothing.
    ''' </summary>
    Public Sub New(ByVal nBaumAdresse As Adresse, ByVal nImageKey As String, ByVal nElementTyp As KISBaumProvider.KISBaumElementOption)
        Me.New(nBaumAdresse, nImageKey, nElementTyp, Nothing)
    End Sub

    Public Sub New(ByVal nBaumAdresse As Adresse, ByVal nImageKey As String, ByVal nElementTyp As KISBaumProvider.KISBaumElementOption, ByVal nKISBaumKey As Object)
        Me.BaumAdresse = nBaumAdresse
        Me.ImageKey = nImageKey
        Me.ElementTyp = nElementTyp
        Me.KISBaumKey = nKISBaumKey
    End Sub

End Class
