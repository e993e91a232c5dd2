Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.WPFAccess
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of the project order's COM class that need no window, called as the Access front end
''' calls them.
''' </summary>
Public Class AccessAufrufeTests

    Private ReadOnly Aufrufe As New AccessAufrufe

    <Fact>
    Public Sub REBFormelWirdAusgewertet()
        Assert.Equal(7.0, Aufrufe.EvalREBFormel("2*(1,5+2)"))
        ' A formula the parser can't read counts as 0 instead of an error.
        Assert.Equal(0.0, Aufrufe.EvalREBFormel("2*("))
    End Sub

    <Fact>
    Public Sub PositionskennungWirdGeprueftUndKorrigiert()
        Assert.True(Aufrufe.ValidKennungChar(False, "B", "V"))
        ' A marker already set is not valid a second time.
        Assert.False(Aufrufe.ValidKennungChar(False, "B", "b"))
        ' A package end drops the package start, alternative and the price markers.
        Assert.Equal("", Aufrufe.KorrektKennungStringForInsert("BVO", "E"))
        Assert.Equal("B", Aufrufe.KorrektKennungStringForInsert("AB", "V"))
    End Sub

    <Fact>
    Public Sub GAEBBieterDarfNurFixpreisOderOhneBerechnungSetzen()
        Dim objBieter As New AccessAufrufe
        Assert.False(objBieter.ValidKennungChar(True, "", "E"))
        Assert.True(objBieter.ValidKennungChar(True, "", "F"))
    End Sub

End Class

''' <summary>
''' Setting up the form types of the order lists, against the SQL Server stand-in.
''' </summary>
Public Class FormulartypenTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub FormulartypenDerAuftragslistenWerdenAngelegt()
        Dim objAufrufe As New AccessAufrufe
        objAufrufe.CreateFormulartypen()
        objAufrufe.CreateFormulartypen()
        ' The templates stand under the form type (FormStatus) with their numbers (FormNummer).
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM Auftrag_Formular_Neu WHERE FormStatus = 1608", SqlConnect.GetSqlConNeu)
            Assert.Equal(3, CInt(cmd.ExecuteScalar()))
        End Using
    End Sub

End Class
