' Tests choosing debtor bookings for the FiBu export and marking them booked, and looking up FiBu
' accounts by booking kind. Buchung inserts an unbooked Schlussrechnung booking directly with SQL.
' Juni builds a filter for June covering every clerk. The first test selects by date range,
' unticks one row, saves the selection and sets the export status, then checks both lists. The
' second checks when an account lookup falls back to the account passed in.
Imports Quatero.FiBu
Imports Xunit

''' <summary>The FiBu export's selection and booked status (FiBuConnect) on the SQL Server stand-in.</summary>
Public Class FiBuExportTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    Private Shared Sub Buchung(rechNr As String, datum As Date, betrag As Double)
        Dim cmd = FiBuConnect.SqlConnector.CreateSqlCommand()
        ' FiBuGebucht 0 puts each row in the not-exported list from the start.
        cmd.CommandText = "INSERT INTO DebiVerw_Buchungen (KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht) " &
                          "VALUES (10, 'V-1', @RechNr, @Datum, @Betrag, '8400', 'Schlussrechnung', 1, 0)"
        cmd.Parameters.AddWithValue("@RechNr", rechNr)
        cmd.Parameters.AddWithValue("@Datum", datum)
        cmd.Parameters.AddWithValue("@Betrag", betrag)
        cmd.ExecuteNonQuery()
    End Sub

    Private Shared Function Juni(exportiert As FiBuExportFilter.FiBuExportiertOption) As FiBuExportFilter
        ' The clerk pattern "%" keeps the filter from narrowing by clerk.
        Return New FiBuExportFilter With {.VonBuchDatum = #6/1/2025#, .BisBuchDatum = #6/30/2025#, .Sachbearbeiter = "%",
                                          .FiBuExportiert = exportiert, .Modul = FiBuExportFilter.ModulOption.Debitoren}
    End Function

    <Fact>
    Public Sub DebtorBookingsOfADateRangeAreChosenExportedAndMarkedBooked()
        Buchung("R-1", #6/3/2025#, -119)
        Buchung("R-2", #6/20/2025#, -238)
        ' This booking lies after the range and must not appear in the selection.
        Buchung("R-3", #7/2/2025#, -357)

        ' The selection takes June's bookings only; the user leaves R-2 out of the export.
        Dim auswahl = FiBuConnect.GetFiBu_ExportEingrenzung(Juni(FiBuExportFilter.FiBuExportiertOption.AlleNichtExportierte))
        Assert.Equal({"R-1", "R-2"}, auswahl.DataTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("RechNr"))).ToArray())
        ' Unticking is made on the selection's DataTable. SaveChanges writes it back so that
        ' setting the status affects only the ticked rows.
        auswahl.DataTable.Rows(1)("Auswahl") = False
        Assert.True(auswahl.SaveChanges())

        ' After the export only the checked booking is booked; it leaves the not-exported list.
        Assert.True(FiBuConnect.FiBuExportStatusSetzen(FiBuExportFilter.ModulOption.Debitoren, FiBuConnect.ExportStatus.Gebucht))
        Dim offen = FiBuConnect.GetFiBu_ExportEingrenzung(Juni(FiBuExportFilter.FiBuExportiertOption.AlleNichtExportierte)).DataTable
        Assert.Equal("R-2", offen.Rows.Cast(Of DataRow).Single()("RechNr"))
        Dim gebucht = FiBuConnect.GetFiBu_ExportEingrenzung(Juni(FiBuExportFilter.FiBuExportiertOption.AlleExportierte)).DataTable
        Assert.Equal("R-1", gebucht.Rows.Cast(Of DataRow).Single()("RechNr"))
    End Sub

    <Fact>
    Public Sub AccountOfABookingKindFallsBackOnlyWhenMarkedAsNone()
        Dim cmd = FiBuConnect.SqlConnector.CreateSqlCommand()
        ' Modul 1 rows are creditor accounts and Modul 0 rows are debtor accounts. Minderung is
        ' marked NO_Konto.
        cmd.CommandText = "INSERT INTO FiBu_Konten_Zuordnung (AccessKey, Modul, Evrovan, Konto) VALUES ('Skonto', 1, 1, '3736'), ('Minderung', 1, 1, 'NO_Konto'), ('Skonto', 0, 1, '8736')"
        cmd.ExecuteNonQuery()
        Assert.Equal("3736", FiBuKonten.GetKreditorFiBuKonto(Quatero.Kreditoren.Allgemein.KreditorEvrovanKonto.Skonto, "1600"))
        ' The NO_Konto mark makes the lookup return the fallback "1600" that was passed in.
        Assert.Equal("1600", FiBuKonten.GetKreditorFiBuKonto(Quatero.Kreditoren.Allgemein.KreditorEvrovanKonto.Minderung, "1600"))
        ' The debtor lookup reads the Modul 0 row, so it gives 8736, not the creditor 3736.
        Assert.Equal("8736", FiBuKonten.GetDebitorFiBuKonto(Quatero.Debitoren.Allgemein.DebitorEvrovanKonto.Skonto, "1600"))
    End Sub
End Class
