' Shows mobile time bookings in a grid and loads day details for the selected row. A click or
' Enter restarts the BWDetailsAnzeigen worker, which reads target and actual hours and fills the
' detail labels by invoking SetDetails on the UI thread. The fields DateMonth, dtSollIst,
' intMitarbeiter, intAZModell and dtDate persist between worker runs, so the Soll/Ist table is
' reloaded only on a month change, the working-time model only on a month or worker change, and
' the labels only on a day change. Other workers import cloud or app times, book, or check for
' overlaps; each completion handler closes the shared objWaitDialog and mostly reloads the grid
' via getZeiten. On closing, filters are saved and every changed grid row is written back with its
' own UPDATE.
Imports System.Data.SqlClient
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.MobileZeiterfassungApp.Allgemein

Partial Public Class MobileZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Passes the selected row's VorgangsNr, turned into a string by UtilString.NZ, to the
    ''' ShowProjekt procedure run through App.AccessApplication. With no selected row the indexer
    ''' throws and the catch only resets the cursor.
    ''' </summary>
    Private Sub ProjektauftrAnsehen()
        Try
            Cursor.Current = Cursors.WaitCursor

            App.AccessApplication.Run("ShowProjekt", UtilString.NZ(DGVMZeiten.SelectedRows(0).Cells("VorgangsNr").Value))
        Catch ex As Exception
            Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Has neither a Handles clause nor a body, so a selection change alone starts nothing; the
    ''' detail load is started from CellClick and the Enter key.
    ''' </summary>
    Private Sub DGVMZeiten_SelectionChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs on the BWDetailsAnzeigen worker thread via DoWork. e is passed ByRef so a cancelled run
    ''' can set e.Cancel, which RunWorkerCompleted then sees.
    ''' </summary>
    Private Sub DetailsAnzeigen(ByRef e As System.ComponentModel.DoWorkEventArgs)

        Try
            Try

                If DGVMZeiten.SelectedRows.Count > 0 Then

                    Cursor.Current = Cursors.AppStarting

                    ' UtilDate.NZ turns an empty Datum cell into a date value so the month and day
                    ' comparisons below never see Nothing.
                    Dim currentDate As Date = UtilDate.NZ(DGVMZeiten.SelectedRows(0).Cells("Datum").Value)
                    Dim isNewSollIstFromDB As Boolean = False

                    ' These checks sit between each costly step so a new click, which calls
                    ' CancelAsync and waits for IsBusy to drop, ends this run quickly.
                    If BWDetailsAnzeigen.CancellationPending Or BWDetailsAnzeigen.CancellationPending Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' Caches per month: moving from the 3rd to the 17th of the same month reuses
                    ' dtSollIst, while moving into the next month reloads it for the row's
                    ' MonteurNr with a Feiertag built from the new date.
                    If IsNothing(DateMonth) Or currentDate.Month <> DateMonth.Month Or dtSollIst Is Nothing Then
                        DateMonth = currentDate
                        dtSollIst = ZeitErfSollIstClass.LoadSollIst(UtilInt.NZ(DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value), 4, currentDate, False, New Feiertag(currentDate))
                        isNewSollIstFromDB = True
                    End If

                    If BWDetailsAnzeigen.CancellationPending Or BWDetailsAnzeigen.CancellationPending Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' -1 is the starting value, so the first run always takes over the row's
                    ' MonteurNr and marks the model for reloading.
                    If intMitarbeiter = -1 Or intMitarbeiter <> UtilInt.NZ(DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value) Then
                        intMitarbeiter = UtilInt.NZ(DGVMZeiten.SelectedRows(0).Cells("MonteurNr").Value)
                        isNewSollIstFromDB = True
                    End If

                    If BWDetailsAnzeigen.CancellationPending Or BWDetailsAnzeigen.CancellationPending Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' The working-time model is fetched again only when the month or the worker
                    ' changed in this run.
                    If isNewSollIstFromDB Then
                        intAZModell = getArbeitszeitmodell(intMitarbeiter, currentDate)


                        ' When getArbeitszeitmodell returns -99 the run ends here and the labels
                        ' keep their previous values.
                        If intAZModell = -99 Then Exit Sub
                    End If

                    If BWDetailsAnzeigen.CancellationPending Or BWDetailsAnzeigen.CancellationPending Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' Because the comparison is against the last shown date, clicking another row
                    ' with the same Datum leaves the labels as they are.
                    If dtDate <> currentDate Or IsNothing(dtDate) Then
                        dtDate = currentDate

                        ' Only the Soll/Ist row whose Datum equals the selected date fills the
                        ' labels. Cancellation is still checked after every row.
                        For Each dr As DataRow In dtSollIst.Rows
                            If UtilDate.NZ(dr("Datum")) = currentDate Then
                                Dim strBeginn As String = ""
                                Dim strEnde As String = ""
                                Dim strPause As String = ""
                                Dim strSollAZ As String = ""
                                Dim strIstAZ As String = ""
                                Dim strTage As String = ""
                                Dim intBerechnung As Integer = 0
                                ' Begin, end and pause come from getZFWerte. Target and actual
                                ' hours come from the Soll/Ist row itself, and the day text comes
                                ' from EvrovanCalendar. grpStundenberechnung defaults to 1 when
                                ' unset.
                                getZFWerte(strBeginn, strEnde, strPause, strSollAZ, strIstAZ, strTage, intMitarbeiter, currentDate, intAZModell, intBerechnung, UtilInt.NZ(Vorgaben.Vorgabe.GetVorgabewert("grpStundenberechnung", 1), 1))
                                ' Labels belong to the UI thread, so each value goes through
                                ' Me.Invoke. Invoke blocks this worker until the UI thread has run
                                ' SetDetails.
                                Me.Invoke(New DelSetDetails(AddressOf SetDetails), DetailsAnzeigenControls.BeginnTxt, strBeginn)
                                Me.Invoke(New DelSetDetails(AddressOf SetDetails), DetailsAnzeigenControls.EndeTxt, strEnde)
                                ' The pause goes through UtilDouble.NZ and back to a string, so a
                                ' non-numeric or empty value is shown in its numeric form.
                                Me.Invoke(New DelSetDetails(AddressOf SetDetails), DetailsAnzeigenControls.PauseTxt, UtilString.NZ(UtilDouble.NZ(strPause)))
                                Me.Invoke(New DelSetDetails(AddressOf SetDetails), DetailsAnzeigenControls.SollAZTxt, UtilString.NZ(dr("SollAZ")))
                                Me.Invoke(New DelSetDetails(AddressOf SetDetails), DetailsAnzeigenControls.IstAZTxt, UtilString.NZ(dr("IstAZ")))
                                Me.Invoke(New DelSetDetails(AddressOf SetDetails), DetailsAnzeigenControls.TagesTxt, UtilString.NZ(EvrovanCalendar.getDayString(currentDate)))
                            End If

                            If BWDetailsAnzeigen.CancellationPending Or BWDetailsAnzeigen.CancellationPending Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        Next
                        ' The day-detail view is refreshed only when objTagesdetails has been
                        ' created.
                        If Not IsNothing(objTagesdetails) Then Call TagesdetailsAnz()
                    End If
                End If
            Catch ex As Exception

            End Try
        Finally
            ' Runs on every exit path, including cancellation and the -99 early return, so the
            ' busy cursor never stays set.
            Cursor.Current = Nothing
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Maps each DetailsAnzeigenControls value to its label. Values without a case are ignored. It
    ''' is meant to run on the UI thread via Invoke.
    ''' </summary>
    Private Sub SetDetails(ByVal control As DetailsAnzeigenControls, ByVal wert As String)
        Select Case control
            Case DetailsAnzeigenControls.BeginnTxt
                lblBeginnTxt.Text = wert
            Case DetailsAnzeigenControls.EndeTxt
                lblEndeTxt.Text = wert
            Case DetailsAnzeigenControls.PauseTxt
                lblPauseTxt.Text = wert
            Case DetailsAnzeigenControls.SollAZTxt
                lblSollAZTxt.Text = wert
            Case DetailsAnzeigenControls.IstAZTxt
                lblIstAzTxt.Text = wert
            Case DetailsAnzeigenControls.TagesTxt
                lblTag.Text = wert
        End Select
    End Sub

    ''' <summary>
    ''' Despite its name this handles CellClick. RunWorkerAsync throws while the worker is busy, so
    ''' a running load is cancelled first. The DoEvents loop keeps the UI thread pumping so the
    ''' worker's pending Invoke calls can finish and IsBusy can drop.
    ''' </summary>
    Private Sub DGVMZeiten_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVMZeiten.CellClick

        Try

            If BWDetailsAnzeigen.IsBusy Then
                BWDetailsAnzeigen.CancelAsync()
                While BWDetailsAnzeigen.IsBusy
                    Application.DoEvents()
                End While
            End If
            ' The wait picture stays visible until BWDetailsAnzeigen_RunWorkerCompleted hides it.
            picBoxWait.Visible = True
            BWDetailsAnzeigen.RunWorkerAsync()
        Catch ex As Exception
            ' Tu nichts
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the CellClick restart for the Enter key. e.Handled keeps the grid from also handling
    ''' Enter itself.
    ''' </summary>
    Private Sub DGVMZeiten_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVMZeiten.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try

                If BWDetailsAnzeigen.IsBusy Then
                    BWDetailsAnzeigen.CancelAsync()
                    While BWDetailsAnzeigen.IsBusy
                        Application.DoEvents()
                    End While
                End If
                picBoxWait.Visible = True
                BWDetailsAnzeigen.RunWorkerAsync()
                e.Handled = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub BWDetailsAnzeigen_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWDetailsAnzeigen.DoWork
        DetailsAnzeigen(e)
    End Sub

    Private Sub BWDetailsAnzeigen_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDetailsAnzeigen.RunWorkerCompleted
        picBoxWait.Visible = False
    End Sub
    ''' <summary>
    ''' The cloud import runs off the UI thread. Its completion handler decides how the grid is
    ''' refreshed.
    ''' </summary>
    Private Sub BWCloudeImport_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWCloudeImport.DoWork
        ImportCloudData()
    End Sub
    Private Sub BWCloudeImport_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWCloudeImport.RunWorkerCompleted
        ' objWaitDialog is shared by all workers. It is cleared after closing so later handlers
        ' can test it with IsNothing.
        If Not IsNothing(objWaitDialog) Then objWaitDialog.Close()
        objWaitDialog = Nothing
        ' Any chkTomTomÜberstundenBuchen setting other than "0" enters overtime through
        ' UestdEintragen instead of only reloading via getZeiten.
        If Vorgaben.Vorgabe.GetVorgabewert("chkTomTomÜberstundenBuchen", "0") <> "0" Then
            Call UestdEintragen()
        Else
            getZeiten()
        End If
        ' Compares the row count with the count stored before the import. For example, 12 rows
        ' before and 15 after shows the message, while equal counts stay silent.
        If intCountDataBeforeImport < DGVMZeiten.Rows.Count Then
            EvrovanMsgBox.Show("Es wurden Datensätze Importiert!", EvrovanMsgBoxStyle.PictureInformation, "Datensätze Importiert")
        End If

    End Sub

    Private Sub BWAppZeitenImport_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWAppZeitenImport.DoWork
        ' The importer needs its exchange provider set before ImportZeiten is called.
        Dim objAutoMobZeiterfImport As New AutoMobZeiterfImport(SqlConnect.GetConnectionString)
        objAutoMobZeiterfImport.SetAustauschProvider(MobileZEProvider)
        objAutoMobZeiterfImport.ImportZeiten()
    End Sub

    Private Sub BWAppZeitenImport_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWAppZeitenImport.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then objWaitDialog.Close()
        objWaitDialog = Nothing
        ' The import time is recorded before the grid is reloaded and the rows are counted.
        SetLastImportTime()
        getZeiten()
        If intCountDataBeforeImport < DGVMZeiten.Rows.Count Then
            EvrovanMsgBox.Show("Es wurden Datensätze Importiert!", EvrovanMsgBoxStyle.PictureInformation, "Datensätze Importiert")
        End If
    End Sub

    ''' <summary>
    ''' Booking runs on the worker. Completion only closes the dialog and reloads the grid.
    ''' </summary>
    Private Sub BWBuchen_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWBuchen.DoWork
        Buchen()
    End Sub
    Private Sub BWBuchen_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWBuchen.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then objWaitDialog.Close()
        objWaitDialog = Nothing
        getZeiten()
    End Sub

    ''' <summary>
    ''' Filters are saved first, then pending grid edits are written to the database.
    ''' </summary>
    Private Sub MobileZeiten_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call FilterSpeichern()
        Call SaveChanges()
    End Sub

    ''' <summary>
    ''' Ending the edit on both the grid and the BindingSource commits a cell still being edited
    ''' into the DataTable, so GetChanges includes it.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            DGVMZeiten.EndEdit()
            BSMZeiten.EndEdit()
            SqlRe.DataTable = BSMZeiten.DataSource
            ' Nothing is written when the source is not a DataTable or holds no changed rows.
            If SqlRe.DataTable IsNot Nothing AndAlso SqlRe.DataTable.GetChanges IsNot Nothing Then
                Dim strSql As String
                Dim strCmd As String = "UPDATE ZeitErf_TOMTOMBuchungen SET Auswahl = @Auswahl, Datum = @Datum, ZeitVon = @ZeitVon, ZeitBis = @ZeitBis, Pause = CONVERT(float,@Pause), Bemerkung = @Bemerkung, Kostenstelle = @Kostenstelle, Lohnart = @Lohnart, Multi = CONVERT(float,@Multi), Lohnkosten = CONVERT(float,@Lohnkosten) WHERE ID = @ID"
                For Each row As DataRow In SqlRe.DataTable.GetChanges.Rows
                    ' This formatted text only goes to addTempLog. The statement that is executed
                    ' is the parameterised strCmd.
                    strSql = "UPDATE ZeitErf_TOMTOMBuchungen SET Auswahl = {0}, Datum = '{1}', ZeitVon = '{2}', ZeitBis = '{3}', Pause = CONVERT(float,'{4}'), Bemerkung = '{5}', Kostenstelle = '{6}', Lohnart = {7}, Multi = CONVERT(float,'{8}'), Lohnkosten = CONVERT(float,'{9}') WHERE ID = {10}"
                    ZeitErfAllgemein.addTempLog(String.Format(strSql, IIf(row("Auswahl") = True, 1, 0), row("Datum").ToString.Replace("'", "''"), row("ZeitVon").ToString.Replace("'", "''"), row("ZeitBis").ToString.Replace("'", "''"), row("Pause").ToString.Replace(",", "."), row("Bemerkung").ToString.Replace("'", "''"), row("Kostenstelle").ToString.Replace("'", "''"), IIf(IsDBNull(row("Lohnart")), "NULL", row("Lohnart")), row("Multi").ToString.Replace(",", "."), row("Lohnkosten").ToString.Replace(",", "."), row("ID")), Basis.ProgLog.Wichtigkeit.unkritisch, False)
                    Using cmd As New SqlCommand(strCmd, ZeitErfConnect.SqlConnector.GetSqlCon())
                        ' The Auswahl flag is sent as 1 or 0.
                        cmd.Parameters.AddWithValue("@Auswahl", IIf(row("Auswahl") = True, 1, 0))
                        cmd.Parameters.AddWithValue("@Datum", row("Datum").ToString)
                        cmd.Parameters.AddWithValue("@ZeitVon", row("ZeitVon").ToString)
                        cmd.Parameters.AddWithValue("@ZeitBis", row("ZeitBis").ToString)
                        ' Commas become dots so CONVERT(float, …) on the server can parse the
                        ' number; for example "7,5" is sent as "7.5". Multi and Lohnkosten are
                        ' handled the same way.
                        cmd.Parameters.AddWithValue("@Pause", row("Pause").ToString.Replace(",", "."))
                        cmd.Parameters.AddWithValue("@Bemerkung", row("Bemerkung").ToString)
                        cmd.Parameters.AddWithValue("@Kostenstelle", row("Kostenstelle").ToString)
                        ' A null Lohnart is sent as DBNull, so the column is set to NULL.
                        cmd.Parameters.AddWithValue("@Lohnart", IIf(IsDBNull(row("Lohnart")), DBNull.Value, row("Lohnart")))
                        cmd.Parameters.AddWithValue("@Multi", row("Multi").ToString.Replace(",", "."))
                        cmd.Parameters.AddWithValue("@Lohnkosten", row("Lohnkosten").ToString.Replace(",", "."))
                        cmd.Parameters.AddWithValue("@ID", row("ID"))
                        ' Each changed row gets its own UPDATE keyed by ID. Using disposes the
                        ' command, but the connection from GetSqlCon is left open.
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End If
        Catch ex As Exception
            ' Errors are shown in a message box, and the form closing continues.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls the stored procedure ZeitErf_ZeitenPrüfen with this computer's ID and Auswahl 0. The
    ''' text of the returned rows becomes e.Result.
    ''' </summary>
    Private Sub BWZeitenPruefen_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWZeitenPruefen.DoWork
        Dim cmd As New SqlClient.SqlCommand
        Try
            With cmd
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ZeitErf_ZeitenPrüfen"
                .Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
                .Parameters.AddWithValue("@RechnerID", SqlConnect.GetSqlComputerId)
                .Parameters.AddWithValue("@Auswahl", 0)
                Dim dr As SqlClient.SqlDataReader = .ExecuteReader()

                'Ein neuer DataTable wird erzeugt, der die Daten des Datareader aufnimmt.
                Dim dt As New DataTable
                dt.Load(dr)

                If dt.Rows.Count > 0 Then
                    Dim bescrijving As String = ""
                    For Each rijCount As DataRow In dt.Rows
                        ' Each Beschreibung is followed by a line break; for example, rows "A" and
                        ' "B" give "A", newline, "B", newline.
                        bescrijving = bescrijving & rijCount("Beschreibung") & vbNewLine
                    Next
                    e.Result = bescrijving
                Else
                    ' No returned rows yields an empty string, which the completion handler reads
                    ' as success.
                    e.Result = ""
                End If
            End With
        Catch ex As Exception
        Finally

        End Try
    End Sub

    Private Sub BWZeitenPruefen_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWZeitenPruefen.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then objWaitDialog.Close()
        objWaitDialog = Nothing
        ' UtilString.NZ turns an unset Result into an empty string, which takes the success
        ' branch.
        Dim reason As String = UtilString.NZ(e.Result, "")
        If reason.Equals("") Then
            MessageBox.Show("Alle Zeiten wurden erfolgreich geprüft.", "Zeiten prüfen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            MessageBox.Show("Zeitüberschneidung: " & vbNewLine & reason, "Zeitüberschneidung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

End Class
