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
