' Applies the CancelSelectedChanged flag that Handle_CurrentUIModelChanged sets when validation
' fails: the grid's selection change is cancelled and the flag reset, so it acts only once.
Imports quatero.basis.wpf.datenbank

Public Class EvrovanUIViewHelper

    Public Shared Sub Handle_NavigationGrid_CheckCanceled(Grid As EvrovanDataGrid, SelectionChangedEventArgs As System.Windows.Controls.SelectionChangedEventArgs, ViewModel As IEvrovanUIViewModel_WithGridViewNavigation)

        If ViewModel Is Nothing = False Then
            If ViewModel.CancelSelectedChanged = True Then
                Grid.CancelSelectionChanged(SelectionChangedEventArgs)
                ViewModel.CancelSelectedChanged = False
            End If
        End If

    End Sub

End Class
