' Takes month figures computed on background threads and shows them in the closing form, in two
' phases. When BWLoadMonatsZahlen finishes, its values are copied into controls and
' BWLoadGesamtUebersicht is started with that worker's result. The second worker then either
' recomputes the vacation, sick and overtime carry-overs from the previous month's closing, or
' reloads a closing already stored for this month, and it also loads the Auslöse table. Both
' workers write only the shared zv fields; controls are filled from those fields in the completion
' handlers, which run on the form's thread. CloseBWMonatsabschluss cancels both workers, and a
' right-click menu on the group boxes offers printouts and reloading or saving.
Imports Quatero.Basis.Vorgaben
Imports System.ComponentModel
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Zeiterfassung.Velbefen

Partial Public Class Monatsabschluss
    Inherits EvrovanForm

#Region "Background Worker"

#Region "Monatszahlen"

    'Setzt alle Werte aus den Variablen im Formular. Wird als Zwischenschritt ausgeführt, um das Formular schnell mit den Monatszahlen anzuzeigen, während der Rest noch im Hintergrund berechnet wird
    Private Sub SetzeWerteInFormMonatszahlen()

        ' Each zv field was filled before this runs; FormatText is called right after each
        ' assignment so the control formats the value it has just received.
        txtSollAZ.EvrovanText              = zvTxtSollAZ
        txtSollAZ.FormatText()
        txtÜ1.EvrovanText                  = zvTxtÜ1
        txtÜ1.FormatText()
        txtÜ2.EvrovanText                  = zvTxtÜ2
        txtÜ2.FormatText()
        txtÜ3.EvrovanText                  = zvTxtÜ3
        txtÜ3.FormatText()
        txtÜ4.EvrovanText                  = zvTxtÜ4
        txtÜ4.FormatText()
        txtÜ5.EvrovanText                  = zvTxtÜ5
        txtÜ5.FormatText()
        txtÜ6.EvrovanText                  = zvTxtÜ6
        txtÜ6.FormatText()
        ' "Normalstunden" is passed to NZ as the fallback text for this label's field.
        lblNormalstunden.Text           = UtilString.NZ(zvLblNormal, "Normalstunden")
        ' N2 uses two decimals and the current culture's separators, so 1234.5 shows as "1.234,50"
        ' under German settings.
        lbÜ1.Text                       = UtilDouble.NZ(zvLblÜ1).ToString("N2")
        lbÜ2.Text                       = UtilDouble.NZ(zvLblÜ2).ToString("N2")
        lbÜ3.Text                       = UtilDouble.NZ(zvLblÜ3).ToString("N2")
        lbÜ4.Text                       = UtilDouble.NZ(zvLblÜ4).ToString("N2")
        lbÜ5.Text                       = UtilDouble.NZ(zvLblÜ5).ToString("N2")
        lbÜ6.Text                       = UtilDouble.NZ(zvLblÜ6).ToString("N2")
        Ü1StMulti.EvrovanText              = zvÜ1StMulti
        Ü1StMulti.FormatText()
        Ü2StMulti.EvrovanText              = zvÜ2StMulti
        Ü2StMulti.FormatText()
        Ü3StMulti.EvrovanText              = zvÜ3StMulti
        Ü3StMulti.FormatText()
        Ü4StMulti.EvrovanText              = zvÜ4StMulti
        Ü4StMulti.FormatText()
        Ü5StMulti.EvrovanText              = zvÜ5StMulti
        Ü5StMulti.FormatText()
        Ü6StMulti.EvrovanText              = zvÜ6StMulti
        Ü6StMulti.FormatText()
        ' Totals from the same first phase; the Gesamtübersicht worker later reads
        ' zvTxtAuszuZahlÜbStunden, zvTxtZeitAusgleich2 and zvTxtZeitKonto again, so these fields
        ' must stay unchanged until it has run.
        txtÜberstunden.EvrovanText         = zvTxtÜberstunden
        txtÜberstunden.FormatText()
        txtIstAZ.EvrovanText               = zvTxtIstAZ
        txtIstAZ.FormatText()
        txtNormalstunden.EvrovanText       = zvTxtNormalstunden
        txtNormalstunden.FormatText()
        txtUrlaub.EvrovanText              = zvTxtUrlaub
        txtUrlaub.FormatText()
        txtKrank.EvrovanText               = zvTxtKrank
        txtKrank.FormatText()
        txtZeitAusgleich.EvrovanText       = zvTxtZeitAusgleich
        txtZeitAusgleich.FormatText()
        txtZeitausgleich2.EvrovanText      = zvTxtZeitAusgleich2
        txtZeitausgleich2.FormatText()
        txtAuszuZahlÜbStunden.EvrovanText  = zvTxtAuszuZahlÜbStunden
        txtAuszuZahlÜbStunden.FormatText()
        txtLeistungsstunden.EvrovanText    = zvTxtLeistungsstunden
        txtLeistungsstunden.FormatText()
        txtLeistungsstunden2.EvrovanText   = zvTxtLeistungsstunden2
        txtLeistungsstunden2.FormatText()
        txtZeitKonto.EvrovanText           = zvTxtZeitKonto
        txtZeitKonto.FormatText()
        txtSollarbeitszeit2.EvrovanText    = zvtxtSollarbeitszeit2
        txtSollarbeitszeit2.FormatText()
        txtFeiertag.EvrovanText            = zvTxtFeiertag
        txtFeiertag.FormatText()
        txtSamstag.EvrovanText             = zvTxtSamstag
        txtSamstag.FormatText()
        txtSonntag.EvrovanText             = zvTxtSonntag
        txtSonntag.FormatText()

    End Sub

    'Wird ausgeführt wenn die BG der Monatszahlen fertig ist. Ruft die BG der Gesamtübersicht auf und startet sie
    Private Sub BWLoadMonatsZahlen_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadMonatsZahlen.RunWorkerCompleted

        ' Only a run that ended without an exception and without cancellation fills the form and
        ' starts the second phase.
        If IsNothing(e.Error) And Not e.Cancelled Then
            SetzeWerteInFormMonatszahlen()

            ' Lets the form repaint with the month figures before the longer second phase begins.
            Application.DoEvents()

            'Wartedialog anzeigen, um anzudeuten dass die Berechnung weitergeht
            If IsNothing(objWaitDialog) Then objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Lade Gesamtübersicht ... "

            ' RunWorkerAsync throws if the worker is still busy, so messages are pumped until any
            ' earlier Gesamtübersicht run has finished.
            While BWLoadGesamtUebersicht.IsBusy
                Application.DoEvents()
            End While

            'BG der Gesamtübersicht starten
            BWLoadGesamtUebersicht.RunWorkerAsync(e.Result)
        Else
            ' On error or cancellation the second phase is not started, so the Gesamtübersicht
            ' fields and controls keep their earlier values.
            If Not IsNothing(objWaitDialog) Then
                objWaitDialog.Close()
                'Fokus wieder auf das Formular setzen
                Me.Activate()
            End If

            ' Clearing the reference makes the next run create a fresh dialog through the
            ' IsNothing check above.
            objWaitDialog = Nothing

            Exit Sub
        End If
    End Sub

