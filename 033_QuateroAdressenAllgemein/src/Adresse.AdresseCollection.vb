''' <summary>
''' Keyed collection of addresses indexed by Nummer, so adding a second address with the same number
''' throws.
''' </summary>
Public Class AdresseCollection
  Inherits ObjectModel.KeyedCollection(Of Integer, Adresse)

  Public Sub New()

  End Sub
  Public Sub New(nAdr As Adresse)
    MyBase.New()
    Add(nAdr)
  End Sub

  Protected Overloads Overrides Function GetKeyForItem(item As Adresse) As Integer
    Return item.Nummer
  End Function

End Class
