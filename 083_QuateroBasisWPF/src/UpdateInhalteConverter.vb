' Returns only the first value of the multi-binding. The other bindings only make WPF run Convert
' again when they change, which pushes the first value through again. An empty values array
' throws.
Imports System.Globalization
Imports System.Windows.Data

Public Class UpdateInhalteConverter
	Implements IMultiValueConverter 'return values of a multibinding to update source within lists

	Public Function Convert(values() As Object,
							targetType As Type, parameter As Object,
							culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Return values(0)
	End Function

	Public Function ConvertBack(value As Object,
								targetTypes() As Type,
								parameter As Object,
								culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
		Return Nothing
	End Function
End Class
