' Holds KDAusstattung objects keyed by their database ID, so adding a second one with the same ID
' fails.
Imports Quatero.Basis

Public Class KDAusstattungCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KDAusstattung)

    Protected Overrides Function GetKeyForItem(ByVal item As KDAusstattung) As Integer
        Return item.ID
    End Function

End Class
