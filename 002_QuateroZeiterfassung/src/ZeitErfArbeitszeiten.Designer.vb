Partial Class ZeitErfArbeitszeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Für die folgende Prozedur ist der Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfArbeitszeiten))
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.SubFormWochenModell = New Quatero.Controls.SubFormHolder()
        Me.cmdBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.cmdabbrechen = New Quatero.Controls.EvrovanButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.sgbAZModell = New Quatero.Controls.EvrovanGroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GridArbZeitModell = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSArbZModell = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdAddModell = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdAZLöschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.tssFlexModell = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnFlexModell = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.EvrovanSplitContainer3 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanSplitContainer4 = New Quatero.Controls.EvrovanSplitContainer()
        Me.sgbMitarbeiter = New Quatero.Controls.EvrovanGroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvMitarbeiter = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator3 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSMitarbeiter = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem2 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.sgbWochenintervalle = New Quatero.Controls.EvrovanGroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvIntervall = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator4 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSIntervalle = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddIntervall = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdWochenintLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnWIBearb = New Quatero.Controls.EvrovanButton()
        Me.SubFormWochenInt = New Quatero.Controls.SubFormHolder()
        Me.BtnWiAbbr = New Quatero.Controls.EvrovanButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.EvrovanSplitContainer5 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanSplitContainer6 = New Quatero.Controls.EvrovanSplitContainer()
        Me.sgbMitarbeiterTA = New Quatero.Controls.EvrovanGroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.sdgvMAInter = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator5 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.sgbTagesabweichung = New Quatero.Controls.EvrovanGroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvTagesInterv = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator6 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSTagesInterv = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdvTISaetze = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddNew = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdTagesabwLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.SubFormTagesInt = New Quatero.Controls.SubFormHolder()
        Me.BtnTIAbbr = New Quatero.Controls.EvrovanButton()
        Me.BtnTIBearb = New Quatero.Controls.EvrovanButton()
        Me.BSArbZKategorie = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.sgbAZModell.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GridArbZeitModell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSArbZModell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.EvrovanSplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer3.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer3.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer3.SuspendLayout()
        CType(Me.EvrovanSplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer4.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer4.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer4.SuspendLayout()
        Me.sgbMitarbeiter.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgvMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator3.SuspendLayout()
        CType(Me.BSMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sgbWochenintervalle.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dgvIntervall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator4.SuspendLayout()
        CType(Me.BSIntervalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.EvrovanSplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer5.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer5.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer5.SuspendLayout()
        CType(Me.EvrovanSplitContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer6.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer6.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer6.SuspendLayout()
        Me.sgbMitarbeiterTA.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.sdgvMAInter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator5.SuspendLayout()
        Me.sgbTagesabweichung.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.dgvTagesInterv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator6.SuspendLayout()
        CType(Me.BSTagesInterv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.BSArbZKategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SubFormWochenModell
        '
        Me.SubFormWochenModell.AutoScroll = True
        Me.SubFormWochenModell.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.SubFormWochenModell.AutoScrollMinSize = New System.Drawing.Size(932, 518)
        Me.TableLayoutPanel8.SetColumnSpan(Me.SubFormWochenModell, 3)
        Me.SubFormWochenModell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormWochenModell.Location = New System.Drawing.Point(3, 3)
        Me.SubFormWochenModell.Name = "SubFormWochenModell"
        Me.SubFormWochenModell.Size = New System.Drawing.Size(782, 585)
        Me.SubFormWochenModell.SubForm = Nothing
        Me.SubFormWochenModell.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormWochenModell.SubFormOhneClose = Nothing
        Me.SubFormWochenModell.TabIndex = 0
        '
        'cmdBearbeiten
        '
        Me.cmdBearbeiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdBearbeiten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBearbeiten.Location = New System.Drawing.Point(3, 594)
        Me.cmdBearbeiten.Name = "cmdBearbeiten"
        Me.cmdBearbeiten.Size = New System.Drawing.Size(105, 32)
        Me.cmdBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdBearbeiten.EvrovanClickOnEnter = False
        Me.cmdBearbeiten.EvrovanImageKey = Nothing
        Me.cmdBearbeiten.TabIndex = 144
        Me.cmdBearbeiten.Text = "Bearbeiten"
        Me.cmdBearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBearbeiten.UseVisualStyleBackColor = True
        '
        'cmdabbrechen
        '
        Me.cmdabbrechen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdabbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdabbrechen.Location = New System.Drawing.Point(114, 594)
        Me.cmdabbrechen.Name = "cmdabbrechen"
        Me.cmdabbrechen.Size = New System.Drawing.Size(105, 32)
        Me.cmdabbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdabbrechen.EvrovanClickOnEnter = False
        Me.cmdabbrechen.EvrovanImageKey = Nothing
        Me.cmdabbrechen.TabIndex = 145
        Me.cmdabbrechen.Text = "Abbrechen"
        Me.cmdabbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdabbrechen.UseVisualStyleBackColor = True
        Me.cmdabbrechen.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1086, 661)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.EvrovanSplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1078, 635)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Modell"
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.sgbAZModell)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel8)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1072, 629)
        Me.EvrovanSplitContainer1.SplitterDistance = 280
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "ZeitErfArbZSplittWidht"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'sgbAZModell
        '
        Me.sgbAZModell.BackColor = System.Drawing.Color.Transparent
        Me.sgbAZModell.Controls.Add(Me.TableLayoutPanel1)
        Me.sgbAZModell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgbAZModell.Location = New System.Drawing.Point(0, 0)
        Me.sgbAZModell.Margin = New System.Windows.Forms.Padding(2)
        Me.sgbAZModell.Name = "sgbAZModell"
        Me.sgbAZModell.Padding = New System.Windows.Forms.Padding(2)
        Me.sgbAZModell.Size = New System.Drawing.Size(280, 629)
        Me.sgbAZModell.EvrovanScalingEnabled = True
        Me.sgbAZModell.TabIndex = 2
        Me.sgbAZModell.TabStop = False
        Me.sgbAZModell.Text = "Arbeitszeitmodelle"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GridArbZeitModell, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanBindingNavigator1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 15)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(276, 612)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'GridArbZeitModell
        '
        Me.GridArbZeitModell.AllowUserToAddRows = False
        Me.GridArbZeitModell.AllowUserToDeleteRows = False
        Me.GridArbZeitModell.AllowUserToResizeRows = False
        Me.GridArbZeitModell.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridArbZeitModell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArbZeitModell.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridArbZeitModell.Location = New System.Drawing.Point(3, 3)
        Me.GridArbZeitModell.MultiSelect = False
        Me.GridArbZeitModell.Name = "GridArbZeitModell"
        Me.GridArbZeitModell.RowHeadersVisible = False
        Me.GridArbZeitModell.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridArbZeitModell.ShowCellToolTips = False
        Me.GridArbZeitModell.Size = New System.Drawing.Size(270, 581)
        Me.GridArbZeitModell.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "ModellID"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Bezeichnung"
        Me.GridArbZeitModell.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridArbZeitModell.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridArbZeitModell.EvrovanDGVEditColumns = Nothing
        Me.GridArbZeitModell.EvrovanDGVRegistryKey = "EvrovanForm_GridArbZeitModell"
        Me.GridArbZeitModell.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.GridArbZeitModell.EvrovanDGVStyle = True
        Me.GridArbZeitModell.TabIndex = 0
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSArbZModell
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.cmdAddModell, Me.cmdAZLöschen, Me.tssFlexModell, Me.tsbtnFlexModell})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(0, 587)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(276, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 1
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'cmdAddModell
        '
        Me.cmdAddModell.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddModell.Image = CType(resources.GetObject("cmdAddModell.Image"), System.Drawing.Image)
        Me.cmdAddModell.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddModell.Name = "cmdAddModell"
        Me.cmdAddModell.Size = New System.Drawing.Size(24, 22)
        Me.cmdAddModell.EvrovanImageKey = "Plus"
        Me.cmdAddModell.Text = "Arbeitszeitmodell hinzufügen"
        '
        'cmdAZLöschen
        '
        Me.cmdAZLöschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAZLöschen.Image = CType(resources.GetObject("cmdAZLöschen.Image"), System.Drawing.Image)
        Me.cmdAZLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAZLöschen.Name = "cmdAZLöschen"
        Me.cmdAZLöschen.Size = New System.Drawing.Size(24, 22)
        Me.cmdAZLöschen.EvrovanImageKey = "minus"
        Me.cmdAZLöschen.Text = "löschen"
        Me.cmdAZLöschen.ToolTipText = "Arbeitszeitmodell entfernen"
        '
        'tssFlexModell
        '
        Me.tssFlexModell.Name = "tssFlexModell"
        Me.tssFlexModell.Size = New System.Drawing.Size(6, 25)
        '
        'tsbtnFlexModell
        '
        Me.tsbtnFlexModell.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnFlexModell.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFlexModell.Name = "tsbtnFlexModell"
        Me.tsbtnFlexModell.Size = New System.Drawing.Size(113, 22)
        Me.tsbtnFlexModell.EvrovanImageKey = Nothing
        Me.tsbtnFlexModell.Text = "flexibles AZ-Modell"
        Me.tsbtnFlexModell.ToolTipText = "Einmalig ein flexibles Arbeitszeitmodell erstellen."
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.cmdabbrechen, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.SubFormWochenModell, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.cmdBearbeiten, 0, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(788, 629)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.EvrovanSplitContainer3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1078, 635)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Wochenintervalle"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer3
        '
        Me.EvrovanSplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer3.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanSplitContainer3.Name = "EvrovanSplitContainer3"
        '
        'EvrovanSplitContainer3.Panel1
        '
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.EvrovanSplitContainer4)
        '
        'EvrovanSplitContainer3.Panel2
        '
        Me.EvrovanSplitContainer3.Panel2.Controls.Add(Me.TableLayoutPanel6)
        Me.EvrovanSplitContainer3.Size = New System.Drawing.Size(1072, 629)
        Me.EvrovanSplitContainer3.SplitterDistance = 356
        Me.EvrovanSplitContainer3.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer3.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer3.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer3.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer3.TabIndex = 0
        '
        'EvrovanSplitContainer4
        '
        Me.EvrovanSplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer4.Name = "EvrovanSplitContainer4"
        '
        'EvrovanSplitContainer4.Panel1
        '
        Me.EvrovanSplitContainer4.Panel1.Controls.Add(Me.sgbMitarbeiter)
        '
        'EvrovanSplitContainer4.Panel2
        '
        Me.EvrovanSplitContainer4.Panel2.Controls.Add(Me.sgbWochenintervalle)
        Me.EvrovanSplitContainer4.Size = New System.Drawing.Size(356, 629)
        Me.EvrovanSplitContainer4.SplitterDistance = 153
        Me.EvrovanSplitContainer4.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer4.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer4.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer4.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer4.TabIndex = 0
        '
        'sgbMitarbeiter
        '
        Me.sgbMitarbeiter.Controls.Add(Me.TableLayoutPanel2)
        Me.sgbMitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgbMitarbeiter.Location = New System.Drawing.Point(0, 0)
        Me.sgbMitarbeiter.Margin = New System.Windows.Forms.Padding(2)
        Me.sgbMitarbeiter.Name = "sgbMitarbeiter"
        Me.sgbMitarbeiter.Padding = New System.Windows.Forms.Padding(2)
        Me.sgbMitarbeiter.Size = New System.Drawing.Size(153, 629)
        Me.sgbMitarbeiter.EvrovanScalingEnabled = True
        Me.sgbMitarbeiter.TabIndex = 2
        Me.sgbMitarbeiter.TabStop = False
        Me.sgbMitarbeiter.Text = "Mitarbeiter"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.dgvMitarbeiter, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EvrovanBindingNavigator3, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(2, 15)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(149, 612)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'dgvMitarbeiter
        '
        Me.dgvMitarbeiter.AllowUserToAddRows = False
        Me.dgvMitarbeiter.AllowUserToDeleteRows = False
        Me.dgvMitarbeiter.AllowUserToResizeRows = False
        Me.dgvMitarbeiter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMitarbeiter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvMitarbeiter.Location = New System.Drawing.Point(3, 3)
        Me.dgvMitarbeiter.Name = "dgvMitarbeiter"
        Me.dgvMitarbeiter.RowHeadersVisible = False
        Me.dgvMitarbeiter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMitarbeiter.ShowCellToolTips = False
        Me.dgvMitarbeiter.Size = New System.Drawing.Size(143, 576)
        Me.dgvMitarbeiter.EvrovanDGVColsNotInvisible = Nothing
        Me.dgvMitarbeiter.EvrovanDGVEditColumns = Nothing
        Me.dgvMitarbeiter.EvrovanDGVRegistryKey = ""
        Me.dgvMitarbeiter.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.dgvMitarbeiter.EvrovanDGVStyle = True
        Me.dgvMitarbeiter.TabIndex = 0
        '
        'EvrovanBindingNavigator3
        '
        Me.EvrovanBindingNavigator3.AddNewItem = Nothing
        Me.EvrovanBindingNavigator3.AutoSize = False
        Me.EvrovanBindingNavigator3.BindingSource = Me.BSMitarbeiter
        Me.EvrovanBindingNavigator3.CountItem = Me.BindingNavigatorCountItem2
        Me.EvrovanBindingNavigator3.CountItemFormat = " {0} Sätze"
        Me.EvrovanBindingNavigator3.DeleteItem = Nothing
        Me.EvrovanBindingNavigator3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBindingNavigator3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EvrovanBindingNavigator3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem2, Me.BindingNavigatorSeparator1})
        Me.EvrovanBindingNavigator3.Location = New System.Drawing.Point(0, 582)
        Me.EvrovanBindingNavigator3.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator3.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator3.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator3.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator3.Name = "EvrovanBindingNavigator3"
        Me.EvrovanBindingNavigator3.PositionItem = Nothing
        Me.EvrovanBindingNavigator3.Size = New System.Drawing.Size(149, 30)
        Me.EvrovanBindingNavigator3.TabIndex = 1
        Me.EvrovanBindingNavigator3.Text = "EvrovanBindingNavigator3"
        '
        'BindingNavigatorCountItem2
        '
        Me.BindingNavigatorCountItem2.Name = "BindingNavigatorCountItem2"
        Me.BindingNavigatorCountItem2.Size = New System.Drawing.Size(54, 27)
        Me.BindingNavigatorCountItem2.Text = " {0} Sätze"
        Me.BindingNavigatorCountItem2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'sgbWochenintervalle
        '
        Me.sgbWochenintervalle.Controls.Add(Me.TableLayoutPanel3)
        Me.sgbWochenintervalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgbWochenintervalle.Location = New System.Drawing.Point(0, 0)
        Me.sgbWochenintervalle.Margin = New System.Windows.Forms.Padding(2)
        Me.sgbWochenintervalle.Name = "sgbWochenintervalle"
        Me.sgbWochenintervalle.Padding = New System.Windows.Forms.Padding(2)
        Me.sgbWochenintervalle.Size = New System.Drawing.Size(199, 629)
        Me.sgbWochenintervalle.EvrovanScalingEnabled = True
        Me.sgbWochenintervalle.TabIndex = 3
        Me.sgbWochenintervalle.TabStop = False
        Me.sgbWochenintervalle.Text = "Wochenintervalle"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.dgvIntervall, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.EvrovanBindingNavigator4, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(2, 15)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(195, 612)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'dgvIntervall
        '
        Me.dgvIntervall.AllowUserToAddRows = False
        Me.dgvIntervall.AllowUserToDeleteRows = False
        Me.dgvIntervall.AllowUserToResizeRows = False
        Me.dgvIntervall.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvIntervall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIntervall.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvIntervall.Location = New System.Drawing.Point(3, 3)
        Me.dgvIntervall.Name = "dgvIntervall"
        Me.dgvIntervall.RowHeadersVisible = False
        Me.dgvIntervall.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIntervall.ShowCellToolTips = False
        Me.dgvIntervall.Size = New System.Drawing.Size(189, 575)
        Me.dgvIntervall.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "WochenModellIntervallID"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "WochenModellID"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "VonKW"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "BisKW"
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Jahr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "ObjID"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "ObjTyp"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.dgvIntervall.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.dgvIntervall.EvrovanDGVEditColumns = Nothing
        Me.dgvIntervall.EvrovanDGVRegistryKey = "EvrovanForm_dgvIntervall"
        Me.dgvIntervall.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.dgvIntervall.EvrovanDGVStyle = True
        Me.dgvIntervall.TabIndex = 1
        '
        'EvrovanBindingNavigator4
        '
        Me.EvrovanBindingNavigator4.AddNewItem = Nothing
        Me.EvrovanBindingNavigator4.AutoSize = False
        Me.EvrovanBindingNavigator4.BindingSource = Me.BSIntervalle
        Me.EvrovanBindingNavigator4.CountItem = Me.ToolStripLabel1
        Me.EvrovanBindingNavigator4.CountItemFormat = " {0} Sätze"
        Me.EvrovanBindingNavigator4.DeleteItem = Nothing
        Me.EvrovanBindingNavigator4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBindingNavigator4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EvrovanBindingNavigator4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.btnAddIntervall, Me.cmdWochenintLoeschen})
        Me.EvrovanBindingNavigator4.Location = New System.Drawing.Point(0, 581)
        Me.EvrovanBindingNavigator4.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator4.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator4.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator4.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator4.Name = "EvrovanBindingNavigator4"
        Me.EvrovanBindingNavigator4.PositionItem = Nothing
        Me.EvrovanBindingNavigator4.Size = New System.Drawing.Size(195, 31)
        Me.EvrovanBindingNavigator4.TabIndex = 2
        Me.EvrovanBindingNavigator4.Text = "EvrovanBindingNavigator4"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(54, 28)
        Me.ToolStripLabel1.Text = " {0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'btnAddIntervall
        '
        Me.btnAddIntervall.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddIntervall.Image = CType(resources.GetObject("btnAddIntervall.Image"), System.Drawing.Image)
        Me.btnAddIntervall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddIntervall.Name = "btnAddIntervall"
        Me.btnAddIntervall.Size = New System.Drawing.Size(24, 28)
        Me.btnAddIntervall.EvrovanImageKey = "Plus"
        Me.btnAddIntervall.Text = "EvrovanSmallToolStripButton1"
        Me.btnAddIntervall.ToolTipText = "Neues Wochenintervall anlegen"
        '
        'cmdWochenintLoeschen
        '
        Me.cmdWochenintLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdWochenintLoeschen.Image = CType(resources.GetObject("cmdWochenintLoeschen.Image"), System.Drawing.Image)
        Me.cmdWochenintLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdWochenintLoeschen.Name = "cmdWochenintLoeschen"
        Me.cmdWochenintLoeschen.Size = New System.Drawing.Size(24, 28)
        Me.cmdWochenintLoeschen.Text = "ToolStripButton1"
        Me.cmdWochenintLoeschen.ToolTipText = "Wochenintervall entfernen"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoScroll = True
        Me.TableLayoutPanel6.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.TableLayoutPanel6.AutoScrollMinSize = New System.Drawing.Size(745, 654)
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.BtnWIBearb, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.SubFormWochenInt, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.BtnWiAbbr, 1, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(712, 629)
        Me.TableLayoutPanel6.TabIndex = 149
        '
        'BtnWIBearb
        '
        Me.BtnWIBearb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWIBearb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnWIBearb.Location = New System.Drawing.Point(3, 620)
        Me.BtnWIBearb.Name = "BtnWIBearb"
        Me.BtnWIBearb.Size = New System.Drawing.Size(105, 32)
        Me.BtnWIBearb.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BtnWIBearb.EvrovanClickOnEnter = False
        Me.BtnWIBearb.EvrovanImageKey = Nothing
        Me.BtnWIBearb.TabIndex = 146
        Me.BtnWIBearb.Text = "Bearbeiten"
        Me.BtnWIBearb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnWIBearb.UseVisualStyleBackColor = True
        Me.BtnWIBearb.Visible = False
        '
        'SubFormWochenInt
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.SubFormWochenInt, 3)
        Me.SubFormWochenInt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormWochenInt.Location = New System.Drawing.Point(3, 3)
        Me.SubFormWochenInt.Name = "SubFormWochenInt"
        Me.SubFormWochenInt.Size = New System.Drawing.Size(740, 611)
        Me.SubFormWochenInt.SubForm = Nothing
        Me.SubFormWochenInt.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormWochenInt.SubFormOhneClose = Nothing
        Me.SubFormWochenInt.TabIndex = 148
        '
        'BtnWiAbbr
        '
        Me.BtnWiAbbr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWiAbbr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnWiAbbr.Location = New System.Drawing.Point(114, 620)
        Me.BtnWiAbbr.Name = "BtnWiAbbr"
        Me.BtnWiAbbr.Size = New System.Drawing.Size(105, 32)
        Me.BtnWiAbbr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BtnWiAbbr.EvrovanClickOnEnter = False
        Me.BtnWiAbbr.EvrovanImageKey = Nothing
        Me.BtnWiAbbr.TabIndex = 147
        Me.BtnWiAbbr.Text = "Abbrechen"
        Me.BtnWiAbbr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnWiAbbr.UseVisualStyleBackColor = True
        Me.BtnWiAbbr.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.EvrovanSplitContainer5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1078, 635)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tagesabweichung"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer5
        '
        Me.EvrovanSplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer5.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanSplitContainer5.Name = "EvrovanSplitContainer5"
        '
        'EvrovanSplitContainer5.Panel1
        '
        Me.EvrovanSplitContainer5.Panel1.Controls.Add(Me.EvrovanSplitContainer6)
        '
        'EvrovanSplitContainer5.Panel2
        '
        Me.EvrovanSplitContainer5.Panel2.Controls.Add(Me.TableLayoutPanel7)
        Me.EvrovanSplitContainer5.Size = New System.Drawing.Size(1072, 629)
        Me.EvrovanSplitContainer5.SplitterDistance = 490
        Me.EvrovanSplitContainer5.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer5.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer5.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer5.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer5.TabIndex = 0
        '
        'EvrovanSplitContainer6
        '
        Me.EvrovanSplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer6.Name = "EvrovanSplitContainer6"
        '
        'EvrovanSplitContainer6.Panel1
        '
        Me.EvrovanSplitContainer6.Panel1.Controls.Add(Me.sgbMitarbeiterTA)
        '
        'EvrovanSplitContainer6.Panel2
        '
        Me.EvrovanSplitContainer6.Panel2.Controls.Add(Me.sgbTagesabweichung)
        Me.EvrovanSplitContainer6.Size = New System.Drawing.Size(490, 629)
        Me.EvrovanSplitContainer6.SplitterDistance = 240
        Me.EvrovanSplitContainer6.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer6.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer6.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer6.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer6.TabIndex = 0
        '
        'sgbMitarbeiterTA
        '
        Me.sgbMitarbeiterTA.Controls.Add(Me.TableLayoutPanel4)
        Me.sgbMitarbeiterTA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgbMitarbeiterTA.Location = New System.Drawing.Point(0, 0)
        Me.sgbMitarbeiterTA.Margin = New System.Windows.Forms.Padding(2)
        Me.sgbMitarbeiterTA.Name = "sgbMitarbeiterTA"
        Me.sgbMitarbeiterTA.Padding = New System.Windows.Forms.Padding(2)
        Me.sgbMitarbeiterTA.Size = New System.Drawing.Size(240, 629)
        Me.sgbMitarbeiterTA.EvrovanScalingEnabled = True
        Me.sgbMitarbeiterTA.TabIndex = 4
        Me.sgbMitarbeiterTA.TabStop = False
        Me.sgbMitarbeiterTA.Text = "Mitarbeiter"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.sdgvMAInter, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EvrovanBindingNavigator5, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(2, 15)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(236, 612)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'sdgvMAInter
        '
        Me.sdgvMAInter.AllowUserToAddRows = False
        Me.sdgvMAInter.AllowUserToDeleteRows = False
        Me.sdgvMAInter.AllowUserToResizeRows = False
        Me.sdgvMAInter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.sdgvMAInter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sdgvMAInter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.sdgvMAInter.Location = New System.Drawing.Point(3, 3)
        Me.sdgvMAInter.Name = "sdgvMAInter"
        Me.sdgvMAInter.RowHeadersVisible = False
        Me.sdgvMAInter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.sdgvMAInter.ShowCellToolTips = False
        Me.sdgvMAInter.Size = New System.Drawing.Size(230, 581)
        Me.sdgvMAInter.EvrovanDGVColsNotInvisible = Nothing
        Me.sdgvMAInter.EvrovanDGVEditColumns = Nothing
        Me.sdgvMAInter.EvrovanDGVRegistryKey = ""
        Me.sdgvMAInter.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.sdgvMAInter.EvrovanDGVStyle = True
        Me.sdgvMAInter.TabIndex = 3
        '
        'EvrovanBindingNavigator5
        '
        Me.EvrovanBindingNavigator5.AddNewItem = Nothing
        Me.EvrovanBindingNavigator5.AutoSize = False
        Me.EvrovanBindingNavigator5.BindingSource = Me.BSMitarbeiter
        Me.EvrovanBindingNavigator5.CountItem = Me.ToolStripLabel2
        Me.EvrovanBindingNavigator5.CountItemFormat = " {0} Sätze"
        Me.EvrovanBindingNavigator5.DeleteItem = Nothing
        Me.EvrovanBindingNavigator5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBindingNavigator5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator5.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EvrovanBindingNavigator5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.EvrovanBindingNavigator5.Location = New System.Drawing.Point(0, 587)
        Me.EvrovanBindingNavigator5.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator5.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator5.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator5.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator5.Name = "EvrovanBindingNavigator5"
        Me.EvrovanBindingNavigator5.PositionItem = Nothing
        Me.EvrovanBindingNavigator5.Size = New System.Drawing.Size(236, 25)
        Me.EvrovanBindingNavigator5.TabIndex = 2
        Me.EvrovanBindingNavigator5.Text = "EvrovanBindingNavigator5"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel2.Text = " {0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'sgbTagesabweichung
        '
        Me.sgbTagesabweichung.Controls.Add(Me.TableLayoutPanel5)
        Me.sgbTagesabweichung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgbTagesabweichung.Location = New System.Drawing.Point(0, 0)
        Me.sgbTagesabweichung.Margin = New System.Windows.Forms.Padding(2)
        Me.sgbTagesabweichung.Name = "sgbTagesabweichung"
        Me.sgbTagesabweichung.Padding = New System.Windows.Forms.Padding(2)
        Me.sgbTagesabweichung.Size = New System.Drawing.Size(246, 629)
        Me.sgbTagesabweichung.EvrovanScalingEnabled = True
        Me.sgbTagesabweichung.TabIndex = 5
        Me.sgbTagesabweichung.TabStop = False
        Me.sgbTagesabweichung.Text = "Tagesabweichungen"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.dgvTagesInterv, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.EvrovanBindingNavigator6, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(2, 15)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(242, 612)
        Me.TableLayoutPanel5.TabIndex = 5
        '
        'dgvTagesInterv
        '
        Me.dgvTagesInterv.AllowUserToAddRows = False
        Me.dgvTagesInterv.AllowUserToDeleteRows = False
        Me.dgvTagesInterv.AllowUserToResizeRows = False
        Me.dgvTagesInterv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTagesInterv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTagesInterv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvTagesInterv.Location = New System.Drawing.Point(3, 3)
        Me.dgvTagesInterv.Name = "dgvTagesInterv"
        Me.dgvTagesInterv.RowHeadersVisible = False
        Me.dgvTagesInterv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTagesInterv.ShowCellToolTips = False
        Me.dgvTagesInterv.Size = New System.Drawing.Size(236, 581)
        Me.dgvTagesInterv.EvrovanDGVColsNotInvisible = Nothing
        Me.dgvTagesInterv.EvrovanDGVEditColumns = Nothing
        Me.dgvTagesInterv.EvrovanDGVRegistryKey = "EvrovanForm_dgvIntervall"
        Me.dgvTagesInterv.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.dgvTagesInterv.EvrovanDGVStyle = True
        Me.dgvTagesInterv.TabIndex = 3
        '
        'EvrovanBindingNavigator6
        '
        Me.EvrovanBindingNavigator6.AddNewItem = Nothing
        Me.EvrovanBindingNavigator6.AutoSize = False
        Me.EvrovanBindingNavigator6.BindingSource = Me.BSTagesInterv
        Me.EvrovanBindingNavigator6.CountItem = Me.grdvTISaetze
        Me.EvrovanBindingNavigator6.CountItemFormat = " {0} Sätze"
        Me.EvrovanBindingNavigator6.DeleteItem = Nothing
        Me.EvrovanBindingNavigator6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanBindingNavigator6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator6.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.EvrovanBindingNavigator6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.grdvTISaetze, Me.ToolStripSeparator3, Me.AddNew, Me.cmdTagesabwLoeschen})
        Me.EvrovanBindingNavigator6.Location = New System.Drawing.Point(0, 587)
        Me.EvrovanBindingNavigator6.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator6.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator6.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator6.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator6.Name = "EvrovanBindingNavigator6"
        Me.EvrovanBindingNavigator6.PositionItem = Nothing
        Me.EvrovanBindingNavigator6.Size = New System.Drawing.Size(242, 25)
        Me.EvrovanBindingNavigator6.TabIndex = 4
        Me.EvrovanBindingNavigator6.Text = "EvrovanBindingNavigator6"
        '
        'grdvTISaetze
        '
        Me.grdvTISaetze.Name = "grdvTISaetze"
        Me.grdvTISaetze.Size = New System.Drawing.Size(54, 22)
        Me.grdvTISaetze.Text = " {0} Sätze"
        Me.grdvTISaetze.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'AddNew
        '
        Me.AddNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddNew.Image = CType(resources.GetObject("AddNew.Image"), System.Drawing.Image)
        Me.AddNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddNew.Name = "AddNew"
        Me.AddNew.Size = New System.Drawing.Size(24, 22)
        Me.AddNew.EvrovanImageKey = "Plus"
        Me.AddNew.Text = "Add new"
        Me.AddNew.ToolTipText = "Tagesabweichung hinzufügen"
        '
        'cmdTagesabwLoeschen
        '
        Me.cmdTagesabwLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdTagesabwLoeschen.Image = CType(resources.GetObject("cmdTagesabwLoeschen.Image"), System.Drawing.Image)
        Me.cmdTagesabwLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTagesabwLoeschen.Name = "cmdTagesabwLoeschen"
        Me.cmdTagesabwLoeschen.Size = New System.Drawing.Size(24, 22)
        Me.cmdTagesabwLoeschen.Text = "ToolStripButton2"
        Me.cmdTagesabwLoeschen.ToolTipText = "Tagesabweichung entfernen"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoScroll = True
        Me.TableLayoutPanel7.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.TableLayoutPanel7.AutoScrollMinSize = New System.Drawing.Size(844, 560)
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.SubFormTagesInt, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.BtnTIAbbr, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.BtnTIBearb, 0, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(578, 629)
        Me.TableLayoutPanel7.TabIndex = 152
        '
        'SubFormTagesInt
        '
        Me.TableLayoutPanel7.SetColumnSpan(Me.SubFormTagesInt, 3)
        Me.SubFormTagesInt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormTagesInt.Location = New System.Drawing.Point(3, 3)
        Me.SubFormTagesInt.Name = "SubFormTagesInt"
        Me.SubFormTagesInt.Size = New System.Drawing.Size(839, 585)
        Me.SubFormTagesInt.SubForm = Nothing
        Me.SubFormTagesInt.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormTagesInt.SubFormOhneClose = Nothing
        Me.SubFormTagesInt.TabIndex = 149
        '
        'BtnTIAbbr
        '
        Me.BtnTIAbbr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnTIAbbr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTIAbbr.Location = New System.Drawing.Point(114, 594)
        Me.BtnTIAbbr.Name = "BtnTIAbbr"
        Me.BtnTIAbbr.Size = New System.Drawing.Size(105, 32)
        Me.BtnTIAbbr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BtnTIAbbr.EvrovanClickOnEnter = False
        Me.BtnTIAbbr.EvrovanImageKey = Nothing
        Me.BtnTIAbbr.TabIndex = 151
        Me.BtnTIAbbr.Text = "Abbrechen"
        Me.BtnTIAbbr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnTIAbbr.UseVisualStyleBackColor = True
        Me.BtnTIAbbr.Visible = False
        '
        'BtnTIBearb
        '
        Me.BtnTIBearb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnTIBearb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTIBearb.Location = New System.Drawing.Point(3, 594)
        Me.BtnTIBearb.Name = "BtnTIBearb"
        Me.BtnTIBearb.Size = New System.Drawing.Size(105, 32)
        Me.BtnTIBearb.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BtnTIBearb.EvrovanClickOnEnter = False
        Me.BtnTIBearb.EvrovanImageKey = Nothing
        Me.BtnTIBearb.TabIndex = 150
        Me.BtnTIBearb.Text = "Bearbeiten"
        Me.BtnTIBearb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnTIBearb.UseVisualStyleBackColor = True
        Me.BtnTIBearb.Visible = False
        '
        'ZeitErfArbeitszeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1086, 661)
        Me.Controls.Add(Me.TabControl1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ZeitErfArbeitszeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -46
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.sgbAZModell.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GridArbZeitModell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSArbZModell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.EvrovanSplitContainer3.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer3.ResumeLayout(False)
        Me.EvrovanSplitContainer4.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer4.ResumeLayout(False)
        Me.sgbMitarbeiter.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgvMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator3.ResumeLayout(False)
        Me.EvrovanBindingNavigator3.PerformLayout()
        CType(Me.BSMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sgbWochenintervalle.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.dgvIntervall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator4.ResumeLayout(False)
        Me.EvrovanBindingNavigator4.PerformLayout()
        CType(Me.BSIntervalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.EvrovanSplitContainer5.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer5.ResumeLayout(False)
        Me.EvrovanSplitContainer6.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer6.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer6.ResumeLayout(False)
        Me.sgbMitarbeiterTA.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.sdgvMAInter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator5.ResumeLayout(False)
        Me.EvrovanBindingNavigator5.PerformLayout()
        Me.sgbTagesabweichung.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.dgvTagesInterv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator6.ResumeLayout(False)
        Me.EvrovanBindingNavigator6.PerformLayout()
        CType(Me.BSTagesInterv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel7.ResumeLayout(False)
        CType(Me.BSArbZKategorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
