Partial Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DgDefColNotizzettelKurztextk As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefColNotizzettelHKZ As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefColNotizzettelBestellNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefColNotizzettelNotiz As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefColNotizzettelID As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefColNotizzettelKopfID As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefColNotizzettelArtikelID As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DgDefIXgrdArtikelÜbernehmenOk As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenMenge As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenHKZ As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenBestellNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenKurztext As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenEk As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenListenVK As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenNummer As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenID As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenProgID As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelÜbernehmenSortierung As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DgDefIXgrdArtikelNotizgrosseSucheOk As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheMenge As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheHKZ As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheBestellNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheKurztext As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheListenVK As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheLagerbestand As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheEk As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheMatchcode As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheEuroArtikelNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheAlternativeArtikelNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheHertstellerNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheNummer As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DgDefIXgrdArtikelNotizgrosseSucheLager As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.grpSuchen = New System.Windows.Forms.GroupBox
        Me.btnSucheStoppen = New Quatero.Controls.EvrovanButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudMakroMulti = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboMakroNummer = New Quatero.Controls.EvrovanMCComboBox
        Me.Suchbegriff = New Quatero.Controls.EvrovanTextBoxMitBeschreibung
        Me.btnSuchen = New Quatero.Controls.EvrovanButton
        Me.btnSuchenZurück = New Quatero.Controls.EvrovanButton
        Me.btnFilterEin = New System.Windows.Forms.Button
        Me.BS_ArtikelÜbernahme = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpWeiterFilter = New Quatero.Controls.EvrovanGroupBox
        Me.Lager = New Quatero.Controls.EvrovanComboBox
        Me.Zeitraum = New Quatero.Controls.ctlEingrenzDatumVonBis
        Me.BisVKDatum = New System.Windows.Forms.DateTimePicker
        Me.VonVkDatum = New System.Windows.Forms.DateTimePicker
        Me.lblDatumStrich = New System.Windows.Forms.Label
        Me.chkMitVkZahlen = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.EkBis_Filter = New Quatero.Controls.EvrovanTextBox
        Me.EKVon_Filter = New Quatero.Controls.EvrovanTextBox
        Me.chkNurBestand = New System.Windows.Forms.CheckBox
        Me.chkNurVerkaufte = New System.Windows.Forms.CheckBox
        Me.btnFilterLöschen = New Quatero.Controls.EvrovanButton
        Me.MengeErhöhen = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblLager = New System.Windows.Forms.Label
        Me.lblArtikelnummer = New System.Windows.Forms.Label
        Me.ArtikelNummer_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblHändler = New System.Windows.Forms.Label
        Me.HKZ_Filter = New Quatero.Controls.EvrovanMCComboBox
        Me.lblMatchcode = New System.Windows.Forms.Label
        Me.Matchcode_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblBestellnr = New System.Windows.Forms.Label
        Me.Bestellnummer_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblKurztext = New System.Windows.Forms.Label
        Me.Kurztext_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblPreis = New System.Windows.Forms.Label
        Me.PreisBis_Filter = New Quatero.Controls.EvrovanTextBox
        Me.PreisVon_Filter = New Quatero.Controls.EvrovanTextBox
        Me.RabattGr_Filter = New Quatero.Controls.EvrovanMCComboBox
        Me.WarenGruppe_Filter = New Quatero.Controls.EvrovanMCComboBox
        Me.lblWarengruppe = New System.Windows.Forms.Label
        Me.lblRabattgruppe = New System.Windows.Forms.Label
        Me.btnFilter_Aus = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboArtikelWebFirmen = New Quatero.Controls.EvrovanMCComboBox
        Me.grpAnsicht = New Quatero.Controls.EvrovanGroupBox
        Me.btnAnsicht_Händler = New Quatero.Controls.EvrovanButton
        Me.Einstellungen = New System.Windows.Forms.Button
        Me.btnAnsicht_Liste = New Quatero.Controls.EvrovanButton
        Me.btnAnsicht_Spalten = New Quatero.Controls.EvrovanButton
        Me.btnAnsicht_Einzel = New Quatero.Controls.EvrovanButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton
        Me.btnWarenkorbsenden = New Quatero.Controls.EvrovanButton
        Me.sfhSuchErgebnis = New Quatero.Controls.SubFormHolder
        Me.ContainerHorizontal = New Quatero.Controls.EvrovanSplitContainer
        Me.ContainerVertikal = New Quatero.Controls.EvrovanSplitContainer
        Me.btnNotizDazu = New Quatero.Controls.EvrovanButton
        Me.btnNotizWeg = New Quatero.Controls.EvrovanButton
        Me.cboNotizzettel = New Quatero.Controls.EvrovanMCComboBox
        Me.bNavNotizzettel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Label7 = New System.Windows.Forms.Label
        Me.grdNotizZettel = New Quatero.Controls.EvrovanDataGridView
        Me.chkIDS = New System.Windows.Forms.CheckBox
        Me.btnZeileRunter = New Quatero.Controls.EvrovanButton
        Me.btnZeileHoch = New Quatero.Controls.EvrovanButton
        Me.btnWarenKorbLöschen = New Quatero.Controls.EvrovanButton
        Me.bNavArtikelÜbernahme = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Label6 = New System.Windows.Forms.Label
        Me.grdArtikelÜbernehmen = New Quatero.Controls.EvrovanDataGridView
        Me.EvrovanDataGridView1 = New Quatero.Controls.EvrovanDataGridView
        Me.bsNotizen = New System.Windows.Forms.BindingSource(Me.components)
        Me.InfoLeiste = New Quatero.Controls.evrovanLabel
        Me.grpSuchen.SuspendLayout()
        CType(Me.nudMakroMulti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_ArtikelÜbernahme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWeiterFilter.SuspendLayout()
        Me.grpAnsicht.SuspendLayout()
        Me.ContainerHorizontal.Panel1.SuspendLayout()
        Me.ContainerHorizontal.Panel2.SuspendLayout()
        Me.ContainerHorizontal.SuspendLayout()
        Me.ContainerVertikal.Panel1.SuspendLayout()
        Me.ContainerVertikal.Panel2.SuspendLayout()
        Me.ContainerVertikal.SuspendLayout()
        CType(Me.bNavNotizzettel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavNotizzettel.SuspendLayout()
        CType(Me.grdNotizZettel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikelÜbernahme.SuspendLayout()
        CType(Me.grdArtikelÜbernehmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsNotizen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSuchen
        '
        Me.grpSuchen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSuchen.Controls.Add(Me.btnSucheStoppen)
        Me.grpSuchen.Controls.Add(Me.Label3)
        Me.grpSuchen.Controls.Add(Me.nudMakroMulti)
        Me.grpSuchen.Controls.Add(Me.Label2)
        Me.grpSuchen.Controls.Add(Me.cboMakroNummer)
        Me.grpSuchen.Controls.Add(Me.Suchbegriff)
        Me.grpSuchen.Controls.Add(Me.btnSuchen)
        Me.grpSuchen.Controls.Add(Me.btnSuchenZurück)
        Me.grpSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSuchen.Location = New System.Drawing.Point(12, 12)
        Me.grpSuchen.Name = "grpSuchen"
        Me.grpSuchen.Size = New System.Drawing.Size(902, 51)
        Me.grpSuchen.TabIndex = 27
        Me.grpSuchen.TabStop = False
        Me.grpSuchen.Text = "Finden"
        '
        'btnSucheStoppen
        '
        Me.btnSucheStoppen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSucheStoppen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSucheStoppen.Image = CType(resources.GetObject("btnSucheStoppen.Image"), System.Drawing.Image)
        Me.btnSucheStoppen.Location = New System.Drawing.Point(627, 21)
        Me.btnSucheStoppen.Name = "btnSucheStoppen"
        Me.btnSucheStoppen.Size = New System.Drawing.Size(26, 24)
        Me.btnSucheStoppen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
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
        Me.Label3.Location = New System.Drawing.Point(851, 28)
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
        Me.nudMakroMulti.Location = New System.Drawing.Point(865, 26)
        Me.nudMakroMulti.Name = "nudMakroMulti"
        Me.nudMakroMulti.Size = New System.Drawing.Size(30, 20)
        Me.nudMakroMulti.TabIndex = 63
        Me.nudMakroMulti.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(675, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Makro"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMakroNummer
        '
        Me.cboMakroNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMakroNummer.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboMakroNummer.ArrowColor = System.Drawing.Color.Black
        Me.cboMakroNummer.BindedControl = Nothing
        Me.cboMakroNummer.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.cboMakroNummer.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboMakroNummer.ColumnNum = 4
        Me.cboMakroNummer.ColumnWidth = "100; 200;200;40"
        Me.cboMakroNummer.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboMakroNummer.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboMakroNummer.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboMakroNummer.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboMakroNummer.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboMakroNummer.DisplayMember = "Text"
        Me.cboMakroNummer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboMakroNummer.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboMakroNummer.DropDownForeColor = System.Drawing.Color.Black
        Me.cboMakroNummer.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboMakroNummer.DropDownWidth = 560
        Me.cboMakroNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboMakroNummer.GridLineColor = System.Drawing.Color.LightGray
        Me.cboMakroNummer.GridLineHorizontal = False
        Me.cboMakroNummer.GridLineVertical = False
        Me.cboMakroNummer.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cboMakroNummer.Location = New System.Drawing.Point(733, 25)
        Me.cboMakroNummer.ManagingFastMouseMoving = True
        Me.cboMakroNummer.ManagingFastMouseMovingInterval = 30
        Me.cboMakroNummer.Name = "cboMakroNummer"
        Me.cboMakroNummer.SelectedItem = Nothing
        Me.cboMakroNummer.SelectedValue = Nothing
        Me.cboMakroNummer.Size = New System.Drawing.Size(112, 21)
        Me.cboMakroNummer.TabIndex = 62
        '
        'Suchbegriff
        '
        Me.Suchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Suchbegriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Suchbegriff.ForeColor = System.Drawing.Color.Silver
        Me.Suchbegriff.Location = New System.Drawing.Point(6, 25)
        Me.Suchbegriff.Name = "Suchbegriff"
        Me.Suchbegriff.Size = New System.Drawing.Size(557, 20)
        Me.Suchbegriff.EvrovanBeschreibung = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"
        Me.Suchbegriff.EvrovanBeschreibungAnzeigen = True
        Me.Suchbegriff.EvrovanBeschreibungFarbe = System.Drawing.Color.Silver
        Me.Suchbegriff.EvrovanDataBoundProzentBox = False
        Me.Suchbegriff.EvrovanFormatEnabled = False
        Me.Suchbegriff.EvrovanFormatString = "#,##0.00"
        Me.Suchbegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Suchbegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.Suchbegriff.EvrovanOnFocusTextSelected = True
        Me.Suchbegriff.EvrovanProzentAusgabeAktivieren = False
        Me.Suchbegriff.EvrovanProzentText = "0,00000"
        Me.Suchbegriff.TabIndex = 0
        Me.Suchbegriff.Text = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(566, 21)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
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
        Me.btnSuchenZurück.Location = New System.Drawing.Point(596, 21)
        Me.btnSuchenZurück.Name = "btnSuchenZurück"
        Me.btnSuchenZurück.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchenZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchenZurück.EvrovanClickOnEnter = True
        Me.btnSuchenZurück.EvrovanImageKey = "SuchenZurueck"
        Me.btnSuchenZurück.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnSuchenZurück, "Vorherige Ergebnisse anzeigen")
        Me.btnSuchenZurück.UseVisualStyleBackColor = True
        '
        'btnFilterEin
        '
        Me.btnFilterEin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilterEin.Location = New System.Drawing.Point(1071, 69)
        Me.btnFilterEin.Name = "btnFilterEin"
        Me.btnFilterEin.Size = New System.Drawing.Size(19, 23)
        Me.btnFilterEin.TabIndex = 62
        Me.btnFilterEin.Text = "<"
        Me.ToolTip1.SetToolTip(Me.btnFilterEin, "Filter einlapppen")
        Me.btnFilterEin.UseVisualStyleBackColor = True
        Me.btnFilterEin.Visible = False
        '
        'BS_ArtikelÜbernahme
        '
        '
        'grpWeiterFilter
        '
        Me.grpWeiterFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWeiterFilter.Controls.Add(Me.Lager)
        Me.grpWeiterFilter.Controls.Add(Me.Zeitraum)
        Me.grpWeiterFilter.Controls.Add(Me.lblDatumStrich)
        Me.grpWeiterFilter.Controls.Add(Me.chkMitVkZahlen)
        Me.grpWeiterFilter.Controls.Add(Me.Label1)
        Me.grpWeiterFilter.Controls.Add(Me.BisVKDatum)
        Me.grpWeiterFilter.Controls.Add(Me.Label8)
        Me.grpWeiterFilter.Controls.Add(Me.EkBis_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.VonVkDatum)
        Me.grpWeiterFilter.Controls.Add(Me.EKVon_Filter)
        Me.grpWeiterFilter.Controls.Add(Me.chkNurBestand)
        Me.grpWeiterFilter.Controls.Add(Me.chkNurVerkaufte)
        Me.grpWeiterFilter.Controls.Add(Me.btnFilterLöschen)
        Me.grpWeiterFilter.Controls.Add(Me.MengeErhöhen)
        Me.grpWeiterFilter.Controls.Add(Me.Label5)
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
        Me.grpWeiterFilter.Location = New System.Drawing.Point(920, 80)
        Me.grpWeiterFilter.Name = "grpWeiterFilter"
        Me.grpWeiterFilter.Size = New System.Drawing.Size(171, 600)
        Me.grpWeiterFilter.EvrovanScalingEnabled = True
        Me.grpWeiterFilter.TabIndex = 5
        Me.grpWeiterFilter.TabStop = False
        Me.grpWeiterFilter.Text = "Filter / Online"
        '
        'Lager
        '
        Me.Lager.FormattingEnabled = True
        Me.Lager.Location = New System.Drawing.Point(42, 514)
        Me.Lager.Name = "Lager"
        Me.Lager.Size = New System.Drawing.Size(121, 21)
        Me.Lager.TabIndex = 81
        '
        'Zeitraum
        '
        Me.Zeitraum.CtlEingrenzDtpBis = Me.BisVKDatum
        Me.Zeitraum.CtlEingrenzDtpVon = Me.VonVkDatum
        Me.Zeitraum.FormattingEnabled = True
        Me.Zeitraum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.Zeitraum.Location = New System.Drawing.Point(5, 431)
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
        Me.BisVKDatum.Location = New System.Drawing.Point(89, 458)
        Me.BisVKDatum.Name = "BisVKDatum"
        Me.BisVKDatum.Size = New System.Drawing.Size(74, 20)
        Me.BisVKDatum.TabIndex = 78
        Me.BisVKDatum.Value = New Date(2013, 1, 9, 0, 0, 0, 0)
        Me.BisVKDatum.Visible = False
        '
        'VonVkDatum
        '
        Me.VonVkDatum.CustomFormat = "dd.MM.yyyy"
        Me.VonVkDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.VonVkDatum.Location = New System.Drawing.Point(5, 458)
        Me.VonVkDatum.Name = "VonVkDatum"
        Me.VonVkDatum.Size = New System.Drawing.Size(75, 20)
        Me.VonVkDatum.TabIndex = 77
        Me.VonVkDatum.Value = New Date(2013, 1, 9, 0, 0, 0, 0)
        Me.VonVkDatum.Visible = False
        '
        'lblDatumStrich
        '
        Me.lblDatumStrich.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDatumStrich.AutoSize = True
        Me.lblDatumStrich.Location = New System.Drawing.Point(81, 461)
        Me.lblDatumStrich.Name = "lblDatumStrich"
        Me.lblDatumStrich.Size = New System.Drawing.Size(10, 13)
        Me.lblDatumStrich.TabIndex = 79
        Me.lblDatumStrich.Text = "-"
        Me.lblDatumStrich.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDatumStrich.Visible = False
        '
        'chkMitVkZahlen
        '
        Me.chkMitVkZahlen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMitVkZahlen.Location = New System.Drawing.Point(12, 407)
        Me.chkMitVkZahlen.Name = "chkMitVkZahlen"
        Me.chkMitVkZahlen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMitVkZahlen.Size = New System.Drawing.Size(151, 20)
        Me.chkMitVkZahlen.TabIndex = 75
        Me.chkMitVkZahlen.Text = "Nur verkaufte Artikel"
        Me.ToolTip1.SetToolTip(Me.chkMitVkZahlen, "Zeigt die Verkaufszahlen der letzten 12 Monate an.")
        Me.chkMitVkZahlen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 358)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 338)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "EK von - bis"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EkBis_Filter
        '
        Me.EkBis_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EkBis_Filter.Location = New System.Drawing.Point(89, 354)
        Me.EkBis_Filter.Name = "EkBis_Filter"
        Me.EkBis_Filter.Size = New System.Drawing.Size(75, 20)
        Me.EkBis_Filter.EvrovanDataBoundProzentBox = False
        Me.EkBis_Filter.EvrovanFormatEnabled = True
        Me.EkBis_Filter.EvrovanFormatString = "#,##0.00"
        Me.EkBis_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EkBis_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.EkBis_Filter.EvrovanOnFocusTextSelected = False
        Me.EkBis_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.EkBis_Filter.EvrovanProzentText = "0,00000"
        Me.EkBis_Filter.TabIndex = 72
        '
        'EKVon_Filter
        '
        Me.EKVon_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EKVon_Filter.Location = New System.Drawing.Point(5, 355)
        Me.EKVon_Filter.Name = "EKVon_Filter"
        Me.EKVon_Filter.Size = New System.Drawing.Size(75, 20)
        Me.EKVon_Filter.EvrovanDataBoundProzentBox = False
        Me.EKVon_Filter.EvrovanFormatEnabled = True
        Me.EKVon_Filter.EvrovanFormatString = "#,##0.00"
        Me.EKVon_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EKVon_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.EKVon_Filter.EvrovanOnFocusTextSelected = False
        Me.EKVon_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.EKVon_Filter.EvrovanProzentText = "0,00000"
        Me.EKVon_Filter.TabIndex = 71
        '
        'chkNurBestand
        '
        Me.chkNurBestand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNurBestand.Location = New System.Drawing.Point(28, 382)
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
        Me.chkNurVerkaufte.Location = New System.Drawing.Point(80, 511)
        Me.chkNurVerkaufte.Name = "chkNurVerkaufte"
        Me.chkNurVerkaufte.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNurVerkaufte.Size = New System.Drawing.Size(82, 20)
        Me.chkNurVerkaufte.TabIndex = 69
        Me.chkNurVerkaufte.Text = "verkaufte"
        Me.ToolTip1.SetToolTip(Me.chkNurVerkaufte, "Nur Artikel anzeigen, die bereits verkauft wurden")
        Me.chkNurVerkaufte.UseVisualStyleBackColor = False
        Me.chkNurVerkaufte.Visible = False
        '
        'btnFilterLöschen
        '
        Me.btnFilterLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilterLöschen.Location = New System.Drawing.Point(10, 484)
        Me.btnFilterLöschen.Name = "btnFilterLöschen"
        Me.btnFilterLöschen.Size = New System.Drawing.Size(153, 24)
        Me.btnFilterLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFilterLöschen.EvrovanClickOnEnter = False
        Me.btnFilterLöschen.EvrovanImageKey = ""
        Me.btnFilterLöschen.TabIndex = 67
        Me.btnFilterLöschen.Text = "Filter löschen"
        Me.btnFilterLöschen.UseVisualStyleBackColor = True
        '
        'MengeErhöhen
        '
        Me.MengeErhöhen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MengeErhöhen.Location = New System.Drawing.Point(58, 564)
        Me.MengeErhöhen.Name = "MengeErhöhen"
        Me.MengeErhöhen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MengeErhöhen.Size = New System.Drawing.Size(106, 20)
        Me.MengeErhöhen.TabIndex = 68
        Me.MengeErhöhen.Text = "Menge Klick +1"
        Me.ToolTip1.SetToolTip(Me.MengeErhöhen, "Erhöht die Anzahl um 1 wenn in das Feld Menge geklickt wird")
        Me.MengeErhöhen.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(79, 319)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLager
        '
        Me.lblLager.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLager.AutoSize = True
        Me.lblLager.Location = New System.Drawing.Point(5, 518)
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
        Me.lblArtikelnummer.Location = New System.Drawing.Point(5, 102)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(73, 13)
        Me.lblArtikelnummer.TabIndex = 57
        Me.lblArtikelnummer.Text = "Artikelnummer"
        Me.lblArtikelnummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ArtikelNummer_Filter
        '
        Me.ArtikelNummer_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArtikelNummer_Filter.Location = New System.Drawing.Point(5, 119)
        Me.ArtikelNummer_Filter.Name = "ArtikelNummer_Filter"
        Me.ArtikelNummer_Filter.Size = New System.Drawing.Size(159, 20)
        Me.ArtikelNummer_Filter.EvrovanDataBoundProzentBox = False
        Me.ArtikelNummer_Filter.EvrovanFormatEnabled = False
        Me.ArtikelNummer_Filter.EvrovanFormatString = ""
        Me.ArtikelNummer_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ArtikelNummer_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.ArtikelNummer_Filter.EvrovanOnFocusTextSelected = False
        Me.ArtikelNummer_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.ArtikelNummer_Filter.EvrovanProzentText = "0,00000"
        Me.ArtikelNummer_Filter.TabIndex = 56
        '
        'lblHändler
        '
        Me.lblHändler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHändler.AutoSize = True
        Me.lblHändler.Location = New System.Drawing.Point(5, 23)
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
        Me.HKZ_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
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
        Me.HKZ_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.HKZ_Filter.DropDownWidth = 400
        Me.HKZ_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.HKZ_Filter.GridLineHorizontal = False
        Me.HKZ_Filter.GridLineVertical = False
        Me.HKZ_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.HKZ_Filter.Location = New System.Drawing.Point(5, 40)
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
        Me.lblMatchcode.Location = New System.Drawing.Point(5, 180)
        Me.lblMatchcode.Name = "lblMatchcode"
        Me.lblMatchcode.Size = New System.Drawing.Size(61, 13)
        Me.lblMatchcode.TabIndex = 53
        Me.lblMatchcode.Text = "Matchcode"
        Me.lblMatchcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Matchcode_Filter
        '
        Me.Matchcode_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Matchcode_Filter.Location = New System.Drawing.Point(5, 197)
        Me.Matchcode_Filter.Name = "Matchcode_Filter"
        Me.Matchcode_Filter.Size = New System.Drawing.Size(159, 20)
        Me.Matchcode_Filter.EvrovanDataBoundProzentBox = False
        Me.Matchcode_Filter.EvrovanFormatEnabled = False
        Me.Matchcode_Filter.EvrovanFormatString = ""
        Me.Matchcode_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Matchcode_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Matchcode_Filter.EvrovanOnFocusTextSelected = False
        Me.Matchcode_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Matchcode_Filter.EvrovanProzentText = "0,00000"
        Me.Matchcode_Filter.TabIndex = 52
        '
        'lblBestellnr
        '
        Me.lblBestellnr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBestellnr.AutoSize = True
        Me.lblBestellnr.Location = New System.Drawing.Point(5, 63)
        Me.lblBestellnr.Name = "lblBestellnr"
        Me.lblBestellnr.Size = New System.Drawing.Size(75, 13)
        Me.lblBestellnr.TabIndex = 51
        Me.lblBestellnr.Text = "Bestellnummer"
        Me.lblBestellnr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bestellnummer_Filter
        '
        Me.Bestellnummer_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bestellnummer_Filter.Location = New System.Drawing.Point(5, 80)
        Me.Bestellnummer_Filter.Name = "Bestellnummer_Filter"
        Me.Bestellnummer_Filter.Size = New System.Drawing.Size(159, 20)
        Me.Bestellnummer_Filter.EvrovanDataBoundProzentBox = False
        Me.Bestellnummer_Filter.EvrovanFormatEnabled = False
        Me.Bestellnummer_Filter.EvrovanFormatString = ""
        Me.Bestellnummer_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Bestellnummer_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Bestellnummer_Filter.EvrovanOnFocusTextSelected = False
        Me.Bestellnummer_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Bestellnummer_Filter.EvrovanProzentText = "0,00000"
        Me.Bestellnummer_Filter.TabIndex = 50
        '
        'lblKurztext
        '
        Me.lblKurztext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKurztext.AutoSize = True
        Me.lblKurztext.Location = New System.Drawing.Point(5, 141)
        Me.lblKurztext.Name = "lblKurztext"
        Me.lblKurztext.Size = New System.Drawing.Size(45, 13)
        Me.lblKurztext.TabIndex = 49
        Me.lblKurztext.Text = "Kurztext"
        Me.lblKurztext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Kurztext_Filter
        '
        Me.Kurztext_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Kurztext_Filter.Location = New System.Drawing.Point(5, 158)
        Me.Kurztext_Filter.Name = "Kurztext_Filter"
        Me.Kurztext_Filter.Size = New System.Drawing.Size(159, 20)
        Me.Kurztext_Filter.EvrovanDataBoundProzentBox = False
        Me.Kurztext_Filter.EvrovanFormatEnabled = False
        Me.Kurztext_Filter.EvrovanFormatString = ""
        Me.Kurztext_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Kurztext_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Kurztext_Filter.EvrovanOnFocusTextSelected = False
        Me.Kurztext_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Kurztext_Filter.EvrovanProzentText = "0,00000"
        Me.Kurztext_Filter.TabIndex = 48
        '
        'lblPreis
        '
        Me.lblPreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPreis.AutoSize = True
        Me.lblPreis.Location = New System.Drawing.Point(5, 299)
        Me.lblPreis.Name = "lblPreis"
        Me.lblPreis.Size = New System.Drawing.Size(100, 13)
        Me.lblPreis.TabIndex = 46
        Me.lblPreis.Text = "Listenpreis von - bis"
        Me.lblPreis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PreisBis_Filter
        '
        Me.PreisBis_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreisBis_Filter.Location = New System.Drawing.Point(89, 315)
        Me.PreisBis_Filter.Name = "PreisBis_Filter"
        Me.PreisBis_Filter.Size = New System.Drawing.Size(75, 20)
        Me.PreisBis_Filter.EvrovanDataBoundProzentBox = False
        Me.PreisBis_Filter.EvrovanFormatEnabled = True
        Me.PreisBis_Filter.EvrovanFormatString = "#,##0.00"
        Me.PreisBis_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.PreisBis_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisBis_Filter.EvrovanOnFocusTextSelected = False
        Me.PreisBis_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.PreisBis_Filter.EvrovanProzentText = "0,00000"
        Me.PreisBis_Filter.TabIndex = 45
        '
        'PreisVon_Filter
        '
        Me.PreisVon_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreisVon_Filter.Location = New System.Drawing.Point(5, 316)
        Me.PreisVon_Filter.Name = "PreisVon_Filter"
        Me.PreisVon_Filter.Size = New System.Drawing.Size(75, 20)
        Me.PreisVon_Filter.EvrovanDataBoundProzentBox = False
        Me.PreisVon_Filter.EvrovanFormatEnabled = True
        Me.PreisVon_Filter.EvrovanFormatString = "#,##0.00"
        Me.PreisVon_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.PreisVon_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisVon_Filter.EvrovanOnFocusTextSelected = False
        Me.PreisVon_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.PreisVon_Filter.EvrovanProzentText = "0,00000"
        Me.PreisVon_Filter.TabIndex = 44
        '
        'RabattGr_Filter
        '
        Me.RabattGr_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RabattGr_Filter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.ArrowColor = System.Drawing.Color.Black
        Me.RabattGr_Filter.BindedControl = Nothing
        Me.RabattGr_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.RabattGr_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.RabattGr_Filter.ColumnNum = 4
        Me.RabattGr_Filter.ColumnWidth = "120; 40;100;120"
        Me.RabattGr_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.RabattGr_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.RabattGr_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.RabattGr_Filter.DisplayMember = "Text"
        Me.RabattGr_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RabattGr_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.RabattGr_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.RabattGr_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.RabattGr_Filter.DropDownWidth = 400
        Me.RabattGr_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.RabattGr_Filter.GridLineHorizontal = False
        Me.RabattGr_Filter.GridLineVertical = False
        Me.RabattGr_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.RabattGr_Filter.Location = New System.Drawing.Point(2, 275)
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
        Me.WarenGruppe_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.WarenGruppe_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.WarenGruppe_Filter.ColumnNum = 4
        Me.WarenGruppe_Filter.ColumnWidth = "120; 40;100;120"
        Me.WarenGruppe_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.WarenGruppe_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.WarenGruppe_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.WarenGruppe_Filter.DisplayMember = "Text"
        Me.WarenGruppe_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.WarenGruppe_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.WarenGruppe_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.WarenGruppe_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.WarenGruppe_Filter.DropDownWidth = 400
        Me.WarenGruppe_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.WarenGruppe_Filter.GridLineHorizontal = False
        Me.WarenGruppe_Filter.GridLineVertical = False
        Me.WarenGruppe_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.WarenGruppe_Filter.Location = New System.Drawing.Point(5, 236)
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
        Me.lblWarengruppe.Location = New System.Drawing.Point(5, 219)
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
        Me.lblRabattgruppe.Location = New System.Drawing.Point(5, 259)
        Me.lblRabattgruppe.Name = "lblRabattgruppe"
        Me.lblRabattgruppe.Size = New System.Drawing.Size(72, 13)
        Me.lblRabattgruppe.TabIndex = 27
        Me.lblRabattgruppe.Text = "Rabattgruppe"
        Me.lblRabattgruppe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFilter_Aus
        '
        Me.btnFilter_Aus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter_Aus.Location = New System.Drawing.Point(1071, 69)
        Me.btnFilter_Aus.Name = "btnFilter_Aus"
        Me.btnFilter_Aus.Size = New System.Drawing.Size(20, 23)
        Me.btnFilter_Aus.TabIndex = 61
        Me.btnFilter_Aus.Text = ">"
        Me.btnFilter_Aus.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(810, 627)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Online Abfrage bei"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'cboArtikelWebFirmen
        '
        Me.cboArtikelWebFirmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboArtikelWebFirmen.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboArtikelWebFirmen.ArrowColor = System.Drawing.Color.Black
        Me.cboArtikelWebFirmen.BackColor = System.Drawing.Color.White
        Me.cboArtikelWebFirmen.BindedControl = Nothing
        Me.cboArtikelWebFirmen.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.cboArtikelWebFirmen.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboArtikelWebFirmen.ColumnNum = 4
        Me.cboArtikelWebFirmen.ColumnWidth = "120; 40;100;120"
        Me.cboArtikelWebFirmen.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboArtikelWebFirmen.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboArtikelWebFirmen.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboArtikelWebFirmen.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboArtikelWebFirmen.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboArtikelWebFirmen.DisplayMember = "Text"
        Me.cboArtikelWebFirmen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboArtikelWebFirmen.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboArtikelWebFirmen.DropDownForeColor = System.Drawing.Color.Black
        Me.cboArtikelWebFirmen.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboArtikelWebFirmen.DropDownWidth = 400
        Me.cboArtikelWebFirmen.GridLineColor = System.Drawing.Color.LightGray
        Me.cboArtikelWebFirmen.GridLineHorizontal = False
        Me.cboArtikelWebFirmen.GridLineVertical = False
        Me.cboArtikelWebFirmen.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cboArtikelWebFirmen.Location = New System.Drawing.Point(69, 5)
        Me.cboArtikelWebFirmen.ManagingFastMouseMoving = True
        Me.cboArtikelWebFirmen.ManagingFastMouseMovingInterval = 30
        Me.cboArtikelWebFirmen.Name = "cboArtikelWebFirmen"
        Me.cboArtikelWebFirmen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArtikelWebFirmen.SelectedItem = Nothing
        Me.cboArtikelWebFirmen.SelectedValue = Nothing
        Me.cboArtikelWebFirmen.Size = New System.Drawing.Size(124, 21)
        Me.cboArtikelWebFirmen.TabIndex = 62
        Me.cboArtikelWebFirmen.Visible = False
        '
        'grpAnsicht
        '
        Me.grpAnsicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Händler)
        Me.grpAnsicht.Controls.Add(Me.Einstellungen)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Liste)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Spalten)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Einzel)
        Me.grpAnsicht.Location = New System.Drawing.Point(920, 12)
        Me.grpAnsicht.Name = "grpAnsicht"
        Me.grpAnsicht.Size = New System.Drawing.Size(171, 51)
        Me.grpAnsicht.EvrovanScalingEnabled = True
        Me.grpAnsicht.TabIndex = 4
        Me.grpAnsicht.TabStop = False
        Me.grpAnsicht.Text = "Ansicht / Einstellungen"
        '
        'btnAnsicht_Händler
        '
        Me.btnAnsicht_Händler.Location = New System.Drawing.Point(95, 18)
        Me.btnAnsicht_Händler.Name = "btnAnsicht_Händler"
        Me.btnAnsicht_Händler.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Händler.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Händler.EvrovanClickOnEnter = False
        Me.btnAnsicht_Händler.EvrovanImageKey = ""
        Me.btnAnsicht_Händler.TabIndex = 28
        Me.btnAnsicht_Händler.Text = "H"
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Händler, "Händleransicht")
        Me.btnAnsicht_Händler.UseVisualStyleBackColor = True
        '
        'Einstellungen
        '
        Me.Einstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Einstellungen.Location = New System.Drawing.Point(138, 16)
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(26, 26)
        Me.Einstellungen.TabIndex = 27
        Me.Einstellungen.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Liste
        '
        Me.btnAnsicht_Liste.Image = CType(resources.GetObject("btnAnsicht_Liste.Image"), System.Drawing.Image)
        Me.btnAnsicht_Liste.Location = New System.Drawing.Point(39, 18)
        Me.btnAnsicht_Liste.Name = "btnAnsicht_Liste"
        Me.btnAnsicht_Liste.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Liste.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Liste.EvrovanClickOnEnter = False
        Me.btnAnsicht_Liste.EvrovanImageKey = "Listenansicht"
        Me.btnAnsicht_Liste.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Liste, "Listenansicht")
        Me.btnAnsicht_Liste.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Spalten
        '
        Me.btnAnsicht_Spalten.Image = CType(resources.GetObject("btnAnsicht_Spalten.Image"), System.Drawing.Image)
        Me.btnAnsicht_Spalten.Location = New System.Drawing.Point(11, 18)
        Me.btnAnsicht_Spalten.Name = "btnAnsicht_Spalten"
        Me.btnAnsicht_Spalten.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Spalten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Spalten.EvrovanClickOnEnter = False
        Me.btnAnsicht_Spalten.EvrovanImageKey = "Spaltenansicht"
        Me.btnAnsicht_Spalten.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Spalten, "Spaltenansicht")
        Me.btnAnsicht_Spalten.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Einzel
        '
        Me.btnAnsicht_Einzel.Image = CType(resources.GetObject("btnAnsicht_Einzel.Image"), System.Drawing.Image)
        Me.btnAnsicht_Einzel.Location = New System.Drawing.Point(67, 18)
        Me.btnAnsicht_Einzel.Name = "btnAnsicht_Einzel"
        Me.btnAnsicht_Einzel.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Einzel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Einzel.EvrovanClickOnEnter = False
        Me.btnAnsicht_Einzel.EvrovanImageKey = "Einzelansicht"
        Me.btnAnsicht_Einzel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Einzel, "Detailansicht")
        Me.btnAnsicht_Einzel.UseVisualStyleBackColor = True
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(920, 686)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(167, 32)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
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
        Me.btnWarenkorbsenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWarenkorbsenden.Image = CType(resources.GetObject("btnWarenkorbsenden.Image"), System.Drawing.Image)
        Me.btnWarenkorbsenden.Location = New System.Drawing.Point(199, 2)
        Me.btnWarenkorbsenden.Name = "btnWarenkorbsenden"
        Me.btnWarenkorbsenden.Size = New System.Drawing.Size(26, 24)
        Me.btnWarenkorbsenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnWarenkorbsenden.EvrovanClickOnEnter = False
        Me.btnWarenkorbsenden.EvrovanImageKey = "PfeilBogen"
        Me.btnWarenkorbsenden.TabIndex = 64
        Me.btnWarenkorbsenden.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnWarenkorbsenden, "IDS Warenkorb senden ")
        Me.btnWarenkorbsenden.UseVisualStyleBackColor = True
        Me.btnWarenkorbsenden.Visible = False
        '
        'sfhSuchErgebnis
        '
        Me.sfhSuchErgebnis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sfhSuchErgebnis.Location = New System.Drawing.Point(3, 3)
        Me.sfhSuchErgebnis.Name = "sfhSuchErgebnis"
        Me.sfhSuchErgebnis.Size = New System.Drawing.Size(896, 363)
        Me.sfhSuchErgebnis.SubForm = Nothing
        Me.sfhSuchErgebnis.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfhSuchErgebnis.SubFormOhneClose = Nothing
        Me.sfhSuchErgebnis.TabIndex = 63
        '
        'ContainerHorizontal
        '
        Me.ContainerHorizontal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContainerHorizontal.Location = New System.Drawing.Point(12, 77)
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
        Me.ContainerHorizontal.Size = New System.Drawing.Size(902, 603)
        Me.ContainerHorizontal.SplitterDistance = 374
        Me.ContainerHorizontal.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerHorizontal.EvrovanSCPanel2MinSize = 25
        Me.ContainerHorizontal.EvrovanSCSplitterRegistryKey = "ArtikelSuche_HrizontalSplitter"
        Me.ContainerHorizontal.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.ContainerHorizontal.EvrovanSplitterLineEnabled = True
        Me.ContainerHorizontal.TabIndex = 64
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
        Me.ContainerVertikal.Panel1.Controls.Add(Me.btnNotizDazu)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.btnNotizWeg)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.cboNotizzettel)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.bNavNotizzettel)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.Label7)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.grdNotizZettel)
        '
        'ContainerVertikal.Panel2
        '
        Me.ContainerVertikal.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ContainerVertikal.Panel2.Controls.Add(Me.chkIDS)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.btnWarenkorbsenden)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.btnZeileRunter)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.btnZeileHoch)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.btnWarenKorbLöschen)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.bNavArtikelÜbernahme)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.Label6)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.grdArtikelÜbernehmen)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cboArtikelWebFirmen)
        Me.ContainerVertikal.Size = New System.Drawing.Size(896, 219)
        Me.ContainerVertikal.SplitterDistance = 465
        Me.ContainerVertikal.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerVertikal.EvrovanSCPanel2MinSize = 25
        Me.ContainerVertikal.EvrovanSCSplitterRegistryKey = "ArtikelSucher_VertikalSplitter"
        Me.ContainerVertikal.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.ContainerVertikal.EvrovanSplitterLineEnabled = True
        Me.ContainerVertikal.TabIndex = 65
        '
        'btnNotizDazu
        '
        Me.btnNotizDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotizDazu.Location = New System.Drawing.Point(404, 4)
        Me.btnNotizDazu.Name = "btnNotizDazu"
        Me.btnNotizDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnNotizDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNotizDazu.EvrovanClickOnEnter = False
        Me.btnNotizDazu.EvrovanImageKey = ""
        Me.btnNotizDazu.TabIndex = 63
        Me.btnNotizDazu.Text = "+"
        Me.btnNotizDazu.UseVisualStyleBackColor = True
        '
        'btnNotizWeg
        '
        Me.btnNotizWeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotizWeg.Location = New System.Drawing.Point(433, 4)
        Me.btnNotizWeg.Name = "btnNotizWeg"
        Me.btnNotizWeg.Size = New System.Drawing.Size(26, 24)
        Me.btnNotizWeg.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNotizWeg.EvrovanClickOnEnter = False
        Me.btnNotizWeg.EvrovanImageKey = ""
        Me.btnNotizWeg.TabIndex = 62
        Me.btnNotizWeg.Text = "-"
        Me.btnNotizWeg.UseVisualStyleBackColor = True
        '
        'cboNotizzettel
        '
        Me.cboNotizzettel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNotizzettel.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboNotizzettel.ArrowColor = System.Drawing.Color.Black
        Me.cboNotizzettel.BindedControl = Nothing
        Me.cboNotizzettel.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.cboNotizzettel.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboNotizzettel.ColumnNum = 4
        Me.cboNotizzettel.ColumnWidth = "120; 40;100;120"
        Me.cboNotizzettel.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboNotizzettel.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboNotizzettel.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboNotizzettel.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboNotizzettel.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboNotizzettel.DisplayMember = "Text"
        Me.cboNotizzettel.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboNotizzettel.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboNotizzettel.DropDownForeColor = System.Drawing.Color.Black
        Me.cboNotizzettel.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboNotizzettel.DropDownWidth = 400
        Me.cboNotizzettel.GridLineColor = System.Drawing.Color.LightGray
        Me.cboNotizzettel.GridLineHorizontal = False
        Me.cboNotizzettel.GridLineVertical = False
        Me.cboNotizzettel.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cboNotizzettel.Location = New System.Drawing.Point(142, 4)
        Me.cboNotizzettel.ManagingFastMouseMoving = True
        Me.cboNotizzettel.ManagingFastMouseMovingInterval = 30
        Me.cboNotizzettel.Name = "cboNotizzettel"
        Me.cboNotizzettel.SelectedItem = Nothing
        Me.cboNotizzettel.SelectedValue = Nothing
        Me.cboNotizzettel.Size = New System.Drawing.Size(253, 21)
        Me.cboNotizzettel.TabIndex = 62
        '
        'bNavNotizzettel
        '
        Me.bNavNotizzettel.AddNewItem = Nothing
        Me.bNavNotizzettel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavNotizzettel.AutoSize = False
        Me.bNavNotizzettel.CountItem = Me.ToolStripLabel2
        Me.bNavNotizzettel.CountItemFormat = "{0} Sätze"
        Me.bNavNotizzettel.DeleteItem = Nothing
        Me.bNavNotizzettel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavNotizzettel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavNotizzettel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavNotizzettel.Location = New System.Drawing.Point(3, 184)
        Me.bNavNotizzettel.MoveFirstItem = Nothing
        Me.bNavNotizzettel.MoveLastItem = Nothing
        Me.bNavNotizzettel.MoveNextItem = Nothing
        Me.bNavNotizzettel.MovePreviousItem = Nothing
        Me.bNavNotizzettel.Name = "bNavNotizzettel"
        Me.bNavNotizzettel.PositionItem = Nothing
        Me.bNavNotizzettel.Size = New System.Drawing.Size(456, 30)
        Me.bNavNotizzettel.TabIndex = 61
        Me.bNavNotizzettel.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 27)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Notizzettel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdNotizZettel
        '
        Me.grdNotizZettel.AllowDrop = True
        Me.grdNotizZettel.AllowUserToAddRows = False
        Me.grdNotizZettel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNotizZettel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdNotizZettel.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdNotizZettel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdNotizZettel.Location = New System.Drawing.Point(3, 30)
        Me.grdNotizZettel.MultiSelect = False
        Me.grdNotizZettel.Name = "grdNotizZettel"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNotizZettel.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNotizZettel.RowHeadersVisible = False
        Me.grdNotizZettel.RowTemplate.Height = 24
        Me.grdNotizZettel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNotizZettel.Size = New System.Drawing.Size(459, 153)
        Me.grdNotizZettel.EvrovanAllowUsersToSortColumns = False
        Me.grdNotizZettel.EvrovanDGVColsNotInvisible = New String() {"ID", "ArtikelID", "KopfID"}
        DgDefColNotizzettelKurztextk.DisplayIndex = 0
        DgDefColNotizzettelKurztextk.Name = "Kurztext"
        DgDefColNotizzettelHKZ.DisplayIndex = 0
        DgDefColNotizzettelHKZ.Name = "HKZ"
        DgDefColNotizzettelHKZ.Width = 40
        DgDefColNotizzettelBestellNr.DisplayIndex = 0
        DgDefColNotizzettelBestellNr.Name = "BestellNr"
        DgDefColNotizzettelBestellNr.Width = 70
        DgDefColNotizzettelNotiz.DisplayIndex = 0
        DgDefColNotizzettelNotiz.Name = "Notiz"
        DgDefColNotizzettelID.DisplayIndex = 0
        DgDefColNotizzettelID.Name = "ID"
        DgDefColNotizzettelID.Visible = False
        DgDefColNotizzettelKopfID.DisplayIndex = 0
        DgDefColNotizzettelKopfID.Name = "KopfId"
        DgDefColNotizzettelKopfID.Visible = False
        DgDefColNotizzettelArtikelID.DisplayIndex = 0
        DgDefColNotizzettelArtikelID.Name = "ArtikelID"
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelKurztextk)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelHKZ)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelBestellNr)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelNotiz)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelID)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelKopfID)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(DgDefColNotizzettelArtikelID)
        Me.grdNotizZettel.EvrovanDGVEditColumns = Nothing
        Me.grdNotizZettel.EvrovanDGVRegistryKey = "grdArtikelNotizGrosseSuche"
        Me.grdNotizZettel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdNotizZettel.TabIndex = 59
        '
        'chkIDS
        '
        Me.chkIDS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIDS.Location = New System.Drawing.Point(231, 6)
        Me.chkIDS.Name = "chkIDS"
        Me.chkIDS.Size = New System.Drawing.Size(100, 20)
        Me.chkIDS.TabIndex = 65
        Me.chkIDS.Text = "IDS Connect"
        Me.chkIDS.UseVisualStyleBackColor = True
        '
        'btnZeileRunter
        '
        Me.btnZeileRunter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZeileRunter.Image = CType(resources.GetObject("btnZeileRunter.Image"), System.Drawing.Image)
        Me.btnZeileRunter.Location = New System.Drawing.Point(370, 3)
        Me.btnZeileRunter.Name = "btnZeileRunter"
        Me.btnZeileRunter.Size = New System.Drawing.Size(26, 24)
        Me.btnZeileRunter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZeileRunter.EvrovanClickOnEnter = False
        Me.btnZeileRunter.EvrovanImageKey = "PfeilNachUnten"
        Me.btnZeileRunter.TabIndex = 63
        Me.btnZeileRunter.Text = "-"
        Me.btnZeileRunter.UseVisualStyleBackColor = True
        '
        'btnZeileHoch
        '
        Me.btnZeileHoch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZeileHoch.Image = CType(resources.GetObject("btnZeileHoch.Image"), System.Drawing.Image)
        Me.btnZeileHoch.Location = New System.Drawing.Point(343, 3)
        Me.btnZeileHoch.Name = "btnZeileHoch"
        Me.btnZeileHoch.Size = New System.Drawing.Size(26, 24)
        Me.btnZeileHoch.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZeileHoch.EvrovanClickOnEnter = False
        Me.btnZeileHoch.EvrovanImageKey = "PfeilNachOben"
        Me.btnZeileHoch.TabIndex = 62
        Me.btnZeileHoch.Text = "-"
        Me.btnZeileHoch.UseVisualStyleBackColor = True
        '
        'btnWarenKorbLöschen
        '
        Me.btnWarenKorbLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWarenKorbLöschen.Location = New System.Drawing.Point(397, 3)
        Me.btnWarenKorbLöschen.Name = "btnWarenKorbLöschen"
        Me.btnWarenKorbLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnWarenKorbLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnWarenKorbLöschen.EvrovanClickOnEnter = False
        Me.btnWarenKorbLöschen.EvrovanImageKey = ""
        Me.btnWarenKorbLöschen.TabIndex = 61
        Me.btnWarenKorbLöschen.Text = "-"
        Me.btnWarenKorbLöschen.UseVisualStyleBackColor = True
        '
        'bNavArtikelÜbernahme
        '
        Me.bNavArtikelÜbernahme.AddNewItem = Nothing
        Me.bNavArtikelÜbernahme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikelÜbernahme.AutoSize = False
        Me.bNavArtikelÜbernahme.CountItem = Me.ToolStripLabel1
        Me.bNavArtikelÜbernahme.CountItemFormat = "{0} Sätze"
        Me.bNavArtikelÜbernahme.DeleteItem = Nothing
        Me.bNavArtikelÜbernahme.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikelÜbernahme.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikelÜbernahme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavArtikelÜbernahme.Location = New System.Drawing.Point(3, 184)
        Me.bNavArtikelÜbernahme.MoveFirstItem = Nothing
        Me.bNavArtikelÜbernahme.MoveLastItem = Nothing
        Me.bNavArtikelÜbernahme.MoveNextItem = Nothing
        Me.bNavArtikelÜbernahme.MovePreviousItem = Nothing
        Me.bNavArtikelÜbernahme.Name = "bNavArtikelÜbernahme"
        Me.bNavArtikelÜbernahme.PositionItem = Nothing
        Me.bNavArtikelÜbernahme.Size = New System.Drawing.Size(420, 30)
        Me.bNavArtikelÜbernahme.TabIndex = 60
        Me.bNavArtikelÜbernahme.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 27)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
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
        Me.grdArtikelÜbernehmen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikelÜbernehmen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikelÜbernehmen.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdArtikelÜbernehmen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdArtikelÜbernehmen.Location = New System.Drawing.Point(3, 30)
        Me.grdArtikelÜbernehmen.MultiSelect = False
        Me.grdArtikelÜbernehmen.Name = "grdArtikelÜbernehmen"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikelÜbernehmen.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdArtikelÜbernehmen.RowHeadersVisible = False
        Me.grdArtikelÜbernehmen.RowTemplate.Height = 24
        Me.grdArtikelÜbernehmen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikelÜbernehmen.Size = New System.Drawing.Size(420, 153)
        Me.grdArtikelÜbernehmen.EvrovanAllowUsersToSortColumns = False
        Me.grdArtikelÜbernehmen.EvrovanDGVColsNotInvisible = New String() {"ID", "ProgID", "Sortierung"}
        DgDefIXgrdArtikelÜbernehmenOk.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenOk.Name = "OK"
        DgDefIXgrdArtikelÜbernehmenOk.Width = 20
        DgDefIXgrdArtikelÜbernehmenMenge.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenMenge.Name = "Menge"
        DgDefIXgrdArtikelÜbernehmenMenge.Width = 50
        DgDefIXgrdArtikelÜbernehmenHKZ.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenHKZ.Name = "HKZ"
        DgDefIXgrdArtikelÜbernehmenHKZ.Width = 50
        DgDefIXgrdArtikelÜbernehmenBestellNr.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenBestellNr.Name = "Bestellnr"
        DgDefIXgrdArtikelÜbernehmenKurztext.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenKurztext.Name = "Kurztext"
        DgDefIXgrdArtikelÜbernehmenKurztext.Width = 250
        DgDefIXgrdArtikelÜbernehmenEk.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenEk.Name = "Ek"
        DgDefIXgrdArtikelÜbernehmenListenVK.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenListenVK.Name = "ListenVK"
        DgDefIXgrdArtikelÜbernehmenNummer.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenNummer.Name = "Nummer"
        DgDefIXgrdArtikelÜbernehmenNummer.Visible = False
        DgDefIXgrdArtikelÜbernehmenID.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenID.Name = "ID"
        DgDefIXgrdArtikelÜbernehmenID.Visible = False
        DgDefIXgrdArtikelÜbernehmenProgID.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenProgID.Name = "ProgID"
        DgDefIXgrdArtikelÜbernehmenProgID.Visible = False
        DgDefIXgrdArtikelÜbernehmenSortierung.DisplayIndex = 0
        DgDefIXgrdArtikelÜbernehmenSortierung.Name = "Sortierung"
        DgDefIXgrdArtikelÜbernehmenSortierung.Visible = False
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenOk)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenMenge)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenHKZ)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenBestellNr)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenKurztext)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenEk)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenListenVK)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenNummer)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenID)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenProgID)
        Me.grdArtikelÜbernehmen.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelÜbernehmenSortierung)
        Me.grdArtikelÜbernehmen.EvrovanDGVEditColumns = Nothing
        Me.grdArtikelÜbernehmen.EvrovanDGVRegistryKey = "grdArtikelÜbernahmeGroßeSuche"
        Me.grdArtikelÜbernehmen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdArtikelÜbernehmen.TabIndex = 58
        '
        'EvrovanDataGridView1
        '
        Me.EvrovanDataGridView1.AllowDrop = True
        Me.EvrovanDataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EvrovanDataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EvrovanDataGridView1.DefaultCellStyle = DataGridViewCellStyle14
        Me.EvrovanDataGridView1.Location = New System.Drawing.Point(3, 30)
        Me.EvrovanDataGridView1.MultiSelect = False
        Me.EvrovanDataGridView1.Name = "EvrovanDataGridView1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EvrovanDataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.EvrovanDataGridView1.RowTemplate.Height = 24
        Me.EvrovanDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EvrovanDataGridView1.Size = New System.Drawing.Size(382, 120)
        Me.EvrovanDataGridView1.EvrovanDGVColsNotInvisible = Nothing
        DgDefIXgrdArtikelNotizgrosseSucheOk.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheOk.Name = "OK"
        DgDefIXgrdArtikelNotizgrosseSucheOk.Width = 20
        DgDefIXgrdArtikelNotizgrosseSucheMenge.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheMenge.Name = "Menge"
        DgDefIXgrdArtikelNotizgrosseSucheMenge.Width = 50
        DgDefIXgrdArtikelNotizgrosseSucheHKZ.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheHKZ.Name = "HKZ"
        DgDefIXgrdArtikelNotizgrosseSucheHKZ.Width = 50
        DgDefIXgrdArtikelNotizgrosseSucheBestellNr.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheBestellNr.Name = "Bestellnr"
        DgDefIXgrdArtikelNotizgrosseSucheKurztext.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheKurztext.Name = "Kurztext"
        DgDefIXgrdArtikelNotizgrosseSucheKurztext.Width = 250
        DgDefIXgrdArtikelNotizgrosseSucheListenVK.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheListenVK.Name = "ListenVK"
        DgDefIXgrdArtikelNotizgrosseSucheLagerbestand.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheLagerbestand.Name = "Lagerbestand"
        DgDefIXgrdArtikelNotizgrosseSucheLagerbestand.Width = 30
        DgDefIXgrdArtikelNotizgrosseSucheEk.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheEk.Name = "Ek"
        DgDefIXgrdArtikelNotizgrosseSucheEk.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheMatchcode.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheMatchcode.Name = "Matchcode"
        DgDefIXgrdArtikelNotizgrosseSucheMatchcode.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheEuroArtikelNr.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheEuroArtikelNr.Name = "EuroArtikelNr"
        DgDefIXgrdArtikelNotizgrosseSucheEuroArtikelNr.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheAlternativeArtikelNr.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheAlternativeArtikelNr.Name = "AlternativeArtikelNr"
        DgDefIXgrdArtikelNotizgrosseSucheAlternativeArtikelNr.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheHertstellerNr.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheHertstellerNr.Name = "HertstellerNr"
        DgDefIXgrdArtikelNotizgrosseSucheHertstellerNr.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheNummer.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheNummer.Name = "Nummer"
        DgDefIXgrdArtikelNotizgrosseSucheNummer.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheLager.DisplayIndex = 0
        DgDefIXgrdArtikelNotizgrosseSucheLager.Name = "Lager"
        DgDefIXgrdArtikelNotizgrosseSucheLager.Visible = False
        DgDefIXgrdArtikelNotizgrosseSucheLager.Width = 30
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheOk)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheMenge)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheHKZ)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheBestellNr)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheKurztext)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheListenVK)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheLagerbestand)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheEk)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheMatchcode)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheEuroArtikelNr)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheAlternativeArtikelNr)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheHertstellerNr)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheNummer)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(DgDefIXgrdArtikelNotizgrosseSucheLager)
        Me.EvrovanDataGridView1.EvrovanDGVEditColumns = Nothing
        Me.EvrovanDataGridView1.EvrovanDGVRegistryKey = "grdArtikelNotizGrosseSuche"
        Me.EvrovanDataGridView1.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.EvrovanDataGridView1.TabIndex = 59
        '
        'InfoLeiste
        '
        Me.InfoLeiste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLeiste.Location = New System.Drawing.Point(9, 697)
        Me.InfoLeiste.Name = "InfoLeiste"
        Me.InfoLeiste.Size = New System.Drawing.Size(905, 18)
        Me.InfoLeiste.EvrovanWährungAnzeigen = False
        Me.InfoLeiste.TabIndex = 66
        Me.InfoLeiste.Text = "Bitte geben Sie den Suchbegriff ein"
        Me.InfoLeiste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Artikel_Suchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1103, 721)
        Me.Controls.Add(Me.btnFilterEin)
        Me.Controls.Add(Me.btnFilter_Aus)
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
        Me.EvrovanFormBackupTop = -403
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.grpSuchen.ResumeLayout(False)
        Me.grpSuchen.PerformLayout()
        CType(Me.nudMakroMulti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_ArtikelÜbernahme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWeiterFilter.ResumeLayout(False)
        Me.grpWeiterFilter.PerformLayout()
        Me.grpAnsicht.ResumeLayout(False)
        Me.ContainerHorizontal.Panel1.ResumeLayout(False)
        Me.ContainerHorizontal.Panel2.ResumeLayout(False)
        Me.ContainerHorizontal.ResumeLayout(False)
        Me.ContainerVertikal.Panel1.ResumeLayout(False)
        Me.ContainerVertikal.Panel1.PerformLayout()
        Me.ContainerVertikal.Panel2.ResumeLayout(False)
        Me.ContainerVertikal.Panel2.PerformLayout()
        Me.ContainerVertikal.ResumeLayout(False)
        CType(Me.bNavNotizzettel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavNotizzettel.ResumeLayout(False)
        Me.bNavNotizzettel.PerformLayout()
        CType(Me.grdNotizZettel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikelÜbernahme.ResumeLayout(False)
        Me.bNavArtikelÜbernahme.PerformLayout()
        CType(Me.grdArtikelÜbernehmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsNotizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
