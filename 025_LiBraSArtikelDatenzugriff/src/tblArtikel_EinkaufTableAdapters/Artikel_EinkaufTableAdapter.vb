' Adds a query that reuses the text of command 0 and filters it on an article and on the
' main-supplier flag.
Namespace tblArtikel_EinkaufTableAdapters
    Partial Public Class Artikel_EinkaufTableAdapter
        ''' <summary>The purchase rows of the article marked as its main supplier (Hauptlieferant).</summary>
        Public Function GetHauptlieferantByArtikelident(Artikelident As Integer) As tblArtikel_Einkauf.Artikel_EinkaufDataTable
            Dim cmd As New Global.System.Data.SqlClient.SqlCommand(CommandCollection(0).CommandText & " WHERE Artikelident=@Artikelident AND Hauptlieferant=1", Connection)
            cmd.Parameters.AddWithValue("@Artikelident", Artikelident)
            ' The new command stays the adapter's SelectCommand after the call. An article without
            ' a row where Hauptlieferant = 1 yields an empty table.
            Adapter.SelectCommand = cmd
            Dim dataTable As New tblArtikel_Einkauf.Artikel_EinkaufDataTable
            Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
End Namespace
