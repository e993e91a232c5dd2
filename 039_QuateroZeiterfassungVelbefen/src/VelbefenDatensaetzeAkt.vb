' Compares the site address records held in an import store with the current project and order
' addresses in the time-recording database, and writes the rows the user picks back to that store.
' Loading calls LoadData, which empties the right-hand table and starts BWLoadData. On the worker
' thread LadeDaten builds one row per import record with an Anders flag and passes it through
' Invoke to SetDataTable, which binds the left grid. When the worker completes, FormatDatagrid
' greys unchanged rows and applies the differences-only filter. Buttons and right-button drag move
' rows between the left table behind BSDaten and dtZuAktualisieren. The update button runs
' AktualisiereDaten on BWAktualisieren and then reloads through LoadData.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Public Class VelbefenDatensaetzeAkt
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Both background workers share this one field. Each is created just before RunWorkerAsync,
    ''' and each completion handler disposes it and sets it to Nothing.
    ''' </summary>
    Private WaitDialog As ImExportWarteFeld
    ''' <summary>
    ''' Right-hand table of rows chosen for update. Every LoadData call replaces it with a new empty
    ''' table. The Rows.Add calls fill it by position, so its column order (VorgangsArt, VorgangsNr,
    ''' Straße, PLZ, Ort, ProjektName, RechAdr, PNR, Anders, AnlageDatum) must stay as built in
    ''' LoadData.
    ''' </summary>
    Private dtZuAktualisieren As DataTable
    ''' <summary>
    ''' Provides the SOAP client and the login that both the load path and the update path pass to
    ''' the web service.
    ''' </summary>
    Dim objVelbefenServiceProvider As New ServiceProvider

    ''' <summary>
    ''' Used with Invoke so that the table built on the worker thread is bound on the UI thread.
    ''' </summary>
    Delegate Sub SetDataDelegat(ByVal dgrv As DataTable)

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keeps the four move buttons in a centre column and splits the remaining width between the
    ''' two grids. Me.Width / 2 is a Double that is rounded on assignment. For Width 1000: x = 487,
    ''' the left grid is 462 wide, the right grid starts at 523 and is 452 wide. For Width 1001:
    ''' 487.5 rounds to 488.
    ''' </summary>
    Private Sub VelbefenDatensaetzeAkt_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Dim x As Integer = Me.Width / 2 - 13

        btnEinsAusw.Location = New Point(x, btnEinsAusw.Location.Y)
        btnAllesAusw.Location = New Point(x, btnAllesAusw.Location.Y)
        btnEinsLoesch.Location = New Point(x, btnEinsLoesch.Location.Y)
        btnAllesLoesch.Location = New Point(x, btnAllesLoesch.Location.Y)

        Dim y As Integer = (x - 25)
        dgrvVorhandeneDaten.Width = y

        dgrvZuAktualisierende.Location = New Point(x + 26 + 10, dgrvZuAktualisierende.Location.Y)
        dgrvZuAktualisierende.Width = y - 10

        ' Aligns the right label 3 pixels left of the right grid, at the same height as the left
        ' label.
        lblAuswUpdate.Location = New Point(dgrvZuAktualisierende.Location.X - 3, lblAuswVorhandene.Location.Y)
    End Sub

    Private Sub VelbefenDatensaetzeAkt_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadData()
    End Sub

    ''' <summary>
    ''' Starts a full reload. Because the right table is rebuilt empty, any rows chosen before the
    ''' reload are dropped, including those just written by an update. RunWorkerAsync throws if
    ''' BWLoadData is still busy.
    ''' </summary>
    Private Sub LoadData()
        dtZuAktualisieren = New DataTable
        dtZuAktualisieren.Columns.Add("VorgangsArt")
        dtZuAktualisieren.Columns.Add("VorgangsNr")
        dtZuAktualisieren.Columns.Add("Straße")
        dtZuAktualisieren.Columns.Add("PLZ")
        dtZuAktualisieren.Columns.Add("Ort")
        dtZuAktualisieren.Columns.Add("ProjektName")
        dtZuAktualisieren.Columns.Add("RechAdr")
        dtZuAktualisieren.Columns.Add("PNR")
        dtZuAktualisieren.Columns.Add("Anders")
        dtZuAktualisieren.Columns.Add("AnlageDatum")

        Try
            ' Setting the source to Nothing first detaches the previous table before the new one
            ' is attached.
            BSAktualDaten.DataSource = Nothing
            BSAktualDaten.DataSource = dtZuAktualisieren
            dgrvZuAktualisierende.DataSource = BSAktualDaten
        Catch ex As Exception

        End Try

        WaitDialog = New ImExportWarteFeld
        WaitDialog.AnzeigeText = "Baustellendaten werden verglichen ..."
        WaitDialog.Picture = ImExportWarteFeld.ImExportGif.Status
        WaitDialog.Show()
        ' Lets the wait dialog paint before the worker starts.
        Application.DoEvents()

        BWLoadData.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after loading and after each move. Rows whose Anders value converts to
    ''' False are drawn light grey. CheckUpdate then hides or shows those rows according to the
    ''' checkbox.
    ''' </summary>
    Private Sub FormatDatagrid()
        Try
            For Each drwGridRow As DataGridViewRow In Me.dgrvVorhandeneDaten.Rows
                If UtilBool.NZ(drwGridRow.Cells("Anders").Value) = False Then
                    drwGridRow.DefaultCellStyle.ForeColor = Color.LightGray
                End If
            Next

            CheckUpdate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the BWLoadData thread. It reads the import records, looks up each one's current
    ''' address, and flags with Anders = 1 any record where project name, street, postcode, town or
    ''' billing address differs. Errors are swallowed, per row and for the whole method, so a
    ''' failure can leave the left grid empty or short.
    ''' </summary>
    Private Sub LadeDaten()
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Cutoff is 1 January of the current year minus the setting AnzJahrVergleich (default
            ' 2). The "dd.mm.yyyy" string is turned into a DateTime by an implicit conversion that
            ' uses the current culture.
            Dim tmpDate As DateTime = "01.01." & DateTime.Now.Year - UtilInt.NZ(RegistryInt.GetSetting(RegistrySection.ZeiterfVelbefen, "AnzJahrVergleich", 2))
            ' When this setting is False, no cutoff is applied to either the import records or the
            ' order lookup.
            Dim bolAnzAktiv As Boolean = UtilBool.NZ(RegistryBool.GetSetting(RegistrySection.ZeiterfVelbefen, "AnzVergleichJahrAktiv", True))

            Dim objVelbefenConnection As New ZeitErfVelbefenConnect
            ' Typed table that receives the import records. Table.Load and the converter fill it
            ' by column name.
            Dim vorhandeneDaten As New DataTable
            vorhandeneDaten.Columns.Add(New DataColumn("VorgangsArt", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("VorgangsNr", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("Straße", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("PLZ", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("Ort", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("Projektname", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("RechAdr", GetType(String)))
            vorhandeneDaten.Columns.Add(New DataColumn("PNR", GetType(Integer)))
            vorhandeneDaten.Columns.Add(New DataColumn("AnlageDatum", GetType(Date)))


            ' Setting VelbefenWebservice chooses the source. "1", also the default, uses the web
            ' service; any other value reads the table directly. AktualisiereDaten switches on the
            ' same setting.
            If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") = "1" Then
                ' The service returns the records, and the converter applies the cutoff when
                ' bolAnzAktiv is set. If the call fails, a message box is raised from the worker
                ' thread, the assignment is skipped, and the comparison runs on the table as it
                ' was.
                Dim objLsBSDaten() As VelbefenService.BSDaten
                Try
                    Dim service As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                    objLsBSDaten = service.GetBSDaten(objVelbefenServiceProvider.GetLogin())
                    vorhandeneDaten = VelbefenServiceConverter.GetBaustellendatenAkt(objLsBSDaten, vorhandeneDaten, bolAnzAktiv, tmpDate)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "WebFehler Datensätze abrufen")
                End Try
            Else
                ' Reads only rows not marked as deleted, optionally limited to records created on
                ' or after the cutoff. The cutoff is embedded as text, so the server must parse
                ' the client's culture-formatted date.
                Dim SQLCmd As New SqlClient.SqlCommand
                Try
                    SQLCmd.Connection = objVelbefenConnection.GetConnection
                    SQLCmd.CommandType = CommandType.Text

                    If bolAnzAktiv = True Then
                        SQLCmd.CommandText = "SELECT [VorgangsArt], [VorgangsNr], [Straße], [PLZ], [Ort], [Projektname], [RechAdr], [PNR], [AnlageDatum] FROM Import_Baustellendaten WHERE Geloescht = 0 AND AnlageDatum >= CONVERT(datetime,'" & tmpDate & "')"
                    Else
                        SQLCmd.CommandText = "SELECT [VorgangsArt], [VorgangsNr], [Straße], [PLZ], [Ort], [Projektname], [RechAdr], [PNR], [AnlageDatum] FROM Import_Baustellendaten WHERE Geloescht = 0"
                    End If

                    SQLCmd.Connection.Open()
                    Dim DataReader As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                    vorhandeneDaten.Load(DataReader)
                Catch ex As Exception

                Finally
                    ' Runs in Finally so the connection is closed even when the query or Load
                    ' fails.
                    SQLCmd.Connection.Close()
                End Try
            End If


            ' A single command is reused for every record. Its parameters are cleared before each
            ' lookup.
            Dim cmdZeiterfassung As New SqlClient.SqlCommand

            ' Output table bound to the left grid. Its columns are untyped, so PNR, Anders and the
            ' date are stored as strings. Its column order matches dtZuAktualisieren so rows can
            ' be moved by position.
            Dim zuAktualisierendeDaten As New DataTable
            zuAktualisierendeDaten.Columns.Add("VorgangsArt")
            zuAktualisierendeDaten.Columns.Add("VorgangsNr")
            zuAktualisierendeDaten.Columns.Add("Straße")
            zuAktualisierendeDaten.Columns.Add("PLZ")
            zuAktualisierendeDaten.Columns.Add("Ort")
            zuAktualisierendeDaten.Columns.Add("ProjektName")
            zuAktualisierendeDaten.Columns.Add("RechAdr")
            zuAktualisierendeDaten.Columns.Add("PNR")
            zuAktualisierendeDaten.Columns.Add("Anders")
            zuAktualisierendeDaten.Columns.Add("AnlageDatum")


            cmdZeiterfassung.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

            ' A record whose VorgangsArt or VorgangsNr is DBNull fails the String conversion. The
            ' empty Catch then leaves that record out of the grid.
            For Each row As DataRow In vorhandeneDaten.Rows

                Try
                    Dim aktVGA As String = row.Item("VorgangsArt")
                    Dim aktVno As String = row.Item("VorgangsNr")
                    Dim aktProjektnameE As String = UtilString.NZ(row.Item("Projektname"))
                    Dim aktStrasseE As String = UtilString.NZ(row.Item("Straße"))
                    Dim aktPLZE As String = UtilString.NZ(row.Item("PLZ"))
                    Dim aktOrtE As String = UtilString.NZ(row.Item("Ort"))
                    Dim aktRechAdrE As String = UtilString.NZ(row.Item("RechAdr"))
                    Dim aktPNrE As Integer = UtilInt.NZ(row.Item("PNR"))
                    Dim aktAnlageDatum As DateTime = UtilDate.Convert(row.Item("AnlageDatum"))
                    Dim aktDaten As DataTable
                    Dim anders As Integer = 0


                    ' These stay empty when the lookup finds no row, so any import record with a
                    ' non-empty value is then flagged as different.
                    Dim Projektname As String = ""
                    Dim Straße As String = ""
                    Dim PLZ As String = ""
                    Dim Ort As String = ""
                    Dim RechAdr As String = ""
                    Dim MonteurNr As Integer = 0

                    ' Type "P" is looked up through the project stored procedure, which supplies
                    ' the name as Name1 and no fitter number. Every other type is looked up in
                    ' KleinteilKopf.
                    If aktVGA.Equals("P") Then
                        cmdZeiterfassung.CommandType = CommandType.StoredProcedure
                        cmdZeiterfassung.CommandText = "ZeitErf_GetProjektadresse"

                        ' Clearing is required because the same command object carries the
                        ' previous record's parameter.
                        cmdZeiterfassung.Parameters.Clear()
                        cmdZeiterfassung.Parameters.AddWithValue("@AuftragNr", aktVno)

                        aktDaten = ZeitErfConnect.SqlConnector.GetData(cmdZeiterfassung)

                        If aktDaten.Rows.Count > 0 Then
                            Projektname = UtilString.NZ(aktDaten.Rows(0).Item("Name1"))
                            Straße = UtilString.NZ(aktDaten.Rows(0).Item("Straße"))
                            PLZ = UtilString.NZ(aktDaten.Rows(0).Item("PLZ"))
                            Ort = UtilString.NZ(aktDaten.Rows(0).Item("Ort"))
                            RechAdr = UtilString.NZ(aktDaten.Rows(0).Item("RechAdr"))
                            MonteurNr = 0
                        End If

                    Else

                        cmdZeiterfassung.Parameters.Clear()
                        cmdZeiterfassung.Parameters.AddWithValue("@AuftragNr", aktVno)

                        cmdZeiterfassung.CommandType = CommandType.Text


                        ' With the cutoff active, an order captured before the cutoff returns no
                        ' row. Its current values then stay empty and it is flagged as different.
                        If bolAnzAktiv = True Then
                            cmdZeiterfassung.CommandText = "SELECT CONVERT(varchar(1),'R') As VorgangsArt, CONVERT(varchar(50),Nummer) As VorgangsNr, Convert(varchar(50),B_Straße) As Straße, CONVERT(varchar(6),B_PLZ) As PLZ, CONVERT(varchar(50),B_Ort) As Ort, CONVERT(varchar(100),B_Name1) as Projektname, Convert(varchar(170),(Name1 + ', ' + Straße + ', ' + PLZ + ', ' + Ort)) AS RechAdr FROM KleinteilKopf WHERE ErfassungsDatum >= CONVERT(datetime,'" & tmpDate & "') AND Nummer = @AuftragNr"
                        Else
                            cmdZeiterfassung.CommandText = "SELECT CONVERT(varchar(1),'R') As VorgangsArt, CONVERT(varchar(50),Nummer) As VorgangsNr, Convert(varchar(50),B_Straße) As Straße, CONVERT(varchar(6),B_PLZ) As PLZ, CONVERT(varchar(50),B_Ort) As Ort, CONVERT(varchar(100),B_Name1) as Projektname, Convert(varchar(170),(Name1 + ', ' + Straße + ', ' + PLZ + ', ' + Ort)) AS RechAdr FROM KleinteilKopf WHERE Nummer = @AuftragNr"
                        End If

                        aktDaten = ZeitErfConnect.SqlConnector.GetData(cmdZeiterfassung)

                        If aktDaten.Rows.Count > 0 Then
                            Projektname = UtilString.NZ(aktDaten.Rows(0).Item("Projektname"))
                            Straße = UtilString.NZ(aktDaten.Rows(0).Item("Straße"))
                            PLZ = UtilString.NZ(aktDaten.Rows(0).Item("PLZ"))
                            Ort = UtilString.NZ(aktDaten.Rows(0).Item("Ort"))
                            RechAdr = UtilString.NZ(aktDaten.Rows(0).Item("RechAdr"))
                            ' Only the first AngestelltenNr found is used, and single quotes in
                            ' the number are doubled. The fitter number is carried into the output
                            ' but is not part of the comparison.
                            MonteurNr = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT AngestelltenNr FROM KT_ABA_Termin WHERE Nummer = '" & aktVno.Replace("'", "''") & "'"))
                        End If
                    End If

                    ' Stops at the first field that differs. String.Equals is ordinal and
                    ' case-sensitive, so "Hauptstr. 1" against "Hauptstr. 1 " or "hauptstr. 1"
                    ' sets anders = 1. PNR and AnlageDatum are never compared.
                    If Projektname.Equals(aktProjektnameE) = False Then
                        anders = 1
                    Else
                        If Straße.Equals(aktStrasseE) = False Then
                            anders = 1
                        Else
                            If PLZ.Equals(aktPLZE) = False Then
                                anders = 1
                            Else
                                If Ort.Equals(aktOrtE) = False Then
                                    anders = 1
                                Else
                                    If RechAdr.Equals(aktRechAdrE) = False Then
                                        anders = 1
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' The output row holds the current database values, not the import values,
                    ' together with the import record's creation date. Moving the row right and
                    ' updating therefore writes these current values.
                    Dim newRowV As DataRow = zuAktualisierendeDaten.NewRow
                    newRowV.Item("VorgangsArt") = aktVGA
                    newRowV.Item("VorgangsNr") = aktVno
                    newRowV.Item("Straße") = Straße
                    newRowV.Item("PLZ") = PLZ
                    newRowV.Item("Ort") = Ort
                    newRowV.Item("ProjektName") = Projektname
                    newRowV.Item("RechAdr") = RechAdr
                    newRowV.Item("PNR") = MonteurNr
                    newRowV.Item("Anders") = anders
                    newRowV.Item("AnlageDatum") = aktAnlageDatum

                    zuAktualisierendeDaten.Rows.Add(newRowV)
                Catch ex As Exception

                End Try

            Next

            ' Invoke runs SetDataTable on the UI thread and blocks this worker until binding is
            ' finished.
            Invoke(New SetDataDelegat(AddressOf SetDataTable), zuAktualisierendeDaten)
        Catch ex As Exception

        Finally
            Cursor.Current = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds the comparison result to the left grid and applies the filter. Greying is left to
    ''' FormatDatagrid, which runs when the worker completes.
    ''' </summary>
    Private Sub SetDataTable(ByVal dgrv As DataTable)
        Try
            BSDaten.DataSource = Nothing
            BSDaten.DataSource = dgrv
            dgrvVorhandeneDaten.DataSource = BSDaten
        Catch ex As Exception

        End Try

        CheckUpdate()
    End Sub

    Private Sub BWLoadData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadData.DoWork
        LadeDaten()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once LadeDaten returns, whether or not it succeeded.
    ''' </summary>
    Private Sub BWLoadData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadData.RunWorkerCompleted
        WaitDialog.Dispose()
        WaitDialog = Nothing

        FormatDatagrid()
    End Sub

    Private Sub cbUnterschiede_CheckedChanged(sender As Object, e As EventArgs) Handles cbUnterschiede.CheckedChanged
        CheckUpdate()
    End Sub

    ''' <summary>
    ''' Shows or hides the rows whose Anders value is False: hidden when "differences only" is
    ''' checked, shown otherwise. The CurrencyManager is suspended because a bound DataGridView
    ''' throws when its current row is made invisible.
    ''' </summary>
    Private Sub CheckUpdate()
        ' Nothing is bound before the first load finishes.
        If Me.dgrvVorhandeneDaten.DataSource Is Nothing Then Exit Sub

        Dim cm As CurrencyManager = TryCast(Me.BindingContext(Me.dgrvVorhandeneDaten.DataSource), CurrencyManager)

        If cm Is Nothing Then Exit Sub

        cm.SuspendBinding()

        For Each drwGridRow As DataGridViewRow In Me.dgrvVorhandeneDaten.Rows
            If UtilBool.NZ(drwGridRow.Cells("Anders").Value) = False Then
                drwGridRow.Visible = Not cbUnterschiede.Checked
            End If
        Next

        cm.ResumeBinding()
    End Sub

    ''' <summary>
    ''' A right-button press starts dragging the selected rows. The other grid's DragDrop handler
    ''' receives them.
    ''' </summary>
    Private Sub dgrvVorhandeneDaten_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgrvVorhandeneDaten.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            dgrvVorhandeneDaten.DoDragDrop(dgrvVorhandeneDaten.SelectedRows, DragDropEffects.Move)
        End If
    End Sub

    Private Sub dgrvZuAktualisierende_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgrvZuAktualisierende.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            dgrvZuAktualisierende.DoDragDrop(dgrvZuAktualisierende.SelectedRows, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Any drag is accepted as a move. The drop handler itself reads the
    ''' DataGridViewSelectedRowCollection.
    ''' </summary>
    Private Sub dgrvZuAktualisierende_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvZuAktualisierende.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub dgrvVorhandeneDaten_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvVorhandeneDaten.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Adds each dragged row to the right table, then removes it from the left grid. Removal
    ''' happens in a second loop so the selected collection is not changed while it is being
    ''' enumerated.
    ''' </summary>
    Private Sub dgrvZuAktualisierende_DragDrop(sender As Object, e As DragEventArgs) Handles dgrvZuAktualisierende.DragDrop
        Try
            Dim rowColType As Type = GetType(DataGridViewSelectedRowCollection)
            Dim selRowsV As DataGridViewSelectedRowCollection = e.Data.GetData(rowColType)
            Dim delRows As New Collection(Of DataGridViewRow)

            For Each drwRow As DataGridViewRow In selRowsV
                ' Only nine values are passed, so the tenth column, AnlageDatum, stays empty for
                ' rows moved by dragging.
                dtZuAktualisieren.Rows.Add(UtilString.Convert(drwRow.Cells("VorgangsArt").Value), UtilString.Convert(drwRow.Cells("VorgangsNr").Value), _
                                           UtilString.Convert(drwRow.Cells("Straße").Value), UtilString.Convert(drwRow.Cells("PLZ").Value), _
                                           UtilString.Convert(drwRow.Cells("Ort").Value), UtilString.Convert(drwRow.Cells("ProjektName").Value), _
                                           UtilString.Convert(drwRow.Cells("RechAdr").Value), UtilInt.Convert(drwRow.Cells("PNR").Value), UtilInt.Convert(drwRow.Cells("Anders").Value))
                delRows.Add(drwRow)
            Next

            For Each rowDel As DataGridViewRow In delRows
                dgrvVorhandeneDaten.Rows.Remove(rowDel)
            Next

        Catch ex As Exception

        End Try

        FormatDatagrid()
    End Sub

    ''' <summary>
    ''' Moves every row of the right grid back into the left table, whichever rows were dragged,
    ''' then reapplies greying and filtering.
    ''' </summary>
    Private Sub dgrvVorhandeneDaten_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvVorhandeneDaten.DragDrop
        Try
            Dim delRows As New Collection(Of DataGridViewRow)
            ' This is the table SetDataTable bound, so rows added here show up in the left grid.
            Dim aktTable As DataTable = BSDaten.DataSource

            ' As with the other drop, only nine values are passed, so AnlageDatum stays empty.
            For Each drwRow As DataGridViewRow In dgrvZuAktualisierende.Rows
                aktTable.Rows.Add(UtilString.Convert(drwRow.Cells("VorgangsArt").Value), UtilString.Convert(drwRow.Cells("VorgangsNr").Value), _
                                  UtilString.Convert(drwRow.Cells("Straße").Value), UtilString.Convert(drwRow.Cells("PLZ").Value), _
                                  UtilString.Convert(drwRow.Cells("Ort").Value), UtilString.Convert(drwRow.Cells("ProjektName").Value), _
                                  UtilString.Convert(drwRow.Cells("RechAdr").Value), UtilInt.Convert(drwRow.Cells("PNR").Value), UtilInt.Convert(drwRow.Cells("Anders").Value))
                delRows.Add(drwRow)
            Next

            For Each rowDel As DataGridViewRow In delRows
                dgrvZuAktualisierende.Rows.Remove(rowDel)
            Next

        Catch ex As Exception

        End Try
        FormatDatagrid()
    End Sub

    ''' <summary>
    ''' Clearing the other grid's selection means only one grid shows selected rows at a time.
    ''' </summary>
    Private Sub dgrvZuAktualisierende_GotFocus(sender As Object, e As System.EventArgs) Handles dgrvZuAktualisierende.GotFocus
        dgrvVorhandeneDaten.ClearSelection()
    End Sub

    Private Sub dgrvVorhandeneDaten_GotFocus(sender As Object, e As System.EventArgs) Handles dgrvVorhandeneDaten.GotFocus
        dgrvZuAktualisierende.ClearSelection()
    End Sub

    ''' <summary>
    ''' Copies each selected left row, including its creation date, into the right table and removes
    ''' it from the left grid.
    ''' </summary>
    Private Sub btnEinsAusw_Click(sender As Object, e As System.EventArgs) Handles btnEinsAusw.Click
        Try
            If dgrvVorhandeneDaten.SelectedRows.Count > 0 Then
                For Each drwRow As DataGridViewRow In dgrvVorhandeneDaten.SelectedRows
                    dtZuAktualisieren.Rows.Add(UtilString.Convert(drwRow.Cells("VorgangsArt").Value), UtilString.Convert(drwRow.Cells("VorgangsNr").Value), _
                                           UtilString.Convert(drwRow.Cells("Straße").Value), UtilString.Convert(drwRow.Cells("PLZ").Value), _
                                           UtilString.Convert(drwRow.Cells("Ort").Value), UtilString.Convert(drwRow.Cells("ProjektName").Value), _
                                           UtilString.Convert(drwRow.Cells("RechAdr").Value), UtilInt.Convert(drwRow.Cells("PNR").Value), UtilInt.Convert(drwRow.Cells("Anders").Value), _
                                           UtilDate.Convert(drwRow.Cells("AnlageDatum").Value))
                    dgrvVorhandeneDaten.Rows.Remove(drwRow)
                Next

                dgrvVorhandeneDaten.ClearSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves all left rows to the right table. When "differences only" is checked, rows with Anders
    ''' 0 are hidden and are skipped. With 10 rows of which 3 differ, 3 move and 7 stay. Removal is
    ''' deferred to the second loop.
    ''' </summary>
    Private Sub btnAlleAusw_Click(sender As Object, e As System.EventArgs) Handles btnAllesAusw.Click
        Try
            If dgrvVorhandeneDaten.Rows.Count > 0 Then
                Dim delRows As New Collection(Of DataGridViewRow)
                For Each drwRow As DataGridViewRow In dgrvVorhandeneDaten.Rows
                    If cbUnterschiede.Checked = True AndAlso UtilInt.Convert(drwRow.Cells("Anders").Value) = 0 Then
                        Continue For
                    Else
                        dtZuAktualisieren.Rows.Add(UtilString.Convert(drwRow.Cells("VorgangsArt").Value), UtilString.Convert(drwRow.Cells("VorgangsNr").Value), _
                                           UtilString.Convert(drwRow.Cells("Straße").Value), UtilString.Convert(drwRow.Cells("PLZ").Value), _
                                           UtilString.Convert(drwRow.Cells("Ort").Value), UtilString.Convert(drwRow.Cells("ProjektName").Value), _
                                           UtilString.Convert(drwRow.Cells("RechAdr").Value), UtilInt.Convert(drwRow.Cells("PNR").Value), UtilInt.Convert(drwRow.Cells("Anders").Value), _
                                           UtilDate.Convert(drwRow.Cells("AnlageDatum").Value))
                        delRows.Add(drwRow)
                    End If
                Next

                For Each drwRow2 As DataGridViewRow In delRows
                    dgrvVorhandeneDaten.Rows.Remove(drwRow2)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the selected right rows to the end of the left table, then greys and filters them
    ''' again through FormatDatagrid.
    ''' </summary>
    Private Sub btnEinsLoesch_Click(sender As Object, e As System.EventArgs) Handles btnEinsLoesch.Click
        Try
            Dim aktTable As DataTable = BSDaten.DataSource
            If dgrvZuAktualisierende.SelectedRows.Count > 0 Then
                For Each drwRow As DataGridViewRow In dgrvZuAktualisierende.SelectedRows
                    aktTable.Rows.Add(UtilString.Convert(drwRow.Cells("VorgangsArt").Value), UtilString.Convert(drwRow.Cells("VorgangsNr").Value), _
                       UtilString.Convert(drwRow.Cells("Straße").Value), UtilString.Convert(drwRow.Cells("PLZ").Value), _
                       UtilString.Convert(drwRow.Cells("Ort").Value), UtilString.Convert(drwRow.Cells("ProjektName").Value), _
                       UtilString.Convert(drwRow.Cells("RechAdr").Value), UtilInt.Convert(drwRow.Cells("PNR").Value), UtilInt.Convert(drwRow.Cells("Anders").Value), _
                       UtilDate.Convert(drwRow.Cells("AnlageDatum").Value))
                    dgrvZuAktualisierende.Rows.Remove(drwRow)
                Next

                dgrvZuAktualisierende.ClearSelection()

                FormatDatagrid()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns right rows to the left table, skipping those with Anders 0 while "differences only"
    ''' is checked. Such rows can be on the right if they were moved while the filter was off.
    ''' </summary>
    Private Sub btnAlleloesch_Click(sender As Object, e As EventArgs) Handles btnAllesLoesch.Click
        Try
            If dgrvZuAktualisierende.Rows.Count > 0 Then
                Dim delRows As New Collection(Of DataGridViewRow)
                Dim aktTable As DataTable = BSDaten.DataSource
                For Each drwRow As DataGridViewRow In dgrvZuAktualisierende.Rows

                    If cbUnterschiede.Checked = True AndAlso UtilInt.Convert(drwRow.Cells("Anders").Value) = 0 Then
                        Continue For
                    Else
                        aktTable.Rows.Add(UtilString.Convert(drwRow.Cells("VorgangsArt").Value), UtilString.Convert(drwRow.Cells("VorgangsNr").Value), _
                                           UtilString.Convert(drwRow.Cells("Straße").Value), UtilString.Convert(drwRow.Cells("PLZ").Value), _
                                           UtilString.Convert(drwRow.Cells("Ort").Value), UtilString.Convert(drwRow.Cells("ProjektName").Value), _
                                           UtilString.Convert(drwRow.Cells("RechAdr").Value), UtilInt.Convert(drwRow.Cells("PNR").Value), UtilInt.Convert(drwRow.Cells("Anders").Value), _
                                           UtilDate.Convert(drwRow.Cells("AnlageDatum").Value))
                        delRows.Add(drwRow)
                    End If
                Next

                For Each drwRow2 As DataGridViewRow In delRows
                    dgrvZuAktualisierende.Rows.Remove(drwRow2)
                Next

                FormatDatagrid()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts the write-back on BWAktualisieren. Its completion handler disposes the dialog and
    ''' reloads.
    ''' </summary>
    Private Sub btnAktialisieren_Click(sender As Object, e As System.EventArgs) Handles btnAktialisieren.Click
        WaitDialog = New ImExportWarteFeld
        WaitDialog.AnzeigeText = "Baustellendaten werden aktualisiert ..."
        WaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudExport
        WaitDialog.Show()
        Application.DoEvents()

        BWAktualisieren.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the BWAktualisieren thread and reads the rows straight from the right grid. The
    ''' VelbefenWebservice setting is read again for each row. Each row is handled on its own: a
    ''' failure shows a message and the loop goes on with the next row.
    ''' </summary>
    Private Sub AktualisiereDaten()
        ' The client is created even when every row goes through the SQL path.
        Dim service As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()

        For Each drwRow As DataGridViewRow In dgrvZuAktualisierende.Rows
            If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
                Dim objVelbefenConnection As New ZeitErfVelbefenConnect
                Dim SQLCmd As New SqlClient.SqlCommand

                Try
                    SQLCmd.Connection = objVelbefenConnection.GetConnection
                    SQLCmd.CommandType = CommandType.Text
                    'First Kill Entitäten
                    SQLCmd.CommandText = "DELETE FROM Import_Baustellendaten WHERE VorgangsArt = @VorgangsArt AND VorgangsNr = @VorgangsNr"
                    SQLCmd.Parameters.AddWithValue("@VorgangsArt", UtilString.NZ(drwRow.Cells("VorgangsArt").Value))
                    SQLCmd.Parameters.AddWithValue("@VorgangsNr", UtilString.NZ(drwRow.Cells("VorgangsNr").Value))

                    SQLCmd.Connection.Open()
                    SQLCmd.ExecuteNonQuery()
                    ' Cleared because the INSERT adds parameters with the same names again.
                    SQLCmd.Parameters.Clear()

                    SQLCmd.CommandText = "INSERT INTO Import_Baustellendaten (VorgangsArt, VorgangsNr, Straße, PLZ, Ort, Projektname, AnlageDatum, RechAdr) VALUES (@VorgangsArt, @VorgangsNr, @Straße, @PLZ, @Ort, @Projektname, @AnlageDatum, @RechAdr)"

                    SQLCmd.Parameters.AddWithValue("@VorgangsArt", UtilString.NZ(drwRow.Cells("VorgangsArt").Value))
                    SQLCmd.Parameters.AddWithValue("@VorgangsNr", UtilString.NZ(drwRow.Cells("VorgangsNr").Value))
                    SQLCmd.Parameters.AddWithValue("@Straße", UtilString.NZ(drwRow.Cells("Straße").Value))
                    SQLCmd.Parameters.AddWithValue("@PLZ", UtilString.NZ(drwRow.Cells("PLZ").Value))
                    SQLCmd.Parameters.AddWithValue("@Ort", UtilString.NZ(drwRow.Cells("Ort").Value))
                    SQLCmd.Parameters.AddWithValue("@Projektname", UtilString.NZ(drwRow.Cells("Projektname").Value))
                    ' This path stamps the current time as the creation date, whereas the web path
                    ' sends the date held in the grid. PNR is not written here.
                    SQLCmd.Parameters.AddWithValue("@AnlageDatum", Date.Now)
                    SQLCmd.Parameters.AddWithValue("@RechAdr", UtilString.NZ(drwRow.Cells("RechAdr").Value))
                    SQLCmd.ExecuteNonQuery()

                Catch ex As Exception
                    MessageBox.Show("Fehler Beim Aktualisieren: " & vbNewLine & ex.Message)
                Finally
                    ' Closes only if open, since Open itself may be the step that failed.
                    If SQLCmd.Connection.State = ConnectionState.Open Then SQLCmd.Connection.Close()
                End Try
            Else
                Try
                    ' Builds the full record the service expects. The deletion flag is False, and
                    ' the two dates not taken from the grid get a fixed value.
                    Dim objLsBSDaten As New VelbefenService.BSDaten
                    objLsBSDaten.VART = UtilString.NZ(drwRow.Cells("VorgangsArt").Value)
                    objLsBSDaten.VNR = UtilString.NZ(drwRow.Cells("VorgangsNr").Value)
                    objLsBSDaten.Straße = UtilString.NZ(drwRow.Cells("Straße").Value)
                    objLsBSDaten.PLZ = UtilString.NZ(drwRow.Cells("PLZ").Value)
                    objLsBSDaten.Ort = UtilString.NZ(drwRow.Cells("Ort").Value)
                    objLsBSDaten.PName = UtilString.NZ(drwRow.Cells("Projektname").Value)
                    objLsBSDaten.ADate = UtilDate.Convert(drwRow.Cells("AnlageDatum").Value)
                    objLsBSDaten.RAdr = UtilString.NZ(drwRow.Cells("RechAdr").Value)
                    objLsBSDaten.BaustAdr = ""
                    objLsBSDaten.Geloescht = False
                    objLsBSDaten.GeloeschtAm = New DateTime(1753, 1, 1)
                    ' The fitter number is looked up again from KT_ABA_Termin rather than taken
                    ' from the grid's PNR column. Single quotes are doubled.
                    objLsBSDaten.PNR = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT AngestelltenNr FROM KT_ABA_Termin WHERE Nummer = '" & UtilString.NZ(drwRow.Cells("VorgangsNr").Value).Replace("'", "''") & "'"))
                    objLsBSDaten.VLike = False
                    objLsBSDaten.ZDate = New DateTime(1753, 1, 1)

                    service.UpdateBSDaten(objVelbefenServiceProvider.GetLogin(), objLsBSDaten)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "WebFehler Baustellendaten aktualisieren")
                End Try

            End If
        Next
    End Sub

    Private Sub BWAktualisieren_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWAktualisieren.DoWork
        AktualisiereDaten()
    End Sub

    ''' <summary>
    ''' Reloading empties the right table and compares again, so rows just written are checked
    ''' against the values they were written from.
    ''' </summary>
    Private Sub BWAktualisieren_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWAktualisieren.RunWorkerCompleted
        WaitDialog.Dispose()
        WaitDialog = Nothing

        LoadData()
    End Sub

    Private Sub RefreshZuAkt()
        Try
            BSAktualDaten.DataSource = Nothing
            BSDaten.DataSource = dtZuAktualisieren
            dgrvZuAktualisierende.DataSource = BSDaten
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same hide and grey rule to each row as it is painted, so rows added between
    ''' FormatDatagrid calls also follow the checkbox. Binding is suspended for the same current-row
    ''' reason as in CheckUpdate. Here Anders is tested as an integer equal to 0.
    ''' </summary>
    Private Sub dgrvVorhandeneDaten_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgrvVorhandeneDaten.RowPostPaint
        If Me.dgrvVorhandeneDaten.DataSource Is Nothing Then Exit Sub

        Dim cm As CurrencyManager = TryCast(Me.BindingContext(Me.dgrvVorhandeneDaten.DataSource), CurrencyManager)

        If cm Is Nothing Then Exit Sub

        cm.SuspendBinding()

        If UtilInt.Convert(Me.dgrvVorhandeneDaten.Rows(e.RowIndex).Cells("Anders").Value) = 0 Then
            Me.dgrvVorhandeneDaten.Rows(e.RowIndex).Visible = Not cbUnterschiede.Checked
            Me.dgrvVorhandeneDaten.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.LightGray
        End If

        cm.ResumeBinding()
    End Sub
End Class
