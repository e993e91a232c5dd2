Imports System
Imports System.Globalization
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen

''' <summary>
''' Converts Strings into a Font Family size (double)
''' </summary>
Public Class StringToFontSizeDoubleConverter
    Implements IValueConverter

#Region "Implementation of IValueConverter"

    ''' <summary>
    ''' Converts a FontSize from String to double Value
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Nothing gives the default size of 10.
        Dim strSize As String = CStr(value)
        If strSize Is Nothing Then
            Return 10
        End If

        ' Dots become commas, so "10.5" reaches UtilDouble.NZ as "10,5". If it cannot be read,
        ' the result falls back to 10.
        strSize = strSize.Replace(".", ",")
        Return UtilDouble.NZ(strSize, 10)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function

#End Region
End Class
