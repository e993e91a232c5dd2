' Shows parked appointments in a grid that either sits docked on a tab page of the main planner
' form or floats as its own window, and lets the user search, create, edit, delete, export and map
' them. Every reload goes through ShowParkplatzTermine, which asks ParkplatzProvider for a view
' filtered by the search text and the "only responsible" checkbox, then rebinds the binding
' source, navigator and grid. Drag and drop links it to the main form: rows leave the grid as
' ParkplatzTermin objects, and tpTermin objects dropped on the grid are moved into the parking
' list, after which both views reload. SetPinState switches between docked and floating, and
' FormClosing turns closing a floating window into docking it back unless the main form is closing
' too. The Init flag holds back checkbox-driven reloads until Load has finished.
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Quatero.Adressen.Allgemein
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Controls
Imports System.Linq
Imports System.Reflection

''' <summary>
''' Formular für die Darstellung des Parkplatzes der in den Terminplaner gezogen werden kann
''' </summary>
''' <remarks></remarks>
Public Class tpParkplatz
	Inherits Quatero.Basis.Forms.EvrovanForm

	''' <summary>
	''' Initialize
	''' </summary>
	''' <remarks></remarks>
	Private Init As Boolean = True

	''' <summary>
	''' Konstruktor
	''' </summary>
	''' <remarks></remarks>
    Public Sub New()
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

	End Sub

	''' <summary>
	''' Konstruktor mit übergabe des Main Forms
	''' </summary>
	''' <param name="MainForm">Hauptformular</param>
	''' <remarks></remarks>
	Public Sub New(ByVal MainForm As tpMain)
		' Runs the designer constructor first so that chkNurZustädige exists before its state is
		' restored below.
		Me.New()

		' The main form is needed for docking, map access, the calendar lookup and reloading the
		' planner view after a drop; the parameterless constructor leaves it unset.
		Me._MainForm = MainForm
		' Setting Checked here raises CheckedChanged, but Init is still True at this point, so no
		' query runs before the form has loaded.
		Me.chkNurZustädige.Checked = RegistryBool.GetSetting(RegistrySection.Terminplaner, "ParkplatzZuständigeAnsicht", False)
	End Sub

	''' <summary>
	''' HauptFormular
	''' </summary>
	''' <remarks></remarks>
	Private WithEvents _MainForm As tpMain

	''' <summary>
	''' Formular wird geladen
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub tpParkplatz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		' A non-null Parent means the form is hosted docked inside the main form's tab page; it
		' then drops its own background so the tab shows through, the same settings SetPinState
		' applies when docking.
		If Me.Parent IsNot Nothing Then
			Me.EvrovanFormAutoBackColorEnabled = False
			Me.BackColor = Color.Transparent
		End If
        ' The map button is only offered when the map feature flag on tpTermin is set; the context
        ' menu checks the same flag for its nearby-appointments entry.
        btnMaps.Visible = tpTermin.GoogleMapsApiAktiv
		' From here on, toggling the checkbox reloads the list.
		Init = False
	End Sub

	''' <summary>
	''' Formular wird geschlossen
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">FormClosingEventArgs</param>
	''' <remarks></remarks>
	Private Sub tpParkplatz_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Speichern der Einstellungen
		RegistryBool.SaveSetting(RegistrySection.Terminplaner, "ParkplatzZuständigeAnsicht", Me.chkNurZustädige.Checked)
		' Grid options are saved on every close, whether the form is docked or floating.
		Me.grdPark.SaveOptions()

		' Floating window: unless the main form is closing as well, the close is cancelled and the
		' window is docked back into its tab, so the user cannot lose the panel by closing it.
		If Me.Parent Is Nothing Then
			' When the main form is closing, the floating state is kept and recorded as
			' ExtraFenster = True.
			If _MainForm.MainFormClosing = False Then
				' Docking needs the main form's tab control and subform holder, so it is skipped
				' once the main form has been disposed.
				If Me._MainForm.IsDisposed = False Then
					e.Cancel = True
					SetPinState()
				End If
				SetFormSaveOptionen(False)
			Else
				SetFormSaveOptionen(True)
			End If
		Else
			' Closing while docked always records the non-floating state.
			SetFormSaveOptionen(False)
		End If

	End Sub

	''' <summary>
	''' Setzt die Speicheroptionen
	''' </summary>
	''' <param name="ExtraFenster">Wird das Formular in einem Zusätzlichen Fester angezeigt.</param>
	''' <remarks></remarks>
	Private Sub SetFormSaveOptionen(ByVal ExtraFenster As Boolean)
		' Floating (True) turns off the base form's automatic saving of window position and size;
		' docked (False) keeps it on. Either way the flag is also written to the registry under
		' ParkplatzExtraFenster.
		If ExtraFenster = True Then
			Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
		Else
			Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
		End If
		RegistryBool.SaveSetting(RegistrySection.Terminplaner, "ParkplatzExtraFenster", ExtraFenster)
	End Sub

	''' <summary>
	''' Suchefeldt nach Tastaturbetätigung
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">KeyEventArgs</param>
	''' <remarks></remarks>
	Private Sub txtParkSuche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParkSuche.KeyDown
		' Enter starts the search; SuppressKeyPress keeps the key from also reaching the text box.
		If e.KeyCode = Keys.Enter Then
			e.SuppressKeyPress = True
			Me.ShowParkplatzTermine()
		End If
	End Sub

	''' <summary>
	''' Click Event des Buttons btnParkSuche
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnParkSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParkSuche.Click
		ShowParkplatzTermine()
	End Sub

	''' <summary>
	''' Click Event des Buttons btnParkplatzTerminAnlegen
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnParkplatzTerminAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParkplatzTerminAnlegen.Click
		Me.ParkplatzTerminAnlegen()
	End Sub

	''' <summary>
	'''  Click Event des Buttons btnParkplatzTerminLöschen
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnParkplatzTerminLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParkplatzTerminLöschen.Click
		Me.ParkplatzTerminLöschen()
	End Sub

	''' <summary>
	''' Click Event des Buttons btnParkplatzRefresh
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnParkplatzRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParkplatzRefresh.Click
		ShowParkplatzTermine()
	End Sub

	''' <summary>
	''' Click Event des Buttons btnPin
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPin.Click
		SetPinState()
	End Sub

	''' <summary>
	''' Click Event des Buttons btnMaps
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnMaps_Click(sender As System.Object, e As System.EventArgs) Handles btnMaps.Click
		' Counts the locations that still need geocoding; the total is passed to
		' CheckMapsRegistrierung before anything is sent to the map provider.
		Dim Displayanzahl% = 0
		frmMapsInfo.ShowInfoFenster()
		' The info window above is shown first, even when the checks below end the method early.
		If Me.grdPark.SelectedRows.Count <= 0 Then
			MsgBox("Kein Datensatz ausgewählt", MsgBoxStyle.Exclamation, "Hinweis")
			Exit Sub
		End If
		If Me._MainForm.MapsAuswahlCheckEinträge() = False Then Exit Sub

		Dim SidebarHtmlVorgabe$ = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsNavigation_Parkplatz()
		Dim InfoHtmlVorgabe$ = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsToolTip_Parkplatz()

		' -1 means no map type has been assigned for parked appointments yet; the id is taken once
		' from the provider and stored on the main form, so later calls reuse it.
		If Me._MainForm.Maps_TypId_Parkplatz = -1 Then
			Me._MainForm.Maps_TypId_Parkplatz = Me._MainForm.MapsProvider.GetNextMapsTypId
		End If

		Dim MapsType As New MapsTyp(Me._MainForm.Maps_TypId_Parkplatz, "Parkplatz")
		MapsType.backcolor = "#1d54a7"
		MapsType.forecolor = "#ffffff"

		' Registers the type only if the provider does not know it yet, so repeated clicks add no
		' duplicates.
		Me._MainForm.MapsProvider.AddMapsTypIfNotExists(MapsType)

		Dim MapsLocations = New MapsLocationCollection

		For Each Zeile As DataGridViewRow In Me.grdPark.SelectedRows
			Dim Adr = New Adresse()
			Adr.Gruppe = AdrGruppe.Kunde
			' Rows with a customer number load the full customer address; rows without one build
			' an address from the free-text customer columns of the grid row.
			Dim AdrNummer As Integer = UtilInt.NZ(Zeile.Cells("KundenNr").Value)
			If AdrNummer > 0 Then
				Adr.Nummer = AdrNummer
				Adr.Nachlesen()
			Else
				Adr.Name1 = UtilString.NZ(Zeile.Cells("KundenName").Value)
				Adr.PLZ = UtilString.NZ(Zeile.Cells("KundenPLZ").Value)
				Adr.Ort = UtilString.NZ(Zeile.Cells("KundenOrt").Value)
				Adr.Strasse = UtilString.NZ(Zeile.Cells("KundenStraße").Value)
			End If
			' Rows with neither a town nor a street are skipped; if every selected row is skipped,
			' the "no appointments with an address" message is shown further down.
			If UtilString.IsStringLeer(Adr.Ort) = False OrElse UtilString.IsStringLeer(Adr.Strasse) = False Then ' Adresse Daten übergeben

				Dim MapsLoc = New MapsLocation
				MapsLoc.Adr = Adr

				''' Fil das de Plazhalter
				Dim Felder = New tpVorgabeGoogleMaps.FelderParkplatz
				Felder.Herkunft = UtilString.NZ(Zeile.Cells("Herkunft").Value)
				Felder.Beschreibung = UtilString.NZ(Zeile.Cells("Beschreibung").Value)
				Dim ttVon = UtilDate.NZ(Zeile.Cells("Beginn").Value)
				' Produces the short date plus a zero-padded hh:mm; for example 09:05 becomes "…
				' 09:05" because Format(9, "00") gives "09".
				Felder.Beginn = ttVon.ToShortDateString() & " " & Format(ttVon.Hour, "00") & ":" & Format(ttVon.Minute, "00")
				Dim ttBis = UtilDate.NZ(Zeile.Cells("Ende").Value)
				Felder.Ende = ttBis.ToShortDateString() & " " & Format(ttBis.Hour, "00") & ":" & Format(ttBis.Minute, "00")
				' For a free-text address Nummer is never set, so the text written here is
				' whatever Nummer holds by default.
				Felder.KundenNr = CStr(Adr.Nummer)
				Felder.KundenName = Adr.Name1
				Felder.KundenName2 = Adr.Name2
				Felder.KundenStraße = Adr.Strasse
				Felder.KundenLand = Adr.Land
				Felder.KundenPLZ = Adr.PLZ
				Felder.KundenOrt = Adr.Ort
				Felder.KundenTelefon = Adr.Telefon
				Felder.KundenMobil = Adr.Handy
				Felder.PersonalArbeitsmittel = UtilString.NZ(Zeile.Cells("PersonalArb").Value)
				Felder.Terminart = UtilString.NZ(Zeile.Cells("Terminart").Value)
				Felder.ProjektNr = UtilString.NZ(Zeile.Cells("ProjektNr").Value)
				Felder.Sachbearbeiter = UtilString.NZ(Zeile.Cells("Sachbearbeiter").Value)

				Felder.Zuständiger = UtilString.NZ(Zeile.Cells("Zuständiger").Value)
				Felder.Gewerk = UtilString.NZ(Zeile.Cells("Gewerk").Value)
				Felder.Status = UtilString.NZ(Zeile.Cells("Status").Value)

				' Turns the fields into a placeholder table; the same replacer then fills both
				' HTML templates loaded at the top of the method.
				Dim DtText = tpVorgabeGoogleMaps.GeneratePlatzhalterDataTableParkplatz(Felder)
				Dim PlatzhalterErsetzer = New Platzhalter(DtText)

				MapsLoc.SetSidebarHtml(PlatzhalterErsetzer.PlatzhalterErsetzen(SidebarHtmlVorgabe))

				MapsLoc.SetInfoHtml(Adr, PlatzhalterErsetzer.PlatzhalterErsetzen(InfoHtmlVorgabe))
				MapsLoc.typid = MapsType.id

				MapsLocations.Add(MapsLoc)
				' Example count: three rows, customer 12 with valid coordinates (0), customer 15
				' without (1) and one free-text address (1), give Displayanzahl = 2.
				If Adr.Nummer > 0 Then
					If Adr.HatGültigeGeokoordinaten() = False Then Displayanzahl += 1
				Else
					Displayanzahl += 1
				End If

			End If

		Next
		' Only when at least one location was built is the registration checked and geocoding
		' done; a failed check ends silently, while a failed geocode shows a message.
		If MapsLocations.Count > 0 Then
			Dim MapsInit = New MapsServiceProvider
			If MapsInit.CheckMapsRegistrierung(Displayanzahl) = False Then
				Exit Sub
			End If
			If Me._MainForm.MapsProvider.SetLocationsAndGeocode(MapsLocations) = True Then
				' The "Parkplatz" label matches the map type name created above.
				Me._MainForm.MapsProvider.ShowLocationsOnMap("Parkplatz")
			Else
				MsgBox("Beim Laden der Geolocations gab es ein Problem!", MsgBoxStyle.Exclamation, "Achtung")
			End If
		Else
			MsgBox("Keine Termine mit einer Adresse in der Auswahl!", MsgBoxStyle.Exclamation, "Hinweis")
		End If
	End Sub


	''' <summary>
	'''  Click Event des Buttons btnParkplatzExcelExport
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub btnParkplatzExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParkplatzExcelExport.Click
		' The export only goes ahead when CheckExcel reports that spreadsheet output is possible;
		' otherwise nothing happens.
		Dim Excel = New ExcelCon

		If Excel.CheckExcel = True Then

			' Passes the data property names of the columns hidden in the grid to the exporter.
			Excel.InvisibleColsColl = Me.grdPark.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)

			Excel.NewWorkbook(Nothing)
			' Relies on the binding source holding a DataTable, which is what ShowParkplatzTermine
			' loads from GetParkplatzView.
			Excel.Export(CType(Me.bsPark.DataSource, DataTable), True)
			Excel.Show()
		End If

	End Sub

	''' <summary>
	''' Checkboxchange für die eigenen Termine
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub chkNurZustädige_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNurZustädige.CheckedChanged
		' Skips the change made by the constructor while restoring the saved checkbox state.
		If Init = False Then
			ShowParkplatzTermine(UtilString.NZ(Me.txtParkSuche.Text))
		End If
	End Sub

	''' <summary>
	''' Doppelclick Event des Grids
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">DataGridViewCellEventArgs</param>
	''' <remarks></remarks>
	Private Sub grdPark_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPark.CellDoubleClick
		' A negative RowIndex is the header row.
		If e.RowIndex < 0 Then Exit Sub
		Me.ParkplatzTerminBearbeiten()
	End Sub

	''' <summary>
	''' MouseDown Event des Grids
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">DataGridViewCellMouseEventArgs</param>
	''' <remarks></remarks>
	Private Sub grdPark_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdPark.CellMouseDown
		' Left-button presses start a drag of the selected appointment; right-button presses open
		' the context menu for the clicked row.
		If e.RowIndex >= 0 Then
			If e.Button = System.Windows.Forms.MouseButtons.Left Then
				'''  linke mausTaste wurde gedrückt
				If e.Clicks <> 2 Then
					If Me.grdPark.SelectedRows.Count > 0 Then
						' Uses the first selected row; an ID of zero or less means no usable
						' record is selected.
						Dim TerminId% = UtilInt.NZ(Me.grdPark.SelectedRows(0).Cells("ID").Value)
						If TerminId <= 0 Then
							MsgBox("Kein Datensatz ausgewählt!", MsgBoxStyle.Exclamation, "Hinweis")
							Exit Sub
						End If
						' Drag
						Dim Termin = New ParkplatzTermin(TerminId)
						' "A" marks an appointment from order entry; every other value counts as a
						' planner appointment. The origin is set before Nachlesen reads the
						' record.
						If UtilString.NZ(Me.grdPark.SelectedRows(0).Cells("Herkunft").Value) = "A" Then
							Termin.Herkunft = ParkplatzTermin.HerkunftArt.Auftragsannahme
						Else
							Termin.Herkunft = ParkplatzTermin.HerkunftArt.Terminplaner
						End If

						Termin.Nachlesen()
						' Drag
						Me.grdPark.DoDragDrop(Termin, DragDropEffects.Move)

					End If
				End If
			ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
				' Die Rechte Maustaste wurde gedrückt
				Me.bsPark.Position = e.RowIndex
				'''' Neue PopUp Objekt
				Dim PopUpMenu As New PopUp(Me)
				PopUpMenu.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click)
				PopUpMenu.AddItem("Bearbeiten", AddressOf popUp_Bearbeiten_Click)
				PopUpMenu.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click)

				' Address, map and route entries only make sense for a linked customer; for
				' free-text addresses only the nearby search is offered, and only when the map
				' feature is active.
				Dim KundenNr% = UtilControlsCore.GetPropertyInt(Me.bsPark, "KundenNr")
				If KundenNr > 0 Then
					PopUpMenu.AddItemSeperator()
					PopUpMenu.AddItem("Adresse " & KundenNr & " anzeigen", "Adressen", AddressOf popUp_Adresse_anzeigen_Click)
					PopUpMenu.AddItem("Karte anzeigen", AddressOf popUp_AdresseMAPS_anzeigen_Click)
					PopUpMenu.AddItem("Route anzeigen", AddressOf popUp_AdresseRoute_anzeigen_Click)
                    If tpTermin.GoogleMapsApiAktiv Then
                        PopUpMenu.AddItem("Termine in der Nähe finden...", "GPS", AddressOf popUp_TermineInDerNähe_Click)
                    End If
                Else
                    If tpTermin.GoogleMapsApiAktiv Then
                        PopUpMenu.AddItemSeperator()
                        PopUpMenu.AddItem("Termine in der Nähe finden...", "GPS", AddressOf popUp_TermineInDerNähe_Click)
                    End If
                End If
                PopUpMenu.AddItemSeperator()
				PopUpMenu.AddItem("Alle auswählen", "", AddressOf popUp_AlleAuswählen_Click)

				PopUpMenu.Show()
			End If
		End If
	End Sub

	''' <summary>
	''' DragOver Event
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">DragEventArgs</param>
	''' <remarks></remarks>
	Private Sub grdPark_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdPark.DragOver
		' Allows Move for every drag over the grid; DragDrop then decides whether the data can be
		' used.
		e.Effect = DragDropEffects.Move
	End Sub

	''' <summary>
	''' DragDrop Event
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">DragEventArgs</param>
	''' <remarks></remarks>
	Private Sub grdPark_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdPark.DragDrop
		If e.Data Is Nothing Then Exit Sub
		' Only planner appointments (tpTermin) are taken in; a successful move reloads this list
		' and the main view so the appointment leaves the calendar and shows up here.
		If e.Data.GetDataPresent(GetType(tpTermin)) = True Then
			' Termin in den Parkplatz verschieben
			Dim Termin = CType(e.Data.GetData(GetType(tpTermin)), tpTermin)
			If Termin IsNot Nothing Then
				If ParkplatzProvider.TerminInParkplatzVerschieben(Termin) = True Then
					Me.ShowParkplatzTermine()
					Me._MainForm.LadeAnsicht(False, False)
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Markiert die Termine aus der Auftragsannahme (Farbig)
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">DataGridViewCellPaintingEventArgs</param>
	''' <remarks></remarks>
	Private Sub grdPark_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdPark.CellPainting
		If e.RowIndex < 0 Then Exit Sub
		' Runs for every painted cell, so all cells of a row from order entry ("A") get the
		' highlight colours; RGB yields a Win32 colour value, which FromWin32 turns back into a
		' Color.
		If UtilString.NZ(grdPark.Item("Herkunft", e.RowIndex).Value) = "A" Then
			e.CellStyle.BackColor = ColorTranslator.FromWin32(RGB(255, 226, 128))
			e.CellStyle.SelectionBackColor = ColorTranslator.FromWin32(RGB(251, 130, 47))
			e.CellStyle.SelectionForeColor = Color.White
		End If
	End Sub

	''' <summary>
	''' Suche nach dem Parkplatz und den Anzeigen der Ergebnisse
	''' </summary>
	''' <remarks></remarks>
	Public Sub ShowParkplatzTermine()
		' Public entry point that always filters by the current search text.
		Me.ShowParkplatzTermine(UtilString.NZ(Me.txtParkSuche.Text))
	End Sub

	''' <summary>
	''' Suchen nach dem Parkplatz und den Anzeigen der Ergebnisse
	''' </summary>
	''' <param name="Filter">Suchtext des Benutzers</param>
	''' <remarks></remarks>
	Private Sub ShowParkplatzTermine(ByVal Filter As String)
		Me.Cursor = Cursors.WaitCursor
		' The provider does the filtering by search text and by the "only responsible" option; the
		' grid just shows the result.
		Me.bsPark.DataSource = ParkplatzProvider.GetParkplatzView(Filter, Me.chkNurZustädige.Checked)

		Me.bNavPark.BindingSource = bsPark
		' Tall rows together with word wrap on Beschreibung and Kunde below let long texts take
		' several lines.
		Me.grdPark.RowTemplate.Height = 54
		Me.grdPark.EvrovanDGVColsNotInvisible = {"ID", "RessourceID", "ProjektID"}
		' Clearing the DataSource before reassigning it makes the grid rebuild its columns from
		' the new view, so the column settings below are applied fresh on each reload.
		Me.grdPark.DataSource = Nothing
		Me.grdPark.DataSource = Me.bsPark

		' ID, RessourceID and ProjektID stay in the data for lookups, drag and delete, but are not
		' shown; the same three names are passed to EvrovanDGVColsNotInvisible above.
		Me.grdPark.Columns("ID").Visible = False
		Me.grdPark.Columns("RessourceID").Visible = False
		Me.grdPark.Columns("ProjektID").Visible = False
		Me.grdPark.Columns("Herkunft").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		Me.grdPark.Columns("Herkunft").HeaderText = ""
		Me.grdPark.Columns("Beschreibung").DefaultCellStyle.WrapMode = DataGridViewTriState.True
		Me.grdPark.Columns("Kunde").DefaultCellStyle.WrapMode = DataGridViewTriState.True

		' Every reload sorts by ascending ID, replacing any sort order the user had picked.
		Me.grdPark.Sort(Me.grdPark.Columns("ID"), System.ComponentModel.ListSortDirection.Ascending)

		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Anlegen eines Parkplatztermines
	''' </summary>
	''' <remarks></remarks>
	Private Sub ParkplatzTerminAnlegen()
		Dim Details = New tpParkDetails
		If Details.ShowDialog() = Windows.Forms.DialogResult.OK Then
			' Clears the search so the new appointment is not hidden by an old filter.
			Me.txtParkSuche.Text = ""
			Me.ShowParkplatzTermine()
		End If
	End Sub

	''' <summary>
	''' Bearbeiten eines Parkplatztermines
	''' </summary>
	''' <remarks></remarks>
	Private Sub ParkplatzTerminBearbeiten()
		' Reads the ID of the current binding-source row; zero or less means nothing is selected.
		Dim TerminId% = UtilControlsCore.GetPropertyInt(Me.bsPark, "ID")
		If TerminId <= 0 Then
			MsgBox("Kein Datensatz ausgewählt!", MsgBoxStyle.Exclamation, "Hinweis")
			Exit Sub
		End If

		' Appointments from order entry are opened through the host application routine
		' OpenAuftragsannahmeByID and skipped in test mode; the list is not reloaded afterwards.
		If UtilControlsCore.GetProperty(Me.bsPark, "Herkunft") = "A" Then
			If App.CheckIsTest = False Then
				' Aufruf der Access Funktion
				' ###AccessAufruf
				App.AccessApplication.Run("OpenAuftragsannahmeByID", TerminId, _
					Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, _
					Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, _
					Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
			End If
		Else

			' Planner appointments are loaded and edited in tpParkDetails; the list reloads only
			' when the dialog returns OK.
			Dim Termin = New ParkplatzTermin(TerminId)
			Termin.Nachlesen()
			Dim Details = New tpParkDetails(Termin)
			If Details.ShowDialog() = Windows.Forms.DialogResult.OK Then
				Me.ShowParkplatzTermine()
			End If
		End If

	End Sub

	''' <summary>
	''' Löschen eines Parkplatztermines
	''' </summary>
	''' <remarks></remarks>
	Private Sub ParkplatzTerminLöschen()
		' Same selection check as in ParkplatzTerminBearbeiten.
		Dim TerminId% = UtilControlsCore.GetPropertyInt(Me.bsPark, "ID")
		If TerminId <= 0 Then
			MsgBox("Kein Datensatz ausgewählt!", MsgBoxStyle.Exclamation, "Hinweis")
			Exit Sub
		End If

		' Deletes only after an explicit Yes in the custom confirmation dialog.
		If EvrovanMsgBox.Show("Aktuellen Termin wirklich löschen?", EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.ButtonYesNoCustum, "Löschen", "Nicht löschen", "TerminPark", "Löschen", "Frage") = EvrovanMsgBoxResult.EvrovanYes Then
			Dim Termin = New ParkplatzTermin(TerminId)
			' The origin is set on the object before Löschen, using the same "A" rule as for
			' dragging.
			If UtilControlsCore.GetProperty(Me.bsPark, "Herkunft") = "A" Then
				Termin.Herkunft = ParkplatzTermin.HerkunftArt.Auftragsannahme
			Else
				Termin.Herkunft = ParkplatzTermin.HerkunftArt.Terminplaner
			End If

			' The list reloads at once so the deleted row disappears.
			Termin.Löschen()
			Me.ShowParkplatzTermine()
		End If
	End Sub

	''' <summary>
	''' Verschieben des Formulars
	''' </summary>
	''' <remarks></remarks>
	Private Sub SetPinState()
		' No parent means floating: the window and grid settings are saved, the tab page is put
		' back and the form is placed into the subform holder. Otherwise it is taken out of the
		' tab and shown as a window of its own.
		If Me.Parent Is Nothing Then
			' in das Tab andocken
			UtilForm.SaveWindow(Me, Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveNone)
			' Speichern vor dem Verschieben
			Me.grdPark.SaveOptions()

			' The tab page has to be back in the tab control before it can be selected at the end
			' of this branch.
			Me._MainForm.TabCtlMain.TabPages.Add(Me._MainForm.TabPageParkplatz)

			Me.EvrovanFormAutoBackColorEnabled = False
			Me.BackColor = Color.Transparent

			Me._MainForm.SubFormHolderPark.SubForm = Me
			Me._MainForm.TabCtlMain.SelectedTab = Me._MainForm.TabPageParkplatz
		Else
			' Detaches the form from the holder without closing it, so the same instance can be
			' shown again as a window.
			Me._MainForm.SubFormHolderPark.SubFormOhneClose = Nothing
			Me.Visible = False
			' The parent is cleared before TopLevel is set, since a top-level form cannot have a
			' parent.
			Me.Parent = Nothing
			Me.TopLevel = True
			Me.Dock = DockStyle.None
			Me.FormBorderStyle = FormBorderStyle.Sizable
			' Places the window just under the main form's menu and tab strip, for example main
			' form at (100, 50), menu height 24, tab top 30 gives (110, 129). RestoreWindow below
			' then applies any saved window placement.
			Me.Location = New Point(Me._MainForm.Left + 10, Me._MainForm.Top + Me._MainForm.Menue.Height + Me._MainForm.TabCtlMain.Top + 25)
			Me.EvrovanFormAutoBackColorEnabled = True
			Me.SetFormDesign()
			UtilForm.RestoreWindow(Me, False)
			Me.Show()
			' Removing the tab page happens last, after the form has left it and been shown on its
			' own.
			Me._MainForm.TabCtlMain.TabPages.Remove(Me._MainForm.TabPageParkplatz)
		End If

	End Sub


	''' <summary>
	''' Resize Event (Alle anderen Windows Minimieren)
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Private Sub _MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles _MainForm.Resize
		' This applies only while the panel floats. It copies minimize and restore from the main
		' form. EvrovanFormLastWindowState makes it react only to state changes, not to plain
		' resizing. A maximized main form sets this panel to Normal.
		If Me.Parent Is Nothing Then
			' EvrovanFormLastWindowState is a shared value on the main form; updating it below
			' keeps the next plain resize from repeating the same state change.
			If Me._MainForm.EvrovanFormLastWindowState <> Me._MainForm.WindowState Then
				If Me._MainForm.WindowState = FormWindowState.Minimized Then
					Me.WindowState = FormWindowState.Minimized
				Else
					Me.WindowState = FormWindowState.Normal
				End If
				Me._MainForm.EvrovanFormLastWindowState = Me._MainForm.WindowState
			End If
		End If

	End Sub

#Region "PopUp Menü Click Events"

	''' <summary>
	''' Anlegen Click PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_Anlegen_Click(sender As Object, e As EventArgs)
		' The popup entries call the same methods as the toolbar buttons, reading from the row
		' that the right click made current.
		Me.ParkplatzTerminAnlegen()
	End Sub

	''' <summary>
	''' Bearbeiten Click PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_Bearbeiten_Click(sender As Object, e As EventArgs)
		Me.ParkplatzTerminBearbeiten()
	End Sub

	''' <summary>
	''' Loeschen Click PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_Löschen_Click(sender As Object, e As EventArgs)
		Me.ParkplatzTerminLöschen()
	End Sub

	''' <summary>
	''' AdresseAnzeigen PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_Adresse_anzeigen_Click(sender As Object, e As EventArgs)
		' Shows the customer address through the main form's calendar; if there is no calendar,
		' nothing happens.
		Dim KundenNr% = UtilControlsCore.GetPropertyInt(Me.bsPark, "KundenNr")
		If KundenNr > 0 Then
			Try
				Me.Cursor = Cursors.WaitCursor
				Dim Kalender = _MainForm.GetKalender()
				If Kalender IsNot Nothing Then
					Kalender.AdresseAnzeigen(KundenNr)
				End If
			Catch ex As Exception
				' Any error is passed on to the caller; Finally still resets the wait cursor
				' first.
				Throw ex
			Finally
				Me.Cursor = Cursors.Default
			End Try

		End If
	End Sub

	''' <summary>
	''' MapsAnzeigen PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_AdresseMAPS_anzeigen_Click(sender As Object, e As EventArgs)
		' Loads the full customer record before showing it on a map; rows without a customer
		' number do nothing.
		Dim KundenNr% = UtilControlsCore.GetPropertyInt(Me.bsPark, "KundenNr")
		If KundenNr > 0 Then
			Dim Adr = New Adresse(KundenNr, AdrGruppe.Kunde)
			Adr.Nachlesen()
			Adr.KarteAnzeigen()
		End If
	End Sub

	''' <summary>
	''' RouteAnzeigen PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_AdresseRoute_anzeigen_Click(sender As Object, e As EventArgs)
		' Same as the map entry, but shows the route to the customer address.
		Dim KundenNr% = UtilControlsCore.GetPropertyInt(Me.bsPark, "KundenNr")
		If KundenNr > 0 Then
			Dim Adr = New Adresse(KundenNr, AdrGruppe.Kunde)
			Adr.Nachlesen()
			Adr.RouteAnzeigen()
		End If
	End Sub

    ''' <summary>
    ''' In der näheTermineAnzeigen PopUp Menü
    ''' </summary>
    ''' <param name="sender">Auslöser</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks></remarks>
    Protected Sub popUp_TermineInDerNähe_Click(sender As Object, e As EventArgs)
        ' Adressobjekt vorbereiten
        Dim Adr = New Adresse
        ' Builds the address the same way as btnMaps_Click, but from the current binding-source
        ' row instead of the grid's selected rows.
        Adr.Gruppe = AdrGruppe.Kunde
        Adr.Nummer = UtilControlsCore.GetPropertyInt(Me.bsPark, "KundenNr")
        If Adr.Nummer > 0 Then
            Adr.Nachlesen()
        Else
            Adr.Name1 = UtilControlsCore.GetProperty(Me.bsPark, "KundenName")
            Adr.Strasse = UtilControlsCore.GetProperty(Me.bsPark, "KundenStraße")
            Adr.PLZ = UtilControlsCore.GetProperty(Me.bsPark, "KundenPLZ")
            Adr.Ort = UtilControlsCore.GetProperty(Me.bsPark, "KundenOrt")

        End If

        ' Needs at least a town or a street; otherwise the user gets a message and no search runs.
        If UtilString.IsStringLeer(Adr.Ort) = False OrElse UtilString.IsStringLeer(Adr.Strasse) = False Then ' Adresse Daten übergeben
            ' Felder-Objekt ausfüllen
            Dim Felder = New tpVorgabeGoogleMaps.FelderParkplatz
            Felder.Herkunft = UtilControlsCore.GetProperty(Me.bsPark, "Herkunft")
            Felder.Beschreibung = UtilControlsCore.GetProperty(Me.bsPark, "Beschreibung")
            Dim ttVon = UtilDate.NZ(UtilControlsCore.GetPropertyObject(Me.bsPark, "Beginn"))
            ' Same date and zero-padded hh:mm format as in the map export.
            Felder.Beginn = ttVon.ToShortDateString() & " " & Format(ttVon.Hour, "00") & ":" & Format(ttVon.Minute, "00")
            Dim ttBis = UtilDate.NZ(UtilControlsCore.GetPropertyObject(Me.bsPark, "Ende"))
            Felder.Ende = ttBis.ToShortDateString() & " " & Format(ttBis.Hour, "00") & ":" & Format(ttBis.Minute, "00")
            Felder.KundenNr = CStr(Adr.Nummer)
            Felder.KundenName = Adr.Name1
            Felder.KundenName2 = Adr.Name2
            Felder.KundenStraße = Adr.Strasse
            Felder.KundenLand = Adr.Land
            Felder.KundenPLZ = Adr.PLZ
            Felder.KundenOrt = Adr.Ort
            Felder.KundenTelefon = Adr.Telefon
            Felder.KundenMobil = Adr.Handy
            Felder.PersonalArbeitsmittel = UtilControlsCore.GetProperty(Me.bsPark, "PersonalArb")
            Felder.Terminart = UtilControlsCore.GetProperty(Me.bsPark, "Terminart")
            Felder.ProjektNr = UtilControlsCore.GetProperty(Me.bsPark, "ProjektNr")
            Felder.Sachbearbeiter = UtilControlsCore.GetProperty(Me.bsPark, "Sachbearbeiter")

            Felder.Zuständiger = UtilControlsCore.GetProperty(Me.bsPark, "Zuständiger")
            Felder.Gewerk = UtilControlsCore.GetProperty(Me.bsPark, "Gewerk")
            Felder.Status = UtilControlsCore.GetProperty(Me.bsPark, "Status")

            ' The provider runs the search and shows the results for this address and field set.
            ParkplatzProvider.TermineInDerNäheAnzeigen(Adr, Felder)
        Else
            MsgBox("Kein gültiger Ort oder Straße hinterlegt!", MsgBoxStyle.Exclamation, "Hinweis")
        End If

    End Sub

#End Region

#Region "PopUp Menü AlleAuswählen"

	''' <summary>
	''' Alle auswählen Click PopUp Menü
	''' </summary>
	''' <param name="sender">Auslöser</param>
	''' <param name="e">EventArgs</param>
	''' <remarks></remarks>
	Protected Sub popUp_AlleAuswählen_Click(sender As Object, e As EventArgs)
		' Selects every grid row, for example to send them all to the map in one go.
		Me.grdPark.SelectAll()
	End Sub

#End Region
End Class
