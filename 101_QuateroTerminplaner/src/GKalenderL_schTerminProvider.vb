' Queues deletion entries for bookings linked to a calendar. Each function copies matching rows of
' pm_RessourcenBelegung into pm_GKalenderTermineGelöscht with one INSERT ... SELECT. The
' appointment details come from TpTerminView and the calendar ID comes from the resource's
' pm_Objekte row. The second function narrows the selection to one resource.
Imports Quatero.Basis


Public Class GKalenderLöschTerminProvider


	''' <summary>
	''' Covers every resource booked on the given task (TeilaufgabeNr = LfdNr) of the project.
	''' </summary>
	Public Shared Function AnlegenLöschEintrag_AlleBelegungenGKalVerknüpft(LfdNr As Integer, ProjektID As Integer) As Boolean
           Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
           ' Because of the inner joins and the WHERE filter, only bookings that have an
           ' appointment in the view, a resource object with a non-empty GKalenderID, and a
           ' non-empty EventID are copied. Text columns are cut to 255 characters, and no match
           ' inserts nothing.
           cmd.CommandText = "INSERT INTO pm_GKalenderTermineGelöscht (EventID, KalenderID, LfdNr, ProjektID, RessourceID, " & _
                             " Personal_Arbeitsmittel, Beschreibung, Anfang, Ende, Geändert, GeändertGoogle) " & _
                             " SELECT LEFT(isnull(b.EventID, ''), 255), LEFT(isnull(o.GKalenderID, ''), 255), b.TeilaufgabeNr, b.ProjektID, b.RessourceID, " & _
                             " LEFT(isnull(tv.Termin_PersonalArbeitsmittel, ''), 255), tv.Termin_Beschreibung, tv.Termin_Anfang, tv.Termin_Ende, b.Geändert, b.GeändertGoogle  " & _
                             " FROM pm_RessourcenBelegung As b " & _
                             " INNER JOIN TpTerminView As tv ON (tv.Termin_RessourceID=b.RessourceID AND tv.Termin_LfdNr=b.TeilaufgabeNr AND tv.Termin_ProjektId=b.ProjektID) " & _
                             " INNER JOIN pm_Objekte As o ON (o.RessourceID=b.RessourceID) " & _
                             " WHERE b.ProjektId=@ProjektId AND b.TeilaufgabeNr=@LfdNr " & _
                             " AND (LEN(isnull(o.GKalenderID, '')) > 0) AND (LEN(isnull(b.EventID, '')) > 0) "
           cmd.Parameters.AddWithValue("@ProjektId", ProjektID)
           cmd.Parameters.AddWithValue("@LfdNr", LfdNr)

           cmd.ExecuteNonQuery()
       End Function


       Public Shared Function AnlegenLöschEintrag_BelegungGKalVerknüpft(LfdNr As Integer, ProjektID As Integer, RessourceID As Integer, _
                                                                Optional IsRessDadID As Boolean = False) As Boolean
           Dim RessFelderName As String = "RessourceID"
           ' With IsRessDadID the given RessourceID is compared against b.RessDADID instead. The
           ' column name is one of two fixed strings joined into the SQL, while the value stays a
           ' parameter.
           If IsRessDadID Then
               RessFelderName = "RessDADID"
           End If

           Dim cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
           cmd.CommandText = "INSERT INTO pm_GKalenderTermineGelöscht (EventID, KalenderID, LfdNr, ProjektID, RessourceID, " & _
                             " Personal_Arbeitsmittel, Beschreibung, Anfang, Ende, Geändert, GeändertGoogle) " & _
                             " SELECT LEFT(isnull(b.EventID, ''), 255), LEFT(isnull(o.GKalenderID, ''), 255), b.TeilaufgabeNr, b.ProjektID, b.RessourceID, " & _
                             " LEFT(isnull(tv.Termin_PersonalArbeitsmittel, ''), 255), tv.Termin_Beschreibung, tv.Termin_Anfang, tv.Termin_Ende, b.Geändert, b.GeändertGoogle  " & _
                             " FROM pm_RessourcenBelegung As b " & _
                             " INNER JOIN TpTerminView As tv ON (tv.Termin_RessourceID=b.RessourceID AND tv.Termin_LfdNr=b.TeilaufgabeNr AND tv.Termin_ProjektId=b.ProjektID) " & _
                             " INNER JOIN pm_Objekte As o ON (o.RessourceID=b.RessourceID) " & _
                             " WHERE b.ProjektId=@ProjektId AND b.TeilaufgabeNr=@LfdNr AND b." & RessFelderName & "=@RessourceID " & _
                             " AND (LEN(isnull(o.GKalenderID, '')) > 0) AND (LEN(isnull(b.EventID, '')) > 0) "
           cmd.Parameters.AddWithValue("@ProjektId", ProjektID)
           cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
           ' The same ID is bound whichever column was chosen above.
           cmd.Parameters.AddWithValue("@RessourceID", RessourceID)

           cmd.ExecuteNonQuery()
       End Function

   End Class
