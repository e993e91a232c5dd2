' Computes one employee's figures for the month picked in the form's grids and stores them in the
' form's zv fields. BWLoadMonatsZahlen_DoWork runs on a background worker. It works out target and
' actual hours, overtime weighted by category multipliers, leave, sick time, time off in lieu and
' the resulting time-account balance, then weekend and holiday hours from a stored procedure fed
' through temporary tables. It checks CancellationPending between steps and sets e.Cancel whenever
' a lookup fails or a cancel is requested. The Finally block always resets the cursor and drops
' the three temporary tables.
#Region " Imports "

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports System.Data
Imports System.Data.SqlClient

#End Region

Partial Public Class Monatsabschluss
    Inherits EvrovanForm


#Region " Background- Worker "


    ''' <summary>
    ''' Runs on the worker thread, so anything that touches controls goes through Me.Invoke. Results
    ''' go into the zv fields rather than into controls. Every early Exit Sub still passes through
    ''' the Finally block.
    ''' </summary>
    Private Sub BWLoadMonatsZahlen_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadMonatsZahlen.DoWork

        ' Any exception not caught by the inner holiday block lands in the outer Catch, which
        ' shows the message and stack trace. This includes having no employee row selected at
        ' SelectedRows(0).
        Try

            ' Clears the form fields on the UI thread before any new value is worked out.
            Me.Invoke(New DelFelderLoeschen(AddressOf FelderLoeschen))

            ' Bearbeitung abgebrochen ?
            If BWLoadMonatsZahlen.CancellationPending Then

                e.Cancel = True
                Exit Sub

            End If

            ' Mitarbeiter is the key that every later query and helper call uses.
            Mitarbeiter = dgvMitarbeiter.SelectedRows(0).Cells("Nummer").Value

            ' Shows the wait cursor; the Finally block resets it on every exit path.
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Bearbeitung abgebrochen ?
            If BWLoadMonatsZahlen.CancellationPending Then

                e.Cancel = True
                Exit Sub

            End If

            ' Durchschnittliche Wochenarbeitszeit eines Mitarbeiters feststellen

            AvgWAZ = ZeitErfAllgemein.GetAvgWochenAZ(Mitarbeiter)

            ' GetAvgWochenAZ returns -1 when it fails, and the worker then stops as cancelled.
            ' AvgWAZ is not used again in this method.
            If AvgWAZ = -1 Then

                e.Cancel = True
                Exit Sub

            End If


            If dgvDatum.SelectedRows.Count > 0 Then

                ' Month Id 1 stands for January, and the form is told on the UI thread whether
                ' that month is selected.
                If dgvDatum.SelectedRows(0).Cells("Id").Value = 1 Then

                    Me.Invoke(New DelMonatJanuarOrNot(AddressOf MonatJanuarOrNot), True)

                Else

                    Me.Invoke(New DelMonatJanuarOrNot(AddressOf MonatJanuarOrNot), False)

                End If

            Else

                e.Cancel = True
                Exit Sub

            End If

            ' The month Id doubles as the calendar month number (1 to 12) for the date range and
            ' the holiday filters below.
            Monat = CType(dgvDatum.SelectedRows(0).Cells("Id").Value, Integer)

            Dim sDatum As String = String.Format("{0}-{1}-01T00:00:00-0:00", UtilString.NZ(CType(NUDJahr.DateTime, DateTime).Year), Monat)
            ' dtmZK_Datum_Min is the first day of the selected month in the year from NUDJahr.
            dtmZK_Datum_Min = DateTime.Parse(sDatum)

            ' Adding one month and then subtracting one day gives the last day of the month. For
            ' month 4 the range ends on day 30, and for month 2 it ends on day 28 or 29.
            dtmZK_Datum_Max = CType(dtmZK_Datum_Min, DateTime).Date.AddMonths(1)
            dtmZK_Datum_Max = CType(dtmZK_Datum_Max, DateTime).Date.AddDays(-1)

            ' Builds a "MM/yyyy" label by padding one-digit months with a leading zero, so month 3
            ' becomes "03/" followed by the year.
            Dim month As String = CType(dtmZK_Datum_Min, DateTime).Month.ToString
            If month.Length = 1 Then

                month = "0" & month

            End If
            month = month & "/" & CType(dtmZK_Datum_Min, DateTime).Year.ToString

            ' Bearbeitung abgebrochen ?
            If BWLoadMonatsZahlen.CancellationPending Then

                e.Cancel = True
                Exit Sub

            End If

            Dim bZAuszahlen As Boolean

            If Vorgabe.GetVorgabewert("chkZAzuLS", 0) Then

                bZAuszahlen = True

                Me.Invoke(New DelZAzuLSVisible(AddressOf ZAzuLSVisible), True)

            Else

                bZAuszahlen = False

                Me.Invoke(New DelZAzuLSVisible(AddressOf ZAzuLSVisible), True)

            End If

            Dim bBuchstaben As Boolean

            ' The option chkBezZuLS is passed to every getÜStunden call as bBuchstaben.
            If Vorgabe.GetVorgabewert("chkBezZuLS", 0) Then

                bBuchstaben = True

            Else

                bBuchstaben = False

            End If

            ' Arbeitszeitmodell überprüfen, um festzustellen, welche Kalenderwoche die erste ist
            If Zeiterfassung.getArbeitszeitmodell(Mitarbeiter, dtmZK_Datum_Min) = -99 Then

                ' getArbeitszeitmodell returns -99 when no working-time model applies on the first
                ' of the month, and the worker then cancels. Any other return value is ignored
                ' here.
                e.Cancel = True
                Exit Sub

            End If

            ' Bearbeitung abgebrochen ?
            If BWLoadMonatsZahlen.CancellationPending Then

                e.Cancel = True
                Exit Sub

            End If

            ' Vormonat ermitteln

            Me.Vormonat = CStr(IIf(IIf(Me.Monat <= 10, "0" & CStr(Me.Monat - 1), Me.Monat - 1) = "00", "12", IIf(Me.Monat <= 10, "0" & CStr(Me.Monat - 1), Me.Monat - 1)) & "/" & IIf(Me.Monat = 1, Int32.Parse(CStr(CType(Me.NUDJahr.DateTime, DateTime).Year)) - 1, CType(Me.NUDJahr.DateTime, DateTime).Year))

            ' ========================================================================================================
            '
            ' SollAZ und IstAZ berechnen
            '
            ' ========================================================================================================

            Dim SollAZVonHR As New DataTable
            ' SollAZ starts at 0 and adds up the per-day rows; IstAZ is filled by the Menge sum
            ' after the ÜKat update.
            Dim SollAZ, IstAZ As Double

            SollAZVonHR = ZeitErfSollIstClass.getSollAZ(Mitarbeiter, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date)

            Dim strHR_SollStunden As Double = UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT MonatsSollAZ FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & Mitarbeiter), -1)


            If SollAZVonHR IsNot Nothing Then

                For Each drow As DataRow In SollAZVonHR.Rows

                    ' A missing SollAZ counts as 0 in the sum.
                    SollAZ += UtilDouble.NZ(drow.Item("SollAZ").ToString, 0)

                    ' Bearbeitung abgebrochen ?
                    If BWLoadMonatsZahlen.CancellationPending Then

                        e.Cancel = True
                        Exit Sub

                    End If

                Next

            End If


            ' Moves the month's bookings whose ÜKat is NULL, negative or above 6 into category 0.
            ' This must run before the IstAZ sum, which counts only ÜKat = 0 rows without ZA,
            ' Krank, Urlaub or ÜStdBezahlt flags. Without it those rows would be left out of
            ' IstAZ. The update writes to the database.
            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZF_Personal_Zeiten SET ÜKat = 0 WHERE AdrNummer = " & Mitarbeiter & " AND BuchungsDatum >= '" & dtmZK_Datum_Min.Date & "' AND BuchungsDatum <= '" & dtmZK_Datum_Max.Date & "' AND (ÜKat < 0 Or ÜKat Is NULL Or ÜKat > 6)")

            ' Bearbeitungsnachweise lesen
            IstAZ = UtilDouble.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Sum(Menge) FROM ZF_Personal_Zeiten WHERE AdrNummer = " & Mitarbeiter & " And BuchungsDatum >= '" & dtmZK_Datum_Min.Date & "' AND BuchungsDatum <= '" & dtmZK_Datum_Max.Date & "' AND ÜKat = 0 AND ZA = 0 AND Krank = 0 AND Urlaub = 0 AND ÜStdBezahlt = 0"))

            ' A stored monthly target replaces the daily sum. For example, days summing to 168
            ' with a stored 160 give 160, while a stored NULL (-1) keeps 168.
            If strHR_SollStunden >= 0 Then

                SollAZ = strHR_SollStunden

            End If

            zvTxtSollAZ = UtilString.NZ(SollAZ)

            ' Fetches overtime hours for each category from 1 to 6.
            zvTxtÜ1 = getÜStunden(Mitarbeiter, 1, bBuchstaben)
            zvTxtÜ2 = getÜStunden(Mitarbeiter, 2, bBuchstaben)
            zvTxtÜ3 = getÜStunden(Mitarbeiter, 3, bBuchstaben)
            zvTxtÜ4 = getÜStunden(Mitarbeiter, 4, bBuchstaben)
            zvTxtÜ5 = getÜStunden(Mitarbeiter, 5, bBuchstaben)
            zvTxtÜ6 = getÜStunden(Mitarbeiter, 6, bBuchstaben)


            ' Unless the option chkÜStdOhneMulti is set, the labels show real multipliers;
            ' otherwise every category is weighted by "1,00".
            If Not Vorgabe.GetVorgabewert("chkÜStdOhneMulti") Then

                ' Averages Multi over the month's category-0 bookings; isnull turns a NULL result
                ' into 0.
                Dim strSQLAvgNormalMulti As String = "SELECT isnull((SUM(Multi) / (COUNT(Multi))),0)" & _
                    " FROM ZF_Personal_Zeiten" & _
                    " WHERE ÜKat = 0 And AdrNummer = " & Mitarbeiter & " And BuchungsDatum >= Convert(Date,'" & dtmZK_Datum_Min.Date & "')" & _
                    " AND BuchungsDatum <= CONVERT(date,'" & dtmZK_Datum_Max & "')"

                Dim AvgNormalMulti As Double = UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(strSQLAvgNormalMulti))

                ' The normal-hours label shows the average only when it is above 1. For example,
                ' an average of 1.25 shows "Normalstunden = 1.25" in the current culture's number
                ' format.
                If AvgNormalMulti > 1 Then

                    zvLblNormal = "Normalstunden = " & AvgNormalMulti.ToString("N2")

                Else

                    zvLblNormal = "Normalstunden"

                End If

                ' getMulti is called with 2 to 7 for categories Ü1 to Ü6, one higher than the
                ' category number given to getÜStunden.
                zvLblÜ1 = getMulti(Mitarbeiter, 2)
                zvLblÜ2 = getMulti(Mitarbeiter, 3)
                zvLblÜ3 = getMulti(Mitarbeiter, 4)
                zvLblÜ4 = getMulti(Mitarbeiter, 5)
                zvLblÜ5 = getMulti(Mitarbeiter, 6)
                zvLblÜ6 = getMulti(Mitarbeiter, 7)

            Else

                zvLblNormal = "Normalstunden"

                zvLblÜ1 = "1,00"

                zvLblÜ2 = "1,00"

                zvLblÜ3 = "1,00"

                zvLblÜ4 = "1,00"

                zvLblÜ5 = "1,00"

                zvLblÜ6 = "1,00"


            End If

            ' Weighted overtime is hours times multiplier. For example, 4 hours at a multiplier of
            ' 1,25 gives 5.
            zvÜ1StMulti = UtilDouble.NZ(zvTxtÜ1) * UtilDouble.NZ(zvLblÜ1)
            zvÜ2StMulti = UtilDouble.NZ(zvTxtÜ2) * UtilDouble.NZ(zvLblÜ2)
            zvÜ3StMulti = UtilDouble.NZ(zvTxtÜ3) * UtilDouble.NZ(zvLblÜ3)
            zvÜ4StMulti = UtilDouble.NZ(zvTxtÜ4) * UtilDouble.NZ(zvLblÜ4)
            zvÜ5StMulti = UtilDouble.NZ(zvTxtÜ5) * UtilDouble.NZ(zvLblÜ5)
            zvÜ6StMulti = UtilDouble.NZ(zvTxtÜ6) * UtilDouble.NZ(zvLblÜ6)

            ' Total weighted overtime is the sum of all six categories.
            zvTxtÜberstunden = UtilDouble.NZ(zvÜ1StMulti) + UtilDouble.NZ(zvÜ2StMulti) + _
                                UtilDouble.NZ(zvÜ3StMulti) + UtilDouble.NZ(zvÜ4StMulti) + _
                                UtilDouble.NZ(zvÜ5StMulti) + UtilDouble.NZ(zvÜ6StMulti)

            zvTxtIstAZ = CDbl(UtilString.NZ(IstAZ)) + UtilDouble.Convert(zvTxtÜberstunden)
            zvTxtNormalstunden = UtilDouble.NZ(zvTxtIstAZ) - UtilDouble.NZ(zvTxtÜberstunden)

            ' ========================================================================================================
            '
            ' Urlaub, Krank, Zeitausgleich
            '
            ' ========================================================================================================

            zvTxtUrlaub = getUrlaub(Mitarbeiter)
            zvTxtKrank = getKrank(Mitarbeiter)


            If bZAuszahlen Then

                ' zvTxtZeitAusgleich is filled only when chkZAzuLS is set; zvTxtZeitAusgleich2 is
                ' always filled and is what the balance subtracts.
                zvTxtZeitAusgleich = getZAusgleich(Mitarbeiter)

            End If

            zvTxtZeitAusgleich2 = getZAusgleich(Mitarbeiter)

            zvTxtAuszuZahlÜbStunden = getAuszuZahlendeÜStunden(Mitarbeiter)

            zvTxtLeistungsstunden = UtilDouble.NZ(zvTxtIstAZ) + UtilDouble.NZ(zvTxtUrlaub) + UtilDouble.NZ(zvTxtKrank)

            If bZAuszahlen Then

                zvTxtLeistungsstunden = UtilDouble.NZ(zvTxtLeistungsstunden) + UtilDouble.NZ(zvTxtZeitAusgleich)

            End If

            zvTxtLeistungsstunden2 = UtilDouble.NZ(zvTxtLeistungsstunden)
            zvtxtSollarbeitszeit2 = UtilDouble.NZ(zvTxtSollAZ)

            ' Time account = Leistungsstunden minus (target + overtime paid out + time off in
            ' lieu), with each term rounded to 2 decimals away from zero first. For example,
            ' 170.005 rounds to 170.01, and with a target of 160, payout 5 and time off 2 the
            ' balance is 3.01.
            zvTxtZeitKonto = Math.Round(UtilDouble.NZ(zvTxtLeistungsstunden2), 2, MidpointRounding.AwayFromZero) - (Math.Round(UtilDouble.NZ(zvTxtSollAZ), 2, MidpointRounding.AwayFromZero) + Math.Round(UtilDouble.NZ(zvTxtAuszuZahlÜbStunden), 2, MidpointRounding.AwayFromZero) + Math.Round(UtilDouble.NZ(zvTxtZeitAusgleich2), 2, MidpointRounding.AwayFromZero))

            '---------------------------------------------------------------------------------------------------------------------
            ' Bearbeitung abgebrochen ?
            If BWLoadMonatsZahlen.CancellationPending Then

                e.Cancel = True
                Exit Sub

            End If

            '---------------------------------------------------------------------------------------------------------------------
            ' Ermittelung sonstiger Bearbeitungsnachweise ( Krank, Urlaub, Feiertag, ZA, Sonntag, Samstag etc.
            Try


                ' Holiday dates come from the holiday calculator for the year in NUDJahr. The
                ' inner Catch is empty, so a failure anywhere in this section leaves the weekend
                ' and holiday fields as they are and the worker goes on to the Finally block.
                Dim objFeiertage As New Feiertag(UtilDate.NZ("01.01." & CStr(CType(Me.NUDJahr.DateTime, DateTime).Year)))
                Dim sqlCmd As New SqlCommand
                ' Collects holiday names and date strings for the selected month. The keys are
                ' unique and each holiday is added at most once.
                Dim Feiertage As New Dictionary(Of String, String)

                sqlCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.CommandText = "ZeitErf_GetGebSamSonFeiertage"

                sqlCmd.Parameters.AddWithValue("@Monteur", Mitarbeiter)


                'Tabelle Feiertage füllen
                Dim colPTable As New Dictionary(Of String, String)
                ' Each temporary table has a single datetime column named Datum.
                colPTable.Add("Datum", "datetime")


                ' The table is created and then emptied, so rows left from an earlier run cannot
                ' be counted twice.
                ZeitErfConnect.CreateTempTable("TmpFeiertage", colPTable)
                ZeitErfConnect.ClearTempTable("TmpFeiertage")

                ' The fixed holidays are included whenever they fall in the selected month.
                If CType(objFeiertage.dtmNeujahr, Date).Month = Me.Monat Then Feiertage.Add("Neujahr", CStr(objFeiertage.dtmNeujahr))
                If CType(objFeiertage.dtmKarfreitag, Date).Month = Me.Monat Then Feiertage.Add("Karfreitag", CStr(objFeiertage.dtmKarfreitag))
                If CType(objFeiertage.dtmOstermontag, Date).Month = Me.Monat Then Feiertage.Add("Ostermontag", CStr(objFeiertage.dtmOstermontag))

                If CType(objFeiertage.dtmMaifeiertag, Date).Month = Me.Monat Then Feiertage.Add("Maifeiertag", CStr(objFeiertage.dtmMaifeiertag))

                If CType(objFeiertage.dtmChrHimmelfahrt, Date).Month = Me.Monat Then Feiertage.Add("ChristiHimmelfahrt", CStr(objFeiertage.dtmChrHimmelfahrt))
                If CType(objFeiertage.dtmPfingstmontag, Date).Month = Me.Monat Then Feiertage.Add("Pfingstmontag", CStr(objFeiertage.dtmPfingstmontag))
                If CType(objFeiertage.dtmTagDtEinheit, Date).Month = Me.Monat Then Feiertage.Add("TagdDtEinheit", CStr(objFeiertage.dtmTagDtEinheit))

                If CType(objFeiertage.dtm1Weihnachtstag, Date).Month = Me.Monat Then Feiertage.Add("1Weihnachtstag", CStr(objFeiertage.dtm1Weihnachtstag))
                If CType(objFeiertage.dtm2Weihnachtstag, Date).Month = Me.Monat Then Feiertage.Add("2Weihnachtstag", CStr(objFeiertage.dtm2Weihnachtstag))


                ' Bei den folgenden Feiertagen, gibt es Bundesländer, in denen sind sie gesetzliche Feiertage. In anderen wieder nicht, darum werden diese Feiertage
                ' auf Wunsch berücksichtigt
                If VorgabeBool.GetVorgabewert("chkHl3Könige") Then If CType(objFeiertage.dtmHl3Könige, Date).Month = Me.Monat Then Feiertage.Add("HlDreiKoenige", CStr(objFeiertage.dtmHl3Könige))
                ' Regional holidays are included only when their option flag is set and they fall
                ' in the selected month.
                If VorgabeBool.GetVorgabewert("chkRosenmontag") Then If CType(objFeiertage.dtmRosenmontag, Date).Month = Me.Monat Then Feiertage.Add("Rosenmontag", CStr(objFeiertage.dtmRosenmontag))
                If VorgabeBool.GetVorgabewert("chkFaschingsdienstag") Then If CType(objFeiertage.dtmFaschingsdienstag, Date).Month = Me.Monat Then Feiertage.Add("Faschingsdienstag", CStr(objFeiertage.dtmFaschingsdienstag))
                If VorgabeBool.GetVorgabewert("chkFronleichnam") Then If CType(objFeiertage.dtmFronleichnam, Date).Month = Me.Monat Then Feiertage.Add("Fronleichnam", CStr(objFeiertage.dtmFronleichnam))
                If VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt") Then If CType(objFeiertage.dtmMariaHimmelfahrt, Date).Month = Me.Monat Then Feiertage.Add("MariaHimmelfahrt", CStr(objFeiertage.dtmMariaHimmelfahrt))
                If VorgabeBool.GetVorgabewert("chkWeltkindertag") Then If CType(objFeiertage.dtmWeltkindertag, Date).Month = Me.Monat Then Feiertage.Add("Weltkindertag", CStr(objFeiertage.dtmWeltkindertag))

                If VorgabeBool.GetVorgabewert("chkReformationstag") Then If CType(objFeiertage.dtmReformationstag, Date).Month = Me.Monat Then Feiertage.Add("Reformationstag", CStr(objFeiertage.dtmReformationstag))
                If VorgabeBool.GetVorgabewert("chkAllerheiligen") Then If CType(objFeiertage.dtmAllerheiligen, Date).Month = Me.Monat Then Feiertage.Add("Allerheiligen", CStr(objFeiertage.dtmAllerheiligen))
                If VorgabeBool.GetVorgabewert("chkBußUndBettag") Then If CType(objFeiertage.dtmBußUndBettag, Date).Month = Me.Monat Then Feiertage.Add("BußUndBettag", CStr(objFeiertage.dtmBußUndBettag))

                If VorgabeBool.GetVorgabewert("chkHeiligabend") Then If CType(objFeiertage.dtmHeiligabend, Date).Month = Me.Monat Then Feiertage.Add("Heiligabend", CStr(objFeiertage.dtmHeiligabend))
                If VorgabeBool.GetVorgabewert("chkSylvester") Then If CType(objFeiertage.dtmSylvester, Date).Month = Me.Monat Then Feiertage.Add("Sylvester", CStr(objFeiertage.dtmSylvester))

                ' Writes each holiday date into the temporary table, checking for cancellation
                ' after each insert.
                For Each feiertag As KeyValuePair(Of String, String) In Feiertage

                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpFeiertage (Datum) VALUES (CONVERT(datetime,'" & feiertag.Value & "'))")

                    ' Bearbeitung abgebrochen ?
                    If BWLoadMonatsZahlen.CancellationPending Then

                        e.Cancel = True
                        Exit Sub

                    End If
                Next

                colPTable.Clear()
                colPTable.Add("Datum", "datetime")

                ' Fills the Saturday table with every Saturday of the selected month.
                ZeitErfConnect.CreateTempTable("TmpSamstage", colPTable)
                ZeitErfConnect.ClearTempTable("TmpSamstage")


                For Each Samstag As Date In EvrovanCalendar.getAllSaturdaysOfMonth(UtilDate.NZ("01." & Me.Monat & "." & CType(NUDJahr.DateTime, DateTime).Year))
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpSamstage (Datum) VALUES (CONVERT(datetime,'" & Samstag & "'))")

                    ' Bearbeitung abgebrochen ?
                    If BWLoadMonatsZahlen.CancellationPending Then

                        e.Cancel = True
                        Exit Sub

                    End If
                Next

                colPTable.Clear()
                colPTable.Add("Datum", "datetime")

                ' Fills the Sunday table with every Sunday of the selected month.
                ZeitErfConnect.CreateTempTable("TmpSonntage", colPTable)
                ZeitErfConnect.ClearTempTable("TmpSonntage")

                For Each Sonntag As Date In EvrovanCalendar.getAllSundaysOfMonth(UtilDate.NZ("01." & Me.Monat & "." & CType(NUDJahr.DateTime, DateTime).Year))
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpSonntage (Datum) VALUES (CONVERT(datetime,'" & Sonntag & "'))")
                    ' Bearbeitung abgebrochen ?
                    If BWLoadMonatsZahlen.CancellationPending Then

                        e.Cancel = True
                        Exit Sub

                    End If
                Next


                ' Bearbeitung abgebrochen ?
                If BWLoadMonatsZahlen.CancellationPending Then

                    e.Cancel = True
                    Exit Sub

                End If

                ' The stored procedure runs only after all three temporary tables are filled; they
                ' are dropped afterwards.
                Dim tblSamSon As DataTable = ZeitErfConnect.SqlConnector.GetData(sqlCmd)

                For Each drow As DataRow In tblSamSon.Rows
                    ' Each result row carries a Tag and a Stunden value. Only "Feiertage",
                    ' "Samstage" and "Sonntage" are used, and a later row with the same Tag
                    ' overwrites an earlier one.
                    Select Case drow.Item("Tag")


                        Case "Feiertage"

                            zvTxtFeiertag = UtilDouble.NZ(drow.Item("Stunden"))


                        Case "Samstage"

                            zvTxtSamstag = UtilDouble.NZ(drow.Item("Stunden"))


                        Case "Sonntage"

                            zvTxtSonntag = UtilDouble.NZ(drow.Item("Stunden"))

                    End Select

                    ' Bearbeitung abgebrochen ?
                    If BWLoadMonatsZahlen.CancellationPending Then

                        e.Cancel = True
                        Exit Sub

                    End If
                Next

                'Prüfen und ggf. aus gesamten Feiertagsstunden die bereits enthaltenen ZeitAusgleich-Feiertage abziehen

                If UtilBool.NZ(ZeitErfConnect.SqlConnector.GetOneValue("Select FeiertageBezahlen FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & Mitarbeiter)) = True AndAlso VorgabeBool.GetVorgabewert("ZFFeirTBezStdvonGesamtFeirTAbziehen", True) = True Then

                    Dim FeiertagStunden As Double = 0
                    ' Picks the calculator's holidays that fall in the same month as the range
                    ' start.
                    Dim ZFFTArbeitsfrei As List(Of FeiertagItem) = objFeiertage.FeiertageCol.Where(Function(x) x.Datum.Month = dtmZK_Datum_Min.Month).ToList


                    ' For each target-hours day that matches a holiday marked IsArbeitsfrei, that
                    ' day's SollAZ is added to the deduction. If SollAZVonHR is Nothing, the
                    ' exception goes to the empty inner Catch.
                    For Each drow As DataRow In SollAZVonHR.Rows
                        Dim strBuchtStunden As Date = CDate(drow.Item("Datum"))

                        Dim FTArbeitsfrei As FeiertagItem = ZFFTArbeitsfrei.Where(Function(x) x.Datum = strBuchtStunden).FirstOrDefault

                        If FTArbeitsfrei IsNot Nothing AndAlso FTArbeitsfrei.IsArbeitsfrei = True Then
                            FeiertagStunden += UtilDouble.Convert(drow.Item("SollAZ"))
                        End If

                    Next

                    ' For example, 16 holiday hours minus one day-off holiday with a SollAZ of 8
                    ' leaves 8.
                    zvTxtFeiertag -= FeiertagStunden

                End If


                ' Drops the temporary tables on the normal path; the Finally block drops them
                ' again.
                ZeitErfConnect.DropTempTable("TmpFeiertage")
                ZeitErfConnect.DropTempTable("TmpSamstage")
                ZeitErfConnect.DropTempTable("TmpSonntage")

            Catch ex As Exception

            End Try

        Catch ex As Exception

            MsgBox(ex.Message & vbCrLf & ex.StackTrace)

        Finally

            ' Restores the default cursor on every exit path.
            Cursor.Current = Nothing

            ' Temporäre Tabelle löschen
            ZeitErfConnect.DropTempTable("TmpFeiertage")
            ' Repeats the drops so the tables are also removed after a cancel or an exception.
            ZeitErfConnect.DropTempTable("TmpSamstage")
            ZeitErfConnect.DropTempTable("TmpSonntage")

            ' Passes the worker's argument through unchanged as the result for the completion
            ' handler.
            e.Result = e.Argument

        End Try

    End Sub


#End Region

End Class
