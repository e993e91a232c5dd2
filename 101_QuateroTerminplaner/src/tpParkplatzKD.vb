' Lists customer-service maintenance due dates for a chosen period. The panel can sit docked in a
' tab page of the main form or float as its own window. Each period button calls
' ShowKundendienstTermine, which builds a date-range filter, has KDStapelProvider produce the list
' and binds it through bsKD to grdKD. The chosen period is kept in _CurrentZeitraum, so the
' parameterless overload (refresh button, outside callers) reloads the same period. Rows can be
' dragged out as ParkplatzKDTermin objects, exported to Excel, shown on a map, or handled through
' a right-click menu whose handlers read the current bsKD row. SetPinState switches between docked
' and floating, and FormClosing and the main form's Resize tie the floating window to the main
' form's lifetime and minimized state.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Adressen.Allgemein

Public Class tpParkplatzKD

    'Private Variablen, Konstanten ************************************************************************************************
    Private Enum ZeitraumOption
        Offene
        AktuellerMonat
        NächsterMonat
        ÜbernächsterMonat
    End Enum

    Private Init As Boolean = True
    ''' <summary>
    ''' Declared WithEvents so _MainForm_Resize receives the main form's Resize events; it also
    ''' supplies the tab page, sub form holder and maps provider. It is set only by the second
    ''' constructor, and the handlers below dereference it without a check, so that constructor is
    ''' needed whenever they can run.
    ''' </summary>
    Private WithEvents _MainForm As tpMain
    ''' <summary>
    ''' Starts at Offene, so a refresh before any period button is pressed loads the open due dates.
    ''' </summary>
    Private _CurrentZeitraum As ZeitraumOption = ZeitraumOption.Offene
    ''' <summary>
    ''' The customer-service display window last opened by AusstattungAnzeigen; it is reused while
    ''' still visible instead of opening another one.
    ''' </summary>
    Private _CurrentAnzeigeKDForm As IKDMainFormBase


    'Form Events ******************************************************************************************************************
    Public Sub New()

        'InitializeComponent wird vom Windows Form-Designer benötigt.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chains to New() first so the designer components exist before the main form reference is
    ''' stored.
    ''' </summary>
    Public Sub New(MainForm As tpMain)

        Me.New()
        _MainForm = MainForm

    End Sub

#Region "FormControls"

    Private Sub tpParkplatzKD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A set Parent means the panel is docked in the main form; it then turns off automatic
        ' back color and goes transparent so the tab page shows through.
        If Parent IsNot Nothing Then
            EvrovanFormAutoBackColorEnabled = False
            BackColor = Color.Transparent
        End If

        ' The maps button is offered only when the Maps API flag is set; the same flag gates the
        ' "Termine in der Nähe" menu entry.
        btnMaps.Visible = tpTermin.GoogleMapsApiAktiv

        ' Month labels are computed once here; nothing in this class recomputes them later.
        SetButtonsText()

        Init = False

    End Sub

    ''' <summary>
    ''' A missing Parent means the panel floats. If the main form is neither closing nor disposed,
    ''' the close is cancelled and the panel is docked back into its tab. Window geometry is saved
    ''' only when the main form itself closes while the panel floats.
    ''' </summary>
    Private Sub tpParkplatzKD_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Parent Is Nothing Then
            If Not _MainForm.MainFormClosing Then
                If Not _MainForm.IsDisposed Then
                    e.Cancel = True
                    SetPinState()
                End If
                ' Reached both after docking back and when the main form is already disposed;
                ' either way the floating state is recorded as False.
                SetFormSaveOptionen(False)
            Else
                SetFormSaveOptionen(True)
            End If
        Else
            SetFormSaveOptionen(False)
        End If

    End Sub

    ''' <summary>
    ''' Switches the form base between saving position and size and saving nothing, and stores the
    ''' floating flag under "ParkplatzKDExtraFenster" in the tpMainSetting registry section.
    ''' </summary>
    Private Sub SetFormSaveOptionen(ExtraFenster As Boolean) 

        If ExtraFenster Then
            EvrovanFormWindowSaveOption = Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Else
            EvrovanFormWindowSaveOption = Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        End If

        RegistryBool.SaveSetting(RegistrySection.tpMainSetting, "ParkplatzKDExtraFenster", ExtraFenster)

    End Sub

    ''' <summary>
    ''' Reloads with the remembered period, not a fixed one.
    ''' </summary>
    Private Sub btnParkplatzRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParkplatzRefresh.Click

        ShowKundendienstTermine()

    End Sub

    Private Sub btnPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPin.Click

        SetPinState()

    End Sub

#End Region 

#Region "Zeitraumbuttons"

    ''' <summary>
    ''' Each period button stores its period as the new current one and reloads the list.
    ''' </summary>
    Private Sub btnOffene_Click(sender As System.Object, e As System.EventArgs) Handles btnOffene.Click

        ShowKundendienstTermine(ZeitraumOption.Offene)

    End Sub

    Private Sub btnMonatAktuell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonatAktuell.Click

        ShowKundendienstTermine(ZeitraumOption.AktuellerMonat)

    End Sub

    Private Sub btnMonatNächster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonatNächster.Click

        ShowKundendienstTermine(ZeitraumOption.NächsterMonat)

    End Sub

    Private Sub btnMonatÜbernächster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonatÜbernächster.Click

        ShowKundendienstTermine(ZeitraumOption.ÜbernächsterMonat)

    End Sub
