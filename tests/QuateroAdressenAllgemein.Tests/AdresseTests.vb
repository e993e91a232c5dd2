' Checks addresses on the shared ServerFixture database: NeueAdresse creates and saves a customer,
' and the tests find it by search, book turnover statistics for it, try to delete it and split
' search terms into LIKE patterns. Tests that create an address delete it again at their end.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>Addresses (Adresse, AdrConnect) on the SQL Server stand-in.</summary>
Public Class AdresseTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance per test, so IsTest is set before each one; the fixture argument
    ''' is there only so xUnit supplies the server.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True   ' the user comes from the program, not from an Access host
    End Sub

    ''' <summary>
    ''' Name1 becomes suchName plus " GmbH", which the first test reads back.
    ''' </summary>
    Private Shared Function NeueAdresse(suchName As String) As Adresse
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = suchName
        adr.Name1 = suchName & " GmbH"
        adr.Strasse = "Hauptstraße 1"
        adr.Ort = "Ulm"
        adr.Speichern()
        Return adr
    End Function

    <Fact>
    Public Sub AnAddressIsSavedFoundBySearchAndDeleted()
        Dim adr = NeueAdresse("Meiergrund")

        ' The lower-case prefix "meiergr" must match the Suchname "Meiergrund" exactly once.
        Dim gefunden = AdrConnect.DatenSucheNeuResultAdressObjects("meiergr", AdrGruppe.Kunde, AdrConnect.AdrSuchFelderOption.NummerUndSuchname, True).Cast(Of Adresse).Single()
        Assert.Equal({adr.Nummer.ToString(), "Meiergrund GmbH", "Hauptstraße 1", "Ulm"}, {gefunden.Nummer.ToString(), gefunden.Name1, gefunden.Strasse, gefunden.Ort})
        ' Name1 is searched only with its option; a number alone is matched exactly.
        Assert.Empty(AdrConnect.DatenSucheNeuResultAdressObjects("GmbH", AdrGruppe.Kunde, AdrConnect.AdrSuchFelderOption.NummerUndSuchname, True).Cast(Of Adresse).Where(Function(a) a.Nummer = adr.Nummer))
        Assert.Single(AdrConnect.DatenSucheNeuResultAdressObjects(CStr(adr.Nummer), AdrGruppe.Kunde, AdrConnect.AdrSuchFelderOption.NummerUndSuchname, True).Cast(Of Adresse))

        Dim res = adr.Löschen(False)
        Assert.True(res.Gelöscht)
        Assert.False(Adresse.Exists(adr.Nummer, AdrGruppe.Kunde))
    End Sub

    <Fact>
    Public Sub AnAddressWithTurnoverIsNotDeletedAndRebookingUpdatesItsRow()
        Dim adr = NeueAdresse("Umsatzkunde")
        ' Both bookings share 100 and "R-1"; the second must replace the first, as the single row
        ' counted below shows.
        AdrConnect.AdrStatistikBuchen(adr.Nummer, #5/2/2025#, 1, 100, "A-1", "R-1", 100, 119, "Regie")
        AdrConnect.AdrStatistikBuchen(adr.Nummer, #5/3/2025#, 1, 100, "A-1", "R-1", 200, 238, "")
        Dim datum As Date, netto, brutto As Double, bez As String = Nothing
        Assert.True(AdrConnect.AdrStatistikVorhanden(100, "R-1", datum, netto, brutto, bez))
        Assert.Equal({"03.05.2025", "200", "238", " "}, {datum.ToString("dd.MM.yyyy"), CStr(netto), CStr(brutto), bez})
        Assert.Equal(1, CInt(New SqlConnector().DCount("ID", "Adressenstatistik", "AdrNummer=" & adr.Nummer)))

        ' The statistics row blocks the deletion with ReturnCode 1.
        Dim res = AdrConnect.AdrLöschen(AdrGruppe.Kunde, adr.Nummer, False)
        Assert.False(res.Gelöscht)
        Assert.Equal(1, res.ReturnCode)
        Assert.True(adr.Exists())

        ' Once its statistics are gone, the address can be deleted.
        AdrConnect.AdrStatistikLöschen(100, "R-1")
        Assert.True(adr.Löschen(False).Gelöscht)
    End Sub

    <Fact>
    Public Sub SearchTermsAreSplitIntoThreeLikePatterns()
        ' SplittSuchbegriff fills three slots, unused ones with "%": a single term stays bare,
        ' several terms each get %...%, quotes keep "XY Ltd." whole, a trailing * becomes %
        ' without a leading one, and the term after an @ term gets no wildcards.
        Assert.Equal({"4711", "%", "%"}, AdrConnect.SplittSuchbegriff("4711"))
        Assert.Equal({"%4711%", "%Ulm%", "%"}, AdrConnect.SplittSuchbegriff("4711 Ulm"))
        Assert.Equal({"%XY Ltd.%", "%Ulm%", "%"}, AdrConnect.SplittSuchbegriff("""XY Ltd."" Ulm"))
        Assert.Equal({"Mei%", "%Ulm%", "%"}, AdrConnect.SplittSuchbegriff("Mei* Ulm"))
        Assert.Equal({"@Mei%", "Ulm", "%"}, AdrConnect.SplittSuchbegriff("@Mei* Ulm"))
    End Sub
End Class
