' Checks the cost-monitoring data access against a live database. Bookings go into
' Projekt_Kostenstellen through KÜ_AddBuchung, KÜ_AddBuchungAusDebitoren and AddSatz, are read
' back with plain SQL through Zeilen, and are removed with DeleteBuchung. Each test opens one
' connection with Verbindung and passes it to both the writes and the reads. Debtor invoices also
' get a link row in Auftrag_Debitoren_SplittNachkalk, which is checked against its booking. Each
' test uses its own project number (K-1, K-2, K-3), so their rows stay apart in the shared
' database.
Imports Quatero.Basis.Datenbank
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Kostenueberwachung.Datenzugriff.KostenüberwachungDatenzugriff
Imports Xunit

''' <summary>Cost bookings of projects (Projekt_Kostenstellen) and their links, on the SQL Server stand-in.</summary>
Public Class KostenueberwachungTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' The fixture instance is received but not kept; the class relies only on what the fixture
    ''' sets up.
    ''' </summary>
    Public Sub New(server As ServerFixture)
    End Sub

    ''' <summary>A connection with the program's connection string (set by the fixture from ODBC_Connect).</summary>
    Private Shared Function Verbindung() As SqlClient.SqlConnection
        Dim con As New SqlClient.SqlConnection(SqlConnect.ConnectionString)
        ' Returned already open, so callers can query at once; each test's Using block closes it.
        con.Open()
        Return con
    End Function

    ''' <summary>
    ''' Only the first result table is read, so each query passed here should be a single SELECT.
    ''' </summary>
    Private Shared Function Zeilen(con As SqlClient.SqlConnection, sql As String) As DataRowCollection
        Return OpenDataset(sql, con).Tables(0).Rows
    End Function

    <Fact>
    Public Sub ACostBookingIsAddedAndRemoved()
        Using con = Verbindung()
            Dim kue As New KostenüberwachungDatenzugriff
            ' Booking 1 is material: unit price 12.5, quantity 3, resource 7, remark "Rohre".
            ' Booking 2 is labour on the next day.
            kue.KÜ_AddBuchung(con, "P", "K-1", #3/14/2025#, TypKostenart.Material, "KST1", 7, 12.5, 3, "Rohre", "intern")
            kue.KÜ_AddBuchung(con, "P", "K-1", #3/15/2025#, TypKostenart.Lohn, "KST1", 7, 40, 2, "Montage", "")
            Dim rows = Zeilen(con, "SELECT * FROM Projekt_Kostenstellen WHERE Art='P' AND ProjektNr='K-1' ORDER BY LfdNr")
            ' Running numbers count per project; the net price stands in both price columns.
            Assert.Equal({1, 2}, rows.Cast(Of DataRow).Select(Function(r) CInt(r("LfdNr"))))
            ' Material is stored as Kostenart 1, and the date string is day.month.year, so 14
            ' March 2025 becomes "14.03.2025".
            Assert.Equal({1, 12.5, 12.5, 3.0, "14.03.2025", "KST1", 7, "Rohre"},
                         {CInt(rows(0)("Kostenart")), rows(0)("Einzelpreis"), rows(0)("BruttoEinzelpreis"), rows(0)("Menge"), rows(0)("DatumString"), rows(0)("KST"), CInt(rows(0)("RessID")), rows(0)("Bemerkung")})

            ' LfdNr 1 is deleted. The check below shows that the remaining row keeps LfdNr 2 and
            ' is not renumbered.
            kue.DeleteBuchung(con, "P", "K-1", 1)
            Assert.Equal(2, CInt(Zeilen(con, "SELECT LfdNr FROM Projekt_Kostenstellen WHERE ProjektNr='K-1'").Cast(Of DataRow).Single()("LfdNr")))
        End Using
    End Sub

    <Fact>
    Public Sub ABookingWithoutProjectOrCostCentreIsRefusedBeforeTheDatabase()
        Dim kue As New KostenüberwachungDatenzugriff
        ' The connection and the link are Nothing. With only the project number empty, the call
        ' returns -1.
        Assert.Equal(-1, kue.AddSatz("P", "", Today, TypKostenart.Lohn, "KST1", 0, 1, 1, "", "", Nothing, Nothing))
        ' With only the cost centre empty, the call returns -2.
        Assert.Equal(-2, kue.AddSatz("P", "K-0", Today, TypKostenart.Lohn, "", 0, 1, 1, "", "", Nothing, Nothing))
    End Sub

    <Fact>
    Public Sub ADebtorInvoiceIsBookedAsPaymentAndLinkedToItsBooking()
        Using con = Verbindung()
            Dim kue As New KostenüberwachungDatenzugriff
            ' Net amount 100, gross amount 119, invoice RE-2.
            kue.KÜ_AddBuchungAusDebitoren(con, "R", "K-2", #4/1/2025#, "KST2", 100, 119, "Abschlag 1", "", "RE-2")
            Dim buchung = Zeilen(con, "SELECT * FROM Projekt_Kostenstellen WHERE Art='R' AND ProjektNr='K-2'").Cast(Of DataRow).Single()
            ' The booking is Kostenart 2, with the net amount as its unit price and a quantity of
            ' 1.
            Assert.Equal({2, 100.0, 1.0}, {CInt(buchung("Kostenart")), buchung("Einzelpreis"), buchung("Menge")})
            Dim link = Zeilen(con, "SELECT * FROM Auftrag_Debitoren_SplittNachkalk WHERE RechNr='RE-2'").Cast(Of DataRow).Single()
            ' The link carries the booking's Art, ProjektNr and LfdNr, both amounts, and gebucht =
            ' True.
            Assert.Equal({"R", "K-2", CInt(buchung("LfdNr")), 100.0, 119.0, True},
                         {link("Art"), link("ProjektNr"), CInt(link("LfdNr")), link("NettoBetrag"), link("BruttoBetrag"), link("gebucht")})
        End Using
    End Sub

    <Fact>
    Public Sub ALinkedBookingIsUpdatedInPlaceWhenBookedAgain()
        Using con = Verbindung()
            Dim kue As New KostenüberwachungDatenzugriff
            ' The first booking is linked to invoice RE-3, net 50.
            kue.AddSatz("P", "K-3", #5/2/2025#, TypKostenart.Abschlagszahlung, "KST3", 0, 50, 1, "", "", con, New KÜ_DebitorenLink(con, "RE-3", 50, 59.5, "erste", True))
            ' Booking again with the same invoice RE-3 returns LfdNr 1 and leaves a single row
            ' priced 80, so the existing booking is updated instead of a second one being added.
            Dim lfdNr = kue.AddSatz("P", "K-3", #5/3/2025#, TypKostenart.Abschlagszahlung, "KST3", 0, 80, 1, "", "", con, New KÜ_DebitorenLink(con, "RE-3", 80, 95.2, "zweite", True))
            Dim buchung = Zeilen(con, "SELECT * FROM Projekt_Kostenstellen WHERE ProjektNr='K-3'").Cast(Of DataRow).Single()
            Assert.Equal({1, 1, 80.0}, {lfdNr, CInt(buchung("LfdNr")), buchung("Einzelpreis")})
            Dim link = Zeilen(con, "SELECT * FROM Auftrag_Debitoren_SplittNachkalk WHERE RechNr='RE-3'").Cast(Of DataRow).Single()
            ' The link takes the gross amount and remark from the second call.
            Assert.Equal({95.2, "zweite"}, {link("BruttoBetrag"), link("Bemerkung")})
        End Using
    End Sub

End Class
