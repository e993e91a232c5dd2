Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Quatero.Basis

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Creates a database from database/Quatero.sql, starts the SQL Server stand-in on a free local
''' port, registers it as the program's ODBC_Connect setting, and starts the program as a module's
''' own exe does (ProgInit with /firma and /softwarehaus); stops the stand-in at the end.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Private ReadOnly Server As Process
    Private ReadOnly DataDir As String = Path.Combine(Path.GetTempPath(), "QuateroBasisTests" & Process.GetCurrentProcess().Id)

    Public Sub New()
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(root, "database", "Quatero.sql")) : root = Path.GetDirectoryName(root.TrimEnd("/"c)) : End While
        Dim exe = Path.Combine(root, "bin", "SqlServer", "SqlServer.exe")
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Directory.CreateDirectory(DataDir)
        Run(exe, "create """ & Path.Combine(DataDir, "evrovan.db") & """ """ & Path.Combine(root, "database", "Quatero.sql") & """")
        Run(exe, "register " & port & " evrovan QuateroBasisTest Pfade")
        Server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ serve " & port & " """ & DataDir & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Server.StandardOutput.ReadLine() ' the stand-in says so once it listens

        Call New ProgInit({"QuateroBasis.exe", "/firma=QuateroBasisTest", "/softwarehaus=1"}).Init()
    End Sub

    Private Shared Sub Run(exe As String, args As String)
        Using p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("SqlServer.exe " & args & " failed")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
        Directory.Delete(DataDir, True)
    End Sub
End Class
