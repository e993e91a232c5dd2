' Extends the table adapter so it can share a caller-supplied connection and load the
' Auftrag_Lieferschein rows for one Lieferschein_AuftragNr, sorted by LfdNr.
Namespace tblAuftrag_LieferscheinTableAdapters
   
   Partial Public Class Auftrag_LieferscheinTableAdapter

      Public Sub New(ByVal Con As SqlClient.SqlConnection)
         MyBase.New()
         Connection = Con

      End Sub

      Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Lieferschein.Auftrag_LieferscheinDataTable, ByVal AuftragNr As String) As Integer
         ' Overwrites the SQL of command 0 on every call.
         Me.CommandCollection(0).CommandText = "SELECT * FROM Auftrag_Lieferschein WHERE Lieferschein_AuftragNr=@AuftragNr ORDER BY LfdNr"
         Me.CommandCollection(0).Parameters.Clear()
         ' Nothing is sent as an empty string, so only rows with an empty order number match.
         Me.CommandCollection(0).Parameters.AddWithValue("@AuftragNr", If(AuftragNr, String.Empty))

         Me.Adapter.SelectCommand = Me.CommandCollection(0)
         ' When ClearBeforeFill is off, the new rows are merged into the rows already in the
         ' table.
         If (Me.ClearBeforeFill = True) Then
            dataTable.Clear()
         End If
         Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
         Return returnValue
      End Function


   End Class
End Namespace
