' Copies article data for one dealer or for all dealers from a chosen SQL Server database into the
' application's own database. Server, instance and database lists come from network enumeration
' and GetSchema, or from a stored connect string, and the choices are restored from and saved to
' the global defaults. Start first deletes the matching local data. Then, for each dealer, a fixed
' series of per-table imports runs: either one cross-database INSERT…SELECT (chkGleicherServer) or
' a row-by-row read over DBCon. An optional markup and a database shrink follow. Option Compare
' Text makes the string comparisons here case-insensitive.
Option Compare Text
Public Class Artikel_ImportAusDB
    Inherits Quatero.Basis.Forms.EvrovanForm
    Private Meldung As String = ""
    ''' <summary>
    ''' Holds the message of the last failed Open in either OpenConnection overload. The
    ''' parameterless overload clears it first, so an empty value after that call means no error
    ''' occurred there.
    ''' </summary>
    Private strLastConnectionErrorText As String
    ''' <summary>
    ''' Fills the multi-column dealer combo with number and name from the Händler table, read
    ''' through a command created on DBCon. DBCon must already be opened by ConnectionSetzenZurDB.
    ''' When it is Nothing, only a prompt to choose a database is shown and the combo is left
    ''' untouched.
    ''' </summary>
    Private Sub cbxHkzSetzen(ByRef cbo As Quatero.Controls.EvrovanMCComboBox)
        If Not DBCon Is Nothing Then
            Me.Cursor = Cursors.WaitCursor
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Dim strSql As String
            ' Sorting by SORTIERUNG makes the combo follow the order kept in the source dealer
            ' table rather than the alphabetical or numeric order.
            strSql = "SELECT Nummer, Name FROM Händler ORDER BY SORTIERUNG"
            Command.CommandText = strSql
            ' Sixty seconds is enough here because only the small dealer list is read.
            Command.CommandTimeout = 60
            Command.CommandType = CommandType.Text
            Dim Spalten() As String = {"Nummer,Name"}
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            For Each DtRow As DataRow In dt.Rows
                ' Each item carries the dealer number as its first value and the name as its
                ' second. The number is what later lands in cbxHKZ.SelectedValue and is used as
                ' HKZ in every filter.
                cbo.Items.Add(New Quatero.Controls.EvrovanMCComboBoxItem(DtRow.Item("Nummer").ToString(), DtRow.Item("Name").ToString, "", ""))
            Next
            ' Two columns with the widths "50;100" are requested, matching the number and name
            ' given to each item above.
            cbo.MehrspaltigeComboBoxSetzen("", 2, Spalten, "50;100", True)
            Me.Cursor = Cursors.Default
        Else
            Basis.Forms.EvrovanMsgBox.Show("Bitte wählen Sie zuerst eine Datenbank aus")
        End If
    End Sub
    ''' <summary>
    ''' Asks SqlDataSourceEnumerator for SQL Server instances visible on the network and puts each
    ''' distinct server name once into the combo. Enumeration can take a while, which is why the
    ''' wait cursor is shown around it.
    ''' </summary>
    Private Sub cbxSelServerSetzen(ByRef cbo As Quatero.Controls.EvrovanComboBox)
        Dim instance As Data.Sql.SqlDataSourceEnumerator = Data.Sql.SqlDataSourceEnumerator.Instance
        Dim [static] As Boolean = cbxSqlServer.Items.Count = 0
        Me.Cursor = Cursors.WaitCursor
        Dim strServer As String = ""

        ' GetDataSources returns one row per instance, so a server running several instances
        ' appears in several rows with the same Servername.
        Dim table As DataTable = instance.GetDataSources
        ' Rows without a server name are dropped, and sorting by Servername makes duplicate names
        ' adjacent so the loop below only has to compare with the previous name.
        Dim sr1 As DataRow() = table.Select("isnull(Servername,'')<>''", "Servername")
        Dim oldServer As String = ""
        For Each row1 As DataRow In sr1
            ' Adjacent duplicates are collapsed. Example: rows SRV1/A, SRV1/B, SRV2 give
            ' "SRV1;SRV1;SRV2;SRV2;", one entry each for SRV1 and SRV2.
            If oldServer <> row1("Servername") Then
                ' Each entry is written twice, separated by semicolons, because
                ' GetComboBoxDataTable reads the string as pairs of value and display text; here
                ' both are the server name.
                strServer = strServer & row1("Servername") & ";" & row1("Servername") & ";"
                oldServer = row1("Servername")
            End If
        Next
        ' The data table has the columns Display and Value, which the two member assignments below
        ' bind to.
        cbo.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable(strServer)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SQLServerErmitteln()
        cbxSelServerSetzen(cbxSqlServer)
    End Sub
    ''' <summary>
    ''' Lists the instance names of the server selected in cbxSqlServer. With no server selected it
    ''' returns at once and the instance combo keeps its previous content.
    ''' </summary>
    Private Sub cbxInstanzBesetzen(ByRef cbo As Quatero.Controls.EvrovanComboBox)
        If Basis.Datentypen.UtilString.IsStringLeer(cbxSqlServer.SelectedValue) Then
            Return
        End If
        Dim instance As Data.Sql.SqlDataSourceEnumerator = Data.Sql.SqlDataSourceEnumerator.Instance
        Dim [static] As Boolean = cbxSqlServer.Items.Count = 0
        Me.Cursor = Cursors.WaitCursor
        Dim strInstanz As String = ""

        Dim table As DataTable = instance.GetDataSources
        ' Filters the enumerated rows to the selected server and drops rows without an instance
        ' name, which are default instances.
        Dim sr1 As DataRow() = table.Select("Servername='" & cbxSqlServer.SelectedValue & "' AND isnull(InstanceName,'')<>''")
        For Each row1 As DataRow In sr1
            strInstanz = strInstanz & row1("InstanceName") & ";" & row1("InstanceName") & ";"
        Next
        ' When the server only has a default instance, a single entry "<ohne Instanz>" is offered.
        ' OpenConnection recognises that value and then connects to the bare server name.
        If Basis.Datentypen.UtilString.IsStringLeer(strInstanz) Then
            strInstanz = "<ohne Instanz>;ohne Instanz"
        End If
        cbo.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable(strInstanz)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens Connection either from the combo selections or from a given connect string, then fills
    ''' the database combo with the databases on that server. It does not touch DBCon, which is the
    ''' connection the import reads from.
    ''' </summary>
    Private Sub DatenbankenSetzen(ByRef cbo As Quatero.Controls.EvrovanComboBox, Optional ByVal strConnect As String = "")
        ' Clearing Connection first makes IsConnectionOpen false, so OpenConnection always builds
        ' a new connection from the current selections instead of returning an earlier one to a
        ' different server.
        Connection = Nothing
        If Basis.Datentypen.UtilString.IsStringLeer(strConnect) Then
            Connection = OpenConnection()
        Else
            Connection = OpenConnection(strConnect)
        End If

        Dim strDB As String = ""
        If Not Connection Is Nothing Then
            ' GetSchema("DataBases") returns one row per database on the server, with the database
            ' name in the first column, read below as r(0).
            Dim tbl As DataTable = Connection.GetSchema("DataBases")
            For Each r As DataRow In tbl.Rows
                Select Case r(0)
                    ' The system databases master, tempdb and model are left out of the list;
                    ' every other database is offered as a pair of identical value and display
                    ' text.
                    Case "master", "tempdb", "model" :
                    Case Else
                        strDB = strDB & r(0) & ";" & r(0) & ";"
                End Select
            Next
            cbo.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable(strDB)
            cbo.DisplayMember = "Display"
            cbo.ValueMember = "Value"
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Connection to the chosen server that is used only to list databases. Reading the source data
    ''' goes through DBCon instead.
    ''' </summary>
    Property Connection As SqlClient.SqlConnection
    ReadOnly Property IsConnectionOpen As Boolean
        Get
            ' AndAlso keeps Connection.State from being read when Connection is Nothing.
            Return (Connection IsNot Nothing) AndAlso (Connection.State = ConnectionState.Open)
        End Get
    End Property
    ''' <summary>
    ''' Kept in step with chkTrusted by its CheckedChanged handler. It decides between integrated
    ''' security and user name plus password in both ODBCConnectString and OpenConnection().
    ''' </summary>
    Property TrustedConnection As Boolean
    Property Protokoll_TCPIP As Boolean
    Property Protokoll_NamedPipes As Boolean
    Property Protokoll_Default As Boolean
    Property Treiber_Default As Boolean
    Property Treiber_NativeClient As Boolean
    Property Treiber_NativeClient10 As Boolean
    Property Treiber_NativeClient12 As Boolean

    ''' <summary>
    ''' Connection to the source database that every read during the import uses. It is opened by
    ''' ConnectionSetzenZurDB and is Nothing after a failed open.
    ''' </summary>
    Property DBCon As SqlClient.SqlConnection
    ''' <summary>
    ''' Replaces DBCon with a new connection built from ODBCConnectString, so it always points at
    ''' the database currently selected in cbxDatenbank. On failure the full exception text is shown
    ''' and DBCon stays Nothing.
    ''' </summary>
    Private Sub ConnectionSetzenZurDB()
        Try
            DBCon = Nothing
            DBCon = New SqlClient.SqlConnection
            DBCon.ConnectionString = ODBCConnectString
            DBCon.Open()
        Catch ex As Exception
            MsgBox(ex.ToString())
            DBCon = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the stored ArtImportSql_DBConnectString unchanged when one is set. Otherwise it
    ''' builds a connect string from the controls. Example: TCP/IP checked, server SRV1, instance
    ''' INST, database Shop, trusted →
    ''' "Network=DBMSSOCN;Server=SRV1\INST;Database=Shop;Trusted_Connection=Yes;".
    ''' </summary>
    ReadOnly Property ODBCConnectString As String
        Get
            Dim strSql As String = ""
            If Basis.Datentypen.UtilString.IsStringLeer(CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_DBConnectString) Then
                ' The TCP/IP checkbox selects the network library DBMSSOCN; unchecked, DBNMPNTW is
                ' written instead.
                If chkTCPIP.Checked Then
                    strSql += "Network=DBMSSOCN;"
                Else
                    strSql += "Network=DBNMPNTW;"
                End If
                strSql = strSql & "Server=" & cbxSqlServer.SelectedValue
                ' The instance is appended with a backslash whenever its selected value is not an
                ' empty string.
                If cbxInstanz.SelectedValue <> "" Then
                    strSql = strSql & "\" & cbxInstanz.SelectedValue
                End If
                strSql = strSql & ";Database=" & cbxDatenbank.SelectedValue & ";"
                If TrustedConnection Then
                    strSql += "Trusted_Connection=Yes;"
                Else
                    ' Without trusted connection the user name and password from the text boxes
                    ' are written into the string as they are.
                    strSql += "UID=" + tbxBenutzer.Text + ";PWD=" + tbxPasswort.Text + ";"
                End If
            Else
                strSql = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_DBConnectString
            End If
            Return strSql
        End Get
    End Property
    ''' <summary>
    ''' Reuses Connection when it is already open, without comparing it to strConnect. Otherwise it
    ''' opens a new connection on strConnect. On failure it stores and shows the message and returns
    ''' Nothing, which DatenbankenSetzen checks before reading the schema.
    ''' </summary>
    Public Function OpenConnection(ByVal strConnect As String) As SqlClient.SqlConnection
        If IsConnectionOpen Then
            Return Connection
        End If
        Connection = New SqlClient.SqlConnection(strConnect)
        Try
            Connection.Open()
        Catch ex As Exception
            Connection = Nothing
            strLastConnectionErrorText = ex.Message
            MsgBox(ex.Message)
        End Try
        Return Connection
    End Function
    ''' <summary>
    ''' Builds the connect string from server, instance and credential controls with
    ''' SqlConnectionStringBuilder and opens it. It returns Nothing when no instance has been
    ''' selected yet, so choosing a server alone is not enough to connect.
    ''' </summary>
    Public Function OpenConnection() As SqlClient.SqlConnection
        strLastConnectionErrorText = ""
        If IsConnectionOpen Then
            Return Connection
        End If
        If cbxInstanz.SelectedValue Is Nothing Then
            Connection = Nothing
            Return Connection
        End If
        Dim strSql As New Data.SqlClient.SqlConnectionStringBuilder
        With strSql
            ' An empty instance or the placeholder "<ohne Instanz>" means the default instance, so
            ' only the server name becomes DataSource. Otherwise it becomes "server\instance".
            If cbxInstanz.SelectedValue = "" Or cbxInstanz.SelectedValue = "<ohne Instanz>" Then
                .DataSource = cbxSqlServer.SelectedValue
            Else
                .DataSource = cbxSqlServer.SelectedValue & "\" & cbxInstanz.SelectedValue
            End If
            .IntegratedSecurity = TrustedConnection
            ' With PersistSecurityInfo off, the password is not returned by the connection's
            ' ConnectionString once the connection is open.
            .PersistSecurityInfo = False
            If Not .IntegratedSecurity Then
                .UserID = tbxBenutzer.Text
                .Password = tbxPasswort.Text
            End If

        End With
        Dim strDB As String = strSql.ConnectionString
        Connection = New SqlClient.SqlConnection(strDB)
        Try
            Connection.Open()
        Catch ex As Exception
            Connection = Nothing
            strLastConnectionErrorText = ex.Message
            MsgBox(ex.Message)
        End Try
        Return Connection
    End Function
    ''' <summary>
    ''' Runs from the Shown event, so the form is already visible while the network enumeration
    ''' blocks. The saved settings are read only after the server list exists, because
    ''' EinstellungenLesen selects the saved server in that list.
    ''' </summary>
    Private Sub Init()
        ' chkGleicherServer and chkOhneMeldung are set here on every start; neither is among the
        ' stored settings.
        chkGleicherServer.Checked = True
        chkOhneMeldung.Checked = True
        Basis.Forms.EvrovanMsgBox.Show("Sql Server im Netzwerk werden ermittelt", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "SQLServerErmitteln", "SQLArtImport", "Ermittlung der SQL Server läuft")
        SQLServerErmitteln()
        EinstellungenLesen()
    End Sub
    ''' <summary>
    ''' Reacting to SelectionChangeCommitted rather than value changes means instances are reloaded
    ''' only on a user choice, not when code sets SelectedValue.
    ''' </summary>
    Private Sub cbxSqlServer_SelectedValueChangedCommitted(sender As Object, e As EventArgs) Handles cbxSqlServer.SelectionChangeCommitted
        cbxInstanzBesetzen(cbxInstanz)
    End Sub
    ''' <summary>
    ''' The credential boxes are disabled while integrated security is chosen, because both
    ''' connect-string builders ignore them then.
    ''' </summary>
    Private Sub chkTrusted_CheckedChanged(sender As Object, e As EventArgs) Handles chkTrusted.CheckedChanged
        TrustedConnection = chkTrusted.Checked
        tbxPasswort.Enabled = Not chkTrusted.Checked
        tbxBenutzer.Enabled = Not chkTrusted.Checked
    End Sub
    Private Sub btnDbEinlesen_Click(sender As Object, e As EventArgs) Handles btnDbEinlesen.Click
        DatenbankenSetzen(cbxDatenbank)
    End Sub
    ''' <summary>
    ''' Restores the last settings in dependency order. The order is server, instance list,
    ''' instance, database list, then database. DatenbankenLesen then opens DBCon and fills the
    ''' dealer combos, and the dealer selections are restored last because they need those filled
    ''' combos.
    ''' </summary>
    Private Sub EinstellungenLesen()
        cbxSqlServer.SelectedValue = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Server
        ' Assigning Checked raises CheckedChanged only when the value changes. A stored False
        ' keeps the control's initial state, which matches TrustedConnection's default of False.
        chkTrusted.Checked = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Trusted
        chkTCPIP.Checked = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_TCPIP
        chkMitLager.Checked = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_MiTLager
        tbxBenutzer.Text = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Benutzer
        tbxPasswort.Text = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Passwort
        tbxConnectString.Text = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_ConnectString
        ' With no stored connect string, the server and instance combos drive the database list.
        ' Otherwise the database list is read through the stored connect string.
        If Basis.Datentypen.UtilString.IsStringLeer(tbxConnectString.Text) Then
            If Not Basis.Datentypen.UtilString.IsStringLeer(cbxSqlServer.SelectedValue) Then
                cbxInstanzBesetzen(cbxInstanz)
                ' The instance is selected only after cbxInstanzBesetzen has filled the list,
                ' otherwise the stored value would have nothing to match.
                cbxInstanz.SelectedValue = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Instanz
                DatenbankenSetzen(cbxDatenbank)
            End If
            cbxDatenbank.SelectedValue = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Datenbank
            If Not Basis.Datentypen.UtilString.IsStringLeer(cbxDatenbank.SelectedValue) Then
                ' Runs only when the stored database could be selected, because DatenbankenLesen
                ' connects DBCon to exactly that database.
                DatenbankenLesen()
            End If
        Else
            DatenbankenSetzen(cbxDatenbank, tbxConnectString.Text)
            cbxDatenbank.SelectedValue = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Datenbank
            If Not Basis.Datentypen.UtilString.IsStringLeer(cbxDatenbank.SelectedValue) Then
                DatenbankenLesen()
            End If
        End If
        cbxHKZ.SelectedValue = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Händler
        chkAlleHKZ.Checked = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_AlleHändler
        chkAllesLöschen.Checked = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_AlleHändler_lokalLöschen
        ' An empty stored exclusion clears both the text and the selected text of the exclusion
        ' combo, so no dealer is excluded by filterBasteln or the deletion.
        If Basis.Datentypen.UtilString.IsStringLeer(CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_HändlerNicht) Then
            cbxHKZAusnahme.Text = ""
            cbxHKZAusnahme.SelectedText = ""
        Else
            cbxHKZAusnahme.Text = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_HändlerNicht
            cbxHKZAusnahme.SelectedValue = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_HändlerNicht
        End If
        tbxAufschlag.Text = CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Aufschlag
    End Sub
    ''' <summary>
    ''' Writes every selection back into the global defaults object. NZ turns a missing combo value
    ''' into an empty string, so unselected combos are stored as "". It runs before the confirmation
    ''' in btnStart_Click, so the choices are kept even if the import is cancelled.
    ''' </summary>
    Private Sub EinstellungenSpeichern()
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Server = Basis.Datentypen.UtilString.NZ(cbxSqlServer.SelectedValue, "")
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Instanz = Basis.Datentypen.UtilString.NZ(cbxInstanz.SelectedValue, "")
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Datenbank = Basis.Datentypen.UtilString.NZ(cbxDatenbank.SelectedValue, "")
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Trusted = chkTrusted.Checked
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_TCPIP = chkTCPIP.Checked
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_MiTLager = chkMitLager.Checked
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Benutzer = Basis.Datentypen.UtilString.NZ(tbxBenutzer.Text, "")
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Passwort = Basis.Datentypen.UtilString.NZ(tbxPasswort.Text, "")
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Händler = Basis.Datentypen.UtilString.NZ(cbxHKZ.SelectedValue, "")
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_AlleHändler = chkAlleHKZ.Checked
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_AlleHändler_lokalLöschen = chkAllesLöschen.Checked
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_HändlerNicht = Basis.Datentypen.UtilString.NZ(cbxHKZAusnahme.SelectedValue)
        CType(VorgabenVerwalten.globalVorgaben(), Daten.Artikel_GlobalVar).ArtImportSql_Aufschlag = tbxAufschlag.Text
    End Sub
    ''' <summary>
    ''' Reconnects DBCon to the currently selected source database and reloads the dealer combo from
    ''' it. It then fills the exclusion combo through Artikel_FormularControls.HändlerComboSetzen.
    ''' </summary>
    Private Sub DatenbankenLesen()
        Dim cls As Artikel_FormularControls
        ConnectionSetzenZurDB()
        cbxHkzSetzen(cbxHKZ)
        cls = New Artikel_FormularControls
        cls.HändlerComboSetzen(cbxHKZAusnahme, False)
    End Sub
    ''' <summary>
    ''' Shrinks the application's own database, whose name comes from the connection returned by
    ''' SqlConnect.GetSqlCon, after the bulk delete and import. The 7200-second timeout allows up to
    ''' two hours.
    ''' </summary>
    Private Sub DB_Komrimieren()
        Dim cmd As SqlClient.SqlCommand
        Dim DBName As String = Basis.Datenbank.SqlConnect.GetSqlCon.Database
        If Not Basis.Datentypen.UtilString.IsStringLeer(DBName) Then
            Me.Cursor = Cursors.WaitCursor
            ' The database name is written into the DBCC statement directly; nothing is executed
            ' when the name is empty.
            Dim backupStr As String = "DBCC SHRINKDATABASE (" + DBName + ")"
            cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandTimeout = 7200
            cmd.CommandText = backupStr
            cmd.ExecuteNonQuery()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the settings, then asks for confirmation with a text that depends on chkMitLager. Only
    ''' on Yes does it log the start, run the whole import and shrink the database.
    ''' </summary>
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        EinstellungenSpeichern()
        Dim str As String = "Achtung - die Artikel und Lagerbewegungen in Ihrer aktuellen Datenbank werden jetzt gelöscht und dann aus der Datenbank " & cbxDatenbank.SelectedValue & " importiert"
        ' Without stock data the warning says stock articles are deleted but not imported,
        ' matching LokaleArtikelLöschen, which always sets MitLagerLöschen.
        If Not chkMitLager.Checked Then str = "Achtung - die Artikeldaten in Ihrer aktuellen Datenbank werden jetzt gelöscht und dann aus der Datenbank " & cbxDatenbank.SelectedValue & " importiert. Lagerartikel werden gelöscht, aber nicht importiert"
        If Basis.Forms.EvrovanMsgBox.Show(str, Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Vorgang starten", "Abbrechen", "Datenimport") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, "Import aus SQLServer Start: " + Now.ToShortDateString + " " + Now.ToLongTimeString)
            ArtikelDatenVerarbeiten()
            DB_Komrimieren()
        End If
    End Sub

    ''' <summary>
    ''' Choosing another source database reconnects DBCon and reloads both dealer combos from it.
    ''' </summary>
    Private Sub cbxDatenbank_SelectedValueChangedCommitted(sender As Object, e As EventArgs) Handles cbxDatenbank.SelectionChangeCommitted
        DatenbankenLesen()
    End Sub
    ''' <summary>
    ''' Deletes the local data of every dealer about to be imported, before any row is copied, so
    ''' the imports insert into empty ranges. The whole pass runs at most twice: a second time only
    ''' when some ArtikelLöschen call returned False.
    ''' </summary>
    Private Sub LokaleArtikelLöschen()
        Dim cls As New Artikel_DatenHandling
        cls.NurArtikelEinesHändlersLöschen = False
        cls.AlleArtikelLöschen = False
        cls.GanzenHändlerLöschen = True ' gesamter Händler mit allen Tabellen sauber löschen
        cls.PhysikalischLöschen = True ' Flag setzen, um Tabelle Artikel physikalisch und nicht nur als gelöscht zu kennzeichnen
        cls.MitLagerLöschen = True
        cls.VerwendeteArtikelNichtLöschen = False
        cls.KeineMeldung_Löschen_WennMinuten = True
        ' Becomes True when any ArtikelLöschen call in the current pass returns False, and decides
        ' whether the pass is repeated.
        Dim LöschenJoohhh As Boolean = False
        For i As Integer = 1 To 2
            'versuchen wir es ein zweites Mal
            If chkAlleHKZ.Checked Then
                ' All-dealers mode: the dealer list comes from the source database through DBCon,
                ' or from the local database when chkAllesLöschen is checked. In the second case
                ' every local dealer is wiped, even one that the source does not contain.
                Dim cmd As SqlClient.SqlCommand

                If Not chkAllesLöschen.Checked Then
                    cmd = DBCon.CreateCommand
                Else
                    cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
                End If
                Dim strsql As String = "SELECT Nummer, Name FROM Händler ORDER BY SORTIERUNG"
                cmd.CommandText = strsql
                ' 10800 seconds allows up to three hours for the command.
                cmd.CommandTimeout = 10800
                cmd.CommandType = CommandType.Text
                Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(cmd)
                Me.Cursor = Cursors.WaitCursor
                For Each dr As DataRow In dt.Rows
                    ' The wait factor 200 makes AnzeigeSetzen refresh the form and sleep 2 seconds
                    ' for each dealer, so the progress text is repainted during the long delete.
                    AnzeigeSetzen("Lösche Artikel des Händlers:" + Basis.Datentypen.UtilString.NZ(dr("Name").ToString), True, 200)
                    ' The excluded dealer is skipped; the comparison is case-insensitive under
                    ' Option Compare Text.
                    If Basis.Datentypen.UtilString.NZ(dr("NUMMER").ToString) = Basis.Datentypen.UtilString.NZ(cbxHKZAusnahme.SelectedValue) Then
                    Else
                        cls.Hkz = dr("NUMMER").ToString
                        ' This path always passes True as the first argument, while the
                        ' single-dealer path passes chkOhneMeldung.Checked in the same place.
                        If Not cls.ArtikelLöschen(True, False) Then
                            If Not LöschenJoohhh Then
                                LöschenJoohhh = True
                            End If
                        End If
                        ' Stock headers of the dealer are deleted here even when ArtikelLöschen
                        ' failed. SqlWert doubles quotes inside the dealer number.
                        Utilities.Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM LagerKopf WHERE HKZ='" + SqlWert(dr("NUMMER")) + "'")
                        If chkAllesLöschen.Checked Then
                            ' With chkAllesLöschen the dealer rows themselves go too.
                            ' Händler_Importieren only inserts dealer numbers that are not present
                            ' yet, so without this deletion existing dealer records would stay
                            ' unchanged.
                            Utilities.Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM Händler WHERE Nummer='" + SqlWert(dr("NUMMER")) + "'")
                            Utilities.Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM  Händler_DatanormOnline WHERE HKZ='" + SqlWert(dr("NUMMER")) + "'")
                        End If
                    End If
                Next
                ' Removes stock movements whose LagerKopf row no longer exists, which after the
                ' loop covers the movements of every deleted dealer.
                Utilities.Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM Lagerbewegungsdaten WHERE NOT Exists (Select LagerArtikelIdent FROM LagerKopf WHERE Lagerkopf.LagerArtikelIdent=Lagerbewegungsdaten.LagerArtikelIdent)")
                Me.Cursor = Cursors.Default
            Else
                ' Single-dealer mode does nothing when the chosen dealer equals the excluded one.
                ' Stock data is deleted only after ArtikelLöschen succeeded.
                cls.Hkz = cbxHKZ.SelectedValue
                If Basis.Datentypen.UtilString.NZ(cbxHKZ.SelectedValue) <> Basis.Datentypen.UtilString.NZ(cbxHKZAusnahme.SelectedValue) Then
                    If Not cls.ArtikelLöschen(chkOhneMeldung.Checked, False) Then
                        If Not LöschenJoohhh Then
                            LöschenJoohhh = True
                        End If
                    Else
                        Utilities.Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM LagerKopf WHERE HKZ='" + SqlWert(cbxHKZ.SelectedValue) + "'")
                        Utilities.Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM Lagerbewegungsdaten WHERE NOT Exists (Select LagerArtikelIdent FROM LagerKopf WHERE Lagerkopf.LagerArtikelIdent=Lagerbewegungsdaten.LagerArtikelIdent)")
                    End If
                End If
            End If
            ' A clean pass ends the loop. After a failure the flag is reset and the pass repeated
            ' once; a second failure ends the loop anyway and the import continues.
            If Not LöschenJoohhh Then
                Exit For
            Else
                ' "Fehler beim Löschen. versuchen wir es noch einmal"
                If Not chkOhneMeldung.Checked Then
                    MsgBox("Beim Löschen kam es zu einem Fehler. Das Löschen wird jetzt noch einmal durchgeführt")
                End If
                LöschenJoohhh = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Turns a value into text for a single-quoted SQL literal. Nothing and DBNull give "", and
    ''' each quote is doubled, e.g. O'Brien becomes O''Brien.
    ''' </summary>
    Private Shared Function SqlWert(ByVal wert As Object) As String
        If wert Is Nothing OrElse IsDBNull(wert) Then Return ""
        Return wert.ToString.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Builds the WHERE condition for one table. Händler filters on Nummer, every other table on
    ''' HKZ. Example, same server, db Shop, dealer A1 selected, exclusion B2: "1=1 AND
    ''' Shop.dbo.Artikel.HKZ='A1' AND Shop.dbo.Artikel.HKZ&lt;&gt;'B2'". A non-empty HKZ in
    ''' all-dealers mode returns only that dealer's condition.
    ''' </summary>
    Private Function filterBasteln(ByVal Tabelle As String, Optional ByVal Artikel_VorBezeichner As Boolean = True, Optional ByVal HKZ As String = "") As String
        Dim Str2 As String = "1=1"
        Dim lineTabelle As String = ""
        ' By default the column is qualified with the Artikel table, in the source database on the
        ' same server or unqualified otherwise. Callers that join Artikel rely on this.
        If chkGleicherServer.Checked Then
            lineTabelle = cbxDatenbank.SelectedValue & ".dbo.Artikel."
        Else
            lineTabelle = "Artikel."
        End If
        ' Without the Artikel qualifier the table's own HKZ or Nummer column is used, always
        ' qualified with the source database, e.g. "Shop.dbo.LagerKopf.".
        If Not Artikel_VorBezeichner Then
            lineTabelle = cbxDatenbank.SelectedValue & ".dbo." & Tabelle & "."
        End If
        If Tabelle <> "Händler" Then
            If Not chkAlleHKZ.Checked Then
                Str2 += " AND " + lineTabelle + "HKZ='" + SqlWert(cbxHKZ.SelectedValue) + "'"
            Else
                If Not Basis.Datentypen.UtilString.IsStringLeer(HKZ) Then
                    ' A dealer equal to the exclusion gets "1=2", a condition no row meets, so the
                    ' import copies nothing for it.
                    If HKZ = cbxHKZAusnahme.SelectedValue Then
                        Str2 = "1=2"
                        Return Str2
                    Else
                        ' Returning here skips the exclusion clause below, which cannot matter
                        ' because this dealer differs from the exclusion.
                        Str2 += " AND " + lineTabelle + "HKZ='" + SqlWert(HKZ) + "'"
                        Return Str2
                    End If
                End If
            End If
            ' Reached in single-dealer mode or when no HKZ was passed; the exclusion is then added
            ' as an extra condition.
            If Not Basis.Datentypen.UtilString.IsStringLeer(cbxHKZAusnahme.SelectedValue) Then
                Str2 += " AND " + lineTabelle + "HKZ<>'" + SqlWert(cbxHKZAusnahme.SelectedValue) + "'"
            End If
        Else
            If Not chkAlleHKZ.Checked Then
                Str2 += " AND " + lineTabelle + "Nummer='" + SqlWert(cbxHKZ.SelectedValue) + "'"
            Else
                If Not Basis.Datentypen.UtilString.IsStringLeer(HKZ) Then
                    If HKZ = cbxHKZAusnahme.SelectedValue Then
                        Str2 = "1=2"
                        Return Str2
                    Else
                        Str2 += " AND " + lineTabelle + "Nummer='" + SqlWert(HKZ) + "'"
                        Return Str2
                    End If
                End If
            End If
            If Not Basis.Datentypen.UtilString.IsStringLeer(cbxHKZAusnahme.SelectedValue) Then
                Str2 += " AND " + lineTabelle + "Nummer<>'" + SqlWert(cbxHKZAusnahme.SelectedValue) + "'"
            End If
        End If

        Return Str2
    End Function
    ''' <summary>
    ''' Counts AnzeigeSetzen calls since the last forced repaint.
    ''' </summary>
    Private AnzeigenAufrufe As Long = 0
    ''' <summary>
    ''' Shows a progress text and keeps the form responsive during the blocking import. Every 1000th
    ''' call, or when WartenAuslösen is set, it refreshes the form and sleeps 10 ms times
    ''' WarteZeitFaktor. Example: factor 200 sleeps 2 seconds.
    ''' </summary>
    Private Sub AnzeigeSetzen(ByVal str As String, Optional WartenAuslösen As Boolean = False, Optional WarteZeitFaktor As Integer = 1)
        AnzeigenAufrufe += 1
        If AnzeigenAufrufe = 1000 OrElse WartenAuslösen Then
            tbxFortschritt.Refresh()
            System.Threading.Thread.Sleep(10 * WarteZeitFaktor)
            AnzeigenAufrufe = 0
            Me.Refresh()
        End If
        tbxFortschritt.Text = str
    End Sub
    ''' <summary>
    ''' Copies the own article texts of one dealer. Both paths join on Artikel by Nummer, so the HKZ
    ''' filter of filterBasteln, which points at Artikel, selects the texts belonging to that
    ''' dealer's articles.
    ''' </summary>
    Private Sub ArtikelEigeneTexteImportieren(ByVal HKZ As String)
        If chkGleicherServer.Checked Then
            Dim db As String = cbxDatenbank.SelectedValue & ".dbo."
            ' Alle Artikel des Händlers einlesen. Das können auch die vom Standartimport abweichenden Nummern sein 
            ' so brauchen auch kaum abweichungen hinzugefügt zu werden
            SqlTabelleImport("ArtikelEigeneTexte", HKZ, True, _
                             "INNER JOIN " + db + "Artikel ON (" + db + "Artikel.Nummer=" + db + "ArtikelEigeneTexte.Nummer)")
            ' The same-server path has already copied everything with one statement, so the
            ' row-by-row path below is skipped.
            Return
        End If
        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        ' Alle Artikel des Händlers einlesen. Das können auch die vom Standartimport abweichenden Nummern sein 
        Dim strSql As String = "SELECT ArtikelEigeneTexte.* FROM ArtikelEigeneTexte INNER JOIN Artikel ON (Artikel.Nummer=ArtikelEigeneTexte.Nummer) WHERE " + filterBasteln("ArtikelEigeneTexte", True, HKZ)
        Command.CommandText = strSql
        Command.CommandTimeout = 3600
        Command.CommandType = CommandType.Text
        Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
        If dt.Rows.Count = 0 Then
        Else
            Dim cnt As Integer
            For Each DtRow As DataRow In dt.Rows
                ' Each source row becomes one insert into the local table with every column except
                ' Zeitmarke. The other row-by-row imports in this form follow the same pattern.
                Dim CmdDest As New Basis.Datenbank.SqlShortInsert("ArtikelEigeneTexte")
                For Each dc As DataColumn In dt.Columns
                    If dc.ColumnName <> "Zeitmarke" Then
                        CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                    End If
                Next
                cnt += 1
                AnzeigeSetzen("ArtikelEigeneTexte: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                CmdDest.Execute()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the Datanorm history of one dealer, always row by row, joining Artikel.Nummer to the
    ''' history's ID. IDENTITY_INSERT is switched on so the source identity values can be inserted,
    ''' and switched off at the end; SQL Server allows it on only one table per session at a time.
    ''' </summary>
    Private Sub DatanormHistorieImportieren(ByVal HKZ As String)
        Try
            Dim cmd As SqlClient.SqlCommand
            cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandTimeout = 7200
            cmd.CommandText = "SET IDENTITY_INSERT Artikel_DatanormHistorie ON"
            cmd.ExecuteNonQuery()

            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand

            ' Alle Artikel des Händlers einlesen. Das können auch die vom Standartimport abweichenden Nummern sein 
            Dim strSql As String = "SELECT Artikel_DatanormHistorie.* FROM Artikel_DatanormHistorie INNER JOIN Artikel ON (Artikel.Nummer=Artikel_DatanormHistorie.ID) WHERE " + filterBasteln("Artikel_DatanormHistorie", True, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
            Else
                Dim cnt As Integer
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("Artikel_DatanormHistorie")
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("Datanorm Historie: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
            cmd.CommandText = "SET IDENTITY_INSERT Artikel_DatanormHistorie OFF"
            cmd.ExecuteNonQuery()
            cmd = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the prices of one dealer's articles, joining on ArtikelIdent so the Artikel-based HKZ
    ''' filter applies. The same-server path hands the join to SqlTabelleImport.
    ''' </summary>
    Private Sub ArtikelPreiseImportieren(ByVal HKZ As String)

        If chkGleicherServer.Checked Then
            Dim db As String = cbxDatenbank.SelectedValue & ".dbo."
            SqlTabelleImport("ArtikelPreise", HKZ, True, _
                             "JOIN " + db + "Artikel ON (" + db + "Artikel.Nummer=" + db + "ArtikelPreise.ArtikelIdent)")
            Return
        End If
        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        ' Alle Artikel des Händlers einlesen. Das können auch die vom Standartimport abweichenden Nummern sein 
        Dim strSql As String = "SELECT ArtikelPreise.* FROM ArtikelPreise INNER JOIN Artikel ON (Artikel.Nummer=ArtikelPreise.ArtikelIdent) WHERE " + filterBasteln("ArtikelPreise", True, HKZ)
        Command.CommandText = strSql
        Command.CommandTimeout = 3600
        Command.CommandType = CommandType.Text
        Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)

        If dt.Rows.Count = 0 Then
        Else
            Dim cnt As Integer
            For Each DtRow As DataRow In dt.Rows
                Dim CmdDest As New Basis.Datenbank.SqlShortInsert("ArtikelPreise")
                For Each dc As DataColumn In dt.Columns
                    If dc.ColumnName <> "Zeitmarke" Then
                        CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                    End If
                Next
                cnt += 1
                AnzeigeSetzen("ArtikelPreise: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                CmdDest.Execute()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the sales price history with IDENTITY_INSERT switched on around both the same-server
    ''' and the row-by-row path. The join on ArtikelIdent lets the Artikel-based filter pick the
    ''' dealer's rows.
    ''' </summary>
    Private Sub ArtikelVKHistoryImportieren(ByVal HKZ As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 7200
        cmd.CommandText = "SET IDENTITY_INSERT ArtikelVKHistory ON"
        cmd.ExecuteNonQuery()
        If chkGleicherServer.Checked Then
            Dim db As String = cbxDatenbank.SelectedValue & ".dbo."
            SqlTabelleImport("ArtikelVKHistory", HKZ, True, _
                             "INNER JOIN " + db + "Artikel ON (" + db + "Artikel.Nummer=" + db + "ArtikelVKHistory.ArtikelIdent)")
        Else
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Dim strSql As String = "SELECT ArtikelVKHistory.* FROM ArtikelVKHistory INNER JOIN Artikel ON (Artikel.Nummer=ArtikelVKHistory.ArtikelIdent) WHERE " + filterBasteln("ArtikelVKHistory", True, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
            Else
                Dim cnt As Integer
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("ArtikelVKHistory")
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("Artikel VK Historie: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
        End If

        ' Switching IDENTITY_INSERT off here lets the next method switch it on for its own table.
        cmd.CommandText = "SET IDENTITY_INSERT ArtikelVKHistory OFF"
        cmd.ExecuteNonQuery()
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Copies the dealer record itself, always row by row. The filter is on the Händler table's own
    ''' Nummer. Dealers whose number already exists locally are skipped, so only new dealers are
    ''' inserted and cnt counts only those.
    ''' </summary>
    Private Sub Händler_Importieren(ByVal HKZ As String)
        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        Dim strSql As String = "SELECT * FROM Händler WHERE " + filterBasteln("Händler", False, HKZ)
        Command.CommandText = strSql
        Command.CommandTimeout = 3600
        Command.CommandType = CommandType.Text
        Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
        If dt.Rows.Count = 0 Then
        Else
            Dim cnt As Integer = 0
            For Each DtRow As DataRow In dt.Rows
                ' DLookUp returns the Nummer when a local row matches; any non-empty result means
                ' the dealer exists and the row is skipped.
                If Not Basis.Datentypen.UtilString.IsStringLeer(Daten.Artikel_SqlConnector.SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" + SqlWert(DtRow.Item("Nummer")) + "'")) Then
                Else
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("Händler")
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("Händler: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Copies the dealer's Datanorm online settings row by row, filtered on the table's own HKZ,
    ''' with IDENTITY_INSERT on so the source identity values are kept.
    ''' </summary>
    Private Sub Händler_DatanormOnlineImportieren(ByVal HKZ As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 7200
        cmd.CommandText = "SET IDENTITY_INSERT Händler_DatanormOnline ON"
        cmd.ExecuteNonQuery()
        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        Dim strSql As String = "SELECT * FROM Händler_DatanormOnline WHERE " + filterBasteln("Händler_DatanormOnline", False, HKZ)
        Command.CommandText = strSql
        Command.CommandTimeout = 3600
        Command.CommandType = CommandType.Text
        Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
        If dt.Rows.Count = 0 Then
        Else
            Dim cnt As Integer = 0
            For Each DtRow As DataRow In dt.Rows
                Dim CmdDest As New Basis.Datenbank.SqlShortInsert("Händler_DatanormOnline")
                For Each dc As DataColumn In dt.Columns
                    If dc.ColumnName <> "Zeitmarke" Then
                        CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                    End If
                Next
                cnt += 1
                AnzeigeSetzen("Händler_DatanormOnline: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                CmdDest.Execute()
            Next
        End If

        cmd.CommandText = "SET IDENTITY_INSERT Händler_DatanormOnline OFF"
        cmd.ExecuteNonQuery()
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Copies the product groups of the dealer with their identity values. Rows with HKZ 'ALL' are
    ''' never copied; the rest are filtered by the dealer's own HKZ.
    ''' </summary>
    Private Sub WarenGruppenImportieren(ByVal HKZ As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 7200
        cmd.CommandText = "SET IDENTITY_INSERT Warengruppen ON"
        cmd.ExecuteNonQuery()
        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        Dim strSql As String = "SELECT * FROM WarenGruppen WHERE HKZ<>'ALL' AND " + filterBasteln("WarenGruppen", False, HKZ)
        Command.CommandText = strSql
        Command.CommandTimeout = 3600
        Command.CommandType = CommandType.Text
        Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
        If dt.Rows.Count = 0 Then
        Else
            Dim cnt As Integer = 0
            For Each DtRow As DataRow In dt.Rows
                Dim CmdDest As New Basis.Datenbank.SqlShortInsert("WarenGruppen")

                For Each dc As DataColumn In dt.Columns
                    If dc.ColumnName <> "Zeitmarke" Then
                        CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                    End If
                Next
                cnt += 1
                AnzeigeSetzen("WarenGruppen: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                CmdDest.Execute()
            Next
        End If

        cmd.CommandText = "SET IDENTITY_INSERT Warengruppen OFF"
        cmd.ExecuteNonQuery()
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Copies discount groups row by row on the table's own HKZ, with no identity handling and no
    ''' same-server path.
    ''' </summary>
    Private Sub RabattGruppenImportieren(ByVal HKZ As String)
        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        Dim strSql As String = "SELECT * FROM RabattGruppen WHERE " + filterBasteln("RabattGruppen", False, HKZ)
        Command.CommandText = strSql
        Command.CommandTimeout = 3600
        Command.CommandType = CommandType.Text
        Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
        If dt.Rows.Count = 0 Then
        Else
            Dim cnt As Integer = 0
            For Each DtRow As DataRow In dt.Rows
                Dim CmdDest As New Basis.Datenbank.SqlShortInsert("RabattGruppen")

                For Each dc As DataColumn In dt.Columns
                    If dc.ColumnName <> "Zeitmarke" Then
                        CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                    End If
                Next
                cnt += 1
                AnzeigeSetzen("RabattGruppen: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                CmdDest.Execute()
            Next
        End If

    End Sub
    ''' <summary>
    ''' Tables carrying their own HKZ column pass False for the qualifier, so both paths filter on
    ''' the table itself without a join on Artikel.
    ''' </summary>
    Private Sub ArtikelDimensionsTexteImportieren(ByVal HKZ As String)
        If chkGleicherServer.Checked Then
            SqlTabelleImport("ArtikelDimensionsTexte", HKZ, False, "")
        Else
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Dim strSql As String = "SELECT * FROM ArtikelDimensionsTexte WHERE " + filterBasteln("ArtikelDimensionsTexte", False, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
            Else
                Dim cnt As Integer = 0
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("ArtikelDimensionsTexte")

                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("ArtikelDimensionsTexte: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same scheme as ArtikelDimensionsTexte: filtered on the table's own HKZ, copied by one
    ''' statement on the same server or row by row otherwise.
    ''' </summary>
    Private Sub ArtikelTexteImportieren(ByVal HKZ As String)
        If chkGleicherServer.Checked Then
            SqlTabelleImport("ArtikelTexte", HKZ, False, "")
        Else
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Dim strSql As String = "SELECT * FROM ArtikelTexte WHERE " + filterBasteln("ArtikelTexte", False, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
            Else
                Dim cnt As Integer = 0
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("ArtikelTexte")

                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("ArtikelTexte: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only when chkMitLager is checked; LokaleArtikelLöschen already removed the local stock
    ''' headers of the dealer.
    ''' </summary>
    Private Sub LagerKopfImportieren(ByVal HKZ As String)
        If chkGleicherServer.Checked Then
            SqlTabelleImport("LagerKopf", HKZ, False, "")
        Else
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Dim strSql As String = "SELECT * FROM LagerKopf WHERE " + filterBasteln("LagerKopf", False, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
            Else
                Dim cnt As Integer = 0
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("Lagerkopf")
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("Lagerkopf: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stock movements are selected through their article, joined on ArtikelIdent, and inserted
    ''' with IDENTITY_INSERT on so the source identity values are kept.
    ''' </summary>
    Private Sub LagerBewegungenImportieren(ByVal HKZ As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 7200
        cmd.CommandText = "SET IDENTITY_INSERT LagerbewegungsDaten ON"
        cmd.ExecuteNonQuery()
        If chkGleicherServer.Checked Then
            Dim db As String = cbxDatenbank.SelectedValue & ".dbo."
            SqlTabelleImport("LagerbewegungsDaten", HKZ, True, _
                             "INNER JOIN " + db + "Artikel ON (" + db + "Artikel.Nummer=" + db + "LagerbewegungsDaten.ArtikelIdent)")
        Else
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Dim strSql As String = "SELECT Lagerbewegungsdaten.* FROM Lagerbewegungsdaten INNER JOIN Artikel ON (Artikel.Nummer=LagerbewegungsDaten.ArtikelIdent) WHERE " + filterBasteln("LagerbewegungsDaten", True, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
            Else
                Dim cnt As Integer = 0
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("Lagerbewegungsdaten")
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("Lagerbewegungen: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
        End If
        cmd.CommandText = "SET IDENTITY_INSERT LagerbewegungsDaten OFF"
        cmd.ExecuteNonQuery()
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Copies one table with a single INSERT…SELECT run on the local database, reading from
    ''' "&lt;db&gt;.dbo.&lt;Tabelle&gt;", so both databases must live on the same server. The column
    ''' list comes from the source table itself. Errors are shown and the result is True in every
    ''' case.
    ''' </summary>
    Private Function SqlTabelleImport(ByVal Tabelle As String, ByVal Hkz As String, ByVal ArtikelSufix As Boolean, ByVal strJoin As String) As Boolean
        Dim ret As Boolean = True
        Try
            Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
            Me.Cursor = Cursors.WaitCursor
            AnzeigeSetzen(Tabelle + " per Abfrage importieren ", True)
            ' Top 1 is taken from the whole table without the dealer filter; one row is enough to
            ' learn the column names, and the filter applies only to the INSERT…SELECT.
            Dim strSql As String = "SELECT Top 1 * FROM " + Tabelle
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            Dim feldListe As String = ""
            ' An empty source table produces no column list, so nothing is inserted. The message
            ' appears only for Artikel in single-dealer mode.
            If dt.Rows.Count = 0 Then
                If Not chkAlleHKZ.Checked And Tabelle = "Artikel" Then
                    Basis.Forms.EvrovanMsgBox.Show("Bei dem angebenen Händler: wurden keine Artikel gefunden")
                End If
            Else
                'eine Zeile zum Test holen
                For Each DtRow As DataRow In dt.Rows
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            ' Every column except Zeitmarke is listed as table-qualified and
                            ' bracketed, e.g. "ArtikelTexte.[Nummer],", and the same list is used
                            ' on both sides of the insert.
                            feldListe += Tabelle + ".[" + dc.ColumnName + "],"
                        End If
                    Next
                Next
                If feldListe.Length > 0 Then feldListe = Basis.Datentypen.UtilString.ClearAfter(feldListe, ",")
                strSql = "Insert Into " & Tabelle & " (" & feldListe & ") SELECT " & feldListe & " FROM " & cbxDatenbank.SelectedValue & ".dbo." & Tabelle & " "
                ' strJoin sits between the FROM and the WHERE, so a caller passing the Artikel
                ' join gets the Artikel-based dealer filter from filterBasteln.
                strSql = strSql & strJoin & " WHERE " & filterBasteln(Tabelle, ArtikelSufix, Hkz)
                Dim cmd As SqlClient.SqlCommand
                cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
                cmd.CommandType = CommandType.Text
                ' The insert may run up to three hours.
                cmd.CommandTimeout = 10800
                cmd.CommandText = strSql
                cmd.ExecuteNonQuery()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Copies the articles of one dealer with their identity values. IDENTITY_INSERT is on for
    ''' Artikel around both paths, and the Artikel table is filtered directly by its HKZ.
    ''' </summary>
    Private Sub ArtikelImportieren(ByVal HKZ As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = Basis.Datenbank.SqlConnect.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 10800
        cmd.CommandText = "SET IDENTITY_INSERT Artikel ON"
        cmd.ExecuteNonQuery()

        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        If chkGleicherServer.Checked Then
            SqlTabelleImport("Artikel", HKZ, True, "")
        Else
            Dim strSql As String = "SELECT * FROM ARTIKEL WHERE " + filterBasteln("ARTIKEL", True, HKZ)
            Command.CommandText = strSql
            Command.CommandTimeout = 3600
            Command.CommandType = CommandType.Text
            Dim dt As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
            If dt.Rows.Count = 0 Then
                ' In all-dealers mode a dealer without articles is passed over silently.
                If Not chkAlleHKZ.Checked Then
                    Basis.Forms.EvrovanMsgBox.Show("Bei dem angebenen Händler: wurden keine Artikel gefunden")
                End If
            Else
                Dim cnt As Integer = 0
                For Each DtRow As DataRow In dt.Rows
                    Dim CmdDest As New Basis.Datenbank.SqlShortInsert("Artikel")
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "Zeitmarke" Then
                            CmdDest.AddFeldWithValue(dc.ColumnName, DtRow.Item(dc))
                        End If
                    Next
                    cnt += 1
                    AnzeigeSetzen("Artikel: " + cnt.ToString() + " von " + dt.Rows.Count.ToString(), False, 1)
                    CmdDest.Execute()
                Next
            End If
        End If

        cmd.CommandText = "SET IDENTITY_INSERT Artikel OFF"
        cmd.ExecuteNonQuery()

        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Runs the whole import. It deletes local data, reads the dealer list from the source, and
    ''' runs the per-table imports for each dealer, with articles first and the dealer record last.
    ''' It then applies the optional markup.
    ''' </summary>
    Private Sub ArtikelDatenVerarbeiten()
        Me.Cursor = Cursors.WaitCursor
        AnzeigeSetzen("Start - Bitte warten. Der Import kann mehrere Stunden benötigen", True)
        LokaleArtikelLöschen()

        Dim strSql As String
        strSql = " WHERE 1=1"
        ' Builds the same dealer selection as filterBasteln: only the chosen dealer in single
        ' mode, and never the excluded one.
        If Not chkAlleHKZ.Checked Then
            strSql += " AND Nummer='" + SqlWert(cbxHKZ.SelectedValue) + "'"
        End If
        If Not Basis.Datentypen.UtilString.IsStringLeer(cbxHKZAusnahme.SelectedValue) Then
            strSql += " AND Nummer<>'" + SqlWert(cbxHKZAusnahme.SelectedValue) + "'"
        End If

        Dim Command As SqlClient.SqlCommand = DBCon.CreateCommand
        Command.CommandText = "SELECT Nummer, Name FROM Händler " + strSql + " ORDER BY SORTIERUNG"
        Command.CommandTimeout = 60
        Command.CommandType = CommandType.Text
        Dim dt2 As DataTable = Utilities.Artikel_GlobalVar.SqlConnector.GetData(Command)
        For Each dr As DataRow In dt2.Rows
            AnzeigeSetzen("Importiere: " & dr("Name"), True)
            ArtikelImportieren(dr("Nummer"))
            ' Stock headers and movements are imported only with chkMitLager; the other tables are
            ' copied for every dealer.
            If chkMitLager.Checked Then
                LagerBewegungenImportieren(dr("Nummer"))
                LagerKopfImportieren(dr("Nummer"))
            End If

            DatanormHistorieImportieren(dr("Nummer"))
            ArtikelDimensionsTexteImportieren(dr("Nummer"))
            ArtikelVKHistoryImportieren(dr("Nummer"))
            ArtikelEigeneTexteImportieren(dr("Nummer"))
            ArtikelTexteImportieren(dr("Nummer"))

            ArtikelPreiseImportieren(dr("Nummer"))
            RabattGruppenImportieren(dr("Nummer"))
            WarenGruppenImportieren(dr("Nummer"))
            Händler_DatanormOnlineImportieren(dr("Nummer"))
            Händler_Importieren(dr("Nummer"))
        Next
        ' A non-empty markup text triggers a price pass for each imported dealer once all tables
        ' have been copied.
        If Not Basis.Datentypen.UtilDouble.NumLeer(tbxAufschlag.Text) Then
            Dim cls2 As New Daten.Preise.Wartung
            Me.Cursor = Cursors.WaitCursor
            Dim cmd As SqlClient.SqlCommand = Basis.Datenbank.SqlConnect.CreateSqlCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandTimeout = 10800
            For Each dr As DataRow In dt2.Rows
                AnzeigeSetzen("Ek Preise berechnen " & dr("Name"), True)
                cls2.HKZ = dr("Nummer")
                ' Purchase prices are recalculated for the dealer by Preise.Wartung before the
                ' markup is applied to them.
                cls2.EkPreiseRechnen()
                ' The markup is a percentage. Example: 10 gives (100 + 10) / 100 = 1.1, so an EK
                ' of 50 becomes NETTO 55.
                Dim fakt As Double = (100 + Basis.Datentypen.UtilDouble.NZ(tbxAufschlag.Text)) / 100
                ' The factor goes into the SQL text after ReplaceKomma, because CStr formats it
                ' with the current culture. A missing EK counts as 0.
                cmd.CommandText = "Update Artikel SET NETTO=isnull(EK,0)*" + Basis.Datentypen.UtilString.ReplaceKomma(CStr(fakt)) + " WHERE HKZ='" + SqlWert(dr("Nummer")) + "'"

                cmd.ExecuteNonQuery()
                ' EK is then set to the new NETTO, so in the example both end up at 55 and the
                ' markup is part of the purchase price.
                cmd.CommandText = "Update Artikel SET EK=isnull(NETTO,0) WHERE HKZ='" + SqlWert(dr("Nummer")) + "'"
                cmd.ExecuteNonQuery()
            Next
        End If
        Me.Cursor = Cursors.Default
        Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, "Import aus SQLServer fertig: " + Now.ToShortDateString + " " + Now.ToLongTimeString)
        Basis.Forms.EvrovanMsgBox.Show("Import beendet")
    End Sub

    Private Sub Artikel_ImportAusDB_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Init runs on Shown rather than Load, so the form is already painted before the slow network
    ''' enumeration starts.
    ''' </summary>
    Private Sub Artikel_ImportAusDB_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Init()
    End Sub

    ''' <summary>
    ''' In all-dealers mode the single dealer combo is disabled and chkAllesLöschen becomes visible,
    ''' because that option is only read in the all-dealers branch of LokaleArtikelLöschen.
    ''' </summary>
    Private Sub chkAlleHKZ_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlleHKZ.CheckedChanged
        cbxHKZ.Enabled = Not chkAlleHKZ.Checked
        chkAllesLöschen.Visible = chkAlleHKZ.Checked
    End Sub
End Class
