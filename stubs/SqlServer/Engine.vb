' Stand-in for SQL Server (stubs/SqlServer): runs T-SQL on a SQLite file. ScriptDom parses the
' batch; the control flow (DECLARE, SET, IF, WHILE, RETURN, EXEC, procedures, transactions) runs
' here, and each query or change is written out as SQLite SQL (Render) and run by Microsoft.Data.Sqlite.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Public Class Var
    Public Decl As String, Value As Object
End Class

Public Class Engine
    Implements IDisposable

    Public Out As New TokenWriter
    Private ReadOnly Con As SqliteConnection
    Private ReadOnly DbName As String
    Private NoCount, FmtOnly, BrowseInfo, InProc As Boolean
    Private TranCount As Integer, TranId As Long, RowCount As Long
    Private Vars As New Dictionary(Of String, Var)
    Private Tokens As IList(Of TSqlParserToken)
    Private Rules As Dictionary(Of Integer, List(Of TSqlFragment))
    ''' <summary>While a trigger is written: inserted/deleted as the SQLite row (NEW/OLD) they stand for.</summary>
    Private TriggerRows As Dictionary(Of String, String)
    Private ReadOnly Active As New HashSet(Of TSqlFragment)
    Private ReadOnly Used As New HashSet(Of String)
    Private LastError As TSqlError
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private Class ReturnSignal
        Inherits Exception
        Public Status As Integer
    End Class
    Private Class LoopSignal
        Inherits Exception
        Public Break As Boolean
    End Class

    Sub New(path As String, Optional create As Boolean = False)
        If Not create AndAlso Not File.Exists(path) Then
            Throw New TSqlError(4060, "Cannot open database """ & IO.Path.GetFileNameWithoutExtension(path) & """ requested by the login. The login failed.", 11)
        End If
        DbName = IO.Path.GetFileNameWithoutExtension(path)
        Con = New SqliteConnection("Data Source=" & path & ";Pooling=False")
        Con.Open()
        Functions.Register(Me, Con)
        Sqlite("PRAGMA journal_mode=WAL; CREATE TABLE IF NOT EXISTS __procs (name TEXT PRIMARY KEY COLLATE NOCASE, body TEXT); CREATE TABLE IF NOT EXISTS __funcs (name TEXT PRIMARY KEY COLLATE NOCASE, params TEXT, body TEXT)")
        Using cmd = Con.CreateCommand()
            cmd.CommandText = "SELECT name, params, body FROM __funcs"
            Using rd = cmd.ExecuteReader()
                While rd.Read() : AddFunction(rd.GetString(0), rd.GetString(1), rd.GetString(2)) : End While
            End Using
        End Using
        Sqlite(SystemViews.Replace("@db", "'" & DbName.Replace("'", "''") & "'"))
    End Sub

    ' The catalog views that the code asks (sysobjects, sys.objects, sys.tables, sys.databases,
    ' INFORMATION_SCHEMA.TABLES/COLUMNS, syscolumns and systypes, with each column's size in bytes as
    ' SQL Server gives it), over SQLite's own catalog; "sys." is read as "sys_".
    ' The stand-in shows no connection's locks or open transactions to another, so the lock and
    ' transaction views (sys.dm_tran_locks, sys.dm_tran_active_transactions, sys.partitions) are empty.
    Private Const SystemViews = "CREATE TEMP VIEW sysobjects AS SELECT name, rowid AS id, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS type, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS xtype FROM sqlite_master WHERE type IN ('table', 'view') AND name NOT LIKE '\_\_%' ESCAPE '\' UNION ALL SELECT name, 100000 + rowid, 'P', 'P' FROM __procs;" &
        "CREATE TEMP VIEW sys_objects AS SELECT name, id AS object_id, type FROM sysobjects;" &
        "CREATE TEMP VIEW sys_tables AS SELECT name, id AS object_id FROM sysobjects WHERE type = 'U';" &
        "CREATE TEMP VIEW sys_dm_tran_locks AS SELECT NULL AS request_owner_id, NULL AS resource_type, NULL AS resource_associated_entity_id WHERE 0;" &
        "CREATE TEMP VIEW sys_dm_tran_active_transactions AS SELECT NULL AS transaction_id, NULL AS name WHERE 0;" &
        "CREATE TEMP VIEW sys_partitions AS SELECT NULL AS hobt_id, NULL AS object_id WHERE 0;" &
        "CREATE TEMP VIEW sys_databases AS SELECT 'master' AS name, 1 AS database_id UNION ALL SELECT @db, 5;" &
        "CREATE TEMP VIEW syscolumns AS SELECT id, name, colid, xtype, CASE WHEN xtype IN ('nvarchar', 'nchar') THEN CASE WHEN n > 4000 OR typ LIKE '%(max)' THEN -1 ELSE 2 * n END WHEN xtype IN ('varchar', 'char', 'varbinary', 'binary') THEN CASE WHEN n > 8000 OR typ LIKE '%(max)' THEN -1 ELSE n END " &
        "WHEN xtype IN ('int', 'real') THEN 4 WHEN xtype = 'smallint' THEN 2 WHEN xtype IN ('tinyint', 'bit') THEN 1 WHEN xtype IN ('decimal', 'numeric') THEN CASE WHEN n <= 9 THEN 5 WHEN n <= 19 THEN 9 WHEN n <= 28 THEN 13 ELSE 17 END WHEN xtype IN ('text', 'ntext', 'image', 'uniqueidentifier') THEN 16 ELSE 8 END AS length " &
        "FROM (SELECT o.id, c.name, c.cid + 1 AS colid, lower(c.type) AS typ, replace(lower(CASE WHEN instr(c.type, '(') > 0 THEN substr(c.type, 1, instr(c.type, '(') - 1) ELSE c.type END), 'integer', 'int') AS xtype, " &
        "CASE WHEN instr(c.type, '(') > 0 THEN CAST(substr(c.type, instr(c.type, '(') + 1) AS INTEGER) WHEN lower(c.type) IN ('decimal', 'numeric') THEN 18 ELSE 1 END AS n FROM sysobjects o JOIN pragma_table_info(o.name) c WHERE o.type = 'U');" &
        "CREATE TEMP VIEW systypes AS SELECT column1 AS name, column1 AS xtype FROM (VALUES ('bigint'), ('binary'), ('bit'), ('char'), ('date'), ('datetime'), ('datetime2'), ('decimal'), ('float'), ('image'), ('int'), ('money'), ('nchar'), ('ntext'), ('numeric'), ('nvarchar'), ('real'), ('rowversion'), ('smalldatetime'), ('smallint'), ('smallmoney'), ('text'), ('time'), ('tinyint'), ('uniqueidentifier'), ('varbinary'), ('varchar'), ('xml'));" &
        "CREATE TEMP VIEW INFORMATION_SCHEMA_TABLES AS SELECT @db AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE type WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE FROM sysobjects WHERE type IN ('U', 'V');" &
        "CREATE TEMP VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT @db AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, t.TABLE_NAME, c.name AS COLUMN_NAME, c.cid + 1 AS ORDINAL_POSITION, c.dflt_value AS COLUMN_DEFAULT, CASE c.""notnull"" WHEN 0 THEN 'YES' ELSE 'NO' END AS IS_NULLABLE, lower(c.type) AS DATA_TYPE FROM INFORMATION_SCHEMA_TABLES t JOIN pragma_table_info(t.TABLE_NAME) c"

    Public Sub Dispose() Implements IDisposable.Dispose
        Con.Dispose()
    End Sub

    Public ReadOnly Property Database As String
        Get
            Return DbName
        End Get
    End Property
    Public ReadOnly Property ErrorInfo As TSqlError
        Get
            Return LastError
        End Get
    End Property

#Region "Batches, procedures, transactions"
    ''' <summary>Runs a batch. scope holds the variables (sp_executesql, procedures); Nothing: a new batch.</summary>
    Public Function RunBatch(sql As String, scope As Dictionary(Of String, Var), inProcedure As Boolean) As Integer
        Dim script = Parse(sql)
        Return InScope(script, If(scope, New Dictionary(Of String, Var)), inProcedure,
                       Sub()
                           For Each b In script.Batches : ExecList(b.Statements) : Next
                       End Sub)
    End Function

    Private Function InScope(script As TSqlScript, scope As Dictionary(Of String, Var), inProcedure As Boolean, body As Action) As Integer
        Dim saved = (Tokens, Rules, Vars, InProc, NoCount, FmtOnly, BrowseInfo)
        Tokens = script.ScriptTokenStream : Rules = CollectRules(script) : Vars = scope : InProc = inProcedure
        Try
            body()
            Return 0
        Catch r As ReturnSignal
            Return r.Status
        Finally
            Tokens = saved.Tokens : Rules = saved.Rules : Vars = saved.Vars : InProc = saved.InProc
            If inProcedure Then NoCount = saved.NoCount : FmtOnly = saved.FmtOnly : BrowseInfo = saved.BrowseInfo ' SET options of a procedure end with it
        End Try
    End Function

    Private Shared Function Parse(sql As String) As TSqlScript
        Dim errs As IList(Of ParseError) = Nothing
        Dim script = DirectCast(New TSql160Parser(True).Parse(New StringReader(sql), errs), TSqlScript)
        If errs.Count > 0 Then Throw New TSqlError(102, errs(0).Message)
        Return script
    End Function

    ''' <summary>Calls a procedure of the schema or sp_executesql; output values go back into args.</summary>
    Public Function CallProcedure(name As String, args As List(Of Arg)) As Integer
        name = name.Substring(name.LastIndexOf("."c) + 1).Trim("["c, "]"c)
        Dim scope As New Dictionary(Of String, Var)
        Dim status As Integer
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            For Each a In args.Skip(2)
                scope(a.Name.ToLowerInvariant()) = New Var With {.Decl = a.Decl, .Value = ToSqlite(a.Value)}
            Next
            status = RunBatch(CStr(args(0).Value), scope, True)
        Else
            Dim body = Sqlite("SELECT body FROM __procs WHERE name = @n", "@n", name)
            If body Is Nothing Then Throw New TSqlError(2812, "Could not find stored procedure '" & name & "'.")
            Dim script = Parse(CStr(body))
            Dim proc = DirectCast(script.Batches(0).Statements(0), ProcedureStatementBody)
            status = InScope(script, scope, True,
                             Sub()
                                 ' Arguments are matched by name or by position, and an argument
                                 ' that names no parameter or goes past the last one is ignored
                                 ' here; SQL Server rejects such a call with error 8145 or 8144.
                                 For i = 0 To proc.Parameters.Count - 1
                                     Dim p = proc.Parameters(i), pn = p.VariableName.Value.ToLowerInvariant()
                                     Dim a = args.FirstOrDefault(Function(x) x.Name.ToLowerInvariant() = pn)
                                     If a Is Nothing AndAlso i < args.Count AndAlso args(i).Name = "" Then a = args(i) : a.Name = p.VariableName.Value ' names a positional OUTPUT argument for the copy back below
                                     Dim v As New Var With {.Decl = TypeText(p.DataType)}
                                     If a IsNot Nothing Then
                                         v.Value = Functions.Cast(v.Decl, ToSqlite(a.Value), Nothing)
                                     ElseIf p.Value IsNot Nothing Then
                                         v.Value = Functions.Cast(v.Decl, Eval(p.Value), Nothing)
                                     ElseIf p.Modifier <> ParameterModifier.Output Then
                                         Throw New TSqlError(201, "Procedure or function '" & name & "' expects parameter '" & p.VariableName.Value & "', which was not supplied.")
                                     End If
                                     scope(pn) = v
                                 Next
                                 ExecList(proc.StatementList.Statements)
                             End Sub)
        End If
        For Each a In args
            If a.Output AndAlso scope.ContainsKey(a.Name.ToLowerInvariant()) Then a.Value = scope(a.Name.ToLowerInvariant()).Value
        Next
        Return status
    End Function

    ''' <summary>BEGIN / COMMIT / ROLLBACK / SAVE as T-SQL or the client's transaction requests do them.</summary>
    Public Sub Transaction(kind As String, Optional name As String = Nothing)
        Select Case kind
            Case "BEGIN"
                If TranCount = 0 Then
                    Sqlite("BEGIN") : TranId += 1
                    Out.EnvChangeBytes(8, BitConverter.GetBytes(TranId), {})
                End If
                TranCount += 1
            Case "COMMIT"
                If TranCount = 0 Then Throw New TSqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                TranCount -= 1
                If TranCount = 0 Then Sqlite("COMMIT") : Out.EnvChangeBytes(9, {}, BitConverter.GetBytes(TranId))
            Case "SAVE"
                If TranCount = 0 Then Throw New TSqlError(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.")
                Sqlite("SAVEPOINT " & Q(name))
            Case Else
                If TranCount = 0 Then Throw New TSqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                If name IsNot Nothing Then
                    Sqlite("ROLLBACK TO " & Q(name))
                Else
                    TranCount = 0 : Sqlite("ROLLBACK") : Out.EnvChangeBytes(10, {}, BitConverter.GetBytes(TranId))
                End If
        End Select
    End Sub
#End Region

#Region "Statements"
    Private Sub ExecList(list As IList(Of TSqlStatement))
        For Each s In list : Exec(s) : Next
    End Sub

    Private Sub Exec(s As TSqlStatement)
        Select Case True
            Case TypeOf s Is SelectStatement : ExecSelect(DirectCast(s, SelectStatement))
            Case TypeOf s Is InsertStatement, TypeOf s Is UpdateStatement, TypeOf s Is DeleteStatement
                Dim n = If(FmtOnly, 0, NonQuery(Dml(s))) ' SET FMTONLY ON (a client's schema-only call) changes no rows
                RowCount = n : Done(n, Not NoCount, If(TypeOf s Is InsertStatement, &HC3S, If(TypeOf s Is DeleteStatement, &HC4S, &HC5S)))
            Case TypeOf s Is CreateTableStatement : NonQuery(CreateTable(DirectCast(s, CreateTableStatement)))
            Case TypeOf s Is AlterTableAddTableElementStatement
                Dim a = DirectCast(s, AlterTableAddTableElementStatement)
                For Each c In a.Definition.ColumnDefinitions
                    NonQuery("ALTER TABLE " & R(a.SchemaObjectName) & " ADD COLUMN " & ColumnSql(c, False))
                Next
            Case TypeOf s Is DropTableStatement, TypeOf s Is DropViewStatement
                Dim d = DirectCast(s, DropObjectsStatement), kind = If(TypeOf s Is DropViewStatement, "VIEW ", "TABLE ")
                For Each o In d.Objects : NonQuery("DROP " & kind & If(d.IsIfExists, "IF EXISTS ", "") & R(o)) : Next
            Case TypeOf s Is TruncateTableStatement
                ' DELETE keeps the AUTOINCREMENT counter in sqlite_sequence, so identity values go
                ' on after the last one used, while SQL Server's TRUNCATE TABLE resets the
                ' identity to its seed.
                NonQuery("DELETE FROM " & R(DirectCast(s, TruncateTableStatement).TableName))
            Case TypeOf s Is CreateIndexStatement
                Dim c = DirectCast(s, CreateIndexStatement)
                NonQuery("CREATE " & If(c.Unique, "UNIQUE ", "") & "INDEX " & Q(c.OnName.BaseIdentifier.Value & "_" & c.Name.Value) & " ON " & R(c.OnName) &
                         " (" & String.Join(", ", c.Columns.Select(Function(x) R(x.Column))) & ")")
            Case TypeOf s Is ViewStatementBody
                Dim v = DirectCast(s, ViewStatementBody)
                If TypeOf s Is AlterViewStatement Then NonQuery("DROP VIEW IF EXISTS " & R(v.SchemaObjectName))
                NonQuery("CREATE VIEW " & R(v.SchemaObjectName) & If(v.Columns.Count > 0, " (" & String.Join(", ", v.Columns.Select(Function(c) Q(c.Value))) & ")", "") & " AS " & R(v.SelectStatement))
            Case TypeOf s Is ProcedureStatementBody
                Dim p = DirectCast(s, ProcedureStatementBody), name = p.ProcedureReference.Name.BaseIdentifier.Value
                Dim text = String.Concat(Enumerable.Range(p.FirstTokenIndex, p.LastTokenIndex - p.FirstTokenIndex + 1).Select(Function(i) Tokens(i).Text))
                If TypeOf s Is CreateProcedureStatement AndAlso Sqlite("SELECT 1 FROM __procs WHERE name = @n", "@n", name) IsNot Nothing Then
                    Throw New TSqlError(2714, "There is already an object named '" & name & "' in the database.")
                End If
                Sqlite("INSERT OR REPLACE INTO __procs (name, body) VALUES (@n, @b)", "@n", name, "@b", text)
            Case TypeOf s Is CreateFunctionStatement ' a scalar function BEGIN RETURN <expression> END, kept as its SQLite expression
                Dim f = DirectCast(s, CreateFunctionStatement), ps = String.Join(",", f.Parameters.Select(Function(p) p.VariableName.Value.ToLowerInvariant()))
                Dim body = R(DirectCast(DirectCast(f.StatementList.Statements(0), BeginEndBlockStatement).StatementList.Statements(0), ReturnStatement).Expression)
                Used.Clear()
                Sqlite("INSERT OR REPLACE INTO __funcs (name, params, body) VALUES (@n, @p, @b)", "@n", f.Name.BaseIdentifier.Value, "@p", ps, "@b", body)
                AddFunction(f.Name.BaseIdentifier.Value, ps, body)
            Case TypeOf s Is CreateTriggerStatement ' AFTER INSERT/UPDATE/DELETE: a SQLite trigger per action, run for each row; inserted/deleted are that row
                Dim t = DirectCast(s, CreateTriggerStatement), table = t.TriggerObject.Name.BaseIdentifier.Value
                Dim cols As New List(Of String)
                Using cmd = Con.CreateCommand()
                    cmd.CommandText = "SELECT name FROM pragma_table_info(@t)" : cmd.Parameters.AddWithValue("@t", table)
                    Using rd = cmd.ExecuteReader()
                        While rd.Read() : cols.Add(rd.GetString(0)) : End While
                    End Using
                End Using
                ' SQL Server fires an AFTER trigger once per statement, with inserted and deleted
                ' holding every affected row; here a body that counts or sums inserted sees one
                ' row at a time. The body may hold only INSERT, UPDATE or DELETE, since each
                ' statement goes through Dml.
                For Each a In t.TriggerActions
                    TriggerRows = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    If a.TriggerActionType <> TriggerActionType.Delete Then TriggerRows("inserted") = "(SELECT " & String.Join(", ", cols.Select(Function(c) "NEW." & Q(c) & " AS " & Q(c))) & ")"
                    If a.TriggerActionType <> TriggerActionType.Insert Then TriggerRows("deleted") = "(SELECT " & String.Join(", ", cols.Select(Function(c) "OLD." & Q(c) & " AS " & Q(c))) & ")"
                    Try
                        NonQuery("CREATE TRIGGER " & Q(t.Name.BaseIdentifier.Value & "_" & a.TriggerActionType.ToString()) & " AFTER " & a.TriggerActionType.ToString().ToUpperInvariant() &
                                 " ON " & Q(table) & " FOR EACH ROW BEGIN " & String.Concat(t.StatementList.Statements.Select(Function(x) Dml(x) & "; ")) & "END")
                    Finally
                        TriggerRows = Nothing
                    End Try
                Next
            Case TypeOf s Is DropProcedureStatement
                For Each o In DirectCast(s, DropProcedureStatement).Objects
                    Sqlite("DELETE FROM __procs WHERE name = @n", "@n", o.BaseIdentifier.Value)
                Next
            Case TypeOf s Is BulkInsertStatement ' each line of the file a row, its fields (FIELDTERMINATOR, else tab) the table's columns in order, missing ones NULL
                Dim b = DirectCast(s, BulkInsertStatement), sep = vbTab, cp = 1252, cols As New List(Of String)
                For Each o In b.Options.OfType(Of LiteralBulkInsertOption)()
                    If o.OptionKind = BulkInsertOptionKind.FieldTerminator Then sep = o.Value.Value
                    If o.OptionKind = BulkInsertOptionKind.CodePage AndAlso IsNumeric(o.Value.Value) Then cp = CInt(o.Value.Value)
                Next
                Using cmd = Command("SELECT * FROM " & R(b.To) & " LIMIT 0"), rd = cmd.ExecuteReader()
                    For i = 0 To rd.FieldCount - 1 : cols.Add(rd.GetName(i)) : Next
                End Using
                Dim n = 0
                For Each line In File.ReadAllLines(b.From.Value, Encoding.GetEncoding(cp))
                    Dim f = If(sep = "", {line}, line.Split({sep}, StringSplitOptions.None)), pairs As New List(Of Object)
                    For i = 0 To Math.Min(f.Length, cols.Count) - 1 : pairs.Add("@p" & i) : pairs.Add(f(i)) : Next
                    Sqlite("INSERT INTO " & R(b.To) & " (" & String.Join(", ", cols.Take(pairs.Count \ 2).Select(Function(c) Q(c))) & ") VALUES (" &
                           String.Join(", ", Enumerable.Range(0, pairs.Count \ 2).Select(Function(i) "@p" & i)) & ")", pairs.ToArray())
                    n += 1
                Next
                RowCount = n : Done(n, Not NoCount, &HC3S)
            Case TypeOf s Is DeclareVariableStatement
                For Each d In DirectCast(s, DeclareVariableStatement).Declarations
                    Dim v As New Var With {.Decl = TypeText(d.DataType)}
                    ' Each time DECLARE runs, also inside a WHILE body, the variable is replaced
                    ' and starts again as NULL or its initial value; SQL Server declares it once
                    ' for the batch, so a DECLARE without a value in a loop does not reset it
                    ' there, and declaring the same name twice is error 134 there but accepted
                    ' here.
                    Vars(d.VariableName.Value.ToLowerInvariant()) = v
                    If d.Value IsNot Nothing Then v.Value = Functions.Cast(v.Decl, Eval(d.Value), Nothing)
                Next
            Case TypeOf s Is SetVariableStatement
                Dim sv = DirectCast(s, SetVariableStatement)
                Dim v = GetVar(sv.Variable.Name), value = Eval(sv.Expression)
                If sv.AssignmentKind = AssignmentKind.AddEquals Then value = Functions.Add(v.Value, value)
                ' Only += and -= combine with the current value; *=, /=, %= and the bitwise forms
                ' store the right-hand value alone here, where SQL Server applies the operator.
                If sv.AssignmentKind = AssignmentKind.SubtractEquals Then value = Eval("@__a - @__b", v.Value, value)
                v.Value = Functions.Cast(v.Decl, value, Nothing)
            Case TypeOf s Is PredicateSetStatement
                Dim p = DirectCast(s, PredicateSetStatement)
                If p.Options.HasFlag(SetOptions.NoCount) Then NoCount = p.IsOn
                If p.Options.HasFlag(SetOptions.FmtOnly) Then FmtOnly = p.IsOn
                If p.Options.HasFlag(SetOptions.NoBrowsetable) Then BrowseInfo = p.IsOn
            ' These run as no-ops: SET ROWCOUNT limits no rows, PRINT sends no message, USE
            ' switches no database, SET DATEFIRST and other SET commands change nothing, and an
            ' explicit value goes into an identity column whatever IDENTITY_INSERT says, where SQL
            ' Server raises error 544 while it is OFF.
            Case TypeOf s Is SetCommandStatement, TypeOf s Is SetTransactionIsolationLevelStatement, TypeOf s Is SetIdentityInsertStatement,
                 TypeOf s Is SetRowCountStatement, TypeOf s Is PrintStatement, TypeOf s Is UseStatement
            Case TypeOf s Is BeginEndBlockStatement : ExecList(DirectCast(s, BeginEndBlockStatement).StatementList.Statements)
            Case TypeOf s Is IfStatement
                Dim i = DirectCast(s, IfStatement)
                If Test(i.Predicate) Then
                    Exec(i.ThenStatement)
                ElseIf i.ElseStatement IsNot Nothing Then
                    Exec(i.ElseStatement)
                End If
            Case TypeOf s Is WhileStatement
                Dim w = DirectCast(s, WhileStatement)
                While Test(w.Predicate)
                    Try
                        Exec(w.Statement)
                    Catch l As LoopSignal
                        If l.Break Then Exit While
                    End Try
                End While
            Case TypeOf s Is BreakStatement : Throw New LoopSignal With {.Break = True}
            Case TypeOf s Is ContinueStatement : Throw New LoopSignal
            Case TypeOf s Is ReturnStatement
                Dim r = DirectCast(s, ReturnStatement)
                Throw New ReturnSignal With {.Status = If(r.Expression Is Nothing, 0, CInt(Functions.Cast("int", Eval(r.Expression), Nothing)))}
            Case TypeOf s Is ExecuteStatement : ExecExecute(DirectCast(s, ExecuteStatement).ExecuteSpecification)
            Case TypeOf s Is BeginTransactionStatement : Transaction("BEGIN")
            Case TypeOf s Is CommitTransactionStatement : Transaction("COMMIT")
            Case TypeOf s Is RollbackTransactionStatement
                Dim n = DirectCast(s, RollbackTransactionStatement).Name
                Transaction("ROLLBACK", If(n IsNot Nothing AndAlso IsSavepoint(n.Value), n.Value, Nothing))
            Case TypeOf s Is SaveTransactionStatement
                Dim n = DirectCast(s, SaveTransactionStatement).Name.Value
                Saves.Add(n.ToLowerInvariant()) : Transaction("SAVE", n)
            Case TypeOf s Is TryCatchStatement
                Dim t = DirectCast(s, TryCatchStatement)
                Try
                    ExecList(t.TryStatements.Statements)
                Catch e As TSqlError
                    LastError = e
                    ExecList(t.CatchStatements.Statements)
                End Try
            Case TypeOf s Is RaiseErrorStatement
                Dim r = DirectCast(s, RaiseErrorStatement)
                ' A numeric first argument becomes the message text itself, where SQL Server looks
                ' the number up in sys.messages; the state argument is ignored.
                Dim msg = System.Convert.ToString(Eval(r.FirstParameter), Inv), sev = CInt(Functions.Cast("int", Eval(r.SecondParameter), Nothing))
                Dim ps = r.OptionalParameters.Select(Function(p) Eval(p)).ToArray(), k = 0
                ' Flags and widths such as %5d are dropped: each placeholder becomes the plain
                ' text of its argument.
                msg = Regex.Replace(msg, "%[-+ 0#]*\d*[sdiuxX]", Function(m)
                                                                      k += 1
                                                                      Return If(k <= ps.Length, System.Convert.ToString(ps(k - 1), Inv), m.Value)
                                                                  End Function)
                ' A severity of 10 or less sends nothing to the client, where SQL Server returns
                ' the text as an informational message; higher severities are capped at 18 and
                ' always carry number 50000.
                If sev > 10 Then Throw New TSqlError(50000, msg, CByte(Math.Min(sev, 18)))
            Case TypeOf s Is ThrowStatement
                Dim t = DirectCast(s, ThrowStatement)
                ' LastError stays set after its CATCH block ends, so THROW without arguments
                ' outside any CATCH rethrows the last error caught earlier when there was one; SQL
                ' Server raises error 10704 there.
                If t.ErrorNumber Is Nothing Then Throw If(LastError, New TSqlError(10704, "To rethrow an error, a THROW statement must be used inside a CATCH block."))
                ' Any error number is accepted, where SQL Server requires 50000 or more, and the
                ' state argument is ignored.
                Throw New TSqlError(CInt(Functions.Cast("int", Eval(t.ErrorNumber), Nothing)), System.Convert.ToString(Eval(t.Message), Inv))
            Case Else
                Throw New TSqlError(40000, "The stand-in does not run " & s.GetType().Name & ".")
        End Select
    End Sub

    Private ReadOnly Saves As New HashSet(Of String)
    Private Function IsSavepoint(name As String) As Boolean
        Return Saves.Contains(name.ToLowerInvariant())
    End Function

    Private Sub ExecSelect(s As SelectStatement)
        Dim q = TryCast(s.QueryExpression, QuerySpecification)
        If s.Into IsNot Nothing Then
            Dim sql = R(s)
            Dim into = R(s.Into)
            sql = sql.Substring(0, sql.IndexOf(" INTO ", StringComparison.OrdinalIgnoreCase)) & sql.Substring(sql.IndexOf(into) + into.Length)
            RowCount = NonQuery("CREATE " & If(s.Into.BaseIdentifier.Value.StartsWith("#"), "TEMP ", "") & "TABLE " & into & " AS " & sql)
            Done(RowCount, Not NoCount, &HC3S)
        ElseIf q IsNot Nothing AndAlso q.SelectElements.OfType(Of SelectSetVariable).Any() Then
            Dim targets = q.SelectElements.OfType(Of SelectSetVariable).Select(Function(v) GetVar(v.Variable.Name)).ToList()
            Using cmd = Command(R(s)), rd = cmd.ExecuteReader()
                RowCount = 0
                While rd.Read()
                    RowCount += 1
                    For i = 0 To targets.Count - 1 : targets(i).Value = Functions.Cast(targets(i).Decl, rd.GetValue(i), Nothing) : Next
                End While
            End Using
        Else
            Dim decls = If(q Is Nothing OrElse q.SelectElements.OfType(Of SelectStarExpression).Any(), Nothing, q.SelectElements.Select(Function(e) DeclOf(TryCast(e, SelectScalarExpression)?.Expression, q)).ToList())
            SendQuery(R(s), decls)
        End If
    End Sub

    ''' <summary>
    ''' The type SQL Server gives a select-list expression that SQLite gives none: a CAST/CONVERT's
    ''' target type, ISNULL's first argument's (a column's declared type); else Nothing.
    ''' </summary>
    Private Function DeclOf(e As ScalarExpression, q As QuerySpecification) As String
        Dim f = TryCast(e, FunctionCall)
        Select Case True
            Case TypeOf e Is CastCall : Return TypeText(DirectCast(e, CastCall).DataType)
            Case TypeOf e Is TryCastCall : Return TypeText(DirectCast(e, TryCastCall).DataType)
            Case TypeOf e Is ConvertCall : Return TypeText(DirectCast(e, ConvertCall).DataType)
            Case TypeOf e Is TryConvertCall : Return TypeText(DirectCast(e, TryConvertCall).DataType)
            Case f Is Nothing OrElse Not f.FunctionName.Value.Equals("ISNULL", StringComparison.OrdinalIgnoreCase) OrElse f.Parameters.Count <> 2 : Return Nothing
            Case Not TypeOf f.Parameters(0) Is ColumnReferenceExpression : Return DeclOf(f.Parameters(0), q)
        End Select
        Dim ids = DirectCast(f.Parameters(0), ColumnReferenceExpression).MultiPartIdentifier.Identifiers
        Dim c As New Collector
        If q.FromClause IsNot Nothing Then q.FromClause.Accept(c)
        For Each t In c.Found.OfType(Of NamedTableReference)
            Dim name = t.SchemaObject.BaseIdentifier.Value
            If ids.Count > 1 AndAlso Not {If(t.Alias?.Value, name), name}.Contains(ids(ids.Count - 2).Value, StringComparer.OrdinalIgnoreCase) Then Continue For
            Dim d = Sqlite("SELECT type FROM pragma_table_info(@t) WHERE name = @c COLLATE NOCASE", "@t", name, "@c", ids.Last().Value)
            If d IsNot Nothing Then Return CStr(d)
        Next
        Return Nothing
    End Function

    Private Sub ExecExecute(spec As ExecuteSpecification)
        Dim sl = TryCast(spec.ExecutableEntity, ExecutableStringList)
        If sl IsNot Nothing Then
            RunBatch(String.Concat(sl.Strings.Select(Function(x) System.Convert.ToString(Eval(x), Inv))), Nothing, InProc)
            Return
        End If
        Dim p = DirectCast(spec.ExecutableEntity, ExecutableProcedureReference)
        Dim args = p.Parameters.Select(Function(x) New Arg With {
            .Name = If(x.Variable Is Nothing, "", x.Variable.Name), .Output = x.IsOutput,
            .Target = If(x.IsOutput, CType(x.ParameterValue, VariableReference).Name, Nothing),
            .Value = Eval(x.ParameterValue), .Decl = If(x.IsOutput, GetVar(CType(x.ParameterValue, VariableReference).Name).Decl, Nothing)}).ToList()
        Dim status = CallProcedure(p.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value, args)
        For Each a In args.Where(Function(x) x.Output) : GetVar(a.Target).Value = a.Value : Next
        If spec.Variable IsNot Nothing Then GetVar(spec.Variable.Name).Value = CLng(status)
    End Sub

    ''' <summary>INSERT, UPDATE, DELETE as SQLite writes them (UPDATE/DELETE with FROM and JOIN through rowid).</summary>
    Private Function Dml(s As TSqlStatement) As String
        Select Case True
            Case TypeOf s Is InsertStatement
                Dim i = DirectCast(s, InsertStatement).InsertSpecification
                Return "INSERT INTO " & R(i.Target) & If(i.Columns.Count > 0, " (" & String.Join(", ", i.Columns.Select(Function(c) R(c))) & ") ", " ") &
                    If(TypeOf i.InsertSource Is ValuesInsertSource AndAlso DirectCast(i.InsertSource, ValuesInsertSource).IsDefaultValues, "DEFAULT VALUES", R(i.InsertSource))
            Case TypeOf s Is UpdateStatement
                Dim u = DirectCast(s, UpdateStatement).UpdateSpecification
                Dim sets = u.SetClauses.Cast(Of AssignmentSetClause)().Where(Function(c) c.Column IsNot Nothing).ToList()
                If u.FromClause Is Nothing Then
                    Return "UPDATE " & R(u.Target) & " SET " & String.Join(", ", sets.Select(Function(c) Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) & " = " & R(c.NewValue))) & " " & If(u.WhereClause Is Nothing, "", R(u.WhereClause))
                End If
                Dim t = BaseTable(u.Target, u.FromClause)
                Return "UPDATE " & Q(t) & " SET " & String.Join(", ", sets.Select(Function(c, k) Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) & " = __s.__c" & k)) &
                    " FROM (SELECT " & R(u.Target) & ".rowid AS __rid" & String.Concat(sets.Select(Function(c, k) ", " & R(c.NewValue) & " AS __c" & k)) & " " & R(u.FromClause) & " " & If(u.WhereClause Is Nothing, "", R(u.WhereClause)) &
                    ") AS __s WHERE " & Q(t) & ".rowid = __s.__rid"
            Case Else
                Dim d = DirectCast(s, DeleteStatement).DeleteSpecification
                If d.FromClause Is Nothing Then Return "DELETE FROM " & R(d.Target) & " " & If(d.WhereClause Is Nothing, "", R(d.WhereClause))
                Return "DELETE FROM " & Q(BaseTable(d.Target, d.FromClause)) & " WHERE rowid IN (SELECT " & R(d.Target) & ".rowid " & R(d.FromClause) & " " & If(d.WhereClause Is Nothing, "", R(d.WhereClause)) & ")"
        End Select
    End Function

    ''' <summary>The table that the target of UPDATE/DELETE ... FROM names, itself or as an alias in FROM.</summary>
    Private Function BaseTable(target As TableReference, from As FromClause) As String
        Dim name = DirectCast(target, NamedTableReference).SchemaObject.BaseIdentifier.Value
        Dim c As New Collector
        from.Accept(c)
        Dim hit = c.Found.OfType(Of NamedTableReference).FirstOrDefault(Function(n) n.Alias IsNot Nothing AndAlso n.Alias.Value.Equals(name, StringComparison.OrdinalIgnoreCase))
        Return If(hit Is Nothing, name, hit.SchemaObject.BaseIdentifier.Value)
    End Function

    Private Function CreateTable(c As CreateTableStatement) As String
        Dim name = c.SchemaObjectName.BaseIdentifier.Value
        Dim identity = c.Definition.ColumnDefinitions.FirstOrDefault(Function(x) x.IdentityOptions IsNot Nothing)
        Dim defs = c.Definition.ColumnDefinitions.Select(Function(x) ColumnSql(x, x Is identity)).ToList()
        For Each u In c.Definition.TableConstraints.OfType(Of UniqueConstraintDefinition)
            Dim cols = u.Columns.Select(Function(x) x.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList()
            If identity IsNot Nothing AndAlso cols.Count = 1 AndAlso cols(0).Equals(identity.ColumnIdentifier.Value, StringComparison.OrdinalIgnoreCase) Then Continue For
            ' With an identity column that column is SQLite's INTEGER PRIMARY KEY, so a PRIMARY
            ' KEY on other columns only becomes UNIQUE here.
            defs.Add(If(u.IsPrimaryKey AndAlso identity Is Nothing, "PRIMARY KEY", "UNIQUE") & " (" & String.Join(", ", cols.Select(Function(x) Q(x))) & ")")
        Next
        Dim sql = "CREATE " & If(name.StartsWith("#"), "TEMP ", "") & "TABLE " & Q(name) & " (" & String.Join(", ", defs) & ")"
        ' A rowversion column gets a new value on every insert and update, as SQL Server gives it.
        For Each v In c.Definition.ColumnDefinitions.Where(Function(x) IsRowversion(x.DataType))
            ' The values are random, so unlike SQL Server's rowversion, which grows with each
            ' change in the database, they cannot order rows by when they changed.
            sql &= "; CREATE TRIGGER " & Q(name & "_" & v.ColumnIdentifier.Value) & " AFTER UPDATE ON " & Q(name) &
                   " BEGIN UPDATE " & Q(name) & " SET " & Q(v.ColumnIdentifier.Value) & " = randomblob(8) WHERE rowid = NEW.rowid; END"
        Next
        Return sql
    End Function

    Private Shared Function IsRowversion(t As DataTypeReference) As Boolean
        Return {"rowversion", "timestamp"}.Contains(TypeText(t).ToLowerInvariant())
    End Function

    Private Function ColumnSql(c As ColumnDefinition, identity As Boolean) As String
        Dim sb As New StringBuilder(Q(c.ColumnIdentifier.Value))
        If c.ComputedColumnExpression IsNot Nothing Then Return sb.Append(" AS (" & R(c.ComputedColumnExpression) & ")").ToString()
        ' Seed and increment are ignored: values start at 1 and step by 1, whatever IDENTITY(seed,
        ' increment) says.
        If identity Then Return sb.Append(" INTEGER PRIMARY KEY AUTOINCREMENT").ToString()
        Dim t = TypeText(c.DataType)
        ' In lower case, so that a T-SQL TEXT column is not taken for SQLite's untyped TEXT when read.
        sb.Append(" " & Regex.Replace(t, "\(max\)", "", RegexOptions.IgnoreCase).ToLowerInvariant())
        ' Only the NVarChar kinds compare without case; other text columns get SQLite's binary,
        ' case-sensitive comparison, where a SQL Server database with the usual case-insensitive
        ' collation compares them all without case. NOCASE also folds ASCII letters only.
        If Functions.KindOf(t) = Kind.NVarChar OrElse Functions.KindOf(t) = Kind.NVarCharMax Then sb.Append(" COLLATE NOCASE")
        For Each k In c.Constraints
            If TypeOf k Is NullableConstraintDefinition Then sb.Append(If(DirectCast(k, NullableConstraintDefinition).Nullable, " NULL", " NOT NULL"))
            If TypeOf k Is UniqueConstraintDefinition Then sb.Append(If(DirectCast(k, UniqueConstraintDefinition).IsPrimaryKey, " PRIMARY KEY", " UNIQUE"))
        Next
        If c.DefaultConstraint IsNot Nothing Then sb.Append(" DEFAULT (" & R(c.DefaultConstraint.Expression) & ")")
        If IsRowversion(c.DataType) Then sb.Append(" DEFAULT (randomblob(8))")
        Return sb.ToString()
    End Function

    Private Shared Function TypeText(t As DataTypeReference) As String
        Dim s = TryCast(t, SqlDataTypeReference)
        If s Is Nothing Then Return t.Name.BaseIdentifier.Value
        Return s.Name.BaseIdentifier.Value & If(s.Parameters.Count = 0, "", "(" & String.Join(",", s.Parameters.Select(Function(p) p.Value)) & ")")
    End Function
#End Region

#Region "Running SQLite"
    Private Function GetVar(name As String) As Var
        Dim v As Var = Nothing
        If Not Vars.TryGetValue(name.ToLowerInvariant(), v) Then Throw New TSqlError(137, "Must declare the scalar variable """ & name & """.")
        Return v
    End Function

    ''' <summary>A command with the variables that the rendered SQL uses bound as parameters.</summary>
    Private Function Command(sql As String) As SqliteCommand
        Dim cmd = Con.CreateCommand()
        cmd.CommandText = sql
        If Environment.GetEnvironmentVariable("SQLSERVER_TRACE") IsNot Nothing Then Console.Error.WriteLine(sql)
        For Each n In Used
            cmd.Parameters.AddWithValue(n, If(GetVar(n).Value, DBNull.Value))
        Next
        Used.Clear()
        Return cmd
    End Function

    Private Function NonQuery(sql As String) As Integer
        Using cmd = Command(sql)
            Return Run(Function() cmd.ExecuteNonQuery())
        End Using
    End Function

    ''' <summary>Registers a user function: a call evaluates its expression with the arguments as its parameters.</summary>
    Private Sub AddFunction(name As String, params As String, body As String)
        Dim ps = params.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
        Con.CreateFunction(Of Object)(name, Function(args As Object()) As Object
                                                Using cmd = Con.CreateCommand()
                                                    cmd.CommandText = "SELECT " & body
                                                    ' Missing arguments become NULL and extra ones are
                                                    ' dropped, and neither arguments nor result are
                                                    ' converted to declared types; SQL Server rejects a
                                                    ' wrong argument count and converts to the parameter
                                                    ' and RETURNS types.
                                                    For i = 0 To ps.Length - 1 : cmd.Parameters.AddWithValue(ps(i), If(i < args.Length AndAlso args(i) IsNot Nothing, args(i), DBNull.Value)) : Next
                                                    Return cmd.ExecuteScalar()
                                                End Using
                                            End Function, True)
    End Sub

    ''' <summary>Runs SQL of the stand-in itself with name/value pairs; gives the first value.</summary>
    Private Function Sqlite(sql As String, ParamArray pairs As Object()) As Object
        Using cmd = Con.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To pairs.Length - 1 Step 2 : cmd.Parameters.AddWithValue(CStr(pairs(i)), pairs(i + 1)) : Next
            Dim v = Run(Function() cmd.ExecuteScalar())
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Using
    End Function

    Private Function Run(Of T)(f As Func(Of T)) As T
        Try
            Return f()
        Catch ex As SqliteException
            Throw Translate(ex)
        End Try
    End Function

    ''' <summary>SQLite's error as SQL Server words it.</summary>
    Private Shared Function Translate(ex As SqliteException) As TSqlError
        Dim m = Regex.Match(ex.Message, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        Dim msg = If(m.Success, m.Groups(1).Value, ex.Message)
        Dim own = Regex.Match(msg, "^Msg (\d+): (.*)$", RegexOptions.Singleline)
        If own.Success Then Return New TSqlError(CInt(own.Groups(1).Value), own.Groups(2).Value)
        m = Regex.Match(msg, "^no such table: (?:main\.|temp\.)?(.*)$")
        If m.Success Then Return New TSqlError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "^no such column: (.*)$")
        If m.Success Then Return New TSqlError(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "^NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then Return New TSqlError(515, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & m.Groups(1).Value & "'; column does not allow nulls.")
        ' A violated UNIQUE index and a violated constraint both give 2627 here; SQL Server gives
        ' 2601 for a unique index.
        If msg.StartsWith("UNIQUE constraint failed") Then Return New TSqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key (" & msg & ").", 14)
        If msg.Contains("already exists") Then Return New TSqlError(2714, msg)
        Return New TSqlError(If(msg.Contains("syntax error"), 102, 50000), msg)
    End Function

    Private Sub Done(count As Long, withCount As Boolean, Optional curCmd As Short = &HC1)
        Out.Done(If(InProc, CByte(&HFF), CByte(&HFD)), TokenWriter.DONE_MORE Or If(withCount, TokenWriter.DONE_COUNT, 0S), count, curCmd)
    End Sub

    ''' <summary>
    ''' Runs a query and sends its result set: types from the declared column types (decls: those of
    ''' the select list's expressions), else from the values. With NO_BROWSETABLE (the client's
    ''' KeyInfo) also the base tables and key columns.
    ''' </summary>
    Private Sub SendQuery(sql As String, Optional decls As List(Of String) = Nothing)
        Dim rows As New List(Of Object())
        Dim cols As New List(Of Column)
        Dim schema As DataTable = Nothing
        Using cmd = Command(sql)
            Run(Function()
                    Using rd = cmd.ExecuteReader()
                        If BrowseInfo Then schema = rd.GetSchemaTable()
                        While Not FmtOnly AndAlso rd.Read()
                            Dim v(rd.FieldCount - 1) As Object
                            rd.GetValues(v) : rows.Add(v)
                        End While
                        For i = 0 To rd.FieldCount - 1
                            Dim decl As String = Nothing
                            Try
                                decl = rd.GetDataTypeName(i)
                            Catch ex As Exception
                            End Try
                            If decls IsNot Nothing AndAlso decls(i) IsNot Nothing Then decl = decls(i)
                            Dim n = rd.GetName(i), k = i
                            cols.Add(New Column(If(n.StartsWith("__noname"), "", n), Functions.ColumnKind(decl, rows.Select(Function(r) r(k)))) With {
                                     .Identity = schema IsNot Nothing AndAlso Equals(schema.Rows(i)("IsAutoIncrement"), True)})
                        Next
                    End Using
                    Return 0
                End Function)
        End Using
        For Each c In cols.Where(Function(x) x.Kind = Kind.Decimal)
            Dim k = cols.IndexOf(c)
            ' The scale comes from the returned values, not the declared type, so it can differ
            ' from what SQL Server reports for the column.
            c.Scale = Functions.ScaleOf(rows.Select(Function(r) r(k)))
        Next
        Out.ColMetadata(cols)
        If schema IsNot Nothing Then BaseTables(schema)
        For Each row In rows
            Out.Row(cols, row.Select(Function(v, i) Functions.ForClient(v, cols(i).Kind)).ToArray())
        Next
        RowCount = rows.Count
        Done(rows.Count, Not NoCount)
    End Sub

    ''' <summary>TABNAME and COLINFO: the table and column each result column comes from, and the key.</summary>
    Private Sub BaseTables(schema As DataTable)
        Dim tables = schema.Rows.Cast(Of DataRow).Select(Function(r) TryCast(r("BaseTableName"), String)).Where(Function(t) Not String.IsNullOrEmpty(t)).Distinct().ToList()
        Out.Sized(&HA4, Sub()
                            For Each t In tables : Out.W.Write(CByte(1)) : Out.UsVarChar(t) : Next
                        End Sub)
        Out.Sized(&HA5, Sub()
                            For Each r As DataRow In schema.Rows
                                Dim t = tables.IndexOf(TryCast(r("BaseTableName"), String)) + 1, b = TryCast(r("BaseColumnName"), String)
                                Dim status = If(t = 0, 4, If(Equals(r("IsKey"), True), 8, 0)) Or If(t > 0 AndAlso b <> CStr(r("ColumnName")), &H20, 0)
                                Out.W.Write(CByte(CInt(r("ColumnOrdinal")) + 1)) : Out.W.Write(CByte(t)) : Out.W.Write(CByte(status))
                                If (status And &H20) <> 0 Then Out.BVarChar(b)
                            Next
                        End Sub)
    End Sub

    ''' <summary>Value of a T-SQL expression (SELECT expr), or of SQLite SQL with @__a, @__b.</summary>
    Private Function Eval(e As ScalarExpression) As Object
        Return ScalarSql("SELECT " & R(e))
    End Function
    Private Function Eval(sql As String, a As Object, b As Object) As Object
        Vars("@__a") = New Var With {.Value = a} : Vars("@__b") = New Var With {.Value = b}
        Used.Add("@__a") : Used.Add("@__b")
        Return ScalarSql("SELECT " & sql)
    End Function
    Private Function Test(p As BooleanExpression) As Boolean
        Dim e = TryCast(p, ExistsPredicate) ' its tokens start after EXISTS
        Return CLng(ScalarSql("SELECT CASE WHEN " & If(e Is Nothing, R(p), "EXISTS " & R(e.Subquery)) & " THEN 1 ELSE 0 END")) = 1
    End Function
    Private Function ScalarSql(sql As String) As Object
        Using cmd = Command(sql)
            Dim v = Run(Function() cmd.ExecuteScalar())
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Using
    End Function

    ''' <summary>A value of the client (or a parameter) as SQLite stores it.</summary>
    Public Shared Function ToSqlite(v As Object) As Object
        Select Case True
            Case v Is Nothing, TypeOf v Is DBNull : Return Nothing
            Case TypeOf v Is Boolean : Return If(CBool(v), 1L, 0L)
            Case TypeOf v Is Byte, TypeOf v Is Short, TypeOf v Is Integer : Return CLng(v)
            ' A decimal is kept as a double, about 15 significant digits, where SQL Server's
            ' decimal is exact.
            Case TypeOf v Is Single, TypeOf v Is Decimal : Return CDbl(v)
            Case TypeOf v Is Date : Return Functions.Canonical(CDate(v))
            Case TypeOf v Is Guid : Return v.ToString().ToUpperInvariant()
            ' Only milliseconds are kept, where SQL Server's time keeps 100-nanosecond units.
            Case TypeOf v Is TimeSpan : Return CType(v, TimeSpan).ToString("hh\:mm\:ss\.fff")
            Case Else : Return v
        End Select
    End Function
#End Region

#Region "Rendering T-SQL as SQLite SQL"
    Private Class Collector
        Inherits TSqlFragmentVisitor
        Public ReadOnly Found As New HashSet(Of TSqlFragment)
        Public Overrides Sub Visit(node As TSqlFragment)
            Found.Add(node)
        End Sub
    End Class

    ''' <summary>The fragments that are not written token by token, by their first token.</summary>
    Private Shared Function CollectRules(script As TSqlScript) As Dictionary(Of Integer, List(Of TSqlFragment))
        Dim c As New Collector
        script.Accept(c)
        Return c.Found.Where(AddressOf HasRule).GroupBy(Function(f) f.FirstTokenIndex).
            ToDictionary(Function(g) g.Key, Function(g) g.OrderByDescending(Function(f) f.LastTokenIndex).ToList())
    End Function

    Private Shared Function HasRule(f As TSqlFragment) As Boolean
        Select Case True
            Case TypeOf f Is SchemaObjectName, TypeOf f Is FunctionCall, TypeOf f Is LeftFunctionCall, TypeOf f Is RightFunctionCall,
                 TypeOf f Is CastCall, TypeOf f Is ConvertCall, TypeOf f Is TryCastCall, TypeOf f Is TryConvertCall,
                 TypeOf f Is ParameterlessCall, TypeOf f Is IIfCall, TypeOf f Is SelectSetVariable, TypeOf f Is GlobalVariableExpression,
                 TypeOf f Is OdbcLiteral
                Return True
            Case TypeOf f Is QuerySpecification : Return DirectCast(f, QuerySpecification).TopRowFilter IsNot Nothing
            Case TypeOf f Is BinaryExpression : Return DirectCast(f, BinaryExpression).BinaryExpressionType = BinaryExpressionType.Add
            Case TypeOf f Is NamedTableReference
                Dim t = DirectCast(f, NamedTableReference)
                Return t.TableHints.Count > 0 OrElse {"inserted", "deleted"}.Contains(t.SchemaObject.BaseIdentifier.Value.ToLowerInvariant())
            Case TypeOf f Is SelectScalarExpression
                Dim s = DirectCast(f, SelectScalarExpression)
                Return If(s.ColumnName Is Nothing, Not TypeOf s.Expression Is ColumnReferenceExpression, s.ColumnName.FirstTokenIndex < s.Expression.FirstTokenIndex)
        End Select
        Return False
    End Function

    Private Function R(f As TSqlFragment) As String
        If f Is Nothing Then Return ""
        Return RT(f.FirstTokenIndex, f.LastTokenIndex).Trim().TrimEnd(";"c)
    End Function

    Private Function RT(first As Integer, last As Integer) As String
        Dim sb As New StringBuilder
        Dim i = first
        While i <= last
            Dim list As List(Of TSqlFragment) = Nothing, g As TSqlFragment = Nothing
            If Rules.TryGetValue(i, list) Then g = list.FirstOrDefault(Function(f) f.LastTokenIndex <= last AndAlso Not Active.Contains(f))
            If g IsNot Nothing Then
                Active.Add(g)
                Try
                    sb.Append(" " & Rule(g) & " ")
                Finally
                    Active.Remove(g)
                End Try
                i = g.LastTokenIndex + 1
            Else
                sb.Append(Tok(i)) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Private Shared ReadOnly SqliteWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "AUTOINCREMENT", "FILTER", "GLOB", "INDEXED", "ISNULL", "LIMIT", "NOTHING", "NOTNULL", "REGEXP", "RETURNING", "WINDOW", "DEFERRABLE", "NATURAL", "OFFSET"}

    Private Function Tok(i As Integer) As String
        Dim t = Tokens(i)
        Select Case t.TokenType
            Case TSqlTokenType.SingleLineComment, TSqlTokenType.MultilineComment : Return " "
            Case TSqlTokenType.UnicodeStringLiteral : Return t.Text.Substring(1)
            Case TSqlTokenType.Variable
                Dim n = t.Text.ToLowerInvariant()
                Used.Add(n) : Return n
            Case TSqlTokenType.HexLiteral : Return "X'" & t.Text.Substring(2) & If(t.Text.Length Mod 2 = 1, "0", "") & "'"
            Case TSqlTokenType.Identifier
                Dim k = i + 1
                While k < Tokens.Count AndAlso Tokens(k).TokenType = TSqlTokenType.WhiteSpace : k += 1 : End While
                If k < Tokens.Count AndAlso Tokens(k).TokenType = TSqlTokenType.LeftParenthesis Then Return t.Text
                If t.Text.StartsWith("#") OrElse SqliteWords.Contains(t.Text) Then Return Q(t.Text)
        End Select
        Return t.Text
    End Function

    Private Shared Function Q(name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    Private Shared ReadOnly DateParts As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"DATEADD", "DATEDIFF", "DATEPART", "DATENAME", "DATETRUNC"}
    Private Shared ReadOnly Renamed As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "IFNULL"}, {"SCOPE_IDENTITY", "last_insert_rowid"}, {"LEFT", "TSQL_LEFT"}, {"RIGHT", "TSQL_RIGHT"}, {"SUBSTRING", "substr"}}

    Private Function Rule(g As TSqlFragment) As String
        Select Case True
            Case TypeOf g Is SchemaObjectName
                Dim s = DirectCast(g, SchemaObjectName), n = s.BaseIdentifier.Value
                If s.SchemaIdentifier IsNot Nothing AndAlso {"sys", "information_schema"}.Contains(s.SchemaIdentifier.Value.ToLowerInvariant()) Then n = s.SchemaIdentifier.Value & "_" & n
                Return Q(n)
            Case TypeOf g Is QuerySpecification
                Dim top = DirectCast(g, QuerySpecification).TopRowFilter
                Dim sql = RT(g.FirstTokenIndex, top.FirstTokenIndex - 1) & RT(top.LastTokenIndex + 1, g.LastTokenIndex) & " LIMIT " & R(top.Expression)
                ' SQLite takes no LIMIT within a compound SELECT: a member of a UNION gets it in a subquery.
                Return If(InCompound(g), "SELECT * FROM (" & sql & ")", sql)
            Case TypeOf g Is FunctionCall
                Dim f = DirectCast(g, FunctionCall), name = f.FunctionName.Value
                Dim ps = f.Parameters.Select(Function(p) R(p)).ToList()
                If DateParts.Contains(name) AndAlso ps.Count > 0 Then ps(0) = "'" & ps(0).Trim("["c, "]"c) & "'"
                If Renamed.ContainsKey(name) Then name = Renamed(name)
                ' On a table with no identity value used yet, sqlite_sequence has no row and this
                ' gives NULL, where SQL Server's IDENT_CURRENT gives the seed.
                If name.Equals("IDENT_CURRENT", StringComparison.OrdinalIgnoreCase) Then Return "(SELECT seq FROM sqlite_sequence WHERE name = " & ps(0) & " COLLATE NOCASE)"
                Return name & "(" & If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & String.Join(", ", ps) & ")" & If(f.OverClause Is Nothing, "", " " & R(f.OverClause))
            Case TypeOf g Is LeftFunctionCall : Return "TSQL_LEFT(" & String.Join(", ", DirectCast(g, LeftFunctionCall).Parameters.Select(Function(p) R(p))) & ")"
            Case TypeOf g Is RightFunctionCall : Return "TSQL_RIGHT(" & String.Join(", ", DirectCast(g, RightFunctionCall).Parameters.Select(Function(p) R(p))) & ")"
            Case TypeOf g Is CastCall : Return ConvertSql(DirectCast(g, CastCall).DataType, DirectCast(g, CastCall).Parameter, Nothing, False)
            Case TypeOf g Is TryCastCall : Return ConvertSql(DirectCast(g, TryCastCall).DataType, DirectCast(g, TryCastCall).Parameter, Nothing, True)
            Case TypeOf g Is ConvertCall : Return ConvertSql(DirectCast(g, ConvertCall).DataType, DirectCast(g, ConvertCall).Parameter, DirectCast(g, ConvertCall).Style, False)
            Case TypeOf g Is TryConvertCall : Return ConvertSql(DirectCast(g, TryConvertCall).DataType, DirectCast(g, TryConvertCall).Parameter, DirectCast(g, TryConvertCall).Style, True)
            Case TypeOf g Is ParameterlessCall
                ' SESSION_USER, SYSTEM_USER, CURRENT_USER and USER all give 'dbo' here; SQL
                ' Server's SYSTEM_USER gives the login name.
                Return If(DirectCast(g, ParameterlessCall).ParameterlessCallType = ParameterlessCallType.CurrentTimestamp, "GETDATE()", "'dbo'")
            Case TypeOf g Is IIfCall
                Dim f = DirectCast(g, IIfCall)
                Return "CASE WHEN " & R(f.Predicate) & " THEN " & R(f.ThenExpression) & " ELSE " & R(f.ElseExpression) & " END"
            Case TypeOf g Is SelectSetVariable : Return R(DirectCast(g, SelectSetVariable).Expression)
            Case TypeOf g Is OdbcLiteral ' {d '2024-01-31'}, {ts '...'}: the text as this stand-in stores dates
                Dim o = DirectCast(g, OdbcLiteral)
                Return "'" & o.Value.Replace("'", "''") & If(o.OdbcLiteralType = OdbcLiteralType.Date, " 00:00:00.000", "") & "'"
            Case TypeOf g Is GlobalVariableExpression
                Select Case DirectCast(g, GlobalVariableExpression).Name.ToUpperInvariant()
                    ' last_insert_rowid also counts inserts into tables without identity, and
                    ' SCOPE_IDENTITY maps to it too, so both give the same value; SQL Server's
                    ' @@IDENTITY would instead show an insert made by a trigger.
                    Case "@@IDENTITY" : Return "last_insert_rowid()"
                    ' The count is written into the SQL as text and changes only with DML, queries
                    ' and BULK INSERT; SQL Server also resets @@ROWCOUNT after statements such as
                    ' SET options, PRINT, BEGIN TRANSACTION or a variable assignment.
                    Case "@@ROWCOUNT" : Return RowCount.ToString()
                    Case "@@TRANCOUNT" : Return TranCount.ToString()
                    ' Always 0 here, even right after an error, where SQL Server gives that
                    ' error's number.
                    Case "@@ERROR" : Return "0"
                    ' @@SPID is a fixed 51, and @@DATEFIRST is always 1, where SQL Server's
                    ' us_english default is 7 and SET DATEFIRST changes it.
                    Case "@@SPID" : Return "51"
                    Case "@@DATEFIRST" : Return "1"
                    ' Every other global, such as @@VERSION or @@NESTLEVEL, gives the text
                    ' 'localhost' here.
                    Case Else : Return "'localhost'"
                End Select
            Case TypeOf g Is BinaryExpression
                Dim b = DirectCast(g, BinaryExpression)
                Return "TSQL_ADD(" & R(b.FirstExpression) & ", " & R(b.SecondExpression) & ")"
            Case TypeOf g Is NamedTableReference
                Dim t = DirectCast(g, NamedTableReference), row As String = Nothing
                If TriggerRows IsNot Nothing AndAlso TriggerRows.TryGetValue(t.SchemaObject.BaseIdentifier.Value, row) Then Return row & " AS " & Q(If(t.Alias Is Nothing, t.SchemaObject.BaseIdentifier.Value, t.Alias.Value))
                Return R(t.SchemaObject) & If(t.Alias Is Nothing, "", " AS " & Q(t.Alias.Value))
            Case Else
                Dim s = DirectCast(g, SelectScalarExpression)
                Return R(s.Expression) & " AS " & If(s.ColumnName Is Nothing, "[__noname]", Q(s.ColumnName.Value))
        End Select
    End Function

    Private Function InCompound(g As TSqlFragment) As Boolean
        Dim Wort = Function(i As Integer, schritt As Integer)
                       While i >= 0 AndAlso i < Tokens.Count AndAlso {TSqlTokenType.WhiteSpace, TSqlTokenType.SingleLineComment, TSqlTokenType.MultilineComment}.Contains(Tokens(i).TokenType) : i += schritt : End While
                       Return If(i >= 0 AndAlso i < Tokens.Count, Tokens(i).TokenType, TSqlTokenType.None)
                   End Function
        Dim Verbinder = {TSqlTokenType.Union, TSqlTokenType.All, TSqlTokenType.Except, TSqlTokenType.Intersect}
        Return Verbinder.Contains(Wort(g.FirstTokenIndex - 1, -1)) OrElse Verbinder.Contains(Wort(g.LastTokenIndex + 1, 1))
    End Function

    Private Function ConvertSql(t As DataTypeReference, p As ScalarExpression, style As ScalarExpression, isTry As Boolean) As String
        Return "TSQL_CONVERT('" & TypeText(t) & "', " & R(p) & ", " & If(style Is Nothing, "NULL", R(style)) & ", " & If(isTry, 1, 0) & ")"
    End Function
#End Region

End Class
