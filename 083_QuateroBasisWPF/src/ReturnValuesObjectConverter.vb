' Hands all values of a multi-binding on as a single array. Clone creates a new array holding the
' same element references, so the receiver does not get the binding's own array. ConvertBack
' returns Nothing, so the flow is one-way.
Imports System.Globalization
Imports System.Windows.Data

Public Class ReturnValuesObjectConverter
	Implements IMultiValueConverter 'return values of a multibinding
	Public Function Convert(values() As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Return values.Clone()
	End Function
	Public Function ConvertBack(value As Object,
								targetTypes() As Type,
								parameter As Object,
								culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
		Return Nothing
	End Function
End Class
