''' <summary>
''' A form for batch-deleting time bookings: it lists bookings for an employee-number filter and a
''' date range, and deletes the listed rows on request. Changing the employee combo or either date
''' picker copies the filter into fields and calls LoadData, which shows a wait dialog and starts
''' BWLoadBuchungen. The worker runs the stored procedure ZeitErf_LoadData and hands the resulting
''' table to SetBuchungen on the UI thread, and the completion handler closes the dialog.
''' cmdLoeschen_Click walks the grid rows, deletes each booking and any linked Projekt_Kostenstellen
''' entry, then reloads through LoadData.
''' </summary>
Public Class ZeitErfBuchungenDatenStapelLoeschen

    Private sqlReDaten As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_MitarbeiterDataTable As DataTable
    Private objWaitDialog As Velbefen.ImExportWarteFeld
    ''' <summary>
    ''' vonDatum, bisDatum and Ma are written by UI event handlers and read by the worker in DoWork,
    ''' so a load always uses the filter as it was when the worker read it.
    ''' </summary>
    Private vonDatum As Date
    Private bisDatum As Date
    Private Ma As String
    ''' <summary>
    ''' Stays False until the Shown handler runs, so events raised while the constructor fills the
    ''' controls do not start a load.
    ''' </summary>
    Private isInit As Boolean = False
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadFormular()

    End Sub
    Private Sub LoadFormular()

        ' The date fields are read only after this text is set, so they hold whatever the pickers
        ' show at that point.
        ctlEingAnlageDatum.Text = "Letztes Jahr"
        vonDatum = dtpAnlageDatumVon.Value
        bisDatum = dtpAnlageDatumBis.Value
        LoadMitarbeiterCmb()

    End Sub

    Private Sub LoadMitarbeiterCmb()

        ' The fragment from GetMitarbeiterWhere is appended directly after "Gruppe = 4", so it has
        ' to start with its own connector.
        m_MitarbeiterDataTable = Quatero.Basis.Datenbank.SqlConnect.GetData("Select Nummer, Name1 FROM Adressen WHERE Gruppe = 4" & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False))
        cmbMitarbeiter.DropDownWidth = 375
        ' Display and value both use Nummer, which matches the autocomplete source below; names
        ' appear only in the drop-down grid.
        cmbMitarbeiter.DisplayMember = "Nummer"
        cmbMitarbeiter.ValueMember = "Nummer"
        cmbMitarbeiter.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbMitarbeiter.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbMitarbeiter.LoadAutoCompleteCustomSource(m_MitarbeiterDataTable, "Nummer")

    End Sub

    ''' <summary>
    ''' Loads the employee table lazily if it is still missing, then binds it to the just-in-time
    ''' drop-down grid; the column widths 55 + 300 = 355 fit inside the 375 drop-down width.
    ''' </summary>
    Private Sub cmbMitarbeiter_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbMitarbeiter.EvrovanDataGridViewJustInTimeComboCtl_Load

        If m_MitarbeiterDataTable Is Nothing Then

            LoadMitarbeiterCmb()

        End If

        cmbMitarbeiter.EvrovanJITDataTable = m_MitarbeiterDataTable
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_MitarbeiterDataTable)
        JITDataGridView.Columns("Nummer").Width = 55
        JITDataGridView.Columns("Name1").Width = 300

    End Sub

    Private Sub LoadData()

        ' The Shown handler sets isInit and then calls LoadData itself, so no filter change is
        ' lost by exiting here.
        If isInit = False Then

            Exit Sub

        End If
        Try

            ' Reuses an open wait dialog; the completion handler sets objWaitDialog to Nothing, so
            ' the next load creates a new one. DoEvents lets the dialog paint before the worker
            ' starts.
            If IsNothing(objWaitDialog) Then

                objWaitDialog = New Velbefen.ImExportWarteFeld
                objWaitDialog.AnzeigeText = "Lade Buchungsdaten ... "
                objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.CloudExport
                objWaitDialog.Show()
                Application.DoEvents()

            Else

                objWaitDialog.AnzeigeText = "Lade Buchungsdaten ... "
                objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.CloudExport
                Application.DoEvents()

            End If

            ' If a load is still running, this request is dropped, and a filter change made during
            ' a load is only shown after the next change or reload.
            If BWLoadBuchungen.IsBusy = False Then

                BWLoadBuchungen.RunWorkerAsync()

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchliessen.Click

        Me.Close()

    End Sub

    Private Sub cmbMitarbeiter_TextChanged(sender As Object, e As EventArgs) Handles cmbMitarbeiter.TextChanged

        ' The name box is filled from the typed number; non-numeric text becomes -1 for the lookup
        ' and a missing name becomes an empty string.
        If Not cmbMitarbeiter.Text Is Nothing AndAlso Not cmbMitarbeiter.Text.Equals("") Then

            Me.txtMKName.Text = Basis.Datentypen.UtilString.NZ(ZeitErfAllgemein.GetMitarbeiterName(Basis.Datentypen.UtilInt.NZ(cmbMitarbeiter.Text, -1)), "")

        Else

            Me.txtMKName.Text = ""

        End If

        Ma = cmbMitarbeiter.Text
        LoadData()

    End Sub

    Private Sub dtpAnlageDatumVonBis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAnlageDatumBis.ValueChanged, dtpAnlageDatumVon.ValueChanged

        vonDatum = dtpAnlageDatumVon.Value
        bisDatum = dtpAnlageDatumBis.Value
        LoadData()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread: it builds the command from the filter fields and checks for
    ''' cancellation before the command is built, before it runs, and before the result is handed
    ''' back.
    ''' </summary>
    Private Sub BWLoadBuchungen_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadBuchungen.DoWork

        If BWLoadBuchungen.CancellationPending Then

            e.Cancel = True
            Exit Sub

        End If


        Dim command As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand()
        command.CommandType = CommandType.StoredProcedure
        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        command.CommandText = "ZeitErf_LoadData"

        ' The employee parameter is added only for numeric text that matches an existing Personal
        ' address. For empty, non-numeric or unknown input, the procedure is called with the date
        ' parameters alone.
        If Not Ma Is Nothing AndAlso Not Ma.Equals("") AndAlso IsNumeric(Ma) Then

            Dim objMitarbeiter As Quatero.Adressen.Allgemein.Adresse = New Quatero.Adressen.Allgemein.Adresse(CInt(Ma), Quatero.Adressen.Allgemein.AdrGruppe.Personal)

            If objMitarbeiter.Exists Then

                command.Parameters.AddWithValue("@MAEingrenzen", Basis.Datentypen.UtilInt.Convert(Ma))

            End If

        End If

        command.Parameters.AddWithValue("FilterBeginn", vonDatum)
        command.Parameters.AddWithValue("FilterEnde", bisDatum)

        If BWLoadBuchungen.CancellationPending Then

            e.Cancel = True
            Exit Sub

        End If

        sqlReDaten = ZeitErfConnect.SqlConnector.GetDataEdit(command)
        Dim deleg As SetDatagridviewData = New SetDatagridviewData(AddressOf SetBuchungen)

        If BWLoadBuchungen.CancellationPending Then

            e.Cancel = True
            Exit Sub

        End If
        ' Invoke runs SetBuchungen on the UI thread, because grid and binding source must not be
        ' touched from the worker. The worker waits until the binding is done.
        Me.Invoke(deleg, sqlReDaten.DataTable)

    End Sub

    Public Delegate Sub SetDatagridviewData(ByVal dt As Data.DataTable)
    Private Sub SetBuchungen(ByVal dt As Data.DataTable)

        Try

            ' Clearing the data source first makes the binding source rebind even when a table is
            ' set again.
            BSDaten.DataSource = Nothing
            BSDaten.DataSource = dt
            Me.GridBuchungen.DataSource = Me.BSDaten

        Catch ex As Exception

            MsgBox(ex.Message & ": " & ex.StackTrace)

        End Try

    End Sub

    Private Sub BWLoadBuchungen_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadBuchungen.RunWorkerCompleted

        If Not IsNothing(objWaitDialog) Then

            objWaitDialog.Close()

        End If
        ' Reset here so that LoadData creates a fresh dialog for the next load.
        objWaitDialog = Nothing

    End Sub

    Private Sub ZeitErfBuchungenDatenStapelLoeschen_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        isInit = True
        LoadData()

    End Sub

    Private Sub cmdLoeschen_Click(sender As Object, e As EventArgs) Handles cmdLoeschen.Click


        ' The count shown is the number of grid rows, which is also the number of rows the loop
        ' below processes.
        Dim result As Basis.Forms.EvrovanMsgBoxResult = Basis.Forms.EvrovanMsgBox.Show("Sie sind dabei " & GridBuchungen.Rows.Count & " Zeiten zu löschen." & vbCrLf &
                                                                                 "Möchten Sie diese Zeiten löschen?", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo,
                                                                                 "Löschen", "Abbrechen", "Zeiten löschen")

        If Not result = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

            Exit Sub

        End If

        ' Asks a second time when the range ends less than two years back. For example, if
        ' bisDatum is 18 months ago, Now.AddYears(-2) is earlier, so the extra prompt appears and
        ' the confirmation is logged; if it is 30 months ago, the prompt is skipped.
        If Now.AddYears(-2) <= bisDatum Then

            result = Basis.Forms.EvrovanMsgBox.Show("Sie sind dabei Zeiten die noch nicht älter als 2 Jahre sind zu löschen." & vbCrLf &
                                                                                 "Möchten Sie diese Zeiten trotzdem löschen?", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo,
                                                                                 "Löschen", "Abbrechen", "Zeiten löschen")

            If Not result = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

                Exit Sub

            End If
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.ZeitErf, "Benutzer hat bestätigt, dass Zeiten die nicht älter als 2 Jahre sind, gelöscht werden sollen.")

        End If

        pbLoeschen.Value = 0
        ' The value is raised once per row, so it reaches Maximum exactly at the last row.
        pbLoeschen.Maximum = GridBuchungen.Rows.Count
        pbLoeschen.Visible = True
        Try

            For Each row As DataGridViewRow In GridBuchungen.Rows

                pbLoeschen.Value += 1
                ' Rows flagged in column A are deleted from ZF_Personal_Ausloese by ID, and their
                ' cost-center link comes from ZF_Auslöse_OÜ_Link. All other rows are deleted from
                ' ZF_Personal_Zeiten.
                If CBool(row.Cells("A").Value) Then

                    ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZF_Personal_Ausloese WHERE ID = " & row.Cells("SatzID").Value)
                    ' The link lookup uses the SatzID still held in the grid row after the booking
                    ' itself has been deleted.
                    Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 Art, ProjektNr, LfdNr FROM ZF_Auslöse_OÜ_Link WHERE SatzID = " & row.Cells("SatzID").Value)

                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                        Dim strArt As String = Basis.Datentypen.UtilString.Convert(dt(0)("Art"))
                        Dim strProjektNr As String = Basis.Datentypen.UtilString.Convert(dt(0)("ProjektNr"))
                        ' LfdNr falls back to -1 when the stored value cannot be converted. Single
                        ' quotes in Art and ProjektNr are doubled so they stay inside the SQL
                        ' string literals.
                        Dim intLfdNr As Integer = Basis.Datentypen.UtilInt.Convert(dt(0)("LfdNr"), -1)
                        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM Projekt_Kostenstellen WHERE Art='" & Replace(strArt, "'", "''") & "' AND ProjektNr='" & Replace(strProjektNr, "'", "''") & "' AND LfdNr=" & intLfdNr)

                    End If

                Else

                    ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZF_Personal_Zeiten WHERE SatzID = " & row.Cells("SatzID").Value)

                    If Not Me.Equals(Basis.Datentypen.UtilString.Convert(row.Cells("Art").Value, "")) Then

                        Dim dt As DataTable = Nothing

                        ' Bookings of Art "W" take their cost-center link from
                        ' Projekt_KST_AusstattungVerknüpfung, and every other Art from ZF_OÜ_Link.
                        If Equals(Basis.Datentypen.UtilString.Convert(row.Cells("Art").Value), "W") Then

                            dt = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 Art, ProjektNr, LfdNr FROM Projekt_KST_AusstattungVerknüpfung WHERE SatzID = " & row.Cells("SatzID").Value)

                        Else

                            dt = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 Art, ProjektNr, LfdNr FROM ZF_OÜ_Link WHERE SatzID = " & row.Cells("SatzID").Value)

                        End If

                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                            Dim strArt As String = Basis.Datentypen.UtilString.Convert(dt(0)("Art"))
                            Dim strProjektNr As String = Basis.Datentypen.UtilString.Convert(dt(0)("ProjektNr"))
                            Dim intLfdNr As Integer = Basis.Datentypen.UtilInt.Convert(dt(0)("LfdNr"), -1)
                            ZeitErfConnect.SqlConnector.RunSql("DELETE FROM Projekt_Kostenstellen WHERE Art='" & Replace(strArt, "'", "''") & "' AND ProjektNr='" & Replace(strProjektNr, "'", "''") & "' AND LfdNr=" & intLfdNr)

                        End If

                    End If

                End If

            Next
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.ZeitErf, "Zeiten von " & vonDatum.ToShortDateString & " bis zum " & bisDatum.ToShortDateString & " gelöscht", Basis.ProgLog.Wichtigkeit.unkritisch)

        Catch ex As Exception

            ' An exception stops the loop at the current row; rows deleted before it stay deleted,
            ' and the error text is logged with the selected range.
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.ZeitErf, "Zeiten sollten von " & vonDatum.ToShortDateString & " bis zum " & bisDatum.ToShortDateString & " gelöscht werden." & vbCrLf &
                                  "Fehler " & ex.Message, Basis.ProgLog.Wichtigkeit.unkritisch)

        Finally

            pbLoeschen.Visible = False
            ' Runs on success, on failure and after partial deletion, so the grid always shows
            ' what is left in the database.
            LoadData()

        End Try

    End Sub

End Class
