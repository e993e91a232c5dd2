Partial Class Artikel_MakroBearbeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_MakroBearbeiten))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grdMakro = New Quatero.Controls.EvrovanDataGridView()
        Me.grpStapellöschen = New System.Windows.Forms.GroupBox()
        Me.btnLöschenAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboBisMakroNummer = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboVonMakroNummer = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VonHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.bNavMakro = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Anzeige = New Quatero.Controls.EvrovanGroupBox()
        Me.EigeneAnzeigen = New Quatero.Controls.EvrovanRadioButton()
        Me.AlleAnzeigen = New Quatero.Controls.EvrovanRadioButton()
        Me.Bearbeiten = New System.Windows.Forms.Button()
        Me.MakroPlus = New Quatero.Controls.EvrovanButton()
        Me.MakroPlus_a = New Quatero.Controls.EvrovanButton()
        Me.picMakro = New System.Windows.Forms.PictureBox()
        Me.grpAnlegen = New System.Windows.Forms.GroupBox()
        Me.lblBezeichnung02 = New System.Windows.Forms.Label()
        Me.Neu_Bez02 = New Quatero.Controls.EvrovanTextBox()
        Me.lblBezichnung01 = New System.Windows.Forms.Label()
        Me.Neu_Bez01 = New Quatero.Controls.EvrovanTextBox()
        Me.lblMakronummer = New System.Windows.Forms.Label()
        Me.Neu_MakroNummer = New Quatero.Controls.EvrovanTextBox()
        Me.btnSteuerung = New Quatero.Controls.EvrovanButton()
        Me.btnRunter = New Quatero.Controls.EvrovanButton()
        Me.btnRauf = New Quatero.Controls.EvrovanButton()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblMakroGesamt = New System.Windows.Forms.ToolStripLabel()
        Me.grpSteuerung = New Quatero.Controls.EvrovanGroupBox()
        Me.EigenschaftenSpeichern = New System.Windows.Forms.Button()
        Me.grpKalkulation = New Quatero.Controls.EvrovanGroupBox()
        Me.chk_OhneBerechnung = New System.Windows.Forms.CheckBox()
        Me.chk_Fix = New System.Windows.Forms.CheckBox()
        Me.chk_pauschal = New System.Windows.Forms.CheckBox()
        Me.chk_Ignorieren = New System.Windows.Forms.CheckBox()
        Me.grpDruckErscheinung = New Quatero.Controls.EvrovanGroupBox()
        Me.chk_LangText = New System.Windows.Forms.CheckBox()
        Me.chk_EinzelpreiseDrucken = New System.Windows.Forms.CheckBox()
        Me.chk_OhneEinzelArtikel = New System.Windows.Forms.CheckBox()
        Me.grpPositionsArt = New Quatero.Controls.EvrovanGroupBox()
        Me.Eventual = New Quatero.Controls.EvrovanRadioButton()
        Me.Alternativ = New Quatero.Controls.EvrovanRadioButton()
        Me.Normal = New Quatero.Controls.EvrovanRadioButton()
        Me.grpPositionsTyp = New Quatero.Controls.EvrovanGroupBox()
        Me.Paket_Ende = New Quatero.Controls.EvrovanRadioButton()
        Me.Paket_Anfang = New Quatero.Controls.EvrovanRadioButton()
        Me.Position = New Quatero.Controls.EvrovanRadioButton()
        Me.ArtikelMinus = New Quatero.Controls.EvrovanButton()
        Me.ArtikelPlus = New Quatero.Controls.EvrovanButton()
        Me.ArtikelPlus_a = New Quatero.Controls.EvrovanButton()
        Me.BS_Makro = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_MakroELemente = New System.Windows.Forms.BindingSource(Me.components)
        Me.filedlgBildSuchen = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpEingrenzung = New Quatero.Controls.EvrovanGroupBox()
        Me.cboBisMakro = New Quatero.Controls.EvrovanMCComboBox()
        Me.cboVonMakro = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FormVorlage = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.AuswahlVorlage = New Quatero.Controls.evrovanDruckVorlageComboBox(Me.components)
        Me.grpAusgabeArt = New Quatero.Controls.EvrovanGroupBox()
        Me.chk_Kurzliste = New Quatero.Controls.EvrovanRadioButton()
        Me.chkDatail = New Quatero.Controls.EvrovanRadioButton()
        Me.grpVK = New Quatero.Controls.EvrovanGroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkZuAuftrag = New Quatero.Controls.EvrovanRadioButton()
        Me.tbxStundenSatz = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkZuRegie = New Quatero.Controls.EvrovanRadioButton()
        Me.tbxMulti = New Quatero.Controls.EvrovanTextBox()
        Me.chkListe = New Quatero.Controls.EvrovanRadioButton()
        Me.grpEkPreise = New Quatero.Controls.EvrovanGroupBox()
        Me.chkEkDrucken = New System.Windows.Forms.CheckBox()
        Me.grpDruckvorlage = New Quatero.Controls.EvrovanGroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Daten = New System.Windows.Forms.TabPage()
        Me.grpArtikelDaten = New System.Windows.Forms.GroupBox()
        Me.grdMakroElemente = New Quatero.Controls.EvrovanDataGridView()
        Me.grpMakroDaten = New System.Windows.Forms.GroupBox()
        Me.Tab_Drucken = New System.Windows.Forms.TabPage()
        CType(Me.grdMakro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStapellöschen.SuspendLayout()
        CType(Me.bNavMakro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavMakro.SuspendLayout()
        Me.Anzeige.SuspendLayout()
        CType(Me.picMakro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnlegen.SuspendLayout()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        Me.grpSteuerung.SuspendLayout()
        Me.grpKalkulation.SuspendLayout()
        Me.grpDruckErscheinung.SuspendLayout()
        Me.grpPositionsArt.SuspendLayout()
        Me.grpPositionsTyp.SuspendLayout()
        CType(Me.BS_Makro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_MakroELemente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEingrenzung.SuspendLayout()
        Me.FormVorlage.SuspendLayout()
        Me.grpAusgabeArt.SuspendLayout()
        Me.grpVK.SuspendLayout()
        Me.grpEkPreise.SuspendLayout()
        Me.grpDruckvorlage.SuspendLayout()
        Me.Tab.SuspendLayout()
        Me.Tab_Daten.SuspendLayout()
        Me.grpArtikelDaten.SuspendLayout()
        CType(Me.grdMakroElemente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMakroDaten.SuspendLayout()
        Me.Tab_Drucken.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdMakro
        '
        Me.grdMakro.AllowUserToAddRows = False
        Me.grdMakro.AllowUserToDeleteRows = False
        Me.grdMakro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMakro.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdMakro.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdMakro.Location = New System.Drawing.Point(6, 89)
        Me.grdMakro.MultiSelect = False
        Me.grdMakro.Name = "grdMakro"
        Me.grdMakro.ReadOnly = True
        Me.grdMakro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMakro.Size = New System.Drawing.Size(292, 366)
        Me.grdMakro.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Makronummer"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung01"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bezeichnung02"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        Me.grdMakro.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdMakro.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdMakro.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdMakro.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdMakro.EvrovanDGVEditColumns = Nothing
        Me.grdMakro.EvrovanDGVEnableFilter = True
        Me.grdMakro.EvrovanDGVRegistryKey = "EvrovanForm_grdMakroBearbeitung"
        Me.grdMakro.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdMakro.TabIndex = 24
        '
        'grpStapellöschen
        '
        Me.grpStapellöschen.Controls.Add(Me.btnLöschenAbbrechen)
        Me.grpStapellöschen.Controls.Add(Me.btnLöschen)
        Me.grpStapellöschen.Controls.Add(Me.Label3)
        Me.grpStapellöschen.Controls.Add(Me.cboBisMakroNummer)
        Me.grpStapellöschen.Controls.Add(Me.Label2)
        Me.grpStapellöschen.Controls.Add(Me.cboVonMakroNummer)
        Me.grpStapellöschen.Controls.Add(Me.Label1)
        Me.grpStapellöschen.Controls.Add(Me.VonHKZ)
        Me.grpStapellöschen.Location = New System.Drawing.Point(6, 103)
        Me.grpStapellöschen.Name = "grpStapellöschen"
        Me.grpStapellöschen.Size = New System.Drawing.Size(292, 145)
        Me.grpStapellöschen.TabIndex = 63
        Me.grpStapellöschen.TabStop = False
        Me.grpStapellöschen.Tag = "Stapellöschen"
        Me.grpStapellöschen.Text = "Stapel löschen"
        '
        'btnLöschenAbbrechen
        '
        Me.btnLöschenAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLöschenAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLöschenAbbrechen.Location = New System.Drawing.Point(8, 105)
        Me.btnLöschenAbbrechen.Name = "btnLöschenAbbrechen"
        Me.btnLöschenAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnLöschenAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnLöschenAbbrechen.EvrovanClickOnEnter = False
        Me.btnLöschenAbbrechen.EvrovanImageKey = ""
        Me.btnLöschenAbbrechen.TabIndex = 68
        Me.btnLöschenAbbrechen.Tag = "Stapellöschen"
        Me.btnLöschenAbbrechen.Text = "Zurück"
        Me.btnLöschenAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnLöschenAbbrechen, "Löscht die eingegrenzten Makros")
        Me.btnLöschenAbbrechen.UseVisualStyleBackColor = True
        '
        'btnLöschen
        '
        Me.btnLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLöschen.Location = New System.Drawing.Point(181, 105)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(105, 32)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = "Minus"
        Me.btnLöschen.TabIndex = 67
        Me.btnLöschen.Tag = "Stapellöschen"
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnLöschen, "Löscht die eingegrenzten Makros")
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(102, 16)
        Me.Label3.TabIndex = 66
        Me.Label3.Tag = "Stapellöschen"
        Me.Label3.Text = "Bis Makro"
        '
        'cboBisMakroNummer
        '
        Me.cboBisMakroNummer.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBisMakroNummer.ArrowColor = System.Drawing.Color.Black
        Me.cboBisMakroNummer.BindedControl = Nothing
        Me.cboBisMakroNummer.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cboBisMakroNummer.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboBisMakroNummer.ColumnNum = 4
        Me.cboBisMakroNummer.ColumnWidth = "100; 200;200;40"
        Me.cboBisMakroNummer.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBisMakroNummer.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboBisMakroNummer.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboBisMakroNummer.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboBisMakroNummer.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboBisMakroNummer.DisplayMember = "Text"
        Me.cboBisMakroNummer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboBisMakroNummer.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboBisMakroNummer.DropDownForeColor = System.Drawing.Color.Black
        Me.cboBisMakroNummer.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboBisMakroNummer.DropDownWidth = 560
        Me.cboBisMakroNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboBisMakroNummer.GridLineColor = System.Drawing.Color.LightGray
        Me.cboBisMakroNummer.GridLineHorizontal = False
        Me.cboBisMakroNummer.GridLineVertical = False
        Me.cboBisMakroNummer.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TuttiAlCaricamemto
        Me.cboBisMakroNummer.Location = New System.Drawing.Point(112, 73)
        Me.cboBisMakroNummer.ManagingFastMouseMoving = True
        Me.cboBisMakroNummer.ManagingFastMouseMovingInterval = 30
        Me.cboBisMakroNummer.Name = "cboBisMakroNummer"
        Me.cboBisMakroNummer.SelectedItem = Nothing
        Me.cboBisMakroNummer.SelectedValue = Nothing
        Me.cboBisMakroNummer.Size = New System.Drawing.Size(145, 21)
        Me.cboBisMakroNummer.TabIndex = 65
        Me.cboBisMakroNummer.Tag = "Stapellöschen"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(102, 16)
        Me.Label2.TabIndex = 64
        Me.Label2.Tag = "Stapellöschen"
        Me.Label2.Text = "Von Makro"
        '
        'cboVonMakroNummer
        '
        Me.cboVonMakroNummer.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboVonMakroNummer.ArrowColor = System.Drawing.Color.Black
        Me.cboVonMakroNummer.BindedControl = Nothing
        Me.cboVonMakroNummer.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cboVonMakroNummer.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboVonMakroNummer.ColumnNum = 4
        Me.cboVonMakroNummer.ColumnWidth = "100; 200;200;40"
        Me.cboVonMakroNummer.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboVonMakroNummer.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboVonMakroNummer.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboVonMakroNummer.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboVonMakroNummer.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboVonMakroNummer.DisplayMember = "Text"
        Me.cboVonMakroNummer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboVonMakroNummer.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboVonMakroNummer.DropDownForeColor = System.Drawing.Color.Black
        Me.cboVonMakroNummer.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboVonMakroNummer.DropDownWidth = 560
        Me.cboVonMakroNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboVonMakroNummer.GridLineColor = System.Drawing.Color.LightGray
        Me.cboVonMakroNummer.GridLineHorizontal = False
        Me.cboVonMakroNummer.GridLineVertical = False
        Me.cboVonMakroNummer.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TuttiAlCaricamemto
        Me.cboVonMakroNummer.Location = New System.Drawing.Point(112, 46)
        Me.cboVonMakroNummer.ManagingFastMouseMoving = True
        Me.cboVonMakroNummer.ManagingFastMouseMovingInterval = 30
        Me.cboVonMakroNummer.Name = "cboVonMakroNummer"
        Me.cboVonMakroNummer.SelectedItem = Nothing
        Me.cboVonMakroNummer.SelectedValue = Nothing
        Me.cboVonMakroNummer.Size = New System.Drawing.Size(145, 21)
        Me.cboVonMakroNummer.TabIndex = 63
        Me.cboVonMakroNummer.Tag = "Stapellöschen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 55
        Me.Label1.Tag = "Stapellöschen"
        Me.Label1.Text = "Händler"
        '
        'VonHKZ
        '
        Me.VonHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.VonHKZ.ArrowColor = System.Drawing.Color.Black
        Me.VonHKZ.BindedControl = Nothing
        Me.VonHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.VonHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.VonHKZ.ColumnNum = 4
        Me.VonHKZ.ColumnWidth = "120; 40;100;120"
        Me.VonHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.VonHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.VonHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.VonHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.VonHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.VonHKZ.DisplayMember = "Text"
        Me.VonHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.VonHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.VonHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.VonHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.VonHKZ.DropDownWidth = 400
        Me.VonHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.VonHKZ.GridLineHorizontal = False
        Me.VonHKZ.GridLineVertical = False
        Me.VonHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TuttiAlCaricamemto
        Me.VonHKZ.Location = New System.Drawing.Point(112, 19)
        Me.VonHKZ.ManagingFastMouseMoving = True
        Me.VonHKZ.ManagingFastMouseMovingInterval = 30
        Me.VonHKZ.Name = "VonHKZ"
        Me.VonHKZ.SelectedItem = Nothing
        Me.VonHKZ.SelectedValue = Nothing
        Me.VonHKZ.Size = New System.Drawing.Size(145, 21)
        Me.VonHKZ.TabIndex = 54
        Me.VonHKZ.Tag = "Stapellöschen"
        '
        'bNavMakro
        '
        Me.bNavMakro.AddNewItem = Nothing
        Me.bNavMakro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavMakro.AutoSize = False
        Me.bNavMakro.CountItem = Me.ToolStripLabel2
        Me.bNavMakro.CountItemFormat = "{0} Sätze"
        Me.bNavMakro.DeleteItem = Nothing
        Me.bNavMakro.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavMakro.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavMakro.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.bNavMakro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavMakro.Location = New System.Drawing.Point(6, 458)
        Me.bNavMakro.MoveFirstItem = Nothing
        Me.bNavMakro.MoveLastItem = Nothing
        Me.bNavMakro.MoveNextItem = Nothing
        Me.bNavMakro.MovePreviousItem = Nothing
        Me.bNavMakro.Name = "bNavMakro"
        Me.bNavMakro.PositionItem = Nothing
        Me.bNavMakro.Size = New System.Drawing.Size(292, 23)
        Me.bNavMakro.TabIndex = 62
        Me.bNavMakro.Text = "Makros"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'Anzeige
        '
        Me.Anzeige.Controls.Add(Me.EigeneAnzeigen)
        Me.Anzeige.Controls.Add(Me.AlleAnzeigen)
        Me.Anzeige.Location = New System.Drawing.Point(6, 19)
        Me.Anzeige.Name = "Anzeige"
        Me.Anzeige.Size = New System.Drawing.Size(292, 59)
        Me.Anzeige.EvrovanScalingEnabled = True
        Me.Anzeige.TabIndex = 25
        Me.Anzeige.TabStop = False
        Me.Anzeige.Text = "Anzeige wählen"
        '
        'EigeneAnzeigen
        '
        Me.EigeneAnzeigen.AutoSize = True
        Me.EigeneAnzeigen.Location = New System.Drawing.Point(6, 21)
        Me.EigeneAnzeigen.Name = "EigeneAnzeigen"
        Me.EigeneAnzeigen.Size = New System.Drawing.Size(58, 17)
        Me.EigeneAnzeigen.EvrovanRadionButtonValue = 2
        Me.EigeneAnzeigen.TabIndex = 1
        Me.EigeneAnzeigen.TabStop = True
        Me.EigeneAnzeigen.Text = "Eigene"
        Me.EigeneAnzeigen.UseVisualStyleBackColor = True
        '
        'AlleAnzeigen
        '
        Me.AlleAnzeigen.AutoSize = True
        Me.AlleAnzeigen.Location = New System.Drawing.Point(73, 21)
        Me.AlleAnzeigen.Name = "AlleAnzeigen"
        Me.AlleAnzeigen.Size = New System.Drawing.Size(42, 17)
        Me.AlleAnzeigen.EvrovanRadionButtonValue = 1
        Me.AlleAnzeigen.TabIndex = 0
        Me.AlleAnzeigen.TabStop = True
        Me.AlleAnzeigen.Text = "Alle"
        Me.AlleAnzeigen.UseVisualStyleBackColor = True
        '
        'Bearbeiten
        '
        Me.Bearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bearbeiten.Location = New System.Drawing.Point(210, 481)
        Me.Bearbeiten.Name = "Bearbeiten"
        Me.Bearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.Bearbeiten.TabIndex = 21
        Me.Bearbeiten.Text = "Bearbeiten"
        Me.ToolTip1.SetToolTip(Me.Bearbeiten, "Daten zum Bearbeiten freigeben bzw. speichern")
        Me.Bearbeiten.UseVisualStyleBackColor = True
        '
        'MakroPlus
        '
        Me.MakroPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MakroPlus.Image = CType(resources.GetObject("MakroPlus.Image"), System.Drawing.Image)
        Me.MakroPlus.Location = New System.Drawing.Point(7, 481)
        Me.MakroPlus.Name = "MakroPlus"
        Me.MakroPlus.Size = New System.Drawing.Size(26, 24)
        Me.MakroPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.MakroPlus.EvrovanClickOnEnter = False
        Me.MakroPlus.EvrovanImageKey = "Plus"
        Me.MakroPlus.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.MakroPlus, "Neues Makro anlegen")
        Me.MakroPlus.UseVisualStyleBackColor = True
        '
        'MakroPlus_a
        '
        Me.MakroPlus_a.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MakroPlus_a.Location = New System.Drawing.Point(7, 481)
        Me.MakroPlus_a.Name = "MakroPlus_a"
        Me.MakroPlus_a.Size = New System.Drawing.Size(26, 24)
        Me.MakroPlus_a.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.MakroPlus_a.EvrovanClickOnEnter = False
        Me.MakroPlus_a.EvrovanImageKey = ""
        Me.MakroPlus_a.TabIndex = 4
        Me.MakroPlus_a.Text = "&a"
        Me.MakroPlus_a.UseVisualStyleBackColor = True
        '
        'picMakro
        '
        Me.picMakro.InitialImage = Nothing
        Me.picMakro.Location = New System.Drawing.Point(409, 19)
        Me.picMakro.Name = "picMakro"
        Me.picMakro.Size = New System.Drawing.Size(130, 101)
        Me.picMakro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMakro.TabIndex = 66
        Me.picMakro.TabStop = False
        '
        'grpAnlegen
        '
        Me.grpAnlegen.Controls.Add(Me.lblBezeichnung02)
        Me.grpAnlegen.Controls.Add(Me.Neu_Bez02)
        Me.grpAnlegen.Controls.Add(Me.lblBezichnung01)
        Me.grpAnlegen.Controls.Add(Me.Neu_Bez01)
        Me.grpAnlegen.Controls.Add(Me.lblMakronummer)
        Me.grpAnlegen.Controls.Add(Me.Neu_MakroNummer)
        Me.grpAnlegen.Location = New System.Drawing.Point(6, 19)
        Me.grpAnlegen.Name = "grpAnlegen"
        Me.grpAnlegen.Size = New System.Drawing.Size(397, 101)
        Me.grpAnlegen.TabIndex = 65
        Me.grpAnlegen.TabStop = False
        Me.grpAnlegen.Text = "Makro"
        '
        'lblBezeichnung02
        '
        Me.lblBezeichnung02.Location = New System.Drawing.Point(6, 70)
        Me.lblBezeichnung02.Name = "lblBezeichnung02"
        Me.lblBezeichnung02.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBezeichnung02.Size = New System.Drawing.Size(116, 16)
        Me.lblBezeichnung02.TabIndex = 11
        Me.lblBezeichnung02.Text = "Bezeichnung 02"
        '
        'Neu_Bez02
        '
        Me.Neu_Bez02.Location = New System.Drawing.Point(128, 67)
        Me.Neu_Bez02.Name = "Neu_Bez02"
        Me.Neu_Bez02.ReadOnly = True
        Me.Neu_Bez02.Size = New System.Drawing.Size(233, 20)
        Me.Neu_Bez02.EvrovanDataBoundProzentBox = False
        Me.Neu_Bez02.EvrovanFormatEnabled = False
        Me.Neu_Bez02.EvrovanFormatString = "#,##0.00"
        Me.Neu_Bez02.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Neu_Bez02.EvrovanOnFocusCursorOnTextEnd = False
        Me.Neu_Bez02.EvrovanOnFocusTextSelected = False
        Me.Neu_Bez02.EvrovanProzentAusgabeAktivieren = False
        Me.Neu_Bez02.EvrovanProzentText = "0,00000"
        Me.Neu_Bez02.EvrovanSetDefaultValue = True
        Me.Neu_Bez02.EvrovanWinContextMenuEnabled = True
        Me.Neu_Bez02.TabIndex = 10
        '
        'lblBezichnung01
        '
        Me.lblBezichnung01.Location = New System.Drawing.Point(6, 47)
        Me.lblBezichnung01.Name = "lblBezichnung01"
        Me.lblBezichnung01.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBezichnung01.Size = New System.Drawing.Size(116, 16)
        Me.lblBezichnung01.TabIndex = 9
        Me.lblBezichnung01.Text = "Bezeichnung 01"
        '
        'Neu_Bez01
        '
        Me.Neu_Bez01.Location = New System.Drawing.Point(128, 44)
        Me.Neu_Bez01.Name = "Neu_Bez01"
        Me.Neu_Bez01.ReadOnly = True
        Me.Neu_Bez01.Size = New System.Drawing.Size(233, 20)
        Me.Neu_Bez01.EvrovanDataBoundProzentBox = False
        Me.Neu_Bez01.EvrovanFormatEnabled = False
        Me.Neu_Bez01.EvrovanFormatString = "#,##0.00"
        Me.Neu_Bez01.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Neu_Bez01.EvrovanOnFocusCursorOnTextEnd = False
        Me.Neu_Bez01.EvrovanOnFocusTextSelected = False
        Me.Neu_Bez01.EvrovanProzentAusgabeAktivieren = False
        Me.Neu_Bez01.EvrovanProzentText = "0,00000"
        Me.Neu_Bez01.EvrovanSetDefaultValue = True
        Me.Neu_Bez01.EvrovanWinContextMenuEnabled = True
        Me.Neu_Bez01.TabIndex = 8
        '
        'lblMakronummer
        '
        Me.lblMakronummer.Location = New System.Drawing.Point(20, 24)
        Me.lblMakronummer.Name = "lblMakronummer"
        Me.lblMakronummer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMakronummer.Size = New System.Drawing.Size(102, 16)
        Me.lblMakronummer.TabIndex = 7
        Me.lblMakronummer.Text = "Makronummer"
        '
        'Neu_MakroNummer
        '
        Me.Neu_MakroNummer.Location = New System.Drawing.Point(128, 21)
        Me.Neu_MakroNummer.Name = "Neu_MakroNummer"
        Me.Neu_MakroNummer.ReadOnly = True
        Me.Neu_MakroNummer.Size = New System.Drawing.Size(113, 20)
        Me.Neu_MakroNummer.EvrovanDataBoundProzentBox = False
        Me.Neu_MakroNummer.EvrovanFormatEnabled = False
        Me.Neu_MakroNummer.EvrovanFormatString = "#,##0.00"
        Me.Neu_MakroNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Neu_MakroNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.Neu_MakroNummer.EvrovanOnFocusTextSelected = False
        Me.Neu_MakroNummer.EvrovanProzentAusgabeAktivieren = False
        Me.Neu_MakroNummer.EvrovanProzentText = "0,00000"
        Me.Neu_MakroNummer.EvrovanSetDefaultValue = True
        Me.Neu_MakroNummer.EvrovanWinContextMenuEnabled = True
        Me.Neu_MakroNummer.TabIndex = 6
        '
        'btnSteuerung
        '
        Me.btnSteuerung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSteuerung.Location = New System.Drawing.Point(150, 480)
        Me.btnSteuerung.Name = "btnSteuerung"
        Me.btnSteuerung.Size = New System.Drawing.Size(74, 24)
        Me.btnSteuerung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnSteuerung.EvrovanClickOnEnter = False
        Me.btnSteuerung.EvrovanImageKey = ""
        Me.btnSteuerung.TabIndex = 64
        Me.btnSteuerung.Text = "Steuerung"
        Me.ToolTip1.SetToolTip(Me.btnSteuerung, "Ausgewählten Artikel aus selektierten Makro löschen")
        Me.btnSteuerung.UseVisualStyleBackColor = True
        '
        'btnRunter
        '
        Me.btnRunter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRunter.Image = CType(resources.GetObject("btnRunter.Image"), System.Drawing.Image)
        Me.btnRunter.Location = New System.Drawing.Point(112, 480)
        Me.btnRunter.Name = "btnRunter"
        Me.btnRunter.Size = New System.Drawing.Size(26, 24)
        Me.btnRunter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnRunter.EvrovanClickOnEnter = False
        Me.btnRunter.EvrovanImageKey = "PfeilNachUnten"
        Me.btnRunter.TabIndex = 63
        Me.btnRunter.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnRunter, "Ausgewählten Artikel aus selektierten Makro löschen")
        Me.btnRunter.UseVisualStyleBackColor = True
        '
        'btnRauf
        '
        Me.btnRauf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRauf.Image = CType(resources.GetObject("btnRauf.Image"), System.Drawing.Image)
        Me.btnRauf.Location = New System.Drawing.Point(80, 480)
        Me.btnRauf.Name = "btnRauf"
        Me.btnRauf.Size = New System.Drawing.Size(26, 24)
        Me.btnRauf.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnRauf.EvrovanClickOnEnter = False
        Me.btnRauf.EvrovanImageKey = "PfeilNachOben"
        Me.btnRauf.TabIndex = 62
        Me.btnRauf.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnRauf, "Ausgewählten Artikel aus selektierten Makro löschen")
        Me.btnRauf.UseVisualStyleBackColor = True
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.ToolStripLabel1
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.lblMakroGesamt})
        Me.bNavArtikel.Location = New System.Drawing.Point(6, 458)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(533, 23)
        Me.bNavArtikel.TabIndex = 61
        Me.bNavArtikel.Text = "Makroartikel"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'lblMakroGesamt
        '
        Me.lblMakroGesamt.Name = "lblMakroGesamt"
        Me.lblMakroGesamt.Size = New System.Drawing.Size(111, 20)
        Me.lblMakroGesamt.Text = "Gesamtpreis brutto:"
        Me.lblMakroGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSteuerung
        '
        Me.grpSteuerung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSteuerung.Controls.Add(Me.EigenschaftenSpeichern)
        Me.grpSteuerung.Controls.Add(Me.grpKalkulation)
        Me.grpSteuerung.Controls.Add(Me.grpDruckErscheinung)
        Me.grpSteuerung.Controls.Add(Me.grpPositionsArt)
        Me.grpSteuerung.Controls.Add(Me.grpPositionsTyp)
        Me.grpSteuerung.Location = New System.Drawing.Point(6, 247)
        Me.grpSteuerung.Name = "grpSteuerung"
        Me.grpSteuerung.Size = New System.Drawing.Size(533, 208)
        Me.grpSteuerung.EvrovanScalingEnabled = True
        Me.grpSteuerung.TabIndex = 8
        Me.grpSteuerung.TabStop = False
        Me.grpSteuerung.Text = "Steuerung"
        '
        'EigenschaftenSpeichern
        '
        Me.EigenschaftenSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EigenschaftenSpeichern.Location = New System.Drawing.Point(439, 179)
        Me.EigenschaftenSpeichern.Name = "EigenschaftenSpeichern"
        Me.EigenschaftenSpeichern.Size = New System.Drawing.Size(88, 23)
        Me.EigenschaftenSpeichern.TabIndex = 22
        Me.EigenschaftenSpeichern.Text = "Speichern"
        Me.EigenschaftenSpeichern.UseVisualStyleBackColor = True
        '
        'grpKalkulation
        '
        Me.grpKalkulation.Controls.Add(Me.chk_OhneBerechnung)
        Me.grpKalkulation.Controls.Add(Me.chk_Fix)
        Me.grpKalkulation.Controls.Add(Me.chk_pauschal)
        Me.grpKalkulation.Controls.Add(Me.chk_Ignorieren)
        Me.grpKalkulation.Location = New System.Drawing.Point(6, 99)
        Me.grpKalkulation.Name = "grpKalkulation"
        Me.grpKalkulation.Size = New System.Drawing.Size(268, 73)
        Me.grpKalkulation.EvrovanScalingEnabled = True
        Me.grpKalkulation.TabIndex = 2
        Me.grpKalkulation.TabStop = False
        Me.grpKalkulation.Text = "Bei Ausdruck und Kalkulation"
        '
        'chk_OhneBerechnung
        '
        Me.chk_OhneBerechnung.Location = New System.Drawing.Point(124, 46)
        Me.chk_OhneBerechnung.Name = "chk_OhneBerechnung"
        Me.chk_OhneBerechnung.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_OhneBerechnung.Size = New System.Drawing.Size(127, 17)
        Me.chk_OhneBerechnung.TabIndex = 3
        Me.chk_OhneBerechnung.Text = "ohne Berechnung"
        Me.chk_OhneBerechnung.UseVisualStyleBackColor = True
        '
        'chk_Fix
        '
        Me.chk_Fix.Location = New System.Drawing.Point(7, 49)
        Me.chk_Fix.Name = "chk_Fix"
        Me.chk_Fix.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_Fix.Size = New System.Drawing.Size(111, 17)
        Me.chk_Fix.TabIndex = 2
        Me.chk_Fix.Text = "Fix Preis"
        Me.chk_Fix.UseVisualStyleBackColor = True
        '
        'chk_pauschal
        '
        Me.chk_pauschal.Location = New System.Drawing.Point(140, 23)
        Me.chk_pauschal.Name = "chk_pauschal"
        Me.chk_pauschal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_pauschal.Size = New System.Drawing.Size(111, 17)
        Me.chk_pauschal.TabIndex = 1
        Me.chk_pauschal.Text = "Pauschal Preis"
        Me.chk_pauschal.UseVisualStyleBackColor = True
        '
        'chk_Ignorieren
        '
        Me.chk_Ignorieren.Location = New System.Drawing.Point(20, 19)
        Me.chk_Ignorieren.Name = "chk_Ignorieren"
        Me.chk_Ignorieren.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_Ignorieren.Size = New System.Drawing.Size(98, 24)
        Me.chk_Ignorieren.TabIndex = 0
        Me.chk_Ignorieren.Text = "Ignorieren"
        Me.chk_Ignorieren.UseVisualStyleBackColor = True
        '
        'grpDruckErscheinung
        '
        Me.grpDruckErscheinung.Controls.Add(Me.chk_LangText)
        Me.grpDruckErscheinung.Controls.Add(Me.chk_EinzelpreiseDrucken)
        Me.grpDruckErscheinung.Controls.Add(Me.chk_OhneEinzelArtikel)
        Me.grpDruckErscheinung.Location = New System.Drawing.Point(280, 99)
        Me.grpDruckErscheinung.Name = "grpDruckErscheinung"
        Me.grpDruckErscheinung.Size = New System.Drawing.Size(247, 73)
        Me.grpDruckErscheinung.EvrovanScalingEnabled = True
        Me.grpDruckErscheinung.TabIndex = 1
        Me.grpDruckErscheinung.TabStop = False
        Me.grpDruckErscheinung.Text = "Erscheinungsbild beim Ausdruck"
        '
        'chk_LangText
        '
        Me.chk_LangText.Location = New System.Drawing.Point(148, 23)
        Me.chk_LangText.Name = "chk_LangText"
        Me.chk_LangText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_LangText.Size = New System.Drawing.Size(92, 17)
        Me.chk_LangText.TabIndex = 5
        Me.chk_LangText.Text = "Langtext"
        Me.chk_LangText.UseVisualStyleBackColor = True
        '
        'chk_EinzelpreiseDrucken
        '
        Me.chk_EinzelpreiseDrucken.Location = New System.Drawing.Point(2, 49)
        Me.chk_EinzelpreiseDrucken.Name = "chk_EinzelpreiseDrucken"
        Me.chk_EinzelpreiseDrucken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_EinzelpreiseDrucken.Size = New System.Drawing.Size(140, 17)
        Me.chk_EinzelpreiseDrucken.TabIndex = 4
        Me.chk_EinzelpreiseDrucken.Text = "Einzelpreise ausgeben"
        Me.chk_EinzelpreiseDrucken.UseVisualStyleBackColor = True
        '
        'chk_OhneEinzelArtikel
        '
        Me.chk_OhneEinzelArtikel.Location = New System.Drawing.Point(27, 19)
        Me.chk_OhneEinzelArtikel.Name = "chk_OhneEinzelArtikel"
        Me.chk_OhneEinzelArtikel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_OhneEinzelArtikel.Size = New System.Drawing.Size(115, 24)
        Me.chk_OhneEinzelArtikel.TabIndex = 3
        Me.chk_OhneEinzelArtikel.Text = "ohne Einzelartikel"
        Me.chk_OhneEinzelArtikel.UseVisualStyleBackColor = True
        '
        'grpPositionsArt
        '
        Me.grpPositionsArt.Controls.Add(Me.Eventual)
        Me.grpPositionsArt.Controls.Add(Me.Alternativ)
        Me.grpPositionsArt.Controls.Add(Me.Normal)
        Me.grpPositionsArt.Location = New System.Drawing.Point(280, 19)
        Me.grpPositionsArt.Name = "grpPositionsArt"
        Me.grpPositionsArt.Size = New System.Drawing.Size(247, 74)
        Me.grpPositionsArt.EvrovanScalingEnabled = True
        Me.grpPositionsArt.TabIndex = 1
        Me.grpPositionsArt.TabStop = False
        Me.grpPositionsArt.Text = "Positionsart"
        '
        'Eventual
        '
        Me.Eventual.Location = New System.Drawing.Point(148, 42)
        Me.Eventual.Name = "Eventual"
        Me.Eventual.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Eventual.Size = New System.Drawing.Size(92, 22)
        Me.Eventual.EvrovanRadionButtonValue = 3
        Me.Eventual.TabIndex = 5
        Me.Eventual.TabStop = True
        Me.Eventual.Text = "Eventual"
        Me.Eventual.UseVisualStyleBackColor = True
        '
        'Alternativ
        '
        Me.Alternativ.Location = New System.Drawing.Point(48, 42)
        Me.Alternativ.Name = "Alternativ"
        Me.Alternativ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Alternativ.Size = New System.Drawing.Size(94, 22)
        Me.Alternativ.EvrovanRadionButtonValue = 2
        Me.Alternativ.TabIndex = 4
        Me.Alternativ.TabStop = True
        Me.Alternativ.Text = "Alternativ"
        Me.Alternativ.UseVisualStyleBackColor = True
        '
        'Normal
        '
        Me.Normal.Location = New System.Drawing.Point(66, 19)
        Me.Normal.Name = "Normal"
        Me.Normal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Normal.Size = New System.Drawing.Size(76, 17)
        Me.Normal.EvrovanRadionButtonValue = 1
        Me.Normal.TabIndex = 3
        Me.Normal.TabStop = True
        Me.Normal.Text = "Normal"
        Me.Normal.UseVisualStyleBackColor = True
        '
        'grpPositionsTyp
        '
        Me.grpPositionsTyp.Controls.Add(Me.Paket_Ende)
        Me.grpPositionsTyp.Controls.Add(Me.Paket_Anfang)
        Me.grpPositionsTyp.Controls.Add(Me.Position)
        Me.grpPositionsTyp.Location = New System.Drawing.Point(6, 19)
        Me.grpPositionsTyp.Name = "grpPositionsTyp"
        Me.grpPositionsTyp.Size = New System.Drawing.Size(268, 74)
        Me.grpPositionsTyp.EvrovanScalingEnabled = True
        Me.grpPositionsTyp.TabIndex = 0
        Me.grpPositionsTyp.TabStop = False
        Me.grpPositionsTyp.Text = "Positionstyp"
        '
        'Paket_Ende
        '
        Me.Paket_Ende.Location = New System.Drawing.Point(124, 42)
        Me.Paket_Ende.Name = "Paket_Ende"
        Me.Paket_Ende.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Paket_Ende.Size = New System.Drawing.Size(127, 22)
        Me.Paket_Ende.EvrovanRadionButtonValue = 3
        Me.Paket_Ende.TabIndex = 2
        Me.Paket_Ende.TabStop = True
        Me.Paket_Ende.Text = "Paket Ende"
        Me.Paket_Ende.UseVisualStyleBackColor = True
        '
        'Paket_Anfang
        '
        Me.Paket_Anfang.Location = New System.Drawing.Point(-9, 42)
        Me.Paket_Anfang.Name = "Paket_Anfang"
        Me.Paket_Anfang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Paket_Anfang.Size = New System.Drawing.Size(127, 22)
        Me.Paket_Anfang.EvrovanRadionButtonValue = 2
        Me.Paket_Anfang.TabIndex = 1
        Me.Paket_Anfang.TabStop = True
        Me.Paket_Anfang.Text = "Paket Anfang"
        Me.Paket_Anfang.UseVisualStyleBackColor = True
        '
        'Position
        '
        Me.Position.Location = New System.Drawing.Point(43, 19)
        Me.Position.Name = "Position"
        Me.Position.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Position.Size = New System.Drawing.Size(75, 17)
        Me.Position.EvrovanRadionButtonValue = 1
        Me.Position.TabIndex = 0
        Me.Position.TabStop = True
        Me.Position.Text = "Position"
        Me.Position.UseVisualStyleBackColor = True
        '
        'ArtikelMinus
        '
        Me.ArtikelMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelMinus.Image = CType(resources.GetObject("ArtikelMinus.Image"), System.Drawing.Image)
        Me.ArtikelMinus.Location = New System.Drawing.Point(36, 480)
        Me.ArtikelMinus.Name = "ArtikelMinus"
        Me.ArtikelMinus.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ArtikelMinus.EvrovanClickOnEnter = False
        Me.ArtikelMinus.EvrovanImageKey = "Minus"
        Me.ArtikelMinus.TabIndex = 5
        Me.ArtikelMinus.Text = "-"
        Me.ToolTip1.SetToolTip(Me.ArtikelMinus, "Ausgewählten Artikel aus selektierten Makro löschen")
        Me.ArtikelMinus.UseVisualStyleBackColor = True
        '
        'ArtikelPlus
        '
        Me.ArtikelPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelPlus.Image = CType(resources.GetObject("ArtikelPlus.Image"), System.Drawing.Image)
        Me.ArtikelPlus.Location = New System.Drawing.Point(6, 480)
        Me.ArtikelPlus.Name = "ArtikelPlus"
        Me.ArtikelPlus.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ArtikelPlus.EvrovanClickOnEnter = False
        Me.ArtikelPlus.EvrovanImageKey = "Plus"
        Me.ArtikelPlus.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ArtikelPlus, "Neuen Artikel zum ausgwählten Makro hinzufügen")
        Me.ArtikelPlus.UseVisualStyleBackColor = True
        '
        'ArtikelPlus_a
        '
        Me.ArtikelPlus_a.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelPlus_a.Location = New System.Drawing.Point(6, 480)
        Me.ArtikelPlus_a.Name = "ArtikelPlus_a"
        Me.ArtikelPlus_a.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelPlus_a.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ArtikelPlus_a.EvrovanClickOnEnter = False
        Me.ArtikelPlus_a.EvrovanImageKey = ""
        Me.ArtikelPlus_a.TabIndex = 5
        Me.ArtikelPlus_a.Text = "&a"
        Me.ArtikelPlus_a.UseVisualStyleBackColor = True
        '
        'filedlgBildSuchen
        '
        Me.filedlgBildSuchen.DereferenceLinks = False
        Me.filedlgBildSuchen.FileName = "OpenFileDialog1"
        Me.filedlgBildSuchen.Filter = """Bilder|*.jpg"""
        '
        'grpEingrenzung
        '
        Me.grpEingrenzung.Controls.Add(Me.cboBisMakro)
        Me.grpEingrenzung.Controls.Add(Me.cboVonMakro)
        Me.grpEingrenzung.Controls.Add(Me.Label4)
        Me.grpEingrenzung.Location = New System.Drawing.Point(6, 6)
        Me.grpEingrenzung.Name = "grpEingrenzung"
        Me.grpEingrenzung.Size = New System.Drawing.Size(515, 55)
        Me.grpEingrenzung.EvrovanScalingEnabled = True
        Me.grpEingrenzung.TabIndex = 59
        Me.grpEingrenzung.TabStop = False
        Me.grpEingrenzung.Text = "Eingrenzung"
        Me.ToolTip1.SetToolTip(Me.grpEingrenzung, "Wählen Sie hier das Layout, bzw. die Daten welche Sie sehen möchten")
        '
        'cboBisMakro
        '
        Me.cboBisMakro.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBisMakro.ArrowColor = System.Drawing.Color.Black
        Me.cboBisMakro.BindedControl = Nothing
        Me.cboBisMakro.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cboBisMakro.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboBisMakro.ColumnNum = 4
        Me.cboBisMakro.ColumnWidth = "120; 40;100;120"
        Me.cboBisMakro.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBisMakro.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboBisMakro.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboBisMakro.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboBisMakro.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboBisMakro.DisplayMember = "Text"
        Me.cboBisMakro.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboBisMakro.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboBisMakro.DropDownForeColor = System.Drawing.Color.Black
        Me.cboBisMakro.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboBisMakro.DropDownWidth = 400
        Me.cboBisMakro.GridLineColor = System.Drawing.Color.LightGray
        Me.cboBisMakro.GridLineHorizontal = False
        Me.cboBisMakro.GridLineVertical = False
        Me.cboBisMakro.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TuttiAlCaricamemto
        Me.cboBisMakro.Location = New System.Drawing.Point(301, 19)
        Me.cboBisMakro.ManagingFastMouseMoving = True
        Me.cboBisMakro.ManagingFastMouseMovingInterval = 30
        Me.cboBisMakro.Name = "cboBisMakro"
        Me.cboBisMakro.SelectedItem = Nothing
        Me.cboBisMakro.SelectedValue = Nothing
        Me.cboBisMakro.Size = New System.Drawing.Size(170, 21)
        Me.cboBisMakro.TabIndex = 57
        '
        'cboVonMakro
        '
        Me.cboVonMakro.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboVonMakro.ArrowColor = System.Drawing.Color.Black
        Me.cboVonMakro.BindedControl = Nothing
        Me.cboVonMakro.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cboVonMakro.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboVonMakro.ColumnNum = 4
        Me.cboVonMakro.ColumnWidth = "120; 40;100;120"
        Me.cboVonMakro.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboVonMakro.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboVonMakro.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboVonMakro.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboVonMakro.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboVonMakro.DisplayMember = "Text"
        Me.cboVonMakro.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboVonMakro.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboVonMakro.DropDownForeColor = System.Drawing.Color.Black
        Me.cboVonMakro.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboVonMakro.DropDownWidth = 400
        Me.cboVonMakro.GridLineColor = System.Drawing.Color.LightGray
        Me.cboVonMakro.GridLineHorizontal = False
        Me.cboVonMakro.GridLineVertical = False
        Me.cboVonMakro.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TuttiAlCaricamemto
        Me.cboVonMakro.Location = New System.Drawing.Point(138, 19)
        Me.cboVonMakro.ManagingFastMouseMoving = True
        Me.cboVonMakro.ManagingFastMouseMovingInterval = 30
        Me.cboVonMakro.Name = "cboVonMakro"
        Me.cboVonMakro.SelectedItem = Nothing
        Me.cboVonMakro.SelectedValue = Nothing
        Me.cboVonMakro.Size = New System.Drawing.Size(142, 21)
        Me.cboVonMakro.TabIndex = 56
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(95, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Makro"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormVorlage
        '
        Me.FormVorlage.BackColor = System.Drawing.Color.Transparent
        Me.FormVorlage.Controls.Add(Me.AuswahlVorlage)
        Me.FormVorlage.Location = New System.Drawing.Point(138, 24)
        Me.FormVorlage.Name = "FormVorlage"
        Me.FormVorlage.Size = New System.Drawing.Size(211, 22)
        Me.FormVorlage.evrovanDatenpfad = "C:\Quatero\"
        Me.FormVorlage.evrovanFormNummer = 1003
        Me.FormVorlage.evrovanLokalerPfad = "C:\Quatero\"
        Me.FormVorlage.evrovanNurVorlagenDerFormNummer = False
        Me.FormVorlage.evrovanVorlageNr = 1
        Me.FormVorlage.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.FormVorlage, "Wählen Sie die Druckvorlage")
        '
        'AuswahlVorlage
        '
        Me.AuswahlVorlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AuswahlVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AuswahlVorlage.FormattingEnabled = True
        Me.AuswahlVorlage.Location = New System.Drawing.Point(0, 0)
        Me.AuswahlVorlage.Name = "AuswahlVorlage"
        Me.AuswahlVorlage.Size = New System.Drawing.Size(175, 21)
        Me.AuswahlVorlage.evrovanDatenpfad = Nothing
        Me.AuswahlVorlage.evrovanFormNummer = 0
        Me.AuswahlVorlage.evrovanLokalerPfad = Nothing
        Me.AuswahlVorlage.evrovanVorlageNr = 1
        Me.AuswahlVorlage.TabIndex = 13
        '
        'grpAusgabeArt
        '
        Me.grpAusgabeArt.Controls.Add(Me.chk_Kurzliste)
        Me.grpAusgabeArt.Controls.Add(Me.chkDatail)
        Me.grpAusgabeArt.Location = New System.Drawing.Point(6, 67)
        Me.grpAusgabeArt.Name = "grpAusgabeArt"
        Me.grpAusgabeArt.Size = New System.Drawing.Size(515, 55)
        Me.grpAusgabeArt.EvrovanScalingEnabled = True
        Me.grpAusgabeArt.TabIndex = 60
        Me.grpAusgabeArt.TabStop = False
        Me.grpAusgabeArt.Text = "Ausgabeart"
        Me.ToolTip1.SetToolTip(Me.grpAusgabeArt, "Wählen Sie hier das Layout, bzw. die Daten welche Sie sehen möchten")
        '
        'chk_Kurzliste
        '
        Me.chk_Kurzliste.Location = New System.Drawing.Point(195, 22)
        Me.chk_Kurzliste.Name = "chk_Kurzliste"
        Me.chk_Kurzliste.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_Kurzliste.Size = New System.Drawing.Size(117, 17)
        Me.chk_Kurzliste.EvrovanRadionButtonValue = 2
        Me.chk_Kurzliste.TabIndex = 21
        Me.chk_Kurzliste.TabStop = True
        Me.chk_Kurzliste.Text = "Kurzliste"
        Me.chk_Kurzliste.UseVisualStyleBackColor = True
        '
        'chkDatail
        '
        Me.chkDatail.Location = New System.Drawing.Point(33, 22)
        Me.chkDatail.Name = "chkDatail"
        Me.chkDatail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDatail.Size = New System.Drawing.Size(117, 17)
        Me.chkDatail.EvrovanRadionButtonValue = 1
        Me.chkDatail.TabIndex = 20
        Me.chkDatail.TabStop = True
        Me.chkDatail.Text = "Mit Details"
        Me.chkDatail.UseVisualStyleBackColor = True
        '
        'grpVK
        '
        Me.grpVK.Controls.Add(Me.Label6)
        Me.grpVK.Controls.Add(Me.chkZuAuftrag)
        Me.grpVK.Controls.Add(Me.tbxStundenSatz)
        Me.grpVK.Controls.Add(Me.Label5)
        Me.grpVK.Controls.Add(Me.chkZuRegie)
        Me.grpVK.Controls.Add(Me.tbxMulti)
        Me.grpVK.Controls.Add(Me.chkListe)
        Me.grpVK.Location = New System.Drawing.Point(6, 128)
        Me.grpVK.Name = "grpVK"
        Me.grpVK.Size = New System.Drawing.Size(515, 61)
        Me.grpVK.EvrovanScalingEnabled = True
        Me.grpVK.TabIndex = 61
        Me.grpVK.TabStop = False
        Me.grpVK.Text = "Listenpreis-VK"
        Me.ToolTip1.SetToolTip(Me.grpVK, "Eingabe des Multis auf den Listenpreis")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(203, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Stundensatz"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Visible = False
        '
        'chkZuAuftrag
        '
        Me.chkZuAuftrag.Location = New System.Drawing.Point(327, 27)
        Me.chkZuAuftrag.Name = "chkZuAuftrag"
        Me.chkZuAuftrag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkZuAuftrag.Size = New System.Drawing.Size(117, 17)
        Me.chkZuAuftrag.EvrovanRadionButtonValue = 3
        Me.chkZuAuftrag.TabIndex = 22
        Me.chkZuAuftrag.TabStop = True
        Me.chkZuAuftrag.Text = "Zuschlag Auftrag"
        Me.chkZuAuftrag.UseVisualStyleBackColor = True
        Me.chkZuAuftrag.Visible = False
        '
        'tbxStundenSatz
        '
        Me.tbxStundenSatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStundenSatz.Location = New System.Drawing.Point(238, 30)
        Me.tbxStundenSatz.Name = "tbxStundenSatz"
        Me.tbxStundenSatz.ReadOnly = True
        Me.tbxStundenSatz.Size = New System.Drawing.Size(67, 20)
        Me.tbxStundenSatz.EvrovanDataBoundProzentBox = False
        Me.tbxStundenSatz.EvrovanFormatEnabled = True
        Me.tbxStundenSatz.EvrovanFormatString = "#,##0.00"
        Me.tbxStundenSatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStundenSatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStundenSatz.EvrovanOnFocusTextSelected = False
        Me.tbxStundenSatz.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStundenSatz.EvrovanProzentText = "0,00000"
        Me.tbxStundenSatz.EvrovanSetDefaultValue = True
        Me.tbxStundenSatz.EvrovanWinContextMenuEnabled = True
        Me.tbxStundenSatz.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.tbxStundenSatz, "Zu Berechung des Makro VK falls Lohnminuten hinterlegt sind (Lohnminuten * Stund" & _
                "ensatz)")
        Me.tbxStundenSatz.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(15, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 13)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Multi auf Listenpreis"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkZuRegie
        '
        Me.chkZuRegie.Location = New System.Drawing.Point(204, 27)
        Me.chkZuRegie.Name = "chkZuRegie"
        Me.chkZuRegie.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkZuRegie.Size = New System.Drawing.Size(117, 17)
        Me.chkZuRegie.EvrovanRadionButtonValue = 2
        Me.chkZuRegie.TabIndex = 21
        Me.chkZuRegie.TabStop = True
        Me.chkZuRegie.Text = "Zuschlag Regie"
        Me.chkZuRegie.UseVisualStyleBackColor = True
        Me.chkZuRegie.Visible = False
        '
        'tbxMulti
        '
        Me.tbxMulti.Location = New System.Drawing.Point(138, 26)
        Me.tbxMulti.Name = "tbxMulti"
        Me.tbxMulti.ReadOnly = True
        Me.tbxMulti.Size = New System.Drawing.Size(67, 20)
        Me.tbxMulti.EvrovanDataBoundProzentBox = False
        Me.tbxMulti.EvrovanFormatEnabled = True
        Me.tbxMulti.EvrovanFormatString = "#,##0.00"
        Me.tbxMulti.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMulti.EvrovanOnFocusTextSelected = False
        Me.tbxMulti.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMulti.EvrovanProzentText = "0,00000"
        Me.tbxMulti.EvrovanSetDefaultValue = True
        Me.tbxMulti.EvrovanWinContextMenuEnabled = True
        Me.tbxMulti.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.tbxMulti, "Zur Berechnung des Makro VK (Listenpreis * Multi)")
        '
        'chkListe
        '
        Me.chkListe.Location = New System.Drawing.Point(275, 29)
        Me.chkListe.Name = "chkListe"
        Me.chkListe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkListe.Size = New System.Drawing.Size(117, 17)
        Me.chkListe.EvrovanRadionButtonValue = 1
        Me.chkListe.TabIndex = 20
        Me.chkListe.TabStop = True
        Me.chkListe.Text = "Liste"
        Me.chkListe.UseVisualStyleBackColor = True
        Me.chkListe.Visible = False
        '
        'grpEkPreise
        '
        Me.grpEkPreise.Controls.Add(Me.chkEkDrucken)
        Me.grpEkPreise.Location = New System.Drawing.Point(6, 195)
        Me.grpEkPreise.Name = "grpEkPreise"
        Me.grpEkPreise.Size = New System.Drawing.Size(515, 55)
        Me.grpEkPreise.EvrovanScalingEnabled = True
        Me.grpEkPreise.TabIndex = 62
        Me.grpEkPreise.TabStop = False
        Me.grpEkPreise.Text = "EK Preise"
        Me.ToolTip1.SetToolTip(Me.grpEkPreise, "Ausgabe mit oder ohne den EK Preis")
        '
        'chkEkDrucken
        '
        Me.chkEkDrucken.Location = New System.Drawing.Point(33, 24)
        Me.chkEkDrucken.Name = "chkEkDrucken"
        Me.chkEkDrucken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEkDrucken.Size = New System.Drawing.Size(117, 17)
        Me.chkEkDrucken.TabIndex = 1
        Me.chkEkDrucken.Text = "Ek drucken"
        Me.chkEkDrucken.UseVisualStyleBackColor = True
        '
        'grpDruckvorlage
        '
        Me.grpDruckvorlage.Controls.Add(Me.Label7)
        Me.grpDruckvorlage.Controls.Add(Me.FormVorlage)
        Me.grpDruckvorlage.Location = New System.Drawing.Point(6, 256)
        Me.grpDruckvorlage.Name = "grpDruckvorlage"
        Me.grpDruckvorlage.Size = New System.Drawing.Size(515, 70)
        Me.grpDruckvorlage.EvrovanScalingEnabled = True
        Me.grpDruckvorlage.TabIndex = 63
        Me.grpDruckvorlage.TabStop = False
        Me.grpDruckvorlage.Text = "Druckoptionen"
        Me.ToolTip1.SetToolTip(Me.grpDruckvorlage, "Wählen Sie die Druckvorlage")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(62, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Druckvorlage"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDrucken
        '
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(390, 332)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 65
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnDrucken, "Druck den Bericht aus")
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(279, 332)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 64
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnVorschau, "Zeigt den Bericht in der Vorschau an")
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.Tab_Daten)
        Me.Tab.Controls.Add(Me.Tab_Drucken)
        Me.Tab.Location = New System.Drawing.Point(2, 3)
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(922, 548)
        Me.Tab.TabIndex = 1
        '
        'Tab_Daten
        '
        Me.Tab_Daten.Controls.Add(Me.grpArtikelDaten)
        Me.Tab_Daten.Controls.Add(Me.grpMakroDaten)
        Me.Tab_Daten.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Daten.Name = "Tab_Daten"
        Me.Tab_Daten.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Daten.Size = New System.Drawing.Size(914, 522)
        Me.Tab_Daten.TabIndex = 0
        Me.Tab_Daten.Text = "Makros"
        Me.Tab_Daten.UseVisualStyleBackColor = True
        '
        'grpArtikelDaten
        '
        Me.grpArtikelDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArtikelDaten.Controls.Add(Me.grdMakroElemente)
        Me.grpArtikelDaten.Controls.Add(Me.btnSteuerung)
        Me.grpArtikelDaten.Controls.Add(Me.btnRunter)
        Me.grpArtikelDaten.Controls.Add(Me.picMakro)
        Me.grpArtikelDaten.Controls.Add(Me.btnRauf)
        Me.grpArtikelDaten.Controls.Add(Me.bNavArtikel)
        Me.grpArtikelDaten.Controls.Add(Me.grpAnlegen)
        Me.grpArtikelDaten.Controls.Add(Me.ArtikelMinus)
        Me.grpArtikelDaten.Controls.Add(Me.grpSteuerung)
        Me.grpArtikelDaten.Controls.Add(Me.ArtikelPlus)
        Me.grpArtikelDaten.Controls.Add(Me.ArtikelPlus_a)
        Me.grpArtikelDaten.Location = New System.Drawing.Point(341, 6)
        Me.grpArtikelDaten.Name = "grpArtikelDaten"
        Me.grpArtikelDaten.Size = New System.Drawing.Size(567, 510)
        Me.grpArtikelDaten.TabIndex = 1
        Me.grpArtikelDaten.TabStop = False
        Me.grpArtikelDaten.Text = "Artikel"
        '
        'grdMakroElemente
        '
        Me.grdMakroElemente.AllowDrop = True
        Me.grdMakroElemente.AllowUserToAddRows = False
        Me.grdMakroElemente.AllowUserToDeleteRows = False
        Me.grdMakroElemente.AllowUserToOrderColumns = True
        Me.grdMakroElemente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMakroElemente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMakroElemente.DefaultCellStyle = DataGridViewCellStyle7
        Me.grdMakroElemente.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdMakroElemente.Location = New System.Drawing.Point(6, 122)
        Me.grdMakroElemente.MultiSelect = False
        Me.grdMakroElemente.Name = "grdMakroElemente"
        Me.grdMakroElemente.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMakroElemente.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdMakroElemente.RowHeadersWidth = 44
        Me.grdMakroElemente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMakroElemente.Size = New System.Drawing.Size(533, 84)
        Me.grdMakroElemente.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Händler"
        EvrovanDataGridViewDefaultColumn5.Width = 40
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Zeilennummer"
        EvrovanDataGridViewDefaultColumn6.Width = 40
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Bestellnummer"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Menge"
        EvrovanDataGridViewDefaultColumn8.Width = 50
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "VKZ"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn9.Width = 30
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Steuerung"
        EvrovanDataGridViewDefaultColumn10.Width = 40
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Kennziffer"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn11.Width = 20
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "VonPos"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn12.Width = 20
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "MakroNummer"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Aufrufmerker"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn15.Width = 30
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Matchcode"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn16.Width = 50
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "BisPos"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn17.Width = 20
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Kennung"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn18.Width = 20
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "Ident"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn19.Width = 50
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Setmerker"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Brutto"
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Text1"
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Text2"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Lohnminuten"
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "EigeneLohnminuten"
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdMakroElemente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdMakroElemente.EvrovanDGVEditColumns = Nothing
        Me.grdMakroElemente.EvrovanDGVRegistryKey = "Evrovan_grdMakro_Elemente_column"
        Me.grdMakroElemente.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdMakroElemente.TabIndex = 68
        '
        'grpMakroDaten
        '
        Me.grpMakroDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpMakroDaten.Controls.Add(Me.grdMakro)
        Me.grpMakroDaten.Controls.Add(Me.Bearbeiten)
        Me.grpMakroDaten.Controls.Add(Me.Anzeige)
        Me.grpMakroDaten.Controls.Add(Me.bNavMakro)
        Me.grpMakroDaten.Controls.Add(Me.MakroPlus)
        Me.grpMakroDaten.Controls.Add(Me.grpStapellöschen)
        Me.grpMakroDaten.Controls.Add(Me.MakroPlus_a)
        Me.grpMakroDaten.Location = New System.Drawing.Point(11, 6)
        Me.grpMakroDaten.Name = "grpMakroDaten"
        Me.grpMakroDaten.Size = New System.Drawing.Size(324, 510)
        Me.grpMakroDaten.TabIndex = 0
        Me.grpMakroDaten.TabStop = False
        Me.grpMakroDaten.Text = "Makros"
        '
        'Tab_Drucken
        '
        Me.Tab_Drucken.Controls.Add(Me.btnDrucken)
        Me.Tab_Drucken.Controls.Add(Me.btnVorschau)
        Me.Tab_Drucken.Controls.Add(Me.grpDruckvorlage)
        Me.Tab_Drucken.Controls.Add(Me.grpEkPreise)
        Me.Tab_Drucken.Controls.Add(Me.grpVK)
        Me.Tab_Drucken.Controls.Add(Me.grpAusgabeArt)
        Me.Tab_Drucken.Controls.Add(Me.grpEingrenzung)
        Me.Tab_Drucken.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Drucken.Name = "Tab_Drucken"
        Me.Tab_Drucken.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Drucken.Size = New System.Drawing.Size(914, 522)
        Me.Tab_Drucken.TabIndex = 1
        Me.Tab_Drucken.Text = "Drucken"
        Me.Tab_Drucken.UseVisualStyleBackColor = True
        '
        'Artikel_MakroBearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(936, 558)
        Me.Controls.Add(Me.Tab)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Artikel_MakroBearbeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 9
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Artikelmakros bearbeiten"
        CType(Me.grdMakro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStapellöschen.ResumeLayout(False)
        CType(Me.bNavMakro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavMakro.ResumeLayout(False)
        Me.bNavMakro.PerformLayout()
        Me.Anzeige.ResumeLayout(False)
        Me.Anzeige.PerformLayout()
        CType(Me.picMakro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnlegen.ResumeLayout(False)
        Me.grpAnlegen.PerformLayout()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        Me.grpSteuerung.ResumeLayout(False)
        Me.grpKalkulation.ResumeLayout(False)
        Me.grpDruckErscheinung.ResumeLayout(False)
        Me.grpPositionsArt.ResumeLayout(False)
        Me.grpPositionsTyp.ResumeLayout(False)
        CType(Me.BS_Makro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_MakroELemente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEingrenzung.ResumeLayout(False)
        Me.grpEingrenzung.PerformLayout()
        Me.FormVorlage.ResumeLayout(False)
        Me.grpAusgabeArt.ResumeLayout(False)
        Me.grpVK.ResumeLayout(False)
        Me.grpVK.PerformLayout()
        Me.grpEkPreise.ResumeLayout(False)
        Me.grpDruckvorlage.ResumeLayout(False)
        Me.grpDruckvorlage.PerformLayout()
        Me.Tab.ResumeLayout(False)
        Me.Tab_Daten.ResumeLayout(False)
        Me.grpArtikelDaten.ResumeLayout(False)
        CType(Me.grdMakroElemente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMakroDaten.ResumeLayout(False)
        Me.Tab_Drucken.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
