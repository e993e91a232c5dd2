' Maps a bound Boolean to Visibility: True shows the element and anything else collapses it, so it
' takes no layout space; ConvertBack returns Nothing.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class BooleanToVisibilityConverter
    'Transform a boolean to a Visibility
    Implements IValueConverter

    Public Function Convert(
        ByVal value As Object,
        ByVal targetType As Type,
        ByVal parameter As Object,
        ByVal culture As CultureInfo) _
        As Object Implements IValueConverter.Convert

        ' Any nonzero number counts as True here, and Nothing converts to False, giving Collapsed.
        If CBool(value) = True Then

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
