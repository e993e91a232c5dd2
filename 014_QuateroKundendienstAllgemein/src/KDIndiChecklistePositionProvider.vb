' Reads, inserts and deletes the position rows of an individual checklist, grouped by KopfID. The
' insert and delete methods let a caller replace all positions of one head by deleting them first
' and then inserting the new collection.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class KDIndiChecklistePositionProvider

	Public Shared Function GetChecklistePositionen(ByVal nKopfID As Integer) As KDIndiChecklistePositionCollection

		Dim kdChkListPosiCol As New KDIndiChecklistePositionCollection
		' Rows are sorted by ZeilenNr, and a missing table gives an empty collection.
		Dim table As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_IndiChecklistenPositionen] WHERE KopfID=" & nKopfID & " ORDER BY ZeilenNr")
		If Not table Is Nothing Then
			For Each dr As DataRow In table.Rows
				Dim kdChkListPosi As New KDIndiChecklistePosition
				kdChkListPosi.KopfID = UtilInt.NZ(dr("KopfID"))
				kdChkListPosi.ZeilenNr = UtilInt.NZ(dr("ZeilenNr"))
				kdChkListPosi.ArtikelIdent = UtilInt.NZ(dr("ArtikelIdent"))
				kdChkListPosi.HKZ = UtilString.NZ(dr("HKZ"))
				kdChkListPosi.BestellNummer = UtilString.NZ(dr("BestellNummer"))
				kdChkListPosi.Menge = UtilDouble.NZ(dr("Menge"))

				kdChkListPosiCol.Add(kdChkListPosi)
			Next
		End If


		Return kdChkListPosiCol

	End Function
	''' <summary>
	''' Every position gets the head ID before its own Anlegen runs, so the caller's items are
	''' changed. The result is always True, and an exception leaves earlier rows already inserted.
	''' </summary>
	Public Shared Function ChecklistePositionenAnlegenFürKopfID(ByVal nKopfID As Integer, ByVal kdChkListPosis As KDIndiChecklistePositionCollection) As Boolean

		For Each kdChkListPos As KDIndiChecklistePosition In kdChkListPosis
			kdChkListPos.KopfID = nKopfID
			kdChkListPos.Anlegen()
		Next

		Return True
	End Function
	Public Shared Sub ChecklistenPositionenLöschen(ByVal nKopfID As Integer)
		' Zero or negative head IDs skip the delete.
		If nKopfID <= 0 Then Return
		Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
		cmd.CommandText = "DELETE FROM KD_IndiChecklistenPositionen WHERE KopfID=@KopfID"
		cmd.Parameters.AddWithValue("@KopfID", nKopfID)
		cmd.ExecuteNonQuery()
	End Sub
End Class
