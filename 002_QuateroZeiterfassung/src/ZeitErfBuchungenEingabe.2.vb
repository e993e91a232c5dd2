' Code-behind for a time-booking entry form. The constructor adds the type choices and applies the
' field layout; it then fills the selection combos from the database and finally calls neuAnlegen.
' Each LoadXxxCmb method queries a table into a shared DataTable field and sets the combo's
' display, value and autocomplete columns. The matching JIT load handler later binds that same
' table to the combo's drop-down grid and sets column widths. The handlers for project, employee
' and crew reload their table if it is still Nothing. AktControl reruns both the loading and the
' layout, so the form can be refreshed after construction.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Partial Public Class ZeitErfBuchungenEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' The system double-click interval as a TimeSpan, read once when the form is created.
    ''' </summary>
    Private Property DblClickTime As TimeSpan = TimeSpan.FromMilliseconds(SystemInformation.DoubleClickTime)

#Region "variablendeklarationen"
    Dim objTT As New ToolTip
    Dim blnNeueEingabe As Boolean = False
    Dim blnAZSchonGeholt As Boolean = False
    Public Property BuchungMitarbeiter As Boolean = True
    Dim intSatzID As Integer = -1  'Wenn - dann Fehler, wenn ID für einen neu anzulegenden DB-Satz
    Dim dtStdVon As Date = UtilDate.NZ("01.01.1900 07:00") 'Vorgabe-Wert für Von
    Dim dtstdBis As Date = UtilDate.NZ("01.01.1900 16:45") 'Vorgabe-Wert für Bis
    'Ausrüstung aufs Zeitkonto
    Private intAusstattungAdrNummer As Integer = 0
    Private intAusstattungNummer As Integer = 0
    Private strAusstattungBeschreibung As String = ""
    ''' <summary>
    ''' True only when the stored default "chkAuswahlAufklappen" is the string "-1" (the VB value of
    ''' True); the fallback "0" and any other value give False.
    ''' </summary>
    Dim blnIsProjAutomatischAufklappen As Boolean = UtilBool.NZ(Vorgabe.GetVorgabewert("chkAuswahlAufklappen", "0").Equals("-1"), False)
    Private _blnKSTManuellGeändert As Boolean = True
    ''' <summary>
    ''' Starts at -1, which no real month (1 to 12) can equal, so the first month compared against
    ''' it always counts as different.
    ''' </summary>
    Private LastDateMonth As Integer = -1
    Private blnUrlaubKrankAbfrage As Boolean = True
#End Region

#Region "Elemente anpassen (Primär an der Start-, ansonsten bei Bedarf nötig)"
    ''' <summary>
    ''' frmParent must be set before FelderAnpassen, because that method reads
    ''' frmParent.KonfStundenberechung. BuchungMitarbeiter still has its default True at this point,
    ''' so construction always loads the employee combo rather than the crew combo. neuAnlegen runs
    ''' last, after the combos and field states are in place.
    ''' </summary>
    Public Sub New(ByVal _frmBuchungen As Quatero.Zeiterfassung.ZeitErfBuchungen)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        frmParent = _frmBuchungen
        ' The empty first entry lets a booking carry no special type.
        cmbTyp.Items.Add("")
        cmbTyp.Items.Add("Zeitausgleich")
        cmbTyp.Items.Add("Überstunden bez.")
        cmbTyp.Items.Add("Auslöse")
        FelderAnpassen()
        SetDoubleBuffered(grpBox)
        LoadDataInCmbs()
        SetToolTip()
        BuchenSperrenFreigeben()

        neuAnlegen(False, False)

    End Sub

    ''' <summary>
    ''' Preselects the logged-in person only if that number exists as an address in the personnel
    ''' group; otherwise the employee combo stays empty. Value and text are both set so the combo
    ''' shows the number without a lookup.
    ''' </summary>
    Private Sub ZeitErfBuchungenEingabe_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If Quatero.Adressen.Allgemein.Adresse.Exists(m_ZeitErfMain.PersonalNr, Quatero.Adressen.Allgemein.AdrGruppe.Personal) Then
            Me.cmbMitarbeiter.EvrovanJITSelectedValue = m_ZeitErfMain.PersonalNr
            Me.cmbMitarbeiter.EvrovanJITSelectedText = m_ZeitErfMain.PersonalNr
        End If

    End Sub

    Private Sub SetToolTip()
        objTT.SetToolTip(btnNeuAnlegen, "Neuen Buchungssatz anlegen (F2)")
        objTT.SetToolTip(cmdBuchen, "Eingabe buchen")
    End Sub

    ''' <summary>
    ''' Sets which time fields take input, according to the parent's hour-calculation mode.
    ''' Arbeitsstunden: start and end are cleared and locked, and pause and hours are typed in.
    ''' SollGleichIst: all four fields are cleared and locked. Any other mode: start, end and pause
    ''' are editable and the hours box is read-only.
    ''' </summary>
    Private Sub FelderAnpassen()
        Select Case frmParent.KonfStundenberechung
            Case ZeitErfBuchungsTypen.Arbeitsstunden
                Me.stbVon.Text = ""
                Me.stbBis.Text = ""
                Me.stbVon.Enabled = False
                Me.stbBis.Enabled = False
                Me.stbPause.Enabled = True
                Me.txtStunden.Enabled = True
                Me.txtStunden.ReadOnly = False
                Me.stbVon.TabStop = False
                Me.stbBis.TabStop = False
                Me.stbPause.TabStop = True
                Me.txtStunden.TabStop = True
            Case ZeitErfBuchungsTypen.SollGleichIst
                Me.stbVon.Enabled = False
                Me.stbBis.Enabled = False
                Me.stbPause.Enabled = False
                Me.txtStunden.Enabled = False
                Me.stbVon.Text = ""
                Me.stbBis.Text = ""
                Me.stbPause.Text = ""
                Me.txtStunden.Text = ""
                Me.stbVon.TabStop = False
                Me.stbBis.TabStop = False
                Me.stbPause.TabStop = False
                Me.txtStunden.TabStop = False
            Case Else
                Me.stbVon.Enabled = True
                Me.stbBis.Enabled = True
                Me.stbPause.Enabled = True
                Me.txtStunden.ReadOnly = True
                Me.stbVon.TabStop = True
                Me.stbBis.TabStop = True
                Me.stbPause.TabStop = True
                Me.txtStunden.TabStop = True
        End Select

        ' Each registry flag that is True disables its field, and a missing flag reads as False,
        ' so the field stays enabled. These flags are applied after the mode switch above and are
        ' independent of it.
        Me.txtMulti.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbMulti", False)
        Me.txtLohn.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbLohnkosten", False)
        Me.cmbKST.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbKST", False)
        Me.cmbLA.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbLA", False)
        Me.txtBemerkung.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbBem", False)
        Me.cmbTyp.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbTyp", False)
        Me.cmbÜstKat.Enabled = Not Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.ZeiterfassungBuchungen, "FeldAusbUeKat", False)

    End Sub

    ''' <summary>
    ''' Reloads every combo from the database, picking up rows added since the form opened, and then
    ''' reapplies the field layout.
    ''' </summary>
    Public Overloads Sub AktControl()
        LoadDataInCmbs()
        FelderAnpassen()
    End Sub
