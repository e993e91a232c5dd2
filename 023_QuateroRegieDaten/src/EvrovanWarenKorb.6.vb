' Moves master data between the notebook's local database and the web service through a shared
' Stammdaten object. Addresses and text modules are written to XML, packed into 7z files and sent,
' or they are received, unpacked if needed and written into the local tables. Logo and terms files
' travel unpacked, copied between a configured path and the transfer directory. Each public method
' first sets the file name, label, receive directory, pack type or data type on the shared
' Stammdaten instance and only then calls EmpfangeStammDaten or SendeStammDaten, so these values
' must be set before that call and stay set on the instance for later calls. Each public method
' catches exceptions, shows them in a message box and reports the outcome as a Boolean.
Option Explicit On

Imports Quatero.Basis.Konstante
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo

Partial Public Class EvrovanWarenKorb

	Partial Public Class Stammdaten

		Partial Public Class NotebookAdressen

#Region "Member Variablen"

			''' <summary>
			''' Device number that filters the mobile address view in AdressenDatenSenden; the
			''' constructor starts it at -1.
			''' </summary>
			Private m_Geräte_Nummer As Integer
			''' <summary>
			''' Shared transfer object passed to the constructor; every send or receive here is
			''' driven by the properties written onto it just before the call.
			''' </summary>
			Private m_clsStammdaten As EvrovanWarenKorb.Stammdaten

#End Region

