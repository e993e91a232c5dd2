Imports System.Data.SQLite
''' <summary>
''' Enthält alle Funktionen die sich auf die zentrale Logdatenbank beziehen
''' </summary>
Public Class LogDB
    Inherits clsBaseDB

    Public Sub New()
    End Sub

    Public ReadOnly Property Connection As SQLiteConnection
        Get
            Return CONNECTION_LOG
        End Get
    End Property

    Public Overrides Sub UpdateDB(CurVersion As Integer)
    End Sub

#Region "functions"
    ''' <summary>
    ''' Schreibt einen Logeintrag
    ''' </summary>
    ''' <param name="Modul">Das aufrufende Modul</param>
    ''' <param name="Info">Meldung des Moduls</param>
    Private Function WriteLog(Modul As LOGMODUL, Info As String) As Boolean
        ' A disabled log counts as success, so callers never see a failure for it.
        If ObjectHandler.Grunddaten.Allgemein.EnableLog = False Then Return True
        init(SQLITEDB.LOG, True)
        Try
            ' Opened only if closed; LogEintrag closes it again after each entry.
            If Connection.State = ConnectionState.Closed Then Connection.Open()
            Dim strInsert As String = "INSERT INTO LOG (Datum, Modul, Info) Values(@Datum, @Modul, @Info)"
            Dim dcmInsert As New SQLiteCommand(strInsert, Connection)
            dcmInsert.Parameters.Add("@Datum", DbType.DateTime).Value = Now()
            dcmInsert.Parameters.Add("@Modul", DbType.String).Value = Modul.ToString
            dcmInsert.Parameters.Add("@Info", DbType.String).Value = Info
            ' Success means exactly one row inserted. Any exception also yields False, so logging
            ' never throws to the caller.
            Return (dcmInsert.ExecuteNonQuery = 1)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Liest alle Logs eines Moduls oder aus allen
    ''' </summary>
    ''' <param name="Modul">Das zu lesende Modul</param>
    Private Function readLogs(Modul As LOGMODUL) As DataTable
        Dim sSQL As String = "SELECT Modul, Datum, Info FROM LOG"
        init(SQLITEDB.LOG, True)

        If Modul <> LOGMODUL.ALL Then
            ' UPPER on the column and UCase on the enum name make the match case-insensitive.
            ' LOGMODUL.ALL skips the filter and returns every module.
            sSQL &= " WHERE UPPER(Modul) = '" & UCase(Modul.ToString) & "'"
        End If

        Dim dtbResult As DataTable = executeQueryDataTable(sSQL, Connection)
        If Not dtbResult Is Nothing Then Return dtbResult
        ' Callers always get a table, empty if the query returned Nothing.
        Return New DataTable("LOG")

    End Function

    ''' <summary>
    ''' Liest alle Logs eines Moduls oder aus allen
    ''' </summary>
    ''' <param name="Modul">Das zu lesende Modul</param>
    Public Shared Function getLogs(Modul As LOGMODUL) As DataTable
        Dim dtaLogs As DataTable
        Dim objLOG As New LogDB
        dtaLogs = objLOG.readLogs(Modul)
        ' Each call uses its own instance and closes the connection afterwards.
        objLOG.closeConnection(objLOG.Connection)
        objLOG = Nothing
        Return dtaLogs
    End Function
    ''' <summary>
    ''' Schreibt einen Logeintrag
    ''' </summary>
    ''' <param name="Modul">Das aufrufende Modul</param>
    ''' <param name="Info">Meldung des Moduls</param>
    Public Shared Function LogEintrag(Modul As LOGMODUL, Info As String) As Boolean
        Try
            ' The import log has its own switch. When it is off, import entries are dropped and
            ' reported as saved.
            If Modul = LOGMODUL.IMPORT And ObjectHandler.Grunddaten.Import.ActivateImportLog = False Then Return True
            Dim Saved As Boolean
            Dim objLog As New LogDB
            Saved = objLog.WriteLog(Modul, Info)
            objLog.closeConnection(objLog.Connection)
            objLog = Nothing
            Return Saved
        Catch dbEX As Exception
            Return False
        End Try
    End Function
#End Region

End Class