#End Region

#Region "Gesamtübersicht"

    'Zeigt eine Meldung an, wenn für den Vormonat kein Monatsabschluss gemacht wurde. Der Wartedialog wird dafür vorübergehend aus dem Vordergrund genommen
    Private Sub KeinMonatsabschluss()

        ' The wait dialog loses TopMost for the duration of the message so the message box is not
        ' hidden behind it; TopMost is restored below.
        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.TopMost = False
        End If


        ' Called from the worker through Invoke, so the message box is shown on the form's thread.
        EvrovanMsgBox.Show("Für den Monat " & Vormonat & " ist kein Monatsabschluss gemacht worden.",
                        EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.ButtonOKOnly, "OK", "", "Monatsabschluss", "VormonatNGeb", "Vormonat nicht gebucht")


        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.TopMost = True
        End If

    End Sub

    'Startet die BG der Gesamtübersicht. In der BG werden nur die Variablen berechnet, die Controls werden erst nach dem Abschluss im Hauptthread gesetzt

    Private Sub BWLoadGesamtUebersicht_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadGesamtUebersicht.DoWork

        ' When this flag is True, the figures are recomputed even if a closing is already stored
        ' for the month.
        Dim DielogGeöffnet  As Boolean = UtilBool.NZ(e.Argument)

        ' Exceptions are caught and shown here, so the completion handler sees no error and
        ' proceeds with whatever the zv fields hold.
        Try

            'Abbrechen vor der Berechnung
            If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                ' Either worker's pending cancellation stops this run; e.Cancel makes the
                ' completion handler skip every UI update.
                e.Cancel = True
                Exit Sub
            End If

            'Vorgabewerte, ob Urlaub und Krank tageweise angezeigt werden
            UrlaubTageweise = UtilBool.NZ(Vorgabe.GetVorgabewert("chkUrlaubTageweise"))
            ' Both settings are read again on each run and decide whether the day-based labels are
            ' filled.
            KrankTageweise = UtilBool.NZ(Vorgabe.GetVorgabewert("chkKrankTageweise"))

            'Abfragen ob bereits für den Monat ein Monatsabschluss gemacht wurde
            Dim strMonat As String = dtmZK_Datum_Min.Month.ToString

            ' The key is built as two-digit month, slash and year, so month 3 becomes "03" and
            ' then "03/" followed by the four-digit year.
            If strMonat.Length = 1 Then strMonat = "0" & strMonat

            strMonat = strMonat & "/" & dtmZK_Datum_Min.Year.ToString
            Dim SqlComMonat As New SqlClient.SqlCommand
            ' Looks for this employee's stored closing for the month, with AdrGrp fixed at 4 and
            ' both values passed as parameters.
            SqlComMonat.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            SqlComMonat.CommandText = "SELECT * FROM ZeitErf_Monatsabschluß WHERE AdrNr = @AdrNr AND AdrGrp = 4 AND Monat = @Monat"
            SqlComMonat.Parameters.AddWithValue("@AdrNr", Mitarbeiter)
            SqlComMonat.Parameters.AddWithValue("@Monat", strMonat)
            Dim Dt_PD_Monat As DataTable = ZeitErfConnect.SqlConnector.GetData(SqlComMonat)

            ' Recompute when no closing row exists or when the flag is set; otherwise the stored
            ' row is loaded in the Else branch.
            If Dt_PD_Monat.Rows.Count = 0 Or DielogGeöffnet Then

                'Definieren aller benötigten Variablen für die Berechnungen
                Dim dblUrlaubRestVM As Double = 0
                Dim dblUrlaubAM As Double = 0
                Dim dblUrlaubTageweise As Double = 0
                Dim dblKrankVM As Double = 0
                Dim dblKrankAM As Double = 0
                Dim dblKrankTageweise As Double = 0
                Dim dblÜstdVM As Double = 0
                Dim dblUrlaubRest As Double = 0
                Dim dblKrankRest As Double = 0
                Dim dblÜStdÜbernommen As Double = 0
                Dim dblUrlaubRestTag As Double = 0
                ' Holds KrankBisher from the previous month's closing, or 0 when no such closing
                ' exists.
                Dim dblKrankTageweise_Alt As Double = 0
                Dim dblUrlaubNeuTage As Double = 0


                'Für den gewählten Monat wurde noch kein Monatsabschluss gemacht. Die Zahlen werden neu berechnet.
                'Abfragen ob für den Vormonat ein Monatsabschluss vorhanden ist, um daraus die Reststunden zu ermitteln

                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                Dim DtVm As New DataTable

                Dim SqlComVM As New SqlClient.SqlCommand
                SqlComVM.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                ' The previous month's closing is found by the Vormonat value, for the same
                ' employee and AdrGrp 4.
                SqlComVM.CommandText = "SELECT * FROM ZeitErf_Monatsabschluß WHERE Monat = @VorMonat AND AdrGrp = 4 AND AdrNr = @AdrNr"
                SqlComVM.Parameters.AddWithValue("@AdrNr", Mitarbeiter)
                SqlComVM.Parameters.AddWithValue("@VorMonat", Vormonat)

                DtVm = ZeitErfConnect.SqlConnector.GetData(SqlComVM)

                'Für den Vormonat wurde kein Monatsabschluss gemacht

                If DtVm.Rows.Count = 0 Then

                    'Meldung im Hauptthread anzeigen
                    Invoke(New DelKeinMonatsabschluss(AddressOf KeinMonatsabschluss))

                    'Berechnen des Resturlaubs
                    dblUrlaubRestVM = getUrlaubRest(Mitarbeiter)

                    'Berechnen der Resturlaubstage
                    dblUrlaubRestTag = dblUrlaubRestVM / AvgWAZ

                    ' Without a previous closing, the remaining vacation and overtime come from
                    ' the helper functions and the carried sick total starts at 0.
                    dblKrankTageweise_Alt = 0

                    'Einlesen der Überstunden des Vormonats
                    dblÜstdVM = getÜStdVM(Mitarbeiter)

                Else
                    ' Only the first returned row is used.
                    Dim RowMontasabschlVm As DataRow = DtVm.Rows(0)

                    'Einlesen des Resturlaubs
                    dblUrlaubRestVM = RowMontasabschlVm.Item("UrlaubRest")
                    'Einlesen der bisherigen Krankstunden
                    dblKrankTageweise_Alt = RowMontasabschlVm.Item("KrankBisher")
                    'Einlesen der Überstunden Rest vom Monatsabschluss

                    dblÜstdVM = RowMontasabschlVm.Item("ÜStdRest")


                    'Prüfen des tageweisen Eintrags des Resturlaubs. Ist der Eintrag nicht vorhanden, wird er aus der Spalte UrlaubRest berechnet
                    If Not UtilString.IsStringLeer(UtilString.NZ(RowMontasabschlVm("UrlaubRest_Tag"))) Then
                        ' A stored day value is preferred; only an empty column falls back to
                        ' hours divided by AvgWAZ.
                        dblUrlaubRestTag = UtilDouble.NZ(RowMontasabschlVm("UrlaubRest_Tag"))
                    Else
                        ' With AvgWAZ 8, a remaining 40 hours gives 5 days.
                        dblUrlaubRestTag = dblUrlaubRestVM / AvgWAZ
                    End If

                    'Prüfen des tageweisen Eintrags der bisherigen Krankheit. Ist der Eintrag nicht vorhanden, wird er aus der Spalte KrankBisher berechnet
                    If Not UtilString.IsStringLeer(UtilString.NZ(RowMontasabschlVm("KrankBisher_Tag"))) Then
                        ' The carried sick days are only set in this branch and stay 0 when there
                        ' is no previous closing.
                        dblKrankTageweise = UtilDouble.NZ(RowMontasabschlVm("KrankBisher_Tag"))

                    Else
                        dblKrankTageweise = dblKrankTageweise_Alt / AvgWAZ
                    End If

                End If


                ' Cancellation checkpoint between the previous-month lookup and this month's
                ' queries.
                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                'Tatsächlicher Urlaubsverbrauch im aktuellen Monat

                dblUrlaubAM = getUrlaub(Mitarbeiter)

                ' Written on the worker thread and read only after completion by
                ' SetzeWerteInFormGesamtUebersicht.
                zvTxtUrlaubVM = dblUrlaubRestVM
                zvTxtUrlaubAM = dblUrlaubAM
                'Im ersten Monat wird der Jahresurlaub neu eingelesen
                If dgvDatum.SelectedRows(0).Cells("Id").Value = 1 Then
                    ' A selected row whose Id is 1 marks the first month, in which the annual
                    ' entitlement is added as new vacation.
                    zvTxtUrlaubNeu = GetJahresUrlaub(Mitarbeiter)
                    ' Converted to days with the same AvgWAZ divisor as the carried rest.
                    dblUrlaubNeuTage = UtilDouble.NZ(zvTxtUrlaubNeu) / AvgWAZ

                Else
                    zvTxtUrlaubNeu = 0
                End If
                ' Simple sum: 16 carried, 0 new and 8 this month give 24.
                zvTxtUrlaubÜ = UtilDouble.NZ(zvTxtUrlaubVM) + UtilDouble.NZ(zvTxtUrlaubNeu) + UtilDouble.NZ(zvTxtUrlaubAM)

                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                'Krank
                If dgvDatum.SelectedRows(0).Cells("Id").Value = 1 Then

                    ' In the first month the carried sick total is reset to 0 instead of taking
                    ' the previous closing's value.
                    zvTxtKrankVM = 0

                Else
                    zvTxtKrankVM = dblKrankTageweise_Alt
                End If
                dblKrankAM = getKrank(Mitarbeiter)

                zvTxtKrankAM = dblKrankAM
                ' Carried plus this month's sick hours, e.g. 8 + 16 = 24.
                zvTxtKrankÜ = UtilDouble.NZ(zvTxtKrankVM) + UtilDouble.NZ(zvTxtKrankAM)

                ' Daten für das Formular aufbereiten


                If UrlaubTageweise Then

                    ' Without the setting, the three vacation labels are not assigned here and
                    ' keep their previous values.
                    dblUrlaubTageweise = getUrlaubTage(Mitarbeiter)

                    zvlbUrlaubAÜ = dblUrlaubRestTag.ToString("N2") & " Tage"
                    zvlblUrlaub = dblUrlaubTageweise.ToString("N2") & " Tage"
                    ' Carried days plus new days minus days taken, e.g. 5 + 25 − 3 = 27.00 Tage.
                    zvlbUrlaubNÜ = (dblUrlaubRestTag + dblUrlaubNeuTage - dblUrlaubTageweise).ToString("N2") & " Tage"

                End If

                If KrankTageweise Then

                    'Tageweise Kranktage erfragen
                    dblKrankRest = getKrankTage(Mitarbeiter).Replace("Tage", "").Trim

                    ' The first month starts the carried sick days at 0, matching the hours reset
                    ' above.
                    If dgvDatum.SelectedRows(0).Cells("Id").Value = 1 Then dblKrankTageweise = 0

                    zvlbKrankAÜ = dblKrankTageweise.ToString("N2") & " Tage"
                    zvlbKrank = dblKrankRest.ToString("N2") & " Tage"
                    ' Carried days plus this month's days, e.g. 3 + 2.5 = 5.50 Tage.
                    zvlbKrankNÜ = (dblKrankTageweise + dblKrankRest).ToString("N2") & " Tage"

                End If

                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                'Überstunden
                zvTxtÜStdVM = dblÜstdVM
                ' Paid overtime and granted time off come from the fields filled in the
                ' Monatszahlen phase.
                zvTxtBezÜStd = zvTxtAuszuZahlÜbStunden
                zvTxtgenZeitAG = zvTxtZeitAusgleich2
                zvTxtÜStdAM = UtilDouble.NZ(zvTxtZeitKonto)
                ' The new balance is carried plus this month's account, e.g. 12.5 + 3 = 15.5; paid
                ' hours and time off are not subtracted here.
                zvTxtÜStdNÜ = UtilDouble.NZ(UtilDouble.NZ(zvTxtÜStdVM) + UtilDouble.NZ(zvTxtÜStdAM))

            Else

                ' A closing already exists for this month, so the stored figures are shown instead
                ' of recomputed ones.
                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Es wurde schon ein Monatsabschluss gemacht. Die Zahlen werden aus der Monatsabschlusstabelle geladen
                Dim RowMonatsabschl As DataRow = Dt_PD_Monat.Rows(0)

                'Urlaub
                zvTxtUrlaubVM = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubVM"))
                ' New vacation is shown from the stored row only when Monat is 1; in every other
                ' month it is "0".
                If Monat = 1 Then
                    zvTxtUrlaubNeu = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubNeu"))
                Else
                    zvTxtUrlaubNeu = "0"
                End If


                If UrlaubTageweise Then
                    ' The day columns default to 0 when empty.
                    zvlbUrlaubAÜ = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubVM_Tag"), 0).ToString("N2") & " Tage"
                    zvlblUrlaub = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubLM_Tag"), 0).ToString("N2") & " Tage"
                    zvlbUrlaubNÜ = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubRest_Tag"), 0).ToString("N2") & " Tage"
                End If
                If KrankTageweise Then
                    zvlbKrankAÜ = UtilDouble.NZ(RowMonatsabschl.Item("KrankVM_Tag"), 0).ToString("N2") & " Tage"
                    zvlbKrank = UtilDouble.NZ(RowMonatsabschl.Item("KrankLM_Tag"), 0).ToString("N2") & " Tage"
                    zvlbKrankNÜ = UtilDouble.NZ(RowMonatsabschl.Item("KrankBisher_Tag"), 0).ToString("N2") & " Tage"
                End If


                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If
                'Urlaub
                zvTxtUrlaubAM = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubLM"), 0.0)
                zvtxtUrlaubMan = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubMan"), 0.0)
                zvTxtUrlaubÜ = UtilDouble.NZ(RowMonatsabschl.Item("UrlaubRest"), 0.0)
                'Krank
                zvTxtKrankVM = UtilDouble.NZ(RowMonatsabschl.Item("KrankVM"), 0.0)
                zvTxtKrankAM = UtilDouble.NZ(RowMonatsabschl.Item("KrankLM"), 0.0)
                zvTxtKrankÜ = UtilDouble.NZ(RowMonatsabschl.Item("KrankBisher"), 0.0)

                'Überstd
                zvTxtÜStdVM = UtilDouble.NZ(RowMonatsabschl.Item("ÜstdVM"), 0.0)
                zvTxtÜStdAM = UtilDouble.NZ(RowMonatsabschl.Item("ÜStdLM"), 0.0)
                zvtxtÜStdMan = UtilDouble.NZ(RowMonatsabschl.Item("ÜStdMan"), 0.0)
                zvTxtBezÜStd = UtilDouble.NZ(RowMonatsabschl.Item("ÜStdBez"), 0.0)
                zvTxtgenZeitAG = UtilDouble.NZ(RowMonatsabschl.Item("ÜStdZA"), 0.0)


                If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            'Auslösetabelle abfragen.

            Dim cmdAuszÜbers As New SqlClient.SqlCommand
            ' The Auslöse table is loaded in both branches, for the employee and the closing's
            ' date range.
            cmdAuszÜbers.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

            cmdAuszÜbers.CommandType = CommandType.StoredProcedure
            cmdAuszÜbers.CommandText = "ZeitErf_LoadMonatsabschlussAusloese"
            cmdAuszÜbers.Parameters.AddWithValue("@Monteur", Mitarbeiter)
            ' .Date drops the time part, so the procedure receives whole days from Min to Max.
            cmdAuszÜbers.Parameters.AddWithValue("@Von", dtmZK_Datum_Min.Date)
            cmdAuszÜbers.Parameters.AddWithValue("@Bis", dtmZK_Datum_Max.Date)

            ' Bound to dgrvAusloese in SetzeWerteInFormGesamtUebersicht.
            zvDtAusloese = ZeitErfConnect.SqlConnector.GetData(cmdAuszÜbers)

            If BWLoadMonatsZahlen.CancellationPending Or BWLoadGesamtUebersicht.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

        Catch ex As Exception
            ' Shows the message and stack trace; the exception does not propagate.
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
        Finally
            ' Resets the cursor whatever the outcome.
            Cursor.Current = Nothing
        End Try

    End Sub

    'Überprüft ob die Bg erfolgreich beendet wurde und aktualisiert dann die Oberfläche mit den berechneten Daten
    Private Sub BWLoadGesamtUebersicht_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadGesamtUebersicht.RunWorkerCompleted
        ' The wait dialog is closed first, whether the run succeeded, failed or was cancelled.
        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.Close()
            'Fokus wiederherstellen
            Me.Activate()

        End If
        objWaitDialog = Nothing

        ' Activates the form again even if no dialog existed.
        Me.Activate()

        If IsNothing(e.Error) And Not e.Cancelled Then

            ' Fields go into the controls first; the day and vacation calculations that follow
            ' work on the filled form.
            SetzeWerteInFormGesamtUebersicht()

            Application.DoEvents()

            'Urlaubstage, Arbeitstage und Kranktage berechnen
            TageErrechnen()
            ' UrlaubÜBerechnen(True) has already run at the end of
            ' SetzeWerteInFormGesamtUebersicht and runs a second time after TageErrechnen.
            UrlaubÜBerechnen(True)
        Else

            ' On cancellation or error the controls keep their previous values.
            Exit Sub

        End If
    End Sub

    'Aktualisiert die Oberfläche mit den Daten die in der BG berechnet wurden
    Private Sub SetzeWerteInFormGesamtUebersicht()

        ' Each value is copied from its zv field and then formatted, as in the first phase.
        txtUrlaubVM.EvrovanText        = zvTxtUrlaubVM
        txtUrlaubVM.FormatText()
        txtUrlaubAM.EvrovanText        = zvTxtUrlaubAM
        txtUrlaubAM.FormatText()
        txtUrlaubNeu.EvrovanText       = zvTxtUrlaubNeu
        txtUrlaubNeu.FormatText()
        txtUrlaubMan.EvrovanText       = zvtxtUrlaubMan
        txtUrlaubMan.FormatText()
        txtUrlaubÜ.EvrovanText         = zvTxtUrlaubÜ
        txtUrlaubÜ.FormatText()
        ' The day labels are plain text that already ends in " Tage".
        lbUrlaubAÜ.Text             = zvlbUrlaubAÜ
        lblUrlaub.Text              = zvlblUrlaub
        lbUrlaubNÜ.Text             = zvlbUrlaubNÜ
        txtKrankVM.EvrovanText         = zvTxtKrankVM
        txtKrankVM.FormatText()
        txtKrankAM.EvrovanText         = zvTxtKrankAM
        txtKrankAM.FormatText()
        txtKrankÜ.EvrovanText          = zvTxtKrankÜ
        txtKrankÜ.FormatText()
        lbKrankAÜ.Text              = zvlbKrankAÜ
        lbKrank.Text                = zvlbKrank
        lbKrankNÜ.Text              = zvlbKrankNÜ
        txtÜStdVM.EvrovanText          = zvTxtÜStdVM
        txtÜStdVM.FormatText()
        txtBezÜStd.EvrovanText         = zvTxtBezÜStd
        txtBezÜStd.FormatText()
        txtÜStdMan.EvrovanText         = zvtxtÜStdMan
        txtÜStdMan.FormatText()
        txtgenZeitAG.EvrovanText       = zvTxtgenZeitAG
        txtgenZeitAG.FormatText()
        txtÜStdAM.EvrovanText          = zvTxtÜStdAM
        txtÜStdAM.FormatText()
        txtÜStdNÜ.EvrovanText          = zvTxtÜStdNÜ
        txtÜStdNÜ.FormatText()
        ' The grid is bound directly to the table the worker loaded.
        dgrvAusloese.DataSource = zvDtAusloese

        ' These recalculations need every control above to be filled already.
        UrlaubÜBerechnen(True)
        UeStdÜBerechnen(True)
    End Sub

    'Beendet alle Background Worker und wartet, bis sie nicht mehr beschäftigt sind

    Public Sub CloseBWMonatsabschluss()
        ' Any exception during shutdown is ignored.
        Try
            If BWLoadMonatsZahlen.IsBusy Then
                ' CancelAsync only sets CancellationPending, which DoWork checks at its
                ' checkpoints; pumping messages lets the completion reach the form's thread so
                ' that IsBusy clears.
                BWLoadMonatsZahlen.CancelAsync()

                While BWLoadMonatsZahlen.IsBusy
                    Application.DoEvents()
                End While
            End If

            ' Checked after the first worker because that worker's completion handler could
            ' otherwise start this one.
            If BWLoadGesamtUebersicht.IsBusy Then
                BWLoadGesamtUebersicht.CancelAsync()

                While BWLoadGesamtUebersicht.IsBusy
                    Application.DoEvents()
                End While
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

