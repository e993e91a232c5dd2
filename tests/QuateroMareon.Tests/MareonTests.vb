' Runs one portal order end to end: a local portal server with fixed credentials is started, its
' URL and login are stored as settings, and a customer and an order are registered on it.
' MareonConnect loads the company list and then the order list, MareonAuftrag reads the stored
' order, and RegieauftragErstellen turns it into a small order and confirms it on the portal. The
' test then checks the portal status, the order head and the list row.
Imports System.Xml.Serialization
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Mareon
Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.TelbeNia.WarenkorbXML
Imports QuateroSoapServices
Imports Xunit

''' <summary>
''' Mareon orders (036) through MareonConnect and MareonAuftrag against the portal stand-in, which
''' the local setting EvrovanMareon_Url points at; the database is the SQL Server stand-in.
''' </summary>
Public Class MareonTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        App.IsTest = True
        App.ProgPfad.DatenPfad = IO.Path.GetTempPath()   ' the number ranges' lock file stands in the data folder
    End Sub

    Private Shared Function AlsXml(w As Warenkorb) As XElement
        Dim sw As New IO.StringWriter
        ' The basket is serialized with XmlSerializer and parsed back, since the portal takes the
        ' order content as XML.
        Call New XmlSerializer(GetType(Warenkorb)).Serialize(sw, w)
        Return XElement.Parse(sw.ToString)
    End Function

    <Fact>
    Public Sub AnOrderFetchedFromThePortalBecomesASmallOrderAndIsConfirmed()
        Using portal As New MareonServer("handwerk", "geheim")
            ' The settings point the client at this server and log in with the user and password
            ' the server was created with.
            RegistryStr.SaveSetting(RegistrySection.Lokal, "EvrovanMareon_Url", portal.Url)
            VorgabeStr.SaveVorgabewert("mareon_User", "handwerk")
            VorgabeStr.SaveVorgabewert("mareon_Passwort", "geheim")
            Dim wu As New Adresse With {.Gruppe = AdrGruppe.Kunde}
            Assert.True(wu.AnlegenLeerSatz())
            wu.SuchName = "Wohnbau" : wu.Name1 = "Wohnbau eG" : wu.Ort = "Ulm"
            wu.Speichern()
            Dim unr = CStr(wu.Nummer)
            portal.AddUnternehmen(unr, "P7", unr, "Wohnbau eG")
            portal.AddAuftrag(unr, unr, "A-100", MareonAuftrag.AuftragsTypOhenEPA, 250, AlsXml(New Warenkorb With {
                .ZusatzText = "Heizung tropft", .Kommission = "K1",
                .LieferAdresse = New AdressenTyp With {.Name1 = "Mieter Meier", .Strasse = "Hafenweg 3", .PLZ = "89073", .Ort = "Ulm"}}))

            Dim mc = MareonConnect.Create()
            mc.LoadUnternehmensListe()
            Assert.True(mc.LoadAuftragsListe())
            Dim ma As New MareonAuftrag(unr, "A-100")
            ma.Nachlesen()
            ' The fetched order starts as newly issued, before conversion.
            Assert.Equal(MareonAuftrag.AuftragStatusNeuErteilt, ma.AuftragsStatus)
            Dim nummer = ma.RegieauftragErstellen()

            Assert.False(String.IsNullOrEmpty(nummer))
            Assert.Equal(MareonAuftrag.AuftragStatusBestätigt, portal.GetStatus("A-100"))
            Dim kopf = New SqlConnector().GetData("SELECT KundenNummer, Name1, B_Name1, B_Ort, Mareon_RealJobNummer, Mareon_PN, ArbeitsauftragBemerkung FROM KleinteilKopf WHERE Nummer='" & nummer & "'").Rows(0)
            ' The first six selected columns are compared as text; the remark only has to contain
            ' the order text, so it is checked separately.
            Assert.Equal({unr, "Wohnbau eG", "Mieter Meier", "Ulm", "A-100", "P7"}, kopf.ItemArray.Take(6).Select(Function(v) CStr(v)).ToArray())
            Assert.Contains("Heizung tropft", CStr(kopf("ArbeitsauftragBemerkung")))
            Dim liste = New SqlConnector().GetData("SELECT VorgangsNr, AuftragsStatus FROM Mareon_AuftragsListe WHERE AuftragsNr='A-100'").Rows(0)
            Assert.Equal({nummer, MareonAuftrag.AuftragStatusBestätigt}, liste.ItemArray.Select(Function(v) CStr(v)).ToArray())
        End Using
    End Sub
End Class
