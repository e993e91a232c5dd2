Imports Quatero.Basis.Datenbank

''' <summary>
''' This part's connection under the name its files use without qualification (a module, so its
''' member comes before the Datenbank type of the same name): ZeitErfConnect's connector.
''' </summary>
Friend Module DbConnect
    Public ReadOnly Property SqlConnector As SqlConnector
        Get
            Return ZeitErfConnect.SqlConnector
        End Get
    End Property
End Module
