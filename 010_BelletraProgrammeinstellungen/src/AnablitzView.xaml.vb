' Loads the Artikel_Biblo rows whose Feld2 is 'Anabel' into an editable result when the view is
' built. It shows that table in a grid with generated columns. Each time the grid loses focus, it
' writes the pending edits back.
Imports System.Windows
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für AnablitzView.xaml
''' </summary>
Public Class AnablitzView
    Inherits VorgabeViewControl

    Dim objAnabel As SqlConnectResult

    Sub New()
        InitializeComponent()

        objAnabel = SQLConnect.GetDataEdit("SELECT * FROM Artikel_Biblo WHERE Feld2 = 'Anabel'")

        If Not objAnabel Is Nothing Then
            dataGrid.AutoGenerateColumns = True
            dataGrid.ItemsSource = objAnabel.DataTable.DefaultView
        End If
    End Sub

    Private Sub dataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles dataGrid.LostFocus

        objAnabel.SaveChanges()

    End Sub

End Class
