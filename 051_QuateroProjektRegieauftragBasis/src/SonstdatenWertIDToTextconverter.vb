' Turns a numeric entry ID into a display text for a one-way WPF binding.
Option Compare Text

Imports System.Windows.Data

Public Class SonstDatenWertIDToTextConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' IDs 1 to 6 have texts; any other value, including Nothing, gives an empty string, and
        ' the order of the cases does not matter because each value appears once.
        Select Case value
            Case 1
                Return "MO - Artikel entfernt"
            Case 2
                Return "MO - Menge geändert"
            Case 5
                Return "MO - Artikel ohne EK"
            Case 3
                Return "MO - Artikeltext geändert"
            Case 4
                Return "MO - Pakettext geändert"
            Case 6
                Return "MO - Verarb.Info"
            Case Else
                Return ""
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' Bindings that use this converter must not write back to the source.
        Throw New NotImplementedException
    End Function
End Class
