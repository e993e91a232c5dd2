''' <summary>
''' Keys each tpObjekt by its RessourceId, converted to a string.
''' </summary>
Public Class tpObjektCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, tpObjekt)

    Protected Overrides Function GetKeyForItem(ByVal item As tpObjekt) As String
        Return item.RessourceId
    End Function
End Class
