Imports Quatero.Basis.WPF

Partial Public Class frmPositionenFuerDruckWaehlen
      Inherits EvrovanWindow


    Private blnHandleChecked, blnHandleUnchecked As Boolean


    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the grid's selected items into a new Collection; when the grid reports no selection
    ''' list, the result is empty rather than Nothing.
    ''' </summary>
    Private Function GetSelectedItems() As Collection
        Dim col As New Collection
        If PosListBox.EvrovanSelectedItemsList IsNot Nothing Then
            For Each Item In PosListBox.EvrovanSelectedItemsList
                col.Add(Item)
            Next
        End If
        Return col
    End Function
End Class
