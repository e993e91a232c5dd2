' Stand-in for the Buchfreund marketplace's search service (stubs/BuchfreundSearch). An HTTP server
' on 127.0.0.1 that answers the search as 106_GALRIVIK (clsBuchfreundAPI) sends it: the criteria
' stichwort, titel, autor, verlag and isbn (others are not applied); each word of a criterion must
' occur in its fields of an offer handed to it. The reply is ISO-8859-1 text, lines separated by
' LF: two head lines, then one line per offer of 21 "~"-separated fields (0 ISBN or EAN, 1 author,
' 2 title, 3 subtitle, 4 keyword, 5 publisher, 6 year, 9 price, 10 currency, 14 seller, ...) and a
' closing empty line, or "Keinen Datensatz gefunden" in the third line. Point the Buchfreund
' access's URL (its setting) at Url.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class BuchfreundServer
    Implements IDisposable

    Private ReadOnly Listener As New HttpListener
    Private ReadOnly Angebote As New List(Of String())

    ''' <summary>The search address, http://127.0.0.1:port/suche? on a free port.</summary>
    Public ReadOnly Property Url As String

    Public Sub New()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim basis = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Url = basis & "suche?"
        Listener.Prefixes.Add(basis)
        Listener.Start()
        Dim t As New Thread(AddressOf Bedienen) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>Adds an offer by its fields (see the top of the file).</summary>
    Public Sub AddAngebot(Felder As IDictionary(Of Integer, String))
        Dim satz(20) As String
        For i = 0 To 20
            satz(i) = If(Felder.ContainsKey(i), Felder(i), "")
        Next
        SyncLock Angebote
            Angebote.Add(satz)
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
            Dim treffer As List(Of String())
            SyncLock Angebote
                treffer = Angebote.Where(Function(a) kriterien.All(Function(k) Passt(a, k.Item1, k.Item2))).ToList()
            End SyncLock
            Dim antwort = "Buchfreund" & vbLf & treffer.Count & " Treffer" & vbLf &
                If(treffer.Count = 0, "Keinen Datensatz gefunden" & vbLf, String.Concat(treffer.Select(Function(a) String.Join("~", a) & vbLf)))
            Dim bytes = Encoding.GetEncoding("iso-8859-1").GetBytes(antwort)
            ctx.Response.ContentType = "text/plain; charset=iso-8859-1"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Shared Function Passt(a As String(), name As String, wert As String) As Boolean
        Dim felder As Integer()
        Select Case name
            Case "stichwort" : felder = {1, 2, 3, 4, 5}
            Case "titel" : felder = {2, 3}
            Case "autor" : felder = {1}
            Case "verlag" : felder = {5}
            Case "isbn" : Return a(0).Replace("-", "") = wert.Replace("-", "").Trim()
            Case Else : Return True
        End Select
        Return wert.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).All(Function(w) felder.Any(Function(i) a(i).IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class
