' Shows an element only when its bound value is set, mapping Nothing to Collapsed and anything
' else to Visible; the reverse conversion throws, so the binding can only run from source to
' target.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class ObjectToVisibilityConverter
	Implements IValueConverter 'convert a objects null state to visibility

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
		' Collapsed gives up the element's layout space, unlike Hidden, so surrounding content
		' closes the gap.
		If value Is Nothing Then Return Visibility.Collapsed
		Return Visibility.Visible
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		Throw New NotImplementedException()
	End Function
End Class
