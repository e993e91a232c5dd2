Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen
Imports Xunit

''' <summary>Settings of the settings program, read and saved through its view models on the LiBraS database.</summary>
Public Class EinstellungenTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
    End Sub

    <Fact>
    Public Sub ArtikelEingrenzung_FuerAlleRechnerUndJeArbeitsplatzGespeichert_WirdWiederGelesen()
        Assert.True(SqlConnect.RunSql("DELETE FROM Vorgaben"))
        Dim vm As New Artikel_VonBisSucheViewModel
        Assert.Equal("0", vm.ArtEingrenz_ISBN)
        vm.ArtEingrenz_ISBN = "1"
        vm.ArtEingrenz_Matchcode = "-1"
        vm.cmdFürAlleRechnerÜbernehmen.Execute(Nothing)

        ' A workstation without values of its own reads those kept for all.
        vm = New Artikel_VonBisSucheViewModel
        Assert.Equal("1|-1", vm.ArtEingrenz_ISBN & "|" & vm.ArtEingrenz_Matchcode)

        ' Its own value, saved on leaving the page, comes before the one kept for all.
        vm.ArtEingrenz_ISBN = "0"
        Assert.True(vm.Unload_VorgabewerteSaveValues())
        vm = New Artikel_VonBisSucheViewModel
        Assert.Equal("0|-1", vm.ArtEingrenz_ISBN & "|" & vm.ArtEingrenz_Matchcode)
    End Sub
End Class
