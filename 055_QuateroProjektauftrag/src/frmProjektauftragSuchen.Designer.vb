Partial Class frmProjektauftragSuchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjektauftragSuchen))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nummer")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anrede")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Suchname")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("zu Händen")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("vertreten durch")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 1")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 2")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Telefon")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fax")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Handy")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("eMail")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Straße")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PLZ")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ort")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Kunde", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14})
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nummer")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anrede")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Suchname")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("zu Händen")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 1")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 2")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Telefon")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fax")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Handy")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("eMail")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Straße")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PLZ")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ort")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bauherr", New System.Windows.Forms.TreeNode() {TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26, TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nummer")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anrede")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Suchname")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("zu Händen")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 1")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 2")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Telefon")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fax")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Handy")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("eMail")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Straße")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PLZ")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ort")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Projekt", New System.Windows.Forms.TreeNode() {TreeNode30, TreeNode31, TreeNode32, TreeNode33, TreeNode34, TreeNode35, TreeNode36, TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41, TreeNode42})
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nummer")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anrede")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Suchname")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("zu Händen")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("vertreten durch")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 1")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Name 2")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Telefon")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fax")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Handy")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("eMail")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Straße")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PLZ")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ort")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Postanschrift", New System.Windows.Forms.TreeNode() {TreeNode44, TreeNode45, TreeNode46, TreeNode47, TreeNode48, TreeNode49, TreeNode50, TreeNode51, TreeNode52, TreeNode53, TreeNode54, TreeNode55, TreeNode56, TreeNode57})
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Projektnummer")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gewerk")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Datum")
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bezeichnung")
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sachbearbeiter")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Verkäufer")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bauleiter")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Angebotsnummer")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rechnungsnummer")
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lieferscheinnummer")
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gutschriftnummer")
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bemerkung")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Auftrag Status")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bearbeitungsstatus")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anlagedatum")
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("letzte Änderung")
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Abgabetermin")
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("LV Datum (GAEB)")
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Angebotsdatum")
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Auftragsbestätigung")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Abschlagsrechnung")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lieferschein")
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schlussrechnung")
        Dim TreeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gutschrift")
        Dim TreeNode83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Datumswerte", New System.Windows.Forms.TreeNode() {TreeNode73, TreeNode74, TreeNode75, TreeNode76, TreeNode77, TreeNode78, TreeNode79, TreeNode80, TreeNode81, TreeNode82})
        Dim TreeNode84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Projekt-/Vorgangsnummer")
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.cmdWeiterSuchen = New Quatero.Controls.EvrovanButton()
        Me.blnDetailSuche = New System.Windows.Forms.CheckBox()
        Me.FilterVorgangNr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DatumBereichauswahl = New Quatero.Controls.ctlEingrenzDatum()
        Me.BisDatumeingrenzung = New Quatero.Controls.ctlDatumEingabe()
        Me.VonDatumeingrenzung = New Quatero.Controls.ctlDatumEingabe()
        Me.LabelDatumeingrenzung = New System.Windows.Forms.Label()
        Me.blnBearbeitungsstatusAktiv = New System.Windows.Forms.CheckBox()
        Me.AuswahlProgrammteil = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AuswahlAuftragStatus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AuswahlBearbeitungsStatus = New System.Windows.Forms.ComboBox()
        Me.cmdConfigTree = New System.Windows.Forms.Button()
        Me.cmdSuchen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Suchbegriff = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.ConfigTree = New System.Windows.Forms.TreeView()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.ResultList = New Quatero.Controls.EvrovanDataGridView()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.LabelAnschriftProjekt = New System.Windows.Forms.Label()
        Me.LabelAnschriftKunde = New System.Windows.Forms.Label()
        Me.AnschriftProjekt = New System.Windows.Forms.TextBox()
        Me.AnschriftKunde = New System.Windows.Forms.TextBox()
        Me.AnzeigeAnzahlDatensätze = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New Quatero.Controls.EvrovanButton()
        Me.AnzVorgangDetails = New System.Windows.Forms.DataGridView()
        Me.AnzArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnzNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnzDruckdatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdOK = New Quatero.Controls.EvrovanButton()
        Me.cmdZurück = New Quatero.Controls.EvrovanButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Herkunft = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProjektNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BearbeitungsStatus = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AuftragStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gewerk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuchnameAdr1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuchnameAdr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuchnameAdr3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuchnameAdr4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AngebotNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RechnungNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABRechnungNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sachbearbeiter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bauleiter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verkäufer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DruckDatumAngebot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DruckDatumAuftrag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DruckDatumRechnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DruckDatumABRechnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse1Felder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse2Felder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse3Felder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Adresse4Felder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AuftragFelder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumFelder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.ResultList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.AnzVorgangDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmdWeiterSuchen)
        Me.SplitContainer2.Panel1.Controls.Add(Me.blnDetailSuche)
        Me.SplitContainer2.Panel1.Controls.Add(Me.FilterVorgangNr)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.DatumBereichauswahl)
        Me.SplitContainer2.Panel1.Controls.Add(Me.BisDatumeingrenzung)
        Me.SplitContainer2.Panel1.Controls.Add(Me.VonDatumeingrenzung)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelDatumeingrenzung)
        Me.SplitContainer2.Panel1.Controls.Add(Me.blnBearbeitungsstatusAktiv)
        Me.SplitContainer2.Panel1.Controls.Add(Me.AuswahlProgrammteil)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.AuswahlAuftragStatus)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.AuswahlBearbeitungsStatus)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmdConfigTree)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmdSuchen)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Suchbegriff)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer2.Size = New System.Drawing.Size(1016, 630)
        Me.SplitContainer2.SplitterDistance = 138
        Me.SplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.SplitContainer2.EvrovanSCSplitterRegistryKey = ""
        Me.SplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.SplitContainer2.TabIndex = 11
        '
        'cmdWeiterSuchen
        '
        Me.cmdWeiterSuchen.Image = CType(resources.GetObject("cmdWeiterSuchen.Image"), System.Drawing.Image)
        Me.cmdWeiterSuchen.Location = New System.Drawing.Point(362, 2)
        Me.cmdWeiterSuchen.Name = "cmdWeiterSuchen"
        Me.cmdWeiterSuchen.Size = New System.Drawing.Size(26, 24)
        Me.cmdWeiterSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdWeiterSuchen.EvrovanClickOnEnter = False
        Me.cmdWeiterSuchen.EvrovanImageKey = "SuchenWeiter"
        Me.cmdWeiterSuchen.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cmdWeiterSuchen, "Suche in Stufe 2 wiederholen")
        Me.cmdWeiterSuchen.UseVisualStyleBackColor = True
        Me.cmdWeiterSuchen.Visible = False
        '
        'blnDetailSuche
        '
        Me.blnDetailSuche.AutoSize = True
        Me.blnDetailSuche.Location = New System.Drawing.Point(387, 34)
        Me.blnDetailSuche.Name = "blnDetailSuche"
        Me.blnDetailSuche.Size = New System.Drawing.Size(81, 17)
        Me.blnDetailSuche.TabIndex = 29
        Me.blnDetailSuche.Text = "CheckBox1"
        Me.blnDetailSuche.UseVisualStyleBackColor = True
        Me.blnDetailSuche.Visible = False
        '
        'FilterVorgangNr
        '
        Me.FilterVorgangNr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterVorgangNr.Location = New System.Drawing.Point(602, 72)
        Me.FilterVorgangNr.Name = "FilterVorgangNr"
        Me.FilterVorgangNr.Size = New System.Drawing.Size(204, 22)
        Me.FilterVorgangNr.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(470, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 16)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Projekt-/Vorgangsnr."
        '
        'DatumBereichauswahl
        '
        Me.DatumBereichauswahl.CausesValidation = False
        Me.DatumBereichauswahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatumBereichauswahl.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.DatumBereichauswahl.Location = New System.Drawing.Point(602, 2)
        Me.DatumBereichauswahl.MaxLength = 12
        Me.DatumBereichauswahl.Name = "DatumBereichauswahl"
        Me.DatumBereichauswahl.Size = New System.Drawing.Size(204, 24)
        Me.DatumBereichauswahl.TabIndex = 4
        '
        'BisDatumeingrenzung
        '
        Me.BisDatumeingrenzung.CausesValidation = False
        Me.BisDatumeingrenzung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BisDatumeingrenzung.Location = New System.Drawing.Point(708, 26)
        Me.BisDatumeingrenzung.MaxLength = 12
        Me.BisDatumeingrenzung.Name = "BisDatumeingrenzung"
        Me.BisDatumeingrenzung.Size = New System.Drawing.Size(98, 22)
        Me.BisDatumeingrenzung.EvrovanDatumEingabe = True
        Me.BisDatumeingrenzung.EvrovanUhrzeitEingabe = True
        Me.BisDatumeingrenzung.TabIndex = 6
        Me.BisDatumeingrenzung.Text = "01.12.2009"
        '
        'VonDatumeingrenzung
        '
        Me.VonDatumeingrenzung.CausesValidation = False
        Me.VonDatumeingrenzung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VonDatumeingrenzung.Location = New System.Drawing.Point(604, 26)
        Me.VonDatumeingrenzung.MaxLength = 12
        Me.VonDatumeingrenzung.Name = "VonDatumeingrenzung"
        Me.VonDatumeingrenzung.Size = New System.Drawing.Size(98, 22)
        Me.VonDatumeingrenzung.EvrovanDatumEingabe = True
        Me.VonDatumeingrenzung.EvrovanUhrzeitEingabe = True
        Me.VonDatumeingrenzung.TabIndex = 5
        Me.VonDatumeingrenzung.Text = "30.11.2009"
        '
        'LabelDatumeingrenzung
        '
        Me.LabelDatumeingrenzung.AutoSize = True
        Me.LabelDatumeingrenzung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDatumeingrenzung.Location = New System.Drawing.Point(470, 6)
        Me.LabelDatumeingrenzung.Name = "LabelDatumeingrenzung"
        Me.LabelDatumeingrenzung.Size = New System.Drawing.Size(95, 16)
        Me.LabelDatumeingrenzung.TabIndex = 24
        Me.LabelDatumeingrenzung.Text = "Datumsbereich"
        '
        'blnBearbeitungsstatusAktiv
        '
        Me.blnBearbeitungsstatusAktiv.AutoSize = True
        Me.blnBearbeitungsstatusAktiv.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.blnBearbeitungsstatusAktiv.Location = New System.Drawing.Point(158, 51)
        Me.blnBearbeitungsstatusAktiv.Name = "blnBearbeitungsstatusAktiv"
        Me.blnBearbeitungsstatusAktiv.Size = New System.Drawing.Size(134, 20)
        Me.blnBearbeitungsstatusAktiv.TabIndex = 2
        Me.blnBearbeitungsstatusAktiv.Text = "nur aktive Projekte"
        Me.blnBearbeitungsstatusAktiv.UseVisualStyleBackColor = True
        '
        'AuswahlProgrammteil
        '
        Me.AuswahlProgrammteil.CheckOnClick = True
        Me.AuswahlProgrammteil.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AuswahlProgrammteil.FormattingEnabled = True
        Me.AuswahlProgrammteil.Items.AddRange(New Object() {"Projektauftrag durchsuchen", "Regieauftrag durchsuchen"})
        Me.AuswahlProgrammteil.Location = New System.Drawing.Point(139, 99)
        Me.AuswahlProgrammteil.Name = "AuswahlProgrammteil"
        Me.AuswahlProgrammteil.Size = New System.Drawing.Size(217, 36)
        Me.AuswahlProgrammteil.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "mit Status"
        '
        'AuswahlAuftragStatus
        '
        Me.AuswahlAuftragStatus.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AuswahlAuftragStatus.FormattingEnabled = True
        Me.AuswahlAuftragStatus.Location = New System.Drawing.Point(139, 72)
        Me.AuswahlAuftragStatus.MaxDropDownItems = 15
        Me.AuswahlAuftragStatus.Name = "AuswahlAuftragStatus"
        Me.AuswahlAuftragStatus.Size = New System.Drawing.Size(217, 24)
        Me.AuswahlAuftragStatus.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Bearbeitungsstatus"
        '
        'AuswahlBearbeitungsStatus
        '
        Me.AuswahlBearbeitungsStatus.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AuswahlBearbeitungsStatus.FormattingEnabled = True
        Me.AuswahlBearbeitungsStatus.Location = New System.Drawing.Point(139, 27)
        Me.AuswahlBearbeitungsStatus.Name = "AuswahlBearbeitungsStatus"
        Me.AuswahlBearbeitungsStatus.Size = New System.Drawing.Size(217, 24)
        Me.AuswahlBearbeitungsStatus.TabIndex = 1
        '
        'cmdConfigTree
        '
        Me.cmdConfigTree.Location = New System.Drawing.Point(3, 111)
        Me.cmdConfigTree.Name = "cmdConfigTree"
        Me.cmdConfigTree.Size = New System.Drawing.Size(34, 24)
        Me.cmdConfigTree.TabIndex = 10
        Me.cmdConfigTree.Text = ">>>"
        Me.cmdConfigTree.UseVisualStyleBackColor = True
        '
        'cmdSuchen
        '
        Me.cmdSuchen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuchen.Location = New System.Drawing.Point(685, 104)
        Me.cmdSuchen.Name = "cmdSuchen"
        Me.cmdSuchen.Size = New System.Drawing.Size(121, 30)
        Me.cmdSuchen.TabIndex = 8
        Me.cmdSuchen.Text = "&Suchen"
        Me.cmdSuchen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Suchbegriff"
        '
        'Suchbegriff
        '
        Me.Suchbegriff.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suchbegriff.Location = New System.Drawing.Point(139, 3)
        Me.Suchbegriff.Name = "Suchbegriff"
        Me.Suchbegriff.Size = New System.Drawing.Size(217, 22)
        Me.Suchbegriff.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ConfigTree)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(1016, 488)
        Me.SplitContainer1.SplitterDistance = 197
        Me.SplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.SplitContainer1.EvrovanSCSplitterRegistryKey = "ABSuche01"
        Me.SplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.SplitContainer1.TabIndex = 10
        '
        'ConfigTree
        '
        Me.ConfigTree.CheckBoxes = True
        Me.ConfigTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConfigTree.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfigTree.Location = New System.Drawing.Point(0, 0)
        Me.ConfigTree.Name = "ConfigTree"
        TreeNode1.Checked = True
        TreeNode1.Name = "Adr1_11"
        TreeNode1.Tag = "11"
        TreeNode1.Text = "Nummer"
        TreeNode2.Checked = True
        TreeNode2.Name = "Adr1_3"
        TreeNode2.Tag = "3"
        TreeNode2.Text = "Anrede"
        TreeNode3.Checked = True
        TreeNode3.Name = "Adr1_1"
        TreeNode3.Tag = "1"
        TreeNode3.Text = "Suchname"
        TreeNode4.Checked = True
        TreeNode4.Name = "Adr1_2"
        TreeNode4.Tag = "2"
        TreeNode4.Text = "zu Händen"
        TreeNode5.Checked = True
        TreeNode5.Name = "Adr1_14"
        TreeNode5.Tag = "14"
        TreeNode5.Text = "vertreten durch"
        TreeNode6.Checked = True
        TreeNode6.Name = "Adr1_4"
        TreeNode6.Tag = "4"
        TreeNode6.Text = "Name 1"
        TreeNode7.Checked = True
        TreeNode7.Name = "Adr1_5"
        TreeNode7.Tag = "5"
        TreeNode7.Text = "Name 2"
        TreeNode8.Checked = True
        TreeNode8.Name = "Adr1_6"
        TreeNode8.Tag = "6"
        TreeNode8.Text = "Telefon"
        TreeNode9.Checked = True
        TreeNode9.Name = "Adr1_7"
        TreeNode9.Tag = "7"
        TreeNode9.Text = "Fax"
        TreeNode10.Checked = True
        TreeNode10.Name = "Adr1_13"
        TreeNode10.Tag = "13"
        TreeNode10.Text = "Handy"
        TreeNode11.Checked = True
        TreeNode11.Name = "Adr1_12"
        TreeNode11.Tag = "12"
        TreeNode11.Text = "eMail"
        TreeNode12.Checked = True
        TreeNode12.Name = "Adr1_8"
        TreeNode12.Tag = "8"
        TreeNode12.Text = "Straße"
        TreeNode13.Checked = True
        TreeNode13.Name = "Adr1_9"
        TreeNode13.Tag = "9"
        TreeNode13.Text = "PLZ"
        TreeNode14.Checked = True
        TreeNode14.Name = "Adr1_10"
        TreeNode14.Tag = "10"
        TreeNode14.Text = "Ort"
        TreeNode15.Checked = True
        TreeNode15.Name = "Adr1"
        TreeNode15.Text = "Kunde"
        TreeNode16.Checked = True
        TreeNode16.Name = "Adr2_11"
        TreeNode16.Tag = "11"
        TreeNode16.Text = "Nummer"
        TreeNode17.Checked = True
        TreeNode17.Name = "Adr2_3"
        TreeNode17.Tag = "3"
        TreeNode17.Text = "Anrede"
        TreeNode18.Checked = True
        TreeNode18.Name = "Adr2_1"
        TreeNode18.Tag = "1"
        TreeNode18.Text = "Suchname"
        TreeNode19.Checked = True
        TreeNode19.Name = "Adr2_2"
        TreeNode19.Tag = "2"
        TreeNode19.Text = "zu Händen"
        TreeNode20.Checked = True
        TreeNode20.Name = "Adr2_4"
        TreeNode20.Tag = "4"
        TreeNode20.Text = "Name 1"
        TreeNode21.Checked = True
        TreeNode21.Name = "Adr2_5"
        TreeNode21.Tag = "5"
        TreeNode21.Text = "Name 2"
        TreeNode22.Checked = True
        TreeNode22.Name = "Adr2_6"
        TreeNode22.Tag = "6"
        TreeNode22.Text = "Telefon"
        TreeNode23.Checked = True
        TreeNode23.Name = "Adr2_7"
        TreeNode23.Tag = "7"
        TreeNode23.Text = "Fax"
        TreeNode24.Checked = True
        TreeNode24.Name = "Adr2_13"
        TreeNode24.Tag = "13"
        TreeNode24.Text = "Handy"
        TreeNode25.Checked = True
        TreeNode25.Name = "Adr2_12"
        TreeNode25.Tag = "12"
        TreeNode25.Text = "eMail"
        TreeNode26.Checked = True
        TreeNode26.Name = "Adr2_8"
        TreeNode26.Tag = "8"
        TreeNode26.Text = "Straße"
        TreeNode27.Checked = True
        TreeNode27.Name = "Adr2_9"
        TreeNode27.Tag = "9"
        TreeNode27.Text = "PLZ"
        TreeNode28.Checked = True
        TreeNode28.Name = "Adr2_10"
        TreeNode28.Tag = "10"
        TreeNode28.Text = "Ort"
        TreeNode29.Checked = True
        TreeNode29.Name = "Adr2"
        TreeNode29.Text = "Bauherr"
        TreeNode30.Checked = True
        TreeNode30.Name = "Adr3_11"
        TreeNode30.Tag = "11"
        TreeNode30.Text = "Nummer"
        TreeNode31.Checked = True
        TreeNode31.Name = "Adr3_3"
        TreeNode31.Tag = "3"
        TreeNode31.Text = "Anrede"
        TreeNode32.Checked = True
        TreeNode32.Name = "Adr3_1"
        TreeNode32.Tag = "1"
        TreeNode32.Text = "Suchname"
        TreeNode33.Checked = True
        TreeNode33.Name = "Adr3_2"
        TreeNode33.Tag = "2"
        TreeNode33.Text = "zu Händen"
        TreeNode34.Checked = True
        TreeNode34.Name = "Adr3_4"
        TreeNode34.Tag = "4"
        TreeNode34.Text = "Name 1"
        TreeNode35.Checked = True
        TreeNode35.Name = "Adr3_5"
        TreeNode35.Tag = "5"
        TreeNode35.Text = "Name 2"
        TreeNode36.Checked = True
        TreeNode36.Name = "Adr3_6"
        TreeNode36.Tag = "6"
        TreeNode36.Text = "Telefon"
        TreeNode37.Checked = True
        TreeNode37.Name = "Adr3_7"
        TreeNode37.Tag = "7"
        TreeNode37.Text = "Fax"
        TreeNode38.Checked = True
        TreeNode38.Name = "Adr3_13"
        TreeNode38.Tag = "13"
        TreeNode38.Text = "Handy"
        TreeNode39.Checked = True
        TreeNode39.Name = "Adr3_12"
        TreeNode39.Tag = "12"
        TreeNode39.Text = "eMail"
        TreeNode40.Checked = True
        TreeNode40.Name = "Adr3_8"
        TreeNode40.Tag = "8"
        TreeNode40.Text = "Straße"
        TreeNode41.Checked = True
        TreeNode41.Name = "Adr3_9"
        TreeNode41.Tag = "9"
        TreeNode41.Text = "PLZ"
        TreeNode42.Checked = True
        TreeNode42.Name = "Adr3_10"
        TreeNode42.Tag = "10"
        TreeNode42.Text = "Ort"
        TreeNode43.Checked = True
        TreeNode43.Name = "Adr3"
        TreeNode43.Text = "Projekt"
        TreeNode44.Checked = True
        TreeNode44.Name = "Adr4_11"
        TreeNode44.Tag = "11"
        TreeNode44.Text = "Nummer"
        TreeNode45.Checked = True
        TreeNode45.Name = "Adr4_3"
        TreeNode45.Tag = "3"
        TreeNode45.Text = "Anrede"
        TreeNode46.Checked = True
        TreeNode46.Name = "Adr4_1"
        TreeNode46.Tag = "1"
        TreeNode46.Text = "Suchname"
        TreeNode47.Checked = True
        TreeNode47.Name = "Adr4_2"
        TreeNode47.Tag = "2"
        TreeNode47.Text = "zu Händen"
        TreeNode48.Checked = True
        TreeNode48.Name = "Adr4_14"
        TreeNode48.Tag = "14"
        TreeNode48.Text = "vertreten durch"
        TreeNode49.Checked = True
        TreeNode49.Name = "Adr4_4"
        TreeNode49.Tag = "4"
        TreeNode49.Text = "Name 1"
        TreeNode50.Checked = True
        TreeNode50.Name = "Adr4_5"
        TreeNode50.Tag = "5"
        TreeNode50.Text = "Name 2"
        TreeNode51.Checked = True
        TreeNode51.Name = "Adr4_6"
        TreeNode51.Tag = "6"
        TreeNode51.Text = "Telefon"
        TreeNode52.Checked = True
        TreeNode52.Name = "Adr4_7"
        TreeNode52.Tag = "7"
        TreeNode52.Text = "Fax"
        TreeNode53.Checked = True
        TreeNode53.Name = "Adr4_13"
        TreeNode53.Tag = "13"
        TreeNode53.Text = "Handy"
        TreeNode54.Checked = True
        TreeNode54.Name = "Adr4_12"
        TreeNode54.Tag = "12"
        TreeNode54.Text = "eMail"
        TreeNode55.Checked = True
        TreeNode55.Name = "Adr4_8"
        TreeNode55.Tag = "8"
        TreeNode55.Text = "Straße"
        TreeNode56.Checked = True
        TreeNode56.Name = "Adr4_9"
        TreeNode56.Tag = "9"
        TreeNode56.Text = "PLZ"
        TreeNode57.Checked = True
        TreeNode57.Name = "Adr4_10"
        TreeNode57.Tag = "10"
        TreeNode57.Text = "Ort"
        TreeNode58.Checked = True
        TreeNode58.Name = "Adr4"
        TreeNode58.Text = "Postanschrift"
        TreeNode59.Checked = True
        TreeNode59.Name = "Prj_1"
        TreeNode59.Tag = "1"
        TreeNode59.Text = "Projektnummer"
        TreeNode60.Checked = True
        TreeNode60.Name = "Prj_10"
        TreeNode60.Tag = "10"
        TreeNode60.Text = "Gewerk"
        TreeNode61.Checked = True
        TreeNode61.Name = "Prj_6"
        TreeNode61.Tag = "6"
        TreeNode61.Text = "Datum"
        TreeNode62.Checked = True
        TreeNode62.Name = "Prj_2"
        TreeNode62.Tag = "2"
        TreeNode62.Text = "Bezeichnung"
        TreeNode63.Checked = True
        TreeNode63.Name = "Prj_3"
        TreeNode63.Tag = "3"
        TreeNode63.Text = "Sachbearbeiter"
        TreeNode64.Checked = True
        TreeNode64.Name = "Prj_4"
        TreeNode64.Tag = "4"
        TreeNode64.Text = "Verkäufer"
        TreeNode65.Checked = True
        TreeNode65.Name = "Prj_5"
        TreeNode65.Tag = "5"
        TreeNode65.Text = "Bauleiter"
        TreeNode66.Checked = True
        TreeNode66.Name = "Prj_7"
        TreeNode66.Tag = "7"
        TreeNode66.Text = "Angebotsnummer"
        TreeNode67.Checked = True
        TreeNode67.Name = "Prj_8"
        TreeNode67.Tag = "8"
        TreeNode67.Text = "Rechnungsnummer"
        TreeNode68.Checked = True
        TreeNode68.Name = "Prj_20"
        TreeNode68.Tag = "20"
        TreeNode68.Text = "Lieferscheinnummer"
        TreeNode69.Checked = True
        TreeNode69.Name = "Prj_21"
        TreeNode69.Tag = "21"
        TreeNode69.Text = "Gutschriftnummer"
        TreeNode70.Checked = True
        TreeNode70.Name = "Prj_9"
        TreeNode70.Tag = "9"
        TreeNode70.Text = "Bemerkung"
        TreeNode71.Checked = True
        TreeNode71.Name = "Prj_12"
        TreeNode71.Tag = "12"
        TreeNode71.Text = "Auftrag Status"
        TreeNode72.Checked = True
        TreeNode72.Name = "Prj_13"
        TreeNode72.Tag = "13"
        TreeNode72.Text = "Bearbeitungsstatus"
        TreeNode73.Checked = True
        TreeNode73.Name = "Datum_1"
        TreeNode73.Tag = "1"
        TreeNode73.Text = "Anlagedatum"
        TreeNode74.Checked = True
        TreeNode74.Name = "Datum_2"
        TreeNode74.Tag = "2"
        TreeNode74.Text = "letzte Änderung"
        TreeNode75.Checked = True
        TreeNode75.Name = "Datum_10"
        TreeNode75.Tag = "10"
        TreeNode75.Text = "Abgabetermin"
        TreeNode76.Checked = True
        TreeNode76.Name = "Datum_3"
        TreeNode76.Tag = "3"
        TreeNode76.Text = "LV Datum (GAEB)"
        TreeNode77.Checked = True
        TreeNode77.Name = "Datum_4"
        TreeNode77.Text = "Angebotsdatum"
        TreeNode78.Checked = True
        TreeNode78.Name = "Datum_5"
        TreeNode78.Tag = "5"
        TreeNode78.Text = "Auftragsbestätigung"
        TreeNode79.Checked = True
        TreeNode79.Name = "Datum_6"
        TreeNode79.Tag = "6"
        TreeNode79.Text = "Abschlagsrechnung"
        TreeNode80.Checked = True
        TreeNode80.Name = "Datum_8"
        TreeNode80.Text = "Lieferschein"
        TreeNode80.ToolTipText = "8"
        TreeNode81.Checked = True
        TreeNode81.Name = "Datum_7"
        TreeNode81.Tag = "7"
        TreeNode81.Text = "Schlussrechnung"
        TreeNode82.Checked = True
        TreeNode82.Name = "Datum_9"
        TreeNode82.Tag = "9"
        TreeNode82.Text = "Gutschrift"
        TreeNode83.Checked = True
        TreeNode83.Name = "Datum"
        TreeNode83.Text = "Datumswerte"
        TreeNode84.Checked = True
        TreeNode84.Name = "Prj_22"
        TreeNode84.Tag = "22"
        TreeNode84.Text = "Projekt-/Vorgangsnummer"
        Me.ConfigTree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode29, TreeNode43, TreeNode58, TreeNode59, TreeNode60, TreeNode61, TreeNode62, TreeNode63, TreeNode64, TreeNode65, TreeNode66, TreeNode67, TreeNode68, TreeNode69, TreeNode70, TreeNode71, TreeNode72, TreeNode83, TreeNode84})
        Me.ConfigTree.Size = New System.Drawing.Size(197, 488)
        Me.ConfigTree.TabIndex = 7
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.ResultList)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer3.Size = New System.Drawing.Size(815, 488)
        Me.SplitContainer3.SplitterDistance = 412
        Me.SplitContainer3.TabIndex = 10
        '
        'ResultList
        '
        Me.ResultList.EvrovanDGVEnableFilter = True
        Me.ResultList.AllowUserToAddRows = False
        Me.ResultList.AllowUserToDeleteRows = False
        Me.ResultList.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Herkunft, Me.ProjektNr, Me.BearbeitungsStatus, Me.Datum, Me.AuftragStatus, Me.StatusText, Me.Bezeichnung, Me.Gewerk, Me.SuchnameAdr1, Me.SuchnameAdr2, Me.SuchnameAdr3, Me.SuchnameAdr4, Me.AngebotNr, Me.RechnungNr, Me.ABRechnungNr, Me.Sachbearbeiter, Me.Bauleiter, Me.Verkäufer, Me.DruckDatumAngebot, Me.DruckDatumAuftrag, Me.DruckDatumRechnung, Me.DruckDatumABRechnung, Me.Adresse1Felder, Me.Adresse2Felder, Me.Adresse3Felder, Me.Adresse4Felder, Me.AuftragFelder, Me.DatumFelder})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ResultList.DefaultCellStyle = DataGridViewCellStyle2
        Me.ResultList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.ResultList.Location = New System.Drawing.Point(0, 0)
        Me.ResultList.MultiSelect = False
        Me.ResultList.Name = "ResultList"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultList.Size = New System.Drawing.Size(815, 412)
        Me.ResultList.EvrovanDGVColsNotInvisible = New String() {"ProgID", "Adresse1Felder", "Adresse2Felder", "Adresse3Felder", "Adresse4Felder", "AuftragFelder", "DatumFelder"}
        Me.ResultList.EvrovanDGVEditColumns = Nothing
        Me.ResultList.EvrovanDGVRegistryKey = "ABSuchFormV2"
        Me.ResultList.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.ResultList.EvrovanDGVStyle = True
        Me.ResultList.TabIndex = 10
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.LabelAnschriftProjekt)
        Me.SplitContainer4.Panel1.Controls.Add(Me.LabelAnschriftKunde)
        Me.SplitContainer4.Panel1.Controls.Add(Me.AnschriftProjekt)
        Me.SplitContainer4.Panel1.Controls.Add(Me.AnschriftKunde)
        Me.SplitContainer4.Panel1.Controls.Add(Me.AnzeigeAnzahlDatensätze)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.cmdExcelExport)
        Me.SplitContainer4.Panel2.Controls.Add(Me.AnzVorgangDetails)
        Me.SplitContainer4.Panel2.Controls.Add(Me.cmdOK)
        Me.SplitContainer4.Panel2.Controls.Add(Me.cmdZurück)
        Me.SplitContainer4.Size = New System.Drawing.Size(815, 72)
        Me.SplitContainer4.SplitterDistance = 374
        Me.SplitContainer4.TabIndex = 1
        '
        'LabelAnschriftProjekt
        '
        Me.LabelAnschriftProjekt.AutoSize = True
        Me.LabelAnschriftProjekt.Location = New System.Drawing.Point(8, 30)
        Me.LabelAnschriftProjekt.Name = "LabelAnschriftProjekt"
        Me.LabelAnschriftProjekt.Size = New System.Drawing.Size(50, 13)
        Me.LabelAnschriftProjekt.TabIndex = 28
        Me.LabelAnschriftProjekt.Text = "Baustelle"
        '
        'LabelAnschriftKunde
        '
        Me.LabelAnschriftKunde.AutoSize = True
        Me.LabelAnschriftKunde.Location = New System.Drawing.Point(8, 6)
        Me.LabelAnschriftKunde.Name = "LabelAnschriftKunde"
        Me.LabelAnschriftKunde.Size = New System.Drawing.Size(38, 13)
        Me.LabelAnschriftKunde.TabIndex = 27
        Me.LabelAnschriftKunde.Text = "Kunde"
        '
        'AnschriftProjekt
        '
        Me.AnschriftProjekt.Location = New System.Drawing.Point(79, 27)
        Me.AnschriftProjekt.Name = "AnschriftProjekt"
        Me.AnschriftProjekt.ReadOnly = True
        Me.AnschriftProjekt.Size = New System.Drawing.Size(332, 20)
        Me.AnschriftProjekt.TabIndex = 26
        '
        'AnschriftKunde
        '
        Me.AnschriftKunde.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnschriftKunde.Location = New System.Drawing.Point(79, 3)
        Me.AnschriftKunde.Name = "AnschriftKunde"
        Me.AnschriftKunde.ReadOnly = True
        Me.AnschriftKunde.Size = New System.Drawing.Size(332, 20)
        Me.AnschriftKunde.TabIndex = 25
        '
        'AnzeigeAnzahlDatensätze
        '
        Me.AnzeigeAnzahlDatensätze.AutoSize = True
        Me.AnzeigeAnzahlDatensätze.Location = New System.Drawing.Point(8, 50)
        Me.AnzeigeAnzahlDatensätze.Name = "AnzeigeAnzahlDatensätze"
        Me.AnzeigeAnzahlDatensätze.Size = New System.Drawing.Size(72, 13)
        Me.AnzeigeAnzahlDatensätze.TabIndex = 24
        Me.AnzeigeAnzahlDatensätze.Text = "Suchergebnis"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(220, 3)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(26, 24)
        Me.cmdExcelExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdExcelExport.EvrovanClickOnEnter = False
        Me.cmdExcelExport.EvrovanImageKey = "Excel"
        Me.cmdExcelExport.TabIndex = 30
        Me.cmdExcelExport.UseVisualStyleBackColor = True
        '
        'AnzVorgangDetails
        '
        Me.AnzVorgangDetails.AllowUserToAddRows = False
        Me.AnzVorgangDetails.AllowUserToDeleteRows = False
        Me.AnzVorgangDetails.AllowUserToResizeColumns = False
        Me.AnzVorgangDetails.AllowUserToResizeRows = False
        Me.AnzVorgangDetails.BackgroundColor = System.Drawing.SystemColors.Control
        Me.AnzVorgangDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AnzVorgangDetails.ColumnHeadersVisible = False
        Me.AnzVorgangDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AnzArt, Me.AnzNr, Me.AnzDruckdatum})
        Me.AnzVorgangDetails.Location = New System.Drawing.Point(3, 2)
        Me.AnzVorgangDetails.MultiSelect = False
        Me.AnzVorgangDetails.Name = "AnzVorgangDetails"
        Me.AnzVorgangDetails.ReadOnly = True
        Me.AnzVorgangDetails.RowHeadersVisible = False
        Me.AnzVorgangDetails.RowTemplate.Height = 18
        Me.AnzVorgangDetails.Size = New System.Drawing.Size(214, 67)
        Me.AnzVorgangDetails.TabIndex = 29
        '
        'AnzArt
        '
        Me.AnzArt.HeaderText = ""
        Me.AnzArt.Name = "AnzArt"
        Me.AnzArt.ReadOnly = True
        Me.AnzArt.Width = 70
        '
        'AnzNr
        '
        Me.AnzNr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AnzNr.HeaderText = ""
        Me.AnzNr.Name = "AnzNr"
        Me.AnzNr.ReadOnly = True
        Me.AnzNr.Width = 5
        '
        'AnzDruckdatum
        '
        Me.AnzDruckdatum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AnzDruckdatum.HeaderText = ""
        Me.AnzDruckdatum.Name = "AnzDruckdatum"
        Me.AnzDruckdatum.ReadOnly = True
        Me.AnzDruckdatum.Width = 5
        '
        'cmdOK
        '
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(220, 37)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(105, 32)
        Me.cmdOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdOK.EvrovanClickOnEnter = False
        Me.cmdOK.EvrovanImageKey = Nothing
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdZurück
        '
        Me.cmdZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZurück.Location = New System.Drawing.Point(327, 37)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(105, 32)
        Me.cmdZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdZurück.EvrovanClickOnEnter = False
        Me.cmdZurück.EvrovanImageKey = "Zurück"
        Me.cmdZurück.TabIndex = 3
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdZurück.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = ""
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = ""
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Herkunft
        '
        Me.Herkunft.DataPropertyName = "Herkunft"
        Me.Herkunft.HeaderText = "Herkunft"
        Me.Herkunft.Name = "Herkunft"
        Me.Herkunft.ReadOnly = True
        Me.Herkunft.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'ProjektNr
        '
        Me.ProjektNr.DataPropertyName = "ProjektNr"
        Me.ProjektNr.HeaderText = "ProjektNr"
        Me.ProjektNr.Name = "ProjektNr"
        Me.ProjektNr.ReadOnly = True
        Me.ProjektNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'BearbeitungsStatus
        '
        Me.BearbeitungsStatus.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.BearbeitungsStatus.DisplayStyleForCurrentCellOnly = True
        Me.BearbeitungsStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BearbeitungsStatus.HeaderText = "Bearbeitungsstatus"
        Me.BearbeitungsStatus.Name = "BearbeitungsStatus"
        Me.BearbeitungsStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        Me.Datum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'AuftragStatus
        '
        Me.AuftragStatus.DataPropertyName = "AuftragStatus"
        Me.AuftragStatus.HeaderText = "AuftragStatus"
        Me.AuftragStatus.Name = "AuftragStatus"
        Me.AuftragStatus.ReadOnly = True
        Me.AuftragStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'StatusText
        '
        Me.StatusText.DataPropertyName = "StatusText"
        Me.StatusText.HeaderText = "Status"
        Me.StatusText.Name = "StatusText"
        Me.StatusText.ReadOnly = True
        Me.StatusText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Gewerk
        '
        Me.Gewerk.DataPropertyName = "Gewerk"
        Me.Gewerk.HeaderText = "Gewerk"
        Me.Gewerk.Name = "Gewerk"
        Me.Gewerk.ReadOnly = True
        '
        'SuchnameAdr1
        '
        Me.SuchnameAdr1.DataPropertyName = "SuchnameAdr1"
        Me.SuchnameAdr1.HeaderText = "SuchnameAdr1"
        Me.SuchnameAdr1.Name = "SuchnameAdr1"
        Me.SuchnameAdr1.ReadOnly = True
        Me.SuchnameAdr1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'SuchnameAdr2
        '
        Me.SuchnameAdr2.DataPropertyName = "SuchnameAdr2"
        Me.SuchnameAdr2.HeaderText = "SuchnameAdr2"
        Me.SuchnameAdr2.Name = "SuchnameAdr2"
        Me.SuchnameAdr2.ReadOnly = True
        Me.SuchnameAdr2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'SuchnameAdr3
        '
        Me.SuchnameAdr3.DataPropertyName = "SuchnameAdr3"
        Me.SuchnameAdr3.HeaderText = "SuchnameAdr3"
        Me.SuchnameAdr3.Name = "SuchnameAdr3"
        Me.SuchnameAdr3.ReadOnly = True
        Me.SuchnameAdr3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'SuchnameAdr4
        '
        Me.SuchnameAdr4.DataPropertyName = "SuchnameAdr4"
        Me.SuchnameAdr4.HeaderText = "SuchnameAdr4"
        Me.SuchnameAdr4.Name = "SuchnameAdr4"
        Me.SuchnameAdr4.ReadOnly = True
        Me.SuchnameAdr4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'AngebotNr
        '
        Me.AngebotNr.DataPropertyName = "AngebotNr"
        Me.AngebotNr.HeaderText = "AngebotNr"
        Me.AngebotNr.Name = "AngebotNr"
        Me.AngebotNr.ReadOnly = True
        Me.AngebotNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'RechnungNr
        '
        Me.RechnungNr.DataPropertyName = "RechnungNr"
        Me.RechnungNr.HeaderText = "RechnungNr"
        Me.RechnungNr.Name = "RechnungNr"
        Me.RechnungNr.ReadOnly = True
        Me.RechnungNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'ABRechnungNr
        '
        Me.ABRechnungNr.DataPropertyName = "ABRechnungNr"
        Me.ABRechnungNr.HeaderText = "ABRechnungNr"
        Me.ABRechnungNr.Name = "ABRechnungNr"
        Me.ABRechnungNr.ReadOnly = True
        Me.ABRechnungNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Sachbearbeiter
        '
        Me.Sachbearbeiter.DataPropertyName = "Sachbearbeiter"
        Me.Sachbearbeiter.HeaderText = "Sachbearbeiter"
        Me.Sachbearbeiter.Name = "Sachbearbeiter"
        Me.Sachbearbeiter.ReadOnly = True
        Me.Sachbearbeiter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Bauleiter
        '
        Me.Bauleiter.DataPropertyName = "Bauleiter"
        Me.Bauleiter.HeaderText = "Bauleiter/Monteur"
        Me.Bauleiter.Name = "Bauleiter"
        Me.Bauleiter.ReadOnly = True
        Me.Bauleiter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Verkäufer
        '
        Me.Verkäufer.DataPropertyName = "Verkäufer"
        Me.Verkäufer.HeaderText = "Verkäufer"
        Me.Verkäufer.Name = "Verkäufer"
        Me.Verkäufer.ReadOnly = True
        Me.Verkäufer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DruckDatumAngebot
        '
        Me.DruckDatumAngebot.DataPropertyName = "DruckDatumAngebot"
        Me.DruckDatumAngebot.HeaderText = "DruckDatumAngebot"
        Me.DruckDatumAngebot.Name = "DruckDatumAngebot"
        Me.DruckDatumAngebot.ReadOnly = True
        Me.DruckDatumAngebot.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DruckDatumAuftrag
        '
        Me.DruckDatumAuftrag.DataPropertyName = "DruckDatumAuftrag"
        Me.DruckDatumAuftrag.HeaderText = "DruckDatumAuftrag"
        Me.DruckDatumAuftrag.Name = "DruckDatumAuftrag"
        Me.DruckDatumAuftrag.ReadOnly = True
        Me.DruckDatumAuftrag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DruckDatumRechnung
        '
        Me.DruckDatumRechnung.DataPropertyName = "DruckDatumRechnung"
        Me.DruckDatumRechnung.HeaderText = "DruckDatumRechnung"
        Me.DruckDatumRechnung.Name = "DruckDatumRechnung"
        Me.DruckDatumRechnung.ReadOnly = True
        Me.DruckDatumRechnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DruckDatumABRechnung
        '
        Me.DruckDatumABRechnung.DataPropertyName = "DruckDatumABRechnung"
        Me.DruckDatumABRechnung.HeaderText = "DruckDatumABRechnung"
        Me.DruckDatumABRechnung.Name = "DruckDatumABRechnung"
        Me.DruckDatumABRechnung.ReadOnly = True
        Me.DruckDatumABRechnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Adresse1Felder
        '
        Me.Adresse1Felder.DataPropertyName = "Adresse1Felder"
        Me.Adresse1Felder.HeaderText = "Adresse1Felder"
        Me.Adresse1Felder.Name = "Adresse1Felder"
        Me.Adresse1Felder.ReadOnly = True
        Me.Adresse1Felder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Adresse1Felder.Visible = False
        '
        'Adresse2Felder
        '
        Me.Adresse2Felder.DataPropertyName = "Adresse2Felder"
        Me.Adresse2Felder.HeaderText = "Adresse2Felder"
        Me.Adresse2Felder.Name = "Adresse2Felder"
        Me.Adresse2Felder.ReadOnly = True
        Me.Adresse2Felder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Adresse2Felder.Visible = False
        '
        'Adresse3Felder
        '
        Me.Adresse3Felder.DataPropertyName = "Adresse3Felder"
        Me.Adresse3Felder.HeaderText = "Adresse3Felder"
        Me.Adresse3Felder.Name = "Adresse3Felder"
        Me.Adresse3Felder.ReadOnly = True
        Me.Adresse3Felder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Adresse3Felder.Visible = False
        '
        'Adresse4Felder
        '
        Me.Adresse4Felder.DataPropertyName = "Adresse4Felder"
        Me.Adresse4Felder.HeaderText = "Adresse4Felder"
        Me.Adresse4Felder.Name = "Adresse4Felder"
        Me.Adresse4Felder.ReadOnly = True
        Me.Adresse4Felder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Adresse4Felder.Visible = False
        '
        'AuftragFelder
        '
        Me.AuftragFelder.DataPropertyName = "AuftragFelder"
        Me.AuftragFelder.HeaderText = "AuftragFelder"
        Me.AuftragFelder.Name = "AuftragFelder"
        Me.AuftragFelder.ReadOnly = True
        Me.AuftragFelder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AuftragFelder.Visible = False
        '
        'DatumFelder
        '
        Me.DatumFelder.DataPropertyName = "DatumFelder"
        Me.DatumFelder.HeaderText = "DatumFelder"
        Me.DatumFelder.Name = "DatumFelder"
        Me.DatumFelder.ReadOnly = True
        Me.DatumFelder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DatumFelder.Visible = False
        '
        'frmProjektauftragSuchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1016, 630)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Name = "frmProjektauftragSuchen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Aufträge suchen - 08.07.2020"
        Me.TopMost = True
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.ResultList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.AnzVorgangDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
