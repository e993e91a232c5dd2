' Holds one calendar appointment marked as deleted and writes it to, or removes it from,
' pm_GKalenderTermineGelöscht. Removal is keyed by EventID and KalenderID.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank


Public Class GKalenderLöschTermin

    Public Property EventID As String
    Public Property KalenderID As String
    Public Property LfdNr As Integer
    Public Property ProjektID As Integer
    Public Property RessourceID As Integer
    Public Property Personal_Arbeitsmittel As String
    Public Property Beschreibung As String
    Public Property Anfang As Date
    Public Property Ende As Date
    Public Property Gelöscht As Date


    Public Sub New()
    End Sub


    Public Function Anlegen() As Boolean
        ' Returns False and writes nothing unless LfdNr and ProjektID are positive and KalenderID
        ' and EventID are non-empty.
        If LfdNr <= 0 OrElse ProjektID <= 0 OrElse UtilString.IsStringLeer(KalenderID) OrElse _
           UtilString.IsStringLeer(EventID) Then
            Return False
        End If

        Dim ins As New SqlShortInsert("pm_GKalenderTermineGelöscht")
        ' Text columns are cut to 255 characters before insertion.
        ins.AddFeldWithValue("EventID", UtilString.NZLeft(EventID, 255))
        ins.AddFeldWithValue("KalenderID", UtilString.NZLeft(KalenderID, 255))
        ins.AddFeldWithValue("LfdNr", LfdNr)
        ins.AddFeldWithValue("ProjektID", ProjektID)

        ins.AddFeldWithValue("RessourceID", RessourceID)
        ins.AddFeldWithValue("Personal_Arbeitsmittel", UtilString.NZLeft(Personal_Arbeitsmittel, 255))
        ins.AddFeldWithValue("Beschreibung", UtilString.NZ(Beschreibung))
        ' Unset Anfang and Ende are replaced by a fixed fallback date, so both columns always
        ' receive a value.
        ins.AddFeldWithValue("Anfang", UtilDate.NZ(Anfang, New Date(1899, 12, 31)))
        ins.AddFeldWithValue("Ende", UtilDate.NZ(Ende, New Date(1899, 12, 31)))

        ins.Execute()

        Return True
    End Function


    Public Function Löschen() As Boolean
        ' Without both keys nothing is deleted and False is returned.
        If UtilString.IsStringLeer(EventID) OrElse UtilString.IsStringLeer(KalenderID) Then Return False

        Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        ' Removes every row with this EventID and KalenderID pair, and True is returned even when
        ' none matched.
        cmd.CommandText = "DELETE FROM pm_GKalenderTermineGelöscht WHERE EventID=@EventID AND KalenderID=@KalenderID"
        cmd.Parameters.AddWithValue("@EventID", UtilString.NZLeft(EventID, 255))
        cmd.Parameters.AddWithValue("@KalenderID", UtilString.NZLeft(KalenderID, 255))

        cmd.ExecuteNonQuery()
        Return True
    End Function

End Class
