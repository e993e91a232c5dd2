' Filters, marks and inspects the mobile time bookings shown in DGVMZeiten, and opens detail,
' model and check windows for them. Each date filter first clears every filter flag with
' setAllFilterFalse, then sets one flag and FilterDateBeginn/FilterDateEnde before calling
' getZeiten. intMitarbeiterFilterNr holds the employee filter, with -1 meaning none. The
' day-detail view keeps the month, employee, model number and date in TD* fields, so later
' selections can reuse the Soll/Ist table already loaded. Most actions show a wait cursor and
' reset it in Finally, even after a swallowed exception.
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis


Partial Public Class MobileZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Überwachungsvariablen fürs Doppeltefenster "Tagesdetails"

    'Objekte für Warteanzeige

    'Filtereinstellungen

#Region "Filtern"

    Private Sub FilterVonBis()
        ' Flags are cleared before the dialog opens, so the earlier filter is gone even when the
        ' user cancels.
        setAllFilterFalse()
        Dim objFilterForm As New ZeitErfBuchungenFilterVonBis
        ' The dialog starts with the current range; on OK the title shows both dates as
        ' "dd.MM.yyyy - dd.MM.yyyy".
        objFilterForm.SetVonBis(FilterDateBeginn, FilterDateEnde)
        If objFilterForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            blnVonBis = True
            FilterDateBeginn = objFilterForm.Von
            FilterDateEnde = objFilterForm.Bis
            SetGBTitel(FilterDateBeginn.ToString("dd.MM.yyyy") & " - " & FilterDateEnde.ToString("dd.MM.yyyy"))
            getZeiten()
            SetDatumFilterPic()
        Else
            FilterLoeschen()
        End If
    End Sub

    'Filter Q1
    Private Sub FilterQ1()
        setAllFilterFalse()
        blnQ1 = True
        ' Quarters always use the year of DateTime.Now, so Q1 runs from January 1 to March 31 of
        ' the running year, both at midnight; Q2 to Q4 follow the same pattern.
        FilterDateBeginn = New DateTime(DateTime.Now.Year, 1, 1)
        FilterDateEnde = New DateTime(DateTime.Now.Year, 3, 31)
        SetGBTitel("1. Quartal")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    'Filter Q2
    Private Sub FilterQ2()
        setAllFilterFalse()
        blnQ2 = True
        FilterDateBeginn = New DateTime(DateTime.Now.Year, 4, 1)
        FilterDateEnde = New DateTime(DateTime.Now.Year, 6, 30)
        SetGBTitel("2. Quartal")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    'Filter Q3
    Private Sub FilterQ3()
        setAllFilterFalse()
        blnQ3 = True
        FilterDateBeginn = New DateTime(DateTime.Now.Year, 7, 1)
        FilterDateEnde = New DateTime(DateTime.Now.Year, 9, 30)
        SetGBTitel("3. Quartal")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    'Filter Q4
    Private Sub FilterQ4()
        setAllFilterFalse()
        blnQ4 = True
        FilterDateBeginn = New DateTime(DateTime.Now.Year, 10, 1)
        FilterDateEnde = New DateTime(DateTime.Now.Year, 12, 31)
        SetGBTitel("4. Quartal")
        SetDatumFilterPic()
        getZeiten()
    End Sub


#End Region



