' Calls clsKNVAPI directly against the local wholesaler server and checks three things: the
' article it builds, the empty answers for a wrong login or unknown ISBN, and that an invalid ISBN
' is never sent. xUnit builds the class anew for each test, so each test gets its own server,
' setting and call count, and Dispose stops the server.
Imports System.Globalization
Imports System.Threading
Imports LiBraSBiblio
Imports WholesalerSoap
Imports Xunit

''' <summary>
''' The online search at the wholesaler KNV (clsKNVAPI, as SEARCH_ISBN and the article screens use
''' it) against the SOAP stand-in, which the setting LiBraSBiblio_KNVWebService points at.
''' </summary>
Public Class KnvSucheTests
    Implements IDisposable

    Private ReadOnly Server As New KnvServer("buchladen", "geheim", "10815")

    Public Sub New()
        ' The title data come with German decimal commas turned from points, as on the shop's PCs.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim settings = GetType(clsKNVAPI).Assembly.GetType("LiBraSBiblio.My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings("LiBraSBiblio_KNVWebService") = Server.Url
        Server.AddTitel("9783161484100", "316148410X",
            "<Titel ID=""08"">Der Process</Titel><EAN ID=""95"">9783161484100</EAN><Verlag ID=""17"">MOHR SIEBECK</Verlag>" &
            "<Einband ID=""20"">Gebunden</Einband><PreisEurD ID=""A6"">24.90</PreisEurD><Mwstknz ID=""33"">2</Mwstknz>")
    End Sub

    Private Function Knv(Passwort As String) As clsKNVAPI
        ' Only the password varies between tests; the login and number match the server's.
        Return New clsKNVAPI With {.WebLogin = "buchladen", .WebPwd = Passwort, .Verkehrsnummer = "10815"}
    End Function

    <Fact>
    Public Sub IsbnSucheLiefertDieArtikeldatenDesGrossisten()
        ' Asked with a hyphenated ISBN-10, the API finds the title registered under its EAN.
        Dim art = Knv("geheim").getArtikelViaResult("3-16-148410-X")
        Assert.NotNull(art)
        Assert.Equal("Der Process", art.Titel)
        Assert.Equal("9783161484100", art.EAN.Value)
        ' The publisher arrives in capitals and comes back in mixed case.
        Assert.Equal("Mohr Siebeck", art.Verlag)
        Assert.Equal("Gebunden", art.Einband)
        ' 24.90 is read as 24.9 under the German culture set in the constructor.
        Assert.Equal(24.9, art.VK, 2)
    End Sub

    <Fact>
    Public Sub FalscheZugangsdatenOderUnbekannteIsbnGebenKeinenArtikel()
        ' A wrong password gives Nothing rather than an exception, and so does an unknown ISBN
        ' with the right login.
        Assert.Null(Knv("falsch").getArtikelViaResult("9783161484100"))
        Dim api = Knv("geheim")
        Assert.Null(api.getArtikelViaResult("9780000000002"))
        Assert.Equal("", api.getVerlagsname("9780000000002", ""))
        Assert.Equal("Mohr Siebeck", api.getVerlagsname("9783161484100", ""))
    End Sub

    <Fact>
    Public Sub UngueltigeIsbnFragtDenGrossistenNichtAn()
        ' The correct last digit here is X, so SearchISBN fails. The server's call count stays 0,
        ' which shows the check digit is tested before any request is made.
        Assert.False(Knv("geheim").SearchISBN("3-16-148410-1"))
        Assert.Equal(0, Server.Aufrufe)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub
End Class
