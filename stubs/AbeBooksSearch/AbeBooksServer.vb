' Stand-in for the AbeBooks/ZVAB search service (stubs/AbeBooksSearch). An HTTP server on 127.0.0.1
' that answers the search as 106_GALRIVIK (clsAbeBooksAPI) sends it: the query names maxresults
' and the criteria keyword, title, author, pubname and isbn (others are not applied). Each word
' of a criterion must occur in its fields of a book handed to it (keyword: title, author,
' publisher, keywords; isbn: the whole number). The reply lists the books found, at most
' maxresults, as <Book> elements with the fields given. Point the AbeBooks access's URL (its
' setting) at Url.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class AbeBooksServer
    Implements IDisposable

    Private ReadOnly Listener As New HttpListener
    Private ReadOnly Buecher As New List(Of Dictionary(Of String, String))

    ''' <summary>The search address, http://127.0.0.1:port/search? on a free port.</summary>
    Public ReadOnly Property Url As String

    Public Sub New()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim basis = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Url = basis & "search?"
        Listener.Prefixes.Add(basis)
        Listener.Start()
        Dim t As New Thread(AddressOf Bedienen) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>Adds a book by its fields (bookId, title, author, publisherName, isbn13, totalListingPrice, vendorCurrency, ...).</summary>
    Public Sub AddBuch(Felder As Dictionary(Of String, String))
        SyncLock Buecher
            Buecher.Add(Felder)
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
            Dim kriterien As New List(Of (String, String))
            For Each teil In ctx.Request.Url.Query.TrimStart("?"c).Split("&"c)
                Dim kv = teil.Split({"="c}, 2)
                If kv.Length = 2 Then kriterien.Add((kv(0).ToLowerInvariant(), Uri.UnescapeDataString(kv(1).Replace("+", " "))))
            Next
            Dim hoechstens = CInt(Val(kriterien.FirstOrDefault(Function(k) k.Item1 = "maxresults").Item2))
            Dim treffer As List(Of Dictionary(Of String, String))
            SyncLock Buecher
                treffer = Buecher.Where(Function(b) kriterien.All(Function(k) Passt(b, k.Item1, k.Item2))).Take(hoechstens).ToList()
            End SyncLock
            Dim antwort As New XElement("searchResults", New XElement("resultCount", treffer.Count),
                treffer.Select(Function(b) New XElement("Book", b.Select(Function(f) New XElement(f.Key, f.Value)))))
            Dim bytes = Encoding.UTF7.GetBytes(antwort.ToString(SaveOptions.DisableFormatting))
            ctx.Response.ContentType = "text/xml"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Shared Function Passt(b As Dictionary(Of String, String), name As String, wert As String) As Boolean
        Dim felder As String()
        Select Case name
            Case "keyword" : felder = {"title", "author", "publisherName", "keywords"}
            Case "title" : felder = {"title"}
            Case "author" : felder = {"author"}
            Case "pubname" : felder = {"publisherName"}
            Case "isbn" : Return b.ContainsKey("isbn13") AndAlso b("isbn13").Replace("-", "") = wert.Replace("-", "").Trim()
            Case Else : Return True
        End Select
        Return wert.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).All(Function(w) felder.Any(Function(f) b.ContainsKey(f) AndAlso b(f).IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class
