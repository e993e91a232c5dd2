' Deletes one stored hyperlink of an address, matched on group, number and path, which are passed
' as command parameters. It returns False without touching the database when the address or the
' path is missing. Otherwise it returns True, however many rows were removed.
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient

Public Class AdrHyperlinkProvider
  Public Shared Function LöscheHyperlink(Adr As Adresse, HyperlinkPfad As String) As Boolean
    If Adr Is Nothing OrElse UtilString.IsStringLeer(HyperlinkPfad) Then Return False

    Dim cmd = AdrConnect.SqlConnector.CreateSqlCommand
    cmd.CommandText = "DELETE FROM AdressenHyperlinks WHERE AdrGruppe=@AdrGruppe AND AdrNummer=@AdrNummer AND Hyperlink=@Hyperlink"
    cmd.Parameters.AddWithValue("@AdrGruppe", Adr.Gruppe)
    cmd.Parameters.AddWithValue("@AdrNummer", Adr.Nummer)
    cmd.Parameters.AddWithValue("@Hyperlink", HyperlinkPfad)
    cmd.ExecuteNonQuery()

    Return True
  End Function

End Class
