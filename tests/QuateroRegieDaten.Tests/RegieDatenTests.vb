Imports Quatero.Basis.Datenbank
Imports Quatero.RegieDaten
Imports Xunit

''' <summary>
''' A work order as the online order view (097 AuftragFuerWebService) keeps it: read by
''' RegieAuftrag.KopfLesen, changed, written by KopfSchreiben and read back. The work done belongs
''' to the order's current appointment (KT_ABA_Termin), which the first read creates.
''' </summary>
<Collection("Datenbank")>
Public Class RegieDatenTests

    <Fact>
    Public Sub EinArbeitsauftragWirdGeschriebenUndWiederGelesen()
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO KleinteilKopf (Nummer, Art, AktuelleTerminNr, KundenNummer, Gruppe, Name1, Beschreibung) VALUES ('A-7001', 5, '01', 4711, 1, 'Maier', 'alt')"
        cmd.ExecuteNonQuery()

        Dim ra As New RegieAuftrag("A-7001")
        Assert.True(ra.KopfLesen())
        Assert.Equal("alt", ra.Auftrag.Beschreibung)
        ra.Auftrag.Beschreibung = "Heizung entlüften"
        ra.Auftrag.DurchgeführteArbeiten = "Ventile getauscht"
        ra.Auftrag.ABA_Status = "erledigt"
        ra.KopfSchreiben()

        Dim wieder As New RegieAuftrag("A-7001")
        Assert.True(wieder.KopfLesen())
        Assert.Equal({"Heizung entlüften", "Ventile getauscht", "erledigt"},
                     {wieder.Auftrag.Beschreibung, wieder.Auftrag.DurchgeführteArbeiten, wieder.Auftrag.ABA_Status})
        Assert.Equal("Ventile getauscht", wieder.ABATerminDaten.DurchgeführteArbeiten)
        Assert.Equal({4711, 1}, {wieder.AdresseRechnung.KundenNummer, CInt(wieder.AdresseRechnung.Gruppe)})
        Assert.Equal("Maier", wieder.AdresseRechnung.Name1)
        ' Writing keeps one head and one appointment: both are updated, not added again.
        Assert.Equal(1, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM KleinteilKopf WHERE Nummer = 'A-7001'")))
        Assert.Equal(1, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM KT_ABA_Termin WHERE Nummer = 'A-7001'")))
    End Sub

    ''' <summary>
    ''' Lines put into a small order take the next running number, counter and position number;
    ''' moving the lines makes room at the top, and the order total counts every line at the
    ''' price the calculation kind picks (L: Vk1).
    ''' </summary>
    <Fact>
    Public Sub NeueZeilenWerdenDurchnummeriertVerschobenUndSummiert()
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, KalkulationsArt, AktuelleTerminNr, MWST) VALUES ('A-7002', 'L', '01', 0.19)")
        Dim pos As New Positionsdaten("A-7002")
        Assert.True(pos.AddArtikel_Material())
        pos.Stueck = 2 : pos.Vk1 = 50 : pos.Vk2 = 99
        pos.DatenSchreiben()
        Assert.True(pos.AddArtikel_Lohn())
        Assert.Equal({2L, 2L}, {CLng(pos.LaufendeNummer), CLng(pos.Zähler)})
        Assert.Equal("002", pos.PositionsNummer)
        pos.Stueck = 3 : pos.Vk1 = 40
        pos.DatenSchreiben()

        pos.Verschieben(1, 1)
        Assert.Equal("2,3", String.Join(",", SqlConnect.GetData("SELECT LaufendeNummer FROM KleinteilElemente WHERE KopfNummer = 'A-7002' ORDER BY LaufendeNummer").Rows.Cast(Of DataRow).Select(Function(r) r(0))))

        Dim summe As New Berechnungen("A-7002")
        summe.VorgangSummeBerechnen(False)
        Assert.Equal(220.0, summe.GesamtSumme)
        Assert.Equal({100.0, 120.0}, {summe.GesamtMaterial, summe.GesamtLohn})
    End Sub

    ''' <summary>
    ''' The order list of the order tool (GetLokalSqlResult, as 097 fills its order grid): the temp list
    ''' of this program instance is made anew from the recent work orders, and other kinds stay out.
    ''' </summary>
    <Fact>
    Public Sub DieAuftragslisteNimmtDieNeuenArbeitsauftraege()
        Dim Heute = Date.Today.ToString("yyyy-MM-dd")
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, ErfassungsDatum, Bezeichnung) VALUES ('A-7101', 5, '" & Heute & "', 'Therme')")
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, ErfassungsDatum) VALUES ('A-7102', 1, '" & Heute & "')")
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, ErfassungsDatum) VALUES ('A-7103', 5, '2001-01-01')")
        Dim Liste = AllgemeineFunktionen.FormularFunktionen.GetLokalSqlResult(RegieAuftrag.LeseArt.Tabelle_ABA_Online, "Vorgang LIKE 'A-71%'", False, True)
        Assert.Equal("A-7101:Therme", String.Join(",", Liste.DataTable.Rows.Cast(Of DataRow).Select(Function(r) r("Vorgang") & ":" & r("Bezeichnung"))))
    End Sub

    ''' <summary>The timesheet (097 Stundenzettel): a fitter's hours of the period, in hours, with the site.</summary>
    <Fact>
    Public Sub DerStundenzettelZeigtDieStundenDesMonteurs()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, Name1) VALUES (77, 4, 'Monteur Lutz')")
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, B_Suchname) VALUES ('A-7201', 5, 'BERGER')")
        SqlConnect.RunSql("INSERT INTO KT_ABA_Online_Stunden (KopfNummer, Von, Bis, Dauer, Monteur, LfdNr_Termin, Verrechnet) VALUES ('A-7201', '2024-03-05 08:00:00', '2024-03-05 09:30:00', 90, 77, '01', 0)")
        SqlConnect.RunSql("INSERT INTO KT_ABA_Online_Stunden (KopfNummer, Von, Bis, Dauer, Monteur, LfdNr_Termin, Verrechnet) VALUES ('A-7201', '2024-04-05 08:00:00', '2024-04-05 09:00:00', 60, 77, '01', 0)")
        Dim Zettel = New RegieAuftrag().GetStundenZettelDt(#3/1/2024#, #3/31/2024#, 77)
        Assert.Equal("Monteur Lutz;BERGER;1.5", String.Join("|", Zettel.Rows.Cast(Of DataRow).Select(Function(r) r("MonteurName") & ";" & r("B_Suchname") & ";" & CDbl(r("Dauer_Stunden")).ToString(Globalization.CultureInfo.InvariantCulture))))
    End Sub

End Class

''' <summary>One SQL Server stand-in for all test classes.</summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class
