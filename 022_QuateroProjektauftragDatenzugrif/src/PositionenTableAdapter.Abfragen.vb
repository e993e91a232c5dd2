' The position adapters' writing of a changed table and their queries whose statements stand
' in the command collections (same slot, same parameters in order); values go as parameters.
Imports System.Data.SqlClient

Namespace tblAuftrag_Positionen_AngebotTableAdapters

    Partial Public Class Auftrag_Positionen_AngebotTableAdapter

        ''' <summary>
        ''' Writes every added, changed and deleted row of the table through the adapter's insert,
        ''' update and delete commands and returns the number of rows affected. A command that
        ''' touches no row raises a concurrency exception unless the adapter is set to continue on
        ''' error.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Positionen_Angebot) As Integer
            ' The dataset's table is found by this name through the adapter's table mappings.
            Return Me.Adapter.Update(dataSet, "Auftrag_Positionen_Angebot")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As DataRow) As Integer
            ' Wrapping the row in a one-element array makes the adapter write just that row, while
            ' the table's other pending rows keep their row states.
            Return Me.Adapter.Update(New DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As DataRow) As Integer
            ' Rows are written in array order, each according to its RowState, and unchanged rows
            ' are skipped.
            Return Me.Adapter.Update(dataRows)
        End Function

        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable) As Integer
            ' With ClearBeforeFill off, the new rows are added to those already in the table, and
            ' where the table has a primary key, rows with the same key are refreshed instead of
            ' doubled. Slot 0 takes no parameter, so no values follow.
            If Me.ClearBeforeFill Then dataTable.Clear()
            Return AbfrageFill(dataTable, 0)
        End Function

        Public Overloads Overridable Function GetData() As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            ' Builds a new table on each call, so ClearBeforeFill plays no part here, and the row
            ' count from the fill is dropped.
            Dim dataTable As New tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            AbfrageFill(dataTable, 0)
            Return dataTable
        End Function

        Public Overloads Overridable Function FillByAuftragNr(ByVal dataTable As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable, ByVal AuftragNr As String) As Integer
            If Me.ClearBeforeFill Then dataTable.Clear()
            ' Slot 12 takes the order number as its one parameter, and Nothing is sent as DBNull.
            Return AbfrageFill(dataTable, 12, AuftragNr)
        End Function

        Public Overloads Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            Dim dataTable As New tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            AbfrageFill(dataTable, 12, AuftragNr)
            Return dataTable
        End Function

        Public Overloads Overridable Function FillByAuftragNr_NACHTRKZ(ByVal dataTable As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable, ByVal AuftragNr As String, ByVal NACHTRKZ As String) As Integer
            If Me.ClearBeforeFill Then dataTable.Clear()
            ' Values are matched to slot 8's parameters by position, not by name, so AuftragNr
            ' must come first and NACHTRKZ second; swapped arguments query the wrong values
            ' without an error.
            Return AbfrageFill(dataTable, 8, AuftragNr, NACHTRKZ)
        End Function

        Public Overloads Overridable Function GetDataByAuftragNr_NACHTRKZ(ByVal AuftragNr As String, ByVal NACHTRKZ As String) As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            Dim dataTable As New tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            AbfrageFill(dataTable, 8, AuftragNr, NACHTRKZ)
            Return dataTable
        End Function

        Public Overloads Overridable Function FillByAuftragNr_NachtrKZ_LfdNr(ByVal dataTable As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable, ByVal AuftragNr As String, ByVal NACHTRKZ As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As Integer
            If Me.ClearBeforeFill Then dataTable.Clear()
            ' For example, AuftragNr "A100", NACHTRKZ Nothing, VonLfdNummer "1" and BisLfdNummer
            ' "20" set slot 9's four parameters to "A100", DBNull, "1" and "20". The bounds travel
            ' as strings, not numbers.
            Return AbfrageFill(dataTable, 9, AuftragNr, NACHTRKZ, VonLfdNummer, BisLfdNummer)
        End Function

        Public Overloads Overridable Function GetDataByAuftragNr_NachtrKZ_LfdNr(ByVal AuftragNr As String, ByVal NACHTRKZ As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            Dim dataTable As New tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable
            AbfrageFill(dataTable, 9, AuftragNr, NACHTRKZ, VonLfdNummer, BisLfdNummer)
            Return dataTable
        End Function

        Public Overloads Overridable Function DeleteByAuftragNr(ByVal AuftragNr As String) As Integer
            ' Slot 3 runs as a non-query. The result is the affected-row count the server reports,
            ' and it is 0 when the order has no positions, with no error raised.
            Return AbfrageAusfuehren(3, True, AuftragNr)
        End Function

        Public Overloads Overridable Function DeletePosition(ByVal AuftragNr As String, ByVal LfdZaehler As Integer) As Integer
            ' LfdZaehler goes to slot 4's second parameter as a boxed Integer. The affected-row
            ' count comes back as Object and is converted to Integer on return.
            Return AbfrageAusfuehren(4, True, AuftragNr, LfdZaehler)
        End Function

        Public Overloads Overridable Function AnzahlPositionen(ByVal AuftragNr As String) As Object
            ' Runs slot 1 as a scalar query. The result is the first column of the first row,
            ' Nothing when no row comes back, or DBNull when that value is NULL, so callers must
            ' handle all three before converting.
            Return AbfrageAusfuehren(1, False, AuftragNr)
        End Function

        ''' <summary>Fills the table through the command in slot Nr, its parameters set in order.</summary>
        Private Function AbfrageFill(ByVal dataTable As DataTable, ByVal Nr As Integer, ByVal ParamArray Werte() As Object) As Integer
            ' The chosen command becomes the adapter's SelectCommand and stays set after the call,
            ' so any later Adapter.Fill runs it again with its last parameter values.
            Me.Adapter.SelectCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                ' Only the first Werte.Length parameters are set. Any further parameter keeps its
                ' value from the command's last use, and more values than parameters throw.
                ' Nothing becomes DBNull because a parameter whose value is Nothing is not sent at
                ' all, and the query then fails for a missing parameter.
                Me.Adapter.SelectCommand.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            ' Fill opens the connection itself when it is closed and closes it again afterwards.
            ' It returns the number of rows added or refreshed.
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>Runs the command in slot Nr, its parameters set in order: the rows it changed, or its single value.</summary>
        Private Function AbfrageAusfuehren(ByVal Nr As Integer, ByVal NonQuery As Boolean, ByVal ParamArray Werte() As Object) As Object
            ' The command object is shared by every call on this slot, so its parameter values are
            ' overwritten here and remain until the next call.
            Dim cmd As SqlCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                cmd.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            ' The state is remembered so that a connection the caller already opened, for example
            ' for a transaction, is left open, and only a connection opened here is closed again.
            Dim blnOffen As Boolean = cmd.Connection.State = ConnectionState.Open
            If Not blnOffen Then cmd.Connection.Open()
            Try
                ' ExecuteNonQuery's Integer is boxed into the Object result, and the public delete
                ' methods convert it back.
                If NonQuery Then Return cmd.ExecuteNonQuery()
                Return cmd.ExecuteScalar()
            Finally
                ' This runs on success and on error alike, so an exception from the statement
                ' never leaves a connection opened here still open.
                If Not blnOffen Then cmd.Connection.Close()
            End Try
        End Function

    End Class
