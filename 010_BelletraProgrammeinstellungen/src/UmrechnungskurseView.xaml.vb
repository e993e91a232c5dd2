' Shows the conversion-rate table in a grid with generated columns and saves edits when the grid
' loses focus. The constructor loads ID, WKZ, FaktorNachEuro and LetztePflege into an editable
' result, whose table view feeds the grid. The Loaded handler then hides column 0, which is ID.
Imports System.Windows
Imports Quatero.Basis.Datenbank

Public Class UmrechnungskurseView
    Inherits Schnittstellen.VorgabeViewControl

    Private objUmrechnungskurs As SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objUmrechnungskurs = SQLConnect.GetDataEdit("SELECT ID, WKZ, FaktorNachEuro, LetztePflege FROM Umrechnungskurse_SQL")
        If (Not objUmrechnungskurs Is Nothing) Then
            dataGrid.AutoGenerateColumns = True
            dataGrid.ItemsSource = (objUmrechnungskurs.DataTable.DefaultView)
        End If
    End Sub

    Private Sub dataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles dataGrid.LostFocus
        objUmrechnungskurs.SaveChanges()
    End Sub

    Private Sub VorgabeViewContentControl_Loaded(sender As Object, e As RoutedEventArgs)
        dataGrid.Columns(0).Visibility = Visibility.Hidden
    End Sub
End Class
