' Copies one print template row within a form. It reads the source row into a typed table and
' changes its FormNummer and optional fields in memory, then deletes any row at the target and
' inserts the changed row with every column of the table. The connection is opened only when it
' arrives closed and is then closed again, so a caller's open connection stays open.
Imports System.Data.SqlClient

Partial Public Class tblAuftrag_Formular_Neu
    Partial Public Class Auftrag_Formular_NeuDataTable

        ''' <summary>
        ''' Copies template QuellVorlageNr of form FormNummer (column FormStatus) to template
        ''' ZielVorlageNr (column FormNummer), replacing the target; a given format file or name
        ''' replaces the copied one.
        ''' </summary>
        Public Shared Sub CopyFormVorlage(ByVal Con As SqlConnection, ByVal FormNummer As Integer, ByVal QuellVorlageNr As Integer, ByVal ZielVorlageNr As Integer, Optional ByVal ZielFormatDatei As String = "", Optional ByVal ZielVorlageBez As String = "")
            Dim tbl As New Auftrag_Formular_NeuDataTable
            Using da As New SqlDataAdapter("SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus=@FormStatus AND FormNummer=@Quell", Con)
                da.SelectCommand.Parameters.AddWithValue("@FormStatus", FormNummer)
                da.SelectCommand.Parameters.AddWithValue("@Quell", QuellVorlageNr)
                da.Fill(tbl)
            End Using
            ' When there is no source row, nothing is copied and the target is left untouched.
            If tbl.Rows.Count = 0 Then Return
            Dim r As Auftrag_Formular_NeuRow = tbl(0)
            r.FormNummer = ZielVorlageNr
            If ZielFormatDatei <> "" Then r.Formatdatei = ZielFormatDatei
            If ZielVorlageBez <> "" Then r.VorlagenBez = ZielVorlageBez
            Dim spalten = tbl.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
            Dim blnÖffnen As Boolean = Con.State <> ConnectionState.Open
            If blnÖffnen Then Con.Open()
            Try
                Using cmd As SqlCommand = Con.CreateCommand
                    ' Removing the target first means an existing template, such as form 3
                    ' template 4, is replaced rather than duplicated.
                    cmd.CommandText = "DELETE FROM Auftrag_Formular_Neu WHERE FormStatus=@p0 AND FormNummer=@p1"
                    cmd.Parameters.AddWithValue("@p0", FormNummer)
                    cmd.Parameters.AddWithValue("@p1", ZielVorlageNr)
                    cmd.ExecuteNonQuery()
                End Using
                Using cmd As SqlCommand = Con.CreateCommand
                    ' Column names are bracketed and get positional parameters. For example, with
                    ' columns FormStatus, FormNummer and Formatdatei the text ends
                    ' ([FormStatus],[FormNummer],[Formatdatei]) VALUES (@p0,@p1,@p2).
                    cmd.CommandText = "INSERT INTO Auftrag_Formular_Neu (" & String.Join(",", spalten.Select(Function(c) "[" & c & "]")) & ") VALUES (" & String.Join(",", spalten.Select(Function(c, i) "@p" & i)) & ")"
                    For i As Integer = 0 To spalten.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, r(spalten(i)))
                    Next
                    cmd.ExecuteNonQuery()
                End Using
            Finally
                If blnÖffnen Then Con.Close()
            End Try
        End Sub

    End Class
End Class
