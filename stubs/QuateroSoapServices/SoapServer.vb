' Stand-ins for the maker's SOAP services (stubs/QuateroSoapServices), the base of each: a SOAP 1.1
' server on 127.0.0.1 on a free port that hands the body element of each request to Antworten and
' sends back what it returns, wrapped in an envelope. Point the service's local setting at Url.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public MustInherit Class SoapServer
    Implements IDisposable

    Protected Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Listener As New HttpListener

    ''' <summary>The endpoint address, http://127.0.0.1:port/name/.</summary>
    Public ReadOnly Property Url As String

    Protected Sub New(Name As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/" & Name & "/"
        probe.Stop()
        Listener.Prefixes.Add(Url)
        Listener.Start()
        Call New Thread(AddressOf Bedienen) With {.IsBackground = True}.Start()
    End Sub

    ''' <summary>The answer's body element to the request's body element.</summary>
    Protected MustOverride Function Antworten(Anfrage As XElement) As XElement

    ''' <summary>The text of the first element below e with that local name, or "".</summary>
    Protected Shared Function Wert(e As XElement, Name As String) As String
        Return If(e.Descendants().FirstOrDefault(Function(x) x.Name.LocalName = Name)?.Value, "")
    End Function

    Private Sub Bedienen()
        While Listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = Listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Dim antwort As XElement
            Try
                Dim req = XDocument.Load(ctx.Request.InputStream)
                SyncLock Me
                    antwort = Antworten(req.Root.Element(Soap + "Body").Elements().First())
                End SyncLock
            Catch ex As Exception
                antwort = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
                ctx.Response.StatusCode = 500
            End Try
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            Dim doc As New XDocument(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), New XElement(Soap + "Body", antwort)))
            doc.Save(ctx.Response.OutputStream)
            ctx.Response.Close()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class
