' Computes a relative change for a multi-binding: values(0) divided by values(1), minus one, so
' 120 and 100 give 0.2; ConvertBack returns Nothing.
Option Compare Text
Imports System.Globalization
Imports System.Windows.Data

'Calculation Div(value(0) / value(1) ) - 1

Public Class BerechnungDIVToDoubleConverter
    Implements IMultiValueConverter
    'Calculation Div(value(0) / value(1) ) - 1
    Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        Try

            ' A zero divisor returns 0 at once; a value that cannot be compared or divided throws
            ' into the empty Catch, which also ends in 0.
            If values(1) = 0 Then
                Return 0
            End If

            If IsNumeric(values(0)) AndAlso IsNumeric(values(1)) Then
                Return values(0) / values(1) - 1
            End If

        Catch ex As Exception
        End Try

        Return 0
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Return Nothing

    End Function

End Class
