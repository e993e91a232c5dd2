' Code-behind for a navigator control built on NavigatorControlBase, which binds its XAML to the
' control itself and hands its tree view to the base class.
Imports System.Windows
Imports Quatero.Basis.WPF

''' <summary>
''' Interaktionslogik für NavigatorControlBelleTra.xaml
''' </summary>
Public Class NavigatorControlBelleTra
    Inherits NavigatorControlBase
    Public Sub New()
        InitializeComponent()
        Me.DataContext = Me
    End Sub

    Private Sub NavigatorControlBelleTra_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Registers the XAML tree view with the base class each time the control's Loaded event
        ' fires.
        Me.CurrentNavigatorTree = Me.trvNavigator
    End Sub

    Private Sub NavigatorHeaderControl_Loaded(sender As Object, e As RoutedEventArgs)
    End Sub
End Class
