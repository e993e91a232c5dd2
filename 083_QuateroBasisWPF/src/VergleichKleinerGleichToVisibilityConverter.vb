' Shows the element when, for some pair of values of the same runtime type, the earlier one is
' less than or equal to the later one. (3, 3) and (2, 5) give Visible, (5, 2) gives Collapsed.
' Pairs of different types are ignored.
Option Compare Text

Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class VergleichKleinerGleichToVisibilityConverter
	Implements IMultiValueConverter

	Public Function Convert(values() As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Try
			For index0 As Int16 = 0 To UBound(values)
				For Index As Int16 = index0 + 1 To UBound(values)
					If values(index0).[GetType]() = values(Index).[GetType]() Then
						If values(index0) <= values(Index) Then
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
