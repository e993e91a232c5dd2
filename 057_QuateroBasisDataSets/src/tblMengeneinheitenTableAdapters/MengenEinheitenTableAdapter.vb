Imports System.Data.SqlClient

Namespace tblMengeneinheitenTableAdapters

    ''' <summary>
    ''' Reads the units of quantity (table MengenEinheiten) on the connection of setting DBConnect.
    ''' Fill empties the table first unless ClearBeforeFill is False; rows of the same Nummer are
    ''' then refreshed in place.
    ''' </summary>
    Public Class MengenEinheitenTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As tblMengeneinheiten.MengenEinheitenDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Using adapter As New SqlDataAdapter("SELECT Nummer, Bezeichnung FROM MengenEinheiten ORDER BY Bezeichnung", My.MySettings.Default.DBConnect)
                Return adapter.Fill(dataTable)
            End Using
        End Function

        Public Function GetData() As tblMengeneinheiten.MengenEinheitenDataTable
            Dim table As New tblMengeneinheiten.MengenEinheitenDataTable
            Fill(table)
            Return table
        End Function

    End Class

End Namespace
