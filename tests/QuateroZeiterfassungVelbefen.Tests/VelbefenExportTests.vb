Imports Quatero.Basis.Registry
Imports Quatero.Zeiterfassung.Velbefen
Imports VelbefenServices
Imports Xunit

''' <summary>The export to the cloud time recording (039) through its SOAP client, against the stand-ins.</summary>
Public Class VelbefenExportTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub Kostenstellen_GehenAnDenDienst_DieRegistrierungBleibtVerweigert()
        Using reg As New VelbefenRegServer, dienst As New VelbefenServer
            RegistryStr.SaveSetting(RegistrySection.Lokal, "VelbefenRegService_Url", reg.Url)
            RegistryStr.SaveSetting(RegistrySection.Lokal, "VelbefenService_Url", dienst.Url)
            Dim kst As New ZeitErfVelbefenKstCollection From {
                New ZeitErfVelbefenKstDaten With {.KostenStelle = "100", .Bezeichnung = "Montage", .LohnArt = "1"}}

            Assert.True(kst.ExportKstlDaten(True))

            Dim gesendet = dienst.Gesendet("EvrovanKostenstelle").Single()
            Assert.Equal({"100", "Montage"}, {gesendet.Elements().First(Function(e) e.Name.LocalName = "Nr").Value,
                                              gesendet.Elements().First(Function(e) e.Name.LocalName = "Bezeich").Value})
            ' The login asked the registration, which gave no access data.
            Assert.Equal({"GetKundenDaten"}, reg.Anfragen)
            Assert.Equal("", New ServiceProvider().GetLogin().serverAdr)
        End Using
    End Sub

End Class
