' Saves creditor invoices, their positions and their bookings through the typed DataSets and
' TableAdapters, then reads each back. Invoices are saved with Update on a prepared DataTable.
' Positions use the adapter's direct Insert, and bookings use a new DataTable row with Update. The
' constructor passes the connection string to DBConnect before any test creates its adapters. A
' second test loads two copies of one invoice and checks that saving the older copy is refused.
Imports Quatero.Basis.Datenbank
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Kreditoren.Allgemein.tblKrediVerw_BuchungenTableAdapters
Imports Quatero.Kreditoren.Allgemein.tblKrediVerw_PositionenTableAdapters
Imports Quatero.Kreditoren.Allgemein.tblKrediVerw_RechnungenTableAdapters
Imports Xunit

''' <summary>Creditor invoices, their positions and bookings through the part's TableAdapters, on the SQL Server stand-in.</summary>
Public Class KrediVerwTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Runs before each test, ahead of the adapters that test creates.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        ' As the program hands its connection to the part's adapters.
        DBConnect.SetDBConnectString(SqlConnect.GetConnectionString())
    End Sub

    ''' <summary>
    ''' The row is not saved yet. Its key is RechNr plus LiefNr, as FindByRechNrLiefNr uses it.
    ''' Invoice date is 3 March and the value date is 2 April.
    ''' </summary>
    Private Shared Function NeueRechnung(rechNr As String, liefNr As Integer) As tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable
        Dim t As New tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable
        t.AddKrediVerw_RechnungenRow(rechNr, liefNr, #3/3/2025#, #4/2/2025#, "B-7", False, 10, 30, 2, "EUR", "EUR", "mk", False, "3400", "K1", 19D, "Bad OG", False)
        Return t
    End Function

    <Fact>
    Public Sub AnInvoiceIsBookedWithPositionAndBookingAndReadBack()
        Dim rechnungen = NeueRechnung("R-100", 70001)
        Dim rAdapter As New KrediVerw_RechnungenTableAdapter
        rAdapter.Update(rechnungen)
        ' The ID comes from the database, so a positive value shows the insert was read back.
        Assert.True(rechnungen(0).ID > 0)   ' the row is read back after the insert

        Dim pAdapter As New KrediVerw_PositionenTableAdapter
        pAdapter.Insert("R-100", 70001, "1", "BE-5", "2", Nothing, 4D, "Stk", 12.5D, 1D, 11.25D, 1D, 45D, "-10%", Nothing, "V-9", "E-9", "Ventil", Nothing)
        Dim buchungen As New tblKrediVerw_Buchungen.KrediVerw_BuchungenDataTable
        Dim b = buchungen.NewKrediVerw_BuchungenRow()
        ' The invoice booking is stored negative, -53.55.
        b.RechNr = "R-100" : b.LiefNr = 70001 : b.VorgNr = "V1" : b.Datum = #3/3/2025# : b.Betrag = -53.55D
        b.KontoFiBu = "3400" : b.KontoEvrovan = "Eingangsrechnung" : b.OPBerechnung = True : b.FiBuGebucht = False
        buchungen.AddKrediVerw_BuchungenRow(b)
        Dim bAdapter As New KrediVerw_BuchungenTableAdapter
        bAdapter.Update(buchungen)

        Dim r = rAdapter.GetData().FindByRechNrLiefNr("R-100", 70001)
        Assert.Equal({"B-7", "3400", "Bad OG"}, {r.BelegNr, r.Konto, r.Kommission})
        Assert.Equal({#4/2/2025#}, {r.ValutaDatum})
        Assert.Equal(19D, r.UST)
        ' Single fails if the insert wrote no position or more than one.
        Dim p = pAdapter.GetDataByRechNrAndLiefNr("R-100", 70001).Single()
        Assert.Equal({4D, 11.25D, 45D}, {p.Menge, p.NettoPreis, p.GesamtPositionsBetrag})
        Assert.Equal("Ventil", p.ArtikelBezeichnung)
        Dim gelesen = bAdapter.GetData().Where(Function(x) x.RechNr = "R-100").Single()
        Assert.Equal({-53.55D}, {gelesen.Betrag})
        Assert.True(gelesen.OPBerechnung)
        ' Bemerkung was never set on the booking row, so it comes back as database null.
        Assert.True(gelesen.IsBemerkungNull())
    End Sub

    <Fact>
    Public Sub AChangedInvoiceIsSavedAndAStaleCopyIsRefused()
        Dim rAdapter As New KrediVerw_RechnungenTableAdapter
        rAdapter.Update(NeueRechnung("R-200", 70002))
        ' Two separate tables hold the same original row.
        Dim erste = rAdapter.GetData()
        Dim zweite = rAdapter.GetData()

        erste.FindByRechNrLiefNr("R-200", 70002).ZahlZiel = 14
        ' Saving the first copy changes the stored row.
        rAdapter.Update(erste)
        zweite.FindByRechNrLiefNr("R-200", 70002).ZahlZiel = 60
        ' The second copy still holds the old ZahlZiel, so its update matches no stored row and
        ' the adapter throws. The first copy's 14 is kept.
        Assert.Throws(Of DBConcurrencyException)(Sub() rAdapter.Update(zweite))
        Assert.Equal(14, rAdapter.GetData().FindByRechNrLiefNr("R-200", 70002).ZahlZiel)
    End Sub

End Class
