' Holds a shared, settable SqlConnector instance, created once, which Datenhandling_Tools inherits
' for database access.
Imports Quatero.Basis.Datenbank
Public Class Artikel_SqlConnector

    Public Shared Property SqlConnector() As SqlConnector = New SqlConnector


End Class
