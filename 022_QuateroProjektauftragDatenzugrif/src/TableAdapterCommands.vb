Imports System.Data.SqlClient

''' <summary>
''' Insert, update and delete commands for a TableAdapter whose generated commands are missing:
''' one parameter a column of the typed table (the key column's original value in the WHERE
''' clause); identity and timestamp columns are left to the server.
''' </summary>
Friend Module TableAdapterCommands

    Friend Sub Build(ByVal Adapter As SqlDataAdapter, ByVal Con As SqlConnection, ByVal Table As DataTable, ByVal DbTable As String, ByVal Key As String)
        Dim cols = Table.Columns.Cast(Of DataColumn)().Where(Function(c) Not c.AutoIncrement AndAlso c.ColumnName <> "Zeitmarke").ToList()
        Dim ins As New SqlCommand("INSERT INTO [" & DbTable & "] (" & String.Join(", ", cols.Select(Function(c) "[" & c.ColumnName & "]")) &
                                  ") VALUES (" & String.Join(", ", cols.Select(Function(c, i) "@p" & i)) & ")", Con)
        Dim upd As New SqlCommand("UPDATE [" & DbTable & "] SET " & String.Join(", ", cols.Select(Function(c, i) "[" & c.ColumnName & "] = @p" & i)) &
                                  " WHERE [" & Key & "] = @Original_Key", Con)
        For i As Integer = 0 To cols.Count - 1
            ins.Parameters.Add(New SqlParameter() With {.ParameterName = "@p" & i, .SourceColumn = cols(i).ColumnName})
            upd.Parameters.Add(New SqlParameter() With {.ParameterName = "@p" & i, .SourceColumn = cols(i).ColumnName})
        Next
        upd.Parameters.Add(New SqlParameter() With {.ParameterName = "@Original_Key", .SourceColumn = Key, .SourceVersion = DataRowVersion.Original})
        Dim del As New SqlCommand("DELETE FROM [" & DbTable & "] WHERE [" & Key & "] = @Original_Key", Con)
        del.Parameters.Add(New SqlParameter() With {.ParameterName = "@Original_Key", .SourceColumn = Key, .SourceVersion = DataRowVersion.Original})
        Adapter.TableMappings.Add("Table", Table.TableName)
        Adapter.InsertCommand = ins
        Adapter.UpdateCommand = upd
        Adapter.DeleteCommand = del
    End Sub

End Module
