' Makes a single click in an editable grid cell start editing, and toggles check-box cells
' directly on that click while updating the row selection. On unload, the view asks its view model
' to save the grid. If that save reports failure and the data context is a
' Warengruppen_EigeneViewModel, the view sets itself back as the main window's current content
' view.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen


Public Class Warengruppen_EigeneView

    Private objWarengruppe As SqlConnectResult

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs before the cell sees the click. It puts an editable cell into edit mode and gives it
    ''' focus. For a CheckBox cell it flips the value itself and marks the event handled, so the
    ''' CheckBox's own click handling does not toggle it a second time.
    ''' </summary>
    Private Sub DataGridCell_PreviewMouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        Dim cell = TryCast(sender, DataGridCell)
        If cell IsNot Nothing Then
            Dim currentRow = VisualTools.FindAncestor(Of DataGridRow)(cell)
            Dim dataGrid = VisualTools.FindAncestor(Of DataGrid)(cell)
            If Not cell.IsEditing AndAlso Not cell.IsReadOnly Then
                If Not cell.IsEditing Then
                    cell.IsEditing = True
                End If
                If Not cell.IsFocused Then
                    cell.Focus()
                End If
            End If
            If TypeOf cell.Content Is CheckBox Then
                cell.Content.IsChecked = Not cell.Content.isChecked
                ' With left Ctrl or left Shift held, or several rows already selected, the clicked
                ' row is added to the selection. Otherwise the grid selects only the clicked row
                ' by its index.
                If System.Windows.Input.Keyboard.IsKeyDown(Windows.Input.Key.LeftCtrl) OrElse System.Windows.Input.Keyboard.IsKeyDown(Windows.Input.Key.LeftShift) OrElse dataGrid.SelectedItems.Count > 1 Then
                    If Not dataGrid.SelectedItems.Contains(currentRow) Then
                        dataGrid.SelectedItems.Add(currentRow)
                    End If
                Else
                    dataGrid.SelectedIndex = currentRow.GetIndex
                End If
                e.Handled = True
            End If
        End If
    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        ' The base unload runs first. A False result from saving only matters when the data
        ' context is the expected view model type.
        If Not HandleSaveValues() Then
            If Not MyBase.DataContext Is Nothing Then
                Dim objModel As Warengruppen_EigeneViewModel = TryCast(MyBase.DataContext, Warengruppen_EigeneViewModel)
                If objModel Is Nothing Then Return
                MyBase.MainWindowModel.CurrentContentView = Me
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when VorgabeViewSaveValues is off or no Warengruppen_EigeneViewModel is bound.
    ''' Otherwise it returns the view model's result for grdWarengruppen.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If MyBase.VorgabeViewSaveValues Then
            If MyBase.DataContext IsNot Nothing Then
                Dim datenModel As Warengruppen_EigeneViewModel = TryCast(MyBase.DataContext, Warengruppen_EigeneViewModel)
                If datenModel IsNot Nothing Then
                    Return datenModel.Unload_VorgabewerteSaveValues(grdWarengruppen)
                End If
            End If
        End If
        Return True
    End Function

End Class
