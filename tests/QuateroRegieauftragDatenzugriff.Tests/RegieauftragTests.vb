Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Regieauftrag.Datenzugriff
Imports Xunit

''' <summary>
''' Small orders (KleinteilKopf) and their lines (KleinteilElemente) on the SQL Server stand-in,
''' through the part's adapters and its shared order functions. The order classes themselves hold
''' WPF colours and brushes, which Mono does not load.
''' </summary>
Public Class RegieauftragTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        ' The connection strings of the TableAdapters, as the host sets them.
        DBConnect.SetDBConnectString(SqlConnect.GetConnectionString())
        Quatero.ProjektRegieauftrag.Basis.DBConnect.SetDBConnectString(SqlConnect.GetConnectionString())
    End Sub

    ''' <summary>The head row as RegievorgangAnlegen writes it.</summary>
    Private Shared Sub KopfAnlegen(Nummer As String, ListeMulti As Double)
        Dim T As New tblKleinteilKopf.KleinteilKopfDataTable
        Dim K = T.NewKleinteilKopfRow
        K.Nummer = Nummer
        K.KundenNummer = 7
        K.Art = TypAuftragStatus.RegieAngebot
        K.ErfassungsDatum = #3/2/2025#
        K.InterneInfo = "Heizung Keller"
        K.ListeMulti = ListeMulti
        T.AddKleinteilKopfRow(K)
        Using TA As New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
            TA.Update(T)
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderWithALineIsStoredReadBackAndDeletedFromAllItsTables()
        KopfAnlegen("R-1", 0)
        Using TA As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            Dim T = TA.GetDataByNummer("R-1")
            Dim P = T.NewKleinteilElementeRow
            P.KopfNummer = "R-1"
            P.LaufendeNummer = 1
            P.Text1 = "Thermostat"
            P.Stueck = 3
            T.AddKleinteilElementeRow(P)
            TA.Update(T)
        End Using

        Using TA As New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
            Assert.Equal("Heizung Keller", TA.GetDataByAuftragNr("R-1").Single().InterneInfo)
        End Using
        Using TA As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            Dim P = TA.GetDataByNummer("R-1").Single()
            Assert.Equal({"Thermostat", "3"}, {P.Text1, P.Stueck.ToString})
        End Using

        evrovanRegieauftrag.DeleteRegievorgang("R-1")
        Assert.False(evrovanRegieauftrag.AuftragExist("R-1"))
        Using TA As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            Assert.Empty(TA.GetDataByNummer("R-1"))
        End Using
    End Sub

    <Fact>
    Public Sub AListPriceTakesTheOrdersMultiplierButNeverFallsBelowPurchasePrice()
        Dim Vorgaben As New Quatero.ProjektRegieauftrag.Basis.clsVorgaben
        KopfAnlegen("R-2", 1.2)
        KopfAnlegen("R-3", 1.0)
        ' List 10, purchase 11: 10 x 1.2 = 12 stands; 10 x 1.0 falls back to the purchase price.
        Assert.Equal(12.0, evrovanRegieauftrag.Regie_BruttoPreisCheck(Vorgaben, 1, "R-2", 0, 10, 11, ""))
        Assert.Equal(11.0, evrovanRegieauftrag.Regie_BruttoPreisCheck(Vorgaben, 1, "R-3", 0, 10, 11, ""))
        ' Code 60 keeps the list price.
        Assert.Equal(10.0, evrovanRegieauftrag.Regie_BruttoPreisCheck(Vorgaben, 1, "R-2", 60, 10, 11, ""))
    End Sub

End Class
