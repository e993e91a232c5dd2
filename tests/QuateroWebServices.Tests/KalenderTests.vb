' Runs the calendar SOAP client against a KalenderServer on the shared local host, set up for
' customer 4711 and token "token-1". Each fact writes, reads or deletes appointments built by
' Termin, and checks both the client's result codes (0 for success) and what the server recorded,
' seen through TermineVon. Each fact uses its own calendar ID, kal-a to kal-d, and builds a fresh
' client for every call.
Imports QuateRo.WebService.Kalender
Imports QuateRo.WebService.Kalender.KalenderSOAP
Imports QuateroServiceSoap
Imports Xunit

Public Class KalenderTests
    Private Const ServerNr = 1, KdNr = 4711
    ''' <summary>
    ''' Being an instance field, a new server is set up for every fact.
    ''' </summary>
    Private ReadOnly Server As New KalenderServer(Host, KdNr, "token-1")

    Private Function Client(Optional token As String = "token-1") As KalenderClass
        Return New KalenderClass(2.5, ServerNr, KdNr, token, Sub(t) Exit Sub)
    End Function

    Private Shared Function Termin(kal As String, key As String) As TerminStruct
        Return New TerminStruct With {.KalenderID = kal, .Key = key, .Name = "Kundendienst " & key, .Ort = "Kassel",
            .Start = #3/4/2024 9:00:00 AM#, .Ende = #3/4/2024 10:30:00 AM#}
    End Function

    <Fact>
    Public Sub ServerzeitUndKalenderliste()
        Server.AddKalender("kal-a", "Monteure", "Team A")
        Assert.InRange(Client().GetServerDateTime().ServerDateTime, Now.AddMinutes(-1), Now.AddMinutes(1))
        Dim liste = Client().KalenderListe()
        Assert.Equal(0, liste.Response.Code)
        Assert.Equal({"kal-a|Monteure|Team A"}, liste.Item.Select(Function(k) k.KalenderID & "|" & k.Name & "|" & k.Beschreibung))
    End Sub

    <Fact>
    Public Sub TerminEintragenUndLesen()
        ' The lower bound lies just before the write and Now plus one minute lies after it; with a
        ' start in 2024, the result depends on when the entry was stored, not on the appointment's
        ' start.
        Dim vorher = Now.AddSeconds(-1)
        Assert.Equal(0, Client().StapelEintragen(New List(Of TerminStruct) From {Termin("kal-b", "K1")}).Code)
        Assert.Equal("Kundendienst K1", Server.TermineVon("kal-b").Single().Wert("Name"))

        Dim gelesen As New List(Of TerminStruct)
        Assert.Equal(0, Client().TermineLesen("kal-b", vorher, gelesen).Code)
        Dim t = gelesen.Single()
        Assert.Equal({"K1", "Kassel"}, {t.Key, t.Ort})
        Assert.Equal(#3/4/2024 10:30:00 AM#, t.Ende)
        Client().TermineLesen("kal-b", Now.AddMinutes(1), gelesen)
        Assert.Empty(gelesen)
    End Sub

    <Fact>
    Public Sub TerminLoeschen()
        Client().StapelEintragen(New List(Of TerminStruct) From {Termin("kal-c", "K2")})
        ' The EventID is assigned by the server and taken from its record for the delete.
        Dim id = Server.TermineVon("kal-c").Single().Wert("EventID")
        Dim loesch = New List(Of TerminLöschStruct) From {New TerminLöschStruct With {.KalenderID = "kal-c", .EventID = id}}
        Assert.Equal(0, Client().Stapellöschen(loesch).Code)
        ' Deletion marks the entry as "geloescht" and keeps it, so Single still finds exactly one.
        Assert.Equal("true", Server.TermineVon("kal-c").Single().Wert("geloescht"))
        loesch(0).EventID = "unbekannt"
        Assert.NotEqual(0, Client().Stapellöschen(loesch).Code)
    End Sub

    <Fact>
    Public Sub AbgelaufeneAutorisierungGibt10001()
        ' "alt" differs from the server's token, which gives 10001, and nothing is stored.
        Assert.Equal(10001, Client("alt").StapelEintragen(New List(Of TerminStruct) From {Termin("kal-d", "K3")}).Code)
        Assert.Empty(Server.TermineVon("kal-d"))
    End Sub

    <Fact>
    Public Sub KalenderLizenzWirdNichtErteilt()
        Dim r = Client().GetAnzahlKalender()
        Assert.Equal(0, r.Response.Code)
        Assert.Equal(0, r.Anz)
    End Sub

    <Fact>
    Public Sub MapsRegistrierungWirdVerweigert()
        ' Creating the MapsServer on Host makes it answer; registration for 25 must come back as
        ' not registered.
        Dim maps As New MapsServer(Host)
        Assert.False(New MapsClass(2.5, ServerNr, KdNr).CheckMapsRegistrierung(25).Registriert)
    End Sub
End Class
