' Checks the customer information queries in KISConnect and the objects they return, against a
' live database. The helpers write debtor invoice headers with plain SQL and save their bookings
' through DebitorBuchungBase. Each test then asks KISConnect, for one address, for counts, open
' amounts, lists, totals and bookings. Creditor invoices and cash receipts are inserted directly
' with SQL. The last test registers an Access application whose macro supplies the connection,
' then opens a creditor invoice window by number. Each test uses its own address number, so the
' shared tables do not mix between tests.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.KundenInfoSystem
Imports Xunit

''' <summary>The customer information's debtors (KISConnect, KISDebitor) on the SQL Server stand-in.</summary>
Public Class KISDebitorTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Set in the constructor, so it is in place before every test.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    ''' <summary>
    ''' Writes only the invoice header with 19 % VAT. The amounts come from the bookings saved by
    ''' Buchen.
    ''' </summary>
    Private Shared Sub Rechnung(rechNr As String, kdNr As Integer)
        Dim cmd = KISConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, UST) VALUES (@RechNr, @KdNr, 'R-1', @Datum, 19)"
        cmd.Parameters.AddWithValue("@RechNr", rechNr)
        cmd.Parameters.AddWithValue("@KdNr", kdNr)
        cmd.Parameters.AddWithValue("@Datum", #3/1/2025#)
        cmd.ExecuteNonQuery()
    End Sub

    Private Shared Sub Buchen(rechNr As String, kdNr As Integer, konto As DebitorEvrovanKonto, betrag As Double)
        ' The amount is passed positive, and the account type decides how it counts. Each booking
        ' has OPBerechnung set.
        Dim b As New DebitorBuchungBase With {.RechNr = rechNr, .KdNr = kdNr, .VorgNr = "R-1", .Datum = #3/2/2025#, .Betrag = betrag,
                                              .KontoFiBu = "", .KontoEvrovan = konto, .Bemerkung = "", .OPBerechnung = True}
        b.Speichern()
    End Sub

    <Fact>
    Public Sub AKISDebtorsOpenAmount()
        ' K-1 is 1190 minus a payment of 1000, so 190 is open.
        Rechnung("K-1", 501) : Buchen("K-1", 501, DebitorEvrovanKonto.Schlussrechnung, 1190) : Buchen("K-1", 501, DebitorEvrovanKonto.Zahlungseingang, 1000)
        Rechnung("K-2", 501) : Buchen("K-2", 501, DebitorEvrovanKonto.Abschlagrechnung, 595)
        ' K-3 belongs to customer 502, so it is not counted for 501.
        Rechnung("K-3", 502) : Buchen("K-3", 502, DebitorEvrovanKonto.Schlussrechnung, 100)
        Dim kunde As New Adresse(501, AdrGruppe.Kunde)

        ' The tree's "Debitoren (2), Offen: ..." node: what the customer still owes on all invoices.
        Assert.Equal(2, KISConnect.GetAnzahlDebitoren(kunde))
        ' 190 open on K-1 plus 595 on K-2 gives 785.
        Assert.Equal(785.0, KISConnect.GetDebitorenOffenKunde(kunde))

        Dim debitoren = KISConnect.GetDebitoren(kunde).OrderBy(Function(d) d.RechNr).ToList()
        Assert.Equal({"K-1", "K-2"}, debitoren.Select(Function(d) d.RechNr))
        Assert.Equal({1190.0, 595.0}, debitoren.Select(Function(d) d.BetragBrutto))
        ' 1190 gross at 19 % VAT is 1000 net. The comparison allows 6 decimal places.
        Assert.Equal(1000.0, debitoren(0).BetragNetto, 6)
        Assert.Equal({190.0, 595.0}, debitoren.Select(Function(d) d.GetOPBetrag()))
        Assert.Equal("Rechnung", debitoren(0).GetArtBezeichnung())
    End Sub

    <Fact>
    Public Sub ACreditNoteIsListedAsSuchAndLowersTheOpenAmount()
        Rechnung("K-10", 503) : Buchen("K-10", 503, DebitorEvrovanKonto.Schlussrechnung, 300)
        Rechnung("G-10", 503) : Buchen("G-10", 503, DebitorEvrovanKonto.Gutschrift, 119)
        Dim kunde As New Adresse(503, AdrGruppe.Kunde)

        ' The credit note of 119 lowers the open amount: 300 - 119 = 181.
        Assert.Equal(181.0, KISConnect.GetDebitorenOffenKunde(kunde))
        Dim gutschrift = KISConnect.GetDebitoren(kunde).Single(Function(d) d.RechNr = "G-10")
        Assert.True(gutschrift.IsGutschrift)
        Assert.Equal("Gutschrift", gutschrift.GetArtBezeichnung())
        ' The credit note is booked as a positive 119 but listed with a negative gross amount.
        Assert.Equal(-119.0, gutschrift.BetragBrutto)
    End Sub

    <Fact>
    Public Sub AKISCreditorsOpenAmount()
        Dim cmd = KISConnect.SqlConnector.CreateSqlCommand()
        ' The invoice booking of -238 and the payment of +200 leave 38 open.
        cmd.CommandText = "INSERT INTO KrediVerw_Rechnungen (RechNr, LiefNr, RechDatum, ValutaDatum, Bankeinzug, SkontoZiel, ZahlZiel, Hauswährung, Druckwährung, FiBuGebucht, UST) " &
                          "VALUES ('E-1', 504, @Datum, @Datum, 0, 0, 14, 'EUR', 'EUR', 0, 19); " &
                          "INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht) VALUES " &
                          "('E-1', 504, 'NO_Vorg', @Datum, -238, '', 'Eingangsrechnung', 1, 0), ('E-1', 504, 'NO_Vorg', @Datum, 200, '', 'Zahlungsausgang', 1, 0)"
        cmd.Parameters.AddWithValue("@Datum", #3/1/2025#)
        cmd.ExecuteNonQuery()
        Dim lieferant As New Adresse(504, AdrGruppe.Kunde)

        Assert.Equal(1, KISConnect.GetAnzahlKreditoren(lieferant))
        Assert.Equal(38.0, KISConnect.GetKreditorenOffenLieferant(lieferant))
        Dim kreditor = KISConnect.GetKreditoren(lieferant).Single()
        ' The gross amount is shown positive, although the invoice booking is stored negative.
        Assert.Equal({238.0, 38.0}, {kreditor.BetragBrutto, kreditor.GetOPBetrag()})
    End Sub

    <Fact>
    Public Sub AKISDebtorsTotalsAndBookings()
        Rechnung("K-20", 505) : Buchen("K-20", 505, DebitorEvrovanKonto.Schlussrechnung, 595) : Buchen("K-20", 505, DebitorEvrovanKonto.Zahlungseingang, 95)
        Dim debitor = KISConnect.GetDebitoren(New Adresse(505, AdrGruppe.Kunde)).Single()
        Dim summen = debitor.GetSummen().Rows(0)
        Assert.Equal({595D, 95D}, {CDec(summen("RechBetrag_SR")), CDec(summen("Zahlung"))})
        Assert.Equal({"595 S", "95 H"}, debitor.GetBuchungen().Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Betrag")).ToString("0") & " " & CStr(r("S/H"))))
    End Sub

    <Fact>
    Public Sub TheCashNodeShowsTheCustomersCashSalesOfTheYear()
        Dim cmd = KISConnect.SqlConnector.CreateSqlCommand()
        ' Receipt 1 is today, 2 × 10 = 20. Receipt 2 is last year, 5. Receipt 3 is today but
        ' parked, 100.
        cmd.CommandText = "INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, AdrGruppe, AdrNummer, Geparkt, Storno) VALUES (1, 1, @Heute, 1, 506, 0, 0), (1, 2, @VorJahr, 1, 506, 0, 0), (1, 3, @Heute, 1, 506, 1, 0);" &
                          "INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, Menge, VK) VALUES (1, 1, 1, 2, 10), (1, 2, 1, 1, 5), (1, 3, 1, 1, 100)"
        cmd.Parameters.AddWithValue("@Heute", Date.Today)
        cmd.Parameters.AddWithValue("@VorJahr", Date.Today.AddYears(-1))
        cmd.ExecuteNonQuery()
        Dim kunde As New Adresse(506, AdrGruppe.Kunde)
        ' The range ends at 23:59:59 on 31 December, so the whole last day is included.
        Dim jahr As New Quatero.Basis.Datentypen.DateRange(New Date(Date.Today.Year, 1, 1), New Date(Date.Today.Year, 12, 31, 23, 59, 59))

        ' Only receipt 1 falls in this year and is not parked, giving 20.
        Assert.Equal(20.0, KISConnect.GetGesamtUmsatzKunde(kunde, jahr, False, True))
        ' With no range, last year's 5 is added, giving 25. The parked receipt stays out.
        Assert.Equal(25.0, KISConnect.GetGesamtUmsatzKunde(kunde, Nothing, False, True))
    End Sub

    <Fact>
    Public Sub TheFrontEndOpensACreditorInvoiceByItsNumber()
        Dim cmd = KISConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO KrediVerw_Rechnungen (RechNr, LiefNr, RechDatum, ValutaDatum, Bankeinzug, SkontoZiel, ZahlZiel, Hauswährung, Druckwährung, FiBuGebucht, UST) " &
                          "VALUES ('ER-5', 7, '2025-04-01', '2025-04-01', 0, 0, 30, 'EUR', 'EUR', 0, 19)"
        cmd.ExecuteNonQuery()
        ' As Access does: the connection comes from the front end's macro, the ledger from beside the library.
        Dim verbindung = Quatero.Basis.Datenbank.SqlConnect.GetConnectionString()
        Dim access As New Microsoft.Office.Interop.Access.Application
        ' The macro returns the test database's connection string to the code that asks for it.
        access.Makros("AccessGetADOConnection") = Function(a) CObj(verbindung)
        Quatero.Basis.App.AccessApplication = access
        Try
            ' The supplier number is passed as the string "7".
            Call New Quatero.FiBu.Access.InteropStart().ShowKreditor("ER-5", "7")
            ' Single requires exactly one KrediVerw window to be open.
            Dim fenster = Application.OpenForms.Cast(Of Form).Single(Function(f) TypeName(f) = "KrediVerw")
            Assert.Equal("ER-5", fenster.Controls.Find("txtRechNr", True).Single.Text)
            fenster.Close()
        Finally
            ' Cleared in Finally so that later tests do not get this Access application.
            Quatero.Basis.App.AccessApplication = Nothing
        End Try
    End Sub

End Class
