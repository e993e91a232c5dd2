' Finds the customer-card number behind a register receipt and books points for a card as rows in
' Kundenkarten_Punkte. getPunktestandOnline, in the other part of this class, sums those same rows
' as the card's balance.
Namespace Global.Belletra.Basis
    Partial Public Class KundenKartenPunkte
        ''' <summary>The card number of the receipt's customer (Adressen.KundenKartenNr); "" when there is none.</summary>
        Public Shared Function getKundenKartenNummerFromKassenBeleg(BelegNr As Integer, KassenNr As Integer) As String
            ' The join matches the receipt's address on both number and group. A missing receipt,
            ' or one whose address has no match, yields no row.
            Dim cmd As New SqlClient.SqlCommand("SELECT a.KundenKartenNr FROM KassenBelege b JOIN Adressen a ON a.Nummer = b.AdrNummer AND a.Gruppe = b.AdrGruppe WHERE b.KassenNr = @KassenNr AND b.BelegNr = @BelegNr")
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            cmd.Parameters.Add("@BelegNr", SqlDbType.Int).Value = BelegNr
            Dim dt = Quatero.Basis.Datenbank.SqlConnect.GetData(cmd)
            ' No row and a NULL card number both end here as an empty string.
            If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
            Return CStr(dt.Rows(0)(0))
        End Function

        ''' <summary>Books points on the card with the sale's amounts at the full and the reduced rate; True once booked.</summary>
        Public Shared Function PunkteEintragen(KundenKartenNr As String, Punkte As Double, BetragVoll As Double, BetragHalb As Double, Bemerkung As String) As Boolean
            ' Each call adds a new row and never changes an existing one, so booking the same sale
            ' twice counts it twice in the summed balance.
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO Kundenkarten_Punkte (KundenKartenNr, Punkte, BetragVoll, BetragHalb, Bemerkung, Datum) VALUES (@KundenKartenNr, @Punkte, @BetragVoll, @BetragHalb, @Bemerkung, @Datum)")
            cmd.Parameters.AddWithValue("@KundenKartenNr", KundenKartenNr)
            cmd.Parameters.AddWithValue("@Punkte", Punkte)
            cmd.Parameters.AddWithValue("@BetragVoll", BetragVoll)
            cmd.Parameters.AddWithValue("@BetragHalb", BetragHalb)
            ' A Nothing remark is stored as an empty string.
            cmd.Parameters.AddWithValue("@Bemerkung", If(Bemerkung, ""))
            cmd.Parameters.AddWithValue("@Datum", Now)
            ' The insert runs through GetOneValue and its result is not read. The True below comes
            ' back whenever this line returns without throwing.
            Quatero.Basis.Datenbank.SqlConnect.GetOneValue(cmd)
            Return True
        End Function
    End Class
End Namespace
