' Runs the scheduler's main window. One grid, a month calendar control and two header strips are
' shared by a day, week or month view object. At most one of these view objects is kept alive, and
' toolbar, combo box and calendar events are routed to whichever one is active. A view is loaded
' in a fixed order: AnsichtArt is set, SetAnsicht rearranges buttons and layout, the other view
' objects are closed, and the active one is created or reloaded before the object checklist is
' rebuilt from the grid rows and the registry. The search and print screens are embedded as child
' forms, and a timer periodically reloads the calendar and starts a background sync.
Imports System.Drawing
Imports System.Windows.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Registry
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.App
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein

''' <summary>
''' Only one window is meant to exist at a time. Callers obtain it through Create, which reuses the
''' shared instance until it is disposed. FormClosed clears that instance again.
''' </summary>
Public Class tpMain
    Inherits EvrovanForm

    ''' <summary>
    ''' Holds the shared window that Create hands out. It is set to Nothing in tpMain_FormClosed, so
    ''' the next Create builds a fresh window.
    ''' </summary>
    Private Shared m_tpMain As tpMain

    ''' <summary>
    ''' Returns the live instance, or builds a new one when none exists yet or the previous one has
    ''' been disposed. It does not show the window.
    ''' </summary>
    Public Shared Function Create() As tpMain
        If m_tpMain Is Nothing OrElse m_tpMain.IsDisposed Then
            m_tpMain = New tpMain
            Return m_tpMain
        Else
            Return m_tpMain
        End If
    End Function

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        Debug.Print("tpMain Handle created!")
        ' Setting this raises chkAlle_CheckedChanged. Init is still True here, so the handler
        ' exits without rebuilding the object list.
        chkAlle.Checked = True
        LoadColor()
        ' Date range changes from the calendar control reach LoadKalender through this callback.
        ' They pass False for RefreshImmer and the reported start and end dates.
        ctlKalender.DateChangedCallback = AddressOf Kalender_DateChanged
        ' The month view selects a whole month through SetSelectionRange, so the control must
        ' accept up to 31 selected days.
        ctlKalender.MaxSelectionCount = 31
        Me.Text = "Terminplaner  -   Version vom " & App.Globals.VersionDatum.ToShortDateString
        lblTitel.Text = Date.Today.ToLongDateString & " " & Feiertag.GetFeiertag(Date.Today).Bezeichnung
        ' When the calendar-week option is on, the title is prefixed with the week number.
        ' SetTitelLabel repeats the same rule whenever the selection changes.
        If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "TerminKWAnsicht", False) = True Then
            lblTitel.Text = "KW " & CStr(UtilDate.GetCalendarweek(Date.Today)) & "  -  " & lblTitel.Text
        End If
        ' The title label is made taller by the height of the month-weeks strip.
        lblTitel.Height += ctlMonatWochen.Height
        ctlKalender.ShowWeekNumbers = RegistryBool.GetSetting(RegistrySection.TerminPlaner, "TerminKWAnsicht", False)
        'Typen laden
        Dim dtTypen As DataTable = tpConnect.SqlConnector.GetData("SELECT TypID, Bezeichnung FROM pm_Objekttypen ORDER BY TypID")
        ' The object types fill the type combo box, and the last chosen type is preselected from
        ' the registry, with "1" as the default. Its SelectedValue later drives which grid rows
        ' and which saved checklist entry are used.
        cmbObjekttypen.DataSource = dtTypen
        cmbObjekttypen.DisplayMember = "Bezeichnung"
        cmbObjekttypen.ValueMember = "TypID"
        cmbObjekttypen.SelectedValue = RegistryStr.GetSetting(RegistrySection.TerminPlaner, "TerminTyp_Start", CStr(1))
        'Terminarten laden
        Dim dtTermin As DataTable = tpConnect.SqlConnector.GetData("SELECT ProjektID, Bezeichnung, Farbe FROM pm_Projekte ORDER BY Bezeichnung")
        cmbTerminarten.DataSource = dtTermin
        cmbTerminarten.DisplayMember = "Bezeichnung"
        cmbTerminarten.ValueMember = "ProjektID"
        cmbTerminarten.DropDownWidth = 200
        ' Owner drawing makes cmbTerminarten_DrawItem paint each appointment kind on the colour
        ' stored in its Farbe column.
        cmbTerminarten.DrawMode = DrawMode.OwnerDrawFixed
        cmbTerminarten.SelectedValue = Vorgaben.Vorgabe.GetVorgabewert("Terminart_Start", 0)
        ' Both values are captured once, here. They are passed to every view constructor, and each
        ' Lade* method then overwrites AnsichtTerminArt from the combo box.
        AnsichtObjekttyp = New tpObjekttyp(CInt(cmbObjekttypen.SelectedValue))
        AnsichtTerminart = CInt(cmbTerminarten.SelectedValue)

        ' Reloads the default values through tpConnect after both combo boxes have been filled.
        tpConnect.RefreshVorgabewerte()
    End Sub

#Region " Properties "
    Public Property ParkplatzForm As tpParkplatz
    Public Property ParkplatzKDForm As tpParkplatzKD
    Public Property MainFormClosing As Boolean = False
#End Region

#Region " Members "
    Private clsKalender As tpKalender
    Private clsKalenderWoche As tpKalenderWoche
    Private clsKalenderMonat As tpKalenderMonat
    Private AnsichtObjekttyp As tpObjekttyp
    Private AnsichtTerminart As Integer
    ''' <summary>
    ''' Selects which branch every event handler takes. FormClosed stores it as LetzteAnsicht, and
    ''' tpMain_Load reads that value back as a fallback.
    ''' </summary>
    Private AnsichtArt As tpAnsichtArt = tpAnsichtArt.Tagesansicht
    Private DateChanged As Boolean
    Private m_rec As Rectangle
    Private m_recColor As Color = Color.SkyBlue
    Private m_recX As Integer = 0
    Private m_recY As Integer = 0
    Private m_mousePoint As Point
    Private m_ParentHandle As IntPtr
    ''' <summary>
    ''' The print view is built from this option inside SetAnsicht. LadeDruckansicht therefore
    ''' stores the option before calling SetAnsicht.
    ''' </summary>
    Private m_DefaultDruckListenOption As tpDruckListeOption = New tpDruckListeOption(tpDruckListe.Einsatzliste)
    Private r As Region
    Private tpBackColor As Color = Color.FromArgb(227, 239, 255)
    ''' <summary>
    ''' Integer fallback that LoadColor passes to the registry read for the calendar colour.
    ''' </summary>
    Private tpBackColorInt As Integer = 16041896
    Private tpForeColor As Color = Color.Black
    ''' <summary>
    ''' These three are read from the registry when the form is constructed. In tpMain_Load the
    ''' gradient flag decides whether the grid background uses the "to" colour or the plain form
    ''' colour.
    ''' </summary>
    Private tpFormFarbVerlaufAktiv As Boolean = RegistryBool.GetSetting(RegistrySection.Winsyka_GDI, "FormularHinergrundFarbverlauf", False)
    Private tpFormBackColor As Color = ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Winsyka_GDI, "Formularfarbe", RGB(233, 233, 233)))
    Private tpFormBackColorBis As Color = ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Winsyka_GDI, "FormularfarbeBis", RGB(192, 192, 192)))
    Private KalenderMouseDown As Boolean
    Private MessageCalled As Boolean
    ''' <summary>
    ''' True while GenerateCheckList fills the checklist. ItemCheck events raised during that time
    ''' only update the object and trigger no save or reload.
    ''' </summary>
    Private OnObjekteListCreating As Boolean = False
    ''' <summary>
    ''' True while chkAlle_CheckedChanged refills the checklist. chkListObjekte_ItemCheck ignores
    ''' every event raised in that time.
    ''' </summary>
    Private OnCheckAllClicked As Boolean = False
    ''' <summary>
    ''' Stays True until the end of tpMain_Load, so the "all" checkbox handler does nothing during
    ''' construction and the first load.
    ''' </summary>
    Private Init As Boolean = True
    ''' <summary>
    ''' An appointment waiting to be selected. ShowTermin sets it, and the next LoadKalender selects
    ''' it once and then clears it.
    ''' </summary>
    Private TerminZurAuswahl As tpTermin = Nothing
#End Region

