Imports System
Imports System.Globalization
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' Converts Strings into a Font Family
''' </summary>
Public Class StringToFontFamilyConverter
    Implements IValueConverter

    ''' <summary>
    ''' represents the Default Font Family to be used in case of empty or unknown Paths
    ''' </summary>
    Const DEFAULT_FONT_FAMILY As String = "Microsoft Sans Serif"

#Region "Implementation of IValueConverter"

    ''' <summary>
    ''' Converts a FontFamily String to Real Font family
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' CStr turns non-string values into text and leaves Nothing as Nothing.
        Dim str As String = CStr(value)
        ' Nothing, an empty string or whitespace falls back to Microsoft Sans Serif.
        If str Is Nothing OrElse String.IsNullOrWhiteSpace(str) Then
            Return New FontFamily(DEFAULT_FONT_FAMILY)
        End If
        Try
            Dim font As New FontFamily(str)
            Return font
        Catch e As Exception
            ' A name that FontFamily rejects also gets the default font.
            Return New FontFamily(DEFAULT_FONT_FAMILY)
        End Try
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function

#End Region
End Class
