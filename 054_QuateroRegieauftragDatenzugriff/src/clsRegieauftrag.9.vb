' Fills a billing-type order (Regieauftrag) with defaults from its billing address and from global
' and module presets, builds informational texts for work and maintenance orders, assigns a new
' document number for a given status, checks a list price against a multiplier and the purchase
' price, and counts the order's stored files. DefaultwerteUebernehmen copies address values into
' the order and RegieDaten, then for work and maintenance orders calls RegieInfoTexteUpdate, which
' combines the description, history and equipment/measurement builders and writes their results
' back into RegieDaten. RegieDaten, AuftragStatus and AuftragNr are the shared state;
' AuftragStatus must be set before defaults are taken, because several presets are chosen by
' status. ListeMulti, set while taking defaults, is later read by Regie_BruttoPreisCheck. Option
' Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Adressen.Allgemein.Adresse
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff.clsEntityBase
Imports Quatero.Adressen.Allgemein
Imports System.ComponentModel
Imports Quatero.CFG.Service
Imports Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals
Imports Quatero.Basis.IxmeTo.EvrovanCommonDialogs

Partial Public Class clsRegieauftrag
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Listenpreis mit dem Listenmultiplikator prüfen
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Regie_BruttoPreisCheck(Ident As Long, KZ As Integer, VKListe As Double, EK As Double, PreisGruppe As String) As Double
        ' The result starts as the given list price and comes back unchanged when the article has
        ' a positive fixed surcharge multiplier and the global option applies that multiplier to
        ' list prices too.
        Dim Ergebnis As Double
        Dim VKListeAlt As Double = VKListe
        Ergebnis = VKListe
        ' DLookUp reads RegieZuschlagsMultiFest from the Artikel row whose Nummer equals Ident.
        If UtilDouble.NZ(SqlConnect.DLookUp("RegieZuschlagsMultiFest", "Artikel", "Nummer=" & Ident)) > 0 AndAlso GlobaleVorgaben.Artikel_ZuschlagsMultiAuchFuerListe Then
            ' Listenpreis bleibt unverändert
        Else
            ' The list price times the order's list multiplier is rounded to two decimals, with
            ' Regie_MultiListeVorgabe passed to UtilDouble.NZ as the fallback; for example 10 ×
            ' 1.2 gives 12.00.
            Dim VKMulti As Double = UtilDouble.SetNachkomma(UtilDouble.NZ(VKListe) * UtilDouble.NZ(RegieDaten.ListeMulti, GlobaleVorgaben.Regie_MultiListeVorgabe), 2)
            ' For KZ 60 the purchase-price comparison is skipped and the list price stays as
            ' passed in.
            If Not UtilInt.NZ(KZ) = 60 Then
                ' With list price 10 and multiplier 1.2: EK 11 gives 12; EK 13 gives 13, because
                ' 12 is not above 13 and 10 is below it; with multiplier 0.8 and EK 9 the price
                ' stays 10.
                If VKMulti > EK Then
                    VKListe = VKMulti
                ElseIf VKListe < EK Then
                    VKListe = EK
                End If
            End If
            ' When a price group is given and ArtikelPreise holds a row for this article and
            ' group, the original list price is restored, discarding any multiplier or EK
            ' adjustment; single quotes are doubled for the SQL literal.
            If PreisGruppe.Trim <> "" Then
                If Not UtilDouble.NumLeer(SqlConnect.DLookUp("ArtikelIdent", "ArtikelPreise", "ArtikelIdent=" & Ident & " AND PreisGruppe='" & Replace(PreisGruppe, "'", "''") & "'")) Then VKListe = VKListeAlt
            End If
            Ergebnis = VKListe
        End If
        Return Ergebnis
    End Function

    Public Event SonstKeyChanged As SonstKeyChangedEventHandler

    ''' <summary>
    ''' Event Raise SonstKeyChanged. Es wird breits beim Auftragsstatus abgefangen, Bearbeiten erlaubt
    ''' </summary>
    ''' <param name="AuftragStatus"></param>
    ''' <param name="AlterSonstKey"></param>
    ''' <param name="NeuerSonstKey"></param>
    ''' <remarks></remarks>
    Public Overridable Sub RaiseEvent_SonstKeyChanged(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String)
        ' Sets the flag that reloads the project selection list, then refreshes the edit check
        ' before the event is raised; exceptions from either step or from event handlers end in
        ' the Catch and do not reach the caller.
        Try
            blnProjektAuswahllisteReload = True

            ' Bearbeiten auf "False" setzen, damit wieder zurück transportiert wird.
            RefreshCheckBearbeitenErlaubt()

            RaiseEvent SonstKeyChanged(AuftragStatus, AlterSonstKey, NeuerSonstKey)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub RefreshCheckBearbeitenErlaubt()

    End Sub
    ''' <summary>
    ''' ''' Standartwerte beim z.B. Bankverbindung, Filename übernehmen
    ''' </summary>
    ''' <param name="typAdr">Adresse am Auftrag Rechnungsadresse</param>
    ''' <remarks></remarks>
    Public Sub DefaultwerteUebernehmen(typAdr As Adresse)
        ' A Nothing address skips all address and preset defaults, but the info-text update at the
        ' end still runs for work and maintenance orders.
        If typAdr IsNot Nothing Then

            With typAdr
                ' This value is recalculated further down, where the "control by presets" mode
                ' defers to the module preset; the later assignment wins.
                UseArbeitswerte = (.ArbeitszeitArt = AdrArbeitszeitArt.Nach_Arbeitswerte_abrechnen)

                ' Payment term, discount term and discount rate each take the address value only
                ' when it is above zero; zero or negative falls back to the global default, e.g.
                ' Regie_Zahlungsfrist 0 gives REGIE_ZahlungZiel.
                If .Regie_Zahlungsfrist > 0 Then
                    Zahlziel = .Regie_Zahlungsfrist
                Else
                    Zahlziel = GlobaleVorgaben.REGIE_ZahlungZiel
                End If

                If .Regie_Skontofrist > 0 Then
                    Skontoziel = .Regie_Skontofrist
                Else
                    Skontoziel = GlobaleVorgaben.REGIE_SkontoZiel
                End If

                If .Regie_Skonto > 0 Then
                    Skontosatz = .Regie_Skonto
                Else
                    Skontosatz = GlobaleVorgaben.REGIE_SkontoSatz
                End If

                ZahlzielZuMonatsende = typAdr.ZahlzielZuMonatsende


                ' UST always gets the full VAT rate, while MWST comes from the address; MWST later
                ' selects the counter account.
                UST = GlobaleVorgaben.MWSTSatz_voll
                MWST = typAdr.MwSt

                RegieDaten.Rechnungskopien = typAdr.Rechnungskopien

                ' Vortextübernehmen
                RegieDaten.VorNummer = ProjektRegieVorgaben.Regie_VorgabeTextNummer_Vortext(AuftragStatus)
                RegieDaten.VorText = ProjektRegieVorgaben.GetVorgabe_Vortext(RegieDaten.VorNummer)

                ' ' Schlusstext  holen
                RegieDaten.SchlussNummer = .SchlussTextNummer
                ' Without a closing-text number on the address, the status preset's number and its
                ' text are used; otherwise the text is built from the address's number through
                ' UtilString.ConcatStrings.
                If RegieDaten.SchlussNummer = "" Then
                    RegieDaten.SchlussNummer = ProjektRegieVorgaben.Regie_VorgabeTextNummer_Schlusstext(AuftragStatus)
                    RegieDaten.SchlussText = ProjektRegieVorgaben.GetVorgabe_Schlusstext(RegieDaten.SchlussNummer)
                Else
                    RegieDaten.SchlussText = UtilString.ConcatStrings(
                        {ProjektRegieVorgaben.GetVorgabe_Schlusstext(typAdr.SchlussTextNummer),
                        ProjektRegieVorgaben.GetVorgabe_Schlusstext(RegieDaten.SchlussNummer)}, Nothing)
                End If

                KalkulationArt = objGlobaleVorgaben.Regie_Kalkulationsart

                ' Version 16.01.4
                ABA_Status = clsRegieauftrag.cABAStatus_Erfasst

                ' Kontonummer für Provision speichern
                RegieDaten.Konto = .FiBuKontonummer
                ' Maintenance credit notes get the maintenance counter account; every other status
                ' gets the general one, both chosen by the MWST value.
                If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.Wartungsgutschrift Then
                    RegieDaten.GegenKonto = objGlobaleVorgaben.REGIE_GetGegenkontoWartung(MWST)
                Else
                    RegieDaten.GegenKonto = objGlobaleVorgaben.REGIE_GetGegenkonto(MWST)
                End If

                ' Zahltext
                RegieDaten.ZahlNummer = .ZahlTextNummer
                ' The payment text number falls back to the status preset when the address has
                ' none; the payment condition is then looked up from whichever number applies.
                If RegieDaten.ZahlNummer = "" Then
                    RegieDaten.ZahlNummer = ProjektRegieVorgaben.Regie_VorgabeTextNummer_Zahltext(AuftragStatus)
                End If
                RegieDaten.ZahlBedingung = ProjektRegieVorgaben.GetVorgabe_Zahltext(RegieDaten.ZahlNummer)

                ' Overrides the earlier UseArbeitswerte: the preset decides in the "control by
                ' presets" mode, otherwise only the "bill by work values" mode turns it on.
                If .ArbeitszeitArt = AdrArbeitszeitArt.Ueber_Vorgabewerte_steuern Then
                    UseArbeitswerte = ProjektRegieVorgaben.AUFTR_UseArbeitswerte
                Else
                    UseArbeitswerte = (.ArbeitszeitArt = AdrArbeitszeitArt.Nach_Arbeitswerte_abrechnen)
                End If
                RegieDaten.SonderBemerkung = .ExterneBemerkung

                MinutenProArbeitswert = ProjektRegieVorgaben.REGIE_MinutenProArbeitswert(AuftragStatus)

                ' The "order number below" flag is the negation of the preset for printing order
                ' numbers.
                RegieDaten.Vor_BestellNrUnter = Not ProjektRegieVorgaben.Regie_BestellNrDrucken
                RegieDaten.Vor_LangtextDrucken = ProjektRegieVorgaben.Regie_LangtextDrucken
                RegieDaten.Vor_ÜberträgeDrucken = ProjektRegieVorgaben.Regie_UebertraegeDrucken
                RegieDaten.Vor_MengenEinheitDrucken = ProjektRegieVorgaben.Regie_MengenEinheitDrucken
                RegieDaten.Vor_MengenEinheitExtraZeile = ProjektRegieVorgaben.Regie_MengenEinheitExtraZeile
                RegieDaten.Vor_RabattTextDrucken = ProjektRegieVorgaben.Regie_RabatttextDrucken
                RegieDaten.Vor_VorgangsNrUnter = ProjektRegieVorgaben.Regie_VorgangUnter

                ' Any nonzero repositioning preset turns repositioning on.
                RegieDaten.Vor_VorDruckPositionieren = (ProjektRegieVorgaben.Regie_NeuPositionieren <> 0)

                RegieDaten.Leerzeilen = ProjektRegieVorgaben.Regie_AnzLeerZeilen


                RegieDaten.Vor_LSMitPreise = ProjektRegieVorgaben.Regie_LieferscheintMitPreis
                RegieDaten.Vor_AbAdresseImmerDrucken = ProjektRegieVorgaben.Regie_BaustelleImmerDrucken
                RegieDaten.Vor_LeerzeilenImPaket = (ProjektRegieVorgaben.Regie_LeerzeilenImPaket) ' 0= False
                RegieDaten.Vor_ExterneBemerkungDrucken = ProjektRegieVorgaben.Regie_ExterneBemerkungDrucken
                RegieDaten.Vor_TeilRechnungMitMwst = ProjektRegieVorgaben.Regie_TeilrechnungMitMwst

                RegieDaten.ZuschlagMulti = ProjektRegieVorgaben.Regie_MultiVorgabe

            End With

            ' These presets are copied for every non-Nothing address, outside the With block;
            ' ListeMulti is the multiplier Regie_BruttoPreisCheck applies.
            RegieDaten.ListeMulti = ProjektRegieVorgaben.Regie_MultiListeVorgabe

            RegieDaten.Vor_PosWahlfrei = ProjektRegieVorgaben.Regie_PosWahlfrei

            ' Bilder drucken Version 1.2 20.02.2017
            RegieDaten.BilderDrucken = ProjektRegieVorgaben.Regie_BilderDrucken

            ' Version 16.01.3.71
            RegieDaten.Vor_Druckvorlage = ProjektRegieVorgaben.Regie_Druckvorlage

            ' Version 1.0.1 05.02.2020
            RegieDaten.IDBankverbindung = ProjektRegieVorgaben.Regie_IDBankverbindung
        End If

        ' 15.01.04
        ' Aufruf im neuen Kopierauftrag
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag Then
            ' Runs even when typAdr is Nothing, as long as the status is a work or maintenance
            ' order.
            RegieInfoTexteUpdate()
        End If
    End Sub
    ''' <summary>
    ''' RegieTexte nach Versionsupdate 16.01.2
    ''' </summary>
    ''' <remarks>Version 16.01.4 - 03.04.18 Änderungsdatum ABA Abfragevariablen initialisieren</remarks>
    Protected Sub RegieInfoTexteUpdate()
        ' Customer and equipment keys come from RegieDaten, and the current order number is
        ' excluded from the history.
        Dim ausstNr As Integer = 0, B_Gruppe As Integer = 0
        Dim B_KundenNummer As Integer = 0, historieText As String, beschreibungText As String
        Dim AusstattungText As String = "", MesswerteText As String = ""
        ausstNr = RegieDaten.AusstattungsNummer
        B_Gruppe = RegieDaten.B_Gruppe
        B_KundenNummer = RegieDaten.B_KundenNummer
        beschreibungText = GetRegieBeschreibungFromPlatzHalter(B_Gruppe, B_KundenNummer)
        historieText = MakeABAHistorieText(Me.AuftragNr, ausstNr, B_Gruppe, B_KundenNummer)
        MakeABAAusstattungUndMesswerteText(Me.AuftragNr, AusstattungText, MesswerteText)

        ' The history text is always overwritten, even with an empty string, while equipment,
        ' measurement and description texts are replaced only when the builders return something,
        ' so existing values survive an empty lookup.
        RegieDaten.HistorieText = historieText
        If AusstattungText <> "" Then
            RegieDaten.AusstattungText = AusstattungText
        End If
        If MesswerteText <> "" Then
            RegieDaten.MesswerteText = MesswerteText
        End If
        If beschreibungText <> "" Then
            RegieDaten.Beschreibung = beschreibungText
        End If

    End Sub

    ''' <summary>
    ''' Builds a description from the three global template parts by replacing each "[ColumnName]"
    ''' with that column's value from the customer's first AdressenUserDef row, then optionally
    ''' appends phone contacts; for example the template "Code [Feld]" with Feld = "A1" gives "Code
    ''' A1".
    ''' </summary>
    Protected Function GetRegieBeschreibungFromPlatzHalter(B_Gruppe As Integer, B_KundenNummer As Long) As String
        Dim BeschreibungText As String = "", dt As DataTable, dr As DataRow
        dt = SqlConnect.OpenDataset("SELECT * FROM AdressenUserDef WHERE ADRGruppe=" & B_Gruppe & " AND ADRNummer=" & B_KundenNummer).Tables(0)
        Dim kontaktText As String = ""
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            BeschreibungText = GlobaleVorgaben.RegieBeschreibungText_1 & GlobaleVorgaben.RegieBeschreibungText_2 & GlobaleVorgaben.RegieBeschreibungText_3
            For Each col As DataColumn In dt.Columns
                ' CompareMethod.Text lets "[feld]" match the column Feld as well.
                BeschreibungText = Replace(BeschreibungText, "[" & col.ColumnName & "]", dr(col), , , CompareMethod.Text)
            Next
        End If
        ' With the global option, up to 10 phone entries ordered by Bezeichnung are appended, each
        ' starting with a line break as "Bezeichnung: Telefon"; without a user-defined row the
        ' result holds only these contact lines.
        If GlobaleVorgaben.Regie_BeschreibungMitKontakt Then
            dt = SqlConnect.OpenDataset("SELECT top 10 * FROM Telefon WHERE ADRGruppe=" & B_Gruppe & " AND ADRNummer=" & B_KundenNummer & " Order By Bezeichnung").Tables(0)
            If dt.Rows.Count > 0 Then
                For Each dr In dt.Rows
                    kontaktText = kontaktText & vbCrLf & UtilString.NZ(dr("Bezeichnung")) & ": " & UtilString.NZ(dr("Telefon"))
                Next
            End If
        End If
        Return BeschreibungText & kontaktText
    End Function
    ''' <summary>
    ''' History Text für RegieDaten erstellen
    ''' </summary>
    ''' <param name="VorgangsNummer">Nummer des aktuellen Vorganges</param>
    ''' <param name="AusstattungsNummer">History für Ausstattung oder Kunden</param>
    ''' <param name="KundenGruppe">Gruppe des Kunden</param>
    ''' <param name="Kundennummer">NUmmer des Kunden</param>
    ''' <returns></returns>
    ''' <remarks>naher V1.0.16.01</remarks>
    Protected Function MakeABAHistorieText(ByVal VorgangsNummer As String, ByVal AusstattungsNummer As Integer, _
     Optional ByVal KundenGruppe As Integer = 1, Optional ByVal Kundennummer As Integer = 0) As String
        ' The filter uses the equipment number when it is nonzero and history is not configured
        ' per customer, otherwise customer group and number when both are nonzero; with neither,
        ' an empty string is returned without a query.
        Dim termin As String, dt As DataTable, historySQLWhere As String = ""

        ' Termin
        If AusstattungsNummer <> 0 AndAlso GlobaleVorgaben.RegieHistorieNachKunde = False Then
            historySQLWhere = "AusstattungsNummer=" & AusstattungsNummer
        ElseIf Kundennummer <> 0 AndAlso KundenGruppe <> 0 Then
            historySQLWhere = "Gruppe=" & KundenGruppe & " AND KundenNummer=" & Kundennummer
        Else
            Return ""
        End If
        termin = ""
        ' The current order is left out by its Nummer, with single quotes doubled for the SQL
        ' literal.
        historySQLWhere = historySQLWhere & " AND Nummer <> '" & Replace(VorgangsNummer, "'", "''") & "'"

        ' gelöschte, reserviert oder unbestätigte History werden nicht angezeigt
        dt = SqlConnect.OpenDataset("SELECT TOP 20 Nummer, Termin, Monteur, ArbeitsauftragBemerkung,Beschreibung, DurchgeführteArbeiten FROM KleinteilKopf WHERE " & historySQLWhere & " Order by ErfassungsDatum DESC").Tables(0)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                termin = termin & "Vorgang: " & UtilString.NZ(dr("Nummer"), "nicht angegeben") & vbCrLf ', Vg Prio 2b 17.12.21 Zeilenumbruch bei (vbCrLf) anstelle von Trennstrich
                termin = termin & "Termin: " & UtilString.NZ(dr("Termin"), "nicht angegeben") & vbCrLf
                If UtilString.NZ(dr("Monteur")).Trim <> "" Then
                    termin = termin & "Monteur: " & UtilString.NZ(dr("Monteur"), "nicht angegeben") & vbCrLf
                End If
                If UtilString.NZ(dr("ArbeitsauftragBemerkung")).Trim <> "" Then
                    termin = termin & "Durchzuführende Arbeiten: " & UtilString.NZ(dr("ArbeitsauftragBemerkung"), "nicht angegeben") & vbCrLf
                End If
                If UtilString.NZ(dr("DurchgeführteArbeiten")).Trim <> "" Then
                    ' jetzt kommt die Bemerkung, Arbeitsbericht oder Standartfeld: Beschreibung
                    termin = termin & "Durchgeführte Arbeiten: " & UtilString.NZ(dr("DurchgeführteArbeiten"), "nicht angegeben") & vbCrLf
                ElseIf UtilString.NZ(dr("Beschreibung")).Trim <> "" Then
                    termin = termin & "Durchgeführte Arbeiten: " & UtilString.NZ(dr("Beschreibung"), "nicht angegeben") & vbCrLf
                Else
                    ' nichts gefunden
                End If

                ' An empty line separates the blocks of consecutive orders.
                termin = termin & vbCrLf
            Next
        End If

        ' All single quotes are removed from the finished history text.
        Return Replace(termin, "'", "", , , CompareMethod.Text)
    End Function
    ''' <summary>
    ''' Ausstattungs und Messwertetext erstellen
    ''' </summary>
    ''' <param name="KopfNummer">Nummer des aktuellen Auftrags</param>
    ''' <param name="AusstattungText">Text der Ausstattung retour</param>
    ''' <param name="MesswerteText">Text der Messwerte retour</param>
    ''' <remarks></remarks>
    Protected Sub MakeABAAusstattungUndMesswerteText(ByVal KopfNummer As String, ByRef AusstattungText As String, ByRef MesswerteText As String)
        ' The typed tables start empty and are filled by Ausstattung_Tabelle_Fuellen only when the
        ' order has equipment.
        Dim dt As DataTable, txt As String = "", txtMW As String = "", Anlagebez As String = ""
        Dim dtAusstattung As New TMPPDA_Auswahl_Ausstattung.TMPPDA_Auswahl_AusstattungDataTable
        Dim dtMesswerte As New TMPPDA_Auswahl_Messwerte.TMPPDA_Auswahl_MesswerteDataTable
        ' Runtime errors are not raised to the caller: execution resumes after the failing
        ' statement, and the ByRef outputs get whatever text had been built.
        On Error GoTo ErrKlärung

        ' Kopfdatensatz öffnen und Ausstattungsnummer entnehmen
        dt = SqlConnect.OpenDataset("SELECT Nummer, AusstattungsNummer FROM KleinteilKopf WHERE Nummer='" & Replace(KopfNummer, "'", "''") & "' AND ISNULL(AusstattungsNummer,0)<>0").Tables(0)

        ' Ausstattungsdaten und Messwerte auf Anlage eröffnen
        If dt.Rows.Count > 0 Then
            ' The equipment name is read from KD_Anlagen, where AnlageID equals the order's
            ' equipment number.
            Anlagebez = UtilString.NZ(SqlConnect.DLookUp("Bezeichnung", "KD_Anlagen", "AnlageID=" & dt.Rows(0)("AusstattungsNummer")))
            evrovanRegieauftrag.Ausstattung_Tabelle_Fuellen(AuftragNr, dt.Rows(0)("AusstattungsNummer"), dtAusstattung, dtMesswerte, False, "")
        End If

        ' Ausstattungs und Messwertetext erstellen
        If dtAusstattung.Rows.Count > 0 Then
            ' The equipment text starts with "Anlage: name" and a blank line, then one
            ' "Bezeichnung: Wert" line per row, using "nicht angegeben" for a null value.
            txt = "Anlage: " & Anlagebez & vbCrLf & vbCrLf
            For Each dr As TMPPDA_Auswahl_Ausstattung.TMPPDA_Auswahl_AusstattungRow In dtAusstattung.Rows
                txt = txt & UtilString.NZ(dr.Bezeichnung, ":") & ": " & IIf(dr.IsWertNull = False, dr.Wert, "nicht angegeben") & vbCrLf
            Next
        End If
        If dtMesswerte.Rows.Count > 0 Then
            For Each dr As TMPPDA_Auswahl_Messwerte.TMPPDA_Auswahl_MesswerteRow In dtMesswerte.Rows
                ' Each measurement block always starts with a Datum line, empty for a null date;
                ' every value is printed only when nonzero, with its unit. For example,
                ' Abgastemperatur 120 with all other values 0 gives "Datum: …", then "Abgastemp:
                ' 120 °C" and a blank line.
                txtMW = txtMW & "Datum: " & IIf(IsDBNull(dr("Datum")), "", dr("Datum")) & vbCrLf

                If dr.Abgastemperatur <> 0 Then
                    txtMW = txtMW & "Abgastemp: " & dr.Abgastemperatur & " °C" & vbCrLf
                End If
                If dr.Raumtemperatur <> 0 Then
                    txtMW = txtMW & "Raumtemp: " & dr.Raumtemperatur & " °C" & vbCrLf
                End If
                If dr.Kohlendioxyd <> 0 Then
                    txtMW = txtMW & "Kohlendioxyd: " & dr.Kohlendioxyd & " %" & vbCrLf
                End If
                If dr.Sauerstoff <> 0 Then
                    txtMW = txtMW & "Sauerstoff: " & dr.Sauerstoff & " %" & vbCrLf
                End If
                If dr.Kohlenmonoxyd <> 0 Then
                    txtMW = txtMW & "Kohlenmonoxyd: " & dr.Kohlenmonoxyd & " ppm" & vbCrLf
                End If

                If dr.Stickstoffmonoxyd <> 0 Then
                    txtMW = txtMW & "Stickstoffmonoxyd: " & dr.Stickstoffmonoxyd & " ppm" & vbCrLf
                End If
                ' Rußzahl kann 0 sein
                If dr.Rußzahl <> 0 Then
                    txtMW = txtMW & "Rußzahl: " & dr.Rußzahl & vbCrLf
                End If
                If dr.Abgasverlust <> 0 Then
                    txtMW = txtMW & "Abgasverlust: " & dr.Abgasverlust & vbCrLf
                End If
                If dr.Wirkungsgrad <> 0 Then
                    txtMW = txtMW & "Wirkungsgrad: " & dr.Wirkungsgrad & vbCrLf
                End If
                If dr.Bemerkung <> "" Then
                    txtMW = txtMW & "Bemerkung: " & dr.Bemerkung & vbCrLf
                End If
                txtMW = txtMW & vbCrLf
            Next
        End If

        ' Both outputs are assigned only here; without equipment both are empty, and
        ' RegieInfoTexteUpdate then keeps its previous texts.
        AusstattungText = txt
        MesswerteText = txtMW

        Exit Sub
ErrKlärung:
        Resume Next
    End Sub

    Public Sub NeuenSonstKeyVergeben(FuerStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus, Optional LogAufrufManuell As Boolean = False)

        ' The number range comes from the status; if none is returned, no number is assigned and
        ' no change notification is raised.
        Dim objNK As Quatero.Basis.Nummernkreise = Nothing
        objNK = evrovanRegieauftrag.GetCorrectSonstKeyNummernkreisObject(FuerStatus)
        If Not objNK Is Nothing Then
            ' NurVorschlag is cleared before any branch reads NeueNummer.
            objNK.NurVorschlag = False
            ' The status selects which number property receives the new number. Partial invoices,
            ' invoices and maintenance credit notes share RechnungNr, and unlisted statuses get no
            ' number. The log entry uses Me.AuftragStatus, not FuerStatus.
            Select Case FuerStatus
                Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAngebot
                    Me.AngebotNr = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.AngebotNr, "")
                Case evrovanProjektauftrag.TypAuftragStatus.Regieauftrag
                    Me.AuftragsNummer = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.AuftragsNummer, "")
                Case evrovanProjektauftrag.TypAuftragStatus.RegieLieferschein
                    Me.LieferscheinNr = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.LieferscheinNr, "")
                Case evrovanProjektauftrag.TypAuftragStatus.RegieGutschrift
                    Me.GutschriftNr = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.GutschriftNr, "")
                Case evrovanProjektauftrag.TypAuftragStatus.Teilrechnung, evrovanProjektauftrag.TypAuftragStatus.RegieRechnung, evrovanProjektauftrag.TypAuftragStatus.Wartungsgutschrift
                    Me.RechnungNr = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.RechnungNr, "")
                Case evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                    Me.ArbeitsauftragNr = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.ArbeitsauftragNr, "")
                Case evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                    Me.WartungsauftragNr = objNK.NeueNummer
                    If LogAufrufManuell Then LogSonstKeyÄnderung(ProgLog.EvrovanModul.evrovanManuellerAufruf, Me.AuftragStatus, Me.AuftragNr, Me.WartungsauftragNr, "")
            End Select
            ' Raised whenever a number range was found, even for a status without a matching
            ' branch.
            PropertyChanged("AnzeigeSonstKey")
        End If

    End Sub

    Public ReadOnly Property AnzahlDokumente As Integer
        Get
            Dim filelst As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            ' Every read enumerates all files under AuftragFilesPfad, including subfolders, and
            ' overwrites intAnzahlDokumente; FileSystem.GetFiles throws if the folder does not
            ' exist. The ".evrovan\" match ignores case.
            filelst = FileIO.FileSystem.GetFiles(Me.AuftragFilesPfad, FileIO.SearchOption.SearchAllSubDirectories, "*.*")
            intAnzahlDokumente = filelst.Count
            For Each fn As String In filelst
                ' Files under any folder ending in ".evrovan" are not counted. Example: 5
                ' files, 2 of them in X.evrovan\, gives 3.
                If InStr(fn, ".evrovan\", CompareMethod.Text) > 0 Then intAnzahlDokumente -= 1
            Next
            Return intAnzahlDokumente
        End Get
    End Property

End Class
