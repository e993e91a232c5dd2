' Represents one order held in Mareon_AuftragsListe for the current computer and links it to a
' local Regieauftrag, whose number is kept in VorgangsNr. Nachlesen loads the row by ID or by
' SubUNR plus AuftragsNr. The order basket in AuftragDetails is fetched on demand and feeds
' RegieauftragErstellen or RegieauftragZuordnen; both stamp portal fields onto the Regieauftrag
' through MareonFelderEintragen and store the link with Speichern. Status changes are sent through
' MareonConnect first and are written locally only when the send succeeds. SendRechnung builds an
' invoice basket from the linked Regieauftrag, and forwarding, draft deletion and invoice
' attachments use RechNrMareon, which callers must set beforehand.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.TelbeNia.WarenkorbXML
Imports Quatero.Basis.Registry

''' <summary>
''' An instance is identified in two ways: by ID for Speichern, and by SubUNR plus AuftragsNr for
''' AuftragsStatusSpeichern and the portal calls. Both keys must be filled, usually through
''' Nachlesen, before saving.
''' </summary>
Public Class MareonAuftrag
	'**************************************
	'****        Auftragsstatus        ****
	'**************************************
	'=> öffentlich
	Public Const AuftragStatusNeuErteilt As String = "Neu erteilt"
	''' <summary>
	''' These status texts are compared by exact string against AuftragsStatus as read from the
	''' database. Only "Neu erteilt" and "Gesehen" make RegieauftragErstellen send an acceptance.
	''' "Leistung erbracht" stops RechnungWeiterleiten from sending DONE again.
	''' </summary>
	Public Const AuftragStatusGesehen As String = "Gesehen"
	Public Const AuftragStatusBestätigt As String = "Bestätigt"
	Public Const AuftragStatusAbgelehnt As String = "Vom Handwerker abgelehnt"
	Public Const AuftragStatusStorniert As String = "Storniert durch WU"
	Public Const AuftragStatusLeistungErbracht As String = "Leistung erbracht"
	Public Const AuftragStatusErledigt As String = "Erledigt"
	Public Const AuftragStatusOffen As String = "Offen"

	'********************************************************
	'**** mögliche Status, die versendet werden können  *****
	'********************************************************
	'=> leer / Neu erteilt
	Public Const AuftragSendStatusNONE As String = "NONE"
	'=> nur bei Neu erteilt
	Public Const AuftragSendStatusSEEN As String = "SEEN"
	'=> öffentlich
	Public Const AuftragSendStatusACCEPTED As String = "ACCEPTED"
	'=> öffentlich
	Public Const AuftragSendStatusDONE As String = "DONE"
	'=> öffentlich, Pflichtfeld Abbrechgrund (Konfiguration)
	Public Const AuftragSendStatusCANCELED As String = "CANCELED"
	'=> öffentlich, Pflichtfeld Warteoption (Konfiguration)
	Public Const AuftragSendStatusPARKED As String = "PARKED"
	'=> öffentlich
	Public Const AuftragSendStatusCONDITIONALACCEPTANCE As String = "CONDITIONALACCEPTANCE"

	'*******************************
	'****        Auftragstyp    ****
	'*******************************

	Public Const AuftragsTypOhenEPA As String = "Auftrag ohne Einheitspreisabkommen"
	''' <summary>
	''' AuftragsTyp is matched against these exact texts. A value outside them gets the short code
	''' "" and is treated as an order without the unit price agreement, both when positions are
	''' created and when the EP key is set.
	''' </summary>
	Public Const AuftragsTypMitEPA As String = "Auftrag mit Einheitspreisabkommen"
	Public Const AuftragsTypProjekt As String = "Projektauftrag"

#Region "Kürzel Auftragstyp"
	'Kürzel der Auftragstypen um Zuordnung zum Quatero Auftrag zu erleichtern
	Public Const AuftragsTypOhenEPA_Kürzel As String = "H"
	''' <summary>
	''' These short codes are written to Mareon_AuftragsTyp on the Regieauftrag by
	''' MareonFelderEintragen.
	''' </summary>
	Public Const AuftragsTypMitEPA_Kürzel As String = "HE"
	Public Const AuftragsTypProjekt_Kürzel As String = "P"
#End Region

	''' <summary>
	''' An ID of 0 means no row is known yet. Nachlesen then falls back to SubUNR plus AuftragsNr,
	''' and Speichern would target ID=0.
	''' </summary>
	Dim m_ID As Integer
	Dim m_UNR As String
	Dim m_SubUNR As String
	Dim m_AuftragsNr As String
	Dim m_AnzeigeAuftragsNr As String
	Dim m_AuftragsStatus As String
	Dim m_Telefonisch As Boolean
	Dim m_ErteiltAm As Date
	Dim m_LetzteAenderung As Date
	Dim m_Schaetzkosten As Double
	Dim m_AuftragsTyp As String
	Dim m_AuftragsInfo As String
	Dim m_PN As String
	Dim m_VorgangsNr As String	'Quatero
	''' <summary>
	''' Cache of the order basket. Only RegieauftragErstellen and RegieauftragZuordnen fill it, and
	''' only while it is Nothing. GetZusatzText and MareonFelderEintragen read it and depend on it
	''' being loaded.
	''' </summary>
	Private m_AuftragDetails As WarenkorbXML.Warenkorb

	Public Sub New()
	End Sub

	''' <summary>
	''' Use this before Nachlesen to load by primary key.
	''' </summary>
	Public Sub New(ByVal nID As Integer)
		m_ID = nID
	End Sub

	''' <summary>
	''' Use this before Nachlesen to load by the portal's company and order number when the local ID
	''' is unknown.
	''' </summary>
	Public Sub New(ByVal nSubUNR As String, ByVal nAuftragsNr As String)
		m_SubUNR = nSubUNR
		m_AuftragsNr = nAuftragsNr
	End Sub

	''' <summary>
	''' Makes a value usable inside a single-quoted SQL literal. Nothing becomes "", and each quote
	''' is doubled, so O'B becomes O''B.
	''' </summary>
	Private Shared Function SqlText(ByVal nWert As String) As String
		Return If(nWert, "").Replace("'", "''")
	End Function

	Public Sub Nachlesen()
		Dim strWhere As String = ""
		' A nonzero m_ID converts to True, so the ID filter wins over SubUNR/AuftragsNr. If
		' neither key is usable, strWhere stays empty and the method returns without touching any
		' field.
		If m_ID Then
			strWhere = " AND al.ID=" & m_ID
		ElseIf Not UtilString.IsStringLeer(m_SubUNR) AndAlso Not UtilString.IsStringLeer(m_AuftragsNr) Then
			strWhere = " AND (al.SubUNR=@SubUNR AND al.AuftragsNr=@AuftragsNr)"
		End If

		If UtilString.IsStringLeer(strWhere) Then Exit Sub

		Dim strSQL As String
		'ab Mareon2.4 wurde die UNR aus der Auftragstabelle entfernt
		If MareonConnect.IsVersion24Aktiv Then
			strSQL = "SELECT al.ID, al.UNR, al.PN, al.SubUNR, al.AuftragsNr, al.AnzeigeAuftragsNr, al.AuftragsStatus, al.AuftragsTyp," & _
						" al.Schaetzkosten, al.ErteiltAm, al.LetzteAenderung, al.Telefonisch, al.AuftragsInfo " & _
						" FROM Mareon_AuftragsListe As al " & _
						" WHERE al.RechnerId=@RechnerID " & strWhere
		Else
			strSQL = "SELECT al.ID, al.UNR, u.PN, al.SubUNR, al.AuftragsNr, al.AnzeigeAuftragsNr, al.AuftragsStatus, al.AuftragsTyp, " & _
						" al.Schaetzkosten, al.ErteiltAm, al.LetzteAenderung, al.Telefonisch, al.AuftragsInfo " & _
						" FROM Mareon_AuftragsListe As al " & _
						" INNER JOIN Mareon_UnternehmensListe As u ON u.SubUNR=al.SubUNR AND u.RechnerID=al.RechnerID " & _
						" WHERE al.RechnerId=@RechnerID " & strWhere
		End If

		Dim cmd As System.Data.SqlClient.SqlCommand = MareonConnect.SqlConnector.CreateSqlCommand
		' Every filter is scoped to this computer's RechnerID. @SubUNR and @AuftragsNr are bound
		' in both branches, and Nothing is mapped to "".
		cmd.Parameters.AddWithValue("@RechnerID", MareonConnect.SqlConnector.GetSqlComputerId)
		cmd.Parameters.AddWithValue("@SubUNR", If(m_SubUNR, ""))
		cmd.Parameters.AddWithValue("@AuftragsNr", If(m_AuftragsNr, ""))
		cmd.CommandText = strSQL
		Dim dt As DataTable = MareonConnect.SqlConnector.GetData(cmd)
		' When the query finds no row, the object keeps whatever values it had, so callers cannot
		' tell a miss from a hit by the return.
		If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

		' Only the first row is read. The NZ helpers turn DBNull columns into default values.
		m_ID = UtilInt.NZ(dt.Rows(0)("ID"))
		m_UNR = UtilString.NZ(dt.Rows(0)("UNR"))
		m_PN = UtilString.NZ(dt.Rows(0)("PN"))
		m_SubUNR = UtilString.NZ(dt.Rows(0)("SubUNR"))
		m_AuftragsNr = UtilString.NZ(dt.Rows(0)("AuftragsNr"))
		m_AnzeigeAuftragsNr = UtilString.NZ(dt.Rows(0)("AnzeigeAuftragsNr"))
		m_AuftragsStatus = UtilString.NZ(dt.Rows(0)("AuftragsStatus"))
		m_Telefonisch = UtilBool.NZ(dt.Rows(0)("Telefonisch"))
		m_ErteiltAm = UtilDate.NZ(dt.Rows(0)("ErteiltAm"))
		m_LetzteAenderung = UtilDate.NZ(dt.Rows(0)("LetzteAenderung"))
		m_Schaetzkosten = UtilDouble.NZ(dt.Rows(0)("Schaetzkosten"))
		m_AuftragsTyp = UtilString.NZ(dt.Rows(0)("AuftragsTyp"))
		m_AuftragsInfo = UtilString.NZ(dt.Rows(0)("AuftragsInfo"))
	End Sub

	''' <summary>
	''' Converts bare LF line breaks to CRLF, puts a "Gewährleistungsauftrag" line first for
	''' warranty orders, and appends the discount rate when Skonto is positive. Example: "A\nB" with
	''' Skonto 2 becomes "A\r\nB\r\nSkontosatz: 2%". With no details or no ZusatzText, it returns
	''' "".
	''' </summary>
	Public Function GetZusatzText() As String
		If AuftragDetails IsNot Nothing AndAlso AuftragDetails.ZusatzText IsNot Nothing Then
			GetZusatzText = AuftragDetails.ZusatzText.Replace(Chr(10), vbCrLf)

			If AuftragDetails.GewaehrleistungSpecified AndAlso AuftragDetails.Gewaehrleistung Then
				GetZusatzText = "Gewährleistungsauftrag" & vbCrLf & GetZusatzText
			End If

			If AuftragDetails.SkontoSpecified AndAlso AuftragDetails.Skonto > 0 Then
				GetZusatzText = GetZusatzText & vbCrLf & "Skontosatz: " & AuftragDetails.Skonto & "%"
			End If
		Else
			GetZusatzText = ""
		End If

	End Function

	''' <summary>
	''' Same line-break conversion as GetZusatzText, without the warranty or discount additions.
	''' </summary>
	Public Function GetZusatzText1() As String
		If AuftragDetails IsNot Nothing AndAlso AuftragDetails.ZusatzText1 IsNot Nothing Then
			GetZusatzText1 = AuftragDetails.ZusatzText1.Replace(Chr(10), vbCrLf)
		Else
			GetZusatzText1 = ""
		End If
	End Function

	''' <summary>
	''' Maps the full AuftragsTyp text to its short code and returns "" for any other value.
	''' </summary>
	Public Function GetAuftragsTypKürzel() As String
		Select Case AuftragsTyp
			Case AuftragsTypOhenEPA : Return AuftragsTypOhenEPA_Kürzel
			Case AuftragsTypMitEPA : Return AuftragsTypMitEPA_Kürzel
			Case AuftragsTypProjekt : Return AuftragsTypProjekt_Kürzel
		End Select

		Return ""
	End Function

	''' <summary>
	''' Each call creates a new MareonConnect and returns its result directly. The result is not
	''' stored in AuftragDetails; callers assign it themselves.
	''' </summary>
	Public Function GetAuftragDetails() As WarenkorbXML.Warenkorb
		Dim mc As MareonConnect = MareonConnect.Create
		GetAuftragDetails = mc.GetAuftragDetails(Me)
	End Function

	''' <summary>
	''' Delegates to MareonConnect.GetRechnung with this instance and returns the basket unchanged.
	''' </summary>
	Public Function GetRechnung() As WarenkorbXML.Warenkorb
		Dim mc As MareonConnect = MareonConnect.Create
		GetRechnung = mc.GetRechnung(Me)
	End Function

	''' <summary>
	''' Delegates to MareonConnect.GetRechnungStatusHistorie with this instance.
	''' </summary>
	Public Function GetRechnungStatusHistorie() As DataTable
		Dim mc As MareonConnect = MareonConnect.Create
		GetRechnungStatusHistorie = mc.GetRechnungStatusHistorie(Me)
	End Function

	''' <summary>
	''' The numeric values match the setting MareonTextBelegung that RegieauftragErstellen reads to
	''' decide which texts go where.
	''' </summary>
	Private Enum RegieAuftragTextBelegung
		AuftragsdatenInDurchzuführendeArbeiten = 0
		AuftragsdatenInExterneBemerkung = 1
		AuftragsdatenInDurchzuführendeArbUndExterneBem = 2
	End Enum

	''' <summary>
	''' Creates a Regieauftrag from this order and returns its number. The order of steps matters:
	''' details are loaded, the order is accepted if it is new or seen, the header is filled from
	''' the customer address (UNR) and the basket, the header is saved to get a number, a first
	''' appointment and positions are added, and finally the number is stored back in VorgangsNr.
	''' </summary>
	Public Function RegieauftragErstellen() As String
		Dim regieauftrag As String = ""
		Dim strSonderBemerkung As String = ""
		Dim strArbeitsauftragBemerkung As String = ""
		Dim regieAuftragTermin As RegieAuftragTermin
		' Orders without the unit price agreement get positions only when this setting is on
		' (default False) and the basket holds at least one position with an article number.
		' Orders with the agreement always get FPA positions.
		Dim bolOhneEPA_PositionenHinzufügen As Boolean = VorgabeBool.GetVorgabewert("Mareon_OhneEPA_PositionenAnlegen", False)

		If AuftragDetails Is Nothing Then
			AuftragDetails = GetAuftragDetails()
		End If

		'Auftragsstatus von erteilt/gesehen, auf bestätigt setzen
		If AuftragsStatus = AuftragStatusNeuErteilt OrElse AuftragsStatus = AuftragStatusGesehen Then
			' The local status is changed and saved only after the portal has taken ACCEPTED. If
			' the send fails, the Regieauftrag is still created and the status stays as it was.
			If SendAuftragStatusAnMareon(AuftragSendStatusACCEPTED) Then
				AuftragsStatus = AuftragStatusBestätigt
				AuftragsStatusSpeichern()
			End If
		End If

		' The formatted texts replace the raw basket texts in place. Any later read of
		' AuftragDetails.ZusatzText on this instance sees the prefixed and discount-suffixed form.
		AuftragDetails.ZusatzText = Me.GetZusatzText
		AuftragDetails.ZusatzText1 = Me.GetZusatzText1
		Dim adr As New Adressen.Allgemein.Adresse(UNR, Adressen.Allgemein.AdrGruppe.Kunde)
		adr.Nachlesen()

		' Settings value 0 puts AuftragsTyp in the special remark and both texts in the work
		' remark. Value 1 splits the two texts. Value 2 uses ZusatzText in both. Any other value
		' leaves both empty, so the special remark holds only the order number line.
		Select Case VorgabeInt.GetVorgabewert("MareonTextBelegung", 0)
			Case RegieAuftragTextBelegung.AuftragsdatenInDurchzuführendeArbeiten
				strSonderBemerkung = AuftragsTyp
				strArbeitsauftragBemerkung = AuftragDetails.ZusatzText & vbCrLf & vbCrLf & AuftragDetails.ZusatzText1
			Case RegieAuftragTextBelegung.AuftragsdatenInExterneBemerkung
				strSonderBemerkung = AuftragDetails.ZusatzText
				strArbeitsauftragBemerkung = AuftragDetails.ZusatzText1
			Case RegieAuftragTextBelegung.AuftragsdatenInDurchzuführendeArbUndExterneBem
				strSonderBemerkung = AuftragDetails.ZusatzText
				strArbeitsauftragBemerkung = AuftragDetails.ZusatzText & vbCrLf & vbCrLf & AuftragDetails.ZusatzText1
		End Select

		'Auftragsnummer zu Sonderbemerkung hinzufügen
		strSonderBemerkung &= vbCrLf & "AuftragsNr.: " & AnzeigeAuftragsNr

		'Regieauftrag anlegen
		Dim regieKopf As New MareonRegieAuftrag
		' Discount, payment terms and tax account come from the customer address for UNR, not from
		' the basket.
		regieKopf.Rabatt = adr.Rabatt
		regieKopf.Skonto = adr.Regie_Skonto
		regieKopf.SkontoZiel = adr.Regie_Skontofrist
		regieKopf.ZahlungZiel = adr.Regie_Zahlungsfrist
		regieKopf.SonderBemerkung = strSonderBemerkung
		regieKopf.ArbeitsauftragBemerkung = strArbeitsauftragBemerkung
		regieKopf.Erteilt_Am = ErteiltAm

		regieKopf.GegenKonto = adr.GetMwstGegenKonto

		' This must run before adr.Nummer and the other address fields are set, because
		' MareonFelderEintragen only sets Mareon_* fields, InterneInfo and the job numbers.
		Me.MareonFelderEintragen(regieKopf)

		'Hauptverwalter Daten
		regieKopf.KundenNummer = adr.Nummer
		regieKopf.Anrede = adr.Anrede
		regieKopf.Name1 = adr.Name1
		regieKopf.Name2 = adr.Name2
		regieKopf.Strasse = adr.Strasse
		regieKopf.Land = adr.Land
		regieKopf.PLZ = adr.PLZ
		regieKopf.Ort = adr.Ort
		regieKopf.Telefon = adr.Telefon
		regieKopf.Suchname = adr.SuchName
		regieKopf.Konto = adr.FiBuKontonummer

		'Lieferant Daten
		If AuftragDetails.Lieferant IsNot Nothing Then
			regieKopf.VertretenDurch = ""
			' Builds "Name1 Name2 PLZ Ort, Strasse" from the non-empty parts. Ort is added only
			' together with a non-empty PLZ. Example: Name1 "A", PLZ "12345", Ort "X", Strasse "Y"
			' gives "A 12345 X, Y".
			If Not UtilString.IsStringLeer(AuftragDetails.Lieferant.Name1) Then regieKopf.VertretenDurch &= UtilString.NZ(AuftragDetails.Lieferant.Name1) & " "
			If Not UtilString.IsStringLeer(AuftragDetails.Lieferant.Name2) Then regieKopf.VertretenDurch &= UtilString.NZ(AuftragDetails.Lieferant.Name2) & " "
			If Not UtilString.IsStringLeer(AuftragDetails.Lieferant.PLZ) Then regieKopf.VertretenDurch &= UtilString.NZ(AuftragDetails.Lieferant.PLZ) & " " & UtilString.NZ(AuftragDetails.Lieferant.Ort) & ", "
			If Not UtilString.IsStringLeer(AuftragDetails.Lieferant.Strasse) Then regieKopf.VertretenDurch &= UtilString.NZ(AuftragDetails.Lieferant.Strasse)
		End If

		'Lieferadresse
		If AuftragDetails.LieferAdresse IsNot Nothing Then
			regieKopf.B_Name1 = AuftragDetails.LieferAdresse.Name1
			regieKopf.B_Name2 = AuftragDetails.LieferAdresse.Name2
			regieKopf.B_Strasse = AuftragDetails.LieferAdresse.Strasse
			' Only the leftmost character of the delivery country is taken.
			regieKopf.B_Land = UtilString.NZLeft(AuftragDetails.LieferAdresse.Land, 1)
			regieKopf.B_PLZ = AuftragDetails.LieferAdresse.PLZ
			regieKopf.B_Ort = AuftragDetails.LieferAdresse.Ort
			regieKopf.B_Telefon = AuftragDetails.LieferAdresse.Telefonnummer
		End If

		'Speichern des Regieauftrags und der Auftragsdatenkopie
		regieauftrag = regieKopf.Anlegen()

		'Einzelaufträge zu einer Regieauftragsnummer anlegen, wenn das System mit mehreren Adressen verwendet wird
		'aktuell dient diese Funktion nur der Ablage von Auftragsinformationen vom Mareon an das WU
		regieAuftragTermin = New RegieAuftragTermin
		' regieauftrag is the number returned by Anlegen. The single appointment always gets
		' sequence number "01" and the same work remark as the header.
		regieAuftragTermin.Nummer = regieauftrag
		regieAuftragTermin.LfdNr = "01"
		regieAuftragTermin.ArbeitsauftragBemerkung = strArbeitsauftragBemerkung
		regieAuftragTermin.Anlegen()

		'Anlegen der FPA-, LP- oder H-Positionen
		If AuftragsTyp = AuftragsTypMitEPA Then
			'FPA-Positionen anlegen
			regieKopf.FPAPositionenAnlegen(AuftragDetails)
		ElseIf AuftragDetails.Position IsNot Nothing AndAlso AuftragDetails.Position.Count > 0 AndAlso HatLeistungspositionen(AuftragDetails.Position) AndAlso bolOhneEPA_PositionenHinzufügen Then
			'LP oder H-Positionen anlegen (bei erledigten Aufträgen)
			regieKopf.PositionenAnlegen(AuftragDetails)
		End If

		' Stores the new Regieauftrag number in this order's row by ID. Without a valid ID, the
		' link would not be saved.
		VorgangsNr = regieauftrag
		Speichern()

		'Gewährleistungsaufträge dürfen erst nach Fertigstellung in Rechnung gestellt werden. Es muss bei Bedarf ein 2. Auftrag durch das WU erteilt werden
		If AuftragDetails.GewaehrleistungSpecified AndAlso AuftragDetails.Gewaehrleistung Then
			' The warning appears only after the Regieauftrag has been saved and linked.
			MsgBox("Für diesen Gewährleistungsauftrag kann keine Rechnung erstellt werden. Bitte setzen Sie den Auftrag nach Erledigung manuell auf ""ausgeführt"". " & _
					"Sollten Leistungen ausserhalb der Gewährleistung erbracht worden sein, dann wenden Sie sich bitte an Ihren Sachbearbeiter, um für diese Leistungen einen separaten Auftrag zu erhalten." & vbNewLine & vbNewLine & _
					"Der Regieauftrag wurde im Status ""Arbeitsauftrag"" trotzdem erstellt.", _
					MsgBoxStyle.Exclamation, "Achtung")
		End If
		Return regieauftrag
	End Function

	''' <summary>
	''' Shared by RegieauftragErstellen and RegieauftragZuordnen. AuftragDetails must be loaded
	''' first, because Kommission, Barcode and estg35a are read from it without a null check.
	''' </summary>
	Private Sub MareonFelderEintragen(ByRef regieKopf As MareonRegieAuftrag)
		regieKopf.InterneInfo = AnzeigeAuftragsNr
		regieKopf.Mareon_Auftrag = True
		regieKopf.Mareon_AuftragsTyp = Me.GetAuftragsTypKürzel()
		regieKopf.Mareon_Schätzkosten = Schaetzkosten

		'EP-Schlüssel nur für EPA-Aufträge
		If AuftragsTyp = AuftragsTypMitEPA Then
			' The EP key is taken from the basket's Kommission only for orders with the unit price
			' agreement. All other order types get "".
			regieKopf.Mareon_EPSchlüssel = AuftragDetails.Kommission
		Else
			regieKopf.Mareon_EPSchlüssel = ""
		End If

		regieKopf.Mareon_JobNummer = AnzeigeAuftragsNr  'veraltet, aber noch nicht entfernt
		regieKopf.Mareon_RealJobNummer = AuftragsNr		'reale Auftragsnummer vom Mareon (eindeutig)

		regieKopf.Mareon_Barcode = AuftragDetails.Barcode
		' The basket's estg35a enum is stored as the number 0 to 5 produced by GetESTG35aWert.
		' SendRechnung converts it back with GetESTG35a.
		regieKopf.Mareon_estg35a = Me.GetESTG35aWert(AuftragDetails.estg35a)
		regieKopf.Mareon_Mieterschaden = False
		regieKopf.Mareon_Versicherungsfall = False

		'speichert die SubUNR, da ich bei einer Zuordnung des Regieauftrags zum Mareon-Auftrag die Eigenschaft auf Mareon_Subunr umspeicher. Sonst gehen bei einer Zuordnung die Infos verloren.
		regieKopf.Mareon_RealSubUNR = SubUNR
		' Mareon_RealSubUNR is always written. Mareon_SubUNR is written only when
		' IsBenutztSubUnternehmens is true, so in other cases it keeps its previous value.
		regieKopf.Mareon_UNR = UNR
		regieKopf.Mareon_PN = Me.PN

		'Speichert die Subunr nur, wenn benutztsubunternhmensnr ist nummer angehakt ist; Gründe siehe ticket 808
		If IsBenutztSubUnternehmens() Then
			regieKopf.Mareon_SubUNR = SubUNR
		End If
	End Sub

	''' <summary>
	''' Lets the user pick an existing Regieauftrag and links it to this order. It returns Nothing
	''' when the search is cancelled or the pick is already linked, and returns "" when the search
	''' gives an empty number.
	''' </summary>
	Public Function RegieauftragZuordnen() As String
		RegieauftragZuordnen = Nothing

		'Regieauftrag suchen
		Dim sucheForm As New Projektauftrag.evrovanProjektRegieSuche()
		sucheForm.ProgID = Quatero.Basis.App.Globals.ProgID

		' The search dialog runs modally. A False result means nothing was selected.
		If sucheForm.SucheStarten("", False, True, "MareonSuche") Then
			RegieauftragZuordnen = sucheForm.GewählterVorgang_AuftragNr
			If Not UtilString.IsStringLeer(RegieauftragZuordnen) Then
				'Regieauftrag nachlesen
				Dim regieAuftrag As New MareonRegieAuftrag
				regieAuftrag.Nummer = RegieauftragZuordnen
				regieAuftrag.Nachlesen()

				'Prüfen ob der Regieauftrag noch unverknüpft ist
				If Not regieAuftrag.Mareon_Auftrag Then
					'Sind die AuftragsDetails geladen?
					If AuftragDetails Is Nothing Then
						AuftragDetails = GetAuftragDetails()
					End If

					'Regieauftrag um Mareoninformationen erweitern
					MareonFelderEintragen(regieAuftrag)
					' ZuordnungSpeichern persists the stamped fields on the Regieauftrag first.
					' This order's row is updated afterwards through Speichern.
					regieAuftrag.ZuordnungSpeichern()

					'Auftrag mit Regieauftrag verknüpfen (VorgangsNr=Regieauftragsnummer)
					VorgangsNr = RegieauftragZuordnen
					Speichern()
				Else
					MsgBox("Der Auftrag '" & regieAuftrag.Nummer & "' ist bereits dem MareonAuftrag '" & regieAuftrag.Mareon_JobNummer & "' zugeordnet." & vbCrLf & _
					"Zuordnen wurde abgebrochen!", MsgBoxStyle.Exclamation, "Mareon Auftrag zuordnen")
					RegieauftragZuordnen = Nothing
				End If
			End If
		End If
		sucheForm = Nothing
	End Function

	''' <summary>
	''' Undoes RegieauftragZuordnen. Without a VorgangsNr it shows a message and returns False. Only
	''' the fields listed below are reset on the Regieauftrag; the other fields
	''' MareonFelderEintragen wrote keep their values.
	''' </summary>
	Public Function RegieauftragZuordnungEntfernen() As Boolean
		If UtilString.IsStringLeer(Me.VorgangsNr) Then
			MsgBox("Es ist keine Vorgangsnummer zu diesem Mareonauftrag hinterlegt!", MsgBoxStyle.Exclamation, "Mareon - Hinweis")
			Exit Function
		End If

		Dim regieAuftrag As New MareonRegieAuftrag
		regieAuftrag.Nummer = VorgangsNr
		regieAuftrag.Nachlesen()

		'Regieauftrag um Mareoninformationen reduzieren
		regieAuftrag.Mareon_Auftrag = False
		regieAuftrag.InterneInfo = ""
		regieAuftrag.Mareon_JobNummer = ""
		regieAuftrag.Mareon_RealJobNummer = ""          'reale Auftragsnummer vom Mareon (eindeutig)
		regieAuftrag.Mareon_RealSubUNR = ""             'reale Unternehmensnummer vom Mareon (eindeutig)
		regieAuftrag.ZuordnungSpeichern()

		'Auftrag von Regieauftrag lösen (VorgangsNr=Leer)
		VorgangsNr = ""
		Speichern()

		Return True
	End Function

	''' <summary>
	''' Returns True as soon as one non-null position has a non-empty ArtikelNr. It returns False
	''' for an empty list or when no position has an article number.
	''' </summary>
	Private Function HatLeistungspositionen(ByVal auftragsPos As List(Of WarenkorbPosition)) As Boolean
		For Each position As WarenkorbPosition In auftragsPos
			If position IsNot Nothing Then
				If Not UtilString.IsStringLeer(position.ArtikelNr) Then Return True
			End If
		Next
		Return False
	End Function

	''' <summary>
	''' Writes only VorgangsNr, matched by ID. Other loaded fields are never written back by this
	''' class.
	''' </summary>
	Public Sub Speichern()
		Dim upd As New Quatero.Basis.Datenbank.SqlShortUpdate("Mareon_AuftragsListe", "ID=" & Me.ID)
		upd.AddFeldWithValue("VorgangsNr", Me.VorgangsNr)
		upd.Execute()
	End Sub

	''' <summary>
	''' Matches by SubUNR plus AuftragsNr instead of ID and writes only the status text, with
	''' Nothing stored as "".
	''' </summary>
	Public Sub AuftragsStatusSpeichern()
		Dim upd As New Quatero.Basis.Datenbank.SqlShortUpdate("Mareon_AuftragsListe", "SubUNR='" & SqlText(Me.SubUNR) & "' AND AuftragsNr='" & SqlText(Me.AuftragsNr) & "'")
		upd.AddFeldWithValue("AuftragsStatus", UtilString.NZ(Me.AuftragsStatus))
		upd.Execute()
	End Sub

	''' <summary>
	''' Convenience overload for statuses that need no cancel or park reason. It passes "" for all
	''' three reasons.
	''' </summary>
	Public Function SendAuftragStatusAnMareon(ByVal nNeuerAuftragStatus As String) As Boolean
		Return Me.SendAuftragStatusAnMareon(nNeuerAuftragStatus, "", "", "")
	End Function

	''' <summary>
	''' Sends the status with the UNR, PN, SubUNR and AuftragsNr of this instance and returns the
	''' result of MareonConnect.SetAuftragStatus unchanged. It does not change AuftragsStatus
	''' locally.
	''' </summary>
	Public Function SendAuftragStatusAnMareon(ByVal nNeuerAuftragStatus As String, ByVal nStornierungsGrund As String, ByVal nParkGrund As String, ByVal nParkNotiz As String) As Boolean
		Dim mc As MareonConnect = MareonConnect.Create
		SendAuftragStatusAnMareon = mc.SetAuftragStatus(Me.UNR, Me.PN, Me.SubUNR, Me.AuftragsNr, nNeuerAuftragStatus, nStornierungsGrund, nParkGrund, nParkNotiz)
	End Function

	''' <summary>
	''' Builds an invoice basket from the Regieauftrag named by VorgangsNr and sends it. On success
	''' it stores the returned portal id and amount, then offers a balancing position if the
	''' whole-euro parts of the two totals differ.
	''' </summary>
	Public Function SendRechnung() As Boolean
		'Nachlesen der Quatero-Auftragsdaten
		Dim regieAu As New MareonRegieAuftrag(VorgangsNr)
		regieAu.Nachlesen()

		'Rechnungsobjekt anlegen
		Dim rechnung As New WarenkorbXML.Warenkorb
		' Version 2 of the basket format. Lieferdatum is a short date string in the current
		' culture.
		rechnung.Version = 2
		rechnung.Datum = regieAu.RechnungsDatum
		rechnung.Lieferdatum = regieAu.LeistungsDatum.ToShortDateString
		rechnung.RueckgabeKennzeichen = RueckgabeKennzeichenTyp.Mareon
		rechnung.Bestellnummer = Me.AuftragsNr
		rechnung.Auftragsbestaetigungsnummer = regieAu.RechnungNummer
		rechnung.Waehrung = "EUR"
		rechnung.MWStProzentSpecified = True
		' MWST is kept as a fraction, so 0.19 becomes 19 percent here.
		rechnung.MWStProzent = regieAu.MWST * 100
		rechnung.AuftragsKennzeichenSpecified = True
		' AuftragsKennzeichen is used again in the position loop to tell orders with the unit
		' price agreement from other orders.
		rechnung.AuftragsKennzeichen = regieAu.GetAuftragsTyp
		rechnung.estg35aSpecified = True
		rechnung.estg35a = Me.GetESTG35a(regieAu.Mareon_estg35a)
		' The external remark is sent unless the setting Mareon_ExterneBemerkungSenden is switched
		' off (default on).
		If VorgabeBool.GetVorgabewert("Mareon_ExterneBemerkungSenden", True) Then rechnung.ZusatzText = regieAu.SonderBemerkung
		rechnung.RechnungsKennzeichenSpecified = True
		' Only the type code "A" produces a partial invoice. Any other code, including empty,
		' produces a final invoice.
		If regieAu.Mareon_RechnungsTyp = "A" Then
			rechnung.RechnungsKennzeichen = RechnungsTyp.Abschlagsrechnung
		Else
			rechnung.RechnungsKennzeichen = RechnungsTyp.Schlussrechnung
		End If
		' #12/31/1899# stands for a missing invoice date after NZ. Example: invoice date D with
		' ZahlungZiel 14 gives a payment due date of D plus 14 days. A missing date, or the
		' company switch, leaves the due date out.
		If UtilDate.NZ(regieAu.RechnungsDatum, #12/31/1899#) = #12/31/1899# OrElse IsZahlungsZielDeaktiviert() Then
			rechnung.ZahlungszielSpecified = False
		Else
			rechnung.ZahlungszielSpecified = True
			rechnung.Zahlungsziel = regieAu.RechnungsDatum.AddDays(regieAu.ZahlungZiel)
		End If


		'Skonto übertragen
		If regieAu.Skonto <> 0 AndAlso VorgabeBool.GetVorgabewert("Mareon_SkontoÜbertragen", True) Then
			' Skonto is kept as a fraction, so 0.02 is sent as 2. It is sent only when it is
			' nonzero and Mareon_SkontoÜbertragen is on.
			rechnung.SkontoSpecified = True
			rechnung.Skonto = regieAu.Skonto * 100
		End If

		' A MwstDruck value of 4 sets ustg13b and drops the VAT percentage set earlier. All other
		' values send ustg13b as False with the percentage kept.
		If regieAu.MwstDruck = 4 Then
			rechnung.ustg13bSpecified = True
			rechnung.ustg13b = True
			rechnung.MWStProzentSpecified = False
		Else
			rechnung.ustg13bSpecified = True
			rechnung.ustg13b = False
		End If

		rechnung.VersicherungsfallSpecified = True
		rechnung.Versicherungsfall = regieAu.Mareon_Versicherungsfall
		rechnung.MieterverschuldenSpecified = True
		rechnung.Mieterverschulden = regieAu.Mareon_Mieterschaden
		' Positions must be loaded before the loop, which reads regieAu.Positionen.
		regieAu.PositionenNachlesen()
		Dim bolArtikelLangtextMitSenden As Boolean = VorgabeBool.GetVorgabewert("Mareon_ArtikelLangtextSenden", True)
		Dim intPos As Integer = 0
		For Each ePos As MareonRegieAuftragPosition In regieAu.Positionen
			'Leistungspositionen (AP, LP) und EP bei version 2.4 übermitteln
			If ePos.Kennziffer = "AP" OrElse ePos.Kennziffer = "LP" OrElse (MareonConnect.IsVersion24Aktiv AndAlso (ePos.Kennziffer = "TP" OrElse ePos.Kennziffer = "TB")) Then
				' Rounds the stored price in place to two decimals, so NettoPreis and
				' AngebotsPreis below use the rounded value.
				ePos.Vk1 = Math.Round(ePos.Vk1, 2)
				Dim rechPos As New WarenkorbPosition
				' TP/TB positions go out as labour with texts only. Quantity, price and article
				' number are set only for material positions.
				If ePos.Kennziffer = "TP" OrElse ePos.Kennziffer = "TB" Then
					rechPos.ArtikelArt = ArtikelArtTyp.Lohn
					rechPos.ArtikelArtSpecified = True
				Else
					rechPos.ArtikelArt = ArtikelArtTyp.Material
					rechPos.ArtikelArtSpecified = True

					' For orders with the agreement, MatchCode and ArtikelNr identify the
					' catalogue item. A price and unit are sent only for fixed-price items
					' (ArtType "F"). Other order types always send price and unit.
					If rechnung.AuftragsKennzeichen = WarenkorbXML.AuftragsTyp.AuftragmitEinheitspreisabkommen Then
						rechPos.HaendlerPositionsNr = ePos.MatchCode
						rechPos.ArtikelNr = ePos.ArtikelNummer
						'* FESTPREIS POSITIONEN werden gekennzeichnet, damit Mareon diese gesondert behandeln kann
						If ePos.ArtType = "F" Then
							rechPos.NettoPreisSpecified = True
							rechPos.NettoPreis = ePos.Vk1
							rechPos.MengenEinheitText = ePos.MengenEinheit
						End If
					Else
						rechPos.HaendlerPositionsNr = ""
						rechPos.ArtikelNr = ePos.ArtikelNummer
						rechPos.NettoPreisSpecified = True
						rechPos.NettoPreis = ePos.Vk1
						rechPos.MengenEinheitText = ePos.MengenEinheit
					End If
					' The position discount is a fraction and is sent as a surcharge percentage:
					' 0.05 becomes 5.
					If Not ePos.Rabatt = 0 Then
						rechPos.ZuschlagSpecified = True
						rechPos.Zuschlag = ePos.Rabatt * 100
					End If

					rechPos.Menge = ePos.Stueck
				End If

				' Text1 to Text3 are joined with CRLF, skipping empty parts and leading breaks.
				' Example: Text1 "", Text2 "B", Text3 "C" gives "B\r\nC".
				rechPos.Kurztext = ePos.Text1
				If Not UtilString.IsStringLeer(ePos.Text2) Then
					If UtilString.IsStringLeer(rechPos.Kurztext) Then
						rechPos.Kurztext = ePos.Text2
					Else
						rechPos.Kurztext &= vbCrLf & ePos.Text2
					End If
				End If
				If Not UtilString.IsStringLeer(ePos.Text3) Then
					If UtilString.IsStringLeer(rechPos.Kurztext) Then
						rechPos.Kurztext = ePos.Text3
					Else
						rechPos.Kurztext &= vbCrLf & ePos.Text3
					End If
				End If
				' The long text is sent unless Mareon_ArtikelLangtextSenden is switched off
				' (default on).
				If bolArtikelLangtextMitSenden Then rechPos.Langtext = ePos.Langtext Else rechPos.Langtext = ""

				'wird von Mareon nur bei Kommission übermittelt
				If regieAu.Mareon_estg35a > 1 Then
					rechPos.AngebotsPreisSpecified = True
					If ePos.Kennziffer = "LP" Then
						rechPos.AngebotsPreis = ePos.Vk1 * (1 + ePos.Rabatt) * ePos.Stueck
					Else
						rechPos.AngebotsPreis = ePos.Vk1 * (1 + ePos.Rabatt) * ePos.Stueck * ePos.Para35Anteil
					End If
				End If

				rechnung.Position.Add(rechPos)
				intPos += 1
			End If
		Next

		Dim mc As MareonConnect = MareonConnect.Create
		Dim invoiceTotalAmount As Double
		Dim invoiceMareonId As String = regieAu.Mareon_InvoiceMareon
		' invoiceMareonId starts as the id already stored on the Regieauftrag. The values in
		' invoiceTotalAmount and invoiceMareonId after the call are saved below.
		Dim sended As Boolean = mc.SendeRechnung(Me, rechnung, invoiceTotalAmount, invoiceMareonId, 0)
		'DAX 15960  Wenn Send Rechnung erfolgreich war werden die Infos wie Betrag in den Regieauftrag übertragen
		If sended Then
			regieAu.Mareon_RechnungGesendet = sended
			regieAu.Mareon_InvoiceMareon = invoiceMareonId
			regieAu.Mareon_InvoiceAmount = invoiceTotalAmount
			regieAu.Speichern()

			Dim regieTotalAmount As Double
			regieTotalAmount = regieAu.GesamtBetrag
			Dim totalAmountWithoutTax As Double
			totalAmountWithoutTax = invoiceTotalAmount
			' In test mode the stored GesamtBetrag is compared with the portal total unchanged.
			' Otherwise the total comes from the host application's calculation, and the portal
			' amount is reduced to net: 119 with MWST 0.19 gives 100.
			If App.IsTest = False Then
				regieTotalAmount = App.AccessApplication.Run("GesamtSummeEinerRechnungBerechnen", regieAu.Nummer, 1)
				totalAmountWithoutTax = invoiceTotalAmount / (1 + regieAu.MWST) * 1
			End If
			' Only whole-euro parts are compared. 100.00 against 98.50 (100 vs 98) prompts, while
			' 123.40 against 123.99 does not. When confirmed, the balancing amount is portal minus
			' local, here +1.50.
			If Not Fix(regieTotalAmount) = Fix(totalAmountWithoutTax) Then
				If EvrovanMsgBox.Show("Der von Mareon kalkulierte Rechbetrag (" & FormatCurrency(totalAmountWithoutTax, 2) & ")" & _
				" unterscheidet sich von Ihrem Rechnungsbetrag (" & FormatCurrency(regieTotalAmount, 2) & ")!" + vbCrLf + _
				"Möchten Sie eine Ausgleichsposition hinzufügen?", EvrovanMsgBoxStyle.ButtonYesNo, "Position anlegen", "Nicht anlegen", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
					regieAu.AusgleichsPositionAnlegen(totalAmountWithoutTax - regieTotalAmount, True)
				End If
			End If
		End If
		Return sended
	End Function

	''' <summary>
	''' With version 2.4 active, forwarding first sends DONE unless the status is already "Leistung
	''' erbracht" or the company allows invoices without completion. The invoice is forwarded even
	''' when that status send fails.
	''' </summary>
	Public Function RechnungWeiterleiten() As Boolean
		Dim mc As MareonConnect = MareonConnect.Create()

		'Laut Mareon soll der Rechnungversand die Auftragserledigung bewirken
		If MareonConnect.IsVersion24Aktiv Then
			If AuftragsStatus <> AuftragStatusLeistungErbracht AndAlso Not IsRechnungOhneErledigt() Then
				If SendAuftragStatusAnMareon(AuftragSendStatusDONE) Then
					AuftragsStatus = AuftragStatusLeistungErbracht
					AuftragsStatusSpeichern()
					MsgBox("Auftragstatus wurde automatisch auf 'Leistung erbracht' gesetzt.", MsgBoxStyle.Information, "Rechnung weiterleiten")
				End If
			End If
		End If

		RechnungWeiterleiten = mc.RechnungWeiterleiten(Me.UNR, Me.PN, Me.SubUNR, Me.RechNrMareon)
	End Function

	''' <summary>
	''' Portal invoice number used by forwarding, draft deletion, invoice attachments and the
	''' invoice document list. Nothing in this class sets it.
	''' </summary>
	Public Property RechNrMareon As String

	''' <summary>
	''' Delegates to MareonConnect with this order's company keys and RechNrMareon, returning its
	''' result unchanged.
	''' </summary>
	Public Function RechnungsEntwurfLöschen() As Boolean
		Dim mc As MareonConnect = MareonConnect.Create()
		Return mc.RechnungsEntwurfLöschen(Me.UNR, Me.PN, Me.SubUNR, Me.RechNrMareon)
	End Function

	''' <summary>
	''' Lets the user pick files and uploads them one by one while a status window is shown. It
	''' stops at the first failed upload and returns the last result, so an empty selection returns
	''' False.
	''' </summary>
	Public Function AnhangHochladen(ByVal AttTyp As MareonConnect.MareonAttachmentTyp) As Boolean
		Dim mc As MareonConnect = MareonConnect.Create()
		Dim res As Boolean

		'Dateiauswahl für zu sendende Attachments
		Dim strServerPfad As String = VorgabeStr.GetVorgabewert("Mareon_AnhangHochladPfadServer", MareonVorgaben.GetAnhangHochladPfadDefaultValue)
		' The client path comes from the registry and the server path from settings, both with the
		' same default. The details subfolder is placed after VorgangsNr, with Nothing turned into
		' "".
		Dim strClientPfad As String = RegistryStr.GetSetting(RegistrySection.Mareon, "Mareon_AnhangHochladPfadClient", MareonVorgaben.GetAnhangHochladPfadDefaultValue)
		Dim strVorgangDetailsPfad As String = VorgabeStr.GetVorgabewert("Mareon_VorgangDetailsPfad", MareonVorgaben.GetVorgangDetailsPfadDefaultValue)
		Dim msf As Quatero.Mareon.MareonSelectFilesResult = Quatero.Mareon.MareonSelectFiles.GetFiles(strClientPfad, strServerPfad, UtilString.NZ(Me.VorgangsNr) & strVorgangDetailsPfad)
		If msf Is Nothing Then Return False

		'Upload der Attachments
		Dim upload As New Quatero.Mareon.MareonStatus
		upload.lblText.Text = "Dokument wird hochgeladen. Bitte warten..."
		upload.Show()
		For Each strFileName As String In msf.Files
			' Order attachments are keyed by AuftragsNr. Every other attachment type is keyed by
			' RechNrMareon.
			If AttTyp = MareonConnect.MareonAttachmentTyp.AuftragsAttachment Then
				res = mc.SendeAttachment(Me.UNR, Me.PN, Me.SubUNR, AttTyp, Me.AuftragsNr, strFileName, msf.Verzeichnis & strFileName)
				If Not res Then Exit For
			Else
				res = mc.SendeAttachment(Me.UNR, Me.PN, Me.SubUNR, AttTyp, Me.RechNrMareon, strFileName, msf.Verzeichnis & strFileName)
				If Not res Then Exit For
			End If
		Next
		upload.Close()

		Return res
	End Function

	''' <summary>
	''' Reads the cached attachment list for this computer, filtered to this order's documents or
	''' this invoice's documents. NeuLaden first refreshes the cache from the portal with the unused
	''' key blanked.
	''' </summary>
	Public Function GetAttachmentList(ByVal NeuLaden As Boolean, ByVal ResultOption As AttachmentListeResultOption) As Basis.Datenbank.SqlConnectResult
		Dim rnMareon As String = Me.RechNrMareon
		Dim auftrag As String = Me.AuftragsNr
		Dim strAddWhere As String = ""

		' With neither option matched, no extra filter is added, so all cached attachments of this
		' computer are returned.
		If ResultOption = AttachmentListeResultOption.Auftragsdokumente Then
			rnMareon = ""
			strAddWhere &= " AND AuftragsNr='" & SqlText(auftrag) & "'"
		ElseIf ResultOption = AttachmentListeResultOption.Rechnungsdokumente Then
			auftrag = ""
			strAddWhere &= " AND invoiceMareonId='" & SqlText(rnMareon) & "'"
		End If

		If NeuLaden Then
			'Load-Attachment background immediatly andd reload the list
			Dim mc As MareonConnect = MareonConnect.Create()
			mc.LoadAttachmentListe(Me.UNR, Me.PN, Me.SubUNR, rnMareon, auftrag)
		End If

		Return MareonConnect.SqlConnector.GetDataEdit("SELECT ID, invoiceMareonId, AuftragsNr, Auswahl, Name, AttachmentID, AktuelleVersion, " & _
																" Erstellt, LetzteÄnderung, Gelöscht, IsReadOnly" & _
																" FROM Mareon_AttachmentListe " & _
																" WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' " & strAddWhere)
	End Function
	Public Enum AttachmentListeResultOption
		Auftragsdokumente
		Rechnungsdokumente
	End Enum

	''' <summary>
	''' nDateiname is passed by reference straight to MareonConnect.GetAttachment, so any value that
	''' call assigns reaches the caller.
	''' </summary>
	Public Function GetAttachment(ByVal nAttachmentID As Integer, ByVal nZielDirectory As String, ByRef nDateiname As String) As Boolean
		Dim mc As MareonConnect = MareonConnect.Create()
		Return mc.GetAttachment(Me.UNR, Me.PN, Me.SubUNR, nAttachmentID, nZielDirectory, nDateiname)
	End Function

	''' <summary>
	''' Deletes by attachment id under this order's company keys and returns the connector's result.
	''' </summary>
	Public Function AnhangLöschen(ByVal nAttachmentID As Integer) As Boolean
		Dim mc As MareonConnect = MareonConnect.Create()
		Return mc.LoescheAttachment(Me.UNR, Me.PN, Me.SubUNR, nAttachmentID)
	End Function

	''' <summary>
	''' Turns the basket's estg35a enum into the number 0 to 5 stored on the Regieauftrag. Unknown
	''' values become 0, which GetESTG35a turns back into ohne_35a_keine_Kommission, so a round trip
	''' keeps each value.
	''' </summary>
	Private Function GetESTG35aWert(ByVal nESTG35a As estg35aTyp) As Integer
		Select Case nESTG35a
			Case estg35aTyp.ohne_35a_keine_Kommission
				Return 0
			Case estg35aTyp.mit_35a_belegend_richtig
				Return 1
			Case estg35aTyp.mit_35a_nicht_belegend_richtig
				Return 2
			Case estg35aTyp.mit_35a_nicht_belegend_falsch
				Return 3
			Case estg35aTyp.ohne_35a_belegend_richtig
				Return 4
			Case estg35aTyp.ohne_35a_belegend_falsch
				Return 5
			Case Else
				Return 0
		End Select
	End Function

	''' <summary>
	''' Reverse of GetESTG35aWert. Any number outside 0 to 5 falls back to
	''' ohne_35a_keine_Kommission.
	''' </summary>
	Private Function GetESTG35a(ByVal nWert As Integer) As estg35aTyp
		Select Case nWert
			Case 0
				Return estg35aTyp.ohne_35a_keine_Kommission
			Case 1
				Return estg35aTyp.mit_35a_belegend_richtig
			Case 2
				Return estg35aTyp.mit_35a_nicht_belegend_richtig
			Case 3
				Return estg35aTyp.mit_35a_nicht_belegend_falsch
			Case 4
				Return estg35aTyp.ohne_35a_belegend_richtig
			Case 5
				Return estg35aTyp.ohne_35a_belegend_falsch
			Case Else
				Return estg35aTyp.ohne_35a_keine_Kommission
		End Select
	End Function

	''' <summary>
	''' Unlike the later switches, this lookup and GetStornierungsGründe match the company row by
	''' UNR, SubUNR and PN. A missing row yields False or "".
	''' </summary>
	Public Function HatFesteStornierungsGründe() As Boolean
		Return UtilBool.NZ(MareonConnect.SqlConnector.GetOneValue("SELECT FesteStornierungsgruende FROM Mareon_UNternehmensListe " & _
																  " WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' AND " & _
																  "UNR='" & SqlText(UNR) & "' AND SubUNR='" & SqlText(SubUNR) & "' AND PN='" & SqlText(PN) & "' "))
	End Function

	Public Function GetStornierungsGründe() As String
		Return UtilString.NZ(MareonConnect.SqlConnector.GetOneValue("SELECT Stornierungsgruende FROM Mareon_UNternehmensListe " & _
																  " WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' AND " & _
																  "UNR='" & SqlText(UNR) & "' AND SubUNR='" & SqlText(SubUNR) & "' AND PN='" & SqlText(PN) & "' "))
	End Function

	''' <summary>
	''' Per-company switch looked up by RechnerID and SubUNR only. A missing row or a NULL value
	''' counts as False.
	''' </summary>
	Public Function IsZahlungsZielDeaktiviert() As Boolean
		Return UtilBool.NZ(MareonConnect.SqlConnector.DLookUpResultObject("ZahlungsZielDeaktiviert", "Mareon_UnternehmensListe", "RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' AND " & _
												"SubUNR='" & SqlText(SubUNR) & "'"))
	End Function

	''' <summary>
	''' When UNR equals SubUNR, the result is False without querying the company list.
	''' </summary>
	Public Function IsBenutztSubUnternehmens() As Boolean
		If Not UNR = SubUNR Then
			Return UtilBool.NZ(MareonConnect.SqlConnector.DLookUpResultObject("benutztSubUnternehmensNr", "Mareon_UnternehmensListe", "RechnerID='" & _
							MareonConnect.SqlConnector.GetSqlComputerId & "' AND SubUNR='" & SqlText(SubUNR) & "'"))
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Same lookup pattern as IsZahlungsZielDeaktiviert: keyed by SubUNR, with a missing value read
	''' as False.
	''' </summary>
	Public Function IsVorbehaltStatusAktiviert() As Boolean
		Return UtilBool.NZ(MareonConnect.SqlConnector.DLookUpResultObject("VorbehaltStatusAktiviert", "Mareon_UnternehmensListe", "RechnerID='" & _
													 MareonConnect.SqlConnector.GetSqlComputerId & "' AND SubUNR='" & SqlText(SubUNR) & "'"))
	End Function

	''' <summary>
	''' Same lookup pattern, keyed by SubUNR. A missing value counts as False.
	''' </summary>
	Public Function IsAuftragParkenAktiviert() As Boolean
		Return UtilBool.NZ(MareonConnect.SqlConnector.DLookUpResultObject("AuftragParkenAktiviert", "Mareon_UnternehmensListe", "RechnerID='" & _
												MareonConnect.SqlConnector.GetSqlComputerId & "' AND SubUNR='" & SqlText(SubUNR) & "'"))
	End Function

	''' <summary>
	''' RechnungWeiterleiten reads this to skip sending DONE before forwarding an invoice.
	''' </summary>
	Public Function IsRechnungOhneErledigt() As Boolean
		Return UtilBool.NZ(MareonConnect.SqlConnector.DLookUpResultObject("RechnungOhneErledigt", "Mareon_UnternehmensListe", "RechnerID='" & _
													 MareonConnect.SqlConnector.GetSqlComputerId & "' AND SubUNR='" & SqlText(SubUNR) & "'"))
	End Function

	Public Sub RechnungsDatenMareonAnpassen(ByVal nRechGesendet As Boolean, ByVal nRechStatus As String, ByVal nRechERP As String, ByVal nRechNrMareon As String, ByVal nRechBetragMareon As Double)
		' Writes the invoice state directly into the KleinteilKopf row whose Nummer equals
		' VorgangsNr. With no link, no row is expected to match.
		Dim cmd As New Basis.Datenbank.SqlShortUpdate("KleinteilKopf", "Nummer='" & SqlText(VorgangsNr) & "'")
		cmd.AddFeldWithValue("Mareon_RechnungGesendet", nRechGesendet)
		cmd.AddFeldWithValue("Mareon_RechnungStatus", nRechStatus)
		cmd.AddFeldWithValue("Mareon_InvoiceERP", nRechERP)
		cmd.AddFeldWithValue("Mareon_InvoiceMareon", nRechNrMareon)
		cmd.AddFeldWithValue("Mareon_InvoiceAmount", nRechBetragMareon)
		cmd.Execute()
	End Sub

	Public Sub RechnungsDatenMareonZurücksetzen()
		' The reset stores "_" as the status, empty invoice numbers and an amount of 0.
		RechnungsDatenMareonAnpassen(False, "_", "", "", 0)
	End Sub

#Region "Properties"

	Public Property ID() As Integer
		Get
			Return m_ID
		End Get
		Set(value As Integer)
			m_ID = value
		End Set
	End Property

	Public Property UNR() As String
		Get
			Return m_UNR
		End Get
		Set(value As String)
			m_UNR = value
		End Set
	End Property

	Public Property SubUNR() As String
		Get
			Return m_SubUNR
		End Get
		Set(value As String)
			m_SubUNR = value
		End Set
	End Property

	Public Property AuftragsNr() As String
		Get
			Return m_AuftragsNr
		End Get
		Set(value As String)
			m_AuftragsNr = value
		End Set
	End Property

	Public Property AnzeigeAuftragsNr() As String
		Get
			Return m_AnzeigeAuftragsNr
		End Get
		Set(value As String)
			m_AnzeigeAuftragsNr = value
		End Set
	End Property

	Public Property AuftragsStatus() As String
		Get
			Return m_AuftragsStatus
		End Get
		Set(value As String)
			m_AuftragsStatus = value
		End Set
	End Property

	Public Property Telefonisch() As Boolean
		Get
			Return m_Telefonisch
		End Get
		Set(value As Boolean)
			m_Telefonisch = value
		End Set
	End Property

	Public Property ErteiltAm() As Date
		Get
			Return m_ErteiltAm
		End Get
		Set(value As Date)
			m_ErteiltAm = value
		End Set
	End Property

	Public Property LetzteAenderung() As Date
		Get
			Return m_LetzteAenderung
		End Get
		Set(value As Date)
			m_LetzteAenderung = value
		End Set
	End Property

	Public Property Schaetzkosten() As Double
		Get
			Return m_Schaetzkosten
		End Get
		Set(value As Double)
			m_Schaetzkosten = value
		End Set
	End Property

	Public Property AuftragsTyp() As String
		Get
			Return m_AuftragsTyp
		End Get
		Set(value As String)
			m_AuftragsTyp = value
		End Set
	End Property

	Public Property AuftragsInfo() As String
		Get
			Return m_AuftragsInfo
		End Get
		Set(value As String)
			m_AuftragsInfo = value
		End Set
	End Property

	Public Property PN() As String
		Get
			Return m_PN
		End Get
		Set(value As String)
			m_PN = value
		End Set
	End Property

	''' <summary>
	''' Regieauftragsnummer
	''' </summary>
	Public Property VorgangsNr() As String
		Get
			Return m_VorgangsNr
		End Get
		Set(value As String)
			m_VorgangsNr = value
		End Set
	End Property

	''' <summary>
	''' Read by the text, position and portal-field methods. It holds whatever was last assigned,
	''' and nothing reloads it when the order's ID or keys change.
	''' </summary>
	Public Property AuftragDetails() As WarenkorbXML.Warenkorb
		Get
			Return m_AuftragDetails
		End Get
		Set(ByVal value As WarenkorbXML.Warenkorb)
			m_AuftragDetails = value
		End Set
	End Property

#End Region

End Class
