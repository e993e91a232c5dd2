Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Projektauftrag
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The order search as the Access front end starts it (evrovanProjektRegieSuche.SucheStarten),
''' against the SQL Server stand-in with orders the test puts in: a search term that is an order's
''' number takes that order at once.
''' </summary>
Public Class ProjektRegieSucheTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True   ' the user comes from the program, not from an Access host
    End Sub

    <Fact>
    Public Sub TheSearchFindsAnOrderByItsNumber()
        SqlConnect.RunSql("INSERT INTO Auftrag (AuftragNr) VALUES ('P-20')")
        Dim Suche As New evrovanProjektRegieSuche
        Assert.True(Suche.SucheStarten("p-20", True, False))
        Assert.Equal({"P", "P-20"}, {Suche.GewählterVorgang_Art, Suche.GewählterVorgang_AuftragNr})
    End Sub

    <Fact>
    Public Sub TheSearchOfBothKindsFindsASmallOrderByItsNumber()
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer) VALUES ('R-20')")
        Dim Suche As New evrovanProjektRegieSuche
        Assert.True(Suche.SucheStarten("R-20", True, True))
        Assert.Equal({"R", "R-20"}, {Suche.GewählterVorgang_Art, Suche.GewählterVorgang_AuftragNr})
    End Sub

    ''' <summary>
    ''' The plain search (one thread) with the form's default date range "Eingrenzung": the customer's
    ''' search name finds the one order of that customer.
    ''' </summary>
    <Fact>
    Public Sub ThePlainSearchFindsAnOrderByItsCustomer()
        SqlConnect.RunSql("INSERT INTO Auftrag (AuftragNr, Datum, PROBEZ, Status) VALUES ('P-40', '2019-05-02', 'Dach', 40)")
        SqlConnect.RunSql("INSERT INTO Auftrag_Adr (Gruppe, AuftragNr, AuftragStatus, SonstKey, SuchName) VALUES (21, 'P-40', 0, '', 'MOSER')")
        SqlConnect.RunSql("INSERT INTO Auftrag (AuftragNr, PROBEZ) VALUES ('P-41', 'Dach')")
        SqlConnect.RunSql("INSERT INTO Auftrag_Adr (Gruppe, AuftragNr, AuftragStatus, SonstKey, SuchName) VALUES (21, 'P-41', 0, '', 'KERN')")
        VorgabeInt.SaveVorgabewert("AUFTR_MultiThreadingSuche", 0)
        Dim Suche As New evrovanProjektRegieSuche With {.ProgID = "T56"}
        Assert.True(Suche.SucheStarten("moser", True, False))
        Assert.Equal({"P", "P-40"}, {Suche.GewählterVorgang_Art, Suche.GewählterVorgang_AuftragNr})
        ' The list names the order's status.
        Assert.Equal("Auftrag", SqlConnect.GetOneValue("SELECT StatusText FROM TMPAuftragSucheErgebnis WHERE ProgID = 'T56' AND AuftragNr = 'P-40'"))
    End Sub

    <Fact>
    Public Sub TheRegieSearchFindsASmallOrderByItsSiteAndItsDescription()
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, Bezeichnung, Suchname, B_Suchname) VALUES ('R-40', 5, 'Therme warten', 'HAUSVERWALTUNG', 'BERGER')")
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, Bezeichnung, Suchname, B_Suchname) VALUES ('R-41', 5, 'Rohrbruch', 'HAUSVERWALTUNG', 'BERGER')")
        Dim Suche As New evrovanProjektRegieSuche With {.ProgID = "T57"}
        ' "berger" stands in the site of both orders, "therme" only in the description of R-40.
        Assert.True(Suche.SucheStarten("berger therme", False, True))
        Assert.Equal({"R", "R-40"}, {Suche.GewählterVorgang_Art, Suche.GewählterVorgang_AuftragNr})
    End Sub

    <Fact>
    Public Sub TheSearchOnSeveralThreadsFindsAnOrderByWordsOfItsHeadAndOfItsCustomer()
        SqlConnect.RunSql("INSERT INTO Auftrag (AuftragNr, Datum, PROBEZ) VALUES ('P-30', '" & Date.Today.ToString("yyyy-MM-dd") & "', 'Bad Umbau')")
        SqlConnect.RunSql("INSERT INTO Auftrag_Adr (Gruppe, AuftragNr, AuftragStatus, SonstKey, SuchName, Name1) VALUES (21, 'P-30', 0, '', 'HUBER', 'Anna Huber')")
        SqlConnect.RunSql("INSERT INTO Auftrag (AuftragNr, Datum, PROBEZ) VALUES ('P-31', '" & Date.Today.ToString("yyyy-MM-dd") & "', 'Heizung')")
        SqlConnect.RunSql("INSERT INTO Auftrag_Adr (Gruppe, AuftragNr, AuftragStatus, SonstKey, SuchName, Name1) VALUES (21, 'P-31', 0, '', 'HUBER', 'Anna Huber')")
        VorgabeInt.SaveVorgabewert("AUFTR_MultiThreadingSuche", 1)
        ' The user's stored date range of the search.
        For Each Bereich In {New Quatero.Basis.Registry.RegistryStr, New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.Benutzer)}
            Bereich.SaveSetting("ProjektSuche_DatumEingrenzung", "Aktuelles Jahr", "")
        Next
        Dim Suche As New evrovanProjektRegieSuche With {.ProgID = "T55", .VorgangArtWechselErlauben = True}
        ' "huber" stands in the customer address of both orders, "bad" only in the head of P-30.
        Assert.True(Suche.SucheStarten("huber bad", True, False))
        Assert.Equal({"P", "P-30"}, {Suche.GewählterVorgang_Art, Suche.GewählterVorgang_AuftragNr})
    End Sub

    <Fact>
    Public Sub ASearchFieldTakenOutIsLeftOutOfThePlainSearch()
        Using Suche As New frmProjektauftragSuchen, Felder As New frmSuchfelderFestlegen
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       Dim Liste = Felder.Controls.OfType(Of CheckedListBox)().Last()
                                       Liste.SetItemChecked(Liste.Items.IndexOf("Suchname"), False)
                                       Felder.AcceptButton.PerformClick()
                                   End Sub
            timer.Start()
            Felder.ShowDialog(Suche)
        End Using
        ' Bit 1 (Suchname) goes; the other address fields of the default 1937 stay.
        Assert.Equal(1936, VorgabeInt.GetVorgabewert("AUFTR_AdrSuchfelder_1", 1937))
    End Sub
End Class
