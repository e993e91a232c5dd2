' A shared writer and reader for the print engine's table adapters. Schreiben builds one INSERT,
' UPDATE or DELETE per changed row from that row's columns and the key names it is given. Lesen
' fills a typed table from a query whose values are bound as @p0, @p1 and so on, in argument
' order.
Imports System.Data.SqlClient
''' <summary>
''' Writes the changed rows of a typed table back to its database table: added rows are inserted,
''' changed rows updated and deleted rows removed, each found by the original values of the key
''' columns. Used by the TableAdapters of the print engine's own DataSets.
''' </summary>
Friend Module clsTabellenSchreiber

    ''' <summary>
    ''' Returns the sum of the affected-row counts. The connection is opened only if it was closed
    ''' on entry, and in that case it is closed again even when a command fails.
    ''' </summary>
    Friend Function Schreiben(ByVal Con As SqlConnection, ByVal Tabelle As String, ByVal Schlüssel() As String, ByVal Zeilen() As DataRow) As Integer
        Dim n As Integer = 0
        Dim blnÖffnen As Boolean = Con.State <> ConnectionState.Open
        If blnÖffnen Then Con.Open()
        Try
            For Each row As DataRow In Zeilen
                ' Rows with nothing to write are skipped, so callers may pass every row of a
                ' table.
                If row.RowState = DataRowState.Unchanged OrElse row.RowState = DataRowState.Detached Then Continue For
                Dim spalten = row.Table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
                ' The WHERE clause matches the key columns' original values. For example, keys
                ' {"A","B"} give "[A]=@o_A AND [B]=@o_B", so an UPDATE can also change a key
                ' column.
                Dim wo As String = String.Join(" AND ", Schlüssel.Select(Function(k) "[" & k & "]=@o_" & k))
                Using cmd As SqlCommand = Con.CreateCommand
                    Select Case row.RowState
                        Case DataRowState.Added
                            cmd.CommandText = "INSERT INTO " & Tabelle & " (" & String.Join(",", spalten.Select(Function(c) "[" & c & "]")) & ") VALUES (" & String.Join(",", spalten.Select(Function(c, i) "@p" & i)) & ")"
                        Case DataRowState.Modified
                            ' SET covers every column, keys included, each bound to the @p
                            ' parameter with the same index as in the INSERT.
                            cmd.CommandText = "UPDATE " & Tabelle & " SET " & String.Join(",", spalten.Select(Function(c, i) "[" & c & "]=@p" & i)) & " WHERE " & wo
                        Case Else
                            cmd.CommandText = "DELETE FROM " & Tabelle & " WHERE " & wo
                    End Select
                    ' A deleted row has no current version to read, so only inserts and updates
                    ' bind column values.
                    If row.RowState <> DataRowState.Deleted Then
                        For i As Integer = 0 To spalten.Count - 1
                            cmd.Parameters.AddWithValue("@p" & i, row(spalten(i)))
                        Next
                    End If
                    ' An added row has no original version, so only updates and deletes bind the
                    ' original keys.
                    If row.RowState <> DataRowState.Added Then
                        For Each k As String In Schlüssel
                            cmd.Parameters.AddWithValue("@o_" & k, row(k, DataRowVersion.Original))
                        Next
                    End If
                    n += cmd.ExecuteNonQuery()
                End Using
                ' This marks the row as written. For a deleted row it also removes the row from
                ' its table. Zeilen is an array, so the loop is not disturbed.
                row.AcceptChanges()
            Next
        Finally
            If blnÖffnen Then Con.Close()
        End Try
        Return n
    End Function

    ''' <summary>
    ''' Fill opens and closes a closed connection itself. The table passed in is returned so the
    ''' call can be used inline.
    ''' </summary>
    Friend Function Lesen(Of T As DataTable)(ByVal Tabelle As T, ByVal Con As SqlConnection, ByVal Sql As String, ByVal ParamArray Werte() As Object) As T
        Using da As New SqlDataAdapter(Sql, Con)
            For i As Integer = 0 To Werte.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, Werte(i))
            Next
            da.Fill(Tabelle)
        End Using
        Return Tabelle
    End Function

End Module
