' Reads, inserts and deletes the location rows of checklist objects. It builds
' KDChecklisteStandort items and calls their own Anlegen method for the inserts.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class KDChecklisteStandortProvider

	Public Shared Function GetChecklisteStandorte(ByVal nCheckListenObjektID As Integer) As KDChecklisteStandortCollection

		Dim kdChklisteStandortCol As New KDChecklisteStandortCollection
		' Rows come back sorted by ZeilenNr. Because the collection is keyed by ID, a repeated ID
		' in the result would make Add throw.
		Dim table As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_CheckListenStandorte] WHERE ChecklistenObjektID=" & nCheckListenObjektID & " ORDER BY ZeilenNr")
		' If GetData returns no table, the caller gets an empty collection instead of Nothing.
		If Not table Is Nothing Then
			For Each dr As DataRow In table.Rows
				Dim kdChkListStand As New KDChecklisteStandort
				kdChkListStand.ID = UtilInt.NZ(dr("ID"))
				kdChkListStand.ChecklistenObjektID = UtilInt.NZ(dr("ChecklistenObjektID"))
				kdChkListStand.ZeilenNr = UtilInt.NZ(dr("ZeilenNr"))
				kdChkListStand.Bezeichnung = UtilString.NZ(dr("Bezeichnung"))
				kdChklisteStandortCol.Add(kdChkListStand)
			Next
		End If


		Return kdChklisteStandortCol

	End Function
	''' <summary>
	''' Every item gets the given object ID before it is inserted, so the caller's items are
	''' changed. The result is always True, and an exception from Anlegen stops the loop and leaves
	''' earlier rows already inserted.
	''' </summary>
	Public Shared Function ChecklisteStandortAnlegenFürCheckListenObjektID(ByVal nCheckListenObjektID As Integer, _
																	ByVal kdChkListStands As KDChecklisteStandortCollection) As Boolean

		For Each kdChkListStand As KDChecklisteStandort In kdChkListStands
			kdChkListStand.ChecklistenObjektID = nCheckListenObjektID
			kdChkListStand.Anlegen()
		Next

		Return True
	End Function
	Public Shared Sub ChecklistenStandorteLöschen(ByVal nCheckListenID As Integer)
		' Zero or negative checklist IDs return without running the delete.
		If nCheckListenID <= 0 Then Return
		Dim cmd As SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
		' Deletes the locations of every object that belongs to the checklist, joining through
		' KD_CheckListenObjekte.CheckListenID, so the caller needs no list of object IDs.
		cmd.CommandText = "DELETE FROM KD_CheckListenStandorte " & _
							"WHERE EXISTS ( SELECT * " & _
											"FROM KD_CheckListenObjekte " & _
											"WHERE KD_CheckListenObjekte.CheckListenID=@CheckListenID  " & _
											"AND KD_CheckListenStandorte.CheckListenObjektID=KD_CheckListenObjekte.CheckListenObjektID)"
		cmd.Parameters.AddWithValue("@CheckListenID", nCheckListenID)
		cmd.ExecuteNonQuery()
	End Sub
End Class
