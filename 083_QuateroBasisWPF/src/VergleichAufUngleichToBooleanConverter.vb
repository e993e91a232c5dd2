' Returns True as soon as two values of the same runtime type differ, otherwise False. Pairs of
' different types are skipped. Under Option Compare Text, ("a", "A", "b") finds "a" and "A" equal,
' then "a" and "b" unequal, so it gives True.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Public Class VergleichAufUngleichToBooleanConverter
	Implements IMultiValueConverter 'Equals-Vergleich von zwei oder mehreren Parametern

	Public Function Convert(values() As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Try
			For index0 As Int16 = 0 To UBound(values)
				For Index As Int16 = index0 + 1 To UBound(values)
					If values(index0).[GetType]() = values(Index).[GetType]() Then
						If values(index0) <> values(Index) Then
							Diagnostics.Debug.Print("Aufruf VergleichAufUngleichToBooleanConverter liefert true")
							Return True
						End If
					End If
				Next
			Next
		Catch ex As Exception
		End Try
		Return False
	End Function

	Public Function ConvertBack(value As Object,
								targetTypes() As Type,
								parameter As Object,
								culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
		Return Nothing
	End Function
End Class
