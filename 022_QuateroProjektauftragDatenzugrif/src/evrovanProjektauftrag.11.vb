' Fills one order-position record as a service line (LeistungLV) from values taken from a chosen
' order, and adds small helpers for status classification, temporary-key detection, GAEB file
' checks and the connection string. The two AB_LaumZuordnen overloads run the same steps: one
' writes into a DataRow by column name, the other into a clsAuftragPosition object. Both take the
' target from AZielRs, draw a fresh running counter from the passed clsProjektauftrag, and can
' write price notes to a late-bound protocol object. Option Compare Text makes every string
' comparison here case-insensitive, including the prefix tests in IsTempSonstKey and the
' article-match checks.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.evrovanProjektauftrag

Partial Public Class evrovanProjektauftrag


    ' Die Daten vom gewählten Auftrag dem Auftragslatz übergeben


    Public Shared Function AB_LaumZuordnen(ByVal Projektauftrag As clsProjektauftrag,
                                           ByVal ZielLfdNr As String,
                                           ByVal OZ As String,
                                           ByVal Menge As Double,
                                           ByVal EK As Double,
                                           ByVal Kurz1 As String,
                                           ByVal Kurz2 As String,
                                           ByVal Kurz3 As String,
                                           ByVal Kurz4 As String,
                                           ByVal BestellNr As String,
                                           Optional ByVal LVNummer As String = "",
                                           Optional ByVal VK As Double = 0,
                                           Optional ByVal AZielRs As DataRow = Nothing,
                                           Optional ByVal Langtext As String = "",
                                           Optional ByVal MinutenWahl As String = "",
                                           Optional ByVal HKZ As String = "",
                                           Optional ByVal Kennung As Integer = Nothing,
                                           Optional ByVal PositionsBemerkung As String = "",
                                           Optional ByVal Einheit As String = " ",
                                           Optional ByVal objProtokoll As Object = Nothing) As Boolean

        ' The caller must pass the target row in AZielRs; when it is Nothing the first write
        ' throws and control goes to the handler, which shows a message and returns False.
        Dim RS As DataRow = AZielRs
        On Error GoTo Err_LaumZuordnen
        Dim Aktion As String, AuftragHauswaehrung As String = Projektauftrag.Hauswaehrung, Minutenwahlauftrag As String
        ' An empty MinutenWahl falls back to the order's default, so the row always carries a
        ' minute choice.
        If MinutenWahl = "" Then
            Minutenwahlauftrag = Projektauftrag.VorgabeMinutenWahl
        Else
            Minutenwahlauftrag = MinutenWahl
        End If

        RS("Zeilentyp") = CShort(AuftragPositionsarten.LeistungLV)

        Aktion = "CancelUpdate"

        RS("AuftragNr") = Projektauftrag.AuftragNr

        ' Keeps only the last 12 characters; e.g. a 15-character ZielLfdNr loses its first three,
        ' while shorter values are kept whole.
        RS("LfdNummer") = Right(ZielLfdNr, 12)

        ' The order's SonstKey goes into a different document-number column depending on status;
        ' for any other status none of these three columns is touched.
        If Projektauftrag.AuftragStatus = TypAuftragStatus.StatusLieferschein Then
            RS("LieferscheinNummer") = Projektauftrag.SonstKey
        ElseIf Projektauftrag.AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            RS("RechnungNummer") = Projektauftrag.SonstKey
        ElseIf Projektauftrag.AuftragStatus = TypAuftragStatus.StatusGutschrift Then
            RS("GutschriftNummer") = Projektauftrag.SonstKey
        End If

        ' Each call draws a new counter from the order object, so calling this twice for the same
        ' row consumes two values.
        RS("LfdZaehler") = Projektauftrag.GetNeuenLfdZähler()

        If LVNummer <> "" Then
            RS("OZ") = Left(LVNummer, cAuftragAdrGruppe_Lieferadresse)
        End If

        ' Blank placeholders (one space, or four for HKZ) are written instead of empty strings for
        ' BestellNummer, ArtikelNummer, MatchCode and HKZ.
        If BestellNr.Trim() <> "" Then
            RS("BestellNummer") = BestellNr
        Else
            RS("BestellNummer") = " "
        End If

        RS("ArtikelNummer") = " "
        RS("MatchCode") = " "

        If HKZ <> "" Then
            RS("HKZ") = HKZ
        Else
            RS("HKZ") = "    "
        End If

        ' A Menge the column rejects is skipped silently instead of aborting the whole assignment;
        ' the row then keeps whatever Menge it had.
        On Error Resume Next
        RS("Menge") = Menge
        On Error GoTo Err_LaumZuordnen
        RS("Einheit") = Einheit

        ' Protocol entries are keyed by the last six characters of the LfdNummer just written, so
        ' LfdNummer must be set before any SetInfoText call.
        If objProtokoll IsNot Nothing Then
            objProtokoll.SetInfoText(Right(RS("LfdNummer"), 6), "Einzelpreis auf EK gesetzt")
        End If
        ' EK is passed through Waehrung.WährungWechseln with the system home currency code and the
        ' order's home currency, so the stored unit price is the converted amount rather than the
        ' raw EK.
        RS("EP") = Waehrung.WährungWechseln(Waehrung.GetHauswaehrung().WKZ, AuftragHauswaehrung, EK)

        ' The article-master comparison runs only when a protocol object exists and both HKZ and
        ' BestellNr are non-empty; it changes no row values and only logs.
        If objProtokoll IsNot Nothing Then
            If HKZ <> "" And BestellNr <> "" Then
                Dim ASuch As New Artikel.Suchen.Suche
                With ASuch
                    .AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Artikel
                    .HKZ = HKZ
                    .SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstEuroArtikelNr
                    .LangTextLesen = False
                    .RohstoffeLesen = True
                    .Suchbegriff = BestellNr
                    .Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
                    .PreisPerBeruecksichtigen = True
                    .StartSatzSuche(False)
                    ' A hit counts only when a record came back and its HKZ and BestellNr both
                    ' equal the inputs, compared without case; otherwise nothing is logged.
                    If ASuch.ArtikelSatz Is Nothing = False AndAlso .AnzahlSaetze > 0 AndAlso ASuch.ArtikelSatz.HKZ = HKZ AndAlso ASuch.ArtikelSatz.BestellNr = BestellNr Then
                        ' The else branch also takes equal prices, so a master EK equal to EK is
                        ' logged with the warning text.
                        If ASuch.ArtikelSatz.EK > EK Then
                            objProtokoll.SetInfoText(Right(RS("LfdNummer"), 6), "Preis im Artikelstamm (" & Format(ASuch.ArtikelSatz.EK, "#,##0.00") & ") > Angebotspreis (" & Format(EK, "#,##0.00") & ")")
                        Else
                            objProtokoll.SetInfoText(Right(RS("LfdNummer"), 6), "Achtung: Preis im Artikelstamm (" & Format(ASuch.ArtikelSatz.EK, "#,##0.00") & ") < Angebotspreis (" & Format(EK, "#,##0.00") & ")!!")
                        End If
                    End If
                End With
            End If
        End If


        ' Multi is the VK/EK ratio only when both prices are positive and differ; e.g. VK 150 and
        ' EK 100 give Multi 1.5 and PreisInfoPreis 150. With VK 0 (the default) or VK equal to EK,
        ' Multi is 1 and PreisInfoPreis copies the converted EP. Requiring EK > 0 keeps the
        ' division from running on zero.
        If VK > 0 And EK > 0 And VK <> EK Then
            If objProtokoll IsNot Nothing Then
                objProtokoll.SetInfoText(Right(RS("LfdNummer"), 6), "VK und EK übergeben;VK <> EK;Multi=VK/EK;Preisinfoart auf Brutto gesetzt")
            End If
            RS("Multi") = VK / EK
            RS("PreisInfoArt") = "Brutto"
            RS("PreisInfoPreis") = VK
        Else
            RS("Multi") = 1
            RS("PreisInfoArt") = "Brutto"
            RS("PreisInfoPreis") = RS("EP")
            If objProtokoll IsNot Nothing Then
                objProtokoll.SetInfoText(Right(RS("LfdNummer"), 6), "EK als Preisinfopreis übernommen;Preisinfoart auf Brutto gesetzt")
            End If
        End If

        ' Langtext is built from the short texts only when no Langtext argument is given: Kurz1
        ' starts it, and Kurz2 to Kurz4 are appended on new lines only while the text is
        ' non-blank. E.g. an empty Kurz1 with Kurz2 "A" leaves Langtext " ", because the blank
        ' placeholder fails the trim test.
        RS("Langtext") = " "
        If Kurz1.Trim() <> "" Then
            ' Each short text is cut to StatusSchlußRechnung characters, while the untruncated
            ' text goes into Langtext.
            RS("Kurz1") = Left(Kurz1, StatusSchlußRechnung)
            If Langtext = "" Then RS("Langtext") = Kurz1
        Else
            RS("Kurz1") = ""
        End If
        If Kurz2.Trim() <> "" Then
            RS("Kurz2") = Left(Kurz2, StatusSchlußRechnung)
            If Langtext = "" AndAlso Trim(RS("Langtext").ToString()) <> "" Then RS("Langtext") = RS("Langtext") & vbNewLine & Kurz2
        Else
            RS("Kurz2") = ""
        End If
        If Kurz3.Trim() <> "" Then
            RS("Kurz3") = Left(Kurz3, StatusSchlußRechnung)
            If Langtext = "" AndAlso Trim(RS("Langtext").ToString()) <> "" Then RS("Langtext") = RS("Langtext") & vbNewLine & Kurz3
        End If
        If Kurz4.Trim() <> "" Then
            RS("Kurz4") = Left(Kurz4, StatusSchlußRechnung)
            If Langtext = "" AndAlso Trim(RS("Langtext").ToString()) <> "" Then RS("Langtext") = RS("Langtext") & vbNewLine & Kurz4
        End If

        ' An explicit Langtext overrides anything assembled from the short texts.
        If Langtext <> "" Then RS("Langtext") = Langtext

        ' The labour-minute fields are reset to zero, so the position carries only its EP-based
        ' price.
        RS("PreisProLohnMinute") = 0
        RS("LohnMinuten") = 0


        RS("MinutenWahl") = Minutenwahlauftrag
        RS("LohnMinutenEigen") = 0
        RS("LohnMinutenFremd") = 0
        ' Kennung is zeroed first so that, if assigning the argument fails under Resume Next, the
        ' row still holds 0 and FormatID uses that.
        RS("Kennung") = 0

        On Error Resume Next
        RS("Kennung") = Kennung

        ' Both format columns are derived from the line type and Kennung; errors here are also
        ' skipped, which leaves the previous values in place.
        RS("TmpFormatZahl") = FormatID(RS("Zeilentyp"), RS("Kennung"))
        RS("FormatZahl") = FormatID(RS("Zeilentyp"), RS("Kennung"))
        On Error GoTo Err_LaumZuordnen

        Aktion = ""
        ' Success is reported only on reaching this point; the handler below exits with the
        ' default False after showing a message box.
        AB_LaumZuordnen = True
        Exit Function

