' Extension methods on SqlConnector that run on SqlConnect's shared connection. The two GetData
' forms pass the error-box choice on, and RunSql executes a statement with its own timeout and
' with error handling the caller chooses.
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Quatero.Basis.Datenbank

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The call forms of the Belletra SQLConnector that its Quatero twin (Quatero.Basis.Datenbank.SqlConnector)
    ''' lacks: a query without the error box, and a statement with error box, rethrow and timeout.
    ''' </summary>
    Public Module SqlConnectorErweiterung
        <Extension()>
        Public Function GetData(con As SqlConnector, selectCommand As SqlCommand, ShowErrorMsgBox As Boolean) As DataTable
            Return SqlConnect.GetData(selectCommand, ShowErrorMsgBox)
        End Function

        <Extension()>
        Public Function GetData(con As SqlConnector, selectCommandText As String, ShowErrorMsgBox As Boolean) As DataTable
            ' The text form wraps the statement in a command on that connection, so no parameters
            ' can be given.
            Return SqlConnect.GetData(New SqlCommand(selectCommandText, SqlConnect.GetSqlCon), ShowErrorMsgBox)
        End Function

        <Extension()>
        Public Function RunSql(con As SqlConnector, sqlCommandText As String, ShowErrorMsgBox As Boolean, ThrowException As Boolean, Timeout As Integer) As Boolean
            Try
                Dim cmd As New SqlCommand(sqlCommandText, SqlConnect.GetSqlCon)
                ' Seconds, as ADO.NET counts them, where 0 means no limit.
                cmd.CommandTimeout = Timeout
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                If ShowErrorMsgBox Then MsgBox("#SqlConnector:RunSql# " & vbNewLine & ex.Message & vbNewLine & vbNewLine & sqlCommandText, MsgBoxStyle.Critical)
                ' With ThrowException the original exception propagates after the optional box.
                ' Otherwise the caller only sees False.
                If ThrowException Then Throw
                Return False
            End Try
        End Function
    End Module
End Namespace
