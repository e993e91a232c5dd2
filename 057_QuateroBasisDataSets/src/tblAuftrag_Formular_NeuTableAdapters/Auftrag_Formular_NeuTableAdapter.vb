' Reads templates using a new SqlDataAdapter per call. Update writes only new rows over its own
' connection, with one INSERT per row built from the table's columns. GetDataByFormStatus reuses
' FillBy, so both apply the same filter and order.
Imports System.Data.SqlClient

Namespace tblAuftrag_Formular_NeuTableAdapters

    ''' <summary>
    ''' Reads the print templates (table Auftrag_Formular_Neu) of one form on the connection of
    ''' setting DBConnect: FormStatus is the form, FormNummer above 0 the template.
    ''' </summary>
    Public Class Auftrag_Formular_NeuTableAdapter
        Inherits System.ComponentModel.Component

        Public Function FillBy(ByVal dataTable As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable, ByVal FormStatus As Integer) As Integer
            ' Clearing first leaves the table holding only this form's templates, and the result
            ' is the number of rows Fill loaded.
            dataTable.Clear()
            ' FormNummer > 0 leaves out rows numbered 0 or below, and the remaining rows come back
            ' in template order.
            Using adapter As New SqlDataAdapter("SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus = @FormStatus AND FormNummer > 0 ORDER BY FormNummer", My.MySettings.Default.DBConnect)
                adapter.SelectCommand.Parameters.Add("@FormStatus", SqlDbType.Int).Value = FormStatus
                Return adapter.Fill(dataTable)
            End Using
        End Function

        ''' <summary>All templates of form FormStatus (as FillBy).</summary>
        Public Function GetDataByFormStatus(ByVal FormStatus As Integer) As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Dim dataTable As New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            FillBy(dataTable, FormStatus)
            Return dataTable
        End Function

        ''' <summary>The template FormNummer of form FormStatus (none or one row).</summary>
        Public Function GetDataBy(ByVal FormStatus As Integer, ByVal FormNummer As Integer) As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Dim dataTable As New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Using adapter As New SqlDataAdapter("SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus = @FormStatus AND FormNummer = @FormNummer", My.MySettings.Default.DBConnect)
                adapter.SelectCommand.Parameters.Add("@FormStatus", SqlDbType.Int).Value = FormStatus
                adapter.SelectCommand.Parameters.Add("@FormNummer", SqlDbType.Int).Value = FormNummer
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function

        ''' <summary>Inserts the rows added to the table (new templates); other rows stay as they are.</summary>
        Public Function Update(ByVal dataTable As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable) As Integer
            Dim cols = dataTable.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
            Dim n As Integer = 0
            Using con As New SqlConnection(My.MySettings.Default.DBConnect)
                con.Open()
                ' Select returns an array of the added rows, so calling AcceptChanges inside the
                ' loop does not disturb the iteration. Modified and deleted rows are not included.
                For Each row As DataRow In dataTable.Select("", "", DataViewRowState.Added)
                    ' With three columns A, B and C, the text is INSERT INTO Auftrag_Formular_Neu
                    ' ([A], [B], [C]) VALUES (@p0, @p1, @p2). The join yields "0, @p1, @p2", which
                    ' follows the leading @p.
                    Using cmd As New SqlCommand("INSERT INTO Auftrag_Formular_Neu ([" & String.Join("], [", cols) & "]) VALUES (@p" & String.Join(", @p", Enumerable.Range(0, cols.Count)) & ")", con)
                        For i As Integer = 0 To cols.Count - 1
                            cmd.Parameters.AddWithValue("@p" & i, row(i))
                        Next
                        n += cmd.ExecuteNonQuery()
                    End Using
                    ' Each row is marked unchanged right after its insert, so if a later insert
                    ' fails, the rows already written are not sent again.
                    row.AcceptChanges()
                Next
            End Using
            Return n
        End Function

    End Class

End Namespace
