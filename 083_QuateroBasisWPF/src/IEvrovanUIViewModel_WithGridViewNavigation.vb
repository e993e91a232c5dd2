''' <summary>
''' A view model whose current model follows the selection of an EvrovanDataGrid
''' (EvrovanUIViewModelHelper, EvrovanUIViewHelper).
''' </summary>
Public Interface IEvrovanUIViewModel_WithGridViewNavigation
    Property CurrentUIModel As EvrovanUIModelBase
    Property CancelSelectedChanged As Boolean
End Interface

''' <summary>Such a view model that also holds the grid's selected items.</summary>
Public Interface IEvrovanUIViewModel_WithGridViewNavigationSelectItems
    Inherits IEvrovanUIViewModel_WithGridViewNavigation
    Property GridSelectedItems As IList
End Interface
