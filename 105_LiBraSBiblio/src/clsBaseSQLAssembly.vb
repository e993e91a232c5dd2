' Stores a caller-supplied SqlConnection and an adapter slot, both visible assembly-wide.
Option Strict Off

Imports System.Data.SqlClient
Public Class clsBaseSQLAssembly
    Friend objCon As SqlConnection
    Friend objSQL As SqlDataAdapter

    Public Sub New(ByVal MyConn As SqlConnection)
        objCon = MyConn
    End Sub
End Class
