' Modal editor for a hint text: EditHinweistext preloads the box, shows the dialog and returns the
' edited text on OK, or the unchanged input on cancel or close.
Imports System.Windows

Public Class frmEingabeschemaHinweistext
  Inherits EvrovanWindow

  Public Shared Function EditHinweistext(ByVal CurText As String) As String
    Dim frmEH As New frmEingabeschemaHinweistext
    frmEH.Hinweistext.Text = CurText
    If frmEH.ShowDialog() Then
      Return frmEH.Hinweistext.Text
    Else
      Return CurText
    End If
  End Function

  Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    Me.DialogResult = True
    Close()
  End Sub

  Private Sub Button_Click_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    Me.DialogResult = False
    Close()
  End Sub
End Class
