' Returns the runtime Type of the bound object so a container or template can be chosen by type.
' Nothing gives Nothing, and the reverse conversion throws.
Imports System.Globalization
Imports System.Windows.Data

Public Class TypeOfConverter
	Implements IValueConverter 'get type of object for container-selection

	Public Function Convert(value As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IValueConverter.Convert
		If value Is Nothing Then Return Nothing
		' GetType returns the exact runtime type, not a base class, so a subclass instance gives a
		' different result than its parent.
		Return value.GetType()
	End Function

	Public Function ConvertBack(value As Object,
								targetType As Type,
								parameter As Object,
								culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		Throw New NotImplementedException()
	End Function
End Class
