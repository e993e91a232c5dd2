' Works out one employee's month closing. Query helpers sum hours or count booking days from
' ZF_Personal_Zeiten between dtmZK_Datum_Min and dtmZK_Datum_Max, or add up yearly values from
' ZF_Personal_SollArbeitszeiten. They return Double or "N2" text for the form's fields. The form
' lists group-4 addresses and the twelve months, and a click on either starts BWLoadMonatsZahlen
' unless a load is already running. Typed corrections recompute the leave and overtime balances
' from the shown fields, and Abschliessen replaces the stored closing of that employee and month
' with those balances. Every query reads the month range fields, so they must be set before any
' helper runs.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Partial Public Class Monatsabschluss
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Monatswerte aus den Buchungen"
    ' All sums read the employee's bookings (ZF_Personal_Zeiten, address group 4) of the month
    ' being closed, dtmZK_Datum_Min to dtmZK_Datum_Max.

    Private Function SummeMenge(ByVal AdrNr As Integer, ByVal Bedingung As String, Optional ByVal Von As Date = Nothing) As Double
        ' Bedingung is appended to the WHERE clause as SQL text, so callers pass a whole condition
        ' such as "Urlaub = 1". The employee and the date bounds go in as parameters.
        Dim cmd As SqlClient.SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT Sum(Menge) FROM ZF_Personal_Zeiten WHERE AdrNummer = @AdrNr AND BuchungsDatum >= @Von AND BuchungsDatum <= @Bis AND " & Bedingung
        cmd.Parameters.AddWithValue("@AdrNr", AdrNr)
        ' A Von left at its default (Date Nothing) starts the range at the month's first day.
        ' getUrlaubRest passes 1 January so the sum starts at the beginning of the year.
        cmd.Parameters.AddWithValue("@Von", If(Von = Nothing, dtmZK_Datum_Min.Date, Von))
        cmd.Parameters.AddWithValue("@Bis", dtmZK_Datum_Max.Date)
        ' Sum returns NULL when no booking matches, and that result goes through UtilDouble.NZ.
        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(cmd))
    End Function

    Private Function AnzahlTage(ByVal AdrNr As Integer, ByVal Bedingung As String) As Double
        Dim cmd As SqlClient.SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand
        ' Counts distinct booking dates, so several bookings on one day are one day: three leave
        ' bookings spread over two dates give 2.
        cmd.CommandText = "SELECT Count(DISTINCT BuchungsDatum) FROM ZF_Personal_Zeiten WHERE AdrNummer = @AdrNr AND BuchungsDatum >= @Von AND BuchungsDatum <= @Bis AND " & Bedingung
        cmd.Parameters.AddWithValue("@AdrNr", AdrNr)
        cmd.Parameters.AddWithValue("@Von", dtmZK_Datum_Min.Date)
        cmd.Parameters.AddWithValue("@Bis", dtmZK_Datum_Max.Date)
        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(cmd))
    End Function

    ''' <summary>Overtime hours of category kat; with bBezahlt only those not yet paid out.</summary>
    Private Function getÜStunden(ByVal AdrNr As Integer, ByVal kat As Integer, ByVal bBezahlt As Boolean) As String
        ' With bBezahlt the condition becomes, for example, "ÜKat = 2 AND ÜStdBezahlt = 0";
        ' without it only the category filters.
        Return SummeMenge(AdrNr, "ÜKat = " & kat & If(bBezahlt, " AND ÜStdBezahlt = 0", "")).ToString("N2")
    End Function

    ''' <summary>Average multiplier of the overtime category index - 1 (1,00 when none was booked).</summary>
    Private Function getMulti(ByVal AdrNr As Integer, ByVal index As Integer) As String
        Dim cmd As SqlClient.SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT Avg(Multi) FROM ZF_Personal_Zeiten WHERE AdrNummer = @AdrNr AND BuchungsDatum >= @Von AND BuchungsDatum <= @Bis AND ÜKat = @Kat"
        cmd.Parameters.AddWithValue("@AdrNr", AdrNr)
        cmd.Parameters.AddWithValue("@Von", dtmZK_Datum_Min.Date)
        cmd.Parameters.AddWithValue("@Bis", dtmZK_Datum_Max.Date)
        ' The query's category is one below the index, so index 3 reads ÜKat = 2.
        cmd.Parameters.AddWithValue("@Kat", index - 1)
        Dim multi As Double = UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(cmd))
        ' A category with no bookings in the month, or an average of 0 or less, shows 1,00.
        Return If(multi > 0, multi, 1.0).ToString("N2")
    End Function

    Private Function getUrlaub(ByVal AdrNr As Integer) As String
        Return SummeMenge(AdrNr, "Urlaub = 1").ToString("N2")
    End Function

    Private Function getKrank(ByVal AdrNr As Integer) As String
        Return SummeMenge(AdrNr, "Krank = 1").ToString("N2")
    End Function

    Private Function getZAusgleich(ByVal AdrNr As Integer) As String
        Return SummeMenge(AdrNr, "ZA = 1").ToString("N2")
    End Function

    Private Function getAuszuZahlendeÜStunden(ByVal AdrNr As Integer) As String
        ' Sums the hours flagged ÜStdBezahlt = 1 in the month.
        Return SummeMenge(AdrNr, "ÜStdBezahlt = 1").ToString("N2")
    End Function

    Private Function getUrlaubTage(ByVal AdrNr As Integer) As Double
        Return AnzahlTage(AdrNr, "Urlaub = 1")
    End Function

    Private Function getKrankTage(ByVal AdrNr As Integer) As String
        ' Adds the unit to the formatted day count, so 3 days show as 3,00 Tage under German
        ' formatting.
        Return AnzahlTage(AdrNr, "Krank = 1").ToString("N2") & " Tage"
    End Function

    Private Function SollArbeitszeitWert(ByVal AdrNr As Integer, ByVal Feld As String) As Double
        Dim cmd As SqlClient.SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand
        ' Feld is placed into the SELECT as a column name. The callers here pass UrlaubNeu,
        ' uebertrag and ÜStdÜbertrag. The year comes from the month being closed, and Sum adds
        ' every row the employee has for that year.
        cmd.CommandText = "SELECT Sum(" & Feld & ") FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = @AdrNr AND Jahr = @Jahr"
        cmd.Parameters.AddWithValue("@AdrNr", AdrNr)
        cmd.Parameters.AddWithValue("@Jahr", dtmZK_Datum_Min.Year)
        Return UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue(cmd))
    End Function

    ''' <summary>The leave hours of the year (ZF_Personal_SollArbeitszeiten.UrlaubNeu).</summary>
    Private Function GetJahresUrlaub(ByVal AdrNr As Integer) As Double
        Return SollArbeitszeitWert(AdrNr, "UrlaubNeu")
    End Function

    ''' <summary>
    ''' Leave left before this month when the previous month was not closed: the carry-over of the
    ''' year, after January also the new leave, less the leave booked since the first of January.
    ''' </summary>
    Private Function getUrlaubRest(ByVal AdrNr As Integer) As Double
        Dim rest As Double = SollArbeitszeitWert(AdrNr, "uebertrag")
        ' In January only the carry-over counts. From February on, the year's new leave is added
        ' and the leave booked from 1 January up to the month's start is subtracted. For March: 40
        ' carry-over + 200 new − 56 booked in January and February = 184.
        If dtmZK_Datum_Min.Month > 1 Then
            ' SummeMenge still bounds the range by the month's end, so the extra "BuchungsDatum <"
            ' condition, written as yyyy-MM-dd text, cuts it off before the month being closed.
            rest += GetJahresUrlaub(AdrNr) - SummeMenge(AdrNr, "Urlaub = 1 AND BuchungsDatum < '" & dtmZK_Datum_Min.ToString("yyyy-MM-dd") & "'", New Date(dtmZK_Datum_Min.Year, 1, 1))
        End If
        Return rest
    End Function

    ''' <summary>Overtime carried into the year, used when the previous month was not closed.</summary>
    Private Function getÜStdVM(ByVal AdrNr As Integer) As Double
        Return SollArbeitszeitWert(AdrNr, "ÜStdÜbertrag")
    End Function
