' Builds the connection and the job-site list for exporting time-tracking jobs from the form,
' either through direct SQL on a customer database or through a web service, depending on the
' "VelbefenWebservice" setting. GetConnectionString resolves the customer's connection from the
' stored customer number and key and must succeed before the data loaders run. GetBaustellendaten
' fills the shared table dt, and SetBaustellen binds it to GridBaustelle on the UI thread. The
' search dialog then appends further project or Regie jobs to the same dt through
' AddProjektToGrid, after ProjektImGrid rejects numbers already listed.
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag
Imports Quatero.Zeiterfassung.Velbefen.VelbefenService

Partial Public Class VelbefenMain
    Inherits EvrovanForm

    ''' <summary>
    ''' Filters the given table in place and returns it, dropping every row whose Nummer the service
    ''' already holds with the given job type. For example, with rows 100 and 101, a char of 'P' and
    ''' a service answer of 100 with VART 'P', only row 101 remains.
    ''' </summary>
    Private Function getNotExistingItems(ByVal _dt As DataTable, ByVal _RegieProjektChar As Char) As DataTable
        ' An empty table is returned unchanged, without calling the service.
        If Not _dt.Rows.Count > 0 Then
            Return _dt
        End If
        ' All numbers of the table are sent in one request, so the service returns only records
        ' for these numbers.
        Dim auftragsarray As ArrayOfString = New ArrayOfString
        For Each row As DataRow In _dt.Rows
            auftragsarray.Add(CStr(row("Nummer")))
        Next
        Dim vntbServiceClient = objVelbefenServiceProvider.GetVelbefenClient
        Dim existingDaten = vntbServiceClient.GetEvrovanBaustDaten(objVelbefenServiceProvider.GetLogin, auftragsarray)

        For Each arr As BSDaten In existingDaten
            ' Records of the other job type are ignored, so a number that exists remotely only as
            ' the other type stays in the table.
            If arr.VART = _RegieProjektChar Then
                Dim itemsrow As DataRow() = _dt.Select("Nummer = '" + arr.VNR + "'")
                If Not itemsrow Is Nothing Then
                    _dt.Rows.Remove(itemsrow(0))
                End If
            End If
        Next
        Return _dt

    End Function

    ''' <summary>
    ''' Returns True when the caller's connection finds a project-type ('P') row with this number in
    ''' Import_Baustellendaten. The connection must already be open, and any exception yields False,
    ''' the same answer as "not found".
    ''' </summary>
    Private Function ifNRExistsProjekt(ByVal nr As String, ByVal getConnection As SqlClient.SqlConnection) As Boolean
        Dim strAbfrage As String = "SELECT VorgangsNr FROM Import_Baustellendaten WHERE VorgangsArt = 'P' AND VorgangsNr = @Nummer"

        Try
            Dim sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand()
            sqlCommand.Connection = getConnection
            sqlCommand.CommandText = strAbfrage
            sqlCommand.Parameters.AddWithValue("@Nummer", nr)
            Dim sqlDr As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
            Dim ds As DataTable = New DataTable
            ds.Load(sqlDr)
            If ds.Rows.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Resolves the customer's connection string and stores it in ConnectionStringAccess and
    ''' ConnString; on the web-service path it also passes it to the service provider. It returns
    ''' True only when a string was found. When oeffneVorgaben is True, missing credentials open the
    ''' settings dialog, and the method then retries itself once with False.
    ''' </summary>
    Public Shadows Function GetConnectionString(Optional ByVal oeffneVorgaben As Boolean = True) As Boolean
        Dim bc As New ZeitErfVelbefenConnect()
        Dim connStart As SqlClient.SqlConnection = bc.GetStartConnection

        Dim KundenNummer As Integer = VorgabeInt.GetVorgabewert("VelbefenKdN", 0)
        Dim KundenRegschluessel As String = VorgabeStr.GetVorgabewert("VelbefenRegSchluessel", "")

        ' Both values must be unset for this branch. Export and import stay disabled, and the
        ' retry passes False, so credentials still missing on the second pass return False instead
        ' of reopening the dialog.
        If KundenNummer = 0 AndAlso KundenRegschluessel = "0" Then
            Export.Enabled = False
            cmdImport.Enabled = False
            lblKeineZugangsdaten.Visible = True
            If oeffneVorgaben Then
                EvrovanMsgBox.Show("Bitte Evrovan Cloud Zugangsdaten eintragen!", EvrovanMsgBoxStyle.ButtonOKOnly)
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Velbefen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                If GetConnectionString(False) Then
                    Return True
                End If
            End If
            Return False
        End If

        ' Any setting other than "1" uses the direct SQL lookup below; "1", which is also the
        ' default, falls through to the registration web service.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then

            connStart.Open()

            Try

                Dim commandStart As SqlClient.SqlCommand = New SqlClient.SqlCommand
                commandStart.Connection = connStart
                commandStart.CommandText = "SELECT Connection FROM Kundendaten WHERE KNr = @KDNR AND Schluessel = @Schluessel"
                commandStart.Parameters.AddWithValue("@KDNR", KundenNummer)
                commandStart.Parameters.AddWithValue("@Schluessel", KundenRegschluessel)
                ConnString = CStr(commandStart.ExecuteScalar)

                ' No matching customer row leaves ConnString as Nothing. If the user chooses the
                ' settings button, the method reruns after the dialog.
                If ConnString Is Nothing Then
                    If EvrovanMsgBox.Show(
                        "Ihre Kundendaten stimmen nicht, bitte überprüfen Sie die Einstellungen.", EvrovanMsgBoxStyle.ButtonYesNo, "Einstellungen", "OK", "Falsche Kundendaten!") = EvrovanMsgBoxResult.EvrovanYes Then
                        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Velbefen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                        If GetConnectionString(False) Then
                            Return True
                        End If

                    End If
                    Return False
                End If

                ConnectionStringAccess = ConnString
                Return True
            Catch exp As SqlClient.SqlException
                MessageBox.Show("Keine Verbindung zum Server!" & vbCrLf & exp.Message, "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Finally
                ' The start connection is closed on every exit from the Try, including the early
                ' returns.
                connStart.Close()
            End Try

        End If


        Dim ru = objVelbefenServiceProvider.GetVelbefenRegClient()
        Dim kundendaten As VelbefenRegService.Anwdaten = ru.GetKundenDaten(New VelbefenRegService.Login(), KundenNummer)

        ' The service data count only when the returned key equals the stored key, and an inactive
        ' account is refused even with a matching key.
        If Not kundendaten Is Nothing AndAlso kundendaten.Key = KundenRegschluessel Then
            If Not kundendaten.Aktiv Then
                EvrovanMsgBox.Show("Ihre Kundendaten sind nicht aktiv.", EvrovanMsgBoxStyle.ButtonOKOnly, "Nicht aktiv")
                Return False
            End If
            ConnectionStringAccess = kundendaten.ConString
            ConnString = ConnectionStringAccess
            objVelbefenServiceProvider.SetConString(ConnectionStringAccess)
            Return True
        Else
            If EvrovanMsgBox.Show("Ihre Kundendaten stimmen nicht, bitte überprüfen Sie die Einstellungen.", EvrovanMsgBoxStyle.ButtonYesNo, "Einstellungen", "OK", "Falsche Kundendaten!") = EvrovanMsgBoxResult.EvrovanYes Then
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Velbefen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                If GetConnectionString(False) Then
                    Return True
                End If
            End If
            Return False
        End If

    End Function

    ''' <summary>
    ''' Loads all cost centres with their cost-type names into BS_KSTAlle, using the shared
    ''' time-tracking connection.
    ''' </summary>
    Private Sub loadDgvKst()

        Dim command As New SqlClient.SqlCommand
        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

        command.CommandText = "SELECT KS.KostenStelle As Kostenstelle, KS.Bezeichnung, KA.Bezeichnung As Kostenart FROM Kostenstellen As KS JOIN Kostenarten as KA ON KS.Kostenart = kA.KostArtID"

        BS_KSTAlle.DataSource = ZeitErfConnect.SqlConnector.GetData(command)
    End Sub

    ''' <summary>
    ''' Opens the job search with multi-select and type switching allowed. Each chosen item is a
    ''' string array holding the type at index 0 and the number at index 1. The result is True when
    ''' at least one item was added to the grid.
    ''' </summary>
    Private Function OpenSearch() As Boolean
        Dim ps As New evrovanProjektRegieSuche
        Dim RetVal As Boolean = False

        ps.ProgID = GetProgId()

        ps.VorgangArtWechselErlauben = True
        ps.AllowMultiSelect = True

        Dim col As Collection

        If ps.SucheStarten("", True, True, "ProjektSuche") Then
            col = ps.GetGewählteVorgänge()

            For Each item() As String In col
                If AddProjektToGrid(item(0), item(1)) = True Then RetVal = True
            Next
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Returns False, after showing a hint that includes the row's Datum, when the number is
    ''' already in GridBaustelle. It returns True when the number can be added.
    ''' </summary>
    Private Function ProjektImGrid(VorgangsNr As String, Projekt As Boolean) As Boolean

        For Each RowCurrent As Object In GridBaustelle.Rows
            If UtilString.NZ(RowCurrent.Cells("Nummer").Value) = VorgangsNr Then
                Dim Datum As Date = RowCurrent.Cells("Datum").value
                Dim Sentence As String = ""
                If UtilString.NZ(RowCurrent.cells("Art")) = "P" Then
                    Sentence = "Der Projektauftrag "
                ElseIf UtilString.NZ(RowCurrent.cells("Art")) = "R" Then
                    Sentence = "Der Regieauftrag "
                Else
                    Sentence = "Der Vorgang  "
                End If
                Sentence = Sentence & VorgangsNr & " wurde bereits am " & Datum.ToShortDateString & " erfolgreich exportiert."
                EvrovanMsgBox.Show(Sentence, EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Linear search of GridPersonal for the address number, comparing strings after NZ.
    ''' </summary>
    Private Function AdrImGrid(AdrNr As String) As Boolean
        For Each RowCurrent As Object In GridPersonal.Rows
            If UtilString.NZ(RowCurrent.Cells("Nummer").Value) = AdrNr Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Linear search of GridKstAuswahl for the cost-centre number.
    ''' </summary>
    Private Function KSTImGrid(KstNr As String) As Boolean
        For Each RowCurrent As Object In GridKstAuswahl.Rows
            If UtilString.NZ(RowCurrent.Cells("KostenStelle").Value) = KstNr Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Reloads dt from the source picked by the webservice setting, then hands it to SetBaustellen
    ''' through Invoke, so this method can run off the UI thread.
    ''' </summary>
    Private Sub GetBaustellendaten()
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then

            Dim bc As New ZeitErfVelbefenConnect()
            Dim connStart As SqlClient.SqlConnection = bc.GetConnection
            ' Only rows not flagged as deleted are loaded. Übertragen = 1 marks them as already
            ' transferred, and Datum comes back as text in German date style 104.
            Dim strAbfrage As String = "SELECT VorgangsArt as Art,VorgangsNr as Nummer,Straße,PLZ,Ort,RechAdr,Projektname as Name1, BestAdr as Baustelle,Übertragen = 1, Convert(VARCHAR, AnlageDatum, 104) as Datum FROM Import_Baustellendaten WHERE Geloescht = 0"

            connStart.Open()


            Try
                Dim commandStart As SqlClient.SqlCommand = New SqlClient.SqlCommand
                commandStart.Connection = connStart
                commandStart.CommandText = strAbfrage

                Dim dataStart As SqlClient.SqlDataReader = commandStart.ExecuteReader()

                dt.Clear()
                dt.Load(dataStart)

                Dim dtGeloescht As DataTable = New DataTable
                commandStart.CommandText = "SELECT * FROM Import_Baustellendaten WHERE Geloescht = 1"
                dataStart = commandStart.ExecuteReader()
                dtGeloescht.Load(dataStart)
                For Each row As DataRow In dtGeloescht.Rows
                    Dim geloeschtAm As Date = UtilDate.NZ(row("GeloeschtAm"))
                    Dim tageSeitLoeschen As Integer = CInt(DateDiff(DateInterval.Day, geloeschtAm, Date.Now.Date))
                    Dim vorgArt As String = UtilString.NZ(row("VorgangsArt"))
                    Dim vorgNr As String = UtilString.NZ(row("VorgangsNr"))

                    ' Soft-deleted rows are purged once more than 30 days have passed since
                    ' GeloeschtAm. A row deleted 31 days ago is removed, and one deleted exactly
                    ' 30 days ago is kept until the next day.
                    If tageSeitLoeschen > 30 Then
                        commandStart.CommandText = "DELETE FROM Import_Baustellendaten WHERE Geloescht = 1 AND VorgangsNr = @VorgangsNr AND VorgangsArt = @VorgangsArt"
                        ' The command object is reused for each row, so the parameters of the
                        ' previous row must be cleared first.
                        commandStart.Parameters.Clear()
                        commandStart.Parameters.AddWithValue("@VorgangsNr", vorgNr)
                        commandStart.Parameters.AddWithValue("@VorgangsArt", vorgArt)
                        commandStart.ExecuteNonQuery()
                    End If
                Next

                Me.Invoke(New SetBaustellenData(AddressOf SetBaustellen), dt)


            Catch ex As Exception

            Finally
                connStart.Close()
            End Try
        Else
            Try


                Dim vntbServiceClient = objVelbefenServiceProvider.GetVelbefenClient
                ' The service is called with an empty number list, and its result is converted
                ' into dt.
                Dim daten = vntbServiceClient.GetEvrovanBaustDaten(objVelbefenServiceProvider.GetLogin, New ArrayOfString())

                dt.Clear()
                dt = DirectCast(VelbefenServiceConverter.GetBaustellenDataTable(daten, dt), DataTable)

                Me.Invoke(New SetBaustellenData(AddressOf SetBaustellen), dt)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "WebFehler Baustellendaten")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Rebinds the table to the binding source, the navigator and the grid. Setting each DataSource
    ''' to Nothing first forces the bound controls to refresh when the same table object is assigned
    ''' again.
    ''' </summary>
    Private Sub SetBaustellen(dt As DataTable)
        Try
            BS_Baustellendaten.DataSource = Nothing
            BS_Baustellendaten.DataSource = dt
            BN_Baustellen.BindingSource = BS_Baustellendaten

            GridBaustelle.DataSource = Nothing
            GridBaustelle.DataSource = BS_Baustellendaten
            ' Formats Datum as day.month.year.
            GridBaustelle.Columns("Datum").DefaultCellStyle.Format = "dd.MM.yyyy"

            ' DoEvents lets pending paint messages run before the explicit Refresh.
            Application.DoEvents()
            GridBaustelle.Refresh()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends one job row to dt and rebinds the grid. It returns False when the number is already
    ''' listed. An art other than "P" or "R" is handled as a project.
    ''' </summary>
    Private Function AddProjektToGrid(art As String, AuftragNr As String) As Boolean
        Dim Projekt As Boolean = True

        Select Case art
            Case "P"
                Projekt = True
            Case "R"
                Projekt = False
        End Select

        If Not ProjektImGrid(AuftragNr, Projekt) Then
            Return False
        End If

        If Projekt Then
            Dim command As New SqlClient.SqlCommand

            command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "ZeitErf_GetProjektadresse"

            command.Parameters.AddWithValue("@AuftragNr", AuftragNr)

            Dim dtrow As DataTable = ZeitErfConnect.SqlConnector.GetData(command)
            ' Only the first row of the stored-procedure result is imported, so the procedure must
            ' return at least one row.
            dt.ImportRow(dtrow.Rows(0))

            GridBaustelle.DataSource = Nothing
            GridBaustelle.DataSource = BS_Baustellendaten
        Else
            Dim command As New SqlClient.SqlCommand

            command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            command.CommandType = CommandType.Text
            ' Builds a Regie row from KleinteilKopf with the same column names as the loaded data.
            ' The billing address is joined into one comma-separated text, and Übertragen = 0
            ' marks the row as not yet transferred.
            command.CommandText = "SELECT Art = 'R', k.Nummer,k.ErfassungsDatum as Datum, k.B_Name1 as Name1, k.B_Straße as Straße, k.B_PLZ as PLZ, k.B_Ort as Ort,(k.Name1 + ', ' + k.Straße + ', ' + k.PLZ + ', ' + k.Ort) as RechAdr,Übertragen = 0 FROM KleinteilKopf as k " _
                & "LEFT JOIN Adressen as a ON(a.Nummer = k.B_KundenNummer) WHERE k.Nummer = @AuftragNr"
            command.Parameters.AddWithValue("@AuftragNr", AuftragNr)

            Dim dtrow As DataTable = ZeitErfConnect.SqlConnector.GetData(command)
            dt.ImportRow(dtrow.Rows(0))

            GridBaustelle.DataSource = Nothing
            GridBaustelle.DataSource = BS_Baustellendaten
        End If

        ' With at least one row added, deleting job-site data becomes possible.
        BaustellenDatenLoeschen.Enabled = True

        Return True
    End Function

    ''' <summary>
    ''' Reads the program id from the global settings. An empty id only triggers a warning and is
    ''' still returned.
    ''' </summary>
    Public Function GetProgId() As String
        Dim [Global] As New Basis.Globals
        Dim GID As String = [Global].ProgID

        If UtilString.IsStringLeer(GID) Then
            MsgBox("ProgID ist leer")
        End If

        Return GID
    End Function

    Private Sub cmdAddBaustellendaten_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddBaustellendaten.Click
        ' The export starts only when the search added at least one job.
        If OpenSearch() Then StartExport(False)
    End Sub

    ''' <summary>
    ''' Creates the wait dialog on first use or reuses it with reset text and image. DoEvents lets
    ''' it paint before the background export starts.
    ''' </summary>
    Private Sub Export_Click(sender As System.Object, e As System.EventArgs) Handles Export.Click
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld()
            objWaitDialog.AnzeigeText = "Export der Dateien wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudExport

            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Export der Dateien wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudExport
            Application.DoEvents()
        End If
        BWExportClick_RunWorker()
    End Sub

End Class
