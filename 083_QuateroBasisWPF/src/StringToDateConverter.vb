' Passes a date to the view unchanged and, on the way back to the source, parses the edited text
' into a date.
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen

Public Class StringToDateConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Try
            If value IsNot Nothing Then
                Return value
            Else
                Return Nothing
            End If
        Catch ex As Exception
        End Try
        Return 0
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' A cleared field becomes 31 December 1899 instead of Nothing. Other text is parsed by
        ' UtilString.FormatAsDate with today as the reference date, and if that throws, the raw
        ' input goes back to the source unchanged.
        If value Is Nothing Then
            Return #12/31/1899#
        Else
            Try
                Return UtilString.FormatAsDate(value, Date.Today, True, False)
            Catch ex As Exception
                Return value
            End Try
        End If
    End Function
End Class
