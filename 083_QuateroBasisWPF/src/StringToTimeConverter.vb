' Passes the bound time value through unchanged for display. On the way back, it turns typed text
' into a time value with FormatAsDate, taking the current date and time as reference. Empty text
' gives Nothing, and text that cannot be formatted is written back as typed.
Option Compare Text

Imports Quatero.Basis.Datentypen.UtilString
Imports System.Globalization, System.Windows.Data

Public Class StringToTimeConverter
	Implements IValueConverter

	Public Function Convert(value As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IValueConverter.Convert
		Try
			If value IsNot Nothing Then Return value
			Return Nothing
		Catch ex As Exception
		End Try
		Return 0

	End Function

	Public Function ConvertBack(value As Object,
								targetType As Type,
								parameter As Object,
								culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		' OrElse stops at Nothing before the string comparison. Under Option Compare Text, ""
		' matches only an empty string.
		If value Is Nothing OrElse value = "" Then Return Nothing
		Try
			Return FormatAsDate(value, DateTime.Now, False, True)
		Catch ex As Exception
			' Returns the raw input, so a failed parse reaches the source unchanged instead of
			' raising an error.
			Return value
		End Try
	End Function
End Class
