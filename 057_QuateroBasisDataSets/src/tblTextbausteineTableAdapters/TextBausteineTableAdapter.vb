Imports System.Data.SqlClient

Namespace tblTextbausteineTableAdapters

    ''' <summary>
    ''' Reads the text modules (table TextBausteine) on the connection of setting DBConnect. Fill
    ''' empties the table first unless ClearBeforeFill is False; rows of the same Nummer are then
    ''' refreshed in place.
    ''' </summary>
    Public Class TextBausteineTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As tblTextbausteine.TextBausteineDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using adapter As New SqlDataAdapter("SELECT Nummer, Bezeichnung, Text, Kuerzel FROM TextBausteine ORDER BY Bezeichnung", My.MySettings.Default.DBConnect)
                Return adapter.Fill(dataTable)
            End Using
        End Function

        Public Function GetData() As tblTextbausteine.TextBausteineDataTable
            Dim table As New tblTextbausteine.TextBausteineDataTable
            Fill(table)
            Return table
        End Function

    End Class

End Namespace