#Region "Member Funktionen"

			''' <summary>
			''' Receives Adressen.xml into the client transfer directory and unpacks it for a 7z
			''' delivery. It then inserts or updates each address in group 1, keyed by its address
			''' number. Returns False if the receive fails, if the file name is empty afterwards or
			''' if Adressen.xml is still missing.
			''' </summary>
			Public Function AdressenDatenEmpfangen() As Boolean
				Dim xmlAdressen As Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe = New Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe
				Dim bolVerlaufsOK As Boolean
				bolVerlaufsOK = True


				Try


					' The directory is both the receive directory and the prefix of every file
					' path here; paths are joined by plain concatenation, so the string must end
					' with a separator.
					Dim tmpServerAuftragDir As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)
					If (Not FileIO.FileSystem.DirectoryExists(tmpServerAuftragDir)) Then
						FileIO.FileSystem.CreateDirectory(tmpServerAuftragDir)
					End If

					'Vom Server wird eine "Adressen.zip" Ziptei zur Verfügung gestellt

					m_clsStammdaten.strStammZipDateiName = ""
					m_clsStammdaten.Bezeichnung = "Adressen"

					m_clsStammdaten.EmpfangsVerzeichnis = tmpServerAuftragDir

					' This value is read back after EmpfangeStammDaten and used as the archive
					' path for unpacking.
					m_clsStammdaten.strStammZipDateiName = "Adressen.xml"

					' Removing a stale Adressen.xml means the later existence check only succeeds
					' for a file delivered or unpacked in this run.
					If (FileIO.FileSystem.FileExists(tmpServerAuftragDir & "Adressen.xml") = True) Then
						FileIO.FileSystem.DeleteFile(tmpServerAuftragDir & "Adressen.xml")
					End If

					'Sollte es schon aktuell Adressen auf dem Server geben wird die ZipDatei
					'auf dem Notebook im Übertragungsverzeichnis bereitgestellt

					If (m_clsStammdaten.EmpfangeStammDaten() = True) Then

						' An empty file name after the receive counts as failure.
						If (UtilString.IsStringLeer(m_clsStammdaten.strStammZipDateiName) = False) Then

							' Only a 7z delivery is unpacked; with any other pack type the XML is
							' read as it lies.
							If (m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.SevenZip OrElse m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.SevenZip) Then
								'Die *.zip Datei wird entpackt
								UtilDienst.DateiEntpacken(tmpServerAuftragDir & m_clsStammdaten.strStammZipDateiName, "")
							End If

							If (FileIO.FileSystem.FileExists(tmpServerAuftragDir & "Adressen.xml") = True) Then

								' With this setting on, all group 1 addresses are removed first,
								' so addresses missing from the delivery disappear. With it off,
								' local addresses stay and are only inserted or updated.
								If (globalVorgaben.WEB_ABA_Note_AdressenLöschen = True) Then

									RegieAuftrag.SqlConnector.RunSql("Delete from Adressen WHERE GRUPPE=" & 1)

								End If

								Dim xmlAdressen2 As Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe = New Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe

								' The loaded list replaces the freshly created one; a Nothing
								' result skips the loop and still reaches the success message with
								' a count of 0.
								xmlAdressen2 = Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe.LoadFromFile(tmpServerAuftragDir & "Adressen.xml")


								'Verarbeitung der Adressen
								Dim intNeuerSatz As Integer = 0
								If (Not xmlAdressen2 Is Nothing) Then
									For Each xmlAdresse As Quatero.WebService.TelbeNia.EvrovanPadXML.AdressTyp In xmlAdressen2.Adresse
										' Counts every address in the file, whether it ends in an
										' insert or an update.
										intNeuerSatz += 1

										' An empty lookup result means the number is not yet in
										' group 1, so the address is inserted; otherwise it is
										' updated. Single quotes are doubled to keep the SQL
										' literal intact, e.g. number 12'A becomes '12''A'.
										If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("Nummer", "Adressen", "Nummer='" & Replace(UtilString.NZ(xmlAdresse.AdressNr), "'", "''") & "' AND Gruppe=" & 1)) = True Then

											'Adresse Anlegen
											Dim sqlShortInsert As SqlShortInsert = New SqlShortInsert("Adressen")
											Call AdressDatenFelderSetzen(sqlShortInsert, xmlAdresse)

										Else

											'Adresse Update
											Dim sqlShortUpdate As SqlShortUpdate = New SqlShortUpdate("Adressen", "Nummer='" & Replace(UtilString.NZ(xmlAdresse.AdressNr), "'", "''") & "' AND Gruppe=" & 1)
											Call AdressDatenFelderSetzen(sqlShortUpdate, xmlAdresse)

										End If

									Next
								End If

								' Shown even when nothing was processed; an empty file yields "0
								' Adressdaten wurden verarbeitet".
								EvrovanMsgBox.Show(intNeuerSatz.ToString & " Adressdaten wurden verarbeitet - Auftragserfassung bitte neu starten", EvrovanMsgBoxStyle.PictureInformation)

								bolVerlaufsOK = True

							Else
								' A missing XML after a successful receive call still counts as
								' failure.
								bolVerlaufsOK = False
							End If

						Else
							bolVerlaufsOK = False
						End If

					Else
						bolVerlaufsOK = False
					End If


				Catch ex As Exception
					' The exception is shown in full and swallowed; the caller only sees False.
					MsgBox(ex.ToString)
					bolVerlaufsOK = False

				End Try

				Return bolVerlaufsOK

			End Function

			''' <summary>
			''' Client-side path of the packed address file built in AdressenDatenSenden.
			''' </summary>
			Private m_strAdessenZipDateiName As String

			''' <summary>
			''' Reads this device's rows from Adressen_Mobile_View and turns those passing
			''' AdressenPlausiChecken into XML addresses. It writes Adressen.xml, packs it to
			''' Adressen.7z in the client transfer directory and hands the server-side path to
			''' SendeStammDaten.
			''' </summary>
			Public Function AdressenDatenSenden() As Boolean

				Dim xmlAdressen As Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe = New Quatero.WebService.TelbeNia.EvrovanPadXML.AdressListe
				Dim bolVerlaufsOK As Boolean
				bolVerlaufsOK = True


				Try

					' Rows are selected by device number; with the constructor's -1 only rows
					' whose PDA_Nummer is -1 match.
					Dim tblAdressen1 As DataTable = RegieAuftrag.SqlConnector.GetData("SELECT * FROM Adressen_Mobile_View WHERE PDA_Nummer=" & m_Geräte_Nummer)

					Dim intNeueSätze As Integer = 0

					For Each rowAdresse As DataRow In tblAdressen1.Rows
						' The counter rises before the plausibility check, so the count passed to
						' SendeStammDaten includes rejected rows. For example, 10 rows with 2
						' rejected pass 10 while the file holds 8 addresses.
						intNeueSätze += 1

						If (AdressenPlausiChecken(rowAdresse) = True) Then

							Dim xmlAdresse As Quatero.WebService.TelbeNia.EvrovanPadXML.AdressTyp = New Quatero.WebService.TelbeNia.EvrovanPadXML.AdressTyp

							xmlAdresse.AdressNr = UtilString.NZ(rowAdresse.Item("Nummer"))
							xmlAdresse.Suchname = UtilString.NZ(rowAdresse.Item("Suchname"))
							xmlAdresse.Anrede = UtilString.NZ(rowAdresse.Item("Anrede"))
							xmlAdresse.Name1 = UtilString.NZ(rowAdresse.Item("Name1"))
							xmlAdresse.Name2 = UtilString.NZ(rowAdresse.Item("Name2"))
							' The zuHänden column is carried in Name3.
							xmlAdresse.Name3 = UtilString.NZ(rowAdresse.Item("zuHänden"))
							xmlAdresse.Strasse = UtilString.NZ(rowAdresse.Item("Straße"))
							xmlAdresse.PLZ = UtilString.NZ(rowAdresse.Item("PLZ"))
							xmlAdresse.Ort = UtilString.NZ(rowAdresse.Item("Ort"))
							xmlAdresse.Land = UtilString.NZ(rowAdresse.Item("Land"))

							xmlAdresse.Telefonnummer = UtilString.NZ(rowAdresse.Item("Telefon"))
							xmlAdresse.Mobil = UtilString.NZ(rowAdresse.Item("Handy"))
							xmlAdresse.Fax = UtilString.NZ(rowAdresse.Item("Fax"))
							xmlAdresse.eMail = UtilString.NZ(rowAdresse.Item("eMail"))

							' Following the XmlSerializer Specified pattern, the traffic light is
							' only written when this flag is True, which happens only for a
							' non-empty numeric column value.
							xmlAdresse.BonitaetsAmpelSpecified = False
							If (UtilInt.NumLeer(UtilInt.NZ(rowAdresse.Item("Ampelfarbe"))) = False) Then
								xmlAdresse.BonitaetsAmpelSpecified = True
								' The stored value is shifted down by one to reach the enum, so a
								' stored 1 becomes enum value 0 and 3 becomes 2.
								xmlAdresse.BonitaetsAmpel = CType(UtilInt.NZ(rowAdresse.Item("Ampelfarbe")) - 1, Quatero.WebService.TelbeNia.EvrovanPadXML.AmpelTyp)
							End If

							xmlAdressen.Adresse.Add(xmlAdresse)

						End If

					Next

					Dim strSerializedXml As String = xmlAdressen.Serialize()


					'Adressen XML auf den Server

					'"Adressen.zip" bereitstellen
					Dim strXMLDateiName As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Adressen.xml"
					m_strAdessenZipDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Adressen.7z"

					' Old XML and archive files are removed first, so neither a previous file nor
					' a previous archive remains when this run's files are written.
					If (FileIO.FileSystem.FileExists(strXMLDateiName) = True) Then
						FileIO.FileSystem.DeleteFile(strXMLDateiName)
					End If

					If (FileIO.FileSystem.FileExists(m_strAdessenZipDateiName) = True) Then
						FileIO.FileSystem.DeleteFile(m_strAdessenZipDateiName)
					End If

					xmlAdressen.SaveToFile(strXMLDateiName)

					UtilDienst.DateiPacken(strXMLDateiName, m_strAdessenZipDateiName)

					' The archive written under the client view of the transfer directory is
					' handed over under its server view.
					m_clsStammdaten.strStammZipDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "Adressen.7z"

					' Sent under the label "Kunden", while receiving uses "Adressen".
					m_clsStammdaten.Bezeichnung = "Kunden"

					' The result of SendeStammDaten is not evaluated; the method reports True once
					' this call returns without an exception.
					m_clsStammdaten.SendeStammDaten(intNeueSätze, "")

					bolVerlaufsOK = True


				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False

				End Try

				Return bolVerlaufsOK

			End Function

#End Region

#Region "Konstruktor"

			''' <summary>
			''' Binds the shared transfer object; the device number stays at -1 unless set
			''' elsewhere.
			''' </summary>
			Public Sub New(ByVal clsStammdaten As Stammdaten)
				m_clsStammdaten = clsStammdaten
				m_Geräte_Nummer = -1 'nicht gesetzt
			End Sub

#End Region

		End Class

		''' <summary>
		''' Transfers the logo, the terms document and the text modules through the same shared
		''' Stammdaten object.
		''' </summary>
		Public Class NotebookWeitereDaten

#Region "Member Variablen"

			Private m_clsStammdaten As EvrovanWarenKorb.Stammdaten

#End Region

#Region "Member Funktionen"

			''' <summary>
			''' Rereads the settings and needs a configured logo path. If none is set, it opens the
			''' settings dialog, rereads the settings and returns False so the user repeats the
			''' transfer. Otherwise it requests Logo.png unpacked and copies it to the configured
			''' path.
			''' </summary>
			Public Function LogoEmpfangen() As Boolean
				Dim bolVerlaufsOK As Boolean
				Try

					globalVorgaben.VorgabenLesen()

					Dim strDatei As String = UtilString.NZ(globalVorgaben.Warenkorb_LogoDatei)
					If (UtilString.IsStringLeer(strDatei) = True) Then
						EvrovanMsgBox.Show("Es wurde noch kein Datenpfad und Dateiname für die Logodatei festgelegt. Bitte die Einstellungen vornehmen und übetragen wiederholen", EvrovanMsgBoxStyle.PictureInformation)
						VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adds, "quatero Webservice", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge)
						globalVorgabenNachlesen()

						bolVerlaufsOK = False
						Exit Function
					End If

					'Das Logo holen

					If (FileIO.FileSystem.DirectoryExists(GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)) = False) Then
						FileIO.FileSystem.CreateDirectory(GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient))
					End If

					' Unlike the address and text receives, the receive directory here is the
					' server view of the transfer directory.
					m_clsStammdaten.EmpfangsVerzeichnis = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer)
					m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.ungepackt
					m_clsStammdaten.StammdatenTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Logo
					m_clsStammdaten.strStammZipDateiName = "Logo.png"
					Dim strQuelle As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "Logo.png"
					Dim strZiel As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Logo.png"
					' Deleting any earlier Logo.png first means the check after the receive only
					' succeeds for a newly delivered file.
					If (FileIO.FileSystem.FileExists(strQuelle) = True) Then
						FileIO.FileSystem.DeleteFile(strQuelle)
					End If
					m_clsStammdaten.EmpfangeStammDaten()

					If (FileIO.FileSystem.FileExists(strQuelle) = True) Then
						' Copying is skipped when the configured path is the transfer file itself,
						' since deleting the target would otherwise delete the source.
						If (strZiel <> strDatei) Then
							' FileSystem.CopyFile does not overwrite by default and throws if the
							' target exists, so the old file is removed first.
							If (FileIO.FileSystem.FileExists(strDatei) = True) Then
								FileIO.FileSystem.DeleteFile(strDatei)
							End If
							FileIO.FileSystem.CopyFile(strZiel, strDatei)
						End If
					End If

					' The result is whether the configured file exists at the end, so an older
					' logo already at that path also yields True.
					bolVerlaufsOK = FileIO.FileSystem.FileExists(strDatei)

				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False
				End Try

				Return bolVerlaufsOK
			End Function

			''' <summary>
			''' Copies the configured logo into the client transfer directory as Logo.png and sends
			''' it unpacked. Returns the result of SendeStammDaten, or False when no logo path is
			''' set. It uses the settings as currently loaded and does not reread them first.
			''' </summary>
			Public Function LogoSenden() As Boolean
				Dim bolVerlaufsOK As Boolean
				bolVerlaufsOK = True
				Try

					Dim strQuelle As String = UtilString.NZ(globalVorgaben.Warenkorb_LogoDatei)
					If (UtilString.IsStringLeer(strQuelle) = False) Then

						Dim strZiel As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Logo.png"

						' Removed first because CopyFile does not overwrite an existing target.
						If FileIO.FileSystem.FileExists(strZiel) = True Then
							FileIO.FileSystem.DeleteFile(strZiel)
						End If

						FileIO.FileSystem.CopyFile(strQuelle, strZiel)

						m_clsStammdaten.strStammZipDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "Logo.png"
						m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.ungepackt
						m_clsStammdaten.StammdatenTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.Logo

						m_clsStammdaten.Bezeichnung = "Logo"

						' Unlike the address and text sends, the send result is returned to the
						' caller.
						bolVerlaufsOK = m_clsStammdaten.SendeStammDaten(0, "")
					Else
						bolVerlaufsOK = False
					End If


				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False
				End Try

				Return bolVerlaufsOK

			End Function

			''' <summary>
			''' Same flow as LogoEmpfangen, using AGB.pdf and the configured terms path.
			''' </summary>
			Public Function AGBEmpfangen() As Boolean
				Dim bolVerlaufsOK As Boolean
				Try

					globalVorgaben.VorgabenLesen()

					Dim strDatei As String = UtilString.NZ(globalVorgaben.Warenkorb_AGBDatei)
					If (UtilString.IsStringLeer(strDatei) = True) Then
						EvrovanMsgBox.Show("Es wurde noch kein Datenpfad und Dateiname für die AGBdatei festgelegt. Bitte die Einstellungen vornehmen und übetragen wiederholen", EvrovanMsgBoxStyle.PictureInformation)
						VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adds, "quatero Webservice", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge)
						globalVorgabenNachlesen()

						bolVerlaufsOK = False
						Exit Function
					End If

					'Die AGB holen

					If (FileIO.FileSystem.DirectoryExists(GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)) = False) Then
						FileIO.FileSystem.CreateDirectory(GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient))
					End If

					m_clsStammdaten.EmpfangsVerzeichnis = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer)
					m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.ungepackt
					m_clsStammdaten.StammdatenTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.AGB
					m_clsStammdaten.strStammZipDateiName = "AGB.pdf"
					Dim strQuelle As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "AGB.pdf"
					Dim strZiel As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "AGB.pdf"
					If (FileIO.FileSystem.FileExists(strQuelle) = True) Then
						FileIO.FileSystem.DeleteFile(strQuelle)
					End If
					m_clsStammdaten.EmpfangeStammDaten()

					If (FileIO.FileSystem.FileExists(strQuelle) = True) Then
						' Skips the copy when the configured path is the transfer file itself;
						' otherwise the existing target is deleted first because CopyFile does not
						' overwrite.
						If (strZiel <> strDatei) Then
							If (FileIO.FileSystem.FileExists(strDatei) = True) Then
								FileIO.FileSystem.DeleteFile(strDatei)
							End If
							FileIO.FileSystem.CopyFile(strZiel, strDatei)
						End If
					End If

					bolVerlaufsOK = FileIO.FileSystem.FileExists(strDatei)

				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False
				End Try

				Return bolVerlaufsOK

			End Function

			''' <summary>
			''' Rereads the settings, copies the configured terms file into the client transfer
			''' directory as AGB.pdf and sends it unpacked. Returns the send result, or False when
			''' no path is configured.
			''' </summary>
			Public Function AGBSenden() As Boolean
				Dim bolVerlaufsOK As Boolean
				bolVerlaufsOK = True
				Try

					globalVorgaben.VorgabenLesen()

					Dim strQuelle As String = UtilString.NZ(globalVorgaben.Warenkorb_AGBDatei)
					If (UtilString.IsStringLeer(strQuelle) = False) Then

						Dim strZiel As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "AGB.pdf"

						If FileIO.FileSystem.FileExists(strZiel) = True Then
							FileIO.FileSystem.DeleteFile(strZiel)
						End If

						FileIO.FileSystem.CopyFile(strQuelle, strZiel)

						m_clsStammdaten.strStammZipDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "AGB.pdf"
						m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.ungepackt
						m_clsStammdaten.StammdatenTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.StammdatenTyp.AGB

						m_clsStammdaten.Bezeichnung = "AGBS"

						bolVerlaufsOK = m_clsStammdaten.SendeStammDaten(0, "")
					Else
						bolVerlaufsOK = False
					End If


				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False
				End Try

				Return bolVerlaufsOK

			End Function

