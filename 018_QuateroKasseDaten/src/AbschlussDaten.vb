' Queries the register database through stored procedures to produce closing figures, invoice
' turnover and plausibility checks for one register or a range of registers. Every query takes its
' filters from the inherited Berechnungen_Parameter properties: register numbers, date range,
' cashier, cost centres, ledger account and payment type. Callers must set those properties before
' calling. Get_AbschlussDaten calls Get_BesorgungsUmsatz to take procurement sales out of the shop
' turnover. KasseAufPlausiPrüfen calls BelegOhneAbschlussAufPlausiChecken to append a per-receipt
' report when its own checks fail. Each method catches its own errors, and all but
' KasseAufPlausiPrüfen show the exception text in a message box; the functions then return 0 or
' False.
Option Strict Off
Option Explicit On


Imports Quatero.Basis.Datentypen

''' <summary>
''' The filter properties come from the base class. The constructor resets the register numbers and
''' the cashier to -1 and the text filters to empty strings.
''' </summary>
Public Class AbschlussDaten
    Inherits Berechnungen_Parameter
    Public Enum DatenArt_Abschluss
        Kunden_Anzahl = 1
        Telecash_Anzahl
        Lastschriften_Anzahl
        KreditKarten_Anzahl
        BücherSchecks_Anzahl
        Rechnungen
        Artikel
        Bücher
        OhneMwst
        Lohn
        Kaution
        Kurse
        Gutschrift
        Auszahlung
        Auszahlung_OhneMwst
        Auszahlung_HalbeMwst
        Auszahlung_VolleMwst
        Auszahlung_OhneMwst_V2
        Auszahlung_OhneHalbe_V2
        Auszahlung_OhneVolle_V2
        Einzahlung
        Gutschein
        NullMwst
        AusgabenNachFibuKonto
        KasseSoll
        Telecash_Soll
        Lastschriften_Soll
        KreditKarten_Soll
        BücherSchecks_Soll
        Gutschrift_Soll
        Nachlass_Soll
        Umsatz_Laden
        Umsatz_Besorgung
        Abschöpfung
        Telecash_Soll_ÜberAbschluss
        Lastschriften_Soll_ÜberAbschluss
        KreditKarten_Soll_ÜberAbschluss
        BücherSchecks_Soll_ÜberAbschluss
        Maestro_Anzahl
        Maestro_Soll
        Maestro_Soll_ÜberAbschluss
        Umsatz_Gesamt
        RabattBetrag_Voll
        RabattBetrag_Halb
        RabattBetrag_Ohne
    End Enum

    ''' <summary>
    ''' Chooses which procurement turnover Get_BesorgungsUmsatz returns: register sales, invoice
    ''' sales or their sum. Values start at 1.
    ''' </summary>
    Public Enum eUmsatzArt
        Kasse = 1
        Rechnung
        Gesamt
    End Enum
    ''' <summary>
    ''' Runs Statistik_BesorgungsUmsätzeErmitteln over the date and register range and reads both
    ''' totals back from in/out parameters. For example, with 150 at the registers and 50 on
    ''' invoices, Kasse yields 150, Rechnung 50 and Gesamt 200. An UmsatzArt outside the three
    ''' members yields 0.
    ''' </summary>
    Public Function Get_BesorgungsUmsatz(UmsatzArt As AbschlussDaten.eUmsatzArt) As Double
        Dim Command As SqlClient.SqlCommand
        Dim KasseUmsatzBesorgung As Double = 0
        Dim RechnungsUmsatzBesorgung As Double = 0
        Dim RechnungsUmsatzBesorgungNetto As Double = 0

        Try
            Command = New SqlClient.SqlCommand
            Dim ProgId As String = New Quatero.Basis.Globals().ProgID

            ' 3 * 60 * 60 gives a timeout of 10800 seconds (three hours); the other queries in
            ' this class use the same value.
            Command.CommandTimeout = 3 * 60 * 60
            Command.Connection = Vorgabewerte.SqlConnector.GetSqlCon()

            Command.CommandType = CommandType.StoredProcedure
            Command.CommandText = "Statistik_BesorgungsUmsätzeErmitteln"

            Command.Parameters.AddWithValue("@VonDatum", Von_Datum)
            Command.Parameters.AddWithValue("@BisDatum", Bis_Datum)
            Command.Parameters.AddWithValue("@VonKasse", KassenNr)
            Command.Parameters.AddWithValue("@BisKasse", Bis_KassenNr)
            ' Both totals are seeded with 0 and switched to InputOutput below, so the procedure
            ' can overwrite them.
            Command.Parameters.AddWithValue("@KasseBesorgung", KasseUmsatzBesorgung)
            Command.Parameters.AddWithValue("@RechnungBesorgung", RechnungsUmsatzBesorgung)

            Command.Parameters("@KasseBesorgung").Direction = ParameterDirection.InputOutput
            Command.Parameters("@RechnungBesorgung").Direction = ParameterDirection.InputOutput

            Command.ExecuteNonQuery()

            ' The returned parameter values pass through UtilDouble.NZ before the Select picks one
            ' or adds both.
            KasseUmsatzBesorgung = UtilDouble.NZ(Command.Parameters("@KasseBesorgung").Value)
            RechnungsUmsatzBesorgung = UtilDouble.NZ(Command.Parameters("@RechnungBesorgung").Value)

            Select Case UmsatzArt
                Case eUmsatzArt.Kasse
                    Return UtilDouble.NZ(KasseUmsatzBesorgung, 0)
                Case eUmsatzArt.Rechnung
                    Return UtilDouble.NZ(RechnungsUmsatzBesorgung, 0)
                Case eUmsatzArt.Gesamt
                    Return UtilDouble.NZ(KasseUmsatzBesorgung, 0) + UtilDouble.NZ(RechnungsUmsatzBesorgung, 0)
                Case Else
                    Return 0
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function
    ' URSPRÜNGLICH FÜR EXCEL-Auswertung, InFibu wegen.
    Public Sub Get_RechnungsUmsätze(ByRef UmsatzVoll As Double, ByRef UmsatzHalb As Double, ByRef UmsatzOhne As Double, ByRef GSUmsatzVoll As Double, ByRef GSUmsatzHalb As Double, ByRef GSUmsatzOhne As Double)
        Dim Command As New SqlClient.SqlCommand

        Dim Reader As SqlClient.SqlDataReader
        Dim dt As DataTable

        ' Umsätze aus der Rechnungstabelle lesen! (Für Excel Auswertung)
        ' Rabatt-Umsatz!!
        UmsatzVoll = 0
        UmsatzHalb = 0
        UmsatzOhne = 0
        GSUmsatzVoll = 0
        GSUmsatzHalb = 0
        GSUmsatzOhne = 0

        ' All six outputs were zeroed beforehand, so on an exception or an empty result the caller
        ' receives zeros.
        Try
            Command.CommandTimeout = 3 * 60 * 60
            Command.Connection = Vorgabewerte.SqlConnector.GetSqlCon()

            Command.CommandType = CommandType.StoredProcedure
            Command.CommandText = "Kasse_Statistik_Rechnung_Belletra"
            Command.Parameters.AddWithValue("@VonDatum", Von_Datum)
            Command.Parameters.AddWithValue("@BisDatum", Bis_Datum)
            Reader = Command.ExecuteReader
            dt = New DataTable

            If Not Reader Is Nothing Then
                dt.Load(Reader)

                If Not dt Is Nothing Then
                    ' Only the first row is read; any further rows are ignored.
                    If dt.Rows.Count > 0 Then
                        UmsatzVoll = UtilDouble.NZ(dt.Rows(0).Item("RgVoll"), 0)
                        UmsatzHalb = UtilDouble.NZ(dt.Rows(0).Item("RgHalb"), 0)
                        UmsatzOhne = UtilDouble.NZ(dt.Rows(0).Item("RgOhne"), 0)
                        GSUmsatzVoll = UtilDouble.NZ(dt.Rows(0).Item("GSVoll"), 0)
                        GSUmsatzHalb = UtilDouble.NZ(dt.Rows(0).Item("GSHalb"), 0)
                        GSUmsatzOhne = UtilDouble.NZ(dt.Rows(0).Item("GSOhne"), 0)
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns one closing figure for the requested kind: the first column of the first row from
    ''' Kasse_AbschlussSummen. It returns 0 without querying when UtilInt.NumLeer reports KassenNr
    ''' or the kind as empty, and 0 on any error.
    ''' </summary>
    Public Function Get_AbschlussDaten(ByVal BerechnungsArt As AbschlussDaten.DatenArt_Abschluss) As Double
        Dim Ergebnis As Double = 0
        Dim Command As SqlClient.SqlCommand

        Dim Reader As SqlClient.SqlDataReader
        Dim dt As DataTable

        If UtilInt.NumLeer(KassenNr) Then Return 0
        If UtilInt.NumLeer(BerechnungsArt) Then Return 0
        Try
            Command = New SqlClient.SqlCommand
            Dim ProgId As String = New Quatero.Basis.Globals().ProgID

            Command.CommandTimeout = 3 * 60 * 60
            Command.Connection = Vorgabewerte.SqlConnector.GetSqlCon()

            Command.CommandType = CommandType.StoredProcedure
            Command.CommandText = "Kasse_AbschlussSummen"
            Command.Parameters.AddWithValue("@IN_KassenNr", KassenNr)
            ' Umsatz_Gesamt is not sent as itself; the procedure is asked for Umsatz_Laden
            ' instead. The subtraction further down checks for Umsatz_Laden only, so Gesamt keeps
            ' the procurement share. With a procedure sum of 1000 and register procurement of 200,
            ' Umsatz_Laden gives 800 and Umsatz_Gesamt gives 1000.
            If BerechnungsArt = DatenArt_Abschluss.Umsatz_Gesamt Then
                Command.Parameters.AddWithValue("@IN_Art", DatenArt_Abschluss.Umsatz_Laden)
            Else
                Command.Parameters.AddWithValue("@IN_Art", BerechnungsArt)
            End If
            Command.Parameters.AddWithValue("@IN_VonDatum", Von_Datum)
            Command.Parameters.AddWithValue("@IN_BisDatum", Bis_Datum)
            Command.Parameters.AddWithValue("@IN_Kassierer", Kassierer)
            Command.Parameters.AddWithValue("@IN_BisKassenNr", Bis_KassenNr)
            ' Always sends True, so the procedure is asked for summed values on every call from
            ' here.
            Command.Parameters.AddWithValue("@IN_SummenBerechnen", True)
            Command.Parameters.AddWithValue("@IN_Von_KostenStelle", Von_KostenStelle)
            Command.Parameters.AddWithValue("@IN_Bis_KostenStelle", Bis_KostenStelle)
            Command.Parameters.AddWithValue("@IN_Von_FiBuKonto", Von_Fibu_Konto)
            ' A ZahlungsArt that UtilInt.NZ treats as null is sent as -1. The base-class default
            ' is eZahlungsArten.Alle.
            Command.Parameters.AddWithValue("@IN_ZahlungsArt", UtilInt.NZ(ZahlungsArt, -1))

            Reader = Command.ExecuteReader
            dt = New DataTable
            If Not Reader Is Nothing Then
                dt.Load(Reader)

                If Not dt Is Nothing Then
                    If dt.Rows.Count > 0 Then
                        Ergebnis = UtilDouble.NZ(dt.Rows(0).Item(0), 0)
                    End If
                End If
            End If

            ' This costs a second procedure call. If that call fails, Get_BesorgungsUmsatz shows
            ' the error and returns 0, so the procedure sum is returned unreduced.
            If BerechnungsArt = DatenArt_Abschluss.Umsatz_Laden Then
                Ergebnis -= Get_BesorgungsUmsatz(eUmsatzArt.Kasse)
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
        Return Ergebnis
    End Function
    Public Function BelegOhneAbschlussAufPlausiChecken(ByRef Prüfbericht As String, ByRef FehlerhafteBelegNr As Integer, NurEinenFehlerFinden As Boolean) As Boolean

        Dim Ergebnis As Double = 0
        Dim Command As SqlClient.SqlCommand
        ' Seeded with 500 spaces before it is bound as the in/out report parameter. If KassenNr is
        ' empty, no query runs and this seeded value is what the final check receives.
        Prüfbericht = Space(500)

        Try
            If Not UtilInt.NumLeer(KassenNr) Then

                Command = New SqlClient.SqlCommand
                Dim ProgId As String = New Quatero.Basis.Globals().ProgID

                Command.CommandTimeout = 3 * 60 * 60
                Command.Connection = Vorgabewerte.SqlConnector.GetSqlCon()

                Command.CommandType = CommandType.StoredProcedure
                Command.CommandText = "Kasse_BelegeBeiStartPlausiCheck"
                Command.Parameters.AddWithValue("@KassenNr", KassenNr)
                Command.Parameters.AddWithValue("@NurEinenFehlerSuchen", NurEinenFehlerFinden)
                Command.Parameters.AddWithValue("@OUT_Ergebnis", Prüfbericht)
                Command.Parameters("@OUT_Ergebnis").Direction = ParameterDirection.InputOutput
                Command.Parameters.AddWithValue("@OUT_BelegNr", FehlerhafteBelegNr)
                Command.Parameters("@OUT_BelegNr").Direction = ParameterDirection.InputOutput
                Command.ExecuteNonQuery()
                ' Both outputs are read only after ExecuteNonQuery has completed.
                Prüfbericht = UtilString.NZ(Command.Parameters("@OUT_Ergebnis").Value)
                FehlerhafteBelegNr = UtilInt.NZ(Command.Parameters("@OUT_BelegNr").Value)
            End If

            Return UtilString.IsStringLeer(Prüfbericht)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Compares sums, receipt numbering and row counts across the register's receipt, transaction
    ''' and payment tables for the date range, then runs the GoBD check. When anything fails,
    ''' Prüfbericht is filled with a readable report. Returns True only if the sum, numbering and
    ''' count checks pass; a failed GoBD check shows up in the report but not in the return value.
    ''' Any exception returns False without a message.
    ''' </summary>
    Public Function KasseAufPlausiPrüfen(ByRef Prüfbericht As String) As Boolean
        Dim SummeDerKassenBelege As Double
        Dim SummenIO As Boolean
        Dim BelegeIO As Boolean
        Dim VorgängeIO As Boolean
        Dim GoBDCheck As Boolean
        Dim Command As SqlClient.SqlCommand
        Dim Reader As SqlClient.SqlDataReader
        Dim dt As DataTable

        Try
            'VonDatum um 1 Sekunde zurückschalten,
            'da in den Tabellen auch der VonTag zählt!!!
            Von_Datum = Von_Datum.AddSeconds(-1)

            SummeDerKassenBelege = 0
            SummenIO = False
            BelegeIO = False
            VorgängeIO = False
            GoBDCheck = False
            Prüfbericht = ""

            If Not UtilInt.NumLeer(KassenNr) Then

                Command = New SqlClient.SqlCommand
                Dim ProgId As String = New Quatero.Basis.Globals().ProgID

                Command.CommandTimeout = 3 * 60 * 60
                Command.Connection = Vorgabewerte.SqlConnector.GetSqlCon()

                Command.CommandType = CommandType.StoredProcedure
                Command.CommandText = "Kasse_BelegePlausiCheck"

                Command.Parameters.AddWithValue("@KassenNr", KassenNr)
                ' The shift above is written to the Von_Datum property itself, so it stays on the
                ' object after this call. Here a further second is subtracted for the procedure,
                ' while the GoBD check below receives the once-shifted Von_Datum.
                Command.Parameters.AddWithValue("@VonDatum", Von_Datum.AddSeconds(-1))

                Command.Parameters.AddWithValue("@BisDatum", Bis_Datum)
                Reader = Command.ExecuteReader
                dt = New DataTable

                If Not Reader Is Nothing Then
                    dt.Load(Reader)

                    If Not dt Is Nothing Then
                        If dt.Rows.Count > 0 Then
                            '19.01.2006:
                            'Gründe siehe ApplBelegAbschluss beim Schliessen der Beleg-Tabellen
                            'SQL-Skript: Kasse_Beleg_ReOrg
                            If UtilDouble.SetNachkomma(UtilDouble.NZ(dt.Rows(0).Item("SummeVKPositionen"), 0), 2) - UtilDouble.SetNachkomma(UtilDouble.NZ(dt.Rows(0).Item("SummeZahlungen"), 0), 2) <= 1 And UtilDouble.SetNachkomma(UtilDouble.NZ(dt.Rows(0).Item("SummeVKPositionen"), 0), 2) - UtilDouble.SetNachkomma(UtilDouble.NZ(dt.Rows(0).Item("SummeZahlungen"), 0), 2) >= -1 Then
                                ' The sums count as matching when the two amounts, each passed
                                ' through UtilDouble.SetNachkomma with 2 decimals, differ by at
                                ' most 1 in either direction. For example, 100.40 against 99.60
                                ' (difference 0.80) passes, while 101.20 against 100.00 (1.20)
                                ' fails.
                                SummenIO = True
                            End If

                            ' Numbering is correct when the last receipt number equals the end
                            ' number the procedure computed.
                            If UtilInt.NZ(dt.Rows(0).Item("EndBelegNr"), 0) = UtilInt.NZ(dt.Rows(0).Item("ErrechneteEndBelegNr"), 0) Then
                                BelegeIO = True
                            End If

                            ' The receipt and transaction counts must be equal, and the payment
                            ' count must be at least the receipt count. For example, 10 receipts,
                            ' 10 transactions and 12 payments pass, but 10, 10 and 9 fail.
                            If UtilInt.NZ(dt.Rows(0).Item("AnzahlInBelegTabelle_OS"), 0) = UtilInt.NZ(dt.Rows(0).Item("AnzahlInVorgaengeTabelle_OS"), 0) And UtilInt.NZ(dt.Rows(0).Item("AnzahlInBelegTabelle_OS"), 0) <= UtilInt.NZ(dt.Rows(0).Item("AnzahlInZahlungenTabelle_OS"), 0) Then
                                VorgängeIO = True
                            End If

                            'GoBDCheck durchführen!
                            Dim BelegDatenGeprueft As New clsDaten_Belege
                            Dim GoBD_Check_Protokoll As String = ""
                            BelegDatenGeprueft.KassenNr = KassenNr
                            ' Checks the single register, passing KassenNr as both bounds, over
                            ' the same period. The protocol text is used only when this check
                            ' fails.
                            GoBDCheck = BelegDatenGeprueft.GOBD_Daten_Pruefen(KassenNr, KassenNr, Von_Datum, Bis_Datum, GoBD_Check_Protokoll, False)

                            ' The report stays empty only when all four checks pass. Otherwise it
                            ' lists the row counts, the computed sums, the numbering status and
                            ' the GoBD result.
                            If SummenIO And BelegeIO And VorgängeIO And GoBDCheck = True Then
                                Prüfbericht = ""
                            Else
                                Prüfbericht = "Anzahl Belege in Tabelle ... " & vbCrLf & vbCrLf
                                Prüfbericht &= "KassenBelege:    " & UtilInt.NZ(dt.Rows(0).Item("AnzahlInBelegTabelle_OS"), 0).ToString & vbCrLf
                                Prüfbericht &= "KassenVorgänge:  " & UtilInt.NZ(dt.Rows(0).Item("AnzahlInVorgaengeTabelle_OS"), 0).ToString & vbCrLf
                                Prüfbericht &= "KassenZahlungen: " & UtilInt.NZ(dt.Rows(0).Item("AnzahlInZahlungenTabelle_OS"), 0).ToString & vbCrLf & vbCrLf & vbCrLf

                                Prüfbericht &= "Berechnete Summen ..." & vbCrLf
                                Prüfbericht &= "KassenVorgänge:  " & UtilDouble.NZ(dt.Rows(0).Item("SummeVKPositionen"), 0).ToString & " €" & vbCrLf
                                Prüfbericht &= "KassenZahlungen: " & UtilDouble.NZ(dt.Rows(0).Item("SummeZahlungen"), 0).ToString & " €" & vbCrLf & vbCrLf & vbCrLf

                                Prüfbericht &= "Belege lückenlos:"
                                If BelegeIO = True Then
                                    Prüfbericht &= " Ja"
                                Else
                                    Prüfbericht &= " Nein"
                                End If
                                If GoBDCheck = True Then
                                    Prüfbericht &= vbCrLf & "GoBD Check: Alle Beleg OK"
                                Else
                                    Prüfbericht &= vbCrLf & "GoBD Check: Fehlgeschlagen:" & vbCrLf & GoBD_Check_Protokoll
                                End If
                            End If
                        End If
                    End If
                End If

            End If

            ' This also runs when KassenNr is empty or no result row came back, because every flag
            ' then remains False. The per-receipt report is requested for all errors, not just the
            ' first, and is appended to any existing text.
            If Not (SummenIO And BelegeIO) Or VorgängeIO = False Then
                Dim BelegeOhneAbschPrüfberict As String = ""
                Dim FehlerhafteBelegNr As Integer = 0
                BelegOhneAbschlussAufPlausiChecken(BelegeOhneAbschPrüfberict, FehlerhafteBelegNr, False)
                Prüfbericht &= vbCrLf & BelegeOhneAbschPrüfberict
            End If

            Return SummenIO And BelegeIO And VorgängeIO
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' -1 marks that no register or cashier is set. With Bis_KassenNr at -1, the base-class getter
    ''' returns KassenNr, so an unset upper bound means a single register.
    ''' </summary>
    Private Sub Init()
        KassenNr = -1
        Bis_KassenNr = -1
        Kassierer = -1
        Von_Fibu_Konto = ""
        Von_KostenStelle = ""
        Bis_KostenStelle = ""
    End Sub
    Public Sub New()
        Init()
    End Sub

End Class
