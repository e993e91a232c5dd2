' Holds one interest designation (ID, text, address group) and writes it to the database in
' Speichern, using three flags to choose between delete, update and insert. The flags are checked
' in that order, so only the first one set takes effect. On update, the links in
' AdressenInteressen that share the same AdrInterBezID are rewritten when the ID differs from the
' backup value. AdrInteresseCollection keys these objects by their InteressenId.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports System.Collections.ObjectModel

Public Class AdrInteresse
	''' <summary>
	''' Key of the designation row. Delete and update use it in the WHERE clause, and delete also
	''' uses it to remove the links; insert never writes it.
	''' </summary>
	Private m_AdrInterBezID 	   	As Integer
	Private m_InteressenId	 		As String = ""
	''' <summary>
	''' Must be set by the caller to the ID as stored before editing. With its empty default, any
	''' non-empty InteressenId counts as changed and is pushed to all links.
	''' </summary>
	Private m_InteressenIdBackup 	As String = ""
	Private m_Bezeichnung	 		As String = ""
	Private m_AdrGruppe				As AdrGruppe
	
	Private m_BezeichnungNeu		As String = Nothing	' nur für den Adressencheck interessant
	
	''' <summary>
	''' If several flags are true, Speichern honours delete first, then update, then insert.
	''' </summary>
	Private m_DeleteFlag			As Boolean = False
	Private m_UpdateFlag			As Boolean = False
	Private m_InsertFlag			As Boolean = False
	
	Public Sub Speichern()
	    If m_DeleteFlag Then
			AdrConnect.SqlConnector.RunSql("DELETE FROM AdressenInteressenBezeichnungen WHERE AdrInterBezID=" & m_AdrInterBezID)
			' Removes the designation and every link that uses it, so no link is left pointing at
			' a deleted row.
			AdrConnect.SqlConnector.RunSql("DELETE FROM AdressenInteressen WHERE AdrInterBezID=" & m_AdrInterBezID)
		ElseIf m_UpdateFlag Then
			Dim oUpdate As New SqlShortUpdate("AdressenInteressenBezeichnungen", "AdrInterBezID=" & m_AdrInterBezID)
			oUpdate.AddFeldWithValue("InteressenID", UtilString.NZLeft(m_InteressenId, 10))
			' The group is not part of the update, so Speichern never moves an existing
			' designation to another group.
			oUpdate.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(m_Bezeichnung, 30))
			oUpdate.Execute
			
			' Übergeschriebe Verknüpfungen anpassen
			AdressVerknüpfungAnpassen()
		ElseIf m_InsertFlag Then
			Dim oInsert As New SqlShortInsert("AdressenInteressenBezeichnungen")
			oInsert.AddFeldWithValue("InteressenID", UtilString.NZLeft(m_InteressenId, 10))
			oInsert.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(m_Bezeichnung, 30))
			' AdrGruppe is written only here, on insert.
			oInsert.AddFeldWithValue("AdrGruppe",m_AdrGruppe)
			oInsert.Execute
		End If
	End Sub

	Private Sub AdressVerknüpfungAnpassen()
		If m_InteressenId <> m_InteressenIdBackup Then
			Dim oUpd As New SqlShortUpdate("AdressenInteressen", "AdrInterBezID=" & m_AdrInterBezID)
			oUpd.AddFeldWithValue("InteressenID", m_InteressenId)
			oUpd.Execute
		End If
	End Sub
	
	Public Property AdrInterBezID			As Integer
		Get
			Return m_AdrInterBezID
		End Get
		Set (value As Integer)
			m_AdrInterBezID = value
		End Set
	End Property
	Public Property InteressenId			As String
		Get
			Return m_InteressenId
		End Get
		Set (value As String)
			m_InteressenId = value
		End Set
	End Property
	Public Property InteressenIdBackup		As String
		Get
			Return m_InteressenIdBackup
		End Get
		Set (value As String)
			m_InteressenIdBackup = value
		End Set
	End Property
	Public Property Bezeichnung			    As String
		Get
			Return m_Bezeichnung
		End Get
		Set (value As String)
			m_Bezeichnung = value
		End Set
	End Property
	Public Property AdrGruppe				As AdrGruppe
		Get
			Return m_AdrGruppe
		End Get
		Set (value As AdrGruppe)
			m_AdrGruppe = value
		End Set
	End Property
	Public Property DeleteFlag				As Boolean
		Get
			Return m_DeleteFlag
		End Get
		Set (value As Boolean)
			m_DeleteFlag = value
		End Set
	End Property
	Public Property UpdateFlag				As Boolean
		Get
			Return m_UpdateFlag
		End Get
		Set (value As Boolean)
			m_UpdateFlag = value
		End Set
	End Property
	Public Property InsertFlag				As Boolean
		Get
			Return m_InsertFlag
		End Get
		Set (value As Boolean)
			m_InsertFlag = value
		End Set
	End Property
End Class

Public Class AdrInteresseCollection
	Inherits KeyedCollection(Of String, AdrInteresse)

	''' <summary>
	''' Adding two items with the same InteressenId throws, and changing InteressenId after adding
	''' leaves the item under its old key.
	''' </summary>
	Protected Overrides Function GetKeyForItem(ByVal item As AdrInteresse) As String
        Return item.InteressenId
    End Function
End Class
