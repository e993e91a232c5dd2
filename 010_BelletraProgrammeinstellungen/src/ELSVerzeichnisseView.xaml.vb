' Code-behind for a settings view with a grid and add and remove buttons. A left click on an
' editable cell puts it straight into edit mode, and a click on a check box cell toggles the box
' and adjusts the grid selection. When the control unloads, the values are passed for saving to
' the ELSVerzeichnisseViewModel in the DataContext. If that save returns False, the view makes
' itself the current content view again. InitializeComponent loads the XAML, and Connect then
' stores the grid and the two buttons in their fields.
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ELSVerzeichnisseView
    Inherits VorgabeViewControl
    Implements System.Windows.Markup.IComponentConnector

    Private objVerzeichnisse As SqlConnectResult
    Friend WithEvents grdELSVerzeichnisse As Quatero.Basis.WPF.EvrovanDataGrid
    Friend WithEvents btnHinzufügen As System.Windows.Controls.Button
    Friend WithEvents btnEntfernen As System.Windows.Controls.Button
    Private _contentLoaded As Boolean

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie eine Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


    ''' <summary>
    ''' Lets a single click both enter edit mode and toggle a check box, without a first click that
    ''' only selects the cell. A sender that is not a DataGridCell is ignored.
    ''' </summary>
    Private Sub DataGridCell_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Dim cell As DataGridCell = TryCast(sender, DataGridCell)
        If Not cell Is Nothing Then
            Dim row As DataGridRow = VisualTools.FindAncestor(Of DataGridRow)(cell)
            Dim objDataGrid As System.Windows.Controls.DataGrid = VisualTools.FindAncestor(Of System.Windows.Controls.DataGrid)(cell)

            ' Read-only cells are never put into edit mode. Focus is moved to the cell so that
            ' keyboard input reaches it.
            If Not cell.IsEditing AndAlso Not cell.IsReadOnly Then
                If Not cell.IsEditing Then
                    cell.IsEditing = True
                End If
                If Not cell.IsFocused Then
                    cell.Focus()
                End If
            End If

            ' The check box value is flipped here and e.Handled is set, so the click is not passed
            ' on to the check box, which would flip it a second time.
            If TypeOf cell.Content Is CheckBox Then
                cell.Content.IsChecked = Not cell.Content.isChecked
                ' Without Ctrl or left Shift, and with at most one row selected, the clicked row
                ' becomes the only selection. Otherwise it is added to the existing
                ' multi-selection.
                If Not (Keyboard.IsKeyDown(Key.LeftCtrl) OrElse Keyboard.IsKeyDown(Key.LeftShift)) AndAlso objDataGrid.SelectedItems.Count <= 1 Then
                    objDataGrid.SelectedIndex = row.GetIndex()
                Else
                    If Not objDataGrid.SelectedItems.Contains(row) Then
                        objDataGrid.SelectedItems.Add(row)
                    End If
                End If
                e.Handled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' The base unload runs first, and only then is the save question handled.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        ' Abfrage ob es Speichern oder verwerfen gibt
        If Not HandleSaveValues() Then
            ' Die Executed fährt nach Control.Unloaded wieder zurück zur Abfrage
            If Not MyBase.DataContext Is Nothing Then
                Dim objWerte = TryCast(MyBase.DataContext, ELSVerzeichnisseViewModel)
                If objWerte IsNot Nothing Then
                    MyBase.MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when no save is requested, when the DataContext is Nothing or when it is not an
    ''' ELSVerzeichnisseViewModel, so unloading goes on without saving. Otherwise it returns the
    ''' view model's result for grdELSVerzeichnisse.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If MyBase.VorgabeViewSaveValues Then
            If Not MyBase.DataContext Is Nothing Then
                Dim objWerte = TryCast(MyBase.DataContext, ELSVerzeichnisseViewModel)
                If objWerte IsNot Nothing Then
                    Return objWerte.Unload_VorgabewerteSaveValues(Me.grdELSVerzeichnisse)
                End If
            End If
        End If
        Return True
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Dim resourceLocater As System.Uri = New System.Uri("/Belletra.Programmeinstellungen;component/views/allgemein/artikel/elsverzeichnisseview.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Each id from 1 to 3 stores one named element of the XAML in its field. Any other id only
        ' sets _contentLoaded.
        If (connectionId = 1) Then
            Me.grdELSVerzeichnisse = CType(target, Quatero.Basis.WPF.EvrovanDataGrid)
            Return
        End If
        If (connectionId = 2) Then
            Me.btnHinzufügen = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 3) Then
            Me.btnEntfernen = CType(target, System.Windows.Controls.Button)
            Return
        End If
        Me._contentLoaded = True
    End Sub
End Class