#Region " Funktionen "


    ''' <summary>
    ''' Public flag that other code can read to tell that the main window is shutting down.
    ''' </summary>
    Private Sub tpMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MainFormClosing = True
    End Sub
    Private Sub tpMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A saved default view takes priority. Any other stored value falls back to the view saved
        ' on the last close, and an unknown number there ends in the day view. For example, a
        ' saved Suche view leads to the day view.
        Select Case RegistryStr.GetSetting(RegistrySection.TerminPlaner, "Standardansicht", "Tagesansicht")
            Case "Tagesansicht"
                LadeTagesansicht(True)
            Case "Wochenansicht"
                LadeWochenansicht(True)
            Case "Monatsansicht"
                LadeMonatsansicht(True)
            Case Else
                Select Case CType(RegistryInt.GetSetting(RegistrySection.TerminPlaner, "LetzteAnsicht", 0), tpAnsichtArt)
                    Case tpAnsichtArt.Tagesansicht
                        LadeTagesansicht(True)
                    Case tpAnsichtArt.Wochenansicht
                        LadeWochenansicht(True)
                    Case tpAnsichtArt.Monatsansicht
                        LadeMonatsansicht(True)
                    Case Else
                        LadeTagesansicht(True)
                End Select
        End Select
        ' The sync buttons are set up before FehlerButtonAnsicht and the timer start. The timer
        ' tick depends on the _GKalAutoAbgleich value that is set in this step.
        LoadGoogleButtons()
        chkListObjekte.CheckOnClick = True
        If tpFormFarbVerlaufAktiv Then
            grdTermine.BackgroundColor = tpFormBackColorBis
        Else
            grdTermine.BackgroundColor = tpFormBackColor
        End If
        FehlerButtonAnsicht()
        ' Holidays are bolded for the year before, the year of and the year after the selected
        ' date. This is computed only once, at load.
        ctlKalender.BoldedDates = Feiertag.GetFeiertagListe(New Integer() {ctlKalender.SelectionStart.Year - 1, ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Year + 1})
        LoadParkplatz()
        StartRefreshTimer()
        ' Cleared last, so the "all" checkbox handler becomes active only after the first view and
        ' checklist exist.
        Init = False
    End Sub
    ''' <summary>
    ''' Closes the windows of this module and the embedded forms, then stops the timer and the
    ''' background sync. After that it drops the shared instance, resets the appointment hand-over
    ''' fields on tpKalender and saves the current view number.
    ''' </summary>
    Private Sub tpMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CloseForms(EvrovanFormModul.Terminplaner)
        PanelCloseForms()
        StopRefreshTimer()
        GoogleAutoSyncStoppen()
        m_tpMain = Nothing
        tpKalender.ResetÜbergabeParameters()
        ' Stores the view as an integer, and it may be the search or print value. tpMain_Load then
        ' maps such a value to the day view through its Case Else branch.
        RegistryInt.SaveSetting(RegistrySection.TerminPlaner, "LetzteAnsicht", AnsichtArt)
    End Sub
    Private Sub Kalender_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
        ' Forwards the range reported by the control. Only the week branch of LoadKalender looks
        ' at the range.
        LoadKalender(False, New DateRange(e.Start, e.End))
    End Sub
    ''' <summary>
    ''' Reloads the active view for the current selection. RefreshImmer matters only for the month
    ''' view, where it forces a reload even if the month is unchanged. The optional range is used
    ''' only to correct week scrolling. Afterwards the title, a pending appointment selection and
    ''' the error button are updated.
    ''' </summary>
    Private Sub LoadKalender(ByVal RefreshImmer As Boolean, Optional ByVal KalenderCtlDateRange As DateRange = Nothing)
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.AnsichtTag = ctlKalender.SelectionStart
                clsKalender.LoadTermine(True)
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                ' Week navigation. The control can report a range that starts on the 1st of a
                ' month that is not a Monday and does not end on a 1st. In that case the start
                ' used to find the week is moved forward by seven days. For example, with a
                ' reported range from a Wednesday the 1st to the 7th, the week is taken from the
                ' Wednesday a week later, and GetFirstDateOfWeek then snaps to that week's first
                ' day.
                Dim MonthCalendarStart As DateTime = ctlKalender.SelectionStart
                'Wochenverschiebung
                If KalenderCtlDateRange IsNot Nothing AndAlso KalenderCtlDateRange.Von.Day = 1 _
                    AndAlso KalenderCtlDateRange.Bis.Day <> 1 AndAlso Not KalenderCtlDateRange.Von.DayOfWeek = DayOfWeek.Monday Then
                    MonthCalendarStart = ctlKalender.SelectionStart
                    MonthCalendarStart = MonthCalendarStart.AddDays(7)
                    Debug.Print(String.Format("Von auf {0} verschoben.", MonthCalendarStart))
                End If
                Dim MonthSelectionStart As DateTime = UtilDate.GetFirstDateOfWeek(MonthCalendarStart)
                ' The end is taken from the unshifted SelectionStart. WochenScalaTage gives the
                ' number of days the week view shows.
                Dim MonthSelectionEnd As DateTime = UtilDate.GetLastDateOfWeek(ctlKalender.SelectionStart, clsKalenderWoche.WochenScalaTage)
                ' The calendar selection and the week view receive the same start and end, so the
                ' highlighted range and the loaded appointments match.
                ctlKalender.SetSelectionRange(MonthSelectionStart, MonthSelectionEnd)
                clsKalenderWoche.SetVonBisDatum(MonthSelectionStart, MonthSelectionEnd)
                clsKalenderWoche.LoadTermine(True)
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            If clsKalenderMonat IsNot Nothing Then
                ' The month is expanded from its first to its last day. For a 30-day month the
                ' range is the 1st to the 30th, because DaysInMonth supplies the last day.
                Dim DateInMonth As DateTime = DateSerial(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month, 1)
                Dim DateOutMonth As DateTime = DateSerial(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month, Date.DaysInMonth(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month))
                ctlKalender.SetSelectionRange(DateInMonth, DateOutMonth)
                ' After the range has been set, SelectionStart is always the 1st of the month.
                ' Moving within the same month therefore reloads nothing unless RefreshImmer is
                ' True.
                If Not clsKalenderMonat.AnsichtTag = ctlKalender.SelectionStart Or RefreshImmer Then
                    clsKalenderMonat.AnsichtTag = ctlKalender.SelectionStart
                    clsKalenderMonat.LoadTimeScala()
                    clsKalenderMonat.LoadObjekte()
                    clsKalenderMonat.LoadTermine(True)
                    ' Applies the checklist to the freshly loaded rows without writing the
                    ' registry, so a reload never overwrites the saved selection.
                    SetObjektsVisibility(False)
                    ' In single-object mode the month view reloads its one object after the
                    ' general load.
                    If Not clsKalenderMonat.AlleObjekte Then
                        clsKalenderMonat.LoadOneObjekt()
                    End If
                End If
            End If
        End If
        SetTitelLabel()
        ' The appointment is selected only after the view has reloaded its rows, and the field is
        ' cleared so it is selected just once.
        If TerminZurAuswahl IsNot Nothing Then
            GetKalender.TerminAuswählen(TerminZurAuswahl)
            TerminZurAuswahl = Nothing
        End If
        FehlerButtonAnsicht()
    End Sub
    ''' <summary>
    ''' Changing the object type reloads the rows and appointments of the active view. The checklist
    ''' is then rebuilt, and that rebuild reads the registry entry keyed by the new type id. Nothing
    ''' happens when no view object exists, for example in the search or print view.
    ''' </summary>
    Private Sub cmbObjekttypen_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjekttypen.SelectedValueChanged
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.AnsichtObjektTyp.TypId = CInt(cmbObjekttypen.SelectedValue)
                clsKalender.LoadObjekte()
                clsKalender.LoadTermine(True)
                clsKalender.Resize()
                GenerateCheckList()
                SetObjektsVisibility(False)
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.AnsichtObjektTyp.TypId = CInt(cmbObjekttypen.SelectedValue)
                clsKalenderWoche.LoadObjekte()
                clsKalenderWoche.LoadTermine(True)
                clsKalenderWoche.Resize()
                GenerateCheckList()
                SetObjektsVisibility(False)
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            If clsKalenderMonat IsNot Nothing Then
                clsKalenderMonat.AnsichtObjektTyp.TypId = CInt(cmbObjekttypen.SelectedValue)
                clsKalenderMonat.LoadObjekte()
                clsKalenderMonat.LoadTermine(True)
                clsKalenderMonat.Resize()
                GenerateCheckList()
                SetObjektsVisibility(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints one combo entry. Index -1 means there is no item to draw. A highlighted or selected
    ''' entry keeps the system background. Any other entry is filled with its Farbe value read as a
    ''' Win32 colour, and that colour is replaced by a fixed value when it is 0 or the entry is
    ''' "Alle".
    ''' </summary>
    Private Sub cmbTerminarten_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbTerminarten.DrawItem
        If e.Index = -1 Then Exit Sub
        Dim rowv As DataRowView = CType(cmbTerminarten.Items(e.Index), DataRowView)
        If (e.State And DrawItemState.HotLight) <> 0 Or (e.State And DrawItemState.Selected) <> 0 Then
            e.DrawBackground()
        Else
            Dim Col As Int32 = UtilInt.NZ(rowv("Farbe"))
            ' IIf evaluates both branches before choosing one. Both branches here are plain
            ' values, so this causes no side effects.
            Col = CInt(IIf(Col = 0 Or UtilString.NZ(rowv("Bezeichnung")) = "Alle", 16777215, Col))
            e.Graphics.FillRectangle(New SolidBrush(ColorTranslator.FromWin32(Col)), e.Bounds)
        End If
        e.Graphics.DrawString(UtilString.NZ(rowv("Bezeichnung")), e.Font, New SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y)
    End Sub
    ''' <summary>
    ''' A new appointment kind only filters the appointments. Objects and the checklist stay as they
    ''' are, and the active view just reloads and resizes.
    ''' </summary>
    Private Sub cmbTerminarten_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTerminarten.SelectedValueChanged
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.AnsichtTerminArt = CInt(cmbTerminarten.SelectedValue)
                clsKalender.LoadTermine(True)
                clsKalender.Resize()
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.AnsichtTerminArt = CInt(cmbTerminarten.SelectedValue)
                clsKalenderWoche.LoadTermine(True)
                clsKalenderWoche.Resize()
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            If clsKalenderMonat IsNot Nothing Then
                clsKalenderMonat.AnsichtTerminArt = CInt(cmbTerminarten.SelectedValue)
                clsKalenderMonat.LoadTermine(True)
                clsKalenderMonat.Resize()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps btnAlleAnzeigen exactly as wide as the row headers whenever their width changes.
    ''' </summary>
    Private Sub grdTermine_RowHeadersWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTermine.RowHeadersWidthChanged
        SetAlleAnzeigenButtonSize()
    End Sub
    ''' <summary>
    ''' Rebuilds the checklist from all objects of the selected type and gives each one the checkbox
    ''' state. The result is saved to the registry and the day or week view is reloaded. The month
    ''' view is only resized, through SetObjektsVisibility.
    ''' </summary>
    Private Sub chkAlle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlle.CheckedChanged
        If Init Then Exit Sub
        OnCheckAllClicked = True
        Dim ObjekteList As List(Of tpObjekt) = tpObjekt.GetObjekte(cmbObjekttypen.SelectedValue, False)
        chkListObjekte.Items.Clear()
        For Each obk As tpObjekt In ObjekteList
            obk.Visible = chkAlle.Checked
            chkListObjekte.Items.Add(obk, chkAlle.Checked)
        Next
        SetObjektsVisibility(True)
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            clsKalender.LoadTermine(False)
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            clsKalenderWoche.LoadTermine(False)
        End If
        OnCheckAllClicked = False
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the checked state changes, so the new state is taken from e.NewValue
    ''' and copied into the object. SetObjektsVisibility then reads Visible from the items rather
    ''' than from their check marks.
    ''' </summary>
    Private Sub chkListObjekte_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkListObjekte.ItemCheck
        If OnCheckAllClicked Then Exit Sub
        Dim _Objekt As tpObjekt = CType(chkListObjekte.Items(e.Index), tpObjekt)
        _Objekt.Visible = CBool(e.NewValue)
        chkListObjekte.Items(e.Index) = _Objekt
        ' While GenerateCheckList runs, SetCheckedInObjektList raises this event. In that case
        ' only the object is updated and no save or reload takes place.
        If Not OnObjekteListCreating Then
            SetObjektsVisibility(True)
            If AnsichtArt = tpAnsichtArt.Tagesansicht Then
                clsKalender.LoadTermine(False)
            ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
                clsKalenderWoche.LoadTermine(False)
            End If
        End If
    End Sub
    Private Sub btnNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeu.Click
        TerminAnlegen()
    End Sub
    ''' <summary>
    ''' With the default setting, "today" stays in the current view and only moves the selection.
    ''' Otherwise a fresh day view is opened on today.
    ''' </summary>
    Private Sub btnHeute_Click(sender As Object, e As System.EventArgs) Handles btnHeute.Click
        If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "TpHeuteInAktuellerAnsicht", True) Then
            ShowHeute()
        Else
            ShowDay(Date.Today)
        End If
    End Sub
    Private Sub btnTagesansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTagesansicht.Click
        LadeTagesansicht(True)
    End Sub
    Private Sub btnWochenansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWochensansicht.Click
        LadeWochenansicht(True)
    End Sub
    Private Sub btnMonatsansicht_Click(sender As Object, e As System.EventArgs) Handles btnMonatsansicht.Click
        LadeMonatsansicht(True)
    End Sub
    Private Sub btnSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        LadeSuchansicht()
    End Sub
    Private Sub btnListenDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListenDrucken.Click
        LadeDruckansicht()
    End Sub
    ''' <summary>
    ''' Any active view object opens its administration dialog. Without one, as in search or print,
    ''' the general default-values dialog opens instead.
    ''' </summary>
    Private Sub btnVerwaltung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerwaltung.Click
        Dim _tpKalender As tpKalender = GetKalender()
        If _tpKalender IsNot Nothing Then
            _tpKalender.OpenVerwaltung()
        Else
            tpConnect.OpenVorgabewerteDialog()
        End If
    End Sub
    ''' <summary>
    ''' Day view moves both ends by one day. Week view moves only the start by seven days and relies
    ''' on LoadKalender to rebuild the week range. Month view moves the start by one month, which
    ''' keeps the 1st, and sets the end to that month's last day.
    ''' </summary>
    Private Sub btnPrevDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevDay.Click
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            ctlKalender.SelectionStart = ctlKalender.SelectionStart.AddDays(-1)
            ctlKalender.SelectionEnd = ctlKalender.SelectionEnd.AddDays(-1)
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            ctlKalender.SelectionStart = ctlKalender.SelectionStart.AddDays(-7)
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            ctlKalender.SelectionStart = ctlKalender.SelectionStart.AddMonths(-1)
            ctlKalender.SelectionEnd = DateSerial(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month, Date.DaysInMonth(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month))
        End If
    End Sub
    ''' <summary>
    ''' Same rules as btnPrevDay_Click in the other direction. In day view only the start is moved.
    ''' </summary>
    Private Sub btnNextDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextDay.Click
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            ctlKalender.SelectionStart = ctlKalender.SelectionStart.AddDays(1)
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            ctlKalender.SelectionStart = ctlKalender.SelectionStart.AddDays(7)
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            ctlKalender.SelectionStart = ctlKalender.SelectionStart.AddMonths(1)
            ctlKalender.SelectionEnd = DateSerial(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month, Date.DaysInMonth(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month))
        End If
    End Sub
    ''' <summary>
    ''' Shows the error details of the active view's faulty appointments in a separate window.
    ''' Nothing opens when no view or list exists.
    ''' </summary>
    Private Sub btnTerminfehler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTerminfehler.Click
        Dim colTermine As List(Of tpTermin) = Nothing
        Dim _tpKalender As tpKalender = GetKalender()
        If _tpKalender IsNot Nothing Then colTermine = _tpKalender.FehlerTermine
        If colTermine IsNot Nothing Then
            Dim fd As FormData = New FormData(tpConnect.GetFehlerDetails(colTermine), False, "Quatero")
            fd.Text = "Fehlerhafte Termine!"
            fd.Show()
        End If
    End Sub
    ''' <summary>
    ''' Selects the range that belongs to the date in the current view: a single day, the week from
    ''' its first day over WochenScalaTage days, or the whole month. In search and print views
    ''' nothing changes.
    ''' </summary>
    Public Sub SetKalenderDatum(ByVal Datum As DateTime)
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            ctlKalender.SetSelectionRange(Datum, Datum)
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            ctlKalender.SetSelectionRange(UtilDate.GetFirstDateOfWeek(Datum), UtilDate.GetLastDateOfWeek(Datum, clsKalenderWoche.WochenScalaTage))
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            ctlKalender.SetSelectionRange(DateSerial(Datum.Year, Datum.Month, 1), DateSerial(Datum.Year, Datum.Month, Date.DaysInMonth(Datum.Year, Datum.Month)))
        Else

        End If
    End Sub
    ''' <summary>
    ''' Reloads whichever view is active. Search returns at once and print does nothing, so their
    ''' embedded forms are not rebuilt.
    ''' </summary>
    Public Sub LadeAnsicht(Optional ByVal Neu As Boolean = False, _
            Optional ByVal MonatAnsichtAlleObjekteBeachten As Boolean = False)
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            LadeTagesansicht(Neu)
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            LadeWochenansicht(Neu)
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            LadeMonatsansicht(Neu, MonatAnsichtAlleObjekteBeachten)
        ElseIf AnsichtArt = tpAnsichtArt.Suche Then
            Exit Sub
        ElseIf AnsichtArt = tpAnsichtArt.Drucken Then

        End If
    End Sub
    ''' <summary>
    ''' AnsichtArt is set first because SetAnsicht reads it to configure buttons and layout. The
    ''' week and month objects are then closed, so GetKalender finds only this one. With Neu the day
    ''' object is rebuilt; otherwise the existing one only reloads.
    ''' </summary>
    Public Sub LadeTagesansicht(Optional ByVal Neu As Boolean = False)
        AnsichtArt = tpAnsichtArt.Tagesansicht
        SetAnsicht()
        If clsKalenderWoche IsNot Nothing Then
            clsKalenderWoche.Close()
            clsKalenderWoche = Nothing
        End If
        If clsKalenderMonat IsNot Nothing Then
            clsKalenderMonat.Close()
            clsKalenderMonat = Nothing
        End If
        If Neu Then

            If clsKalender IsNot Nothing Then
                clsKalender.Close()
                clsKalender = Nothing
            End If
        End If
        If clsKalender Is Nothing Then
            ' The three lambdas let the view switch to day, week or month view through this form.
            clsKalender = New tpKalender(grdTermine, ctlWochentage, ctlMonatWochen, ctlKalender.SelectionStart, _
                                        AnsichtObjekttyp, AnsichtTerminart, _
                                        Sub() LadeTagesansicht(), Sub() LadeWochenansicht(), Sub() LadeMonatsansicht())
            ' AnsichtTerminart holds only the value from construction, so the current combo
            ' selection is applied again.
            clsKalender.AnsichtTerminArt = CInt(cmbTerminarten.SelectedValue)
            clsKalender.LoadTermine(True)
            clsKalender.Resize()
            ' Collapses a multi-day selection left over from the week or month view to its first
            ' day.
            ctlKalender.SelectionEnd = ctlKalender.SelectionStart
        Else
            clsKalender.LoadTermine(True)
            clsKalender.Resize()
        End If
        ' The checklist is rebuilt from the new rows and the registry and then applied back to the
        ' rows without saving. Resize runs again because hiding rows changes the layout.
        GenerateCheckList()
        SetObjektsVisibility(False)
        If clsKalender IsNot Nothing Then clsKalender.Resize()
    End Sub
    ''' <summary>
    ''' Same order as LadeTagesansicht, for the week view. ShowDay is passed so the week view can
    ''' open a single day.
    ''' </summary>
    Public Sub LadeWochenansicht(Optional ByVal Neu As Boolean = False)
        AnsichtArt = tpAnsichtArt.Wochenansicht
        SetAnsicht()
        If clsKalender IsNot Nothing Then
            clsKalender.Close()
            clsKalender = Nothing
        End If
        If clsKalenderMonat IsNot Nothing Then
            clsKalenderMonat.Close()
            clsKalenderMonat = Nothing
        End If
        If Neu Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.Close()
                clsKalenderWoche = Nothing
            End If
        End If
        If clsKalenderWoche Is Nothing Then
            clsKalenderWoche = New tpKalenderWoche(grdTermine, ctlWochentage, ctlMonatWochen, ctlKalender.SelectionStart, _
                                        AnsichtObjekttyp, AnsichtTerminart, AddressOf ShowDay, _
                                        Sub() LadeTagesansicht(), Sub() LadeWochenansicht(), Sub() LadeMonatsansicht())
            clsKalenderWoche.AnsichtTerminArt = CInt(cmbTerminarten.SelectedValue)
            clsKalenderWoche.LoadTermine(True)
            clsKalenderWoche.Resize()
            ' Widens the calendar selection to the shown week, which also covers single-day
            ' selections made by ShowWeek or ShowDayOrWoche.
            Dim MonthSelectionStart As Date = UtilDate.GetFirstDateOfWeek(ctlKalender.SelectionStart)
            Dim MonthSelectionEnd As Date = UtilDate.GetLastDateOfWeek(ctlKalender.SelectionStart, clsKalenderWoche.WochenScalaTage)
            ctlKalender.SetSelectionRange(MonthSelectionStart, MonthSelectionEnd)
        Else
            clsKalenderWoche.LoadTermine(True)
            clsKalenderWoche.Resize()
        End If
        GenerateCheckList()
        SetObjektsVisibility(False)
    End Sub
    ''' <summary>
    ''' With Neu, the old month object's single-object mode and selected fitter are kept before it
    ''' is closed. They are restored on the new object only when MonatAnsichtAlleObjekteBeachten is
    ''' set and the old object was not showing all objects.
    ''' </summary>
    Public Sub LadeMonatsansicht(Optional ByVal Neu As Boolean = False, Optional ByVal MonatAnsichtAlleObjekteBeachten As Boolean = False)
        AnsichtArt = tpAnsichtArt.Monatsansicht
        SetAnsicht()
        If clsKalenderWoche IsNot Nothing Then
            clsKalenderWoche.Close()
            clsKalenderWoche = Nothing
        End If
        If clsKalender IsNot Nothing Then
            clsKalender.Close()
            clsKalender = Nothing
        End If
        Dim AlleObjekte As Boolean
        Dim AusgewählterMonteur As Integer
        If Neu Then
            If clsKalenderMonat IsNot Nothing Then
                AlleObjekte = clsKalenderMonat.AlleObjekte
                AusgewählterMonteur = clsKalenderMonat.AusgewählterMonteur
                clsKalenderMonat.Close()
                clsKalenderMonat = Nothing
            End If
        End If
        If clsKalenderMonat Is Nothing Then
            ' The month view also gets ShowDay, ShowWeek and btnAlleAnzeigen, which it uses to
            ' drill down and to return to all objects.
            clsKalenderMonat = New tpKalenderMonat(grdTermine, ctlWochentage, ctlMonatWochen, ctlKalender.SelectionStart, _
                                        AnsichtObjekttyp, AnsichtTerminart, AddressOf ShowDay, AddressOf ShowWeek, btnAlleAnzeigen, _
                                        Sub() LadeTagesansicht(), Sub() LadeWochenansicht(), Sub() LadeMonatsansicht())
            clsKalenderMonat.AnsichtTerminArt = CInt(cmbTerminarten.SelectedValue)
            If MonatAnsichtAlleObjekteBeachten Then
                If Not AlleObjekte Then
                    clsKalenderMonat.AlleObjekte = AlleObjekte
                    clsKalenderMonat.AusgewählterMonteur = AusgewählterMonteur
                    clsKalenderMonat.LoadOneObjekt()
                End If
            End If
            clsKalenderMonat.LoadTermine(True)
            clsKalenderMonat.Resize()
            ' The selection covers the whole month from the 1st to the last day.
            Dim MonthSelectionStart As Date = DateSerial(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month, 1)
            Dim MonthSelectionEnd As Date = DateSerial(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month, Date.DaysInMonth(ctlKalender.SelectionStart.Year, ctlKalender.SelectionStart.Month))
            ctlKalender.SetSelectionRange(MonthSelectionStart, MonthSelectionEnd)
        Else
            clsKalenderMonat.LoadTermine(True)
            clsKalenderMonat.Resize()
        End If
        ' SetAnsicht hid btnAlleAnzeigen, so single-object mode shows it again. Only in
        ' all-objects mode is the checklist rebuilt and applied.
        If Not clsKalenderMonat.AlleObjekte Then
            btnAlleAnzeigen.Visible = True
        Else
            GenerateCheckList()
            SetObjektsVisibility(False)
        End If
    End Sub
    ''' <summary>
    ''' The search form is created by SetAnsicht. No calendar object is closed, so GetKalender can
    ''' still return the previous view.
    ''' </summary>
    Public Sub LadeSuchansicht()
        AnsichtArt = tpAnsichtArt.Suche
        SetAnsicht()
    End Sub
    Public Sub LadeDruckansicht()
        LadeDruckansicht(New tpDruckListeOption(tpDruckListe.Einsatzliste))
    End Sub
    ''' <summary>
    ''' The option is stored before SetAnsicht because SetAnsicht builds tpDrucken from
    ''' m_DefaultDruckListenOption.
    ''' </summary>
    Public Sub LadeDruckansicht(ByVal DruckListeOption As tpDruckListeOption)
        AnsichtArt = tpAnsichtArt.Drucken
        m_DefaultDruckListenOption = DruckListeOption
        SetAnsicht()
    End Sub
    ''' <summary>
    ''' In the day and week views the active view creates the appointment. From any other view a
    ''' fresh day view is loaded first and then used.
    ''' </summary>
    Public Sub TerminAnlegen()
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then clsKalender.TerminAnlegen()
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then clsKalenderWoche.TerminAnlegen()
        Else
            LadeTagesansicht(True)
            Dim _tpKalender As tpKalender = GetKalender()
            If _tpKalender IsNot Nothing Then _tpKalender.TerminAnlegen()
        End If
    End Sub
    ''' <summary>
    ''' Hands customer number, description and project to shared fields on tpKalender, where the
    ''' next new appointment can pick them up. KdNr must be numeric, since CInt raises an exception
    ''' on anything else, and an omitted ProjektId becomes 0. A calendar view is ensured, and a date
    ''' other than the 1/1/1900 default moves to that day or week.
    ''' </summary>
    Public Sub TerminAnlegen(ByVal KdNr As String, _
                             ByVal Beschreibung As String, _
                             Optional ByVal Datum As DateTime = #1/1/1900#, _
                             Optional ByVal ProjektId As Integer = Nothing)
        tpKalender.TerminÜbergabe_KdNr = CInt(KdNr)
        tpKalender.TerminÜbergabe_Beschreibung = Beschreibung
        tpKalender.TerminÜbergabe_ProjektId = ProjektId
        If AnsichtArt <> tpAnsichtArt.Tagesansicht AndAlso AnsichtArt <> tpAnsichtArt.Wochenansicht AndAlso AnsichtArt <> tpAnsichtArt.Monatsansicht Then LadeTagesansicht(True)
        If Datum <> #1/1/1900# Then ShowDayOrWoche(Datum)
    End Sub
    ''' <summary>
    ''' Moves to the date returned for the given job entry first. ShowDayOrWoche always leaves the
    ''' day or week view active, and that view then creates the appointment.
    ''' </summary>
    Public Sub TerminAnlegen(ByVal RegieVorgNr As String, ByVal RegieTerminLfdNr As String, ByVal FelderOk As Boolean, Optional ByVal BestätigungDrucken As Boolean = False)
        ShowDayOrWoche(tpConnect.GetDatumZuRegieTermin(RegieVorgNr, RegieTerminLfdNr))
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.TerminAnlegen(RegieVorgNr, RegieTerminLfdNr, FelderOk, BestätigungDrucken)
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.TerminAnlegen(RegieVorgNr, RegieTerminLfdNr, FelderOk, BestätigungDrucken)
            End If
        Else
            Dim _tpKalender As tpKalender = GetKalender()
            If _tpKalender IsNot Nothing Then
                _tpKalender.TerminAnlegen(RegieVorgNr, RegieTerminLfdNr, FelderOk, BestätigungDrucken)
            End If
        End If
    End Sub
    ''' <summary>
    ''' If the current view's object is missing, AnsichtArt is set to Suche and the method calls
    ''' itself. The recursive call takes the Else branch, loads a fresh day view and edits there, so
    ''' the recursion is only one level deep.
    ''' </summary>
    Public Sub TerminBearbeiten(ByVal ProjektId As Integer, ByVal LfdNr As Integer)
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.TerminBearbeiten(ProjektId, LfdNr)
            Else
                AnsichtArt = tpAnsichtArt.Suche
                TerminBearbeiten(ProjektId, LfdNr)
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.TerminBearbeiten(ProjektId, LfdNr)
            Else
                AnsichtArt = tpAnsichtArt.Suche
                TerminBearbeiten(ProjektId, LfdNr)
            End If
        Else
            LadeTagesansicht(True)
            Dim _tpKalender As tpKalender = GetKalender()
            If _tpKalender IsNot Nothing Then
                _tpKalender.TerminBearbeiten(ProjektId, LfdNr)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copying works only in the day and week views. In any other view nothing happens.
    ''' </summary>
    Public Sub TerminKopieren()
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.TerminKopieren()
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.TerminKopieren()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deleting works only in the day and week views. In any other view nothing happens.
    ''' </summary>
    Public Sub TerminLöschen()
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            If clsKalender IsNot Nothing Then
                clsKalender.TerminLöschen()
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                clsKalenderWoche.TerminLöschen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setzt den Button für die Seitenansicht neu.
    ''' </summary>
    Private Sub SetAnsicht()
        ' Every button and the embedded form host are reset first, and hosted forms are closed
        ' before the controls are cleared. Only the parts of the new view are then switched on.
        btnTagesansicht.Checked = False
        btnWochensansicht.Checked = False
        btnMonatsansicht.Checked = False
        btnSuchen.Checked = False
        btnListenDrucken.Checked = False
        panelFormHolder.Visible = False
        panelFormHolder.Height = 100
        PanelCloseForms()
        panelFormHolder.Controls.Clear()
        btnPrevDay.Visible = False
        btnNextDay.Visible = False
        btnNeu.Enabled = False
        btnGoogleSync.Enabled = False
        btnGSyncMenu.Enabled = False
        btnAlleAnzeigen.Visible = False
        cmbObjekttypen.Enabled = True
        chkListObjekte.Enabled = True
        lblLetzterAbgleich.Visible = False
        ' The week-day and month-week strips sit directly above the grid. A strip's Visible flag
        ' records whether its height is currently reserved. Hiding a strip moves the grid up by
        ' that height and enlarges it; showing does the reverse, so each shift happens exactly
        ' once. For example, a 20-pixel strip and the grid at Y=100 give Y=80 after leaving the
        ' week view.
        If ctlWochentage.Visible And AnsichtArt <> tpAnsichtArt.Wochenansicht Then
            grdTermine.Location = New Point(grdTermine.Location.X, grdTermine.Location.Y - ctlWochentage.Height)
            grdTermine.Height += ctlWochentage.Height
            ctlWochentage.Visible = False
        End If
        If ctlMonatWochen.Visible And AnsichtArt <> tpAnsichtArt.Monatsansicht Then
            grdTermine.Location = New Point(grdTermine.Location.X, grdTermine.Location.Y - ctlMonatWochen.Height)
            grdTermine.Height += ctlMonatWochen.Height
            ctlMonatWochen.Visible = False
        End If
        Select Case AnsichtArt
            Case tpAnsichtArt.Tagesansicht
                btnTagesansicht.Checked = True
                btnPrevDay.Visible = True
                btnNextDay.Visible = True
                btnNeu.Enabled = True
                btnGoogleSync.Enabled = True
                btnGSyncMenu.Enabled = True
                lblLetzterAbgleich.Visible = True
            Case tpAnsichtArt.Wochenansicht
                btnWochensansicht.Checked = True
                btnPrevDay.Visible = True
                btnNextDay.Visible = True
                btnNeu.Enabled = True
                btnGoogleSync.Enabled = True
                btnGSyncMenu.Enabled = True
                lblLetzterAbgleich.Visible = True
                If Not ctlWochentage.Visible Then
                    grdTermine.Height -= ctlWochentage.Height
                    grdTermine.Location = New Point(grdTermine.Location.X, grdTermine.Location.Y + ctlWochentage.Height)
                    ctlWochentage.Visible = True
                End If
            Case tpAnsichtArt.Monatsansicht
                btnMonatsansicht.Checked = True
                btnPrevDay.Visible = True
                btnNextDay.Visible = True
                btnNeu.Enabled = True
                btnGoogleSync.Enabled = True
                btnGSyncMenu.Enabled = True
                lblLetzterAbgleich.Visible = True
                If Not ctlMonatWochen.Visible Then
                    grdTermine.Height -= ctlMonatWochen.Height
                    grdTermine.Location = New Point(grdTermine.Location.X, grdTermine.Location.Y + ctlMonatWochen.Height)
                    ' An exception raised while showing the month-week strip is reported in a
                    ' message box instead of stopping the view change.
                    Try
                        ctlMonatWochen.Visible = True
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Case tpAnsichtArt.Suche
                btnSuchen.Checked = True
                ' A Form can be placed inside a panel only with TopLevel False. Without a border
                ' and docked to fill, it fills the area below the menu.
                Dim frmSuche As New tpSuche()
                frmSuche.TopLevel = False
                frmSuche.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                frmSuche.Dock = DockStyle.Fill
                panelFormHolder.Height = Me.ClientSize.Height - Menue.Height
                panelFormHolder.Width = Me.ClientSize.Width
                panelFormHolder.Controls.Add(frmSuche)
                panelFormHolder.Visible = True
                frmSuche.Visible = True
            Case tpAnsichtArt.Drucken
                btnListenDrucken.Checked = True
                Dim frmDrucken As New tpDrucken(m_DefaultDruckListenOption)
                frmDrucken.TopLevel = False
                frmDrucken.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                frmDrucken.Dock = DockStyle.Fill
                panelFormHolder.Height = Me.ClientSize.Height - Menue.Height
                panelFormHolder.Width = Me.ClientSize.Width
                panelFormHolder.Controls.Add(frmDrucken)
                panelFormHolder.Visible = True
                frmDrucken.Visible = True
        End Select
        SetTitelLabel()
    End Sub
    ''' <summary>
    ''' Calls Close late-bound on every control in the panel. This only works for forms, which is
    ''' what SetAnsicht puts there.
    ''' </summary>
    Private Sub PanelCloseForms()
        For Each ctl As Object In panelFormHolder.Controls
            ctl.Close()
        Next
    End Sub
    ''' <summary>
    ''' Creates one checklist entry per grid row, using the id from HeaderCell.Tag, the name from
    ''' HeaderCell.Value and the row's current visibility. The stored registry selection then
    ''' overrides the check marks. The flag keeps the ItemCheck events raised meanwhile from saving
    ''' or reloading.
    ''' </summary>
    Private Sub GenerateCheckList()
        OnObjekteListCreating = True
        chkListObjekte.Items.Clear()
        Dim row As DataGridViewRow
        For Each row In grdTermine.Rows
            If row IsNot Nothing Then
                chkListObjekte.Items.Add(New tpObjekt(CInt(row.HeaderCell.Tag), CStr(row.HeaderCell.Value), row.Visible), row.Visible)
            End If
        Next
        LoadObjekteListe()
        OnObjekteListCreating = False
    End Sub
    ''' <summary>
    ''' Reads the saved selection for the current object type. It has the form
    ''' "id;visible|id;visible|", as written by SetObjektsVisibility. For example,
    ''' "12;True|15;False|" splits into two entries plus an empty one that is skipped, and it
    ''' unchecks object 15. Ids that are not in the list are ignored.
    ''' </summary>
    Private Sub LoadObjekteListe()
        Dim RegSetting As String = RegistryStr.GetSetting(RegistrySection.TerminPlaner, "ObjekteListeAnzeige" & cmbObjekttypen.SelectedValue)
        If Not UtilString.IsStringLeer(RegSetting) Then
            Dim ObjekteArray() As String
            Dim ObjekteEigenschaften() As String
            ObjekteArray = RegSetting.Split("|"c)
            For Each ObjektEntry As String In ObjekteArray
                If Not UtilString.IsStringLeer(ObjektEntry) Then
                    ObjekteEigenschaften = ObjektEntry.Split(";"c)
                    If ObjekteEigenschaften.Count < 1 Then Continue For
                    Dim RessourceId As Integer = CInt(ObjekteEigenschaften(0))
                    Dim Visible As Boolean = CBool(ObjekteEigenschaften(1))
                    SetCheckedInObjektList(RessourceId, Visible)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only the first item with the matching id is updated. Both its Visible value and its check
    ''' mark are set.
    ''' </summary>
    Private Sub SetCheckedInObjektList(ByVal ressourceid As Integer, ByVal Visible As Boolean)
        For Each item As tpObjekt In chkListObjekte.Items
            If item.RessourceId = ressourceid Then
                item.Visible = Visible
                chkListObjekte.SetItemChecked(chkListObjekte.Items.IndexOf(item), item.Visible)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' For each checklist entry the matching grid row, identified by HeaderCell.Tag, is shown or
    ''' hidden, and an "id;visible|" string is built at the same time. Week and month views are
    ''' resized here, while day-view callers resize on their own. Only user actions pass True, which
    ''' saves the string under a key that includes the object type id.
    ''' </summary>
    Public Sub SetObjektsVisibility(ByVal Speichern As Boolean)
        Dim _Objekt As tpObjekt
        Dim _dgvRow As DataGridViewRow
        Dim LoadSetting As String = ""
        For Each _Objekt In chkListObjekte.Items
            If _Objekt IsNot Nothing Then
                LoadSetting &= CStr(_Objekt.RessourceId) & _
                                       ";" & CStr(_Objekt.Visible) & "|"
                For Each _dgvRow In grdTermine.Rows
                    If _dgvRow IsNot Nothing Then
                        If _Objekt.RessourceId = _dgvRow.HeaderCell.Tag Then
                            _dgvRow.Visible = _Objekt.Visible
                            Exit For
                        End If
                    End If
                Next
            End If
        Next
        If clsKalenderMonat IsNot Nothing Then
            clsKalenderMonat.Resize()
        End If
        If clsKalenderWoche IsNot Nothing Then
            clsKalenderWoche.Resize()
        End If
        If Speichern Then
            RegistryStr.SaveSetting(RegistrySection.TerminPlaner, "ObjekteListeAnzeige" & cmbObjekttypen.SelectedValue, LoadSetting)
        End If
    End Sub
    Private Sub LoadColor()
        ' The colour is stored as a number string and read as a Win32 colour. The title of the
        ' calendar control and the title label get the same colours.
        tpBackColor = ColorTranslator.FromWin32(CInt(RegistryStr.GetSetting(RegistrySection.TerminPlaner, "TerminkalenderFarbe", tpBackColorInt)))
        ctlKalender.TitleBackColor = tpBackColor
        ctlKalender.TitleForeColor = tpForeColor
        lblTitel.BackColor = tpBackColor
        lblTitel.ForeColor = tpForeColor
    End Sub
    ''' <summary>
    ''' Shows the error button when the active view has faulty appointments and hides it when it has
    ''' none. Without a view or list the button keeps its current visibility.
    ''' </summary>
    Private Sub FehlerButtonAnsicht()
        Dim colTermine As List(Of tpTermin) = Nothing
        Dim _tpKalender As tpKalender = GetKalender()
        If _tpKalender IsNot Nothing Then colTermine = _tpKalender.FehlerTermine
        If colTermine IsNot Nothing Then
            If colTermine.Count > 0 Then
                btnTerminfehler.Visible = True
            Else
                btnTerminfehler.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Day view: the long date and the holiday name. Week view: "day.month - day.month year", using
    ''' the year of the end date, so a week across the new year shows the later year. Month view:
    ''' month name and year. The calendar-week prefix applies only to the day and week views.
    ''' </summary>
    Private Sub SetTitelLabel()
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            lblTitel.Text = ctlKalender.SelectionStart.ToLongDateString & " " & Feiertag.GetFeiertag(ctlKalender.SelectionStart).Bezeichnung
            If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "TerminKWAnsicht", False) = True Then
                lblTitel.Text = "KW " & CStr(UtilDate.GetCalendarweek(ctlKalender.SelectionStart)) & "  -  " & lblTitel.Text
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Wochenansicht Then
            If clsKalenderWoche IsNot Nothing Then
                Dim dateVon As Date = UtilDate.GetFirstDateOfWeek(ctlKalender.SelectionStart)
                Dim dateBis As Date = UtilDate.GetLastDateOfWeek(ctlKalender.SelectionStart, clsKalenderWoche.WochenScalaTage)
                lblTitel.Text = dateVon.Day & "." & dateVon.ToString("MMMM") & " - " & dateBis.Day & "." & dateBis.ToString("MMMM") & " " & dateBis.Year
                If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "TerminKWAnsicht", False) = True Then
                    lblTitel.Text = "KW " & CStr(UtilDate.GetCalendarweek(dateVon)) & "  -  " & lblTitel.Text
                End If
            End If
        ElseIf AnsichtArt = tpAnsichtArt.Monatsansicht Then
            lblTitel.Text = MonthName(ctlKalender.SelectionStart.Month) & " " & ctlKalender.SelectionStart.Year
        End If
    End Sub
    ''' <summary>
    ''' Returns the first existing view object in the order day, week, month. The Lade* methods
    ''' close the other two, so normally at most one exists.
    ''' </summary>
    Public Function GetKalender() As tpKalender
        If clsKalender IsNot Nothing Then Return clsKalender
        If clsKalenderWoche IsNot Nothing Then Return clsKalenderWoche
        If clsKalenderMonat IsNot Nothing Then Return clsKalenderMonat
        Return Nothing
    End Function
    ''' <summary>
    ''' Closes the day and week objects so the following Lade* call builds a new one. The month
    ''' object is left for LadeMonatsansicht or the Lade* calls to close.
    ''' </summary>
    Private Sub ResetKalender()
        If clsKalenderWoche IsNot Nothing Then
            clsKalenderWoche.Close()
            clsKalenderWoche = Nothing
        End If
        If clsKalender IsNot Nothing Then
            clsKalender.Close()
            clsKalender = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The selection is collapsed to the date before the day object is built, so the new view
    ''' starts on that day.
    ''' </summary>
    Public Sub ShowDay(ByVal datum As DateTime)
        ResetKalender()
        ctlKalender.SetSelectionRange(datum, datum)
        LadeTagesansicht(False)
    End Sub
    ''' <summary>
    ''' Starts from a single day. LadeWochenansicht widens the selection to the whole week.
    ''' </summary>
    Public Sub ShowWeek(ByVal datum As DateTime)
        ResetKalender()
        ctlKalender.SetSelectionRange(datum, datum)
        LadeWochenansicht(False)
    End Sub
    ''' <summary>
    ''' Keeps the week view if it is active. Every other view, including the month view, switches to
    ''' the day view.
    ''' </summary>
    Public Sub ShowDayOrWoche(ByVal datum As DateTime)
        ResetKalender()
        ctlKalender.SetSelectionRange(datum, datum)
        If AnsichtArt = tpAnsichtArt.Wochenansicht Then
            LadeWochenansicht(False)
        Else
            LadeTagesansicht(False)
        End If
    End Sub
    ''' <summary>
    ''' Only moves the selection to today, in the shape of the current view. No view object is
    ''' rebuilt here.
    ''' </summary>
    Private Sub ShowHeute()
        If AnsichtArt = tpAnsichtArt.Tagesansicht Then
            ctlKalender.SetSelectionRange(Date.Today, Date.Today)
        Else
            If AnsichtArt = tpAnsichtArt.Wochenansicht Then
                ctlKalender.SetSelectionRange(UtilDate.GetFirstDateOfWeek(Date.Today), UtilDate.GetLastDateOfWeek(Date.Today, clsKalenderWoche.WochenScalaTage))
            Else
                If AnsichtArt = tpAnsichtArt.Monatsansicht Then
                    ctlKalender.SetSelectionRange(DateSerial(Date.Today.Year, Date.Today.Month, 1), DateSerial(Date.Today.Year, Date.Today.Month, Date.DaysInMonth(Date.Today.Year, Date.Today.Month)))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A single-day appointment opens the day view; any other opens the week view. The appointment
    ''' is only stored here. The Lade* methods do not select it, so the next LoadKalender run picks
    ''' it up.
    ''' </summary>
    Public Sub ShowTermin(ByVal tm As tpTermin)
        ResetKalender()
        ctlKalender.SetSelectionRange(tm.Anfang, tm.Anfang)
        If tm.Eintägig Then
            LadeTagesansicht(False)
            TerminZurAuswahl = tm
        Else
            LadeWochenansicht(False)
            TerminZurAuswahl = tm
        End If
    End Sub
    ''' <summary>
    ''' Places the button directly above the grid, as tall as the month-week strip and as wide as
    ''' the row headers.
    ''' </summary>
    Public Sub SetAlleAnzeigenButtonSize()
        btnAlleAnzeigen.Height = ctlMonatWochen.Height
        btnAlleAnzeigen.Width = grdTermine.RowHeadersWidth
        btnAlleAnzeigen.Left = grdTermine.Left
        btnAlleAnzeigen.Top = grdTermine.Top - btnAlleAnzeigen.Height
    End Sub
