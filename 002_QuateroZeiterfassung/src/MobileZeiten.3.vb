' Books the selected mobile time entries from the staging table ZeitErf_TOMTOMBuchungen into time
' recording and starts background imports. Buchen reads every row flagged Auswahl = 1 and maps
' each one onto the stored procedure ZeitErf_ZeitenBuchen. Rows that overlap booked times, or
' whose employee has no working-time model, are reset to Auswahl = 0 so that the closing DELETE
' keeps them. Booking results go through ZeitErfBuchenClass.NachBuchen into a list of hints, and
' the mobile GUIDs of booked rows are reported through MobileZEProvider.SperreZeiten, or saved
' with ZeitErfZwischenspeicher. The click handlers share objWaitDialog and start background
' workers only when those are idle.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Adressen.Allgemein
Imports Quatero.MobileZeiterfassungApp.Allgemein
Imports Quatero.Kundendienst.Allgemein.clsKD_Zeiten
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Partial Public Class MobileZeiten
    Inherits Basis.Forms.EvrovanForm

#Region " Klasse zum Austausch von Mobilen Zeiten "
#End Region

#Region " Buchen "
	''' ----------------------------------------------------------------------------------------------------
	''' <summary>
	''' Methode zum Buchen der Zeiten
	''' </summary>
	''' <remarks></remarks>
	''' ----------------------------------------------------------------------------------------------------
	Private Sub Buchen()
		' Any exception ends the whole run and is logged as critical. Rows booked so far stay
		' booked, but the hint dialog, the GUID report and the closing DELETE do not run.
		Try

			Dim dtZeiten As New DataTable
			Dim sqlBefehz As New SqlCommand
			Dim strDelID As List(Of String) = New List(Of String)

			sqlBefehz.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
			' The closing DELETE uses the same Auswahl = 1 filter, so only rows still flagged at
			' the end leave the staging table.
			sqlBefehz.CommandText = "SELECT * FROM ZeitErf_TOMTOMBuchungen WHERE Auswahl = 1"
			dtZeiten = ZeitErfConnect.SqlConnector.GetData(sqlBefehz)
			' The file returns GUIDs that an earlier run could not report, so they are sent again
			' together with this run's GUIDs. The result replaces the empty list created above.
			strDelID = ZeitErfZwischenspeicher.ReadFile()

			Dim strRechnerID As String = SqlConnect.GetSqlComputerId()
			Dim strUserID As String = ZugriffRecht.GetCurrentUserName

			Dim zeige As Boolean = False
			Dim ZuzeigendeMonteure As String = ""

			Dim LetzteDatensatz As Boolean = False
			Dim anzahlDatensaetze As Integer = dtZeiten.Rows.Count
			Dim verarbeiteteDatensaetze As Integer = 0

			Dim objAussehnzeiten As New ObjectModel.Collection(Of clsZeitErfBuchenVorgangZeitenHinweis)

			For Each drZeit As Object In dtZeiten.Rows

				verarbeiteteDatensaetze += 1
				If verarbeiteteDatensaetze = anzahlDatensaetze Then
					LetzteDatensatz = True
				End If

				Dim dtBuchen As DataTable = Nothing
				Dim intSatzId As Integer = -1		  'Für neuen satz leer lassen
				Dim strDatum As String = UtilDate.NZ(drZeit("Datum"))
				' The date part is fixed to 30.12.1899 and only hours and minutes are kept, so
				' ZeitVon/ZeitBis carry pure times while the day travels in strDatum. For example,
				' 07:45:30 on any day becomes 30.12.1899 07:45. The implicit string-to-Date
				' conversion needs a culture that reads dd.MM.yyyy.
				Dim datZeitVon As Date = "30.12.1899" & " " & Format(UtilDate.NZ(drZeit("ZeitVon")), "HH:mm")
				Dim datZeitBis As Date = "30.12.1899" & " " & Format(UtilDate.NZ(drZeit("ZeitBis")), "HH:mm")
				Dim intMitarbeitreNr As Integer = UtilDouble.NZ(drZeit("MonteurNr"))
				Dim strMitarbeitername As String = UtilString.NZ(drZeit("MonteurName"))
				Dim dblArbeitszeit As Double = UtilDouble.NZ(drZeit("Stunden"))
				Dim dblLohn As Double = UtilDouble.NZ(drZeit("Lohnkosten"))
				Dim intLohnart As Integer = UtilInt.NZ(drZeit("Lohnart"))
				Dim dblPause As Double = UtilDouble.NZ(drZeit("Pause"))
				Dim dblMulti As Double = UtilDouble.NZ(drZeit("Multi"))
				Dim strbemerkung As String = UtilString.NZ(drZeit("Bemerkung"))
				Dim ArtZeit As String = UtilString.NZ(drZeit("Art"))
				Dim VorgangsNr As String = UtilString.NZ(drZeit("VorgangsNr"), "")
				Dim strKostenstelle As String = UtilString.NZ(drZeit("Kostenstelle"))
				' Values 0 to 4 are passed on as the booking type. Values 5 (half day) and 6 (full
				' day) are turned into a day count further down.
				Dim Typ As Integer = UtilString.NZ(drZeit("ZeitErfSonderTypen"), 0)

				Dim decUeberstunden As Double = 0 'Wird bei BuchenStunden errechnet
				Dim AzEnde As Integer = UtilInt.NZ(drZeit("Typ"))
				Dim intAusloeseID As Integer = UtilInt.NZ(drZeit("AusloeseID"), -1)	  '-1 für Neu Auslöse
				Dim AW As Integer = UtilInt.NZ(drZeit("AW"), 0) 'Auswärts
				Dim PosLng As Double = UtilDouble.Convert(drZeit("PosLng"), 0)
				Dim PosLat As Double = UtilDouble.Convert(drZeit("PosLat"), 0)
				Dim Tage As Double = UtilDouble.Convert(drZeit("Tag"), 0)
				Dim MobileGUID As String = UtilString.Convert(drZeit("MobZeGUID"))

				' A row without an employee number stops the entire method. Rows after it are not
				' processed, and none of the final steps (messages, GUID report, DELETE) happen.
				If intMitarbeitreNr = -1 Then
					MsgBox("Monteur Nummer wurde nicht gesetzt.")
					Exit Sub
				End If

				' The employee's working-time model ID is needed later. Only a value above 0
				' allows the booking; otherwise the employee is collected for the missing-model
				' notice.
				Dim intAzModell As Integer = SqlConnector.GetOneValue("SELECT ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & intMitarbeitreNr)	  'Bei Baustellen ist AdrGruppe = 4

				' A Regie entry ("R") whose KleinteilKopf record has a project number is booked as
				' project time instead. For example, VorgangsNr 1234 with ProjektNummer 500
				' becomes Art "P", VorgangsNr 500, and the remark gains "RegieNr: 1234".
				' Parameters.Clear is needed because sqlBefehz is reused on every row.
				If ArtZeit = "R" Then
					sqlBefehz.CommandType = CommandType.Text
					sqlBefehz.CommandText = "SELECT ProjektNummer FROM KleinteilKopf WHERE Nummer = @Nummer"
					sqlBefehz.Parameters.Clear()
					sqlBefehz.Parameters.AddWithValue("@Nummer", VorgangsNr)
					Dim dtRegie As DataTable = ZeitErfConnect.SqlConnector.GetData(sqlBefehz)
					If dtRegie.Rows.Count > 0 Then
						If Not UtilString.IsStringLeer(dtRegie.Rows(0)("ProjektNummer")) Then
							'RegieNummer in Bemerkung hinzufügen
							strbemerkung = strbemerkung & "RegieNr: " & VorgangsNr
							VorgangsNr = dtRegie.Rows(0)("ProjektNummer").ToString()
							ArtZeit = "P"
						End If
					End If
				End If

				'Prüfung ob die Zeit möglich ist
				If Vorgabe.GetVorgabewert("chkZeitüberschneidungNichtZulassen", "-1").Equals("-1") Then
					' The overlap check runs only while the setting returns "-1", which is also
					' its default when unset. Each returned row holds the start in column 0 and
					' the end in column 1. One overlap and several overlaps only differ in the
					' message text.
					Dim dtUeberschneidg As DataTable = ZeitErfAllgemein.Zeitueberschneidung(intMitarbeitreNr, CType(strDatum, Date), Format(datZeitVon, "HH:mm"), Format(datZeitBis, "HH:mm"))
					If dtUeberschneidg IsNot Nothing AndAlso dtUeberschneidg.Rows.Count = 1 Then
						Dim ZeitVon As Date = UtilDate.Convert(dtUeberschneidg.Rows(0)(0))
						Dim ZeitBis As Date = UtilDate.Convert(dtUeberschneidg.Rows(0)(1))
						MessageBox.Show("Die folgende Zeit kann nicht gebucht werden:" & vbNewLine & vbNewLine & _
										"Mitarbeiter: " & intMitarbeitreNr & "     Datum: " & strDatum & vbNewLine & _
										"Von: " & Format(datZeitVon, "HH:mm") & "Uhr     Bis: " & Format(datZeitBis, "HH:mm") & vbNewLine & vbNewLine & _
										"Sie überschneidet sich mit folgender bereits gebuchter Zeit:" & vbNewLine & vbNewLine & _
										"Von: " & Format(ZeitVon, "HH:mm") & "Uhr     Bis: " & Format(ZeitBis, "HH:mm"), "Hinweis", _
										MessageBoxButtons.OK, MessageBoxIcon.Information)
						'Row auf Auswahl = 0 setzen
						SqlConnector.RunSql("UPDATE ZeitErf_TOMTOMBuchungen SET Auswahl = 0 WHERE ID = " & UtilInt.NZ(drZeit("ID")))

						' The row is left out of booking and GUID reporting, and stays in the
						' staging table because its Auswahl is now 0.
						Continue For
					ElseIf dtUeberschneidg IsNot Nothing AndAlso dtUeberschneidg.Rows.Count > 1 Then
						'Zeit kann nicht gebucht werden; überschneidet sich mit mehreren vorhandenen
						Dim Uzeiten As String = ""
						For Each dr_Rows As DataRow In dtUeberschneidg.Rows
							Uzeiten = Uzeiten & vbNewLine & "Von: " & Format(UtilDate.Convert(dr_Rows(0)), "HH:mm") & "Uhr      Bis: " & Format(UtilDate.Convert(dr_Rows(1)), "HH:mm")
						Next
						MessageBox.Show("Die folgende Zeit kann nicht gebucht werden:" & vbNewLine & vbNewLine & _
										"Von: " & Format(datZeitVon, "HH:mm") & " Uhr       Bis: " & Format(datZeitBis, "HH:mm") & vbNewLine & vbNewLine & _
										"Sie überschneidet sich mit folgenden bereits gebuchten Zeiten:" & vbNewLine & _
										Uzeiten, "Hinweis", _
										MessageBoxButtons.OK, MessageBoxIcon.Information)
						'Row auf Auswahl = 0 setzen
						SqlConnector.RunSql("UPDATE ZeitErf_TOMTOMBuchungen SET Auswahl = 0 WHERE ID = " & UtilInt.NZ(drZeit("ID")))

						Continue For
					End If
				End If

				If intAzModell > 0 Then
					Dim sqlzeitstempel As New SqlCommand
					'########################################################
					' Zeiten buchen 
					'########################################################
					sqlzeitstempel.Connection = SqlConnector.GetSqlCon
					' @Gruppe is fixed to 4, the same address group used to look up the
					' working-time model.
					sqlzeitstempel.CommandType = CommandType.StoredProcedure
					sqlzeitstempel.CommandText = "ZeitErf_ZeitenBuchen"

					sqlzeitstempel.Parameters.AddWithValue("@RechnerID", UtilString.NZ(strRechnerID))
					sqlzeitstempel.Parameters.AddWithValue("@UserID", UtilString.NZ(strUserID))
					sqlzeitstempel.Parameters.AddWithValue("@SatzID", UtilInt.NZ(intSatzId, -1))
					sqlzeitstempel.Parameters.AddWithValue("@Datum", UtilDate.NZ(strDatum))
					sqlzeitstempel.Parameters.AddWithValue("@ZeitVon", UtilDate.NZ(datZeitVon))
					sqlzeitstempel.Parameters.AddWithValue("@ZeitBis", UtilDate.NZ(datZeitBis))
					sqlzeitstempel.Parameters.AddWithValue("@Mitarbeiter", UtilInt.NZ(intMitarbeitreNr))
					sqlzeitstempel.Parameters.AddWithValue("@Gruppe", 4)
					sqlzeitstempel.Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblArbeitszeit))
					sqlzeitstempel.Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
					sqlzeitstempel.Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
					sqlzeitstempel.Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
					sqlzeitstempel.Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
					sqlzeitstempel.Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strbemerkung))
					sqlzeitstempel.Parameters.AddWithValue("@AzModell", UtilInt.NZ(intAzModell))
					sqlzeitstempel.Parameters.AddWithValue("@Art", UtilString.NZ(ArtZeit))
					sqlzeitstempel.Parameters.AddWithValue("@ProjektNr", UtilString.NZ(VorgangsNr))
					sqlzeitstempel.Parameters.AddWithValue("@KST", UtilString.NZ(strKostenstelle))
					sqlzeitstempel.Parameters.AddWithValue("@UEStd", UtilDouble.NZ(decUeberstunden))
					' Types above 4 are sent as -1 and expressed through @Tage instead. For
					' example, Typ 5 gives @Typ -1 and @Tage 0.5, while Typ 2 gives @Typ 2 and
					' @Tage taken from column Tag.
					If Typ <= 4 Then
						sqlzeitstempel.Parameters.AddWithValue("@Typ", UtilInt.NZ(Typ))
					Else
						sqlzeitstempel.Parameters.AddWithValue("@Typ", -1)
					End If
					sqlzeitstempel.Parameters.AddWithValue("@ÜKat", UtilInt.NZ(AzEnde))
					If Typ = 5 Then	  'Halbtag
						sqlzeitstempel.Parameters.AddWithValue("@Tage", 0.5)
					ElseIf Typ = 6 Then  'Tag
						sqlzeitstempel.Parameters.AddWithValue("@Tage", 1.0)
					Else
						sqlzeitstempel.Parameters.AddWithValue("@Tage", Tage)
					End If
					sqlzeitstempel.Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID, -1))
					sqlzeitstempel.Parameters.AddWithValue("@AW", UtilInt.Convert(AW, 0))
					sqlzeitstempel.Parameters.AddWithValue("@PosLng", UtilDouble.Convert(PosLng))
					sqlzeitstempel.Parameters.AddWithValue("@PosLat", UtilDouble.Convert(PosLat))

					dtBuchen = SqlConnector.GetData(sqlzeitstempel)
				Else
					' Without a model, no booking happens and dtBuchen stays Nothing, so the rest
					' of this iteration does nothing. Each employee's "number name" text is
					' appended once to a single notice shown after the loop.
					If zeige = False Then
						zeige = True
					End If
					If ZuzeigendeMonteure.Equals("") Then
						ZuzeigendeMonteure = "Den fogenden Mitarbeitern wurde kein Arbeitszeitmodell zugewiesen: " & intMitarbeitreNr & " " & strMitarbeitername
					Else
						Dim zeigeTxt As String = intMitarbeitreNr & " " & strMitarbeitername
						If Not ZuzeigendeMonteure.Contains(zeigeTxt) Then
							ZuzeigendeMonteure = ZuzeigendeMonteure & ", " & zeigeTxt
						End If
					End If

					'Row auf Auswahl = 0 setzen
					SqlConnector.RunSql("UPDATE ZeitErf_TOMTOMBuchungen SET Auswahl = 0 WHERE ID = " & UtilInt.NZ(drZeit("ID")))
				End If

				' A fresh ZeitErfBuchenClass is created per row. The post-processing below only
				' runs when the stored procedure returned a result table.
				Dim ZeitErfBuchen As New ZeitErfBuchenClass
				If Not IsNothing(dtBuchen) Then
					'ErrorID(Spalte 0) = Fehlernummer
					'ErrorID(Spalte 1) = Zeitstempel ID
					'ErrorID(Spalte 2) = Mitarbeiter
					'ErrorID(Spalte 3) = Projekt,Auftrags,Kleinteileauftragsnummer in die Buchung zurückgegeben wird

					Dim ZeitDaten As clsZeitErfBuchenVorgangZeitenHinweis = ZeitErfBuchen.NachBuchen(Me, dtBuchen, ArtZeit, VorgangsNr, CStr(dblArbeitszeit), IIf(Typ <= 4, Typ, 0), intMitarbeitreNr, dblLohn, strKostenstelle, strbemerkung, CDate(strDatum), 0, 0, False)
					If Not ZeitDaten Is Nothing Then
						' Hints are kept unique per combination of Datum, Art, VorgangsNummer and
						' KST. An earlier hint with the same combination is removed, so the latest
						' booking's hint is the one that remains.
						If Not objAussehnzeiten Is Nothing AndAlso objAussehnzeiten.Count > 0 Then
							Dim objAussehn As Object = Nothing
							Try
								objAussehn = objAussehnzeiten.Where(Function(x) CDate(x.ZeitRow("Datum")) = CDate(ZeitDaten.ZeitRow("Datum")) AndAlso _
									x.ZeitRow("Art").Equals(ZeitDaten.ZeitRow("Art")) AndAlso x.ZeitRow("VorgangsNummer").Equals(ZeitDaten.ZeitRow("VorgangsNummer")) AndAlso _
										x.ZeitRow("KST").Equals(ZeitDaten.ZeitRow("KST"))).First
							Catch ex As Exception
								' First throws when nothing matches, which here simply means there
								' is no earlier hint to replace.
								objAussehn = Nothing
							End Try
							If Not objAussehn Is Nothing Then
								objAussehnzeiten.Remove(objAussehn)
							End If
						End If
						objAussehnzeiten.Add(ZeitDaten)
					End If

					' Only rows for which the stored procedure returned data have their GUID
					' reported as booked.
					If Not UtilString.IsStringLeer(MobileGUID) Then
						strDelID.Add(MobileGUID)
					End If
				End If
			Next

			' The notice about missing working-time models is shown once after the loop, listing
			' every affected employee.
			If zeige Then
				EvrovanMsgBox.Show(ZuzeigendeMonteure, EvrovanMsgBoxStyle.PictureInformation, "OK", "", "MobileZeiten", "KeinAZImport", "Kein AZ-Modell zugewiesen")
			End If

			' The hint dialog appears only when the chkMeldungAb setting is true and at least one
			' hint was collected.
			If UtilBool.NZ(Vorgabe.GetVorgabewert("chkMeldungAb"), False) AndAlso Not objAussehnzeiten Is Nothing AndAlso objAussehnzeiten.Count > 0 Then

				Dim frmhinweis As New ZeitErfBuchenVorgaengeZeitenHinweise(objAussehnzeiten)
				frmhinweis.ShowDialog()

			End If

			' Booked GUIDs are reported only after a successful login. If reporting fails, the
			' whole list is saved so the next run's ReadFile picks it up again.
			If MobileZEProvider.LoginErfolgreich Then
				If Not MobileZEProvider.SperreZeiten(True, strDelID) Then
					ZeitErfZwischenspeicher.WriteFile(strDelID)
				End If
			End If

			' Removes every row still flagged, meaning the rows that were neither reset for
			' overlaps nor for a missing model.
			SqlConnector.RunSql("DELETE FROM ZeitErf_TOMTOMBuchungen WHere Auswahl = 1")

		Catch ex As Exception
			ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, "MobileZeiten buchen Fehler: " + ex.Message + "; " + ex.StackTrace, ProgLog.Wichtigkeit.kritisch)
		End Try
	End Sub
