' Exercises the parked order-intake table adapter and the customer address adapter against the
' database that the shared server fixture provides. The constructor points the connection at that
' database and empties the park table, so every test starts without parked intakes. Address rows
' are not removed, which is why each test inserts its customer under its own number. A test
' inserts an address with Adresse, loads it as a customer row, parks an intake built from it with
' Parken, and then reads, counts, updates or deletes through the park adapter.
Imports Quatero.Auftragsannahme.Daten
Imports Quatero.Auftragsannahme.Daten.AuftragsannahmeParkTableAdapters
Imports Quatero.Auftragsannahme.Daten.RechnungKundeTableAdapters
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>Parked order intakes (KT_AuftragsAnnahme_Park) and their customers, on the SQL Server stand-in.</summary>
Public Class AuftragsannahmeTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. The connect
    ''' string must be set before any adapter opens a connection.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        DBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        SqlConnect.RunSql("DELETE FROM KT_AuftragsAnnahme_Park")
    End Sub

    ''' <summary>
    ''' Inserts an address whose AdressID equals its number. Gruppe 1 makes it a customer, as the
    ''' second test shows by contrast with gruppe 2.
    ''' </summary>
    Private Shared Sub Adresse(gruppe As Integer, nummer As Integer, suchname As String)
        SqlConnect.RunSql("INSERT INTO Adressen (AdressID, Gruppe, Nummer, SuchName, Name1, Straße, PLZ, Ort, Land, Anrede, Telefon) VALUES (" &
                                       nummer & ", " & gruppe & ", " & nummer & ", '" & suchname & "', 'Maier Bau', 'Hauptstr. 3', '97070', 'Würzburg', 'D', 'Firma', '0931 1')")
    End Sub

    ''' <summary>
    ''' Parks an intake with a fixed timestamp, copying the customer's fields into both the ordering
    ''' and the billing columns. It returns the adapter's count of inserted rows, which is 1 on
    ''' success.
    ''' </summary>
    Private Shared Function Parken(adp As KT_AuftragsAnnahme_ParkTableAdapter, kunde As RechnungKunde.AdressenRow, termin As String, bemerkung As String) As Integer
        Return adp.InsertData(#6/2/2025 9:30:00 AM#, bemerkung, kunde.Nummer, Nothing, termin, "", "2 Std", "Herr Maier", Nothing,
                              kunde.SuchName, kunde.Nummer, kunde.Anrede, kunde.Name1, Nothing, Nothing, kunde.Straße, kunde.PLZ, kunde.Ort, kunde.Land,
                              kunde.Telefon, Nothing, "Telefon", Nothing, 2, kunde.SuchName, "SHK", 0, "Monteur 1", Nothing, "Admin")
    End Function

    <Fact>
    Public Sub AnIntakeIsParkedAndPickedAgain()
        Adresse(1, 4711, "MAIER")
        Dim kunde = New AdressenTableAdapter().GetDataBySuchName(4711).Single()
        Dim adp As New KT_AuftragsAnnahme_ParkTableAdapter
        Assert.Equal(1, Parken(adp, kunde, "", "Heizung tropft"))

        Dim geparkt = adp.GetData()
        Dim auftrag = geparkt.Single()
        ' FindByID hands back the very same row object, so the loaded table is keyed on ID.
        Assert.Same(auftrag, geparkt.FindByID(auftrag.ID))
        Assert.Equal({"Heizung tropft", "MAIER", "Maier Bau", "Hauptstr. 3", "97070", "Würzburg", "Firma", "Herr Maier", "Telefon"},
                     {auftrag.ArbeitsauftragBemerkung, auftrag.B_Suchname, auftrag.B_Name1, auftrag.B_Strasse, auftrag.B_PLZ, auftrag.B_Ort, auftrag.B_Anrede, auftrag.Erteilt_Durch, auftrag.Erteilt_Wie})
        Assert.Equal({4711, 4711}, {auftrag.KundenNummer, auftrag.B_KundenNummer})
        ' An intake without a date of its own was given on the day it was parked.
        Assert.Equal(#6/2/2025 9:30:00 AM#, auftrag.Erteilt_Am)

        ' Deleting by the row's ID reports one affected row and leaves the table empty.
        Assert.Equal(1, adp.DeleteById(auftrag.ID))
        Assert.Empty(adp.GetData())
    End Sub

    <Fact>
    Public Sub OnlyCustomersAreTakenIntoAnIntake()
        Adresse(2, 815, "LIEFERANT")
        Adresse(1, 815, "KUNDE")
        Dim adp As New AdressenTableAdapter
        ' Number 815 exists in both groups, yet the lookup by number yields only the group 1 row.
        Assert.Equal("KUNDE", adp.GetDataBySuchName(815).Single().SuchName)
        Assert.Equal(815, adp.GetDataBySuchnameForAdr("KUNDE").Single().Nummer)
        Assert.Empty(adp.GetDataBySuchnameForAdr("LIEFERANT"))
    End Sub

    <Fact>
    Public Sub ParkedIntakesAreCountedWithAndWithoutADate()
        Adresse(1, 900, "ZAEHL")
        Dim kunde = New AdressenTableAdapter().GetDataBySuchName(900).Single()
        Dim adp As New KT_AuftragsAnnahme_ParkTableAdapter
        ' Three intakes are parked: one with a set date text, one with empty text and one with no
        ' value, to show how the two counts split them.
        Parken(adp, kunde, "12.06.2025", "mit Termin")
        Parken(adp, kunde, "", "ohne Termin")
        Parken(adp, kunde, Nothing, "Termin offen")
        ' An intake whose date is not set at all is counted in neither.
        Assert.Equal({1, 1}, {CInt(adp.GetCountMitTermin()), CInt(adp.GetCountOhneTermin())})
    End Sub

    <Fact>
    Public Sub AParkedIntakeChangedElsewhereIsNotOverwritten()
        Adresse(1, 901, "ZWEI")
        Dim kunde = New AdressenTableAdapter().GetDataBySuchName(901).Single()
        Dim adp As New KT_AuftragsAnnahme_ParkTableAdapter
        Parken(adp, kunde, "", "alt")
        Dim geparkt = adp.GetData()
        ' The status is changed in the database behind the loaded table's back, so the in-memory
        ' row still holds the old values.
        adp.UpdateStatusByID(3, geparkt(0).ID)
        geparkt(0).Gewerk = "Elektro"
        ' Update compares the row's original values with the stored ones. After the status change
        ' they differ, no row matches, and the adapter throws instead of silently overwriting
        ' status 3.
        Assert.Throws(Of DBConcurrencyException)(Sub() adp.Update(geparkt))
        ' Reloading takes the new status as the original values, so the same change now updates
        ' exactly one row and both edits survive.
        geparkt = adp.GetData()
        geparkt(0).Gewerk = "Elektro"
        Assert.Equal(1, adp.Update(geparkt))
        Assert.Equal({"Elektro", "3"}, {adp.GetData()(0).Gewerk, CStr(adp.GetData()(0).Status)})
    End Sub

End Class
