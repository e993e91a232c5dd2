' Stand-in for SQL Server (stubs/SqlServer): the TDS 7.4 side. Reads the packets that Mono's
' System.Data.SqlClient sends (pre-login, login, SQL batch, RPC, transaction manager, attention)
' and answers with the tokens SQL Server answers with. The statements run in Engine on SQLite.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>Column or parameter type as it goes over the wire.</summary>
Public Enum Kind
    Int1
    Int2
    Int4
    Int8
    Bit
    Float
    Money
    [Decimal]
    DateTime
    NVarChar
    NVarCharMax
    VarBinary
    VarBinaryMax
    Guid
End Enum

Public Class Column
    Public Name As String
    Public Kind As Kind
    Public Scale As Byte = 4
    Public Identity As Boolean
    Sub New(name As String, kind As Kind)
        Me.Name = name : Me.Kind = kind
    End Sub
End Class

''' <summary>Writes response tokens; Flush sends them as packets of the negotiated size.</summary>
Public Class TokenWriter
    Public ReadOnly Buf As New MemoryStream
    Public ReadOnly W As New BinaryWriter(Buf, Encoding.Unicode)
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Public Const DONE_MORE As Short = 1, DONE_ERROR As Short = 2, DONE_COUNT As Short = &H10, DONE_ATTN As Short = &H20

    Sub BVarChar(s As String)
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVarChar(s As String)
        W.Write(CUShort(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Token with a 2-byte length in front of the body that fill writes.</summary>
    Sub Sized(token As Byte, fill As Action)
        W.Write(token)
        Dim at = Buf.Position : W.Write(CUShort(0)) : fill()
        Dim e = Buf.Position : Buf.Position = at : W.Write(CUShort(e - at - 2)) : Buf.Position = e
    End Sub

    Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Sized(&HE3, Sub()
                        W.Write(type) : BVarChar(newValue) : BVarChar(oldValue)
                    End Sub)
    End Sub
    Sub EnvChangeBytes(type As Byte, newValue As Byte(), oldValue As Byte())
        Sized(&HE3, Sub()
                        W.Write(type) : W.Write(CByte(newValue.Length)) : W.Write(newValue) : W.Write(CByte(oldValue.Length)) : W.Write(oldValue)
                    End Sub)
    End Sub
    Sub CollationChange()
        EnvChangeBytes(7, Collation, {})
    End Sub

    ''' <summary>DONE, DONEPROC or DONEINPROC; the client counts rows of a curCmd other than SELECT (&HC1).</summary>
    Sub Done(token As Byte, status As Short, count As Long, Optional curCmd As Short = &HC1)
        W.Write(token) : W.Write(status) : W.Write(curCmd) : W.Write(count)
    End Sub

    Sub [Error](number As Integer, message As String, severity As Byte, Optional proc As String = "")
        Sized(&HAA, Sub()
                        W.Write(number) : W.Write(CByte(1)) : W.Write(severity)
                        ' State and line number are always 1 and the server name is always
                        ' localhost, whereas SQL Server sends the statement's real state and line
                        ' and its own server name.
                        UsVarChar(message) : BVarChar("localhost") : BVarChar(proc) : W.Write(1)
                    End Sub)
    End Sub

    Sub LoginAck()
        Sized(&HAD, Sub()
                        W.Write(CByte(1)) : W.Write(New Byte() {&H74, 0, 0, 4})
                        BVarChar("Microsoft SQL Server") : W.Write(New Byte() {15, 0, 0, 1})
                    End Sub)
    End Sub

    Sub TypeInfo(c As Column)
        Select Case c.Kind
            Case Kind.Int1 : W.Write(New Byte() {&H26, 1})
            Case Kind.Int2 : W.Write(New Byte() {&H26, 2})
            Case Kind.Int4 : W.Write(New Byte() {&H26, 4})
            Case Kind.Int8 : W.Write(New Byte() {&H26, 8})
            Case Kind.Bit : W.Write(New Byte() {&H68, 1})
            Case Kind.Float : W.Write(New Byte() {&H6D, 8})
            Case Kind.Money : W.Write(New Byte() {&H6E, 8})
            ' Precision is always 38, with length 17, whatever precision the column was declared
            ' with, while SQL Server sends the declared precision.
            Case Kind.Decimal : W.Write(New Byte() {&H6A, 17, 38, c.Scale})
            Case Kind.DateTime : W.Write(New Byte() {&H6F, 8})
            Case Kind.Guid : W.Write(New Byte() {&H24, 16})
            Case Kind.NVarChar, Kind.NVarCharMax
                ' Every nvarchar column that is not max is described with 8000 bytes, whatever its
                ' declared length.
                W.Write(CByte(&HE7)) : W.Write(If(c.Kind = Kind.NVarChar, CUShort(8000), UShort.MaxValue)) : W.Write(Collation)
            Case Else
                W.Write(CByte(&HA5)) : W.Write(If(c.Kind = Kind.VarBinary, CUShort(8000), UShort.MaxValue))
        End Select
    End Sub

    ''' <summary>Writes a value (Nothing = NULL) of the column's type.</summary>
    Sub Value(c As Column, v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull Then
            Select Case c.Kind
                Case Kind.NVarChar, Kind.VarBinary : W.Write(UShort.MaxValue)
                Case Kind.NVarCharMax, Kind.VarBinaryMax : W.Write(ULong.MaxValue)
                Case Else : W.Write(CByte(0))
            End Select
            Return
        End If
        Select Case c.Kind
            Case Kind.Int1 : W.Write(CByte(1)) : W.Write(CByte(v))
            Case Kind.Int2 : W.Write(CByte(2)) : W.Write(CShort(v))
            Case Kind.Int4 : W.Write(CByte(4)) : W.Write(CInt(v))
            Case Kind.Int8 : W.Write(CByte(8)) : W.Write(CLng(v))
            Case Kind.Bit : W.Write(CByte(1)) : W.Write(CByte(If(CBool(v), 1, 0)))
            Case Kind.Float : W.Write(CByte(8)) : W.Write(CDbl(v))
            Case Kind.Money
                Dim m = CLng(Math.Round(CDec(v) * 10000D))
                W.Write(CByte(8)) : W.Write(CInt(m >> 32)) : W.Write(CUInt(m And &HFFFFFFFFL))
            Case Kind.Decimal
                Dim d = Math.Round(CDec(v), c.Scale)
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, c.Scale))))
                W.Write(CByte(17)) : W.Write(CByte(If(d < 0, 0, 1)))
                W.Write(bits(0)) : W.Write(bits(1)) : W.Write(bits(2)) : W.Write(0)
            Case Kind.DateTime
                Dim t = CDate(v), days = (t.Date - #1/1/1900#).Days
                W.Write(CByte(8)) : W.Write(days) : W.Write(CInt(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3)))
            Case Kind.Guid : W.Write(CByte(16)) : W.Write(CType(v, Guid).ToByteArray())
            Case Kind.NVarChar, Kind.VarBinary
                Dim b = If(c.Kind = Kind.NVarChar, Encoding.Unicode.GetBytes(CStr(v)), CType(v, Byte()))
                W.Write(CUShort(b.Length)) : W.Write(b)
            Case Else
                Dim b = If(c.Kind = Kind.NVarCharMax, Encoding.Unicode.GetBytes(CStr(v)), CType(v, Byte()))
                W.Write(CULng(b.Length))
                If b.Length > 0 Then W.Write(b.Length) : W.Write(b)
                W.Write(0)
        End Select
    End Sub

    Sub ColMetadata(cols As IList(Of Column))
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For Each c In cols
            ' Every column is flagged nullable, while SQL Server clears that flag for NOT NULL
            ' columns.
            W.Write(0) : W.Write(CShort(If(c.Identity, &H19, &H9))) : TypeInfo(c) : BVarChar(c.Name)
        Next
    End Sub

    Sub Row(cols As IList(Of Column), values As Object())
        W.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1 : Value(cols(i), values(i)) : Next
    End Sub

    Sub ReturnValue(ordinal As Integer, c As Column, v As Object)
        W.Write(CByte(&HAC)) : W.Write(CUShort(ordinal)) : BVarChar(c.Name) : W.Write(CByte(1))
        W.Write(0) : W.Write(CShort(&H9)) : TypeInfo(c) : Value(c, v)
    End Sub

    Sub Flush(stream As Stream, type As Byte, packetSize As Integer)
        Dim data = Buf.ToArray(), pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            ' The SPID bytes are always 0, whereas SQL Server puts the session's id there.
            Dim h As Byte() = {type, CByte(If(pos + n >= data.Length, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, id, 0}
            stream.Write(h, 0, 8) : stream.Write(data, pos, n)
            pos += n : id = CByte((id + 1) And 255)
        Loop While pos < data.Length
        Buf.SetLength(0)
    End Sub
End Class

''' <summary>Reads the little-endian fields of a request.</summary>
Public Class TdsReader
    Public ReadOnly Data As Byte()
    Public Pos As Integer
    Sub New(data As Byte())
        Me.Data = data
    End Sub
    Function U8() As Byte
        Pos += 1 : Return Data(Pos - 1)
    End Function
    Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(Data, Pos - 2)
    End Function
    Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(Data, Pos - 4)
    End Function
    Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(Data, Pos - 8)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte : Array.Copy(Data, Pos, b, 0, n) : Pos += n : Return b
    End Function
    Function Chars(n As Integer) As String
        Pos += 2 * n : Return Encoding.Unicode.GetString(Data, Pos - 2 * n, 2 * n)
    End Function
    Function BVarChar() As String
        Return Chars(U8())
    End Function
    Sub SkipAllHeaders()
        Dim n = I32()
        Pos += n - 4
    End Sub
    ''' <summary>A partly-length-prefixed (max) value, Nothing for NULL.</summary>
    Function Plp() As Byte()
        If I64() = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Return ms.ToArray()
            ms.Write(Data, Pos, n) : Pos += n
        Loop
    End Function

    ''' <summary>Reads TYPE_INFO and the value of an RPC parameter; gives the T-SQL type name.</summary>
    Function TypedValue(ByRef decl As String) As Object
        Dim t = U8()
        Select Case t
            Case &H30, &H34, &H38, &H7F, &H32, &H3B, &H3E, &H3C, &H3D, &H3A, &H7A ' fixed-length types
                Dim n = Select1(t, {&H30, 1, &H34, 2, &H38, 4, &H7F, 8, &H32, 1, &H3B, 4, &H3E, 8, &H3C, 8, &H3D, 8, &H3A, 4, &H7A, 4})
                Dim tn = Select1(t, {&H30, &H26, &H34, &H26, &H38, &H26, &H7F, &H26, &H32, &H68, &H3B, &H6D, &H3E, &H6D, &H3C, &H6E, &H3D, &H6F, &H3A, &H6F, &H7A, &H6E})
                Pos -= 1 : Data(Pos) = CByte(n) ' read as the nullable type with its length
                Return Nullable(CByte(tn), n, 0, 0, decl)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                Return Nullable(t, U8(), 0, 0, decl)
            Case &H6A, &H6C
                Dim n = U8(), p = U8(), s = U8()
                Return Nullable(t, n, p, s, decl)
            Case &H28 : decl = "date" : Return ReadDateTime2(-1)
            Case &H29 : Dim s = U8() : decl = "time" : Return ReadDateTime2(s, False)
            Case &H2A : Dim s = U8() : decl = "datetime2" : Return ReadDateTime2(s)
            Case &H2B : Dim s = U8() : decl = "datetimeoffset" : Return ReadDateTime2(s, True, True)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim max = U16(), uni = (t = &HE7 OrElse t = &HEF), bin = (t = &HA5 OrElse t = &HAD)
                If Not bin Then Pos += 5
                decl = If(uni, "nvarchar", If(bin, "varbinary", "varchar")) & If(max = &HFFFF, "(max)", "")
                Dim b As Byte()
                If max = &HFFFF Then
                    b = Plp()
                Else
                    Dim n = U16() : b = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                Return Decode(b, uni, bin)
            Case &H63, &H23, &H22 ' ntext, text, image
                I32() : If t <> &H22 Then Pos += 5
                decl = If(t = &H63, "ntext", If(t = &H23, "text", "image"))
                Dim n = I32()
                Return Decode(If(n = -1, Nothing, Bytes(n)), t = &H63, t = &H22)
            Case Else
                Throw New TSqlError(8016, "The stand-in does not read parameters of TDS type 0x" & Hex(t) & ".")
        End Select
    End Function

    Private Shared Function Select1(key As Integer, pairs As Integer()) As Integer
        For i = 0 To pairs.Length - 1 Step 2
            If pairs(i) = key Then Return pairs(i + 1)
        Next
        Return 0
    End Function

    Private Shared Function Decode(b As Byte(), uni As Boolean, bin As Boolean) As Object
        If b Is Nothing Then Return Nothing
        If bin Then Return b
        Return If(uni, Encoding.Unicode, Encoding.GetEncoding(1252)).GetString(b)
    End Function

    Private Function Nullable(t As Byte, n As Integer, p As Integer, s As Integer, ByRef decl As String) As Object
        Select Case t
            Case &H26 : decl = If(n = 1, "tinyint", If(n = 2, "smallint", If(n = 4, "int", "bigint")))
            Case &H68 : decl = "bit"
            Case &H6D : decl = "float"
            Case &H6E : decl = "money"
            Case &H6F : decl = "datetime"
            Case &H24 : decl = "uniqueidentifier"
            Case Else : decl = "decimal(" & p & "," & s & ")"
        End Select
        Dim len = U8()
        If len = 0 Then Return Nothing
        Select Case t
            Case &H26 : Return If(len = 1, CLng(U8()), If(len = 2, CLng(BitConverter.ToInt16(Bytes(2), 0)), If(len = 4, CLng(I32()), I64())))
            Case &H68 : Return CLng(U8())
            Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(Bytes(4), 0)), BitConverter.ToDouble(Bytes(8), 0))
            Case &H6E
                If len = 4 Then Return I32() / 10000D
                Dim hi = CLng(I32()), lo = CLng(CUInt(I32() And &HFFFFFFFFL))
                Return ((hi << 32) Or lo) / 10000D
            Case &H6F
                If len = 4 Then Dim d = U16(), m = U16() : Return #1/1/1900#.AddDays(d).AddMinutes(m)
                Dim days = I32(), ticks = I32()
                Return #1/1/1900#.AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
            Case &H24 : Return New Guid(Bytes(16))
            Case Else
                Dim sign = U8(), b = Bytes(len - 1), v As Decimal = 0
                For i = b.Length - 1 To 0 Step -1 : v = v * 256 + b(i) : Next
                v /= CDec(Math.Pow(10, s))
                Return If(sign = 0, -v, v)
        End Select
    End Function

    Private Function ReadDateTime2(scale As Integer, Optional hasDate As Boolean = True, Optional hasOffset As Boolean = False) As Object
        Dim len = U8()
        If len = 0 Then Return Nothing
        Dim t As Date = Date.MinValue
        If scale >= 0 Then
            Dim n = If(scale <= 2, 3, If(scale <= 4, 4, 5)), v As Long = 0, b = Bytes(n)
            For i = n - 1 To 0 Step -1 : v = v * 256 + b(i) : Next
            t = t.AddTicks(v * CLng(Math.Pow(10, 7 - scale)))
        End If
        If hasDate Then Dim b = Bytes(3) : t = t.AddDays(b(0) + b(1) * 256 + b(2) * 65536)
        If hasOffset Then t = t.AddMinutes(BitConverter.ToInt16(Bytes(2), 0))
        Return If(hasDate, CObj(t), CObj(t.TimeOfDay))
    End Function
