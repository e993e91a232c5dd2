' Stand-in host for the vendor's SOAP 1.1 web services (stubs/QuateroServiceSoap): an HttpListener on
' this machine that hands each request's operation element to the service registered under the
' .asmx name of the address, and wraps what the service answers in a SOAP envelope. A service that
' throws answers with a SOAP fault. The services answer from what the callers send and what a test
' puts in.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class SoapHost
    Implements IDisposable

    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Listener As New HttpListener
    Private ReadOnly Dienste As New Dictionary(Of String, Func(Of XElement, XElement))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>The base address the services hang under (ending in /).</summary>
    Public ReadOnly Property Url As String

    ''' <summary>Listens on Prefix, e.g. http://localhost:8080/SHKConnect/ (the code's own server on this machine).</summary>
    Public Sub New(Prefix As String)
        Url = Prefix
        Listener.Prefixes.Add(Prefix)
        Listener.Start()
        Dim t As New Thread(AddressOf Bedienen) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>Listens on a free port of 127.0.0.1.</summary>
    Public Sub New()
        Me.New("http://127.0.0.1:" & FreierPort() & "/")
    End Sub

    Private Shared Function FreierPort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreierPort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>Answers the operations sent to Url &amp; AsmxName with Dienst.</summary>
    Public Sub Register(AsmxName As String, Dienst As Func(Of XElement, XElement))
        SyncLock Dienste
            Dienste(AsmxName) = Dienst
        End SyncLock
    End Sub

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
                Dim name = ctx.Request.Url.Segments.Last()
                Dim dienst As Func(Of XElement, XElement) = Nothing
                SyncLock Dienste
                    If Not Dienste.TryGetValue(name, dienst) Then Throw New InvalidOperationException("Kein Dienst " & name)
                End SyncLock
                Dim req = XDocument.Load(ctx.Request.InputStream)
                antwort = dienst(req.Root.Kind("Body").Elements().First())
            Catch ex As Exception
                antwort = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
                ctx.Response.StatusCode = 500
            End Try
            Dim bytes = Encoding.UTF8.GetBytes(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", antwort)).ToString(SaveOptions.DisableFormatting))
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class

''' <summary>
''' What the services share: reading the caller's elements by local name, and writing an answer
''' in the namespaces the caller used (the operation's for the wrapper, the types' for the fields).
''' </summary>
Public Module SoapXml
    <Runtime.CompilerServices.Extension>
    Function Kind(e As XElement, name As String) As XElement
        Return e?.Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
    End Function

    <Runtime.CompilerServices.Extension>
    Function Wert(e As XElement, name As String) As String
        Return e.Kind(name)?.Value
    End Function

    ''' <summary>The namespace of the data types: that of the fields of the caller's first structure.</summary>
    Function TypNs(op As XElement) As XNamespace
        Dim feld = op.Elements().SelectMany(Function(p) p.Elements()).FirstOrDefault()
        Return If(feld Is Nothing, op.Name.Namespace, feld.Name.Namespace)
    End Function

    ''' <summary>&lt;OpResponse&gt;&lt;OpResult&gt;fields&lt;/OpResult&gt;&lt;/OpResponse&gt;, extra elements after the result.</summary>
    Function Antwort(op As XElement, ergebnis As Object, ParamArray weitere() As XElement) As XElement
        Dim ns = op.Name.Namespace
        Return New XElement(ns + (op.Name.LocalName & "Response"), New XElement(ns + (op.Name.LocalName & "Result"), ergebnis), weitere)
    End Function

    Function Datum(d As Date) As String
        Return Xml.XmlConvert.ToString(d, Xml.XmlDateTimeSerializationMode.RoundtripKind)
    End Function
End Module
