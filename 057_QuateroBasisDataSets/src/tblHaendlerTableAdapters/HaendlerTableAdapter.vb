' Fills a new typed dealer table on every call, through a shared Query that opens a SqlDataAdapter
' on the DBConnect string. The three public reads differ only in their SELECT text.
Imports System.Data.SqlClient

Namespace tblHaendlerTableAdapters

    ''' <summary>
    ''' Reads the dealers (table Händler) on the connection of setting DBConnect.
    ''' </summary>
    Public Class HändlerTableAdapter
        Inherits System.ComponentModel.Component

        Private Shared Function Query(ByVal sql As String) As tblHaendler.HändlerDataTable
            Dim table As New tblHaendler.HändlerDataTable
            Using adapter As New SqlDataAdapter(sql, My.MySettings.Default.DBConnect)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Public Function GetData() As tblHaendler.HändlerDataTable
            Return Query("SELECT * FROM Händler")
        End Function

        ''' <summary>Number and name only, by number.</summary>
        Public Function GetDataBy() As tblHaendler.HändlerDataTable
            ' Only two columns are loaded, so the other columns of the returned rows hold no
            ' values from the database.
            Return Query("SELECT Nummer, Name FROM Händler ORDER BY Nummer")
        End Function

        Public Function GetData_MitSortierung() As tblHaendler.HändlerDataTable
            Return Query("SELECT * FROM Händler ORDER BY Sortierung")
        End Function

    End Class

End Namespace