End Class

''' <summary>An error as SQL Server reports it: number, message, severity.</summary>
Public Class TSqlError
    Inherits Exception
    Public ReadOnly Number As Integer, Severity As Byte
    Sub New(number As Integer, message As String, Optional severity As Byte = 16)
        MyBase.New(message)
        Me.Number = number : Me.Severity = severity
    End Sub
End Class

''' <summary>One client connection.</summary>
Public Class TdsConnection
    Private ReadOnly Stream As NetworkStream
    Private ReadOnly DataDir As String
    Private ReadOnly Out As New TokenWriter
    Private PacketSize As Integer = 4096
    Private Engine As Engine

    Sub New(client As TcpClient, dataDir As String)
        Stream = client.GetStream() : Me.DataDir = dataDir
    End Sub

    ''' <summary>Reads one message (packets up to end-of-message); Nothing when the client is gone.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not ReadFull(h, 8) Then Return Nothing
            type = h(0)
            Dim body((h(2) * 256 + h(3)) - 9) As Byte
            If Not ReadFull(body, body.Length) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFull(b As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim r = Stream.Read(b, got, n - got)
            If r <= 0 Then Return False
            got += r
        End While
        Return True
    End Function

    Sub Run()
        Try
            Dim type As Byte
            Do
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : If Not Login(New TdsReader(msg)) Then Exit Do
                    Case &H1, &H3, &HE : Request(type, New TdsReader(msg))
                    Case &H6 : Out.Done(&HFD, TokenWriter.DONE_ATTN, 0) : Out.Flush(Stream, 4, PacketSize)
                End Select
            Loop
        Catch ex As IOException
        Finally
            Stream.Close()
            If Engine IsNot Nothing Then Engine.Dispose()
        End Try
    End Sub

    Private Sub PreLogin()
        Dim b = Out.W
        Dim opts = {New Byte() {0, 15, 0, 0, 1, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {3}, New Byte() {4, 0}}
        Dim offset = opts.Length * 5 + 1
        For Each o In opts
            b.Write(o(0)) : b.Write(CByte(offset >> 8)) : b.Write(CByte(offset And 255)) : b.Write(CByte(0)) : b.Write(CByte(o.Length - 1))
            offset += o.Length - 1
        Next
        b.Write(CByte(&HFF))
        For Each o In opts : b.Write(o, 1, o.Length - 1) : Next
        Out.Flush(Stream, 4, PacketSize)
    End Sub

    Private Function Login(r As TdsReader) As Boolean
        Dim size = BitConverter.ToInt32(r.Data, 8)
        r.Pos = 68
        Dim dbAt = r.U16(), dbLen = r.U16()
        r.Pos = dbAt
        Dim db = r.Chars(dbLen)
        If db = "" Then db = "master"
        ' The login name and password are never read, so any credentials pass if Engine opens
        ' without throwing; SQL Server checks them.
        Try
            Engine = New Engine(IO.Path.Combine(DataDir, db & ".db"))
        Catch ex As TSqlError
            Out.Error(ex.Number, ex.Message, 11) : Out.Error(18456, "Login failed for user.", 14)
            Out.Done(&HFD, TokenWriter.DONE_ERROR, 0) : Out.Flush(Stream, 4, PacketSize)
            Return False
        End Try
        If size >= 512 AndAlso size <= 32767 Then PacketSize = size
        Out.EnvChange(1, db, "master") : Out.CollationChange() : Out.EnvChange(4, PacketSize.ToString(), "4096")
        Out.LoginAck() : Out.Done(&HFD, 0, 0)
        Out.Flush(Stream, 4, PacketSize)
        Return True
    End Function

    Private Sub Request(type As Byte, r As TdsReader)
        r.SkipAllHeaders()
        Engine.Out = Out
        Try
            Select Case type
                Case &H1 : Engine.RunBatch(r.Chars((r.Data.Length - r.Pos) \ 2), Nothing, False)
                Case &H3 : Rpc(r)
                Case &HE : TransactionRequest(r)
            End Select
            Out.Done(If(type = &H3, CByte(&HFE), CByte(&HFD)), 0, 0)
        Catch ex As TSqlError
            Out.Error(ex.Number, ex.Message, ex.Severity)
            Out.Done(If(type = &H3, CByte(&HFE), CByte(&HFD)), TokenWriter.DONE_ERROR, 0)
        End Try
        Out.Flush(Stream, 4, PacketSize)
    End Sub

    Private Sub Rpc(r As TdsReader)
        Dim nameLen = r.U16(), name As String
        If nameLen = &HFFFF Then
            Dim id = r.U16()
            ' Only ids 10 and 13 get names here, so other well-known ids such as 11 (sp_prepare)
            ' or 12 (sp_execute) become "#11" or "#12", where SQL Server would run those
            ' procedures.
            name = If(id = 10, "sp_executesql", If(id = 13, "sp_prepexec", "#" & id))
        Else
            name = r.Chars(nameLen)
        End If
        r.U16() ' option flags
        Dim args As New List(Of Arg)
        ' Reading stops at a batch separator and Rpc is called once per message, so only the first
        ' call of a batched RPC message runs, while SQL Server runs each of them.
        While r.Pos < r.Data.Length AndAlso r.Data(r.Pos) <> &H80 AndAlso r.Data(r.Pos) <> &HFF
            Dim a As New Arg With {.Name = r.BVarChar()}
            a.Output = (r.U8() And 1) = 1
            a.Value = r.TypedValue(a.Decl)
            args.Add(a)
        End While
        Dim status = Engine.CallProcedure(name, args)
        Out.W.Write(CByte(&H79)) : Out.W.Write(status)
        Dim ordinal = 0
        For Each a In args
            If a.Output Then
                Dim c As New Column(a.Name, Functions.KindOf(a.Decl)) With {.Scale = Functions.ScaleOf(a.Decl)}
                Out.ReturnValue(ordinal, c, Functions.ForClient(a.Value, c.Kind))
            End If
            ordinal += 1
        Next
    End Sub

    Private Sub TransactionRequest(r As TdsReader)
        ' The begin request's isolation level and name are not read, nor a commit's or rollback's
        ' request to begin a new transaction, and any other request type does nothing and just
        ' gets a plain DONE.
        Select Case r.U16()
            Case 5 : Engine.Transaction("BEGIN")
            Case 7 : Engine.Transaction("COMMIT")
            Case 8 : Engine.Transaction("ROLLBACK")
            Case 9 : Engine.Transaction("SAVE", r.BVarChar())
        End Select
    End Sub
End Class

''' <summary>A parameter of a procedure call (RPC or EXEC).</summary>
Public Class Arg
    Public Name As String, Decl As String, Value As Object, Output As Boolean
    Public Target As String ' EXEC: the caller's variable that takes the output value
End Class
