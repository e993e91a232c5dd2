' Runs the order-search dialog. Suchen clears this ProgID's rows in the temporary result table,
' then starts asynchronous stored-procedure searches for project orders, Regie orders, or both,
' depending on which items are checked; results come back through callbacks and the delegates set
' up in Load. The flags blnProjektSucheLäuft and blnRegieSucheLäuft mark running searches.
' CheckSucheAktiv clears them once the async command is gone or hidden, and OK, Back and closing
' refuse to act while either flag is set. OK passes the chosen rows to objParent, status edits in
' the grid go straight back to the Auftrag table, and the list can be exported to Excel or CSV.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports System.Data.SqlClient


Partial Public Class frmProjektauftragSuchen
    Inherits EvrovanForm

    ''' <summary>
    ''' Builds the status list, the order status and the search-field masks, empties the previous
    ''' result set, then starts one async query per checked program part. Each query reports through
    ''' its own callback, so this method returns before any results exist.
    ''' </summary>
    Private Sub Suchen()

        Dim objBuilder As EvrovanSqlCommandBuilder
        Dim strSuchbegriff As String
        Dim strISQL As String
        Dim strBearbeitungsstatusListe As String = ""
        Dim sngAuftragStatus As Short
        Dim objBearbeitungsstatus As DataTable
        Dim objData As DataRow
        Dim objCommand As New SqlCommand
        Dim objConnection As SqlConnection
        Dim objReg As New RegistryBool

        objConnection = New SqlConnection(SqlConnect.GetConnectionString())

        objConnection.Open()

        ' Refresh the running flags first, so a search that has finished no longer blocks a new
        ' one. A new search is refused while a project, Regie, header-data or address search is
        ' active.
        CheckSucheAktiv()
        If blnProjektSucheLäuft Or blnRegieSucheLäuft Or blnKopfdatenSucheAktiv Or blnAdrSucheAktiv = True Then
            Exit Sub
        End If

        ' "_Beides" is stored as True only when both items 0 and 1 are checked. "_NurAktiv"
        ' mirrors the active-only checkbox, and Load restores it from here.
        If RegKeyFürSpeicherung <> "" Then
            ' Filtereinstellungen speichern

            objReg.SaveSetting(RegKeyFürSpeicherung & "_Beides", Me.AuswahlProgrammteil.GetItemChecked(0) And Me.AuswahlProgrammteil.GetItemChecked(1))
            objReg.SaveSetting(RegKeyFürSpeicherung & "_NurAktiv", Me.blnBearbeitungsstatusAktiv.Checked)
        End If
        objReg = Nothing

        'Liste der auszuwählenden Bearbeitungsstatus
        '''''''''''''''''''''''''''''''''''''''''''''
        If Not IsNothing(Me.AuswahlBearbeitungsStatus.SelectedValue) AndAlso Me.AuswahlBearbeitungsStatus.SelectedValue >= 0 Then
            ' Einen bestimmten Bearbeitungsstatus wurde ausgewählt
            strBearbeitungsstatusListe = Me.AuswahlBearbeitungsStatus.SelectedValue & ";"
        End If

        ' Set by ResultList_RowValidating after a grid edit. The search tool is re-initialised so
        ' the next query does not run on stale prepared data.
        If blnDatenGeändert = True Then
            ' Im Ergebnistool wurden Daten geändert, also neues Tool
            ' initialisieren
            InitProjektSuche(ProgID, False)
            blnDatenGeändert = False
        End If

        ' A null or negative selection means no specific status was chosen. In that case, with
        ' "active only" checked, every status flagged Aktiv is appended; for example, statuses 2
        ' and 5 give "2;5;". With a specific choice the list stays a single entry such as "3;".
        ' With neither, it stays empty.
        If (IsNothing(Me.AuswahlBearbeitungsStatus.SelectedValue) OrElse Me.AuswahlBearbeitungsStatus.SelectedValue < 0) AndAlso Me.blnBearbeitungsstatusAktiv.Checked = True Then
            'Kein bestimmter Bearbeitungsstatus ist ausgewählt. Es sollen die entsprechenden
            'Status berücksichtigt werden, die als aktiv gekennzeichnet sind
            objBearbeitungsstatus = SqlConnect.GetData("SELECT BearbeitungsStatus FROM Auftrag_Bearbeitungsstatus WHERE Aktiv<>0")
            ' Each status is followed by a semicolon, including the last, which gives the list
            ' format passed to @ListeBearbeitungsstatus.
            For Each objData In objBearbeitungsstatus.Rows
                'Liste aufbauen

                strBearbeitungsstatusListe = strBearbeitungsstatusListe & objData("Bearbeitungsstatus") & ";"

            Next

            objBearbeitungsstatus = Nothing

        End If

        'Auftragstatus
        If IsNothing(Me.AuswahlAuftragStatus.SelectedValue) Then
            ' -1 stands for no order status selected and is passed on to both stored procedures as
            ' is.
            sngAuftragStatus = -1
        Else
            sngAuftragStatus = Me.AuswahlAuftragStatus.SelectedValue
        End If

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' Removes the earlier results for this ProgID only, so other ProgIDs sharing the table
        ' keep their rows.
        objCommand.CommandText = "DELETE FROM TMPAuftragSucheErgebnis WHERE ProgID=@ProgID"
        objCommand.Parameters.AddWithValue("@ProgID", ProgID)
        objCommand.ExecuteNonQuery()

        objCommand = Nothing

        'Prüfen welche Suche gestartet werden soll
        '0 = Projektauftrag
        '1 = RegieAuftrag
        '''''''''''''''''''''''''''''''''''''''''''
        strSuchbegriff = Me.Suchbegriff.Text

        ' Item 0 of AuswahlProgrammteil is the project-order search.
        If Me.AuswahlProgrammteil.GetItemChecked(0) = True Then


            ' The direct stored-procedure path is used for the initial load with an empty search
            ' term, or whenever MultiThreadingSuche returns False. Every other case goes through
            ' StartMultiThreadingSuche.
            If (blnOnLoadSuche = True AndAlso strSuchbegriff = "") OrElse MultiThreadingSuche() = False Then

                objBuilder = New EvrovanSqlCommandBuilder(objConnection)

                ' The flag is set before the query starts, so CheckSucheAktiv and the close and OK
                ' guards already treat the search as running.
                blnProjektSucheLäuft = True

                objBuilder.AddParameter("@ProgID", SqlDbType.VarChar, 20, strProgID)
                objBuilder.AddParameter("@Suchbegriff", SqlDbType.VarChar, 100, strSuchbegriff)
                objBuilder.AddParameter("@ListeBearbeitungsstatus", SqlDbType.VarChar, 400, strBearbeitungsstatusListe)
                ' The order status is handed over as text, for example "-1" when nothing was
                ' selected.
                objBuilder.AddParameter("@AuftragStatus", SqlDbType.SmallInt, 2, CStr(sngAuftragStatus))
                objBuilder.AddParameter("@EnthältHKZ", SqlDbType.VarChar, 10, "")
                objBuilder.AddParameter("@EnthältBestellNr", SqlDbType.VarChar, 50, "")

                ' Only the initial load with an empty term asks the procedure for initial results
                ' (1). Every typed search sends 0.
                If blnOnLoadSuche = True AndAlso strSuchbegriff = "" Then
                    objBuilder.AddParameter("@InitResults", SqlDbType.Bit, "1")
                Else
                    objBuilder.AddParameter("@InitResults", SqlDbType.Bit, "0")
                End If


                objAsyncQryAuftrag = New evrovanAsyncCommand()
                ' NEU 29.08.2011: Connection zuweisen
                objAsyncQryAuftrag.Connection = objConnection

                Dim intAdrFelder As Integer
                Dim intAuftragFelder As Integer

                ' Detail search defaults both field masks to Integer.MaxValue unless other values
                ' are configured.
                If blnDetailSuche.Checked Then
                    ' NEU 20.11.2015: Die VorgangsNr soll auch in der Detailsuche
                    '                 standardmäßig durchsucht werden
                    intAdrFelder = VorgabeInt.GetVorgabewert("AUFTR_AdrSuchfelder_2", Integer.MaxValue)
                    intAuftragFelder = VorgabeInt.GetVorgabewert("AUFTR_KopfSuchfelder_2", Integer.MaxValue)
                Else
                    ' The default for the header mask is 2097377 + 2 = 2097379.
                    intAdrFelder = VorgabeInt.GetVorgabewert("AUFTR_AdrSuchfelder_1", 1937)
                    intAuftragFelder = VorgabeInt.GetVorgabewert("AUFTR_KopfSuchfelder_1", 2097377 + 2)
                    ' A stored value of exactly 2097377 is replaced with 2097379 and saved back,
                    ' so the change takes effect once and persists. Any other stored value is used
                    ' unchanged.
                    If intAuftragFelder = 2097377 Then
                        ' NEU 06.06.2013: nachdem der Suchmodus angepaßt wurde, muß die
                        'VorgangNr. mitdurchsucht werden
                        intAuftragFelder = 2097379
                        VorgabeInt.SaveVorgabewert("AUFTR_KopfSuchfelder_1", 2097379)
                    End If
                End If
                ' The masks are passed as strings into Int parameters, so CStr keeps the full
                ' value, for example "2147483647" for MaxValue.
                objBuilder.AddParameter("@AdrFelder", SqlDbType.Int, 4, CStr(intAdrFelder))
                objBuilder.AddParameter("@AuftragFelder", SqlDbType.Int, 4, CStr(intAuftragFelder))

                objAsyncQryAuftrag.Command = objBuilder.GetStoredProcCommand("NETAuftrag_ProjektauftragSuchenV3")
                ' SucheFinishedAuftrag runs when the project query completes.
                objAsyncQryAuftrag.CallBackQueryFinished(AddressOf SucheFinishedAuftrag)

                ' Except on the initial empty-term load, this waits in 100 ms steps until
                ' blnProjektInitLäuft turns False. The calling thread stays blocked for that time.
                If Not (blnOnLoadSuche = True AndAlso strSuchbegriff = "") Then
                    Do While blnProjektInitLäuft = True
                        Threading.Thread.Sleep(100)
                    Loop
                End If

                ' True is passed along with the progress text shown while the query runs.
                objAsyncQryAuftrag.StartQuery("Projektaufträge werden durchsucht...", True)

            Else
                StartMultiThreadingSuche(sngAuftragStatus, strBearbeitungsstatusListe, strSuchbegriff)
            End If

        End If

        ' Item 1 is the Regie search. It can run alongside the project search, so it gets its own
        ' freshly opened connection instead of sharing the one above.
        If Me.AuswahlProgrammteil.GetItemChecked(1) = True Then
            ' Regieauftrag wird gesucht

            blnRegieSucheLäuft = True
            objConnection = New SqlConnection(SqlConnect.GetConnectionString())
            objConnection.Open()

            objBuilder = New EvrovanSqlCommandBuilder(objConnection)

            objBuilder.AddParameter("@ProgID", SqlDbType.VarChar, 20, strProgID)
            objBuilder.AddParameter("@Suchbegriff", SqlDbType.VarChar, 100, strSuchbegriff)
            objBuilder.AddParameter("@ListeBearbeitungsstatus", SqlDbType.VarChar, 400, strBearbeitungsstatusListe)
            objBuilder.AddParameter("@AuftragStatus", SqlDbType.SmallInt, 2, CStr(sngAuftragStatus))
            ' The Regie procedure takes @InitResult, with the same rule as above: 1 only for the
            ' initial load with an empty term.
            If blnOnLoadSuche = True AndAlso strSuchbegriff = "" Then
                ' Alle Aufträge
                objBuilder.AddParameter("@InitResult", SqlDbType.Bit, "1")
            Else
                ' Eingegrenzte Suche nach Suchbegriff
                objBuilder.AddParameter("@InitResult", SqlDbType.Bit, "0")
            End If


            objAsyncQryRegie = New evrovanAsyncCommand()
            ' The connection is taken from the builder, which here is the new Regie connection.
            objAsyncQryRegie.Connection = objBuilder.Connection
            objAsyncQryRegie.Command = objBuilder.GetStoredProcCommand("NETRegie_RegieauftragSuchen")
            objAsyncQryRegie.CallBackQueryFinished(AddressOf SucheFinishedRegie)

            ' SucheFinishedRegie, registered just above, receives the result.
            objAsyncQryRegie.StartQuery("Regieaufträge werden durchsucht...", True)
        End If


        ' Suchergebnisliste ausblenden
        Me.SplitContainer2.SplitterDistance = Me.cmdSuchen.Top + Me.cmdSuchen.Height

    End Sub

    ''' <summary>
    ''' A button search always clears detail mode first, so it uses the "_1" field masks. It also
    ''' re-initialises the search tool before querying.
    ''' </summary>
    Private Sub cmdSuchen_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSuchen.Click
        Me.blnDetailSuche.Checked = False
        InitProjektSuche(ProgID, False)
        Suchen()
    End Sub

    Private Sub Suchbegriff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Suchbegriff.KeyPress
        ' Pressing Enter in the search box starts the same search as the button.
        If e.KeyChar = vbCr Then Call cmdSuchen_Click1(Nothing, Nothing)
    End Sub

    Private Sub ResultList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultList.CellDoubleClick

        Try
            ' Double-clicking a row accepts the selection exactly as OK does.
            Call cmdOK_Click(Nothing, Nothing)

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Filter settings and the window position are saved even when the close is cancelled below.
    ''' </summary>
    Private Sub frmProjektauftragSuchen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Formpositionierung speichern

        Dim objReg As New RegistryStr

        ' A VorgangNr filter is remembered only if it contains "*". Otherwise the stored filter is
        ' cleared.
        If RegKeyFürSpeicherung <> "" Then
            ' Filtereinstellungen speichern

            If InStr(FilterVorgangNr.Text, "*") > 0 Then
                objReg.SaveSetting(RegKeyFürSpeicherung & "_VorgangNrFilter", Me.FilterVorgangNr.Text)
            Else
                objReg.SaveSetting(RegKeyFürSpeicherung & "_VorgangNrFilter", "")
            End If

            objReg.SaveSetting(RegKeyFürSpeicherung & "_DatumEingrenzung", Me.DatumBereichauswahl.Text)
        End If
        objReg = Nothing

        Call UtilForm.SaveWindow(Me, UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize)

        CheckSucheAktiv()
        ' Closing is refused while a project or Regie search is still running.
        e.Cancel = (blnProjektSucheLäuft Or blnRegieSucheLäuft)

    End Sub

    Private Sub frmProjektauftragSuchen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objReg As New RegistryBool
        Dim objReg2 As New RegistryStr

        ' Results from the Regie search and the first project step both go to
        ' CheckResultListLaden. The second project step goes to SucheStep2Beendet.
        delSuchErgebnisAnzeigenRegie = New SuchErgebnisAnzeigen(AddressOf CheckResultListLaden)
        delSuchErgebnisAnzeigenAuftrag = New SuchErgebnisAnzeigen(AddressOf CheckResultListLaden)
        delSuchErgebnisAnzeigenAuftragStep2 = New SuchErgebnisAnzeigen(AddressOf SucheStep2Beendet)

        If RegKeyFürSpeicherung <> "" Then
            ' Filtereinstellungen wiederherstellen
            Me.blnBearbeitungsstatusAktiv.Checked = objReg.GetSetting(RegKeyFürSpeicherung & "_NurAktiv", False)

            Me.FilterVorgangNr.Text = objReg2.GetSetting(RegKeyFürSpeicherung & "_VorgangNrFilter", "")
            ' Fixed start and end dates are set first, so they remain in place if the stored range
            ' name cannot be resolved below.
            Me.VonDatumeingrenzung.Text = DateSerial(1995, 1, 1)
            Me.BisDatumeingrenzung.Text = Date.Today
            Me.DatumBereichauswahl.Text = objReg2.GetSetting(RegKeyFürSpeicherung & "_DatumEingrenzung", "Eingrenzung")

            ' If GetEingrenzung fails for the restored range name, the exception is ignored and
            ' the default dates remain.
            Try
                Me.VonDatumeingrenzung.Text = Me.DatumBereichauswahl.GetEingrenzung.Von
                Me.BisDatumeingrenzung.Text = Me.DatumBereichauswahl.GetEingrenzung.Bis

            Catch Ex As System.Exception

            End Try

        Else

            Me.VonDatumeingrenzung.Text = DateSerial(1995, 1, 1)
            Me.BisDatumeingrenzung.Text = Date.Today

            ' Filtereinstellungen initialisieren
            Me.DatumBereichauswahl.Text = "Eingrenzung"

        End If
        objReg = Nothing
        objReg2 = Nothing

        Try
            ' Any failure while restoring the window layout is ignored, leaving the designer
            ' layout.
            Call UtilForm.RestoreWindow(Me)

        Catch Ex As System.Exception

        End Try

    End Sub

    ''' <summary>
    ''' Leaves the parent with an empty selection and saves the grid options before closing. Nothing
    ''' happens while a search is running.
    ''' </summary>
    Private Sub cmdZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZurück.Click

        CheckSucheAktiv()
        If blnProjektSucheLäuft Or blnRegieSucheLäuft Then Exit Sub

        objParent.GewählterVorgang_Art = ""
        objParent.GewählterVorgang_AuftragNr = ""

        Me.ResultList.SaveOptions()

        Me.Close()

    End Sub

    ''' <summary>
    ''' The parent's list of chosen records is reset even before the running-search check. With
    ''' selected rows, the first one becomes the single choice and every selected row is added to
    ''' the list. With rows but no selection, the first row is used. With no rows, the choice is
    ''' cleared.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim row As DataGridViewRow

        objParent.InitGewählteVorgänge()

        CheckSucheAktiv()
        If blnProjektSucheLäuft Or blnRegieSucheLäuft Then Exit Sub

        If Me.ResultList.SelectedRows.Count > 0 Then
            objParent.GewählterVorgang_Art = Me.ResultList.SelectedRows(0).Cells("Herkunft").Value
            objParent.GewählterVorgang_AuftragNr = Me.ResultList.SelectedRows(0).Cells("ProjektNr").Value

            ' Each selected row contributes its Herkunft and ProjektNr as one entry.
            For Each row In Me.ResultList.SelectedRows
                objParent.AddGewählterVorgang(row.Cells("Herkunft").Value, row.Cells("ProjektNr").Value)
            Next

        ElseIf Me.ResultList.Rows.Count > 0 Then
            objParent.GewählterVorgang_Art = Me.ResultList.Rows(0).Cells("Herkunft").Value
            objParent.GewählterVorgang_AuftragNr = Me.ResultList.Rows(0).Cells("ProjektNr").Value


            objParent.AddGewählterVorgang(Me.ResultList.Rows(0).Cells("Herkunft").Value, Me.ResultList.Rows(0).Cells("ProjektNr").Value)

        Else
            objParent.GewählterVorgang_Art = ""
            objParent.GewählterVorgang_AuftragNr = ""
        End If

        Me.ResultList.SaveOptions()

        Me.Close()

    End Sub

    ''' <summary>
    ''' A flag stays True only while its async command exists and is still Visible. Nothing here
    ''' sets a flag back to True.
    ''' </summary>
    Private Sub CheckSucheAktiv()
        ' TypeName returns "Nothing" for a null reference, so AndAlso never reads Visible on a
        ' missing command.
        blnProjektSucheLäuft = blnProjektSucheLäuft And (TypeName(objAsyncQryAuftrag) <> "Nothing" AndAlso objAsyncQryAuftrag.Visible)
        blnRegieSucheLäuft = blnRegieSucheLäuft And (TypeName(objAsyncQryRegie) <> "Nothing" AndAlso objAsyncQryRegie.Visible)
    End Sub

    Private Sub AuswahlProgrammteil_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AuswahlProgrammteil.LostFocus

        ' Refills the order-status list when the program-part selection loses focus.
        ListeAuftragStatusBesetzen()

    End Sub

    Private Sub SplitContainer4_Panel1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer4.Resize

        ' Both address boxes stretch to the container width minus their left offset and a 10-pixel
        ' margin. For example, width 500 with Left 120 gives 370. The resize is skipped when the
        ' result would not be positive.
        If Me.SplitContainer4.Width - Me.AnschriftKunde.Left - 10 > 0 Then
            Me.AnschriftKunde.Width = Me.SplitContainer4.Width - Me.AnschriftKunde.Left - 10
            Me.AnschriftProjekt.Width = Me.AnschriftKunde.Width
        End If

    End Sub

    Private Sub DatumBereichauswahl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumBereichauswahl.SelectedIndexChanged

        ' Applies the range behind the chosen entry. The list is reloaded unless the initial load
        ' search is in progress.
        Me.VonDatumeingrenzung.Text = Me.DatumBereichauswahl.GetEingrenzung.Von
        Me.BisDatumeingrenzung.Text = Me.DatumBereichauswahl.GetEingrenzung.Bis

        If blnOnLoadSuche = False Then ResultListLaden()

    End Sub

    ''' <summary>
    ''' Leaving a date field reloads the list with the current range.
    ''' </summary>
    Private Sub VonDatumeingrenzung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VonDatumeingrenzung.LostFocus
        Call ResultListLaden()
    End Sub

    Private Sub BisDatumeingrenzung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BisDatumeingrenzung.LostFocus
        Call ResultListLaden()
    End Sub

    ''' <summary>
    ''' The search is initialised with True and then the button search runs, which re-initialises it
    ''' with False before querying.
    ''' </summary>
    Private Sub frmProjektauftragSuchen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        InitProjektSuche(ProgID, True)

        Call cmdSuchen_Click1(sender, e)
    End Sub

    Private Sub FilterVorgangNr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterVorgangNr.LostFocus
        ' The list is reloaded only if the filter text changed.
        If blnFilterChanged Then Call ResultListLaden()
    End Sub

    Private Sub FilterVorgangNr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterVorgangNr.TextChanged
        blnFilterChanged = True
    End Sub

    Private Sub ResultList_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultList.Validated
        ' Shows the number of grid rows as the found-record count.
        Me.AnzeigeAnzahlDatensätze.Text = Me.ResultList.Rows.Count & " Datensätze gefunden"
    End Sub

    ''' <summary>
    ''' Ignored while loading or when neither the row nor the cell is dirty. Otherwise the binding
    ''' source is committed, the change is saved through objData, and the row's BearbeitungsStatus
    ''' is written to Auftrag by ProjektNr.
    ''' </summary>
    Private Sub ResultList_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ResultList.RowValidating

        If BeimLaden = True Then Exit Sub
        If Me.ResultList.IsCurrentRowDirty = False AndAlso Me.ResultList.IsCurrentCellDirty = False Then Exit Sub


        ' Marks the data as changed, so the next Suchen re-initialises the search tool.
        blnDatenGeändert = True

        objBindingSource.EndEdit()
        objData.DataTable = objBindingSource.DataSource
        objData.SaveChanges()

        Me.ResultList.EndEdit()

        Me.ResultList.NotifyCurrentCellDirty(False)

        ' The update command is built on first use and then reused; only its two parameter values
        ' change per row.
        If objCmdUpdateProjekt Is Nothing Then
            objCmdUpdateProjekt = New SqlCommand
            objCmdUpdateProjekt.Connection = SqlConnect.GetSqlCon()
            objCmdUpdateProjekt.CommandType = CommandType.Text
            objCmdUpdateProjekt.CommandText = "UPDATE Auftrag SET BearbeitungsStatus=@BearbeitungsStatus FROM Auftrag WHERE AuftragNr=@AuftragNr"
            objCmdUpdateProjekt.Parameters.Add("@BearbeitungsStatus", SqlDbType.Int)
            objCmdUpdateProjekt.Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)
        End If

        objCmdUpdateProjekt.Parameters("@BearbeitungsStatus").Value = Me.ResultList.CurrentRow.Cells("BearbeitungsStatus").Value
        objCmdUpdateProjekt.Parameters("@AuftragNr").Value = Me.ResultList.CurrentRow.Cells("ProjektNr").Value

        objCmdUpdateProjekt.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Exports the visible result list. If the registry switch is nonzero it writes CSV directly;
    ''' otherwise it fills a new Excel workbook and falls back to CSV when Excel fails.
    ''' </summary>
    Private Sub ListeNachExcel()
        Dim objDataTable As DataTable = objBindingSource.DataSource
        Dim objRow As DataRowView
        Dim strCSV As String

        If RegistryInt.GetSetting(RegistrySection.Auftrag, "VorgangSuche_CSVExport", 0) <> 0 Then
            strCSV = ExportToCSV()
            If strCSV <> "" Then
                If MsgBox(Replace("Es wurde eine CSV Datei erstellt." & vbCrLf & "{0}" & vbCrLf & "Ausgabeverzeichnis anzeigen?", "{0}", strCSV), MsgBoxStyle.YesNo, "CSV Export") = MsgBoxResult.Yes Then

                    Dim startInfo As New System.Diagnostics.ProcessStartInfo
                    ' Launching the directory path opens the folder that contains the CSV file.
                    startInfo.FileName = System.IO.Path.GetDirectoryName(strCSV)
                    startInfo.WindowStyle = ProcessWindowStyle.Normal

                    System.Diagnostics.Process.Start(startInfo)
                End If
            End If

            Exit Sub
        End If

        Try

            Dim objExcel As New ExcelCon
            Dim objApp As Microsoft.Office.Interop.Excel.Application
            Dim objWorksheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim intLine As Integer
            Dim mySource As BindingSource

            objExcel.NewWorkbook()
            objApp = objExcel.ExcelApp
            objWorksheet = objApp.ActiveSheet

            ' Row 1 holds the headers, so data starts on row 2.
            intLine = 2
            ' Kopfdaten eintragen
            objWorksheet.Cells(1, 1) = "Quelle"
            objWorksheet.Cells(1, 2) = "Datum"
            objWorksheet.Cells(1, 3) = "AuftragNr"
            objWorksheet.Cells(1, 4) = "Auftragstatus"
            objWorksheet.Cells(1, 5) = "Bearbeitungsstatus"
            objWorksheet.Cells(1, 6) = "Bezeichnung"
            objWorksheet.Cells(1, 7) = "Gewerk"
            objWorksheet.Cells(1, 8) = "Kunde"
            objWorksheet.Cells(1, 9) = "Projekt"
            objWorksheet.Cells(1, 10) = "Bauherr"
            objWorksheet.Cells(1, 11) = "Postanschrift"
            objWorksheet.Cells(1, 12) = "Angebotnr."
            objWorksheet.Cells(1, 13) = "Rechnungnr."
            objWorksheet.Cells(1, 14) = "ABRechnungnr."
            objWorksheet.Cells(1, 15) = "Sachbearbeiter"
            objWorksheet.Cells(1, 16) = "Verkäufer"
            objWorksheet.Cells(1, 17) = "Bauleiter"
            objWorksheet.Cells(1, 18) = "Datum Angebot"
            objWorksheet.Cells(1, 19) = "Datum Auftrag"
            objWorksheet.Cells(1, 20) = "Datum Rechnung"
            objWorksheet.Cells(1, 21) = "Datum ABRechnung"

            mySource = TryCast(Me.ResultList.DataSource, BindingSource)
            ' Enumerating the binding source yields the rows as the grid currently lists them.
            ' SuchnameAdr1 to SuchnameAdr4 map to Kunde, Projekt, Bauherr and Postanschrift.
            For Each objRow In mySource

                objWorksheet.Cells(intLine, 1) = objRow("Herkunft")
                objWorksheet.Cells(intLine, 2) = objRow("Datum")
                objWorksheet.Cells(intLine, 3) = objRow("ProjektNr")
                objWorksheet.Cells(intLine, 4) = objRow("StatusText")
                objWorksheet.Cells(intLine, 5) = objRow("Bearbeitungsstatus")
                objWorksheet.Cells(intLine, 6) = objRow("Bezeichnung")
                objWorksheet.Cells(intLine, 7) = objRow("Gewerk")
                objWorksheet.Cells(intLine, 8) = objRow("SuchnameAdr1")
                objWorksheet.Cells(intLine, 9) = objRow("SuchnameAdr2")
                objWorksheet.Cells(intLine, 10) = objRow("SuchnameAdr3")
                objWorksheet.Cells(intLine, 11) = objRow("SuchnameAdr4")
                objWorksheet.Cells(intLine, 12) = objRow("AngebotNr")
                objWorksheet.Cells(intLine, 13) = objRow("RechnungNr")
                objWorksheet.Cells(intLine, 14) = objRow("ABRechnungNr")
                objWorksheet.Cells(intLine, 15) = objRow("Sachbearbeiter")
                objWorksheet.Cells(intLine, 16) = objRow("Verkäufer")
                objWorksheet.Cells(intLine, 17) = objRow("Bauleiter")
                objWorksheet.Cells(intLine, 18) = objRow("DruckDatumAngebot")
                objWorksheet.Cells(intLine, 19) = objRow("DruckDatumAuftrag")
                objWorksheet.Cells(intLine, 20) = objRow("DruckDatumRechnung")
                objWorksheet.Cells(intLine, 21) = objRow("DruckDatumABRechnung")

                intLine = intLine + 1
            Next

            ' The workbook is shown only after all rows are written.
            objExcel.Show()

        Catch Ex As System.Exception

            Dim strCSV2 As String
            ' Any Excel failure falls back to CSV, and the error text is included in the prompt.
            strCSV2 = ExportToCSV()
            If strCSV2 <> "" Then
                If MsgBox("Beim Excel Export ist ein Fehler aufgetreten. '" & Ex.Message & "'" & vbCrLf & Replace("Es wurde eine CSV Datei erstellt." & vbCrLf & "{0}" & vbCrLf & "Ausgabeverzeichnis anzeigen?", "{0}", strCSV2), MsgBoxStyle.YesNo, "Excel Exportfehler") = MsgBoxResult.Yes Then

                    Dim startInfo As New System.Diagnostics.ProcessStartInfo
                    startInfo.FileName = System.IO.Path.GetDirectoryName(strCSV2)
                    startInfo.WindowStyle = ProcessWindowStyle.Normal

                    System.Diagnostics.Process.Start(startInfo)
                    ' Only when the user opens the folder is the CSV switch turned on, so later
                    ' exports skip Excel.
                    RegistryInt.SaveSetting(RegistrySection.Auftrag, "VorgangSuche_CSVExport", 1)
                End If
            Else
                ' With no CSV produced either, only the Excel error message is shown.
                MsgBox(Ex.Message)

            End If

        End Try

    End Sub


End Class
