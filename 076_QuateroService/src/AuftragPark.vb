Imports Quatero.Basis.Datenbank

''' <summary>
''' An order parked for intake (table KT_AuftragsAnnahme_Park): what the order service delivered,
''' with the address it is written to. Anlegen stores it as a new row.
''' </summary>
Friend Class AuftragPark
    Public Property ArbeitsauftragBemerkung As String
    Public Property KundenNummer As Integer
    Public Property AusstattungsNummer As Integer
    Public Property Termin As String
    Public Property Zeit As String
    Public Property Zeitspanne As String
    Public Property Erteilt_Durch As String
    Public Property Erteilt_Am As Date
    Public Property Erteilt_Wie As String
    Public Property B_Suchname As String
    Public Property B_KundenNummer As Integer
    Public Property B_Anrede As String
    Public Property B_Name1 As String
    Public Property B_Name2 As String
    Public Property B_Name3 As String
    Public Property B_Strasse As String
    Public Property B_PLZ As String
    Public Property B_Ort As String
    Public Property B_Land As String
    Public Property B_Telefon As String
    Public Property B_Handy As String

    Public Sub Anlegen()
        Dim sql As New SqlShortInsert("KT_AuftragsAnnahme_Park")
        sql.AddFeldWithValue("Anlage", Date.Now)
        For Each p In GetType(AuftragPark).GetProperties()
            sql.AddFeldWithValue(p.Name, If(p.GetValue(Me), DBNull.Value))
        Next
        sql.Execute()
    End Sub
End Class
