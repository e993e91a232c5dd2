Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' This part's connection, and the Regie order it deletes by number. The order data part
''' (Quatero.RegieDaten) lies above this part, so it is loaded by name and called late bound.
''' </summary>
Friend Class Daten

    Public Shared Property SqlConnector As New SqlConnector

    Public Property VorgangsNummer As String

    Public Sub AuftragLöschen()
        Dim Loader As New ClassLoader("Quatero.RegieDaten, Version=1.0.0.0, Culture=neutral, PublicKeyToken=b03e6151bbc4cad7", _
                                      "C:\quatero.net\DLLs\Quatero.RegieDaten.dll", "Quatero.RegieDaten.RegieAuftragsdatenProvider")
        Dim Provider As Object = Loader.GetInctance()
        Provider.RegieAuftragLöschen(VorgangsNummer)
    End Sub

End Class
