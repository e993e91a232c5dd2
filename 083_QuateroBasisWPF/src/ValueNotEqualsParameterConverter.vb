' Returns True when the bound value differs from the converter parameter. It uses late-bound <>,
' so under Option Compare Text "ABC" and "abc" count as equal and give False.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Public Class ValueNotEqualsParameterConverter
	Implements IValueConverter 'Compare a value with parameter

	Public Function Convert(value As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IValueConverter.Convert
		Return value <> parameter
	End Function

	Public Function ConvertBack(value As Object,
								targetType As Type,
								parameter As Object,
								culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		' Throws, so the converter only works from source to target.
		Throw New NotImplementedException()
	End Function
End Class
