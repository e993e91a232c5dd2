Partial Public Class AdrDrucken

    ''' <summary>
    ''' Brings the statistics of every address chosen in this computer's AdrAuswahlStapel up to
    ''' date (as AdrConnect.LoadAdressenStatistik does for one address).
    ''' </summary>
    Private Sub LoadAdressenStatistikStapel()
        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT DISTINCT Nummer FROM AdrAuswahlStapel WHERE Auswahl=1 AND RechnerId=@RechnerId"
        cmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId())
        For Each r As DataRow In AdrConnect.SqlConnector.GetData(cmd).Rows
            AdrConnect.LoadAdressenStatistik(CInt(r("Nummer")))
        Next
    End Sub

End Class
