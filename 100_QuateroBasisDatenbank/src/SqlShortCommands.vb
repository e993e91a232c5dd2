' Builds and runs simple parameterized INSERT and UPDATE statements on a SqlClient command. A
' caller creates SqlShortInsert or SqlShortUpdate, sets the table name (and for updates a WHERE
' clause), adds fields with AddFeldWithValue and then calls Execute. Each added field is stored in
' a list and also gets a matching "@" parameter on the command. Execute writes the SQL text from
' that same list, so columns and placeholders line up. On failure the statement text and parameter
' values are shown in a message box, which only the insert class can suppress, and the exception
' is thrown again.
Imports Quatero.Basis.Datentypen

Public Class SqlShortCommand

    ''' <summary>
    ''' Removes every space, so "Kunden Nr" becomes "KundenNr". Both AddFeldWithValue and Execute
    ''' use it, so parameter names and placeholders always match. A Nothing argument throws.
    ''' </summary>
    Public Shared Function CheckParameter(ByVal param As String) As String
        param = param.Replace(" ", "")
        Return param
    End Function
End Class

''' <summary>
''' Klasse für einfache INSERT INTO Statements.
''' </summary>
Public Class SqlShortInsert
    Implements ISqlShortCommand

    ''' <summary>
    ''' The command that collects the parameters and is executed. Init creates one from the
    ''' connector only when none was passed in.
    ''' </summary>
    Private m_SqlCmd As SqlClient.SqlCommand
    Private m_TableName As String
    ''' <summary>
    ''' List order fixes the order of columns and placeholders in the generated statement.
    ''' </summary>
    Private m_Felder As New List(Of SqlShortFeld)
    ''' <summary>
    ''' When True, Execute skips the message box but still throws the exception.
    ''' </summary>
    Private m_FehlermeldungIgnorieren As Boolean = False
    Public Property SqlCmd() As SqlClient.SqlCommand
        Get
            Return m_SqlCmd
        End Get
        Set(value As SqlClient.SqlCommand)
            m_SqlCmd = value
        End Set
    End Property
    Public Property FehlermeldungIgnorieren As Boolean
        Get
            Return m_FehlermeldungIgnorieren
        End Get
        Set(value As Boolean)
            m_FehlermeldungIgnorieren = value
        End Set
    End Property

    ''' <summary>
    ''' Initialisierung. Hier wird der SqlCmd festgelegt, falls er noch nicht gesetzt ist.
    ''' </summary>
    Private Sub Init()
        If (m_SqlCmd Is Nothing) Then
            m_SqlCmd = DbConnect.SqlConnector.CreateSqlCommand()
        End If
    End Sub

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub
    Public Sub New(ByVal TableName As String)
        Me.New(Nothing, TableName)
    End Sub
    Public Sub New(ByVal SqlCmd As SqlClient.SqlCommand)
        Me.New(SqlCmd, Nothing)
    End Sub
    ''' <summary>
    ''' All other constructors chain here. The passed command is stored before Init runs, so a
    ''' caller's command is kept and only Nothing is replaced.
    ''' </summary>
    Public Sub New(ByVal SqlCmd As SqlClient.SqlCommand, ByVal TableName As String)
        m_SqlCmd = SqlCmd
        Init()
        m_TableName = TableName
    End Sub

    Public Sub AddFeldWithValue(ByVal FeldName As String, ByVal Value As Object) Implements ISqlShortCommand.AddFeldWithValue
        ' Byte arrays are skipped: no field and no parameter is added, so that column is left out
        ' of the statement. Nothing values are kept.
        If (Value IsNot Nothing AndAlso TypeOf (Value) Is Byte()) Then Exit Sub

        m_Felder.Add(New SqlShortFeld(FeldName, Value))
        m_SqlCmd.Parameters.AddWithValue("@" & SqlShortCommand.CheckParameter(FeldName), Value)
    End Sub

    Public Sub Execute() Implements ISqlShortCommand.Execute
        Dim sqlParam As String = ""
        Dim sql As String = "INSERT INTO [" & m_TableName & "] ("
        For Each feld As SqlShortFeld In m_Felder
            sql &= "[" & feld.Name & "],"
            sqlParam &= "@" & SqlShortCommand.CheckParameter(feld.Name) & ","
        Next
        ' Cuts the trailing commas. Fields "A" and "B C" on table T give "INSERT INTO [T] ([A],[B
        ' C]) VALUES(@A,@BC)".
        sqlParam = UtilString.Left(sqlParam, sqlParam.Length - 1)
        sql = UtilString.Left(sql, sql.Length - 1)
        sql &= ") "
        sql &= "VALUES(" & sqlParam & ")"
        m_SqlCmd.CommandText = sql

        Try
            m_SqlCmd.ExecuteNonQuery()
        Catch ex As Exception

            ' Collects "name=value;" pairs only for the error message.
            Dim dbParameters As String = ""
            For Each dbParam As SqlClient.SqlParameter In m_SqlCmd.Parameters
                dbParameters &= SqlShortCommand.CheckParameter(dbParam.ParameterName) & "=" & dbParam.Value & ";"
            Next

            If (Not m_FehlermeldungIgnorieren) Then
                MsgBox("#SqlShortInsert:Execute#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & m_SqlCmd.CommandText & vbNewLine & "Parameters: " & dbParameters, MsgBoxStyle.Critical, "Quatero Meldung")
            End If
            ' Passes the failure on to the caller after any message.
            Throw ex

        End Try
    End Sub

    Public Property TableName As String Implements ISqlShortCommand.TableName
        Get
            Return m_TableName
        End Get
        Set(value As String)
            m_TableName = value
        End Set
    End Property
End Class

''' <summary>
''' Klasse für einfache UPDATE Statements.
''' </summary>
Public Class SqlShortUpdate
    Implements ISqlShortCommand

    ''' <summary>
    ''' Created when the instance is built, so each instance owns a fresh command; unlike the insert
    ''' class, no command can be passed in.
    ''' </summary>
    Private m_SqlCmd As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
    Private m_TableName As String
    Private m_Felder As New List(Of SqlShortFeld)
    ''' <summary>
    ''' Appended to the SQL text as written after WHERE, not as a parameter, so any values in it
    ''' must be literal SQL.
    ''' </summary>
    Private m_WhereKlausel As String
    Public Sub New()

    End Sub
    Public Sub New(ByVal TableName As String, ByVal WhereKlausel As String)
        m_TableName = TableName
        m_WhereKlausel = WhereKlausel
    End Sub

    Public Sub AddFeldWithValue(ByVal FeldName As String, ByVal Value As Object) Implements ISqlShortCommand.AddFeldWithValue
        If (Value IsNot Nothing AndAlso TypeOf (Value) Is Byte()) Then Exit Sub

        m_Felder.Add(New SqlShortFeld(FeldName, Value))
        m_SqlCmd.Parameters.AddWithValue("@" & SqlShortCommand.CheckParameter(FeldName), Value)
    End Sub

    Public Sub Execute() Implements ISqlShortCommand.Execute
        Dim sql As String = "UPDATE [" & m_TableName & "] SET "
        For Each feld As SqlShortFeld In m_Felder
            sql &= "[" & feld.Name & "]=@" & SqlShortCommand.CheckParameter(feld.Name) & ","
        Next
        ' Cuts the trailing comma. Field "B C" with clause "Id=5" gives "UPDATE [T] SET [B C]=@BC
        ' WHERE Id=5".
        sql = UtilString.Left(sql, sql.Length - 1)
        ' An empty clause becomes "1=1", and the update then applies to every row of the table.
        ' The stored field is overwritten too.
        If (UtilString.IsStringLeer(m_WhereKlausel)) Then m_WhereKlausel = "1=1"
        sql &= " WHERE " & m_WhereKlausel
        m_SqlCmd.CommandText = sql

        Try
            m_SqlCmd.ExecuteNonQuery()
        Catch ex As Exception

            Dim dbParameters As String = ""
            For Each dbParam As SqlClient.SqlParameter In m_SqlCmd.Parameters
                dbParameters &= SqlShortCommand.CheckParameter(dbParam.ParameterName) & "=" & dbParam.Value & ";"
            Next

            ' Unlike the insert class, this message is always shown before the exception is thrown
            ' again.
            MsgBox("#SqlShortUpdate:Execute#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & m_SqlCmd.CommandText & vbNewLine & "Parameters: " & dbParameters, MsgBoxStyle.Critical, "Quatero Meldung")
            Throw ex

        End Try
    End Sub

    Public Property TableName As String Implements ISqlShortCommand.TableName
        Get
            Return m_TableName
        End Get
        Set(value As String)
            m_TableName = value
        End Set
    End Property

    Public Property WhereKlausel As String
        Get
            Return m_WhereKlausel
        End Get
        Set(value As String)
            m_WhereKlausel = value
        End Set
    End Property
End Class

''' <summary>
''' Klasse für die einzelnen Felder einer Abfrage.
''' </summary>
Public Class SqlShortFeld
    ''' <summary>
    ''' The name serves as the bracketed column name and, once CheckParameter has removed its
    ''' spaces, as the parameter name.
    ''' </summary>
    Private m_Name As String
    Private m_Value As Object

    Public Sub New()
    End Sub
    Public Sub New(ByVal Name As String, ByVal Value As Object)
        m_Name = Name
        m_Value = Value
    End Sub

    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property

    Public Property Value As Object
        Get
            Return m_Value
        End Get
        Set(value As Object)
            m_Value = value
        End Set
    End Property
End Class
