Imports System.Data.SqlClient

Namespace tblAuftrag_Formular_NeuTableAdapters

    ''' <summary>
    ''' Reads the print templates (table Auftrag_Formular_Neu) of one form on the connection of
    ''' setting DBConnect: FormStatus is the form, FormNummer above 0 the template.
    ''' </summary>
    Public Class Auftrag_Formular_NeuTableAdapter
        Inherits System.ComponentModel.Component

        Public Function FillBy(ByVal dataTable As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable, ByVal FormStatus As Integer) As Integer
            dataTable.Clear()
            Using adapter As New SqlDataAdapter("SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus = @FormStatus AND FormNummer > 0 ORDER BY FormNummer", My.MySettings.Default.DBConnect)
                adapter.SelectCommand.Parameters.Add("@FormStatus", SqlDbType.Int).Value = FormStatus
                Return adapter.Fill(dataTable)
            End Using
        End Function

    End Class

End Namespace
