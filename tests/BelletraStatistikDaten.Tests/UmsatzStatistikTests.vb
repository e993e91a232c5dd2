' Checks day, month, goods-group and supplier figures from Storeds and the clsDaten_* classes
' against fixed receipts and one supplier order. The constructor runs before each test and clears
' and refills the tables; Dispose clears them again. Each test therefore sees only these rows. All
' dates come through the Sql helper's parameters, relative to today. The class joins the LiBraS
' collection declared at the end, so it shares one database fixture with the other classes in that
' collection.
Imports Belletra.Statistik.Daten
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>
''' The turnover statistics of window 080 and the group and supplier figures, through 026's classes,
''' over till receipts and a delivered supplier order put into the LiBraS database.
''' </summary>
<Collection("LiBraS")>
Public Class UmsatzStatistikTests
    Implements IDisposable

    Public Sub New(db As LibrasFixture)
        ' Receipt 1 today: article A (group 110) 2 x 10 at full VAT, article B (group 200) 1 x 5 at the reduced rate
        ' from a customer order; receipt 2 today is parked; receipt 3 a year ago: B 1 x 8.
        Sql("DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Artikel; DELETE FROM Artikel_LieferantBestellungen; DELETE FROM Artikel_LieferantBestellungen_Details; DELETE FROM Adressen;" &
            "SET IDENTITY_INSERT Artikel ON; INSERT INTO Artikel (Artikelident, ISBN, Matchcode, Warengruppe, VK) VALUES (1, '9783000000011', 'A', '110', 10), (2, '9783000000012', 'B', '200', 5); SET IDENTITY_INSERT Artikel OFF;" &
            "INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, Geparkt) VALUES (1, 1, @Heute, 0), (1, 2, @Heute, 1), (1, 3, @VorJahr, 0);" &
            "INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ArtikelIdent, Menge, VK, Gesamt, MWSt, ReservierungsNummer) VALUES " &
            "(1, 1, 1, 1, 1, 2, 10, 20, '1', NULL), (1, 1, 2, 1, 2, 1, 5, 5, '2', 'R00000001001'), (1, 2, 1, 1, 1, 10, 10, 100, '1', NULL), (1, 3, 1, 1, 2, 1, 8, 8, '2', NULL);" &
            "INSERT INTO Adressen (Gruppe, Nummer, SuchName) VALUES (3, 70001, 'Verlag A');" &
            "INSERT INTO Artikel_LieferantBestellungen (VorgangNr, LieferantNr, Status, BestellDatum, VerkehrsNrAusAdresse, Bezahlt, Bezahlen, FiBuGebucht, VVABestellungen) VALUES (500, 70001, 'BE', @Heute, 0, 0, 0, 0, 0);" &
            "INSERT INTO Artikel_LieferantBestellungen_Details (VorgangNr, LfdNr, Artikelident, Menge, Einzelpreis, Rabatt, ErledigtDatum, TmpGeändert, MWSTSatz) VALUES (500, 1, 1, 4, 20, 25, @Heute, 0, 7)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sql("DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Artikel; DELETE FROM Artikel_LieferantBestellungen; DELETE FROM Artikel_LieferantBestellungen_Details; DELETE FROM Adressen")
    End Sub

    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.Parameters.AddWithValue("@Heute", Date.Today.AddHours(10))
            cmd.Parameters.AddWithValue("@VorJahr", Date.Today.AddYears(-1).AddHours(10))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub TagesUndMonatsUmsatz_GebuchteBelege_GegenVorjahr()
        Dim tag As New clsDaten_Statistik_Tag With {.VonDatum = Date.Today, .BisDatum = Date.Today}
        tag.Lesen(Storeds.eUmsatzArt.Kassen_Gesamt)
        Dim heute = tag.Rows.Single()
        Assert.Equal(Date.Today, heute.Datum)
        Assert.Equal(Date.Today.AddYears(-1), heute.Datum_VorJahr)
        ' Only receipt 1 counts, with 2 + 1 pieces and 20 + 5 turnover. Parked receipt 2, with its
        ' 100, is left out.
        Assert.Equal(3.0, heute.Stueck)
        Assert.Equal(25.0, heute.Umsatz_Gesamt)
        Assert.Equal(20.0, heute.Umsatz_Voll)
        Assert.Equal(5.0, heute.Umsatz_Halb)
        Assert.Equal(8.0, heute.Umsatz_Gesamt_VorJahr)
        ' Reduced-rate turnover is 5 against 8 a year ago: (5 - 8) / 8 = -37.5 %.
        Assert.Equal(-37.5, heute.Diff_Umsatz_Halb_Prozent)

        tag.Lesen(Storeds.eUmsatzArt.Kassen_Besorgung)
        Assert.Equal(5.0, tag.Rows.Single().Umsatz_Gesamt)
        tag.Lesen(Storeds.eUmsatzArt.Rechnung_Gesamt)
        ' No invoices were inserted, yet a row with zero turnover is still returned for the day.
        Assert.Equal(0.0, tag.Rows.Single().Umsatz_Gesamt)

        Dim monat As New clsDaten_Statistik_Monat With {.VonDatum = Date.Today, .BisDatum = Date.Today, .BisAktTag = True}
        monat.Lesen(Storeds.eUmsatzArt.Kasse_Rechnung_Gesamt)
        Assert.Equal(MonthName(Date.Today.Month), monat.Rows.Single().Monat)
        ' Turnover of 25 this month against 8 in the same month last year gives 17.
        Assert.Equal(17.0, monat.Rows.Single().Diff_Umsatz_Gesamt)
    End Sub

    <Fact>
    Public Sub WarenGruppenUndLieferanten_VerkaufUndEinkauf()
        Dim s As New Storeds With {.VonDatum = Date.Today, .BisDatum = Date.Today}
        ' Group 110 comes from A's 2 x 10 and group 200 from B's 1 x 5; the parked receipt is not
        ' counted.
        Assert.Equal({"110:20", "200:5"}, s.Get_WarenGruppen_Verkauf("*", "*").Rows.Cast(Of DataRow).Select(Function(r) r("Warengruppe") & ":" & r("Umsatz")))
        Dim lieferant = s.Get_Lieferanten_Einkauf(-1).Rows.Cast(Of DataRow).Single()
        Assert.Equal("Verlag A", lieferant("LieferantName"))
        ' Four copies at 20 less 25 % give 60, which is 15 per copy.
        Assert.Equal(60.0, CDbl(lieferant("Einkauf")))
        Assert.Equal(15.0, CDbl(lieferant("DurchEK")))
        Assert.Equal("110", s.Get_WarenGruppen_Einkauf("*", "*").Rows.Cast(Of DataRow).Single()("Warengruppe"))

        ' The sales of the articles last bought from the supplier: A's two copies.
        Dim vk As New clsDaten_Lieferanten_VKUmsatz With {.VonDatum = Date.Today, .BisDatum = Date.Today.AddDays(1)}
        vk.Lesen()
        ' Only today's sale of A, bought from supplier 70001, counts: 2 copies for 20 at full VAT.
        Assert.Equal({70001.0, 20.0, 2.0}, {vk.Rows.Single().LieferantNummer, vk.Rows.Single().UmsatzVoll, vk.Rows.Single().VkMenge})
    End Sub
End Class

''' <summary>The test classes of this assembly share one LiBraS database on one stand-in.</summary>
<CollectionDefinition("LiBraS")>
Public Class LibrasSammlung
    Implements ICollectionFixture(Of LibrasFixture)
End Class
