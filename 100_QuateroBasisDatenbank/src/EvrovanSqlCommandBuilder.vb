' Builds parameterized SqlCommands for one table from fields registered in advance. Parameter
' definitions live in the shared objCmd under "@field" names. Values are kept in keyed
' Collections: set values under "@field", condition values under "@field_WHERE". Callers set the
' table, add and fill parameters, then request an INSERT, UPDATE, DELETE or stored-procedure
' command. GetInsertCommand returns a new command with copied parameters. The other three return
' objCmd itself, so later calls on the builder change the same object.
Imports System.Data.SqlClient

Partial Public Class EvrovanSqlCommandBuilder
    Private strTable As String
    ''' <summary>
    ''' Holds every parameter definition, both value and WHERE ones, plus the connection.
    ''' GetUpdateCommand, GetDeleteCommand and GetStoredProcCommand return this same instance.
    ''' </summary>
    Private objCmd As New Data.SqlClient.SqlCommand
    Private objColSpezInsert As New Collection
    Private objColSpezWhere As New Collection
    Private objColWhereParameter As New Collection

    Public Sub New()
        objCmd.Connection = DbConnect.SqlConnector.GetSqlCon
    End Sub

    Public Sub New(ByVal connection As SqlConnection)
        objCmd.Connection = connection
    End Sub

    Public Property Connection As SqlConnection
        Get
            Return objCmd.Connection
        End Get
        Set(value As SqlConnection)
            objCmd.Connection = value
        End Set
    End Property

    Public Sub SetTable(ByVal TableName As String)
        strTable = TableName
    End Sub

    Public Sub SetParameter(ByVal ParameterName As String, ByVal Value As String)
        ' Throws if the parameter was never added. VB Collections reject duplicate keys and throw
        ' on Remove of a missing key. So the catch handles a first-time value by adding it.
        objCmd.Parameters(GetFeldname(ParameterName)).Value = Value
        Try
            objColSpezInsert.Remove(GetFeldname(ParameterName))
            objColSpezInsert.Add(Value, GetFeldname(ParameterName))
        Catch ex As Exception
            objColSpezInsert.Add(Value, GetFeldname(ParameterName))
        End Try
    End Sub

    Public Sub SetWhereParameter(ByVal ParameterName As String, ByVal Value As String)
        Try
            objCmd.Parameters(GetWhereFeldname(ParameterName)).Value = Value
        Catch ex As Exception
            ' A missing WHERE parameter only shows a message. The value is still stored below.
            MsgBox("SetWhereParameter ohne AddWhereParameter aufgerufen")
        End Try
        Try
            objColSpezWhere.Remove(GetWhereFeldname(ParameterName))
            objColSpezWhere.Add(Value, GetWhereFeldname(ParameterName))
        Catch ex As Exception
            objColSpezWhere.Add(Value, GetWhereFeldname(ParameterName))
        End Try
    End Sub

    Private Function GetFeldname(ByVal Feldname As String) As String
        ' "Nr" becomes "@Nr"; "@Nr" is returned unchanged.
        If Strings.Left(Feldname, 1) = "@" Then
            GetFeldname = Feldname
        Else : GetFeldname = "@" & Feldname
        End If
    End Function

    Private Function GetWhereFeldname(ByVal Feldname As String) As String
        ' "Nr" becomes "@Nr_WHERE". GetUpdateCommand's Len-7 relies on this 1 + 6 character
        ' wrapping.
        GetWhereFeldname = GetFeldname(Feldname) & "_WHERE"
    End Function

    Public Sub AddParameter(ByVal FeldName As String, ByVal Typ As SqlDbType, ByVal Value As String)
        objCmd.Parameters.Add(GetFeldname(FeldName), Typ)
        Select Case Typ
            Case SqlDbType.Bit
                ' CBool runs after the parameter is added. A value it cannot convert throws and
                ' leaves the parameter without a stored value.
                objColSpezInsert.Add(CBool(Value), GetFeldname(FeldName))
            Case Else
                ' Adding the same field twice throws here, because the Collection key already
                ' exists.
                objColSpezInsert.Add(Value, GetFeldname(FeldName))
        End Select
    End Sub
    Public Sub AddParameter(ByVal Feldname As String, ByVal Typ As SqlDbType, ByVal Size As Integer, ByVal Value As String)
        objCmd.Parameters.Add(GetFeldname(Feldname), Typ, Size)
        objColSpezInsert.Add(Value, GetFeldname(Feldname))
    End Sub
    Public Sub AddParameter(ByVal FeldName As String, ByVal Typ As SqlDbType)
        If Typ = SqlDbType.NVarChar Or Typ = SqlDbType.VarChar Then
            ' String types get a fixed size of 4000. Other types keep the provider default.
            objCmd.Parameters.Add(GetFeldname(FeldName), Typ, 4000)
        Else : objCmd.Parameters.Add(GetFeldname(FeldName), Typ)
        End If
    End Sub
    Public Sub AddParameter(ByVal Feldname As String, ByVal Typ As SqlDbType, ByVal Size As Integer)
        objCmd.Parameters.Add(GetFeldname(Feldname), Typ, Size)
    End Sub
    Public Sub SetParameter(ByVal FeldName As String, ByVal Wert As Object)
        objCmd.Parameters(GetFeldname(FeldName)).Value = Wert
        ' Only the Collection steps below are shielded. A missing parameter still throws on the
        ' line above.
        On Error Resume Next
        objColSpezInsert.Remove(GetFeldname(FeldName))
        objColSpezInsert.Add(Wert, GetFeldname(FeldName))
    End Sub

    Public Sub AddWhereParameter(ByVal FeldName As String, ByVal Typ As SqlDbType, ByVal Value As String)

        Try
            ' The inner catch swallows any removal error, so the Finally always adds the parameter
            ' afresh.
            Try
                objCmd.Parameters.Remove(GetWhereFeldname(FeldName))
            Catch ex As Exception
            End Try
        Finally
            objCmd.Parameters.Add(GetWhereFeldname(FeldName), Typ)
        End Try

        Try
            Try
                objColSpezWhere.Remove(GetWhereFeldname(FeldName))
            Catch ex As Exception
            End Try
        Finally
            objColSpezWhere.Add(Value, GetWhereFeldname(FeldName))
        End Try

        Try
            ' A repeated call throws on the existing key and is ignored. The first mapping holds
            ' the same "@field_WHERE" name anyway.
            objColWhereParameter.Add(GetWhereFeldname(FeldName), FeldName)
        Catch ex As Exception
        End Try

    End Sub

    Public Sub AddWhereParameter(ByVal Feldname As String, ByVal Typ As SqlDbType, ByVal Size As Integer, ByVal Value As String)
        ' Unlike the three-argument overload, these overloads do not catch duplicate keys.
        objCmd.Parameters.Add(GetWhereFeldname(Feldname), Typ, Size)
        objColSpezWhere.Add(Value, GetWhereFeldname(Feldname))
        objColWhereParameter.Add(GetWhereFeldname(Feldname), Feldname)
    End Sub

    Public Sub AddWhereParameter(ByVal FeldName As String, ByVal Typ As SqlDbType)
        If Typ = SqlDbType.NVarChar Or Typ = SqlDbType.VarChar Then
            objCmd.Parameters.Add(GetWhereFeldname(FeldName), Typ, 4000)
        Else : objCmd.Parameters.Add(GetWhereFeldname(FeldName), Typ)
        End If
        objColWhereParameter.Add(GetWhereFeldname(FeldName), FeldName)
    End Sub
    Public Sub AddWhereParameter(ByVal Feldname As String, ByVal Typ As SqlDbType, ByVal Size As Integer)
        objCmd.Parameters.Add(GetWhereFeldname(Feldname), Typ, Size)
        objColWhereParameter.Add(GetWhereFeldname(Feldname), Feldname)
    End Sub

    Public Sub SetWhereParameter(ByVal FeldName As String, ByVal Wert As Object)
        objCmd.Parameters(GetWhereFeldname(FeldName)).Value = Wert
        On Error Resume Next
        objColSpezWhere.Remove(GetWhereFeldname(FeldName))
        objColSpezWhere.Add(Wert, GetWhereFeldname(FeldName))
    End Sub

    Public Function GetInsertCommand() As Data.SqlClient.SqlCommand
        Dim i As Integer
        Dim sql, value As String
        Dim wert As Object
        Dim param As SqlParameter

        Dim objCmdInsert As New Data.SqlClient.SqlCommand

        ' Builds a fresh command, so executing it leaves objCmd's parameters untouched.
        sql = "INSERT INTO [" & strTable & "]("

        For i = 0 To objCmd.Parameters.Count - 1
            Try
                ' Item throws for parameters with no stored value, including WHERE ones. The catch
                ' then skips them in the column list.
                value = objColSpezInsert.Item(objCmd.Parameters(i).ParameterName)

                ' Mid from position 2 strips the "@" to get the column name.
                sql = sql & Strings.Mid(objCmd.Parameters(i).ParameterName, 2, 200) & ","
            Catch ex As Exception
            End Try
        Next
        ' Drops the trailing comma.
        sql = Strings.Left(sql, Strings.Len(sql) - 1) & ") VALUES("
        For i = 0 To objCmd.Parameters.Count - 1
            Try
                ' value is the String form of the stored object, used for text and parsing; wert
                ' keeps the original object.
                value = objColSpezInsert.Item(objCmd.Parameters(i).ParameterName)
                wert = objColSpezInsert.Item(objCmd.Parameters(i).ParameterName)

                Select Case objCmd.Parameters(i).SqlDbType
                    Case SqlDbType.VarChar, SqlDbType.NVarChar, SqlDbType.Text
                        wert = If(value, "")
                    Case SqlDbType.Float
                        If TypeOf wert Is String Then
                            ' A comma decimal separator is normalized before parsing: "3,5"
                            ' becomes "3.5", which parses to 3.5. Non-string values pass through
                            ' as they are.
                            wert = Double.Parse(value.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
                        End If
                    Case SqlDbType.Decimal
                        If TypeOf wert Is String Then
                            wert = Decimal.Parse(value.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
                        End If
                End Select
                ' Values still Nothing, for example for Bit or Int, are sent as DBNull.
                If wert Is Nothing Then wert = DBNull.Value

                param = objCmdInsert.Parameters.Add(objCmd.Parameters(i).ParameterName, objCmd.Parameters(i).SqlDbType, objCmd.Parameters(i).Size)
                param.Value = wert

                sql = sql & param.ParameterName & ","
            Catch ex As Exception
            End Try
        Next
        sql = Strings.Left(sql, Strings.Len(sql) - 1) & ")"

        objCmdInsert.Connection = objCmd.Connection
        objCmdInsert.CommandText = sql
        objCmdInsert.CommandType = CommandType.Text

        GetInsertCommand = objCmdInsert
    End Function

    ''' <summary>
    ''' Only indices from 1 up are used, so SelectFelder(0) never enters the condition. Values come
    ''' from objCmd's parameters, so they must have been set with SetParameter. AddParameter's Value
    ''' argument only fills the Collection.
    ''' </summary>
    Public Function GetDeleteCommand(ByVal ParamArray SelectFelder() As String) As SqlCommand
        Dim i As Integer
        Dim sql As String
        sql = "DELETE FROM [" & strTable & "] WHERE "

        For i = 1 To UBound(SelectFelder)
            sql = sql & SelectFelder(i) & "=@" & SelectFelder(i) & " AND "
        Next

        ' Cuts "AND " and leaves a trailing space. For ("x","Id","Nr") the result is "DELETE FROM
        ' [T] WHERE Id=@Id AND Nr=@Nr ".
        sql = Strings.Left(sql, Strings.Len(sql) - 4)

        objCmd.CommandText = sql
        objCmd.CommandType = CommandType.Text

        GetDeleteCommand = objCmd
    End Function

    Public Function GetUpdateCommand() As SqlCommand
        Dim i As Integer
        Dim value, param, sql As String
        Dim sqlSelect, sqlSet As String
        sqlSelect = ""
        sqlSet = ""

        ' Copies each stored condition value into its parameter. Entries with no stored value
        ' throw on Item and are left out of the WHERE clause.
        For i = 1 To objColWhereParameter.Count
            Try
                param = objColWhereParameter(i)
                value = objColSpezWhere.Item(param)

                objCmd.Parameters(param).Value = value

                ' For "@Id_WHERE" (length 9), Mid(param, 2, 2) gives "Id", so the clause reads
                ' "Id=@Id_WHERE AND ".
                sqlSelect = sqlSelect & Strings.Mid(param, 2, Strings.Len(param) - 7) & "=" & param & " AND "

            Catch ex As Exception
            End Try
        Next

        ' Only parameters with a value in objColSpezInsert reach the SET list. Values pass through
        ' a String variable on the way.
        For i = 0 To objCmd.Parameters.Count - 1
            Try
                value = objColSpezInsert.Item(objCmd.Parameters(i).ParameterName)

                objCmd.Parameters(i).Value = value

                sqlSet = sqlSet & Strings.Mid(objCmd.Parameters(i).ParameterName, 2, 200) & "=" & objCmd.Parameters(i).ParameterName & ","

            Catch ex As Exception

            End Try
        Next

        sqlSet = Strings.Left(sqlSet, Strings.Len(sqlSet) - 1)

        sql = "UPDATE [" & strTable & "] SET " & sqlSet & " WHERE " & sqlSelect

        ' Removes the final "AND " left by the WHERE loop.
        sql = Strings.Left(sql, Strings.Len(sql) - 4)

        objCmd.CommandText = sql
        objCmd.CommandType = CommandType.Text

        GetUpdateCommand = objCmd
    End Function


    Public Function GetStoredProcCommand(ByVal AufrufDerStoredProc As String) As SqlCommand
        Dim i As Integer

        objCmd.CommandText = AufrufDerStoredProc
        objCmd.CommandType = CommandType.StoredProcedure

        For i = 0 To objCmd.Parameters.Count - 1
            ' There is no catch here. Every parameter, WHERE ones included, needs an entry in
            ' objColSpezInsert, or the lookup throws.
            objCmd.Parameters(i).Value = objColSpezInsert(objCmd.Parameters(i).ParameterName)
        Next

        GetStoredProcCommand = objCmd
    End Function


End Class
