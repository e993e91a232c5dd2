' Stand-in for the OAuftrag web service (stubs/QuateroWebserviceClient): a JSON server on 127.0.0.1
' that answers the calls of OAuftragClient. It knows one login and the accounts (devices) handed to
' it, keeps every master-data part it receives, and frees an account on reset. Point the local
' setting OAuftrag_Url at Url.
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Json
Imports System.Threading
Imports Quatero.WebserviceClient.OAuftrag.Models

Namespace OAuftrag

    Public Class OAuftragServer
        Implements IDisposable

        Private ReadOnly Listener As New HttpListener
        Private ReadOnly Benutzer, Passwort As String

        Public ReadOnly Property Url As String
        ''' <summary>The accounts the service knows; a reset removes one.</summary>
        Public ReadOnly Property Devices As New List(Of Device)
        ''' <summary>The parts received, with whether each closed its upload.</summary>
        Public ReadOnly Property Uploads As New List(Of KeyValuePair(Of StammElement, Boolean))

        Public Sub New(Benutzer As String, Passwort As String)
            Me.Benutzer = Benutzer : Me.Passwort = Passwort
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/oauftrag/"
            probe.Stop()
            Listener.Prefixes.Add(Url)
            Listener.Start()
            Call New Thread(AddressOf Bedienen) With {.IsBackground = True}.Start()
        End Sub

        Private Sub Bedienen()
            While Listener.IsListening
                Dim ctx As HttpListenerContext
                Try
                    ctx = Listener.GetContext()
                Catch ex As Exception
                    Exit While
                End Try
                Dim antwort As Object
                Try
                    antwort = Beantworten(ctx.Request)
                Catch ex As Exception
                    antwort = New BaseResult With {.ok = False, .message = ex.Message}
                End Try
                ctx.Response.ContentType = "application/json"
                Call New DataContractJsonSerializer(antwort.GetType).WriteObject(ctx.Response.OutputStream, antwort)
                ctx.Response.Close()
            End While
        End Sub

        Private Function Beantworten(req As HttpListenerRequest) As Object
            Dim pfad = req.Url.AbsolutePath.Substring(New Uri(Url).AbsolutePath.Length)
            If pfad = "login" Then
                Dim u = Lesen(Of AuthUser)(req)
                Return Ergebnis(u.UserName = Benutzer AndAlso u.Password = Passwort, "Anmeldung abgelehnt")
            End If
            Dim auth = req.Headers("Authorization")
            If auth Is Nothing OrElse Text.Encoding.UTF8.GetString(Convert.FromBase64String(auth.Substring(6))) <> Benutzer & ":" & Passwort Then
                Return Ergebnis(False, "Nicht angemeldet")
            End If
            SyncLock Me
                Select Case pfad
                    Case "stammdaten"
                        Uploads.Add(New KeyValuePair(Of StammElement, Boolean)(Lesen(Of StammElement)(req), req.QueryString("complete") = "true"))
                        Return Ergebnis(True, Nothing)
                    Case "devices"
                        Return New ArrayResult(Of Device) With {.ok = True, .values = New List(Of Device)(Devices)}
                    Case "devices/reset"
                        Dim d = Lesen(Of Device)(req)
                        Return Ergebnis(Devices.RemoveAll(Function(x) x.Benutzer = d.Benutzer) > 0, "Konto unbekannt")
                End Select
            End SyncLock
            Return Ergebnis(False, "Unbekannter Aufruf " & pfad)
        End Function

        Private Shared Function Lesen(Of T)(req As HttpListenerRequest) As T
            Return CType(New DataContractJsonSerializer(GetType(T)).ReadObject(req.InputStream), T)
        End Function

        Private Shared Function Ergebnis(ok As Boolean, Fehler As String) As BaseResult
            Return New BaseResult With {.ok = ok, .message = If(ok, Nothing, Fehler)}
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Listener.Close()
        End Sub
    End Class

End Namespace
