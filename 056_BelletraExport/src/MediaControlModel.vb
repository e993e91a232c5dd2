Imports Newtonsoft.Json
Imports Quatero.Basis

''' <summary>
''' One MediaControl sale, serialized into the JSON array. Unlike LgBuch, it carries title, buyer
''' gender, country and postcode area, and a zero price is kept.
''' </summary>
Public Class MediaControlModel
    Inherits BaseVerkaufsdatenModel

    <JsonProperty("ShopID")>
    Public Property ShopID As String

    <JsonProperty("ArtVerkauf")>
    Public Overrides Property ArtVerkaufOutput As String

    Public Overrides Function LoadFromRow(row As DataRow, Art As eVerkaufArt) As Boolean
        Try
            Me.GTIN = row("ISBN") 'GTIN prüfen
            Select Case Me.GTIN.Length
                Case 8, 10, 12, 13, 14
                    ' Only 8-character GTINs starting with "A" are rejected here. Longer ones
                    ' starting with "A" pass.
                    If Me.GTIN.StartsWith("A") = True And Me.GTIN.Length = 8 Then 'Wenn der Startbuchstabe "A" ist, stoppt der Import. Dies ist der Default Wert und diese Werte kommen nur wegen Buchmessen oder Ähnlichem vor. Dies ist nicht für MediaControl geeignet.
                        Return False
                    End If
                Case Else 'Wenn GTIN nicht passt, dann für Export ungeeignet
                    Return False
            End Select

            Me.LiBraSDatum = row("Datum")
            Me.Menge = row("Menge")
            Me.Artikelbezeichnung1 = row("Titel")
            Me.Artikelbezeichnung2 = row("Matchcode")
            ArtVerkauf = Art
            'Setze ArtVerkaufOutput laut Export: (B)ar (R)echnung (G)utschein
            If ArtVerkauf = eVerkaufArt.bar Then
                ArtVerkaufOutput = "B"
            ElseIf ArtVerkauf = eVerkaufArt.Rechnung Then
                ArtVerkaufOutput = "R"
            End If
            Einzelpreis = row("VK")
            ' "herr" is tested first, so a salutation containing both words yields "M". An empty
            ' or unknown salutation yields "D".
            If row("Anrede").ToString.ToLower.Contains("herr") Then
                GeschlechtKaeufer = "M"
            ElseIf row("Anrede").ToString.ToLower.Contains("frau") Then
                GeschlechtKaeufer = "W"
            Else
                GeschlechtKaeufer = "D"
            End If
            GTIN = row("ISBN")
            Land = row("Land")
            'MediaControl braucht hier 2 Länge, Wenn lediglich "D" in Land steht (DE, CH, NL), muss dieser in die ersten oder letzten 2 verfügbaren Stellen verschoben werden.
            If Land.Length = 1 And Land = "D" Then
                Land = Variables.GlobalVar.KundeDefaultLand
            End If
            'Falls bislang keine verifizierbare Adresse gespeichert war, dann den deutschen Code einsetzen, da DE gebraucht wird und nicht D
            If Land = "D" Then
                Land = "DE"
            End If
            ' The first three characters of the trimmed postcode are kept, for example "80331"
            ' becomes "803". Shorter values stay whole.
            Postleitgebiet = Left(row("Postleitzahl").Trim, 3)
            ShopID = Variables.GlobalVar.mediacontrol_ShopID
            Warengruppe = row("Warengruppe")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Not used by the JSON export, which serializes the objects directly.
    ''' </summary>
    Public Overrides Function getLine() As String
        Return ""
    End Function
End Class
