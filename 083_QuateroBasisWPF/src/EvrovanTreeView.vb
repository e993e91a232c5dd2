' Extends the WPF TreeView with a bindable EvrovanSelectedItem dependency property that is updated
' with the tree's selection each time the selection changes.
Option Explicit On
Option Strict On

Imports System.Windows

''' <summary>
''' TreeView mit markierbarer Selection 
''' <remarks>
''' BsP. zur Databindung (EvrovanSelectedItem="{Binding ElementName=TN_TreeDateien, Path=SelectedItem, Mode=OneWayToSource}" />
''' </remarks>
''' </summary>
Public Class EvrovanTreeView
    Inherits System.Windows.Controls.TreeView

    Public Shared ReadOnly EvrovanSelectedItemProperty As DependencyProperty = DependencyProperty.Register("EvrovanSelectedItem", GetType(Object), GetType(EvrovanTreeView), New PropertyMetadata(Nothing))

    ''' <summary>
    ''' TreeView.SelectedItem is read-only, so copying it here on every change is what lets a
    ''' OneWayToSource binding on EvrovanSelectedItem receive the selection.
    ''' </summary>
    Private Sub EvrovanTreeView_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles Me.SelectedItemChanged
        SetValue(EvrovanSelectedItemProperty, SelectedItem)
    End Sub

    Public Property EvrovanSelectedItem() As Object
        Get
            Return GetValue(EvrovanSelectedItemProperty)
        End Get
        Set(ByVal value As Object)
            ' Setting this from outside only stores the value; it does not select any tree item.
            SetValue(EvrovanSelectedItemProperty, value)
        End Set
    End Property

End Class
