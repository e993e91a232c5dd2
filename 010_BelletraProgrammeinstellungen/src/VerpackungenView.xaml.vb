Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class VerpackungenView
    Inherits VorgabeViewControl

    Private objVerpackung As SqlConnectResult

    Public Sub New()
        ' Dieser Aufruf ist erforderlich für den Designer.
        InitializeComponent()

        ' If no result comes back, the grid stays empty and saving is skipped.
        objVerpackung = SQLConnect.GetDataEdit("SELECT Bezeichnung, Breite, Höhe, Tiefe, Gewicht FROM Verpackungen")
        If objVerpackung IsNot Nothing Then
            grdVerpackungen.AutoGenerateColumns = True
            grdVerpackungen.ItemsSource = objVerpackung.DataTable.DefaultView
        End If

    End Sub
    ''' <summary>
    ''' LostFocus bubbles in WPF, so this also runs when focus leaves a cell inside the grid.
    ''' </summary>
    Private Sub dataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles grdVerpackungen.LostFocus
        ' Änderung speichern?
        If objVerpackung IsNot Nothing Then objVerpackung.SaveChanges()
    End Sub

End Class
