' Provides an attached Boolean that lets bound data move keyboard focus: when the value turns from
' False to True, the change callback focuses the control.
Imports System.Windows
Imports System.Windows.Controls

Public Class FocusExtension

   Public Shared IsFocusedProperty = DependencyProperty.RegisterAttached( _
    "IsFocused", GetType(Boolean), GetType(FocusExtension), _
    New UIPropertyMetadata(False, AddressOf OnIsFocusedChanged))

   Public Shared Function GetIsFocused(ByVal dependencyObject As DependencyObject)
      Return CBool(dependencyObject.GetValue(IsFocusedProperty))
   End Function

   Public Shared Sub SetIsFocused(ByVal dependencyObject As DependencyObject, ByVal value As Boolean)
      dependencyObject.SetValue(IsFocusedProperty, value)
   End Sub

   Public Shared Sub OnIsFocusedChanged(ByVal dependendyObject As DependencyObject, _
      ByVal dependencyPropertyChangedEventArgs As DependencyPropertyChangedEventArgs)

      Dim objControl As Control = CType(dependendyObject, Control)
      Dim newFocus As Boolean = CBool(dependencyPropertyChangedEventArgs.NewValue)
      Dim oldFocus As Boolean = CBool(dependencyPropertyChangedEventArgs.OldValue)

      ' Only the False-to-True change acts, so focusing again needs a reset to False first; a
      ' target that isn't a Control makes the cast above throw.
      If newFocus And Not oldFocus And Not objControl.IsFocused Then
         objControl.Focus()
      End If
   End Sub

End Class
