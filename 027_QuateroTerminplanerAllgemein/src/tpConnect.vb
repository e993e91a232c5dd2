Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' This part's own connection to the planner tables (the planner program has its own tpConnect).
''' </summary>
Friend Class tpConnect
    ''' <summary>
    ''' One connector shared by every caller in this assembly, created with the type.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector

    ''' <summary>
    ''' Deletes a Regie order without the Access front end (test mode). The order data part does
    ''' it; it lies above this part, so it is loaded by name and called late bound.
    ''' </summary>
    Public Shared Sub RegieAuftragLöschen(ByVal Nummer As String)
        Dim Loader As New ClassLoader("Quatero.RegieDaten, Version=1.0.0.0, Culture=neutral, PublicKeyToken=b03e6151bbc4cad7", _
                                      "C:\quatero.net\DLLs\Quatero.RegieDaten.dll", "Quatero.RegieDaten.RegieAuftragsdatenProvider")
        Dim Provider As Object = Loader.GetInctance()
        Provider.RegieAuftragLöschen(Nummer)
    End Sub
End Class
