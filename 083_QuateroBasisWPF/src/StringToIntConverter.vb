Option Compare Text

Imports System.Globalization, System.Windows.Data
Imports Quatero.Basis.Datentypen

Public Class StringToIntConverter
	Implements IValueConverter

	''' <summary>
	''' Non-null values pass through unchanged and are not formatted; Nothing shows as 0.
	''' </summary>
	Public Function Convert(value As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IValueConverter.Convert
		Try
			If value IsNot Nothing Then Return value
		Catch ex As Exception
		End Try
		Return 0
	End Function

	Public Function ConvertBack(value As Object,
								targetType As Type,
								parameter As Object,
								culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		' Missing or empty text gives 0. The parameter text is removed before the number
		' check, so "12 Stk" with " Stk" gives 12. Non-numeric text also gives 0.
		Dim value_string As String = UtilString.Convert(value)
		Dim remove_string As String = UtilString.Convert(parameter)

		If value_string Is Nothing OrElse value_string = "" Then Return 0

		'The parameter is a string which should removed first from the value-string
		If remove_string <> "" Then value_string = value_string.Replace(remove_string, "")

		'Then we can check whether it is a number
		If IsNumeric(value_string) Then Return CInt(value_string)

		Return 0
	End Function
End Class
