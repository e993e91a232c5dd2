Imports Quatero.Bestellwesen.Daten
Imports Xunit

''' <summary>
''' Orders of goods on the SQL Server stand-in, through the part's data classes: a head stored
''' through its collection, its lines, and the numbers of the orders made for a project.
''' BestellungAnlegen, which joins them for the order screen, shows WPF message boxes in the
''' same methods, which Mono can't load.
''' </summary>
Public Class BestellungTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    ''' <summary>A new order head as BestellungAnlegen makes it: loaded (none yet), then added to the collection, which stores it.</summary>
    Private Shared Function NeuerKopf(Nummer As String, HKZ As String, BestellInfo As String, Optional KommissionsNr As String = "") As clsDaten_BestellKopf
        Dim kopf As New clsDaten_BestellKopf With {.Nummer = Nummer}
        Assert.False(kopf.Nachlesen())
        kopf.NeuerVorgang()
        With kopf.Rows(0)
            .HKZ = HKZ
            .BestellInfo = BestellInfo
            .KommissionsNr = KommissionsNr
            .Speichern()
        End With
        Return kopf
    End Function

    <Fact>
    Public Sub EineBestellungMitIhrenPositionenWirdAngelegt()
        Dim kopf As New clsDaten_BestellKopf
        Dim nummer = kopf.Get_NeueVorgangsNummer_Lager()
        Assert.Equal("Lager_0001", nummer)
        NeuerKopf(nummer, "GH1", "Lager")

        Dim elemente As New clsDaten_BestellElemente With {.KopfNummer = nummer}
        For Each artikel In {"4711", "4712"}
            elemente.Neu()
            With elemente.Rows(0)
                .HKZ = "GH1"
                .BestellNummer = artikel
                .Stueck = 3
                .Ek = 2.5
                .Speichern()
            End With
        Next

        ' The next stock order counts on; the head and its two lines read back in their order.
        Assert.Equal("Lager_0002", kopf.Get_NeueVorgangsNummer_Lager())
        kopf.Nummer = nummer
        Assert.True(kopf.Nachlesen())
        Assert.Equal({"GH1", "Lager"}, {kopf.Rows(0).HKZ, kopf.Rows(0).BestellInfo})
        Dim gelesen As New clsDaten_BestellElemente With {.KopfNummer = nummer}
        gelesen.Get_Bestellungen_Elemente()
        Assert.Equal({1, 2}, gelesen.Rows.Select(Function(r) r.LaufendeNummer))
        Assert.Equal({"4711", "4712"}, gelesen.Rows.Select(Function(r) r.BestellNummer))
        Assert.Equal({3.0, 2.5}, {gelesen.Rows(1).Stueck, gelesen.Rows(1).Ek})

        gelesen.LaufendeNummer = 1
        gelesen.Löschen()
        gelesen.Get_Bestellungen_Elemente()
        Assert.Equal("4712", gelesen.Rows.Single().BestellNummer)
    End Sub

    <Fact>
    Public Sub DieBestellungenEinesProjektsZaehlenUnterSeinerNummerWeiter()
        Dim kopf As New clsDaten_BestellKopf
        Dim kommission As String = Nothing
        Assert.Equal("P700000001", kopf.Get_NeueVorgangsNummer_Projekt("P7", kommission))
        Assert.Equal("", kommission)
        NeuerKopf("P700000001", "GH1", "AB P7", "Halle 3")
        ' An order of project P70 shares the first characters but not the project.
        NeuerKopf("P700000005", "GH1", "AB P70")

        Assert.Equal("P700000002", kopf.Get_NeueVorgangsNummer_Projekt("P7", kommission))
        Assert.Equal("Halle 3", kommission)
        kopf.Nummer = "P7"
        Assert.True(kopf.BestellungenEinesAuftrags(Vorgabewerte.eDatenQuelle.Projekt))
        Assert.Equal("P700000001", kopf.Rows.Single().Nummer)
    End Sub

    <Fact>
    Public Sub SucheUndDrucklisteFindenDieBestellungen()
        With NeuerKopf("Frei_0101", "GHS", "FREI").Rows(0)
            .Name1 = "Sanitär Groß"
            .Speichern()
        End With
        NeuerKopf("Frei_0102", "GHT", "FREI")
        Dim elemente As New clsDaten_BestellElemente With {.KopfNummer = "Frei_0102"}
        elemente.Neu()
        elemente.Rows(0).BestellNummer = "R-815"
        elemente.Rows(0).Speichern()

        ' The search by a term of the name, then by the order number of a line.
        Dim liste As New clsDaten_BestellKopf_Anzeige With {.SuchBegriff = "groß"}
        liste.Get_Bestellungen()
        Assert.Equal("Frei_0101", liste.Rows.Single().Nummer)
        liste = New clsDaten_BestellKopf_Anzeige With {.Artikel_Bestellnr = "R-8*"}
        liste.Get_Bestellungen()
        Assert.Equal("Frei_0102", liste.Rows.Single().Nummer)

        ' The print list by supplier range.
        liste = New clsDaten_BestellKopf_Anzeige With {.Von_Lieferant_HKZ = "GHS", .Bis_Lieferant_HKZ = "GHS"}
        liste.Get_Bestellungen_DruckVorschau()
        Assert.Equal("Frei_0101", liste.Rows.Single().Nummer)
    End Sub

    <Fact>
    Public Sub NeueArtikelzeilenZaehlenLaufendeUndPositionsnummerWeiter()
        NeuerKopf("Frei_0201", "GH1", "FREI")
        Dim elemente As New clsDaten_BestellElemente With {.KopfNummer = "Frei_0201"}
        Dim erste = elemente.AddArtikel()
        Dim zweite = elemente.AddArtikel()
        Assert.Equal({"1 0001", "2 0002"}, {erste.LaufendeNummer & " " & erste.PositionsNummer, zweite.LaufendeNummer & " " & zweite.PositionsNummer})
        elemente.Get_Bestellungen_Elemente()
        Assert.Equal(2, elemente.Rows.Count)
    End Sub

    <Fact>
    Public Sub LieferscheinUebersichtZeigtDieGebuchtenLieferscheineEinesProjekts()
        NeuerKopf("P900000001", "GH1", "AB P9")
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO BestellWarenEin (KopfNummer, LieferscheinNummer, Stueck, HKZ, BestellNummer, Gebucht) VALUES " &
                                                  "('P900000001', 'LS-1', 5, 'GH1', '4711', 1), ('P900000001', 'LS-2', 1, 'GH1', '4711', 0)")
        Dim liste As New clsDaten_BestellWarenEin_LS_Kopf_Uebersicht(Nothing) With {.AB_Nummer = "P9", .NurBestaetigte = True}
        liste.Get_LieferscheineFürUebersicht()
        Assert.Equal("P900000001 LS-1", liste.Rows.Single().Nummer & " " & liste.Rows.Single().LieferscheinNummer)
    End Sub

    <Fact>
    Public Sub DieLagerbestellungFuelltArtikelUnterDemMindestbestandAufDenOptimalbestandAuf()
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Artikel (HKZ, BestellNr, ArtikelNummer, Text1, HauptWarenGruppe) VALUES " &
                                                  "('GL1', 'L-1', 'N-1', 'Rohr', 'WL'), ('GL1', 'L-2', 'N-2', 'Muffe', 'WL'), ('GL1', 'L-3', 'N-3', 'Bogen', 'WX')")
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO LagerKopf (LagerArtikelIdent, Lagernummer, HKZ, BestellNr, [Min Bestand], [Max Bestand], [Opt Bestand], Lagerbestand) VALUES " &
                                                  "(9001, 1, 'GL1', 'L-1', 10, 50, 30, 4), (9002, 1, 'GL1', 'L-2', 10, 50, 30, 12), (9003, 1, 'GL1', 'L-3', 10, 50, 30, 0)")
        ' Two pieces of L-1 are on order already and count as stock.
        NeuerKopf("Frei_0901", "GL1", "FREI")
        Dim elemente As New clsDaten_BestellElemente With {.KopfNummer = "Frei_0901"}
        elemente.Neu()
        With elemente.Rows(0)
            .HKZ = "GL1"
            .BestellNummer = "L-1"
            .Stueck = 2
            .Speichern()
        End With

        Dim bestellung As New BestellungAnlegen With {.VonLager = 1, .AuffuellArt = 1, .VonWarenGruppe = "WL", .BisWarenGruppe = "WL",
                                                      .DatenQuelle = Vorgabewerte.eDatenQuelle.Lager}
        ' The article prices (ArtikelPreis) and texts (Artikel_Text) are read without an error box: one that appears is noted and closed.
        Dim Fehlermeldung As Boolean = False
        Dim Schliessen As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Schliessen.Tick, Sub()
                                        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Where(Function(x) x.Modal).ToList()
                                            Fehlermeldung = True
                                            f.Close()
                                        Next
                                    End Sub
        Schliessen.Start()
        ' The part's settings start the program (ProgInit) under the company Evrovan; the test's database is set again after.
        Dim Verbindung = Quatero.Basis.Datenbank.SqlConnect.ConnectionString
        VorgabenVerwalten.globalVorgaben()
        Quatero.Basis.Registry.RegistryStr.RegistryFirma = "SqlServerTest"
        Quatero.Basis.Datenbank.SqlConnect.ConnectionString = Verbindung
        Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(Verbindung)
        Assert.True(bestellung.LagerBestellung())
        Schliessen.Dispose()
        Assert.False(Fehlermeldung)
        Dim auswahl As New clsDaten_BestellElementeAuswahl
        auswahl.Lesen(clsDaten_BestellElementeAuswahl.eLeseArt.Alle)
        Dim zeile = auswahl.Rows.Single()
        Assert.Equal({"L-1", "N-1", "Rohr"}, {zeile.BestellNummer, zeile.ArtikelNummer, zeile.Text1})
        Assert.Equal(24.0, zeile.Stueck)
    End Sub

End Class
