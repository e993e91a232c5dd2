' Builds the cash-point-closing export. loadDaten reads every register in the requested number
' range and turns each stored closing in the date window into one Stamm_Abschluss row. At the same
' time it fills private lists of location, register, terminal, VAT, TSE and counted-cash rows
' derived from that closing. export then writes this class's CSV, hands each collected list to its
' own exporter, and adds the agency, business-case and payment-type sums. Because the side lists
' live on the instance, export must run on the same object after loadDaten, and a second loadDaten
' call adds to the earlier results rather than replacing them.
Imports Belletra.POS.Kasse_AbschlussDatenTableAdapters
Imports Belletra.POS.KassenTableAdapters
Imports Belletra.POS.Kasse_AbschlussDaten
Imports Belletra.Kasse.Daten
Imports Quatero.Basis
Imports Belletra.POS.KassenBelegeTableAdapters
Imports Belletra.Basis.Variables

Namespace Dsfinvk.Models

    Public Class Stamm_Abschluss
        Inherits DsFinVK_ExportBase

        Public Overrides Property Dateiname As String = "cashpointclosing.csv"

        ''' <summary>
        ''' Filled by loadDaten and returned by reference; entries are appended and never cleared
        ''' here, so repeated loads accumulate.
        ''' </summary>
        Private lstAbschluss As New List(Of Stamm_Abschluss)
        ''' <summary>
        ''' These side lists are read only by export, which passes each to the matching exporter;
        ''' the row instances created inside loadDaten leave their own copies empty.
        ''' </summary>
        Private lstOrte As New List(Of Stamm_Ort)
        Private lstKassen As New List(Of Stamm_Kasse)
        Private lstTerminals As New List(Of Stamm_Terminal)
        Private lstUst As New List(Of Stamm_USt)
        Private lstTSE As New List(Of Stamm_TSE)
        Private lstBargeld As New List(Of Z_Wahrungen)

        ''' <summary>
        ''' Registers outside VonKassenNr..BisKassenNr (both ends inclusive) and registers with no
        ''' closing in the date window are skipped entirely, so they get no progress window and no
        ''' log entry.
        ''' </summary>
        Public Function loadDaten(VonKassenNr As Integer, BisKassenNr As Integer, VonDatum As Date, BisDatum As Date) As List(Of Stamm_Abschluss)
            Dim adp As New Kasse_AbschlussDatenTableAdapter
            Dim adpBelege As New KassenBelegeTableAdapter
            Dim adpKassen As New KassenTableAdapter
            Dim dtKasse As Kassen.KassenDataTable = adpKassen.GetData
            For Each Zeile As Kassen.KassenRow In dtKasse
                Dim KasseNr As Integer = Zeile.KassenNr
                If KasseNr < VonKassenNr OrElse KasseNr > BisKassenNr Then
                    Continue For
                End If

                Dim dtAbschlüsse As Kasse_AbschlussDatenDataTable = adp.GetData_KasseNrUndDatum(KasseNr, VonDatum, BisDatum)
                If dtAbschlüsse Is Nothing OrElse dtAbschlüsse.Rows.Count <= 0 Then
                    Continue For
                End If

                ' Read by column name so that a DBNull becomes an empty string instead of
                ' throwing; a blank value is only logged and the export carries on with it.
                Dim seriennummer As String = Convert.ToString(Zeile("Seriennummer"))

                If String.IsNullOrWhiteSpace(seriennummer) Then
                    WriteExportLog(String.Format("Kasse {0}: Keine Seriennummer in den Kassenstammdaten vorhanden.", KasseNr) & vbNewLine, Nothing)
                End If

                ' One progress window per register, sized to its closing count and closed after
                ' the inner loop.
                Dim fm As New FortschrittAnzeige("Abschlüsse von Kasse " & KasseNr & " werden geladen (Schritt 12 von 23)", False)
                fm.MaxValue = dtAbschlüsse.Rows.Count
                fm.Show()

                For Each row As Kasse_AbschlussDatenRow In dtAbschlüsse.Rows
                    fm.CurrentValue += 1

                    Dim einAbschluss As New Stamm_Abschluss
                    fm.setAktText("Abschlüsse von Kasse " & KasseNr & " werden geladen (Schritt 12 von 23)")

                    ' Abschlüsse
                    Dim zeitDerErstellung = AbschlussDatum(row)

                    einAbschluss.Z_KASSE_ID = KasseNr
                    ' Both strings come from the same timestamp, so Z_Erstellung and Z_Buchungstag
                    ' always agree on the day.
                    einAbschluss.Z_Erstellung = zeitDerErstellung.ToString("yyyy-MM-ddTHH:mm:ssZ")
                    einAbschluss.Z_Buchungstag = zeitDerErstellung.ToString("yyyy-MM-dd")
                    einAbschluss.Z_Nr = row.AbschlussNr
                    einAbschluss.Taxonomie_Version = "2.3"

                    Dim dtBelege As KassenBelege.KassenBelegeDataTable
                    ' Receipts are fetched for this one register over the closing's own time span.
                    ' The query that follows keeps only those linked to this closing through
                    ' Abschluss_FK and dated inside the export window, skipping rows whose link is
                    ' null.
                    dtBelege = adpBelege.GetDataBy_KassenNrUndDatum(KasseNr, KasseNr, row.VonDatum, row.BisDatum)
                    Dim erg = From beleg As KassenBelege.KassenBelegeRow In dtBelege Where Not beleg.IsNull("Abschluss_FK") AndAlso beleg.Abschluss_FK = row.ID AndAlso beleg.Datum >= VonDatum AndAlso beleg.Datum <= BisDatum
                    Dim BelegNr As New List(Of Integer)
                    BelegNr.AddRange((From beleg As KassenBelege.KassenBelegeRow In erg Select Nr = beleg.BelegNr).ToList)
                    ' Start and end IDs are the smallest and largest matching receipt numbers,
                    ' e.g. receipts 17, 15 and 21 give ExportBonId for 15 and 21; with no match
                    ' both stay Nothing and GetLine writes empty fields.
                    If BelegNr.Count > 0 Then
                        einAbschluss.Z_Start_ID = ExportBonId(KasseNr, BelegNr.Min)
                        einAbschluss.Z_Ende_ID = ExportBonId(KasseNr, BelegNr.Max)
                    End If


                    ' Defaults passed to Stamm_TSE when no receipt qualifies.
                    Dim lngIDTSE As Long = 0
                    Dim strSerienummerTSE As String = ""

                    ' Scans every fetched receipt, not just the filtered ones; when several have
                    ' Beleg_VorgangsArt 99, the last one in table order wins and supplies its
                    ' receipt number and TransactionGuid.
                    For i As Integer = 0 To dtBelege.Rows.Count - 1
                        If CDbl(CType(dtBelege.Rows(i), KassenBelege.KassenBelegeRow).Beleg_VorgangsArt) = 99 Then
                            lngIDTSE = CType(dtBelege.Rows(i), KassenBelege.KassenBelegeRow).BelegNr
                            strSerienummerTSE = CType(dtBelege.Rows(i), KassenBelege.KassenBelegeRow).TransactionGuid
                        End If
                    Next

                    ' Company data is fetched again for every closing and copied unchanged, except
                    ' that spaces are removed from the VAT ID.
                    Dim frm As Firmierung = getFirmierung()
                    einAbschluss.Name = frm.Name
                    einAbschluss.Strasse = frm.Straße
                    einAbschluss.Plz = frm.PLZ
                    einAbschluss.Ort = frm.Ort
                    einAbschluss.Land = frm.Land
                    einAbschluss.StNr = frm.Steuernummer
                    einAbschluss.UstId = frm.Umsatzsteuernummer.Replace(" ", "")

                    ' Sums all revenue, deposit, voucher, paid-invoice, payout and credit columns
                    ' of the closing; payouts are added as stored, so their sign in the table
                    ' decides whether they reduce the total.
                    einAbschluss.Z_SE_Zahlungen = row.Umsatz_Voll + row.Umsatz_Ohne + row.Umsatz_Halb + row.Einzahlungen + _
                                                 row.Gutscheine + row.BezahlteRechnungen + row.Auszahlungen_Halb + row.Auszahlungen_Ohne + row.Auszahlungen_Voll + _
                                                 row.Gutschriften
                    ' The cash total is the sum of the cash columns minus the opening float
                    ' Anfang, e.g. Bar_Voll 100 and Bar_Halb 50 with Anfang 20 and everything else
                    ' 0 give 130.
                    einAbschluss.Z_SE_Barzahlungen = row.Bar_Halb + row.Bar_Null + row.Bar_Voll + row.Bar_Rechnungen + row.Bar_Gutscheine + row.Bar_Gutschriften - row.Anfang

                    frm = Nothing
                    lstAbschluss.Add(einAbschluss)

                    ' sonstiges
                    If row.IsNull("Bar") Then
                        WriteExportLog(String.Format("Kasse {0}, Abschluss {1}: Kein gezählter Bargeldbestand gespeichert.", KasseNr, einAbschluss.Z_Nr) & vbNewLine, Nothing)
                    Else
                        lstBargeld.Add(New Z_Wahrungen With {.Z_KASSE_ID = einAbschluss.Z_KASSE_ID, .Z_Erstellung = einAbschluss.Z_Erstellung, .Z_Nr = einAbschluss.Z_Nr, .ZAHLART_WAEH = HausWährung, .ZAHLART_BETRAG_WAEH = row.Bar})

                    End If
                    ' Each derived row is built from the finished closing, so it shares that
                    ' closing's Z_KASSE_ID, Z_Erstellung and Z_Nr key; Stamm_USt may return
                    ' several rows per closing.
                    lstOrte.Add(Stamm_Ort.LoadDaten(einAbschluss))

                    lstKassen.Add(Stamm_Kasse.LoadDaten(einAbschluss, seriennummer))
                    lstTerminals.Add(Stamm_Terminal.LoadDaten(einAbschluss, KasseNr, seriennummer))
                    lstUst.AddRange(Stamm_USt.LoadDaten(einAbschluss, row))
                    lstTSE.Add(Stamm_TSE.LoadDaten(einAbschluss, lngIDTSE, KasseNr, strSerienummerTSE))
                Next
                fm.Close()
            Next

            Return lstAbschluss
        End Function

        ''' <summary>
        ''' Writes the closing file from lst, then the related files from the lists gathered by
        ''' loadDaten on this instance, in a fixed order under one progress window.
        ''' </summary>
        Public Sub export(lst As List(Of Stamm_Abschluss))
            Dim Zeile As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;Z_BUCHUNGSTAG;TAXONOMIE_VERSION;Z_START_ID;Z_ENDE_ID;NAME;" &
                "STRASSE;PLZ;ORT;LAND;STNR;USTID;Z_SE_ZAHLUNGEN;Z_SE_BARZAHLUNGEN" & vbNewLine

            Dim fm As New FortschrittAnzeige(Dateiname & " wird geschrieben  (Schritt 13 von 23)", False)
            Dim sb As New Text.StringBuilder
            fm.Show()
            fm.setAktText(Dateiname & " wird geschrieben (Schritt 13 von 23)")
            ' A null or empty list still produces a file containing just the header line.
            If lst IsNot Nothing AndAlso lst.Count > 0 Then
                fm.MaxValue = lst.Count
                For Each Eintrag As Stamm_Abschluss In lst
                    sb.Append(Eintrag.GetLine)
                    fm.CurrentValue += 1
                    fm.CurrentValue += 1
                Next
            End If
            Zeile &= sb.ToString
            ' The file is created only after all rows are assembled, and the whole text is written
            ' in one call.
            CreateExportFile()
            WriteExportData(Zeile)

            ' Orte
            fm.setAktText("Orte Stammdaten werden geschrieben (Schritt 14 von 23)")
            Dim ort As New Stamm_Ort
            ort.export(lstOrte)

            ' Kassen
            fm.setAktText("Kassen Stammdaten werden geschrieben (Schritt 15 von 23)")
            Dim kasse As New Stamm_Kasse
            kasse.export(lstKassen)

            ' Terminals
            fm.setAktText("Terminals Stammdaten werden geschrieben (Schritt 16 von 23)")
            Dim terminal As New Stamm_Terminal
            terminal.export(lstTerminals)

            'Agentur
            fm.setAktText("Agenturen Stammdaten werden geschrieben (Schritt 17 von 23)")
            Dim agentur As New Stamm_Agentur
            ' No agency data is collected, so pa.csv is written with the header alone.
            agentur.export(Nothing)

            ' USt
            fm.setAktText("Ust Stammdaten werden geschrieben (Schritt 18 von 23)")
            Dim ust As New Stamm_USt
            ust.Export(lstUst)

            ' TSE
            fm.setAktText("TSE Stammdaten werden geschrieben (Schritt 19 von 23)")
            Dim tse As New Stamm_TSE
            tse.Export(lstTSE)

            ' Gv_Typ
            fm.setAktText("GV Typ Summen werden geschrieben (Schritt 20 von 23)")
            Dim gvTyp As New Z_Gv_Typ
            ' These sums come from the shared DSFinVK_DataHandler, not from this instance, so
            ' their content depends on what that handler holds when export runs.
            gvTyp.Export(DSFinVK_DataHandler.GvTyp_Summen)

            fm.setAktText("Zahlart Summen werden geschrieben (Schritt 21 von 23)")
            Dim Zahlart As New Z_Zahlart
            Zahlart.Export(DSFinVK_DataHandler.Zahlart_Summen)

            fm.setAktText("Zahlart Währung Summen werden geschrieben (Schritt 22 von 23)")
            Dim Zahlarten_wert As New Z_Wahrungen
            Zahlarten_wert.Export(lstBargeld)

            fm.Close()
        End Sub

        ''' <summary>
        ''' Emits one semicolon-separated line in header order. Text fields go through FormatCsvText
        ''' with Integer.MaxValue as the limit argument. The two amounts are rounded to two
        ''' decimals, e.g. 10.456 becomes 10.46, before FormatCsvNumber gets them with the pattern
        ''' 0.##.
        ''' </summary>
        Public Overrides Function GetLine() As String

            Dim sb As New Text.StringBuilder
            sb.Append(Z_KASSE_ID & ";")
            sb.Append(Z_Erstellung & ";")
            sb.Append(Z_Nr & ";")
            sb.Append(Z_Buchungstag & ";")
            sb.Append(Taxonomie_Version & ";")
            sb.Append(Z_Start_ID & ";")
            sb.Append(Z_Ende_ID & ";")
            sb.Append(FormatCsvText(Name, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Strasse, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Plz, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Ort, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Land, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(StNr, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(UstId, Integer.MaxValue) & ";")
            sb.Append(FormatCsvNumber(Math.Round(Z_SE_Zahlungen, 2), "0.##") & ";")
            sb.Append(FormatCsvNumber(Math.Round(Z_SE_Barzahlungen, 2), "0.##"))
            sb.Append(vbNewLine)

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Key fields shared with every derived row; GetLine writes them as they are, without CSV
        ''' text formatting.
        ''' </summary>
        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String
        Public Property Z_Buchungstag As String
        Public Property Taxonomie_Version As String
        Public Property Z_Start_ID As String
        Public Property Z_Ende_ID As String

        Public Property Name As String
        Public Property Strasse As String
        Public Property Plz As String
        Public Property Ort As String
        Public Property Land As String
        Public Property StNr As String
        Public Property UstId As String

        Public Property Z_SE_Zahlungen As Double
        Public Property Z_SE_Barzahlungen As Double
    End Class

End Namespace
