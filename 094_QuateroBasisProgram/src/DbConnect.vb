' Exposes one shared SqlConnector instance for database access.
Imports System.Data.Sql

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Class DbConnect
    Public Shared Property SqlConnector As SqlConnector = New SqlConnector

End Class
