' Describes one link between an address (group and number) and an interest. Anlegen inserts it
' into AdressenInteressen, and DeleteAllInteressenLinks removes every link of one address.
Imports Quatero.Basis.Datenbank
Imports Quatero.Adressen.Allgemein.AdrConnect

Public Class AdrInteressenLink
	Public Property AdrGruppe As AdrGruppe
	Public Property AdrNummer As Integer
	Public Property InteressenID As String
	Public Property AdrInterBezID As Integer
	
	Public Sub Anlegen
		Dim oInsert As New SqlShortInsert("AdressenInteressen")
		oInsert.AddFeldWithValue("AdrGruppe",AdrGruppe)
		oInsert.AddFeldWithValue("AdrNr",AdrNummer)
		oInsert.AddFeldWithValue("InteressenID", InteressenID)
		oInsert.AddFeldWithValue("AdrInterBezID", AdrInterBezID)
		oInsert.Execute
	End Sub

    Public Shared Sub DeleteAllInteressenLinks(ByVal nAdr As Adresse)
	    ' The group enum is written through CInt as its numeric value, so it matches rows stored
	    ' by number.
	    AdrConnect.SqlConnector.RunSql("DELETE FROM AdressenInteressen WHERE AdrGruppe=" & CInt(nAdr.Gruppe) & " AND AdrNr=" & nAdr.Nummer)
    End Sub
End Class