Err_LaumZuordnen:
        MsgBox("Fehler in Laum zuordnen", vbOKOnly)
        Exit Function
    End Function

    ' Die Daten vom gewählten Auftrag dem  (NEUE) Auftragslatz  übergeben
    Public Shared Function AB_LaumZuordnen(ByVal Projektauftrag As clsProjektauftrag,
                                            ByVal ZielLfdNr As String,
                                            ByVal OZ As String,
                                            ByVal Menge As Double,
                                            ByVal EK As Double,
                                            ByVal Kurz1 As String,
                                            ByVal Kurz2 As String,
                                            ByVal Kurz3 As String,
                                            ByVal Kurz4 As String,
                                            ByVal BestellNr As String,
                                            Optional ByVal LVNummer As String = "",
                                            Optional ByVal VK As Double = 0,
                                            Optional ByVal AZielRs As clsAuftragPosition = Nothing,
                                            Optional ByVal Langtext As String = "",
                                            Optional ByVal MinutenWahl As String = "",
                                            Optional ByVal HKZ As String = "",
                                            Optional ByVal Kennung As Integer = Nothing,
                                            Optional ByVal PositionsBemerkung As String = "",
                                            Optional ByVal Einheit As String = " ",
                                            Optional ByVal objProtokoll As Object = Nothing) As Boolean

        ' Runs the same steps as the DataRow overload but writes clsAuftragPosition properties; a
        ' Nothing AZielRs again ends in the error handler with False.
        Dim RS As clsAuftragPosition = AZielRs
        On Error GoTo Err_LaumZuordnen
        Dim Aktion As String, AuftragHauswaehrung As String = Projektauftrag.Hauswaehrung, Minutenwahlauftrag As String
        If MinutenWahl = "" Then
            Minutenwahlauftrag = Projektauftrag.VorgabeMinutenWahl
        Else
            Minutenwahlauftrag = MinutenWahl
        End If

        RS.Zeilentyp = AuftragPositionsarten.LeistungLV

        Aktion = "CancelUpdate"

        RS.AuftragNr = Projektauftrag.AuftragNr

        RS.LfdNummer = Right(ZielLfdNr, 12)

        ' All three statuses write the order's SonstKey into the single SonstKey property; other
        ' statuses leave it unchanged.
        If Projektauftrag.AuftragStatus = TypAuftragStatus.StatusLieferschein Then
            RS.SonstKey = Projektauftrag.SonstKey
        ElseIf Projektauftrag.AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            RS.SonstKey = Projektauftrag.SonstKey
        ElseIf Projektauftrag.AuftragStatus = TypAuftragStatus.StatusGutschrift Then
            RS.SonstKey = Projektauftrag.SonstKey
        End If

        RS.LfdZaehler = Projektauftrag.GetNeuenLfdZähler()

        If LVNummer <> "" Then
            RS.OZ = Left(LVNummer, cAuftragAdrGruppe_Lieferadresse)
        End If

        If BestellNr.Trim() <> "" Then
            RS.BestellNummer = BestellNr
        Else
            RS.BestellNummer = " "
        End If

        RS.ArtikelNummer = " "
        RS.MATCHCODE = " "

        If HKZ <> "" Then
            RS.HKZ = HKZ
        Else
            RS.HKZ = "    "
        End If

        On Error Resume Next
        RS.Menge = Menge
        On Error GoTo Err_LaumZuordnen
        RS.Einheit = Einheit

        If objProtokoll IsNot Nothing Then
            objProtokoll.SetInfoText(Right(RS.LfdNummer, 6), "Einzelpreis auf EK gesetzt")
        End If

        ' Here EK is stored as EP directly, with no currency conversion step, so PreisInfoPreis
        ' below also equals the raw EK when Multi is 1.
        RS.EP = EK

        If objProtokoll IsNot Nothing Then
            If HKZ <> "" And BestellNr <> "" Then
                Dim ASuch As New Artikel.Suchen.Suche
                With ASuch
                    .AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Artikel
                    .HKZ = HKZ
                    .SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstEuroArtikelNr
                    .LangTextLesen = False
                    .RohstoffeLesen = True
                    .Suchbegriff = BestellNr
                    .Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
                    .PreisPerBeruecksichtigen = True
                    .StartSatzSuche(False)
                    If ASuch.ArtikelSatz Is Nothing = False AndAlso .AnzahlSaetze > 0 AndAlso ASuch.ArtikelSatz.HKZ = HKZ AndAlso ASuch.ArtikelSatz.BestellNr = BestellNr Then
                        If ASuch.ArtikelSatz.EK > EK Then
                            objProtokoll.SetInfoText(Right(RS.LfdNummer, 6), "Preis im Artikelstamm (" & Format(ASuch.ArtikelSatz.EK, "#,##0.00") & ") > Angebotspreis (" & Format(EK, "#,##0.00") & ")")
                        Else
                            objProtokoll.SetInfoText(Right(RS.LfdNummer, 6), "Achtung: Preis im Artikelstamm (" & Format(ASuch.ArtikelSatz.EK, "#,##0.00") & ") < Angebotspreis (" & Format(EK, "#,##0.00") & ")!!")
                        End If
                    End If
                End With
            End If
        End If

        If VK > 0 And EK > 0 And VK <> EK Then
            If objProtokoll IsNot Nothing Then
                objProtokoll.SetInfoText(Right(RS.LfdNummer, 6), "VK und EK übergeben;VK <> EK;Multi=VK/EK;Preisinfoart auf Brutto gesetzt")
            End If
            RS.Multi = VK / EK
            RS.PreisInfoArt = "Brutto"
            RS.PreisInfoPreis = VK
        Else
            RS.Multi = 1
            RS.PreisInfoArt = "Brutto"
            RS.PreisInfoPreis = RS.EP
            If objProtokoll IsNot Nothing Then
                objProtokoll.SetInfoText(Right(RS.LfdNummer, 6), "EK als Preisinfopreis übernommen;Preisinfoart auf Brutto gesetzt")
            End If
        End If

        RS.Langtext = " "
        If Kurz1.Trim() <> "" Then
            RS.Kurz1 = Left(Kurz1, StatusSchlußRechnung)
            If Langtext = "" Then RS.Langtext = Kurz1
        Else
            RS.Kurz1 = ""
        End If
        If Kurz2.Trim() <> "" Then
            RS.Kurz2 = Left(Kurz2, StatusSchlußRechnung)
            If Langtext = "" AndAlso Trim(RS.Langtext.ToString()) <> "" Then RS.Langtext = RS.Langtext & vbNewLine & Kurz2
        Else
            RS.Kurz2 = ""
        End If
        If Kurz3.Trim() <> "" Then
            RS.Kurz3 = Left(Kurz3, StatusSchlußRechnung)
            If Langtext = "" AndAlso Trim(RS.Langtext) <> "" Then RS.Langtext = RS.Langtext & vbNewLine & Kurz3
        End If
        If Kurz4.Trim() <> "" Then
            RS.Kurz4 = Left(Kurz4, StatusSchlußRechnung)
            If Langtext = "" AndAlso Trim(RS.Langtext.ToString()) <> "" Then RS.Langtext = RS.Langtext & vbNewLine & Kurz4
        End If

        If Langtext <> "" Then RS.Langtext = Langtext

        RS.PreisProLohnMinute = 0
        RS.Lohnminuten = 0


        RS.MinutenWahl = Minutenwahlauftrag
        RS.LohnMinutenEigen = 0
        RS.LohnMinutenFremd = 0
        RS.Kennung = 0

        On Error Resume Next
        RS.Kennung = Kennung

        ' Only TmpFormatZahl is set in this overload; FormatID's result goes through CInt, and a
        ' failure there is skipped under Resume Next.
        RS.TmpFormatZahl = CInt(FormatID(RS.Zeilentyp, RS.Kennung))
        On Error GoTo Err_LaumZuordnen

        Aktion = ""
        ' Returns True only after every write; the handler below leaves the result at False.
        AB_LaumZuordnen = True
        Exit Function

