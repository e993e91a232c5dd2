' Builds the data adapter's table mapping and its insert, update and delete commands from one list
' of columns, so the SQL text and the parameters come from the same source and stay in step. Each
' entry holds a column's name, its SQL type and whether it may be null. That last flag decides
' whether update and delete get an IsNull test for the column in their WHERE clause. The commands
' are bound to the value Connection has when this runs.
Imports System.Data.SqlClient

Namespace BestellElementeAuswahl_PreiseTableAdapters

    Partial Public Class BestellElementeAuswahl_PreiseTableAdapter

        ''' <summary>
        ''' The commands of Insert, Update and Delete with their parameters in the order those
        ''' methods fill them: ProgID, Sort, then per supplier slot n (1 to 20) HKZ_n, BestellNr_n,
        ''' Ek_n, OK_n, HauptArtikel_n; the originals compare HKZ_n, BestellNr_n and Ek_n null-safe.
        ''' </summary>
        Private Sub InitAdapter()
            _adapter = New SqlDataAdapter
            Dim Spalten As New List(Of Tuple(Of String, SqlDbType, Boolean)) From {Tuple.Create("ProgID", SqlDbType.NVarChar, False), Tuple.Create("Sort", SqlDbType.NVarChar, False)}
            ' Each of the 20 slots adds five columns, so the list ends with 2 + 20 × 5 = 102
            ' entries, in the order the summary gives.
            For n = 1 To 20
                Spalten.Add(Tuple.Create("HKZ_" & n, SqlDbType.NVarChar, True))
                Spalten.Add(Tuple.Create("BestellNr_" & n, SqlDbType.NVarChar, True))
                Spalten.Add(Tuple.Create("Ek_" & n, SqlDbType.Float, True))
                Spalten.Add(Tuple.Create("OK_" & n, SqlDbType.Bit, False))
                Spalten.Add(Tuple.Create("HauptArtikel_" & n, SqlDbType.Bit, False))
            Next
            Dim mapping As New Common.DataTableMapping("Table", "BestellElementeAuswahl_Preise")
            For Each s In Spalten
                mapping.ColumnMappings.Add(s.Item1, s.Item1)
            Next
            _adapter.TableMappings.Add(mapping)

            ' Namen, Werte and Gleich are lazy queries that each String.Join walks again; this
            ' works because Spalten is not changed after this point.
            Dim Namen = Spalten.Select(Function(s) "[" & s.Item1 & "]")
            Dim Werte = Spalten.Select(Function(s) "@" & s.Item1)
            ' For HKZ_1 the test reads "((@IsNull_HKZ_1 = 1 AND [HKZ_1] IS NULL) OR ([HKZ_1] =
            ' @Original_HKZ_1))", because comparing with NULL by "=" is never true in SQL. Columns
            ' that cannot be null get only the equality.
            Dim Gleich = Spalten.Select(Function(s) If(s.Item3, "((@IsNull_" & s.Item1 & " = 1 AND [" & s.Item1 & "] IS NULL) OR ([" & s.Item1 & "] = @Original_" & s.Item1 & "))", "([" & s.Item1 & "] = @Original_" & s.Item1 & ")"))
            Dim Wo = " WHERE (" & String.Join(" AND ", Gleich) & ")"

            _adapter.InsertCommand = New SqlCommand("INSERT INTO [dbo].[BestellElementeAuswahl_Preise] (" & String.Join(", ", Namen) & ") VALUES (" & String.Join(", ", Werte) & ")", Connection)
            _adapter.UpdateCommand = New SqlCommand("UPDATE [dbo].[BestellElementeAuswahl_Preise] SET " & String.Join(", ", Spalten.Select(Function(s) "[" & s.Item1 & "] = @" & s.Item1)) & Wo, Connection)
            _adapter.DeleteCommand = New SqlCommand("DELETE FROM [dbo].[BestellElementeAuswahl_Preise]" & Wo, Connection)
            For Each s In Spalten
                ' Size 0 lets the provider take the length from the value. The source column makes
                ' the adapter fill the parameter from the row's current value.
                _adapter.InsertCommand.Parameters.Add(New SqlParameter("@" & s.Item1, s.Item2, 0, s.Item1))
                _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@" & s.Item1, s.Item2, 0, s.Item1))
            Next
            For Each cmd In {_adapter.UpdateCommand, _adapter.DeleteCommand}
                For Each s In Spalten
                    ' With sourceColumnNullMapping True, the adapter sets this parameter to 1 when
                    ' the row's original value is null and 0 otherwise, which drives the IS NULL
                    ' branch of the test.
                    If s.Item3 Then cmd.Parameters.Add(New SqlParameter("@IsNull_" & s.Item1, SqlDbType.Int, 0, ParameterDirection.Input, 0, 0, s.Item1, DataRowVersion.Original, True, Nothing, "", "", ""))
                    cmd.Parameters.Add(New SqlParameter("@Original_" & s.Item1, s.Item2, 0, ParameterDirection.Input, 0, 0, s.Item1, DataRowVersion.Original, False, Nothing, "", "", ""))
                Next
            Next
        End Sub

    End Class

End Namespace
