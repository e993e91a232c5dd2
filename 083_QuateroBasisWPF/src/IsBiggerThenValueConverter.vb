' Turns a greater-than test between the bound value and the converter parameter into a Boolean for
' one-way bindings; Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Public Class IsBiggerThenValueConverter
    Implements IValueConverter
    ''' <summary>
    ''' The comparison is late-bound: with a number and a numeric string, e.g. value 5 and parameter
    ''' "3" from XAML, the string is converted and 5 &gt; 3 gives True. A failed comparison shows a
    ''' message box and yields False.
    ''' </summary>
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Try
            If (value > parameter) Then Return True Else Return False
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
