Imports Quatero.Basis.Datenbank

''' <summary>
''' This part's database access: the LiBraS database that SqlConnect is connected to.
''' </summary>
Friend Class BriefConnect
    Public Shared Property SqlConnector As New SqlConnector()
End Class
