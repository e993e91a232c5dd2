' Stand-in for SQL Server (stubs/SqlServer): a TDS server on 127.0.0.1 that keeps each database in
' a SQLite file <data dir>/<database>.db. Commands (run with mono):
'   SqlServer.exe serve <port> <data dir>            serve until stopped
'   SqlServer.exe create <file.db> <schema.sql>...   a new database from T-SQL files (batches split by GO)
'   SqlServer.exe register <port> [database] [company] [section...]
'        writes ODBC_Connect (Server=127.0.0.1,<port>) into the program's registry settings
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Select Case If(args.Length > 0, args(0), "")
            Case "serve"
                Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
                listener.Start()
                Console.WriteLine("SqlServer stand-in on 127.0.0.1," & args(1) & ", databases in " & Path.GetFullPath(args(2)))
                Do
                    Dim client = listener.AcceptTcpClient()
                    client.NoDelay = True
                    Dim c As New TdsConnection(client, args(2))
                    Dim t As New Thread(AddressOf c.Run) With {.IsBackground = True}
                    t.Start()
                Loop
            Case "create"
                If File.Exists(args(1)) Then File.Delete(args(1))
                Using e As New Engine(args(1), True)
                    For Each f In args.Skip(2)
                        For Each batch In Regex.Split(File.ReadAllText(f), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                            If batch.Trim() = "" Then Continue For
                            Try
                                e.RunBatch(batch, Nothing, False)
                            Catch ex As TSqlError
                                Console.Error.WriteLine(f & ": " & ex.Message & vbLf & batch.Trim())
                                Return 1
                            End Try
                            e.Out.Buf.SetLength(0)
                        Next
                    Next
                End Using
                Return 0
            Case "register"
                Dim value = "Server=127.0.0.1," & args(1) & ";DATABASE=" & If(args.Length > 2, args(2), "evrovan") & ";UID=sa;PWD=sa"
                Dim sections = If(args.Length > 4, args.Skip(4).ToArray(), {"Pfade", "System"})
                For Each s In sections
                    SaveSetting(If(args.Length > 3, args(3), "Evrovan"), s, "ODBC_Connect", value)
                Next
                Console.WriteLine("ODBC_Connect = " & value)
                Return 0
        End Select
        Console.Error.WriteLine("usage: SqlServer.exe serve <port> <data dir> | create <file.db> <schema.sql>... | register <port> [database] [company] [section...]")
        Return 2
    End Function
End Module
