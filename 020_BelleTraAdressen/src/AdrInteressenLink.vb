' Represents one row of AdressenInteressen Neu that links an address, given by group and number,
' to an interest by InteressenID and AdrInterBezID. Anlegen inserts that row, and
' DeleteAllInteressenLinks removes every link of one address at once.
Imports Quatero.Basis
Imports System.Data.OleDb
Imports BelleTra.Adressen.Allgemein


Public Class AdrInteressenLink
    Public Property AdrGruppe As Allgemein.AdrGruppe
    Public Property AdrNummer As Integer
    Public Property InteressenID As String
    Public Property AdrInterBezID As Integer

    'Methoden
#Region "Methoden"
    Public Sub New()

    End Sub

    Public Sub Anlegen()
        Dim tmpInsert As New Quatero.Basis.Datenbank.SqlShortInsert("AdressenInteressen Neu")
        tmpInsert.AddFeldWithValue("AdrGruppe", AdrGruppe)
        tmpInsert.AddFeldWithValue("AdrNr", AdrNummer)
        tmpInsert.AddFeldWithValue("InteressenID", InteressenID)
        tmpInsert.AddFeldWithValue("AdrInterBezID", AdrInterBezID)
        tmpInsert.Execute()
    End Sub

    ''' <summary>
    ''' Matches on both group and number, so links of another group with the same number stay in
    ''' place.
    ''' </summary>
    Shared Sub DeleteAllInteressenLinks(nAdr As Adresse)
        Allgemein.AdrConnect.SqlConnector.RunSql("DELETE FROM [AdressenInteressen Neu] WHERE AdrGruppe=" & CInt(nAdr.Gruppe) & " AND AdrNr=" & nAdr.Nummer, True, True, 30)
    End Sub

#End Region
End Class
