Namespace tblTMPAuftrag_LagerMengePruefenTableAdapters
	Partial Public Class TMPAuftrag_LagerMengePruefenTableAdapter
		Inherits System.ComponentModel.Component

		Public Overloads Function Fill(ByVal dataTable As tblTMPAuftrag_LagerMengePruefen.TMPAuftrag_LagerMengePruefenDataTable, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String) As Object
			Me.CommandCollection(0).CommandText = "SELECT * FROM TMPAuftrag_LagerMengePruefen" & _
				" WHERE ProgID=@ProgID" & _
					" AND AuftragNr=@AuftragNr" & _
					" AND AuftragStatus=" & CInt(AuftragStatus) & _
					" AND SonstKey=@SonstKey"
			SetFilterParameters(ProgID, AuftragNr, SonstKey)
			Return Me.Fill(dataTable)
		End Function
		Public Overloads Function Fill(ByVal dataTable As tblTMPAuftrag_LagerMengePruefen.TMPAuftrag_LagerMengePruefenDataTable, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal AddWhere As String) As Object
			Me.CommandCollection(0).CommandText = "SELECT * FROM TMPAuftrag_LagerMengePruefen" & _
				" WHERE (ProgID=@ProgID" & _
					" AND AuftragNr=@AuftragNr" & _
					" AND AuftragStatus=" & CInt(AuftragStatus) & _
					" AND SonstKey=@SonstKey) " & AddWhere
			SetFilterParameters(ProgID, AuftragNr, SonstKey)
			Return Me.Fill(dataTable)
		End Function
		Private Sub SetFilterParameters(ByVal ProgID As String, ByVal AuftragNr As String, ByVal SonstKey As String)
			With Me.CommandCollection(0).Parameters
				.Clear()
				.Add("@ProgID", SqlDbType.VarChar).Value = If(ProgID, "")
				.Add("@AuftragNr", SqlDbType.VarChar).Value = If(AuftragNr, "")
				.Add("@SonstKey", SqlDbType.VarChar).Value = If(SonstKey, "")
			End With
		End Sub
		Public Sub New(ByVal Con As SqlClient.SqlConnection)
			MyBase.New()
			Me.Connection = Con
		End Sub
	End Class
End Namespace
