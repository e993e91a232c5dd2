' Stand-in for SQL Server (stubs/SqlServer): the T-SQL functions that SQLite lacks, registered on
' each connection, and the conversions between T-SQL types, SQLite values and the client's values.
' Dates are stored as text 'yyyy-MM-dd HH:mm:ss.fff'.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Module Functions
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly German As New CultureInfo("de-DE")
    Private ReadOnly CanonicalDate As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")
    Private ReadOnly Styles As New Dictionary(Of Integer, String) From {
        {1, "MM/dd/yy"}, {101, "MM/dd/yyyy"}, {2, "yy.MM.dd"}, {102, "yyyy.MM.dd"}, {3, "dd/MM/yy"}, {103, "dd/MM/yyyy"},
        {4, "dd.MM.yy"}, {104, "dd.MM.yyyy"}, {5, "dd-MM-yy"}, {105, "dd-MM-yyyy"}, {6, "dd MMM yy"}, {106, "dd MMM yyyy"},
        {8, "HH:mm:ss"}, {108, "HH:mm:ss"}, {10, "MM-dd-yy"}, {110, "MM-dd-yyyy"}, {11, "yy/MM/dd"}, {111, "yyyy/MM/dd"},
        {12, "yyMMdd"}, {112, "yyyyMMdd"}, {14, "HH:mm:ss:fff"}, {114, "HH:mm:ss:fff"}, {20, "yyyy-MM-dd HH:mm:ss"},
        {120, "yyyy-MM-dd HH:mm:ss"}, {21, "yyyy-MM-dd HH:mm:ss.fff"}, {121, "yyyy-MM-dd HH:mm:ss.fff"}, {23, "yyyy-MM-dd"},
        {126, "yyyy-MM-ddTHH:mm:ss.fff"}, {127, "yyyy-MM-ddTHH:mm:ss.fff"}}
    Private ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
        "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss.FFFFFFF",
        "dd.MM.yyyy", "dd.MM.yyyy HH:mm:ss", "dd.MM.yyyy HH:mm", "d.M.yyyy", "d.M.yyyy H:mm:ss", "dd.MM.yy", "HH:mm:ss", "HH:mm",
        "MMM d yyyy h:mmtt"}

    Private Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function
    Private Function Str(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
        Return System.Convert.ToString(v, Inv)
    End Function
    Private Function Num(v As Object) As Double
        If TypeOf v Is String Then
            Dim d As Double
            If Double.TryParse(CStr(v).Trim(), NumberStyles.Float, Inv, d) Then Return d
            ' The message always names int, whatever type the caller converts to, while SQL Server
            ' names the actual target type.
            Throw New InvalidOperationException("Msg 245: Conversion failed when converting the nvarchar value '" & CStr(v) & "' to data type int.")
        End If
        Return System.Convert.ToDouble(v, Inv)
    End Function
    Private Function Lng(v As Object) As Long
        If TypeOf v Is Long Then Return CLng(v)
        Return CLng(Math.Truncate(Num(v)))
    End Function

    Public Function Canonical(d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function

    ''' <summary>A date from text (several formats, a style of CONVERT) or from a number of days since 1900.</summary>
    Public Function ToDate(v As Object, Optional style As Object = Nothing) As Date?
        If IsNull(v) Then Return Nothing
        If TypeOf v Is Date Then Return CDate(v)
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return #1/1/1900#.AddDays(CDbl(v))
        Dim s = CStr(v).Trim(), d As Date
        If Not IsNull(style) AndAlso Styles.ContainsKey(CInt(style)) AndAlso Date.TryParseExact(s, Styles(CInt(style)), Inv, DateTimeStyles.None, d) Then Return d
        If Date.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowInnerWhite, d) OrElse Date.TryParse(s, German, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function
    Private Function DateOf(v As Object) As Date
        Dim d = ToDate(v)
        If d Is Nothing Then Throw New InvalidOperationException("Msg 241: Conversion failed when converting date and/or time from character string.")
        Return d.Value
    End Function

    ''' <summary>The wire type for a T-SQL type name.</summary>
    Public Function KindOf(decl As String) As Kind
        Dim d = If(decl, "").ToLowerInvariant()
        Select Case True
            Case d.Contains("char") OrElse d.Contains("text") OrElse d = "xml" OrElse d = "sysname"
                Return If(d.Contains("max") OrElse d.Contains("text"), Kind.NVarCharMax, Kind.NVarChar)
            Case d = "uniqueidentifier" : Return Kind.Guid
            Case d = "bigint" : Return Kind.Int8
            Case d = "tinyint" : Return Kind.Int1
            Case d = "smallint" : Return Kind.Int2
            Case d.Contains("int") : Return Kind.Int4
            Case d = "bit" : Return Kind.Bit
            Case d.Contains("money") : Return Kind.Money
            Case d.StartsWith("decimal") OrElse d.StartsWith("numeric") : Return Kind.Decimal
            Case d = "float" OrElse d = "real" OrElse d.StartsWith("double") : Return Kind.Float
            Case d.Contains("date") OrElse d.Contains("time") : Return Kind.DateTime
            Case d.Contains("binary") OrElse d = "image" OrElse d = "rowversion" : Return Kind.VarBinary
        End Select
        ' A type name that matches none of the cases falls back to NVarChar here, while SQL Server
        ' rejects an unknown type name with an error.
        Return Kind.NVarChar
    End Function

    ''' <summary>The wire type of a result column: from its declared type, else from its values.</summary>
    Public Function ColumnKind(decl As String, values As IEnumerable(Of Object)) As Kind
        Dim vs = values.Where(Function(v) Not IsNull(v)).ToList()
        Dim k As Kind
        If decl IsNot Nothing AndAlso Not {"INTEGER", "REAL", "TEXT", "BLOB", "NUMERIC"}.Contains(decl) Then
            k = KindOf(decl)
        ElseIf vs.Count = 0 Then
            k = Kind.Int4
        ElseIf vs.Any(Function(v) TypeOf v Is Double) Then
            k = Kind.Float
        ElseIf vs.All(Function(v) TypeOf v Is Long) Then
            k = If(vs.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), Kind.Int4, Kind.Int8)
        ElseIf vs.All(Function(v) TypeOf v Is String AndAlso CanonicalDate.IsMatch(CStr(v))) Then
            k = Kind.DateTime
        ElseIf vs.All(Function(v) TypeOf v Is Byte()) Then
            k = Kind.VarBinary
        Else
            k = Kind.NVarChar
        End If
        If k = Kind.NVarChar AndAlso vs.Any(Function(v) Str(v).Length > 4000) Then k = Kind.NVarCharMax
        If k = Kind.VarBinary AndAlso vs.Any(Function(v) TypeOf v Is Byte() AndAlso CType(v, Byte()).Length > 8000) Then k = Kind.VarBinaryMax
        Return k
    End Function

    ''' <summary>Decimal places of a decimal column: those its values use, at least 2.</summary>
    Public Function ScaleOf(values As IEnumerable(Of Object)) As Byte
        Dim s = 2
        For Each v In values.Where(Function(x) TypeOf x Is Double)
            Dim t = CDbl(v).ToString("0.##########", Inv), p = t.IndexOf("."c)
            If p >= 0 Then s = Math.Max(s, t.Length - p - 1)
        Next
        Return CByte(s)
    End Function
    Public Function ScaleOf(decl As String) As Byte
        Dim m = Regex.Match(If(decl, ""), ",\s*(\d+)\)")
        Return CByte(If(m.Success, CInt(m.Groups(1).Value), If(KindOf(decl) = Kind.Decimal, 0, 4)))
    End Function

    ''' <summary>A SQLite value as the client's type for the wire type; Nothing for NULL.</summary>
    Public Function ForClient(v As Object, k As Kind) As Object
        If IsNull(v) Then Return Nothing
        Select Case k
            Case Kind.Int1 : Return CByte(Lng(v))
            Case Kind.Int2 : Return CShort(Lng(v))
            Case Kind.Int4 : Return CInt(Lng(v))
            Case Kind.Int8 : Return Lng(v)
            Case Kind.Bit : Return If(TypeOf v Is String AndAlso Not IsNumeric(v), CBool(v), Num(v) <> 0)
            Case Kind.Float : Return Num(v)
            Case Kind.Money, Kind.Decimal : Return CDec(Num(v))
            Case Kind.DateTime : Return ToDate(v)
            Case Kind.Guid
                If TypeOf v Is Byte() Then Return New Guid(CType(v, Byte()))
                Dim g As Guid
                Return If(Guid.TryParse(CStr(v), g), CObj(g), Nothing)
            Case Kind.VarBinary, Kind.VarBinaryMax : Return If(TypeOf v Is Byte(), v, Text.Encoding.Unicode.GetBytes(Str(v)))
            Case Else : Return If(TypeOf v Is Byte(), BitConverter.ToString(CType(v, Byte())).Replace("-", ""), Str(v))
        End Select
    End Function

    ''' <summary>CONVERT / CAST and assignment to a typed variable: the value of type decl, as SQLite stores it.</summary>
    Public Function Cast(decl As String, v As Object, style As Object, Optional isTry As Boolean = False) As Object
        If IsNull(v) OrElse decl Is Nothing Then Return If(IsNull(v), Nothing, v)
        Try
            Dim d = decl.ToLowerInvariant()
            Select Case KindOf(decl)
                ' A non-numeric string that parses as a date becomes days since 1900-01-01 here,
                ' so '1900-01-03' gives 2, while SQL Server fails to convert such a string to int.
                Case Kind.Int1, Kind.Int2, Kind.Int4, Kind.Int8 : Return If(TypeOf v Is String AndAlso ToDate(v) IsNot Nothing AndAlso Not IsNumeric(v), CLng((DateOf(v) - #1/1/1900#).TotalDays), Lng(v))
                Case Kind.Bit : Return If(TypeOf v Is String AndAlso Not IsNumeric(v), If(CBool(v), 1L, 0L), If(Num(v) <> 0, 1L, 0L))
                Case Kind.Float : Return Num(v)
                ' Math.Round on a Double rounds halves to even, so 2.5 cast to decimal(5,0) gives
                ' 2 here where SQL Server gives 3, and no precision overflow is raised as SQL
                ' Server does.
                Case Kind.Money, Kind.Decimal : Return Math.Round(Num(v), ScaleOf(decl))
                Case Kind.DateTime
                    Dim t = If(TypeOf v Is String, ToDate(v, style), DateOf(v))
                    If t Is Nothing Then Throw New InvalidOperationException("Msg 241: Conversion failed when converting date and/or time from character string.")
                    Return Canonical(If(d = "date", t.Value.Date, t.Value))
                ' Any text is upper-cased and kept as it is, while SQL Server fails on a string
                ' that is not a valid uniqueidentifier.
                Case Kind.Guid : Return Str(v).ToUpperInvariant()
                Case Kind.VarBinary, Kind.VarBinaryMax : Return If(TypeOf v Is Byte(), v, Text.Encoding.Unicode.GetBytes(Str(v)))
                Case Else
                    Dim s = Str(v)
                    If TypeOf v Is String AndAlso CanonicalDate.IsMatch(s) Then
                        Dim f As String = Nothing
                        If Not IsNull(style) Then Styles.TryGetValue(CInt(style), f)
                        If f IsNot Nothing Then s = DateOf(s).ToString(f, Inv) Else s = DateOf(s).ToString("MMM d yyyy h:mmtt", Inv)
                    End If
                    Dim m = Regex.Match(d, "\((\d+)\)")
                    ' Text is cut only when the type name carries a length, while SQL Server's
                    ' CAST and CONVERT to varchar or nvarchar without a length cut the value to 30
                    ' characters.
                    Return If(m.Success AndAlso s.Length > CInt(m.Groups(1).Value), s.Substring(0, CInt(m.Groups(1).Value)), s)
            End Select
        Catch ex As Exception When isTry
            Return Nothing
        End Try
    End Function

    ''' <summary>T-SQL's +: strings are joined, numbers added, days added to a date.</summary>
    Public Function Add(a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return Nothing
        If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
        If TypeOf a Is Byte() AndAlso TypeOf b Is Byte() Then Return CType(a, Byte()).Concat(CType(b, Byte())).ToArray()
        If TypeOf a Is String AndAlso CanonicalDate.IsMatch(CStr(a)) Then Return Canonical(DateOf(a).AddDays(Num(b)))
        If TypeOf b Is String AndAlso CanonicalDate.IsMatch(CStr(b)) Then Return Canonical(DateOf(b).AddDays(Num(a)))
        If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(a) + CLng(b)
        Dim x = Num(a), y = Num(b)
        If x = Math.Truncate(x) AndAlso y = Math.Truncate(y) AndAlso Not TypeOf a Is Double AndAlso Not TypeOf b Is Double Then Return CLng(x + y)
        Return x + y
    End Function

    Private Function Part(p As Object) As String
        Select Case CStr(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "y"
            Case "quarter", "qq", "q" : Return "q"
            Case "month", "mm", "m" : Return "m"
            Case "dayofyear", "dy", "y" : Return "dy"
            Case "day", "dd", "d" : Return "d"
            Case "week", "wk", "ww" : Return "wk"
            Case "weekday", "dw", "w" : Return "dw"
            Case "hour", "hh" : Return "h"
            Case "minute", "mi", "n" : Return "n"
            Case "second", "ss", "s" : Return "s"
            Case "millisecond", "ms" : Return "ms"
            Case "iso_week", "isowk", "isoww" : Return "iso"
        End Select
        Throw New InvalidOperationException("Msg 155: '" & CStr(p) & "' is not a recognized datepart option.")
    End Function

    Private Function DateAdd(p As Object, n As Object, d As Object) As Object
        If IsNull(n) OrElse IsNull(d) Then Return Nothing
        Dim t = DateOf(d), k = Lng(n)
        Select Case Part(p)
            Case "y" : t = t.AddYears(CInt(k))
            Case "q" : t = t.AddMonths(CInt(k * 3))
            Case "m" : t = t.AddMonths(CInt(k))
            Case "dy", "d", "dw" : t = t.AddDays(k)
            Case "wk" : t = t.AddDays(7 * k)
            Case "h" : t = t.AddHours(k)
            Case "n" : t = t.AddMinutes(k)
            Case "s" : t = t.AddSeconds(k)
            Case Else : t = t.AddMilliseconds(k)
        End Select
        Return Canonical(t)
    End Function

    Private Function DateDiff(p As Object, a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return Nothing
        Dim x = DateOf(a), y = DateOf(b)
        Select Case Part(p)
            Case "y" : Return CLng(y.Year - x.Year)
            Case "q" : Return CLng((y.Year * 4 + (y.Month - 1) \ 3) - (x.Year * 4 + (x.Month - 1) \ 3))
            Case "m" : Return CLng(y.Year * 12 + y.Month - x.Year * 12 - x.Month)
            Case "wk" : Return CLng(Math.Floor((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7))
            Case "h" : Return CLng((New Date(y.Year, y.Month, y.Day, y.Hour, 0, 0) - New Date(x.Year, x.Month, x.Day, x.Hour, 0, 0)).TotalHours)
            Case "n" : Return CLng((y.AddSeconds(-y.Second).AddMilliseconds(-y.Millisecond) - x.AddSeconds(-x.Second).AddMilliseconds(-x.Millisecond)).TotalMinutes)
            Case "s" : Return CLng((y.AddMilliseconds(-y.Millisecond) - x.AddMilliseconds(-x.Millisecond)).TotalSeconds)
            Case "ms" : Return CLng((y - x).TotalMilliseconds)
            Case Else : Return CLng((y.Date - x.Date).TotalDays)
        End Select
    End Function

    Private Function DatePart(p As Object, d As Object) As Object
        If IsNull(d) Then Return Nothing
        Dim t = DateOf(d)
        Select Case Part(p)
            Case "y" : Return CLng(t.Year)
            Case "q" : Return CLng((t.Month - 1) \ 3 + 1)
            Case "m" : Return CLng(t.Month)
            Case "dy" : Return CLng(t.DayOfYear)
            Case "d" : Return CLng(t.Day)
            ' Weeks always start on Monday here, while SQL Server's week part follows the
            ' session's SET DATEFIRST.
            Case "wk" : Return CLng(German.Calendar.GetWeekOfYear(t, CalendarWeekRule.FirstDay, DayOfWeek.Monday))
            Case "iso" : Return CLng(German.Calendar.GetWeekOfYear(t.AddDays(3 - ((CInt(t.DayOfWeek) + 6) Mod 7)), CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday))
            ' Monday is always 1 here, while SQL Server numbers weekdays from the session's SET
            ' DATEFIRST.
            Case "dw" : Return CLng((CInt(t.DayOfWeek) + 6) Mod 7 + 1)
            Case "h" : Return CLng(t.Hour)
            Case "n" : Return CLng(t.Minute)
            Case "s" : Return CLng(t.Second)
            Case Else : Return CLng(t.Millisecond)
        End Select
    End Function

    ''' <summary>Registers the T-SQL functions on a SQLite connection of the engine.</summary>
    Public Sub Register(engine As Engine, con As SqliteConnection)
        ' Several entries differ from SQL Server. DATALENGTH counts two bytes per character even
        ' for varchar text. STR pads but never gives asterisks when the number is too wide.
        ' DATENAME and FORMAT always use German names, and FORMAT ignores a culture argument.
        ' USER_NAME, SUSER_SNAME and SUSER_NAME give fixed values. HOST_NAME gives the server's
        ' machine name, not the client's. APP_NAME gives an empty string instead of the client's
        ' application name.
        Dim fs As New Dictionary(Of String, Func(Of Object(), Object)) From {
            {"GETDATE", Function(a) Canonical(Date.Now)}, {"SYSDATETIME", Function(a) Canonical(Date.Now)},
            {"GETUTCDATE", Function(a) Canonical(Date.UtcNow)},
            {"TSQL_ADD", Function(a) Add(a(0), a(1))},
            {"TSQL_CONVERT", Function(a) Cast(CStr(a(0)), a(1), If(IsNull(a(2)), Nothing, CObj(CInt(Lng(a(2))))), Lng(a(3)) = 1)},
            {"LEN", Function(a) If(IsNull(a(0)), Nothing, CObj(CLng(Str(a(0)).TrimEnd(" "c).Length)))},
            {"DATALENGTH", Function(a) If(IsNull(a(0)), Nothing, CObj(CLng(If(TypeOf a(0) Is Byte(), CType(a(0), Byte()).Length, Str(a(0)).Length * 2))))},
            {"CHARINDEX", Function(a) If(IsNull(a(0)) OrElse IsNull(a(1)), Nothing, CObj(CLng(Str(a(1)).IndexOf(Str(a(0)), Math.Max(0, If(a.Length > 2, CInt(Lng(a(2))) - 1, 0)), StringComparison.OrdinalIgnoreCase) + 1)))},
            {"TSQL_LEFT", Function(a) If(IsNull(a(0)), Nothing, CObj(Str(a(0)).Substring(0, CInt(Math.Min(Lng(a(1)), Str(a(0)).Length)))))},
            {"TSQL_RIGHT", Function(a) If(IsNull(a(0)), Nothing, CObj(Str(a(0)).Substring(CInt(Math.Max(0, Str(a(0)).Length - Lng(a(1)))))))},
            {"SPACE", Function(a) New String(" "c, CInt(Lng(a(0))))},
            {"REPLICATE", Function(a) If(IsNull(a(0)), Nothing, CObj(String.Concat(Enumerable.Repeat(Str(a(0)), CInt(Lng(a(1)))))))},
            {"REVERSE", Function(a) If(IsNull(a(0)), Nothing, CObj(StrReverse(Str(a(0)))))},
            {"STUFF", Function(a) If(IsNull(a(0)), Nothing, CObj(Str(a(0)).Remove(CInt(Lng(a(1))) - 1, CInt(Math.Min(Lng(a(2)), Str(a(0)).Length - Lng(a(1)) + 1))).Insert(CInt(Lng(a(1))) - 1, If(IsNull(a(3)), "", Str(a(3))))))},
            {"STR", Function(a) If(IsNull(a(0)), Nothing, CObj(Math.Round(Num(a(0)), If(a.Length > 2, CInt(Lng(a(2))), 0)).ToString("F" & If(a.Length > 2, Lng(a(2)), 0), Inv).PadLeft(If(a.Length > 1, CInt(Lng(a(1))), 10))))},
            {"CONCAT", Function(a) String.Concat(a.Select(Function(x) If(IsNull(x), "", Str(x))))},
            {"FORMAT", Function(a) If(IsNull(a(0)), Nothing, CObj(If(TypeOf a(0) Is String AndAlso CanonicalDate.IsMatch(CStr(a(0))), DateOf(a(0)).ToString(Str(a(1)), German), Num(a(0)).ToString(Str(a(1)), German))))},
            {"ROUND", Function(a) If(IsNull(a(0)), Nothing, CObj(If(a.Length > 2 AndAlso Lng(a(2)) <> 0, Math.Truncate(Num(a(0)) * 10 ^ Lng(a(1))) / 10 ^ Lng(a(1)), Math.Round(Num(a(0)), CInt(If(a.Length > 1, Lng(a(1)), 0)), MidpointRounding.AwayFromZero))))},
            {"FLOOR", Function(a) If(IsNull(a(0)), Nothing, CObj(Math.Floor(Num(a(0)))))},
            {"CEILING", Function(a) If(IsNull(a(0)), Nothing, CObj(Math.Ceiling(Num(a(0)))))},
            {"POWER", Function(a) If(IsNull(a(0)), Nothing, CObj(Math.Pow(Num(a(0)), Num(a(1)))))},
            {"SQRT", Function(a) If(IsNull(a(0)), Nothing, CObj(Math.Sqrt(Num(a(0)))))},
            {"SIGN", Function(a) If(IsNull(a(0)), Nothing, CObj(CLng(Math.Sign(Num(a(0))))))},
            {"ISNUMERIC", Function(a) If(Not IsNull(a(0)) AndAlso Double.TryParse(Str(a(0)), NumberStyles.Float, Inv, Nothing), 1L, 0L)},
            {"ISDATE", Function(a) If(ToDate(a(0)) IsNot Nothing, 1L, 0L)},
            {"YEAR", Function(a) DatePart("yy", a(0))}, {"MONTH", Function(a) DatePart("mm", a(0))}, {"DAY", Function(a) DatePart("dd", a(0))},
            {"DATEADD", Function(a) DateAdd(a(0), a(1), a(2))}, {"DATEDIFF", Function(a) DateDiff(a(0), a(1), a(2))},
            {"DATEPART", Function(a) DatePart(a(0), a(1))},
            {"DATENAME", Function(a) If(IsNull(a(1)), Nothing, CObj(If(Part(a(0)) = "m", DateOf(a(1)).ToString("MMMM", German), If(Part(a(0)) = "dw", DateOf(a(1)).ToString("dddd", German), Str(DatePart(a(0), a(1)))))))},
            {"EOMONTH", Function(a) If(IsNull(a(0)), Nothing, CObj(Canonical(DateOf(a(0)).Date.AddDays(1 - DateOf(a(0)).Day).AddMonths(1 + CInt(If(a.Length > 1, Lng(a(1)), 0))).AddDays(-1))))},
            {"NEWID", Function(a) Guid.NewGuid().ToString().ToUpperInvariant()},
            {"DB_NAME", Function(a) engine.Database}, {"USER_NAME", Function(a) "dbo"}, {"SUSER_SNAME", Function(a) "sa"},
            {"SUSER_NAME", Function(a) "sa"}, {"HOST_NAME", Function(a) Environment.MachineName}, {"APP_NAME", Function(a) ""},
            {"ERROR_MESSAGE", Function(a) engine.ErrorInfo?.Message}, {"ERROR_NUMBER", Function(a) engine.ErrorInfo?.Number},
            {"ERROR_SEVERITY", Function(a) engine.ErrorInfo?.Severity}, {"ERROR_STATE", Function(a) If(engine.ErrorInfo Is Nothing, Nothing, CObj(1L))},
            {"OBJECT_ID", Function(a) ObjectId(con, Str(a(0)))}}
        For Each f In fs
            Dim body = f.Value
            con.CreateFunction(Of Object)(f.Key, Function(args As Object()) As Object
                                                     Try
                                                         Return If(body(args.Select(Function(x) If(TypeOf x Is DBNull, Nothing, x)).ToArray()), DBNull.Value)
                                                     Catch ex As Exception When Not ex.Message.StartsWith("Msg ")
                                                         Throw New InvalidOperationException("Msg 8114: " & ex.Message)
                                                     End Try
                                                 End Function, Not {"GETDATE", "SYSDATETIME", "GETUTCDATE", "NEWID", "OBJECT_ID"}.Contains(f.Key))
        Next
    End Sub

    ''' <summary>OBJECT_ID: the rowid of the table, view or procedure in the schema, NULL if there is none.</summary>
    Private Function ObjectId(con As SqliteConnection, name As String) As Object
        If name Is Nothing Then Return Nothing
        ' Only the part after the last dot is looked up, so a schema or database prefix is
        ' ignored, while SQL Server resolves it.
        Dim n = Regex.Replace(name.Substring(name.LastIndexOf("."c) + 1), "[\[\]]", "")
        Using cmd = con.CreateCommand()
            cmd.CommandText = "SELECT rowid FROM sqlite_master WHERE name = @n COLLATE NOCASE UNION ALL SELECT -rowid FROM sqlite_temp_master WHERE name = @n COLLATE NOCASE UNION ALL SELECT 100000 + rowid FROM __procs WHERE name = @n"
            cmd.Parameters.AddWithValue("@n", n)
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Module
