Imports Quatero.Basis.Datenbank

''' <summary>
''' This part's connection, shared by every caller in the assembly.
''' </summary>
Friend Class DbConnect
    Public Shared Property SqlConnector As New SqlConnector()
End Class
