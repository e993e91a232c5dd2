' Every query is built by Befehl and run through KasseAdapter.Fill, and the queries that ask for
' one number read it with Wert. Update writes each row with its own statement and takes the column
' list from the row's table, so that table's columns other than ID must exist in
' Kasse_AbschlussDaten.
Imports System.Data.SqlClient

' The queries of the register closings that 018's closing classes call; built in 075_BelletraPOS
' beside its Kasse_AbschlussDaten DataSet and the DSFinV-K query (KasseDaten/KasseTableAdapters.vb).
Namespace Kasse_AbschlussDatenTableAdapters
    Partial Public Class Kasse_AbschlussDatenTableAdapter

        Private Shared Function Befehl(Sql As String, KassenNr As Integer, ParamArray Werte As Object()) As SqlCommand
            Dim cmd As New SqlCommand(Sql)
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            For i As Integer = 0 To Werte.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(Werte(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Private Shared Function Wert(cmd As SqlCommand) As Integer?
            Dim t As DataTable = KasseAdapter.Fill(cmd, New DataTable)
            ' No row or a NULL first cell gives Nothing: MAX over no closings yields NULL, while
            ' COUNT always yields a number.
            If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return Nothing
            Return CInt(t.Rows(0)(0))
        End Function

        Public Function IsAbschlussVorhanden(KassenNr As Integer, AbschlussNr As Integer) As Integer?
            Return Wert(Befehl("SELECT COUNT(*) FROM Kasse_AbschlussDaten WHERE Kasse = @KassenNr AND AbschlussNr = @p0", KassenNr, AbschlussNr))
        End Function

        ''' <summary>How many closings of the register cover the day.</summary>
        Public Function IsAbschlussVorhanden_Datum(KassenNr As Integer, Datum As Date) As Integer?
            ' The day runs from midnight (@p0) to the next midnight (@p1), and the time part of
            ' Datum is dropped. A closing is counted when it starts before the day ends and ends
            ' at or after the day starts, so any overlap counts.
            Return Wert(Befehl("SELECT COUNT(*) FROM Kasse_AbschlussDaten WHERE Kasse = @KassenNr AND VonDatum < @p1 AND BisDatum >= @p0", KassenNr, Datum.Date, Datum.Date.AddDays(1)))
        End Function

        ''' <summary>The last closing of the register that covers the day.</summary>
        Public Function GetAbschlussNr_FromDatum(KassenNr As Integer, Datum As Date) As Integer?
            Return Wert(Befehl("SELECT MAX(AbschlussNr) FROM Kasse_AbschlussDaten WHERE Kasse = @KassenNr AND VonDatum < @p1 AND BisDatum >= @p0", KassenNr, Datum.Date, Datum.Date.AddDays(1)))
        End Function

        Public Function Get_NeueAbschlussNr(KassenNr As Integer) As Integer
            ' Without any closing MAX is NULL, so the first number is 0 + 1 = 1; after closing 7
            ' it is 8.
            Return If(Wert(Befehl("SELECT MAX(AbschlussNr) FROM Kasse_AbschlussDaten WHERE Kasse = @KassenNr", KassenNr)), 0) + 1
        End Function

        Public Function GetData_KassenNrUndAbschlussNr(KassenNr As Integer, AbschlussNr As Integer) As Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable
            Return KasseAdapter.Fill(Befehl("SELECT * FROM Kasse_AbschlussDaten WHERE Kasse = @KassenNr AND AbschlussNr = @p0", KassenNr, AbschlussNr), New Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable)
        End Function

        ''' <summary>The closings the caller's condition (SQL) selects, in the given order or by number.</summary>
        Public Function Get_ByFilter(Filter As String, Sortierung As String) As Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable
            ' An empty Filter reads every closing; an empty Sortierung orders by register and
            ' number.
            Dim Sql As String = "SELECT * FROM Kasse_AbschlussDaten" & If(String.IsNullOrEmpty(Filter), "", " WHERE " & Filter) &
                " ORDER BY " & If(String.IsNullOrEmpty(Sortierung), "Kasse, AbschlussNr", Sortierung)
            Return KasseAdapter.Fill(New SqlCommand(Sql), New Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable)
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            ' Deleted rows must be named in the state filter, or Select leaves them out and their
            ' deletion is never written.
            Return Update(dataTable.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Function Update(dataRow As DataRow) As Integer
            Return Update({dataRow})
        End Function

        ''' <summary>Writes added, changed and deleted closings by their ID; an added one gets the ID the database gave it.</summary>
        Public Function Update(dataRows As DataRow()) As Integer
            Dim n As Integer = 0
            For Each r As DataRow In dataRows
                ' Parameters are numbered @c0, @c1 and so on by position, so column names need not
                ' be valid parameter names; with the columns Kasse and AbschlussNr, the insert
                ' reads VALUES (@c0, @c1).
                Dim Spalten = r.Table.Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName <> "ID").Select(Function(c) c.ColumnName).ToArray()
                Dim cmd As New SqlCommand
                Select Case r.RowState
                    Case DataRowState.Added
                        cmd.CommandText = "INSERT INTO Kasse_AbschlussDaten ([" & String.Join("], [", Spalten) & "]) VALUES (" &
                            String.Join(", ", Spalten.Select(Function(s, i) "@c" & i)) & "); SELECT CAST(SCOPE_IDENTITY() AS INT)"
                    Case DataRowState.Modified
                        cmd.CommandText = "UPDATE Kasse_AbschlussDaten SET " & String.Join(", ", Spalten.Select(Function(s, i) "[" & s & "] = @c" & i)) & " WHERE ID = @ID"
                    Case DataRowState.Deleted
                        cmd.CommandText = "DELETE FROM Kasse_AbschlussDaten WHERE ID = @ID"
                    ' Unchanged rows are skipped and not counted.
                    Case Else
                        Continue For
                End Select
                ' A deleted row is found by its original ID, the only version it still has.
                If r.RowState <> DataRowState.Added Then cmd.Parameters.AddWithValue("@ID", r("ID", If(r.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))
                If r.RowState <> DataRowState.Deleted Then
                    For i As Integer = 0 To Spalten.Length - 1
                        cmd.Parameters.AddWithValue("@c" & i, r(Spalten(i)))
                    Next
                End If
                ' All three statements run through Wert, but only the insert returns a row (the
                ' new ID from SCOPE_IDENTITY), so Neu stays empty for updates and deletes.
                Dim Neu As Integer? = Wert(cmd)
                If r.RowState = DataRowState.Added AndAlso Neu.HasValue Then
                    ' ID is made writable so the ID the database gave can be stored in the row.
                    r.Table.Columns("ID").ReadOnly = False
                    r("ID") = Neu.Value
                End If
                ' The row becomes unchanged, or leaves the table when it was deleted, so it is not
                ' written twice.
                r.AcceptChanges()
                n += 1
            Next
            Return n
        End Function
    End Class
End Namespace
