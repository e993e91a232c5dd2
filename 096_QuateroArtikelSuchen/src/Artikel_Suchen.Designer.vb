Partial Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wichtig: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridView_DefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridView_DefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridView_DefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridView_DefaultColumn44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grpSuchen = New System.Windows.Forms.GroupBox()
        Me.cbxMakroGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkTextSuche = New System.Windows.Forms.CheckBox()
        Me.cboMakroNummer_2 = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboMakroNummer = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.chkNurEigenMakros = New System.Windows.Forms.CheckBox()
        Me.VollTextSuchbegriff = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.btnSucheStoppen = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudMakroMulti = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Suchbegriff = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.btnSuchenZurück = New Quatero.Controls.EvrovanButton()
        Me.BS_ArtikelÜbernahme = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnWarenkorbsenden = New Quatero.Controls.EvrovanButton()
        Me.btnAnsicht_Händler = New Quatero.Controls.EvrovanButton()
        Me.btnAnsicht_Liste = New Quatero.Controls.EvrovanButton()
        Me.btnAnsicht_Spalten = New Quatero.Controls.EvrovanButton()
        Me.btnAnsicht_Einzel = New Quatero.Controls.EvrovanButton()
        Me.btnFilterEin = New System.Windows.Forms.Button()
        Me.chkMakroSofortInWK = New System.Windows.Forms.CheckBox()
        Me.Zeitraum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.BisVKDatum = New System.Windows.Forms.DateTimePicker()
        Me.VonVkDatum = New System.Windows.Forms.DateTimePicker()
        Me.chkMitVkZahlen = New System.Windows.Forms.CheckBox()
        Me.chkNurBestand = New System.Windows.Forms.CheckBox()
        Me.chkNurVerkaufte = New System.Windows.Forms.CheckBox()
        Me.MengeErhöhen = New System.Windows.Forms.CheckBox()
        Me.bsNotizen = New System.Windows.Forms.BindingSource(Me.components)
        Me.InfoLeiste = New Quatero.Controls.evrovanLabel()
        Me.ContainerHorizontal = New Quatero.Controls.EvrovanSplitContainer()
        Me.sfhSuchErgebnis = New Quatero.Controls.SubFormHolder()
        Me.ContainerVertikal = New Quatero.Controls.EvrovanSplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNotizDazu = New Quatero.Controls.EvrovanButton()
        Me.btnNotizWeg = New Quatero.Controls.EvrovanButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bNavNotizzettel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboNotizzettel = New Quatero.Controls.EvrovanMCComboBox()
        Me.grdNotizZettel = New Quatero.Controls.EvrovanDataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkIDS = New System.Windows.Forms.CheckBox()
        Me.btnZeileRunter = New Quatero.Controls.EvrovanButton()
        Me.bNavArtikelÜbernahme = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnWarenKorbLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnZeileHoch = New Quatero.Controls.EvrovanButton()
        Me.cboArtikelWebFirmen = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grdArtikelÜbernehmen = New Quatero.Controls.EvrovanDataGridView()
        Me.grpAnsicht = New Quatero.Controls.EvrovanGroupBox()
        Me.Einstellungen = New System.Windows.Forms.Button()
        Me.grpWeiterFilter = New Quatero.Controls.EvrovanGroupBox()
        Me.btnFilter_Aus = New System.Windows.Forms.Button()
        Me.Lager = New Quatero.Controls.EvrovanComboBox()
        Me.lblDatumStrich = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.EkBis_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.EKVon_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.btnFilterLöschen = New Quatero.Controls.EvrovanButton()
        Me.lblLager = New System.Windows.Forms.Label()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.ArtikelNummer_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.lblHändler = New System.Windows.Forms.Label()
        Me.HKZ_Filter = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblMatchcode = New System.Windows.Forms.Label()
        Me.Matchcode_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.lblBestellnr = New System.Windows.Forms.Label()
        Me.Bestellnummer_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.lblKurztext = New System.Windows.Forms.Label()
        Me.Kurztext_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.lblPreis = New System.Windows.Forms.Label()
        Me.PreisBis_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.PreisVon_Filter = New Quatero.Controls.EvrovanTextBox()
        Me.RabattGr_Filter = New Quatero.Controls.EvrovanMCComboBox()
        Me.WarenGruppe_Filter = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblWarengruppe = New System.Windows.Forms.Label()
        Me.lblRabattgruppe = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.EvrovanDataGridView1 = New Quatero.Controls.EvrovanDataGridView()
        Me.grpSuchen.SuspendLayout()
        CType(Me.nudMakroMulti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_ArtikelÜbernahme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsNotizen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContainerHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContainerHorizontal.Panel1.SuspendLayout()
        Me.ContainerHorizontal.Panel2.SuspendLayout()
        Me.ContainerHorizontal.SuspendLayout()
        CType(Me.ContainerVertikal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContainerVertikal.Panel1.SuspendLayout()
        Me.ContainerVertikal.Panel2.SuspendLayout()
        Me.ContainerVertikal.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.bNavNotizzettel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavNotizzettel.SuspendLayout()
        CType(Me.grdNotizZettel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikelÜbernahme.SuspendLayout()
        CType(Me.grdArtikelÜbernehmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnsicht.SuspendLayout()
        Me.grpWeiterFilter.SuspendLayout()
        CType(Me.EvrovanDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSuchen
        '
        Me.grpSuchen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSuchen.Controls.Add(Me.cbxMakroGruppe)
        Me.grpSuchen.Controls.Add(Me.Label10)
        Me.grpSuchen.Controls.Add(Me.chkTextSuche)
        Me.grpSuchen.Controls.Add(Me.cboMakroNummer_2)
        Me.grpSuchen.Controls.Add(Me.Label9)
        Me.grpSuchen.Controls.Add(Me.cboMakroNummer)
        Me.grpSuchen.Controls.Add(Me.chkNurEigenMakros)
        Me.grpSuchen.Controls.Add(Me.VollTextSuchbegriff)
        Me.grpSuchen.Controls.Add(Me.btnSucheStoppen)
        Me.grpSuchen.Controls.Add(Me.Label3)
        Me.grpSuchen.Controls.Add(Me.nudMakroMulti)
        Me.grpSuchen.Controls.Add(Me.Label2)
        Me.grpSuchen.Controls.Add(Me.Suchbegriff)
        Me.grpSuchen.Controls.Add(Me.btnSuchen)
        Me.grpSuchen.Controls.Add(Me.btnSuchenZurück)
        Me.grpSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSuchen.Location = New System.Drawing.Point(12, 10)
        Me.grpSuchen.Name = "grpSuchen"
        Me.grpSuchen.Size = New System.Drawing.Size(890, 80)
        Me.grpSuchen.TabIndex = 27
        Me.grpSuchen.TabStop = False
        Me.grpSuchen.Text = "Finden"
        '
        'cbxMakroGruppe
        '
        Me.cbxMakroGruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxMakroGruppe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cbxMakroGruppe.FormattingEnabled = True
        Me.cbxMakroGruppe.Location = New System.Drawing.Point(434, 44)
        Me.cbxMakroGruppe.Name = "cbxMakroGruppe"
        Me.cbxMakroGruppe.Size = New System.Drawing.Size(121, 21)
        Me.cbxMakroGruppe.TabIndex = 82
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(422, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 21)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Makro-Gruppe"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkTextSuche
        '
        Me.chkTextSuche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTextSuche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTextSuche.Location = New System.Drawing.Point(152, 50)
        Me.chkTextSuche.Name = "chkTextSuche"
        Me.chkTextSuche.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTextSuche.Size = New System.Drawing.Size(135, 19)
        Me.chkTextSuche.TabIndex = 76
        Me.chkTextSuche.Text = "Volltextsuche"
        Me.chkTextSuche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.chkTextSuche, "Aktivieren, um die Kurtextzeilen nach bestimmten Text oder Textfragmenten zu durc" & _
                "hsuchen.")
        Me.chkTextSuche.UseVisualStyleBackColor = True
        Me.chkTextSuche.Visible = False
        '
        'cboMakroNummer_2
        '
        Me.cboMakroNummer_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMakroNummer_2.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboMakroNummer_2.ArrowColor = System.Drawing.Color.Black
        Me.cboMakroNummer_2.BindedControl = Nothing
        Me.cboMakroNummer_2.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.solid
        Me.cboMakroNummer_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboMakroNummer_2.ColumnNum = 4
        Me.cboMakroNummer_2.ColumnWidth = "100; 200;200;40"
        Me.cboMakroNummer_2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboMakroNummer_2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboMakroNummer_2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboMakroNummer_2.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboMakroNummer_2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboMakroNummer_2.DisplayMember = "Text"
        Me.cboMakroNummer_2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboMakroNummer_2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboMakroNummer_2.DropDownForeColor = System.Drawing.Color.Black
        Me.cboMakroNummer_2.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.classic
        Me.cboMakroNummer_2.DropDownWidth = 560
        Me.cboMakroNummer_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboMakroNummer_2.GridLineColor = System.Drawing.Color.LightGray
        Me.cboMakroNummer_2.GridLineHorizontal = False
        Me.cboMakroNummer_2.GridLineVertical = False
        Me.cboMakroNummer_2.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cboMakroNummer_2.Location = New System.Drawing.Point(695, 50)
        Me.cboMakroNummer_2.ManagingFastMouseMoving = True
        Me.cboMakroNummer_2.ManagingFastMouseMovingInterval = 30
        Me.cboMakroNummer_2.Name = "cboMakroNummer_2"
        Me.cboMakroNummer_2.SelectedItem = Nothing
        Me.cboMakroNummer_2.SelectedValue = Nothing
        Me.cboMakroNummer_2.Size = New System.Drawing.Size(129, 21)
        Me.cboMakroNummer_2.TabIndex = 75
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(561, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Makronummer"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMakroNummer
        '
        Me.cboMakroNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMakroNummer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboMakroNummer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMakroNummer.DropDownHeight = 200
        Me.cboMakroNummer.DropDownWidth = 250
        Me.cboMakroNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboMakroNummer.FormattingEnabled = True
        Me.cboMakroNummer.IntegralHeight = False
        Me.cboMakroNummer.Location = New System.Drawing.Point(695, 24)
        Me.cboMakroNummer.Name = "cboMakroNummer"
        Me.cboMakroNummer.Size = New System.Drawing.Size(129, 21)
        Me.cboMakroNummer.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cboMakroNummer.EvrovanJITDataTable = Nothing
        Me.cboMakroNummer.EvrovanJITOneClickClose = False
        Me.cboMakroNummer.EvrovanJITSelectedText = ""
        Me.cboMakroNummer.EvrovanJITSelectedValue = Nothing
        Me.cboMakroNummer.TabIndex = 72
        '
        'chkNurEigenMakros
        '
        Me.chkNurEigenMakros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNurEigenMakros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNurEigenMakros.Location = New System.Drawing.Point(830, 51)
        Me.chkNurEigenMakros.Name = "chkNurEigenMakros"
        Me.chkNurEigenMakros.Size = New System.Drawing.Size(64, 19)
        Me.chkNurEigenMakros.TabIndex = 71
        Me.chkNurEigenMakros.Text = "Eigene"
        Me.ToolTip1.SetToolTip(Me.chkNurEigenMakros, "Es werden nur Makros angezeigt, die Sie manuell angelegt haben.")
        Me.chkNurEigenMakros.UseVisualStyleBackColor = True
        '
        'VollTextSuchbegriff
        '
        Me.VollTextSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VollTextSuchbegriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VollTextSuchbegriff.ForeColor = System.Drawing.Color.Silver
        Me.VollTextSuchbegriff.Location = New System.Drawing.Point(14, 51)
        Me.VollTextSuchbegriff.Name = "VollTextSuchbegriff"
        Me.VollTextSuchbegriff.Size = New System.Drawing.Size(147, 20)
        Me.VollTextSuchbegriff.EvrovanBeschreibung = "<<Textsuche>>"
        Me.VollTextSuchbegriff.EvrovanBeschreibungAnzeigen = True
        Me.VollTextSuchbegriff.EvrovanBeschreibungFarbe = System.Drawing.Color.Silver
        Me.VollTextSuchbegriff.EvrovanDataBoundProzentBox = False
        Me.VollTextSuchbegriff.EvrovanFormatEnabled = False
        Me.VollTextSuchbegriff.EvrovanFormatString = "#,##0.00"
        Me.VollTextSuchbegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.VollTextSuchbegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.VollTextSuchbegriff.EvrovanOnFocusTextSelected = True
        Me.VollTextSuchbegriff.EvrovanProzentAusgabeAktivieren = False
        Me.VollTextSuchbegriff.EvrovanProzentText = "0,00000"
        Me.VollTextSuchbegriff.EvrovanSetDefaultValue = True
        Me.VollTextSuchbegriff.EvrovanWinContextMenuEnabled = True
        Me.VollTextSuchbegriff.TabIndex = 65
        Me.VollTextSuchbegriff.Text = "<<Textsuche>>"
        Me.VollTextSuchbegriff.Visible = False
        '
        'btnSucheStoppen
        '
        Me.btnSucheStoppen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSucheStoppen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSucheStoppen.Image = CType(resources.GetObject("btnSucheStoppen.Image"), System.Drawing.Image)
        Me.btnSucheStoppen.Location = New System.Drawing.Point(374, 20)
        Me.btnSucheStoppen.Name = "btnSucheStoppen"
        Me.btnSucheStoppen.Size = New System.Drawing.Size(33, 46)
        Me.btnSucheStoppen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.mittel
        Me.btnSucheStoppen.EvrovanClickOnEnter = True
        Me.btnSucheStoppen.EvrovanImageKey = "Loeschen"
        Me.btnSucheStoppen.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.btnSucheStoppen, "Eingabe löschen")
        Me.btnSucheStoppen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(830, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "X"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudMakroMulti
        '
        Me.nudMakroMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudMakroMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.nudMakroMulti.Location = New System.Drawing.Point(844, 25)
        Me.nudMakroMulti.Name = "nudMakroMulti"
        Me.nudMakroMulti.Size = New System.Drawing.Size(30, 20)
        Me.nudMakroMulti.TabIndex = 63
        Me.nudMakroMulti.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(543, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Makrobezeichnung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Suchbegriff
        '
        Me.Suchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Suchbegriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Suchbegriff.ForeColor = System.Drawing.Color.Silver
        Me.Suchbegriff.Location = New System.Drawing.Point(6, 25)
        Me.Suchbegriff.Name = "Suchbegriff"
        Me.Suchbegriff.Size = New System.Drawing.Size(281, 20)
        Me.Suchbegriff.EvrovanBeschreibung = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"
        Me.Suchbegriff.EvrovanBeschreibungAnzeigen = True
        Me.Suchbegriff.EvrovanBeschreibungFarbe = System.Drawing.Color.Silver
        Me.Suchbegriff.EvrovanDataBoundProzentBox = False
        Me.Suchbegriff.EvrovanFormatEnabled = False
        Me.Suchbegriff.EvrovanFormatString = "#,##0.00"
        Me.Suchbegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.Suchbegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.Suchbegriff.EvrovanOnFocusTextSelected = True
        Me.Suchbegriff.EvrovanProzentAusgabeAktivieren = False
        Me.Suchbegriff.EvrovanProzentText = "0,00000"
        Me.Suchbegriff.EvrovanSetDefaultValue = True
        Me.Suchbegriff.EvrovanWinContextMenuEnabled = True
        Me.Suchbegriff.TabIndex = 0
        Me.Suchbegriff.Text = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"
        Me.ToolTip1.SetToolTip(Me.Suchbegriff, "Suchbegriff (bis zu 4 Suchbegriffe sind möglich; Trennung durch Leerzeichen)")
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(295, 20)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(33, 46)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.mittel
        Me.btnSuchen.EvrovanClickOnEnter = True
        Me.btnSuchen.EvrovanImageKey = "SuchenWeiter"
        Me.btnSuchen.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnSuchen, "Suche starten / weiter suchen")
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'btnSuchenZurück
        '
        Me.btnSuchenZurück.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchenZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSuchenZurück.Image = CType(resources.GetObject("btnSuchenZurück.Image"), System.Drawing.Image)
        Me.btnSuchenZurück.Location = New System.Drawing.Point(331, 20)
        Me.btnSuchenZurück.Name = "btnSuchenZurück"
        Me.btnSuchenZurück.Size = New System.Drawing.Size(33, 46)
        Me.btnSuchenZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.mittel
        Me.btnSuchenZurück.EvrovanClickOnEnter = True
        Me.btnSuchenZurück.EvrovanImageKey = "SuchenZurueck"
        Me.btnSuchenZurück.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnSuchenZurück, "Vorherige Ergebnisse anzeigen")
        Me.btnSuchenZurück.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(798, 627)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Online Abfrage bei"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(908, 686)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(167, 32)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.mittel
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = "PfeilRechts"
        Me.btnSpeichern.TabIndex = 65
        Me.btnSpeichern.Text = "Übernehmen"
        Me.btnSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSpeichern, "Suche schliessen und Artikel übergeben")
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnWarenkorbsenden
        '
        Me.btnWarenkorbsenden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWarenkorbsenden.Image = CType(resources.GetObject("btnWarenkorbsenden.Image"), System.Drawing.Image)
        Me.btnWarenkorbsenden.Location = New System.Drawing.Point(163, 3)
        Me.btnWarenkorbsenden.Name = "btnWarenkorbsenden"
        Me.btnWarenkorbsenden.Size = New System.Drawing.Size(24, 24)
        Me.btnWarenkorbsenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnWarenkorbsenden.EvrovanClickOnEnter = False
        Me.btnWarenkorbsenden.EvrovanImageKey = "PfeilBogen"
        Me.btnWarenkorbsenden.TabIndex = 64
        Me.btnWarenkorbsenden.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnWarenkorbsenden, "IDS Warenkorb senden ")
        Me.btnWarenkorbsenden.UseVisualStyleBackColor = True
        Me.btnWarenkorbsenden.Visible = False
        '
        'btnAnsicht_Händler
        '
        Me.btnAnsicht_Händler.Location = New System.Drawing.Point(94, 20)
        Me.btnAnsicht_Händler.Name = "btnAnsicht_Händler"
        Me.btnAnsicht_Händler.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Händler.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnAnsicht_Händler.EvrovanClickOnEnter = False
        Me.btnAnsicht_Händler.EvrovanImageKey = ""
        Me.btnAnsicht_Händler.TabIndex = 28
        Me.btnAnsicht_Händler.Text = "H"
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Händler, "Händleransicht")
        Me.btnAnsicht_Händler.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Liste
        '
        Me.btnAnsicht_Liste.Image = CType(resources.GetObject("btnAnsicht_Liste.Image"), System.Drawing.Image)
        Me.btnAnsicht_Liste.Location = New System.Drawing.Point(38, 20)
        Me.btnAnsicht_Liste.Name = "btnAnsicht_Liste"
        Me.btnAnsicht_Liste.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Liste.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnAnsicht_Liste.EvrovanClickOnEnter = False
        Me.btnAnsicht_Liste.EvrovanImageKey = "Listenansicht"
        Me.btnAnsicht_Liste.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Liste, "Listenansicht")
        Me.btnAnsicht_Liste.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Spalten
        '
        Me.btnAnsicht_Spalten.Image = CType(resources.GetObject("btnAnsicht_Spalten.Image"), System.Drawing.Image)
        Me.btnAnsicht_Spalten.Location = New System.Drawing.Point(10, 20)
        Me.btnAnsicht_Spalten.Name = "btnAnsicht_Spalten"
        Me.btnAnsicht_Spalten.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Spalten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnAnsicht_Spalten.EvrovanClickOnEnter = False
        Me.btnAnsicht_Spalten.EvrovanImageKey = "Spaltenansicht"
        Me.btnAnsicht_Spalten.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Spalten, "Spaltenansicht")
        Me.btnAnsicht_Spalten.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Einzel
        '
        Me.btnAnsicht_Einzel.Image = CType(resources.GetObject("btnAnsicht_Einzel.Image"), System.Drawing.Image)
        Me.btnAnsicht_Einzel.Location = New System.Drawing.Point(66, 20)
        Me.btnAnsicht_Einzel.Name = "btnAnsicht_Einzel"
        Me.btnAnsicht_Einzel.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Einzel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnAnsicht_Einzel.EvrovanClickOnEnter = False
        Me.btnAnsicht_Einzel.EvrovanImageKey = "Einzelansicht"
        Me.btnAnsicht_Einzel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Einzel, "Detailansicht")
        Me.btnAnsicht_Einzel.UseVisualStyleBackColor = True
        '
        'btnFilterEin
        '
        Me.btnFilterEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilterEin.Location = New System.Drawing.Point(151, -8)
        Me.btnFilterEin.Name = "btnFilterEin"
        Me.btnFilterEin.Size = New System.Drawing.Size(19, 23)
        Me.btnFilterEin.TabIndex = 62
        Me.btnFilterEin.Text = "<"
        Me.ToolTip1.SetToolTip(Me.btnFilterEin, "Filter einlapppen")
        Me.btnFilterEin.UseVisualStyleBackColor = True
        Me.btnFilterEin.Visible = False
        '
        'chkMakroSofortInWK
        '
        Me.chkMakroSofortInWK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMakroSofortInWK.Location = New System.Drawing.Point(5, 538)
        Me.chkMakroSofortInWK.Name = "chkMakroSofortInWK"
        Me.chkMakroSofortInWK.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMakroSofortInWK.Size = New System.Drawing.Size(157, 20)
        Me.chkMakroSofortInWK.TabIndex = 82
        Me.chkMakroSofortInWK.Text = "Makroartikel sofort in WK"
        Me.ToolTip1.SetToolTip(Me.chkMakroSofortInWK, "Aktivieren Sie diese Option, wenn die Artikel eines Makros sofort in den Warenkorb" & _
                " übertragen werden sollen")
        Me.chkMakroSofortInWK.UseVisualStyleBackColor = True
        '
        'Zeitraum
        '
        Me.Zeitraum.CtlEingrenzDtpBis = Me.BisVKDatum
        Me.Zeitraum.CtlEingrenzDtpVon = Me.VonVkDatum
        Me.Zeitraum.FormattingEnabled = True
        Me.Zeitraum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.Zeitraum.Location = New System.Drawing.Point(5, 428)
        Me.Zeitraum.Name = "Zeitraum"
        Me.Zeitraum.Size = New System.Drawing.Size(157, 21)
        Me.Zeitraum.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.Zeitraum, "Wählen Sie bitte den gewünschten Auswertungszeitraum")
        Me.Zeitraum.Visible = False
        '
        'BisVKDatum
        '
        Me.BisVKDatum.CustomFormat = "dd.MM.yyyy"
        Me.BisVKDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BisVKDatum.Location = New System.Drawing.Point(89, 455)
        Me.BisVKDatum.Name = "BisVKDatum"
        Me.BisVKDatum.Size = New System.Drawing.Size(74, 20)
        Me.BisVKDatum.TabIndex = 78
        Me.BisVKDatum.Value = New Date(2020, 11, 2, 0, 0, 0, 0)
        Me.BisVKDatum.Visible = False
        '
        'VonVkDatum
        '
        Me.VonVkDatum.CustomFormat = "dd.MM.yyyy"
        Me.VonVkDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.VonVkDatum.Location = New System.Drawing.Point(5, 455)
        Me.VonVkDatum.Name = "VonVkDatum"
        Me.VonVkDatum.Size = New System.Drawing.Size(75, 20)
        Me.VonVkDatum.TabIndex = 77
        Me.VonVkDatum.Value = New Date(2020, 11, 2, 0, 0, 0, 0)
        Me.VonVkDatum.Visible = False
        '
        'chkMitVkZahlen
        '
        Me.chkMitVkZahlen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMitVkZahlen.Location = New System.Drawing.Point(12, 404)
        Me.chkMitVkZahlen.Name = "chkMitVkZahlen"
        Me.chkMitVkZahlen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMitVkZahlen.Size = New System.Drawing.Size(151, 20)
        Me.chkMitVkZahlen.TabIndex = 75
        Me.chkMitVkZahlen.Text = "Nur verkaufte Artikel"
        Me.ToolTip1.SetToolTip(Me.chkMitVkZahlen, "Zeigt die Verkaufszahlen der letzten 12 Monate an.")
        Me.chkMitVkZahlen.UseVisualStyleBackColor = True
        '
        'chkNurBestand
        '
        Me.chkNurBestand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNurBestand.Location = New System.Drawing.Point(28, 379)
        Me.chkNurBestand.Name = "chkNurBestand"
        Me.chkNurBestand.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNurBestand.Size = New System.Drawing.Size(135, 19)
        Me.chkNurBestand.TabIndex = 70
        Me.chkNurBestand.Text = "Nur wenn Bestand"
        Me.ToolTip1.SetToolTip(Me.chkNurBestand, "Nur Artikel anzeigen, wenn Lagerbestand vorhanden")
        Me.chkNurBestand.UseVisualStyleBackColor = True
        '
        'chkNurVerkaufte
        '
        Me.chkNurVerkaufte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNurVerkaufte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkNurVerkaufte.Location = New System.Drawing.Point(80, 508)
        Me.chkNurVerkaufte.Name = "chkNurVerkaufte"
        Me.chkNurVerkaufte.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNurVerkaufte.Size = New System.Drawing.Size(82, 20)
        Me.chkNurVerkaufte.TabIndex = 69
        Me.chkNurVerkaufte.Text = "verkaufte"
        Me.ToolTip1.SetToolTip(Me.chkNurVerkaufte, "Nur Artikel anzeigen, die bereits verkauft wurden")
        Me.chkNurVerkaufte.UseVisualStyleBackColor = False
        Me.chkNurVerkaufte.Visible = False
        '
        'MengeErhöhen
        '
        Me.MengeErhöhen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MengeErhöhen.Location = New System.Drawing.Point(56, 561)
        Me.MengeErhöhen.Name = "MengeErhöhen"
        Me.MengeErhöhen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MengeErhöhen.Size = New System.Drawing.Size(106, 20)
        Me.MengeErhöhen.TabIndex = 68
        Me.MengeErhöhen.Text = "Menge Klick +1"
        Me.ToolTip1.SetToolTip(Me.MengeErhöhen, "Erhöht die Anzahl um 1 wenn in das Feld Menge geklickt wird")
        Me.MengeErhöhen.UseVisualStyleBackColor = True
        '
        'InfoLeiste
        '
        Me.InfoLeiste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLeiste.Location = New System.Drawing.Point(9, 697)
        Me.InfoLeiste.Name = "InfoLeiste"
        Me.InfoLeiste.Size = New System.Drawing.Size(893, 18)
        Me.InfoLeiste.EvrovanWährungAnzeigen = False
        Me.InfoLeiste.TabIndex = 66
        Me.InfoLeiste.Text = "Bitte geben Sie den Suchbegriff ein"
        Me.InfoLeiste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ContainerHorizontal
        '
        Me.ContainerHorizontal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContainerHorizontal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ContainerHorizontal.Location = New System.Drawing.Point(12, 96)
        Me.ContainerHorizontal.Name = "ContainerHorizontal"
        Me.ContainerHorizontal.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'ContainerHorizontal.Panel1
        '
        Me.ContainerHorizontal.Panel1.Controls.Add(Me.sfhSuchErgebnis)
        '
        'ContainerHorizontal.Panel2
        '
        Me.ContainerHorizontal.Panel2.Controls.Add(Me.ContainerVertikal)
        Me.ContainerHorizontal.Size = New System.Drawing.Size(890, 584)
        Me.ContainerHorizontal.SplitterDistance = 258
        Me.ContainerHorizontal.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerHorizontal.EvrovanSCPanel2MinSize = 25
        Me.ContainerHorizontal.EvrovanSCSplitterRegistryKey = "ArtikelSuche_HrizontalSplitter"
        Me.ContainerHorizontal.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.autosave
        Me.ContainerHorizontal.EvrovanSplitterLineEnabled = True
        Me.ContainerHorizontal.TabIndex = 64
        '
        'sfhSuchErgebnis
        '
        Me.sfhSuchErgebnis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sfhSuchErgebnis.Location = New System.Drawing.Point(3, 3)
        Me.sfhSuchErgebnis.Name = "sfhSuchErgebnis"
        Me.sfhSuchErgebnis.Size = New System.Drawing.Size(884, 247)
        Me.sfhSuchErgebnis.SubForm = Nothing
        Me.sfhSuchErgebnis.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfhSuchErgebnis.SubFormOhneClose = Nothing
        Me.sfhSuchErgebnis.TabIndex = 63
        '
        'ContainerVertikal
        '
        Me.ContainerVertikal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContainerVertikal.Location = New System.Drawing.Point(3, 3)
        Me.ContainerVertikal.Name = "ContainerVertikal"
        '
        'ContainerVertikal.Panel1
        '
        Me.ContainerVertikal.Panel1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ContainerVertikal.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'ContainerVertikal.Panel2
        '
        Me.ContainerVertikal.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ContainerVertikal.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.ContainerVertikal.Size = New System.Drawing.Size(884, 312)
        Me.ContainerVertikal.SplitterDistance = 454
        Me.ContainerVertikal.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerVertikal.EvrovanSCPanel2MinSize = 25
        Me.ContainerVertikal.EvrovanSCSplitterRegistryKey = "ArtikelSucher_VertikalSplitter"
        Me.ContainerVertikal.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.autosave
        Me.ContainerVertikal.EvrovanSplitterLineEnabled = True
        Me.ContainerVertikal.TabIndex = 65
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 129.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnNotizDazu, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnNotizWeg, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.bNavNotizzettel, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cboNotizzettel, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.grdNotizZettel, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(454, 312)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'btnNotizDazu
        '
        Me.btnNotizDazu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNotizDazu.Location = New System.Drawing.Point(278, 3)
        Me.btnNotizDazu.Name = "btnNotizDazu"
        Me.btnNotizDazu.Size = New System.Drawing.Size(19, 24)
        Me.btnNotizDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnNotizDazu.EvrovanClickOnEnter = False
        Me.btnNotizDazu.EvrovanImageKey = ""
        Me.btnNotizDazu.TabIndex = 63
        Me.btnNotizDazu.Text = "+"
        Me.btnNotizDazu.UseVisualStyleBackColor = True
        '
        'btnNotizWeg
        '
        Me.btnNotizWeg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNotizWeg.Location = New System.Drawing.Point(303, 3)
        Me.btnNotizWeg.Name = "btnNotizWeg"
        Me.btnNotizWeg.Size = New System.Drawing.Size(19, 24)
        Me.btnNotizWeg.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnNotizWeg.EvrovanClickOnEnter = False
        Me.btnNotizWeg.EvrovanImageKey = ""
        Me.btnNotizWeg.TabIndex = 62
        Me.btnNotizWeg.Text = "-"
        Me.btnNotizWeg.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 30)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Notizzettel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bNavNotizzettel
        '
        Me.bNavNotizzettel.AddNewItem = Nothing
        Me.bNavNotizzettel.AutoSize = False
        Me.TableLayoutPanel2.SetColumnSpan(Me.bNavNotizzettel, 5)
        Me.bNavNotizzettel.CountItem = Me.ToolStripLabel2
        Me.bNavNotizzettel.CountItemFormat = "{0} Sätze"
        Me.bNavNotizzettel.DeleteItem = Nothing
        Me.bNavNotizzettel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bNavNotizzettel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavNotizzettel.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.bNavNotizzettel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavNotizzettel.Location = New System.Drawing.Point(0, 280)
        Me.bNavNotizzettel.MoveFirstItem = Nothing
        Me.bNavNotizzettel.MoveLastItem = Nothing
        Me.bNavNotizzettel.MoveNextItem = Nothing
        Me.bNavNotizzettel.MovePreviousItem = Nothing
        Me.bNavNotizzettel.Name = "bNavNotizzettel"
        Me.bNavNotizzettel.PositionItem = Nothing
        Me.bNavNotizzettel.Size = New System.Drawing.Size(454, 32)
        Me.bNavNotizzettel.TabIndex = 61
        Me.bNavNotizzettel.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 29)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 32)
        '
        'cboNotizzettel
        '
        Me.cboNotizzettel.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboNotizzettel.ArrowColor = System.Drawing.Color.Black
        Me.cboNotizzettel.BindedControl = Nothing
        Me.cboNotizzettel.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.solid
        Me.cboNotizzettel.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboNotizzettel.ColumnNum = 4
        Me.cboNotizzettel.ColumnWidth = "120; 40;100;120"
        Me.cboNotizzettel.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboNotizzettel.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboNotizzettel.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboNotizzettel.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboNotizzettel.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboNotizzettel.DisplayMember = "Text"
        Me.cboNotizzettel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboNotizzettel.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboNotizzettel.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboNotizzettel.DropDownForeColor = System.Drawing.Color.Black
        Me.cboNotizzettel.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.classic
        Me.cboNotizzettel.DropDownWidth = 400
        Me.cboNotizzettel.GridLineColor = System.Drawing.Color.LightGray
        Me.cboNotizzettel.GridLineHorizontal = False
        Me.cboNotizzettel.GridLineVertical = False
        Me.cboNotizzettel.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cboNotizzettel.Location = New System.Drawing.Point(78, 5)
        Me.cboNotizzettel.ManagingFastMouseMoving = True
        Me.cboNotizzettel.ManagingFastMouseMovingInterval = 30
        Me.cboNotizzettel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.cboNotizzettel.Name = "cboNotizzettel"
        Me.cboNotizzettel.SelectedItem = Nothing
        Me.cboNotizzettel.SelectedValue = Nothing
        Me.cboNotizzettel.Size = New System.Drawing.Size(194, 21)
        Me.cboNotizzettel.Sorted = True
        Me.cboNotizzettel.TabIndex = 62
        '
        'grdNotizZettel
        '
        Me.grdNotizZettel.AllowDrop = True
        Me.grdNotizZettel.AllowUserToAddRows = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNotizZettel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdNotizZettel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel2.SetColumnSpan(Me.grdNotizZettel, 5)
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdNotizZettel.DefaultCellStyle = DataGridViewCellStyle17
        Me.grdNotizZettel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdNotizZettel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdNotizZettel.Location = New System.Drawing.Point(3, 33)
        Me.grdNotizZettel.MultiSelect = False
        Me.grdNotizZettel.Name = "grdNotizZettel"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNotizZettel.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grdNotizZettel.RowHeadersVisible = False
        Me.grdNotizZettel.RowTemplate.Height = 24
        Me.grdNotizZettel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNotizZettel.Size = New System.Drawing.Size(448, 244)
        Me.grdNotizZettel.EvrovanAllowUsersToSortColumns = False
        Me.grdNotizZettel.EvrovanDGVColsNotInvisible = New String() {"ID", "ArtikelID", "KopfID"}
        EvrovanDataGridView_DefaultColumn13.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn13.Name = "Kurztext"
        EvrovanDataGridView_DefaultColumn14.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn14.Name = "HKZ"
        EvrovanDataGridView_DefaultColumn14.Width = 40
        EvrovanDataGridView_DefaultColumn15.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn15.Name = "BestellNr"
        EvrovanDataGridView_DefaultColumn15.Width = 70
        EvrovanDataGridView_DefaultColumn16.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn16.Name = "Notiz"
        EvrovanDataGridView_DefaultColumn17.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn17.Name = "ID"
        EvrovanDataGridView_DefaultColumn17.Visible = False
        EvrovanDataGridView_DefaultColumn18.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn18.Name = "KopfId"
        EvrovanDataGridView_DefaultColumn18.Visible = False
        EvrovanDataGridView_DefaultColumn19.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn19.Name = "ArtikelID"
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn13)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn14)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn15)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn16)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn17)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn18)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn19)
        Me.grdNotizZettel.EvrovanDGVEditColumns = Nothing
        Me.grdNotizZettel.EvrovanDGVRegistryKey = "grdArtikelNotizGrosseSuche"
        Me.grdNotizZettel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.Manuel
        Me.grdNotizZettel.TabIndex = 59
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.chkIDS, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnZeileRunter, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.bNavArtikelÜbernahme, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnWarenKorbLöschen, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnWarenkorbsenden, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnZeileHoch, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboArtikelWebFirmen, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.grdArtikelÜbernehmen, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(426, 312)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'chkIDS
        '
        Me.chkIDS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkIDS.Location = New System.Drawing.Point(193, 3)
        Me.chkIDS.Name = "chkIDS"
        Me.chkIDS.Size = New System.Drawing.Size(104, 24)
        Me.chkIDS.TabIndex = 65
        Me.chkIDS.Text = "IDS Connect"
        Me.chkIDS.UseVisualStyleBackColor = True
        '
        'btnZeileRunter
        '
        Me.btnZeileRunter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnZeileRunter.Image = CType(resources.GetObject("btnZeileRunter.Image"), System.Drawing.Image)
        Me.btnZeileRunter.Location = New System.Drawing.Point(328, 3)
        Me.btnZeileRunter.Name = "btnZeileRunter"
        Me.btnZeileRunter.Size = New System.Drawing.Size(19, 24)
        Me.btnZeileRunter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnZeileRunter.EvrovanClickOnEnter = False
        Me.btnZeileRunter.EvrovanImageKey = "PfeilNachUnten"
        Me.btnZeileRunter.TabIndex = 63
        Me.btnZeileRunter.Text = "-"
        Me.btnZeileRunter.UseVisualStyleBackColor = True
        '
        'bNavArtikelÜbernahme
        '
        Me.bNavArtikelÜbernahme.AddNewItem = Nothing
        Me.bNavArtikelÜbernahme.AutoSize = False
        Me.TableLayoutPanel1.SetColumnSpan(Me.bNavArtikelÜbernahme, 8)
        Me.bNavArtikelÜbernahme.CountItem = Me.ToolStripLabel1
        Me.bNavArtikelÜbernahme.CountItemFormat = "{0} Sätze"
        Me.bNavArtikelÜbernahme.DeleteItem = Nothing
        Me.bNavArtikelÜbernahme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bNavArtikelÜbernahme.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikelÜbernahme.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.bNavArtikelÜbernahme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavArtikelÜbernahme.Location = New System.Drawing.Point(0, 280)
        Me.bNavArtikelÜbernahme.MoveFirstItem = Nothing
        Me.bNavArtikelÜbernahme.MoveLastItem = Nothing
        Me.bNavArtikelÜbernahme.MoveNextItem = Nothing
        Me.bNavArtikelÜbernahme.MovePreviousItem = Nothing
        Me.bNavArtikelÜbernahme.Name = "bNavArtikelÜbernahme"
        Me.bNavArtikelÜbernahme.PositionItem = Nothing
        Me.bNavArtikelÜbernahme.Size = New System.Drawing.Size(426, 32)
        Me.bNavArtikelÜbernahme.TabIndex = 60
        Me.bNavArtikelÜbernahme.Text = "Warenkorbartikel"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 29)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'btnWarenKorbLöschen
        '
        Me.btnWarenKorbLöschen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWarenKorbLöschen.Location = New System.Drawing.Point(353, 3)
        Me.btnWarenKorbLöschen.Name = "btnWarenKorbLöschen"
        Me.btnWarenKorbLöschen.Size = New System.Drawing.Size(19, 24)
        Me.btnWarenKorbLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnWarenKorbLöschen.EvrovanClickOnEnter = False
        Me.btnWarenKorbLöschen.EvrovanImageKey = ""
        Me.btnWarenKorbLöschen.TabIndex = 61
        Me.btnWarenKorbLöschen.Text = "-"
        Me.btnWarenKorbLöschen.UseVisualStyleBackColor = True
        '
        'btnZeileHoch
        '
        Me.btnZeileHoch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnZeileHoch.Image = CType(resources.GetObject("btnZeileHoch.Image"), System.Drawing.Image)
        Me.btnZeileHoch.Location = New System.Drawing.Point(303, 3)
        Me.btnZeileHoch.Name = "btnZeileHoch"
        Me.btnZeileHoch.Size = New System.Drawing.Size(19, 24)
        Me.btnZeileHoch.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.klein
        Me.btnZeileHoch.EvrovanClickOnEnter = False
        Me.btnZeileHoch.EvrovanImageKey = "PfeilNachOben"
        Me.btnZeileHoch.TabIndex = 62
        Me.btnZeileHoch.Text = "-"
        Me.btnZeileHoch.UseVisualStyleBackColor = True
        '
        'cboArtikelWebFirmen
        '
        Me.cboArtikelWebFirmen.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboArtikelWebFirmen.ArrowColor = System.Drawing.Color.Black
        Me.cboArtikelWebFirmen.BackColor = System.Drawing.Color.White
        Me.cboArtikelWebFirmen.BindedControl = Nothing
        Me.cboArtikelWebFirmen.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.solid
        Me.cboArtikelWebFirmen.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboArtikelWebFirmen.ColumnNum = 4
        Me.cboArtikelWebFirmen.ColumnWidth = "120; 40;100;120"
        Me.cboArtikelWebFirmen.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboArtikelWebFirmen.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboArtikelWebFirmen.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboArtikelWebFirmen.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboArtikelWebFirmen.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboArtikelWebFirmen.DisplayMember = "Text"
        Me.cboArtikelWebFirmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboArtikelWebFirmen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboArtikelWebFirmen.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboArtikelWebFirmen.DropDownForeColor = System.Drawing.Color.Black
        Me.cboArtikelWebFirmen.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.classic
        Me.cboArtikelWebFirmen.DropDownWidth = 400
        Me.cboArtikelWebFirmen.GridLineColor = System.Drawing.Color.LightGray
        Me.cboArtikelWebFirmen.GridLineHorizontal = False
        Me.cboArtikelWebFirmen.GridLineVertical = False
        Me.cboArtikelWebFirmen.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cboArtikelWebFirmen.Location = New System.Drawing.Point(73, 5)
        Me.cboArtikelWebFirmen.ManagingFastMouseMoving = True
        Me.cboArtikelWebFirmen.ManagingFastMouseMovingInterval = 30
        Me.cboArtikelWebFirmen.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.cboArtikelWebFirmen.Name = "cboArtikelWebFirmen"
        Me.cboArtikelWebFirmen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArtikelWebFirmen.SelectedItem = Nothing
        Me.cboArtikelWebFirmen.SelectedValue = Nothing
        Me.cboArtikelWebFirmen.Size = New System.Drawing.Size(84, 21)
        Me.cboArtikelWebFirmen.TabIndex = 62
        Me.cboArtikelWebFirmen.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 30)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Warenkorb"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdArtikelÜbernehmen
        '
        Me.grdArtikelÜbernehmen.AllowDrop = True
        Me.grdArtikelÜbernehmen.AllowUserToAddRows = False
        Me.grdArtikelÜbernehmen.AllowUserToDeleteRows = False
        Me.grdArtikelÜbernehmen.AllowUserToResizeRows = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikelÜbernehmen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.grdArtikelÜbernehmen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel1.SetColumnSpan(Me.grdArtikelÜbernehmen, 8)
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikelÜbernehmen.DefaultCellStyle = DataGridViewCellStyle20
        Me.grdArtikelÜbernehmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdArtikelÜbernehmen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdArtikelÜbernehmen.Location = New System.Drawing.Point(3, 33)
        Me.grdArtikelÜbernehmen.MultiSelect = False
        Me.grdArtikelÜbernehmen.Name = "grdArtikelÜbernehmen"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikelÜbernehmen.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.grdArtikelÜbernehmen.RowHeadersVisible = False
        Me.grdArtikelÜbernehmen.RowTemplate.Height = 24
        Me.grdArtikelÜbernehmen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikelÜbernehmen.Size = New System.Drawing.Size(420, 244)
        Me.grdArtikelÜbernehmen.EvrovanAllowUsersToSortColumns = False
        Me.grdArtikelÜbernehmen.EvrovanDGVColsNotInvisible = New String() {"ID", "ProgID", "Sortierung"}
        EvrovanDataGridView_DefaultColumn20.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn20.Name = "OK"
        EvrovanDataGridView_DefaultColumn20.Width = 20
        EvrovanDataGridView_DefaultColumn21.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn21.Name = "Menge"
        EvrovanDataGridView_DefaultColumn21.Width = 50
        EvrovanDataGridView_DefaultColumn22.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn22.Name = "HKZ"
        EvrovanDataGridView_DefaultColumn22.Width = 50
        EvrovanDataGridView_DefaultColumn23.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn23.Name = "Bestellnr"
        EvrovanDataGridView_DefaultColumn24.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn24.Name = "Kurztext"
        EvrovanDataGridView_DefaultColumn24.Width = 250
        EvrovanDataGridView_DefaultColumn25.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn25.Name = "Ek"
        EvrovanDataGridView_DefaultColumn26.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn26.Name = "ListenVK"
        EvrovanDataGridView_DefaultColumn27.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn27.Name = "Nummer"
        EvrovanDataGridView_DefaultColumn27.Visible = False
        EvrovanDataGridView_DefaultColumn28.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn28.Name = "ID"
        EvrovanDataGridView_DefaultColumn28.Visible = False
        EvrovanDataGridView_DefaultColumn29.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn29.Name = "ProgID"
        EvrovanDataGridView_DefaultColumn29.Visible = False
        EvrovanDataGridView_DefaultColumn30.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn30.Name = "Sortierung"
        EvrovanDataGridView_DefaultColumn30.Visible = False
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn20)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn21)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn22)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn23)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn24)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn25)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn26)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn27)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn28)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn29)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn30)
        Me.grdArtikelÜbernehmen.EvrovanDGVEditColumns = Nothing
        Me.grdArtikelÜbernehmen.EvrovanDGVRegistryKey = "grdArtikelÜbernahmeGroßeSuche"
        Me.grdArtikelÜbernehmen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.Manuel
        Me.grdArtikelÜbernehmen.TabIndex = 58
        '
        'grpAnsicht
        '
        Me.grpAnsicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Händler)
        Me.grpAnsicht.Controls.Add(Me.Einstellungen)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Liste)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Spalten)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Einzel)
        Me.grpAnsicht.Location = New System.Drawing.Point(908, 15)
        Me.grpAnsicht.Name = "grpAnsicht"
        Me.grpAnsicht.Size = New System.Drawing.Size(171, 75)
        Me.grpAnsicht.EvrovanScalingEnabled = True
        Me.grpAnsicht.TabIndex = 4
        Me.grpAnsicht.TabStop = False
        Me.grpAnsicht.Text = "Ansicht / Einstellungen"
        '
        'Einstellungen
        '
        Me.Einstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Einstellungen.Location = New System.Drawing.Point(137, 18)
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(26, 26)
        Me.Einstellungen.TabIndex = 27
        Me.Einstellungen.UseVisualStyleBackColor = True
        '
        'grpWeiterFilter
        '
        Me.grpWeiterFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWeiterFilter.Controls.Add(Me.btnFilter_Aus)
        Me.grpWeiterFilter.Controls.Add(Me.btnFilterEin)
        Me.grpWeiterFilter.Controls.Add(Me.chkMakroSofortInWK)
        Me.grpWeiterFilter.Controls.Add(Me.Lager)
        Me.grpWeiterFilter.Controls.Add(Me.Zeitraum)
        Me.grpWeiterFilter.Controls.Add(Me.lblDatumStrich)
        Me.grpWeiterFilter.Controls.Add(Me.chkMitVkZahlen)
        Me.grpWeiterFilter.Controls.Add(Me.BisVKDatum)
        Me.grpWeiterFilter.Controls.Add(Me.Label8)
        Me.grpWeiterFilter.Controls.Add(Me.EkBis_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.VonVkDatum)
        Me.grpWeiterFilter.Controls.Add(Me.EKVon_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.chkNurBestand)
        Me.grpWeiterFilter.Controls.Add(Me.chkNurVerkaufte)
        Me.grpWeiterFilter.Controls.Add(Me.btnFilterLöschen)
        Me.grpWeiterFilter.Controls.Add(Me.MengeErhöhen)
        Me.grpWeiterFilter.Controls.Add(Me.lblLager)
        Me.grpWeiterFilter.Controls.Add(Me.lblArtikelnummer)
        Me.grpWeiterFilter.Controls.Add(Me.ArtikelNummer_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.lblHändler)
        Me.grpWeiterFilter.Controls.Add(Me.HKZ_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.lblMatchcode)
        Me.grpWeiterFilter.Controls.Add(Me.Matchcode_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.lblBestellnr)
        Me.grpWeiterFilter.Controls.Add(Me.Bestellnummer_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.lblKurztext)
        Me.grpWeiterFilter.Controls.Add(Me.Kurztext_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.lblPreis)
        Me.grpWeiterFilter.Controls.Add(Me.PreisBis_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.PreisVon_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.RabattGr_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.WarenGruppe_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.lblWarengruppe)
        Me.grpWeiterFilter.Controls.Add(Me.lblRabattgruppe)
        Me.grpWeiterFilter.Controls.Add(Me.Label1)
        Me.grpWeiterFilter.Controls.Add(Me.Label5)
        Me.grpWeiterFilter.Location = New System.Drawing.Point(908, 99)
        Me.grpWeiterFilter.Name = "grpWeiterFilter"
        Me.grpWeiterFilter.Size = New System.Drawing.Size(171, 581)
        Me.grpWeiterFilter.EvrovanScalingEnabled = True
        Me.grpWeiterFilter.TabIndex = 5
        Me.grpWeiterFilter.TabStop = False
        Me.grpWeiterFilter.Text = "Filter / Online"
        '
        'btnFilter_Aus
        '
        Me.btnFilter_Aus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter_Aus.Location = New System.Drawing.Point(151, -3)
        Me.btnFilter_Aus.Name = "btnFilter_Aus"
        Me.btnFilter_Aus.Size = New System.Drawing.Size(20, 23)
        Me.btnFilter_Aus.TabIndex = 61
        Me.btnFilter_Aus.Text = ">"
        Me.btnFilter_Aus.UseVisualStyleBackColor = True
        '
        'Lager
        '
        Me.Lager.FormattingEnabled = True
        Me.Lager.Location = New System.Drawing.Point(42, 511)
        Me.Lager.Name = "Lager"
        Me.Lager.Size = New System.Drawing.Size(121, 21)
        Me.Lager.TabIndex = 81
        '
        'lblDatumStrich
        '
        Me.lblDatumStrich.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDatumStrich.AutoSize = True
        Me.lblDatumStrich.Location = New System.Drawing.Point(81, 458)
        Me.lblDatumStrich.Name = "lblDatumStrich"
        Me.lblDatumStrich.Size = New System.Drawing.Size(10, 13)
        Me.lblDatumStrich.TabIndex = 79
        Me.lblDatumStrich.Text = "-"
        Me.lblDatumStrich.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDatumStrich.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 335)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "EK von - bis"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EkBis_Filter
        '
        Me.EkBis_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EkBis_Filter.Location = New System.Drawing.Point(89, 351)
        Me.EkBis_Filter.Name = "EkBis_Filter"
        Me.EkBis_Filter.Size = New System.Drawing.Size(75, 20)
        Me.EkBis_Filter.EvrovanDataBoundProzentBox = False
        Me.EkBis_Filter.EvrovanFormatEnabled = True
        Me.EkBis_Filter.EvrovanFormatString = "#,##0.00"
        Me.EkBis_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.EkBis_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.EkBis_Filter.EvrovanOnFocusTextSelected = False
        Me.EkBis_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.EkBis_Filter.EvrovanProzentText = "0,00000"
        Me.EkBis_Filter.EvrovanSetDefaultValue = True
        Me.EkBis_Filter.EvrovanWinContextMenuEnabled = True
        Me.EkBis_Filter.TabIndex = 72
        '
        'EKVon_Filter
        '
        Me.EKVon_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EKVon_Filter.Location = New System.Drawing.Point(5, 352)
        Me.EKVon_Filter.Name = "EKVon_Filter"
        Me.EKVon_Filter.Size = New System.Drawing.Size(75, 20)
        Me.EKVon_Filter.EvrovanDataBoundProzentBox = False
        Me.EKVon_Filter.EvrovanFormatEnabled = True
        Me.EKVon_Filter.EvrovanFormatString = "#,##0.00"
        Me.EKVon_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.EKVon_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.EKVon_Filter.EvrovanOnFocusTextSelected = False
        Me.EKVon_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.EKVon_Filter.EvrovanProzentText = "0,00000"
        Me.EKVon_Filter.EvrovanSetDefaultValue = True
        Me.EKVon_Filter.EvrovanWinContextMenuEnabled = True
        Me.EKVon_Filter.TabIndex = 71
        '
        'btnFilterLöschen
        '
        Me.btnFilterLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilterLöschen.Location = New System.Drawing.Point(10, 481)
        Me.btnFilterLöschen.Name = "btnFilterLöschen"
        Me.btnFilterLöschen.Size = New System.Drawing.Size(153, 24)
        Me.btnFilterLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.mittel
        Me.btnFilterLöschen.EvrovanClickOnEnter = False
        Me.btnFilterLöschen.EvrovanImageKey = ""
        Me.btnFilterLöschen.TabIndex = 67
        Me.btnFilterLöschen.Text = "Filter löschen"
        Me.btnFilterLöschen.UseVisualStyleBackColor = True
        '
        'lblLager
        '
        Me.lblLager.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLager.AutoSize = True
        Me.lblLager.Location = New System.Drawing.Point(5, 515)
        Me.lblLager.Name = "lblLager"
        Me.lblLager.Size = New System.Drawing.Size(34, 13)
        Me.lblLager.TabIndex = 66
        Me.lblLager.Text = "Lager"
        Me.lblLager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.Location = New System.Drawing.Point(5, 99)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(73, 13)
        Me.lblArtikelnummer.TabIndex = 57
        Me.lblArtikelnummer.Text = "Artikelnummer"
        Me.lblArtikelnummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ArtikelNummer_Filter
        '
        Me.ArtikelNummer_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArtikelNummer_Filter.Location = New System.Drawing.Point(5, 116)
        Me.ArtikelNummer_Filter.Name = "ArtikelNummer_Filter"
        Me.ArtikelNummer_Filter.Size = New System.Drawing.Size(159, 20)
        Me.ArtikelNummer_Filter.EvrovanDataBoundProzentBox = False
        Me.ArtikelNummer_Filter.EvrovanFormatEnabled = False
        Me.ArtikelNummer_Filter.EvrovanFormatString = ""
        Me.ArtikelNummer_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.ArtikelNummer_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.ArtikelNummer_Filter.EvrovanOnFocusTextSelected = False
        Me.ArtikelNummer_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.ArtikelNummer_Filter.EvrovanProzentText = "0,00000"
        Me.ArtikelNummer_Filter.EvrovanSetDefaultValue = True
        Me.ArtikelNummer_Filter.EvrovanWinContextMenuEnabled = True
        Me.ArtikelNummer_Filter.TabIndex = 56
        '
        'lblHändler
        '
        Me.lblHändler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHändler.AutoSize = True
        Me.lblHändler.Location = New System.Drawing.Point(5, 20)
        Me.lblHändler.Name = "lblHändler"
        Me.lblHändler.Size = New System.Drawing.Size(44, 13)
        Me.lblHändler.TabIndex = 55
        Me.lblHändler.Text = "Händler"
        Me.lblHändler.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HKZ_Filter
        '
        Me.HKZ_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HKZ_Filter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.HKZ_Filter.ArrowColor = System.Drawing.Color.Black
        Me.HKZ_Filter.BindedControl = Nothing
        Me.HKZ_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.solid
        Me.HKZ_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.HKZ_Filter.ColumnNum = 4
        Me.HKZ_Filter.ColumnWidth = "120; 40;100;120"
        Me.HKZ_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.HKZ_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.HKZ_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.HKZ_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.HKZ_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.HKZ_Filter.DisplayMember = "Text"
        Me.HKZ_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HKZ_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.HKZ_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.HKZ_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.classic
        Me.HKZ_Filter.DropDownWidth = 400
        Me.HKZ_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.HKZ_Filter.GridLineHorizontal = False
        Me.HKZ_Filter.GridLineVertical = False
        Me.HKZ_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.HKZ_Filter.Location = New System.Drawing.Point(5, 37)
        Me.HKZ_Filter.ManagingFastMouseMoving = True
        Me.HKZ_Filter.ManagingFastMouseMovingInterval = 30
        Me.HKZ_Filter.Name = "HKZ_Filter"
        Me.HKZ_Filter.SelectedItem = Nothing
        Me.HKZ_Filter.SelectedValue = Nothing
        Me.HKZ_Filter.Size = New System.Drawing.Size(158, 21)
        Me.HKZ_Filter.TabIndex = 54
        '
        'lblMatchcode
        '
        Me.lblMatchcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMatchcode.AutoSize = True
        Me.lblMatchcode.Location = New System.Drawing.Point(5, 177)
        Me.lblMatchcode.Name = "lblMatchcode"
        Me.lblMatchcode.Size = New System.Drawing.Size(61, 13)
        Me.lblMatchcode.TabIndex = 53
        Me.lblMatchcode.Text = "Matchcode"
        Me.lblMatchcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Matchcode_Filter
        '
        Me.Matchcode_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Matchcode_Filter.Location = New System.Drawing.Point(5, 194)
        Me.Matchcode_Filter.Name = "Matchcode_Filter"
        Me.Matchcode_Filter.Size = New System.Drawing.Size(159, 20)
        Me.Matchcode_Filter.EvrovanDataBoundProzentBox = False
        Me.Matchcode_Filter.EvrovanFormatEnabled = False
        Me.Matchcode_Filter.EvrovanFormatString = ""
        Me.Matchcode_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.Matchcode_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Matchcode_Filter.EvrovanOnFocusTextSelected = False
        Me.Matchcode_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Matchcode_Filter.EvrovanProzentText = "0,00000"
        Me.Matchcode_Filter.EvrovanSetDefaultValue = True
        Me.Matchcode_Filter.EvrovanWinContextMenuEnabled = True
        Me.Matchcode_Filter.TabIndex = 52
        '
        'lblBestellnr
        '
        Me.lblBestellnr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBestellnr.AutoSize = True
        Me.lblBestellnr.Location = New System.Drawing.Point(5, 60)
        Me.lblBestellnr.Name = "lblBestellnr"
        Me.lblBestellnr.Size = New System.Drawing.Size(75, 13)
        Me.lblBestellnr.TabIndex = 51
        Me.lblBestellnr.Text = "Bestellnummer"
        Me.lblBestellnr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bestellnummer_Filter
        '
        Me.Bestellnummer_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bestellnummer_Filter.Location = New System.Drawing.Point(5, 77)
        Me.Bestellnummer_Filter.Name = "Bestellnummer_Filter"
        Me.Bestellnummer_Filter.Size = New System.Drawing.Size(159, 20)
        Me.Bestellnummer_Filter.EvrovanDataBoundProzentBox = False
        Me.Bestellnummer_Filter.EvrovanFormatEnabled = False
        Me.Bestellnummer_Filter.EvrovanFormatString = ""
        Me.Bestellnummer_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.Bestellnummer_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Bestellnummer_Filter.EvrovanOnFocusTextSelected = False
        Me.Bestellnummer_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Bestellnummer_Filter.EvrovanProzentText = "0,00000"
        Me.Bestellnummer_Filter.EvrovanSetDefaultValue = True
        Me.Bestellnummer_Filter.EvrovanWinContextMenuEnabled = True
        Me.Bestellnummer_Filter.TabIndex = 50
        '
        'lblKurztext
        '
        Me.lblKurztext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKurztext.AutoSize = True
        Me.lblKurztext.Location = New System.Drawing.Point(5, 138)
        Me.lblKurztext.Name = "lblKurztext"
        Me.lblKurztext.Size = New System.Drawing.Size(45, 13)
        Me.lblKurztext.TabIndex = 49
        Me.lblKurztext.Text = "Kurztext"
        Me.lblKurztext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Kurztext_Filter
        '
        Me.Kurztext_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Kurztext_Filter.Location = New System.Drawing.Point(5, 155)
        Me.Kurztext_Filter.Name = "Kurztext_Filter"
        Me.Kurztext_Filter.Size = New System.Drawing.Size(159, 20)
        Me.Kurztext_Filter.EvrovanDataBoundProzentBox = False
        Me.Kurztext_Filter.EvrovanFormatEnabled = False
        Me.Kurztext_Filter.EvrovanFormatString = ""
        Me.Kurztext_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.Kurztext_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Kurztext_Filter.EvrovanOnFocusTextSelected = False
        Me.Kurztext_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Kurztext_Filter.EvrovanProzentText = "0,00000"
        Me.Kurztext_Filter.EvrovanSetDefaultValue = True
        Me.Kurztext_Filter.EvrovanWinContextMenuEnabled = True
        Me.Kurztext_Filter.TabIndex = 48
        '
        'lblPreis
        '
        Me.lblPreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPreis.AutoSize = True
        Me.lblPreis.Location = New System.Drawing.Point(5, 296)
        Me.lblPreis.Name = "lblPreis"
        Me.lblPreis.Size = New System.Drawing.Size(100, 13)
        Me.lblPreis.TabIndex = 46
        Me.lblPreis.Text = "Listenpreis von - bis"
        Me.lblPreis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PreisBis_Filter
        '
        Me.PreisBis_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreisBis_Filter.Location = New System.Drawing.Point(89, 312)
        Me.PreisBis_Filter.Name = "PreisBis_Filter"
        Me.PreisBis_Filter.Size = New System.Drawing.Size(75, 20)
        Me.PreisBis_Filter.EvrovanDataBoundProzentBox = False
        Me.PreisBis_Filter.EvrovanFormatEnabled = True
        Me.PreisBis_Filter.EvrovanFormatString = "#,##0.00"
        Me.PreisBis_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.PreisBis_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisBis_Filter.EvrovanOnFocusTextSelected = False
        Me.PreisBis_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.PreisBis_Filter.EvrovanProzentText = "0,00000"
        Me.PreisBis_Filter.EvrovanSetDefaultValue = True
        Me.PreisBis_Filter.EvrovanWinContextMenuEnabled = True
        Me.PreisBis_Filter.TabIndex = 45
        '
        'PreisVon_Filter
        '
        Me.PreisVon_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreisVon_Filter.Location = New System.Drawing.Point(5, 313)
        Me.PreisVon_Filter.Name = "PreisVon_Filter"
        Me.PreisVon_Filter.Size = New System.Drawing.Size(75, 20)
        Me.PreisVon_Filter.EvrovanDataBoundProzentBox = False
        Me.PreisVon_Filter.EvrovanFormatEnabled = True
        Me.PreisVon_Filter.EvrovanFormatString = "#,##0.00"
        Me.PreisVon_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.currency
        Me.PreisVon_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisVon_Filter.EvrovanOnFocusTextSelected = False
        Me.PreisVon_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.PreisVon_Filter.EvrovanProzentText = "0,00000"
        Me.PreisVon_Filter.EvrovanSetDefaultValue = True
        Me.PreisVon_Filter.EvrovanWinContextMenuEnabled = True
        Me.PreisVon_Filter.TabIndex = 44
        '
        'RabattGr_Filter
        '
        Me.RabattGr_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RabattGr_Filter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.ArrowColor = System.Drawing.Color.Black
        Me.RabattGr_Filter.BindedControl = Nothing
        Me.RabattGr_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.solid
        Me.RabattGr_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.RabattGr_Filter.ColumnNum = 4
        Me.RabattGr_Filter.ColumnWidth = "120; 140;100;120"
        Me.RabattGr_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.RabattGr_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.RabattGr_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.RabattGr_Filter.DisplayMember = "Text"
        Me.RabattGr_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RabattGr_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.RabattGr_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.RabattGr_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.classic
        Me.RabattGr_Filter.DropDownWidth = 500
        Me.RabattGr_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.RabattGr_Filter.GridLineHorizontal = False
        Me.RabattGr_Filter.GridLineVertical = False
        Me.RabattGr_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.RabattGr_Filter.Location = New System.Drawing.Point(2, 272)
        Me.RabattGr_Filter.ManagingFastMouseMoving = True
        Me.RabattGr_Filter.ManagingFastMouseMovingInterval = 30
        Me.RabattGr_Filter.Name = "RabattGr_Filter"
        Me.RabattGr_Filter.SelectedItem = Nothing
        Me.RabattGr_Filter.SelectedValue = Nothing
        Me.RabattGr_Filter.Size = New System.Drawing.Size(162, 21)
        Me.RabattGr_Filter.TabIndex = 13
        '
        'WarenGruppe_Filter
        '
        Me.WarenGruppe_Filter.AccessibleDescription = ""
        Me.WarenGruppe_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WarenGruppe_Filter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.ArrowColor = System.Drawing.Color.Black
        Me.WarenGruppe_Filter.BindedControl = Nothing
        Me.WarenGruppe_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.solid
        Me.WarenGruppe_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.WarenGruppe_Filter.ColumnNum = 4
        Me.WarenGruppe_Filter.ColumnWidth = "120; 140;100;120"
        Me.WarenGruppe_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.WarenGruppe_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.WarenGruppe_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.WarenGruppe_Filter.DisplayMember = "Text"
        Me.WarenGruppe_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.WarenGruppe_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.WarenGruppe_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.WarenGruppe_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.classic
        Me.WarenGruppe_Filter.DropDownWidth = 500
        Me.WarenGruppe_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.WarenGruppe_Filter.GridLineHorizontal = False
        Me.WarenGruppe_Filter.GridLineVertical = False
        Me.WarenGruppe_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.WarenGruppe_Filter.Location = New System.Drawing.Point(5, 233)
        Me.WarenGruppe_Filter.ManagingFastMouseMoving = True
        Me.WarenGruppe_Filter.ManagingFastMouseMovingInterval = 30
        Me.WarenGruppe_Filter.Name = "WarenGruppe_Filter"
        Me.WarenGruppe_Filter.SelectedItem = Nothing
        Me.WarenGruppe_Filter.SelectedValue = Nothing
        Me.WarenGruppe_Filter.Size = New System.Drawing.Size(162, 21)
        Me.WarenGruppe_Filter.TabIndex = 43
        '
        'lblWarengruppe
        '
        Me.lblWarengruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWarengruppe.Location = New System.Drawing.Point(5, 216)
        Me.lblWarengruppe.Name = "lblWarengruppe"
        Me.lblWarengruppe.Size = New System.Drawing.Size(96, 13)
        Me.lblWarengruppe.TabIndex = 42
        Me.lblWarengruppe.Text = "Warengruppe"
        Me.lblWarengruppe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRabattgruppe
        '
        Me.lblRabattgruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRabattgruppe.AutoSize = True
        Me.lblRabattgruppe.Location = New System.Drawing.Point(5, 256)
        Me.lblRabattgruppe.Name = "lblRabattgruppe"
        Me.lblRabattgruppe.Size = New System.Drawing.Size(72, 13)
        Me.lblRabattgruppe.TabIndex = 27
        Me.lblRabattgruppe.Text = "Rabattgruppe"
        Me.lblRabattgruppe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 355)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(81, 316)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EvrovanDataGridView1
        '
        Me.EvrovanDataGridView1.AllowDrop = True
        Me.EvrovanDataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EvrovanDataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EvrovanDataGridView1.DefaultCellStyle = DataGridViewCellStyle23
        Me.EvrovanDataGridView1.Location = New System.Drawing.Point(3, 30)
        Me.EvrovanDataGridView1.MultiSelect = False
        Me.EvrovanDataGridView1.Name = "EvrovanDataGridView1"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EvrovanDataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.EvrovanDataGridView1.RowTemplate.Height = 24
        Me.EvrovanDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EvrovanDataGridView1.Size = New System.Drawing.Size(382, 120)
        Me.EvrovanDataGridView1.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridView_DefaultColumn31.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn31.Name = "OK"
        EvrovanDataGridView_DefaultColumn31.Width = 20
        EvrovanDataGridView_DefaultColumn32.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn32.Name = "Menge"
        EvrovanDataGridView_DefaultColumn32.Width = 50
        EvrovanDataGridView_DefaultColumn33.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn33.Name = "HKZ"
        EvrovanDataGridView_DefaultColumn33.Width = 50
        EvrovanDataGridView_DefaultColumn34.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn34.Name = "Bestellnr"
        EvrovanDataGridView_DefaultColumn35.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn35.Name = "Kurztext"
        EvrovanDataGridView_DefaultColumn35.Width = 250
        EvrovanDataGridView_DefaultColumn36.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn36.Name = "ListenVK"
        EvrovanDataGridView_DefaultColumn37.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn37.Name = "Lagerbestand"
        EvrovanDataGridView_DefaultColumn37.Width = 30
        EvrovanDataGridView_DefaultColumn38.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn38.Name = "Ek"
        EvrovanDataGridView_DefaultColumn38.Visible = False
        EvrovanDataGridView_DefaultColumn39.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn39.Name = "Matchcode"
        EvrovanDataGridView_DefaultColumn39.Visible = False
        EvrovanDataGridView_DefaultColumn40.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn40.Name = "EuroArtikelNr"
        EvrovanDataGridView_DefaultColumn40.Visible = False
        EvrovanDataGridView_DefaultColumn41.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn41.Name = "AlternativeArtikelNr"
        EvrovanDataGridView_DefaultColumn41.Visible = False
        EvrovanDataGridView_DefaultColumn42.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn42.Name = "HertstellerNr"
        EvrovanDataGridView_DefaultColumn42.Visible = False
        EvrovanDataGridView_DefaultColumn43.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn43.Name = "Nummer"
        EvrovanDataGridView_DefaultColumn43.Visible = False
        EvrovanDataGridView_DefaultColumn44.DisplayIndex = 0
        EvrovanDataGridView_DefaultColumn44.Name = "Lager"
        EvrovanDataGridView_DefaultColumn44.Visible = False
        EvrovanDataGridView_DefaultColumn44.Width = 30
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn31)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn32)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn33)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn34)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn35)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn36)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn37)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn38)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn39)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn40)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn41)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn42)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn43)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridView_DefaultColumn44)
        Me.EvrovanDataGridView1.EvrovanDGVEditColumns = Nothing
        Me.EvrovanDataGridView1.EvrovanDGVRegistryKey = "grdArtikelNotizGrosseSuche"
        Me.EvrovanDataGridView1.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.Manuel
        Me.EvrovanDataGridView1.TabIndex = 59
        '
        'Artikel_Suchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1091, 721)
        Me.Controls.Add(Me.InfoLeiste)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.ContainerHorizontal)
        Me.Controls.Add(Me.grpSuchen)
        Me.Controls.Add(Me.grpAnsicht)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grpWeiterFilter)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Artikel_Suchen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -242
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.keineSicherung
        Me.grpSuchen.ResumeLayout(False)
        Me.grpSuchen.PerformLayout()
        CType(Me.nudMakroMulti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_ArtikelÜbernahme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsNotizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContainerHorizontal.Panel1.ResumeLayout(False)
        Me.ContainerHorizontal.Panel2.ResumeLayout(False)
        CType(Me.ContainerHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContainerHorizontal.ResumeLayout(False)
        Me.ContainerVertikal.Panel1.ResumeLayout(False)
        Me.ContainerVertikal.Panel2.ResumeLayout(False)
        CType(Me.ContainerVertikal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContainerVertikal.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.bNavNotizzettel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavNotizzettel.ResumeLayout(False)
        Me.bNavNotizzettel.PerformLayout()
        CType(Me.grdNotizZettel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikelÜbernahme.ResumeLayout(False)
        Me.bNavArtikelÜbernahme.PerformLayout()
        CType(Me.grdArtikelÜbernehmen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnsicht.ResumeLayout(False)
        Me.grpWeiterFilter.ResumeLayout(False)
        Me.grpWeiterFilter.PerformLayout()
        CType(Me.EvrovanDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
