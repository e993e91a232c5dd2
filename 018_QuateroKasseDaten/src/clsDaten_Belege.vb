' Manages the receipts (KassenBelege) of one cash register: it creates numbered receipts, parks
' and unparks them, copies them to another register, reverses them by a counter-receipt or by
' deletion, books period-closing receipts, and produces exports and running totals. The instance's
' KassenNr and BelegNr select the current receipt, and Get_Beleg loads that receipt into the
' observable Rows collection. Most methods reassign these two values and reload, so a call can
' leave the instance on a different receipt than before. Write paths end in GOBD_Daten_Schreiben,
' which stores a checksum key on the receipt and has clsDaten_Vorgänge and clsDaten_Zahlungen do
' the same for lines and payments; GOBD_Daten_Pruefen later rebuilds and compares these keys. When
' KassenSichV is active, creating, reversing and completing receipts also opens, finishes or
' cancels a transaction through KassenSichV.getClient(), and consecutive failures are counted in
' globalVorgaben.KassenSichV_ErrorCounter.
Imports Quatero.Basis.Datenbank.GoBD_Tools
Imports Quatero.Basis.Datenbank.GoBD_Tools.GoBD_Strukt
Imports Quatero.Basis
Imports Quatero.Basis.ProgLog
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Artikel.DatenZugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms

