Imports System.Data.SqlClient

Namespace tblAnredenTableAdapters

    ''' <summary>
    ''' Saves the salutations as the Belletra settings page edits them (the LiBraS table Anreden, key
    ''' AnredeID given by the database): new rows inserted, changed ones updated, deleted ones removed.
    ''' </summary>
    Partial Public Class AnredenTableAdapter

        Public Function Update(ByVal dataTable As tblAnreden.AnredenDataTable) As Integer
            Using con As New SqlConnection(My.MySettings.Default.DBConnect), da As New SqlDataAdapter
                da.InsertCommand = New SqlCommand("INSERT INTO Anreden (Anrede) VALUES (@Anrede)", con)
                da.InsertCommand.Parameters.Add("@Anrede", SqlDbType.NVarChar, 0, "Anrede")
                da.UpdateCommand = New SqlCommand("UPDATE Anreden SET Anrede = @Anrede WHERE AnredeID = @Original_AnredeID", con)
                da.UpdateCommand.Parameters.Add("@Anrede", SqlDbType.NVarChar, 0, "Anrede")
                da.UpdateCommand.Parameters.Add("@Original_AnredeID", SqlDbType.Int, 0, "AnredeID").SourceVersion = DataRowVersion.Original
                da.DeleteCommand = New SqlCommand("DELETE FROM Anreden WHERE AnredeID = @Original_AnredeID", con)
                da.DeleteCommand.Parameters.Add("@Original_AnredeID", SqlDbType.Int, 0, "AnredeID").SourceVersion = DataRowVersion.Original
                Return da.Update(dataTable)
            End Using
        End Function

    End Class

End Namespace
