' Stand-in for the Buchfreund marketplace's search service (stubs/BuchfreundSearch). An HTTP server
' on 127.0.0.1 that answers the search as 106_GALRIVIK (clsBuchfreundAPI) sends it: the criteria
' stichwort, titel, autor, verlag and isbn (others are not applied); each word of a criterion must
' occur in its fields of an offer handed to it. The reply is ISO-8859-1 text, lines separated by
' LF: two head lines, then one line per offer of 21 "~"-separated fields (0 ISBN or EAN, 1 author,
' 2 title, 3 subtitle, 4 keyword, 5 publisher, 6 year, 9 price, 10 currency, 14 seller, ...) and a
' closing empty line, or "Keinen Datensatz gefunden" in the third line. Point the Buchfreund
' access's URL (its setting) at Url.
Imports System.Net
Imports System.Text

Public Class BuchfreundServer
    Inherits WholesalerSoap.LokalerHttpServer

    Private ReadOnly Angebote As New List(Of String())

    ''' <summary>The search address, http://127.0.0.1:port/suche? on a free port.</summary>
    Public ReadOnly Property Url As String

    Public Sub New()
        MyBase.New("")
        Url = Basis & "suche?"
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

    Protected Overrides Sub Antworten(ctx As HttpListenerContext)
        Dim kriterien = Parameter(ctx)
        Dim treffer As List(Of String())
        SyncLock Angebote
            treffer = Angebote.Where(Function(a) kriterien.All(Function(k) Passt(a, k.Item1, k.Item2))).ToList()
        End SyncLock
        Dim antwort = "Buchfreund" & vbLf & treffer.Count & " Treffer" & vbLf &
            If(treffer.Count = 0, "Keinen Datensatz gefunden" & vbLf, String.Concat(treffer.Select(Function(a) String.Join("~", a) & vbLf)))
        Senden(ctx, Encoding.GetEncoding("iso-8859-1").GetBytes(antwort), "text/plain; charset=iso-8859-1")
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
End Class