#End Region

#Region "GRID"

    ''' <summary>
    ''' Sends every selected row that has a positive customer number to the main form's maps
    ''' provider as one location, under a shared "Fälligkeiten" map type.
    ''' </summary>
    Private Sub btnMaps_Click(sender As Object, e As System.EventArgs) Handles btnMaps.Click

        ' The info window is shown before any check, so it appears even when nothing is selected.
        frmMapsInfo.ShowInfoFenster()

        If Not grdKD.SelectedRows.Count > 0 Then
            MsgBox("Kein Datensatz ausgewählt",vbExclamation + vbOKOnly,"Hinweis")
            Exit Sub
        End If

        ' A False result from the main form's check aborts the map display.
        If not _MainForm.MapsAuswahlCheckEinträge()
            Exit Sub
        End If

        Dim AnzahlPositionenOhneGeoKoordinaten As Integer
        Dim BubbleCreator as String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsNavigation_Fälligkeiten()
        Dim ToolTipCreator as String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsToolTip_Fälligkeiten()
        ' -1 means no map type id has been assigned to this list yet; the id is fetched once and
        ' stored on the main form, so later clicks reuse the same type.
        If _MainForm.Maps_TypId_Fälligkeiten = -1 Then
            _MainForm.Maps_TypId_Fälligkeiten = _MainForm.MapsProvider.GetNextMapsTypId()
        End If
        Dim LocationTyp As New Adressen.Allgemein.MapsTyp(_MainForm.Maps_TypId_Fälligkeiten,"Fälligkeiten")
        _MainForm.MapsProvider.AddMapsTypIfNotExists(LocationTyp)
        Dim Locations As New MapsLocationCollection()
        ' Rows whose KdNr cell does not give a positive number are skipped and add no location.
        For Each Row As DataGridViewRow in grdKD.SelectedRows
            Dim AdrNummer As Integer = UtilInt.NZ(Row.Cells("KdNr").Value)
            If AdrNummer > 0 Then
                Dim Adr As New Adresse(AdrNummer, AdrGruppe.Kunde)
                ' Called before any address field is read below, since those fields fill the
                ' templates.
                Adr.Nachlesen()
                Dim NewLoc As New MapsLocation()
                NewLoc.Adr = Adr

                ' The field set mixes grid cells with the address record. It becomes a placeholder
                ' table that Platzhalter applies to the two templates fetched before the loop,
                ' giving the sidebar HTML and the info HTML.
                Dim FälligkeitenTabelle As tpVorgabeGoogleMaps.FelderFälligkeiten = New tpVorgabeGoogleMaps.FelderFälligkeiten()
                FälligkeitenTabelle.Ausstattung = UtilString.NZ(Row.Cells("Ausstattung").Value)
                FälligkeitenTabelle.Beschreibung = UtilString.NZ(Row.Cells("Beschreibung").Value)
                FälligkeitenTabelle.Fälligkeit = UtilString.NZ(Row.Cells("Fälligkeit").Value)
                FälligkeitenTabelle.Intervall = UtilString.NZ(Row.Cells("Intervall").Value)
                FälligkeitenTabelle.Neue_Fälligkeit = UtilString.NZ(Row.Cells("Neue_Fälligkeit").Value)
                FälligkeitenTabelle.FälligkeitsBezeichnung = UtilString.NZ(Row.Cells("FälligkeitsBezeichnung").Value)
                FälligkeitenTabelle.KundenNr = CStr(Adr.Nummer)
                FälligkeitenTabelle.KundenName = Adr.Name1
                FälligkeitenTabelle.KundenName2 = Adr.Name2
                FälligkeitenTabelle.KundenStraße = Adr.Strasse
                FälligkeitenTabelle.KundenLand = Adr.Land
                FälligkeitenTabelle.KundenPLZ = Adr.PLZ
                FälligkeitenTabelle.KundenOrt = Adr.Ort
                FälligkeitenTabelle.KundenTelefon = Adr.Telefon
                FälligkeitenTabelle.KundenMobil = Adr.Handy
                FälligkeitenTabelle.KundenZuHänden = Adr.zuHänden
                FälligkeitenTabelle.KundenExtBemerkung = Adr.ExterneBemerkung
                ' Billing-address fields come from the row's Rech_ columns, not from the address
                ' record loaded above.
                FälligkeitenTabelle.RechKundenNr = UtilString.NZ(Row.Cells("Rech_AdrNummer").Value)
                FälligkeitenTabelle.RechKundenName = UtilString.NZ(Row.Cells("Rech_Name1").Value)
                FälligkeitenTabelle.RechKundenName2 = UtilString.NZ(Row.Cells("Rech_Name2").Value)
                FälligkeitenTabelle.RechKundenStraße = UtilString.NZ(Row.Cells("Rech_Straße").Value)
                FälligkeitenTabelle.RechKundenLand = UtilString.NZ(Row.Cells("Rech_Land").Value)
                FälligkeitenTabelle.RechKundenPLZ = UtilString.NZ(Row.Cells("Rech_PLZ").Value)
                FälligkeitenTabelle.RechKundenOrt = UtilString.NZ(Row.Cells("Rech_Ort").Value)
                FälligkeitenTabelle.RechKundenTelefon = UtilString.NZ(Row.Cells("Rech_Telefon").Value)
                FälligkeitenTabelle.RechKundenMobil = UtilString.NZ(Row.Cells("Rech_Mobil").Value)
                FälligkeitenTabelle.Monteur = UtilString.NZ(Row.Cells("Monteur").Value)
                FälligkeitenTabelle.Sachbearbeiter = UtilString.NZ(Row.Cells("Sachbearbeiter").Value)
                FälligkeitenTabelle.Vertreten = UtilString.NZ(Row.Cells("Vertreten").Value)
                FälligkeitenTabelle.PlanDauer = UtilString.NZ(Row.Cells("PlanDauer").Value)
                Dim tblFälligkeiten As DataTable = tpVorgabeGoogleMaps.GeneratePlatzhalterDataTableFälligkeiten(FälligkeitenTabelle)
                Dim plz As New Platzhalter(tblFälligkeiten)
                NewLoc.SetSidebarHtml(plz.PlatzhalterErsetzen(BubbleCreator))
                NewLoc.SetInfoHtml(Adr,plz.PlatzhalterErsetzen(ToolTipCreator))
                NewLoc.typid = LocationTyp.id

                Locations.Add(NewLoc)

                ' Counts locations lacking valid coordinates; with three usable rows and one
                ' lacking them, CheckMapsRegistrierung receives 1.
                If Not Adr.HatGültigeGeokoordinaten Then
                    AnzahlPositionenOhneGeoKoordinaten = AnzahlPositionenOhneGeoKoordinaten + 1
                End If
            End If
        Next

        ' The list is empty when no selected row had a positive customer number.
        If Locations.Count > 0 Then 'Liste nicht leer 
            Dim xx = New MapsServiceProvider()
            If Not xx.CheckMapsRegistrierung(AnzahlPositionenOhneGeoKoordinaten) Then
                Return
            End If

            ' A False result from geocoding shows a warning and no map.
            If _MainForm.MapsProvider.SetLocationsAndGeocode(Locations)
                _MainForm.MapsProvider.ShowLocationsOnMap("Fälligkeiten")
            Else
                MsgBox("Beim Laden der Geolocations gab es ein Problem!", vbExclamation + vbOKOnly, "Achtung")
            End If
        Else
            MsgBox("Keine Fälligkeiten mit einer Adresse in der Auswahl!", vbExclamation + vbOKOnly, "Hinweis")
        End If

    End Sub

    ''' <summary>
    ''' Exports the list to a new Excel workbook after CheckExcel confirms Excel can be used.
    ''' </summary>
    Private Sub btnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelExport.Click

        Dim expCon As New Basis.ExcelCon

        if not expCon.CheckExcel()
            Exit Sub
        End If

        'Datum in ein anderes Format umwandeln, um sortieren über Excel zu ermöglichen...
        Dim formatColl As Basis.ExcelConFeldFormatCollection = New Basis.ExcelConFeldFormatCollection
        Dim formatoption As Basis.ExcelConFeldFormat

        formatoption = New Basis.ExcelConFeldFormat("Fälligkeit", "dd.MM.yyyy", UtilDatentyp.TypDate)
        formatColl.Add(formatoption)
        formatoption = New Basis.ExcelConFeldFormat("Neue_Fälligkeit", "dd.MM.yyyy", UtilDatentyp.TypDate)
        formatColl.Add(formatoption)
        expCon.FeldFormatColl = formatColl

        ' Hidden grid columns are passed by DataPropertyName, so the names match the columns of
        ' the DataTable exported below rather than the grid's column names.
        expCon.InvisibleColsColl = grdKD.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)
        expCon.NewWorkbook(Nothing)
        ' Exports the whole table bound to bsKD, whatever rows are selected in the grid.
        expCon.Export(CType(bsKD.DataSource, DataTable), True)
        expCon.Show()

    End Sub

    ''' <summary>
    ''' A left click starts dragging the selected due date; a right click opens the context menu for
    ''' the clicked row.
    ''' </summary>
    Private Sub grdKD_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdKD.CellMouseDown

        If e.RowIndex < 0 Then Exit Sub 'Kopfzeile

        If e.Button = MouseButtons.Left Then
            ' A double click starts no drag; the data comes from the first selected row.
            If e.Clicks <> 2 AndAlso grdKD.SelectedRows.Count > 0 Then
                Dim Sort As Integer = UtilInt.NZ(grdKD.SelectedRows(0).Cells("Sort").Value)
                ' A row without a positive Sort value is treated as no record, and nothing is
                ' dragged.
                If Sort <= 0 Then
                    MsgBox("Kein Datensatz ausgewählt!", vbExclamation, "Hinweis")
                    Exit Sub
                End If

                ' The dragged ParkplatzKDTermin carries Sort, description, customer number,
                ' due-date id and planned duration; the drop target reads these as a Move
                ' operation.
                Dim TerminKD As New ParkplatzKDTermin(Sort)
                TerminKD.Beschreibung = UtilString.NZ(grdKD.SelectedRows(0).Cells("Beschreibung").Value)
                TerminKD.KundenNr = UtilInt.NZ(grdKD.SelectedRows(0).Cells("KdNr").Value)
                TerminKD.FälligkeitsID = UtilInt.NZ(grdKD.SelectedRows(0).Cells("FällID").Value)
                TerminKD.PlanDauer = UtilDouble.NZ(grdKD.SelectedRows(0).Cells("PlanDauer").Value)
                grdKD.DoDragDrop(TerminKD, DragDropEffects.Move)
            End If
        ElseIf e.Button = MouseButtons.Right Then
            ' Moving bsKD to the clicked row makes the GetProperty calls here and in every popup
            ' handler read that row.
            bsKD.Position = e.RowIndex
            Dim popUpMenu As New PopUp(Me)
            Dim AdrNummer As Integer = UtilControlsCore.GetPropertyInt(bsKD, "KdNr")
            Dim Ausstattung As String = UtilControlsCore.GetProperty(bsKD, "Ausstattung")

            ' Address, equipment, map and route entries appear only for a positive customer
            ' number; "Alle auswählen" is always offered.
            If AdrNummer > 0 Then
                popUpMenu.AddItem("Adresse " & AdrNummer & " anzeigen", "Adressen", New EventHandler(AddressOf popUp_Adresse_anzeigen_Click))
                popUpMenu.AddItem("Ausstattung '" & Ausstattung & "' anzeigen", "KD", New EventHandler(AddressOf popUp_Ausstattung_anzeigen_Click))
                popUpMenu.AddItemSeperator()
                popUpMenu.AddItem("Karte anzeigen", New EventHandler(AddressOf popUp_AdresseMAPS_anzeigen_Click))
                popUpMenu.AddItem("Route anzeigen", New EventHandler(AddressOf popUp_AdresseRoute_anzeigen_Click))
                If tpTermin.GoogleMapsApiAktiv Then
                    popUpMenu.AddItem("Termine in der Nähe finden...", "GPS", New EventHandler(AddressOf popUp_TermineInDerNähe_Click))
                End If
                popUpMenu.AddItemSeperator()
            End If

            popUpMenu.AddItem("Alle auswählen", "", New EventHandler(AddressOf popUp_AlleAuswählen_Click))
            popUpMenu.Show()
        End If

    End Sub

#End Region

    'Methoden *********************************************************************************************************************
    Public Sub ShowKundendienstTermine()

        ' Public entry for outside callers and the refresh button, using the period last chosen.
        ShowKundendienstTermine(_CurrentZeitraum)

    End Sub

    ''' <summary>
    ''' Stores the period, marks its button, builds the due-date filter, produces the list and
    ''' rebinds the grid with its column layout.
    ''' </summary>
    Private Sub ShowKundendienstTermine(ZeitraumOpt As ZeitraumOption)

        Me.Cursor = Cursors.WaitCursor
        _CurrentZeitraum = ZeitraumOpt
        SetButtonsStatus(ZeitraumOpt)
        Dim Filter As New KDStapelProvider.KDEingrFilter()

        Select Case ZeitraumOpt
            Case ZeitraumOption.Offene
                ' Open due dates: from the fixed early start date in the literal up to 23:59:59
                ' today, so every overdue entry is included as well as today's.
                Filter.FälligDatum = New DateRange(#12/31/1899#,Date.Today.AddHours(23).AddMinutes(59).AddSeconds(59))
            Case ZeitraumOption.AktuellerMonat
                Dim s As DateTime = Date.Today
                Dim FirstDayInMonth = New DateTime(s.Year, s.Month, 1)
                ' From day 1 at 00:00 to day 1 plus (days in month − 1) at 23:59:59; for a 30-day
                ' month that adds 29 days and ends on day 30 at 23:59:59.
                Filter.FälligDatum = New DateRange(FirstDayInMonth,FirstDayInMonth.AddDays(Date.DaysInMonth(s.Year, s.Month) - 1).AddHours(23).AddMinutes(59).AddSeconds(59))
            Case ZeitraumOption.NächsterMonat
                ' Starts from day 1 before AddMonths, so the result is always the first of the
                ' target month; adding a month to day 31 would instead be clamped to a shorter
                ' month's last day.
                Dim s As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, 1)
                Dim ImNächstenMonat As DateTime = s.AddMonths(1)
                Filter.FälligDatum = New DateRange(ImNächstenMonat,ImNächstenMonat.AddDays(Date.DaysInMonth(ImNächstenMonat.Year, ImNächstenMonat.Month) - 1).AddHours(23).AddMinutes(59).AddSeconds(59))
            Case ZeitraumOption.ÜbernächsterMonat
                Dim s As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, 1)
                Dim ÜbernächsterMonat As DateTime = s.AddMonths(2)
                Filter.FälligDatum = New DateRange(ÜbernächsterMonat,ÜbernächsterMonat.AddDays(Date.DaysInMonth(ÜbernächsterMonat.Year, ÜbernächsterMonat.Month) - 1).AddHours(23).AddMinutes(59).AddSeconds(59))
        End Select


        'Kundendiensttermine holen, Liste anzeigen
        Dim KDStapelProvider As New KDStapelProvider()
        ' Builds the work-order batch for open maintenance due dates with the given filter into
        ' the TabelleTerminContainer target. The view on the next line must be fetched with the
        ' same option.
        KDStapelProvider.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.OffeneFälligkeiten, KDStapelProvider.KDStapelFilterTyp.WartungsAufträgeNachFälligkeit, KDStapelProvider.KDStapelFilterFälligTyp.NurWartung, Filter, False, KDStapelProvider.KDStapelErstellenOption.TabelleTerminContainer)
        bsKD.DataSource = KDStapelProvider.KD_GetArbeitsaufträgeStapelView(KDStapelProvider.KDStapelErstellenOption.TabelleTerminContainer)
        bNavKD.BindingSource = bsKD
        grdKD.RowTemplate.Height = 54

        ' Lists the same six columns that are hidden by name after the rebind.
        grdKD.EvrovanDGVColsNotInvisible = New String() {"Sort", "AusstattungsNummer", "BaumID", "MakroID", "FällID", "PositionsID"}
        ' Clearing DataSource before assigning bsKD again forces the grid to rebuild its columns
        ' from the new table. Every column named below must exist in that table, or the name
        ' lookups fail.
        grdKD.DataSource = Nothing
        grdKD.DataSource = bsKD
        grdKD.Columns("Sort").Visible = False
        grdKD.Columns("AusstattungsNummer").Visible = False
        grdKD.Columns("BaumID").Visible = False
        grdKD.Columns("MakroID").Visible = False
        grdKD.Columns("FällID").Visible = False
        grdKD.Columns("PositionsID").Visible = False

        grdKD.Columns("Arbeitsstelle").DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdKD.Columns("Beschreibung").DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdKD.Columns("Rech_Adresse").DefaultCellStyle.WrapMode = DataGridViewTriState.True

        grdKD.Columns("PlanDauer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdKD.Columns("PlanDauer").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Resets all four buttons to regular and then bolds the one for the given period, so exactly
    ''' one is bold after each call.
    ''' </summary>
    Private Sub SetButtonsStatus(ZeitraumOpt As ZeitraumOption)

        btnOffene.Font = New Font(btnOffene.Font.FontFamily, btnOffene.Font.Size, FontStyle.Regular, btnOffene.Font.Unit)
        btnMonatAktuell.Font = New Font(btnMonatAktuell.Font.FontFamily, btnMonatAktuell.Font.Size, FontStyle.Regular, btnMonatAktuell.Font.Unit)
        btnMonatNächster.Font = New Font(btnMonatNächster.Font.FontFamily, btnMonatNächster.Font.Size, FontStyle.Regular, btnMonatNächster.Font.Unit)
        btnMonatÜbernächster.Font = New Font(btnMonatÜbernächster.Font.FontFamily, btnMonatÜbernächster.Font.Size, FontStyle.Regular, btnMonatÜbernächster.Font.Unit)

        Select Case ZeitraumOpt
            Case ZeitraumOption.Offene
                btnOffene.Font = New Font(btnOffene.Font.FontFamily, btnOffene.Font.Size, FontStyle.Bold, btnOffene.Font.Unit)
            Case ZeitraumOption.AktuellerMonat
                btnMonatAktuell.Font = New Font(btnMonatAktuell.Font.FontFamily, btnMonatAktuell.Font.Size, FontStyle.Bold, btnMonatAktuell.Font.Unit)
            Case ZeitraumOption.NächsterMonat
                btnMonatNächster.Font = New Font(btnMonatNächster.Font.FontFamily, btnMonatNächster.Font.Size, FontStyle.Bold, btnMonatNächster.Font.Unit)
            Case ZeitraumOption.ÜbernächsterMonat
                btnMonatÜbernächster.Font = New Font(btnMonatÜbernächster.Font.FontFamily, btnMonatÜbernächster.Font.Size, FontStyle.Bold, btnMonatÜbernächster.Font.Unit)
        End Select

    End Sub

    ''' <summary>
    ''' Labels the three month buttons with the names of the current and the next two months,
    ''' matching the offsets of 0, 1 and 2 months in the filters.
    ''' </summary>
    Private Sub SetButtonsText()

        btnMonatAktuell.Text = UtilString.NZLeft(Date.Today.ToString("MMMM"), 3)
        btnMonatNächster.Text = UtilString.NZLeft(Date.Today.AddMonths(1).ToString("MMMM"), 3)
        btnMonatÜbernächster.Text = UtilString.NZLeft(Date.Today.AddMonths(2).ToString("MMMM"), 3)

    End Sub

    ''' <summary>
    ''' Resolves the equipment number to a tree id and shows that tree element for the customer in
    ''' the customer-service display window.
    ''' </summary>
    Private Sub AusstattungAnzeigen(AdrNummer As Integer, AusstattungsNr As Integer)

        Dim Adr As New Adresse(AdrNummer, AdrGruppe.Kunde)
        Dim BaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AusstattungsNr)

        ' A tree id of 0 or less means the equipment was not found; the user is told and no window
        ' opens.
        If BaumID <= 0 Then
            MsgBox("Ausstattung konnte nicht gefunden werden!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
            Exit Sub
        End If
        ' A missing or hidden window is replaced by a new one; a visible one is reused, brought to
        ' the front and restored if minimized.
        If _CurrentAnzeigeKDForm Is Nothing OrElse Not _CurrentAnzeigeKDForm.Visible Then
            _CurrentAnzeigeKDForm = KDConnect.KundendienstAnzeigenNeuÖffnen(0)
            _CurrentAnzeigeKDForm.ShowBaumElement(Adr, BaumID)
        Else
            _CurrentAnzeigeKDForm.ShowBaumElement(Adr, BaumID)
            _CurrentAnzeigeKDForm.Activate()
            If _CurrentAnzeigeKDForm.WindowState = FormWindowState.Minimized Then
                ' Restores to the state stored before minimizing rather than always Normal.
                _CurrentAnzeigeKDForm.WindowState = _CurrentAnzeigeKDForm.EvrovanFormLastWindowState
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches between docked (inside the main form's tab page) and floating (as a separate
    ''' top-level window), based on whether Parent is set.
    ''' </summary>
    Private Sub SetPinState()

        If Parent Is Nothing Then
            ' Saves the floating geometry before docking, so RestoreWindow can bring it back when
            ' the panel floats again.
            UtilForm.SaveWindow(Me, Basis.Forms.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize)
            _MainForm.TabCtlMain.TabPages.Add(_MainForm.TabPageKD)
            EvrovanFormAutoBackColorEnabled = False
            BackColor = Color.Transparent
            ' The tab page is added before the holder takes this form and before it is selected,
            ' so the selected tab already exists.
            _MainForm.SubFormHolderKD.SubForm = Me
            _MainForm.TabCtlMain.SelectedTab = _MainForm.TabPageKD
        Else
            _MainForm.SubFormHolderKD.SubFormOhneClose = Nothing
            ' Hidden while parent, border and position change; it is shown again only after
            ' RestoreWindow.
            Visible = False
            Parent = Nothing
            TopLevel = True
            Dock = DockStyle.None
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            ' Default position: 10 px right of the main form's left edge, below its menu and the
            ' tab control's top, plus 25 px.
            Location = New Point(_MainForm.Left + 10, _MainForm.Top + _MainForm.Menue.Height + _MainForm.TabCtlMain.Top + 25)
            EvrovanFormAutoBackColorEnabled = True
            SetFormDesign()
            UtilForm.RestoreWindow(Me, False)
            Show()
            ' The tab page is removed only after the floating window is shown.
            _MainForm.TabCtlMain.TabPages.Remove(_MainForm.TabPageKD)
        End If
    End Sub

    ''' <summary>
    ''' While floating, the panel follows the main form's minimize and restore; a plain resize with
    ''' an unchanged state is ignored.
    ''' </summary>
    Private Sub _MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles _MainForm.Resize

        If Parent Is Nothing Then
            If _MainForm.EvrovanFormLastWindowState = _MainForm.WindowState Then
                Exit Sub
            End If

            If _MainForm.WindowState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Minimized
            Else    'MainForm wurde von Minimiert um stellt her oder Maximiert
                WindowState = FormWindowState.Normal
            End If
            ' Records the handled state so the next Resize with the same state exits early.
            _MainForm.EvrovanFormLastWindowState = _MainForm.WindowState
        End If

    End Sub

    'Popup
    Protected Sub popUp_Adresse_anzeigen_Click(sender As System.Object, e As System.EventArgs)

        ' Every popup handler reads the row that the right-click set as bsKD's current position.
        Dim AdrNummer As Integer = UtilControlsCore.GetPropertyInt(bsKD, "KdNr")

        If AdrNummer <= 0 Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' GetKalender can return Nothing; then no address is shown.
            Dim Kalender As tpKalender = _MainForm.GetKalender()
            If Kalender IsNot Nothing Then
                Kalender.AdresseAnzeigen(AdrNummer)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Protected Sub popUp_AdresseMAPS_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim AdrNummer As Integer = UtilControlsCore.GetPropertyInt(bsKD, "KdNr")

        If AdrNummer <= 0 Then Exit Sub
        Dim Adr As New Adresse(AdrNummer, AdrGruppe.Kunde)
        Adr.Nachlesen()
        Adr.KarteAnzeigen()

    End Sub

    Protected Sub popUp_AdresseRoute_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim AdrNummer As Integer = UtilControlsCore.GetPropertyInt(bsKD, "KdNr")

        If AdrNummer <= 0 Then Exit Sub
        Dim Adr As New Adresse(AdrNummer, AdrGruppe.Kunde)
        Adr.Nachlesen()
        Adr.RouteAnzeigen()

    End Sub

    Protected Sub popUp_TermineInDerNähe_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Shows appointments near the current row's customer, using the same due-date field set
        ' that the maps button builds.
        Dim Adr As New Adresse
        Adr.Gruppe = AdrGruppe.Kunde
        Adr.Nummer = UtilControlsCore.GetPropertyInt(bsKD, "KdNr")

        If Adr.Nummer <= 0 Then Exit Sub
        Adr.Nachlesen()

        ' Needs at least a town or a street; if both are empty the search is refused.
        If UtilString.IsStringLeer(Adr.Ort) AndAlso UtilString.IsStringLeer(Adr.Strasse) Then
            MsgBox("Kein gültiger Ort oder Straße hinterlegt!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If

        ' The same fields as in btnMaps_Click, but read from bsKD's current row instead of grid
        ' cells.
        Dim KDFälligkeit As New tpVorgabeGoogleMaps.FelderFälligkeiten
        KDFälligkeit.Ausstattung = UtilControlsCore.GetProperty(bsKD, "Ausstattung")
        KDFälligkeit.Beschreibung = UtilControlsCore.GetProperty(bsKD, "Beschreibung")
        KDFälligkeit.Fälligkeit = UtilControlsCore.GetProperty(bsKD, "Fälligkeit")
        KDFälligkeit.Intervall = UtilControlsCore.GetProperty(bsKD, "Intervall")
        KDFälligkeit.Neue_Fälligkeit = UtilControlsCore.GetProperty(bsKD, "Neue_Fälligkeit")
        KDFälligkeit.FälligkeitsBezeichnung = UtilControlsCore.GetProperty(bsKD, "FälligkeitsBezeichnung")
        KDFälligkeit.KundenNr = CStr(Adr.Nummer)
        KDFälligkeit.KundenName = Adr.Name1
        KDFälligkeit.KundenName2 = Adr.Name2
        KDFälligkeit.KundenStraße = Adr.Strasse
        KDFälligkeit.KundenLand = Adr.Land
        KDFälligkeit.KundenPLZ = Adr.PLZ
        KDFälligkeit.KundenOrt = Adr.Ort
        KDFälligkeit.KundenTelefon = Adr.Telefon
        KDFälligkeit.KundenMobil = Adr.Handy
        KDFälligkeit.KundenZuHänden = Adr.zuHänden
        KDFälligkeit.KundenExtBemerkung = Adr.ExterneBemerkung
        KDFälligkeit.RechKundenNr = UtilControlsCore.GetProperty(bsKD, "Rech_AdrNummer")
        KDFälligkeit.RechKundenName = UtilControlsCore.GetProperty(bsKD, "Rech_Name1")
        KDFälligkeit.RechKundenName2 = UtilControlsCore.GetProperty(bsKD, "Rech_Name2")
        KDFälligkeit.RechKundenStraße = UtilControlsCore.GetProperty(bsKD, "Rech_Straße")
        KDFälligkeit.RechKundenLand = UtilControlsCore.GetProperty(bsKD, "Rech_Land")
        KDFälligkeit.RechKundenPLZ = UtilControlsCore.GetProperty(bsKD, "Rech_PLZ")
        KDFälligkeit.RechKundenOrt = UtilControlsCore.GetProperty(bsKD, "Rech_Ort")
        KDFälligkeit.RechKundenTelefon = UtilControlsCore.GetProperty(bsKD, "Rech_Telefon")
        KDFälligkeit.RechKundenMobil = UtilControlsCore.GetProperty(bsKD, "Rech_Mobil")
        KDFälligkeit.Monteur = UtilControlsCore.GetProperty(bsKD, "Monteur")
        KDFälligkeit.Sachbearbeiter = UtilControlsCore.GetProperty(bsKD, "Sachbearbeiter")
        KDFälligkeit.Vertreten = UtilControlsCore.GetProperty(bsKD, "Vertreten")
        KDFälligkeit.PlanDauer = UtilControlsCore.GetProperty(bsKD, "PlanDauer")
        ParkplatzProvider.TermineInDerNäheAnzeigen(Adr,KDFälligkeit)

    End Sub

    Protected Sub popUp_Ausstattung_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim AdrNummer As Integer = UtilControlsCore.GetPropertyInt(bsKD, "KdNr")
        ' AusstattungsNummer is hidden in the grid but still present in the bound data, so
        ' GetProperty can read it.
        Dim AusstattungsNr As Integer = UtilControlsCore.GetPropertyInt(bsKD, "AusstattungsNummer")

        If AdrNummer <= 0 Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            AusstattungAnzeigen(AdrNummer,AusstattungsNr)
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Selecting all rows lets the maps button, which works on SelectedRows, show every listed
        ' due date.
        grdKD.SelectAll()

    End Sub

End Class
