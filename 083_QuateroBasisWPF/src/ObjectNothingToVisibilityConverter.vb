' Shows an element only while the bound value is Nothing, e.g. a placeholder that vanishes once
' something is bound.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class ObjectNothingToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' Only Nothing counts as empty; an empty string or DBNull.Value is a value and gives
        ' Collapsed. Collapsed also gives up the element's layout space, unlike Hidden.
        If value Is Nothing Then
            Return System.Windows.Visibility.Visible
        Else
            Return System.Windows.Visibility.Collapsed
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
