' Gives the assembly one shared SqlConnector, created when the class is first used.
Imports Quatero.Basis.Datenbank

Friend Class DbConnect
    Public Shared Property SqlConnector As New SqlConnector
End Class
