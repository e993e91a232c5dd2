' Maps a Windows Forms FontStyle value to a WPF FontWeight for one-way bindings; only the bold
' part matters here, and italics are left to a separate style conversion.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Public Class FormsFontStyleToWpfFontWeightConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The value goes through UtilInt.NZ before matching. Bold (1) and Bold+Italic (3) give
        ' Bold, and Regular (0) and Italic (2) give Normal; any combination with Underline or
        ' Strikeout, e.g. Bold+Underline (5), falls to Case Else and gives Normal.
        Select Case Quatero.Basis.Datentypen.UtilInt.NZ(value)
            Case System.Drawing.FontStyle.Regular : Return FontWeights.Normal
            Case System.Drawing.FontStyle.Bold : Return FontWeights.Bold
            Case System.Drawing.FontStyle.Italic : Return FontWeights.Normal
            Case System.Drawing.FontStyle.Bold + System.Drawing.FontStyle.Italic : Return FontWeights.Bold
            Case Else
                Return FontWeights.Normal
        End Select
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
