' One-way value converter that shows an element only when the bound value converts to False and
' collapses it otherwise; ConvertBack returns Nothing.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data


Public Class BooleanFalseToVisibilityConverter
    'Transform a boolean not value to a visibility one
    Implements IValueConverter

    Public Function Convert(
        ByVal value As Object,
        ByVal targetType As Type,
        ByVal parameter As Object,
        ByVal culture As CultureInfo) _
        As Object Implements IValueConverter.Convert

        ' CBool follows VB rules: 0, "False" and Nothing count as False and give Visible, while
        ' text such as "abc" throws.
        If CBool(value) = False Then

            Return Visibility.Visible
        Else

            Return Visibility.Collapsed
        End If

    End Function

    Public Function ConvertBack(
        ByVal value As Object,
        ByVal targetType As Type,
        ByVal parameter As Object,
        ByVal culture As CultureInfo) _
        As Object Implements IValueConverter.ConvertBack

        Return Nothing


    End Function
End Class
