''' <summary>
''' Popup form holding ListBox1, the list that IntellisenseListBox fills and filters. A double-click
''' on a selected entry inserts that entry's placeholder into ParentRTFControl, returns focus to
''' that control and hides the popup.
''' </summary>
Public Class frmShowIntellisenseListBox

#Region "Eigenschaften"

    Public WithEvents ParentRTFControl As evrovanPlatzhalterRTFTextBox

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedIndex >= 0 Then
            Dim h As IntellisenseListBox.VariablenListViewItem
            h = TryCast(ListBox1.SelectedItem, IntellisenseListBox.VariablenListViewItem)
            ParentRTFControl.PlatzhalterEinfügen(h.Platzhalter)
            ParentRTFControl.Focus()
            Me.Visible = False
        End If
    End Sub
#End Region
End Class
