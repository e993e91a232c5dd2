' Shared helpers for time recording that read and write the database through
' ZeitErfConnect.SqlConnector. InsertMobileZeit takes one imported time span and decides which
' order it is booked against. It splits a span that runs past midnight into two rows of
' ZeitErf_TOMTOMBuchungen and recomputes their hours with GetStundenByTime. It also fills in the
' cost centre and wage type from Vorgabe settings according to Webservicezeiten. The ...NachAZ
' methods read a day's begin, end and pause from ZeitErf_TagesAbweichung first and fall back to
' the weekly model, and DauerArbeitszeitNachAZ combines the three. Entries that addTempLog writes
' carry a "TEMP: " prefix, which deleteOldLogs matches when it purges them.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.ProgLog
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms


Public Class ZeitErfAllgemein

    Public Shared dateString As String = "16/02/2008 12:15:12"

    ''' <summary>
    ''' Parses the same constant on every call, so the returned value has no time part and callers
    ''' can compare it with plain equality.
    ''' </summary>
    Public Shared Function DateNotOk() As Date
        Dim thisdate As Date = Date.Parse("1899-01-01")

        Return thisdate
    End Function
    ''' <summary>
    ''' InsertMobileZeit calls this with group 4 and the MonteurNr to fill MonteurName, so each call
    ''' costs one lookup in Adressen.
    ''' </summary>
    Public Shared Function GetSuchname(ByVal AdrNr As Integer, ByVal AdrGr As Integer) As String

        Dim Suchname As String = ZeitErfConnect.SqlConnector.DLookUp("SuchName", "Adressen", "Gruppe = " & AdrGr & " AND Nummer = " & AdrNr)
        ' A missing address makes DLookUp yield Nothing, and this turns it into an empty string so
        ' the caller never gets Nothing back.
        If Suchname Is Nothing Then
            Suchname = ""
        End If
        Return UtilString.NZ(Suchname)
    End Function

    ''' <summary>
    ''' Returns the Identity value for the autoincrement column of the table !IS NOT FRIENDLY TO CONCURRENCY!
    ''' </summary>
    Public Shared Function GetLastID(ByVal TableName As String) As Integer

        Dim command As New SqlCommand

        ' @@IDENTITY is evaluated once per row of TableName, so an empty table returns no rows and
        ' the result stays at its default of 0.
        Dim sql As String = "SELECT id = @@IDENTITY FROM " + TableName
        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        command.CommandType = CommandType.Text
        command.CommandText = sql

        Dim result As DataTable
        result = ZeitErfConnect.SqlConnector.GetData(command)

        Dim LastID As Integer

        If Not result Is Nothing AndAlso result.Rows.Count > 0 Then

            ' A NULL identity, for example when nothing has been inserted on this connection, goes
            ' through UtilInt.NZ and becomes 0.
            LastID = UtilInt.NZ(result.Rows(0).Item("id"))

        End If

        Return LastID

    End Function

    ''' <summary>
    ''' Both arguments are pasted into the SQL verbatim, so callers must pass a complete condition
    ''' with their own quoting; the result is True as soon as at least one row matches.
    ''' </summary>
    Public Shared Function GetDataAvailable(ByVal table As String, ByVal where As String) As Boolean
        Dim result As New DataTable
        Dim command As New SqlCommand

        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        command.CommandText = "SELECT * from " & table & " where " & where
        result = ZeitErfConnect.SqlConnector.GetData(command)
        If result.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The defaults act as "not given" markers: -1 for numbers, "" for text, 0 for wage fields and
    ''' the 1899-12-30 date for Datum and times. Only values that differ from their marker are
    ''' written to the row, except Pause and AW, which are always written.
    ''' </summary>
    Public Shared Function InsertMobileZeit(Optional ByVal Art As String = "", _
                                            Optional ByVal VorgangsNr As String = "", _
                                            Optional ByVal MonteurNr As Integer = -1, _
                                            Optional ByVal KundenNr As Integer = -1, _
                                            Optional ByVal KundenGr As Integer = -1, _
                                            Optional ByVal Datum As Date = #12/30/1899#, _
                                            Optional ByVal ZeitVon As Date = #12/30/1899#, _
                                            Optional ByVal ZeitBis As Date = #12/30/1899#, _
                                            Optional ByVal Stunden As Double = -1, _
                                            Optional ByVal Bemerkung As String = "", _
                                            Optional ByVal Kostenstelle As String = "", _
                                            Optional ByVal Lohnart As Integer = 0, _
                                            Optional ByVal Multi As Double = -1, _
                                            Optional ByVal Lohnkosten As Double = 0, _
                                            Optional ByVal TagesIstAZ As Double = 0, _
                                            Optional ByVal Pause As Double = 0, _
                                            Optional ByVal WebserviceZeiten As Webservicezeiten = Webservicezeiten.Undefiniert, _
                                            Optional ByVal AW_Taktung As Integer = 0 _
                                            ) As Boolean
        Try
           ' Logs the raw arguments before any checks, so even calls that are rejected or fail
           ' later leave a trace with all eighteen values separated by semicolons.
           addTempLog("ABA Import Art: " & Art & _
                  ", Vorgang: " & VorgangsNr & _
                  ", MonteurNr: " & MonteurNr & _
                  ", Datum: " & Datum.ToString("dd.MM.yyyy") & _
                  ", Von: " & ZeitVon.ToString("HH:mm") & _
                  ", Bis: " & ZeitBis.ToString("HH:mm") & _
                  ", Stunden: " & Stunden.ToString & _
                  ", Bemerkung: " & Bemerkung & _
                  ": " & String.Format("{0};{1};{2};{3};{4};{5};{6};{7};{8};{9};{10};{11};{12};{13};{14};{15};{16};{17}", _
                    Art, _
                    VorgangsNr, _
                    MonteurNr, _
                    KundenNr, _
                    KundenGr, _
                    Datum.ToString("dd.MM.yyyy"), _
                    ZeitVon.ToString("HH:mm"), _
                    ZeitBis.ToString("HH:mm"), _
                    Stunden.ToString, _
                    Bemerkung, _
                    Kostenstelle, _
                    Lohnart.ToString, _
                    Multi.ToString, _
                    Lohnkosten.ToString, _
                    TagesIstAZ.ToString, _
                    Pause.ToString, _
                    WebserviceZeiten.ToString(), _
                    AW_Taktung), Wichtigkeit.unkritisch)


            ' -1 is the default of MonteurNr, so a caller that omits it is stopped here with a
            ' message box.
            If MonteurNr = -1 Then
                MsgBox("Monteur Nummer wurde nicht gesetzt.")
                ' The 0 converts to False in this Boolean function, which makes this the only path
                ' that reports False.
                Return 0
            End If

            ' For a Regie booking ("R"), the linked project is looked up so the time can be booked
            ' on that project instead.
            If Art = "R" Then
                Dim sql As New SqlClient.SqlCommand
                sql.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                sql.CommandType = CommandType.Text
                sql.CommandText = "SELECT ProjektNummer FROM KleinteilKopf WHERE Nummer = @Nummer"
                sql.Parameters.AddWithValue("@Nummer", UtilString.NZ(VorgangsNr, ""))

                Dim loRes As DataTable = ZeitErfConnect.SqlConnector.GetData(sql)

                Dim RegieArt As String = Art
                Dim RegieVorgangsNr As String = VorgangsNr

                ' Only a non-empty ProjektNummer leads to a switch; the original Art and number
                ' are kept in RegieArt and RegieVorgangsNr so the switch can be undone.
                If loRes.Rows.Count > 0 AndAlso UtilString.IsStringLeer(loRes.Rows(0).Item("ProjektNummer")) = False Then
                    ' The Regie number is appended to the remark before the project is checked, so
                    ' it stays in Bemerkung even when the booking falls back to the Regie below.
                    Bemerkung &= " RegieNr: " & VorgangsNr

                    'Abfrage ob Kleinteil noch einem Projekt zugeordnet ist
                    'Problem, da evtl. Kleinteil vom Projekt entfernt wurde => Vorgangsnr von Regie übernehmen

                    VorgangsNr = loRes.Rows(0).Item("ProjektNummer").ToString
                    Art = "P"


                    ' Single quotes are doubled because the number is placed inside a quoted SQL
                    ' literal; a count of 0 means the project is gone, and the booking returns to
                    ' the Regie.
                    If UtilBool.Convert(ZeitErfConnect.SqlConnector.GetOneValue(String.Format("SELECT Count(AuftragNr) FROM Auftrag WHERE AuftragNr='{0}'", Replace(VorgangsNr, "'", "''"))) > 0, False) = False Then
                        'Wenn die Projektnummer nicht (mehr vorhanden ist, dann wird wieder die Regie gebucht
                        Art = RegieArt
                        VorgangsNr = RegieVorgangsNr
                    End If

                End If

                If Art = "R" AndAlso UtilBool.Convert(ZeitErfConnect.SqlConnector.GetOneValue(String.Format("SELECT Count(Nummer) FROM KleinteilKopf WHERE Nummer='{0}'", Replace(VorgangsNr, "'", "''"))) > 0, False) = False Then
                    'Wenn die Regie nicht (mehr vorhanden ist, dann wird wieder die Regie gebucht
                    Art = RegieArt
                    VorgangsNr = RegieVorgangsNr

                End If
            Else
                'Prüfen ob das Projekt existiert, sonst keine ProjektNr übergeben
                If UtilBool.Convert(ZeitErfConnect.SqlConnector.GetOneValue(String.Format("SELECT Count(AuftragNr) FROM Auftrag WHERE AuftragNr='{0}'", Replace(VorgangsNr, "'", "''"))) > 0, False) = False Then
                    Art = ""
                    VorgangsNr = ""
                End If

            End If


            ''''''>>> Die zu buchende Spanne wird interpretiert und in einem Dictionary zwischengespeichert <<<'''''''''

            Dim Dic As New Dictionary(Of DateTime, DateTime)
            ' Example: 20:00 to 02:00 becomes two spans, 20:00–00:00 and 00:00–02:00. 22:00 to
            ' 00:00 on the same day becomes one span that ends at midnight of the next day.
            If (ZeitVon > ZeitBis) Then
                'Von > Bis aber nur eine Spanne gehört dazu
                ''von 0 bis 2 => von 0 bis 2 Okay
                ' von 20 bis 2 => da Tagübergreifend müssen Zeiten getrennt gebucht werden
                If ZeitBis = New DateTime(ZeitVon.Year, ZeitVon.Month, ZeitVon.Day, 0, 0, 0) Then
                    ' Only the hour and minute of the keys and values are used later, so the
                    ' year-1 dates here just stand for 00:00.
                    Dic.Add(ZeitVon, New DateTime(1, 1, 2, 0, 0, 0))
                Else
                    Dic.Add(ZeitVon, New DateTime(1, 1, 1, 0, 0, 0))        'Vorher gehts bis Mitternacht
                    Dic.Add(New DateTime(1, 1, 1, 0, 0, 0), ZeitBis)        ' Dann Baggern wir den neuen Abschnitt nach Buchungszeit zu
                End If
            Else
                Dic.Add(ZeitVon, ZeitBis)
            End If

            '' jetzt alle durchlaufen <<<
            Dim Count As Integer = 0
            ' The code relies on the dictionary giving back the spans in the order they were
            ' added, so that the second span is the one after midnight.
            For Each Kvp As KeyValuePair(Of DateTime, DateTime) In Dic

                Count += 1
                ' The test is only true for the last entry of a two-entry dictionary. That entry
                ' is moved to the next day and gets no pause, so the pause is counted once.
                If Count > 1 AndAlso Count >= Dic.Count Then
                    Datum = Datum.AddDays(1)
                    'Eine Pause kann nur zusammenhängen sein, daher wird bei der zweiten Spanne keine Pause gesetzt
                    Pause = 0
                End If

                ' A new insert is built for each span, so a split booking creates two independent
                ' rows.
                Dim ins As New SqlShortInsert("ZeitErf_TOMTOMBuchungen")
                ins.AddFeldWithValue("RechnerID", ZeitErfConnect.SqlConnector.GetSqlComputerId())
                ins.AddFeldWithValue("Art", UtilString.NZ(Art, ""))
                ins.AddFeldWithValue("VorgangsNr", UtilString.NZ(VorgangsNr, ""))
                ins.AddFeldWithValue("MonteurNr", MonteurNr)
                ins.AddFeldWithValue("MonteurName", GetSuchname(MonteurNr, 4))
                If KundenNr <> -1 Then ins.AddFeldWithValue("KundenNr", KundenNr)
                If KundenGr <> -1 Then ins.AddFeldWithValue("Kunden_Gruppe", KundenGr)
                ' When Datum was not given, the current date and time are used. This happens on
                ' the first pass, so a second span is then placed on the day after today.
                If Datum = #12/30/1899# Then
                    Datum = Date.Now
                End If
                ins.AddFeldWithValue("Datum", Datum)

                Dim DatumVon As Date
                ' The span times are rebuilt on the 1899-12-30 base with seconds dropped, so the
                ' stored ZeitVon and ZeitBis only carry a time of day.
                Dim strVon As String = "1899-12-30" & " " & Kvp.Key.Hour.ToString & ":" & Kvp.Key.Minute.ToString & ":00"
                DatumVon = Date.Parse(strVon)
                Dim DatumBis As Date
                Dim strBis As String = "1899-12-30" & " " & Kvp.Value.Hour.ToString & ":" & Kvp.Value.Minute.ToString & ":00"
                DatumBis = Date.Parse(strBis)

                ' For a split span, the hours passed in cover the whole range, so each part is
                ' recomputed. Example: 20:00–00:00 with 0.5 pause gives 3.5, and 00:00–02:00 with
                ' pause 0 gives 2.
                If Dic.Count > 1 Then Stunden = GetStundenByTime(DatumVon, DatumBis, Pause)

                'Dynamische Kostenstellen Deklaration
                If Kostenstelle.Equals("") Then
                    ' The value chosen on the first pass is kept in Kostenstelle, so a second span
                    ' skips this lookup and uses the same cost centre.
                    Select Case WebserviceZeiten
                        Case Webservicezeiten.Anfahrtszeit : Kostenstelle = UtilString.NZ(Vorgabe.GetVorgabewert("ZF_Anfahrtszeit_KST", ""), "")
                        Case Webservicezeiten.Arbeitszeit : Kostenstelle = UtilString.NZ(Vorgabe.GetVorgabewert("ZF_Arbeitszeit_KST", ""), "")
                        Case Webservicezeiten.Undefiniert : Kostenstelle = UtilString.NZ(Vorgabe.GetVorgabewert("ZF_Sonsigezeit_KST", ""), "")
                    End Select
                End If

                ' 0 means "not given", so a Vorgabe default wage type is chosen by the kind of
                ' time; a setting that is missing or not numeric stays 0 and is then not written.
                If Lohnart.Equals(0) Then
                    Select Case WebserviceZeiten
                        Case Webservicezeiten.Anfahrtszeit : Lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_Anfahrtszeit_Lohnart", "0"), 0)
                        Case Webservicezeiten.Arbeitszeit : Lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_Arbeitszeit_Lohnart", "0"), 0)
                        Case Webservicezeiten.Undefiniert : Lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_Sonsigezeit_Lohnart", "0"), 0)
                    End Select
                End If

                If DatumVon <> #12/30/1899# Or DatumVon <> #12/31/1899# Then ins.AddFeldWithValue("ZeitVon", DatumVon)
                If DatumBis <> #12/30/1899# Or DatumBis <> #12/31/1899# Then ins.AddFeldWithValue("ZeitBis", DatumBis)
                If Stunden <> -1 Then ins.AddFeldWithValue("Stunden", Stunden)
                If Bemerkung <> "" Then ins.AddFeldWithValue("Bemerkung", Bemerkung)
                If Kostenstelle <> "" Then ins.AddFeldWithValue("Kostenstelle", Kostenstelle)
                If Lohnart <> 0 Then ins.AddFeldWithValue("Lohnart", Lohnart)
                If Multi <> -1 Then ins.AddFeldWithValue("Multi", Multi)
                If Lohnkosten <> 0 Then ins.AddFeldWithValue("Lohnkosten", Lohnkosten)
                If TagesIstAZ <> 0 Then ins.AddFeldWithValue("TagesIstAZ", TagesIstAZ)
                ins.AddFeldWithValue("Pause", Pause)
                ins.AddFeldWithValue("AW", AW_Taktung)

                ' One way the insert goes ahead is a DCount of 0, which means no row exists yet
                ' with the same fitter, Art, order, date and times; this keeps a re-import of the
                ' same span from adding a copy.
                If DatumVon = #12/30/1899# Or DatumVon = #12/31/1899# And DatumBis = #12/30/1899# Or DatumBis = #12/31/1899# OrElse Not SqlConnect.DCount("ID", "ZeitErf_TOMTOMBuchungen", $"MonteurNr = {MonteurNr} AND Art = '{Replace(Art, "'", "''")}' AND VorgangsNr = '{Replace(VorgangsNr, "'", "''")}' AND Datum = '{Datum}' AND ZeitVon = '{DatumVon}' AND ZeitBis = '{DatumBis}'") > 0 Then

                    addTempLog(String.Format("ABA Import(Proj:{0} {1}, Mont: {2}, Dat: {3}, Von: {4}, Bis: {5}, Bem: {6}) wird folgend gebucht: ZeitVon: {7}, ZeitBis: {8}",
                                             Art,
                                             VorgangsNr,
                                             MonteurNr,
                                             Datum.ToString("dd.MM.yyyy"),
                                             ZeitVon.ToString("HH:mm"),
                                             ZeitBis.ToString("HH:mm"),
                                             Bemerkung,
                                             DatumVon,
                                             DatumBis
                                            ), Wichtigkeit.unkritisch)
                    ' The row is written only after the log line that names the final Art and
                    ' VorgangsNr, so the log shows the order it was actually booked on.
                    ins.Execute()
                End If
            Next
            ''>>> ENDE Die zu buchende Spanne wird interpretiert und in einem Dictionary zwischengespeichert <<<
        Catch ex As Exception
            ' Errors are shown to the user and logged as critical instead of being thrown to the
            ' caller.
            MsgBox(ex.ToString)
            addTempLog(ex.Message, Wichtigkeit.kritisch)
        End Try
        ' This line is also reached after an exception was caught, so only the missing-MonteurNr
        ' case returns False.
        Return True
    End Function

    Public Shared Function MonatsabschlussGebucht(ByVal Mitarbeiter As Integer, ByVal Datum As Date) As Boolean

        ' The month is padded to two digits so it matches the stored "MM/YYYY" text; for example,
        ' month 3 of year Y is looked up as "03/Y".
        Dim Monat As String = Datum.Month.ToString.PadLeft(2, "0")
        Dim Jahr As String = Datum.Year.ToString
        Dim sql As String = "SELECT ID FROM [ZeitErf_Monatsabschluß] WHERE AdrNr = " & Mitarbeiter & " AND AdrGrp = 4 AND Monat = '" & Monat & "/" & Jahr & "'"

        Dim command As New SqlCommand
        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        command.CommandText = sql

        Dim Count As Integer = 0
        ' ExecuteScalar returns the ID of the first matching row, or Nothing when there is none,
        ' and Nothing becomes 0 when stored in an Integer.
        Count = command.ExecuteScalar()

        If Count = 0 Then
            MonatsabschlussGebucht = False
        Else
            MonatsabschlussGebucht = True
        End If

    End Function

    Public Shared Function Stundenberechnung() As Integer

        ' Reads the setting grpStundenberechnung and falls back to 1 when it is not set.
        Return VorgabeInt.GetVorgabewert("grpStundenberechnung", 1)
    End Function

    Public Shared Function GetDaysOfMonth(ByVal datum As Date) As Integer
        Try

            Dim d1 As Date = datum
            ' Adds one month and then steps back one day to reach the last day of the month; for
            ' the first of April this gives 30 April, so the result is 30.
            Dim d2 As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, d1))
            Dim test As Integer = DateAndTime.Day(d2)
            Return test
        Catch ex As Exception

            ' In an Integer function, Nothing comes back as 0, so a failure looks like a month
            ' with no days.
            Return Nothing
        End Try

    End Function

    Public Shared Function getSollAZ(ByVal Mitarbeiter As Integer, ByVal DatumMin As Date, ByVal DatumMax As Date) As DataTable

        Dim sollAz As New DataTable

        Return sollAz
    End Function

    ''' <summary>
    ''' Returns -1 when getArbeitszeitmodell finds no usable model; the message boxes shown there
    ''' also appear when this method is called.
    ''' </summary>
    Public Shared Function GetAvgWochenAZ(ByVal Mitarbeiter As Integer) As Double
        Dim ArbeitszeitmodellID As Integer
        Dim TotalSollAz As Double = 0
        Dim CounterWorkingDays As Integer = 0
        ArbeitszeitmodellID = getArbeitszeitmodell(Mitarbeiter)

        If ArbeitszeitmodellID = -1 Then
            Return -1
        End If

        Dim resWochenmodell As DataTable

        For Tag As Integer = 1 To 7

            ' The ID from getArbeitszeitmodell is used as WochenID, and KategorieID 1 selects the
            ' working-time entries for each weekday from 1 to 7.
            resWochenmodell = ZeitErfConnect.SqlConnector.GetData("Select Beginn,Ende,Pause" & _
                                                                " FROM ZeitErf_WochenModell" & _
                                                                " WHERE WochenID = " & ArbeitszeitmodellID & _
                                                                " And Wochentag = " & Tag & _
                                                                " And KategorieID = 1")

            If resWochenmodell.Rows.Count > 0 Then
                Dim Beginn As Date = UtilDate.NZ(resWochenmodell.Rows(0).Item("Beginn"))
                Dim Ende As Date = UtilDate.NZ(resWochenmodell.Rows(0).Item("Ende"))
                Dim Pause As Double = UtilDouble.NZ(resWochenmodell.Rows(0).Item("Pause"))
                ' Pause is stored in hours. Example: 07:00–16:00 with Pause 1 gives (540 − 60) /
                ' 60 = 8 hours for that day.
                Dim BeginnEndeInMin As Double = DateAndTime.DateDiff(DateInterval.Minute, Beginn, Ende)
                Dim PausenInMin As Double = Pause * 60
                Dim SollartAZ As Double = (BeginnEndeInMin - PausenInMin) / 60
                ' Days with no time or a negative time are left out of both the total and the day
                ' count, so the average covers only working days.
                If SollartAZ > 0 Then
                    TotalSollAz += SollartAZ
                    CounterWorkingDays += 1
                End If
            End If
        Next

        ' When no day has any hours, 1 is returned, which also prevents a division by a day count
        ' of 0.
        If TotalSollAz = 0 Then
            Return 1
        Else
            Return TotalSollAz / CounterWorkingDays
        End If

    End Function

    Public Shared Function GetMitarbeiterName(ByVal intAdrNummer As Integer) As String
        ' Group 4 limits the lookup to fitters' addresses; when there is no match, an empty string
        ' comes back through NZ.
        Return UtilString.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 suchname FROM Adressen WHERE Gruppe = 4 and Nummer = " & intAdrNummer))
    End Function

    Public Shared Function GetKolonneName(ByVal intKolonnenNr As Integer) As String
        Return UtilString.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 KolonneName FROM Kolonnen_Definition WHERE KolonneID = " & intKolonnenNr))
    End Function

    Public Shared Function GetLohnartBezeichnung(ByVal intLohnartNr As Integer) As String
        Return UtilString.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Bezeichnung FROM ZF_Lohnarten WHERE Lohnartnummer = " & intLohnartNr))
    End Function

    Public Shared Function GetKSTBezeichnung(ByVal strKst As String) As String
        ' Quotes are doubled because the cost centre is a text value inside a quoted SQL literal.
        Return UtilString.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Bezeichnung FROM Kostenstellen WHERE KostenStelle = '" & Replace(strKst, "'", "''") & "'"))
    End Function

    Public Shared Function getArbeitszeitmodell(ByVal Monteur As Integer) As Integer
        Dim ArbeitszeitmodellID As Integer

        'Arbeitszeitmodell Monteur ermitteln
        'aktuelles Modell
        ArbeitszeitmodellID = ZeitErfConnect.SqlConnector.DLookUp("ModellID", "ZF_Personal_SollArbeitszeiten", "AdrGruppe = 4 And AdrNummer = " & Monteur)

        If ArbeitszeitmodellID = 0 Then
            EvrovanMsgBox.Show("Diesem Mitarbeiter ist kein Arbeitszeitmodell zugeordnet.", EvrovanMsgBoxStyle.ButtonOKOnly)
            getArbeitszeitmodell = -1
            Exit Function
        End If

        Dim ArbeitsModellID As Integer

        ' The model is accepted only if ZF_Modelle_SollMonatsArbeitszeiten has a
        ' StandardWochenModellID for it; a missing value gives -1 through NZ.
        ArbeitsModellID = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("Select StandardWochenModellID FROM ZF_Modelle_SollMonatsArbeitszeiten WHERE ModellID = " & ArbeitszeitmodellID), -1)

        If ArbeitsModellID = -1 Then
            EvrovanMsgBox.Show("Diesem Mitarbeiter ist nur ein Arbeitszeitmodell aus der alten Zeiterfassung zugeordnet", EvrovanMsgBoxStyle.ButtonOKOnly)
            getArbeitszeitmodell = -1
            Exit Function
        End If

        ' Returns the model ID itself, not the StandardWochenModellID that was only used to check
        ' the model.
        Return ArbeitszeitmodellID

    End Function

    Public Shared Function getVormonat(ByVal Datum As Date) As String
        ' Gives the previous month as "MM/YYYY". A January date in year Y gives "12/(Y−1)",
        ' because "0" & 0 makes "00", which is replaced by "12". Month 11 gives "10" without extra
        ' padding.
        getVormonat = IIf(IIf(Datum.Month <= 10, "0" & Datum.Month - 1, Datum.Month - 1) = "00", "12", IIf(Datum.Month <= 10, "0" & Datum.Month - 1, Datum.Month - 1)) & "/" & IIf(Datum.Month = 1, Integer.Parse(CStr(Datum.Year)) - 1, Datum.Year)
    End Function

    Public Shared Function BeginnArbeitszeitNachAZ(ByVal Monteur As Integer, ByVal Datum As Date) As Date
        Dim Beginn As Date = Date.MinValue
        Dim Woche As Integer
        Dim ArbeitszeitmodellID As Integer
        'Zunächst nach TagesAbweichung schauen
        Beginn = ZeitErfConnect.SqlConnector.GetOneValue("SELECT Beginn FROM ZeitErf_TagesAbweichung WHERE ObjID = " & Monteur & " AND Datum = CONVERT(datetime,'" & Datum.Date.ToString & "') AND KategorieID = 1")
        If Beginn <> Date.MinValue Then
            Return Beginn
        Else
            Beginn = Date.MinValue
        End If

        'AZ Modell ermitteln
        Woche = EvrovanCalendar.WeekOfYear(Datum)

        ArbeitszeitmodellID = -99

        ' This is the two-argument getArbeitszeitmodell of Zeiterfassung, not the one in this
        ' class; only a result of -99 stops the lookup.
        ArbeitszeitmodellID = Zeiterfassung.getArbeitszeitmodell(Monteur, Datum)

        If ArbeitszeitmodellID = -99 Then
            BeginnArbeitszeitNachAZ = Date.MinValue
            Exit Function
        End If

        ' The weekday stored in ZeitErf_WochenModell is DayOfWeekDeutsch(Datum) plus one; NZ turns
        ' a missing model row into a default Date.
        Return UtilDate.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Beginn FROM ZeitErf_WochenModell WHERE KategorieID = 1 AND Wochentag = " & EvrovanCalendar.DayOfWeekDeutsch(Datum) + 1 & " AND WochenID = " & ArbeitszeitmodellID))

    End Function

    Public Shared Function EndeArbeitszeitNachAZ(ByVal Monteur As Integer, ByVal Datum As Date) As Date

        Dim Ende As Date = Date.MinValue

        'Zunächst nach TagesAbweichung schauen
        Ende = ZeitErfConnect.SqlConnector.GetOneValue("SELECT Ende FROM ZeitErf_TagesAbweichung WHERE ObjID = " & Monteur & " AND Datum = CONVERT(datetime,'" & Datum.Date.ToString & "') AND KategorieID = 1")
        If Ende <> Date.MinValue Then
            Return Ende
        Else
            Ende = Date.MinValue
        End If

        'AZ Modell ermitteln
        Dim Woche As Integer
        Woche = EvrovanCalendar.WeekOfYear(Datum)

        Dim ArbeitszeitmodellID As Integer = -99

        ArbeitszeitmodellID = Zeiterfassung.getArbeitszeitmodell(Monteur, Datum)

        If ArbeitszeitmodellID = -99 Then
            EndeArbeitszeitNachAZ = Date.MinValue
            Exit Function
        End If

        Return UtilDate.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Ende FROM ZeitErf_WochenModell WHERE KategorieID = 1 AND Wochentag = " & EvrovanCalendar.DayOfWeekDeutsch(Datum) + 1 & " AND WochenID = " & ArbeitszeitmodellID))
    End Function

    Public Shared Function PauseArbeitszeitNachAZ(ByVal Monteur As Integer, ByVal Datum As Date) As Double

        'Pause vor AZ-Modell
        Dim Pause As Double = -99999

        'zunächst nach TagesAbweichung schauen
        Pause = UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Pause FROM ZeitErf_TagesAbweichung WHERE ObjID = " & Monteur & " AND Datum = CONVERT(datetime,'" & Datum.Date.ToString & "') AND KategorieID = 1"), -99999)
        If Pause <> -99999 Then
            Return Pause
        Else
            Pause = 0
        End If

        'AZ Modell ermitteln
        Dim Woche As Integer
        Woche = EvrovanCalendar.WeekOfYear(Datum)

        Dim ArbeitszeitmodellID As Integer = -99

        ArbeitszeitmodellID = Zeiterfassung.getArbeitszeitmodell(Monteur, Datum)

        If ArbeitszeitmodellID = -99 Then
            PauseArbeitszeitNachAZ = 0
            Exit Function
        End If

        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Pause FROM ZeitErf_WochenModell WHERE KategorieID = 1 AND Wochentag = " & EvrovanCalendar.DayOfWeekDeutsch(Datum) + 1 & " AND WochenID = " & ArbeitszeitmodellID))
    End Function

    Public Shared Function DauerArbeitszeitNachAZ(ByVal Monteur As Integer, ByVal Datum As Date) As Double
        Dim Beginn As Date
        Dim Ende As Date
        Dim Pause As Double
        Dim Dauer As Double
        Beginn = BeginnArbeitszeitNachAZ(Monteur, Datum)

        Ende = EndeArbeitszeitNachAZ(Monteur, Datum)

        Pause = PauseArbeitszeitNachAZ(Monteur, Datum)
        ' Begin, end and pause are looked up separately, so each can come from a different source.
        ' Example: 07:00–16:00 with a 1-hour pause gives 9 − 1 = 8.
        Dauer = Math.Round(Ende.Subtract(Beginn).TotalMinutes / 60, 2) - Pause

        DauerArbeitszeitNachAZ = Dauer
    End Function

    Public Shared Function KolonneGleichesAZ(ByVal KolonnenID As Integer, ByVal Datum As Date) As Boolean

        'Arbeitszeitmodell Monteur ermitteln

        'Hole AdressNummern der Kolonne zu einer vorherigen KolonnenID
        Dim KolonnenMitarbeiter As DataTable
        ' Compares the model of each team member with that of the first member; an empty team has
        ' no rows and returns True.
        KolonnenMitarbeiter = ZeitErfConnect.SqlConnector.GetData("SELECT FID_AdressNr As Nummer FROM Kolonnen_Zusammenstellung WHERE FID_KolonneID = " & KolonnenID)
        Dim TestArbeitszeitmodellID As Integer = -99
        For Each MyRow As DataRow In KolonnenMitarbeiter.Rows
            ' -99 marks "no reference yet"; the first member's model becomes the reference, and
            ' any member whose model differs ends the loop with False.
            If TestArbeitszeitmodellID <> -99 Then
                If Zeiterfassung.getArbeitszeitmodell(MyRow("Nummer"), Datum) <> TestArbeitszeitmodellID Then
                    Return False
                End If
            Else
                TestArbeitszeitmodellID = Zeiterfassung.getArbeitszeitmodell(MyRow("Nummer"), Datum)
            End If
        Next

        Return True

    End Function

    Public Shared Function GetStundenByTime(ByVal Von As Date, ByVal Bis As Date, ByVal Pause As Double) As Double

        ' The round trip through ToShortTimeString drops the date part, so only the times of day
        ' are subtracted.
        Dim vDate As Date = Von.ToShortTimeString
        Dim bDate As Date = Bis.ToShortTimeString
        Dim wVon As Date = UtilDate.NZ("00:00")
        Dim wBis As Date = UtilDate.NZ("23:59")

        Dim gesAz As Double

        ' An end of 00:00 is read as midnight after the start: 23:59 plus one minute. Example:
        ' 20:00 to 00:00 is 240 minutes, which is 4 hours before the pause.
        If bDate.TimeOfDay = wVon.TimeOfDay Then
            gesAz = Math.Round(((wBis.Subtract(vDate).TotalMinutes + 1) / 60), 2)
        Else
            gesAz = Math.Round(bDate.Subtract(vDate).TotalMinutes / 60, 2)
        End If

        ' The pause is in hours and is subtracted after rounding; the result is rounded again to
        ' two decimals.
        GetStundenByTime = Math.Round(gesAz - UtilDouble.NZ(Pause), 2)

    End Function

    Public Shared Function GetMonteurnummerByKollonenid(ByVal intkolonneID As Integer)

        ' Returns one member of group 4 from the team as an Object; with no ORDER BY, which member
        ' that is is left to the database, and an empty team yields whatever GetOneValue returns
        ' for no row.
        Return ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 FID_AdressNr FROM Kolonnen_Zusammenstellung WHERE FID_AdressGrp = 4 AND FID_KolonneID = " & intkolonneID)
    End Function

    Private Shared Function fktTimeToDec(ByVal strTime As String, Optional ByVal intMidNigth As Integer = 0) As Double
        Dim inputMin As Double
        If strTime = "" Then
            inputMin = 0
        Else
            ' An empty string counts as 0 minutes; otherwise the value is the minutes since
            ' midnight. Example: "07:30" gives 450 minutes.
            inputMin = DateDiff(DateInterval.Minute, CDate("00:00"), CDate(strTime))
        End If

        Dim StdInZahl As Double
        Dim MinInDezimal As Double


        StdInZahl = Int(inputMin / 60)
        MinInDezimal = inputMin / 60 - StdInZahl

        ' Hours plus the fractional part equals minutes divided by 60, so 450 minutes gives 7.5.
        ' The four-decimal text is converted back to Double on return.
        fktTimeToDec = Format((StdInZahl + MinInDezimal), "0.0000")


        ' With intMidNigth = 24, a time of 00:00 or an empty string means the end of the day, so
        ' 24 is returned instead of 0.
        If fktTimeToDec = 0 And intMidNigth = 24 Then
            fktTimeToDec = 24
        End If

    End Function

    Public Shared Function Zeitueberschneidung(ByVal _AdrNr As Integer, ByVal _Datum As Date, ByVal _Von As String, ByVal _Bis As String) As DataTable
        Dim returntable As DataTable

        Dim Nextday As Integer
        If fktTimeToDec(_Bis, 24) < 24 Then
            'Buchung am selben Tag
            Nextday = 1
        Else
            'Buchung nur bis 24:00Uhr
            Nextday = 0
        End If
        Dim command As New SqlCommand
        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        ' The overlap check runs in the stored procedure ZeitErf_ZeitUeberschneidung, which gets
        ' the times as the strings passed in, plus the date and the address number.
        command.CommandText = "ZeitErf_ZeitUeberschneidung"
        command.CommandType = CommandType.StoredProcedure

        command.Parameters.AddWithValue("@Von", _Von)
        command.Parameters.AddWithValue("@Bis", _Bis)
        command.Parameters.AddWithValue("@Datum", _Datum)
        command.Parameters.AddWithValue("@Adrnr", _AdrNr)

        returntable = ZeitErfConnect.SqlConnector.GetData(command)

        Return returntable


    End Function

    Public Shared Function getLohnkosten(ByVal MNr As Integer) As Double
        ' Reads LohnkostenProStunde for the fitter in group 4; a missing or NULL value becomes the
        ' NZ default.
        getLohnkosten = UtilDouble.NZ(ZeitErfConnect.SqlConnector.DLookUp("LohnkostenProStunde", "Adressen", "Nummer=" & MNr & " AND Gruppe = 4"))
    End Function

    Public Shared Sub addTempLog(ByVal Beschreibung As String, ByVal Wichtigkeit As Wichtigkeit, Optional ByVal useOwnCon As Boolean = False)

        ' The "TEMP: " prefix is the pattern that deleteOldLogs matches, so only entries written
        ' here are purged by it.
        ProgLog.Anlegen(EvrovanModul.ZeitErf, "TEMP: " & Beschreibung, Wichtigkeit, useOwnCon)

    End Sub

    Public Shared Sub deleteOldLogs(ByVal ÄlterAlsTage As Integer)

        Dim cmd As New SqlCommand

        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        ' Only this module's TEMP entries that are older than the cutoff are deleted; other log
        ' entries stay.
        cmd.CommandText = "DELETE FROM System_ProgLog WHERE Modul=@Modul AND Datum < DATEADD(day, @AelterAlsTage, GETDATE()) AND Beschreibung like 'TEMP: %'"
        ' The module name is cut to 25 characters so it equals the value stored in the Modul
        ' column.
        cmd.Parameters.AddWithValue("@Modul", UtilString.NZLeft(EvrovanModul.ZeitErf.ToString, 25))
        ' The day count is negated for DATEADD; for example, 30 gives a cutoff 30 days before now.
        cmd.Parameters.AddWithValue("@AelterAlsTage", ÄlterAlsTage * -1)

        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>Kind of a booking (ZF_Personal_Zeiten.ZeitErfSonderTypen).</summary>
    Public Enum ZeitErfSonderTypen
        Normal = 0
        Auslöse = 1
        Zeitausgleich = 2
        ÜberstundenBezahlt = 3
        Ausstattung = 4
    End Enum

    ''' <summary>Kind of a time the web service hands in; picks the cost centre and wage type.</summary>
    Public Enum Webservicezeiten
        ''' <summary>
        ''' This is the default of InsertMobileZeit and selects the ZF_Sonsigezeit_KST and
        ''' ZF_Sonsigezeit_Lohnart settings.
        ''' </summary>
        Undefiniert = 0
        Anfahrtszeit = 1
        Arbeitszeit = 2
    End Enum

End Class
