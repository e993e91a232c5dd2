' Manages up to four SQLite database files (addresses, cash register, orders, log), each with a
' fixed path and one cached connection. Callers pass a database kind to init, and connect either
' reuses an open cached connection or, when allowed, creates a missing file with its tables, then
' opens the file and stores the connection. Every newly stored connection triggers a version check
' that calls the subclass's UpdateDB when the database's version is below the application's. The
' query helpers accept any of these connections and turn failures into a log entry plus False,
' Nothing or an empty string instead of an exception. doBackup copies the existing order, cash and
' address files into a dated folder.
Imports System.Data.SQLite 'muss geaddet werden im Projekt


Public MustInherit Class clsBaseDB

    ''' <summary>
    ''' Supplies the message boxes, folder creation and date-based folder names used by connect and
    ''' doBackup.
    ''' </summary>
    Protected objutil As New clsUtils
    Protected objConvert As New clsConvert

    ''' <summary>
    ''' One cached connection per database kind, each Nothing until connect first succeeds for that
    ''' kind; setConnection and getConnection are the only code that maps kinds to these fields.
    ''' </summary>
    Dim objConnection_ADRESSEN, objConnection_KASSE, objConnection_ORDER, objConnection_LOG As SQLiteConnection
    ''' <summary>
    ''' Paths are built once when the instance is created, so later changes to the settings in
    ''' ObjectHandler do not move an existing instance; the settings path is concatenated directly,
    ''' so it must already end with a separator.
    ''' </summary>
    Private m_DBPATH_ADRESSEN As String = ObjectHandler.Grunddaten.Allgemein.SpeicherpfadModule & "ADR\adr.dbl"

    Private m_DBPATH_KASSE As String = ObjectHandler.Grunddaten.Allgemein.SpeicherpfadModule & "CASH\cash.dbl"


    Private m_DBPATH_ORDER As String = ObjectHandler.Grunddaten.SettingsOrder.PfadBestelldaten & "order.dbl"

    ''' <summary>
    ''' The log database sits next to the executable rather than in the module folder, and doBackup
    ''' does not copy it.
    ''' </summary>
    Private m_DBPATH_LOG As String = Application.StartupPath & "\baseLog.dbl"

    Private m_BACKUPPATH As String = ObjectHandler.Grunddaten.Allgemein.SpeicherpfadModule & "BACKUP\"

    ''' <summary>
    ''' Called by checkVersionOK with the version read from the database, and only when that value
    ''' is lower than the number derived from the application version.
    ''' </summary>
    Public MustOverride Sub UpdateDB(CurVersion As Integer)

    Private m_GlobaleVariablen As GlobaleVariablenSQL
    Public Property GlobaleVariablen As GlobaleVariablenSQL
        Set(value As GlobaleVariablenSQL)
            m_GlobaleVariablen = value
        End Set
        Get
            Return m_GlobaleVariablen
        End Get
    End Property

    Private Property BACKUPPATH As String
        Set(value As String)
            m_BACKUPPATH = value
        End Set
        Get
            Return m_BACKUPPATH
        End Get
    End Property

    ReadOnly Property DBPATH_ORDER As String
        Get
            Return m_DBPATH_ORDER
        End Get
    End Property

    ReadOnly Property DBPATH_ADRESSEN As String
        Get
            Return m_DBPATH_ADRESSEN
        End Get
    End Property


    ReadOnly Property DBPATH_KASSE As String
        Get
            Return m_DBPATH_KASSE
        End Get
    End Property

    ReadOnly Property DBPATH_LOG As String
        Get
            Return m_DBPATH_LOG
        End Get
    End Property

    ReadOnly Property CONNECTION_ORDER() As SQLiteConnection
        Get
            Return objConnection_ORDER
        End Get
    End Property

    ReadOnly Property CONNECTION_ADRESSEN() As SQLiteConnection
        Get
            Return objConnection_ADRESSEN
        End Get
    End Property

    ReadOnly Property CONNECTION_KASSE() As SQLiteConnection
        Get
            Return objConnection_KASSE
        End Get
    End Property

    ReadOnly Property CONNECTION_LOG() As SQLiteConnection
        Get
            Return objConnection_LOG
        End Get
    End Property


    ''' <summary>
    ''' Maps a path back to its database kind by comparing it with the four configured paths; any
    ''' other string yields FAIL, which createTables ignores.
    ''' </summary>
    Private Function CONNECTIONTYPE(PATH As String) As SQLITEDB
        Select Case PATH
            Case DBPATH_ADRESSEN : Return SQLITEDB.ADRESSEN
            Case DBPATH_ORDER : Return SQLITEDB.ORDER
            Case DBPATH_KASSE : Return SQLITEDB.KASSE
            Case DBPATH_LOG : Return SQLITEDB.LOG
            Case Else
                Return SQLITEDB.FAIL
        End Select
    End Function

    ''' <summary>
    ''' Public entry point that returns True when the connection for the kind is open afterwards,
    ''' either because it was already open or because it was opened now; an unsupported kind returns
    ''' False. With withCreate left True, a missing file is created together with its tables first.
    ''' </summary>
    Public Function init(DBType As SQLITEDB, Optional withCreate As Boolean = True) As Boolean
        Select Case DBType
            Case SQLITEDB.ORDER : Return connect(DBPATH_ORDER, SQLITEDB.ORDER, withCreate)
            Case SQLITEDB.ADRESSEN : Return connect(DBPATH_ADRESSEN, SQLITEDB.ADRESSEN, withCreate)
            Case SQLITEDB.KASSE : Return connect(DBPATH_KASSE, SQLITEDB.KASSE, withCreate)
            Case SQLITEDB.LOG : Return connect(DBPATH_LOG, SQLITEDB.LOG, withCreate)
            Case Else
                Return False
        End Select
    End Function


    ''' <summary>
    ''' Acts only when the file does not exist. CreateFile writes an empty database; the nested
    ''' connect call with withCreate False opens and stores its connection, and tables are created
    ''' only if that open succeeded, because the createTables methods read the stored connection.
    ''' </summary>
    Private Sub createDB(DBPATH As String)
        If isDBCreated(DBPATH) = False Then
            SQLiteConnection.CreateFile(DBPATH)
            If connect(DBPATH, CONNECTIONTYPE(DBPATH), False) Then
                createTables(CONNECTIONTYPE(DBPATH))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only checks that the file exists, so an empty or damaged file still counts as created.
    ''' </summary>
    Public Function isDBCreated(DBPATH As String) As Boolean
        If System.IO.File.Exists(DBPATH) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True at once when the cached connection for the kind is already open, without
    ''' opening a second one. Otherwise it optionally creates the file, then opens a new connection
    ''' and stores it through setConnection.
    ''' </summary>
    Private Function connect(path As String, ByRef DBTYPE As SQLITEDB, withCreate As Boolean) As Boolean
        Dim obj As New SQLiteConnection
        If isConnectionOpen(getConnection(DBTYPE)) = False Then

            ' When createDB runs here it opens and stores a connection of its own; this call then
            ' continues and stores the connection it opens below in place of that one.
            If withCreate Then createDB(path)
            ' The stores are encrypted with the provider's Windows codec; its other builds have none,
            ' so there the files are kept unencrypted.
            obj.ConnectionString = "Data Source=" & path & ";Version=3;" & If(Environment.OSVersion.Platform = PlatformID.Win32NT, "Password=<DB_PASSWORD>;", "") & "FailIfMissing=True;"
            ' Because the connection string has FailIfMissing=True, opening a missing file throws,
            ' so with withCreate False a missing file ends in the Catch and returns False.
            Try
                obj.Open()
                If obj.State = ConnectionState.Open Then
                    setConnection(obj, DBTYPE)
                    Return True
                Else
                    objutil.showMessageOK("Es konnte keine Verbindung zur Datenbank aufgebaut werden.", "Fehler bei der Verbindung")
                    closedb(obj)
                    Return False
                End If
            Catch ex As Exception
                closedb(obj)
                Return False
            End Try
        Else
            Return True
        End If
    End Function

    Private Sub checkVersionOK(ByRef objcon As SQLiteConnection)

        Try
            Dim DBVersion As Integer = GlobaleVariablen.getDBVersion(objcon)
            Dim AppVersion As Integer = CInt(Application.ProductVersion.Replace(".", ""))
            If DBVersion < AppVersion Then
                UpdateDB(DBVersion)
            End If

        Catch ex As Exception
            'nix machen? vielleicht GlobaleVariablen nicht init
        End Try

    End Sub

    ''' <summary>
    ''' The version check runs on every newly stored connection, including the one opened inside
    ''' createDB before createTables has run.
    ''' </summary>
    Private Sub setConnection(objcon As SQLiteConnection, DBTYPE As SQLITEDB)
        Select Case DBTYPE
            Case SQLITEDB.ORDER : objConnection_ORDER = objcon
            Case SQLITEDB.ADRESSEN : objConnection_ADRESSEN = objcon
            Case SQLITEDB.KASSE : objConnection_KASSE = objcon
            Case SQLITEDB.LOG : objConnection_LOG = objcon
        End Select
        checkVersionOK(objcon)
    End Sub

    ''' <summary>
    ''' Returns Nothing for an unsupported kind and for a kind that has never been connected;
    ''' isConnectionOpen treats Nothing as closed.
    ''' </summary>
    Private Function getConnection(DBTYPE As SQLITEDB) As SQLiteConnection
        Select Case DBTYPE
            Case SQLITEDB.ADRESSEN : Return CONNECTION_ADRESSEN
            Case SQLITEDB.ORDER : Return CONNECTION_ORDER
            Case SQLITEDB.KASSE : Return CONNECTION_KASSE
            Case SQLITEDB.LOG : Return CONNECTION_LOG

            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Skipped unless the stored connection is open, because clsTableDefinition reads it back
    ''' through the CONNECTION_ property and runs its statements on it.
    ''' </summary>
    Private Sub createTablesOrder()
        If objConnection_ORDER.State = ConnectionState.Open Then
            Dim objTable As New clsTableDefinition
            objTable.createTableDefinitions(Me, SQLITEDB.ORDER)
        End If
    End Sub

    Private Sub createTablesAdressen()
        If objConnection_ADRESSEN.State = ConnectionState.Open Then
            Dim objTable As New clsTableDefinition
            objTable.createTableDefinitions(Me, SQLITEDB.ADRESSEN)
        End If
    End Sub

    Private Sub createTablesKasse()
        If objConnection_KASSE.State = ConnectionState.Open Then
            Dim objTable As New clsTableDefinition
            objTable.createTableDefinitions(Me, SQLITEDB.KASSE)
        End If
    End Sub

    Private Sub createTablesLOG()
        If objConnection_LOG.State = ConnectionState.Open Then
            Dim objTable As New clsTableDefinition
            objTable.createTableDefinitions(Me, SQLITEDB.LOG)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by kind to the matching table builder; FAIL and other values do nothing.
    ''' </summary>
    Private Sub createTables(DBTYPE As SQLITEDB)
        Select Case DBTYPE
            Case SQLITEDB.ORDER : createTablesOrder()
            Case SQLITEDB.ADRESSEN : createTablesAdressen()
            Case SQLITEDB.KASSE : createTablesKasse()
            Case SQLITEDB.LOG : createTablesLOG()
        End Select
    End Sub

    Function RunSQL(command As String, objCon As SQLiteConnection, Optional mitFehlermeldung As Boolean = False, Optional writeLog As Boolean = True) As Boolean
        Return ExecuteNonQuery(command, objCon, mitFehlermeldung, writeLog)
    End Function

    ''' <summary>
    ''' Returns True when the statement ran and False on any exception, which is written to the SQL
    ''' log unless writeLog is False.
    ''' </summary>
    Public Function ExecuteNonQuery(Command As String, objCon As SQLiteConnection, Optional mitFehlermeldung As Boolean = False, Optional writeLog As Boolean = True) As Boolean
        Dim objCmd As New SQLiteCommand
        Try
            objCmd = objCon.CreateCommand()
            objCmd.CommandText = Command
            objCmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            If Diagnostics.Debugger.IsAttached Or mitFehlermeldung = True Then
            End If
            If writeLog Then
                LogDB.LogEintrag(LOGMODUL.SQL, "Fehler beim SQL Statement - " & ex.Message)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds SELECT column FROM table with an optional WHERE by plain concatenation, so all three
    ''' arguments go into the SQL text unchanged. It returns the first row's value as a string, or
    ''' an empty string when there are no rows, when the query failed, or when several rows match
    ''' and MultipleRowsAllowed is False. For example, a criterion that matches two addresses yields
    ''' an empty string unless multiple rows are allowed. With objcon left as Nothing, executeQuery
    ''' fails and returns Nothing, and dt.Load then throws into the Catch, so the result is also an
    ''' empty string.
    ''' </summary>
    Public Function DLookup(Columnname As String, Table As String, Optional Crit As String = "", Optional MultipleRowsAllowed As Boolean = False, Optional objcon As SQLiteConnection = Nothing) As Object
        Dim strSql As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Try
            strSql = "SELECT " & Columnname & " FROM " & Table
            If Crit <> "" Then
                strSql &= " WHERE " & Crit
            End If
            dt.Load(executeQuery(strSql, objcon))
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.SQL, "Fehler beim DLookup - " & ex.Message)
            dt = New DataTable
        End Try

        If dt.Rows.Count > 0 Then
            If MultipleRowsAllowed = False Then
                If dt.Rows.Count > 1 Then
                    Return ""
                Else
                    dr = dt.Rows(0)
                End If
            Else
                dr = dt.Rows(0)
            End If
            ' A NULL value becomes an empty string through ToString.
            Return dr.Item(Columnname).ToString
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns an open reader that the caller must consume and close; returns Nothing after logging
    ''' any failure, so callers must check for Nothing.
    ''' </summary>
    Public Function executeQuery(Query As String, objCon As SQLiteConnection) As SQLiteDataReader
        Dim objCmd As New SQLiteCommand
        Try
            objCmd = objCon.CreateCommand()
            objCmd.CommandText = Query
            Dim objdr As SQLiteDataReader
            objdr = objCmd.ExecuteReader()
            Return objdr
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.SQL, "Fehler beim SELECT - " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills a DataTable through an adapter; on failure it returns Nothing rather than an empty
    ''' table.
    ''' </summary>
    Public Function executeQueryDataTable(Query As String, objCon As SQLiteConnection) As DataTable

        Dim objCmd As SQLiteCommand
        Dim da As New SQLiteDataAdapter
        Dim dt As New DataTable
        Try
            objCmd = objCon.CreateCommand()
            objCmd.CommandText = Query
            da.SelectCommand = objCmd
            da.Fill(dt)

            Return dt
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.SQL, "Fehler beim DT SELECT - " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as executeQueryDataTable but returns a DataSet, and it logs under the same message
    ''' text.
    ''' </summary>
    Public Function executeQueryDataSet(Query As String, objCon As SQLiteConnection) As DataSet

        Dim objCmd As SQLiteCommand
        Dim da As New SQLiteDataAdapter
        Dim dt As New DataSet
        Try
            objCmd = objCon.CreateCommand()
            objCmd.CommandText = Query
            da.SelectCommand = objCmd
            da.Fill(dt)

            Return dt
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.SQL, "Fehler beim DT SELECT - " & ex.Message)
            Return Nothing
        End Try
    End Function



    ''' <summary>
    ''' Closes the connection but leaves the cached field pointing at it; isConnectionOpen then sees
    ''' the closed state, so a later init opens a new connection.
    ''' </summary>
    Public Sub closeConnection(objCON As SQLiteConnection)
        closedb(objCON)
    End Sub

    ''' <summary>
    ''' Swallows every exception, including one for a connection that is Nothing.
    ''' </summary>
    Private Sub closedb(ByRef db As SQLiteConnection)
        Try ' Datenbank war vielleicht gar nicht offen
            db.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Function isConnectionOpen(objCON As SQLiteConnection) As Boolean
        If objCON IsNot Nothing Then
            If objCON.State = ConnectionState.Open Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Ensures the base backup folder exists, optionally asks for confirmation, then copies each
    ''' existing order, cash and address file into a subfolder named from the current date string.
    ''' </summary>
    Public Sub doBackup(mitFrage As Boolean)
        objutil.checkAndCreateFolder(m_BACKUPPATH)

        If mitFrage Then
            Dim result As MsgBoxResult = objutil.showMessageYesNo("Soll die Datenbank jetzt gesichert werden?", "Datenbank sichern", "Datenbank jetzt sichern", "Datenbank nicht sichern", MessageBoxStyle.Standard)
            If result <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        ' Two backups that produce the same date string share one folder, and Copy with overwrite
        ' True replaces the earlier files.
        Dim path As String = BACKUPPATH & objutil.getDateStringForFilename(True, True, False) & "\"
        If objutil.checkAndCreateFolder(path) Then
            Dim liste As New List(Of String)
            If System.IO.File.Exists(DBPATH_ORDER) Then
                System.IO.File.Copy(DBPATH_ORDER, path & System.IO.Path.GetFileName(DBPATH_ORDER), True)
                liste.Add(path & System.IO.Path.GetFileName(DBPATH_ORDER))
            End If
            If System.IO.File.Exists(DBPATH_KASSE) Then
                System.IO.File.Copy(DBPATH_KASSE, path & System.IO.Path.GetFileName(DBPATH_KASSE), True)
                liste.Add(path & System.IO.Path.GetFileName(DBPATH_KASSE))
            End If
            If System.IO.File.Exists(DBPATH_ADRESSEN) Then
                System.IO.File.Copy(DBPATH_ADRESSEN, path & System.IO.Path.GetFileName(DBPATH_ADRESSEN), True)
                liste.Add(path & System.IO.Path.GetFileName(DBPATH_ADRESSEN))
            End If
        End If

        objutil.showPushInfo("Die Datenbank wurde erfolgreich gesichert", 5)
    End Sub

End Class
