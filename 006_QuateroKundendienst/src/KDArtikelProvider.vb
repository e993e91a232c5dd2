Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen

''' <summary>The article texts the customer service prints for a position.</summary>
Public Class KDArtikelProvider

    ''' <summary>
    ''' Text1 to Text3 of the article with that manufacturer code and order number; three empty
    ''' texts when there is none.
    ''' </summary>
    Public Shared Function GetArtikelTexte(ByVal HKZ As String, ByVal BestellNr As String) As String()
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT TOP 1 Text1, Text2, Text3 FROM Artikel WHERE HKZ=@HKZ AND BestellNr=@BestellNr"
        Cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ))
        Cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr))
        Dim dT As DataTable = KDConnect.SqlConnector.GetData(Cmd)
        If dT Is Nothing OrElse dT.Rows.Count = 0 Then Return {"", "", ""}
        Return {UtilString.NZ(dT.Rows(0)("Text1")), UtilString.NZ(dT.Rows(0)("Text2")), UtilString.NZ(dT.Rows(0)("Text3"))}
    End Function

End Class
