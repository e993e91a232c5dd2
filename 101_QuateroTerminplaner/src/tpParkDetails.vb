' Provides a dialog for creating or editing a ParkplatzTermin record. The constructor picks create
' or edit mode depending on whether a record is passed in, and hands the date, time, customer and
' project controls to a shared tpTerminDetailsProvider. On Load, LoadFormular fills the lookup
' combos from SQL queries and sets defaults. LoadTermin then overwrites those defaults with the
' record's values in edit mode. Saving copies the control values back into the record, checks for
' concurrent edits by comparing timestamp bytes, calls Anlegen or Speichern, and closes with OK;
' any other way of closing is reported as Cancel.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls

Public Partial Class tpParkDetails

    Private Enum AnsichtStatus
        Anlegen
        Bearbeiten
    End Enum

    ''' <summary>
    ''' Set once in the constructor; decides whether saving inserts a new record or updates the
    ''' loaded one.
    ''' </summary>
    Private _Ansicht As AnsichtStatus
    ''' <summary>
    ''' Holds the date/time, duration, customer and project logic; this form calls it for the
    ''' duration, the whole-day state and the final start and end values.
    ''' </summary>
    Private _TmDetailsProvider As tpTerminDetailsProvider
    Private _ParkTermin As ParkplatzTermin
    ''' <summary>
    ''' Snapshot taken in LoadTermin; it stays Nothing in create mode, and the save-time conflict
    ''' check is skipped while it is Nothing.
    ''' </summary>
    Private _ParkTerminZeitstempel As Byte() = Nothing


#Region "Konstruktor"

    ''' <summary>
    ''' Passing Nothing makes the form open in create mode.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(ByVal ParkTermin As ParkplatzTermin)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        _TmDetailsProvider = New tpTerminDetailsProvider(Me, _
                                          Me.dtpVon, _
                                          Me.dtpBis, _
                                          Me.cmbZeitVon, _
                                          Me.cmbZeitBis, _
                                          Me.chkGanztägig, _
                                          Me.txtDauer, _
                                          Me.txtKunde, _
                                          Me.txtKundeName, _
                                          Me.KundeBonitätPictureBox, _
                                          Me.btnKunde, _
                                          Me.cmbProjekt, _
                                          Me.btnProjekt, _
                                          Me.cmbTerminart)

        Me.EvrovanFormTabWithEnterExcludeControls.Add(txtBeschreibung)
        Me.EvrovanFormTabWithEnterExcludeControls.Add(btnSpeichern)

        ' The mode suffix is appended to the title text set in the designer.
        If ParkTermin Is Nothing Then
            _Ansicht = AnsichtStatus.Anlegen
            Me.Text &= " anlegen"
        Else
            _Ansicht = AnsichtStatus.Bearbeiten
            Me.Text &= " bearbeiten"
            _ParkTermin = ParkTermin
        End If

    End Sub

#End Region