#End Region

#Region "Formular"
    Private Sub FelderLoeschen()
        ' Empties all computed month fields, so no value from an earlier employee or month stays
        ' visible.
        For Each txt In {txtSollAZ, txtÜ1, txtÜ2, txtÜ3, txtÜ4, txtÜberstunden, txtNormalstunden, txtIstAZ, txtUrlaub, txtKrank, txtZeitAusgleich,
                         txtLeistungsstunden, txtLeistungsstunden2, txtSollarbeitszeit2, txtZeitausgleich2, txtAuszuZahlÜbStunden, txtZeitKonto}
            txt.EvrovanText = ""
        Next
    End Sub

    ''' <summary>The year's new leave is only taken over in January.</summary>
    Private Sub MonatJanuarOrNot(ByVal wert As Boolean)
        lblUrlaubNeu.Visible = wert
    End Sub

    Private Sub UrlaubÜBerechnen(ByVal neu As Boolean)
        ' New leave balance = previous rest + new leave − leave taken this month + manual
        ' correction. Example: 184 + 0 − 16 + 8 = 176,00.
        txtUrlaubÜ.EvrovanText = (UtilDouble.NZ(txtUrlaubVM.Text) + UtilDouble.NZ(zvTxtUrlaubNeu) - UtilDouble.NZ(txtUrlaubAM.Text) + UtilDouble.NZ(txtUrlaubMan.Text)).ToString("N2")
        txtUrlaubÜ.FormatText()
    End Sub

    Private Sub UeStdÜBerechnen(ByVal neu As Boolean)
        ' New overtime balance = previous rest + this month's overtime − paid-out hours − time off
        ' taken + manual correction. Example: 10 + 6 − 4 − 2 + 0 = 10,00.
        txtÜStdNÜ.EvrovanText = (UtilDouble.NZ(txtÜStdVM.Text) + UtilDouble.NZ(txtÜStdAM.Text) - UtilDouble.NZ(txtBezÜStd.Text) -
                                 UtilDouble.NZ(txtgenZeitAG.Text) + UtilDouble.NZ(txtÜStdMan.Text)).ToString("N2")
        txtÜStdNÜ.FormatText()
    End Sub

    ''' <summary>Shows the leave left over in days when leave is kept in days.</summary>
    Private Sub TageErrechnen()
        ' The AvgWAZ > 0 check also keeps the division away from zero. Example: 176 hours / 8 =
        ' 22,00 Tage.
        If UrlaubTageweise AndAlso AvgWAZ > 0 Then lbUrlaubNÜ.Text = (UtilDouble.NZ(txtUrlaubÜ.Text) / AvgWAZ).ToString("N2") & " Tage"
    End Sub

    Private Sub LoadMitarbeiter()
        ' Only group-4 addresses are listed. SetMitarbeiter matches the employee against the
        ' Nummer column of this result.
        SqlReMA = ZeitErfConnect.SqlConnector.GetDataEdit("SELECT Nummer, Name1, Name2 FROM Adressen WHERE Gruppe = 4 ORDER BY Name1")
        BSMitarbeiter.DataSource = SqlReMA.DataTable
        dgvMitarbeiter.DataSource = BSMitarbeiter
        Dim dtMonate As New DataTable
        dtMonate.Columns.Add("Id", GetType(Integer)) : dtMonate.Columns.Add("Monat", GetType(String))
        ' Ids 1 to 12 carry the current culture's month names in month order. SetMitarbeiter
        ' relies on that order when it selects row Month − 1.
        For m = 1 To 12
            dtMonate.Rows.Add(m, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(m))
        Next
        BSDatum.DataSource = dtMonate
        dgvDatum.DataSource = BSDatum
    End Sub

    ''' <summary>Selects the employee chosen in the main window and the current month.</summary>
    Private Sub SetMitarbeiter()
        ' Without a main window the number is -1, and no row is selected unless an address has
        ' that number.
        Dim nr As Integer = If(frmZeiterfMain Is Nothing, -1, frmZeiterfMain.PersonalNr)
        For Each row As DataGridViewRow In dgvMitarbeiter.Rows
            If UtilInt.NZ(row.Cells("Nummer").Value) = nr Then row.Selected = True
        Next
        ' Selects the current month's row only if the month table has that many rows.
        If dgvDatum.Rows.Count >= Date.Today.Month Then dgvDatum.Rows(Date.Today.Month - 1).Selected = True
    End Sub

    ''' <summary>Works out the selected employee's month; Abgeschlossen recalculates a stored closing.</summary>
    Private Sub loadMonatsabschluss(ByVal Abgeschlossen As Boolean)
        ' Needs a selected employee and a selected month, and neither background worker may be
        ' busy. A click during a running load is ignored, not queued.
        If dgvMitarbeiter.SelectedRows.Count = 0 OrElse dgvDatum.SelectedRows.Count = 0 OrElse BWLoadMonatsZahlen.IsBusy OrElse BWLoadGesamtUebersicht.IsBusy Then Return
        ' Abgeschlossen reaches the worker as its DoWork argument.
        BWLoadMonatsZahlen.RunWorkerAsync(Abgeschlossen)
    End Sub

    Private Sub dgvMitarbeiter_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMitarbeiter.CellClick
        loadMonatsabschluss(False)
    End Sub

    Private Sub dgvDatum_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvDatum.MouseClick
        loadMonatsabschluss(False)
    End Sub

    Private Sub txtUrlaubMan_TextDurchEingabeGeaendert() Handles txtUrlaubMan.TextDurchEingabeGeaendert
        UrlaubÜBerechnen(False)
        TageErrechnen()
    End Sub

    Private Sub txtÜStdMan_TextDurchEingabeGeaendert() Handles txtÜStdMan.TextDurchEingabeGeaendert
        UeStdÜBerechnen(False)
    End Sub

    ''' <summary>A changed multiplier weighs its category's hours again and sums the overtime.</summary>
    Private Sub lbÜ_TextChanged(sender As Object, e As EventArgs) Handles lbÜ1.TextChanged, lbÜ2.TextChanged, lbÜ3.TextChanged, lbÜ4.TextChanged, lbÜ5.TextChanged, lbÜ6.TextChanged
        Dim summe As Double = 0
        ' Pairs each hours field with its multiplier label and its weighted field. Any label
        ' change recomputes all six: 5 h × 1,25 = 6,25 and 2 h × 1,50 = 3,00 give txtÜberstunden
        ' 9,25 when the other four are empty or zero.
        For Each k In {(txtÜ1, lbÜ1, Ü1StMulti), (txtÜ2, lbÜ2, Ü2StMulti), (txtÜ3, lbÜ3, Ü3StMulti), (txtÜ4, lbÜ4, Ü4StMulti), (txtÜ5, lbÜ5, Ü5StMulti), (txtÜ6, lbÜ6, Ü6StMulti)}
            Dim gewichtet As Double = UtilDouble.NZ(k.Item1.Text) * UtilDouble.NZ(k.Item2.Text)
            k.Item3.EvrovanText = gewichtet.ToString("N2")
            summe += gewichtet
        Next
        txtÜberstunden.EvrovanText = summe.ToString("N2")
    End Sub

    ''' <summary>Corrections typed in days become hours of the average working day.</summary>
    Private Sub txtUrlaubManTage_TextDurchEingabeGeaendert() Handles txtUrlaubManTage.TextDurchEingabeGeaendert
        ' Days times the average working day, so 2 days × 8 = 16,00 hours. The balance is then
        ' recomputed as if those hours had been typed.
        txtUrlaubMan.EvrovanText = (UtilDouble.NZ(txtUrlaubManTage.Text) * AvgWAZ).ToString("N2")
        txtUrlaubMan_TextDurchEingabeGeaendert()
    End Sub

    Private Sub txtUeStdManTage_TextDurchEingabeGeaendert() Handles txtUeStdManTage.TextDurchEingabeGeaendert
        ' Same conversion for overtime: 1,5 days × 8 = 12,00 hours, then the overtime balance is
        ' recomputed.
        txtÜStdMan.EvrovanText = (UtilDouble.NZ(txtUeStdManTage.Text) * AvgWAZ).ToString("N2")
        txtÜStdMan_TextDurchEingabeGeaendert()
    End Sub

    Private Sub btnAbschließen_Click(sender As Object, e As EventArgs) Handles btnAbschließen.Click
        Abschliessen()
    End Sub

    ''' <summary>
    ''' Stores the closing of the month (ZeitErf_Monatsabschluß): what is left of leave and overtime
    ''' and the sick hours so far, which the next month starts from.
    ''' </summary>
    Private Sub Abschliessen()
        ' Nothing is stored without a positive Mitarbeiter and a set month start.
        If Mitarbeiter <= 0 OrElse dtmZK_Datum_Min = Nothing Then Return
        ' The month key is two-digit month, a slash and the year, so March gives 03/ followed by
        ' the four-digit year.
        Dim strMonat As String = dtmZK_Datum_Min.ToString("MM") & "/" & dtmZK_Datum_Min.Year
        Dim cmd As SqlClient.SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand
        ' Deleting first keeps one closing row per employee and month. Closing a month again
        ' overwrites the earlier closing. Both statements run as one command.
        cmd.CommandText = "DELETE FROM ZeitErf_Monatsabschluß WHERE AdrNr = @AdrNr AND AdrGrp = 4 AND Monat = @Monat; " &
                          "INSERT INTO ZeitErf_Monatsabschluß (AdrNr, AdrGrp, Monat, UrlaubRest, KrankBisher, ÜStdRest) VALUES (@AdrNr, 4, @Monat, @UrlaubRest, @KrankBisher, @ÜStdRest)"
        cmd.Parameters.AddWithValue("@AdrNr", Mitarbeiter)
        cmd.Parameters.AddWithValue("@Monat", strMonat)
        cmd.Parameters.AddWithValue("@UrlaubRest", UtilDouble.NZ(txtUrlaubÜ.Text))
        cmd.Parameters.AddWithValue("@KrankBisher", UtilDouble.NZ(txtKrankÜ.Text))
        cmd.Parameters.AddWithValue("@ÜStdRest", UtilDouble.NZ(txtÜStdNÜ.Text))
        ' The connection is opened here and closed in Finally, even when the statement throws.
        cmd.Connection.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            cmd.Connection.Close()
        End Try
        ' Hidden only after the statement ran. If it throws, this line is skipped and the button
        ' stays visible.
        btnAbschließen.Visible = False
    End Sub
#End Region

End Class
