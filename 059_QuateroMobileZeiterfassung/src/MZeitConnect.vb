' Holds one shared SqlConnector, created the first time the class is used; Import's database code
' reaches the database through it, and the setter lets it be replaced.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class MZeitConnect

    Private Shared _SqlConnector As SqlConnector

    Shared Sub New()
        SqlConnector = New SqlConnector()
    End Sub

    Public Shared Property SqlConnector() As SqlConnector
        Get
            Return _SqlConnector
        End Get
        Set(value As SqlConnector)
            _SqlConnector = value
        End Set
    End Property


End Class
