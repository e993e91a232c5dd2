' Indexes ObjectProperty items by Name, so lookups go by property name and duplicate names throw.
Imports System.Collections.ObjectModel


Public Class ObjectPropertyCollection
    Inherits KeyedCollection(Of String, ObjectProperty)


#Region "Private Funktionen"

    Protected Overrides Function GetKeyForItem(ByVal item As ObjectProperty) As String
        Return item.Name
    End Function

#End Region


End Class
