''' <summary>
''' Collection of AdresseBaum keyed by Nummer alone, so adding two addresses with equal Nummer, even
''' in different groups, throws.
''' </summary>
Public Class AdresseBaumCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, AdresseBaum)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal nAdrBaum As AdresseBaum)
        MyBase.New()
        MyBase.Add(nAdrBaum)
    End Sub

    Protected Overrides Function GetKeyForItem(ByVal item As AdresseBaum) As Integer
        Return item.Nummer
    End Function

End Class