#Region "Auswahl Makieren"
    'Markiert die selected Rows Auswahl-Column
    Private Sub AuswahlMarkieren()
        Try

            Dim msg As String = ""
            ' Marking happens only when more than one row is selected; a single selected row is
            ' left unchanged.
            If DGVMZeiten.SelectedRows.Count > 1 Then
                For Each dgvr As DataGridViewRow In DGVMZeiten.SelectedRows
                    dgvr.Cells("Auswahl").Value = True
                Next
            End If
        Catch ex As Exception
        Finally
            ' The cursor reset and DoEvents run whether or not the loop threw.
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    'Entmarkiert die selected Rows Auswahl-Column
    Private Sub AuswahlMarkierungAufheben()
        Try

            Dim msg As String = ""
            If DGVMZeiten.SelectedRows.Count > 1 Then
                For Each dgvr As DataGridViewRow In DGVMZeiten.SelectedRows
                    dgvr.Cells("Auswahl").Value = False
                Next
            End If
        Catch ex As Exception
        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub


    'Markiert alle Zeiteinträge der DataGridView und der Datenbank.
    Private Sub AlleMarkieren()
        Try
            ' Pending grid edits are saved first so the table-wide update and the reload do not
            ' discard them.
            SaveChanges()
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The update has no date or employee condition, so it marks every row in the table,
            ' including rows the current filter hides.
            ZeitErfConnect.SqlConnector.RunSql("update zeiterf_tomtombuchungen set auswahl = 1 where auswahl = 0")
            getZeiten()
        Catch ex As Exception
        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    'Entmarkiert alle Zeiteinträge der DGV und der Datenbank.
    Private Sub AlleNichtMarkieren()
        Try
            ' Same order as AlleMarkieren: save, clear Auswahl on every marked row in the table,
            ' reload.
            SaveChanges()
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_TOMTOMBuchungen SET Auswahl = 0 WHERE Auswahl = 1")
            getZeiten()
        Catch ex As Exception
        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    Private Sub MitarbeiterEingrenzen()
        If Me.DGVMZeiten.SelectedRows.Count > 0 Then

            Try
                ' Convert falls back to -1, so an empty or non-numeric MonteurNr leaves the
                ' current employee filter unchanged and skips the reload.
                Dim intNr As Integer = UtilInt.Convert(DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value, -1)
                If Not intNr = -1 Then
                    intMitarbeiterFilterNr = intNr
                    getZeiten()
                End If
            Catch ex As Exception
                MsgBox(ex.Message & ": " & ex.StackTrace)
            End Try
        End If
    End Sub

    Private Sub MitarbeiterEingrenzungLoeschen()
        ' -1 is the value MitarbeiterEingrenzen treats as "no employee".
        intMitarbeiterFilterNr = -1
        getZeiten()
    End Sub

#End Region

#Region "Sortieren nach Mitarbeiter --> Datum und umgekehrt"

    Private Sub NachDatumUZeitSortieren()
        ' This only reloads through getZeiten; no sort setting is changed here.
        getZeiten()
    End Sub

#End Region

#Region "Soll-Ist"
    'Zeigt das Aktuelle Arbeitszeitmodell des ZE-Mitarbeiters
    Private Sub AZModellAnz()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim objAZForm As New ZeitErfWochenModellForm
            ' Uses the employee and date of the first selected row. -99 means no model was found,
            ' and Exit Sub inside Try still runs Finally, so the form is never shown.
            Dim intZEMAZModellNr As Integer = getArbeitszeitmodell(UtilInt.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value), UtilDate.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("Datum").Value))
            If intZEMAZModellNr = -99 Then Exit Sub
            ' The model name is read by ModellID, and the form opens non-modal with a fixed
            ' border.
            Dim strNameModell As String = ZeitErfConnect.SqlConnector.GetOneValue("SELECT Bezeichnung FROM ZF_Modelle_SollMonatsArbeitszeiten WHERE ModellID = " & intZEMAZModellNr)
            objAZForm.LoadModellInFelder(intZEMAZModellNr, strNameModell)

            objAZForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            objAZForm.Text = "Arbeitszeitmodell"
            objAZForm.Show()
        Catch ex As Exception

        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    'Zeigt bei @MonteurName, @MonteurNr, @Datum, @Sollzeit, @Istzeit
    Private Sub TagesdetailsAnz()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' With no selected row, SelectedRows(0) throws and the empty Catch ends the action
            ' silently.
            Dim tdDate As Date = UtilDate.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("Datum").Value)
            Dim SollDaten As Boolean = False  'dient zur erkennung ob Sollzeit und Istzeit neu gesetzt werden müssen

            'wenn über den vorherigen Monat hinaus selektiert wird, muss Soll-Ist neu gerechnet werden
            If IsNothing(TDDateMonth) Or tdDate.Month <> TDDateMonth.Month Or IsNothing(TDdtSollIst) Then 'BugNo=2543
                TDDateMonth = tdDate
                TDdtSollIst = ZeitErfSollIstClass.LoadSollIst(UtilInt.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value), 4, tdDate, False, New Feiertag(tdDate))
                SollDaten = True
            End If

            'wenn der Monteur wechselt, müssen die Soll-Zeiten neu berechnet werden (Arbeitszeitmodell)
            If TDintMitarbeiter = -1 Or TDintMitarbeiter <> UtilInt.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value) Then 'BugNo=2543
                TDintMitarbeiter = UtilInt.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value)
                SollDaten = True
            End If

            ' The model is fetched only after a month or employee change; -99 stops before any
            ' window opens.
            If SollDaten Then 'diese Werte berechnen wir, lassen sie bei allen Fenstern nur er loben und halten uns den Thread schlank
                TDintAZModell = getArbeitszeitmodell(TDintMitarbeiter, tdDate)
                If TDintAZModell = -99 Then Exit Sub
            End If

            ' Only a date different from the last one shown builds a new window. The row for that
            ' date is taken from the cached table.
            If TDdtDate <> tdDate Or IsNothing(TDdtDate) Then 'BugNo=2543
                TDdtDate = tdDate
                For Each dt As DataRow In TDdtSollIst.Rows
                    'Datum suchen, für welches die Details geöffnet werden sollen
                    If UtilDate.NZ(dt("Datum")) = tdDate Then
                        Dim dblSollStunden As Double = UtilDouble.NZ(dt("SollAZ"))
                        Dim dblIstStunden As Double = UtilDouble.NZ(dt("IstAZ"))
                        ' Booking hours are summed by date alone and added to IstAZ. For example,
                        ' SollAZ 8, IstAZ 6 and a sum of 1.5 pass 8 and 7.5 to the window; DSum
                        ' defaults to 0 when nothing is found.
                        Dim decZusatzStundenRow As Double = UtilDouble.NZ(ZeitErfConnect.SqlConnector.DSum("Stunden", "ZeitErf_TOMTOMBuchungen", "Datum = '" & tdDate & "'"), 0)
                        dblIstStunden += decZusatzStundenRow

                        'Anzeige öffnen
                        If Not objTagesdetails Is Nothing Then objTagesdetails.SetClose() 'alte Ansicht schliessen
                        objTagesdetails = New Tagesdetails
                        objTagesdetails.SetValues(tdDate, TDintMitarbeiter, UtilString.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("MonteurName").Value), dblSollStunden, dblIstStunden)
                        Exit For
                    End If
                Next
                ' If no row matches the date, this shows whatever objTagesdetails already held.
                objTagesdetails.Show()
                objTagesdetails.Activate()
            Else
                ' Repeating the action for the same date closes the open window instead of
                ' reopening it.
                objTagesdetails.SetClose()
            End If
        Catch ex As Exception

        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

