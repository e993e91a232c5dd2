' Maps a Windows Forms FontStyle value to a WPF FontStyle for one-way bindings; only the italic
' part matters here, and boldness is left to a separate weight conversion.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Public Class FormsFontStyleToWpfFontStyleConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The value goes through UtilInt.NZ before matching. Regular (0) and Bold (1) give Normal,
        ' and Italic (2) and Bold+Italic (3) give Italic; any combination with Underline or
        ' Strikeout, e.g. Italic+Underline (6), falls to Case Else and gives Normal.
        Select Case Quatero.Basis.Datentypen.UtilInt.NZ(value)
            Case System.Drawing.FontStyle.Regular : Return FontStyles.Normal
            Case System.Drawing.FontStyle.Bold : Return FontStyles.Normal
            Case System.Drawing.FontStyle.Italic : Return FontStyles.Italic
            Case System.Drawing.FontStyle.Bold + System.Drawing.FontStyle.Italic : Return FontStyles.Italic
            Case Else
                Return FontStyles.Normal
        End Select
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
