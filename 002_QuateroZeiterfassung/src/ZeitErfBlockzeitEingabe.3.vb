' Sets up a dialog for entering block times against a parent bookings form. The constructor stores
' that form in frmParent, and the Load handler then runs a fixed sequence: fill the lookup combos
' from SQL queries, fill the type combo, create a new record and preselect the current employee.
' It finishes by enabling fields according to the parent's hour-calculation mode and registry
' flags. Each Load...Cmb method caches its query result in an m_*DataTable field. The matching
' just-in-time Load handler later binds that cached table to the drop-down grid and sizes its
' columns.
Imports System.Drawing
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Controls

Partial Public Class ZeitErfBlockzeitEingabe
    Inherits EvrovanForm

#Region "Globale Variablen"

    Private intSatzID As Integer = -1 'Gibt an ob ein neuer Satz angelegt wird oder ein vorhandener editiert wird
    Private intAusstattungAdrNummer As Integer = 0
    Private intAusstattungNummer As Integer = 0
    Private strAusstattungBeschreibung As String = ""

    Private blnNeueEingabe As Boolean = False 'Gibt an ob automatisch eine leere Zeile angelegt wird
    Private blnAZSchonGeholt As Boolean = False 'Hilfskriterium das verhindert das beim jedem Erzeugen einer Zeile die Aktuelle Arbeitszeit geholt wird

    Dim dtStdVon As DateTime = UtilDate.NZ("01.01.1900 07:00") 'Bezugsdatum für die Zeitpositionen
    Dim dtstdBis As DateTime = UtilDate.NZ("01.01.1900 16:45") 'Bezugsdatum für die Zeitpositionen


#Region "ComboBoxDataAdapter"

#End Region

#End Region

#Region "Als Tooltip formatierte Winformelemente"

    ''' <summary>
    ''' One ToolTip component per form instance; SetToolTip attaches the button texts to it during
    ''' Load.
    ''' </summary>
    Dim objTT As New System.Windows.Forms.ToolTip

#End Region

#Region "Events"

    Private blnUrlaubKrankAbfrage As Boolean = True

#End Region

    ''' <summary>
    ''' frmParent must be assigned here, before Load, because FelderAnpassen reads
    ''' frmParent.KonfStundenberechung when Load finishes.
    ''' </summary>
    Public Sub New(ByVal _frmBuchungen As ZeitErfBuchungen)
        MyBase.New()

        ' Converts the system double-click interval from milliseconds to a TimeSpan, e.g. 500
        ' becomes half a second.
        DblClickTime = TimeSpan.FromMilliseconds(SystemInformation.DoubleClickTime)

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        SetDoubleBuffered(GBZeitEingabe)
        Me.frmParent = _frmBuchungen
        ChangeVisibleÜKatTag("ükat")
    End Sub

