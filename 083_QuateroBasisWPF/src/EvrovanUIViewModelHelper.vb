' Shared helpers for a view model that keeps a current model in step with a grid's selection.
' Handle_CurrentUIModelChanged refuses to leave a current model that fails RunValidateModel and
' sets CancelSelectedChanged instead, which Handle_NavigationGrid_CheckCanceled then applies to
' the grid. Handle_SaveValues validates the same way before writing through the data adapter.
Imports quatero.basis.datenbank.DataTableDruck
Imports quatero.basis.datenbank

Public Class EvrovanUIViewModelHelper

    ''' <summary>
    ''' When the view model has no selection list yet, the grid's first row is selected.
    ''' GridSelectedItems is then read again, and ItemToSelect replaces its first entry, or is added
    ''' when the list is empty.
    ''' </summary>
    Public Shared Sub Handle_SelectNewItemInGrid(ViewModel As IEvrovanUIViewModel_WithGridViewNavigationSelectItems, Grid As EvrovanDataGrid, ItemToSelect As EvrovanUIModelBase)

        If ViewModel.GridSelectedItems Is Nothing Then
            If Grid Is Nothing = False Then
                Grid.SelectedIndex = 0
            End If
        End If

        If ViewModel.GridSelectedItems Is Nothing = False Then
            If ViewModel.GridSelectedItems.Count > 0 Then
                ViewModel.GridSelectedItems(0) = ItemToSelect
            Else
                ViewModel.GridSelectedItems.Add(ItemToSelect)
            End If
        End If
    End Sub

    Public Shared Sub Handle_GridRefreshAfterItemDelete(Grid As EvrovanDataGrid)
        If Grid Is Nothing = False Then
            Grid.CommitAndRefresh()
        End If
    End Sub

    ''' <summary>
    ''' RunValidateModel is called only when a different row is chosen while a current model exists.
    ''' If it returns False the current model stays and the flag is set; otherwise the first
    ''' selected item becomes current. An empty or Nothing list clears the current model.
    ''' </summary>
    Public Shared Sub Handle_CurrentUIModelChanged(ViewModel As IEvrovanUIViewModel_WithGridViewNavigation, newGridSelectedItems As Collections.IList)

        If newGridSelectedItems Is Nothing = False AndAlso newGridSelectedItems.Count > 0 Then
            If ViewModel.CurrentUIModel Is Nothing = False AndAlso ViewModel.CurrentUIModel Is newGridSelectedItems(0) = False AndAlso ViewModel.CurrentUIModel.RunValidateModel = False Then

                ' canceln
                ViewModel.CancelSelectedChanged = True


            Else
                ' neue selection
                ViewModel.CurrentUIModel = newGridSelectedItems(0)


            End If
        Else
            ' nichts mehr ausgewählt
            ViewModel.CurrentUIModel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same rules for a single selected item; Nothing clears the current model.
    ''' </summary>
    Public Shared Sub Handle_CurrentUIModelChanged(ViewModel As IEvrovanUIViewModel_WithGridViewNavigation, newGridSelectedItem As Object)

        If newGridSelectedItem Is Nothing = False Then
            If ViewModel.CurrentUIModel Is Nothing = False AndAlso ViewModel.CurrentUIModel Is newGridSelectedItem = False AndAlso ViewModel.CurrentUIModel.RunValidateModel = False Then

                ' canceln
                ViewModel.CancelSelectedChanged = True


            Else
                ' neue selection
                ViewModel.CurrentUIModel = newGridSelectedItem


            End If
        Else
            ' nichts mehr ausgewählt
            ViewModel.CurrentUIModel = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Pending grid edits are committed first so that validation and the update see them. Returns
    ''' False only when the current model fails validation, and then nothing is written. It also
    ''' returns True when DataAdapter is Nothing and nothing was saved. The adapter and table are
    ''' typed Object, so Update is called late-bound.
    ''' </summary>
    Public Shared Function Handle_SaveValues(ViewModel As IEvrovanUIViewModel_WithGridViewNavigation, DataAdapter As Object, DataTable As Object, Grid As EvrovanDataGrid) As Boolean

        ' Rückgabewert "cancel save" = false/true


        If DataAdapter Is Nothing = False Then

            If Grid Is Nothing = False Then
                Grid.CommitEdit()
            End If

            If ViewModel.CurrentUIModel Is Nothing = False Then
                If ViewModel.CurrentUIModel.RunValidateModel() Then

                    DataAdapter.Update(DataTable)

                Else
                    Return False
                End If
            Else
                DataAdapter.Update(DataTable)
            End If


        End If

        Return True
    End Function

End Class
