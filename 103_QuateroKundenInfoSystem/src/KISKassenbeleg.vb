''' <summary>
''' Identifies one till receipt by till number and receipt number and fetches its line items. Datum
''' and ZahlungsBetrag are not filled here and are left to the caller.
''' </summary>
Public Class KISKassenbeleg
    Public Property KassenNr As Int32
    Public Property BelegNr As Int32
    Public Property Datum As Date
    Public Property ZahlungsBetrag As Double

    Public Sub New(KassenNr As Int32, BelegNr As Int32)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
    End Sub

    ''' <summary>
    ''' The LEFT JOIN on HKZ and BestellNr keeps positions that have no matching article, with the
    ''' Artikel text and unit columns empty. Rows come back in LfdNummer order, and the aliases
    ''' become the DataTable column names.
    ''' </summary>
    Public Function GetPositionen() As DataTable
        Dim cmdPos As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmdPos.CommandText = " SELECT kv.LfdNummer AS [Nr.], " &
            " kv.[HKZ], kv.BestellNr AS [Bestellnummer],  " &
            " kv.MatchCode AS [Kurztext], a.Text1 AS [Kurztext1],  " &
            " a.Text2 As [Kurztext2], a.Text3 As [Kurztext3], kv.[Menge], kv.VK, a.MengenEinheit AS [Einheit], " &
            " kv.ArtikelIdent AS [Artikelident], kv.[Artikelnummer], kv.[Rabatt]  " &
            " FROM [KassenVorgänge] AS kv  " &
            " LEFT JOIN [Artikel] As a ON a.HKZ=kv.HKZ AND a.BestellNr=kv.BestellNr " &
            " WHERE kv.KassenNr=@KassenNr AND kv.BelegNr=@BelegNr  " &
            " ORDER BY kv.LfdNummer "
        cmdPos.Parameters.AddWithValue("@KassenNr", Me.KassenNr)
        cmdPos.Parameters.AddWithValue("@BelegNr", Me.BelegNr)
        Return KISConnect.SqlConnector.GetData(cmdPos)
    End Function
End Class