#Region "Form Handling"

    Private Sub tpParkDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles MyBase.FormClosing
        ' Any close that did not already set OK, such as the window's close box or Abbrechen,
        ' becomes Cancel, so callers only need to test for OK.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub tpParkDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        ' Order matters: LoadTermin must run after LoadFormular, otherwise the defaults would
        ' replace the record's values.
        LoadFormular()
        LoadTermin()

    End Sub

    Private Sub LoadFormular()
        ' Monteur
        cmbPersonal.DataSource = tpConnect.SqlConnector.GetData( _
            "SELECT -1 As RessourceId, '' As Bezeichnung, 0 As SortID " & _
            "UNION ALL  " & _
            "(SELECT o.RessourceId, o.Bezeichnung, o.SortID " & _
            "FROM pm_Objekte As o INNER JOIN pm_Objekttypen As t ON o.TypId=t.TypId " & _
            "WHERE o.Aktiviert=1)  " & _
            "ORDER BY SortID ")

        cmbPersonal.DisplayMember = "Bezeichnung"
        cmbPersonal.ValueMember = "RessourceId"
        cmbPersonal.SelectedValue = -1

        ' Terminart
        cmbTerminart.DataSource = tpConnect.SqlConnector.GetData( _
            "SELECT pm_Projekte.ProjektID, pm_Projekte.Bezeichnung " & _
            "FROM pm_Projekte " & _
            "WHERE (((pm_Projekte.Bezeichnung)<>'Alle')) " & _
            "ORDER BY pm_Projekte.Bezeichnung")

        cmbTerminart.DisplayMember = "Bezeichnung"
        cmbTerminart.ValueMember = "ProjektID"
        cmbTerminart.DropDownWidth = 200
        ' The default Terminart comes from the Vorgabe setting, or 0 if none is found.
        cmbTerminart.SelectedValue = Vorgabe.GetVorgabewert("Terminart", 0)

        ' Projekt
        _TmDetailsProvider.LoadProjekt(0)

        ' Sachbearbeiter und Zuständiger
        Dim strSql As String = "SELECT -1 As RessourceID, '' As Bezeichnung " & _
                   "UNION ALL  " & _
                   "SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung  " & _
                   "FROM pm_Ressourcen  " & _
                   "WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle'))  " & _
                   "ORDER BY Bezeichnung"

        ' Sachbearbeiter
        cmbSachbearbeiter.DataSource = tpConnect.SqlConnector.GetData(strSql)
        cmbSachbearbeiter.DisplayMember = "Bezeichnung"
        cmbSachbearbeiter.ValueMember = "RessourceID"
        ' Sachbearbeiter defaults to the current user's ID, or 0 when there is none; Zuständiger
        ' stays blank.
        cmbSachbearbeiter.SelectedValue = UtilInt.NZ(ZugriffRecht.GetCurrentUserID, 0)

        ' Zuständiger
        cmbZuständiger.DataSource = tpConnect.SqlConnector.GetData(strSql)
        cmbZuständiger.DisplayMember = "Bezeichnung"
        cmbZuständiger.ValueMember = "RessourceID"
        cmbZuständiger.SelectedValue = -1

        '-- Von/Bis --
        Dim DatumVorgabe As Date = Date.Today
        Dim vorgabewertVon As Byte
        Dim vorgabewertBis As Byte

        ' Start and end hours of the time scale come from settings, defaulting to 6 and 22; an end
        ' of 24 is reduced to 23, because a Date hour must be below 24.
        vorgabewertVon = Vorgabe.GetVorgabewert("TerminScalaVon", 6)
        vorgabewertBis = Vorgabe.GetVorgabewert("TerminScalaBis", 22)
        vorgabewertBis = IIf(vorgabewertBis = 24, 23, vorgabewertBis)

        'ZeitScala füllen
        Dim h As Double
        Dim vonZeit As Date
        Dim bisZeit As Date

        cmbZeitVon.FormattingEnabled = True
        cmbZeitVon.FormatString = "HH:mm"
        cmbZeitBis.FormattingEnabled = True
        cmbZeitBis.FormatString = "HH:mm"
        ' Builds half-hour entries: with 6 to 22 this gives 33 items, 06:00, 06:30 … 22:00. For h
        ' = 6.5, Floor gives hour 6 and the fraction 0.5 × 60 gives 30 minutes; the 1899-12-31
        ' date only carries the time.
        For h = vorgabewertVon To vorgabewertBis Step 0.5
            cmbZeitVon.Items.Add(New Date(1899, 12, 31, Math.Floor(h), UtilDouble.GetNachkomma(h) * 60, 00))
            cmbZeitBis.Items.Add(New Date(1899, 12, 31, Math.Floor(h), UtilDouble.GetNachkomma(h) * 60, 00))
        Next

        ' The default start is today at the start hour. The end is the start plus
        ' tpTermin.VorgabeTerminDauer hours, capped at the end hour: with a start hour of 20, a
        ' duration of 3 and an end hour of 22, the result is 23:00, which gets cut back to 22:00.
        DatumVorgabe = DatumVorgabe.AddHours(UtilDouble.NZ(vorgabewertVon, 6))
        vonZeit = DatumVorgabe
        bisZeit = vonZeit.AddHours(tpTermin.VorgabeTerminDauer)
        If bisZeit.Hour >= vorgabewertBis Then bisZeit = New Date(bisZeit.Year, bisZeit.Month, _
                                                                    bisZeit.Day, vorgabewertBis, _
                                                                    0, 0)
        cmbZeitVon.Text = vonZeit.ToShortTimeString
        cmbZeitBis.Text = bisZeit.ToShortTimeString

        ' Both pickers get the same day before SetDauer is called, so the duration is based on the
        ' defaults just set.
        dtpVon.Value = DatumVorgabe
        dtpBis.Value = DatumVorgabe
        _TmDetailsProvider.SetDauer()
        dtpVon.ValueChangedCallback = New EvrovanDateTimePicker_ValueChanged( _
                AddressOf _TmDetailsProvider.DatumVonDateTimePicker_ValueChangedThreadSave)

        ' Applies the enabled state for the checkbox's initial value, since no CheckedChanged
        ' event has fired yet.
        SetZeitraumStatus()

    End Sub

    Private Sub LoadTermin()

        ' In create mode there is no record, so the defaults remain.
        If _ParkTermin Is Nothing Then Return

        ' Kept so that btnSpeichern_Click can tell whether the stored record changed while this
        ' dialog was open.
        _ParkTerminZeitstempel = _ParkTermin.GetZeitstempel

        cmbPersonal.SelectedValue = _ParkTermin.RessourceID
        cmbTerminart.SelectedValue = _ParkTermin.ProjektID
        ' Project, Sachbearbeiter and Zuständiger are matched by display text rather than by ID,
        ' and they are read back the same way on save.
        cmbProjekt.Text = _ParkTermin.ProjektNr
        txtBeschreibung.Text = _ParkTermin.Beschreibung
        cmbSachbearbeiter.Text = _ParkTermin.Sachbearbeiter
        cmbZuständiger.Text = _ParkTermin.Zuständiger
        txtKunde.Text = _ParkTermin.KundenNr
        ' Called after txtKunde is filled so the provider works with the loaded customer number.
        _TmDetailsProvider.SetAdrname()

        chkZeitraum.Checked = _ParkTermin.ZeitraumAktiv
        ' Time fields are loaded only for an active period; otherwise the LoadFormular defaults
        ' remain, disabled through SetZeitraumStatus.
        If _ParkTermin.ZeitraumAktiv Then
            dtpVon.Value = _ParkTermin.Anfang
            dtpBis.Value = _ParkTermin.Ende
            cmbZeitVon.Text = _ParkTermin.Anfang.ToShortTimeString
            cmbZeitBis.Text = _ParkTermin.Ende.ToShortTimeString
            _TmDetailsProvider.SetDauer()
            ' Whole-day is set last, after the times and the duration are in place.
            chkGanztägig.Checked = _ParkTermin.Ganztägig
        End If
    End Sub

