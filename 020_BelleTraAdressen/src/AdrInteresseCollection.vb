' Indexes AdrInteresse items by InteressenId; adding a duplicate id throws ArgumentException.
Imports System.Collections.ObjectModel

Public Class AdrInteresseCollection
    Inherits KeyedCollection(Of String, AdrInteresse)

    Protected Overrides Function GetKeyForItem(ByVal item As AdrInteresse) As String
        Return item.InteressenId
    End Function
End Class
