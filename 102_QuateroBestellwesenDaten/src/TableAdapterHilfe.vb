Imports System.Data.SqlClient

''' <summary>
''' Runs the written queries of the TableAdapters on their connection, which is opened for the call
''' if it is closed; the values stand as @p0, @p1, ... in the text.
''' </summary>
Friend Module TableAdapterHilfe

    Friend Function AdapterBefehl(ByVal con As SqlConnection, ByVal sql As String, ByVal werte() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, con)
        For i = 0 To werte.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(werte(i), DBNull.Value))
        Next
        Return cmd
    End Function

    ''' <summary>The first value of the result, or the number of rows changed.</summary>
    Friend Function AdapterAusführen(ByVal cmd As SqlCommand, ByVal MitErgebnis As Boolean) As Object
        Dim geschlossen = cmd.Connection.State = ConnectionState.Closed
        If geschlossen Then cmd.Connection.Open()
        Try
            If MitErgebnis Then
                Dim r = cmd.ExecuteScalar()
                Return If(r, DBNull.Value)
            End If
            Return cmd.ExecuteNonQuery()
        Finally
            If geschlossen Then cmd.Connection.Close()
        End Try
    End Function

    ''' <summary>Fills the table with the result of the database procedure.</summary>
    Friend Function AdapterProzedur(Of T As DataTable)(ByVal con As SqlConnection, ByVal table As T, ByVal Name As String, ByVal Namen() As String, ByVal werte() As Object) As T
        Dim cmd As New SqlCommand(Name, con) With {.CommandType = CommandType.StoredProcedure, .CommandTimeout = 3600}
        For i = 0 To Namen.Length - 1
            cmd.Parameters.AddWithValue(Namen(i), If(werte(i), DBNull.Value))
        Next
        Using da As New SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

End Module
