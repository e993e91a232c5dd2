' Posting runs as one batch of five statements on a single command. It first removes the invoice's
' earlier open-item booking and invoice row, then inserts both anew, so posting the same RechNr
' twice still leaves one invoice row and one open item. Every value goes in as a parameter, and
' the result is True when the batch changed any row.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Partial Public Class DebiAllgemeinConnect

    ''' <summary>
    ''' Posts a printed invoice to the debtors (the print engine's posting after printing): the
    ''' invoice row in DebiVerw_Rechnungen, replaced when RechNr stands already, and its open item,
    ''' the invoice amount as a negative booking that counts for the open items (as
    ''' DebiVerw_GetDebitorWerteNeu reads it). Herkunft is the program part (RechnungVon), MWSTSatz
    ''' the VAT rate, Konto and Gegenkonto the ledger accounts.
    ''' </summary>
    Public Function DebiVerw_RechnungToDebitorenNeu(ByVal Herkunft As Integer, ByVal RechNr As String, ByVal VorgNr As String, ByVal Sachbearbeiter As String,
                                                    ByVal MWSTSatz As Double, ByVal MWST As Double, ByVal Brutto As Double, ByVal KdNr As String,
                                                    ByVal RechDatum As Date, ByVal Zahlungsziel As Integer,
                                                    ByVal Material As Double, ByVal Lohn As Double, ByVal Wartung As Double, ByVal Sonderwartung As Double, ByVal Fremd As Double,
                                                    ByVal Konto As String, ByVal Gegenkonto As String, ByVal Bemerkung As String, ByVal Druckwährung As String,
                                                    ByVal ExtBemerkung As String, ByVal Bankeinzug As Boolean, ByVal Skontoziel As Integer,
                                                    ByVal DruckBetragBrutto As Double, ByVal DruckBetragNetto As Double) As Boolean
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' The first delete removes only the booking with OPBerechnung=1 and KontoEvrovan
        ' 'Schlussrechnung', the kind this method inserts; payments, deductions and other bookings
        ' of the invoice stay. Deleting before inserting keeps a replaced invoice from counting
        ' twice in the open amount.
        cmd.CommandText = "DELETE FROM DebiVerw_Buchungen WHERE RechNr=@RechNr AND OPBerechnung=1 AND KontoEvrovan='Schlussrechnung';" &
                          "DELETE FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr;" &
                          "INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, Bankeinzug, RechnungVon, Skontoziel, Zahlungsziel, Druckwährung, Sachbearbeiter, Konto, UST, ExtBemerkung, DruckBetrag) " &
                          "VALUES (@RechNr, @KdNr, @VorgNr, @Datum, @Bankeinzug, @Herkunft, @Skontoziel, @Zahlungsziel, @Druckwaehrung, @Sachbearbeiter, @Konto, @UST, @ExtBemerkung, @DruckBetrag);" &
                          "INSERT INTO DebiVerw_Buchungen (KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht) " &
                          "VALUES (@KdNr, @VorgNr, @RechNr, @Datum, @Betrag, @Gegenkonto, 'Schlussrechnung', @Bemerkung, 1, 0)"
        With cmd.Parameters
            .AddWithValue("@RechNr", UtilString.NZ(RechNr))
            ' KdNr arrives as text and is converted by UtilInt.NZ before it is stored.
            .AddWithValue("@KdNr", UtilInt.NZ(KdNr))
            .AddWithValue("@VorgNr", UtilString.NZ(VorgNr))
            .AddWithValue("@Datum", RechDatum)
            .AddWithValue("@Bankeinzug", Bankeinzug)
            .AddWithValue("@Herkunft", Herkunft)
            .AddWithValue("@Skontoziel", Skontoziel)
            .AddWithValue("@Zahlungsziel", Zahlungsziel)
            .AddWithValue("@Druckwaehrung", UtilString.NZ(Druckwährung))
            .AddWithValue("@Sachbearbeiter", UtilString.NZ(Sachbearbeiter))
            .AddWithValue("@Konto", UtilString.NZ(Konto))
            ' The rate is stored as given. DebiVerw_GetDebitorWerteNeu reads values above 1 as
            ' percentages, so 19 and 0.19 both give a factor of 1.19.
            .AddWithValue("@UST", MWSTSatz)
            .AddWithValue("@ExtBemerkung", UtilString.NZ(ExtBemerkung))
            ' DruckBetrag holds the printed gross amount. DebiVerw_GetDebitorWerteNeu falls back
            ' to it when the invoice bookings sum to zero.
            .AddWithValue("@DruckBetrag", DruckBetragBrutto)
            ' An invoice of 119.00 is booked as Betrag -119.00, which DebiVerw_GetDebitorWerteNeu
            ' negates into an open amount of 119.00.
            .AddWithValue("@Betrag", -Brutto)
            .AddWithValue("@Gegenkonto", UtilString.NZ(Gegenkonto))
            .AddWithValue("@Bemerkung", UtilString.NZ(Bemerkung))
        End With
        Return cmd.ExecuteNonQuery() > 0
    End Function

End Class