Err_LaumZuordnen:
        MsgBox("Fehler in Laum zuordnen")
        Exit Function
    End Function

    ''' <summary>
    ''' Delegates to the Quatero.Basis class of the same name and passes both ByRef outputs through,
    ''' so GaebVersion and Austauschphase are filled by that call.
    ''' </summary>
    Public Shared Function AB_IsGaebDatei(ByVal Dateiname As String, ByRef GaebVersion As Integer, ByRef Austauschphase As Integer) As Boolean
        Return Global.Quatero.Basis.evrovanProjektauftrag.AB_IsGaebDatei(Dateiname, GaebVersion, Austauschphase)
    End Function

    ''' <summary>
    ''' True when SKey starts with "Ohne", "Kopie" or "Manuell", or equals "KEINE", all compared
    ''' without case; e.g. "kopie-7" gives True and "AB-100" gives False. Left on a shorter string
    ''' returns the whole string, so short keys simply fail the prefix tests.
    ''' </summary>
    Public Shared Function IsTempSonstKey(ByVal SKey As String) As Boolean
        Return Not (Left(SKey, 4) <> "Ohne" AndAlso Left(SKey, 5) <> "Kopie" AndAlso Left(SKey, 7) <> "Manuell") OrElse SKey = "KEINE"

    End Function

    ''' <summary>
    ''' Declared without a return type, so the Boolean result is returned as Object. It is True for
    ''' the partial, final and credit-note invoice statuses and the four Regie invoice and credit
    ''' statuses; every other status, including delivery notes, gives False.
    ''' </summary>
    Public Shared Function StatusInDebitorenBuchen(ByVal AStatus As TypAuftragStatus)
        Return (
                AStatus = TypAuftragStatus.StatusAbschlagRechnung OrElse
                AStatus = TypAuftragStatus.StatusGutschrift OrElse
                AStatus = TypAuftragStatus.StatusSchlußRechnung OrElse
                AStatus = TypAuftragStatus.RegieWartungsrechnung OrElse
                AStatus = TypAuftragStatus.RegieSammelrechnung OrElse
                AStatus = TypAuftragStatus.RegieRechnung OrElse
                AStatus = TypAuftragStatus.RegieGutschrift
                )

    End Function

    Public Shared Function GetADOConnection(ByVal _RegistryFirma As String) As String
        ' Reads ODBC_Connect from the System section of the VB registry settings under the given
        ' company name. GetSetting yields an empty string when the key is missing, and that value
        ' is handed to SqlHilf.GetSQLADOString with False.
        Return SqlHilf.GetSQLADOString(GetSetting(_RegistryFirma, "System", "ODBC_Connect"), False)
    End Function
End Class
