Imports System
Imports System.Diagnostics
Imports System.Globalization
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' makes possible to use Color instead of Brush in Binding
''' </summary>
Public Class ColorToBrushConverter
    Implements IValueConverter

#Region "Implementation of IValueConverter"

    ''' <summary>
    ''' Converts a Color to a SolidColorBrush
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Try
            ' Only a boxed Color gets through. Any other type throws, is written to debug output,
            ' and falls through to the value at the end.
            Dim col = DirectCast(value, Color)
            Return New SolidColorBrush(col)
        Catch e As Exception
            Debug.Print("Quatero.Basis.Wpft.ColorToBrushConverter ConvertError: " & e.Message)
        End Try

        Return New Color()
    End Function

    ''' <summary>
    ''' Converts a SolidColorBrush to a Color
    ''' </summary>
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Try
            ' Only a SolidColorBrush yields its colour. Other brushes and Nothing fall through to
            ' the default at the end.
            Dim brush = TryCast(value, SolidColorBrush)
            If brush IsNot Nothing Then
                Return brush.Color
            End If
        Catch e As Exception
            Debug.Print("Quatero.Basis.Wpft.ColorToBrushConverter ConvertBackError: " & e.Message)
        End Try

        Return New SolidColorBrush(New Color())
    End Function

#End Region
End Class
