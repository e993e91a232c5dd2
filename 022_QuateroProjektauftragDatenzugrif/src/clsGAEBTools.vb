' Holds GAEB-related constants and enumerations for address kinds and additional-text kinds, plus
' a shared helper that stores one value per order, field group and field number in
' Auftrag_GAEB_Daten. The helper deletes any existing row for that key and inserts the new value
' only when it is not empty. Storing an empty value therefore removes the entry. The caller
' supplies an open connection.
Option Compare Text
Option Explicit On

Public Class clsGAEBTools
    Public Const cBankverbindungen As Integer = 3

    Public Enum TypGAEBAdrArten
        AdrArbeitnehmer = 10
        AdrAuftraggeber = 11
        AdrAusfOrt = 12
        AdrBenachOrt = 13
        AdrBedarfsträger = 14
        AdrLieferadresse = 15
        AdrLieferant = 16
    End Enum
    Public Enum TypGAEBZusatzTextArten
        Vergabe = 1
        RIB_Vorspann = 2
        GAEBZusText = 8
        ''' <summary>
        ''' The GAEB error and warning codes run from MinGAEBFehler (10) to MaxGAEBFehler (45). Each
        ''' Fehler value is even and the warning value that follows it is odd; MinGAEBFehler shares
        ''' 10 with GAEB_D40Fehler.
        ''' </summary>
        MinGAEBFehler = 10
        GAEB_D40Fehler = 10
        GAEB_D40Warnungen = 11
        GAEB_D50Fehler = 12
        GAEB_D50Warnungen = 13
        GAEB_D51Fehler = 14
        GAEB_D51Warnungen = 15
        GAEB_D61Fehler = 16
        GAEB_D61Warnungen = 17
        GAEB_D71Fehler = 18
        GAEB_D71Warnungen = 19
        GAEB_D80Fehler = 20
        GAEB_D80Warnungen = 21
        GAEB_D81Fehler = 22
        GAEB_D81Warnungen = 23
        GAEB_D82Fehler = 24
        GAEB_D82Warnungen = 25
        GAEB_D83Fehler = 26
        GAEB_D83Warnungen = 27
        GAEB_D84Fehler = 28
        GAEB_D84Warnungen = 29
        GAEB_D85Fehler = 30
        GAEB_D85Warnungen = 31
        GAEB_D86Fehler = 32
        GAEB_D86Warnungen = 33
        GAEB_D88Fehler = 34
        GAEB_D88Warnungen = 35
        GAEB_D89Fehler = 36
        GAEB_D89Warnungen = 37
        GAEB_D93Fehler = 38
        GAEB_D93Warnungen = 39
        GAEB_D94Fehler = 40
        GAEB_D94Warnungen = 41
        GAEB_D96Fehler = 42
        GAEB_D96Warnungen = 43
        GAEB_D97Fehler = 44
        GAEB_D97Warnungen = 45
        MaxGAEBFehler = 45

    End Enum
    ''' <summary>
    ''' Replaces the stored value for the key, so at most one row per key results from this method.
    ''' A Nothing order number is stored as "".
    ''' </summary>
    Public Shared Sub GAEBWert_Speichern(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal FeldGruppe As Integer, ByVal FeldNr As Int64, ByVal Wert As String)
        Dim objCmd As New SqlClient.SqlCommand

        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = "DELETE FROM Auftrag_GAEB_Daten WHERE AuftragNr=@AuftragNr AND FeldGruppe=@FeldGruppe AND FeldNr=@FeldNr"
        objCmd.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
        objCmd.Parameters.AddWithValue("@FeldGruppe", FeldGruppe)
        objCmd.Parameters.AddWithValue("@FeldNr", FeldNr)
        objCmd.ExecuteNonQuery()

        ' In VB a Nothing string compares equal to "", so Nothing also leaves the key deleted. The
        ' same command is reused, so the three key parameters from the delete stay bound and only
        ' @Wert is added.
        If Wert <> "" Then
            objCmd.CommandText = "INSERT INTO Auftrag_GAEB_Daten(AuftragNr,FeldGruppe,FeldNr,Wert) VALUES(@AuftragNr,@FeldGruppe,@FeldNr,@Wert)"
            objCmd.Parameters.AddWithValue("@Wert", Wert)
            objCmd.ExecuteNonQuery()
        End If
    End Sub
End Class
