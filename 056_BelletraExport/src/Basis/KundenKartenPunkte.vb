Namespace Global.Belletra.Basis
    ''' <summary>The points on a customer card (table Kundenkarten_Punkte).</summary>
    Partial Public Class KundenKartenPunkte
        ''' <summary>
        ''' The points of the card as the branches' central database holds them; here the program's
        ''' own database is that database. Returned as text, "0" for a card without points.
        ''' </summary>
        Public Shared Function getPunktestandOnline(KundenKartenNr As String) As String
            Dim cmd As New SqlClient.SqlCommand("SELECT SUM(Punkte) FROM Kundenkarten_Punkte WHERE KundenKartenNr = @KundenKartenNr")
            cmd.Parameters.Add("@KundenKartenNr", SqlDbType.NVarChar).Value = If(KundenKartenNr, "")
            Dim wert = Quatero.Basis.Datenbank.SqlConnect.GetData(cmd)
            If wert Is Nothing OrElse wert.Rows.Count = 0 OrElse IsDBNull(wert.Rows(0)(0)) Then Return "0"
            Return CStr(CDbl(wert.Rows(0)(0)))
        End Function
    End Class
End Namespace
