' Tests the address batch functions and the address tree search against the database. The helper
' Stapel fills the batch with an address number range, and every batch call after it works only on
' the ticked rows of that batch, kept in AdrAuswahlStapel. InteresseStapelSetzen and
' FelderStapelZuweisen return how many addresses they changed, which the asserts check. The tree
' search returns hits keyed by address number, each carrying its note and contact flags.
Imports BelleTra.Adressen
Imports AdrGruppe = BelleTra.Adressen.Allgemein.AdrGruppe
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>The batch functions (an interest, a field for the picked addresses) and the tree search of 020.</summary>
Partial Public Class AdrBaumTests

    ''' <summary>The batch of this computer over the addresses from von to bis, all ticked.</summary>
    Private Shared Sub Stapel(von As Integer, bis As Integer)
        ' Puts every address numbered from von to bis into the batch, so both addresses a test has
        ' just created are in it.
        AdrConnect.DatenSucheStapel(New AdrEingrFilter With {.NummerVon = von, .NummerBis = bis}, False)
    End Sub

    <Fact>
    Public Sub StapelInteresse_WirdDenGewaehltenAdressenGesetztUndGenommen()
        ' The two fresh addresses span the range that Stapel then covers.
        Dim a = NeueAdresse("Leser"), b = NeueAdresse("Leserin")
        ' Creates an interest label in group 1 and reads back its generated id, which both the
        ' assignment and the batch calls use.
        SqlConnect.RunSql("INSERT INTO AdressenInteressenBezeichnungen (AdrGruppe, InteressenID, Bezeichnung) VALUES (1, 'KRIMI', 'Krimis')")
        Dim bezId = CInt(SqlConnect.GetOneValue("SELECT AdrInterBezID FROM AdressenInteressenBezeichnungen WHERE InteressenID = 'KRIMI'"))
        ' Address a already has the interest, so adding it to the batch can only change b.
        SqlConnect.RunSql("INSERT INTO [AdressenInteressen Neu] (AdrGruppe, AdrNr, InteressenID, AdrInterBezID) VALUES (1, " & a.Nummer & ", 'KRIMI', " & bezId & ")")
        Stapel(a.Nummer, b.Nummer)

        ' Only b lacks it; setting twice changes nothing more.
        Assert.Equal(1, AdrConnect.InteresseStapelSetzen(bezId, AdrConnect.InteresseSetzenOption.InteresseHinzufügen))
        Assert.Equal(0, AdrConnect.InteresseStapelSetzen(bezId, AdrConnect.InteresseSetzenOption.InteresseHinzufügen))
        ' Both addresses now hold the interest, once each.
        Assert.Equal(2, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM [AdressenInteressen Neu] WHERE AdrInterBezID = " & bezId)))
        ' Deleting removes it from both ticked addresses, so two rows are reported.
        Assert.Equal(2, AdrConnect.InteresseStapelSetzen(bezId, AdrConnect.InteresseSetzenOption.InteresseLöschen))
        Assert.Equal(0, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM [AdressenInteressen Neu] WHERE AdrInterBezID = " & bezId)))
    End Sub

    <Fact>
    Public Sub StapelFeld_WirdNurDenAngehaktenAdressenZugewiesen()
        Dim a = NeueAdresse("Feld1"), b = NeueAdresse("Feld2")
        Stapel(a.Nummer, b.Nummer)
        ' Unticks b, so the field assignments below reach only a.
        SqlConnect.RunSql("UPDATE AdrAuswahlStapel SET Auswahl = 0 WHERE Nummer = " & b.Nummer)

        ' The value is passed as an SQL literal with its inner quote doubled, and it is stored as
        ' Köln's Mitte.
        Assert.Equal(1, AdrConnect.FelderStapelZuweisen("Ort", "'Köln''s Mitte'", -1))
        ' With an empty field name, the number 3 selects the user field Userdef3 in
        ' AdressenUserdef instead of a column of Adressen.
        Assert.Equal(1, AdrConnect.FelderStapelZuweisen("", "'Stammkunde'", 3))
        ' b keeps its original place Bonn because it was unticked.
        Assert.Equal("Köln's Mitte|Bonn", SqlConnect.GetOneValue("SELECT Ort FROM Adressen WHERE Gruppe = 1 AND Nummer = " & a.Nummer) & "|" &
                     SqlConnect.GetOneValue("SELECT Ort FROM Adressen WHERE Gruppe = 1 AND Nummer = " & b.Nummer))
        Assert.Equal("Stammkunde", SqlConnect.GetOneValue("SELECT Userdef3 FROM AdressenUserdef WHERE AdrGruppe = 1 AND AdrNummer = " & a.Nummer))
    End Sub

    <Fact>
    Public Sub Baumsuche_FindetDieAdresseMitIhrenAbschnitten()
        Dim adr = NeueAdresse("Baumsuche")
        ' One logbook note for the address, which the hit must count.
        SqlConnect.RunSql("INSERT INTO AdressenLogbuch (AdrGruppe, AdrNummer, Bemerkung) VALUES (1, " & adr.Nummer & ", 'Notiz')")

        ' The lower-case prefix "baumsu" still finds the search name "Baumsuche".
        Dim treffer = AdrConnect.DatenSucheBaumResultAdressObjects("baumsu", AdrGruppe.Kunde, Allgemein.AdrConnect.AdrSuchFelderOption.NummerUndSuchname)
        Assert.Equal({adr.Nummer}, treffer.Select(Function(t) t.Nummer).ToArray())
        ' AnzahlNotizen counts the single logbook row inserted above.
        Assert.Equal("Baumsuche|Bonn|1", treffer(adr.Nummer).SuchName & "|" & treffer(adr.Nummer).Ort & "|" & treffer(adr.Nummer).AnzahlNotizen)
        ' The note flag is set by that logbook row, while the address has no contact.
        Assert.True(treffer(adr.Nummer).NotizenAktiv AndAlso Not treffer(adr.Nummer).KontaktAktiv)
        ' Adding the word xyz, which the address does not contain, leaves no hit at all.
        Assert.Empty(AdrConnect.DatenSucheBaumResultAdressObjects("baumsu xyz", AdrGruppe.Kunde, Allgemein.AdrConnect.AdrSuchFelderOption.NummerUndSuchname))
    End Sub
End Class