End Namespace

Namespace tblAuftrag_PositionenTableAdapters

    Partial Public Class Auftrag_PositionenTableAdapter

        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable) As Integer
            ' This is the same writing path as in the Auftrag_Positionen_Angebot adapter above,
            ' but it runs through this adapter's own insert, update and delete commands.
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Positionen) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Positionen")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As DataRow) As Integer
            Return Me.Adapter.Update(New DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        Public Overloads Overridable Function DeleteByAuftragNr(ByVal AuftragNr As String) As Integer
            ' Slot numbers belong to each adapter: here slot 2 deletes by order number, while the
            ' Angebot adapter keeps the same kind of delete in slot 3.
            Return AbfrageAusfuehren(2, True, AuftragNr)
        End Function

        Public Overloads Overridable Function DeletePosition(ByVal AuftragNr As String, ByVal LfdZaehler As Integer) As Integer
            ' AuftragNr fills the first parameter of slot 3 and LfdZaehler the second. The result
            ' is 0 when no position has that counter.
            Return AbfrageAusfuehren(3, True, AuftragNr, LfdZaehler)
        End Function

        ''' <summary>Fills the table through the command in slot Nr, its parameters set in order.</summary>
        Private Function AbfrageFill(ByVal dataTable As DataTable, ByVal Nr As Integer, ByVal ParamArray Werte() As Object) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                Me.Adapter.SelectCommand.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>Runs the command in slot Nr, its parameters set in order: the rows it changed, or its single value.</summary>
        Private Function AbfrageAusfuehren(ByVal Nr As Integer, ByVal NonQuery As Boolean, ByVal ParamArray Werte() As Object) As Object
            Dim cmd As SqlCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                cmd.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            Dim blnOffen As Boolean = cmd.Connection.State = ConnectionState.Open
            If Not blnOffen Then cmd.Connection.Open()
            Try
                If NonQuery Then Return cmd.ExecuteNonQuery()
                Return cmd.ExecuteScalar()
            Finally
                If Not blnOffen Then cmd.Connection.Close()
            End Try
        End Function

    End Class
End Namespace

Namespace tblAuftrag_Positionen_RechnungenTableAdapters

    Partial Public Class Auftrag_Positionen_RechnungenTableAdapter

        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Positionen_Rechnungen) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Positionen_Rechnungen")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As DataRow) As Integer
            Return Me.Adapter.Update(New DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable, ByVal AuftragNr As String, ByVal RechnungNummer As String) As Integer
            ' Slot 4 filters by AuftragNr and RechnungNummer, and GetDataBy11 below runs the same
            ' slot into a new table.
            If Me.ClearBeforeFill Then dataTable.Clear()
            Return AbfrageFill(dataTable, 4, AuftragNr, RechnungNummer)
        End Function

        Public Overloads Overridable Function GetDataBy11(ByVal AuftragNr As String, ByVal RechnungNummer As String) As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable
            Dim dataTable As New tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable
            AbfrageFill(dataTable, 4, AuftragNr, RechnungNummer)
            Return dataTable
        End Function

        Public Overloads Overridable Function FillByAuftragNr_RechNr_LfdNr(ByVal dataTable As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable, ByVal AuftragNr As String, ByVal RechnungNummer As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As Integer
            If Me.ClearBeforeFill Then dataTable.Clear()
            ' Four values go to slot 6 in this order: AuftragNr, RechnungNummer, then the from and
            ' to LfdNummer bounds, all as strings.
            Return AbfrageFill(dataTable, 6, AuftragNr, RechnungNummer, VonLfdNummer, BisLfdNummer)
        End Function

        Public Overloads Overridable Function GetDataByAuftragNr_RechNr_LfdNr(ByVal AuftragNr As String, ByVal RechnungNummer As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable
            Dim dataTable As New tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable
            AbfrageFill(dataTable, 6, AuftragNr, RechnungNummer, VonLfdNummer, BisLfdNummer)
            Return dataTable
        End Function

        Public Overloads Overridable Function DeleteByAuftragNr_SonstKey(ByVal AuftragNr As String, ByVal RechnungNr As String) As Integer
            ' Slot 2 binds AuftragNr first and RechnungNr second.
            Return AbfrageAusfuehren(2, True, AuftragNr, RechnungNr)
        End Function

        Public Overloads Overridable Function DeletePosition(ByVal AuftragNr As String, ByVal LfdZaehler As Integer, ByVal RechnungNummer As String) As Integer
            ' LfdZaehler is the second value and RechnungNummer the third, so slot 3's parameters
            ' must be in the order AuftragNr, LfdZaehler, RechnungNummer, unlike the two-value
            ' delete above.
            Return AbfrageAusfuehren(3, True, AuftragNr, LfdZaehler, RechnungNummer)
        End Function

        ''' <summary>Fills the table through the command in slot Nr, its parameters set in order.</summary>
        Private Function AbfrageFill(ByVal dataTable As DataTable, ByVal Nr As Integer, ByVal ParamArray Werte() As Object) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                Me.Adapter.SelectCommand.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            ' Appends to or refreshes the given table as it stands, because this helper never
            ' clears it; only the public Fill methods do, and only when ClearBeforeFill is set.
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>Runs the command in slot Nr, its parameters set in order: the rows it changed, or its single value.</summary>
        Private Function AbfrageAusfuehren(ByVal Nr As Integer, ByVal NonQuery As Boolean, ByVal ParamArray Werte() As Object) As Object
            Dim cmd As SqlCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                cmd.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            ' The state is read anew on each call, because the fills can open and close the
            ' connection between two deletes.
            Dim blnOffen As Boolean = cmd.Connection.State = ConnectionState.Open
            If Not blnOffen Then cmd.Connection.Open()
            Try
                If NonQuery Then Return cmd.ExecuteNonQuery()
                Return cmd.ExecuteScalar()
            Finally
                If Not blnOffen Then cmd.Connection.Close()
            End Try
        End Function

    End Class
End Namespace

Namespace tblAuftrag_Positionen_LieferscheineTableAdapters

    Partial Public Class Auftrag_Positionen_LieferscheineTableAdapter

        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Positionen_Lieferscheine) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Positionen_Lieferscheine")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As DataRow) As Integer
            Return Me.Adapter.Update(New DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        Public Overloads Overridable Function GetDataByAuftragNr_LSNr_LfdNr(ByVal AuftragNr As String, ByVal LieferscheinNummer As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable
            ' Builds a fresh table from slot 5 on each call, with AuftragNr, LieferscheinNummer
            ' and the two LfdNummer bounds bound in that order.
            Dim dataTable As New tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable
            AbfrageFill(dataTable, 5, AuftragNr, LieferscheinNummer, VonLfdNummer, BisLfdNummer)
            Return dataTable
        End Function

        Public Overloads Overridable Function DeleteByAuftragNr_SonstKey(ByVal AuftragNr As String, ByVal LieferscheinNr As String) As Integer
            ' Slot 1 binds AuftragNr first and LieferscheinNr second.
            Return AbfrageAusfuehren(1, True, AuftragNr, LieferscheinNr)
        End Function

        Public Overloads Overridable Function DeletePosition(ByVal AuftragNr As String, ByVal LfdZaehler As Integer, ByVal LieferscheinNummer As String) As Integer
            ' LfdZaehler travels as an Integer in second place, and LieferscheinNummer comes last.
            Return AbfrageAusfuehren(2, True, AuftragNr, LfdZaehler, LieferscheinNummer)
        End Function

        ''' <summary>Fills the table through the command in slot Nr, its parameters set in order.</summary>
        Private Function AbfrageFill(ByVal dataTable As DataTable, ByVal Nr As Integer, ByVal ParamArray Werte() As Object) As Integer
            ' Leaves slot 5's command as SelectCommand, so any later Adapter.Fill runs that
            ' filtered query with its last parameters.
            Me.Adapter.SelectCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                Me.Adapter.SelectCommand.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>Runs the command in slot Nr, its parameters set in order: the rows it changed, or its single value.</summary>
        Private Function AbfrageAusfuehren(ByVal Nr As Integer, ByVal NonQuery As Boolean, ByVal ParamArray Werte() As Object) As Object
            Dim cmd As SqlCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                cmd.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            Dim blnOffen As Boolean = cmd.Connection.State = ConnectionState.Open
            If Not blnOffen Then cmd.Connection.Open()
            Try
                If NonQuery Then Return cmd.ExecuteNonQuery()
                Return cmd.ExecuteScalar()
            Finally
                ' A connection the caller opened is left open here, so several deletes can share
                ' it.
                If Not blnOffen Then cmd.Connection.Close()
            End Try
        End Function

    End Class
End Namespace

Namespace tblAuftrag_Positionen_GutschriftenTableAdapters

    Partial Public Class Auftrag_Positionen_GutschriftenTableAdapter

        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Positionen_Gutschriften) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Positionen_Gutschriften")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As DataRow) As Integer
            Return Me.Adapter.Update(New DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        Public Overloads Overridable Function DeleteByAuftragNr_SonstKey(ByVal AuftragNr As String, ByVal GutschriftNr As String) As Integer
            ' Slot 1 binds AuftragNr, then GutschriftNr, and the result is the server's
            ' affected-row count for that statement.
            Return AbfrageAusfuehren(1, True, AuftragNr, GutschriftNr)
        End Function

        Public Overloads Overridable Function DeletePosition(ByVal AuftragNr As String, ByVal LfdZaehler As Integer, ByVal GutschriftNummer As String) As Integer
            ' The parameters follow the same order as the other document adapters' DeletePosition:
            ' AuftragNr, LfdZaehler, then the document number, here GutschriftNummer.
            Return AbfrageAusfuehren(2, True, AuftragNr, LfdZaehler, GutschriftNummer)
        End Function

        ''' <summary>Fills the table through the command in slot Nr, its parameters set in order.</summary>
        Private Function AbfrageFill(ByVal dataTable As DataTable, ByVal Nr As Integer, ByVal ParamArray Werte() As Object) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                Me.Adapter.SelectCommand.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>Runs the command in slot Nr, its parameters set in order: the rows it changed, or its single value.</summary>
        Private Function AbfrageAusfuehren(ByVal Nr As Integer, ByVal NonQuery As Boolean, ByVal ParamArray Werte() As Object) As Object
            Dim cmd As SqlCommand = Me.CommandCollection(Nr)
            For i As Integer = 0 To Werte.Length - 1
                cmd.Parameters(i).Value = If(Werte(i), DBNull.Value)
            Next
            Dim blnOffen As Boolean = cmd.Connection.State = ConnectionState.Open
            If Not blnOffen Then cmd.Connection.Open()
            ' If Open throws, the Try is never entered, so Finally does not try to close a
            ' connection that never opened.
            Try
                If NonQuery Then Return cmd.ExecuteNonQuery()
                Return cmd.ExecuteScalar()
            Finally
                If Not blnOffen Then cmd.Connection.Close()
            End Try
        End Function

    End Class
End Namespace
