' Reads receipt headers for a range of registers and dates from the database and turns each one
' into a Bonkopf record for the transactions.csv export. While loading, it also fills side lists
' on the same instance: TSE transactions, per-tax-rate breakdowns, payment rows and cancellation
' references. LoadDaten must run before Export, because Export writes the main file from the list
' it is given but takes the TSE, tax and payment lists from the instance's own fields. Export
' writes semicolon-separated lines, then hands off to the TSE, tax, settlement-group and payment
' exporters in a fixed order.
Imports System.Collections.Generic
Imports System.Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.KasseEnums
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Belletra.POS.Dsfinvk.Models


Namespace Dsfinvk.Models

    Public Class Bonkopf
        Inherits DsFinVK_ExportBase

        ''' <summary>
        ''' Target file name for the main export written by Export through CreateExportFile and
        ''' WriteExportData.
        ''' </summary>
        Public Overrides Property Dateiname As String = "transactions.csv"
        ''' <summary>
        ''' Collects every record built by LoadDaten and is what LoadDaten returns; it is never
        ''' cleared, so a second load on the same instance appends to the first.
        ''' </summary>
        Dim lst As New List(Of Bonkopf)
        ''' <summary>
        ''' The side lists below are filled per receipt in LoadDaten and only read in Export, so
        ''' they stay empty if Export runs on an instance that never loaded.
        ''' </summary>
        Dim lstTseTransactions As New List(Of TSE_Transaktion)
        Dim lstUst As New List(Of Bonkopf_USt)
        Dim lstZahlungen As New List(Of Bonkopf_Zahlarten)
        ''' <summary>
        ''' Read from settings at the start of LoadDaten and used as both type and name for the two
        ''' free payment methods.
        ''' </summary>
        Dim ZahlArtFrei1Label As String
        Dim ZahlArtFrei2Label As String

        ''' <summary>
        ''' Holds one entry per cancellation receipt whose original receipt and its closing could be
        ''' matched by ErmittleStornoReferenz; unmatched ones are only logged.
        ''' </summary>
        Friend ReadOnly Property StornoReferenzen As New List(Of Bonpos_Referenzen)

        ''' <summary>
        ''' Covers register numbers 1 through 99999, which in practice means all registers.
        ''' </summary>
        Public Overloads Function LoadDaten(ByVal VonDatum As Date, ByVal BisDatum As Date) As List(Of Bonkopf)
            Return LoadDaten(VonDatum, BisDatum, 1, 99999)
        End Function

        ''' <summary>
        ''' For each receipt it builds the header, then the TSE record, up to three tax rows, the
        ''' payment rows and, for cancellations, a reference, all keyed by the same Bon_Id and Z
        ''' data.
        ''' </summary>
        Friend Overloads Function LoadDaten(ByVal VonDatum As Date, ByVal BisDatum As Date, ByVal VonKassenNr As Integer, ByVal BisKassenNr As Integer) As List(Of Bonkopf)

            ' Falls back to "Frei1"/"Frei2" when the settings are missing.
            ZahlArtFrei1Label = VorgabeStr.GetVorgabewert("Kasse_Zahlung_Frei1_Lable", "Frei1")
            ZahlArtFrei2Label = VorgabeStr.GetVorgabewert("Kasse_Zahlung_Frei2_Lable", "Frei2")

            Dim taBelege As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
            Dim taZahlungen As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter

            Dim dtBelege As KassenBelege.KassenBelegeDataTable = taBelege.GetDataBy_KassenNrUndDatum(VonKassenNr, BisKassenNr, VonDatum, BisDatum)
            ' Sorting by Datum makes the record list and every side list follow receipt time.
            Dim Belege As List(Of KassenBelege.KassenBelegeRow) = dtBelege.OrderBy(Function(n) n.Datum).Select(Function(n) n).ToList

            Dim fa As New FortschrittAnzeige("Belege werden geladen (Schritt 1 von 23)", False)
            fa.MaxValue = Belege.Count
            fa.Show()

            For Each dtBeleg As KassenBelege.KassenBelegeRow In Belege
                ' Each receipt has its own Try, so one failure is logged and the loop continues;
                ' parts already added for that receipt stay in the lists.
                Try
                    fa.CurrentValue += 1
                    fa.setAktText("Belegdaten werden geladen (Schritt 1 von 23)")
                    Dim Bon As New Bonkopf()

                    ' Bon_Storno starts as "0" and becomes "1" only when a TSE transaction exists,
                    ' even if the Storno column is set.
                    Dim bStorno As Boolean = UtilBool.NZ(dtBeleg("Storno"), False)
                    Bon.Bon_Storno = "0"
                    ' T and the trailing Z in these format strings are not specifiers and are
                    ' copied as literal characters.
                    Bon.Bon_Start = dtBeleg.Datum.ToString("yyyy-MM-ddTHH:mm:ss")
                    Bon.Bon_Ende = dtBeleg.ZahlungsZeit.ToString("yyyy-MM-ddTHH:mm:ss")
                    Bon.Bon_Nr = dtBeleg.BelegNr
                    Bon.Bon_Id = ExportBonId(dtBeleg.KassenNr, dtBeleg.BelegNr)
                    Bon.Bon_Typ = "Beleg"
                    ' Convert.ToString turns DBNull into an empty string, and Left caps the note
                    ' at 255 characters; the note is later parsed for the cancelled receipt
                    ' number.
                    Bon.Bon_Notiz = Left(Convert.ToString(dtBeleg("Bemerkung")), 255)
                    Bon.Bediener_Id = dtBeleg.KassiererNummer
                    Bon.Bediener_Name = Left(dtBeleg.Initialien, 50)
                    ' Typed dataset properties throw on a DBNull column, which drives the fallback
                    ' chain: ZahlungsBetrag, else tendered minus change (50.00 - 12.30 = 37.70),
                    ' else 0.
                    Try
                        Bon.Ums_Brutto = dtBeleg.ZahlungsBetrag
                    Catch ex As Exception
                        Try
                            Bon.Ums_Brutto = dtBeleg.ÜbergabeBetrag - dtBeleg.RückgabeBetrag
                        Catch ex1 As Exception
                            Bon.Ums_Brutto = 0
                        End Try
                    End Try
                    Bon.Kunde_Id = dtBeleg.AdrNummer
                    Bon.Kunde_Name = UtilString.NZ(dtBeleg.Kundensuchname, "")
                    Bon.Kunde_Land = ""
                    Bon.Kunde_Ort = ""
                    Bon.Kunde_PLZ = ""
                    Bon.Kunde_Strasse = ""
                    Bon.Kunde_Typ = "Kunde"
                    Bon.Kunde_UstId = ""

                    Bon.Terminal_Id = dtBeleg.KassenNr
                    Bon.Z_KASSE_ID = dtBeleg.KassenNr
                    ' With a closing record, Z_Erstellung and Z_Nr come from it; without one, or
                    ' if the lookup finds nothing, the receipt day at 23:59:59 with Z_Nr 0 is
                    ' used. For example, a receipt at 14:05 gets 23:59:59 of that same day.
                    Dim Abschluss_FK As Integer = UtilInt.NZ(dtBeleg("Abschluss_FK"), 0)
                    If Abschluss_FK > 0 Then
                        Dim dtAbschluss As DataTable = SQLConnect.GetData(New SqlClient.SqlCommand("SELECT * FROM Kasse_AbschlussDaten WHERE ID=" & Abschluss_FK, Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)
                        If dtAbschluss IsNot Nothing AndAlso dtAbschluss.Rows.Count > 0 Then
                            Dim rw As DataRow = dtAbschluss.Rows(0)
                            Bon.Z_Erstellung = AbschlussDatum(rw).ToString("yyyy-MM-ddTHH:mm:ssZ")
                            Bon.Z_Nr = rw("AbschlussNr")
                        Else
                            Bon.Z_Erstellung = New Date(dtBeleg.Datum.Year, dtBeleg.Datum.Month, dtBeleg.Datum.Day, 23, 59, 59).ToString("yyyy-MM-ddTHH:mm:ssZ")
                            Bon.Z_Nr = 0
                        End If
                    Else
                        Bon.Z_Erstellung = New Date(dtBeleg.Datum.Year, dtBeleg.Datum.Month, dtBeleg.Datum.Day, 23, 59, 59).ToString("yyyy-MM-ddTHH:mm:ssZ")
                        Bon.Z_Nr = 0
                    End If

                    ' Added before the side data is loaded, so the header remains in the list even
                    ' if a later step for this receipt throws.
                    lst.Add(Bon)

                    Dim tseT As TSE_Transaktion = TSE_Transaktion.LoadDaten(dtBeleg.KassenNr, dtBeleg.BelegNr, dtBeleg.TransactionGuid, Bon)
                    If Not tseT Is Nothing Then
                        lstTseTransactions.Add(tseT)
                        ' A cancellation is flagged only here, so a Storno receipt without a TSE
                        ' record is exported as a normal receipt and logged further down.
                        If bStorno Then
                            Bon.Bon_Storno = "1"
                        End If
                    End If

                    ' Three tax categories map to keys 1, 2 and 3, and a category whose sum is
                    ' zero produces no row. For key 1, 119.00 gross at rate 0.19 gives net 119.00
                    ' / 1.19 = 100.00 and tax 19.00. The rate is used as a fraction in 1 + rate.
                    Dim taKV As New KassenVorgängeTableAdapters.KassenVorgängeTableAdapter
                    Dim dblSumMwstVollBetrag As Double = UtilDouble.NZ(taKV.Get_Summe_MwstVollBetrag_Beleg(dtBeleg.KassenNr, dtBeleg.BelegNr))
                    If dblSumMwstVollBetrag <> 0.0 Then
                        Dim ust As New Bonkopf_USt
                        ust.Bon_Id = Bon.Bon_Id
                        ust.Z_Erstellung = Bon.Z_Erstellung
                        ust.Z_KASSE_ID = Bon.Z_KASSE_ID
                        ust.Z_Nr = Bon.Z_Nr
                        ust.Ust_Schluessel = 1
                        ' Math.Round without a mode rounds halves to even.
                        ust.Bon_Brutto = Math.Round(dblSumMwstVollBetrag, 2)
                        Dim dblMwstVolleSatz As Double = UtilDouble.NZ(taKV.Get_MwstVollSatz(dtBeleg.KassenNr, dtBeleg.BelegNr))
                        ust.Bon_Netto = Math.Round(dblSumMwstVollBetrag / (1 + dblMwstVolleSatz), 2)
                        ust.Bon_Ust = Math.Round(ust.Bon_Brutto - ust.Bon_Netto, 2)

                        lstUst.Add(ust)
                    End If

                    Dim dblSumMwstHalbBetrag As Double = UtilDouble.NZ(taKV.Get_Summe_MwstHalbBetrag_Beleg(dtBeleg.KassenNr, dtBeleg.BelegNr))
                    If dblSumMwstHalbBetrag <> 0.0 Then
                        Dim ust As New Bonkopf_USt
                        ust.Bon_Id = Bon.Bon_Id
                        ust.Z_Erstellung = Bon.Z_Erstellung
                        ust.Z_KASSE_ID = Bon.Z_KASSE_ID
                        ust.Z_Nr = Bon.Z_Nr
                        ust.Ust_Schluessel = 2
                        ust.Bon_Brutto = Math.Round(dblSumMwstHalbBetrag, 2)
                        Dim dblMwstHalbSatz As Double = UtilDouble.NZ(taKV.Get_MwstHalbSatz(dtBeleg.KassenNr, dtBeleg.BelegNr))
                        ust.Bon_Netto = Math.Round(dblSumMwstHalbBetrag / (1 + dblMwstHalbSatz), 2)
                        ust.Bon_Ust = Math.Round(ust.Bon_Brutto - ust.Bon_Netto, 2)

                        lstUst.Add(ust)
                    End If

                    ' Key 3 carries no tax, so net equals gross and the tax is 0.
                    Dim dblSumMwstOhneBetrag As Double = UtilDouble.NZ(taKV.Get_Summe_MwstOhneBetrag_Beleg(dtBeleg.KassenNr, dtBeleg.BelegNr))
                    If dblSumMwstOhneBetrag <> 0.0 Then
                        Dim ust As New Bonkopf_USt
                        ust.Bon_Id = Bon.Bon_Id
                        ust.Z_Erstellung = Bon.Z_Erstellung
                        ust.Z_KASSE_ID = Bon.Z_KASSE_ID
                        ust.Z_Nr = Bon.Z_Nr
                        ust.Ust_Schluessel = 3
                        ust.Bon_Brutto = Math.Round(dblSumMwstOhneBetrag, 2)
                        ust.Bon_Netto = Math.Round(dblSumMwstOhneBetrag, 2)
                        ust.Bon_Ust = Math.Round(ust.Bon_Brutto - ust.Bon_Netto, 2)

                        lstUst.Add(ust)
                    End If

                    ' A receipt with no payments still gets one placeholder row of type "Keine"
                    ' with zero amounts, so each receipt has at least one payment row.
                    Dim dtZahlungen As KassenZahlungen.KassenzahlungenDataTable = taZahlungen.GetDataBy_BelegNr(dtBeleg.KassenNr, dtBeleg.BelegNr)
                    If dtZahlungen Is Nothing OrElse dtZahlungen.Count = 0 Then
                        Dim z As New Bonkopf_Zahlarten
                        z.Bon_Id = Bon.Bon_Id
                        z.Z_Erstellung = Bon.Z_Erstellung
                        z.Z_KASSE_ID = Bon.Z_KASSE_ID
                        z.Z_Nr = Bon.Z_Nr

                        z.Zahlart_Typ = "Keine"
                        z.Zahlart_Name = "keine"
                        z.ZahlWaeh_Code = "EUR"
                        z.ZahlWaeh_Betrag = 0
                        z.BasisWaeh_Betrag = 0

                        lstZahlungen.Add(z)
                        DSFinVK_DataHandler.add_Zahlart_Betrag(z)
                    Else
                        For Each zahlung As KassenZahlungen.KassenzahlungenRow In dtZahlungen
                            Dim z As New Bonkopf_Zahlarten
                            z.Bon_Id = Bon.Bon_Id
                            z.Z_Erstellung = Bon.Z_Erstellung
                            z.Z_KASSE_ID = Bon.Z_KASSE_ID
                            z.Z_Nr = Bon.Z_Nr
                            Try
                                ' The name comes from the enum member name. Values not listed in
                                ' the Select keep that name but leave Zahlart_Typ unset. If
                                ' reading ZahlungsArt throws, for example on a null column, the
                                ' row is recorded as cash.
                                z.Zahlart_Name = CType(zahlung.ZahlungsArt, eZahlungsArten).ToString
                                Select Case zahlung.ZahlungsArt
                                    Case eZahlungsArten.Bar
                                        z.Zahlart_Typ = "Bar"
                                    Case eZahlungsArten.Gutschein
                                        z.Zahlart_Typ = "Unbar"
                                    Case eZahlungsArten.Kreditkartenzahlung
                                        z.Zahlart_Typ = "Kreditkarte"
                                    Case eZahlungsArten.ECKartenzahlung
                                        z.Zahlart_Typ = "ECKarte"
                                    Case eZahlungsArten.Ratenzahlung
                                        z.Zahlart_Typ = "Unbar"
                                    Case eZahlungsArten.GuthabenKarte
                                        z.Zahlart_Typ = "Guthabenkarte"
                                    Case eZahlungsArten.ECKartenzahlung2
                                        z.Zahlart_Typ = "ECKarte"
                                    Case eZahlungsArten.Fibuzahlung1
                                        z.Zahlart_Typ = "Unbar"
                                    Case eZahlungsArten.Frei1
                                        z.Zahlart_Typ = ZahlArtFrei1Label
                                        z.Zahlart_Name = ZahlArtFrei1Label
                                    Case eZahlungsArten.Frei2
                                        z.Zahlart_Typ = ZahlArtFrei2Label
                                        z.Zahlart_Name = ZahlArtFrei2Label
                                End Select
                            Catch ex As Exception
                                z.Zahlart_Typ = "Bar"
                                z.Zahlart_Name = eZahlungsArten.Bar.ToString
                            End Try
                            ' All amounts are taken as EUR, and the paid amount goes only into
                            ' BasisWaeh_Betrag while ZahlWaeh_Betrag stays 0.
                            z.ZahlWaeh_Code = "EUR"
                            z.ZahlWaeh_Betrag = 0
                            z.BasisWaeh_Betrag = zahlung.ZahlungsBetrag

                            lstZahlungen.Add(z)
                            ' Every payment row, including the placeholder, is also passed to
                            ' DSFinVK_DataHandler.add_Zahlart_Betrag.
                            DSFinVK_DataHandler.add_Zahlart_Betrag(z)
                        Next
                    End If

                    ' Flagged cancellations get a reference to the original receipt or a log
                    ' entry. Cancellations skipped for lack of a TSE record are logged only when
                    ' they carry a TransactionGuid.
                    If Bon.Bon_Storno = "1" Then
                        Dim referenz As Bonpos_Referenzen = ErmittleStornoReferenz(dtBeleg, Bon, taBelege)
                        If referenz Is Nothing Then
                            WriteExportLog($"Kasse {dtBeleg.KassenNr}, Stornobeleg {dtBeleg.BelegNr}: Ursprungsbeleg oder dessen Abschluss nicht eindeutig zuzuordnen." & vbCrLf, Nothing)
                        Else
                            StornoReferenzen.Add(referenz)
                        End If
                    ElseIf bStorno AndAlso Not String.IsNullOrWhiteSpace(Convert.ToString(dtBeleg("TransactionGuid"))) Then
                        WriteExportLog($"Kasse {dtBeleg.KassenNr}, Stornobeleg {dtBeleg.BelegNr}: Kein zugehöriger TSE-Datensatz gefunden." & vbCrLf, Nothing)
                    End If
                Catch ex As Exception
                    WriteExportLog("Fehler beim Sammeln der Daten für Kasse " & dtBeleg.KassenNr & " - BelegNr " & dtBeleg.BelegNr, ex)
                End Try
            Next
            fa.Close()

            Return lst
        End Function

        ''' <summary>
        ''' Runs a chain of checks and returns Nothing at the first one that fails: a parsable
        ''' original number in the note, exactly one original receipt, matching amounts, and a
        ''' closing on the same register with a positive number and a usable date.
        ''' </summary>
        Private Shared Function ErmittleStornoReferenz(storno As KassenBelege.KassenBelegeRow, bon As Bonkopf, belegAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter) As Bonpos_Referenzen
            Dim ursprungsNummer As Integer = LeseStornoUrsprungsnummer(bon.Bon_Notiz, storno.BelegNr)
            If ursprungsNummer = 0 Then
                Return Nothing
            End If

            ' The original is looked up on the cancellation's own register, since the note holds
            ' only a receipt number.
            Dim belege As KassenBelege.KassenBelegeDataTable = belegAdapter.GetData_Beleg(storno.KassenNr, ursprungsNummer)
            If belege.Count <> 1 Then
                Return Nothing
            End If

            Dim ursprung As KassenBelege.KassenBelegeRow = belege(0)

            Dim ursprungStorniert As Boolean = UtilBool.NZ(ursprung("Storniert"), False)
            Dim ursprungStorno As Boolean = UtilBool.NZ(ursprung("Storno"), False)
            ' The original must be marked Storniert, must not itself be a cancellation, and both
            ' amounts must be present and cancel out to two decimals, e.g. 25.50 + (-25.50) = 0.
            ' When a check before OrElse fails, OrElse skips the sum, so a null ZahlungsBetrag is
            ' never read.
            If Not (ursprungStorniert AndAlso Not ursprungStorno AndAlso
               Not ursprung.IsNull("ZahlungsBetrag") AndAlso Not storno.IsNull("ZahlungsBetrag")) OrElse
               Math.Round(ursprung.ZahlungsBetrag + storno.ZahlungsBetrag, 2) <> 0.0 Then
                Return Nothing
            End If

            ' Only an original that already belongs to a closing can be referenced.
            Dim abschlussId As Integer = UtilInt.NZ(ursprung("Abschluss_FK"), 0)
            If abschlussId <= 0 Then
                Return Nothing
            End If

            Dim abschlussTabelle As DataTable = SQLConnect.GetData(New SqlClient.SqlCommand("SELECT * FROM Kasse_AbschlussDaten WHERE ID=" & abschlussId, Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)
            If abschlussTabelle Is Nothing OrElse abschlussTabelle.Rows.Count <> 1 Then
                Return Nothing
            End If

            Dim abschlussZeile As DataRow = abschlussTabelle.Rows(0)

            Dim abschlussKasse As Integer = UtilInt.NZ(abschlussZeile("Kasse"), 0)
            Dim abschlussNr As Integer = UtilInt.NZ(abschlussZeile("AbschlussNr"), 0)
            ' The closing must belong to the cancellation's register, which is why REF_Z_KASSE_ID
            ' below can reuse the cancellation's register ID.
            If abschlussKasse <> storno.KassenNr OrElse abschlussNr <= 0 Then
                Return Nothing
            End If

            Dim abschlussZeitpunkt As Date = AbschlussDatum(abschlussZeile)
            ' AbschlussDatum returning Date.MinValue is treated as "no usable closing date".
            If abschlussZeitpunkt = Date.MinValue Then
                Return Nothing
            End If

            ' The reference is keyed by the cancellation's own Z data and Bon_Id and points to the
            ' original's closing time, closing number and export ID.
            Return New Bonpos_Referenzen() With {
                .Z_Kasse_Id = bon.Z_KASSE_ID,
                .Z_Erstellung = bon.Z_Erstellung,
                .Z_Nr = bon.Z_Nr,
                .BON_Id = bon.Bon_Id,
                .REF_TYP = "Transaktion",
                .REF_DATUM = abschlussZeitpunkt.ToString("yyyy-MM-ddTHH:mm:ssZ"),
                .REF_Z_KASSE_ID = bon.Z_KASSE_ID,
                .REF_Z_NR = CLng(abschlussZeile("AbschlussNr")),
                .REF_BON_ID = ExportBonId(storno.KassenNr, ursprungsNummer)
            }
        End Function

        ''' <summary>
        ''' Accepts only notes starting exactly (ordinal, case-sensitive) with "Storno von Beleg:"
        ''' followed by digits. Outer spaces are trimmed, and NumberStyles.None rejects signs,
        ''' separators and inner spaces. With stornoNr 1240, "Storno von Beleg: 1234" yields 1234,
        ''' while "Storno von Beleg: 1240" yields 0 because the original must have a lower number. A
        ''' result of 0 means "not found".
        ''' </summary>
        Private Shared Function LeseStornoUrsprungsnummer(notiz As String, stornoNr As Integer) As Integer
            If Not notiz.StartsWith("Storno von Beleg:", StringComparison.Ordinal) Then
                Return 0
            End If

            Dim wert As Integer
            If Integer.TryParse(notiz.Substring("Storno von Beleg:".Length).Trim(), Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, wert) AndAlso wert > 0 AndAlso wert < stornoNr Then
                Return wert
            End If

            Return 0
        End Function

        ''' <summary>
        ''' Writes the header and one line per record, then runs the dependent exports as steps 3 to
        ''' 6. CreateExportFile must come before the first WriteExportData.
        ''' </summary>
        Public Sub Export(ByVal lst As List(Of Bonkopf))
            Dim fa As New FortschrittAnzeige(Me.Dateiname & " wird geschrieben (Schritt 2 von 23)", False)
            fa.setAktText(Me.Dateiname & " wird geschrieben (Schritt 2 von 23)")
            fa.Show()
            Dim sb As New StringBuilder
            sb.Append("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;BON_NR;BON_TYP;BON_NAME;TERMINAL_ID;BON_STORNO;BON_START;BON_ENDE;BEDIENER_ID;BEDIENER_NAME;UMS_BRUTTO;KUNDE_NAME;KUNDE_ID;KUNDE_TYP;KUNDE_STRASSE;KUNDE_PLZ;KUNDE_ORT;KUNDE_LAND;KUNDE_USTID;BON_NOTIZ" & vbCrLf)

            Me.CreateExportFile()

            If Not lst Is Nothing AndAlso lst.Count > 0 Then
                fa.MaxValue = lst.Count
                For Each b As Bonkopf In lst
                    sb.Append(b.GetLine)
                    fa.CurrentValue += 1
                    ' The buffer is flushed after every 10,000 lines and cleared to limit memory.
                    ' With 25,000 records, writes happen at 10,000 and 20,000, and the last 5,000
                    ' go out in the final write below.
                    If fa.CurrentValue Mod 10000 = 0 Then
                        Me.WriteExportData(sb.ToString)
                        sb.Clear()
                        GC.Collect()
                    End If
                Next
            End If

            ' Writes whatever is left, including the header alone when the list is empty or
            ' Nothing.
            Me.WriteExportData(sb.ToString)

            fa.MaxValue = 0
            fa.setAktText("Transaktionen werden geschrieben (Schritt 3 von 23)")
            fa.CurrentValue = 0
            Dim TSET As New TSE_Transaktion
            ' These exporters use the lists collected on this instance by LoadDaten, not the lst
            ' parameter.
            TSET.Export(lstTseTransactions)

            fa.setAktText("Ust wird geschrieben (Schritt 4 von 23)")
            Dim ust As New Bonkopf_USt
            ust.Export(Me.lstUst)

            fa.setAktText("Abrechnungskreis wird geschrieben (Schritt 5 von 23)")
            Dim aK As New Bonkopf_AbrKreis
            ' The settlement-group export takes no data from this class.
            aK.Export()

            fa.setAktText("Zahlarten werden geschrieben (Schritt 6 von 23)")
            Dim z As New Bonkopf_Zahlarten
            z.Export(Me.lstZahlungen)

            fa.Close()

        End Sub

        ''' <summary>
        ''' Produces the 23 columns in the same order as the header in Export. Free-text fields go
        ''' through FormatCsvText, while IDs, numbers and timestamps are appended as they are.
        ''' Ums_Brutto uses the format "0.##", so 37.70 prints with one decimal and 40 with none.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim sb As New StringBuilder
            sb.Append(Me.Z_KASSE_ID & ";")
            sb.Append(Me.Z_Erstellung & ";")
            sb.Append(Me.Z_Nr & ";")
            sb.Append(Me.Bon_Id & ";")
            sb.Append(Me.Bon_Nr.ToString & ";")
            sb.Append(Me.Bon_Typ & ";")
            sb.Append(FormatCsvText(Me.Bon_Name, Integer.MaxValue) & ";")
            sb.Append(Me.Terminal_Id & ";")
            sb.Append(Me.Bon_Storno & ";")
            sb.Append(Me.Bon_Start & ";")
            sb.Append(Me.Bon_Ende & ";")
            sb.Append(Me.Bediener_Id & ";")
            sb.Append(FormatCsvText(Me.Bediener_Name, Integer.MaxValue) & ";")
            sb.Append(FormatCsvNumber(Me.Ums_Brutto, "0.##") & ";")
            sb.Append(FormatCsvText(Me.Kunde_Name, Integer.MaxValue) & ";")
            sb.Append(Me.Kunde_Id & ";")
            sb.Append(FormatCsvText(Me.Kunde_Typ, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Me.Kunde_Strasse, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Me.Kunde_PLZ, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Me.Kunde_Ort, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Me.Kunde_Land, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Me.Kunde_UstId, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(Me.Bon_Notiz, Integer.MaxValue))
            sb.Append(vbCrLf)
            Return sb.ToString
        End Function

        ''' <summary>
        ''' Z_Nr is a string property but receives integer values in LoadDaten through implicit
        ''' conversion.
        ''' </summary>
        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String
        Public Property Bon_Nr As Integer
        ''' <summary>
        ''' Bon_Id is stored as an Integer and converted on every get and set, so only numeric text
        ''' can be assigned.
        ''' </summary>
        Private _Bon_Id As Integer
        Public Property Bon_Id As String
            Get
                Return _Bon_Id
            End Get
            Set(value As String)
                _Bon_Id = value
            End Set
        End Property

        Public Property Bon_Typ As String
        Public Property Bon_Name As String
        Public Property Bon_Storno As String
        Public Property Terminal_Id As String
        Public Property Bon_Start As String
        Public Property Bon_Ende As String
        Public Property Bediener_Id As String
        Public Property Bediener_Name As String
        Public Property Ums_Brutto As Double
        Public Property Kunde_Name As String
        Public Property Kunde_Id As String
        Public Property Kunde_Typ As String
        Public Property Kunde_Strasse As String
        Public Property Kunde_PLZ As String
        Public Property Kunde_Ort As String
        Public Property Kunde_Land As String
        Public Property Kunde_UstId As String
        Public Property Bon_Notiz As String
    End Class


End Namespace
