Imports System.Data.SqlClient

Namespace tblKostenartenTableAdapters

    ''' <summary>
    ''' Reads the cost types (table Kostenarten) on the connection of setting DBConnect.
    ''' </summary>
    Public Class KostenartenTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetData() As tblKostenarten.KostenartenDataTable
            Dim table As New tblKostenarten.KostenartenDataTable
            Using adapter As New SqlDataAdapter("SELECT KostArtID, Bezeichnung FROM Kostenarten", My.MySettings.Default.DBConnect)
                adapter.Fill(table)
            End Using
            Return table
        End Function

    End Class

End Namespace
