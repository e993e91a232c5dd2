' A currency UI model collection whose GetNeueID returns one above the highest WKZID, for example
' 1 when empty or 5 when the highest is 4.
Imports Quatero.Basis.WPF

Public Class WährungUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of WährungUIModel)

  Public Function GetNeueID() As Byte
    Dim i As Byte = 0

    For Each currentCurrencyUIModel In Me.Items
      If Not currentCurrencyUIModel Is Nothing Then
        If currentCurrencyUIModel.WKZID > i Then i = currentCurrencyUIModel.WKZID
      End If
    Next

    ' i + 1 is an Integer, so a highest ID of 255 gives 256 and CByte throws OverflowException.
    Return CByte(i + 1)
  End Function
End Class
