' STAND-IN: the FontAwesome.WPF icon library's attached properties (EvrovanAdditions.Awesome),
' which can't be had here. Called members only: Content, Style, Foreground and FontSize set on a
' menu item put a text icon (the glyph in the FontAwesome font) into the item's Icon.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Namespace Global.FontAwesome.WPF.EvrovanAdditions

    Public NotInheritable Class Awesome

        Private Sub New()
        End Sub

        Public Shared ReadOnly ContentProperty As DependencyProperty = DependencyProperty.RegisterAttached("Content", GetType(Object), GetType(Awesome), New PropertyMetadata(Nothing, AddressOf Changed))
        Public Shared ReadOnly StyleProperty As DependencyProperty = DependencyProperty.RegisterAttached("Style", GetType(Object), GetType(Awesome), New PropertyMetadata(Nothing, AddressOf Changed))
        Public Shared ReadOnly ForegroundProperty As DependencyProperty = DependencyProperty.RegisterAttached("Foreground", GetType(Brush), GetType(Awesome), New PropertyMetadata(Nothing, AddressOf Changed))
        Public Shared ReadOnly FontSizeProperty As DependencyProperty = DependencyProperty.RegisterAttached("FontSize", GetType(Double), GetType(Awesome), New PropertyMetadata(12.0, AddressOf Changed))

        Public Shared Function GetContent(d As DependencyObject) As Object
            Return d.GetValue(ContentProperty)
        End Function
        Public Shared Sub SetContent(d As DependencyObject, value As Object)
            d.SetValue(ContentProperty, value)
        End Sub
        Public Shared Function GetStyle(d As DependencyObject) As Object
            Return d.GetValue(StyleProperty)
        End Function
        Public Shared Sub SetStyle(d As DependencyObject, value As Object)
            d.SetValue(StyleProperty, value)
        End Sub
        Public Shared Function GetForeground(d As DependencyObject) As Brush
            Return DirectCast(d.GetValue(ForegroundProperty), Brush)
        End Function
        Public Shared Sub SetForeground(d As DependencyObject, value As Brush)
            d.SetValue(ForegroundProperty, value)
        End Sub
        Public Shared Function GetFontSize(d As DependencyObject) As Double
            Return CDbl(d.GetValue(FontSizeProperty))
        End Function
        Public Shared Sub SetFontSize(d As DependencyObject, value As Double)
            d.SetValue(FontSizeProperty, value)
        End Sub

        Private Shared Sub Changed(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
            Dim item As MenuItem = TryCast(d, MenuItem)
            If item Is Nothing Then Return
            Dim glyph As Object = GetContent(d)
            If glyph Is Nothing Then
                item.Icon = Nothing
                Return
            End If
            Dim icon As New TextBlock With {.Text = glyph.ToString(), .FontFamily = New FontFamily("FontAwesome"), .FontSize = GetFontSize(d)}
            If GetForeground(d) IsNot Nothing Then icon.Foreground = GetForeground(d)
            item.Icon = icon
        End Sub

    End Class

End Namespace
