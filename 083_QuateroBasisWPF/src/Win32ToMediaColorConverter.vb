' Converts between a Win32 integer color and a WPF Color in both directions by going through
' System.Drawing.Color and ColorTranslator. A bound value that cannot be read as an integer, or a
' default Color on the way back, falls back to 16777215.
Imports Quatero.Basis.Datentypen
Imports System.Windows.Data
Imports System.Windows.Media

Public Class Win32ToMediaColorConverter
	Implements IValueConverter

	Function Convert(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
		Dim sysDrawingColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromWin32(UtilInt.Convert(value, 16777215))
		' Copies the channels one by one into a WPF Color, because System.Drawing.Color and
		' System.Windows.Media.Color are separate types.
		Return Color.FromArgb(sysDrawingColor.A, sysDrawingColor.R, sysDrawingColor.G, sysDrawingColor.B)
	End Function

	Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
		Dim mediaColor As Color = value
		' A Nothing value becomes the default Color, so it takes this fallback as well.
		If mediaColor = Nothing Then Return 16777215
		Dim drawingColor = System.Drawing.Color.FromArgb(mediaColor.A, mediaColor.R, mediaColor.G, mediaColor.B)
		' ToWin32 keeps only red, green and blue, so any alpha value is lost.
		Return System.Drawing.ColorTranslator.ToWin32(drawingColor)
	End Function
End Class
