' Records and prunes a history of calendar synchronization runs. Each run first gets a header row
' through GKalenderHistorieKopf. The new header ID is then used to copy this computer's rows from
' pm_GKalenderContainerTemp into pm_GKalenderHistorieDetails. Before a new entry is written,
' headers older than the configured number of days are deleted together with their detail rows.
' The shared view functions read the headers with their detail counts, and the details of one
' header, as DataTables.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen


Public Class GKalenderHistorieProvider

	''' <summary>
	''' Only selects the header text written in HistorieKopfAnlegen.
	''' </summary>
	Public Enum AbgleichAblauf
           Standard = 0
           EinzelabgleichTerminplaner = 1
           EinzelabgleichGoogle = 2
       End Enum


	''' <summary>
	''' Pruning runs before anything is written, so expired entries are gone before the new header
	''' and its details exist.
	''' </summary>
	Public Shared Sub HistorieEintragAnlegen(nAbgleichAblauf As AbgleichAblauf)
		Dim historie As New GKalenderHistorieProvider
		historie.HistorieAbgelaufenDatumChecken()
		historie.HistorieAnlegen(nAbgleichAblauf)
	End Sub


	''' <summary>
	''' Prunes expired entries without writing a new one.
	''' </summary>
	Public Shared Sub HistorieSätzeChecken()
		Dim historie As New GKalenderHistorieProvider
		historie.HistorieAbgelaufenDatumChecken()
	End Sub


       Public Shared Function GetKopfSätzeView() As DataTable
           ' Anzahl is a correlated count of detail rows per header, so a header without details
           ' shows 0 instead of being dropped.
           Return tpConnect.SqlConnector.GetData("SELECT hk.ID, hk.Bezeichnung, hk.Datum, " & _
                                                 " (SELECT COUNT(*) FROM pm_GKalenderHistorieDetails As hd " & _
                                                 "WHERE hd.IDKopf=hk.ID) As Anzahl " & _
                                                 " FROM pm_GKalenderHistorieKopf As hk")
       End Function


       Public Shared Function GetDetailSätzeView(IDKopf As Integer) As DataTable
           Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
           ' The column list matches the columns filled by HistorieDetailsAnlegen, minus IDKopf,
           ' which is the filter.
           cmd.CommandText = "SELECT [ID], " & _
                      " [EventID],[KalenderID],[KalenderName],[LfdNr],[ProjektID],[RessourceID],[Personal_Arbeitsmittel], " & _
                      " [Name],[Beschreibung],[Anfang],[Ende],[Ort],[Geändert],[AbgleichStatus], " & _
                      " [AbgleichStatusText],[AbgleichArt], " & _
                      " [AbgleichArtText],[ErinnerungAktiv], " & _
                      " [ErinnerungMinutenVorher],[ExecutedRechnerID],[ExecutedUserID], " & _
                      " [ExecutedUserName],[Auswahl] " & _
                      " FROM pm_GKalenderHistorieDetails WHERE IDKopf=@IDKopf"
           cmd.Parameters.AddWithValue("@IDKopf", IDKopf)

           Return tpConnect.SqlConnector.GetData(cmd)
       End Function


	Public Sub HistorieAnlegen(nAbgleichAblauf As AbgleichAblauf)
		Dim IDKopf As Integer = HistorieKopfAnlegen(nAbgleichAblauf)

		' Details are copied only for a positive header ID. The -1 from a failed lookup in Anlegen
		' leaves a header with no details.
		If IDKopf > 0 Then
			HistorieDetailsAnlegen(IDKopf)
		End If
	End Sub


       Private Function HistorieKopfAnlegen(nAbgleichAblauf As AbgleichAblauf) As Integer
           Dim key As New GKalenderHistorieKopf

           ' An AbgleichAblauf value outside these three cases leaves Bezeichnung unset.
           Select Case nAbgleichAblauf
               Case AbgleichAblauf.Standard
                   key.Bezeichnung = "Alle synchronisiert"

               Case AbgleichAblauf.EinzelabgleichTerminplaner
                   key.Bezeichnung = "Terminplaner einzeln sync."

               Case AbgleichAblauf.EinzelabgleichGoogle
                   key.Bezeichnung = "Google einzeln sync."

           End Select
           ' Datum is set here because Anlegen uses it together with Bezeichnung to find the new
           ' ID.
           key.Datum = DateTime.Now

           Return key.Anlegen()
       End Function


	Private Sub HistorieDetailsAnlegen(IDKopf As Integer)
           Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
           ' Copies in a single INSERT ... SELECT. Status codes become text (0 Neu, 1 Bearbeitet,
           ' 2 Gelöscht), kind codes likewise (0 TerminplanerTermin, 1 GoogleTermin), and any
           ' other code gives NULL text. The LEFT JOINs keep rows whose calendar or user is not
           ' found, with NULL names.
           cmd.CommandText = " INSERT INTO [pm_GKalenderHistorieDetails] " & _
                           " ([IDKopf],[EventID],[KalenderID],[KalenderName],[LfdNr],[ProjektID],[RessourceID],[Personal_Arbeitsmittel], " & _
                           " [Name],[Beschreibung],[Anfang],[Ende],[Ort],[Geändert],[AbgleichStatus], " & _
                           " [AbgleichStatusText],[AbgleichArt], " & _
                           " [AbgleichArtText],[ErinnerungAktiv], " & _
                           " [ErinnerungMinutenVorher],[ExecutedRechnerID],[ExecutedUserID], " & _
                           " [ExecutedUserName],[Auswahl]) " & _
                           " SELECT @IDKopf As IDKopf, c.EventID, c.KalenderID, gk.Name As KalenderName, c.LfdNr, c.ProjektID, c.RessourceID, c.Personal_Arbeitsmittel, " & _
                           " c.Name, c.Beschreibung, c.Anfang, c.Ende, c.Ort, c.Geändert, c.AbgleichStatus, " & _
                           "  CASE c.AbgleichStatus WHEN 0 THEN 'Neu' " & _
                           "WHEN 1 THEN 'Bearbeitet' " & _
                           "WHEN 2 THEN 'Gelöscht' " & _
                           "END As AbgleichStatusText, c.AbgleichArt, " & _
                           " CASE c.AbgleichArt WHEN 0 THEN 'TerminplanerTermin' " & _
                           "WHEN 1 THEN 'GoogleTermin' " & _
                           "END As AbgleichArtText, c.ErinnerungAktiv, " & _
                           "  c.ErinnerungMinutenVorher, c.RechnerID, @UserIDSachbearbeiter As [ExecutedUserID], " & _
                           "  u.Bezeichnung As ExecutedUserName, c.Auswahl " & _
                           "     FROM [pm_GKalenderContainerTemp] As c " & _
                           " LEFT JOIN [pm_GKalender] As gk ON gk.KalenderID=c.KalenderID " & _
                           " LEFT JOIN [pm_Ressourcen] As u ON u.IstProgBenutzer=1 AND u.RessourceID=@UserIDSachbearbeiter " & _
                           " WHERE [RechnerID]=@RechnerID "

           ' Only temp rows tagged with this computer's ID are copied, so runs from other
           ' computers are not mixed in. The same ID is stored as ExecutedRechnerID.
           cmd.Parameters.AddWithValue("@RechnerID", tpConnect.SqlConnector.GetSqlComputerId)
           cmd.Parameters.AddWithValue("@IDKopf", IDKopf)
           ' The current user ID is stored as ExecutedUserID and also looks up ExecutedUserName
           ' among program users.
           cmd.Parameters.AddWithValue("@UserIDSachbearbeiter", ZugriffRecht.GetCurrentUserID())

           cmd.ExecuteNonQuery()
       End Sub


	Private Sub HistorieDetailsLöschen(IDKopf As Integer)
           Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
           cmd.CommandText = "DELETE FROM [pm_GKalenderHistorieDetails] WHERE IDKopf=@IDKopf"
           cmd.Parameters.AddWithValue("@IDKopf", IDKopf)

           cmd.ExecuteNonQuery()
       End Sub


       ''' <summary>
       ''' Example: with a setting of 30, bisDatum is midnight 30 days before today. A header from
       ''' 31 days ago is removed, while one from exactly 30 days ago at 09:00 is kept because the
       ''' comparison is strict. A setting of 0 removes everything from before today.
       ''' </summary>
       Private Sub HistorieAbgelaufenDatumChecken()
           Dim tage As Integer = tpGKalenderAbgleichProvider.Abgleich_HistorieTageSpeichern
           Dim bisDatum As Date = Date.Today.AddDays(tage * -1)

           Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
           cmd.CommandText = "SELECT [ID] FROM [pm_GKalenderHistorieKopf] WHERE Datum < @BisDatum "
           cmd.Parameters.AddWithValue("@BisDatum", bisDatum)
           Dim dt As DataTable = tpConnect.SqlConnector.GetData(cmd)

           If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
               For Each row As DataRow In dt.Rows
                   Dim IDKopf As Integer = UtilInt.NZ(row.Item("ID"))

                   If IDKopf > 0 Then
                       ' Details are deleted before their header, so no detail row is left
                       ' pointing at a removed header ID.
                       HistorieDetailsLöschen(IDKopf)

                       Dim key As New GKalenderHistorieKopf(IDKopf)
                       key.Löschen()
                   End If
               Next
           End If
       End Sub

   End Class
