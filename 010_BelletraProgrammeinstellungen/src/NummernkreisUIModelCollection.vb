' Typed observable collection of NummernkreisUIModel items, filled with one item by
' NummernkreiseViewModel, which listens to its ItemChanged event.
Imports Quatero.Basis.WPF
Public Class NummernkreisUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of NummernkreisUIModel)

#Region "Declarations"

#End Region

#Region "Constructors"
    Public Sub New()

    End Sub

#End Region

#Region "Public Functions"

#End Region

#Region "Public Properties"

#End Region

End Class
