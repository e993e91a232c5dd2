Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

''' <summary>
''' The creditor ledger's calls shared by the parts that read it (twin of DebiAllgemeinConnect).
''' </summary>
Partial Public Class KrediAllgemeinConnect

    ''' <summary>
    ''' Books the discount suggestion (a Skonto booking tagged SkontoVorschlag that counts for the
    ''' open amount) of one invoice, or of all invoices when LiefNr is -1: the old suggestions are
    ''' removed, and unless Löschen is set, each open invoice with a discount rate whose discount
    ''' date (value date plus discount days) is not past gets rate percent of its invoice amount.
    ''' </summary>
    Public Shared Sub Kreditoren_SkontoVorschlagBuchen(ByVal RechNr As String, ByVal LiefNr As Integer, ByVal Löschen As Boolean)
        Const Filter As String = " AND (@LiefNr = -1 OR (b.RechNr = @RechNr AND b.LiefNr = @LiefNr))"
        Dim cmd As SqlCommand = SqlConnect.CreateSqlCommand()
        cmd.Parameters.AddWithValue("@RechNr", If(RechNr, ""))
        cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        cmd.Parameters.AddWithValue("@Heute", Date.Today)
        cmd.CommandText = "DELETE FROM KrediVerw_Buchungen WHERE Tag = 'SkontoVorschlag' AND (@LiefNr = -1 OR (RechNr = @RechNr AND LiefNr = @LiefNr))"
        cmd.ExecuteNonQuery()
        If Löschen Then Return
        cmd.CommandText = "INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, Tag) " &
            "SELECT r.RechNr, r.LiefNr, 'NO_Vorg', DATEADD(day, r.SkontoZiel, r.ValutaDatum), ROUND(-SUM(b.Betrag) * r.SkontoSatz / 100, 2), '', 'Skonto', 'Skontovorschlag', 1, 0, 'SkontoVorschlag' " &
            "FROM KrediVerw_Rechnungen r INNER JOIN KrediVerw_Buchungen b ON b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr " &
            "WHERE b.KontoEvrovan = 'Eingangsrechnung' AND ISNULL(r.SkontoSatz, 0) > 0 AND DATEADD(day, r.SkontoZiel, r.ValutaDatum) >= @Heute" & Filter &
            " AND (SELECT SUM(o.Betrag) FROM KrediVerw_Buchungen o WHERE o.RechNr = r.RechNr AND o.LiefNr = r.LiefNr AND o.OPBerechnung = 1) < 0 " &
            "GROUP BY r.RechNr, r.LiefNr, r.SkontoZiel, r.ValutaDatum, r.SkontoSatz"
        cmd.ExecuteNonQuery()
    End Sub

End Class
