' Reports whether a bound text is RTF by delegating the check to UtilString.IsRTFText; ConvertBack
' returns Nothing, so the binding is one-way.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen

Public Class IsRTFTextToBooleanConverter
    Implements IValueConverter
    Private objColH As Collection

    Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Try
            ' Nothing and the empty string short-circuit to False without calling the check, and
            ' any exception in the comparison or the check also ends in False.
            If value IsNot Nothing Then
                If value <> "" Then
                    Return UtilString.IsRTFText(value)
                End If
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
End Class
