' Shows the element as soon as any two bound values have the same runtime type and are equal by
' Object.Equals, which is case-sensitive for strings because this file has no Option Compare Text.
' Every pair i < j is checked, so (1, "1", 1) matches indexes 0 and 2 and gives Visible.
Imports System.Windows
Imports System.Windows.Data
Imports System.Globalization

Public Class ValuesEqualsVisibilityConverter
	Implements IMultiValueConverter 'Equals-Vergleich von zwei oder mehreren Parametern

	Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Try
			' A Nothing value throws in GetType. The exception is caught and the result becomes
			' Collapsed unless a match was already found.
			For index0 As Int16 = 0 To UBound(values)
				For Index As Int16 = index0 + 1 To UBound(values)
					If values(index0).[GetType]() = values(Index).[GetType]() Then
						If Object.Equals(values(index0), values(Index)) Then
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