#End Region

#Region "Member Funktionen"

			''' <summary>
			''' The builder is taken as Object and its calls are bound late, so any builder with
			''' AddFeldWithValue and Execute works. A builder lacking these members fails only at
			''' runtime. It writes three columns and executes at once.
			''' </summary>
			Private Sub TextDatenFelderSetzen(ByVal sqlShort As Object, ByVal Baustein As Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinTyp)

				sqlShort.AddFeldWithValue("Kuerzel", UtilString.NZ(Baustein.Kuerzel))
				sqlShort.AddFeldWithValue("Bezeichnung", UtilString.NZ(Baustein.Bezeichnung))
				sqlShort.AddFeldWithValue("Text", UtilString.NZ(Baustein.Text))
				sqlShort.Execute()
			End Sub

			''' <summary>
			''' Receives Textbausteine.xml into the client transfer directory, unpacks it for a 7z
			''' delivery and refills the Textbausteine table from it. It fails under the same three
			''' conditions as the address receive.
			''' </summary>
			Public Function TextDatenEmpfangen() As Boolean
				Dim xmlTexte As Quatero.WebService.TelbeNia.EvrovanPadXML.ArtikelListe = New Quatero.WebService.TelbeNia.EvrovanPadXML.ArtikelListe
				Dim bolVerlaufsOK As Boolean
				bolVerlaufsOK = True


				Try


					Dim tmpServerAuftragDir As String = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)
					If (Not FileIO.FileSystem.DirectoryExists(tmpServerAuftragDir)) Then
						FileIO.FileSystem.CreateDirectory(tmpServerAuftragDir)
					End If

					'Vom Server wird eine "Texte.zip" Ziptei zur Verfügung gestellt

					m_clsStammdaten.Bezeichnung = "Textbausteine"

					m_clsStammdaten.EmpfangsVerzeichnis = tmpServerAuftragDir

					m_clsStammdaten.strStammZipDateiName = "Textbausteine.xml"

					If (FileIO.FileSystem.FileExists(tmpServerAuftragDir & "Textbausteine.xml") = True) Then
						FileIO.FileSystem.DeleteFile(tmpServerAuftragDir & "Textbausteine.xml")
					End If

					'Sollte es schon aktuell Texte auf dem Server geben wird die ZipDatei
					'auf dem Notebook im Übertragungsverzeichnis bereitgestellt

					If (m_clsStammdaten.EmpfangeStammDaten() = True) Then

						If (UtilString.IsStringLeer(m_clsStammdaten.strStammZipDateiName) = False) Then

							If (m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.SevenZip OrElse m_clsStammdaten.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.SevenZip) Then
								'Die *.zip Datei wird entpackt
								UtilDienst.DateiEntpacken(tmpServerAuftragDir & m_clsStammdaten.strStammZipDateiName, "")
							End If

							If (FileIO.FileSystem.FileExists(tmpServerAuftragDir & "Textbausteine.xml") = True) Then

								' The setting-driven delete runs before the file is loaded, so it
								' takes effect even if loading then returns Nothing.
								If (globalVorgaben.WEB_ABA_Note_TexteLöschen = True) Then

									RegieAuftrag.SqlConnector.RunSql("Delete from Textbausteine")

								End If

								Dim xmlTexte2 As Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinListe = New Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinListe

								xmlTexte2 = Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinListe.LoadFromFile(tmpServerAuftragDir & "Textbausteine.xml")


								'Verarbeitung der Texte
								If (Not xmlTexte2 Is Nothing) Then

									' Once the file has loaded, the table is emptied in any case,
									' so the table then holds exactly the modules of the file.
									' Each module becomes a plain insert without any lookup.
									RegieAuftrag.SqlConnector.RunSql("DELETE FROM Textbausteine")

									For Each xmlText As Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinTyp In xmlTexte2.Textbaustein

										Dim sqlShortInsert As SqlShortInsert = New SqlShortInsert("Textbausteine")
										Call TextDatenFelderSetzen(sqlShortInsert, xmlText)

									Next

								End If

								' No message or count is shown here, unlike the address receive.
								bolVerlaufsOK = True

							Else
								bolVerlaufsOK = False
							End If

						Else
							bolVerlaufsOK = False
						End If

					Else
						bolVerlaufsOK = False
					End If


				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False

				End Try

				Return bolVerlaufsOK

			End Function

			''' <summary>
			''' Writes every row of Textbausteine_Mobile_View, with no device filter and no
			''' plausibility check, to Textbausteine.xml. It packs the file to Textbausteine.7z and
			''' passes the server-side path to SendeStammDaten.
			''' </summary>
			Public Function TextbausteineSenden() As Boolean

				Dim xmlTexte As Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinListe = New Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinListe
				Dim bolVerlaufsOK As Boolean
				bolVerlaufsOK = True


				Try
					Dim tmpXmlDateiName As String

					Dim tmpZipDateiName As String
					Dim clsMobileGeräteDaten As MobileGeräteDaten

					clsMobileGeräteDaten = New MobileGeräteDaten

					Dim tblTexte1 As DataTable = RegieAuftrag.SqlConnector.GetData("SELECT * FROM Textbausteine_Mobile_View")

					Dim intNeueSätze As Integer = 0

					For Each rowText As DataRow In tblTexte1.Rows
						' Here the count equals the number of modules written, since every row is
						' taken.
						intNeueSätze += 1

						Dim xmlText As Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinTyp = New Quatero.WebService.TelbeNia.EvrovanPadXML.TextbausteinTyp

						xmlText.Kuerzel = UtilString.NZ(rowText.Item("Kuerzel"))
						xmlText.Bezeichnung = UtilString.NZ(rowText.Item("Bezeichnung"))
						xmlText.Text = UtilString.NZ(rowText.Item("Text"))

						xmlTexte.Textbaustein.Add(xmlText)

					Next

					Dim strSerializedXml As String = xmlTexte.Serialize()


					'Texte XML auf den Server

					'"Texte.zip" bereitstellen
					tmpXmlDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Textbausteine.xml"
					' Old XML and archive files are deleted below so that neither remains from a
					' previous run.
					tmpZipDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "Textbausteine.7z"

					If (FileIO.FileSystem.FileExists(tmpXmlDateiName) = True) Then
						FileIO.FileSystem.DeleteFile(tmpXmlDateiName)
					End If

					If (FileIO.FileSystem.FileExists(tmpZipDateiName) = True) Then
						FileIO.FileSystem.DeleteFile(tmpZipDateiName)
					End If

					xmlTexte.SaveToFile(tmpXmlDateiName)

					UtilDienst.DateiPacken(tmpXmlDateiName, tmpZipDateiName)

					'Die Zipdatei
					m_clsStammdaten.strStammZipDateiName = GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "Textbausteine.7z"
					m_clsStammdaten.Bezeichnung = "Textbausteine"

					' The send result is not evaluated; True follows whenever no exception occurs.
					m_clsStammdaten.SendeStammDaten(intNeueSätze, "")

					bolVerlaufsOK = True


				Catch ex As Exception
					MsgBox(ex.ToString)
					bolVerlaufsOK = False

				End Try

				Return bolVerlaufsOK

			End Function

#End Region

#Region "Konstruktor"

			''' <summary>
			''' Binds the shared transfer object used by every transfer in this class.
			''' </summary>
			Public Sub New(ByVal clsStammdaten As Stammdaten)
				m_clsStammdaten = clsStammdaten
			End Sub

#End Region

		End Class

	End Class

End Class
