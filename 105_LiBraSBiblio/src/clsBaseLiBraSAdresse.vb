Imports System.Data.SqlClient

''' <summary>
''' Address data of a publisher as a title source delivers it (VLB publisher record, wholesaler
''' title data). ISBNPrefix holds every ISBN prefix known for the publisher, the first one counts as
''' the publisher's stem number.
''' </summary>
<Serializable>
Public Class clsBaseLiBraSAdresse
    Public Property Name1 As String = ""
    Public Property Straße As String = ""
    Public Property PLZ As String = ""
    Public Property Ort As String = ""
    Public Property LKZ As String = ""
    Public Property Postfach As String = ""
    Public Property Telefon As String = ""
    Public Property Fax As String = ""
    Public Property Email As String = ""
    Public Property URL As String = ""
    Public Property UmsatzSteuerID As String = ""
    Public Property MVBNummer As String = ""
    Public Property VerlagsKurzbezeichnung As String = ""
    Public Property Verkehrsnummer As String = ""
    Public Property Auslieferung As String = ""
    Public Property ISBNPrefix As New List(Of String)
    Public Property DatenVorhanden As Boolean
    ''' <summary>
    ''' Number of the publisher in the address table (Adressen, Gruppe 3); 0 until saved.
    ''' </summary>
    Public Property LiBraSKundenNummer As Integer

    ''' <summary>
    ''' Saves the publisher as a new address of group 3 under the next free number, unless it already
    ''' has one, and keeps that number in LiBraSKundenNummer.
    ''' </summary>
    Public Sub Verlag_SaveToDatabase()
        If LiBraSKundenNummer > 0 Then Exit Sub
        Dim lFreieNummer As Long = Adr_FreieNummerSuchen(3)
        If lFreieNummer <= 0 Then Exit Sub
        Using cmd As SqlCommand = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon.CreateCommand
            cmd.CommandText = "INSERT INTO Adressen (Gruppe, Nummer, Suchname, Strasse, PLZ, Ort, Telefon, Fax, eMail, Website, UmsatzSteuerID, VerkehrsNr, VerlagsStammNr) " &
                "VALUES (3, @Nummer, @Suchname, @Strasse, @PLZ, @Ort, @Telefon, @Fax, @eMail, @Website, @UStID, @VerkehrsNr, @StammNr)"
            cmd.Parameters.AddWithValue("@Nummer", lFreieNummer)
            cmd.Parameters.AddWithValue("@Suchname", If(Name1, ""))
            cmd.Parameters.AddWithValue("@Strasse", If(Straße, ""))
            cmd.Parameters.AddWithValue("@PLZ", If(PLZ, ""))
            cmd.Parameters.AddWithValue("@Ort", If(Ort, ""))
            cmd.Parameters.AddWithValue("@Telefon", If(Telefon, ""))
            cmd.Parameters.AddWithValue("@Fax", If(Fax, ""))
            cmd.Parameters.AddWithValue("@eMail", If(Email, ""))
            cmd.Parameters.AddWithValue("@Website", If(URL, ""))
            cmd.Parameters.AddWithValue("@UStID", If(UmsatzSteuerID, ""))
            cmd.Parameters.AddWithValue("@VerkehrsNr", If(Verkehrsnummer, ""))
            cmd.Parameters.AddWithValue("@StammNr", If(ISBNPrefix.Count > 0, ISBNPrefix(0), ""))
            cmd.ExecuteNonQuery()
        End Using
        LiBraSKundenNummer = CInt(lFreieNummer)
    End Sub
End Class
