' Chooses the navigator template for the main window's content. It looks the template up by
' resource key from the container's position in the element tree.
Imports System.Windows.Controls
Imports System.Windows

Public Class NavigatorDataTemplateSelector
    Inherits DataTemplateSelector
    ''' <summary>
    ''' Only a MainWindowModel whose navigator is NavigatorControlBelleTra gets a template. Anything
    ''' else gets Nothing.
    ''' </summary>
    Public Overrides Function SelectTemplate(ByVal item As Object, ByVal container As System.Windows.DependencyObject) As System.Windows.DataTemplate
        Dim fe As FrameworkElement = TryCast(container, FrameworkElement)
        ' The container must be a FrameworkElement because resource lookup starts from it and
        ' walks up the tree.
        If fe IsNot Nothing AndAlso item IsNot Nothing AndAlso TypeOf item Is MainWindowModel Then
            Dim current As MainWindowModel = DirectCast(item, MainWindowModel)
            If TypeOf current.CurrentNavigatorControl Is NavigatorControlBelleTra Then
                ' FindResource throws if the key is missing. TryCast gives Nothing if the resource
                ' is not a DataTemplate.
                Return TryCast(fe.FindResource("NavigatorControlBelleTra"), DataTemplate)
            End If
        End If
        Return Nothing
    End Function
End Class
