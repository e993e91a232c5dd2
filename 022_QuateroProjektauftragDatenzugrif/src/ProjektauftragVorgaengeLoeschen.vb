' Deletes one partial invoice or one credit note of an order together with its positions. Each
' delete sends one two-statement batch over the caller's connection, removing the position rows
' first and then the document row, both matched on the shared parameters @AufNr and @Nr.
Option Compare Text

' Base classes that 029's subclasses inherit from: delete a partial
' invoice / credit note of an order with its positions, like evrovanProjektauftragLieferscheine.
Namespace Global.Quatero.Projektauftrag.Datenzugriff

    Public Class evrovanProjektauftragABRechnungen
        Public Shared Sub DeleteABRechnung(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal RechnungNr As String)
            VorgangLöschen(Con, "DELETE FROM Auftrag_Positionen_Rechnungen WHERE AuftragNr=@AufNr AND RechnungNummer=@Nr;" &
                           "DELETE FROM Auftrag_Rechnungen WHERE Rechnung_AuftragNr=@AufNr AND RechnungNr=@Nr", AuftragNr, RechnungNr)
        End Sub

        Friend Shared Sub VorgangLöschen(ByVal Con As SqlClient.SqlConnection, ByVal Sql As String, ByVal AuftragNr As String, ByVal Nr As String)
            Dim Cmd As New SqlClient.SqlCommand(Sql, Con)
            ' Nothing is sent as an empty string, not DBNull, so a missing number matches only
            ' rows whose number is empty, never rows where it is NULL. The connection must already
            ' be open.
            Cmd.Parameters.AddWithValue("@AufNr", If(AuftragNr, ""))
            Cmd.Parameters.AddWithValue("@Nr", If(Nr, ""))
            Cmd.ExecuteNonQuery()
        End Sub
    End Class

    Public Class evrovanProjektauftragGutschriften
        Public Shared Sub DeleteGutschrift(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal GutschriftNr As String)
            evrovanProjektauftragABRechnungen.VorgangLöschen(Con, "DELETE FROM Auftrag_Positionen_Gutschriften WHERE AuftragNr=@AufNr AND GutschriftNummer=@Nr;" &
                           "DELETE FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr=@AufNr AND GutschriftNr=@Nr", AuftragNr, GutschriftNr)
        End Sub
    End Class

End Namespace
