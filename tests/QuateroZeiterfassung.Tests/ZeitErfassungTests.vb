Imports Quatero.Basis.Datenbank
Imports Quatero.Zeiterfassung
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Time bookings and month closings of the time recording (002), on the SQL Server stand-in.</summary>
Public Class ZeitErfassungTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub EineImportierteBuchung_WirdGespeichertUndWiedergefunden()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, LohnkostenProStunde) VALUES (701, 4, 'Monteur', 42.5)")
        Dim buchung As New ZeitErfImportKlasse With {.AdrNr = 701, .AdrGr = 4, .Datum = #3/10/2026#, .strArt = "P", .strProjektNr = "P-17",
            .strVon = #3/10/2026 7:00:00 AM#, .strBis = #3/10/2026 3:30:00 PM#, .strPause = 0.5, .strStunden = 8, .strMulti = 1, .strBemerkung = "Heizung"}
        Assert.True(buchung.InsertInto())

        Assert.True(ZeitErfAllgemein.GetDataAvailable("ZF_Personal_Zeiten", "AdrNummer = 701 AND ProjektNr = 'P-17' AND Menge = 8"))
        ' The employee's hourly labour cost replaces whatever the import brought along.
        Assert.Equal(42.5, CDbl(SqlConnect.GetOneValue("SELECT LohnkostenEinzel FROM ZF_Personal_Zeiten WHERE AdrNummer = 701")))
        Assert.False(ZeitErfAllgemein.GetDataAvailable("ZF_Personal_Zeiten", "AdrNummer = 702"))
    End Sub

    <Fact>
    Public Sub EinMonatsabschluss_GiltNurFuerSeinenMonat()
        SqlConnect.RunSql("INSERT INTO ZeitErf_Monatsabschluß (AdrNr, AdrGrp, Monat, UrlaubRest, ÜStdRest) VALUES (703, 4, '03/2026', 80, 12.5)")
        Assert.True(ZeitErfAllgemein.MonatsabschlussGebucht(703, #3/31/2026#))
        Assert.False(ZeitErfAllgemein.MonatsabschlussGebucht(703, #4/1/2026#))
        Assert.False(ZeitErfAllgemein.MonatsabschlussGebucht(704, #3/31/2026#))
    End Sub

End Class
