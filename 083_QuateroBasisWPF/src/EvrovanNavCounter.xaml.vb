' Code-behind that exposes EvrovanItemsCount as an Integer dependency property, so the counter's
' value can be bound like any WPF property.
Imports System.Windows

Partial Public Class EvrovanNavCounter
    Public Shared ReadOnly EvrovanItemsCountProperty As DependencyProperty = DependencyProperty.Register("EvrovanItemsCount", GetType(Integer), GetType(EvrovanNavCounter), New PropertyMetadata(Nothing))
    Public Property EvrovanItemsCount As Integer
        Get
            Return GetValue(EvrovanItemsCountProperty)
        End Get
        Set(value As Integer)
            SetValue(EvrovanItemsCountProperty, value)
        End Set
    End Property

End Class
