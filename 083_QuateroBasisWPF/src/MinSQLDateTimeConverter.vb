' Keeps dates within the range of SQL Server's datetime type, whose earliest value is 1 January
' 1753, for values written back to the source.
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen

Public Class MinSQLDateTimeConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' UtilDate.Convert receives "01.01.1753" as its second argument.
        Return UtilDate.Convert(value, "01.01.1753")
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Dim dtmDat As Date = UtilDate.Convert(value)
        Dim dtmMin As Date = "01.01.1753"
        ' Example: a value that converts to 15.03.1700 is returned as 01.01.1753, and later dates
        ' pass unchanged.
        If dtmDat < dtmMin Then dtmDat = dtmMin
        Return dtmDat
    End Function
End Class
