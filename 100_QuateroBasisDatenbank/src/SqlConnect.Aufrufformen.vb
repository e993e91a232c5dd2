Imports System.Data.SqlClient
Imports Quatero.Basis.Registry

''' <summary>
''' Call forms the Belletra parts use: a query with or without the error box, a statement with error
''' box, rethrow and timeout, and several statements in one transaction.
''' </summary>
Partial Public Class SqlConnect

    Public Shared Function GetData(ByVal selectCommandText As String, ByVal ShowErrorMsgBox As Boolean) As DataTable
        Return GetData(New SqlCommand(selectCommandText, GetSqlCon()), ShowErrorMsgBox)
    End Function

    Public Shared Function RunSql(ByVal sqlCommandText As String, ByVal ShowErrorMsgBox As Boolean, ByVal ThrowException As Boolean, ByVal Timeout As Integer) As Boolean
        Return RunSQLTransaction({sqlCommandText}, ShowErrorMsgBox, ThrowException, Timeout, False)
    End Function

    ''' <summary>Runs the statements in order; on an error none of them stays (rolled back).</summary>
    Public Shared Function RunSQLTransaction(ByVal sqlCommandTexts() As String, ByVal ShowErrorMsgBox As Boolean, ByVal ThrowException As Boolean, ByVal Timeout As Integer) As Boolean
        Return RunSQLTransaction(sqlCommandTexts, ShowErrorMsgBox, ThrowException, Timeout, True)
    End Function

    Private Shared Function RunSQLTransaction(ByVal sqlCommandTexts() As String, ByVal ShowErrorMsgBox As Boolean, ByVal ThrowException As Boolean, ByVal Timeout As Integer, ByVal Transaktion As Boolean) As Boolean
        Dim cmd As New SqlCommand With {.Connection = GetSqlCon(), .CommandTimeout = Timeout}
        If Transaktion Then cmd.Transaction = cmd.Connection.BeginTransaction()
        Dim Text As String = ""
        Try
            For Each Text In sqlCommandTexts
                cmd.CommandText = Text
                cmd.ExecuteNonQuery()
            Next
            If Transaktion Then cmd.Transaction.Commit()
            Return True
        Catch ex As Exception
            If Transaktion Then cmd.Transaction.Rollback()
            If ShowErrorMsgBox Then MsgBox("#SqlConnect:RunSql# " & vbCrLf & ex.Message & vbCrLf & vbCrLf & Text, MsgBoxStyle.Critical)
            If ThrowException Then Throw
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A full backup of the program's database before a change of many rows, into the folder of the
    ''' registry value SqlBackupPfad (default: the temp folder), named after the database and the time.
    ''' </summary>
    Public Shared Function DoSqlUtilBackup() As Boolean
        Dim con As SqlConnection = GetSqlCon()
        Dim Ordner As String = RegistryStr.GetSetting(RegistrySection.WERTE_ALLGEMEIN, "SqlBackupPfad", IO.Path.GetTempPath())
        Dim cmd As New SqlCommand("BACKUP DATABASE [" & con.Database.Replace("]", "]]") & "] TO DISK = @Datei", con) With {.CommandTimeout = 0}
        cmd.Parameters.AddWithValue("@Datei", IO.Path.Combine(Ordner, con.Database & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".bak"))
        Try
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox("#SqlConnect:DoSqlUtilBackup# " & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class
