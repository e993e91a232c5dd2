' Represents one header row of the calendar sync history: Anlegen inserts Bezeichnung and Datum
' into pm_GKalenderHistorieKopf and reads the new ID back, and Löschen removes the row by ID.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank


Public Class GKalenderHistorieKopf

	Public Property ID As Integer
	Public Property Bezeichnung As String
	Public Property Datum As Date

	Public Sub New()
	End Sub

	Public Sub New(ByVal nID As Integer)
		ID = nID
	End Sub


	Public Function Anlegen() As Integer
		' Bezeichnung is cut to 50 characters and an unset Datum becomes the current time, because
		' both values are inserted and then used again to find the row.
		Bezeichnung = UtilString.NZLeft(Bezeichnung, 50)
		Datum = UtilDate.NZ(Datum, DateTime.Now)

           Dim ins As New SqlShortInsert("pm_GKalenderHistorieKopf")
           ins.AddFeldWithValue("Bezeichnung", Bezeichnung)
           ins.AddFeldWithValue("Datum", Datum)
           ins.Execute()

           Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
           ' The new ID is taken as the highest ID with the same Bezeichnung and Datum, and -1 is
           ' returned if nothing is found.
           cmd.CommandText = "SELECT MAX(ID) FROM pm_GKalenderHistorieKopf WHERE Bezeichnung=@Bezeichnung AND Datum=@Datum"
           cmd.Parameters.AddWithValue("@Bezeichnung", Bezeichnung)
           cmd.Parameters.AddWithValue("@Datum", Datum)

           Return UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(cmd), -1)
       End Function


	Public Sub Löschen()
		' An ID of 0 or below, as left by the parameterless constructor, deletes nothing.
		If ID > 0 Then
			Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
               cmd.CommandText = "DELETE FROM pm_GKalenderHistorieKopf WHERE ID=@ID"
			cmd.Parameters.AddWithValue("@ID", ID)

			cmd.ExecuteNonQuery()
		End If
	End Sub

   End Class