#End Region

    'Eintrag für Überstd. vergeben.
    Private Sub UestdEintragen()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The stored procedure runs without parameters on the connection from GetSqlCon, and
            ' the grid is reloaded only if it succeeds; errors appear in a message box.
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            cmd.CommandText = "ZeitErf_MobilUestdEintragen"
            cmd.ExecuteNonQuery()
            getZeiten()
        Catch ex As Exception
            MsgBox(ex.Message & "; " & ex.StackTrace)
        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    'Prüft die eingetragenen Zeiten auf Plausibilität.
    Private Sub ZeitenPruefen()
        ' Without the MobZEAdmintool right the check returns before any wait dialog or worker
        ' starts.
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.MobZEAdmintool, True) Then Exit Sub
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The wait dialog is created once and reused; on reuse only its text and picture are
            ' reset.
            If IsNothing(objWaitDialog) Then
                objWaitDialog = New ImExportWarteFeld
                objWaitDialog.AnzeigeText = "Bitte Warten... Zeiten werden überprüft."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.Download
                objWaitDialog.Show()
                Application.DoEvents()
            Else
                objWaitDialog.AnzeigeText = "Bitte Warten... Zeiten werden überprüft."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.Download
            End If
            ' The check itself runs on BWZeitenPruefen. A click while it is busy only refreshes
            ' the dialog, and the cursor resets right away because the work continues in the
            ' background.
            If Not BWZeitenPruefen.IsBusy Then BWZeitenPruefen.RunWorkerAsync()
        Catch ex As Exception

        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    'Ruft die aktuellen Aufträge in Access auf
    Private Sub aktAuftreage()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Runs a named procedure through App.AccessApplication; any failure is swallowed.
            App.AccessApplication.Run("OpenTomTomAktuelleAufträge")
        Catch ex As Exception

        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try

    End Sub

    'Ruft den Regieauftrag in Access auf
    Private Sub RegieauftrAnsehen()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Passes the VorgangsNr of the first selected row as a string, converted through
            ' UtilString.NZ.
            App.AccessApplication.Run("ShowRegieauftrag", UtilString.NZ(Me.DGVMZeiten.SelectedRows(0).Cells("VorgangsNr").Value))
        Catch ex As Exception

        Finally
            Windows.Forms.Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

End Class
