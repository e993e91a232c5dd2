' Reads the help rows of one form type into the typed table and writes its new and changed rows
' back. Each call opens its own connection from the DBConnect setting. Both public Update
' overloads pass an array of rows to the private Update, which issues one INSERT or UPDATE per row
' and then accepts that row's changes, so a second Update call does not write it again. Deleted
' rows are never written.
Imports System.Data.SqlClient

Namespace tblDruck_Formulartypen_VarFields_HilfeTableAdapters

    ''' <summary>
    ''' The help texts of the variables and fields of one form type (table
    ''' Druck_Formulartypen_VarFields_Hilfe) on the connection of setting DBConnect: read by form
    ''' type, new rows inserted and changed texts written back.
    ''' </summary>
    Public Class Druck_Formulartypen_VarFields_HilfeTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetDataByFormTypID(ByVal FormTypID As Integer) As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable
            Dim dt As New tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable
            Using da As New SqlDataAdapter("SELECT FormTypID, FeldName, Beschreibung FROM Druck_Formulartypen_VarFields_Hilfe WHERE FormTypID = @FormTypID", My.Settings.DBConnect)
                da.SelectCommand.Parameters.Add("@FormTypID", SqlDbType.Int).Value = FormTypID
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Public Function Update(ByVal dataTable As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable) As Integer
            ' An empty filter and sort, with the row state set to Added or ModifiedCurrent,
            ' selects just the new and changed rows.
            Return Update(dataTable.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent))
        End Function

        Public Function Update(ByVal dataRow As DataRow) As Integer
            Return Update(New DataRow() {dataRow})
        End Function

        Private Function Update(ByVal dataRows() As DataRow) As Integer
            Dim n As Integer = 0
            Using con As New SqlConnection(My.Settings.DBConnect)
                con.Open()
                For Each row As DataRow In dataRows
                    ' Unchanged and deleted rows are skipped, so passing a single unchanged row
                    ' returns 0.
                    If row.RowState <> DataRowState.Added AndAlso row.RowState <> DataRowState.Modified Then Continue For
                    Using cmd As SqlCommand = con.CreateCommand
                        If row.RowState = DataRowState.Added Then
                            cmd.CommandText = "INSERT INTO Druck_Formulartypen_VarFields_Hilfe (FormTypID, FeldName, Beschreibung) VALUES (@FormTypID, @FeldName, @Beschreibung)"
                        Else
                            ' Only Beschreibung is written. The row is matched by its current
                            ' FormTypID and FeldName values.
                            cmd.CommandText = "UPDATE Druck_Formulartypen_VarFields_Hilfe SET Beschreibung = @Beschreibung WHERE FormTypID = @FormTypID AND FeldName = @FeldName"
                        End If
                        cmd.Parameters.Add("@FormTypID", SqlDbType.Int).Value = row("FormTypID")
                        cmd.Parameters.Add("@FeldName", SqlDbType.NVarChar).Value = row("FeldName")
                        cmd.Parameters.Add("@Beschreibung", SqlDbType.NVarChar).Value = row("Beschreibung")
                        ' The count adds the rows the statement affected, so an UPDATE that
                        ' matches nothing adds 0.
                        n += cmd.ExecuteNonQuery()
                    End Using
                    ' Each row is accepted right after its own statement. If a later row throws,
                    ' the earlier rows are already stored and marked unchanged, while the failing
                    ' row and the rest keep their state.
                    row.AcceptChanges()
                Next
            End Using
            Return n
        End Function

    End Class

End Namespace