#End Region

#Region " Refresh Timer."
    ''' <summary>
    ''' A Windows Forms timer, so Tick runs on the UI thread.
    ''' </summary>
    Private RefreshTimer As Timer
    ''' <summary>
    ''' Stops any running timer first, then creates and starts a new one only if the setting is on.
    ''' The stored interval is in seconds, with a default of 10 and so 10000 ms. It must be
    ''' positive, because Timer.Interval rejects values below 1.
    ''' </summary>
    Public Sub StartRefreshTimer()
        StopRefreshTimer()
        If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "RefreshTimerAktiv", False) Then
            RefreshTimer = New Timer()
            AddHandler RefreshTimer.Tick, AddressOf RefreshTimer_Tick
            RefreshTimer.Interval = RegistryInt.GetSetting(RegistrySection.TerminPlaner, "RefreshTimerInterval", 10) * 1000
            RefreshTimer.Start()
        End If
    End Sub
    Public Sub StopRefreshTimer()
        If RefreshTimer IsNot Nothing Then
            RefreshTimer.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Each tick first tries to start the background sync and then reloads the active view with
    ''' RefreshImmer True, so the month view reloads as well.
    ''' </summary>
    Public Sub RefreshTimer_Tick(myObject As Object, myEventArgs As EventArgs)
        GoogleAutoSyncStarten()
        LoadKalender(True)
    End Sub
