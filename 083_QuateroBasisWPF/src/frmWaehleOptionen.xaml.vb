''' <summary>
''' Modal option picker: WaehleOptionen binds a clsWaehleOptionenModel built from captions, default
''' and option labels as DataContext, and returns its GewählteOptionen on confirmation, or 0
''' otherwise.
''' </summary>
Public Class frmWaehleOptionen

  Public Shared Function WaehleOptionen(ByVal FormCaption As String, ByVal GroupBoxCaption As String, ByVal DefaultWert As Integer, ByVal Optionen() As String) As Integer

    Dim clsModel As New clsWaehleOptionenModel(FormCaption, GroupBoxCaption, DefaultWert, Optionen)

    Dim frmWO As New frmWaehleOptionen

    frmWO.DataContext = clsModel

    If frmWO.ShowDialog Then
      Return clsModel.GewählteOptionen
    Else
      Return 0
    End If

  End Function

  Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
    Me.DialogResult = True
    Me.Close()
  End Sub
End Class
