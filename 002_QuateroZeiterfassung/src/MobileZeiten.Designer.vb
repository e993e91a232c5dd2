Partial Class MobileZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MobileZeiten))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblLastImportTime = New System.Windows.Forms.Label()
        Me.btnAppZeitenAbrufen = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picBoxWait = New System.Windows.Forms.PictureBox()
        Me.lblSollAZTxt = New Quatero.Controls.evrovanLabel()
        Me.lblIstAZ = New Quatero.Controls.evrovanLabel()
        Me.lblIstAzTxt = New Quatero.Controls.evrovanLabel()
        Me.lblSollAZ = New Quatero.Controls.evrovanLabel()
        Me.lblPause = New Quatero.Controls.evrovanLabel()
        Me.lblPauseTxt = New Quatero.Controls.evrovanLabel()
        Me.lblEnde = New Quatero.Controls.evrovanLabel()
        Me.lblEndeTxt = New Quatero.Controls.evrovanLabel()
        Me.lblBeginn = New Quatero.Controls.evrovanLabel()
        Me.lblBeginnTxt = New Quatero.Controls.evrovanLabel()
        Me.lblTag = New Quatero.Controls.evrovanLabel()
        Me.btnBuchen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSMZeiten = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDelete = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdAktuallisieren = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.syBtnCloudImport = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.lblKeineZugangsdaten = New System.Windows.Forms.ToolStripLabel()
        Me.CIProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.btnMobileAppUpload = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.tslFilterAnz = New System.Windows.Forms.ToolStripLabel()
        Me.DGVMZeiten = New Quatero.Controls.EvrovanDataGridView()
        Me.Auswahl = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgangsNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgangsName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonteurNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonteurName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FahrzeugNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KundenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZeitVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZeitBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pause = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stunden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kostenstelle = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.Lohnart = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.Multi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lohnkosten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TagesIstAZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AusloeseID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZeitErfSonderTypen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonatsabschlussGebucht = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BWCloudeImport = New System.ComponentModel.BackgroundWorker()
        Me.BWBuchen = New System.ComponentModel.BackgroundWorker()
        Me.BWDetailsAnzeigen = New System.ComponentModel.BackgroundWorker()
        Me.BWZeitenPruefen = New System.ComponentModel.BackgroundWorker()
        Me.BWAppZeitenImport = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picBoxWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSMZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVMZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblLastImportTime)
        Me.GroupBox1.Controls.Add(Me.btnAppZeitenAbrufen)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.picBoxWait)
        Me.GroupBox1.Controls.Add(Me.lblSollAZTxt)
        Me.GroupBox1.Controls.Add(Me.lblIstAZ)
        Me.GroupBox1.Controls.Add(Me.lblIstAzTxt)
        Me.GroupBox1.Controls.Add(Me.lblSollAZ)
        Me.GroupBox1.Controls.Add(Me.lblPause)
        Me.GroupBox1.Controls.Add(Me.lblPauseTxt)
        Me.GroupBox1.Controls.Add(Me.lblEnde)
        Me.GroupBox1.Controls.Add(Me.lblEndeTxt)
        Me.GroupBox1.Controls.Add(Me.lblBeginn)
        Me.GroupBox1.Controls.Add(Me.lblBeginnTxt)
        Me.GroupBox1.Controls.Add(Me.lblTag)
        Me.GroupBox1.Controls.Add(Me.btnBuchen)
        Me.GroupBox1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.GroupBox1.Controls.Add(Me.DGVMZeiten)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1245, 743)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblLastImportTime
        '
        Me.lblLastImportTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLastImportTime.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLastImportTime.Location = New System.Drawing.Point(829, 705)
        Me.lblLastImportTime.Name = "lblLastImportTime"
        Me.lblLastImportTime.Size = New System.Drawing.Size(141, 32)
        Me.lblLastImportTime.TabIndex = 30
        Me.lblLastImportTime.Text = "Zuletzt abgerufen: 31.12.1899 00:00"
        Me.lblLastImportTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAppZeitenAbrufen
        '
        Me.btnAppZeitenAbrufen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAppZeitenAbrufen.Image = CType(resources.GetObject("btnAppZeitenAbrufen.Image"), System.Drawing.Image)
        Me.btnAppZeitenAbrufen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAppZeitenAbrufen.Location = New System.Drawing.Point(976, 705)
        Me.btnAppZeitenAbrufen.Name = "btnAppZeitenAbrufen"
        Me.btnAppZeitenAbrufen.Size = New System.Drawing.Size(151, 32)
        Me.btnAppZeitenAbrufen.TabIndex = 29
        Me.btnAppZeitenAbrufen.Text = "App-Zeiten &abrufen"
        Me.btnAppZeitenAbrufen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(510, 725)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Zeiten sind nicht für den aktuellen Monat."
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(510, 707)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(302, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Monat für diese Zeiten schon abgeschlossen!"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(471, 725)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 12)
        Me.Label1.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(471, 707)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 12)
        Me.Label6.TabIndex = 24
        '
        'picBoxWait
        '
        Me.picBoxWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picBoxWait.Image = My.Resources.Resources.Evrovan_Load
        Me.picBoxWait.InitialImage = My.Resources.Resources.Evrovan_Load
        Me.picBoxWait.Location = New System.Drawing.Point(103, 722)
        Me.picBoxWait.Name = "picBoxWait"
        Me.picBoxWait.Size = New System.Drawing.Size(336, 19)
        Me.picBoxWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBoxWait.TabIndex = 23
        Me.picBoxWait.TabStop = False
        Me.picBoxWait.Visible = False
        '
        'lblSollAZTxt
        '
        Me.lblSollAZTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSollAZTxt.Location = New System.Drawing.Point(307, 725)
        Me.lblSollAZTxt.Name = "lblSollAZTxt"
        Me.lblSollAZTxt.Size = New System.Drawing.Size(63, 13)
        Me.lblSollAZTxt.EvrovanWährungAnzeigen = False
        Me.lblSollAZTxt.TabIndex = 19
        Me.lblSollAZTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIstAZ
        '
        Me.lblIstAZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIstAZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIstAZ.Location = New System.Drawing.Point(376, 706)
        Me.lblIstAZ.Name = "lblIstAZ"
        Me.lblIstAZ.Size = New System.Drawing.Size(63, 13)
        Me.lblIstAZ.EvrovanWährungAnzeigen = False
        Me.lblIstAZ.TabIndex = 22
        Me.lblIstAZ.Text = "IstAZ"
        Me.lblIstAZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIstAzTxt
        '
        Me.lblIstAzTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIstAzTxt.Location = New System.Drawing.Point(376, 725)
        Me.lblIstAzTxt.Name = "lblIstAzTxt"
        Me.lblIstAzTxt.Size = New System.Drawing.Size(63, 13)
        Me.lblIstAzTxt.EvrovanWährungAnzeigen = False
        Me.lblIstAzTxt.TabIndex = 21
        Me.lblIstAzTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSollAZ
        '
        Me.lblSollAZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSollAZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSollAZ.Location = New System.Drawing.Point(307, 706)
        Me.lblSollAZ.Name = "lblSollAZ"
        Me.lblSollAZ.Size = New System.Drawing.Size(63, 13)
        Me.lblSollAZ.EvrovanWährungAnzeigen = False
        Me.lblSollAZ.TabIndex = 20
        Me.lblSollAZ.Text = "SollAZ"
        Me.lblSollAZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPause
        '
        Me.lblPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPause.Location = New System.Drawing.Point(238, 706)
        Me.lblPause.Name = "lblPause"
        Me.lblPause.Size = New System.Drawing.Size(63, 13)
        Me.lblPause.EvrovanWährungAnzeigen = False
        Me.lblPause.TabIndex = 18
        Me.lblPause.Text = "Pause"
        Me.lblPause.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPauseTxt
        '
        Me.lblPauseTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPauseTxt.Location = New System.Drawing.Point(238, 725)
        Me.lblPauseTxt.Name = "lblPauseTxt"
        Me.lblPauseTxt.Size = New System.Drawing.Size(63, 13)
        Me.lblPauseTxt.EvrovanWährungAnzeigen = False
        Me.lblPauseTxt.TabIndex = 17
        Me.lblPauseTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEnde
        '
        Me.lblEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEnde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnde.Location = New System.Drawing.Point(169, 706)
        Me.lblEnde.Name = "lblEnde"
        Me.lblEnde.Size = New System.Drawing.Size(63, 13)
        Me.lblEnde.EvrovanWährungAnzeigen = False
        Me.lblEnde.TabIndex = 16
        Me.lblEnde.Text = "Ende"
        Me.lblEnde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEndeTxt
        '
        Me.lblEndeTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEndeTxt.Location = New System.Drawing.Point(169, 725)
        Me.lblEndeTxt.Name = "lblEndeTxt"
        Me.lblEndeTxt.Size = New System.Drawing.Size(63, 13)
        Me.lblEndeTxt.EvrovanWährungAnzeigen = False
        Me.lblEndeTxt.TabIndex = 15
        Me.lblEndeTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBeginn
        '
        Me.lblBeginn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBeginn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeginn.Location = New System.Drawing.Point(100, 706)
        Me.lblBeginn.Name = "lblBeginn"
        Me.lblBeginn.Size = New System.Drawing.Size(63, 13)
        Me.lblBeginn.EvrovanWährungAnzeigen = False
        Me.lblBeginn.TabIndex = 14
        Me.lblBeginn.Text = "Beginn"
        Me.lblBeginn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBeginnTxt
        '
        Me.lblBeginnTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBeginnTxt.Location = New System.Drawing.Point(100, 725)
        Me.lblBeginnTxt.Name = "lblBeginnTxt"
        Me.lblBeginnTxt.Size = New System.Drawing.Size(63, 13)
        Me.lblBeginnTxt.EvrovanWährungAnzeigen = False
        Me.lblBeginnTxt.TabIndex = 13
        Me.lblBeginnTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTag
        '
        Me.lblTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTag.Location = New System.Drawing.Point(10, 725)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(84, 13)
        Me.lblTag.EvrovanWährungAnzeigen = False
        Me.lblTag.TabIndex = 12
        Me.lblTag.Text = "Montag"
        '
        'btnBuchen
        '
        Me.btnBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuchen.Image = CType(resources.GetObject("btnBuchen.Image"), System.Drawing.Image)
        Me.btnBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuchen.Location = New System.Drawing.Point(1132, 705)
        Me.btnBuchen.Name = "btnBuchen"
        Me.btnBuchen.Size = New System.Drawing.Size(105, 32)
        Me.btnBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnBuchen.EvrovanClickOnEnter = False
        Me.btnBuchen.EvrovanImageKey = "BuchenTasche"
        Me.btnBuchen.TabIndex = 11
        Me.btnBuchen.Text = "&Buchen"
        Me.btnBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuchen.UseVisualStyleBackColor = True
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSMZeiten
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.cmdDelete, Me.cmdAktuallisieren, Me.ToolStripSeparator1, Me.syBtnCloudImport, Me.lblKeineZugangsdaten, Me.CIProgressBar, Me.btnMobileAppUpload, Me.tslFilterAnz})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 672)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(1231, 30)
        Me.EvrovanBindingNavigator1.TabIndex = 10
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 27)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'cmdDelete
        '
        Me.cmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(23, 27)
        Me.cmdDelete.EvrovanImageKey = "Minus"
        Me.cmdDelete.Text = "Löschen"
        '
        'cmdAktuallisieren
        '
        Me.cmdAktuallisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAktuallisieren.Image = CType(resources.GetObject("cmdAktuallisieren.Image"), System.Drawing.Image)
        Me.cmdAktuallisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAktuallisieren.Name = "cmdAktuallisieren"
        Me.cmdAktuallisieren.Size = New System.Drawing.Size(23, 27)
        Me.cmdAktuallisieren.EvrovanImageKey = "Abgleich"
        Me.cmdAktuallisieren.Text = "Buchungen neu laden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'syBtnCloudImport
        '
        Me.syBtnCloudImport.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.syBtnCloudImport.Image = CType(resources.GetObject("syBtnCloudImport.Image"), System.Drawing.Image)
        Me.syBtnCloudImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.syBtnCloudImport.Name = "syBtnCloudImport"
        Me.syBtnCloudImport.Size = New System.Drawing.Size(98, 27)
        Me.syBtnCloudImport.EvrovanImageKey = "EvrovanCloudImport16"
        Me.syBtnCloudImport.Text = "Cloud &Import"
        '
        'lblKeineZugangsdaten
        '
        Me.lblKeineZugangsdaten.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblKeineZugangsdaten.Name = "lblKeineZugangsdaten"
        Me.lblKeineZugangsdaten.Size = New System.Drawing.Size(397, 27)
        Me.lblKeineZugangsdaten.Text = "Bitte geben Sie in den Einstellungen Ihre Zugangsdaten für Velbefen ein. ->"
        Me.lblKeineZugangsdaten.Visible = False
        '
        'CIProgressBar
        '
        Me.CIProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CIProgressBar.Enabled = False
        Me.CIProgressBar.MarqueeAnimationSpeed = 50
        Me.CIProgressBar.Maximum = 10
        Me.CIProgressBar.Name = "CIProgressBar"
        Me.CIProgressBar.Size = New System.Drawing.Size(100, 27)
        Me.CIProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.CIProgressBar.Visible = False
        '
        'btnMobileAppUpload
        '
        Me.btnMobileAppUpload.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnMobileAppUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMobileAppUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMobileAppUpload.Name = "btnMobileAppUpload"
        Me.btnMobileAppUpload.Size = New System.Drawing.Size(110, 27)
        Me.btnMobileAppUpload.EvrovanImageKey = Nothing
        Me.btnMobileAppUpload.Text = "Export Mobile App"
        Me.btnMobileAppUpload.Visible = False
        '
        'tslFilterAnz
        '
        Me.tslFilterAnz.Name = "tslFilterAnz"
        Me.tslFilterAnz.Size = New System.Drawing.Size(25, 27)
        Me.tslFilterAnz.Text = "      "
        '
        'DGVMZeiten
        '
        Me.DGVMZeiten.AllowUserToAddRows = False
        Me.DGVMZeiten.AllowUserToDeleteRows = False
        Me.DGVMZeiten.AllowUserToOrderColumns = True
        Me.DGVMZeiten.AllowUserToResizeRows = False
        Me.DGVMZeiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVMZeiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVMZeiten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Auswahl, Me.AW, Me.Art, Me.VorgangsNr, Me.VorgangsName, Me.MonteurNr, Me.MonteurName, Me.FahrzeugNr, Me.KundenNr, Me.Datum, Me.ZeitVon, Me.ZeitBis, Me.Pause, Me.Stunden, Me.Bemerkung, Me.Kostenstelle, Me.Lohnart, Me.Multi, Me.Lohnkosten, Me.TagesIstAZ, Me.AusloeseID, Me.ZeitErfSonderTypen, Me.MonatsabschlussGebucht})
        Me.DGVMZeiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVMZeiten.Location = New System.Drawing.Point(6, 12)
        Me.DGVMZeiten.Name = "DGVMZeiten"
        Me.DGVMZeiten.RowHeadersVisible = False
        Me.DGVMZeiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVMZeiten.ShowCellToolTips = False
        Me.DGVMZeiten.Size = New System.Drawing.Size(1231, 657)
        Me.DGVMZeiten.EvrovanDGVColsNotInvisible = New String() {"MonatsabschlussGebucht"}
        Me.DGVMZeiten.EvrovanDGVEditColumns = Nothing
        Me.DGVMZeiten.EvrovanDGVRegistryKey = "ZeitErfMZeitenMain"
        Me.DGVMZeiten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.DGVMZeiten.EvrovanDGVStyle = True
        Me.DGVMZeiten.TabIndex = 0
        '
        'Auswahl
        '
        Me.Auswahl.DataPropertyName = "Auswahl"
        Me.Auswahl.HeaderText = "Auswahl"
        Me.Auswahl.Name = "Auswahl"
        '
        'AW
        '
        Me.AW.DataPropertyName = "AW"
        Me.AW.HeaderText = "Arbeitswerte"
        Me.AW.Name = "AW"
        '
        'Art
        '
        Me.Art.DataPropertyName = "Art"
        Me.Art.HeaderText = "Art"
        Me.Art.Name = "Art"
        '
        'VorgangsNr
        '
        Me.VorgangsNr.DataPropertyName = "VorgangsNr"
        Me.VorgangsNr.HeaderText = "VorgangsNr"
        Me.VorgangsNr.Name = "VorgangsNr"
        '
        'VorgangsName
        '
        Me.VorgangsName.DataPropertyName = "VorgangsName"
        Me.VorgangsName.HeaderText = "Vorgangs-Name"
        Me.VorgangsName.Name = "VorgangsName"
        '
        'MonteurNr
        '
        Me.MonteurNr.DataPropertyName = "MonteurNr"
        Me.MonteurNr.HeaderText = "MonteurNr"
        Me.MonteurNr.Name = "MonteurNr"
        '
        'MonteurName
        '
        Me.MonteurName.DataPropertyName = "MonteurName"
        Me.MonteurName.HeaderText = "MonteurName"
        Me.MonteurName.Name = "MonteurName"
        '
        'FahrzeugNr
        '
        Me.FahrzeugNr.DataPropertyName = "FahrzeugNr"
        Me.FahrzeugNr.HeaderText = "FahrzeugNr"
        Me.FahrzeugNr.Name = "FahrzeugNr"
        '
        'KundenNr
        '
        Me.KundenNr.DataPropertyName = "KundenNr"
        Me.KundenNr.HeaderText = "KundenNr"
        Me.KundenNr.Name = "KundenNr"
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        '
        'ZeitVon
        '
        Me.ZeitVon.DataPropertyName = "ZeitVon"
        Me.ZeitVon.HeaderText = "ZeitVon"
        Me.ZeitVon.Name = "ZeitVon"
        '
        'ZeitBis
        '
        Me.ZeitBis.DataPropertyName = "ZeitBis"
        Me.ZeitBis.HeaderText = "ZeitBis"
        Me.ZeitBis.Name = "ZeitBis"
        '
        'Pause
        '
        Me.Pause.DataPropertyName = "Pause"
        Me.Pause.HeaderText = "Pause"
        Me.Pause.Name = "Pause"
        '
        'Stunden
        '
        Me.Stunden.DataPropertyName = "Stunden"
        Me.Stunden.HeaderText = "Stunden"
        Me.Stunden.Name = "Stunden"
        '
        'Bemerkung
        '
        Me.Bemerkung.DataPropertyName = "Bemerkung"
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.Name = "Bemerkung"
        '
        'Kostenstelle
        '
        Me.Kostenstelle.DataPropertyName = "Kostenstelle"
        Me.Kostenstelle.DropDownColumnsWidth = Nothing
        Me.Kostenstelle.HeaderText = "Kostenstelle"
        Me.Kostenstelle.Name = "Kostenstelle"
        Me.Kostenstelle.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Kostenstelle.EvrovanMouseWheelEnabled = True
        '
        'Lohnart
        '
        Me.Lohnart.DataPropertyName = "Lohnart"
        Me.Lohnart.DropDownColumnsWidth = Nothing
        Me.Lohnart.HeaderText = "Lohnart"
        Me.Lohnart.Name = "Lohnart"
        Me.Lohnart.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lohnart.EvrovanMouseWheelEnabled = True
        '
        'Multi
        '
        Me.Multi.DataPropertyName = "Multi"
        Me.Multi.HeaderText = "Multi"
        Me.Multi.Name = "Multi"
        '
        'Lohnkosten
        '
        Me.Lohnkosten.DataPropertyName = "Lohnkosten"
        Me.Lohnkosten.HeaderText = "Lohnkosten"
        Me.Lohnkosten.Name = "Lohnkosten"
        '
        'TagesIstAZ
        '
        Me.TagesIstAZ.DataPropertyName = "TagesIstAZ"
        Me.TagesIstAZ.HeaderText = "TagesIstAZ"
        Me.TagesIstAZ.Name = "TagesIstAZ"
        '
        'AusloeseID
        '
        Me.AusloeseID.DataPropertyName = "AusloeseID"
        Me.AusloeseID.HeaderText = "AuslöseID"
        Me.AusloeseID.Name = "AusloeseID"
        '
        'ZeitErfSonderTypen
        '
        Me.ZeitErfSonderTypen.DataPropertyName = "ZeitErfSonderTypen"
        Me.ZeitErfSonderTypen.HeaderText = "ZeitErfSonderTypen"
        Me.ZeitErfSonderTypen.Name = "ZeitErfSonderTypen"
        Me.ZeitErfSonderTypen.Visible = False
        '
        'MonatsabschlussGebucht
        '
        Me.MonatsabschlussGebucht.DataPropertyName = "MonatsabschlussGebucht"
        Me.MonatsabschlussGebucht.HeaderText = "MonatsabschlussGebucht"
        Me.MonatsabschlussGebucht.Name = "MonatsabschlussGebucht"
        Me.MonatsabschlussGebucht.Visible = False
        '
        'BWDetailsAnzeigen
        '
        Me.BWDetailsAnzeigen.WorkerSupportsCancellation = True
        '
        'MobileZeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1245, 743)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "MobileZeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfMobileZeiten
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picBoxWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSMZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVMZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
