' Represents one order position as plain properties and stores it as a new row in the
' KleinteilElemente table. Anlegen maps each property to a column of an SqlShortInsert, wraps each
' value in an NZ helper and executes the insert.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class SbRegieAuftragPosition
    Public Property KopfNummer As String
    Public Property LaufendeNummer As Integer
    Public Property PositionsNummer As Integer
    Public Property Zähler As Integer
    Public Property Text1 As String
    Public Property Langtext As String
    Public Property Vk1 As Double
    Public Property MengenEinheit As String
    Public Property MWST As String
    Public Property BestellNummer As String
    Public Property ArtikelNummer As String
    Public Property Stueck As Double

    ''' <summary>
    ''' Each call builds and executes one insert, so calling it twice issues two inserts for the
    ''' same values.
    ''' </summary>
    Public Sub Anlegen()
        Dim q As New SqlShortInsert("KleinteilElemente")
        q.AddFeldWithValue("KopfNummer", UtilString.NZ(KopfNummer))
        q.AddFeldWithValue("LaufendeNummer", UtilInt.NZ(LaufendeNummer))
        q.AddFeldWithValue("PositionsNummer", UtilInt.NZ(PositionsNummer))
        q.AddFeldWithValue("Zähler", UtilInt.NZ(Zähler))
        q.AddFeldWithValue("Text1", UtilString.NZLeft(Text1, 40))
        q.AddFeldWithValue("Langtext", UtilString.NZ(Langtext))
        q.AddFeldWithValue("Vk1", UtilDouble.NZ(Vk1))
        q.AddFeldWithValue("MengenEinheit", UtilString.NZLeft(MengenEinheit, 4))
        ' Kennziffer has no property, so every row written here gets the fixed code "AP".
        q.AddFeldWithValue("Kennziffer", "AP")
        ' Unlike the other NZLeft calls, this one also passes "1" besides the length 1.
        q.AddFeldWithValue("MWST", UtilString.NZLeft(MWST, "1", 1))
        q.AddFeldWithValue("BestellNummer", UtilString.NZ(BestellNummer))
        q.AddFeldWithValue("ArtikelNummer", UtilString.NZ(ArtikelNummer))
        q.AddFeldWithValue("Stueck", UtilDouble.NZ(Stueck))
        q.Execute()
    End Sub
End Class
