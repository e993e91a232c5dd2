' Stand-in for the AbeBooks/ZVAB search service (stubs/AbeBooksSearch). An HTTP server on 127.0.0.1
' that answers the search as 106_GALRIVIK (clsAbeBooksAPI) sends it: the query names maxresults
' and the criteria keyword, title, author, pubname and isbn (others are not applied). Each word
' of a criterion must occur in its fields of a book handed to it (keyword: title, author,
' publisher, keywords; isbn: the whole number). The reply lists the books found, at most
' maxresults, as <Book> elements with the fields given. Point the AbeBooks access's URL (its
' setting) at Url.
Imports System.Net
Imports System.Text

Public Class AbeBooksServer
    Inherits WholesalerSoap.LokalerHttpServer

    Private ReadOnly Buecher As New List(Of Dictionary(Of String, String))

    ''' <summary>The search address, http://127.0.0.1:port/search? on a free port.</summary>
    Public ReadOnly Property Url As String

    Public Sub New()
        MyBase.New("")
        Url = Basis & "search?"
    End Sub

    ''' <summary>Adds a book by its fields (bookId, title, author, publisherName, isbn13, totalListingPrice, vendorCurrency, ...).</summary>
    Public Sub AddBuch(Felder As Dictionary(Of String, String))
        SyncLock Buecher
            Buecher.Add(Felder)
        End SyncLock
    End Sub

    Protected Overrides Sub Antworten(ctx As HttpListenerContext)
        Dim kriterien = Parameter(ctx)
        Dim hoechstens = CInt(Val(kriterien.FirstOrDefault(Function(k) k.Item1 = "maxresults").Item2))
        Dim treffer As List(Of Dictionary(Of String, String))
        SyncLock Buecher
            treffer = Buecher.Where(Function(b) kriterien.All(Function(k) Passt(b, k.Item1, k.Item2))).Take(hoechstens).ToList()
        End SyncLock
        Dim antwort As New XElement("searchResults", New XElement("resultCount", treffer.Count),
            treffer.Select(Function(b) New XElement("Book", b.Select(Function(f) New XElement(f.Key, f.Value)))))
        Senden(ctx, Encoding.UTF7.GetBytes(antwort.ToString(SaveOptions.DisableFormatting)), "text/xml")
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
End Class
