' Returns True when the bound value equals the converter parameter. The late-bound = follows
' Option Compare Text, so strings differing only in case count as equal, e.g. "Ja" and "ja" give
' True.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Public Class ValueToEqualsParameterConverter
	Implements IValueConverter 'compare a value to a parameter

	Public Function Convert(value As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IValueConverter.Convert
		Return value = parameter
	End Function

	Public Function ConvertBack(value As Object,
								targetType As Type,
								parameter As Object,
								culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		' Throws, so the converter only works from source to target.
		Throw New NotImplementedException()
	End Function
End Class
