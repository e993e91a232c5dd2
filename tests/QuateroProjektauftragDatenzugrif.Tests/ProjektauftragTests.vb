Imports Quatero.Projektauftrag.Datenzugriff
Imports Xunit
Imports Arten = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
Imports Status = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus

''' <summary>
''' Project orders on the SQL Server stand-in, through the part's shared order functions, its
''' position adapter and its order class. The position classes themselves hold WPF types, which
''' Mono does not load.
''' </summary>
Public Class ProjektauftragTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        ' The connection string of the TableAdapters, as the host sets it.
        clsVorgaben.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
    End Sub

    <Fact>
    Public Sub AnOrderWithAPositionIsStoredAndReadBack()
        evrovanProjektauftrag.ProjektauftragAnlegen("P-1", Status.StatusAuftragBestätigung, 0, "Müller", "Bad Umbau")
        Assert.True(evrovanProjektauftrag.AuftragExist("P-1"))

        ' The order confirmation's positions, through the adapter the position list writes with.
        Using TA As New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
            Dim T = TA.GetDataByAuftragNr("P-1")
            Dim P = T.NewAuftrag_PositionenRow
            P.AuftragNr = "P-1"
            P.LfdZaehler = 1
            P.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(1)
            P.Kurz1 = "Waschtisch"
            P.MENGE = 2
            P.ZeilenTyp = Arten.Z_Pos
            T.AddAuftrag_PositionenRow(P)
            TA.Update(T)
        End Using

        Using TA As New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
            Dim P = TA.GetDataByAuftragNr("P-1").Single()
            Assert.Equal({"Waschtisch", "2", "000001"}, {P.Kurz1, P.MENGE.ToString, P.LfdNummer})
            TA.DeletePosition("P-1", 1)
            Assert.Empty(TA.GetDataByAuftragNr("P-1"))
        End Using
        Assert.Equal("Bad Umbau", New clsProjektauftrag("P-1").ProjektDaten.Bezeichnung)
    End Sub

    Private Shared Sub AngebotsPosition(AuftragNr As String, LfdZaehler As Integer, LfdNummer As Integer, Text As String)
        Using TA As New tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
            Dim T = TA.GetDataByAuftragNr(AuftragNr)
            Dim P = T.NewAuftrag_Positionen_AngebotRow
            P.AuftragNr = AuftragNr : P.LfdZaehler = LfdZaehler : P.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(LfdNummer)
            P.Kurz1 = Text : P.MENGE = 1 : P.NACHTRKZ = "" : P.ZeilenTyp = Arten.Z_Pos
            T.AddAuftrag_Positionen_AngebotRow(P)
            TA.Update(T)
        End Using
    End Sub

    Private Shared Function AuftragsPositionen(AuftragNr As String) As String()
        Using TA As New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
            Return TA.GetDataByAuftragNr(AuftragNr).OrderBy(Function(P) P.LfdNummer).Select(Function(P) P.LfdNummer & " " & P.Kurz1).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub AnOffersPositionsAreTakenIntoTheOrder()
        evrovanProjektauftrag.ProjektauftragAnlegen("P-3", Status.StatusAngebot, 0, "Meier", "Heizung")
        AngebotsPosition("P-3", 11, 1, "Kessel")
        AngebotsPosition("P-3", 12, 2, "Speicher")
        ' The move tells the user in a message box, which is confirmed here.
        Dim Meldungen = 0
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick, Sub()
                                   For Each Dlg In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       Meldungen += 1
                                       Dlg.Close()
                                   Next
                               End Sub
        Timer.Start()
        Try
            evrovanProjektauftrag.Move_Auftrag_Positionen_Angebot_In_Auftrag_Positionen(Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu(), "P-3")
            Assert.Equal({"000001 Kessel", "000002 Speicher"}, AuftragsPositionen("P-3"))
            ' A position added to the offer later follows the order's last one; the others stay.
            AngebotsPosition("P-3", 13, 1, "Pumpe")
            evrovanProjektauftrag.Move_Auftrag_Positionen_Angebot_In_Auftrag_Positionen(Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu(), "P-3")
        Finally
            Timer.Dispose()
        End Try
        Assert.Equal({"000001 Kessel", "000002 Speicher", "000003 Pumpe"}, AuftragsPositionen("P-3"))
        Assert.Equal(2, Meldungen)
    End Sub

    <Fact>
    Public Sub NewPositionsGetCountersAboveAllOthersAndNeverTheSameTwice()
        evrovanProjektauftrag.ProjektauftragAnlegen("P-4", Status.StatusAuftragBestätigung, 0, "Kurz", "Ventile")
        AngebotsPosition("P-4", 40, 1, "Ventil")
        Dim Auftrag As New clsProjektauftrag("P-4") With {.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu()}
        ' Rows made but not saved yet must not get the same counter.
        Assert.Equal({41, 42}, {Auftrag.GetNeuenLfdZähler(), Auftrag.GetNeuenLfdZähler()})
    End Sub

    <Fact>
    Public Sub AnOrderIsDeletedCompletely()
        evrovanProjektauftrag.ProjektauftragAnlegen("P-2", Status.StatusAngebot, 0, "Schulz", "Dach")
        AngebotsPosition("P-2", 21, 1, "Rinne")
        Assert.True(evrovanProjektauftrag.AB_Auftrag_Delete_Komplett("P-2", Nothing))
        Assert.False(evrovanProjektauftrag.AuftragExist("P-2"))
        Using TA As New tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
            Assert.Empty(TA.GetDataByAuftragNr("P-2"))
        End Using
        Assert.Equal(0, Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT ProjektNr FROM Projekte WHERE ProjektNr='P-2'").Rows.Count)
    End Sub

    <Fact>
    Public Sub AddingAMarkRemovesTheMarksItExcludes()
        Const E = 1, V = 8, A = 16, B = 4
        ' Alternative drops eventual (and package end); eventual drops alternative.
        Assert.Equal(CStr(B), evrovanProjektauftrag.clsPositionsKennungen.KorrektKennungNrForInsert(B + V + E, A))
        Assert.Equal(CStr(B), evrovanProjektauftrag.clsPositionsKennungen.KorrektKennungNrForInsert(B + A, V))
        ' A package end drops the package start and the alternative and eventual marks.
        Assert.Equal("0", evrovanProjektauftrag.clsPositionsKennungen.KorrektKennungNrForInsert(B + A + V, E))
    End Sub
End Class
