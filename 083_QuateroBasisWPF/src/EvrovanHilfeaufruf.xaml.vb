' Code-behind that opens help for the window set in MyEvrovanWindow. Help forwards to
' MyEvrovanWindow.OpenHelp and does nothing while no window is set; as a dependency property, the
' window can be bound from markup.
Imports System.Windows
Imports System.Windows.Controls.Primitives

Partial Public Class EvrovanHilfeaufruf

    Public Shared ReadOnly MyEvrovanWindowProperty As DependencyProperty = DependencyProperty.Register("MyEvrovanWindow", GetType(EvrovanWindow), GetType(EvrovanHilfeaufruf))
    Public Property MyEvrovanWindow() As EvrovanWindow
        Get
            Return GetValue(MyEvrovanWindowProperty)
        End Get
        Set(ByVal value As EvrovanWindow)
            SetValue(MyEvrovanWindowProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Aufruf Hilfe
    ''' </summary>
    Private Sub Help(sender As Object, e As RoutedEventArgs)
        If Not MyEvrovanWindow Is Nothing Then
            MyEvrovanWindow.OpenHelp()
        End If
    End Sub
End Class
