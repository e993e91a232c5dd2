''' <summary>
''' Encryption of the values that the program stores: the registration values and the passwords
''' of the supplier accesses in the settings file. Numericbased turns each character into a
''' five-digit group (character code shifted by a key that runs with the position).
''' </summary>
Public Class clsCrypt

    Private Const Schluessel As String = "GALRIVIK"

    Public Function CryptNumericbased(ByVal text As String) As String
        If text Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To text.Length - 1
            Dim wert As Integer = AscW(text(i)) + AscW(Schluessel(i Mod Schluessel.Length)) + i
            sb.Append(wert.ToString("00000"))
        Next
        Return sb.ToString
    End Function

    ''' <summary>The text back; a value that is no such group string comes back unchanged.</summary>
    Public Function DeCryptNumericbased(ByVal text As String) As String
        If text Is Nothing OrElse text.Length Mod 5 <> 0 OrElse Not text.All(AddressOf Char.IsDigit) Then Return If(text, "")
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To text.Length \ 5 - 1
            Dim wert As Integer = CInt(text.Substring(i * 5, 5)) - AscW(Schluessel(i Mod Schluessel.Length)) - i
            If wert < 0 OrElse wert > &HFFFF Then Return text
            sb.Append(ChrW(wert))
        Next
        Return sb.ToString
    End Function

    ''' <summary>Encrypts (before saving) or decrypts (after loading) the password of every supplier access of the settings.</summary>
    Public Function CryptPasswords(ByVal grunddaten As clsGrunddaten, ByVal art As CryptArt) As clsGrunddaten
        For Each prop As Reflection.PropertyInfo In GetType(clsGrunddaten).GetProperties()
            If Not GetType(clsBaseZugang).IsAssignableFrom(prop.PropertyType) OrElse prop.GetIndexParameters().Length > 0 Then Continue For
            Dim zugang As clsBaseZugang = CType(prop.GetValue(grunddaten, Nothing), clsBaseZugang)
            If zugang Is Nothing OrElse String.IsNullOrEmpty(zugang.propPassword) Then Continue For
            zugang.propPassword = If(art = CryptArt.Encrypt, CryptNumericbased(zugang.propPassword), DeCryptNumericbased(zugang.propPassword))
        Next
        Return grunddaten
    End Function

End Class
