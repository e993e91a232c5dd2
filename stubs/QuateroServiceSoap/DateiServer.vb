' Stand-in for a supplier's file server (stubs/QuateroServiceSoap) that 107's EvrovanService_Download
' fetches price and article files from over HTTP: the files a test puts in, each under its path,
' given only with the user name and password the server was made with (basic authentication); an
' unknown path answers 404. Url is on 127.0.0.1; the callers take the address from the file list.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class DateiServer
    Implements IDisposable

    Private ReadOnly Listener As New HttpListener With {.AuthenticationSchemes = AuthenticationSchemes.Basic}
    Private ReadOnly Dateien As New Dictionary(Of String, Byte())
    Private ReadOnly Benutzer, Passwort As String

    ''' <summary>The base address, http://127.0.0.1:port/.</summary>
    Public ReadOnly Property Url As String

    Public Sub New(Benutzer As String, Passwort As String)
        Me.Benutzer = Benutzer : Me.Passwort = Passwort
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Listener.Prefixes.Add(Url)
        Listener.Start()
        Call New Thread(AddressOf Bedienen) With {.IsBackground = True}.Start()
    End Sub

    Public Sub AddDatei(Pfad As String, Inhalt As Byte())
        SyncLock Dateien : Dateien(Pfad) = Inhalt : End SyncLock
    End Sub

    Private Sub Bedienen()
        While Listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = Listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Dim id = TryCast(ctx.User?.Identity, HttpListenerBasicIdentity)
            Dim inhalt As Byte() = Nothing
            SyncLock Dateien
                Dateien.TryGetValue(ctx.Request.Url.AbsolutePath.TrimStart("/"c), inhalt)
            End SyncLock
            If id Is Nothing OrElse id.Name <> Benutzer OrElse id.Password <> Passwort Then
                ctx.Response.StatusCode = 401
                ctx.Response.AddHeader("WWW-Authenticate", "Basic realm=""Dateien""")
            ElseIf inhalt Is Nothing Then
                ctx.Response.StatusCode = 404
            Else
                ctx.Response.ContentLength64 = inhalt.Length
                ctx.Response.OutputStream.Write(inhalt, 0, inhalt.Length)
            End If
            ctx.Response.Close()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class
