' Loads the cost-centre table with one fixed query on the DBConnect connection string, either into
' a caller's table through Fill or into a new one through GetData.
Imports System.Data.SqlClient

Namespace tblKostenstellenTableAdapters

    ''' <summary>
    ''' Reads the cost centres (table Kostenstellen) on the connection of setting DBConnect.
    ''' </summary>
    Public Class KostenstellenTableAdapter
        Inherits System.ComponentModel.Component

        Public Function Fill(ByVal dataTable As tblKostenstellen.KostenstellenDataTable) As Integer
            Using adapter As New SqlDataAdapter("SELECT KostenStelle, Bezeichnung, Kostenart FROM Kostenstellen", My.MySettings.Default.DBConnect)
                ' The table is not cleared first, so rows already in it are kept; the result is
                ' the count of rows added or refreshed.
                Return adapter.Fill(dataTable)
            End Using
        End Function

        Public Function GetData() As tblKostenstellen.KostenstellenDataTable
            Dim table As New tblKostenstellen.KostenstellenDataTable
            Fill(table)
            Return table
        End Function

    End Class

End Namespace
