' Shows the postal-code table (ID, PLZ, ORT, Vorwahl) in an editable grid once the view has
' loaded. Edits are written back each time the grid loses focus.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports System.Windows


Public Class VorschlagOrtPLZView : Inherits VorgabeViewControl

#Region " Member Variabeln "

    Dim objOrtPLZ As Datenbank.SqlConnectResult

#End Region

#Region " Constructor "

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#End Region

#Region " Window lifecycle "

    Private Sub VorgabeViewContentControl_Loaded(sender As Object, e As RoutedEventArgs)

        objOrtPLZ = SQLConnect.GetDataEdit("SELECT ID, PLZ, ORT, Vorwahl FROM AdressenPLZ")
        If (objOrtPLZ IsNot Nothing) Then dataGrid.ItemsSource = objOrtPLZ.DataTable.DefaultView

        ' Column 0 is ID, the first column of the SELECT, so it is hidden from editing.
        dataGrid.Columns(0).Visibility = Visibility.Hidden

    End Sub

#End Region

    Private Sub dataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles dataGrid.LostFocus
        ' Saves any pending edits each time the grid loses focus, including moves between its
        ' cells.
        objOrtPLZ.SaveChanges()
    End Sub
End Class
