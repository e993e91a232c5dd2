' Multiplies every bound value of a multi-binding and returns the product as a Double, or 0 when a
' conversion fails.
Imports System.Globalization
Imports System.Windows.Data

Public Class BerechnungMultConverter
    Implements IMultiValueConverter
    'Value(0) * value(1) * ... 
    Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        Try
            Dim i As Short
            Dim Ergebnis As Double = CDbl(values(0))

            ' UBound covers each index after the first, so 2, 3 and 4 give 24 and a single value
            ' returns itself; a non-numeric factor or an empty array throws into the Catch.
            For i = 1 To UBound(values)
                Ergebnis = Ergebnis * values(i)
            Next

            Return Ergebnis

        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type,
                                ByVal parameter As Object,
                                ByVal culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Return Nothing
    End Function

End Class
