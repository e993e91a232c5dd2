' Ties the base observable collection to the country UI model type and adds no members of its own.
Imports Quatero.Basis.WPF

Public Class LänderBezeichnungUIModelCollection
  Inherits EvrovanUIModelBaseObservableCollection(Of LänderBezeichnungUIModel)

End Class
