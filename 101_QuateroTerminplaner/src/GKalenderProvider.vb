' Reads and clears the stored calendar list in pm_GKalender and maps calendar IDs to resource
' objects in pm_Objekte.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen


Public Class GKalenderProvider

	Public Shared Function ClearKalender() As Boolean
		' Removes every stored calendar row.
		Return SqlConnector.RunSql("DELETE FROM pm_GKalender")
	End Function

	Public Shared Function GetKalender() As DataTable
		Return SqlConnector.GetData("SELECT Name, KalenderID, Beschreibung FROM pm_GKalender")
	End Function


	Public Shared Function GetZugeordneteKalender() As List(Of GKalender)
		Dim resultList As New List(Of GKalender)

		' Returns distinct calendar IDs of activated objects that also exist in pm_GKalender. Name
		' and Beschreibung are left empty, so callers get IDs only, and the list is empty when
		' nothing matches.
		Dim dtTpRess As DataTable = SqlConnector.GetData("SELECT DISTINCT GKalenderID FROM [pm_Objekte] As o WHERE o.[Aktiviert]=1 " & _
												  " AND EXISTS(SELECT * FROM pm_GKalender WHERE KalenderID=o.GKalenderID) ")

		If dtTpRess IsNot Nothing AndAlso dtTpRess.Rows.Count > 0 Then
			For Each row As DataRow In dtTpRess.Rows
				Dim obj As New GKalender
				obj.KalenderID = UtilString.NZ(row.Item("GKalenderID"))
				obj.Name = ""
				obj.Beschreibung = ""

				resultList.Add(obj)
			Next
		End If

		Return resultList
	End Function


	Public Shared Function GetRessourceToKalenderID(nKalenderID As String) As tpObjekt
           Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
           ' If several objects share the calendar ID, only one of them is returned, and Nothing
           ' is returned when none is found.
           cmd.CommandText = "SELECT TOP 1 o.RessourceID, o.Bezeichnung FROM pm_Objekte As o WHERE o.GKalenderID=@GKalenderID"
           cmd.Parameters.AddWithValue("@GKalenderID", nKalenderID)
		Dim dt As DataTable = SqlConnector.GetData(cmd)

		If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
			Dim key As New tpObjekt
			key.RessourceId = UtilInt.NZ(dt.Rows(0)("RessourceID"))
			key.Bezeichnung = UtilString.NZ(dt.Rows(0)("Bezeichnung"))

			Return key
		Else
			Return Nothing
		End If
	End Function

End Class
