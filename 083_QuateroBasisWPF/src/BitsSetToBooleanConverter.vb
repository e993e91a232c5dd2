' Returns False when the integer in values(0) has a bit set at any of the one-based positions
' given by the later values, otherwise True; any error also gives True.
Option Compare Text
Imports System.Globalization
Imports System.Windows.Data


Public Class BitsSetToBooleanConverter
    Implements IMultiValueConverter
    Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        Try
            Dim i As Short
            Dim Ergebnis As Integer = CInt(values(0))

            For i = 1 To UBound(values) - 1
                ' With 5 (binary 101) and position 3, 2^2 = 4 is set, so the result is False; the
                ' loop ends at UBound - 1, so the last element of values is never tested.
                If (Ergebnis And 2 ^ (values(i) - 1)) = 2 ^ (values(i) - 1) Then
                    Return False
                End If
            Next

        Catch ex As Exception
        End Try

        Return True

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Return Nothing

    End Function

End Class
