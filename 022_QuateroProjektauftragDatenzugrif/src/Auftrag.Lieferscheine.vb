' Deletes one delivery note of an order through the stored procedure AB_DEL_Auftrag_Lieferschein,
' doubling single quotes in both numbers before building the call text.
Option Compare Text

Public Class evrovanProjektauftragLieferscheine

    Public Shared Sub DeleteLieferschein(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal LieferscheinNr As String)

        Dim Cmd As New SqlClient.SqlCommand()

        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "EXEC AB_DEL_Auftrag_Lieferschein '" & Replace(AuftragNr, "'", "''") & "','" & Replace(LieferscheinNr, "'", "''") & "'"
        Cmd.ExecuteNonQuery()
    End Sub


End Class