#End Region

#Region "GroupBox PopUps"

    ''' <summary>
    ''' Only a right click on one of the four group boxes builds and shows the menu.
    ''' </summary>
    Private Sub GroupBox_Click(sender As Object, e As MouseEventArgs) Handles EvrovanGroupBox4.MouseClick, EvrovanGroupBox3.MouseClick, EvrovanGroupBox2.MouseClick, EvrovanGroupBox5.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pp As New PopUp(CType(sender, Windows.Forms.Control))

            Dim ppmiPDF As New PopUpMenuItem("Stundenliste (kurz)")
            ' The lambdas ignore their sender and event arguments and just call the print or
            ' preview routine.
            ppmiPDF.AddItem("Drucken", "Drucken", Sub(s As Object, ee As EventArgs) StdListeKurz())
            ppmiPDF.AddItem("Vorschau", "Vorschau", Sub(s As Object, ee As EventArgs) StdListeKurzVorschau())

            Dim ppmiPDFLang As New PopUpMenuItem("Stundenliste (lang)")
            ppmiPDFLang.AddItem("Drucken", "Drucken", Sub(s As Object, ee As EventArgs) StdListeLang())
            ppmiPDFLang.AddItem("Vorschau", "Vorschau", Sub(s As Object, ee As EventArgs) StdListeLangVorschau())

            Dim ppmiDetail As New PopUpMenuItem("Monatsabschluss (Detail)")
            ppmiDetail.AddItem("Drucken", "Drucken", Sub(s As Object, ee As EventArgs) MonatsabschlDetail())
            ppmiDetail.AddItem("Vorschau", "Vorschau", Sub(s As Object, ee As EventArgs) MonatsabschlDetailVorschau())

            pp.AddItemMenue(ppmiPDF)
            pp.AddItemMenue(ppmiPDFLang)
            pp.AddItemMenue(ppmiDetail)

            pp.AddItemSeperator()

            ' A hidden save button offers reloading the closing; a visible one offers saving it.
            If Not CBool(btnAbschließen.Visible) Then
                pp.AddItem("Monatsabschluss neu laden", "Bearbeiten", Sub(s As Object, ee As EventArgs) NeuLaden())
            Else
                pp.AddItem("Monatsabschluss speichern", "Speichern", Sub(s As Object, ee As EventArgs) Abschliessen())
            End If

            pp.Show()
        End If

    End Sub

    Private Sub StdListeKurz()

        ' Exits silently when a date is unset (Nothing compares as the default date), the employee
        ' is -1 or 0, or Monat is not positive.
        If dtmZK_Datum_Min = Nothing Or dtmZK_Datum_Max = Nothing Or Mitarbeiter = -1 Or Mitarbeiter = 0 Or Monat < 0 Or Monat = 0 Then
            Exit Sub
        End If

        Dim dpp As New ZFDruckProvider
        Dim dicMitarbeiter As New Dictionary(Of Long, String)

        ' The printout gets a one-entry map from the employee number to the name.
        dicMitarbeiter.Add(Mitarbeiter, ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))

        ' Prints the short hour list for the whole date range, labelled with the month-year string
        ' of the first date.
        dpp.Drucken_StundenListeKurz(False, dtmZK_Datum_Min.Date, dtmZK_Datum_Max.Date, dicMitarbeiter, GetMonatsJahrString(dtmZK_Datum_Min))

    End Sub

#End Region

End Class
