' Joins the text of all bound values of a multi-binding without a separator, so "A", 5 and "B"
' give "A5B"; ConvertBack returns Nothing.
Imports System.Globalization
Imports System.Windows.Data

Public Class BindingsToStringConverter
    Implements IMultiValueConverter

    Public Function Convert(ByVal values() As Object, ByVal targetType As Type,
              ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements _
              IMultiValueConverter.Convert
        Dim strErgebnis As String = ""
        Dim strText As String = ""

        For Each dbText In values

            Try

                strText = ""
                ' A value that CStr cannot convert throws before the append, so it is simply left
                ' out and the loop goes on with the next value.
                strText = CStr(dbText)
                strErgebnis = strErgebnis + strText

            Catch ex As Exception
            End Try
        Next

        Return strErgebnis
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type,
      ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements _
      IMultiValueConverter.ConvertBack
        Return Nothing
    End Function

End Class
