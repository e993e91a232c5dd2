' Stores a database connection string in the application setting "DBConnect", taken either from
' SQLConnect.ConnectionString or supplied by the caller.
Imports Quatero.Basis.Datenbank
Public Class SqlInitiator

    Public Shared Sub initSQL()
        My.Settings("DBConnect") = SQLConnect.ConnectionString
    End Sub

    Public Shared Sub initSQL(ConnectionString As String)
        My.Settings("DBConnect") = ConnectionString
    End Sub

End Class