#End Region

	''' <summary>
	''' The shared wait dialog is created once and otherwise only gets new text. DoEvents lets it
	''' paint before the worker starts. A click while the worker is busy only changes the dialog
	''' text.
	''' </summary>
	Private Sub syBtnCloudImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles syBtnCloudImport.Click
		If IsNothing(objWaitDialog) Then
			objWaitDialog = New Velbefen.ImExportWarteFeld
			objWaitDialog.AnzeigeText = "Importieren der Baustellendaten wird ausgeführt ... "
			objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.Status
			objWaitDialog.Show()
			Application.DoEvents()
		Else
			objWaitDialog.AnzeigeText = "Importieren der Baustellendaten wird ausgeführt ... "
			objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.Status
		End If

		If Not BWCloudeImport.IsBusy Then
			BWCloudeImport.RunWorkerAsync()
		End If
	End Sub

	Private Sub btnAppZeitenAbrufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppZeitenAbrufen.Click
		AppZeitenAbrufen()
	End Sub

	''' <summary>
	''' This follows the same wait-dialog pattern as the cloud import, except that the text and
	''' picture are set after creation in both cases. It also starts the app-time worker only when
	''' that worker is idle.
	''' </summary>
	Private Sub AppZeitenAbrufen()
		If IsNothing(objWaitDialog) Then
			objWaitDialog = New Velbefen.ImExportWarteFeld
			objWaitDialog.Show()
			Application.DoEvents()
		End If

		objWaitDialog.AnzeigeText = "Importiere Zeiten aus der App ..."
		objWaitDialog.Picture = Velbefen.ImExportWarteFeld.ImExportGif.Status

		If Not BWAppZeitenImport.IsBusy Then
			BWAppZeitenImport.RunWorkerAsync()
		End If
	End Sub

	Private Sub btnMobileAppUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMobileAppUpload.Click


	End Sub


#Region "CloudImportMethoden"

#Region "Velbefen"
	''' <summary>
	''' Each call creates a new connection object from VelbefenConString for the import.
	''' </summary>
	Private Sub ImportCloudData()
		Try
			Dim LikeClass As New ZeitErfVelbefenImport
			' Connects with VelbefenConString; any error is shown to the user as its message only.
			LikeClass.Import(True, New SqlClient.SqlConnection(VelbefenConString))

		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
		End Try

	End Sub

#End Region

#Region "AppImport"

	Private Sub ImportAppData()
	End Sub

#End Region

#End Region

End Class