#End Region

#Region "Drop Down Click -> Alle Daten nachladen"

    ''' <summary>
    ''' The employee and crew combos are exclusive: whichever loader runs also hides the other's
    ''' label, combo and (for crews) the name box.
    ''' </summary>
    Private Sub LoadDataInCmbs()
        LoadProjektCmb()
        If Me.BuchungMitarbeiter Then
            LoadMitarbeiterCmb()
        Else
            LoadKolonnenCmb()
        End If
        LoadLohnartCmb()
        LoadKSTCmb()
        LoadAusloeseCmb()
    End Sub

    Private Sub LoadProjektCmb()
        ' Small documents (KleinteilKopf) and projects are merged into one list. ProjektArt is 'W'
        ' for Art 6 or 7, 'R' for other small documents and 'P' for projects. Projects appear only
        ' if an Auftrag row has the same number, and their status text may be NULL when no status
        ' row matches. UNION also drops exact duplicate rows.
        m_ProjektDataTable = SqlConnect.GetData("SELECT KK.Nummer AS ProjektNr, ProjektArt = CASE Art WHEN 6 THEN 'W' WHEN 7 THEN 'W' ELSE 'R' END, KK.Suchname, CASE KK.Art WHEN 0 THEN 'Angebot' WHEN 1 THEN 'Rechnung' WHEN 2 THEN 'Lieferschein' WHEN 3 THEN 'Rechnung' WHEN 4 THEN 'Gutschrift' WHEN 5 THEN 'Arbeitsauftrag' WHEN 6 THEN 'Wartungsauftrag' WHEN 7 THEN 'Wartungsrechnung' WHEN 8 THEN 'Auftrag' ELSE '' END As Status, KK.Bezeichnung From KleinteilKopf As KK " & _
                                                "UNION SELECT P.ProjektNr, 'P', P.KundenSuchName, AuS.StatusText, P.Bezeichnung From Projekte As P " & _
                                                "INNER Join Auftrag As A ON P.ProjektNr=A.AuftragNr " & _
                                                "Left Join Auftrag_Status As AuS ON A.Status = AuS.StatusNr ORDER BY ProjektNr DESC")
        Me.cmbProj.DropDownWidth = 610
        Me.cmbProj.DisplayMember = "ProjektNr"
        Me.cmbProj.ValueMember = "ProjektNr"
        Me.cmbProj.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbProj.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cmbProj.LoadAutoCompleteCustomSource(m_ProjektDataTable, "ProjektNr")
    End Sub
    ''' <summary>
    ''' Column names in a UNION come from the first SELECT, so the grid addresses "Suchname" even
    ''' for project rows that were read from KundenSuchName.
    ''' </summary>
    Private Sub cmbProj_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbProj.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_ProjektDataTable Is Nothing Then
            LoadProjektCmb()
        End If
        Me.cmbProj.EvrovanJITDataTable = Me.m_ProjektDataTable
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(Me.m_ProjektDataTable)
        JITDataGridView.Columns("ProjektNr").Width = 75
        JITDataGridView.Columns("ProjektArt").Width = 75
        JITDataGridView.Columns("Suchname").Width = 180
        JITDataGridView.Columns("Status").Width = 110
        JITDataGridView.Columns("Bezeichnung").Width = 150
        ' Virtual mode lets the grid request cell values on demand from the just-in-time data
        ' source instead of holding all rows itself.
        JITDataGridView.VirtualMode = True
    End Sub

    Private Sub LoadMitarbeiterCmb()
        Me.lblMitarbeiter.Visible = True
        Me.cmbMitarbeiter.Visible = True
        Me.lblKolonne.Visible = False
        Me.cmbKolonnen.Visible = False
        Me.txtMKName.Visible = True
        ' The WHERE fragment from GetMitarbeiterWhere is appended directly after "Gruppe = 4". It
        ' must therefore begin with its own connector (for example " AND ...") or be empty.
        m_MitarbeiterDataTable = SqlConnect.GetData("Select Nummer, Name1 FROM Adressen WHERE Gruppe = 4" & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False))
        Me.cmbMitarbeiter.DropDownWidth = 375
        Me.cmbMitarbeiter.DisplayMember = "Nummer"
        Me.cmbMitarbeiter.ValueMember = "Nummer"
        Me.cmbMitarbeiter.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbMitarbeiter.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cmbMitarbeiter.LoadAutoCompleteCustomSource(m_MitarbeiterDataTable, "Nummer")
    End Sub
    ''' <summary>
    ''' Same lazy pattern as the project handler: the employee table is queried here only if the
    ''' loader has not run yet.
    ''' </summary>
    Private Sub cmbMitarbeiter_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbMitarbeiter.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_MitarbeiterDataTable Is Nothing Then
            LoadMitarbeiterCmb()
        End If
        Me.cmbMitarbeiter.EvrovanJITDataTable = Me.m_MitarbeiterDataTable
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(Me.m_MitarbeiterDataTable)
        JITDataGridView.Columns("Nummer").Width = 55
        JITDataGridView.Columns("Name1").Width = 300
    End Sub

    ''' <summary>
    ''' The crew combo shows the name but stores KolonneID as its value, and autocomplete matches on
    ''' names.
    ''' </summary>
    Private Sub LoadKolonnenCmb()
        Me.lblKolonne.Visible = True
        Me.cmbKolonnen.Visible = True
        Me.lblMitarbeiter.Visible = False
        Me.cmbMitarbeiter.Visible = False
        Me.txtMKName.Visible = False
        m_KolonnenDataTable = SqlConnect.GetData("Select KolonneName As Kolonne, KolonneID FROM Kolonnen_Definition")
        Me.cmbKolonnen.DropDownWidth = 370
        Me.cmbKolonnen.DisplayMember = "Kolonne"
        Me.cmbKolonnen.ValueMember = "KolonneID"
        Me.cmbKolonnen.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbKolonnen.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cmbKolonnen.LoadAutoCompleteCustomSource(m_KolonnenDataTable, "Kolonne")
        ' Raising the load event right away binds the grid now. The handler finds
        ' m_KolonnenDataTable already set, so it does not call back into this method.
        Me.cmbKolonnen.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
    End Sub
    Private Sub cmbKolonnen_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbKolonnen.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_KolonnenDataTable Is Nothing Then
            LoadKolonnenCmb()
        End If
        Me.cmbKolonnen.EvrovanJITDataTable = Me.m_KolonnenDataTable
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(Me.m_KolonnenDataTable)
        JITDataGridView.Columns("Kolonne").Width = 350
        ' The ID is needed as the value column but is hidden from the user.
        JITDataGridView.Columns("KolonneID").Visible = False
    End Sub

    Private Sub LoadLohnartCmb()
        m_LohnartDataTable = SqlConnect.GetData("Select Lohnartnummer, Bezeichnung FROM ZF_Lohnarten Order By Lohnartnummer")
        Me.cmbLA.DropDownWidth = 360
        Me.cmbLA.DisplayMember = "Lohnartnummer"
        Me.cmbLA.ValueMember = "Lohnartnummer"
        Me.cmbLA.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbLA.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cmbLA.LoadAutoCompleteCustomSource(m_LohnartDataTable, "Lohnartnummer")
    End Sub
    ''' <summary>
    ''' Unlike the project, employee and crew handlers, this one does not load on demand. If the
    ''' table is still Nothing it leaves the grid unbound, and it never sets EvrovanJITDataTable.
    ''' </summary>
    Private Sub cmbLA_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbLA.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_LohnartDataTable Is Nothing Then
            Exit Sub
        End If
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(Me.m_LohnartDataTable)
        JITDataGridView.Columns("Lohnartnummer").Width = 90
        JITDataGridView.Columns("Bezeichnung").Width = 250

    End Sub

    Private Sub LoadKSTCmb()
        m_KSTDataTable = SqlConnect.GetData("Select KostenStelle, Bezeichnung FROM Kostenstellen")
        Me.cmbKST.DropDownWidth = 370
        Me.cmbKST.DisplayMember = "KostenStelle"
        Me.cmbKST.ValueMember = "KostenStelle"
        Me.cmbKST.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbKST.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cmbKST.LoadAutoCompleteCustomSource(m_KSTDataTable, "KostenStelle")
    End Sub
    ''' <summary>
    ''' Follows the wage-type handler: it exits without binding when no cost-centre table has been
    ''' loaded.
    ''' </summary>
    Private Sub cmbKST_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbKST.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_KSTDataTable Is Nothing Then
            Exit Sub
        End If
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(Me.m_KSTDataTable)
        JITDataGridView.Columns("Kostenstelle").Width = 75
        JITDataGridView.Columns("Bezeichnung").Width = 275
    End Sub

    Private Sub LoadAusloeseCmb()
        ' The bracketed alias keeps the umlaut in the column name, and the grid handler has to use
        ' exactly "AuslöseNr".
        m_AusloeseDataTable = SqlConnect.GetData("Select AusloeseID, AusloeseNr As [AuslöseNr], Bezeichnung, Betrag FROM ZeitErf_Ausloese")
        Me.cmbAusloese.DropDownWidth = 370
        ' The value is the internal AusloeseID, while the user sees and autocompletes on the
        ' description.
        Me.cmbAusloese.DisplayMember = "Bezeichnung"
        Me.cmbAusloese.ValueMember = "AusloeseID"
        Me.cmbAusloese.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbAusloese.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cmbAusloese.LoadAutoCompleteCustomSource(m_AusloeseDataTable, "Bezeichnung")
    End Sub
    ''' <summary>
    ''' The ID column stays in the table so that ValueMember can resolve it, but it is hidden from
    ''' the drop-down grid. Amounts are right-aligned.
    ''' </summary>
    Private Sub cmbAusloese_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbAusloese.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_AusloeseDataTable Is Nothing Then
            Exit Sub
        End If
        JITDataGridView.DataSourceJITDataTable = New Controls.EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(Me.m_AusloeseDataTable)
        JITDataGridView.Columns("AusloeseID").Visible = False
        JITDataGridView.Columns("AuslöseNr").Width = 75
        JITDataGridView.Columns("Bezeichnung").Width = 200
        JITDataGridView.Columns("Betrag").Width = 75
        JITDataGridView.Columns("Betrag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Returns the first day of the month entered in cdeDatum. The month and year are rebuilt into
    ''' a "dd.M.yyyy" string that is converted back to Date, so 17.03.2024 becomes "01.3.2024",
    ''' which is 1 March 2024 under day-first parsing. If the text is not a date, nothing is
    ''' assigned and the Date default is returned.
    ''' </summary>
    Private Function getDatum() As Date

        If IsDate(UtilDate.NZ(Me.cdeDatum.Text)) Then
            getDatum = UtilDate.NZ(Me.cdeDatum.Text)
            getDatum = "01." & getDatum.Month & "." & getDatum.Year
        End If

    End Function

#End Region

End Class
