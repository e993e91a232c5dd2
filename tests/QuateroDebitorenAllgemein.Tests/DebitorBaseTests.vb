Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein
Imports Xunit

''' <summary>Debtors' invoices (DebitorBase, DebitorBuchungBase) on the SQL Server stand-in.</summary>
Public Class DebitorBaseTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True   ' the user comes from the program, not from an Access host
    End Sub

    Private Shared Sub Buchen(rechNr As String, konto As DebitorEvrovanKonto, betrag As Double, Optional eigenesVorzeichen As Boolean = False)
        Dim b As New DebitorBuchungBase With {.RechNr = rechNr, .KdNr = "10", .VorgNr = "A-7", .Datum = #6/2/2025#, .Betrag = betrag,
                                              .KontoFiBu = "", .KontoEvrovan = konto, .Bemerkung = "", .OPBerechnung = True}
        b.Speichern(eigenesVorzeichen)
    End Sub

    <Fact>
    Public Sub ADebtorsOpenItemsAndDunningLevel()
        Dim cmd = New SqlConnector().CreateSqlCommand()
        cmd.CommandText = "INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, Zahlungsziel, RechnungVon) VALUES (@RechNr, 10, 'A-7', @Datum, 14, 1)"
        cmd.Parameters.AddWithValue("@RechNr", "R-7")
        cmd.Parameters.AddWithValue("@Datum", #6/1/2025#)
        cmd.ExecuteNonQuery()
        Dim debi As New DebitorBase("R-7")
        Assert.True(debi.ExistsInDb())
        Assert.Equal(#6/15/2025#, debi.GetFälligkeitsDatum())

        ' The invoice is stored negative whatever sign it is given; payment and discount reduce what is open.
        Buchen("R-7", DebitorEvrovanKonto.Schlussrechnung, 1190)
        Assert.True(debi.ZahlungseingangBuchen("Teilzahlung", 1000, 19, #6/20/2025#))
        Assert.Equal({1190.0, 171.0, 1000.0, 19.0}, {debi.GetRechBetrag(), debi.GetOPBetrag(), debi.GetSummeZahlbetrag(), debi.GetSummeAbzüge()})

        ' Each dunning fee (booked with its own, negative sign) raises the level and what is open.
        Assert.Equal(0, debi.GetDebitorMahnstufe())
        Buchen("R-7", DebitorEvrovanKonto.Mahngebühr, -5, True)
        Buchen("R-7", DebitorEvrovanKonto.Mahngebühr, -10, True)
        Assert.Equal({2.0, 15.0, 186.0}, {CDbl(debi.GetDebitorMahnstufe()), debi.GetSummeMangebühren(), debi.GetOPBetrag()})

        debi.Löschen()
        Assert.False(DebitorBase.ExistsInDb("R-7"))
        Assert.Equal(0.0, DebitorBase.GetOPBetrag("R-7"))
    End Sub
End Class
