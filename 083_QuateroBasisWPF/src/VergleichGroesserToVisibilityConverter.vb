' Shows the element when, for some pair of values of the same runtime type, the earlier one is
' greater than the later one. Order matters: (5, 3) gives Visible and (3, 5) gives Collapsed.
' Strings compare case-insensitively under Option Compare Text.
Option Compare Text

Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class VergleichGroesserToVisibilityConverter
	Implements IMultiValueConverter

	Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Try
			For index0 As Int16 = 0 To UBound(values)
				For Index As Int16 = index0 + 1 To UBound(values)
					If values(index0).[GetType]() = values(Index).[GetType]() Then
						If values(index0) > values(Index) Then
							Return Visibility.Visible
						End If
					End If
				Next
			Next
		Catch ex As Exception
		End Try
		Return Visibility.Collapsed
	End Function

	Public Function ConvertBack(value As Object,
								targetTypes() As Type,
								parameter As Object,
								culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
		Return Nothing
	End Function
End Class
