' Passes numbers to the view and parses edited text back into a Double; input that is not numeric
' is evaluated as a formula through clsFormelParser.
Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Public Class StringToDoubleConverter
    Implements IValueConverter
    Private objColH As Collection
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Try
            ' Nothing is shown as 0, and any other value passes unchanged.
            If value IsNot Nothing Then
                Return value
            End If
        Catch ex As Exception
        End Try
        Return 0
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        If value Is Nothing OrElse value = "" Then
            Return 0
        ElseIf IsNumeric(value) Then
            ' When both separators are present, CDbl parses with the current culture, e.g.
            ' "1.234,5" under a German culture gives 1234.5. Otherwise "," becomes "." and Val
            ' reads the text independently of culture, so "2,5" and "2.5" both give 2.5, while
            ' "1.000" gives 1.
            If InStr(CType(value, String), ".") > 0 AndAlso InStr(CType(value, String), ",") > 0 Then
                Return CDbl(value)
            Else
                Return CDbl(Val(Replace(CType(value, String), ",", ".")))
            End If
        Else
            ' If the parser throws, the original text is returned, so the source receives a string
            ' instead of a number.
            Dim objFP As New clsFormelParser
            Try
                Dim strFormel As String = CStr(objFP.EvalFormel(value))
                Return CDbl(Val(Replace(strFormel, ",", ".")))
            Catch ex As Exception
                Return value
            End Try
        End If

    End Function
End Class
