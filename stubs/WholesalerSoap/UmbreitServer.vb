' Stand-in for the Umbreit wholesaler's catalogue service (stubs/WholesalerSoap). An HTTP server on
' 127.0.0.1 that answers as the search of 106_GALRIVIK (clsUmbreitAPI) calls it: Login with the
' account (anmeldename, passwort) gives a session ID (or a text with ERROR); getpageex checks the
' account, the search fields Such_isbn, Such_stichwort, Such_autor and
' Such_verlag over the titles handed to it (other fields are not applied), and the page from
' offset with count records. The reply is UTF-7 text: a head line "count:<records in this
' page>|Suchergebnis: <hits>|", then one line per record of 100 "|"-separated fields, lines
' separated by CR. Point the Umbreit access's URL (its setting) at Url.
Imports System.Net
Imports System.Text

Public Class UmbreitServer
    Inherits LokalerHttpServer

    Private ReadOnly Benutzer, Passwort As String
    Private ReadOnly Titel As New List(Of String())

    ''' <summary>The service address, http://127.0.0.1:port/umbreit/ on a free port.</summary>
    Public ReadOnly Property Url As String

    Public Sub New(Benutzer As String, Passwort As String)
        MyBase.New("umbreit/")
        Me.Benutzer = Benutzer : Me.Passwort = Passwort
        Url = Basis & "umbreit/"
    End Sub

    ''' <summary>Adds a title by its fields (2 ISBN, 8 author, 9 title, 10 subtitle, 33 publisher, 67 EAN, ...).</summary>
    Public Sub AddTitel(Felder As IDictionary(Of Integer, String))
        Dim satz(99) As String
        For i = 0 To 99
            satz(i) = If(Felder.ContainsKey(i), Felder(i), "")
        Next
        SyncLock Titel
            Titel.Add(satz)
        End SyncLock
    End Sub

    Protected Overrides Sub Antworten(ctx As HttpListenerContext)
        Dim p As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each x In Parameter(ctx)
            p(x.Name) = x.Wert
        Next
        Dim antwort As String
        Dim angemeldet = Wert(p, "anmeldename") = Benutzer AndAlso Wert(p, "passwort") = Passwort
        If ctx.Request.Url.AbsolutePath.EndsWith("Login") Then
            antwort = If(angemeldet, Guid.NewGuid().ToString("N"), "ERROR: Anmeldung fehlgeschlagen")
        ElseIf Not ctx.Request.Url.AbsolutePath.EndsWith("getpageex") Then
            ctx.Response.StatusCode = 404
            antwort = ""
        ElseIf Not angemeldet Then
            antwort = "count:0|Suchergebnis: 0|ERROR: Anmeldung fehlgeschlagen"
        Else
            Dim treffer As List(Of String())
            SyncLock Titel
                treffer = Titel.Where(Function(t) Passt(t, p)).ToList()
            End SyncLock
            Dim von = CInt(Val(Wert(p, "offset")))
            Dim anzahl = CInt(Val(If(Wert(p, "count"), "10")))
            Dim seite = treffer.Skip(von).Take(anzahl).ToList()
            antwort = "count:" & seite.Count & "|Suchergebnis: " & treffer.Count & "|" &
                String.Concat(seite.Select(Function(t) vbCr & String.Join("|", t)))
        End If
        Senden(ctx, Encoding.UTF7.GetBytes(antwort), "text/plain")
    End Sub

    Private Shared Function Wert(p As Dictionary(Of String, String), name As String) As String
        Return If(p.ContainsKey(name), p(name), Nothing)
    End Function

    ''' <summary>Every given search field must match: the number's start, or each word within its fields.</summary>
    Private Shared Function Passt(t As String(), p As Dictionary(Of String, String)) As Boolean
        Dim isbn = Wert(p, "Such_isbn")
        If isbn IsNot Nothing AndAlso Not {t(2), t(67)}.Any(Function(n) n.Replace("-", "").StartsWith(isbn.Replace("-", ""))) Then Return False
        For Each feld In {("Such_stichwort", {8, 9, 10, 33}), ("Such_autor", {8}), ("Such_verlag", {33})}
            Dim w = Wert(p, feld.Item1)
            If w Is Nothing Then Continue For
            For Each wort In w.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                If Not feld.Item2.Any(Function(i) t(i).IndexOf(wort, StringComparison.OrdinalIgnoreCase) >= 0) Then Return False
            Next
        Next
        Return True
    End Function
End Class
