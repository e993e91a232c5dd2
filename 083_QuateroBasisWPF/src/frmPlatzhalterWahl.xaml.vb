' Window for picking a placeholder from the AuswahlTree TreeView. Escape closes it, and selecting
' a node shows that node's help text in Hilfetext.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class frmPlatzhalterWahl
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub AuswahlTree_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles AuswahlTree.PreviewKeyDown
        If e.Key = Key.Escape Then
            Close()
            e.Handled = True
        End If
    End Sub


    Private Sub AuswahlTree_SelectedItemChanged(sender As Object, e As System.Windows.RoutedPropertyChangedEventArgs(Of Object)) Handles AuswahlTree.SelectedItemChanged

        ' Every tree item must be a clsVariableChildrenNode, or the DirectCast throws. When
        ' nothing is selected, the text is cleared.
        Dim t As clsVariableChildrenNode = DirectCast(DirectCast(sender, TreeView).SelectedItem, clsVariableChildrenNode)
        If Not (t Is Nothing) Then
            Hilfetext.Text = t.HilfeText
        Else
            Hilfetext.Text = ""
        End If

    End Sub

End Class
