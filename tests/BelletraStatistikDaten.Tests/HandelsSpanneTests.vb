' Reads clsDaten_HandelsSpanne for one article with a supplier delivery and a till sale today,
' within the shared LiBraS collection. The purchase price is 20 less 25 %, which is 15, and the
' article sells at 20. That makes a margin of 5, which is 25 % of the selling price. The factor 20
' / 15 rounds to 1.33.
Imports Belletra.Statistik.Daten
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The trade margin of an article bought and sold this month, through clsDaten_HandelsSpanne as window 034 reads it.</summary>
<Collection("LiBraS")>
Public Class HandelsSpanneTests

    Public Sub New(db As LibrasFixture)
    End Sub

    <Fact>
    Public Sub HandelsSpanne_EinkaufUndVerkauf_GibtSpanne()
        ' SCOPE_IDENTITY returns the new Artikelident, used as @A for both the delivery and the
        ' sale.
        Dim ident = CInt(SqlConnect.GetOneValue("INSERT INTO Artikel (ISBN, Matchcode, Warengruppe, VK) VALUES ('9783000000001', 'Spanne', '110', 20); SELECT SCOPE_IDENTITY()"))
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO Artikel_LieferantBestellungen_Details (VorgangNr, LfdNr, Artikelident, Menge, ErledigtDatum, Rabatt, Einzelpreis, TmpGeändert, MWSTSatz) VALUES (1, 1, @A, 4, @D, 25, 20, 0, 7);" &
            "INSERT INTO KassenBelege (KassenNr, BelegNr, Datum) VALUES (1, 1, @D);" &
            "INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ArtikelIdent, Menge, VK, Gesamt) VALUES (1, 1, 1, 1, @A, 2, 20, 40)", SqlConnect.GetSqlCon)
        cmd.Parameters.AddWithValue("@A", ident)
        cmd.Parameters.AddWithValue("@D", Date.Today)
        cmd.ExecuteNonQuery()

        Dim daten As New clsDaten_HandelsSpanne
        daten.Lesen(Storeds.eDatenHerkunft.Verkauf)
        Dim row = daten.Rows.Single(Function(r) r.ArtikelIdent = ident)
        Assert.Equal(15.0, row.DurchEK)
        Assert.Equal(20.0, row.DurchVK)
        Assert.Equal(25.0, row.SpanneProzent)

        ' Without till turnover, the only sale drops out, so the sales read is empty.
        daten.MitKassenUmsatz = False
        daten.Lesen(Storeds.eDatenHerkunft.Verkauf)
        Assert.Empty(daten.Rows)
        daten.Lesen(Storeds.eDatenHerkunft.Einkauf)
        Assert.Equal(1.33, daten.Rows.Single().SpanneFaktor)
    End Sub
End Class
