' Supplies the address-tree presets: the display template for tree entries, their default font,
' and a guard on the stored font sizes. The template is read from the preset store under the key
' AdrBaumText_1 and falls back to a bracketed placeholder pattern. The per-address overload loads
' the matching Adressen row and lets Platzhalter fill the template's placeholders from that row.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben


Public Class AdrGlobaleVorgaben

    Public Shared Function GetVorgabeAdressBaumTextDefaultValue() As String
        Return "[Nummer] [SuchName] [Ort]"
    End Function

    Public Shared Function GetVorgabeAdressBaumText() As String
        Dim str = VorgabeStr.GetVorgabewert("AdrBaumText_1", GetVorgabeAdressBaumTextDefaultValue())

        Return str
    End Function

    Public Shared Function GetVorgabeAdressBaumFontDefaultValue() As Font
        Return New Font("Microsoft Sans Serif", 9, FontStyle.Regular, GraphicsUnit.Point)
    End Function

    ''' <summary>
    ''' Either registry font size above 50 is reset to the default font's 9 point size. A missing
    ''' setting reads as 0 and is left as it is.
    ''' </summary>
    Public Shared Sub CheckAdressenFontSizes()
        Dim Size1 = CSng(RegistryDouble.GetSetting(RegistrySection.ProgrammSection, "AdrBaumSchriftSize", 0))
        Dim Size2 = CSng(RegistryDouble.GetSetting(RegistrySection.ProgrammSection, "AdrInfoTextSchriftSize", 0))

        If Size1 > 50 Then
            RegistryDouble.SaveSetting(RegistrySection.ProgrammSection, "AdrBaumSchriftSize", GetVorgabeAdressBaumFontDefaultValue.Size)
        End If
        If Size2 > 50 Then
            RegistryDouble.SaveSetting(RegistrySection.ProgrammSection, "AdrInfoTextSchriftSize", GetVorgabeAdressBaumFontDefaultValue.Size)
        End If
    End Sub

    Public Shared Function GetVorgabeAdressBaumText(nAdr As Adresse) As String
        ' An address whose number is zero or negative cannot match a row, so the database is not
        ' queried.
        If nAdr Is Nothing OrElse nAdr.Nummer <= 0 Then Return ""

        Dim dTb = AdrConnect.SqlConnector.GetData("SELECT * FROM Adressen WHERE Gruppe=" & CInt(nAdr.Gruppe) & " AND Nummer=" & nAdr.Nummer)
        If dTb Is Nothing OrElse Not dTb.Rows.Count > 0 Then Return ""

        ' If the template is empty, the result is an empty string even when the address row
        ' exists.
        Dim Vorgabe = GetVorgabeAdressBaumText()
        If Not UtilString.IsStringLeer(Vorgabe) Then
            Dim aPlatzhalter As New Platzhalter(dTb)
            Vorgabe = aPlatzhalter.PlatzhalterErsetzen(Vorgabe)
            'Entfernt die Zeilenumbrüche aus dem Text und ersetzt diese durch Leerzeichen
            Vorgabe = Vorgabe.Replace(vbNewLine, " ")
            Return Vorgabe
        Else
            Return ""
        End If
    End Function

End Class