#End Region

#Region " Parkplatz "

    ''' <summary>
    ''' Repaints the tab control after the splitter has been moved.
    ''' </summary>
    Private Sub TpSplitContainerMain_SplitterMoved(sender As Object, e As System.Windows.Forms.SplitterEventArgs) Handles TpSplitContainerMain.SplitterMoved
        TabCtlMain.Refresh()
    End Sub

    ''' <summary>
    ''' The side forms are created when their tab is first selected. Every later selection reloads
    ''' their appointments.
    ''' </summary>
    Private Sub TabCtlMain_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabCtlMain.Selecting
        If e.TabPage Is Nothing Then Exit Sub
        If e.TabPage.Name = TabPageParkplatz.Name Then
            ShowParkplatzTermine()
        ElseIf e.TabPage.Name = TabPageKD.Name Then
            ShowKundendienstTermine()
        End If
    End Sub

    ''' <summary>
    ''' The form is created and hosted in its tab only once. If LoadParkplatz already opened it as a
    ''' separate window, this only reloads it.
    ''' </summary>
    Public Sub ShowParkplatzTermine()
        If ParkplatzForm Is Nothing Then
            ParkplatzForm = New tpParkplatz(Me)
            SubFormHolderPark.SubForm = ParkplatzForm
            ParkplatzForm.ShowParkplatzTermine()
        Else
            ParkplatzForm.ShowParkplatzTermine()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ShowParkplatzTermine, for the customer-service form and its tab.
    ''' </summary>
    Public Sub ShowKundendienstTermine()
        If ParkplatzKDForm Is Nothing Then
            ParkplatzKDForm = New tpParkplatzKD(Me)
            SubFormHolderKD.SubForm = ParkplatzKDForm
            ParkplatzKDForm.ShowKundendienstTermine()
        Else
            ParkplatzKDForm.ShowKundendienstTermine()
        End If
    End Sub

    ''' <summary>
    ''' In the separate-window mode each form is opened on its own and its tab removed. The
    ''' customer-service tab stays only when the default value matches the customer-service module
    ''' and the program runs in full mode; otherwise the tab is removed.
    ''' </summary>
    Private Sub LoadParkplatz()
        If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "ParkplatzExtraFenster", False) Then
            ParkplatzForm = New tpParkplatz(Me)
            ParkplatzForm.EvrovanFormWindowSaveOption = FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
            ParkplatzForm.Show()
            ParkplatzForm.ShowParkplatzTermine()
            TabCtlMain.TabPages.Remove(TabPageParkplatz)
        End If

        If Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Kundendienst", 10) = ProgLog.EvrovanModul.Kundendienst AndAlso App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Vollmodus Then
            If RegistryBool.GetSetting(RegistrySection.TerminPlaner, "ParkplatzKDExtraFenster", False) Then
                ParkplatzKDForm = New tpParkplatzKD(Me)
                ParkplatzKDForm.EvrovanFormWindowSaveOption = FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
                ParkplatzKDForm.Show()
                ParkplatzKDForm.ShowKundendienstTermine()
                TabCtlMain.TabPages.Remove(TabPageKD)
            End If
        Else
            TabCtlMain.TabPages.Remove(TabPageKD)
        End If
    End Sub


#End Region


#Region " Google Sync Termine "
    ''' <summary>
    ''' Runs the sync off the UI thread. GoogleAutoSyncStarten starts it and GoogleAutoSyncStoppen
    ''' asks it to cancel.
    ''' </summary>
    Private WithEvents _GoogleSyncBackgroundWorker As New System.ComponentModel.BackgroundWorker
    Private _GKalAutoAbgleich As Boolean = False
    ''' <summary>
    ''' Minutes between automatic syncs. LoadGoogleButtons replaces this initial value with the
    ''' provider's setting.
    ''' </summary>
    Private _GoogleRefreshIntervallMinuten As Integer = 1000

    ''' <summary>
    ''' Called from the timer tick on the UI thread. RunWorkerAsync throws while the worker is busy,
    ''' so a running worker is asked to cancel and messages are pumped until it has finished.
    ''' GoogleSyncStarten does not check for cancellation, so this wait lasts until the current run
    ''' ends.
    ''' </summary>
    Private Sub GoogleAutoSyncStarten()
        If _GKalAutoAbgleich Then
            _GoogleSyncBackgroundWorker.WorkerSupportsCancellation = True
            'Hier checken ob es laeuft, vielleicht noch abbrechen!...
            If _GoogleSyncBackgroundWorker.IsBusy Then
                _GoogleSyncBackgroundWorker.CancelAsync()
                While _GoogleSyncBackgroundWorker.IsBusy
                    Application.DoEvents()
                End While
            End If
            _GoogleSyncBackgroundWorker.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Only requests cancellation and does not wait, because it runs while the form is closing.
    ''' </summary>
    Private Sub GoogleAutoSyncStoppen()
        If _GKalAutoAbgleich Then
            If _GoogleSyncBackgroundWorker.IsBusy Then
                _GoogleSyncBackgroundWorker.CancelAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. Only InvalidOperationException is caught here; other exceptions are
    ''' not handled in this method.
    ''' </summary>
    Private Sub _GoogleSyncBackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _GoogleSyncBackgroundWorker.DoWork
        Try
            GoogleSyncStarten()
        Catch ex As System.InvalidOperationException
            'Hier sollte es gefangen werden, deswegen keine Meldung
        End Try
    End Sub
    ''' <summary>
    ''' Skips the run while the last change plus the interval lies in the future. For example, with
    ''' a 15-minute interval and the last change at 10:00, a tick at 10:10 exits because 10:15 is
    ''' still ahead. Label updates go through Invoke because this runs on the worker thread.
    ''' </summary>
    Private Sub GoogleSyncStarten()
        If _GKalAutoAbgleich Then
            If tpGKalenderAbgleichProvider.Abgleich_TpLastChanged.AddMinutes(_GoogleRefreshIntervallMinuten) > Date.Now Then Exit Sub
            lblLetzterAbgleich.Invoke(New DelSetAbgleichLabelText(AddressOf SetAbgleichLabelText), "Abgleich läuft..")
            tpGKalenderAbgleichProvider.AlleTermineAbgleichen()
            LoadLetzterAbgleichLabel()
        End If
    End Sub

    ''' <summary>
    ''' Shows the sync buttons and puts the interval text into the menu entry. Automatic sync is
    ''' offered and its local on/off state loaded only when the provider reports that it can be
    ''' enabled.
    ''' </summary>
    Private Sub LoadGoogleButtons()
        btnGoogleSync.Visible = True
        btnGSyncMenu.Visible = True
        SepGMenu.Visible = True
        _GoogleRefreshIntervallMinuten = tpGKalenderAbgleichProvider.Abgleich_AutoSyncIntervallMinuten
        GSyncMenu_AutomatischAbgleichen.Text = "Automatisch alle " & tpGKalenderAbgleichProvider.GetAutoSyncIntervallMinutenText(_GoogleRefreshIntervallMinuten) & " abgleichen"
        If tpGKalenderAbgleichProvider.Abgleich_AutoSyncAktivierbar Then
            GSyncMenu_Separator1.Visible = True
            GSyncMenu_AutomatischAbgleichen.Visible = True
            _GKalAutoAbgleich = tpGKalenderAbgleichProvider.Abgleich_AutoSyncLokalAktiv
            SetGMenuAuswahlPicture()
        End If
        LoadLetzterAbgleichLabel()
    End Sub
    ''' <summary>
    ''' Manual sync runs on the UI thread behind a wait cursor and then reloads the active view,
    ''' including the month view.
    ''' </summary>
    Private Sub btnGoogleSync_Click(sender As Object, e As System.EventArgs) Handles btnGoogleSync.Click
        Cursor = Cursors.WaitCursor
        tpGKalenderAbgleichProvider.AlleTermineAbgleichen()
        LoadLetzterAbgleichLabel()
        LoadKalender(True)
        Cursor = Cursors.Default
    End Sub
    Private Sub GSyncMenu_Konfiguration_Click(sender As Object, e As System.EventArgs) Handles GSyncMenu_Konfiguration.Click
        Dim mc As Quatero.Terminplaner.tpGKalenderManager = tpGKalenderManager.Create()
        mc.Show()
        mc.SetAnsicht(tpGKalenderManager.AnsichtOption.KalenderUndMonteure)
    End Sub
    Private Sub GSyncMenu_GoogleKalender_Click(sender As Object, e As System.EventArgs) Handles GSyncMenu_GoogleKalender.Click
        tpGKalenderAbgleichProvider.GoogleKalenderÖffnen()
    End Sub
    ''' <summary>
    ''' Toggles automatic sync and stores the choice with the provider. Automatic sync depends on
    ''' the refresh timer, because the timer tick starts it. If the timer is off, the user can turn
    ''' it on; declining reverts the toggle and stops any running sync.
    ''' </summary>
    Private Sub GSyncMenu_AutomatischAbgleichen_Click(sender As Object, e As System.EventArgs) Handles GSyncMenu_AutomatischAbgleichen.Click
        _GKalAutoAbgleich = CBool(IIf(_GKalAutoAbgleich = True, False, True))
        SetGMenuAuswahlPicture()
        tpGKalenderAbgleichProvider.Abgleich_AutoSyncLokalAktiv = _GKalAutoAbgleich
        If _GKalAutoAbgleich AndAlso Not RegistryBool.GetSetting(RegistrySection.TerminPlaner, "RefreshTimerAktiv", False) Then
            If EvrovanMsgBox.Show("Das automatische Kalender aktualsieren ist nicht aktiv. Für den automatischen Abgleich muss dieser aktiviert werden!", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureExclamation, "Aktivieren", "Abbrechen", "Automatischer Terminabgleich") = EvrovanMsgBoxResult.EvrovanYes Then
                RegistryBool.SaveSetting(RegistrySection.TerminPlaner, "RefreshTimerAktiv", True)
                StartRefreshTimer()
            Else
                _GKalAutoAbgleich = False
                SetGMenuAuswahlPicture()
                tpGKalenderAbgleichProvider.Abgleich_AutoSyncLokalAktiv = _GKalAutoAbgleich
                GoogleAutoSyncStoppen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The check mark appears only when automatic sync is on and the refresh timer is active,
    ''' because both are needed for syncing to happen.
    ''' </summary>
    Private Sub SetGMenuAuswahlPicture()
        If _GKalAutoAbgleich AndAlso RegistryBool.GetSetting(RegistrySection.TerminPlaner, "RefreshTimerAktiv", False) Then
            GSyncMenu_AutomatischAbgleichen.Image = Quatero.Basis.App.Bilder.GetMenueImage("Auswahl")
        Else
            GSyncMenu_AutomatischAbgleichen.Image = Nothing
        End If
    End Sub
    Private Sub LoadLetzterAbgleichLabel()
        Dim LastChange As Date = tpGKalenderAbgleichProvider.Abgleich_TpLastChanged
        ' The 1/1/1900 value is treated as "never synced" and hides the label. All label changes
        ' go through Invoke, because this method is also reached from the worker thread.
        If LastChange = #1/1/1900# Then
            lblLetzterAbgleich.Invoke(New DelSetAbgleichLabelVisibility(AddressOf SetAbgleichLabelVisibility), False)
        Else
            lblLetzterAbgleich.Invoke(New DelSetAbgleichLabelVisibility(AddressOf SetAbgleichLabelVisibility), True)
            lblLetzterAbgleich.Invoke(New DelSetAbgleichLabelText(AddressOf SetAbgleichLabelText), "Letzter Abgleich " & LastChange.ToShortDateString & " " & LastChange.ToShortTimeString)
        End If
    End Sub

    Private Sub SetAbgleichLabelText(ByVal Text As String)
        lblLetzterAbgleich.Text = Text
    End Sub
    ''' <summary>
    ''' Delegate types that let Control.Invoke run the label updates on the UI thread.
    ''' </summary>
    Private Delegate Sub DelSetAbgleichLabelText(ByVal Text As String)
    Private Sub SetAbgleichLabelVisibility(ByVal Visible As Boolean)
        lblLetzterAbgleich.Visible = Visible
    End Sub
    Private Delegate Sub DelSetAbgleichLabelVisibility(ByVal Visible As Boolean)

