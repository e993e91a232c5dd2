' One-way value converter that flips a bound Boolean; ConvertBack does no reverse conversion and
' returns Nothing.
Imports System.Globalization
Imports System.Windows.Data


Public Class ChangeBooleanConverter
    'Converter for change complete boolean
    Implements IValueConverter

    ''' <summary>
    ''' Converts the Boolean value to its opposite value
    ''' </summary>
    Public Function Convert(
        ByVal value As Object,
        ByVal targetType As Type,
        ByVal parameter As Object,
        ByVal culture As CultureInfo) _
        As Object Implements IValueConverter.Convert

        ' The value goes through CBool first, so 1 or "True" gives False, while 0, "False" or
        ' Nothing gives True.
        If CBool(value) = True Then

            Return False
        Else

            Return True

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