#Region "Load"

    ''' <summary>
    ''' The order matters: the combos are filled before neuAnlegen and before the employee is
    ''' preselected, and FelderAnpassen runs last so the enable, tab-stop and clearing rules are
    ''' applied after the new-record setup.
    ''' </summary>
    Private Sub ZeitErfBuchungenEingabe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'In den Comb0boxen die Items laden
        LoadDataInCmbs()

        'Tooltip laden
        SetToolTip()

        'Typcombo laden
        With Me.cmbTyp
            ' The empty first entry lets the type be left unset; the three named types follow it.
            .Items.Add("")
            .Items.Add("Zeitausgleich")
            .Items.Add("Überstunden bez.")
            .Items.Add("Auslöse")
        End With

        'Einige Felder sperren je nach Konfiguration
        BuchenSperrenFreigeben()

        Dim bAlleAnlegen As Boolean = False
        Dim bKeinMA As Boolean = False
        ' Both options are passed as False when the dialog opens.
        neuAnlegen(bAlleAnlegen, bKeinMA)

        ' The logged-in personnel number is preselected only if it exists as an address in the
        ' personnel group; value and text are both set to that number.
        If Adresse.Exists(m_ZeitErfMain.PersonalNr, AdrGruppe.Personal) Then
            Me.cmbMitarbeiter.EvrovanJITSelectedValue = m_ZeitErfMain.PersonalNr
            Me.cmbMitarbeiter.EvrovanJITSelectedText = m_ZeitErfMain.PersonalNr
        End If

        FelderAnpassen()

    End Sub

    Private Sub SetToolTip()
        Me.objTT.SetToolTip(Me.btnNeuAnlegen, "Neuen Buchungssatz anlegen (F2)")
        Me.objTT.SetToolTip(Me.cmdBuchen, "Eingabe buchen")
    End Sub

    Private Sub FelderAnpassen()
        ' Arbeitsstunden means hours and pause are typed directly, so Von/Bis are cleared and
        ' skipped by Tab. SollGleichIst disables and clears all four time fields. Any other mode
        ' makes Von, Bis and Pause editable.
        Select Case frmParent.KonfStundenberechung
            Case ZeitErfBuchungsTypen.Arbeitsstunden
                Me.txtVon.Enabled = False
                Me.txtBis.Enabled = False
                Me.txtPause.Enabled = True
                Me.txtStunden.Enabled = True
                Me.txtStunden.ReadOnly = False
                Me.txtVon.Text = ""
                Me.txtBis.Text = ""
                Me.txtVon.TabStop = False
                Me.txtBis.TabStop = False
                Me.txtPause.TabStop = True
                Me.txtStunden.TabStop = True
            Case ZeitErfBuchungsTypen.SollGleichIst
                Me.txtVon.Enabled = False
                Me.txtBis.Enabled = False
                Me.txtPause.Enabled = False
                Me.txtStunden.Enabled = False
                Me.txtVon.Text = ""
                Me.txtBis.Text = ""
                Me.txtPause.Text = ""
                Me.txtStunden.Text = ""
                Me.txtVon.TabStop = False
                Me.txtBis.TabStop = False
                Me.txtPause.TabStop = False
                Me.txtStunden.TabStop = False
            Case Else
                Me.txtVon.Enabled = True
                Me.txtBis.Enabled = True
                Me.txtPause.Enabled = True
                ' In the default mode Stunden can still be reached with Tab but cannot be typed
                ' into.
                Me.txtStunden.ReadOnly = True
                Me.txtVon.TabStop = True
                Me.txtBis.TabStop = True
                Me.txtPause.TabStop = True
                Me.txtStunden.TabStop = True
        End Select
        'Einige Felder sperren je nach Konfiguration
        Me.txtMulti.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbMulti", False)
        ' Each registry flag defaults to False, so a field stays enabled unless its FeldAusb...
        ' setting is stored as true.
        Me.txtLohn.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbLohnkosten", False)
        Me.cmbKST.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbKST", False)
        Me.cmbLA.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbLA", False)
        Me.txtBemerkung.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbBem", False)
        Me.cmbTyp.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbTyp", False)
        Me.cmbÜstKat.Enabled = Not RegistryBool.GetSetting(RegistrySection.Einstellungen_ZeitErf_Manager, "FeldAusbUeKat", False)

    End Sub

    ''' <summary>
    ''' BuchungMitarbeiter decides whether bookings go to a single employee or to a crew, so only
    ''' one of the two tables and combos is loaded.
    ''' </summary>
    Private Sub LoadDataInCmbs()

        'Nun muss die DB ins Grid gefüllt werden
        LoadProjektCmb()
        If BuchungMitarbeiter Then
            LoadMitarbeiterCmb()
        Else
            LoadKolonneCmb()
        End If

        LoadLohnartCmb()
        LoadKSTCmb()
        LoadAusloesCmb()

    End Sub

    Private Sub LoadProjektCmb()

        ' Unions small-order headers with projects. ProjektArt is 'W' for Art 6 or 7, 'R' for
        ' other small orders, and 'P' for projects; e.g. Art 6 yields 'W' with status
        ' 'Wartungsauftrag'. Art 1 and 3 both show 'Rechnung'. Projects appear only if an order
        ' with the same number exists (inner join), and their status text stays empty when no
        ' status row matches (left join). Results are listed with the highest numbers first.
        m_ProjektDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT KK.Nummer AS ProjektNr, " & _
                               "ProjektArt = CASE Art WHEN 6 THEN 'W' WHEN 7 THEN 'W' ELSE 'R' END, " & _
                               "KK.Suchname, " & _
                               "CASE KK.Art WHEN 0 THEN 'Angebot' WHEN 1 THEN 'Rechnung' WHEN 2 THEN 'Lieferschein' WHEN 3 THEN 'Rechnung' " & _
                               "WHEN 4 THEN 'Gutschrift' WHEN 5 THEN 'Arbeitsauftrag' WHEN 6 THEN 'Wartungsauftrag' WHEN 7 THEN 'Wartungsrechnung' " & _
                               "WHEN 8 THEN 'Auftrag' ELSE '' END As Status, " & _
                               "KK.Bezeichnung " & _
                               "From KleinteilKopf As KK " & _
                               "UNION " & _
                               "SELECT P.ProjektNr, " & _
                               "'P', " & _
                               "P.KundenSuchName, " & _
                               "AuS.StatusText, " & _
                               "P.Bezeichnung From Projekte As P " & _
                               "INNER Join Auftrag As A ON P.ProjektNr=A.AuftragNr Left Join Auftrag_Status As AuS ON A.Status = AuS.StatusNr " & _
                               "ORDER BY ProjektNr DESC")

        With Me.cmbProj
            ' 610 leaves room for the grid columns set in cmbProj's Load handler:
            ' 75+75+180+110+150 = 590.
            .DropDownWidth = 610
            .DisplayMember = "ProjektNr"
            .ValueMember = "ProjektNr"
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = AutoCompleteSource.CustomSource
            .LoadAutoCompleteCustomSource(m_ProjektDataTable, "ProjektNr")
        End With

    End Sub

    Private Sub LoadMitarbeiterCmb()
        Me.lblMitarbeiter.Visible = True
        Me.cmbMitarbeiter.Visible = True
        Me.lblKolonne.Visible = False
        Me.cmbKolonne.Visible = False
        Me.txtMKName.Visible = True

        ' Group 4 restricts the list to employees. The fragment from GetMitarbeiterWhere is
        ' appended directly after "Gruppe = 4", so it must be empty or start with a space and a
        ' connector for the SQL to stay valid.
        m_MitarbeiterDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT Nummer, Name1 FROM Adressen WHERE Gruppe = 4" & _
                                                      ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False))

        With Me.cmbMitarbeiter
            .DropDownWidth = 250
            .DisplayMember = "Nummer"
            .ValueMember = "Nummer"
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = AutoCompleteSource.CustomSource
            ' Autocomplete suggests from Name1 while the combo displays and stores the number, so
            ' typing a name offers matches even though a number is shown.
            .LoadAutoCompleteCustomSource(m_MitarbeiterDataTable, "Name1")
        End With

    End Sub

    Private Sub LoadKolonneCmb()
        Me.lblKolonne.Visible = True
        Me.cmbKolonne.Visible = True
        Me.txtMKName.Visible = False
        Me.lblMitarbeiter.Visible = False
        Me.cmbMitarbeiter.Visible = False
        Me.txtMKName.Visible = False


        ' Reads through SqlConnect rather than ZeitErfConnect.SqlConnector, unlike the project,
        ' employee, wage-type and cost-centre queries.
        m_KolonneDataTable = SqlConnect.GetData("SELECT KolonneName As Kolonne, KolonneID FROM Kolonnen_Definition")

        With Me.cmbKolonne
            .DropDownWidth = 370
            .DisplayMember = "Kolonne"
            .ValueMember = "KolonneID"
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = AutoCompleteSource.CustomSource
            .LoadAutoCompleteCustomSource(m_KolonneDataTable, "Kolonne")
        End With
        ' Raises the just-in-time Load event immediately, so the crew grid is bound now instead of
        ' only when the drop-down first opens.
        cmbKolonne.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()

    End Sub

    Private Sub LoadLohnartCmb()
        m_LohnartDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT Lohnartnummer, Bezeichnung FROM ZF_Lohnarten Order By Lohnartnummer")
        With cmbLA
            .DropDownWidth = 175
            .DisplayMember = "Lohnartnummer"
            .ValueMember = "Lohnartnummer"
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = AutoCompleteSource.CustomSource
            .LoadAutoCompleteCustomSource(m_LohnartDataTable, "Lohnartnummer")
        End With
    End Sub

    Private Sub LoadKSTCmb()
        ' No ORDER BY, so cost centres appear in whatever order the database returns them.
        m_KSTDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT KostenStelle, Bezeichnung FROM Kostenstellen")

        With cmbKST
            .DropDownWidth = 175
            .DisplayMember = "KostenStelle"
            .ValueMember = "KostenStelle"
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = AutoCompleteSource.CustomSource
            .LoadAutoCompleteCustomSource(m_KSTDataTable, "KostenStelle")
        End With

    End Sub

    Private Sub LoadAusloesCmb()
        ' The alias AuslöseNr, with the umlaut, is the column name the grid handler looks up, so
        ' the two must stay identical.
        m_AusloeseDataTable = SqlConnect.GetData("SELECT AusloeseID, AusloeseNr As [AuslöseNr], Bezeichnung, Betrag FROM ZeitErf_Ausloese")

        With cmbAusloese
            .DropDownWidth = 250
            .DisplayMember = "Bezeichnung"
            .ValueMember = "AusloeseID"
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend
            .AutoCompleteSource = AutoCompleteSource.CustomSource
            .LoadAutoCompleteCustomSource(m_AusloeseDataTable, "Bezeichnung")
        End With

    End Sub

#End Region

#Region "Cmb JustInTime Load Events"

    ''' <summary>
    ''' Like most handlers below, this exits and leaves the grid unbound if the table was not loaded
    ''' yet. The column names must match the aliases in LoadProjektCmb's query.
    ''' </summary>
    Private Sub cmbProj_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDatagridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbProj.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_ProjektDataTable Is Nothing Then
            Exit Sub
        End If
        JITDatagridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_ProjektDataTable)

        JITDatagridView.Columns("ProjektNr").Width = 75
        JITDatagridView.Columns("ProjektArt").Width = 75
        JITDatagridView.Columns("Suchname").Width = 180
        JITDatagridView.Columns("Status").Width = 110
        JITDatagridView.Columns("Bezeichnung").Width = 150

    End Sub

    Private Sub cmbMitarbeiter_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDatagridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbMitarbeiter.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_MitarbeiterDataTable Is Nothing Then
            Exit Sub
        End If
        JITDatagridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_MitarbeiterDataTable)

        JITDatagridView.Columns("Nummer").Width = 50
        JITDatagridView.Columns("Name1").Width = 200

    End Sub

    ''' <summary>
    ''' Unlike the others, this handler loads the crew table on demand. LoadKolonneCmb then raises
    ''' this same event again at its end, so on that path the grid is bound once inside the nested
    ''' call and once more here.
    ''' </summary>
    Private Sub cmbKolonnen_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbKolonne.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_KolonneDataTable Is Nothing Then
            LoadKolonneCmb()
        End If
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_KolonneDataTable)

        JITDataGridView.Columns("Kolonne").Width = 200
        ' KolonneID is only the value member, so it is hidden from the user.
        JITDataGridView.Columns("KolonneID").Visible = False
    End Sub

    Private Sub cmbKST_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbKST.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_KSTDataTable Is Nothing Then
            Exit Sub
        End If
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_KSTDataTable)

        JITDataGridView.Columns("Kostenstelle").Width = 75
        JITDataGridView.Columns("Bezeichnung").Width = 100
    End Sub

    Private Sub cmbLA_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbLA.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_LohnartDataTable Is Nothing Then
            Exit Sub
        End If
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_LohnartDataTable)

        JITDataGridView.Columns("Lohnartnummer").Width = 75
        JITDataGridView.Columns("Bezeichnung").Width = 100
    End Sub

    Private Sub cmbAusloese_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbAusloese.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_AusloeseDataTable Is Nothing Then
            Exit Sub
        End If
        JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_AusloeseDataTable)

        ' AusloeseID serves only as the combo's value, so it is kept in the table but hidden in
        ' the grid.
        JITDataGridView.Columns("AusloeseID").Visible = False
        JITDataGridView.Columns("AuslöseNr").Width = 75
        JITDataGridView.Columns("Bezeichnung").Width = 100
        JITDataGridView.Columns("Betrag").Width = 75
    End Sub

#End Region

    ''' <summary>
    ''' Returns the first day of the month typed in txtDatumVon; e.g. day 17 of month 3 becomes
    ''' "01.3.&lt;year&gt;" and then the 1st of month 3. If the text is not a date, the function
    ''' returns Nothing, i.e. Date.MinValue. The rebuilt string is parsed with the current culture,
    ''' so it is read day-first only where that culture expects day.month.year.
    ''' </summary>
    Private Function getDatum() As Date
        If IsDate(Me.txtDatumVon.Text) Then
            getDatum = CType(Me.txtDatumVon.Text, Date)

            getDatum = CType("01." & CType(getDatum, Date).Month & "." & CType(getDatum, Date).Year, Date)
        End If
    End Function

End Class
