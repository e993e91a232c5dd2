' Holds one line of a Mareon Regie order and writes it as a new row into the KleinteilElemente
' table. The caller fills the properties, including KopfNummer and the numbering fields, and then
' calls Anlegen once for each position. Each call builds a fresh insert, so calling it twice
' writes two rows. The constructor presets Kennziffer to the article-position code and clears the
' other optional fields.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank


Public Class MareonRegieAuftragPosition
    ''' <summary>
    ''' Each Kennziffer code is two characters, matching the length 2 passed for Kennziffer in
    ''' Anlegen.
    ''' </summary>
    Public Const KENNZIFFER_ARTIKEL_POSITION As String = "AP"
    Public Const KENNZIFFER_LOHN_POSITION As String = "LP"
    Public Const KENNZIFFER_TEXT_POSITION As String = "TP"
    Public Const KENNZIFFER_TEXT_BAUSTEIN As String = "TB"
    Public Const ARTTYPE_MATERIAL_POSITION As String = "M"
    Public Const ARTTYPE_DIENSTLEISTUNG_POSITION As String = "D"
    Public Const ARTTYPE_FREIE_POSITION As String = "F"

    Public Property KopfNummer As String
    Public Property LaufendeNummer As Integer
    Public Property PositionsNummer As Integer
    Public Property Zähler As Integer
    Public Property Text1 As String
    Public Property Text2 As String
    Public Property Text3 As String
    Public Property Langtext As String
    Public Property Vk1 As Double
    Public Property MengenEinheit As String
    Public Property Mareon_LeistungsSchlüssel As String
    Public Property MWST As String
    Public Property BestellNummer As String
    Public Property ArtikelNummer As String
    Public Property Stueck As Double
    Public Property Para35Anteil As Double

    Public Property Kennziffer As String
    Public Property ArtType As String
    Public Property MatchCode As String
    Public Property Rabatt As Double
    Public Property HKZ As String


    Public Sub New()
        Kennziffer = KENNZIFFER_ARTIKEL_POSITION
        ArtType = ""
        MatchCode = ""
        Rabatt = 0.0
        HKZ = ""
    End Sub

    ''' <summary>
    ''' Only part of the properties reach the table: Text2, Text3, Para35Anteil, ArtType and Rabatt
    ''' stay on the object and are not added to the insert.
    ''' </summary>
    Public Sub Anlegen()

        Dim sql As New SqlShortInsert("KleinteilElemente")
        sql.AddFeldWithValue("KopfNummer", UtilString.NZ(KopfNummer))
        sql.AddFeldWithValue("LaufendeNummer", UtilInt.NZ(LaufendeNummer))
        sql.AddFeldWithValue("PositionsNummer", UtilInt.NZ(PositionsNummer))
        sql.AddFeldWithValue("Zähler", UtilInt.NZ(Zähler))
        ' Text columns go through NZLeft with a length: 40 here, then 4, 2, 1, 15 and 4. Langtext,
        ' BestellNummer and the other plain NZ fields get no length.
        sql.AddFeldWithValue("Text1", UtilString.NZLeft(Text1, 40))
        sql.AddFeldWithValue("Langtext", UtilString.NZ(Langtext))
        sql.AddFeldWithValue("Vk1", UtilDouble.NZ(Vk1))
        sql.AddFeldWithValue("MengenEinheit", UtilString.NZLeft(MengenEinheit, 4))
        sql.AddFeldWithValue("Mareon_LeistungsSchlüssel", UtilString.NZ(Mareon_LeistungsSchlüssel))
        sql.AddFeldWithValue("Kennziffer", UtilString.NZLeft(Kennziffer, 2))
        ' MWST alone gets an extra argument, "1", besides its length 1.
        sql.AddFeldWithValue("MWST", UtilString.NZLeft(MWST, "1", 1))
        sql.AddFeldWithValue("BestellNummer", UtilString.NZ(BestellNummer))
        sql.AddFeldWithValue("ArtikelNummer", UtilString.NZ(ArtikelNummer))
        sql.AddFeldWithValue("Stueck", UtilDouble.NZ(Stueck))
        sql.AddFeldWithValue("MatchCode", UtilString.NZLeft(MatchCode, 15))
        sql.AddFeldWithValue("HKZ", UtilString.NZLeft(HKZ, 4))

        sql.Execute()
    End Sub

End Class
