' Tests articles and customer reservations through the article part's classes: numbering, ISBN
' search, deletion that is refused when stock was booked, and the flow of a reservation from
' ordered through assigned into stock. NeuerArtikel creates and saves a book with a fixed price of
' 12.5. The reservation test inserts its header and detail rows directly, then drives them through
' Reservierung.
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Articles and customer reservations in the LiBraS database, through the article part's own classes.</summary>
Public Class ArtikelTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
    End Sub

    Private Shared Function NeuerArtikel(ISBN As String) As ArtikelBase
        Dim art As New ArtikelBase
        Assert.True(art.AnlegenLeerSatz())
        art.Bezeichnung = "Testbuch " & ISBN
        art.Matchcode = "TESTBUCH"
        art.ISBN = ISBN
        art.VK = 12.5
        Assert.True(art.Speichern())
        Return art
    End Function

    <Fact>
    Public Sub Artikel_Angelegt_WirdGefundenUndGelöscht()
        Dim art = NeuerArtikel("978-3-16-148410-0")
        ' The article number is purely numeric, and consecutive articles count up by one.
        Assert.Matches("^\d+$", art.Artikelnummer)
        Dim zweiter = NeuerArtikel("978-3-86680-192-9")
        Assert.Equal(CInt(art.Artikelnummer) + 1, CInt(zweiter.Artikelnummer))

        ' Found by the ISBN without dashes.
        Dim gefunden = ArtikelBase.Suchen("9783161484100", EingrenzungSuche.Keine, False)
        Assert.Equal(art.ArtikelIdent, gefunden.ArtikelIdent)
        Assert.Equal("Testbuch 978-3-16-148410-0", gefunden.Bezeichnung)
        Assert.Equal(12.5, gefunden.VK)

        ' Löschen returns a result whose Gelöscht tells whether the article is gone; the deleted
        ' one is then not found.
        Assert.True(gefunden.Löschen(False).Gelöscht)
        Assert.Null(ArtikelBase.Suchen("9783161484100", EingrenzungSuche.Keine, False))
        ' Deleting one article leaves the other findable.
        Assert.Equal(zweiter.ArtikelIdent, ArtikelBase.Suchen(zweiter.Artikelnummer, EingrenzungSuche.Keine, False).ArtikelIdent)
    End Sub

    <Fact>
    Public Sub Artikel_MitBestandsbuchung_BleibtBeimLöschen()
        Dim art = NeuerArtikel("978-3-7657-2781-8")
        ' Books 3 copies into stock with a log entry.
        Assert.True(Buchung.LagerBuchenV2(CInt(art.ArtikelIdent), 3, 0, Protokollieren:=True, ProtokollText:="Zugang"))
        Dim result = art.Löschen(False)
        Assert.False(result.Gelöscht)
        ' Return code 100 comes with the refused deletion of an article that has a stock booking.
        Assert.Equal(100, result.ReturnCode)
        Assert.NotNull(ArtikelBase.Suchen(art.Artikelnummer, EingrenzungSuche.Keine, False))
    End Sub

    <Fact>
    Public Sub Reservierung_Zugewiesen_InsLagerGebucht()
        Dim art = NeuerArtikel("978-3-446-25688-3")
        ' Reservation header for process 00000042 and customer 0.
        SQLConnect.RunSql("INSERT INTO Artikel_KundenReservierung (VorgangNr, KundenNr, Anrufen) VALUES ('00000042', 0, 0)")
        ' One position with line number 1, 2 copies ordered and none assigned yet.
        SQLConnect.RunSql("INSERT INTO Artikel_KundenReservierung_Details (VorgangNr, LfdNr, ArtikelIdent, MengeBestellt, MengeZugewiesen, VK, vormerken, VerlagBest, MengeUrsprünglichBestellt, RückgabeMenge) " &
                          "VALUES ('00000042', 1, " & art.ArtikelIdent & ", 2, 0, 12.5, 0, 0, 2, 0)")

        Dim res As New Reservierung("R00000042001")
        Assert.True(res.Exists())
        Assert.Equal(art.ArtikelIdent, res.Artikelident)
        Assert.Empty(Reservierung.getZugewieseneReservierungenEinesKunden(0))

        ' The goods arrive: both copies are assigned to the customer.
        Assert.True(res.ReservierungZubuchen(2))
        res.Reload()
        Assert.Equal(2, res.getMengeZugewiesen())
        ' The ordered quantity drops to 0 once both copies are assigned.
        Assert.Equal(0.0, res.PosDaten.MengeBestellt)
        Assert.Equal("R00000042001", Assert.Single(Reservierung.getZugewieseneReservierungenEinesKunden(0)).ReservierungsNummer)

        ' Not picked up: the assigned copies go into stock and the reservation is resolved.
        Dim gebucht As Double
        ' The booked quantity comes back through the ByRef argument.
        res.ReservierungAlleZugewieseneInLagerBuchen(gebucht)
        Assert.Equal(2.0, gebucht)
        res.Reload()
        Assert.Equal(0, res.getMengeZugewiesen())
        ' The two copies are now the article's stock, and the customer has no assigned reservation
        ' left.
        Assert.Equal(2.0, CDbl(SQLConnect.DLookUp("Bestand", "Artikel", "Artikelident=" & art.ArtikelIdent)))
        Assert.Empty(Reservierung.getZugewieseneReservierungenEinesKunden(0))
    End Sub
End Class
