' Keeps one row of table pm_GKalender, keyed by KalenderID, in step with this object: Anlegen
' inserts it, Nachlesen reloads Name and Beschreibung, Exists counts matching rows and Löschen
' deletes them. Each method does nothing, or returns False, when KalenderID is empty.
Imports Quatero.Basis.Datentypen, Quatero.Basis.Datenbank
''' <summary>
''' Allgemeine Kategorieen zusammenfassen
''' </summary>
''' <remarks></remarks>
Public Class GKalender
	Property KalenderID As String
	Property Name As String
	Property Beschreibung As String

	Public Sub Anlegen()
		If UtilString.IsStringLeer(KalenderID) Then Exit Sub

		Dim sqli As New SqlShortInsert("pm_GKalender")
		' Values are cut to 255, 255 and 500 characters, so over-long text is shortened rather
		' than sent whole.
		sqli.AddFeldWithValue("KalenderID", UtilString.NZLeft(KalenderID, 255))
		sqli.AddFeldWithValue("Name", UtilString.NZLeft(Name, 255))
		sqli.AddFeldWithValue("Beschreibung", UtilString.NZLeft(Beschreibung, 500))
		sqli.Execute()
	End Sub

	Public Sub Nachlesen()
		Dim result As DataTable

		If UtilString.IsStringLeer(KalenderID) Then Exit Sub

		' Single quotes in the key are doubled so the literal stays closed; when no row matches,
		' Name and Beschreibung keep their previous values.
		result = tpConnect.SqlConnector.GetData("SELECT * FROM pm_GKalender WHERE KalenderID='" & Replace(KalenderID, "'", "''") & "'")
		If result IsNot Nothing AndAlso result.Rows.Count > 0 Then
			Me.Name = UtilString.NZ(result.Rows(0)("Name"))
			Me.Beschreibung = UtilString.NZ(result.Rows(0)("Beschreibung"))

		End If
	End Sub

	Public Function Exists() As Boolean
		If UtilString.IsStringLeer(KalenderID) Then Return False
		Return UtilBool.NZ(tpConnect.SqlConnector.DCount("KalenderID", "pm_GKalender", "KalenderID='" & Replace(KalenderID, "'", "''") & "'") > 0)
	End Function

	Public Sub Löschen()
		If UtilString.IsStringLeer(KalenderID) Then Exit Sub

		tpConnect.SqlConnector.RunSql("DELETE FROM pm_GKalender WHERE KalenderID='" & Replace(KalenderID, "'", "''") & "'")
	End Sub
End Class
