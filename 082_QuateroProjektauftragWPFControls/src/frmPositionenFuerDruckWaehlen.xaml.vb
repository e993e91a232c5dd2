' Window for ticking order positions to print: ticking or clearing one row's box applies the same
' choice to every other row selected in PosListBox, and the button closes the window.
Imports Quatero.Basis.WPF

Partial Public Class frmPositionenFuerDruckWaehlen
      Inherits EvrovanWindow


    ''' <summary>
    ''' Re-entry flags, one per direction: while Waehlen runs, further Checked or Unchecked events
    ''' are ignored.
    ''' </summary>
    Private blnHandleChecked, blnHandleUnchecked As Boolean


    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' A ticked or cleared box marks its row and, with it, the other rows selected in the grid.
    ''' </summary>
    Private Sub CheckBox_Checked(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If blnHandleChecked Then Return
        blnHandleChecked = True
        Waehlen(sender, True)
        blnHandleChecked = False
    End Sub

    Private Sub CheckBox_Unchecked(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If blnHandleUnchecked Then Return
        blnHandleUnchecked = True
        Waehlen(sender, False)
        blnHandleUnchecked = False
    End Sub

    Private Sub Waehlen(ByVal sender As Object, ByVal Wert As Boolean)
        Dim objPos = TryCast(CType(sender, FrameworkElement).DataContext, clsWaehlbareAuftragPosition)
        If objPos IsNot Nothing Then objPos.Gewaehlt = Wert
        For Each Item In GetSelectedItems()
            ' The clicked row is skipped because it was already set above; items of other types
            ' are left alone.
            If TypeOf Item Is clsWaehlbareAuftragPosition AndAlso Item IsNot objPos Then CType(Item, clsWaehlbareAuftragPosition).Gewaehlt = Wert
        Next
    End Sub

    Private Function GetSelectedItems() As Collection
        Dim col As New Collection
        ' Without a selection list the collection stays empty and only the clicked row changes.
        If PosListBox.EvrovanSelectedItemsList IsNot Nothing Then
            For Each Item In PosListBox.EvrovanSelectedItemsList
                col.Add(Item)
            Next
        End If
        Return col
    End Function
End Class
