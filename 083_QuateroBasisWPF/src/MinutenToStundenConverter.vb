' Shows a minute count as hours and turns edited hours back into minutes.
Imports System.Globalization
Imports System.Windows.Data

Public Class MinutenToStundenConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The division is late-bound, so numeric strings work too: 90 gives 1.5, and ConvertBack
        ' turns 1.5 back into 90.
        Return value / 60
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return value * 60
    End Function
End Class
