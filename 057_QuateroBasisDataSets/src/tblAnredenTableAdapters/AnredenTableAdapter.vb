Imports System.Data.SqlClient

Namespace tblAnredenTableAdapters

    ''' <summary>
    ''' Reads the salutations (table Anreden) on the connection of setting DBConnect.
    ''' </summary>
    Public Class AnredenTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetData() As tblAnreden.AnredenDataTable
            Dim table As New tblAnreden.AnredenDataTable
            Using adapter As New SqlDataAdapter("SELECT * FROM Anreden", My.MySettings.Default.DBConnect)
                adapter.Fill(table)
            End Using
            Return table
        End Function

    End Class

End Namespace
