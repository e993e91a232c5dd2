Imports System.Windows.Controls

''' <summary>How a customer gets the receipt (Adressen.BonAusgabe, SelectedValue): 0 on paper, 1 by e-mail, 2 by SMS.</summary>
Public Class cboBonAusgabeArt
    Inherits ComboBox

    Public Sub New()
        DisplayMemberPath = "Value"
        SelectedValuePath = "Key"
        ItemsSource = New Dictionary(Of Integer, String) From {{0, "Papier"}, {1, "E-Mail"}, {2, "SMS"}}
    End Sub
End Class
