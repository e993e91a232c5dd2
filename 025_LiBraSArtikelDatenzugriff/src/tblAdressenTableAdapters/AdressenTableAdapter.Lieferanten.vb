' Lists suppliers by appending a Gruppe filter to the text of command 0 and running it on the
' adapter's connection.
Namespace tblAdressenTableAdapters
    Partial Public Class AdressenTableAdapter
        ''' <summary>All suppliers (Gruppe 3), with the columns of GetData.</summary>
        Public Overridable Function GetDataLieferanten() As tblAdressen.AdressenDataTable
            Dim cmd As New Global.System.Data.SqlClient.SqlCommand(Me.CommandCollection(0).CommandText & " WHERE Gruppe=@Gruppe", Me.Connection)
            cmd.Parameters.AddWithValue("@Gruppe", 3)
            Dim dataTable As New tblAdressen.AdressenDataTable()
            ' A separate, short-lived SqlDataAdapter runs the query, so the class's Adapter keeps
            ' its SelectCommand.
            Using da As New Global.System.Data.SqlClient.SqlDataAdapter(cmd)
                da.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class
End Namespace
