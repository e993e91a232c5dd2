''' <summary>
''' The Zeitfracht catalogue (the former KNV wholesaler): the KNV web service under the new name.
''' </summary>
Public Class clsZeitfrachtAPI
    Inherits clsKNVAPI

    ''' <summary>The catalogue's data for the ISBN as an article; the answer holds no stock and no cover.</summary>
    Public Overloads Function getArtikelViaISBN(ISBN As String, MitBestandsAbfrage As Boolean, MitBild As Boolean) As clsBaseLiBraSArtikel
        Return getArtikelViaISBN(ISBN)
    End Function
End Class
