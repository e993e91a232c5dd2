Imports Quatero.Kundendienst.Allgemein
Imports Xunit

''' <summary>Installations of the customer service and their due dates, on the SQL Server stand-in.</summary>
Public Class KDAnlageTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub AnInstallationWithADueDateIsSavedAndFoundUnderItsAddress()
        ' The tree as the service screens build it: address > installation > due dates.
        Dim adrBaum = KDBaumProviderBasis.AddChild(0, KDObjectTyp.Adresse, 4711)
        Dim anlageID = New KDAnlage With {.Bezeichnung = "Gastherme Keller", .MakroID = 3}.Anlegen()
        Dim anlBaum = KDBaumProviderBasis.AddChild(adrBaum, KDObjectTyp.Beschreibung, anlageID)
        Dim fällBaum = KDBaumProviderBasis.AddChild(anlBaum, KDObjectTyp.Fälligkeiten)
        KDFälligkeitProvider.FälligkeitenAnlegenFürBaumID(fällBaum, New KDFälligkeitCollection From {
            New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #10/1/2025#, .Intervall = 5, .Wartung = True}})

        Dim anlage = KDAnlage.GetAnlagenZuAdr(4711).Single()
        Assert.Equal({anlageID, 3}, {anlage.AnlageID, anlage.MakroID})
        Assert.Equal("Gastherme Keller", anlage.Bezeichnung)
        Assert.Equal(4711, KDAnlage.GetAdrNummerZuAnlageID(anlageID))
        ' The due-date nodes are found from the address, two levels down.
        Dim knoten = KDConnect.GetChildIDsFromBaumID(adrBaum, KDObjectTyp.Fälligkeiten).Single()
        Dim fällig = KDFälligkeitProvider.GetFälligkeiten(knoten.BaumID).Single()
        Assert.Equal({#10/1/2025#}, {fällig.Fälligkeit})
        Assert.Equal({"Wartung", "jährlich"}, {fällig.Bezeichnung, fällig.GetIntervallBezeichnung()})
        Assert.True(fällig.Wartung)
    End Sub

    <Fact>
    Public Sub ANewInstallationTakesTheNextNumberAndSavingKeepsItsTemplate()
        Dim erste = New KDAnlage With {.Bezeichnung = "Ölkessel", .MakroID = 2}
        Dim id = erste.Anlegen()
        Dim zweite = New KDAnlage With {.Bezeichnung = "Solar", .MakroID = 4, .Gesperrt = True}
        Assert.Equal(id + 1, zweite.Anlegen())

        ' Saving writes name and lock, not the template; without the lock flag the stored lock stays.
        zweite.Bezeichnung = "Solaranlage Dach"
        zweite.MakroID = 9
        zweite.Gesperrt = False
        zweite.Speichern(False)
        Dim gelesen As New KDAnlage(id + 1)
        gelesen.Nachlesen()
        Assert.Equal({"Solaranlage Dach", "4", "True"}, {gelesen.Bezeichnung, CStr(gelesen.MakroID), CStr(gelesen.Gesperrt)})
    End Sub

    ''' <summary>
    ''' The totals a service order shows (KDDetailVorgang): lines at the calculation kind's price
    ''' less their discount, the surcharge line shared out on material and labour of its range, and
    ''' the gross profit over purchase prices, per labour hour.
    ''' </summary>
    <Fact>
    Public Sub TheTotalsOfAServiceOrderGiveItsGrossProfit()
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, KalkulationsArt, MWST) VALUES ('R-14', 'L', 0.19);" &
            "INSERT INTO KleinteilElemente (KopfNummer, LaufendeNummer, Kennziffer, Stueck, Vk1, Vk2, Ek, Rabatt, [Zähler]) VALUES ('R-14', 1, 'AP', 2, 50, 60, 30, -10, 1);" &
            "INSERT INTO KleinteilElemente (KopfNummer, LaufendeNummer, Kennziffer, Stueck, Vk1, Vk2, Ek, [Zähler]) VALUES ('R-14', 2, 'LP', 2, 40, 45, 25, 2);" &
            "INSERT INTO KleinteilElemente (KopfNummer, LaufendeNummer, Kennziffer, Stueck, Vk1, Vk2, VonPos, BisPos, [Zähler]) VALUES ('R-14', 3, 'ZU', 10, 1.7, 1.7, 1, 2, 3)")
        Dim s = KDRegieProviderBasis.GetVorgangGesamt("R-14")
        Assert.Equal({187.0, 222.53}, {s.GesamtNetto, s.GesamtBrutto})
        Assert.Equal({90.0, 60.0, 80.0, 50.0}, {s.Material_Verkauf, s.Material_Einkauf, s.Lohn_Verkauf, s.Lohn_Einkauf})
        Assert.Equal({17.0, 9.0, 8.0}, {s.Zuschlag_Verkauf, s.Material_Zuschlag, s.Lohn_Zuschlag}.Select(Function(x) Math.Round(x, 6)))
        Assert.Equal({77.0, 38.5}, {s.Rohertrag, s.Rohertrag_Stunde})
    End Sub

End Class
