' STAND-IN: the Xceed WPF toolkit's XAML namespace and its ColorPicker (a control suite that can't
' be had here). Called members only: the picker holds the chosen colour; it is a plain ComboBox of
' the named colours, whose choice sets SelectedColor.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("http://schemas.xceed.com/wpf/xaml/toolkit", "Xceed.Wpf.Toolkit")>

Namespace Global.Xceed.Wpf.Toolkit

    Public Class ColorPicker
        Inherits ComboBox

        Public Shared ReadOnly SelectedColorProperty As DependencyProperty = DependencyProperty.Register("SelectedColor", GetType(Color?), GetType(ColorPicker), New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault))

        Public Property SelectedColor As Color?
            Get
                Return CType(GetValue(SelectedColorProperty), Color?)
            End Get
            Set(value As Color?)
                SetValue(SelectedColorProperty, value)
            End Set
        End Property

        Public Sub New()
            For Each p In GetType(Colors).GetProperties()
                Items.Add(p.Name)
            Next
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As SelectionChangedEventArgs)
            MyBase.OnSelectionChanged(e)
            If SelectedItem IsNot Nothing Then SelectedColor = CType(ColorConverter.ConvertFromString(CStr(SelectedItem)), Color)
        End Sub
    End Class

End Namespace
