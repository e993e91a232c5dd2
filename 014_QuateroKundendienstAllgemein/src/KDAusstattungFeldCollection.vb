''' <summary>
''' Holds KDAusstattungFeld items keyed by FeldNummer, so items can be looked up by running number
''' and duplicate numbers are rejected.
''' </summary>
Public Class KDAusstattungFeldCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KDAusstattungFeld)

    Protected Overrides Function GetKeyForItem(ByVal item As KDAusstattungFeld) As Integer
        Return item.FeldNummer
    End Function

End Class
