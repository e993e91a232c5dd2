' Provides shared helpers for SQL Server access. It keeps one open SqlConnection per thread in a
' pool keyed by thread ID and hands that connection to the command, scalar, table and dataset
' helpers. Most read helpers retry once on a freshly opened connection when the first attempt
' fails. The connection string comes from a shared field, or from a procedure run in an Access
' instance once one is set. The aggregate helpers DMin, DMax, DCount, DSum and DLookUp build
' SELECT text from a field, a table and an optional where clause and run it through GetData.
' ConnectionString or AccessApplication must be set before the first call that opens a connection.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo

Imports System.Data
Imports System.Data.SqlClient

Public Class SqlConnect

    Private Shared s_ConnectionString As String
    ''' <summary>
    ''' Shared by all threads and keyed by thread ID; each thread has at most one entry, added by
    ''' GetSqlConNeu or SetSqlCon.
    ''' </summary>
    Private Shared s_SqlConPool As New SqlConnectThreadConnectionCollection
    ''' <summary>
    ''' When set, GetConnectionString ignores s_ConnectionString and asks this Access instance on
    ''' every call.
    ''' </summary>
    Private Shared s_AccessApplication As Microsoft.Office.Interop.Access.Application
    Private m_Connection As String

    ''' <summary>
    ''' The command is bound to the calling thread's pooled connection, or to a newly opened one if
    ''' that is missing or not open, so the caller only has to set text and parameters.
    ''' </summary>
    Public Shared Function CreateSqlCommand() As SqlCommand
        Dim objRet As New SqlCommand
        objRet.Connection = GetSqlCon()
        Return objRet
    End Function

    Public Shared Function GetOneValue(ByVal selectCommandText As String) As Object
        Return GetOneValue(New SqlCommand(selectCommandText, GetSqlCon()))
    End Function

    Public Shared Function GetOneValue(ByVal selectCommand As SqlCommand) As Object
        Dim objret As Object
        ' On any failure the query is retried once on a brand-new connection that is not put in
        ' the pool and is closed afterwards. The command keeps that closed connection, and a
        ' second failure propagates to the caller.
        Try
            objret = selectCommand.ExecuteScalar()
        Catch ex As Exception
            selectCommand.Connection = New SqlConnection(GetConnectionString)
            selectCommand.Connection.Open()
            objret = selectCommand.ExecuteScalar
            selectCommand.Connection.Close()
        End Try
        Return objret
    End Function

    Public Shared Function OpenDataset(ByVal SelectCommand As String) As System.Data.DataSet
        Return OpenDataset(GetSqlCon(), SelectCommand)
    End Function
    Public Shared Function OpenDataset(ByVal Con As SqlConnection, ByVal SelectCommand As String) As System.Data.DataSet
        Dim sqlSelectCommand As New System.Data.SqlClient.SqlCommand()
        Dim retDataset As New System.Data.DataSet()
        Dim sdap As New SqlDataAdapter()

        sqlSelectCommand.Connection = Con
        sqlSelectCommand.CommandType = CommandType.Text
        sqlSelectCommand.CommandText = SelectCommand
        sdap.SelectCommand = sqlSelectCommand

        ' If the fill fails, it is retried on a new unpooled connection. A failure there is only
        ' written to debug output, so callers get back whatever the dataset holds, possibly no
        ' tables at all.
        Try
            sdap.Fill(retDataset)
        Catch ex As Exception
            sqlSelectCommand.Connection = New SqlConnection(GetConnectionString)
            Try
                sqlSelectCommand.Connection.Open()
                sdap.Fill(retDataset)
                sqlSelectCommand.Connection.Close()
            Catch ex2 As Exception
                Debug.Print("Fehler SQLConnect.OpenDataset " & ex2.Message)
            End Try
        End Try
        Return retDataset
    End Function

    Public Shared Function GetData(ByVal selectCommandText As String) As DataTable
        Return GetData(New SqlCommand(selectCommandText, GetSqlCon()))
    End Function
    Public Shared Function GetData(ByVal selectCommand As SqlCommand) As DataTable
        Return GetData(selectCommand, True)
    End Function
    Public Shared Function GetData(ByVal selectCommand As SqlCommand, ByVal ShowErrorMsgBox As Boolean) As DataTable
        Dim StrParameter As String
        Dim Datentab As New DataTable
        Dim MySdap As SqlDataAdapter
        Dim Pa As SqlParameter

        ' Only an InvalidOperationException, which SqlClient raises for example when the command's
        ' connection is not open, leads to one retry on a newly opened connection. A failure in
        ' that retry is not caught here.
        Try
            MySdap = New SqlDataAdapter(selectCommand)
            MySdap.Fill(Datentab)
            Return Datentab
        Catch ex As Exception
            If TypeOf ex Is InvalidOperationException Then
                selectCommand.Connection = GetSqlConNeu()
                MySdap = New SqlDataAdapter(selectCommand)
                MySdap.Fill(Datentab)
                Return Datentab
            Else
                ' Builds a name=value list for the message; for example, parameters @id=5 and
                ' @art=A give "@id=5;@art=A;". The exception is then rethrown whether or not the
                ' box was shown.
                StrParameter = ""
                For Each Pa In selectCommand.Parameters
                    StrParameter = StrParameter & (Pa.ParameterName & "=" & Pa.Value & ";")
                Next
                If ShowErrorMsgBox Then
                    MsgBox("#SqlConnect:GetData#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & selectCommand.CommandText _
                                            & vbCrLf & "Parameters: " & StrParameter, MsgBoxStyle.Critical, "Quatero Meldung")
                End If
                Throw ex
            End If
        End Try
    End Function

    Public Shared Function GetDataEdit(ByVal selectCommandText As String) As SqlConnectResult
        Return GetDataEdit(New SqlCommand(selectCommandText, GetSqlCon()))
    End Function

    Public Shared Function GetDataEdit(ByVal selectCommand As SqlCommand) As SqlConnectResult
        Dim StrParameter As String
        Dim Datentab As New DataTable
        Dim MySdap As SqlDataAdapter
        Dim MyBuil As SqlCommandBuilder
        Dim Pa As SqlParameter

        Try
            MySdap = New SqlDataAdapter(selectCommand)
            ' The builder derives INSERT, UPDATE and DELETE commands for the adapter from the
            ' SELECT, which needs a key or unique column in the result. Returning the adapter
            ' together with the table lets the caller write edits back.
            MyBuil = New SqlCommandBuilder(MySdap)
            MySdap.Fill(Datentab)
            Return New SqlConnectResult(Datentab, MySdap)

        Catch ex As Exception
            If TypeOf ex Is InvalidOperationException Then
                selectCommand.Connection = GetSqlConNeu()
                MySdap = New SqlDataAdapter(selectCommand)
                MyBuil = New SqlCommandBuilder(MySdap)
                MySdap.Fill(Datentab)
                Return New SqlConnectResult(Datentab, MySdap)
            Else
                StrParameter = ""
                For Each Pa In selectCommand.Parameters
                    StrParameter = StrParameter & (Pa.ParameterName & "=" & Pa.Value & ";")
                Next
                ' Unlike GetData, the message box is shown every time before rethrowing.
                MsgBox("#SqlConnect:GetDataEdit#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & selectCommand.CommandText _
                                            & vbCrLf & "Parameters: " & StrParameter, MsgBoxStyle.Critical, "Quatero Meldung")
                Throw ex
            End If
        End Try
    End Function

    Public Shared Function GetConnectionString() As String
        ' No "Asynchronous Processing": the client ignores it since .NET 4.5 and Mono's rejects it.
        If s_AccessApplication Is Nothing Then
            Return s_ConnectionString
        Else
            ' Each call runs the Access procedure with this name and uses its result as the
            ' connection string.
            Return CStr(s_AccessApplication.Run("AccessGetADOConnection"))
        End If
    End Function

    ''' <summary>
    ''' Reuses the thread's pooled connection only while it is open; otherwise a new one is opened.
    ''' </summary>
    Public Shared Function GetSqlCon() As SqlConnection
        Dim currentThreadID As Integer = SqlConnectThreadConnection.GetCurrentThreadID()
        If s_SqlConPool.Contains(currentThreadID) Then
            Dim Con As SqlConnection = s_SqlConPool(currentThreadID).SqlConnection
            If Con.State <> ConnectionState.Open Then
                Return GetSqlConNeu()
            Else
                Return Con
            End If
        Else
            Return GetSqlConNeu()
        End If
    End Function

    Public Shared Function GetSqlConNeu() As SqlConnection
        Dim Con As New SqlConnection(GetConnectionString())
        Con.Open()
        ' The pool entry is added only for a thread that has none. If the thread's entry holds a
        ' closed connection it is not replaced, so each later GetSqlCon call on that thread opens
        ' another connection until SetSqlCon updates the entry.
        If Not s_SqlConPool.Contains(SqlConnectThreadConnection.GetCurrentThreadID()) Then
            s_SqlConPool.Add(New SqlConnectThreadConnection(Con))
        End If
        Return Con
    End Function

    Public Shared Function DMin(ByVal Feld As String, ByVal Tabelle As String, Optional ByVal WhereKlausel As String = "") As String
        Dim tempstr As String = ""
        Dim TempTab As DataTable

        Try
            ' Finds the smallest value by taking the first row in ascending order. In SQL Server
            ' NULLs sort first, so a NULL in any matching row is what gets picked.
            tempstr = "SELECT TOP 1 [" & Feld & "] FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then
                tempstr = tempstr & " WHERE " & WhereKlausel
            End If
            tempstr = tempstr & " ORDER BY [" & Feld & "] ASC"
            ' GetData shows its own message box before rethrowing, so a database error here
            ' produces that box and then the one below.
            TempTab = GetData(tempstr)
            If TempTab.Rows.Count > 0 Then
                Return UtilString.NZ(TempTab.Rows(0).Item(Feld), "")
            Else
                Return Nothing
            End If
        Catch ex As Exception
            'da kein Callstack ausgegeben wird, wird ein Callstack übergeben
            'damit sieht man besser was vorgefallen ist
            MsgBox("#SqlConnect:DMin#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & tempstr, MsgBoxStyle.Critical, "!!! Achtung !!!")
            ' Errors return the string "-1", which callers cannot tell apart from a real minimum
            ' of -1.
            Return CStr(-1)
        End Try
    End Function

    Public Shared Function DCount(ByVal Feld As String, ByVal Tabelle As String, Optional ByVal WhereKlausel As String = "") As Integer
        Dim tempstr As String = ""
        Dim TempTab As DataTable

        Try
            ' Count over the named column skips NULLs. An aggregate without GROUP BY still yields
            ' one row when nothing matches, holding 0.
            tempstr = "SELECT Count([" & Feld & "]) AS Anzahl FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then
                tempstr = tempstr & " WHERE " & WhereKlausel
            End If
            TempTab = GetData(tempstr)
            If TempTab.Rows.Count > 0 Then
                Return UtilInt.NZ(TempTab.Rows(0).Item("Anzahl"), "")
            Else
                Return 0
            End If
        Catch ex As Exception
            'da kein Callstack ausgegeben wird, wird ein Callstack übergeben
            'damit sieht man besser was vorgefallen ist
            MsgBox("#SqlConnect:DCount#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & tempstr, MsgBoxStyle.Critical, "!!! Achtung !!!")
            ' -1 marks an error, distinct from any real count.
            Return (-1)
        End Try
    End Function

    Public Shared Function DSum(ByVal Feld As String, ByVal Tabelle As String, Optional ByVal WhereKlausel As String = "") As Double
        Dim tempstr As String = ""
        Dim TempTab As DataTable

        Try
            ' isnull maps NULL values to 0 before summing. When no row matches, SUM still returns
            ' one row holding NULL, which the NZ call below receives with 0 as fallback.
            tempstr = "SELECT SUM(isnull([" & Feld & "],0)) AS Summe FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then
                tempstr = tempstr & " WHERE " & WhereKlausel
            End If
            TempTab = GetData(tempstr)
            If TempTab.Rows.Count > 0 Then
                Return UtilDouble.NZ(TempTab.Rows(0).Item(0), 0)
            Else
                Return 0
            End If
        Catch ex As Exception
            'da kein Callstack ausgegeben wird, wird ein Callstack übergeben
            'damit sieht man besser was vorgefallen ist
            MsgBox("#SqlConnect:DSum#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & tempstr, MsgBoxStyle.Critical, "!!! Achtung !!!")
            ' An error yields 0, the same as an empty sum.
            Return (0)
        End Try
    End Function

    Public Shared Function DMax(ByVal Feld As String, ByVal Tabelle As String, Optional ByVal WhereKlausel As String = "") As String
        Dim tempstr As String = ""
        Dim TempTab As DataTable

        'rem Constrcu Select command
        Try
            tempstr = "SELECT TOP 1 [" & Feld & "] FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then
                tempstr = tempstr & " WHERE " & WhereKlausel
            End If
            ' Descending order makes the first row the largest. NULLs sort last here, so they are
            ' picked only if every matching value is NULL.
            tempstr = tempstr & " ORDER BY [" & Feld & "] DESC"
            TempTab = GetData(tempstr)
            If TempTab.Rows.Count > 0 Then
                Return UtilString.NZ(TempTab.Rows(0).Item(Feld), "")
            Else
                Return Nothing
            End If
        Catch ex As Exception
            'da kein Callstack ausgegeben wird, wird ein Callstack übergeben
            'damit sieht man besser was vorgefallen ist
            MsgBox("#SqlConnect:DMax#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & tempstr, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return CStr(-1)
        End Try
    End Function

    Public Shared Function DLookUp(ByVal Feld As String, ByVal Tabelle As String, Optional ByVal WhereKlausel As String = "") As String
        Dim vResult As Object
        vResult = DLookUpResultObject(Feld, Tabelle, WhereKlausel)
        ' No row and a caught error both come back as Nothing, and CStr(Nothing) stays Nothing.
        ' This lets callers tell them apart from a DBNull value, which goes through NZ.
        If vResult Is Nothing Then
            Return CStr(vResult)
        Else
            Return UtilString.NZ(vResult, "")
        End If
    End Function

    Public Shared Function DLookUpResultObject(ByVal Feld As String, ByVal Tabelle As String, Optional ByVal WhereKlausel As String = "") As Object
        Dim tempstr As String = ""
        Dim TempTab As DataTable
        Dim vResult As Object

        Try
            ' There is no ORDER BY, so if several rows match, the server decides which one comes
            ' first.
            tempstr = "SELECT [" & Feld & "] FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then
                tempstr = tempstr & " WHERE " & WhereKlausel
            End If
            TempTab = GetData(tempstr)
            If TempTab.Rows.Count > 0 Then
                ' The raw value is returned, so a NULL column comes back as DBNull.Value rather
                ' than Nothing.
                vResult = TempTab.Rows(0).Item(Feld)
                Return vResult
            Else
                Return Nothing
            End If
        Catch ex As Exception
            'da kein Callstack ausgegeben wird, wird ein Callstack übergeben
            'damit sieht man besser was vorgefallen ist
            MsgBox("#SqlConnect:DLookUpResultObject#" & vbCrLf & ex.Message & vbCrLf & vbCrLf & tempstr, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return Nothing
        End Try
    End Function

    Public Shared Function RunSql(ByVal sqlCommandText As String) As Boolean
        Try
            Dim sqlCommand As New SqlCommand()

            ' Runs on the thread's pooled connection; unlike the read helpers, there is no retry
            ' on a new connection.
            sqlCommand.Connection = GetSqlCon()

            sqlCommand.CommandText = sqlCommandText
            sqlCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox("#SqlConnect:RunSql# " & vbCrLf & ex.Message & vbCrLf & vbCrLf & sqlCommandText, MsgBoxStyle.Critical)
            ' Assigning to the function name sets the return value to False after the message box.
            RunSql = False
        End Try
    End Function

    ''' <summary>
    ''' Lets a caller install its own connection for the current thread. It is opened if closed and
    ''' then replaces or creates the thread's pool entry, so later helper calls on this thread use
    ''' it while it stays open.
    ''' </summary>
    Public Shared Sub SetSqlCon(ByVal sqlCon As SqlConnection)
        Dim currentThreadID As Integer = SqlConnectThreadConnection.GetCurrentThreadID()
        If sqlCon.State = ConnectionState.Closed Then
            sqlCon.Open()
        End If
        If s_SqlConPool.Contains(currentThreadID) Then
            s_SqlConPool(currentThreadID).SqlConnection = sqlCon
        Else
            s_SqlConPool.Add(New SqlConnectThreadConnection(sqlCon))
        End If
    End Sub

    Public Shared Function GetSqlComputerId() As String
        ' NO_ID marks a missing registry value.
        Dim strId As String = RegistryStr.GetSetting(RegistrySection.HKEY_CURRENT_USER_Software, "SQLComputerId", "NO_ID")
        If strId = "NO_ID" Then
            strId = UtilSystem.GetComputerName()
            ' The ID is the computer name followed directly, without a separator, by today's date
            ' and the current time in the culture's short formats. It is stored so that later
            ' calls return the same value.
            strId = strId & Date.Today.ToShortDateString & " " & Date.Now.ToShortTimeString
            RegistryStr.SaveSetting(RegistrySection.HKEY_CURRENT_USER_Software, "SQLComputerId", strId)
            Return strId
        Else
            Return strId
        End If
    End Function

    Public Shared WriteOnly Property AccessApplication() As Microsoft.Office.Interop.Access.Application
        Set(ByVal value As Microsoft.Office.Interop.Access.Application)
            ' Setting Nothing switches GetConnectionString back to the stored string.
            s_AccessApplication = value
        End Set
    End Property

    Public Shared Property ConnectionString() As String
        Get
            Return s_ConnectionString
        End Get
        Set(ByVal value As String)
            s_ConnectionString = value
        End Set
    End Property

    Public Shared Function ReplikationsDBVorhanden(ByVal Con As SqlConnection) As Boolean
        Dim myDa As System.Data.DataSet
        ' Looks up the database name in master.sys.databases on the given connection; the result
        ' is true when a row is found.
        myDa = OpenDataset(Con, "SELECT name FROM master.sys.databases WHERE name = N'QuateroReplikationDB'")

        Return myDa.Tables(0).Rows.Count > 0
    End Function

End Class
