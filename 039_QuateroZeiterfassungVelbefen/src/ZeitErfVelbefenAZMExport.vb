' Holds a private Export routine that creates a SQL command bound to the connection returned by
' ZeitErfConnect.SqlConnector.GetSqlCon.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports System.Data.SqlClient

Public Class ZeitErfVelbefenAZMExport

    Private Sub Export()

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
    End Sub

End Class
