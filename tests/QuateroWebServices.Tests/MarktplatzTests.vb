' Runs the marketplace client against a MarktServer on its own SoapHost, through the full life of
' an offer and of a wanted request. Server number 2 has no address of its own, so the constructor
' writes the host's dorderel.asmx URL into the client assembly's settings. Client creates one
' client per customer number, so different numbers act as seller and buyer; the checks show that
' only the owner may delete. AddAngebot and AddGesuch write the server's GUIDs back into the list
' passed to them, which is where the facts read them. Dispose shuts the host.
Imports BelleTra.WebService
Imports BelleTra.WebService.SOAP
Imports QuateroServiceSoap
Imports Xunit

Public Class MarktplatzTests
    Implements IDisposable

    ''' <summary>
    ''' Each fact gets a new host, because xUnit creates a new instance for each one.
    ''' </summary>
    Private ReadOnly Markt As New SoapHost()

    Public Sub New()
        ' Only creating the server matters: it registers itself on Markt.
        Dim dummy As New MarktServer(Markt)
        ' Server number 2 has no address of its own: the proxy keeps the setting's.
        Dim settings = GetType(WebService).Assembly.GetType("BelleTra.WebService.My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings("_dorderelDLL_WebService__x0034_bitWebservice") = Markt.Url & "dorderel.asmx"
    End Sub

    Private Shared Function Client(kdNr As Integer) As WebService
        Return New WebService(CType(2, WebService.ServerNrEnum), WebService.KundenGruppe.Galrivik, kdNr)
    End Function

    Private Shared Function Angebot(isbn As String, titel As String, menge As Decimal) As List(Of AddAngebotsStruct)
        Return New List(Of AddAngebotsStruct) From {New AddAngebotsStruct With {
            .Artikel = New ArtikelStruct With {.ISBN = isbn, .Titel = titel, .Autor = "Fontane"},
            .Angebot = New AngebotsStruct With {.Menge = menge, .Preis = 12.5D, .Lieferzeit = "2 Tage"}}}
    End Function

    <Fact>
    Public Sub AngebotEinstellenSuchenKaufenLoeschen()
        Assert.Equal(0, Client(10).AddAnbieter(New AnbieterStruct With {.Name1 = "Antiquariat Nord", .Ort = "Kiel"}).Code)
        Dim liste = Angebot("9783150000", "Effi Briest", 2)
        Client(10).AddAngebot(liste)
        Dim guid = liste(0).Angebot.AngebotsGUID
        Assert.False(String.IsNullOrEmpty(guid))
        Client(11).AddAngebot(Angebot("9783150001", "Der Stechlin", 1))

        ' Both criteria must match: lower-case "effi" finds "Effi Briest" from the provider in
        ' Kiel, and the Stechlin offer of customer 11 is not among the results.
        Dim gefunden = Client(20).AngebotsSuche(New List(Of AngebotsSuchItemStruct) From {
            New AngebotsSuchItemStruct With {.SuchTyp = AngebotsSuchEnum.Titel, .SuchString = "effi"},
            New AngebotsSuchItemStruct With {.SuchTyp = AngebotsSuchEnum.Ort, .SuchString = "Kiel"}})
        Dim treffer = gefunden.Item.Single()
        Assert.Equal({guid, "9783150000", "Antiquariat Nord"}, {treffer.Angebot.AngebotsGUID, treffer.Artikel.ISBN, treffer.Anbieter.Name1})
        Assert.Equal(12.5D, treffer.Angebot.Preis)

        ' Buying both copies succeeds; one more fails, and the offer stays with Menge 0.
        Assert.Equal(0, Client(20).Kaufe(guid, 2).Code)
        Assert.NotEqual(0, Client(20).Kaufe(guid, 1).Code)
        Assert.Equal(0D, Client(10).EigeneAngebote().Item.Single().Angebot.Menge)

        ' Customer 20 does not own the offer and gets an error; owner 10 succeeds, and the list is
        ' empty afterwards.
        Assert.NotEqual(0, Client(20).LoescheAngebot(New List(Of String) From {guid}).Code)
        Assert.Equal(0, Client(10).LoescheAngebot(New List(Of String) From {guid}).Code)
        Assert.Empty(Client(10).EigeneAngebote().Item)
    End Sub

    <Fact>
    Public Sub GesuchEinstellenSuchenVerkaufenLoeschen()
        Dim liste = New List(Of GesuchsStruct) From {New GesuchsStruct With {.ISBN = "9783150002", .Titel = "Irrungen, Wirrungen", .Menge = 3, .MaxPreis = 8D}}
        Client(30).AddGesuch(liste)
        Dim guid = liste(0).GesuchssGUID
        ' The service fills in KdNummer from the client's customer number, 30.
        Assert.Equal(30, liste(0).KdNummer)

        Dim treffer = Client(40).GesuchsSuche(New List(Of GesuchsSuchItemStruct) From {
            New GesuchsSuchItemStruct With {.SuchTyp = GesuchsSuchEnum.ISBN, .SuchString = "9783150002"}}).Item.Single()
        Assert.Equal(guid, treffer.Gesuch.GesuchssGUID)

        ' Selling 1 of the 3 wanted copies leaves 2 in the request.
        Assert.Equal(0, Client(40).Verkaufe(guid, 1).Code)
        Assert.Equal(2D, Client(30).EigeneGesuche().Item.Single().Gesuch.Menge)
        Assert.Equal(0, Client(30).LoescheGesuch(New List(Of String) From {guid}).Code)
        Assert.Empty(Client(30).EigeneGesuche().Item)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Markt.Dispose()
    End Sub
End Class
