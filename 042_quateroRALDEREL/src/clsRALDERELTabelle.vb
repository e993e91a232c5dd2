' Base class for the RALDEREL table classes, supplying the two raw SQL helpers they call
' unqualified.
Option Explicit On

Imports quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo
Imports System.Data.SqlClient

Public Class clsRALDERELTabelle
    ''' <summary>
    ''' Runs the text on the caller's connection, which must already be open, and discards the
    ''' affected-row count.
    ''' </summary>
    Friend Shared Sub ExecuteSQL(ByVal Con As SqlConnection, ByVal Command As String)
        Dim SqlCmd As New SqlCommand
        With SqlCmd
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = Command
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' The first result set lands in Tables(0), which is what every caller indexes; Fill opens a
    ''' closed connection itself.
    ''' </summary>
    Friend Shared Function OpenDataset(ByVal Con As SqlConnection, ByVal Command As String) As DataSet
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Dim sqlc As New SqlCommand
        With sqlc
            .Connection = Con
            .CommandType = CommandType.Text
            .CommandText = Command
        End With
        da.SelectCommand = sqlc
        da.Fill(ds)
        Return ds
    End Function

End Class
