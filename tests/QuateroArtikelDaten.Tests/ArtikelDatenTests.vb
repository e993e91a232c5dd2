' Tests the article data layer against the shared ServerFixture database. Articles are written
' through ArtikelSatzVerarbeiten and discount groups through the typed RabattGruppen TableAdapter;
' they are then read back, searched with Suche and ArtikelSuche, priced with Preise, and imported
' from a CSV order sheet and a Datanorm file. Each test here uses dealer keys of its own, so rows
' left by one test do not change another's counts. Where code may open a window, a WinForms timer
' closes modal forms so that a test fails instead of hanging.
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>Articles read by the data layer (087) and found by the search (096), on the SQL Server stand-in.</summary>
Public Class ArtikelDatenTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' The fixture argument is there only so xUnit supplies the shared server.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        ' As the program hands its connection to the part's TableAdapters.
        clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
    End Sub

    ''' <summary>
    ''' Writes an article with its list price and discount group; the unit is always "m", which the
    ''' first test reads back.
    ''' </summary>
    Private Shared Sub Artikel(HKZ As String, BestellNr As String, Text1 As String, Brutto As Double, RabattGr As String)
        Dim Neu As New ArtikelSatzVerarbeiten With {.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel}
        With Neu.m_ArtikelSatz
            .HKZ = HKZ : .BestellNr = BestellNr : .Text1 = Text1 : .Brutto = Brutto : .RabattGr = RabattGr : .MengenEinheit = "m"
        End With
        Assert.True(Neu.AddArtikel())
    End Sub

    <Fact>
    Public Sub AnArticleIsReadWithItsDiscountGroup()
        Dim Gruppen As New RabattGruppenTableAdapters.RabattGruppenTableAdapter
        ' Group R1 of dealer 0001 with discount 30, surcharge 12 and small-parts surcharge 25, the
        ' values checked at the end.
        Gruppen.Insert("0001", "R1", "Kabel", "A", 30, 0, 12, "Z1", 1, 25, "Z2")
        Artikel("0001", "4711", "NYM-J 3x1,5", 99.5, "R1")

        Dim Gelesen As New ArtikelSatzVerarbeiten With {.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel}
        ' OpenArtikel returns the number of matching records, and ReadFirst loads the first of
        ' them into m_ArtikelSatz.
        Assert.Equal(1, Gelesen.OpenArtikel("0001", "4711"))
        Assert.True(Gelesen.ReadFirst())
        Dim Satz = Gelesen.m_ArtikelSatz
        Assert.Equal({"NYM-J 3x1,5", "m", "R1"}, {Satz.Text1, Satz.MengenEinheit, Satz.RabattGr})
        Assert.Equal(99.5, CDbl(Satz.Brutto))
        ' The group is found again by the HKZ and RabattGr read from the article, which ties the
        ' record to its group.
        Dim Gruppe = Gruppen.GetData().Single(Function(r) r.HKZ = Satz.HKZ AndAlso r.Nummer = Satz.RabattGr)
        Assert.Equal({30.0, 12.0, 25.0}, {Gruppe.Rabatt, Gruppe.Zuschlag, Gruppe.ZuschlagKleinteile})
    End Sub

    <Fact>
    Public Sub AnArticleIsFoundByTheSearch()
        ' Z7 and Z8 are the codes the search must copy into the found record.
        Call New RabattGruppenTableAdapters.RabattGruppenTableAdapter().Insert("0002", "R7", "Rohr", "A", 10, 0, 20, "Z7", 1, 40, "Z8")
        Artikel("0002", "100", "Rohr 15", 3.2, "R7")
        Artikel("0002", "200", "Rohr 22", 4.8, "R7")
        ' The same BestellNr 200 under dealer 0003 is found only once the dealer filter is
        ' dropped.
        Artikel("0003", "200", "Bogen 22", 1.1, "")

        Dim S As New Suche With {.HKZ = "0002", .SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche, .Suchbegriff = "200",
                                 .Suchart = ArtikelSuchenStored.enumSuchRichtung.Exakt, .AnzahlSaetze = 10}
        ' AnzahlSaetze goes in as 10 and comes back as the hit count: only 0002/200 matches
        ' exactly.
        S.StartSatzSuche()
        Assert.Equal(1, S.AnzahlSaetze)
        Assert.Equal({"0002", "200", "Rohr 22", "Z7", "Z8"}, {S.ArtikelSatz.HKZ, S.ArtikelSatz.BestellNr, S.ArtikelSatz.Text1,
                     S.ArtikelSatz.Rab_ZuschlagGruppeAuftrag, S.ArtikelSatz.Rab_ZuschlagGruppeKleinteile})
        Assert.Equal(4.8, CDbl(S.ArtikelSatz.Brutto))
        Assert.False(S.UnterArtikel.Vorhanden)

        ' Without a dealer every dealer's article of that number is found.
        S.HKZ = ""
        ' AnzahlSaetze is reset to 10 because the previous search left it at 1; the hits are now
        ' 0002/200 and 0003/200.
        S.AnzahlSaetze = 10
        S.StartSatzSuche()
        Assert.Equal(2, S.AnzahlSaetze)

        ' By its ID, as the basket (023) asks for an article.
        Dim NachNummer As New Suche(S.ArtikelSatz.ArtikelID)
        ' The search by ArtikelID must give the same record as the search by number.
        NachNummer.StartSatzSuche(False)
        Assert.Equal(S.ArtikelSatz.Text1, NachNummer.ArtikelSatz.Text1)

        ' An ID that has no article gives zero hits and no record.
        NachNummer = New Suche(999999)
        NachNummer.StartSatzSuche(False)
        Assert.Equal(0, NachNummer.AnzahlSaetze)
        Assert.Null(NachNummer.ArtikelSatz)
    End Sub

    <Fact>
    Public Sub ADoozerOrderIsImportedFromItsSheet()
        ' A GUID in the name keeps the sheet apart from the sheets of other runs.
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "Doozer_" & Guid.NewGuid().ToString("N") & ".csv")
        ' The sheet holds header lines, the column header "Positionsnr.", one article row with
        ' quantity 3 and total 150, a row with text only, and the total row.
        IO.File.WriteAllLines(Datei, {"Auftragsnummer:;A-17", "Adresse:;Hauptstr. 5, 12345 Musterstadt", "Positionsnr.",
            "4711;x;Fliesen verlegen;;L;;3;m2;;150", ";;Nur ein Hinweis", ";;;;;;;;Auftragssumme brutto:;150"})
        Dim Import As New Doozer_Positionen_Import("0009") With {.DateiName = Datei}
        ' Two positions come in, the article row and the text row; the total row is not a
        ' position.
        Assert.Equal(2, Import.ArtikelUGS_DoozerCSV_Einlesen())

        ' The imported rows are keyed by this program instance's ProgID.
        Dim ProgID As String = SharedFunktionen.GetProgId()
        Dim Pos = SqlConnect.OpenDataset("SELECT * FROM ArtikelUGS WHERE ProgID='" & ProgID & "' ORDER BY ID").Tables(0).Rows
        Assert.Equal({"4711", "Fliesen verlegen", "m2"}, {Pos(0)!BestellNr, Pos(0)!Text1, Pos(0)!MengenEinheit})
        ' The price is the total divided by the quantity; a row with text only is a text position.
        Assert.Equal({3.0, 50.0, 0.0}, {CDbl(Pos(0)!Menge), CDbl(Pos(0)!Brutto), CDbl(Pos(0)!KZ)})
        Assert.Equal({121.0, 0.0}, {CDbl(Pos(1)!KZ), CDbl(Pos(1)!Menge)})
        Dim Kopf = SqlConnect.OpenDataset("SELECT * FROM Doozer_AuftragKopf WHERE ProgID='" & ProgID & "'").Tables(0).Rows(0)
        ' The address is split at its comma into the street and the place, without the postal
        ' code.
        Assert.Equal({"A-17", "Hauptstr. 5", "Musterstadt"}, {Kopf!Auftragsnummer, Kopf!Adresse_Strasse, Kopf!Adresse_Ort})
    End Sub

    <Fact>
    Public Sub TheSearchResultHoldsTheHitsAndNamesTheirDealers()
        Artikel("0004", "M-1", "Muffe 15", 1, "")
        Artikel("0005", "M-2", "Muffe 22", 2, "")
        Artikel("0005", "M-3", "Nippel 22", 2, "")
        ' A Text1 search for "Muffe" with no dealer finds M-1 and M-2 but not M-3; the hits are
        ' sorted because their order is not fixed.
        Dim S As New ArtikelSuche With {.SuchBegriff = "Muffe", .HKZ = "", .SuchIndex = ArtikelSuche.SuchIndexe.cnstText1Suche}
        Assert.Equal("M-1,M-2", String.Join(",", S.GetArtikel_SuchenRs().Rows.Cast(Of DataRow).Select(Function(r) r("BestellNr")).OrderBy(Function(b) b)))

        ' The hits are written to ArtikelUGS, from which GetHändlerSourceAusSuche counts the hits
        ' per dealer: one each for 0004 and 0005.
        S.Artikel_UGSTabelleFüllen(False)
        Dim Händler = New Storeds().GetHändlerSourceAusSuche(Storeds.EvrovanHändlerGridView_SourceFestlegen.ArtikelUGS)
        Assert.Equal("0004:1,0005:1", String.Join(",", Händler.Rows.Cast(Of DataRow).Select(Function(r) r("Nummer") & ":" & r("Anzahl"))))
    End Sub

    <Fact>
    Public Sub APriceGroupPricesTheDealersArticlesFromItsBase()
        Artikel("0006", "P-1", "Schelle", 20, "")
        ' Group G1 has KalkulationsSpanne 0.25 and no rounding or tolerance.
        SqlConnect.RunSql("INSERT INTO PreisGruppen (Nummer, KalkulationsSpanne, Rundung, Tolleranz, AufVK, KalkulationsArt) VALUES ('G1', 0.25, 0, 0, 0, 2)")
        Dim P As New Preise With {.Hkz = "0006", .PreisGruppe = "G1"}
        ' Worked: the list price of 20 plus 25 % gives 25 as G1's price.
        P.ArtikelPreisGruppenBerechnen()
        Assert.Equal(25.0, CDbl(SqlConnect.DLookUp("Preis", "ArtikelPreise", "PreisGruppe='G1'")))
    End Sub

    <Fact>
    Public Sub ACustomersPriceOfAnArticleComesFromItsPriceGroupAndDiscountGroup()
        Call New RabattGruppenTableAdapters.RabattGruppenTableAdapter().Insert("0007", "R2", "Armaturen", "A", 40, 0, 10, "Z3", 1, 20, "Z4")
        Artikel("0007", "K-1", "Mischer", 100, "R2")
        Dim Ident As Long = CLng(SqlConnect.DLookUp("Nummer", "Artikel", "HKZ='0007' AND BestellNr='K-1'"))
        ' K1's price for this article is 80.
        SqlConnect.RunSql("INSERT INTO ArtikelPreise (ArtikelIdent, PreisGruppe, Preis) VALUES (" & Ident & ", 'K1', 80)")

        ' The customer's price group gives the list price; the purchase price is the list price less the group's discount.
        Dim P As New Preise With {.Ident = Ident, .PreisGruppe = "K1"}
        P.ArtikelPreis()
        ' Worked: EK is the article's list price of 100 less R2's 40 %, so 60; VK_Liste is K1's
        ' 80; the multiplier is 1 + 10 % = 1.1, rounded to drop floating-point digits.
        Assert.Equal({60.0, 80.0, 1.1}, {P.EK, P.VK_Liste, Math.Round(P.VKMultiAuftrag, 6)})
        Assert.Equal({"Brutto", "Z3", "Z4"}, {P.PreisArt, P.Rab_ZuschlagGruppeAuftrag, P.Rab_ZuschlagGruppeKleinteile})
        ' Without a price group the article's own list price holds.
        P = New Preise With {.Ident = Ident}
        P.ArtikelPreis()
        Assert.Equal(100.0, P.VK_Liste)
    End Sub

    <Fact>
    Public Sub ADatanormFileIsReadAndTakenIntoTheArticles()
        ' Dealer 0008 is added before its file is imported.
        SqlConnect.RunSql("INSERT INTO Händler (Nummer, Name) VALUES ('0008', 'Großhandel')")
        Dim Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "Datanorm_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Ordner, "Server"))
        Dim Datei As String = IO.Path.Combine(Ordner, "DATANORM.001")
        ' The file is written in code page 1252; its records carry the values asserted below: the
        ' article D-1, its group R5 and the text T1 with two lines.
        IO.File.WriteAllLines(Datei, {"V;040;Lieferung", "R;N;R5;1;2500;Rohre;", "A;N;D-1;00;Kupferrohr 15;weich;1;0;m;1250;R5;WR;T1;",
                                      "B;N;D-1;KUPFER15;;;;;;4012345678901;", "T;N;T1;;1;;Erste Zeile;2;;Zweite Zeile;"}, Text.Encoding.GetEncoding(1252))
        ' The server reads its copy of the file, here on the same machine.
        Dim D As New Datanorm("0008")
        D.Vorgaben.PfadLokal = IO.Path.Combine(Ordner, "Server")
        D.Vorgaben.PfadServer = D.Vorgaben.PfadLokal
        ' A box (an error) would fail the import, not block it.
        Dim Boxen As New List(Of String)
        ' Every modal form is closed and its caption kept; the captions must still be empty once
        ' the import has finished.
        Dim Schliessen As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Schliessen.Tick, Sub()
                                        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Where(Function(x) x.Modal).ToList()
                                            Boxen.Add(f.Text) : f.Close()
                                        Next
                                    End Sub
        Schliessen.Start()
        ' The import must report success; the window it leaves open is waited for below.
        Assert.True(D.DatanormDateiEinspielen(Datei, True))
        ' The wait window's worker saves its log and closes it through the window thread, as the program's message loop lets it.
        Dim Bis = Now.AddSeconds(20)
        ' Waits up to 20 s, pumping messages, for the wait window to close itself.
        While System.Windows.Forms.Application.OpenForms.OfType(Of Quatero.Artikel.Utilities.WarteFensterEinSpielen)().Any() AndAlso Now < Bis
            System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
        Schliessen.Dispose()
        Assert.Empty(Boxen)
        Assert.Empty(System.Windows.Forms.Application.OpenForms.OfType(Of Quatero.Artikel.Utilities.WarteFensterEinSpielen)())

        ' Exactly one article of dealer 0008 must exist after the import.
        Dim A = SqlConnect.OpenDataset("SELECT * FROM Artikel WHERE HKZ='0008'").Tables(0).Rows.Cast(Of DataRow).Single()
        ' Below, 1250 cents give Brutto 12.5, and EK is 12.5 × (1 − 0.25) = 9.375.
        Assert.Equal({"D-1", "Kupferrohr 15", "weich", "KUPFER15", "4012345678901", "R5"}, {A!BestellNr, A!Text1, A!Text2, A!MatchCode, A!EuroArtikelNr, A!RabattGr})
        ' The list price in cents; the purchase price after the file's discount of 25 %.
        Assert.Equal({12.5, 9.375}, {CDbl(A!Brutto), CDbl(A!EK)})
        ' TabellenManagen reads the article's text by its Nummer; the two text lines come back
        ' joined by CRLF.
        Dim Texte As New TabellenManagen With {.Ident = CLng(A!Nummer)}
        Assert.Equal("Erste Zeile" & vbCrLf & "Zweite Zeile", Texte.ArtikelText(Sätze.TextArt_Artikel.ArtikelText, False))
        ' No DatanormDateienEingespielt row may be left with Einspielen set.
        Assert.Equal(0, CInt(SqlConnect.DCount("ID", "DatanormDateienEingespielt", "Einspielen<>0")))
    End Sub

    ''' <summary>The imports (004's Excel import, 064's stock import) cut each value to its column's size in bytes, as the catalog gives it.</summary>
    <Fact>
    Public Sub TheColumnSizeIsReadFromTheCatalog()
        ' A failed query shows its error in a message box: it is closed, and the query's exception fails the test.
        Using Zu As New Timer With {.Interval = 200}
            ' Every 200 ms, any modal form is closed, so a message box from a failed query cannot
            ' block the test.
            AddHandler Zu.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
            Zu.Start()
            ' Sizes are in bytes, as the catalog reports them: 255 for Text1 and 510 for
            ' Bezeichnung.
            Assert.Equal(255, SharedFunktionen.GetFeldLängeFromTable("Text1", "Artikel"))
            Assert.Equal(510, SharedFunktionen.GetFeldLängeFromTable("Bezeichnung", "Artikel_ExcelMitZuweisung"))
            ' ArtikelMemo gives 0, and a column the table lacks gives -1.
            Assert.Equal(0, SharedFunktionen.GetFeldLängeFromTable("ArtikelMemo", "Artikel"))
            Assert.Equal(-1, SharedFunktionen.GetFeldLängeFromTable("Fehlt", "Artikel"))
        End Using
    End Sub

End Class
