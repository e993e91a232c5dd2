Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>
''' An article ordered from a supplier (ArtikelBestellungen.BestelleArtikel, as the availability check
''' orders it): the open request head of the supplier is made and the position written under it, read
''' back through clsArtikelBestellVorgangCollection and its Bestellpositionen.
''' </summary>
<Collection("LiBraS")>
Public Class BestellungTests
    Public Sub New(db As LibrasFixture)
    End Sub

    <Fact>
    Public Sub BestelleArtikel_LegtOffeneAnfrageDesLieferantenMitPositionAn()
        Assert.True(SqlConnect.RunSql("DELETE FROM Artikel; DELETE FROM Artikel_LieferantBestellungen; DELETE FROM Artikel_LieferantBestellungen_Details; DELETE FROM Artikel_BestellungLieferantZuordnen;" &
                                      "INSERT INTO Artikel (ISBN, Bezeichnung, VK) VALUES ('9783161484100', 'Testbuch', 12.5);" &
                                      "INSERT INTO Artikel_LieferantBestellungen (VorgangNr, AnfrageNr, LieferantNr, Status, VerkehrsNrAusAdresse, Bezahlt, Bezahlen, FiBuGebucht, VVABestellungen) VALUES (41, 41, 70002, 'BE', 0, 0, 0, 0, 0)"))
        Dim Ident = CInt(SqlConnect.GetData("SELECT Artikelident FROM Artikel").Rows(0)(0))
        Dim Meldungen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       Meldungen.Add(dlg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(dlg)) : dlg.Close()
                                   Next
                               End Sub
        timer.Start()
        Dim VorgangNr, LfdNr As Integer
        Try
            ArtikelBestellungen.BestelleArtikel(Ident, 70001, 3, VorgangNr, LfdNr, Abholername:="Kunz", MAKürzel:="AB")
        Finally
            timer.Dispose()
        End Try

        ' The bundle copy calls the database function GetMWSTFaktor, which the SQL Server stand-in lacks.
        Assert.Empty(Meldungen.Where(Function(m) Not m.StartsWith("no such function: GetMWSTFaktor")))
        Dim Vorgang = New clsArtikelBestellVorgangCollection().Single(Function(v) v.LieferantNr = 70001)
        Assert.Equal("42|AO", VorgangNr & "|" & Vorgang.Status)
        Assert.Equal(VorgangNr, Vorgang.VorgangNr)
        Dim Pos = Vorgang.Bestellpositionen.Single()
        Assert.Equal("1|1|3|AB|70001|Testbuch|Kunz", String.Join("|", LfdNr, Pos.LfdNr, Pos.Menge, Pos.UnserZeichen, Pos.UrLieferantNr, Pos.Artikel.Bezeichnung, Pos.Abholername))
    End Sub
End Class

''' <summary>One LiBraS database for all tests here: a second fixture would move the connection to another server.</summary>
<CollectionDefinition("LiBraS")>
Public Class LibrasCollection
    Implements ICollectionFixture(Of LibrasFixture)
End Class
