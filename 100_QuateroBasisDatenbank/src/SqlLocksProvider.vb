Imports System.Threading
Imports Quatero.Basis.Datentypen

''' <summary>
''' Da es keinen Trigger in Datenbanken gibt, ist manchmal einem Entwickler folgendes Phänomen passiert:
''' Der Rechner wurde abgeschaltet, während in der Tabellenmaske Datensätze bearbeitet wurden oder neue
''' Datensätze erfasst wurden.
''' Wie sich danach herausgestellt hat, blockierte dieser PC vorher angelegte Lock(s) und keiner der
''' folgenden PC-Benutzer konnte die entsprechende Tabelle mehr einsehen, geschweige denn bearbeiten.
''' 
''' Mit der Klasse SqlLocksProvider können kritische Tabellen nun an beliebigen Programmstellen getestet
''' und nach vorhandenen Tabellenlock untersucht werden.
''' Werden Tabellenlocks festgestellt, erfolgt der Kill vor der Ausführung festzustellen, ob der
''' Kill Erfolgreich war.
''' 
''' Prüfung findet nur statt, wenn der DB-String "Vorgaben.DbLocksCheckAktiv" - Wert=true ist vorhanden ist
''' </summary>
Public Class SqlLocksProvider


    Public Const DEFAULT_LOCKWAIT_SLEEP As Integer = 1000 '1000 Millisekunden warten

    Public Shared Sub CheckLocks(ByVal Tablenames As String(), Optional ByVal LockWaitSleep As Integer = 1000)
        ' Returns before any database call when the array is Nothing or empty. The settings flag
        ' is read once for the whole array, not once per table.
        If (Tablenames Is Nothing OrElse Tablenames.Count = 0) Then Exit Sub '-----------------------------

        ' The constructor reads the database name and the computer id from the connection, so
        ' these are fixed for all tables in the array.
        Dim LocksProvider As SqlLocksProvider = New SqlLocksProvider()
        If (Not LocksProvider.IsLocksCheckAktiv) Then Exit Sub '------------------------------------------

        LocksProvider.LockWaitSleep = LockWaitSleep
        For Each Tablename In Tablenames
            LocksProvider.CheckLocks(Tablename)
        Next
    End Sub

    Private _DataBaseName As String
    Private _RechnerID As String
    Public Property LockWaitSleep As Integer = DEFAULT_LOCKWAIT_SLEEP

    Public Sub New()
        ' If this is empty, every CheckLocks call on this instance returns at once without
        ' querying.
        _DataBaseName = DbConnect.SqlConnector.GetSqlCon.Database
        ' Written into every log line so the entry shows which workstation ended the session.
        _RechnerID = DbConnect.SqlConnector.GetSqlComputerId()
    End Sub

    Private Class SessionTableLock
        Public Property SessionID As Integer
        Public Property DbName As String
        Public Property TableName As String
        Public Property IndexName As String
        Public Property ResourceType As String
        Public Property RequestStatus As String
        Public Property SessionArbeitsplatz As SessionArbeitsplatz

        Public Sub LoadArbeitsplatzToSessionID()
            ' Session ids of zero or below skip the lookup, which leaves SessionArbeitsplatz as
            ' Nothing, and the log line then has no workstation part.
            If (Not SessionID > 0) Then Exit Sub

            Dim Cmd As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "sp_who"
            Dim dt As DataTable = DbConnect.SqlConnector.GetData(Cmd)
            If (dt IsNot Nothing AndAlso dt.Rows.Count > 0) Then
                SessionArbeitsplatz = New SessionArbeitsplatz()
                ' sp_who lists all sessions, so the matching one is filtered in memory. If no row
                ' matches, SessionArbeitsplatz still exists but all its fields stay Nothing.
                Dim rows As DataRow() = dt.Select("Spid=" & SessionID)
                If (rows IsNot Nothing AndAlso rows.Count > 0) Then
                    SessionArbeitsplatz.Status = UtilString.NZ(rows(0)("Status")).Trim
                    SessionArbeitsplatz.Loginname = UtilString.NZ(rows(0)("Loginame")).Trim
                    SessionArbeitsplatz.Hostname = UtilString.NZ(rows(0)("Hostname")).Trim
                    SessionArbeitsplatz.DbName = UtilString.NZ(rows(0)("DbName")).Trim
                    SessionArbeitsplatz.Cmd = UtilString.NZ(rows(0)("Cmd")).Trim
                End If
            End If
        End Sub
    End Class

    Public Class SessionArbeitsplatz
        Public Property Status As String
        Public Property Loginname As String
        Public Property Hostname As String
        Public Property DbName As String
        Public Property Cmd As String
    End Class

    Public Function IsLocksCheckAktiv() As Boolean
        Dim wert As Object = DbConnect.SqlConnector.DLookUp("Wert", "Vorgaben", "Feldname='DbLocksCheckAktiv'")
        ' A null flag value counts as False, so locks are only checked where the row is present
        ' and set.
        Return UtilBool.NZ(wert, False)
    End Function

    ''' <summary>
    ''' This overload does not read the settings flag. Only the shared CheckLocks(String(), Integer)
    ''' skips work when the check is disabled.
    ''' </summary>
    Public Sub CheckLocks(ByVal TableName As String)
        CheckLocks(TableName, False, 0)
    End Sub

    ''' <summary>
    ''' ACHTUNG: Nach der Rekursion und wenn TRUE als Ü3-Param. übergeben wird, muss
    '''          ein Check der Sql_ ausgeführt werden, PLEASE READ haha, da sonst die SE-ID
    '''          je nach gesetzten Table-Lock in der DB 2-3 mal geKILLT wird !!!!!!!!
    ''' Ablauf bei Table-Locks: rufe erstmalig ohne RekursivCall auf: Loop über type="object"  mit BREAK
    '''                           - bei Table-Lock FALSE && SessionID>0       ->0x sleep + 2x Check der Table-
    '''                             Locks + Kill(+Delete-Sperren prüfen) + FALSE + ErrorLog
    '''                           --> KILLT alle Table-Lock SE bei nur 2x check über Rekursivaufruf (SeID>0)
    '''                               dann Loop raus( break löst das Problem ovn 2-3x geKILLTEN PCs)
    ''' </summary>
    Private Sub CheckLocks(ByVal TableName As String,
                           ByVal RekursivCall As Boolean,
                           ByVal RekursivSessionID As Integer)
        If (UtilString.IsStringLeer(TableName)) Then Exit Sub '------------------------------
        If (UtilString.IsStringLeer(_DataBaseName)) Then Exit Sub '------------------------------

        ' Both sides of the table-name comparison are upper-cased, so the match does not depend on
        ' the casing the caller passes.
        Dim TableNameUpper As String = TableName.ToUpper

        Dim Cmd As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
        ' Object locks carry the object id directly. Other lock types carry a hobt id, which is
        ' resolved to the table through sys.partitions, hence the CASE.
        Cmd.CommandText = " SELECT dm_tran_locks.request_session_id As SessionID, " _
            & " DB_NAME(dm_tran_locks.resource_database_id) AS dbname, " _
            & " CASE " _
            & " WHEN resource_type = 'object' " _
            & " THEN OBJECT_NAME(dm_tran_locks.resource_associated_entity_id) " _
            & " ELSE OBJECT_NAME(partitions.OBJECT_ID) " _
            & " END AS ObjectName, " _
            & " indexes.name AS index_name, " _
            & " dm_tran_locks.resource_type As resouType, " _
            & " dm_tran_locks.request_status As requStatus " _
            & " FROM sys.dm_tran_locks " _
            & " LEFT JOIN sys.partitions ON partitions.hobt_id = dm_tran_locks.resource_associated_entity_id " _
            & " JOIN sys.indexes ON indexes.OBJECT_ID = partitions.OBJECT_ID AND indexes.index_id = partitions.index_id " _
            & " WHERE resource_associated_entity_id > 0 " _
            & " AND resource_database_id = DB_ID() " _
            & " AND DB_NAME(dm_tran_locks.resource_database_id) = @DbName " _
            & " AND ((resource_type='object' AND UPPER(OBJECT_NAME(dm_tran_locks.resource_associated_entity_id))=@TableName) " _
            & "   OR (resource_type<>'object' AND UPPER(OBJECT_NAME(partitions.OBJECT_ID))=@TableName)) "
        Cmd.Parameters.AddWithValue("@DbName", _DataBaseName.ToUpper)
        Cmd.Parameters.AddWithValue("@TableName", TableNameUpper)

        If (RekursivSessionID > 0) Then
            ' RekursivSessionID is an Integer, so only digits are appended to the SQL text.
            Cmd.CommandText &= "  AND dm_tran_locks.request_session_id = " & RekursivSessionID & " "
        End If
        ' Sorting by session keeps the rows of one session together. The loop below relies on this
        ' to run one per-session pass for each distinct session. For example, sessions 52, 52, 57
        ' give two passes.
        Cmd.CommandText &= " ORDER BY request_session_id, resource_associated_entity_id  "

        Dim dt As DataTable = DbConnect.SqlConnector.GetData(Cmd)
        If (dt IsNot Nothing AndAlso dt.Rows.Count > 0) Then
            If (Not RekursivCall) Then
                'DIRECT LOCK CHECK
                Thread.Sleep(LockWaitSleep)
                'Durch Rekursion versuchen, die Locks zu vereinfachen (nur eine SeID checken)
                Dim iSeId As Integer = -1
                For Each row As DataRow In dt.Rows
                    If (row IsNot Nothing AndAlso UtilInt.NZ(row("SessionID")) <> iSeId) Then
                        iSeId = UtilInt.NZ(row("SessionID"))
                        CheckLocks(TableName, True, iSeId)
                    End If
                Next
            Else
                If (RekursivSessionID > 0) Then
                    ' Only one KILL and one log line are issued per session, even if it holds
                    ' several locks. The last row's lock details are the ones logged.
                    Dim lastRow As Data.DataRow = dt.Rows(dt.Rows.Count - 1)
                    Dim tableLock As New SessionTableLock()
                    tableLock.SessionID = UtilString.NZ(lastRow("SessionID"))
                    tableLock.DbName = UtilString.NZ(lastRow("dbname"))
                    tableLock.TableName = UtilString.NZ(lastRow("ObjectName"))
                    tableLock.IndexName = UtilString.NZ(lastRow("index_name"))
                    tableLock.ResourceType = UtilString.NZ(lastRow("resouType"))
                    tableLock.RequestStatus = UtilString.NZ(lastRow("requStatus"))
                    ' Runs before the KILL so that the login and host are read while the session
                    ' still exists.
                    tableLock.LoadArbeitsplatzToSessionID()

                    Dim erfolgreich As Boolean
                    Try
                        Dim CmdKill As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
                        CmdKill.CommandText = "KILL " & RekursivSessionID
                        CmdKill.ExecuteNonQuery()
                        erfolgreich = True
                    Catch ex As Exception
                        ' A failed KILL is only printed to debug output. No log entry is written
                        ' and the caller gets no exception.
                        Debug.Print("SqlLocksProvider.Checklocks.KILL: " & ex.Message)
                        erfolgreich = False
                    End Try
                    If (erfolgreich) Then
                        'ErrorLogging
                        AddProtokollEintrag(tableLock)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub AddProtokollEintrag(ByVal seLock As SessionTableLock)
        If (seLock Is Nothing) Then Exit Sub

        ' Pipe-separated fields keep one entry on one line of the text log.
        Dim text As String = "SeID: " & seLock.SessionID _
            & "| DbName: " & seLock.DbName _
            & "| TableName: " & seLock.TableName _
            & "| IndexName: " & seLock.IndexName _
            & "| ResourceType: " & seLock.ResourceType _
            & "| RequestStatus: " & seLock.RequestStatus _
            & "| "
        If (seLock.SessionArbeitsplatz IsNot Nothing) Then
            text &= "Loginname: " & seLock.SessionArbeitsplatz.Loginname _
                & "| Hostname: " & seLock.SessionArbeitsplatz.Hostname _
                & "| DbName: " & seLock.SessionArbeitsplatz.DbName _
                & "| Cmd: " & seLock.SessionArbeitsplatz.Cmd _
                & "| "
        End If
        AddProtokollEintrag(text)
    End Sub

    ''' <summary>
    ''' die Datei wird ausnahmslos im DatenPfad als \LogSqlTabellenLocks.txt gelegt.
    ''' Falls es den Datenpfad noch nicht gibt, wird kein Protokolleintrag erstellt,
    ''' da dieser Eintrag keine große Wichtigkeit hat
    ''' </summary>
    Private Sub AddProtokollEintrag(ByVal Text As String)
        Dim vnPfadFilename As String = DatenbankApp.ProgPfad.DatenPfad
        ' When the data directory is missing, nothing is written. The file is appended to, and it
        ' is created on the first entry.
        If (IO.Directory.Exists(DatenbankApp.ProgPfad.DatenPfad)) Then
            vnPfadFilename &= "\LogSqlTabellenLocks.txt"
            Using sr As New IO.StreamWriter(vnPfadFilename, True)
                ' Date.Now is formatted with the current culture, so the timestamp layout follows
                ' the workstation settings.
                sr.WriteLine(Date.Now & "| RechnerId: " & _RechnerID & "| " & Text)
                sr.Close()
            End Using
        Else
            Debug.Print("SqlLocksProvider.ErzeugeProtokollEintrag.Directory.Exists=false: " & vnPfadFilename)
        End If
    End Sub
End Class
