' The HTTP part of the book-trade service stand-ins (KnvServer, UmbreitServer, AbeBooksServer,
' BuchfreundServer, KatalogServer): a listener on 127.0.0.1 on a free port that hands each request,
' one after the other on a thread of its own, to Antworten.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public MustInherit Class LokalerHttpServer
    Implements IDisposable

    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Listener As New HttpListener

    ''' <summary>http://127.0.0.1:port/ on a free port; the server answers below Basis &amp; Pfad.</summary>
    Protected ReadOnly Basis As String

    Protected Sub New(Pfad As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Basis = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Listener.Prefixes.Add(Basis & Pfad)
        Listener.Start()
        Dim t As New Thread(AddressOf Bedienen) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>Answers one request, through Senden or SoapAntworten.</summary>
    Protected MustOverride Sub Antworten(ctx As HttpListenerContext)

    Private Sub Bedienen()
        While Listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = Listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Antworten(ctx)
        End While
    End Sub

    ''' <summary>The query's parameters: names in lower case, values unescaped ("+" a blank).</summary>
    Protected Shared Function Parameter(ctx As HttpListenerContext) As List(Of (Name As String, Wert As String))
        Dim liste As New List(Of (Name As String, Wert As String))
        For Each teil In ctx.Request.Url.Query.TrimStart("?"c).Split("&"c)
            Dim kv = teil.Split({"="c}, 2)
            If kv(0) <> "" Then liste.Add((kv(0).ToLowerInvariant(), Uri.UnescapeDataString(If(kv.Length > 1, kv(1), "").Replace("+", " "))))
        Next
        Return liste
    End Function

    ''' <summary>Sends the answer and ends the request.</summary>
    Protected Shared Sub Senden(ctx As HttpListenerContext, bytes As Byte(), ContentType As String)
        ctx.Response.ContentType = ContentType
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    ''' <summary>
    ''' A SOAP 1.1 answer: its body is what Lesen makes of the request's element named Aufruf (by its
    ''' local name); an error becomes a SOAP fault with status 500.
    ''' </summary>
    Protected Shared Sub SoapAntworten(ctx As HttpListenerContext, Aufruf As String, Lesen As Func(Of XElement, XElement))
        Dim body As XElement
        Try
            body = Lesen(XDocument.Load(ctx.Request.InputStream).Descendants().First(Function(e) e.Name.LocalName = Aufruf))
        Catch ex As Exception
            body = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", ex.Message))
            ctx.Response.StatusCode = 500
        End Try
        Senden(ctx, Encoding.UTF8.GetBytes(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", body)).ToString(SaveOptions.DisableFormatting)), "text/xml; charset=utf-8")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class
