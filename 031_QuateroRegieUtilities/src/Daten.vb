Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' This part's connection, and the Regie order it deletes by number. The order data part
''' (Quatero.RegieDaten) lies above this part, so it is loaded by name and called late bound.
''' </summary>
Public Class Daten

    Public Shared Property SqlConnector As New SqlConnector

    Public Property VorgangsNummer As String

    Public Sub AuftragLöschen()
        Dim Loader As New ClassLoader("Quatero.RegieDaten, Version=1.0.0.0, Culture=neutral, PublicKeyToken=b03e6151bbc4cad7", _
                                      "C:\quatero.net\DLLs\Quatero.RegieDaten.dll", "Quatero.RegieDaten.RegieAuftragsdatenProvider")
        Dim Provider As Object = Loader.GetInctance()
        Provider.RegieAuftragLöschen(VorgangsNummer)
    End Sub

    ''' <summary>Deletes every position (KleinteilElemente row) of the order VorgangsNummer.</summary>
    Public Sub DeleteAllePosition()
        Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "DELETE FROM KleinteilElemente WHERE KopfNummer=@KopfNummer"
        cmd.Parameters.AddWithValue("@KopfNummer", VorgangsNummer)
        cmd.ExecuteNonQuery()
    End Sub

End Class