''' <summary>
''' All state lives in KassenNr, BelegNr and the lazily created objBelegeTableAdapter. Callers that
''' need a particular receipt either use the two-argument constructor or set both numbers and call
''' Get_Beleg. Most methods index Rows(0) directly, so if the receipt does not exist, Rows is empty
''' and that access throws.
''' </summary>
Public Class clsDaten_Belege
    ''' <summary>
    ''' Options for Kopieren. When ZahlartWechseln is True, the copy gets NeueZahlart as its
    ''' ZahlungsArt, the payment copy receives the same object, the original is cancelled with the
    ''' note "Zahlart gewechselt" and the copy is booked with the new payment type. A Nothing object
    ''' or a False flag leaves the payment type unchanged.
    ''' </summary>
    Public Class ZahlartWechsel
        Public ZahlartWechseln As Boolean

        Public NeueZahlart As Vorgabewerte.eZahlungsArten

        Public Sub New(ZahlartWechseln As Boolean, NeueZahlArt As Vorgabewerte.eZahlungsArten)
            Me.ZahlartWechseln = ZahlartWechseln
            NeueZahlart = NeueZahlArt
        End Sub
    End Class


    ''' <summary>
    ''' Register number of the current receipt; together with BelegNr it is the key every query here
    ''' uses. Many methods reassign it, including ItemsCollectionChanged whenever a row is added to
    ''' Rows after the handler is attached.
    ''' </summary>
    Public Property KassenNr As Integer

    ''' <summary>
    ''' Zero means no receipt is selected. GOBD_Daten_Schreiben does nothing unless both this and
    ''' KassenNr are above zero, and Neu resets it before drawing a new number.
    ''' </summary>
    Public Property BelegNr As Integer = 0

    ''' <summary>
    ''' Taken from globalVorgaben.Kassierer when the instance is created. Neu falls back to the
    ''' global value again if this is still zero at that point, and GustcheinBelegErstellen passes
    ''' it on.
    ''' </summary>
    Public Property Kassierer As Integer = globalVorgaben.Kassierer

    ''' <summary>
    ''' Created on demand by TableAdapterSetzen_Belege and handed to every clsDaten_Belege_Row built
    ''' by Get_Beleg and Get_Belege_Geparkt. Several methods declare a local variable with the same
    ''' name; inside those methods only Me.objBelegeTableAdapter reaches this field.
    ''' </summary>
    Public objBelegeTableAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter

    Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler

    ''' <summary>
    ''' Backing store for Rows, cleared and refilled by each load. Clear raises a reset notification
    ''' with neither NewItems nor OldItems, so ItemsCollectionChanged ignores it and no database
    ''' rows are deleted.
    ''' </summary>
    Dim objColBelege As New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_Belege_Row)
    ''' <summary>
    ''' The typed table last loaded by Get_Beleg or Get_Belege_Geparkt. Rows added to Rows that do
    ''' not yet exist in the database are appended here before being saved.
    ''' </summary>
    Dim dtBelege As KassenBelege.KassenBelegeDataTable

    Private BeimSpeichern As Boolean

    ''' <summary>
    ''' Exposes the collection itself rather than a copy, so items added or removed from outside go
    ''' through ItemsCollectionChanged once the handler is attached.
    ''' </summary>
    Public ReadOnly Property Rows As Collections.ObjectModel.ObservableCollection(Of clsDaten_Belege_Row)
        Get
            Return objColBelege
        End Get
    End Property

    ''' <summary>
    ''' Keeps the CollectionChanged handler from being attached twice. It is set only after the
    ''' first load loop, so rows added during the first load do not reach ItemsCollectionChanged,
    ''' while rows added by every later load do.
    ''' </summary>
    Private Property BelegeHandlerGesetzt As Boolean
    ''' <summary>
    ''' Parks the current receipt. The row is saved, then the keys are rewritten with BeimParken =
    ''' True so the TSE transaction stays open instead of being finished. The adapter's Einparken
    ''' query then marks the receipt in the database, and Rows is reloaded to show the stored state.
    ''' Rows must already hold the receipt, since Rows(0) is indexed directly.
    ''' </summary>
    Sub Einparken()
        TableAdapterSetzen_Belege()
        If Rows IsNot Nothing Then
            Rows(0).Speichern()
        End If
        GOBD_Daten_Schreiben(BelegNr, True)
        ' Local adapter that hides the field of the same name for the rest of this method.
        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        objBelegeTableAdapter.Einparken(BelegNr, KassenNr)
        Get_Beleg()
    End Sub

    ''' <summary>
    ''' Reloads the receipt and clears its Geparkt flag. Returns True only when the receipt was
    ''' parked; a receipt that was not parked is left untouched and the result is False.
    ''' </summary>
    Public Function Ausparken() As Boolean
        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        Me.Get_Beleg()
        If Me.Rows(0).Geparkt = True Then
            Me.Rows(0).Geparkt = False
            Me.Rows(0).Speichern()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets BelegNr to the number Get_AktBelegNr reports for KassenNr (0 when the query yields
    ''' nothing), reloads Rows for that receipt and returns the number. The caller's previous
    ''' BelegNr is lost, which is why StornoCheck saves it first.
    ''' </summary>
    Public Function GetAktuelleBelegNummer() As Integer
        Dim BelegeDT As New KassenBelege.KassenBelegeDataTable
        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        BelegNr = UtilInt.NZ(objBelegeTableAdapter.Get_AktBelegNr(KassenNr))
        Get_Beleg()
        Return BelegNr
    End Function

    ''' <summary>
    ''' Moves the current receipt to register AufKasse, and the order of steps matters. The original
    ''' is unparked and saved, and Neu creates a fresh receipt whose number comes from KassenNr's
    ''' range, not AufKasse's. The original's columns are copied over it, keeping the new
    ''' TransactionGuid and key. Lines and payments are copied and the original is cancelled by a
    ''' counter-receipt; only then do KassenNr and BelegNr switch to the copy. Returns True on
    ''' success; an exception is shown in a message box and gives False.
    ''' </summary>
    Public Function Kopieren(AufKasse As Integer, Optional ZahlArtWechsel As ZahlartWechsel = Nothing)

        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        Dim objNeuerBelegTableAdapter As New KassenBelege.KassenBelegeDataTable
        Try

            ' Get_Beleg also creates the field adapter that Me.objBelegeTableAdapter uses a few
            ' lines below.
            Get_Beleg()
            Me.Rows(0).Geparkt = False
            Me.Rows(0).Speichern()
            Dim lngOriginalBelegNr As Long = BelegNr
            Dim dt As DataTable = Me.objBelegeTableAdapter.GetData_Beleg(KassenNr, BelegNr)
            Dim rowOriginal As KassenBelege.KassenBelegeRow = dt.Rows(0)
            'neue Nummer ermitteln
            Me.Neu()
            ' Neu has replaced BelegNr with the new number and reloaded Rows, so Rows(0) is now
            ' the fresh receipt. Its TransactionGuid is saved because the column copy below would
            ' overwrite it with the original's.
            Dim rowNeu As KassenBelege.KassenBelegeRow = Rows(0).Row
            Dim lngNeueNummer As Long = BelegNr
            Dim sTransGuid As String = rowNeu.TransactionGuid
            'Felder vom Original kopieren
            For Each spalte As DataColumn In dt.Columns
                ' Zeitmarke is never copied, and values that UtilString.NZ turns into an empty
                ' string are skipped, so those columns keep what Neu wrote.
                If spalte.ColumnName <> "Zeitmarke" Then
                    If UtilString.NZ(rowOriginal(spalte.ColumnName)) <> "" Then
                        rowNeu(spalte.ColumnName) = rowOriginal(spalte.ColumnName)
                    End If
                End If
            Next
            ' The copy has overwritten the new row's TransactionGuid and key with the original's;
            ' they are restored here, with KassenNr switched to AufKasse.
            rowNeu.TransactionGuid = sTransGuid
            rowNeu.KassenNr = AufKasse
            rowNeu.BelegNr = lngNeueNummer
            If ZahlArtWechsel IsNot Nothing Then
                If ZahlArtWechsel.ZahlartWechseln = True Then
                    rowNeu.ZahlungsArt = ZahlArtWechsel.NeueZahlart
                End If
            End If
            objBelegeTableAdapter.Update(rowNeu)
            ' Switches back to the original so that the line and payment copies and the
            ' cancellation below act on it.
            BelegNr = lngOriginalBelegNr
            Get_Beleg()
            'Vorgänge kopieren
            Dim objVorgangsKopie As New clsDaten_Vorgänge
            ' Lines and payments are copied from the original key to (AufKasse, lngNeueNummer);
            ' the payment copy also receives the ZahlartWechsel object.
            objVorgangsKopie.Kopieren(KassenNr, BelegNr, AufKasse, lngNeueNummer)
            Dim objZahlungsKopie As New clsDaten_Zahlungen(KassenNr, BelegNr)
            objZahlungsKopie.Kopieren(KassenNr, BelegNr, AufKasse, lngNeueNummer, ZahlArtWechsel)
            'Beleg stornieren
            If ZahlArtWechsel IsNot Nothing Then
                If ZahlArtWechsel.ZahlartWechseln = True Then
                    Storno("Zahlart gewechselt " & AufKasse, False, False, False, True, False, False)
                Else
                    Storno("Ausgeparkt an Kasse " & AufKasse, False, False, False, True, False, False)
                End If
            Else
                Storno("Ausgeparkt an Kasse " & AufKasse, False, False, False, True, False, False)
            End If

            ' From here on the instance refers to the copy, which is what the caller sees after a
            ' successful call.
            KassenNr = AufKasse
            BelegNr = lngNeueNummer
            'Neuen Beleg in die Prüfsumme aufnehmen
            GOBD_Daten_Schreiben(lngNeueNummer)
            ' With a payment-type change, the copy is booked through BelegBuchen using the new
            ' type and the copy's Zahlungsbetrag and Rückgabebetrag. Without a change, no booking
            ' happens here.
            If ZahlArtWechsel IsNot Nothing Then
                If ZahlArtWechsel.ZahlartWechseln = True Then
                    objVorgangsKopie.BelegBuchen(AufKasse, lngNeueNummer, ZahlArtWechsel.NeueZahlart,
                                                     rowNeu("Zahlungsbetrag"), rowNeu("Rückgabebetrag"), False, 0, False)
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills the four checksum fields from a receipt row, with UtilInt.NZ and UtilDouble.NZ turning
    ''' missing values into 0. Callers reuse one structure for many rows, and each call overwrites
    ''' all four fields. Writing (GOBD_Daten_Schreiben, GoBD_BelegMitPrüfsummeVersehen) and checking
    ''' (GOBD_Daten_Pruefen) both build the structure here, which is what makes the two comparable.
    ''' </summary>
    Private Sub CryptStruSetzen(ByRef objCryptDaten As GoBD_Strukt, r As KassenBelege.KassenBelegeRow)
        objCryptDaten.BelegID = UtilInt.NZ(r.BelegNr)
        objCryptDaten.Gesamt = UtilDouble.NZ(r.ZahlungsBetrag)
        objCryptDaten.Rabatt = UtilDouble.NZ(r.Nachlass_DM)
        objCryptDaten.Skonto = UtilDouble.NZ(r.Skonto)
    End Sub


    ''' <summary>
    ''' Checks all receipts of registers VonKasse to BisKasse in the date range against their stored
    ''' keys. It returns True at once, with an empty protocol, while
    ''' globalVorgaben.GoBD_Daten_Reorg_Wurde_gestartet is False. For each receipt that is neither
    ''' Storniert nor Storno, it reports an empty key field, compares the rebuilt structure with the
    ''' decoded key, and compares the line total and the payment total with ZahlungsBetrag. Findings
    ''' are shown, logged as sehr_kritisch and appended to Output_FehlerProtokoll. Exceptions yield
    ''' False.
    ''' </summary>
    Function GOBD_Daten_Pruefen(VonKasse As Integer, BisKasse As Integer, VonDatum As Date, BisDatum As Date, ByRef Output_FehlerProtokoll As String, Optional MitMeldung As Boolean = True) As Boolean
        Try
            Output_FehlerProtokoll = ""
            If Not globalVorgaben.GoBD_Daten_Reorg_Wurde_gestartet Then
                Return True
            End If
            Dim blnAllOkay As Boolean = True
            Dim blnZahlenOkay As Boolean = True
            Dim blnCheckZahlungen As Boolean = True

            Dim BelegeDT As KassenBelege.KassenBelegeDataTable
            Dim BelegeTA As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
            Dim BelegeOB As New KassenBelege.KassenBelegeDataTable
            BelegeDT = BelegeTA.GetDataBy_KassenNrUndDatum(VonKasse, BisKasse, VonDatum, BisDatum)

            Dim strRes As String
            Dim objVo As New clsDaten_Vorgänge
            Dim objZhlg As New clsDaten_Zahlungen
            Dim dbVGSumme As Double = 0
            Dim dbZlgSumme As Double = 0
            ' A missing or empty result set skips the loop, so the flags stay True and the check
            ' counts as passed.
            If BelegeDT IsNot Nothing AndAlso BelegeDT.Rows.Count > 0 Then
                Dim objProof As New GoBD_Tools
                Dim CryptStruA As New GoBD_Strukt
                'Pro Beleg die Daten in der Prüfsumme prüfen
                For Each beleg As KassenBelege.KassenBelegeRow In BelegeDT.Rows
                    If beleg.Storniert = True OrElse beleg.Storno = True Then
                        'Stornierte Belege werden nicht verglichen, da sie veränderbar sind
                        blnAllOkay = True
                        blnZahlenOkay = True
                        blnCheckZahlungen = True
                    Else

                        ' An empty key field is reported as possible manipulation, and that
                        ' receipt then skips the key comparison and both total checks.
                        If UtilString.IsStringLeer(beleg.DSGVO_Daten) Then
                            strRes = "Kasse:" & beleg.KassenNr.ToString & ";BelegNr:" & beleg.BelegNr.ToString & " => Prüffeld ist leer"
                            EvrovanWpfMsgBox.Show(Nothing, Nothing, strRes, "Mögliche Belegmanipulation gefunden", "OK", Nothing)
                            Basis.ProgLog.Anlegen(EvrovanModul.Kasse, strRes, Wichtigkeit.sehr_kritisch)
                            blnAllOkay = False
                        Else
                            CryptStruSetzen(CryptStruA, beleg)
                            Debug.Print("Beleg:" & beleg.BelegNr.ToString)

                            ' The stored key is decoded, and CheckData returns a description of
                            ' the differing fields; an empty result means the receipt matches.
                            Dim uncryptA As GoBD_Tools.GoBD_Strukt = objProof.Get_UncryptKey(beleg.DSGVO_Daten)
                            strRes = UtilString.NZ(objProof.CheckData(CryptStruA, uncryptA))
                            If UtilString.IsStringLeer(strRes) = False Then
                                strRes = "Kasse:" & beleg.KassenNr.ToString & ";BelegNr:" & beleg.BelegNr.ToString & "; Mögliche Manipulation gefunden: " & strRes
                                EvrovanWpfMsgBox.Show(Nothing, Nothing, strRes, "Mögliche Belegmanipulation gefunden", "OK", Nothing)
                                Basis.ProgLog.Anlegen(EvrovanModul.Kasse, strRes, Wichtigkeit.sehr_kritisch)
                                blnAllOkay = False
                            End If

                            objVo.KassenNr = beleg.KassenNr
                            objVo.BelegNr = beleg.BelegNr
                            ' GoBD_Daten_Prüfen on the line data returns the line total and writes
                            ' its own findings into strRes, replacing the text from the key check
                            ' above.
                            dbVGSumme = objVo.GoBD_Daten_Prüfen(strRes)
                            If strRes <> "" Then
                                Output_FehlerProtokoll += strRes & vbNewLine
                            End If

                            ' Once a total has mismatched, this guard keeps blnZahlenOkay False
                            ' for the remaining receipts. Example: ZahlungsBetrag 19.90 with lines
                            ' summing to 19.80 sets it to False.
                            If blnZahlenOkay = True Then
                                blnZahlenOkay = (dbVGSumme = beleg.ZahlungsBetrag)
                            End If

                            ' The payment check works the same way; its findings reach the
                            ' protocol through the append after this block.
                            objZhlg.KassenNr = beleg.KassenNr
                            objZhlg.BelegNr = beleg.BelegNr
                            dbZlgSumme = objZhlg.GoBD_Daten_Prüfen(strRes)

                            If blnCheckZahlungen = True Then
                                blnCheckZahlungen = dbZlgSumme = beleg.ZahlungsBetrag
                            End If
                        End If


                        ' strRes holds either the empty-key message or the payment check's
                        ' findings, whichever was written last.
                        If strRes <> "" Then
                            Output_FehlerProtokoll += strRes & vbNewLine
                        End If
                    End If
                Next
            End If

            ' The success message needs all three flags. The return value uses the same condition
            ' whether or not MitMeldung suppresses the message.
            If blnAllOkay AndAlso blnZahlenOkay = True AndAlso blnCheckZahlungen = True Then
                If MitMeldung = True Then
                    EvrovanWpfMsgBox.Show(Nothing, Nothing, "Alle Beleg geprüft und unverändert", "Keine Belegmanipulation gefunden", "Perfekt", Nothing)
                End If
            End If
            Return blnAllOkay AndAlso blnZahlenOkay = True AndAlso blnCheckZahlungen = True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces NULL with 0 in the amount columns of KassenBelege, KassenVorgänge and
    ''' KassenZahlungen before keys are written, so the stored values match the zeros that the NZ
    ''' conversions feed into the keys. The SQL updates run over whole tables, not just one
    ''' register.
    ''' </summary>
    Private Sub DatenVorReorgPrüfen()
        'NULL Werte durch Nullen ersetzen
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenBelege SET ZahlungsBetrag=0 WHERE ZahlungsBetrag is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenBelege SET Nachlass_DM=0 WHERE Nachlass_DM is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenBelege SET Skonto=0 WHERE Skonto is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenVorgänge SET Menge=0 WHERE Menge is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenVorgänge SET VK=0 WHERE VK is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenVorgänge SET MWSt=0 WHERE MWSt is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenVorgänge SET Gesamt=0 WHERE Gesamt is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenVorgänge SET Rabatt=0 WHERE Rabatt is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenVorgänge SET Skonto=0 WHERE Skonto is Null")


        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenZahlungen SET ÜbergabeBetrag=0 WHERE ÜbergabeBetrag is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenZahlungen SET ZahlungsBetrag=0 WHERE ZahlungsBetrag is Null")
        Vorgabewerte.SqlConnector.RunSql("UPDATE KassenZahlungen SET Skonto=0 WHERE Skonto is Null")

    End Sub

    ''' <summary>
    ''' Writes keys for every receipt in dt, then for its lines and payments, while a progress
    ''' window is shown. Each iteration sets KassenNr and BelegNr, so the instance ends up on the
    ''' last receipt processed. Afterwards BelegeOhneGOBD_Daten is queried again for hKasse; if any
    ''' receipt still lacks a key, the user is told to contact support and the result is False.
    ''' Exceptions are shown and return False.
    ''' </summary>
    Private Function GoBD_BelegMitPrüfsummeVersehen(hKasse As Integer, dt As DataTable, m_objBelegeTabAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter) As Boolean
        Debug.Print("Start:" & Now.ToLongTimeString)
        Try
            Dim blnReturn As Boolean = True
            'Warteanimation einschalten
            Dim frmWarten As New EvrovanWarteFenster()
            frmWarten.StartAsync(EvrovanWarteFensterAnimationen.ProgressBar, "Kassenbelege werden aktualisiert ...")

            'Pro Beleg die Prüfsumme schreiben
            Dim objProof As New GoBD_Tools
            Dim objCryptStru As New GoBD_Tools.GoBD_Strukt
            Dim objVo As New clsDaten_Vorgänge()
            Dim objZhlg As New clsDaten_Zahlungen
            'NULL Werte durch Nullen ersetzen
            DatenVorReorgPrüfen()
            For Each beleg As KassenBelege.KassenBelegeRow In dt.Rows
                KassenNr = beleg.KassenNr
                BelegNr = beleg.BelegNr
                CryptStruSetzen(objCryptStru, beleg)
                'Beleg updaten
                DSGVO_FeldInTabelle_Schreiben("KassenBelege", beleg.KassenNr, beleg.BelegNr, 0, objProof.GetCryptKey(objCryptStru))

                'Vorgänge updaten
                objVo.KassenNr = beleg.KassenNr
                objVo.BelegNr = beleg.BelegNr
                objVo.GoBD_Daten_Schreiben()
                'Zahlungen updaten
                objZhlg.KassenNr = beleg.KassenNr
                objZhlg.BelegNr = beleg.BelegNr
                objZhlg.GoBD_Daten_Schreiben()
            Next
            frmWarten.CloseAsync()

            'Prüfen ob alle Daten geschrieben wurden
            dt = Nothing
            ' The re-query is the actual success test: it catches receipts whose key write did not
            ' persist, even when the loop ran without exceptions.
            dt = m_objBelegeTabAdapter.BelegeOhneGOBD_Daten(hKasse)
            If dt.Rows.Count > 0 Then
                EvrovanWpfMsgBox.Show("Kasse", "GOBD Reorg", "Es konnten nicht für alle Belege eine Prüfsumme ermittelt werden - Bitte kontaktieren Sie den Support", "Fehler bei Prüfsumme", "OK")

                Return False
            End If
            Return blnReturn
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' One-time repair for the current KassenNr. The first call sets
    ''' globalVorgaben.GoBD_Daten_Reorg_Fix_Wurde_gestartet and writes keys for receipts that still
    ''' lack them. While that flag stays set, later calls do no work and return False. The
    ''' undeclared result carries blnSuccess: True when nothing was missing, or when the write and
    ''' re-check succeeded.
    ''' </summary>
    Public Function GoBD_Reorg_Fix()

        Dim blnSuccess As Object = False
        Dim objBelegeTabAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        Try

            If Not globalVorgaben.GoBD_Daten_Reorg_Fix_Wurde_gestartet Then
                globalVorgaben.GoBD_Daten_Reorg_Fix_Wurde_gestartet = True
                blnSuccess = True
                Dim dt As DataTable
                dt = objBelegeTabAdapter.BelegeOhneGOBD_Daten(KassenNr)
                Dim blnReorgOkay As Boolean = True
                If dt.Rows.Count > 0 Then
                    blnReorgOkay = GoBD_BelegMitPrüfsummeVersehen(KassenNr, dt, objBelegeTabAdapter)
                    If blnReorgOkay = False Then
                        blnSuccess = False
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            blnSuccess = False
        End Try
        GoBD_Reorg_Fix = blnSuccess
    End Function

    ''' <summary>
    ''' Offers the full key reorganisation when BelegeOhneGOBD_Daten(-1) returns any receipts; with
    ''' none, it returns True without asking. The user may postpone. That resets
    ''' globalVorgaben.GoBD_Daten_Reorg_Wurde_gestartet, so GOBD_Daten_Pruefen skips its checks
    ''' until the reorganisation runs, and the call returns False.
    ''' </summary>
    Public Function GoBD_Reorg() As Boolean
        Dim objBelegeTabAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        Try
            Dim blnReorgOkay As Boolean = True
            Dim blnSuccess As Boolean = True
            Dim dt As DataTable
            Dim Kasse99 As Integer = -1
            dt = objBelegeTabAdapter.BelegeOhneGOBD_Daten(Kasse99)
            If dt.Rows.Count > 0 Then
                Dim dr = EvrovanWpfMsgBox.Show("Kasse",
                                     "GOBD Reorg",
                                     "Durch das aktuelle Update werden die Kassenbelege aller Kassen mit einer zusätzlichen Prüfsumme versehen (GoBD)." & vbNewLine &
                                     "ACHTUNG: Dieser Vorgang kann bis zu einer Stunden in dauern",
                                     "Reorg Kassenbelege",
                                     "Prüfsumme erstellen",
                                     "Abbrechen - Später durchführen")
                ' A dialog result of 7 is the postpone case.
                If dr = 7 Then
                    'Kunde möchte die Reorg zu einen späteren Zeitpunkt durchführen
                    globalVorgaben.GoBD_Daten_Reorg_Wurde_gestartet = False 'Reorgstart rücksetzen

                    Return False
                End If
                GoBD_BelegMitPrüfsummeVersehen(Kasse99, dt, objBelegeTabAdapter)

                If blnReorgOkay = False Then blnSuccess = False
            End If
            Debug.Print("Stop: " & Now.ToLongTimeString)
            Return blnSuccess
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Rewrites the checksum key of one receipt and has the line and payment classes rewrite
    ''' theirs. A positive hBelegNr permanently replaces BelegNr first. If BelegNr or KassenNr is
    ''' then not above zero, the call does nothing and returns True. The result is the AND of the
    ''' line and payment results; exceptions are shown and give False.
    ''' </summary>
    Public Function GOBD_Daten_Schreiben(Optional hBelegNr As Integer = 0, Optional BeimParken As Boolean = False) As Boolean
        Try
            If hBelegNr > 0 Then
                BelegNr = hBelegNr
            End If
            Dim dt As DataTable
            Dim objBelegeTabAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
            Dim objCryptDaten As New clsDaten_Vorgänge
            Dim objMonyDaten As New clsDaten_Zahlungen
            If BelegNr > 0 And KassenNr > 0 Then
                'Prüfsumme für Belege updaten
                dt = objBelegeTabAdapter.GetData_Beleg(KassenNr, BelegNr)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim objProof As New GoBD_Tools
                    Dim objCryptStru As New GoBD_Strukt
                    For Each beleg As KassenBelege.KassenBelegeRow In dt.Rows
                        CryptStruSetzen(objCryptStru, beleg)
                        DSGVO_FeldInTabelle_Schreiben("KassenBelege", beleg.KassenNr, beleg.BelegNr, 0, objProof.GetCryptKey(objCryptStru))

                        'Beleg gibt es jetzt bereits in der TSE
                        If BeimParken = False Then
                            ' A parked receipt keeps its transaction open, because Einparken
                            ' passes BeimParken = True. Otherwise, with KassenSichV on and a
                            ' TransactionGuid present, the transaction is set to cancelation for a
                            ' Storniert receipt and to finished for any other receipt.
                            If globalVorgaben.KassenSichV_Aktiv Then

                                If beleg.TransactionGuid <> "" Then
                                    Dim evrovanResponeTransaction As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction = Nothing
                                    ' A failed update is logged and leaves the response Nothing.
                                    ' That failure feeds the error counter below instead of
                                    ' aborting the key write.
                                    Try
                                        If beleg.Storniert Then
                                            evrovanResponeTransaction = KassenSichV.getClient().UpdateTransaction(beleg.KassenNr, beleg.BelegNr, beleg.TransactionGuid, globalVorgaben.KassenSichV_TssID, Belletra.POS.FiskalyConnector.FiskalyClient.ActionType.cancelation)
                                        Else
                                            evrovanResponeTransaction = KassenSichV.getClient().UpdateTransaction(beleg.KassenNr, beleg.BelegNr, beleg.TransactionGuid, globalVorgaben.KassenSichV_TssID, Belletra.POS.FiskalyConnector.FiskalyClient.ActionType.finished)
                                        End If
                                    Catch ex As Exception
                                        Belletra.Basis.Logging.Alert(Belletra.Basis.Logging.LibrasModul.POS, $"Unbekannter Fehler beim Update der Transaktion mit der TransaktionsID {beleg.TransactionGuid}", ex)
                                    End Try
                                    ' Consecutive TSE failures are counted application-wide in
                                    ' globalVorgaben.KassenSichV_ErrorCounter, and a success
                                    ' resets it to 0. The push notice appears when the count
                                    ' reaches 20, 40, 60 and so on.
                                    If evrovanResponeTransaction Is Nothing Then
                                        globalVorgaben.KassenSichV_ErrorCounter += 1
                                        If globalVorgaben.KassenSichV_ErrorCounter Mod 20 = 0 Then
                                            Belletra.Basis.clsPushNotification.showPushInfo("Achtung: Aktuell hat LiBraS 10x in Folge keine Verbindung zur TSE (Technische Sicherheitseinrichtung)." & vbNewLine & vbNewLine &
                                                                                                    "Bitte Internetverbindung oder den Systemstatus auf status.fiskaly.com prüfen." & vbNewLine & vbNewLine &
                                                                                                    "LiBraS protokolliert den aktuellen Status, so dass Ihre Kassendaten sicher gespeichert sind.", 10)
                                        End If
                                    Else
                                        globalVorgaben.KassenSichV_ErrorCounter = 0
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
                Dim blnBelegOkay As Boolean = True
                Dim blnVGOkay As Boolean = True
                Dim blnZLGOkay As Boolean = True
                'Prüfsumme für Vorgänge updaten
                objCryptDaten.KassenNr = KassenNr
                objCryptDaten.BelegNr = BelegNr
                blnVGOkay = objCryptDaten.GoBD_Daten_Schreiben()
                'Prüfsumme für Zahlungen updaten
                objMonyDaten.KassenNr = KassenNr
                objMonyDaten.BelegNr = BelegNr
                blnZLGOkay = objMonyDaten.GoBD_Daten_Schreiben()
                Return blnBelegOkay And blnVGOkay And blnZLGOkay
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cancels the current receipt. With AusTabelleLoeschen, the receipt, its lines and its
    ''' payments are deleted and nothing else happens. Otherwise the original is marked Storniert
    ''' (unless NurRückgabe) and its TSE transaction may be finished. A counter-receipt with negated
    ''' amounts and a new number is then inserted, and its lines and payments are created. Bons are
    ''' printed on request and keys are written for the new receipt. BelegNr stays on the original.
    ''' Returns True, or False after showing an exception.
    ''' </summary>
    Public Function Storno(Bemerkung As String, AusTabelleLoeschen As Boolean, LagerBuchen As Boolean, BelegDrucken As Boolean, Optional BelegWirdGewandelt As Boolean = False, Optional NurRückgabe As Boolean = False, Optional KassenSichVUpdate As Boolean = False) As Boolean

        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        Dim objNeuerBelegTableAdapter As New KassenBelege.KassenBelegeDataTable
        Dim objKassenTA As New KassenTableAdapters.KassenTableAdapter
        Try

            ' Kept so the original bon can be printed; BelegNr itself is not changed in this
            ' method.
            Dim intOriginalNr As Integer = BelegNr

            If AusTabelleLoeschen Then
                objBelegeTableAdapter.DeleteBeleg(KassenNr, BelegNr)
                Dim objVorgangsTableAdapter As New KassenVorgängeTableAdapters.KassenVorgängeTableAdapter
                objVorgangsTableAdapter.DeleteAllePositionen(KassenNr, BelegNr)
                Dim objMonyTableAdapter As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
                objMonyTableAdapter.DeleteAlleZahlungen(KassenNr, BelegNr)
            Else
                Me.Get_Beleg()
                ' A return (NurRückgabe) leaves the original untouched; only the new receipt
                ' records the return.
                If NurRückgabe = False Then
                    Me.Rows(0).Storniert = True
                    Me.Rows(0).Bemerkung = UtilString.NZ(Bemerkung)
                    Me.Rows(0).Speichern()
                Else
                End If
                If globalVorgaben.KassenSichV_Aktiv Then
                    ' SofortStorno passes KassenSichVUpdate = True, so the original's transaction
                    ' is finished before the counter-receipt opens its own.
                    If KassenSichVUpdate Then

                        Dim evrovanResponeTransaction As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction = Nothing
                        evrovanResponeTransaction = KassenSichV.getClient().UpdateTransaction(KassenNr, BelegNr, Rows(0).Row.TransactionGuid, Belletra.Basis.Variables.GlobalVar.Fiskaly_TssID, Belletra.POS.FiskalyConnector.FiskalyClient.ActionType.finished)


                        If evrovanResponeTransaction Is Nothing Then
                            globalVorgaben.KassenSichV_ErrorCounter += 1
                            If globalVorgaben.KassenSichV_ErrorCounter Mod 20 = 0 Then
                                Belletra.Basis.clsPushNotification.showPushInfo("Achtung: Aktuell hat LiBraS 10x in Folge keine Verbindung zur TSE (Technische Sicherheitseinrichtung)." & vbNewLine & vbNewLine &
                                                                                        "Bitte Internetverbindung oder den Systemstatus auf status.fiskaly.com prüfen." & vbNewLine & vbNewLine &
                                                                                        "LiBraS protokolliert den aktuellen Status, so dass Ihre Kassendaten sicher gespeichert sind.", 10)
                            End If
                        Else
                            globalVorgaben.KassenSichV_ErrorCounter = 0
                        End If
                    End If
                End If

                ' The original is read again through the field adapter, which Get_Beleg created.
                ' Its columns, except Zeitmarke and values that UtilString.NZ renders empty, are
                ' copied into a detached new row.
                Dim dt As DataTable = Me.objBelegeTableAdapter.GetData_Beleg(KassenNr, BelegNr)
                Dim rowKasse As Kassen.KassenRow = objKassenTA.GetDataBy_KassenNr(KassenNr).Rows(0)
                Dim rowOriginal As KassenBelege.KassenBelegeRow = dt.Rows(0)
                Dim rowNeu As KassenBelege.KassenBelegeRow = objNeuerBelegTableAdapter.NewRow
                For Each Spalte As DataColumn In dt.Columns
                    If Spalte.ColumnName <> "Zeitmarke" Then
                        If UtilString.NZ(rowOriginal(Spalte.ColumnName)) <> "" Then
                            rowNeu(Spalte.ColumnName) = rowOriginal(Spalte.ColumnName)
                        End If
                    End If
                Next
                ' The counter-receipt's number comes from Get_NeueBelegNummer for the same
                ' register.
                Dim intSTBelNr As Integer = Me.objBelegeTableAdapter.Get_NeueBelegNummer(KassenNr)
                ' Amounts are negated, with missing values taken as 0. Example: ZahlungsBetrag
                ' 25.00, ÜbergabeBetrag 30.00 and RückgabeBetrag 5.00 become -25.00, -30.00 and
                ' -5.00.
                rowNeu.ZahlungsBetrag = UtilDouble.NZ(rowNeu.ZahlungsBetrag, 0) * -1
                rowNeu.ÜbergabeBetrag = UtilDouble.NZ(rowNeu.ÜbergabeBetrag, 0) * -1
                rowNeu.RückgabeBetrag = UtilDouble.NZ(rowNeu.RückgabeBetrag, 0) * -1
                rowNeu.ÜbergabeBetrag2 = UtilDouble.NZ(rowNeu.ÜbergabeBetrag2, 0) * -1
                'Ist das Gegenteil
                If NurRückgabe = False Then
                    ' A cancellation flags the new row as Storno and keeps the original's date. A
                    ' return instead gets the current date and time and AbschlussGebucht = False,
                    ' so it falls into the open period. In both cases the note names the original
                    ' number.
                    rowNeu.Storno = True
                    rowNeu.Storniert = False
                    rowNeu.Bemerkung = "Storno von Beleg:  " & BelegNr.ToString
                Else
                    rowNeu.Datum = Date.Now
                    rowNeu.ZahlungsZeit = Date.Now
                    rowNeu.AbschlussGebucht = False
                    rowNeu.Bemerkung = "Rückgabe von Beleg:  " & BelegNr.ToString
                End If

                ' The counter-receipt needs its own TSE transaction. If none is returned, a random
                ' GUID is recorded through CreateNotInternetEntry, and if that entry cannot be
                ' made either, the GUID is cleared. Both failure paths add to the error counter.
                ' With KassenSichV off, the TransactionGuid copied from the original stays on the
                ' row.
                If globalVorgaben.KassenSichV_Aktiv Then
                    'Neue FiskalyTransactionsID ermitteln - Grund die ist von der Stornierung hinfällig
                    Dim evrovanResponeTransaction As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction
                    evrovanResponeTransaction = KassenSichV.getClient().CreateTransaction(KassenNr, intSTBelNr, rowKasse.ClientGuid)

                    'Eigenen Storno Bon mit TransaktionsID anlegen 
                    If evrovanResponeTransaction IsNot Nothing AndAlso evrovanResponeTransaction.Id.ToString <> "" Then
                        rowNeu.TransactionGuid = evrovanResponeTransaction.Id.ToString
                    Else
                        rowNeu.TransactionGuid = Guid.NewGuid.ToString
                        If KassenSichV.CreateNotInternetEntry(KassenNr, BelegNr, rowNeu.TransactionGuid, rowNeu.Datum) = True Then
                            globalVorgaben.KassenSichV_ErrorCounter += 1
                            If globalVorgaben.KassenSichV_ErrorCounter Mod 20 = 0 Then
                                Belletra.Basis.clsPushNotification.showPushInfo("Achtung: Aktuell hat LiBraS 10x in Folge keine Verbindung zur TSE (Technische Sicherheitseinrichtung)." & vbNewLine & vbNewLine &
                                                                            "Bitte Internetverbindung oder den Systemstatus auf status.fiskaly.com prüfen." & vbNewLine & vbNewLine & "LiBraS protokolliert den aktuellen Status, so dass Ihre Kassendaten sicher gespeichert sind.", 10)
                            End If
                            Belletra.Basis.Logging.Anlegen("TSE - Keine TransaktionsID für Beleg " & BelegNr & " erhalten - KEIN INTERNET ODER TSE OFFLINE", Belletra.Basis.Logging.LibrasModul.POS, Belletra.Basis.Logging.Wichtigkeit.Warnung, Belletra.Basis.Logging.LogEintragDebugLevel.Normal)
                        Else
                            globalVorgaben.KassenSichV_ErrorCounter += 1
                            If globalVorgaben.KassenSichV_ErrorCounter Mod 20 = 0 Then
                                Belletra.Basis.clsPushNotification.showPushInfo("Achtung: Aktuell hat LiBraS 10x in Folge keine Verbindung zur TSE (Technische Sicherheitseinrichtung)." & vbNewLine & vbNewLine &
                                                                            "Bitte Internetverbindung oder den Systemstatus auf status.fiskaly.com prüfen." & vbNewLine & vbNewLine & "LiBraS protokolliert den aktuellen Status, so dass Ihre Kassendaten sicher gespeichert sind.", 10)
                            End If
                            Belletra.Basis.Logging.Anlegen("TSE - KEIN INTERNET ODER TSE OFFLINE - TransaktionsID " & rowNeu.TransactionGuid, Belletra.Basis.Logging.LibrasModul.POS, Belletra.Basis.Logging.Wichtigkeit.Warnung, Belletra.Basis.Logging.LogEintragDebugLevel.Normal)
                            rowNeu.TransactionGuid = ""
                        End If
                    End If
                End If
                rowNeu.KassenNr = KassenNr
                rowNeu.BelegNr = intSTBelNr
                ' The row is added to the local typed table, and Update inserts it.
                objNeuerBelegTableAdapter.AddKassenBelegeRow(rowNeu)
                objBelegeTableAdapter.Update(objNeuerBelegTableAdapter)
                'Vorgänge kopieren
                Dim objVorgangsKopie As New clsDaten_Vorgänge
                ' The line and payment classes create the counter-lines and counter-payments from
                ' the original key into intSTBelNr. LagerBuchen and BelegWirdGewandelt reach only
                ' the line copy.
                objVorgangsKopie.Storno(KassenNr, BelegNr, intSTBelNr, LagerBuchen, BelegWirdGewandelt, NurRückgabe)
                Dim objZahlungsKopie As New clsDaten_Zahlungen(KassenNr, BelegNr)
                objZahlungsKopie.Storno(KassenNr, BelegNr, intSTBelNr, NurRückgabe)
                ' Printing happens when requested and for every return. The original bon is
                ' printed first only for cancellations when globalVorgaben.OriginalBeiStorno is
                ' set; the counter-receipt is printed whenever this branch runs.
                If BelegDrucken OrElse NurRückgabe Then
                    Dim StornoBon As New Bon()
                    StornoBon.KassenNr = KassenNr
                    If globalVorgaben.OriginalBeiStorno = True AndAlso NurRückgabe = False Then
                        StornoBon.BelegNr = intOriginalNr
                        StornoBon.Drucken(Bon.DruckArt.Drucken, Nothing, "")
                    End If
                    StornoBon.BelegNr = intSTBelNr
                    StornoBon.Drucken(Bon.DruckArt.Drucken, Nothing, "")
                End If
                'Neuen Beleg in die Prüfsumme aufnehmen
                GOBD_Daten_Schreiben(intSTBelNr)
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Decides whether the current receipt is still the newest of its register.
    ''' GetAktuelleBelegNummer overwrites BelegNr, so the original number is saved and restored.
    ''' Example: BelegNr 57 while the register's current number is 58 gives False, with BelegNr back
    ''' at 57 and Rows reloaded. With SofortStorno False, the check is skipped and the result is
    ''' True.
    ''' </summary>
    Private Function StornoCheck(SofortStorno As Boolean) As Boolean
        Dim belegNrTmp As Integer = BelegNr
        If SofortStorno Then
            If Not GetAktuelleBelegNummer() = belegNrTmp Then
                BelegNr = belegNrTmp
                Get_Beleg()

                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reverses the current receipt and returns the register's current number afterwards. If the
    ''' receipt is still the newest, its vouchers are reversed, and unless the receipt is being
    ''' converted its deposits and line follow-ups are removed. The TSE transaction is then set back
    ''' to active, and the receipt, its lines and its payments are deleted. If a newer receipt
    ''' exists, a separate instance cancels it with a counter-receipt instead. Both paths log the
    ''' total as sehr_kritisch, and after an exception the final reload still runs.
    ''' </summary>
    Public Function SofortStorno(Optional BelegWirdGewandelt As Boolean = False) As Integer
        Dim dblSumme As Double

        Try
            If StornoCheck(True) Then
                Dim objVorgang As New clsDaten_Vorgänge(KassenNr, BelegNr)
                dblSumme = objVorgang.Get_BelegSumme()
                Dim objGutschein As New clsDaten_Gutscheine(KassenNr, BelegNr)
                objGutschein.GutscheinStornoNachBelegNr(BelegWirdGewandelt)
                If Not BelegWirdGewandelt Then
                    Dim objAnzahlung As New clsDaten_Anzahlungen(KassenNr, BelegNr)
                    objAnzahlung.AnzahlungLöschenNachBelegNr()
                    objVorgang.ToDoBeiSofortStorno(KassenNr, BelegNr)
                    dblSumme = objVorgang.Get_BelegSumme() 'Betrag neu bestimmen
                Else
                End If
                'aus Tabelle Kassenbelege
                Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter

                ' Before deletion, each loaded row with a TransactionGuid has its TSE transaction
                ' returned to active; failures feed the shared error counter.
                If globalVorgaben.KassenSichV_Aktiv Then
                    Dim belege As KassenBelege.KassenBelegeDataTable = objBelegeTableAdapter.GetData_Beleg(KassenNr, BelegNr)

                    If belege IsNot Nothing AndAlso belege.Rows IsNot Nothing AndAlso belege.Rows.Count > 0 Then
                        For Each row As KassenBelege.KassenBelegeRow In belege
                            If row.TransactionGuid <> "" Then
                                Dim evrovanResponeTransaction As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction = Nothing
                                evrovanResponeTransaction = KassenSichV.getClient().UpdateTransaction(KassenNr, BelegNr, row.TransactionGuid, globalVorgaben.KassenSichV_TssID, Belletra.POS.FiskalyConnector.FiskalyClient.ActionType.active)

                                If evrovanResponeTransaction Is Nothing Then
                                    globalVorgaben.KassenSichV_ErrorCounter += 1
                                    If globalVorgaben.KassenSichV_ErrorCounter Mod 20 = 0 Then
                                        Belletra.Basis.clsPushNotification.showPushInfo("Achtung: Aktuell hat LiBraS 10x in Folge keine Verbindung zur TSE (Technische Sicherheitseinrichtung)." & vbNewLine & vbNewLine &
                                                                                                "Bitte Internetverbindung oder den Systemstatus auf status.fiskaly.com prüfen." & vbNewLine & vbNewLine &
                                                                                                "LiBraS protokolliert den aktuellen Status, so dass Ihre Kassendaten sicher gespeichert sind.", 10)
                                    End If
                                Else
                                    globalVorgaben.KassenSichV_ErrorCounter = 0
                                End If
                            End If
                        Next
                    End If
                End If

                objBelegeTableAdapter.DeleteBeleg(KassenNr, BelegNr)
                Dim objVorgangsTableAdapter As New KassenVorgängeTableAdapters.KassenVorgängeTableAdapter
                objVorgangsTableAdapter.DeleteAllePositionen(KassenNr, BelegNr)
                Dim objMonyTableAdapter As New KassenZahlungenTableAdapters.KassenzahlungenTableAdapter
                objMonyTableAdapter.DeleteAlleZahlungen(KassenNr, BelegNr)
                Basis.ProgLog.Anlegen(EvrovanModul.Kasse, "Position. SofortStorno ausgelöst:" & KassenNr.ToString & "," & BelegNr.ToString & ", Summe=" & dblSumme,
                                                Wichtigkeit.sehr_kritisch)
            Else
                ' A fresh instance loaded on the same key performs the Storno, so this instance's
                ' Rows and numbers are not changed by it.
                Dim objVorgang As New clsDaten_Belege(KassenNr, BelegNr)
                Dim objVorgangsKopie As New clsDaten_Vorgänge(KassenNr, BelegNr)
                dblSumme = objVorgangsKopie.Get_BelegSumme()
                objVorgang.Storno("Storno (Beleg schon vergeben)", False, False, False, BelegWirdGewandelt, False, True)
                Basis.ProgLog.Anlegen(EvrovanModul.Kasse, "Position. SofortStorno ausgelöst (höhere BelegNr gefunden):" & KassenNr.ToString & "," & BelegNr.ToString & ", Summe=" & dblSumme, Wichtigkeit.sehr_kritisch)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Whichever path ran, the instance finishes on the register's current receipt number and
        ' reloads it; that number is the return value.
        BelegNr = UtilInt.NZ(GetAktuelleBelegNummer(), 0)
        Get_Beleg()
        Return BelegNr 'Nummer zurückgeben
    End Function

    ''' <summary>
    ''' True when IsBelegVorhanden returns a count above zero for KassenNr and BelegNr; a Nothing
    ''' result counts as 0. The result is untyped and used as a Boolean.
    ''' </summary>
    Public Function BelegVorhanden()
        TableAdapterSetzen_Belege()
        Return UtilInt.NZ(objBelegeTableAdapter.IsBelegVorhanden(KassenNr, BelegNr), 0) > 0
    End Function

    ''' <summary>
    ''' Mirrors single-item changes in Rows to the database. A single added row sets KassenNr and
    ''' BelegNr to its key; if that receipt does not exist yet, the row is appended to dtBelege and
    ''' saved, while rows loaded from the database are left alone. A single removed row is deleted
    ''' through Löschen unless its DataRow is already Deleted. Notifications with several items, and
    ''' Clear resets, change nothing.
    ''' </summary>
    Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim objBelege As clsDaten_Belege_Row
            objBelege = TryCast(e.NewItems(0), clsDaten_Belege_Row)
            If objBelege IsNot Nothing Then
                Me.KassenNr = objBelege.KassenNr
                BelegNr = objBelege.BelegNr
                If BelegVorhanden() Then
                Else
                    dtBelege.AddKassenBelegeRow(objBelege.Row)
                    objBelege.Speichern()
                End If
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objBelege As clsDaten_Belege_Row
            objBelege = TryCast(e.OldItems(0), clsDaten_Belege_Row)
            If objBelege IsNot Nothing AndAlso objBelege.Row IsNot Nothing Then
                If objBelege.Row.RowState <> DataRowState.Deleted Then

                    objBelege.Löschen()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the field adapter only while it is still Nothing, so rows built earlier and later
    ''' share one adapter instance.
    ''' </summary>
    Private Sub TableAdapterSetzen_Belege()
        If objBelegeTableAdapter Is Nothing Then
            objBelegeTableAdapter = New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the receipt's RückgabeBetrag, ZahlungsBetrag and ÜbergabeBetrag, saves the receipt,
    ''' and then has clsDaten_Zahlungen zero the payments for the same key. Nothing happens when
    ''' Rows is empty.
    ''' </summary>
    Public Sub ZahlungenAufNullSetzen()
        If Rows IsNot Nothing And Rows.Count > 0 Then
            Rows(0).RückgabeBetrag = 0
            Rows(0).ZahlungsBetrag = 0
            Rows(0).ÜbergabeBetrag = 0
            Rows(0).Speichern()
            Dim objZahlungen As New clsDaten_Zahlungen(KassenNr, BelegNr)
            objZahlungen.ZahlungAufNullSetzen(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The ByRef parameters KassenNr and BelegNr hide the properties of the same names, so
    ''' assignments here reach only the caller's variables; Me.KassenNr is used for the register
    ''' query. All three outputs are first reset to 0, 0 and Date.MinValue. With Check99erKasse,
    ''' register 99 is queried first and its oldest open receipt wins; otherwise, or when it has
    ''' none, the current register is queried. A missing ZahlungsZeit falls back to 01.01.2000.
    ''' Returns False only when no open receipt is found.
    ''' </summary>
    Public Function Get_BelegDatumOhneAbschluss_Min(ByRef KassenNr As Integer, ByRef BelegNr As Integer, ByRef BelegDatum As Date, Optional Check99erKasse As Boolean = True) As Boolean
        TableAdapterSetzen_Belege()
        KassenNr = Nothing
        BelegNr = Nothing
        BelegDatum = Nothing
        Dim dt As DataTable
        If Check99erKasse = True Then
            dt = objBelegeTableAdapter.GetBelegDatumOhneAbschluss_Min(99)
            If dt.Rows.Count > 0 Then
                KassenNr = UtilInt.NZ(dt.Rows(0)("KassenNr"), 0)
                BelegNr = UtilInt.NZ(dt.Rows(0)("BelegNr"), 0)
                BelegDatum = UtilDate.NZ(dt.Rows(0)("ZahlungsZeit"), "01.01.2000")
                Return True
            End If
        End If

        dt = Nothing
        dt = objBelegeTableAdapter.GetBelegDatumOhneAbschluss_Min(Me.KassenNr)
        If dt.Rows.Count > 0 Then
            KassenNr = UtilInt.NZ(dt.Rows(0)("KassenNr"), 0)
            BelegNr = UtilInt.NZ(dt.Rows(0)("BelegNr"), 0)
            'Wenn kein Beleg mit Datum geben ist und Beleg trotzdem kein Datum besitzt als Fallback
            'dienen, da die Belege vielleicht nicht bei Kasse 1 lagen sondern irgendwo anders.

            BelegDatum = UtilDate.NZ(dt.Rows(0)("ZahlungsZeit"), "01.01.2000")
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Latest date of the open receipts for KassenNr. It uses GetBelegDatumOhneAbschluss_Max when
    ''' that returns a value, otherwise GetBelegDatumOhneAbschluss_MaxViaBeleg, and 01.01.2000 when
    ''' both are empty.
    ''' </summary>
    Public Function Get_BelegDatumOhneAbschluss_Max() As Date
        TableAdapterSetzen_Belege()
        Dim dtDatum As Date = UtilDate.NZ(objBelegeTableAdapter.GetBelegDatumOhneAbschluss_Max(KassenNr), UtilDate.NZ(objBelegeTableAdapter.GetBelegDatumOhneAbschluss_MaxViaBeleg(KassenNr), "01.01.2000"))
        Return UtilDate.NZ(dtDatum)
    End Function
    ''' <summary>
    ''' True when BelegeOhneAbschluss reports at least one open receipt for KassenNr; Nothing counts
    ''' as 0.
    ''' </summary>
    Public Function BelegeOhneAbschlussVorhanden() As Boolean
        TableAdapterSetzen_Belege()
        Dim intAnzahl As Integer = UtilInt.NZ(objBelegeTableAdapter.BelegeOhneAbschluss(KassenNr), 0)
        Return intAnzahl > 0
    End Function

    ''' <summary>
    ''' Cancels the register's parked receipts one at a time. Each pass reloads the parked list and
    ''' takes the first entry, then unparks and saves it so the next query no longer returns it.
    ''' GOBD_Daten_Schreiben then finishes its TSE transaction, and Storno cancels it with a
    ''' counter-receipt without printing. The loop ends when the list is empty; an exception shows a
    ''' message and leaves the remaining receipts parked.
    ''' </summary>
    Public Sub GeparkteBelege_StornoFürKasse()
        Try
            Do
                Get_Belege_Geparkt()
                If objColBelege.Count < 1 Then Exit Do
                Dim objBeleg As clsDaten_Belege_Row = objColBelege(0)
                objBeleg.Geparkt = False
                objBeleg.Speichern()
                ' Set explicitly because loading the list may already have moved these values
                ' through ItemsCollectionChanged, and Storno acts on them.
                KassenNr = objBeleg.KassenNr
                BelegNr = objBeleg.BelegNr
                GOBD_Daten_Schreiben()
                Storno("war geparkt", False, False, False, False, False, False)
            Loop
            Return
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Loads the parked receipts of KassenNr into Rows, wrapping each row with the field adapter.
    ''' Once the handler is attached, every Add runs ItemsCollectionChanged, which leaves KassenNr
    ''' and BelegNr on the last receipt loaded.
    ''' </summary>
    Private Sub Get_Belege_Geparkt()
        TableAdapterSetzen_Belege()
        dtBelege = Nothing
        Dim objAbfragen As New Abfragen
        dtBelege = objBelegeTableAdapter.Get_GeparkteBelege_SQL(KassenNr)
        objColBelege.Clear()
        For Each row As KassenBelege.KassenBelegeRow In dtBelege.Rows
            objColBelege.Add(New clsDaten_Belege_Row(row, objBelegeTableAdapter))
        Next
        If BelegeHandlerGesetzt = False Then
            AddHandler objColBelege.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If
    End Sub
    ''' <summary>
    ''' Loads receipt KassenNr/BelegNr into Rows: one entry when it exists, none when it does not.
    ''' dtBelege is replaced, Rows is cleared and refilled, and the collection handler is attached
    ''' after the first load.
    ''' </summary>
    Public Sub Get_Beleg()
        TableAdapterSetzen_Belege()
        dtBelege = Nothing
        dtBelege = objBelegeTableAdapter.GetData_Beleg(KassenNr, BelegNr)
        objColBelege.Clear()
        For Each row As KassenBelege.KassenBelegeRow In dtBelege.Rows
            objColBelege.Add(New clsDaten_Belege_Row(row, objBelegeTableAdapter))
        Next
        If BelegeHandlerGesetzt = False Then
            AddHandler objColBelege.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If
    End Sub

    ''' <summary>
    ''' Logs the call and has the adapter mark the register's receipts in the date range as booked
    ''' into a closing.
    ''' </summary>
    Private Sub Abschluss_Gebucht_Setzen(VonDatum As DateTime, BisDatum As DateTime)
        ProgLog.Anlegen(EvrovanModul.Kasse, "Abschluss_Gebucht_Setzen ausgelöst")
        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        objBelegeTableAdapter.Abschluss_Gebucht_Setzen(KassenNr,
                                                      VonDatum,
                                                      BisDatum)
    End Sub
    ''' <summary>
    ''' Writes AbschlussID into the register's receipts in the date range.
    ''' </summary>
    Private Sub Abschluss_ID_Setzen(VonDatum As DateTime, BisDatum As DateTime, AbschlussID As Integer)
        Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        objBelegeTableAdapter.AbschlussID_Setzen(AbschlussID, KassenNr,
                                                      VonDatum,
                                                      BisDatum)
    End Sub
    ''' <summary>
    ''' Hands the amount, cashier, register and current receipt number to clsDaten_Gutscheine, which
    ''' creates the voucher receipt. Bemerkung defaults to "Rückgabe" and the payment type to Bar.
    ''' </summary>
    Public Sub GustcheinBelegErstellen(Betrag As Double, Optional Bemerkung As String = "Rückgabe", Optional ZahlArt As Vorgabewerte.eZahlungsArten = Vorgabewerte.eZahlungsArten.Bar)
        Dim objGutschein As New clsDaten_Gutscheine
        objGutschein.Kassierer = Kassierer
        objGutschein.KassenNr = KassenNr
        objGutschein.Betrag = Betrag
        objGutschein.BelegNr = Me.BelegNr
        objGutschein.GutscheinBelegErstellen(Bemerkung, ZahlArt)
    End Sub

    ''' <summary>
    ''' Books the cash removal of a closing. If a closing booking already exists for the range, its
    ''' line and payment are updated to Abschöpfung and its key is rewritten. Otherwise a new
    ''' Abschluss receipt is created, dated BelegDatum or now when none is given, with one closing
    ''' line and one payment of Abschöpfung with ZahlungsArt 0 and no change; keys are then written.
    ''' In both cases the range is marked as booked and tagged with AbschlussID. Exceptions are
    ''' shown, not raised.
    ''' </summary>
    Public Sub AbschlussBelegErstellen(Abschöpfung As Double, VonDatum As DateTime, BisDatum As DateTime, Optional BelegDatum As DateTime = Nothing, Optional AbschlussID As Integer = Nothing)
        Try
            Dim objVorgang As New clsDaten_Vorgänge
            objVorgang.KassenNr = KassenNr
            Dim intBelegNr As Integer = objVorgang.IsAbschlussBuchungVorhanden_GetBelegNr(VonDatum, BisDatum)
            If UtilInt.NZ(intBelegNr, 0) > 0 Then
                objVorgang.BelegNr = intBelegNr
                objVorgang.UpdateVorgang_AbschlussBuchung(Abschöpfung)
                Dim objZahlungen As New clsDaten_Zahlungen(KassenNr, intBelegNr)
                objZahlungen.UpdateVorgang_AbschlussBuchung(Abschöpfung)
                ' Passing intBelegNr also moves this instance's BelegNr to the existing closing
                ' receipt.
                GOBD_Daten_Schreiben(intBelegNr)
            Else
                If BelegDatum = Nothing Then
                    Neu(Now, clsDaten_Vorgänge.eVorgangsArt.Abschluss, AbschlussID)
                Else
                    Neu(BelegDatum, clsDaten_Vorgänge.eVorgangsArt.Abschluss, AbschlussID)
                End If
                ' Neu has just set BelegNr to the new closing receipt, which is why the line and
                ' payment objects use it.
                objVorgang.BelegNr = BelegNr
                objVorgang.NeuerVorgang_AbschlussBuchung(Abschöpfung, BelegDatum)
                Dim objZahlungen As New clsDaten_Zahlungen(KassenNr, BelegNr)
                objZahlungen.NeueZahlung(BelegDatum, False)
                objZahlungen.Rows(0).ZahlungsBetrag = Abschöpfung
                objZahlungen.Rows(0).ÜbergabeBetrag = Abschöpfung
                objZahlungen.Rows(0).ZahlungsArt = 0
                objZahlungen.Rows(0).RückgabeBetrag = 0
                objZahlungen.Rows(0).Speichern(Me, False)
                GOBD_Daten_Schreiben()
            End If
            Abschluss_Gebucht_Setzen(VonDatum, BisDatum)
            Abschluss_ID_Setzen(VonDatum, BisDatum, AbschlussID)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates an empty receipt for KassenNr and returns its number, or 0 on failure. The
    ''' register's number range is locked while the number is drawn and the row inserted, and every
    ''' exit path unlocks it. The row gets the cashier, the dates, the type and, for closings,
    ''' AbschlussID. With KassenSichV active it also gets a TSE transaction, and a register without
    ''' a TSE client is registered first. On success BelegNr holds the new number and Rows shows the
    ''' new receipt.
    ''' </summary>
    Public Function Neu(Optional BelegDatum As DateTime = Nothing, Optional Beleg_VorgangsArt As clsDaten_Vorgänge.eVorgangsArt = clsDaten_Vorgänge.eVorgangsArt.Artikel, Optional AbschlussID As Integer = Nothing) As Integer
        Try
            Dim objneuerbeleg As KassenBelege.KassenBelegeRow
            Dim objNeuerBelegTableAdapter As New KassenBelege.KassenBelegeDataTable
            Dim objBelegeTableAdapter As New KassenBelegeTableAdapters.KassenBelegeTableAdapter
            BelegNr = Nothing
            Dim WaitCounter As Integer = 0
            ' Waits while another workstation holds the lock. After 100000 checks the user is
            ' asked: result 7 stops waiting and continues, and any other result restarts the
            ' count.
            While Quatero.Basis.Nummernkreise.isLockedKasse(KassenNr) = True
                WaitCounter += 1
                If WaitCounter = 100000 Then
                    If EvrovanWpfMsgBox.Show("Kasse", "BelegNummer blockiert", "Es konnte keine neue Belegnummer geladen werden, da eine andere Kasse die Nummernkreise blockiert", "Sperrung aktiv", "Weiter warten", "Sperrung umgehen") = 7 Then
                        'Sperrung umgehen
                        Exit While
                    End If
                    WaitCounter = 0
                End If
            End While

            Quatero.Basis.Nummernkreise.LockKasse(Me.KassenNr)
            BelegNr = objBelegeTableAdapter.Get_NeueBelegNummer(KassenNr)
            'Nummernvergabecheck
            While True

                ' Skips numbers already in use: DLookUp returns the existing BelegNr or nothing,
                ' which NZ turns into 0. Example: if Get_NeueBelegNummer gives 120 and both 120
                ' and 121 exist, the loop ends at 122.
                Dim intAnzahl As Integer = UtilInt.NZ(Vorgabewerte.SqlConnector.DLookUp("BelegNr", "KassenBelege", "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr), 0)
                If intAnzahl = 0 Then
                    Exit While
                Else
                    BelegNr += 1
                End If
            End While

            objneuerbeleg = objNeuerBelegTableAdapter.NewRow
            ' Kassierer = Nothing compares with 0, so an unset cashier takes the global default.
            If Kassierer = Nothing Then Kassierer = globalVorgaben.Kassierer
            With objneuerbeleg
                .KassenNr = KassenNr
                .BelegNr = BelegNr
                .KassiererNummer = Kassierer
                .BuchungsDatum = CDate("01.01.1900")
                .LetzterAbgleich = CDate("01.01.1900")
                .Beleg_VorgangsArt = Beleg_VorgangsArt
                .Geparkt = False
                .BelegArt = 1
                If Beleg_VorgangsArt = clsDaten_Vorgänge.eVorgangsArt.Abschluss Then .Abschluss_FK = AbschlussID
                ' BelegDatum = Nothing matches the DateTime default, so receipts without a given
                ' date get the current time for both Datum and ZahlungsZeit.
                If BelegDatum = Nothing Then
                    .Datum = Date.Now
                    .ZahlungsZeit = Date.Now
                Else
                    .Datum = BelegDatum
                    .ZahlungsZeit = BelegDatum
                End If

                If globalVorgaben.KassenSichV_Aktiv Then
                    Dim objKasssenSicherungsTableAdapter As New KassenTableAdapters.KassenTableAdapter
                    Dim kassenDataTable As Kassen.KassenDataTable = objKasssenSicherungsTableAdapter.GetDataBy_KassenNr(KassenNr)
                    Dim addedKasse As Kassen.KassenRow = Nothing
                    If kassenDataTable IsNot Nothing AndAlso kassenDataTable.Rows IsNot Nothing AndAlso kassenDataTable.Rows.Count = 1 Then
                        addedKasse = kassenDataTable.Rows(0)

                        'Wenn ein ClientGUID leer ist - muss die noch generiert werden !!!
                        If addedKasse.ClientGuid = "" Then
                            'Prüfen ob das KassenSicherungs Limit für die Registierung erreicht ist:
                            Dim anzahlClients As Integer? = objKasssenSicherungsTableAdapter.AnzahlKassenSichVClients
                            If Not anzahlClients.HasValue Then anzahlClients = 0
                            Dim anzahlLizenzen As Integer = Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.KassenSichV_AnzahlKassen

                            ' A new TSE client is registered only while the licensed register
                            ' count exceeds the registered client count. Example: with 3 licences
                            ' and 3 clients, nothing is registered. Non-closing receipts are then
                            ' aborted with a message and 0, while closing receipts continue
                            ' without a transaction.
                            If anzahlLizenzen > anzahlClients Then
                                Dim evrovanClientGuid As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTssClient = KassenSichV.getClient().CreateTssClient(addedKasse.KassenNr)
                                ' On success, the client id and serial number are stored on the
                                ' register row. Without an id, the call unlocks and returns 0,
                                ' since no transaction could be created.
                                If evrovanClientGuid IsNot Nothing AndAlso evrovanClientGuid.Id.ToString <> "" Then
                                    addedKasse.ClientGuid = evrovanClientGuid.Id.ToString
                                    addedKasse.SerienNummer = evrovanClientGuid.SerialNumber
                                    objKasssenSicherungsTableAdapter.Update(addedKasse)
                                Else
                                    'Es konnte keine ClientGUID generiert werden --- wird auch keine Transaktion geben - Vorgang abbrechen und Fehlermeldung ausgeben
                                    EvrovanWpfMsgBox.Show("Kasse", "keine ClientID", "Für die gewählte Kasse kann keine KassenSichV ID generiert werden - Fehler beim Erzeugen der ClientID!" & vbNewLine & vbNewLine &
                                                                     "Bitte melden Sie sich beim Support." & vbNewLine & vbNewLine &
                                                                     "Vorgang wird abgebrochen", "KassenSichV", "OK")
                                    Quatero.Basis.Nummernkreise.UnlockKasse(Me.KassenNr)
                                    Return 0
                                End If
                            Else
                                'LIZENZ AUSGANG
                                If Beleg_VorgangsArt <> clsDaten_Vorgänge.eVorgangsArt.Abschluss Then
                                    EvrovanWpfMsgBox.Show("Kasse", "keine ClientID", "Für die gewählte Kasse kann keine KassenSichV ID generiert werden - Lizenzen aufgebraucht!" & vbNewLine & vbNewLine &
                                                                 "Bitte melden Sie sich beim Support wenn eine weitere ID benötigt wird." & vbNewLine & vbNewLine &
                                                                 "Vorgang wird abgebrochen", "KassenSichV", "OK")
                                    Quatero.Basis.Nummernkreise.UnlockKasse(Me.KassenNr)
                                    Return 0
                                End If
                            End If
                        End If

                        If addedKasse.ClientGuid <> "" Then
                            'Erzeuge eine TransaktionsID für die Transaktion  / kann null sein wenn FISKALY oder LIBRAS gerade im Wartungs-/Update-Modus sind
                            'Durch .LocalWait = TRUE; kann zwar eine valide Transaktion initiiert werden, aber gerade nicht die Transaktionsdetails nachgelesen werden. >>> LIBRAS soll einfach weiterarbeiten
                            Dim evrovanResponeTransaction As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction
                            evrovanResponeTransaction = KassenSichV.getClient().CreateTransaction(KassenNr, BelegNr, addedKasse.ClientGuid)
                            'Eigenen Beleg mit TransaktionsID anlegen 
                            If evrovanResponeTransaction IsNot Nothing AndAlso evrovanResponeTransaction.Id.ToString <> "" Then
                                .TransactionGuid = evrovanResponeTransaction.Id.ToString
                            Else
                                ' Without a transaction id, a random GUID is recorded through
                                ' CreateNotInternetEntry; if that entry fails, the GUID is
                                ' cleared. Either way the failure raises the shared error counter.
                                .TransactionGuid = Guid.NewGuid.ToString
                                If KassenSichV.CreateNotInternetEntry(KassenNr, BelegNr, .TransactionGuid, .Datum) = True Then
                                    Belletra.Basis.Logging.Anlegen("TSE - Keine TransaktionsID für Beleg " & BelegNr & " erhalten - KEIN INTERNET ODER TSE OFFLINE", Belletra.Basis.Logging.LibrasModul.POS, Belletra.Basis.Logging.Wichtigkeit.Warnung, Belletra.Basis.Logging.LogEintragDebugLevel.Normal)
                                Else
                                    Belletra.Basis.Logging.Anlegen("TSE - KEIN INTERNET ODER TSE OFFLINE - TransaktionsID " & .TransactionGuid, Belletra.Basis.Logging.LibrasModul.POS, Belletra.Basis.Logging.Wichtigkeit.Warnung, Belletra.Basis.Logging.LogEintragDebugLevel.Normal)
                                    .TransactionGuid = ""
                                End If

                                globalVorgaben.KassenSichV_ErrorCounter += 1
                                If globalVorgaben.KassenSichV_ErrorCounter Mod 20 = 0 Then
                                    Belletra.Basis.clsPushNotification.showPushInfo("Achtung: Aktuell hat LiBraS 10x in Folge keine Verbindung zur TSE (Technische Sicherheitseinrichtung)." & vbNewLine & vbNewLine &
                                                                                    "Bitte Internetverbindung oder den Systemstatus auf status.fiskaly.com prüfen." & vbNewLine & vbNewLine &
                                                                                    "LiBraS protokolliert den aktuellen Status, so dass Ihre Kassendaten sicher gespeichert sind.", 10)
                                End If
                            End If
                        End If
                    End If
                End If
            End With
            ' The row is inserted through the local typed table and Update. The lock is released
            ' only after the insert, so another Neu that honours the lock finds the new number
            ' already in the table.
            objNeuerBelegTableAdapter.AddKassenBelegeRow(objneuerbeleg)
            objBelegeTableAdapter.Update(objNeuerBelegTableAdapter)
            Quatero.Basis.Nummernkreise.UnlockKasse(Me.KassenNr)
            Get_Beleg()
            Return BelegNr
        Catch ex As Exception
            ' Any exception logs an alert, shows the error, unlocks the range and returns 0.
            Belletra.Basis.Logging.Alert(Belletra.Basis.Logging.LibrasModul.POS, "Fehler beim Anlegen eines Belegs, Nummernkreis evt. noch gesperrt", ex)
            MsgBox("Fehler beim Anlegen eines Belegs: " & ex.ToString)
            Quatero.Basis.Nummernkreise.UnlockKasse(Me.KassenNr)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds a status text with running totals of the current and preceding bons when
    ''' globalVorgaben.BelegSummenLetzteBelegAnzeigen is set; otherwise it returns an empty string.
    ''' The count covers open receipts strictly between BelegNr-4 and BelegNr. The sums come from
    ''' Gesamt in Kassenvorgänge and include the current receipt.
    ''' </summary>
    Public Function GetBelegSummenLetzteBelege() As String
        Dim strSummenLetzteBelegText As String = ""
        If globalVorgaben.BelegSummenLetzteBelegAnzeigen = True Then
            Dim intAnzahlBelege As Integer = Vorgabewerte.SqlConnector.DCount("BelegNr",
                                               "KassenBelege",
                                               "AbschlussGebucht=0 AND BelegNr<" & BelegNr & " And BelegNr>" & BelegNr - 4 & " And KassenNr=" & KassenNr)
            Dim Bon1Summe As Double = 0
            Dim Bon2Summe As Double = 0
            Dim Bon3Summe As Double = 0
            Dim Bon4Summe As Double = 0
            ' Example: BelegNr 50 with open receipts 47, 48 and 49 gives a count of 3. The text
            ' then shows the sum of 50 and 49, followed by the sum of 50, 49 and 48, each with two
            ' decimals.
            If intAnzahlBelege > 1 Then
                Bon1Summe = UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Gesamt",
                                               "Kassenvorgänge",
                                               "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr), 0)
                Bon2Summe = UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Gesamt",
                                               "Kassenvorgänge",
                                               "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr - 1), 0)
                strSummenLetzteBelegText = " Letzten 2 Bons => " & UtilDouble.SetNachkomma(Bon1Summe + Bon2Summe, 2) & "€ "
            End If
            If intAnzahlBelege > 2 Then
                Bon3Summe = UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Gesamt",
                                               "Kassenvorgänge",
                                               "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr - 2), 0)
                strSummenLetzteBelegText &= " L. 3 Bons => " & UtilDouble.SetNachkomma(Bon1Summe + Bon2Summe + Bon3Summe, 2) & "€ "
            End If
            If intAnzahlBelege > 3 Then
                Bon4Summe = UtilDouble.NZ(Vorgabewerte.SqlConnector.DSum("Gesamt",
                                               "Kassenvorgänge",
                                               "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr - 3), 0) & "€ "
                strSummenLetzteBelegText &= " L. 4 Bons => " & UtilDouble.SetNachkomma(Bon1Summe + Bon2Summe + Bon3Summe + Bon4Summe, 2)
            End If
        End If
        Return strSummenLetzteBelegText
    End Function
    ''' <summary>
    ''' Leaves KassenNr and BelegNr at their defaults; Rows stays empty until a load method runs.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Selects the receipt and loads it at once, so Rows(0) is ready for callers that use it
    ''' immediately.
    ''' </summary>
    Public Sub New(KassenNr As Integer, BelegNr As Integer)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
        Get_Beleg()
    End Sub

    ''' <summary>
    ''' Writes the current receipt's amount and a payment code to &lt;BelegNr&gt;.csv in
    ''' globalVorgaben.BelegSummenExportieren_Pfad, creating the folder if missing and replacing any
    ''' earlier file. Returns True without writing when the export is off. Returns False for an
    ''' empty path, no loaded receipt or an exception; otherwise it returns whether the file exists
    ''' after writing.
    ''' </summary>
    Public Function BelegExport() As Boolean
        BelegExport = True
        Try

            If globalVorgaben.BelegSummenExportieren = True Then
                Dim strExportPfad As String = UtilString.NZ(globalVorgaben.BelegSummenExportieren_Pfad)
                If UtilString.IsStringLeer(strExportPfad) Then
                    EvrovanWpfMsgBox.Show("Kasse", "BelegExport", "Der Exportpfad ist leer.", "Pfad fehlt", "OK", Nothing)
                    BelegExport = False
                    Return False
                End If
                If Not FileIO.FileSystem.DirectoryExists(strExportPfad) Then
                    FileIO.FileSystem.CreateDirectory(strExportPfad)
                End If
                strExportPfad = UtilString.MakeDirNameWithBackSlash(strExportPfad)
                strExportPfad &= BelegNr.ToString & ".csv"

                If FileIO.FileSystem.FileExists(strExportPfad) Then
                    FileIO.FileSystem.DeleteFile(strExportPfad)
                End If
                If Rows IsNot Nothing AndAlso Rows.Count > 0 Then
                Else
                    EvrovanWpfMsgBox.Show("Kasse", "BelegExport", "Kein Belegsatz zum Exportieren", "Keine Daten", "OK", Nothing)
                    BelegExport = False
                    Return False
                End If
                Dim strZahlart As String = "0"
                ' ZahlungsArt is mapped to the export code: 0 to 0, 3 to 1, 2 to 2 and 6 to 3. Any
                ' other value is exported as 0.
                Select Case Rows(0).ZahlungsArt
                    Case 0
                        strZahlart = 0
                    Case 3
                        strZahlart = 1
                    Case 2
                        strZahlart = 2
                    Case 6
                        strZahlart = 3
                End Select
                ' Example: ZahlungsBetrag 12.5 with ZahlungsArt 3 writes the amount formatted by
                ' ToString in the current culture, followed by ";1".
                Dim strInhaltExportDatei As String = Rows(0).ZahlungsBetrag.ToString & ";" & strZahlart
                FileIO.FileSystem.WriteAllText(strExportPfad, strInhaltExportDatei, False)

                If FileIO.FileSystem.FileExists(strExportPfad) Then
                    Return True
                Else
                    Return False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
End Class
