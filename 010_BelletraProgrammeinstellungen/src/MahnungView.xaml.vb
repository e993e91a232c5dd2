' Lists the dunning levels from the Mahnstufen table in an editable grid whose columns are
' generated automatically, and writes changes back when the grid loses focus.
Imports System.Windows
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class MahnungView
    Dim objMahnung As Quatero.Basis.Datenbank.SqlConnectResult

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Füge Code nach dem InitializeComponent()-Aufruf hinzu.
        objMahnung = Quatero.Basis.Datenbank.SQLConnect.GetDataEdit("SELECT Mahnstufe, Bezeichnung, Tage, Mahnkosten, [Word-Dokument] FROM Mahnstufen")
        If objMahnung IsNot Nothing Then
            dataGrid.AutoGenerateColumns = True
            dataGrid.ItemsSource = objMahnung.DataTable.DefaultView
        End If
    End Sub

    Private Sub dataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles dataGrid.LostFocus
        ' LostFocus is a bubbling routed event, so focus leaving a cell inside the grid can also
        ' start a save.
        objMahnung.SaveChanges()
    End Sub
    Private Sub VorgabeViewContentControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' Generated columns keep the SELECT order, so column 0 is Mahnstufe.
        dataGrid.Columns(0).Visibility = Windows.Visibility.Hidden
    End Sub

End Class