#End Region


#Region " Maps "
    ''' <summary>
    ''' -1 means no object type has been put on the map yet. MapsAuswahlCheckEinträge resets both
    ''' ids when a new map is started.
    ''' </summary>
    Public Property Maps_TypId_Fälligkeiten As Integer = -1
    Public Property Maps_TypId_Parkplatz As Integer = -1

    Public Property MapsProvider As New MapsProvider
    ''' <summary>
    ''' Returns True straight away when the map selection is empty. Otherwise the user chooses
    ''' between appending to the existing locations and starting a new map, which clears the
    ''' provider and both type ids. A cancel result returns False so the caller can abort.
    ''' </summary>
    Public Function MapsAuswahlCheckEinträge() As Boolean
        Dim Eintraege As Integer = MapsProvider.LocationsList.Count
        If Eintraege <= 0 Then Return True
        Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show(String.Format("Es sind bereits {0} Standorte in der Kartenauswahl", Eintraege), _
                                                         EvrovanMsgBoxStyle.ButtonYesNo, "Anhängen", "Neue Karte", "Kartenauswahl")
        If result = EvrovanMsgBoxResult.EvrovanCancel Then Return False
        If result = EvrovanMsgBoxResult.EvrovanNo Then
            MapsProvider.NeueKarte()
            Maps_TypId_Fälligkeiten = -1
            Maps_TypId_Parkplatz = -1
        End If
        Return True
    End Function

#End Region
End Class
