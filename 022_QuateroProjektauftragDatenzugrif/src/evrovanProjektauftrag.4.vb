' Handles project orders in the database and on disk: deleting an order with its data and optional
' folder, building per-order folder paths, and reading or writing the print texts (heading,
' closing text, payment terms) stored per order, status and key. Deletion runs a stored procedure
' first, then removes the project row only when no price comparison or ordering records still
' refer to it, and asks the caller through a delegate before removing files. Default print texts
' are resolved in two steps: setting values give text numbers, which are looked up in the text
' table and written as one row. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text
Imports System.IO.Path
Imports Quatero.Basis.Datentypen
Imports System.IO
Imports Quatero.Basis.App
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.SQLTools
Imports Quatero.Basis.Meldungen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.IxmeTo
Imports Quatero.Regieauftrag.Datenzugriff.tblCreationsTableAdapters
Imports Quatero.Debitoren.Datenzugriff
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Basis.Datentypen.DelegateTypen
Partial Public Class evrovanProjektauftrag


#Region "Auftragstatus"

#End Region

	''' <summary>
	''' Returns False without deleting anything when the user lacks delete rights; otherwise returns
	''' True whatever the individual steps removed.
	''' </summary>
	Public Shared Function AB_Auftrag_Delete_Komplett(AufNr As String, FrageDel As DelAuftragDeleteBilderPfadFrage) As Boolean ' Kunden Aufträge und deren Daten löschen
		Dim sAuftragPfad As String
		Dim SqlC As New SqlClient.SqlCommand("AB_DEL_AuftragKomplett", SqlConnect.GetSqlCon())

		Dim Ret As Boolean = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Auftragsbearbeitung_Löschen, True)
		If Ret Then
			SqlC.CommandType = CommandType.StoredProcedure
			SqlC.Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)
			SqlC.Parameters("@AuftragNr").Value = AufNr
			SqlC.ExecuteNonQuery()

			If Not PreisSpiegelExist(AufNr) Then
				If Not BestellwesenExist(AufNr, "AB ") Then
					' The same command object is reused for plain SQL, so the stored-procedure
					' parameter must be cleared first.
					SqlC.CommandType = CommandType.Text
					SqlC.Parameters.Clear()
					SqlC.CommandText = "DELETE FROM Projekte WHERE ProjektNr=@ProjektNr"
					SqlC.Parameters.Add("@ProjektNr", SqlDbType.VarChar).Value = AufNr
					SqlC.ExecuteNonQuery()
				End If

			End If
			' False keeps the lookup from creating folders just to delete them; the returned path
			' ends in "FILES\".
			sAuftragPfad = GetAuftragBilderPfad(AufNr, False)  'Rechnung Bilderpfad ok - abfragen ob Bilder auch gelöscht werden sollen
			If Directory.Exists(sAuftragPfad) Then
				' Without a delegate the files on disk are always kept.
				If Not FrageDel Is Nothing Then
					If FrageDel.Invoke Then
						' The trailing backslash is cut before taking the parent, so the order
						' folder holding both BILDER and FILES is targeted rather than one
						' subfolder.
						sAuftragPfad = UtilString.GetPathName(Left(sAuftragPfad, Len(sAuftragPfad) - 1)) ' Parentpath damit RMDIR die Bilder löscht und somit BILDER ergänzt
						UtilDienst.DeletePath(Left(sAuftragPfad, Len(sAuftragPfad) - 1))
						RmDir(Left(sAuftragPfad, Len(sAuftragPfad) - 1))
					End If
				End If
			End If

		End If
		Return Ret


	End Function

	''' <summary>
	''' Creates both BILDER and FILES subfolders when asked, but returns the FILES path, e.g. data
	''' path "D:\Daten\" and order "A1" give "D:\Daten\Projektauftrag\A1\FILES\".
	''' </summary>
	Public Shared Function GetAuftragBilderPfad(AuftragNr As String, Optional AnlegenFallsNichtVorhanden As Boolean = True) As String
		Dim Path As String = GetAuftragPfad(AuftragNr, AnlegenFallsNichtVorhanden) & "BILDER"
		If AnlegenFallsNichtVorhanden Then If Not Directory.Exists(Path) Then Directory.CreateDirectory(Path)
		Path = GetAuftragPfad(AuftragNr, AnlegenFallsNichtVorhanden) & "FILES"
		If AnlegenFallsNichtVorhanden Then If Not Directory.Exists(Path) Then Directory.CreateDirectory(Path)

		Return Path & "\"
	End Function
	Public Shared Function GetAuftragPfad(AuftragNr As String, Optional AnlegenFallsNichtVorhanden As Boolean = True) As String

		' The order number is made file-name safe so characters in it cannot split or break the
		' path.
		Dim Path As String = App.ProgPfad.DatenPfad & "Projektauftrag\" & UtilString.MakeValidFileName(AuftragNr)
		If AnlegenFallsNichtVorhanden Then If Not Directory.Exists(Path) Then Directory.CreateDirectory(Path)
		Return Path & "\"
	End Function

	''' <summary>
	''' Returns an empty string when no text matches the number and kind; the kind is passed as its
	''' byte value.
	''' </summary>
	Public Shared Function GetVorSchlussZahlText(Nummer As String, Kennung As TypVorSchlussZahltext) As String
		Dim TAVst As New DataSets.tblVorSchlussTextTableAdapters.VorSchlussTextTableAdapter ' tblVorSchlusstextDataTable
		Dim DTVst As DataSets.tblVorSchlussText.VorSchlussTextDataTable = TAVst.GetDataByNummer_Kennung(Nummer, CByte(Kennung))
		If DTVst.Rows.Count = 0 Then
			GetVorSchlussZahlText = ""
		Else
			GetVorSchlussZahlText = DirectCast(DTVst.Rows(0), DataSets.tblVorSchlussText.VorSchlussTextRow).Text.ToString

		End If
	End Function

	Public Shared Function AuftragSetDruckText(AufNr As String, Status As TypAuftragStatus, Text As String, SonstKey As String, TextArt As TypVorSchlussZahltext, Optional MehrereAngeboteMöglich As Boolean = False) As Boolean
		Dim TAT As New tblAuftrag_TexteTableAdapters.Auftrag_TexteTableAdapter
		Dim DT_AT As tblAuftrag_Texte.Auftrag_TexteDataTable

		' Offers that may exist several times, and statuses for which the key matters, are looked
		' up by key; all others by order and status only.
		If (MehrereAngeboteMöglich = True AndAlso Status = TypAuftragStatus.StatusAngebot) OrElse SonstKeyRelevant(Status, False) Then
			DT_AT = TAT.GetDataByAuftragNrStatusSonstKey(AufNr, Status, SonstKey)
		Else
			DT_AT = TAT.GetDataByOhneSonstKey(AufNr, Status)
		End If
		Dim MRow As tblAuftrag_Texte.Auftrag_TexteRow
		If DT_AT.Rows.Count > 0 Then
			MRow = DT_AT.Rows(0)
		Else
			' A missing row is created and added, so Update below inserts it instead of updating.
			MRow = DT_AT.NewAuftrag_TexteRow
			MRow.AuftragNr = AufNr
			MRow.Status = Status
			MRow.LfdNr = SonstKey
			DT_AT.AddAuftrag_TexteRow(MRow)
		End If
		' An empty text is stored as a single space.
		If Text = "" Then Text = " "
		' Any other text kind leaves the row unchanged, though Update still runs and True is
		' returned.
		Select Case TextArt
			Case TypVorSchlussZahltext.VorText : MRow.VText = Text
			Case TypVorSchlussZahltext.Schlußtext : MRow.SText = Text
			Case TypVorSchlussZahltext.Zahlungsbedingungen : MRow.ZText = Text
		End Select
		TAT.Update(DT_AT)
		Return True
	End Function

	Public Shared Sub AuftragDefaultDrucktexteEintragen(AuftragNr As String, Status As TypAuftragStatus, SonstKey As String)
		Dim wTAVordefBetreff = New tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter
		Dim DefText As String = ""           ' Kennung Status aus der Vorgabentabelle text holen
		Dim TextNr = New String(3) {}        '				 T1   - T2    -T3
		'TextNr(0) : frei zur Verfügung 
		Dim Keywert As String
		' Setting names follow "AUFTR_<status>_<kind>", e.g. status 3 gives "AUFTR_3_Betrefftext";
		' the array index 1 to 3 doubles as the text kind used in the lookup below.
		Keywert = "AUFTR_" & CInt(Status) & "_"   'Kopfstext
		'#############   aus Vorgaben Daten holen 
		Dim TDTVorgaben As New tblVorgabenTableAdapters.VorgabenTableAdapter
		Dim DT As tblVorgaben.VorgabenDataTable = TDTVorgaben.GetDataByFeldnameLike(Keywert & "%")
		For Each Zeile As tblVorgaben.VorgabenRow In DT.Rows
			If Zeile.Feldname = Keywert & "Betrefftext" Then            ' Betreffzeile
				TextNr(1) = (UtilString.NZ(Zeile.Wert))                                 ' Betreffzeile in Vorgaben - wert
			ElseIf Zeile.Feldname = Keywert & "Schlußtext" Then          'Schlußtext 
				TextNr(2) = (UtilString.NZ(Zeile.Wert))							 'Schlusstext Vorgabendatei
			ElseIf Zeile.Feldname = Keywert & "ZahlBedingung" Then      'Zahlungsbedingung pro Datei
				TextNr(3) = (UtilString.NZ(Zeile.Wert))							'Zahlbedingung aus Vorgabendatei 
			End If
		Next
		TDTVorgaben = Nothing
		' When no setting holds a number, nothing is written and existing texts stay.
		If TextNr(1) <> "" OrElse TextNr(2) <> "" OrElse TextNr(3) <> "" Then ' wenn mindestens betretextnr(1), oder Schlußtextnr(2)od. Zahlbedingung(3) existieren dann 
			Dim TDTVorSchlussText As New DataSets.tblVorSchlussTextTableAdapters.VorSchlussTextTableAdapter
			Dim DtVST As DataSets.tblVorSchlussText.VorSchlussTextDataTable
			For I = 1 To 3 ' text zu Nummer holen
				If TextNr(I) <> "" Then
					DtVST = TDTVorSchlussText.GetDataByNummer_Kennung(TextNr(I), CByte(I))
					' Only an exact single match replaces the number with its text; otherwise the
					' value from the settings is kept and stored as it is.
					If DtVST.Rows.Count = 1 Then
						TextNr(I) = UtilString.NZ(DtVST.Rows(0).Item("Text"))
					End If
				End If
			Next
			TDTVorSchlussText = Nothing
			If TextNr(1) <> "" OrElse TextNr(2) <> "" OrElse TextNr(3) <> "" Then               'Daten nach Auftrag_Rechnungstext schreiben
				Dim TAuftragRText = New tblAuftrag_TexteTableAdapters.Auftrag_TexteTableAdapter
				' Deleting before inserting keeps one row per order, status and key.
				TAuftragRText.Delete(CInt(Status), SonstKey, AuftragNr)            ' zuvor löschen

				TAuftragRText.Insert(AuftragNr, CInt(Status), SonstKey, TextNr(1), TextNr(2), TextNr(3))  'rein damit
				TAuftragRText = Nothing
			End If
		End If

	End Sub

	''' <summary>
	''' Returns False for blank forms and material requirements and True for all other statuses,
	''' boxed as Object.
	''' </summary>
	Private Shared Function AB_KundenAbhängigenSchlusstextEinfügen(AuftragStatus As Integer) As Object
		If AuftragStatus = evrovanProjektauftrag.StatusBlankett Or AuftragStatus = evrovanProjektauftrag.StatusMaterialBedarf Then
			Return False
		Else
			Return True
		End If
	End Function

End Class
