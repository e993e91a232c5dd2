' Returns True unless some pair of values differs in type or value and that pair does not also
' match the parameter. Strings compare case-insensitively under Option Compare Text. For example,
' with values ("a", "b") and parameter "x", "a" <> "x" holds, so the result is False.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Public Class VergleichAufGleichBooleanConverterMitParameter
	Implements IMultiValueConverter 'Equals-Vergleich von zwei oder mehreren Parametern

	Public Function Convert(values() As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Try
			For index0 As Int16 = 0 To UBound(values)
				For Index As Int16 = index0 + 1 To UBound(values)
					If values(index0).[GetType]() <> values(Index).[GetType]() OrElse values(index0) <> values(Index) Then
						' Or evaluates both sides. When the parameter is Nothing, only the second
						' member of the pair is compared with it.
						If (Not parameter Is Nothing AndAlso values(index0) <> parameter) Or values(Index) <> parameter Then
							Diagnostics.Debug.Print("Aufruf VergleichAufGleichBooleanConverter liefert false")
							Return False
						End If
					End If
				Next
			Next
		Catch ex As Exception
		End Try
		Return True
	End Function

	Public Function ConvertBack(value As Object,
								targetTypes() As Type,
								parameter As Object,
								culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
		Return Nothing
	End Function
End Class
