' Adds to the RadioButton one bindable property, EvrovanValue, which holds any object, defaults to
' Nothing and is not read anywhere in this class.
Imports System.Windows

Public Class EvrovanRadioButton
    Inherits System.Windows.Controls.RadioButton

    Public Shared ReadOnly EvrovanValueProperty As DependencyProperty = _
        DependencyProperty.Register("EvrovanValue", GetType(Object), GetType(EvrovanRadioButton), New PropertyMetadata(Nothing))

    Public Property EvrovanValue() As Object
        Get
            Return GetValue(EvrovanValueProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(EvrovanValueProperty, value)
        End Set
    End Property
End Class
