''' <summary>
''' Keyed collection of tree nodes, looked up by their BaumID.
''' </summary>
Public Class KDBaumCollection
    Inherits ObjectModel.KeyedCollection(Of Integer, KDBaum)

    Protected Overrides Function GetKeyForItem(ByVal item As KDBaum) As Integer
        Return item.BaumID
    End Function


End Class
