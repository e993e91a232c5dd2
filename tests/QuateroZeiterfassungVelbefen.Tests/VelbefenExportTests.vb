' Tests the Velbefen client against two local test servers, one for registration and one for the
' service. Each test first writes both URLs into the local registry section so the client's SOAP
' calls reach those servers. The first test exports a cost centre and checks the request the
' service received and the registration queries. The second presets the service's answer with a
' serialized time and imports it into ZeitErf_TOMTOMBuchungen. Both servers are disposed by Using
' at the end of each test.
Imports Quatero.Basis.Registry
Imports Quatero.Zeiterfassung.Velbefen
Imports VelbefenServices
Imports Xunit

''' <summary>The export to the cloud time recording (039) through its SOAP client, against the stand-ins.</summary>
Public Class VelbefenExportTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Empty: taking the fixture connects the database before the tests run.
    ''' </summary>
    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub Kostenstellen_GehenAnDenDienst_DieRegistrierungBleibtVerweigert()
        Using reg As New VelbefenRegServer, dienst As New VelbefenServer
            RegistryStr.SaveSetting(RegistrySection.Lokal, "VelbefenRegService_Url", reg.Url)
            RegistryStr.SaveSetting(RegistrySection.Lokal, "VelbefenService_Url", dienst.Url)
            Dim kst As New ZeitErfVelbefenKstCollection From {
                New ZeitErfVelbefenKstDaten With {.KostenStelle = "100", .Bezeichnung = "Montage", .LohnArt = "1"}}

            ' ExportKstlDaten answers True when the export succeeded.
            Assert.True(kst.ExportKstlDaten(True))

            ' Gesendet lists the request bodies the service received for an operation; Single
            ' demands exactly one call.
            Dim gesendet = dienst.Gesendet("EvrovanKostenstelle").Single()
            ' Elements are matched by local name, so the namespace of the SOAP body does not
            ' matter.
            Assert.Equal({"100", "Montage"}, {gesendet.Elements().First(Function(e) e.Name.LocalName = "Nr").Value,
                                              gesendet.Elements().First(Function(e) e.Name.LocalName = "Bezeich").Value})
            ' The login asked the registration, which gave no access data.
            Assert.Equal({"GetKundenDaten"}, reg.Anfragen)
            ' With no access data from the registration, the login's server address stays empty.
            Assert.Equal("", New ServiceProvider().GetLogin().serverAdr)
        End Using
    End Sub

    <Fact>
    Public Sub ImportCloudData_TakesTheServicesTimesIntoTheMobileTimes()
        Using reg As New VelbefenRegServer, dienst As New VelbefenServer
            RegistryStr.SaveSetting(RegistrySection.Lokal, "VelbefenRegService_Url", reg.Url)
            RegistryStr.SaveSetting(RegistrySection.Lokal, "VelbefenService_Url", dienst.Url)
            ' A time the app sent to the cloud, as the service answers it.
            Dim zeit As New VelbefenService.ZeitE With {.Auswahl = True, .MonteurNr = 23, .MonteurName = "Monteur 23", .Datum = #11/2/2026#,
                .Von = #11/2/2026 8:00:00 AM#, .Bis = #11/2/2026 4:30:00 PM#, .Summe = 8, .Taetigkeit = "Montage", .Bemerkung = "Bad", .AusloeseID = -1}
            Dim xml As New XDocument
            ' The writer must be closed, here by Using, before the document has its root.
            Using w = xml.CreateWriter()
                Call New Runtime.Serialization.DataContractSerializer(GetType(VelbefenService.ZeitE)).WriteObject(w, zeit)
            End Using
            ' The serialized time becomes what the service returns for EvrovanExportZeiten.
            dienst.Gesendet("EvrovanExportZeiten") = New List(Of XElement) From {xml.Root}

            ' A failed import ends in a message box: it is closed, and the assertions below fail.
            Using t As New Timer With {.Interval = 500}
                ' Every 500 ms this closes all modal forms, so a message box cannot block
                ' ImportCloudData.
                AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList.ForEach(Sub(f) f.Close())
                t.Start()
                Assert.True(New Quatero.Zeiterfassung.Velbefen.Access.InteropStart().ImportCloudData())
            End Using

            Dim zeile = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT Stunden, Pause, Bemerkung FROM ZeitErf_TOMTOMBuchungen WHERE MonteurNr = 23").Rows.Cast(Of DataRow).Single()
            ' 08:00 to 16:30 is 8.5 hours; with Summe 8, the row holds 8 hours and 0.5 pause.
            Assert.Equal({8.0, 0.5}, {CDbl(zeile!Stunden), CDbl(zeile!Pause)})
            ' The remark comes first and the activity second, joined with "; ".
            Assert.Equal("Bad; Montage", zeile!Bemerkung)
        End Using
    End Sub

End Class
