' Reads and writes GAEB order files through late-bound components loaded by evrovanProjektauftrag,
' working from the order header held in the outer GAEB object. The outer class holds the file
' location and objKopfDaten. The nested Gaeb_Einlesen and Gaeb_Erzeugen each take that object in
' their constructor and read PfadUndDateiName and objKopfDaten.AktZeile from it. Both refuse to
' work unless AktZeile has a number, so a caller must set objKopfDaten and Dateiname on the GAEB
' instance before calling either method. Failures are reported through message boxes and a False
' result.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.WPF
Imports Quatero.Adressen.Allgemein


Public Class GAEB

	Property Dateiname As String

	Property Pfad As String

	''' <summary>
	''' Builds the path anew on each read. With no Dateiname it shows a message box every time it is
	''' read and returns an empty string. With no Pfad it returns Dateiname alone, so an empty Pfad
	''' with Dateiname "auftrag" gives "auftrag".
	''' </summary>
	ReadOnly Property PfadUndDateiName As String
		Get
			If IsStringLeer(Dateiname) Then
				EvrovanWpfMsgBox.Show(vbNullString, Nothing, "Es wurde kein Dateiname angegeben", "Dateiname fehlt", "OK")
				Return String.Empty
			End If

			If IsStringLeer(Pfad) Then
				Return Dateiname
			End If

			Return MakeDirNameWithBackSlash(Pfad) & Dateiname
		End Get
	End Property

	''' <summary>
	''' BestellKopfdaten
	''' </summary>
	Property objKopfDaten As clsDaten_BestellKopf

	''' <summary>
	''' GAEB Daten einlesen
	''' </summary>
	Public Class Gaeb_Einlesen
		''' <summary>
		''' Set by the constructor; both methods read the file path and header row through it and
		''' stop early if it is Nothing.
		''' </summary>
		Private parent As GAEB

		''' <summary>
		''' AnfrageNr and IN_VorgangNummer_Eingelesen are filled only when a file with version above
		''' 1 and Satzart 94 is read; otherwise they keep 0 and an empty string.
		''' </summary>
		Property AnfrageNr As Integer = 0
		Property IN_VorgangNummer_Eingelesen As String = ""

		''' <summary>
		'''AB GAEB-Datei Einlesen
		''' </summary>
		''' <remarks>Für die BestätigungsFunktion</remarks>
		Public Function GAEB_AuftragsBestätigung_Einlesen() As Boolean

			'Controlcenter: Bestellvorgang noch vorhanden
			If parent Is Nothing OrElse parent.objKopfDaten Is Nothing OrElse parent.objKopfDaten.AktZeile Is Nothing OrElse
			   IsStringLeer(parent.objKopfDaten.AktZeile.Nummer) Then
				EvrovanWpfMsgBox.Show(vbNullString, Nothing, "Es wurde kein Bestellvorgang übergeben", "GAEB Erstellung nicht möglich", "OK")
				Return False
			End If


			' Both are handed to AB_IsGaebDatei. intSatzart is tested against 94 further down, so
			' it stays 0 unless that call sets it, and then any version above 1 ends in False.
			Dim OffSet As Integer = 0
			Dim intSatzart As Integer = 0

			'GAEB Datei vorhanden
			If evrovanProjektauftrag.AB_IsGaebDatei(parent.PfadUndDateiName, OffSet, intSatzart) Then

				'GAEB OCX laden und Datei einlesen
				Dim gaeb As Object = evrovanProjektauftrag.LoadGaebOCX()

				'Datei einlesen in den internen Datenpuffer unter Übernahme der Positionsdaten 
				If Not gaeb.GAEB_Einlesen(parent.PfadUndDateiName, parent.objKopfDaten.AktZeile.Nummer,, App.Globals.ProgrammVersion, ,, "B") Then
					' System hat einen internen Fehler festgestellt --> Error-Messagebox wird bereits im OCX angezeigt.

					gaeb = Nothing
					' After a failed read the method falls through to the end and returns False.
					EvrovanWpfMsgBox.Show(vbNullString, Nothing, "Beim Einlesen der GAEB Datei ist ein Fehler aufgetreten.", "GAEB einlesen fehlgeschlagen", "OK")

				Else
					'GAEB einlesen erfolgreich beendet

					'Versionszählung
					'ab V5.00.33 Rückgabe der erfoderlichen Daten (2z) für Versionszählung
					If Val(gaeb.Version) > 1 Then
						'VERSION 2->Positionsatz überschrieben: Nur Satzart 94 behandeln

						'Notausstieg falls Satzart nicht 94 (36 ist auch AB-Satzart!)
						If intSatzart <> 94 Then
							' For example, Version "2" with Satzart 36 returns False here without
							' storing anything, while Version "1" skips this block and returns
							' True with AnfrageNr still 0.
							Return False
						End If

						' gaeb is declared As Object, so ZielAuftragNr and D94_AnfrageNr are
						' resolved at run time; a missing member raises an exception, which this
						' method does not catch.
						IN_VorgangNummer_Eingelesen = gaeb.ZielAuftragNr
						AnfrageNr = gaeb.D94_AnfrageNr

					End If

					gaeb = Nothing
					Return True

				End If
				gaeb = Nothing

			End If

			' Reached when AB_IsGaebDatei rejects the file or when the read failed.
			Return False

		End Function

		Public Sub New(parent As GAEB)
			Me.parent = parent
		End Sub

	End Class

	''' <summary>
	''' GAEB Datei erzeugen
	''' </summary>
	Public Class Gaeb_Erzeugen
		Private parent As GAEB
		Property AusgabeFormat As String = "00"
		Property LieferantNr As Integer = 0
		Property NummerBeiLieferant As String = ""
		Property DatenSätzeGeschrieben As Integer = 0

		''' <summary>
		''' Loads the component and passes order, supplier, delivery and customer values to it by
		''' name through SetSourceProperty. It then has the component write the file to
		''' PfadUndDateiName.
		''' </summary>
		Public Function GAEB_BestellungErzeugen() As Boolean
			Try
				If parent Is Nothing OrElse parent.objKopfDaten Is Nothing OrElse parent.objKopfDaten.AktZeile Is Nothing OrElse
				   IsStringLeer(parent.objKopfDaten.AktZeile.Nummer) Then
					EvrovanWpfMsgBox.Show(vbNullString, Nothing, "Es wurde kein Bestellvorgang übergeben", "GAEB Erstellung nicht möglich", "OK")
					Return False
				End If

				'GAEB OCX laden 
				Dim gaeb As Object = evrovanProjektauftrag.LoadGaebErzeugenOCX()
				If gaeb Is Nothing Then
					EvrovanWpfMsgBox.Show(vbNullString, Nothing, "Das GAEB OCX konnte nicht geldaden werden", "Fehler - Laden GAEB OCX", "OK")
					Return False
				End If

				' Sicherstellen, dass SetBestellungToGAEB zuerst aufgerufen wird
				gaeb.SetBestellungToGAEB()

				' 20S is a Short literal, so the status is passed as a 16-bit value rather than as
				' an Integer.
				gaeb.SetSourceProperty("AuftragNr") = parent.objKopfDaten.AktZeile.Nummer
				gaeb.SetSourceProperty("AuftragStatus") = 20S
				gaeb.SetSourceProperty("Austauschphase") = 96

				' The supplier, delivery and customer data and the file write all depend on a
				' positive LieferantNr; with 0, nothing past this point is sent or written.
				If LieferantNr > 0 Then
					Dim objLief As New Adressen.Allgemein.Adresse

					objLief.Nummer = LieferantNr
					objLief.Gruppe = AdrGruppe.Lieferant
					' Nachlesen runs only after Exists confirms a supplier under this number and
					' group. The LIEF_ fields are then taken from that address, with NZ turning
					' missing values into empty strings.
					If objLief.Exists Then
						objLief.Nachlesen()

						gaeb.SetSourceProperty("LIEF_ADRGRUPPE") = Str(AdrGruppe.Lieferant)
						gaeb.SetSourceProperty("LIEF_IDNR") = NZ(objLief.Nummer)
						gaeb.SetSourceProperty("LIEF_NAME1") = NZ(objLief.Name1, "")
						gaeb.SetSourceProperty("LIEF_NAME2") = NZ(objLief.Name2, "")
						gaeb.SetSourceProperty("LIEF_STRASSE") = NZ(objLief.Strasse, "")
						gaeb.SetSourceProperty("LIEF_PLZ") = NZ(objLief.PLZ, "")
						gaeb.SetSourceProperty("LIEF_ORT") = NZ(objLief.Ort, "")
						gaeb.SetSourceProperty("LIEF_LANDBEZ") = NZ(objLief.Land, "")
						gaeb.SetSourceProperty("LIEF_ILN") = ""
						gaeb.SetSourceProperty("LIEF_ANSPRPARTNER") = ""
						gaeb.SetSourceProperty("LIEF_TELEFON") = NZ(objLief.Telefon, "")
						gaeb.SetSourceProperty("LIEF_FAX") = NZ(objLief.Fax, "")
						gaeb.SetSourceProperty("LIEF_EMAIL") = NZ(objLief.eMail, "")

					Else
						' For an unknown supplier number every LIEF_ field gets a fixed literal,
						' including NAME3 and NAME4, which the branch above leaves unset.
						gaeb.SetSourceProperty("LIEF_ADRGRUPPE") = Str(AdrGruppe.Lieferant)
						gaeb.SetSourceProperty("LIEF_IDNR") = "12345"
						gaeb.SetSourceProperty("LIEF_NAME1") = "Name 1 des Lieferanten"
						gaeb.SetSourceProperty("LIEF_NAME2") = "Name 2 des Lieferanten"
						gaeb.SetSourceProperty("LIEF_NAME3") = "Name 3 des Lieferanten"
						gaeb.SetSourceProperty("LIEF_NAME4") = "Name 4 des Lieferanten"
						gaeb.SetSourceProperty("LIEF_STRASSE") = "Strasse des Lieferanten"
						gaeb.SetSourceProperty("LIEF_PLZ") = "12345"
						gaeb.SetSourceProperty("LIEF_ORT") = "Ort des Lieferanten"
						gaeb.SetSourceProperty("LIEF_LANDBEZ") = "Landesbezeichnung des Lieferanten"
						gaeb.SetSourceProperty("LIEF_ILN") = "ILN des Lieferanten"
						gaeb.SetSourceProperty("LIEF_ANSPRPARTNER") = "Ansprechpartner des Lieferanten"
						gaeb.SetSourceProperty("LIEF_TELEFON") = "Telefon"
						gaeb.SetSourceProperty("LIEF_FAX") = "Fax des Lieferanten"
						gaeb.SetSourceProperty("LIEF_EMAIL") = "eMail des Lieferanten"
					End If


					' The delivery address always comes from the L_ fields of the current header
					' row and is flagged as differing; ILN, contact, phone, fax and mail are sent
					' empty.
					gaeb.SetSourceProperty("LIEFORT_ABWEICHEND") = "JA"
					gaeb.SetSourceProperty("LIEFORT_ADRGRUPPE") = Str(parent.objKopfDaten.AktZeile.L_Gruppe)
					gaeb.SetSourceProperty("LIEFORT_IDNR") = NZ(parent.objKopfDaten.AktZeile.L_KundenNummer)
					gaeb.SetSourceProperty("LIEFORT_NAME1") = NZ(parent.objKopfDaten.AktZeile.L_Name1, "")
					gaeb.SetSourceProperty("LIEFORT_NAME2") = NZ(parent.objKopfDaten.AktZeile.L_Name2, "")
					gaeb.SetSourceProperty("LIEFORT_STRASSE") = NZ(parent.objKopfDaten.AktZeile.L_Strasse, "")
					gaeb.SetSourceProperty("LIEFORT_PLZ") = NZ(parent.objKopfDaten.AktZeile.L_PLZ, "")
					gaeb.SetSourceProperty("LIEFORT_ORT") = NZ(parent.objKopfDaten.AktZeile.L_Ort, "")
					gaeb.SetSourceProperty("LIEFORT_LANDBEZ") = NZ(parent.objKopfDaten.AktZeile.L_Land, "")
					gaeb.SetSourceProperty("LIEFORT_ILN") = ""
					gaeb.SetSourceProperty("LIEFORT_ANSPRPARTNER") = ""
					gaeb.SetSourceProperty("LIEFORT_TELEFON") = ""
					gaeb.SetSourceProperty("LIEFORT_FAX") = ""
					gaeb.SetSourceProperty("LIEFORT_EMAIL") = ""

					' The customer block describes the ordering firm from Firmendaten and
					' identifies it by the number it has at the supplier.
					gaeb.SetSourceProperty("KUNDE_IDNR") = NZ(NummerBeiLieferant)
					gaeb.SetSourceProperty("KUNDE_ADRGRUPPE") = Str(Adressen.Allgemein.AdrGruppe.Lieferant)  'Unsere Firma
					gaeb.SetSourceProperty("KUNDE_NAME1") = Firmendaten.Bezeichnung_1	' unsere firma
					gaeb.SetSourceProperty("KUNDE_NAME2") = Firmendaten.Bezeichnung_2
					gaeb.SetSourceProperty("KUNDE_NAME3") = ""
					gaeb.SetSourceProperty("KUNDE_STRASSE") = Firmendaten.Straße	' unsere firma
					gaeb.SetSourceProperty("KUNDE_PLZ") = Firmendaten.PLZ ' unsere firma
					gaeb.SetSourceProperty("KUNDE_ORT") = Firmendaten.Ort	' unsere firma
					gaeb.SetSourceProperty("KUNDE_LANDBEZ") = "Landesbezeichnung des Lieferanten"	' unsere firma
					gaeb.SetSourceProperty("KUNDE_ILN") = Firmendaten.ILN	' unsere firma
					gaeb.SetSourceProperty("KUNDE_ANSPRPARTNER") = "Ansprechpartner des Lieferanten"	' unsere firma
					gaeb.SetSourceProperty("KUNDE_TELEFON") = Firmendaten.Telefon	' unsere firma
					gaeb.SetSourceProperty("KUNDE_FAX") = Firmendaten.Fax	' unsere firma
					gaeb.SetSourceProperty("KUNDE_EMAIL") = Firmendaten.eMail	' unsere firma

					' DatenSätzeGeschrieben is passed as a property; VB copies a value back into
					' it after the call only if that parameter is declared ByRef.
					gaeb.GAEB_Erzeugen(parent.PfadUndDateiName, AusgabeFormat, DatenSätzeGeschrieben)

				End If

				Return True

			Catch ex As Exception
				' Any exception, including a late-bound member the component lacks, is shown as
				' full text and turns into False.
				MsgBox(ex.ToString)
				Return False
			End Try

		End Function

		Public Sub New(parent As GAEB)
			Me.parent = parent
		End Sub

	End Class

End Class
