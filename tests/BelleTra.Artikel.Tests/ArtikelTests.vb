' Tests the article window's jobs through its own classes: the tree search by ISBN, title word and
' article number, copying an article with its supplier rows, building forwarding rows for supplier
' orders, and a batch field assignment. The constructor points the article settings at the test
' database before any article is read. Every test creates its articles through the NeuerArtikel
' helper or a similar loop, saving each one before searching. Parallel runs are switched off for
' the assembly because the tests share one database and one set of settings.
Imports BelleTra.Artikel
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The article window's jobs (060) through its own classes: tree search, copy, order hand-over, batch.</summary>
Public Class ArtikelTests
    Implements IClassFixture(Of LibrasFixture)

    ''' <summary>The program's LiBraS settings, which the article data read on first use, point at the test database.</summary>
    Public Sub New(db As LibrasFixture)
        ' The file path is placed in the temp folder, and the connection string is taken from the
        ' Pfade section with its database name swapped.
        RegistryStr.SaveSetting(RegistrySection.libraPath, "DatenMDB", IO.Path.Combine(IO.Path.GetTempPath(), "Libras.mdb"))
        RegistryStr.SaveSetting(RegistrySection.libraPath, "ODBC_Connect", RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect").Replace("evrovan", "libras"))
    End Sub

    ''' <summary>
    ''' Creates and saves an article whose matchcode is the title in upper case; a failed create or
    ''' save fails the calling test at once.
    ''' </summary>
    Private Shared Function NeuerArtikel(ISBN As String, Titel As String) As Artikel
        Dim art As New Artikel
        Assert.True(art.AnlegenLeerSatz())
        art.Bezeichnung = Titel
        art.Matchcode = Titel.ToUpper
        art.ISBN = ISBN
        Assert.True(art.Speichern())
        Return art
    End Function

    <Fact>
    Public Sub Baumsuche_FindetArtikelNachISBNTitelUndNummer()
        Dim art = NeuerArtikel("978-3-16-148410-0", "Baumbuch")
        NeuerArtikel("978-3-86680-192-9", "Anderes")

        ' The ISBN given without dashes finds the article that was stored with dashes.
        Dim treffer = ArtikelConnect.DatenSucheBaumResultArtikelObjects("9783161484100", ArtikelConnect.ArtikelSuchFelderOption.Standartsatz_Artikelnummer)
        Assert.Equal(art.ArtikelIdent, Assert.Single(treffer).ArtikelIdent)
        ' A word of the title, and the article number in the tree's own search.
        Assert.Equal(art.ArtikelIdent, Assert.Single(ArtikelConnect.DatenSucheBaumResultArtikelObjects("Baumb", ArtikelConnect.ArtikelSuchFelderOption.Standartsatz_Artikelnummer)).ArtikelIdent)
        ' The Baumsuche option finds the article by its own article number.
        Assert.Equal(art.ArtikelIdent, Assert.Single(ArtikelConnect.DatenSucheBaumResultArtikelObjects(art.Artikelnummer, ArtikelConnect.ArtikelSuchFelderOption.Baumsuche)).ArtikelIdent)
    End Sub

    <Fact>
    Public Sub Kopieren_LegtNeuenArtikelMitLieferantenAn()
        Dim art = NeuerArtikel("978-3-551-55167-2", "Kopierbuch")
        ' A supplier row with order number B-1, which the copy must carry over.
        SQLConnect.RunSql("INSERT INTO [Artikel Einkauf] (Artikelident, LieferantNr, BestellNr) VALUES (" & art.ArtikelIdent & ", 5, 'B-1')")
        Dim alteNummer = art.Artikelnummer
        ' After Kopieren, art carries the new number but keeps its old ident, so searching the new
        ' number reads a separate record.
        Assert.True(art.Kopieren())
        Assert.NotEqual(alteNummer, art.Artikelnummer)
        Dim kopie = ArtikelBase.Suchen(art.Artikelnummer, EingrenzungSuche.Keine, False)
        Assert.NotEqual(art.ArtikelIdent, kopie.ArtikelIdent)
        Assert.Equal("Kopierbuch", kopie.Bezeichnung)
        ' The supplier row was copied to the new ident.
        Assert.Equal("B-1", SQLConnect.DLookUp("BestellNr", "[Artikel Einkauf]", "Artikelident=" & kopie.ArtikelIdent))
    End Sub

    <Fact>
    Public Sub Weiterleitung_NimmtHauptlieferantUndWirdGespeichert()
        Dim art = NeuerArtikel("978-3-446-25688-3", "Bestellbuch")
        ' Supplier 7 is flagged as main supplier, with -1 as the true value.
        SQLConnect.RunSql("INSERT INTO [Artikel Einkauf] (Artikelident, LieferantNr, HauptLieferant) VALUES (" & art.ArtikelIdent & ", 7, -1)")

        Dim da As New Belletra.Basis.tbl_Artikel_FilialBest_WeiterleitungTableAdapters.Artikel_FilialBest_WeiterleitungTableAdapter
        ' The forwarding rows with ProgID TEST; new rows are added to this table and written by
        ' Update.
        Dim tbl = da.GetDataByProgID("TEST")
        Dim bestellen As New ArtikelBestellen
        ' The article's main supplier wins over the one handed in, unless that one is to be kept.
        Assert.Equal(7, bestellen.CreateFilialWeiterleitungRow(tbl, 0, art.ArtikelIdent, 3, 3, SpezielleProgID:="TEST", VersandArt:="10").LieferantNr)
        ' With LieferantNrÜbernehmen the supplier 3 handed in is kept, here for a quantity of 1.
        Assert.Equal(3, bestellen.CreateFilialWeiterleitungRow(tbl, 0, art.ArtikelIdent, 1, 3, SpezielleProgID:="TEST", LieferantNrÜbernehmen:=True).LieferantNr)
        ' Both new rows are inserted.
        Assert.Equal(2, da.Update(tbl))

        Dim gelesen = da.GetDataByProgID("TEST")
        Assert.Equal({3.0, 1.0}, gelesen.Select(Function(r) r.Menge).OrderByDescending(Function(m) m))
        ' The shipping type "10" given for the quantity-3 row is read back as "U".
        Assert.Equal("U", gelesen.First(Function(r) r.Menge = 3).VersandArt)
        ' Deletes the TEST rows again so that later runs start without them.
        For Each r In gelesen : r.Delete() : Next
        da.Update(gelesen)
        Assert.Empty(da.GetDataByProgID("TEST"))
    End Sub

    <Fact>
    Public Sub Stapel_Zuweisen_ÄndertNurAngehakteArtikelImBereich()
        Dim ids As New List(Of Long)
        For Each Titel In {"Stapel A", "Stapel B", "Tapete"}
            Dim art As New Artikel
            Assert.True(art.AnlegenLeerSatz())
            art.Matchcode = Titel.ToUpper
            Assert.True(art.Speichern())
            ids.Add(art.ArtikelIdent)
        Next
        ' The range STAPEL to STAPEL takes both matchcodes starting with STAPEL, but not TAPETE.
        Dim SqlRe = ArtikelConnect.DatenSucheStapel(New ArtikelEingrFilter With {.MatchcodeVon = "STAPEL", .MatchcodeBis = "STAPEL"})
        Assert.Equal(2, SqlRe.DataTable.Rows.Count)
        ' Unticks the second article; SaveChanges writes the tick back so that the batch form sees
        ' it.
        SqlRe.DataTable.Select("Artikelident=" & ids(1))(0)("Auswahl") = False
        Assert.True(SqlRe.SaveChanges())

        Dim frm As New ArtikelStapelZuweisen
        frm.SetAnsicht(New ArtikelStapelOption(ArtikelStapelListeFunkAuswahl.Zuweisen))
        ' Only the one ticked article in the range is changed.
        Assert.Equal(1, frm.Zuweisen("Reihe", "Krimi"))
        ' The unticked article and the one outside the range keep no series; a null is read as an
        ' empty string.
        Assert.Equal({"Krimi", "", ""}, ids.Select(Function(i) CStr(If(SQLConnect.DLookUp("Reihe", "Artikel", "Artikelident=" & i), ""))))
    End Sub
End Class
