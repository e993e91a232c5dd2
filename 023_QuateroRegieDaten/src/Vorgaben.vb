' Loads the settings for the Regie module into one object and writes changes back. The constructor
' calls VorgabenLesen, which fills the public properties from two sources: the
' Quatero.Basis.Vorgaben value classes (VorgabeStr, VorgabeInt, VorgabeBool, VorgabeDouble) and
' registry wrappers, mostly for the Lokal_Lokal section. Each read passes a default value. Some
' values go through helper methods: GetRegieSetting builds REGIE_-prefixed keys, GetFirmenDaten
' builds FIRMA_-prefixed keys, and GetTextFromDB looks up texts by the text numbers read earlier
' in the same pass. Writes go through VorgabenSchreiben, and a few property setters call it, so
' assigning those properties saves the value at once, even while VorgabenLesen is still loading.
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen.UtilString

Public Class Vorgaben

    ''' <summary>
    ''' The numeric values of these members are the Kennung values that GetTextFromDB searches for.
    ''' Vortext is 1, and the later members count up from it, so Schlusstext is 2 and Zahltext is 3.
    ''' </summary>
    Public Enum TextArt

        Vortext = 1
        Schlusstext
        Zahltext

    End Enum

    ''' <summary>
    ''' Gibt den Text aus der Tabelle VorSchlussText des entsprechenden Typs mit der Nummer zurück
    ''' </summary>
    ''' <param name="art">Art des Textes</param>
    ''' <param name="TextNummer">Nummer im Text</param>
    Public Function GetTextFromDB(ByVal art As TextArt, ByVal TextNummer As String) As String

        ' Looks up the Text column of the one VorSchlussText row that matches the enum value and
        ' the text number. The number is quoted as a SQL string literal, and every single quote
        ' inside it is doubled first. For example, art = Schlusstext and TextNummer "5" build the
        ' filter Kennung=2 AND Nummer='5'. An input of 5'a becomes '5''a', so the quote cannot end
        ' the literal early.
        Return RegieAuftrag.SqlConnector.DLookUp("Text", "VorSchlussText", "Kennung=" & CInt(art) & " AND Nummer='" & Replace(TextNummer, "'", "''") & "'")

    End Function

    ''' <summary>
    ''' Lesen von Vorgaben, die sich auf die Regie beziehen
    ''' </summary>
    ''' <param name="Setting">Name der Vorgabe</param>
    ''' <param name="Art">Regie-Art</param>
    ''' <returns>Wert aus Registry oder Datenbank als Object</returns>
    Public Function GetRegieSetting(ByVal Setting As String, Optional ByVal Art As Long = 1) As Object

        ' Gewerk and Sachbearbeiter are read through this wrapper from the Benutzer registry
        ' section, not from the Vorgabe store.
        Dim reg1 As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Benutzer)
        Dim reg2 As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim reg3 As New Quatero.Basis.Registry.RegistryBool(Quatero.Basis.Registry.RegistrySection.Benutzer)
        Dim reg4 As New Quatero.Basis.Registry.RegistryBool(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim REg5 As New Quatero.Basis.Registry.RegistryInt(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim REg6 As New Quatero.Basis.Registry.RegistryDouble(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)

        ' Both sides are upper-cased, so matching ignores case. For example, VorgabenLesen passes
        ' "LohnEk", which matches the "LohnEK" case because both become "LOHNEK".
        Select Case Setting.ToUpper()
            Case "Gewerk".ToUpper()
                ' The key is "REGIE_" plus the setting name as passed. The result is cut to at
                ' most 20 characters, so a stored 25-character trade name comes back as its first
                ' 20. A missing value becomes "".
                Return Left(NZ(reg1.GetSetting("REGIE_" & Setting, "")), 20)

            Case "Sachbearbeiter".ToUpper
                ' Works like Gewerk, but keeps up to 30 characters.
                Return Left(NZ(reg1.GetSetting("REGIE_" & Setting, "")), 30)

            Case "AktBenutzerAlsSachbearbeiter".ToUpper
                ' Reads the fixed key REGIE_ProgBenutzerAlsSachb rather than "REGIE_" plus the
                ' setting name. If the value is missing, the result is False.
                Return Quatero.Basis.Datentypen.UtilBool.NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("REGIE_" & "ProgBenutzerAlsSachb", False))

            Case "PDFAutomHyperlink".ToUpper
                ' The default is -1 both in the read and in the NZ fallback. When VorgabenLesen
                ' assigns this to the Boolean property PDFAutomHyperlink, any nonzero value, -1
                ' included, becomes True.
                Return Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("REGIE_" & Setting, -1), "-1")

            Case "BetreffText".ToUpper, "Schlußtext".ToUpper, "ZahlBedingung".ToUpper
                ' These three text-number settings are kept per Regie type. The key holds the type
                ' number: Art = 1 with "BetreffText" gives REGIE_1_BetreffText. Str puts a leading
                ' space before a positive number, and Trim removes it.
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("REGIE_" & Trim(Str(Art)) & "_" & Setting), "")

            Case "Fahrtzone".ToUpper, "ZahlungZiel".ToUpper, "SkontoZiel".ToUpper, "DefaultZUGFeRD_Variante".ToUpper
                ' Integer settings in this group fall back to 0 when no value is stored.
                Return Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("REGIE_" & Setting, 0), 0)

            Case "LohnEK".ToUpper, "SkontoSatz".ToUpper
                ' Floating-point settings fall back to 0.0. This is the path used by LohnEk.
                Return Quatero.Basis.Datentypen.UtilDouble.NZ(Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("REGIE_" & Setting, 0.0#), 0)

            Case Else
                ' Any other name, such as the GegenKonto names, is read as a string under "REGIE_"
                ' plus the name as passed, with "" as the fallback.
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("REGIE_" & Setting, ""), "")

        End Select

    End Function

    ''' <summary>
    ''' Returns one company field from the Vorgabe store under "FIRMA_" plus the field name. Unlike
    ''' GetRegieSetting, the Select compares case-sensitively, so "bez1" does not match "Bez1".
    ''' </summary>
    Private Function GetFirmenDaten(ByVal Feld As String) As String

        Select Case Feld

            Case "Bez1"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "Bez2"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "Name"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "Straße"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "PLZ"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "Ort"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "Telefon"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "Fax"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "eMail"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

            Case "ILN"
                Return NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_" & Feld), "")

        End Select

        ' Reached only when no Case matched, because every Case returns. The user sees a message
        ' box and gets an empty string.
        MsgBox("Ungültiges Firmenfeld abgerufen")
        Return ""

    End Function

    ''' <summary>
    ''' Saves one setting. DatenFormat chooses the conversion and the typed store. LokalerWert
    ''' chooses the store: True writes to the registry section Lokal_Lokal, and False, the default,
    ''' writes through the Vorgabe classes.
    ''' </summary>
    Public Sub VorgabenSchreiben(ByVal Key As String, ByVal Value As Object, ByVal DatenFormat As String, _
                                 Optional ByVal LokalerWert As Boolean = False)

        Dim regs As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim regb As New Quatero.Basis.Registry.RegistryBool(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim regi As New Quatero.Basis.Registry.RegistryInt(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim regd As New Quatero.Basis.Registry.RegistryDouble(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim strVal As String
        Dim intVAl As Integer
        Dim DblVAl As Double
        Dim boolVal As Boolean

        Dim vorg_i As New Quatero.Basis.Vorgaben.VorgabeInt
        Dim vorg_d As New Quatero.Basis.Vorgaben.VorgabeDouble
        Dim Vorg_b As New Quatero.Basis.Vorgaben.VorgabeBool
        Dim vorg_s As New Quatero.Basis.Vorgaben.VorgabeStr

        ' The format is lower-cased first, so "String", "INT" or "Boolean" are accepted too.
        Select Case DatenFormat.ToLower

            Case "string"
                ' Value is turned into a string by NZ before saving, so a null Value is not passed
                ' to the store as it is.
                strVal = NZ(Value)
                If LokalerWert Then
                    regs.SaveSetting(Key, strVal)
                Else
                    vorg_s.SaveVorgabewert(Key, strVal)
                End If

            Case "int"
                ' Value is turned into an Integer by UtilInt.NZ, and the same pattern follows for
                ' double and boolean.
                intVAl = Quatero.Basis.Datentypen.UtilInt.NZ(Value)
                If LokalerWert Then
                    regi.SaveSetting(Key, intVAl)
                Else
                    vorg_i.SaveVorgabewert(Key, intVAl)
                End If

            Case "double"
                DblVAl = Quatero.Basis.Datentypen.UtilDouble.NZ(Value)
                If LokalerWert Then
                    regd.SaveSetting(Key, DblVAl)
                Else
                    vorg_d.SaveVorgabewert(Key, DblVAl)
                End If

            Case "boolean"
                boolVal = Quatero.Basis.Datentypen.UtilBool.NZ(Value)
                If LokalerWert Then
                    regb.SaveSetting(Key, boolVal)
                Else
                    Vorg_b.SaveVorgabewert(Key, boolVal)
                End If

            Case Else
                ' For any format not listed above, nothing is saved and only a message is shown.
                MsgBox("VorgabenSchreiben: DatenFormat nicht unterstützt:" & DatenFormat.ToLower)

        End Select

    End Sub

    ''' <summary>
    ''' Teilt den emailtext auf die 5 Felder
    ''' </summary>
    Public Sub SET_ABA_Email_Text(ByVal emailText As String)
        ' Splits the text into five 200-character blocks, because each block is stored under its
        ' own key. Characters after position 1000 are dropped. emailText must not be Nothing,
        ' because its Length is read below.
        Web_ABA_Email_Text = Left(emailText, 200)
        ' A block is filled only when the text reaches its start position. For example, a
        ' 450-character text gives block 1 = characters 1–200, block 2 = 201–400 and block 3 =
        ' 401–450, while blocks 4 and 5 become "".
        If emailText.Length > 200 Then
            Web_ABA_Email_Text_2 = NZ(Mid(emailText, 201, 200))
        Else
            Web_ABA_Email_Text_2 = ""
        End If
        If emailText.Length > 400 Then
            Web_ABA_Email_Text_3 = NZ(Mid(emailText, 401, 200))
        Else
            Web_ABA_Email_Text_3 = ""
        End If
        If emailText.Length > 600 Then
            Web_ABA_Email_Text_4 = NZ(Mid(emailText, 601, 200))
        Else
            Web_ABA_Email_Text_4 = ""
        End If
        If emailText.Length > 800 Then
            Web_ABA_Email_Text_5 = NZ(Mid(emailText, 801, 200))
        Else
            Web_ABA_Email_Text_5 = ""
        End If
        ' All five blocks are always written to the Vorgabe store, because LokalerWert keeps its
        ' default of False. This also clears blocks left over from an earlier, longer text.
        VorgabenSchreiben("Web_ABA_Email_Text", Web_ABA_Email_Text, "string")
        VorgabenSchreiben("Web_ABA_Email_Text_2", Web_ABA_Email_Text_2, "string")
        VorgabenSchreiben("Web_ABA_Email_Text_3", Web_ABA_Email_Text_3, "string")
        VorgabenSchreiben("Web_ABA_Email_Text_4", Web_ABA_Email_Text_4, "string")
        VorgabenSchreiben("Web_ABA_Email_Text_5", Web_ABA_Email_Text_5, "string")
    End Sub

    ''' <summary>
    ''' Erstellt den emailtext aus den 5 Feldern
    ''' </summary>
    Public Function GET_ABA_Email_Text() As String
        Dim t As String
        ' Joins the five blocks in order, so for any text up to 1000 characters this returns what
        ' SET_ABA_Email_Text received. NZ makes a missing block count as "".
        t = NZ(Web_ABA_Email_Text) & NZ(Web_ABA_Email_Text_2) & NZ(Web_ABA_Email_Text_3) & NZ(Web_ABA_Email_Text_4) & NZ(Web_ABA_Email_Text_5)
        Return NZ(t)
    End Function

    ''' <summary>
    ''' Liefert AW-Taktung in Abhängigkeit von Regie-Art und Arbeitszeit-Art
    ''' </summary>
    ''' <param name="Art">Regie-Art</param>
    ''' <param name="ArbeitsZeitArt">ArbeitsZeitArt (optional)</param>
    ''' <returns>Liefert Ganzzahl-Trunkierungswert der Zeiten</returns>
    Public Function Get_AW_Taktung(ByVal Art As RegieAuftrag.RegieArten, Optional ByVal ArbeitsZeitArt As Integer = 0) As Integer

        ' Only working-time types 0 and 2 have a timing value. The value depends on the document
        ' type, and the three timing fields it returns are filled by VorgabenLesen.
        If ArbeitsZeitArt = 0 Or ArbeitsZeitArt = 2 Then
            Select Case Art

                ' In einem Ausgabedokument
                Case RegieAuftrag.RegieArten.Angebot, RegieAuftrag.RegieArten.Rechnung, RegieAuftrag.RegieArten.Lieferschein, RegieAuftrag.RegieArten.Sammelrechnung, _
                     RegieAuftrag.RegieArten.Gutschrift, RegieAuftrag.RegieArten.Auftrag
                    ' All output documents in this list share the timing read from
                    ' Regie_FKT_AW_Taktung.
                    Return Me.Regie_FKT_AW_Taktung

                Case RegieAuftrag.RegieArten.Arbeitsauftrag
                    Return Me.Regie_KDA_AW_Taktung

                Case RegieAuftrag.RegieArten.Wartungsrechnung
                    Return Me.Regie_KDW_AW_Taktung

                Case Else
                    ' Any document type not named above has no timing and gives 0.
                    Return 0

            End Select
        ElseIf ArbeitsZeitArt = 1 Then
            ' Working-time type 1, and any value other than 0, 1 or 2, also gives 0.
            Return 0
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Gets the currency object for the given number and returns its WKZ text.
    ''' </summary>
    Public Function GetWaehrungBez(ByVal intWährung As Byte) As String

        Dim s1 As Quatero.Basis.Waehrung

        s1 = Quatero.Basis.Waehrung.GetWaehrung(intWährung)
        Return s1.WKZ

    End Function

    ''' <summary>
    ''' Lies DB und Registertree ein
    ''' </summary>
    Public Sub VorgabenLesen()

        ' Reads every setting into the properties. The constructor calls this method. The order
        ' matters in one place: the text numbers must be read before the GetTextFromDB lookups
        ' near the end of the method.
        Dim reg1 As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim regb As New Quatero.Basis.Registry.RegistryBool(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim regi As New Quatero.Basis.Registry.RegistryInt(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)
        Dim regd As New Quatero.Basis.Registry.RegistryDouble(Quatero.Basis.Registry.RegistrySection.Lokal_Lokal)


        ' Abrechnung
        Regie_KDA_AW_Taktung = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_KDA_AW_Taktung", 0)
        ' These three timing values are what Get_AW_Taktung returns later. Each is 0 when not
        ' configured.
        Regie_KDW_AW_Taktung = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_KDW_AW_Taktung", 0)
        Regie_FKT_AW_Taktung = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_FKT_AW_Taktung", 0)
        ABA_Online_SchnellereBearbeitung = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ABA_Online_SchnellereBearbeitung", False)
        RegieHistorieNachKunde = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("RegieHistorieNachKunde", False)

        ' Dots are replaced with commas before the numeric check and the conversion. Under a
        ' culture whose decimal separator is a comma, a stored "1.5" then converts to 1.5.
        Dim str1 As String = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Termindauer", "1").Replace(".", ",")

        ' An empty or non-numeric value leaves Termin_Dauer at 1.0. This keeps CDbl from throwing
        ' on bad input.
        If (Not IsStringLeer(str1)) AndAlso (IsNumeric(str1)) Then
            Termin_Dauer = CDbl(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Termindauer", "1").Replace(".", ","))
        Else
            Termin_Dauer = 1.0#
        End If
        Regie_IDBankverbindung = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_IDBankverbindung", 0)
        Warenkorb_DokumenteNachSendenNichtLöschen = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Warenkorb_DokumenteNachSendenNichtLöschen", False)
        ZuschlagsMultiAuchFuerListe = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Artikel_ZuschlagsMultiAuchFuerListe", False)
        Warenkorb_MitAusstattungUndMessewerteSenden = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Warenkorb_MitAusstattungUndMessewerteSenden", False)
        Regie_MwstAusgabe = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_MwstAusgabe", 0)
        GetKDBemerkungInArbeitsauftragÜbernehmen = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("KDBemerkungInArbeitsauftragÜbernehmen", False)
        WA_OhneMaterial = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("WA_OhneMaterial", False)
        Regie_BeschreibungMitKontakt = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Regie_BeschreibungMitKontakt", False)
        Regie_VorgabeBeschreibung = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("RegieBeschreibungText_1"))
        SkontoSatz = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("SkontoSatz")
        ZahlungZiel = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("ZahlungZiel")
        SkontoZiel = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SkontoZiel")

        ' The text numbers fall back to 5 and are kept as strings. They select the texts loaded by
        ' GetTextFromDB further down.
        BetreffTextNr = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("REGIE_BetreffText", 5))

        SchlusstextNr = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("REGIE_Schlußtext", 5))
        ZahlBedingungNr = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("REGIE_ZahlBedingung", 5))
        ' Stored as an integer. Any nonzero value, including the default 1, means True.
        NummernAutomatischVergeben = (Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Allg_Nummern_automatisch", 1) <> 0)
        Lager_Buchungsprotokoll = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Buchungsprotokoll", 1)

        StundeZettel_EmailBetreff = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("StundeZettel_EmailBetreff", "Stundenzettel")
        StundeZettel_EmailText = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("StundeZettel_EmailText", _
            "Sehr geehrter Mitarbeiter, anbei die aktuelle Stundenzusammenfassung")
        Regie_Rabatt_Text = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Rabatt_Text", "Rabatt")
        Regie_Zuschlag_Text = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Zuschlag_Text", "Zuschlag")
        Mareon2_AutoZuAbschlag = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Mareon2_AutoZuAbschlag", False)
        ABA_AuftragVorSendenDrucken = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ABA_AuftragVorSendenDrucken", False)
        ABA_AuftragVorSendenDrucken_Anzahl = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("ABA_AuftragVorSendenDrucken_Anzahl", 1)
        ABA_ZeitInPositionenWandeln = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ABA_ZeitInPositionenWandeln", False)
        Web_ABA_ExterneBemerkungSenden = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_ExterneBemerkungSenden", "0")
        Web_ABA_ArtikelMitLangText = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_ArtikelMitLangText", "0")

        ' nicht mehr in VorgabenDB:
        Regie_AusführlichesLog = False
        Web_ABA_ZeitenInStunden = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_ZeitenInStunden", False)
        Web_ABA_Artikel_MitArtikelnummer = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_Artikel_MitArtikelnummer", False)
        ' Both path properties have setters that call VorgabenSchreiben. Assigning them here
        ' therefore writes the value just read, or ProgPfad.DatenPfad if none was stored, straight
        ' back to the Vorgabe store.
        Web_ABA_PfadServer = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_PfadServer", ProgPfad.DatenPfad)
        Web_ABA_PfadClientServer = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_PfadClientServer", ProgPfad.DatenPfad)
        ' These registry keys do not all match the property names. The addresses and texts flags
        ' are read from WEB_ABA_Note_Adressen and WEB_ABA_Note_Texte.
        WEB_ABA_Note_ArtikelLöschen = regb.GetSetting("WEB_ABA_Note_ArtikelLöschen", True)
        WEB_ABA_Note_AdressenLöschen = regb.GetSetting("WEB_ABA_Note_Adressen", True)
        WEB_ABA_Note_TexteLöschen = regb.GetSetting("WEB_ABA_Note_Texte", True)
        Web_ABA_EmailSenden = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_EmailSenden", "1")
        Web_ABA_EmailAnKunden = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_EmailAnKunden", "1")
        ' The customer e-mail text is stored in five blocks. Only the first block has a non-empty
        ' default. GET_ABA_Email_Text joins the blocks again.
        Web_ABA_Email_Text = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_Text", "Sehr geehrter Kunden," & vbCrLf & "anbei erhalten Sie den von uns ausgeführten Auftrag.")
        Web_ABA_Email_Text_2 = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_Text_2", "")
        Web_ABA_Email_Text_3 = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_Text_3", "")
        Web_ABA_Email_Text_4 = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_Text_4", "")
        Web_ABA_Email_Text_5 = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_Text_5", "")
        Web_ABA_Email_CC = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_CC", "")
        Web_ABA_Email_Betreff = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_Betreff", "Arbeitsauftrag")
        Web_ABA_Email_AbsenderName = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_AbsenderName", "")
        Web_ABA_Email_AbsenderAdresse = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Email_AbsenderAdresse", "")
        SendenSchalterinRegieFürWEBAktiv = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_SendenSchalterAktiv", "1")
        ' Stunden_Text_Aufbau and the Integer Stunden_Vorgabe further down both read the key
        ' Regie_Stunden_Vorgabe.
        Stunden_Text_Aufbau = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Stunden_Vorgabe", "1")
        Stunden_Text = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Stunden_Text", "<Rechnungstext nicht definiert>")
        SammelRechungMitArbeit = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("SammelRechungMitArbeit", False)
        SammelRechungMitBaustelle = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("SammelRechungMitBaustelle", False)
        KT_StundenImmerAmEnde = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("KT_StundenImmerAmEnde", False)
        KT_ABA_StundenRundenAuf = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("KT_ABA_StundenRundenAuf", 1)
        KT_ABA_Status_NachABA = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("KT_ABA_Status_NachABA", "berechnet")
        KT_ABA_Status_NachSammelRg = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("KT_ABA_Status_NachSammelRg", "berechnet")
        SammelRechungTextÜberCFG = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("SammelRechungTextÜberCFG", False)
        ABANachRechungÜberCFG = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ABANachRechungÜberCFG", False)
        WartungsAuftragMitLöschKZ = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("WartungsAuftragMitLöschKZ", False)
        Regie_Para35Drucken = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Regie_Para35Drucken", True)
        Regie_LohnProMinute = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("Regie_LohnProMinute", 0.0#)
        NurAngelegteMonteure = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("NurAngelegteMonteure", True)
        PreiseRunden = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Artikel_RegieRunden", False)
        TerminArt = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("TerminArt", 1)
        ' If the stored TerminArt counts as empty under UtilInt.NumLeer, it is replaced by 1.
        If Quatero.Basis.Datentypen.UtilInt.NumLeer(TerminArt) Then TerminArt = 1

        '-------- Registry lesen-------------------------------------------------------------------
        Regie_ABAStatus = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_ABAStatus", 1)

        ' These are assigned to the backing fields directly, not through the properties, so
        ' loading them does not write them back to the registry.
        m_WarenKorb_Selektion_Monteur = reg1.GetSetting("WarenKorb_Selektion_Monteur", "<undefiniert>")
        m_WarenKorb_Selektion_KST = reg1.GetSetting("WarenKorb_Selektion_KST", "<undefiniert>")
        ABA_MonteureAusGruppe = regi.GetSetting("ABA_MonteureAusGruppe", 0)
        ' Assigned through the property, so its setter saves the value just read, or 300, back to
        ' the registry under the same key.
        Warenkorb_AnzahlTageInTabelle = regi.GetSetting("KT_Warenkorb_AnzahlTageInTabelle", 300)
        KT_Warenkorb_AnzahlKopien_Druck = regi.GetSetting("KT_Warenkorb_AnzahlKopien_Druck", 0)
        Warenkorb_PollingInterval = regi.GetSetting("KT_Warenkorb_PollingInterval", 5)
        BilderDrucken = regb.GetSetting("KT_BilderDrucken", False)
        Warenkorb_EmpfangenenABA_Anhaken = regb.GetSetting("EmpfangenenABA_Anhaken", True)
        KT_GLeicherArtikelBeiKunde_Checken = regb.GetSetting("KT_GLeicherArtikelBeiKunde_Checken", False)
        KT_ABA_Ausgef_Als_Vortext = regb.GetSetting("KT_ABA_AusgefuehrtAlsVortext", False)
        KT_VorgangsArt = regi.GetSetting("KT_VorgangsArt", 1)
        Regie_ABA_Termine_Checken = regb.GetSetting("Regie_ABA_Termine_Checken", False)
        ' The default Outlook subject and location are templates with brace placeholders such as
        ' {Name1} and {Ort}. They are stored and returned as text, with the placeholders left as
        ' they are.
        ABA_Outlook_Betreff = reg1.GetSetting("ABA_Outlook_Betreff", "Neuer ABA: {Name1}, {Nummer}, Monteur: {Monteur}")
        ABA_Outlook_Ort = reg1.GetSetting("ABA_Outlook_Ort", "{Ort}")
        ' Builds the default Outlook body from lines joined by vbCrLf: notes, then the site
        ' address block, then the billing address block, each with brace placeholders.
        Dim s As String = "Notizen: {Bemerkung}" & vbCrLf
        s = s & "Baustellenadresse:" & vbCrLf & "{Name1}" & vbCrLf & "{Straße}" & vbCrLf & "{PLZ} {Ort}" & vbCrLf & "{Telefon}" & vbCrLf
        s = s & "Rechnungadresse:" & vbCrLf & "{RECH_Name1}" & vbCrLf & "{RECH_Straße}" & vbCrLf & "{RECH_PLZ} {RECH_Ort}" & vbCrLf & "{RECH_Telefon}"
        ABA_Outlook_EmailText = reg1.GetSetting("ABA_Outlook_EmailText", s)
        Offene_ABA_Checken = regb.GetSetting("Offene_ABA_Checken", False)
        Offene_Angebote_Checken = regb.GetSetting("Offene_Angebote_Checken", False)
        LeerzeilenImPaket = regb.GetSetting("LeerzeilenImPaket", False)
        ExterneBemerkungDrucken = regb.GetSetting("ExterneBemerkungDrucken", True)
        BaustelleImmerDrucken = regb.GetSetting("BaustelleImmerDrucken", False)
        LetzteAnsicht = reg1.GetSetting("LetzteAnsicht", "Tabelle")
        AllesNeuBerechnen = regb.GetSetting("AllesNeuBerechnen", True)
        RabatttextDrucken = regb.GetSetting("RabatttextDrucken", True)
        MengeAnspringen = regb.GetSetting("MengeAnspringen", True)
        VKAnspringen = regb.GetSetting("VKAnspringen", True)
        PosErhoehenFragen = regb.GetSetting("PosErhoehen", True)
        PosVermindernFragen = regb.GetSetting("PosVermindern", True)
        VorgangUnter = regb.GetSetting("VorgangUnter", False)
        BestellUnter = regb.GetSetting("BestellUnter", True)
        MitLangText = regb.GetSetting("MitLangText", False)
        Uebertraege = regb.GetSetting("Uebertraege", True)
        MultiVorgabe = regd.GetSetting("MultiVorgabe", 1.0)
        MultiListeVorgabe = regd.GetSetting("MultiListeVorgabe", 1.0)
        AnzLeerZeilen = regi.GetSetting("AnzLeerZeilen", 1)
        MengenEinheitDrucken = regb.GetSetting("MengenEinheitDrucken", False)
        TeilMitMwst = regb.GetSetting("TeilMitMwst", False)
        MengenEinheitExtraZeile = regb.GetSetting("MengenEinheitExtraZeile", False)
        LS_MitPreis = regb.GetSetting("LS_MitPreis", False)
        LangTextAn = regb.GetSetting("LangTextAn", False)
        NeuPos = regb.GetSetting("NeuPos", True)
        SammelRgMitTeilrechnung = regb.GetSetting("KT_VorgängeMitTR", False)
        ABA_Auftrag_StartButton_Muss = regb.GetSetting("ABA_Auftrag_StartButton_Muss", False)
        EmpfangenenABADrucken = regb.GetSetting("EmpfangenenABADrucken", False)

        '-------- Registry lesen und falls nötig, den Wert von der Datenbank übernehmen------
        AktBenutzerAlsSachbearbeiter = NZ(GetRegieSetting("AktBenutzerAlsSachbearbeiter"))
        ' The GegenKonto names match no special case in GetRegieSetting, so each is read as a
        ' string under "REGIE_" plus the name, for example REGIE_GegenKontoMitMwst.
        GegenKontoMitMwst = NZ(GetRegieSetting("GegenKontoMitMwst"))
        GegenKontoInclMwst = NZ(GetRegieSetting("GegenKontoInclMwst"))
        GegenKontoOhneMwst = NZ(GetRegieSetting("GegenKontoOhneMwst"))
        GegenKontoPara13b = NZ(GetRegieSetting("GegenKontoPara13b"))
        GegenKontoMitMwst_Wartung = NZ(GetRegieSetting("GegenKontoMitMwst_Wartung"))
        GegenKontoInclMwst_Wartung = NZ(GetRegieSetting("GegenKontoInclMwst_Wartung"))
        GegenKontoOhneMwst_Wartung = NZ(GetRegieSetting("GegenKontoOhneMwst_Wartung"))
        GegenKontoPara13b_Wartung = NZ(GetRegieSetting("GegenKontoPara13b_Wartung"))
        ' The result is an Object that is converted to the property's type on assignment, here
        ' Double and, on the next line, Integer.
        LohnEk = NZ(GetRegieSetting("LohnEk"))
        Fahrtzone = NZ(GetRegieSetting("Fahrtzone"))
        ' GetRegieSetting returns an Integer with a default of -1 here. Assigning it to the
        ' Boolean property makes -1 and any other nonzero value True, and only 0 False.
        PDFAutomHyperlink = NZ(GetRegieSetting("PDFAutomHyperlink"))
        Sachbearbeiter = NZ(GetRegieSetting("Sachbearbeiter"))
        Gewerk = NZ(GetRegieSetting("Gewerk"))

        ' Each text is looked up only when its number is not empty. Otherwise the text property
        ' keeps its previous value, which is Nothing for a new instance.
        If Not IsStringLeer(BetreffTextNr) Then

            BetreffText = GetTextFromDB(TextArt.Vortext, BetreffTextNr)

        End If

        If Not IsStringLeer(SchlusstextNr) Then

            Schlusstext = GetTextFromDB(TextArt.Schlusstext, SchlusstextNr)

        End If

        If Not IsStringLeer(ZahlBedingungNr) Then

            ZahlText = GetTextFromDB(TextArt.Zahltext, ZahlBedingungNr)

        End If

        MultiVorgabe = regd.GetSetting("MultiVorgabe", 1.0)
        PosWahlfrei = regb.GetSetting("PosWahlfrei", False)
        DruckVorlage = regi.GetSetting("DruckVorlage", 1)

        ' Each call reads FIRMA_ plus the field name. All ten names used here match a Case in
        ' GetFirmenDaten, so none of them triggers its error message.
        Firma_Bez1 = GetFirmenDaten("Bez1")
        Firma_Bez2 = GetFirmenDaten("Bez2")
        Firma_Name = GetFirmenDaten("Name")
        Firma_Straße = GetFirmenDaten("Straße")
        Firma_PLZ = GetFirmenDaten("PLZ")
        Firma_Ort = GetFirmenDaten("Ort")
        Firma_Telefon = GetFirmenDaten("Telefon")
        Firma_Fax = GetFirmenDaten("Fax")
        Firma_eMail = GetFirmenDaten("eMail")
        Firma_ILN = GetFirmenDaten("ILN")

        Web_ABA_ZeitenProMonteur = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_ZeitenProMonteur"), False)
        Web_ABA_TexteNurBeiNeuenArtikeln = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_TexteNurBeiNeuenArtikeln"), True)
        KundenRabatt = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Regie_Kundenrabatt"), True)
        Para35aTextDrucken = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Regie_Para35Drucken"), True)
        Lagerbuchen = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Lagerbuchen"), True)
        Warenkorb_LogoDatei = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Warenkorb_LogoDatei"), "")
        Warenkorb_AGBDatei = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Warenkorb_AGBDatei"), "")

        Stunden_Vorgabe = NZ(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("Regie_Stunden_Vorgabe", 1))

        Dim g1 As New Quatero.Basis.Globals

        ' If the global rates come back null, the fallbacks 19.0 for the full rate and 7.0 for the
        ' reduced rate apply.
        MwstSatz_Voll = NZ(g1.MwstVollSatz, 19.0#)
        MwstSatz_Halb = NZ(g1.MwstHalbSatz, 7.0#)
        Regie_Monteur = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Monteur"), "")
        ABA_MonteurVerrechnungsSatzVomMonteur = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ABA_MonteurVerrechnungsSatzVomMonteur"), False)
        Web_ABA_HKZ_GC = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_HKZ_GC"), "0000")
        Web_ABA_HKZ_Anfahrt = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_HKZ_Anfahrt"), "0001")
        Web_ABA_HKZ_Arbeit = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_HKZ_Arbeit"), "0001")
        Web_ABA_HKZ_Pause = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_HKZ_Pause"), "0001")
        Web_ABA_Bestellnr_Anfahrt = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Bestellnr_Anfahrt"), "Anfahrt001")
        Web_ABA_Bestellnr_Arbeit = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Bestellnr_Arbeit"), "MonteurStd001")
        Web_ABA_Bestellnr_Pause = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_Bestellnr_Pause"), "Pause001")
        Web_ABA_TextPlusMonteur = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Web_ABA_TextPlusMonteur"), True)
        ' The server number comes from the web-service configuration, not from the Vorgabe store
        ' or the registry.
        ABA_WebService_Evrovan_ServerNr = Quatero.Basis.Vorgaben.WebserviceConfig.ServerNr_Onlineaufträge
        ABA_WebService_Evrovan_KdNr = NZ(Quatero.Basis.ZugriffRecht.GetEvrovanKundenNummer, 9999)
        ABA_WebService_Benutzer = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Warenkorb_Benutzer"), "")
        ABA_WebService_Passwort = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Warenkorb_Passwort"), "")
        Web_ABA_NachEmpfang = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_NachEmpfang"), "verrechnen WEB")
        Warenkorb_NachEmpfangRG = regb.GetSetting("Web_ABA_NachEmpfangRG", False)
        WebService_AutomaticModusEin = regb.GetSetting("WebService_AutomaticModusEin", False)

        Web_ABA_NachEmpfang_AufNote = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_NachEmpfang_AufNote"), "in Bearbeitung")
        Web_ABA_NachBearbeitung_AufNote = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Web_ABA_NachBearbeitung_AufNote"), "Leistung erbracht")
        WEB_ABA_MobileStundenBuchen = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("WEB_ABA_MobileStundenBuchen", False))
        Druck_EinheitInExtraFeld = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Druck_EinheitInExtraFeld"), "0")
        Para35Drucken = NZ(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Regie_Para35Drucken", True))
        Zuschlag_Text = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Zuschlag_Text"), "Zuschlag")
        ZuschlagArtikel_Text = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_ZuschlagArtikel_Text"), "Zuschlag")
        Rabatt_Text = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_Rabatt_Text"), "Rabatt")
        RabattArtikel_Text = NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Regie_RabattArtikel_Text"), "Rabatt")

        ' The stored integer is assigned to a property typed as the AuftragsTyp enum, with 1 as
        ' the default.
        ABA_AktuellerStandort = regi.GetSetting("ABA_AktuellerStandort", 1)
        ABA_GeräteNummer = regi.GetSetting("ABA_GeräteNummer", 2)


        KalkulationsArt = NZ(reg1.GetSetting("KalkulationsArt"), "L")
        ABA_Tabellen_DoppelteHöhe = regb.GetSetting("ABA_Tabellen_DoppelteHöhe", False)

        ' Negating a Boolean gives an Integer-compatible value. True becomes 1 and False becomes
        ' 0, so the Integer property holds 1 or 0.
        ABA_Artikel_Leer_Starten = -regb.GetSetting("ABA_Artikel_Leer_Starten", True)
        ABABeiRgAuchDrucken = regb.GetSetting("ABABeiRgAuchDrucken", True)
        Warenkorb_AnzLokal_OhneÜbertragene = regb.GetSetting("Web_ABA_AnzLokal_OhneÜbertragene", True)
        Warenkorb_AnzLokal_DoppelteZeilen = regb.GetSetting("Web_ABA_AnzLokal_DoppelteZeilen", False)
        ' These two flags are stored as floating-point numbers and converted with CBool. Any
        ' nonzero value, such as the default 1.0, gives True, and 0.0 gives False.
        Warenkorb_AnzWEB_OhneÜbertragene = CBool(regd.GetSetting("Web_ABA_AnzWEB_OhneÜbertragene", 1.0))
        Warenkorb_AnzWEB_DoppelteZeilen = CBool(regd.GetSetting("Web_ABA_AnzWEB_DoppelteZeilen", 0.0))
        MengeAnspringen = regb.GetSetting("MengeAnspringen", True)
        ArtikelSucheEin = regb.GetSetting("ArtikelSucheEin", True)
        PosErhoehen = regb.GetSetting("PosErhoehen", True)
        PosVermindern = regb.GetSetting("PosVermindern", True)
        ABA_Online_HKZ_Vorgabe = reg1.GetSetting("ABA_Online_HKZ_Vorgabe", "")
        LetzterVorgang = reg1.GetSetting("LetzterVorgang", "")
        KT_Uebersicht_Absteigend = regb.GetSetting("KT_Uebersicht_Absteigend", False)
        KT_Uebersicht_Art = regi.GetSetting("KT_Uebersicht_Art", -1)
        KT_Uebersicht_Sortierung = reg1.GetSetting("KT_Uebersicht_Sortierung", "Termin + Zeit")

        ' When IsDebug() returns true, the web-service customer number, server number, location
        ' and credentials are replaced with fixed values. These replace everything read above for
        ' those properties.
        If IsDebug() Then
            ABA_WebService_Evrovan_KdNr = 9051
            ABA_WebService_Evrovan_ServerNr = 34
            ABA_AktuellerStandort = 1
            ABA_WebService_Benutzer = "Buero"
            ABA_WebService_Passwort = "<PASSWORT>"
        End If

    End Sub

    ''' <summary>
    ''' Every new instance reads all settings from the stores at once. The properties reflect the
    ''' stores only as they were at construction, unless VorgabenLesen is called again.
    ''' </summary>
    Public Sub New()

        'Vorgaben haben Default-Werte, die hier bei Fehlern in DB oder Registry sinnvoll sind
        VorgabenLesen()

    End Sub

#Region " Vorgaben-Properties "

#Region " Abrechnung "
    ''' <summary>
    ''' Backing fields for the two cart selection properties. VorgabenLesen fills them directly, so
    ''' reading does not trigger the registry write that their setters perform.
    ''' </summary>
    Private m_WarenKorb_Selektion_Monteur As String
    Private m_WarenKorb_Selektion_KST As String
    ''' <summary>
    ''' Filled by VorgabenLesen and returned by Get_AW_Taktung. The initial 0 matches the read
    ''' default.
    ''' </summary>
    Public Regie_KDA_AW_Taktung As Integer = 0
    Public Regie_KDW_AW_Taktung As Integer = 0
    Public Regie_FKT_AW_Taktung As Integer = 0
    ''' <summary>
    ''' Assigning a new value saves it straight to the local registry as a string, under the same
    ''' key that VorgabenLesen reads.
    ''' </summary>
    Public Property WarenKorb_Selektion_Monteur As String
        Get
            Return m_WarenKorb_Selektion_Monteur
        End Get
        Set(ByVal Value As String)
            m_WarenKorb_Selektion_Monteur = Value
            VorgabenSchreiben("WarenKorb_Selektion_Monteur", m_WarenKorb_Selektion_Monteur, "string", True)
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as the fitter selection: the setter saves to the local registry under
    ''' WarenKorb_Selektion_KST.
    ''' </summary>
    Public Property WarenKorb_Selektion_KST As String
        Get
            Return m_WarenKorb_Selektion_KST
        End Get
        Set(ByVal Value As String)
            m_WarenKorb_Selektion_KST = Value
            VorgabenSchreiben("WarenKorb_Selektion_KST", m_WarenKorb_Selektion_KST, "string", True)
        End Set
    End Property
    ''' <summary>
    ''' Plain auto-properties from here on only hold values in memory. Assigning them does not save
    ''' anything. To persist a change, callers must use VorgabenSchreiben with the matching key.
    ''' </summary>
    Public Property Termin_Dauer As Double
    Public Property ZuschlagsMultiAuchFuerListe As Boolean
    Public Property Regie_IDBankverbindung As Integer
    Public Property Regie_MwstAusgabe As Integer
    Public Property Regie_Rabatt_Text As String
    Public Property Regie_Zuschlag_Text As String
    Public Property Regie_BeschreibungMitKontakt As Boolean
    Public Property Regie_VorgabeBeschreibung As String
    Public Property NummernAutomatischVergeben As Boolean
    Public Property Regie_AusführlichesLog As Boolean
    Public Property Web_ABA_ZeitenInStunden As Boolean
    Public Property Web_ABA_Artikel_MitArtikelnummer As Boolean
    Public Property Mareon2_AutoZuAbschlag As Boolean
    Public Property ABA_Auftrag_StartButton_Muss As Boolean
    Public Property Stunden_Text As String
    Public Property Stunden_Text_Aufbau As String
    ''' <summary>
    ''' Declared as String but filled from a Boolean setting, so it holds the converted text of that
    ''' Boolean.
    ''' </summary>
    Public Property PreiseRunden As String
    Public Property ABA_Online_SchnellereBearbeitung As Boolean
    Public Property ABA_MonteureAusGruppe As Integer
    Public Property ABA_Outlook_Betreff As String
    Public Property ABA_Outlook_Ort As String
    Public Property ABA_Outlook_EmailText As String
    Public Property SammelRechungTextÜberCFG As Boolean
    Public Property ABANachRechungÜberCFG As Boolean
    Public Property Regie_LohnProMinute As Double
    Public Property Regie_ABA_Termine_Checken As Boolean
    Public Property KT_StundenImmerAmEnde As Boolean
    Public Property KT_ABA_StundenRundenAuf As Integer
    Public Property KT_ABA_Status_NachABA As String
    Public Property KT_Warenkorb_AnzahlKopien_Druck As Integer
    Public Property Regie_ABAStatus As Integer
    Public Property KT_ABA_Status_NachSammelRg As String
    Public Property KT_ABA_Ausgef_Als_Vortext As Boolean
    Public Property NurAngelegteMonteure As Boolean
    Public Property RabatttextDrucken As Boolean
    Public Property ArtikelSucheEin As Boolean
    Public Property VKAnspringen As Boolean
    Public Property MengeAnspringen As Boolean
    Public Property PosErhoehenFragen As Boolean
    Public Property PosVermindernFragen As Boolean
    Public Property BestellUnter As Boolean
    Public Property VorgangUnter As Boolean
    Public Property DruckVorlage As Integer
    Public Property AllesNeuBerechnen As Boolean
    Public Property LangTextAn As Boolean
    Public Property NeuPos As Boolean
    Public Property MitLangText As Boolean
    Public Property BilderDrucken As Boolean
    Public Property Uebertraege As Boolean
    ''' <summary>
    ''' Read twice in VorgabenLesen from the same registry key and default, so its final value is
    ''' the same as after the first read.
    ''' </summary>
    Public Property MultiVorgabe As Double
    Public Property MultiListeVorgabe As Double
    Public Property WartungsAuftragMitLöschKZ As Boolean
    Public Property AnzLeerZeilen As Integer
    Public Property MengenEinheitDrucken As Boolean
    Public Property MengenEinheitExtraZeile As Boolean
    Public Property LeerzeilenImPaket As Boolean
    Public Property TeilMitMwst As Boolean
    Public Property SammelRgMitTeilrechnung As Boolean
    Public Property LetzteAnsicht As String
    Public Property KalkulationsArt As String
    Public Property ExterneBemerkungDrucken As Boolean
    Public Property Offene_ABA_Checken As Boolean
    Public Property KT_GLeicherArtikelBeiKunde_Checken As Boolean
    Public Property Offene_Angebote_Checken As Boolean
    Public Property SammelRechungMitArbeit As Boolean
    Public Property SammelRechungMitBaustelle As Boolean
    Public Property KT_VorgangsArt As Integer
    Public Property LetzterVorgang As String
    Public Property Regie_Para35Drucken As Boolean
    Public Property Warenkorb_NachEmpfangRG As Boolean
    Public Property WebService_AutomaticModusEin As Boolean
    Public Property WEB_ABA_MobileStundenBuchen As Boolean
    Public Property Web_ABA_NachEmpfang_AufNote As String
    Public Property Web_ABA_NachBearbeitung_AufNote As String
    Public Property Web_ABA_NachEmpfang As String
    Public Property Web_ABA_HKZ_GC As String
    Public Property Web_ABA_HKZ_Anfahrt As String
    Public Property Web_ABA_HKZ_Arbeit As String
    Public Property Web_ABA_HKZ_Pause As String
    Public Property Web_ABA_Bestellnr_Anfahrt As String
    Public Property Web_ABA_Bestellnr_Arbeit As String
    Public Property Web_ABA_Bestellnr_Pause As String
    Public Property Web_ABA_TextPlusMonteur As Boolean
    Public Property Web_ABA_TexteNurBeiNeuenArtikeln As Boolean
    Public Property Web_ABA_ZeitenProMonteur As Boolean
    Public Property Web_ABA_ArtikelMitLangText As Boolean
    Public Property Web_ABA_ExterneBemerkungSenden As Boolean
    Public Property Web_ABA_EmailSenden As Boolean
    Public Property Web_ABA_EmailAnKunden As Boolean
    ''' <summary>
    ''' First of the five 200-character blocks of the customer e-mail text. SET_ABA_Email_Text fills
    ''' the blocks, and GET_ABA_Email_Text joins them.
    ''' </summary>
    Public Property Web_ABA_Email_Text As String
    Public Property Web_ABA_Email_Text_2 As String
    Public Property Web_ABA_Email_Text_3 As String
    Public Property Web_ABA_Email_Text_4 As String
    Public Property Web_ABA_Email_Text_5 As String
    Public Property Web_ABA_Email_CC As String
    Public Property Web_ABA_Email_Betreff As String
    Public Property Web_ABA_Email_AbsenderName As String
    Public Property Web_ABA_Email_AbsenderAdresse As String
    Public Property WEB_ABA_Note_ArtikelLöschen As Boolean
    Public Property WEB_ABA_Note_AdressenLöschen As Boolean
    Public Property WEB_ABA_Note_TexteLöschen As Boolean
    Public Property StundeZettel_EmailBetreff As String
    Public Property StundeZettel_EmailText As String
    Public Property TerminArt As Integer
    ''' <summary>
    ''' Backing field for Web_ABA_PfadServer. It is written only through the property setter, which
    ''' also saves the value.
    ''' </summary>
    Private m_Web_aba_PfadServer As String
    ''' <summary>
    ''' Unlike the cart selection properties, this setter saves to the Vorgabe store, because
    ''' VorgabenSchreiben is called without the local flag.
    ''' </summary>
    Public Property Web_ABA_PfadServer As String
        Get
            Return m_Web_aba_PfadServer
        End Get
        Set(ByVal Value As String)
            m_Web_aba_PfadServer = Value
            VorgabenSchreiben("Web_ABA_PfadServer", m_Web_aba_PfadServer, "string")
        End Set
    End Property
    Private m_Web_aba_PfadClientServer As String
    ''' <summary>
    ''' Same as Web_ABA_PfadServer: setting it saves the new path to the Vorgabe store under
    ''' Web_ABA_PfadClientServer.
    ''' </summary>
    Public Property Web_ABA_PfadClientServer As String
        Get
            Return m_Web_aba_PfadClientServer
        End Get
        Set(ByVal Value As String)
            m_Web_aba_PfadClientServer = Value
            VorgabenSchreiben("Web_ABA_PfadClientServer", m_Web_aba_PfadClientServer, "string")
        End Set
    End Property
    ''' <summary>
    ''' These web-service values come from the access-rights and web-service configuration, and a
    ''' debug build overwrites them in VorgabenLesen.
    ''' </summary>
    Public Property ABA_WebService_Evrovan_KdNr As Integer
    Public Property ABA_WebService_Evrovan_ServerNr As Integer
    Public Property ABA_WebService_Benutzer As String
    Public Property ABA_WebService_Passwort As String
    Public Property ABA_MonteurVerrechnungsSatzVomMonteur As Boolean
#End Region

#Region " Rechnung "

    ''' <summary>
    ''' Standardanzahl der Regiestunden
    ''' </summary>
    Public Property Stunden_Vorgabe As Integer
    ''' <summary>
    ''' VAT rates taken from Quatero.Basis.Globals, with 19.0 and 7.0 as the fallbacks when a rate
    ''' is null.
    ''' </summary>
    Public Property MwstSatz_Voll As Double
    Public Property MwstSatz_Halb As Double
    ''' <summary>
    ''' The GegenKonto properties are filled through GetRegieSetting's general string path.
    ''' </summary>
    Public Property GegenKontoMitMwst As String
    Public Property GegenKontoInclMwst As String
    Public Property GegenKontoOhneMwst As String
    Public Property GegenKontoPara13b As String
    Public Property GegenKontoMitMwst_Wartung As String
    Public Property GegenKontoInclMwst_Wartung As String
    Public Property GegenKontoOhneMwst_Wartung As String
    Public Property GegenKontoPara13b_Wartung As String
    ''' <summary>
    ''' Holds the text looked up in VorSchlussText with Kennung 1 for BetreffTextNr. It is set only
    ''' when that number is not empty.
    ''' </summary>
    Public Property BetreffText As String
    ''' <summary>
    ''' Changing a text number through its property does not reload the matching text or save the
    ''' number. The text is refreshed only by VorgabenLesen.
    ''' </summary>
    Private m_BetreffTextNr As String
    ''' <summary>
    ''' Nummer des Vortextes aus der Tabelle VorSchlussText
    ''' </summary>
    Public Property BetreffTextNr As String
        Get
            Return m_BetreffTextNr
        End Get
        Set(ByVal Value As String)
            m_BetreffTextNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Looked up with Kennung 2 and SchlusstextNr, under the same conditions as BetreffText.
    ''' </summary>
    Public Property Schlusstext As String
    Private m_SchlusstextNr As String
    ''' <summary>
    ''' Nummer des Schlusstextes aus der Tabelle VorSchlussText
    ''' </summary>
    Public Property SchlusstextNr As String
        Get
            Return m_SchlusstextNr
        End Get
        Set(ByVal Value As String)
            m_SchlusstextNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Looked up with Kennung 3 and ZahlBedingungNr, under the same conditions as BetreffText.
    ''' </summary>
    Public Property ZahlText As String
    Private m_ZahlBedingungNr As String
    ''' <summary>
    ''' Nummer der Zahlungsbedingung aus der Tabelle VorSchlussText
    ''' </summary>
    Public Property ZahlBedingungNr As String
        Get
            Return m_ZahlBedingungNr
        End Get
        Set(ByVal Value As String)
            m_ZahlBedingungNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Comes from the fixed key REGIE_ProgBenutzerAlsSachb through GetRegieSetting, and is False
    ''' when nothing is stored.
    ''' </summary>
    Public Property AktBenutzerAlsSachbearbeiter As Boolean
    Public Property LohnEk As Double
    Public Property Fahrtzone As Integer
    Public Property SkontoSatz As Double
    Public Property ZahlungZiel As Integer
    Public Property SkontoZiel As Integer
    ''' <summary>
    ''' The stored integer defaults to -1, so this is True unless 0 is stored.
    ''' </summary>
    Public Property PDFAutomHyperlink As Boolean
    Public Property LS_MitPreis As Boolean
    Public Property BaustelleImmerDrucken As Boolean

#End Region

#Region " Regieauftrag "
    Public Property PosWahlfrei As Boolean
    Public Property Regie_Monteur As String
    ''' <summary>
    ''' Both Sachbearbeiter and Gewerk come from the Benutzer registry section, cut to 30 and 20
    ''' characters.
    ''' </summary>
    Public Property Sachbearbeiter As String
    Public Property Gewerk As String

#End Region

#Region " Lager "
    Public Property Lagerbuchen As Boolean
    Public Property Lager_Buchungsprotokoll As Integer
#End Region

#Region " Druck "
    ''' <summary>
    ''' Para35aTextDrucken, Regie_Para35Drucken and Para35Drucken are all read from the same key,
    ''' Regie_Para35Drucken, with True as the default.
    ''' </summary>
    Public Property Para35aTextDrucken As Boolean
    Public Property KundenRabatt As Boolean
    ''' <summary>
    ''' The company data fields come from GetFirmenDaten and are "" when nothing is stored.
    ''' </summary>
    Public Property Firma_Bez1 As String
    Public Property Firma_Bez2 As String
    Public Property Firma_Name As String
    Public Property Firma_Straße As String
    Public Property Firma_PLZ As String
    Public Property Firma_Ort As String
    Public Property Firma_Telefon As String
    Public Property Firma_Fax As String
    Public Property Firma_eMail As String
    Public Property Firma_ILN As String
    Public Property EmpfangenenABADrucken As Boolean
    Public Property Druck_EinheitInExtraFeld As Boolean
    Public Property Zuschlag_Text As String
    Public Property ZuschlagArtikel_Text As String
    Public Property Rabatt_Text As String
    Public Property RabattArtikel_Text As String
#End Region

#Region " Online-Erfassung "
    Public Property ABA_Online_HKZ_Vorgabe As String
    ''' <summary>
    ''' An Integer, not a Boolean: VorgabenLesen stores 1 when the registry flag is True and 0 when
    ''' it is False.
    ''' </summary>
    Public Property ABA_Artikel_Leer_Starten As Integer

#End Region

#Region " Warenkorb "
    Public Property KT_Uebersicht_Sortierung As String
    Public Property KT_Uebersicht_Art As Integer
    Public Property PosErhoehen As Boolean
    Public Property PosVermindern As Boolean
    Public Property Para35Drucken As Boolean
    Public Property KT_Uebersicht_Absteigend As Boolean
    Public Property ABA_Tabellen_DoppelteHöhe As Boolean
    ''' <summary>
    ''' Loaded from a registry integer with default 1. In debug builds it is set to 1 regardless.
    ''' </summary>
    Public Property ABA_AktuellerStandort As Quatero.WebService.TelbeNia.NotebookAbgleich.AuftragsTyp
    Public Property ABA_GeräteNummer As Integer
    Public Property ABA_ZeitInPositionenWandeln As Boolean
    Public Property ABA_AuftragVorSendenDrucken As Boolean
    Public Property ABA_AuftragVorSendenDrucken_Anzahl As Integer
    Public Property ABABeiRgAuchDrucken As Boolean
    Public Property Warenkorb_DokumenteNachSendenNichtLöschen As Boolean
    Public Property Warenkorb_AnzLokal_OhneÜbertragene As Boolean
    Public Property Warenkorb_AnzLokal_DoppelteZeilen As Boolean
    ''' <summary>
    ''' Stored in the registry as a floating-point number. Nonzero means True.
    ''' </summary>
    Public Property Warenkorb_AnzWEB_OhneÜbertragene As Boolean
    Public Property Warenkorb_AnzWEB_DoppelteZeilen As Boolean
    Public Property Warenkorb_EmpfangenenABA_Anhaken As Boolean
    Public Property Warenkorb_LogoDatei As String
    Public Property Warenkorb_AGBDatei As String

    Public Property SendenSchalterinRegieFürWEBAktiv As Boolean
    Public Property Warenkorb_PollingInterval As Integer

    ''' <summary>
    ''' Starts at 300, the same default VorgabenLesen uses. The constructor overwrites it right away
    ''' with the registry value.
    ''' </summary>
    Private m_Warenkorb_AnzahlTageInTabelle As Integer = 300

    ''' <summary>
    ''' Setting this saves the value to the local registry as an Integer under
    ''' KT_Warenkorb_AnzahlTageInTabelle. VorgabenLesen also goes through this setter, so every load
    ''' writes the value back.
    ''' </summary>
    Public Property Warenkorb_AnzahlTageInTabelle As Integer
        Get
            Return m_Warenkorb_AnzahlTageInTabelle
        End Get
        Set(ByVal Value As Integer)
            m_Warenkorb_AnzahlTageInTabelle = Value
            VorgabenSchreiben("KT_Warenkorb_AnzahlTageInTabelle", Value, "int", True)
        End Set
    End Property
    Public Property Warenkorb_MitAusstattungUndMessewerteSenden As Boolean
    ''' <summary>
    ''' Filled from the key KDBemerkungInArbeitsauftragÜbernehmen, which has no Get prefix.
    ''' </summary>
    Public Property GetKDBemerkungInArbeitsauftragÜbernehmen As Boolean
    Public Property WA_OhneMaterial As Boolean
    Public Property RegieHistorieNachKunde As Boolean
#End Region

#End Region

End Class