#End Region


#Region "Zeitraum"

    Private Sub chkZeitraum_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles chkZeitraum.CheckedChanged

        SetZeitraumStatus()

    End Sub

    ''' <summary>
    ''' The Zeitraum fields follow the checkbox; when they are enabled, the provider re-applies the
    ''' whole-day state to the time controls.
    ''' </summary>
    Private Sub SetZeitraumStatus()
        'Zeitraum aktivieren
        FelderEnabledSetzen("Zeitraum", chkZeitraum.Checked)
        If chkZeitraum.Checked Then _TmDetailsProvider.SetGangztägigStatus()
    End Sub

#End Region


#Region "Button Speichern/Abbrechen"

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnAbbrechen.Click

        ' DialogResult is left unset here, so FormClosing turns it into Cancel.
        Me.Close()

    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSpeichern.Click

        If _Ansicht = AnsichtStatus.Anlegen Then

            ' The record is created only on save, so cancelling in create mode leaves nothing
            ' behind.
            _ParkTermin = New ParkplatzTermin

        ElseIf _Ansicht = AnsichtStatus.Bearbeiten Then

            ' Compares the timestamp from load time with the current one. If they differ the user
            ' is asked, and anything but Yes returns with the dialog still open and the edits
            ' kept.
            If Not _ParkTerminZeitstempel Is Nothing Then
                If Not UtilArray.HaveByteArraysSameValues(_ParkTerminZeitstempel, _ParkTermin.GetZeitstempel) Then
                    Dim rc As EvrovanMsgBoxResult
                    rc = EvrovanMsgBox.Show("Der Termin wurde zwischenzeitlich von einem anderem Benutzer bearbeitet!", EvrovanMsgBoxStyle.ButtonYesNo, _
                                         "Überschreiben", "Abbrechen", "!!! Achtung !!!")
                    If rc <> EvrovanMsgBoxResult.EvrovanYes Then Return
                End If
            End If

        End If

        ' Choosing the blank Personal entry stores -1 as the RessourceID.
        _ParkTermin.RessourceID = cmbPersonal.SelectedValue
        _ParkTermin.ProjektID = cmbTerminart.SelectedValue
        _ParkTermin.KundenNr = UtilInt.NZ(txtKunde.Text)
        _ParkTermin.ProjektNr = UtilString.NZ(cmbProjekt.Text)
        _ParkTermin.Zuständiger = UtilString.NZ(cmbZuständiger.Text)
        _ParkTermin.Sachbearbeiter = UtilString.NZ(cmbSachbearbeiter.Text)


        _ParkTermin.ZeitraumAktiv = chkZeitraum.Checked
        ' With the period inactive, Anfang, Ende and Ganztägig are left untouched, so in edit mode
        ' the earlier values stay on the record.
        If chkZeitraum.Checked Then
            _ParkTermin.Ganztägig = chkGanztägig.Checked
            _ParkTermin.Anfang = _TmDetailsProvider.GetTerminVon
            _ParkTermin.Ende = _TmDetailsProvider.GetTerminBis
        End If
        _ParkTermin.Beschreibung = UtilString.NZ(txtBeschreibung.Text)


        ' Speichern der Daten
        If _Ansicht = AnsichtStatus.Anlegen Then
            _ParkTermin.Anlegen()
        ElseIf _Ansicht = AnsichtStatus.Bearbeiten Then
            _ParkTermin.Speichern()
        End If

        ' OK is set before Close so that FormClosing keeps it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

#End Region

End Class
