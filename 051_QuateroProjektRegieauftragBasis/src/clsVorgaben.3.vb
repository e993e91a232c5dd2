' Resolves order settings by name. Each name goes to one of four sources, each with its own
' default: a per-instance cached custom property, an uncached custom property, a registry value
' under the company key, or a fixed constant. Cached reads go through GetPufferedSetting, which
' keeps the first value read for each key in m_objAuftragSettings, so later calls skip the
' property store. The file also picks a counter account by order status and VAT type, and exposes
' two Boolean settings backed by Vorgabe objects. Option Compare Text makes every string
' comparison below, Select Case included, ignore case.
Option Compare Text

#Region "Imports"
Imports System.Collections.ObjectModel

Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
#End Region

Partial Public Class clsVorgaben


#Region "vorl."

#End Region


    ''' <summary>
    ''' The return type varies by name: cached or raw strings, Doubles from Val, or Booleans.
    ''' Callers must know which type a given name yields. Prefix checks run first, then exact names
    ''' in the Select Case, where the first matching Case wins.
    ''' </summary>
    Public Function GetAuftragSetting(ByVal Setting As String) As Object
        ' Prefix tests let any name beginning with one of these stems share one branch. For
        ' example, every name starting with "Text_NurLiefern" is read from the cache with no
        ' explicit default.
        If Left(Setting, 17) = "Text_NurGeliefert" Or _
                Left(Setting, 16) = "Text_NurMontiert" Or _
                Left(Setting, 22) = "Text_GeliefertMontiert" Or _
                Left(Setting, 21) = "Text_LiefernMontieren" Or _
                Left(Setting, 15) = "Text_NurLiefern" Or _
                Left(Setting, 17) = "Text_NurMontieren" Then
            Return GetPufferedSetting(Setting)

        ElseIf Left(Setting, 12) = "DirektImport" Then
            ' Read from the registry on every call, not cached, with an empty default.
            Return GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_" & Setting, "")

        ElseIf Left(Setting, 18) = "Lagermenge_Prüfen_" Or _
           Left(Setting, 18) = "Druck_Lagerbuchen_" Or _
           Left(Setting, 26) = "Druck_Lagermenge_ZuGering_" Then
            ' The stock-check and stock-print families are cached with the default "0". The value
            ' comes back as a String, not a number.
            Return GetPufferedSetting(Setting, "0")

        Else
            Dim lngX As Integer
            Dim strBlatt As String
            Dim strDefault As String

            strDefault = ""
            Select Case Setting
                Case "DrkEinstProAuftrag"
                    Return GetPufferedSetting(Setting, "0")
                ' The PH_ entries return stored text templates and $-markers. Bracketed names in
                ' the defaults are returned as they stand and are not substituted here.
                Case "PH_SEITENVORSCHUB"
                    Return GetPufferedSetting(Setting, "$NS")
                Case "PH_NettoRechbetrag"
                    Return GetPufferedSetting(Setting, "Netto: [BN_Betrag]  MwSt: [MWSTBetrag] ([MWSTSatz%])")
                Case "PH_BruttoRechbetrag"
                    Return GetPufferedSetting(Setting, "Brutto: [BN_Betrag]  MwSt: [MWSTBetrag] ([MWSTSatz%])")

                Case "PH_MWST"
                    Return GetPufferedSetting(Setting, "$MWST")
                Case "PH_ABR"
                    Return GetPufferedSetting(Setting, "$AB")
                Case "PH_ADD"
                    Return GetPufferedSetting(Setting, "$ADD")
                Case "PH_MULT"
                    Return GetPufferedSetting(Setting, "$MUL")
                Case "PH_ZWMW"
                    Return GetPufferedSetting(Setting, "$SMW")
                Case "PH_ZW"
                    Return GetPufferedSetting(Setting, "$SUM")
                Case "PH_ZWBUCHEN"
                    Return GetPufferedSetting(Setting, "$SUMBUCHEN")
                Case "PH_SB"
                    Return GetPufferedSetting(Setting, "$SEB")
                Case "PH_ZWSK"
                    Return GetPufferedSetting(Setting, "$SSK")
                Case "PH_ZWSPROZ"
                    Return GetPufferedSetting(Setting, "$SPROZ")
                Case "PH_MULPROZ"
                    Return GetPufferedSetting(Setting, "$MULPROZ")

                Case "FormatAufmaßBlattNr"
                    Return GetPufferedSetting(Setting, "BBBB")

                Case "Blankett_L_Text"
                    Return GetPufferedSetting(Setting, "Lohn :                  ..................")
                Case "Blankett_M_Text"
                    Return GetPufferedSetting(Setting, "Material :              ..................")
                Case "Blankett_LM_Text"
                    Return GetPufferedSetting(Setting, "Material :  ..................   Lohn :  ..................")
                Case "Blankett_L_Regel"
                    Return GetPufferedSetting(Setting, "[LohnPreis]<>0")
                Case "Blankett_M_Regel"
                    Return GetPufferedSetting(Setting, "[MaterialPreis]<>0")
                Case "Blankett_LM_Regel"
                    Return GetPufferedSetting(Setting, "[MaterialPreis]<>0 AND [LohnPreis]<>0")

                Case "PH_Material_Text"
                    Return GetPufferedSetting(Setting, "Material:")
                Case "PH_Lohn_Text"
                    Return GetPufferedSetting(Setting, "Lohn:")

                Case "LangtextAusgabeSetzen"
                    Return GetPufferedSetting(Setting, "0")

                ' These flags are cached with the String default "0", so callers receive text
                ' rather than a number.
                Case "PosVorhandenPrüfen", "WarnungBeiSTLBTextÄnderung", "PaketPosMarkieren", "Aufmass_KopierePaketPosLVMenge", "Aufmass_KopiereZuschlagPosLVMenge"
                    Return GetPufferedSetting(Setting, "0")

                Case "GAEB_InBestNrBleiben", "DEM_in_EUR_wandeln"
                    Return GetPufferedSetting(Setting, "1")

                Case "PosWarnung"
                    ' Uncached registry read whose default is a single space, not an empty string.
                    Return GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_" & Setting, " ")

                Case "MultiWin", "Angebot_Sperren1", "Angebot_Sperren2"

                    ' Val turns the stored text into a Double. Text that does not start with a
                    ' number yields 0, for example Val("x") = 0 and Val("-1") = -1.
                    Return Val(AUFTR_GetCustomProperty(Setting, "0"))

                Case "VorgabeMinutenWahl"
                    Return AUFTR_GetCustomProperty(Setting, "Fremd")
                Case "ZuschlagBez_Pos"
                    Return AUFTR_GetCustomProperty(Setting, "Zuschlag")
                Case "AbschlagBez_Pos"
                    Return AUFTR_GetCustomProperty(Setting, "Nachlass")

                Case "AnlegenLöschenAusblenden"
                    ' Reads a property without the AUFTR_ prefix and inverts it. The result is
                    ' True only when the stored value equals 0, so the default "-1" gives False.
                    Return (GetCustomProperty("AnlegeButtonNichtAusblenden", "-1") = 0)

                Case "KontrollAufmaß", "LastAufmaßPosMerken", "ArtikelVerkaufFlag", "ABRechMitDebiZahlungAbgleichen", "StdLohnKalkArt", "PosCopyMode", "SchlußRechVorABBuchen"
                    Return Val(AUFTR_GetCustomProperty(Setting, "0"))

                Case "UPosKalk"
                    Return Val(AUFTR_GetCustomProperty(Setting, "0"))


                Case "MitMwSt", "PDFAutomHyperlink", "LeerZeileZwPos", "LangDrucken", "ArtikNrDrucken", "MengenEinhDrucken", "BeschreibPosDrucken", _
                        "ProzZuschlDrucken", "ProzAbschlDrucken", "PauschPreis", "PauschArtikDrucken", "EndSummeDrucken", "AbrechMitTitel", "KundenAdrDrucken", _
                        "ArtÜberträge"
                    ' The default "-1" equals True in VB, so these print and layout flags count as
                    ' switched on until a value is stored.
                    Return Val(AUFTR_GetCustomProperty(Setting, "-1"))

                Case "MultiZuschlGr_0", "DN_MultiZuschlGr_0"
                    Return Val(AUFTR_GetCustomProperty(Setting, "1"))

                Case "MatLohnGetrennt", "DBWarnGrenze", "ErstePosAusVorschauAnspringen", "LagerNegativBuchenErlaubt"
                    Return Val(AUFTR_GetCustomProperty(Setting, "0"))

                Case "RechAbschlussÜberTabelle"
                    ' Fixed answer with no lookup, whatever is stored.
                    Return 0

                Case "RechNrBeiDruck", "PreiseVorDruckChecken", "Rundungstabelle", "BearbStatus", "ProgBenutzerAlsSachb"
                    Return Val(AUFTR_GetCustomProperty(Setting, "0"))

                Case "Gewerk"
                    ' Cut to at most 20 characters. An unset registry value gives the single-space
                    ' default.
                    Return Left(GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_Gewerk", " "), 20)

                Case "TextOhneBerechnung"
                    ' Uses a property name without the AUFTR_ prefix, so it ignores
                    ' AUFTR_TextOhneBerechnung.
                    Return GetCustomProperty("DRK_04_DE", "o. Berechnung")

                Case "Sachbearbeiter"
                    ' Recursive call back into this function, which resolves to Val of the custom
                    ' property with default 0. With a nonzero flag the login name is used, cut to
                    ' 30 characters. The name Administrator, in any case, falls back to the
                    ' registry value.
                    If GetAuftragSetting("ProgBenutzerAlsSachb") <> 0 Then
                        strBlatt = Left(ZugriffRecht.GetCurrentUserName(), 30)
                        If strBlatt = "Administrator" Then
                            strBlatt = Left(GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_Sachbearbeiter", " "), 30)
                        End If
                        Return strBlatt
                    Else
                        Return Left(GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_Sachbearbeiter", " "), 30)
                    End If

                Case "ZahlungZiel"
                    ' The field default is formatted with Str, which writes a dot decimal point.
                    ' Commas are turned into dots because Val reads only the dot: a stored "2,5"
                    ' becomes "2.5" and gives 2.5, whereas Val("2,5") would give 2.
                    Return Val(Replace(AUFTR_GetCustomProperty(Setting, Str(m_ZahlungZiel)), ",", "."))

                Case "SkontoZiel"
                    Return Val(Replace(AUFTR_GetCustomProperty(Setting, Str(m_SkontoZiel)), ",", "."))

                Case "SkontoSatz"
                    Return Val(Replace(AUFTR_GetCustomProperty(Setting, Str(m_SkontoProzent)), ",", "."))

                Case "EinheitInExtraFeld"
                    Return GetPufferedSetting(Setting, "0")

                Case "Baum_Tabelle", "Baum_Tabelle_Blatt", "Baum_Positionen"
                    ' Returns a Boolean: "0" or an unset value gives False, and "2" gives True. It
                    ' is not cached.
                    Return Val(GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_" & Setting, "0")) <> 0

                ' Texts per numbered variant, cached without an explicit default. Each variant has
                ' its own key, for example AUFTR_20_Schlußtext.
                Case "Gegenkonto", "BetreffText", "Schlußtext", "ZahlBedingung", _
                    "10_BetreffText", "10_Schlußtext", "10_ZahlBedingung", _
                    "20_BetreffText", "20_Schlußtext", "20_ZahlBedingung", _
                    "30_BetreffText", "30_Schlußtext", "30_ZahlBedingung", _
                    "40_BetreffText", "40_Schlußtext", "40_ZahlBedingung", _
                    "50_BetreffText", "50_Schlußtext", "50_ZahlBedingung", _
                    "60_BetreffText", "60_Schlußtext", "60_ZahlBedingung", _
                    "70_BetreffText", "70_Schlußtext", "70_ZahlBedingung", _
                    "80_BetreffText", "80_Schlußtext", "80_ZahlBedingung", _
                    "LSNrManuell", "ABRechNrManuell", "GutschriftManuell"
                    Return GetPufferedSetting(Setting)

                Case "UsePopUp"
                    Return Val(GetSetting(RegistryStr.RegistryFirma, "Allgemein", "AUFTR_UsePopUp", "0"))

                Case "KalkÜberStoredProcedure"
                    ' Fixed True, with no stored setting consulted.
                    Return True

                Case "HStufenBez1", "HStufenBez2", "HStufenBez3", "HStufenBez4", _
                    "HStufenBez5", "HStufenBez6", "HStufenBez7", "HStufenBez8"

                    ' Character 11 is the digit after "HStufenBez", giving 1 to 8. Choose maps it
                    ' to a default, with levels 5 to 8 getting "". The stored key gets an "A"
                    ' appended. For example, HStufenBez2 gives the default "Los" and the key
                    ' AUFTR_HStufenBez2A.
                    lngX = Val(Mid(Setting, 11, 1))
                    strDefault = Choose(lngX, "Titel", "Los", "Abschnitt", "Hauptabschnitt", "", "", "", "")
                    Setting = Setting & "A"
                    Return GetPufferedSetting(Setting, strDefault)

                Case "DrkEinstProAuftrag", "GAEBBieterZeilentypAkt", "StoredProcSucheAktiv", _
                    "SachbearbeiterProStatus", "ErweiterteABRechnungsausgabe"
                    Return GetPufferedSetting(Setting, "0")

                Case "PH_ABRechText"
                    Return GetPufferedSetting(Setting, "Abschlagsrechnung Nr. [RechnungNr] vom [Datum]")

                Case Else
                    ' An unknown name shows a modal message and returns "". Callers must accept an
                    ' empty string in place of the expected type.
                    MsgBox("Ungültiges AuftragSetting '" & Setting & "' abgerufen")
                    Return ""
            End Select

        End If

    End Function

    ''' <summary>
    ''' Prefixes the name with "AUFTR_" and reads it uncached. A name also read through
    ''' GetPufferedSetting keeps its cached value on that path.
    ''' </summary>
    Public Function AUFTR_GetCustomProperty(ByVal Setting As String, ByVal DefaultWert As String) As String
        Return GetCustomProperty("AUFTR_" & Setting, DefaultWert)
    End Function

    ''' <summary>
    ''' Writes the prefixed property only. m_objAuftragSettings is not updated here.
    ''' </summary>
    Public Sub AUFTR_SetCustomProperty(ByVal Setting As String, Wert As String)
        SetCustomProperty("AUFTR_" & Setting, Wert)
    End Sub

    ''' <summary>
    ''' The key is built as "Auftrag_", plus "Abschlag_" for a down-payment invoice, plus a suffix
    ''' chosen by VAT type. For example, StatusAbschlagRechnung with RechnungMitMehrwertsteuer reads
    ''' "Auftrag_Abschlag_GegenKontoMitMwst". An unlisted VAT type returns "".
    ''' </summary>
    Public Property GetGegenKonto(ByVal AuftragStatus As TypAuftragStatus, ByVal MWStArtWert As Integer) As String
        Get
            Dim strReturn As String

            strReturn = "Auftrag_"
            If AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
                strReturn = strReturn & "Abschlag_"
            End If

            Select Case MWStArtWert
                Case TypMWSTArt.RechnungMitMehrwertsteuer
                    Return Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(strReturn & "GegenKontoMitMwst", "")
                Case TypMWSTArt.RechnungInclMehrwertsteuer
                    Return Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(strReturn & "GegenKontoInclMWSt", "")
                Case TypMWSTArt.RechnungOhneMehrwertsteuer
                    Return Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(strReturn & "GegenKontoOhneMWSt", "")
                Case TypMWSTArt.RechnungParagraph13
                    Return Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(strReturn & "GegenKontoPara13b", "")
                Case Else
                    Return ""
            End Select

        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' The collection is created on first use. A key that is not yet cached makes Item raise, which
    ''' On Error Resume Next turns into a nonzero Err.Number. The property is then read with
    ''' strDefault and stored under "AUFTR_" plus the name. From then on, that first value, default
    ''' included, is returned for the life of this instance.
    ''' </summary>
    Private Function GetPufferedSetting(ByVal Setting As String, ByVal strDefault As String) As String

        If (TypeName(m_objAuftragSettings) = "Nothing") Then
            m_objAuftragSettings = New Collection
        End If
        On Error Resume Next
        Dim returnSetting As String

        returnSetting = m_objAuftragSettings.Item("AUFTR_" & Setting)
        If Err.Number Then
            returnSetting = GetCustomProperty("AUFTR_" & Setting, strDefault)
            m_objAuftragSettings.Add(returnSetting, "AUFTR_" & Setting, Nothing, Nothing)
        End If
        Return returnSetting

    End Function

    ''' <summary>
    ''' Same cache path as the overload above, but the one-argument GetCustomProperty decides the
    ''' fallback value.
    ''' </summary>
    Private Function GetPufferedSetting(ByVal Setting As String) As String

        If (TypeName(m_objAuftragSettings) = "Nothing") Then
            m_objAuftragSettings = New Collection
        End If
        On Error Resume Next
        Dim returnSetting As String

        returnSetting = m_objAuftragSettings.Item("AUFTR_" & Setting)
        If Err.Number Then
            returnSetting = GetCustomProperty("AUFTR_" & Setting)
            m_objAuftragSettings.Add(returnSetting, "AUFTR_" & Setting, Nothing, Nothing)
        End If
        Return returnSetting

    End Function

    'Cache-Vorgabe-Klasse

#Region "Vorgaben"

    Public Property PreiseVorDruckChecken() As Boolean
        Get
            ' Read through VorgabeInt on every access, without a cached object. Any nonzero stored
            ' value gives True.
            Return VorgabeInt.GetVorgabewert("AUFTR_PreiseVorDruckChecken", 0) <> 0
        End Get
        Set(ByVal value As Boolean)
            VorgabeInt.SaveVorgabewert("AUFTR_PreiseVorDruckChecken", value)
        End Set
    End Property

    ''' <summary>
    ''' The VorgabeInt for AUFTR_LeerPosLöschen is created lazily and added to objColVorgabeObjekte
    ''' only once. Getter and setter both run this check, so either may come first. The setter also
    ''' raises PropertyChanged with the property's name.
    ''' </summary>
    Public Property LeerpositionenAmEndeLoeschen() As Boolean
        Get
            If objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then
                objAUFTR_LeerpositionenAmEndeLoeschen = New VorgabeInt("AUFTR_LeerPosLöschen", 0, True)
                objColVorgabeObjekte.Add(objAUFTR_LeerpositionenAmEndeLoeschen)
            End If
            Return objAUFTR_LeerpositionenAmEndeLoeschen.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then
                objAUFTR_LeerpositionenAmEndeLoeschen = New VorgabeInt("AUFTR_LeerPosLöschen", 0, True)
                objColVorgabeObjekte.Add(objAUFTR_LeerpositionenAmEndeLoeschen)
            End If
            objAUFTR_LeerpositionenAmEndeLoeschen.Wert = value
            PropertyChanged("LeerpositionenAmEndeLoeschen")
        End Set
    End Property


#End Region

End Class
