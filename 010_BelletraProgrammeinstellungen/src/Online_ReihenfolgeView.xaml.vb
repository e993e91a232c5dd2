' Code-behind for a view that shows the Artikel_Externe_Biblio table, ordered by SortID, in an
' editable grid whose columns are created automatically from the table. The table is loaded once
' in the constructor through SQLConnect.GetDataEdit. Edits are written back with SaveChanges each
' time the grid loses focus. If the query returns Nothing, the grid gets no items.
Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen
Public Class Online_ReihenfolgeView
    Inherits VorgabeViewControl
    Implements System.Windows.Markup.IComponentConnector

    Private objReihenfolge As SqlConnectResult
    Friend WithEvents dataGrid As System.Windows.Controls.DataGrid
    Friend WithEvents tabControl As System.Windows.Controls.TabControl
    Private _contentLoaded As Boolean

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The query runs after InitializeComponent because dataGrid is assigned only once the XAML
        ' has been loaded.
        objReihenfolge = SQLConnect.GetDataEdit("SELECT Artikel_Externe_Biblio.* FROM Artikel_Externe_Biblio ORDER BY Artikel_Externe_Biblio.SortID;")
        ' Fügen Sie eine Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If objReihenfolge IsNot Nothing Then
            dataGrid.AutoGenerateColumns = True
            ' Binding the DefaultView lets grid edits change the DataTable rows directly, and
            ' SaveChanges then writes those rows.
            dataGrid.ItemsSource = objReihenfolge.DataTable.DefaultView
        End If
    End Sub

    Private Sub dataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles dataGrid.LostFocus
        objReihenfolge.SaveChanges()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Dim resourceLocater As System.Uri = New System.Uri("/Belletra.Programmeinstellungen;component/views/allgemein/artikel/online_reihenfolgeview.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Id 1 stores the grid and id 2 the tab control. Other ids only set _contentLoaded.
        If (connectionId = 1) Then
            Me.dataGrid = CType(target, System.Windows.Controls.DataGrid)
            Return
        End If
        If (connectionId = 2) Then
            Me.tabControl = CType(target, System.Windows.Controls.TabControl)
            Return
        End If
        Me._contentLoaded = True
    End Sub

End Class
