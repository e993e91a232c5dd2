''' <summary>
''' Loads price-comparison data for one process, identified by its Nummer. GetBieter reads the
''' bidders with their total prices. Each bidder keeps a reference back to the process.
''' GetPositionen combines the process Nummer with the bidder's own number to fetch that bidder's
''' positions. Bezeichnung and ErfassungsDatum are never set in this class.
''' </summary>
Public Class KISPreisspiegelVorgang

    Public Property Nummer As String
    Public Property Bezeichnung As String
    Public Property ErfassungsDatum As DateTime

    Public Sub New(ByVal Nummer As String)
        Me.Nummer = Nummer
    End Sub

    Public Function GetBieter() As List(Of KISBieter)
        Dim L As New List(Of KISBieter)

        Dim sqlCmd = KISConnect.SqlConnector.CreateSqlCommand
        ' Only bidder numbers above zero are read.
        sqlCmd.CommandText = " SELECT BieterNummer, GesamtPreis From PreisspiegelBieter " & _
                             "  WHERE KopfNummer=@Nummer AND BieterNummer>0 "
        sqlCmd.Parameters.AddWithValue("@Nummer", Nummer)

        Dim DT = KISConnect.SqlConnector.GetData(sqlCmd)
        ' If GetData returns Nothing, the method returns an empty list rather than Nothing.
        If DT IsNot Nothing Then
            For Each Row As DataRow In DT.Rows
                ' Database values pass through NZ before they are used. The new bidder receives
                ' Me, so GetPositionen can later read this process's Nummer.
                Dim B As New KISBieter(Basis.Datentypen.UtilInt.NZ(Row.Item("BieterNummer")), Me)
                B.GesamtPreis = Basis.Datentypen.UtilDouble.NZ(Row.Item("GesamtPreis"))
                L.Add(B)
            Next
        End If

        Return L
    End Function

    Public Class KISBieter
        Public Property BieterNummer As Integer
        Public Property GesamtPreis As Double
        Public Property Vorgang As KISPreisspiegelVorgang

        Public Sub New(ByVal BieterNummer As Integer, ByVal Vorgang As KISPreisspiegelVorgang)
            Me.BieterNummer = BieterNummer
            Me.Vorgang = Vorgang
        End Sub

        Public Function GetPositionen() As DataTable

            Dim sqlCmd = KISConnect.SqlConnector.CreateSqlCommand
            ' The WHERE clause filters on psp columns, so only elements that have a price row for
            ' this bidder come back. The aliases set the column names of the returned DataTable.
            sqlCmd.CommandText = " SELECT pe.PositionsNummer AS [Nr.], pe.HKZ, pe.BestellNummer AS [Bestellnummer],  " & _
                                 " pe.LaufendeNummer AS LfdNr, pe.Sort As SortNr,  " & _
                                 " pe.Text1 AS Kurztext1, pe.Text2 AS Kurztext2, pe.Text3 AS Kurztext3,  " & _
                                 " pe.Langtext, pe.MatchCode, " & _
                                 " pe.Stueck AS Menge, pe.Ek AS EK, psp.Preis AS VK, pe.MengenEinheit AS Einheit, " & _
                                 " pe.Artikelident " & _
                                 " FROM PreisSpiegelElemente As pe LEFT JOIN PreisSpiegelBieterPreise AS psp  " & _
                                 " ON (pe.LaufendeNummer=psp.LaufendeNummer) AND (pe.KopfNummer=psp.KopfNummer) " & _
                                 " WHERE pe.KopfNummer=@KopfNummer AND psp.KopfNummer=@KopfNummer " & _
                                 "AND psp.BieterNummer=@BieterNummer " & _
                                 " ORDER BY pe.Sort "
            ' The same @KopfNummer value filters both tables.
            sqlCmd.Parameters.AddWithValue("@KopfNummer", Vorgang.Nummer)
            sqlCmd.Parameters.AddWithValue("@BieterNummer", BieterNummer)

            ' GetData's result is returned unchanged, so callers should allow for Nothing, as
            ' GetBieter does.
            Return KISConnect.SqlConnector.GetData(sqlCmd)
        End Function

    End Class
End Class
