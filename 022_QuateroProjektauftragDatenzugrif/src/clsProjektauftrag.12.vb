' Builds the texts and deduction amounts that a printed invoice uses to list an order's earlier
' down-payment invoices, and rebuilds them when the order's net/gross setting for those invoices
' changes. Each down-payment invoice row goes through four passes: without and with reconciliation
' against the debtor ledger, each on a net and a gross basis. Each pass converts amounts from the
' home currency to the print currency, fills placeholder templates, and builds a long and a short
' text through ABAusgabeBezAufbauen. Each pass adds a row to the temporary print table, keyed by
' program ID and order number, and writes the invoice row back at once; the temp rows are saved in
' one batch at the end, after the order's earlier temp rows were deleted. A running flag keeps the
' build from re-entering itself, and Option Compare Text makes string comparisons here, such as
' invoice numbers and currency codes, ignore case.
Option Compare Text

Imports Quatero.Artikel.Daten
Imports Quatero.Basis.App
Imports Quatero.Basis.CustomEvents
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Interfaces

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang
    Implements Quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements IDisposable
    Implements IZUGFeRD_DateianhangVerarbeitung

    '--------------------------------
    Public Sub AbschlagsrechnungenAusgabeBezAufbauen(AktRechnungsDatum As Date,
                                                     ByRef GewählteAntwort_MitDebiAbgleichen As Boolean,
                                                     Optional AktRechNr As String = "")

        'Füllt TMPDrucktabelle_ABRechnungen auf, damit später daraus die Rechnungsvariante für die
        '   Druckausgabe generiert werden kann;
        ' alle TMPDrucktabelle-Einträge des Auftrags werden vorher gelöscht,
        ' falls sie noch aus einem früheren Lauf existieren
        If blnAbschlagsrechnungenAusgabeBezAufbauenLäuft Then Exit Sub
        ' While a build runs, any further call, such as one triggered through the AB_Netto setter,
        ' returns at once without building anything.
        blnAbschlagsrechnungenAusgabeBezAufbauenLäuft = True

        Dim AusgabeBez As String
        Dim blnErledigt As Boolean
        Dim AusgabeBezKurz As String
        Dim blnPreisbasisNetto As Boolean
        Dim blnMitDebiAbgleichVorgabe As Boolean
        Dim blnMitDebiAbgleich As Boolean
        Dim blnDebiWerteGefunden As Boolean
        Dim blnUnterschiedlicheMWStSatzZurGutRechnung As Boolean
        Dim intMit_Ohne_Debiabgleich As Integer, intj As Integer
        Dim AbzugBetrag As Double
        Dim dblMWStSatzAktRechnung As Double

        Dim dteRechVom As Date
        Dim dblNettoZahlBetrag As Double
        Dim dblBruttoZahlBetrag As Double
        Dim RechBetrag_NettoGebucht As Double
        Dim RechBetrag_BruttoGebucht As Double
        Dim SkontoSatzGebucht As Double
        Dim NettoSkontoGebucht As Double
        Dim BruttoSkontoGebucht As Double
        Dim dblNettoAbzugMinderung As Double
        Dim dblBruttoAbzugMinderung As Double
        Dim dblGutschriftNettoDruck As Double
        Dim dblGutschriftBrutto As Double
        Dim dblGutschriftNetto As Double
        Dim GOldRechBetrag_Brutto As Double
        Dim GOldRechBetrag_Netto As Double

        Dim strRechnungNr As String
        Dim lngWK_alt As String
        Dim lngWK_neu As String
        Dim blnOhneABVorgänger As Boolean
        Dim bytDebiAbgleich As Byte
        Dim blnMitDebiAbgleich_ÄndertSich As Boolean()
        Dim blnMitDebiAbgl As Boolean
        Dim clsWa As clsWährungen
        Dim dtaTMPDrucktabelle_ABRechnungen As tblTMPDrucktabelle_ABRechnungen.TmpDrucktabelle_ABRechnungenDataTable
        Dim rowTMPDrucktabelle_ABRechnungen As tblTMPDrucktabelle_ABRechnungen.TmpDrucktabelle_ABRechnungenRow
        Dim DTABRechnungen As List(Of tblAuftrag_Rechnungen.Auftrag_RechnungenRow)
        Dim dxTextAbschlagsR_Langversion As DataSetExport
        Dim dxTextAbschlagsR_Kurzversion As DataSetExport
        Dim strCfg As String
        Dim clsWaWKZ As clsWährungen

        Try
            ReDim blnMitDebiAbgleich_ÄndertSich(2)
            ' This converter is used for every home-to-print currency conversion in the loops
            ' below.
            clsWa = New clsWährungen(SqlConnect.GetSqlCon())
            ' Casts the order's down-payment invoice rows into a typed list; the list holds the
            ' same row objects that are changed and written back through the table adapter further
            ' down.
            DTABRechnungen = (From ABRech In Me.DTABRechnungen.Rows
                              Select CType(ABRech, tblAuftrag_Rechnungen.Auftrag_RechnungenRow)).ToList()

            Debug.Print(">>AbschlagsrechnungenAusgabeBezAufbauen")
            'Vorher schon vorhandene Datensätze löschen:
            SqlConnect.RunSql("DELETE FROM TMPDrucktabelle_ABRechnungen WHERE ProgID='" & Replace(Quatero.Basis.App.Globals.ProgID, "'", "''") & "' AND AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
            ' The delete runs before this check, so an order without down-payment invoices still
            ' loses its stale temp rows and gets no new ones; single quotes in program ID and
            ' order number are doubled so they stay inside the SQL string literals.
            If DTABRechnungen.Count > 0 Then 'Abschlagsrechnungen sind vorhanden
                strCfg = "AB_Text_Kurz"
                ' A customer-specific file with the suffix _KD in the CFG folder of the data path
                ' takes precedence; e.g. when AB_Text_Kurz_KD.CFG exists, the short texts are
                ' built from it instead of AB_Text_Kurz.CFG, and the same holds for AB_Text below.
                If System.IO.File.Exists(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & strCfg & "_KD.CFG") Then
                    strCfg = strCfg & "_KD"
                End If
                dxTextAbschlagsR_Kurzversion = New DataSetExport(strCfg & ".CFG", False)

                strCfg = "AB_Text"
                If System.IO.File.Exists(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & strCfg & "_KD.CFG") Then
                    strCfg = strCfg & "_KD"
                End If
                dxTextAbschlagsR_Langversion = New DataSetExport(strCfg & ".CFG", False)

                dtaTMPDrucktabelle_ABRechnungen = New tblTMPDrucktabelle_ABRechnungen.TmpDrucktabelle_ABRechnungenDataTable()

                clsWaWKZ = New clsWährungen(SqlConnect.GetSqlCon())
                ' Currency codes of the home currency, in which amounts are stored, and of the
                ' print currency; every Umrechnen call below converts from the first to the
                ' second.
                lngWK_alt = clsWaWKZ.GetWKZString(Hauswaehrung)
                lngWK_neu = clsWaWKZ.GetWKZString(Druckwaehrung)

                bytDebiAbgleich = AuftragDaten.DebitorenAbgleich
                If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                    blnOhneABVorgänger = AuftragDaten.OhneAB_Vorgänger
                Else
                    blnOhneABVorgänger = True
                End If
                clsWaWKZ = Nothing
                ' Order setting 0 means the user is asked, 1 means reconcile, and any other value
                ' means no reconciliation. The answer only goes back to the caller through the
                ' ByRef parameter, because the loop below builds both variants regardless of it.
                If bytDebiAbgleich = 0 Then
                    blnMitDebiAbgleich = MitDebitorenAbgleichFrage()
                Else
                    blnMitDebiAbgleich = (bytDebiAbgleich = 1)
                End If
                GewählteAntwort_MitDebiAbgleichen = blnMitDebiAbgleich
                blnMitDebiAbgl = blnMitDebiAbgleich
                blnMitDebiAbgleichVorgabe = blnMitDebiAbgleich

                Dim clsDebi As Quatero.Debitoren.Allgemein.DebiAllgemeinConnect
                Dim strErläuterung As String
                Dim dteRechDatum As Date
                Dim daABRechnungen As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter

                'Zuerst die Variante ohne Debitoren-Abgleich, dann die mit Debitoren-Abgleich befüllen:
                For intMit_Ohne_Debiabgleich = 1 To 2
                    ' Outer pass 1 builds the variant without debtor reconciliation and pass 2 the
                    ' one with it. The inner loop builds each on a net basis (intj = 1) and a
                    ' gross basis (intj = 2), so every invoice gets four temp rows and is written
                    ' back four times.
                    blnMitDebiAbgleich = (intMit_Ohne_Debiabgleich = 2)
                    For intj = 1 To 2
                        blnPreisbasisNetto = (intj = 1)

                        'Zeilen für die AB-Deckblattvariante aufbereiten:
                        For Each rowABR As tblAuftrag_Rechnungen.Auftrag_RechnungenRow In DTABRechnungen
                            ' Rows with VAT type 4 are forced to a rate of 0 before any amount or
                            ' text is derived from them; the change is saved with the row at the
                            ' end of the pass.
                            If rowABR.MwStArt = 4 Then
                                'Kleinunternehmerregelung muss Sonderbehandlung erfahren
                                If rowABR.MwSt_Satz <> 0 Then
                                    rowABR.MwSt_Satz = 0
                                End If
                            End If
                            ' Reset for every row and pass; it is set only when the reconciled
                            ' ledger lookup succeeds.
                            blnDebiWerteGefunden = False
                            blnUnterschiedlicheMWStSatzZurGutRechnung = False
                            clsDebi = New Quatero.Debitoren.Allgemein.DebiAllgemeinConnect
                            ' In the reconciled pass the ledger is read for this invoice with a
                            ' cutoff at 23:59:59 on the current invoice date, so bookings later
                            ' that same day still count. In the other pass AndAlso skips this
                            ' lookup and the Else branch runs.
                            If blnMitDebiAbgleich AndAlso
                               clsDebi.DebiVerw_GetDebitorWerteNeu(rowABR.RechnungNr, dteRechVom,
                                                                   dblNettoZahlBetrag, dblBruttoZahlBetrag,
                                                                   RechBetrag_NettoGebucht, RechBetrag_BruttoGebucht,
                                                                   0, 0,
                                                                   dblNettoAbzugMinderung, dblBruttoAbzugMinderung,
                                                                   dblGutschriftBrutto, dblGutschriftNetto,
                                                                   NettoSkontoGebucht, BruttoSkontoGebucht, SkontoSatzGebucht,
                                                                   0, "",
                                                                   GOldRechBetrag_Brutto, GOldRechBetrag_Netto,
                                                                   AktRechnungsDatum.Date.AddHours(23).AddMinutes(59).AddSeconds(59)) Then
                                If intMit_Ohne_Debiabgleich = 1 Then
                                    dblNettoZahlBetrag = 0
                                    dblBruttoZahlBetrag = 0
                                    dblNettoAbzugMinderung = 0
                                    dblBruttoAbzugMinderung = 0
                                    NettoSkontoGebucht = 0
                                    BruttoSkontoGebucht = 0
                                    SkontoSatzGebucht = 0
                                    dblGutschriftNetto = 0
                                    dblGutschriftNettoDruck = 0
                                Else
                                    ' Payments and gross discount are converted to the print
                                    ' currency. The printed net credit is derived from the gross
                                    ' credit, e.g. 119 gross at rate 0.19 gives 119 / 1.19 = 100
                                    ' before conversion.
                                    dblBruttoZahlBetrag = clsWa.Umrechnen(dblBruttoZahlBetrag, lngWK_alt, lngWK_neu, 2, False)
                                    dblNettoZahlBetrag = clsWa.Umrechnen(dblNettoZahlBetrag, lngWK_alt, lngWK_neu, 2, False)
                                    dblGutschriftNettoDruck = clsWa.Umrechnen(dblGutschriftBrutto / (1 + rowABR.MwSt_Satz), lngWK_alt, lngWK_neu, 2, False)
                                    BruttoSkontoGebucht = clsWa.Umrechnen(BruttoSkontoGebucht, lngWK_alt, lngWK_neu, 2, False)
                                End If
                                ' For the invoice currently being created, the ledger's original
                                ' amounts are replaced by the row's current amounts, and the
                                ' booked totals are shifted by the same difference. E.g. ledger
                                ' gross 1000 and row gross 1100 lower booked gross by 100 and set
                                ' the original gross to 1100.
                                If AktRechNr = rowABR.RechnungNr Then
                                    RechBetrag_BruttoGebucht += GOldRechBetrag_Brutto - rowABR._RechBetrag_Brutto_
                                    RechBetrag_NettoGebucht += GOldRechBetrag_Netto - rowABR._RechBetrag_Netto_
                                    GOldRechBetrag_Brutto = rowABR._RechBetrag_Brutto_
                                    GOldRechBetrag_Netto = rowABR._RechBetrag_Netto_
                                End If
                                blnDebiWerteGefunden = True
                            Else
                                ' Runs without reconciliation or when the reconciled lookup
                                ' failed. The ledger is read again with a cutoff one year after
                                ' today, and its amounts only set the booked and original totals;
                                ' all payment figures are zeroed below.
                                If clsDebi.DebiVerw_GetDebitorWerteNeu(rowABR.RechnungNr, dteRechVom,
                                                                       dblNettoZahlBetrag, dblBruttoZahlBetrag,
                                                                       RechBetrag_NettoGebucht, RechBetrag_BruttoGebucht,
                                                                       0, 0,
                                                                       dblNettoAbzugMinderung, dblBruttoAbzugMinderung,
                                                                       dblGutschriftBrutto, dblGutschriftNetto,
                                                                       NettoSkontoGebucht, BruttoSkontoGebucht, SkontoSatzGebucht,
                                                                       0, "",
                                                                       GOldRechBetrag_Brutto, GOldRechBetrag_Netto,
                                                                       Date.Today.AddYears(1).AddHours(23).AddMinutes(59).AddSeconds(59)) Then
                                    ' Ledger entry found: the booked totals take the ledger's
                                    ' original invoice amounts.
                                    RechBetrag_NettoGebucht = GOldRechBetrag_Netto
                                    RechBetrag_BruttoGebucht = GOldRechBetrag_Brutto
                                Else
                                    ' No ledger entry: the invoice row's own amounts serve as both
                                    ' booked and original amounts.
                                    RechBetrag_NettoGebucht = rowABR._RechBetrag_Netto_
                                    RechBetrag_BruttoGebucht = rowABR._RechBetrag_Brutto_
                                    GOldRechBetrag_Brutto = rowABR._RechBetrag_Brutto_
                                    GOldRechBetrag_Netto = rowABR._RechBetrag_Netto_
                                    ' With order VAT mode 3 or 4 the original net is set to the
                                    ' gross converted to the print currency, so with equal
                                    ' currencies net and gross are the same.
                                    If MWST = 3 OrElse MWST = 4 Then
                                        GOldRechBetrag_Netto = clsWa.Umrechnen(rowABR._RechBetrag_Brutto_, lngWK_alt, lngWK_neu, 2, False)
                                    End If
                                End If
                                ' The payment date 31.12.1899 and the zeroed payment, reduction,
                                ' discount and credit figures mean no payment is taken into
                                ' account; these zeros also go into the temp row and the text
                                ' builder.
                                dteRechVom = #12/31/1899#
                                dblNettoZahlBetrag = 0
                                dblBruttoZahlBetrag = 0
                                dblNettoAbzugMinderung = 0
                                dblBruttoAbzugMinderung = 0
                                NettoSkontoGebucht = 0
                                BruttoSkontoGebucht = 0
                                SkontoSatzGebucht = 0
                                dblGutschriftNetto = 0
                                dblGutschriftNettoDruck = 0
                            End If

                            ' With ledger values the deduction is what was paid plus booked
                            ' discount, plus reductions when the global setting
                            ' ABRech_AuchAbzugMinderung is on. E.g. net paid 1000, discount 20 and
                            ' reduction 30 give 1050, or 1020 without the setting. Otherwise the
                            ' deduction is the invoice's original net or gross amount.
                            If blnDebiWerteGefunden AndAlso blnMitDebiAbgleich Then
                                If GlobaleVorgaben.ABRech_AuchAbzugMinderung() Then
                                    If blnPreisbasisNetto Then
                                        AbzugBetrag = clsWa.Umrechnen(dblNettoZahlBetrag + NettoSkontoGebucht + dblNettoAbzugMinderung, lngWK_alt, lngWK_neu, 2, False)
                                    Else
                                        AbzugBetrag = clsWa.Umrechnen(dblBruttoZahlBetrag + BruttoSkontoGebucht + dblBruttoAbzugMinderung, lngWK_alt, lngWK_neu, 2, False)
                                    End If
                                Else
                                    If blnPreisbasisNetto Then
                                        AbzugBetrag = clsWa.Umrechnen(dblNettoZahlBetrag + NettoSkontoGebucht, lngWK_alt, lngWK_neu, 2, False)
                                    Else
                                        AbzugBetrag = clsWa.Umrechnen(dblBruttoZahlBetrag + BruttoSkontoGebucht, lngWK_alt, lngWK_neu, 2, False)
                                    End If
                                End If
                            Else
                                If blnPreisbasisNetto Then
                                    AbzugBetrag = clsWa.Umrechnen(GOldRechBetrag_Netto, lngWK_alt, lngWK_neu, 2, False)
                                Else
                                    AbzugBetrag = clsWa.Umrechnen(GOldRechBetrag_Brutto, lngWK_alt, lngWK_neu, 2, False)
                                End If
                            End If

                            'Erläuterung ohne die Netto-/Brutto-Angaben:
                            strErläuterung = rowABR.Erläuterung
                            ' Cuts the explanation before the first "Netto:", then before
                            ' "Brutto:", and drops one trailing line break. E.g. "Abschlag 1" +
                            ' CRLF + "Netto: 100" becomes "Abschlag 1". The cut text is stored
                            ' back on the row, so later passes find nothing more to cut.
                            If InStr(1, strErläuterung, "Netto:", vbTextCompare) > 0 Then
                                strErläuterung = Left(strErläuterung, InStr(1, strErläuterung, "Netto:", vbTextCompare) - 1)
                            End If
                            If InStr(1, strErläuterung, "Brutto:", vbTextCompare) > 0 Then
                                strErläuterung = Left(strErläuterung, InStr(1, strErläuterung, "Brutto:", vbTextCompare) - 1)
                            End If
                            If Right(strErläuterung, 2) = vbCrLf Then
                                strErläuterung = Left(strErläuterung, Len(strErläuterung) - 2)
                            End If
                            ' A blank explanation is stored as a single space; strErläuterung
                            ' keeps the unstored value for the printed lines.
                            If rowABR.Erläuterung.Trim() = "" Then
                                rowABR.Erläuterung = " "
                            Else
                                rowABR.Erläuterung = strErläuterung
                            End If

                            ' Derives the effective rate from the original amounts, rounded to
                            ' three places, e.g. 1190 / 1000 - 1 = 0.19. A gap above 0.001 to the
                            ' row's rate marks a mixed-rate invoice, which drops the rate
                            ' placeholder and passes 0 as the rate to the text builder. A net of 0
                            ' keeps the row's rate and avoids the division.
                            If GOldRechBetrag_Netto <> 0 Then
                                dblMWStSatzAktRechnung = UtilDouble.SetNachkomma(GOldRechBetrag_Brutto / GOldRechBetrag_Netto - 1, 3)
                                blnUnterschiedlicheMWStSatzZurGutRechnung = Math.Abs(dblMWStSatzAktRechnung - rowABR.MwSt_Satz) > 0.001
                            Else
                                dblMWStSatzAktRechnung = rowABR.MwSt_Satz
                            End If

                            ' The net basis uses the template setting PH_BruttoRechbetrag and the
                            ' gross basis uses PH_NettoRechbetrag.
                            If blnPreisbasisNetto Then
                                AusgabeBez = CStr(evrovanProjektauftrag.ProjektVorgaben.GetAuftragSetting("PH_BruttoRechbetrag"))
                            Else
                                AusgabeBez = CStr(evrovanProjektauftrag.ProjektVorgaben.GetAuftragSetting("PH_NettoRechbetrag"))
                            End If

                            'RechBetragNetto_DW / RechBetragBrutto_DW sind 0,
                            '   wenn keine Rundungskorrektur oder kein manueller Eingriff erfolgt ist
                            If rowABR.RechBetragNetto_DW = 0 Then
                                ' Placeholders are matched case-insensitively. A nonzero _DW value
                                ' is inserted as stored, without currency conversion; otherwise
                                ' the row amount is converted. Amounts get group separators and
                                ' two decimals according to the current culture, and any single
                                ' quote in the result is doubled.
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[NettoRechBetrag]",
                                                         Replace(Format(clsWa.Umrechnen(rowABR._RechBetrag_Netto_, lngWK_alt, lngWK_neu),
                                                                        "###,###,##0.00"),
                                                                 "'", "''"),
                                                Compare:=vbTextCompare)
                            Else
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[NettoRechBetrag]",
                                                         Replace(Format(rowABR("RechBetragNetto_DW"),
                                                                        "###,###,##0.00"),
                                                                 "'", "''"),
                                                Compare:=vbTextCompare)
                            End If
                            If rowABR.RechBetragBrutto_DW = 0 Then
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[BruttoRechBetrag]",
                                                         Replace(Format(clsWa.Umrechnen(rowABR._RechBetrag_Brutto_, lngWK_alt, lngWK_neu),
                                                                        "###,###,##0.00"),
                                                                 "'", "''"),
                                                Compare:=vbTextCompare)
                            Else
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[BruttoRechBetrag]",
                                                         Replace(Format(rowABR.RechBetragBrutto_DW,
                                                                        "###,###,##0.00"),
                                                                 "'", "''"),
                                                Compare:=vbTextCompare)
                            End If
                            ' The VAT amount comes from the two _DW values only when both are
                            ' nonzero, e.g. 1309.00 - 1100.00 = 209.00; otherwise the row's
                            ' converted VAT amount is used.
                            If rowABR.RechBetragBrutto_DW <> 0 AndAlso
                                rowABR.RechBetragNetto_DW <> 0 Then
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[MWSTBetrag]",
                                                         Replace(Format(rowABR.RechBetragBrutto_DW - rowABR.RechBetragNetto_DW,
                                                                        "###,###,##0.00"),
                                                                 "'", "''"),
                                                Compare:=vbTextCompare)
                            Else
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[MWSTBetrag]",
                                                         Replace(Format(clsWa.Umrechnen(rowABR.MwSt, lngWK_alt, lngWK_neu),
                                                                        "###,###,##0.00"),
                                                                 "'", "''"),
                                                Compare:=vbTextCompare)
                            End If

                            ' The placeholder with its trailing space is removed first, so no
                            ' double space is left where the rate stood; any remaining occurrence
                            ' is removed next.
                            If blnUnterschiedlicheMWStSatzZurGutRechnung Then
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[MWSTSatz%] ",
                                                     "",
                                                     Compare:=vbTextCompare)
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[MWSTSatz%]",
                                                     "",
                                                     Compare:=vbTextCompare)
                            Else
                                ' Format "0.00%" multiplies the rate by 100, e.g. 0.19 becomes
                                ' 19.00%, with the decimal sign of the current culture.
                                AusgabeBez = Replace(AusgabeBez,
                                                     "[MWSTSatz%]",
                                                     Replace(Format(rowABR.MwSt_Satz, "0.00%"),
                                                             "'", "''"),
                                                     Compare:=vbTextCompare)
                            End If

                            AusgabeBezKurz = strErläuterung & vbCrLf & AusgabeBez
                            ' The invoice row stores the absolute deduction rounded to two places,
                            ' e.g. -250.004 is saved as 250.00.
                            rowABR.AbzugBetrag = UtilDouble.SetNachkomma(Math.Abs(AbzugBetrag), 2)

                            If blnMitDebiAbgleich OrElse intMit_Ohne_Debiabgleich = 1 Then
                                rowABR.AusgabeBez = AusgabeBez
                                strRechnungNr = rowABR.RechnungNr
                                blnErledigt = False
                                ' A missing invoice date falls back to today.
                                dteRechDatum = Date.Today
                                If Not rowABR.IsRechDatumNull() Then
                                    dteRechDatum = rowABR.RechDatum
                                End If
                                ' The long and short texts get the same amounts and differ only in
                                ' the short flag and the text configuration passed last. The rate
                                ' is passed as 0 for mixed-rate invoices, and a EUR code is shown
                                ' as the € sign while other codes are shown unchanged.
                                AusgabeBez = ABAusgabeBezAufbauen(lngWK_neu,
                                                                  rowABR.LfdNr,
                                                                  GOldRechBetrag_Brutto,
                                                                  GOldRechBetrag_Brutto - GOldRechBetrag_Netto,
                                                                  GOldRechBetrag_Netto,
                                                                  CDbl(IIf(blnUnterschiedlicheMWStSatzZurGutRechnung, 0, dblMWStSatzAktRechnung)),
                                                                  dteRechVom,
                                                                  dblBruttoZahlBetrag,
                                                                  dblBruttoZahlBetrag - dblNettoZahlBetrag,
                                                                  dblNettoZahlBetrag,
                                                                  BruttoSkontoGebucht,
                                                                  SkontoSatzGebucht,
                                                                  dblBruttoAbzugMinderung,
                                                                  CStr(IIf(lngWK_alt = "EUR", "€", lngWK_alt)),
                                                                  CStr(IIf(lngWK_neu = "EUR", "€", lngWK_neu)),
                                                                  dteRechDatum,
                                                                  rowABR.RechnungNr,
                                                                  dblGutschriftNetto,
                                                                  dblGutschriftBrutto,
                                                                  blnPreisbasisNetto,
                                                                  rowABR.RechBetragBrutto_DW,
                                                                  False,
                                                                  AuftragStatus,
                                                                  blnDebiWerteGefunden,
                                                                  Nothing,
                                                                  dxTextAbschlagsR_Langversion)
                                AusgabeBezKurz = ABAusgabeBezAufbauen(lngWK_neu,
                                                                      rowABR.LfdNr,
                                                                      GOldRechBetrag_Brutto,
                                                                      GOldRechBetrag_Brutto - GOldRechBetrag_Netto,
                                                                      GOldRechBetrag_Netto,
                                                                      CDbl(IIf(blnUnterschiedlicheMWStSatzZurGutRechnung, 0, dblMWStSatzAktRechnung)),
                                                                      dteRechVom,
                                                                      dblBruttoZahlBetrag,
                                                                      dblBruttoZahlBetrag - dblNettoZahlBetrag,
                                                                      dblNettoZahlBetrag,
                                                                      BruttoSkontoGebucht,
                                                                      SkontoSatzGebucht,
                                                                      dblBruttoAbzugMinderung,
                                                                      CStr(IIf(lngWK_alt = "EUR", "€", lngWK_alt)),
                                                                      CStr(IIf(lngWK_neu = "EUR", "€", lngWK_neu)),
                                                                      dteRechDatum,
                                                                      rowABR.RechnungNr,
                                                                      dblGutschriftNetto,
                                                                      dblGutschriftBrutto,
                                                                      blnPreisbasisNetto,
                                                                      rowABR.RechBetragBrutto_DW,
                                                                      True,
                                                                      AuftragStatus,
                                                                      blnDebiWerteGefunden,
                                                                      Nothing,
                                                                      dxTextAbschlagsR_Kurzversion)
                            Else
                                If rowABR.MwStArt = 4 Then
                                    'Kleinunternehmerregelung muss Sonderbehandlung erfahren
                                    rowABR._RechBetrag_Netto_ = rowABR._RechBetrag_Brutto_
                                    rowABR.MwSt = 0
                                    rowABR.MwSt_Satz = 0
                                Else
                                    rowABR.MwSt =
                                    rowABR._RechBetrag_Brutto_ - rowABR._RechBetrag_Netto_
                                End If
                                AusgabeBezKurz = ABAusgabeBezAufbauen(lngWK_neu,
                                                                      rowABR.LfdNr,
                                                                      GOldRechBetrag_Brutto,
                                                                      GOldRechBetrag_Brutto - GOldRechBetrag_Netto,
                                                                      GOldRechBetrag_Netto,
                                                                      rowABR.MwSt_Satz,
                                                                      dteRechVom,
                                                                      dblBruttoZahlBetrag,
                                                                      dblBruttoZahlBetrag - dblNettoZahlBetrag,
                                                                      dblNettoZahlBetrag,
                                                                      BruttoSkontoGebucht,
                                                                      SkontoSatzGebucht,
                                                                      dblBruttoAbzugMinderung,
                                                                      CStr(IIf(lngWK_alt = "EUR", "€", lngWK_alt)),
                                                                      CStr(IIf(lngWK_neu = "EUR", "€", lngWK_neu)),
                                                                      rowABR.RechDatum,
                                                                      rowABR.RechnungNr,
                                                                      dblGutschriftNetto,
                                                                      dblGutschriftBrutto,
                                                                      blnPreisbasisNetto,
                                                                      rowABR.RechBetragBrutto_DW,
                                                                      True,
                                                                      AuftragStatus,
                                                                      blnDebiWerteGefunden,
                                                                      Nothing,
                                                                      dxTextAbschlagsR_Kurzversion)
                                If blnPreisbasisNetto Then
                                    AusgabeBezKurz = Replace(AusgabeBezKurz,
                                                             "[BN_Betrag]",
                                                                 Replace(Format(clsWa.Umrechnen(GOldRechBetrag_Brutto, lngWK_alt, lngWK_neu), "###,###,##0.00"), "'", "''"),
                                                                 Compare:=vbTextCompare)
                                Else
                                    AusgabeBezKurz = Replace(AusgabeBezKurz,
                                                             "[BN_Betrag]",
                                                                 Replace(Format(clsWa.Umrechnen(GOldRechBetrag_Netto, lngWK_alt, lngWK_neu), "###,###,##0.00"), "'", "''"),
                                                                 Compare:=vbTextCompare)
                                End If
                            End If

                            'Gesammelt in TmpDrucktabelle_ABRechnungen als Basis für die Druckaufbereitung:
                            rowTMPDrucktabelle_ABRechnungen = CType(dtaTMPDrucktabelle_ABRechnungen.NewRow(), tblTMPDrucktabelle_ABRechnungen.TmpDrucktabelle_ABRechnungenRow)
                            ' One temp row per invoice and pass, keyed by program ID and order
                            ' number, so the delete at the start of the next build removes it.
                            ' AbzugArt holds N for the net basis and B for the gross basis.
                            rowTMPDrucktabelle_ABRechnungen.ProgID = Quatero.Basis.App.Globals.ProgID
                            rowTMPDrucktabelle_ABRechnungen.AuftragNr = AuftragNr
                            rowTMPDrucktabelle_ABRechnungen.RechnungNr = rowABR.RechnungNr
                            rowTMPDrucktabelle_ABRechnungen.AbzugArt = CStr(IIf(blnPreisbasisNetto, "N", "B"))
                            rowTMPDrucktabelle_ABRechnungen.Bezeichnung = AusgabeBez
                            rowTMPDrucktabelle_ABRechnungen.KurzBezeichnung = AusgabeBezKurz
                            ' The temp row keeps the signed, unrounded deduction, unlike the
                            ' invoice row, which gets the rounded absolute value.
                            rowTMPDrucktabelle_ABRechnungen.AbzugBetrag = AbzugBetrag
                            rowTMPDrucktabelle_ABRechnungen.LfdNr = rowABR.LfdNr
                            rowTMPDrucktabelle_ABRechnungen.MitDebiAbgleich = CBool(IIf(blnMitDebiAbgleich, 1, 0))
                            ' Holds the original invoice amounts and, for the unreconciled pass,
                            ' the zeroed payment and discount figures set above.
                            rowTMPDrucktabelle_ABRechnungen.NettoBetrag = GOldRechBetrag_Netto
                            rowTMPDrucktabelle_ABRechnungen.BruttoBetrag = GOldRechBetrag_Brutto
                            rowTMPDrucktabelle_ABRechnungen.NettoZahlBetrag = dblNettoZahlBetrag
                            rowTMPDrucktabelle_ABRechnungen.BruttoZahlBetrag = dblBruttoZahlBetrag
                            rowTMPDrucktabelle_ABRechnungen.NettoSkontoGebucht = NettoSkontoGebucht
                            rowTMPDrucktabelle_ABRechnungen.BruttoSkontoGebucht = BruttoSkontoGebucht
                            rowTMPDrucktabelle_ABRechnungen.SkontoSatzGebucht = SkontoSatzGebucht
                            dtaTMPDrucktabelle_ABRechnungen.Rows.Add(rowTMPDrucktabelle_ABRechnungen)

                            'rowABR.AusgabeBez für das Deckblatt befüllen:
                            '   Kurzversion mit einem "- " ergänzen
                            '   und die zugehörige Abschlagsbetrag-Zeile anfügen:
                            strErläuterung = "- " & strErläuterung
                            ' For the cover sheet, the invoice row's text becomes "- " plus the
                            ' explanation, followed on a new line by the long text with
                            ' [BN_Betrag] filled in: the gross amount on the net basis, the net
                            ' amount on the gross basis. A row without a VAT amount keeps only the
                            ' explanation line.
                            If rowABR.MwSt <> 0 Then
                                If blnPreisbasisNetto Then
                                    AusgabeBez = Replace(AusgabeBez,
                                                         "[BN_Betrag]",
                                                             Format(clsWa.Umrechnen(GOldRechBetrag_Brutto, lngWK_alt, lngWK_neu), "###,###,##0.00"),
                                                     Compare:=vbTextCompare)
                                Else
                                    AusgabeBez = Replace(AusgabeBez,
                                                         "[BN_Betrag]",
                                                             Format(clsWa.Umrechnen(GOldRechBetrag_Netto, lngWK_alt, lngWK_neu), "###,###,##0.00"),
                                                     Compare:=vbTextCompare)
                                End If
                                rowABR.AusgabeBez = strErläuterung & vbCrLf & AusgabeBez
                            Else
                                rowABR.AusgabeBez = strErläuterung
                            End If

                            ' Written back in every pass, which also saves the rate and
                            ' explanation changes made above. Because the reconciled gross pass
                            ' runs last, it decides the text and deduction that stay stored on the
                            ' invoice row.
                            daABRechnungen = New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter
                            daABRechnungen.Update(rowABR)
                            daABRechnungen = Nothing

                        Next rowABR

                    Next intj
                Next intMit_Ohne_Debiabgleich

                Dim ta As tblTMPDrucktabelle_ABRechnungenTableAdapters.TmpDrucktabelle_ABRechnungenTableAdapter
                ta = New tblTMPDrucktabelle_ABRechnungenTableAdapters.TmpDrucktabelle_ABRechnungenTableAdapter
                ' The temp rows of all four passes are inserted in one update after the loops. If
                ' an earlier step throws, the empty Catch skips this update, while invoice rows
                ' already written stay changed.
                ta.Update(dtaTMPDrucktabelle_ABRechnungen)
                ta = Nothing

                ' Closes the server behind the long-text configuration's service client once all
                ' texts are built.
                dxTextAbschlagsR_Langversion.GetCFGServiceClient().CloseServer()
            End If

        Catch ex As Exception
        End Try
        Debug.Print("AbschlagsrechnungenAusgabeBezAufbauen>>")
        ' Cleared outside the Try, so the flag is released after success and after any swallowed
        ' exception alike.
        blnAbschlagsrechnungenAusgabeBezAufbauenLäuft = False

    End Sub
    '-------------------------

    Public Overridable Property AB_Netto() As Boolean
        Get
            ' Read straight from the order data; the property keeps no value of its own.
            AB_Netto = AuftragDaten.AB_Netto
        End Get
        Set(value As Boolean)
            ' The new value is stored on the order, then copied to each down-payment invoice model
            ' and saved there, and finally the texts are rebuilt to match it. With no such
            ' invoices only the order value changes.
            AuftragDaten.AB_Netto = value
            If ListeABRechnungen.Count > 0 Then
                Dim clsMod As clsABRechnungModel
                For Each clsMod In ListeABRechnungen
                    clsMod.Row.AB_Netto = value
                    clsMod.SaveChanges()
                Next
                Dim blnMitDebiAbgleich As Boolean = False
                ' The date 31.12.2200 becomes a cutoff of 23:59:59 that day, so every ledger
                ' booking counts in the reconciled pass. The returned reconciliation answer goes
                ' into a local variable and is discarded, and with order setting 0 the build still
                ' asks the user.
                AbschlagsrechnungenAusgabeBezAufbauen(AktRechnungsDatum:=DateSerial(2200, 12, 31),
                                                      GewählteAntwort_MitDebiAbgleichen:=blnMitDebiAbgleich)
            End If
            ' Raised whether or not a rebuild ran, including when the running flag made the
            ' rebuild return at once.
            PropertyChanged("AB_Netto")
        End Set
    End Property
    '-------------------------

End Class
'-------------------------
