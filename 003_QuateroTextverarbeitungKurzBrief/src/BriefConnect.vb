''' <summary>
''' This part's database access. The letter window imports BriefConnect.SqlConnector and calls its
''' shared members (GetData, GetSqlCon, CreateSqlCommand ...) unqualified: the Quatero connection.
''' </summary>
Friend Module BriefConnect
    Public Class SqlConnector
        Inherits Quatero.Basis.Datenbank.SqlConnect
    End Class
End Module
