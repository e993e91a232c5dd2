Partial Class Artikel_RabWarPreisZusch
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_RabWarPreisZusch))
        Me.DatenMinus = New Quatero.Controls.EvrovanButton()
        Me.DatenPlus = New Quatero.Controls.EvrovanButton()
        Me.tabDaten = New System.Windows.Forms.TabControl()
        Me.tabWarengruppen = New System.Windows.Forms.TabPage()
        Me.bNavWarengruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdWarengruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.tabRabattgruppen = New System.Windows.Forms.TabPage()
        Me.btnRabGruppeFilter = New Quatero.Controls.EvrovanButton()
        Me.lblSuchen = New Quatero.Controls.evrovanLabel()
        Me.tbxRabGrpSuchen = New Quatero.Controls.EvrovanTextBox()
        Me.bNavRabattGruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdRabattGruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.Art = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ZuschlagGruppe = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.ZuschlagGruppeKleinteile = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.HKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rab_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rab_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prozent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zuschlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZuschlagKleinteile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabZuschlagsgruppen = New System.Windows.Forms.TabPage()
        Me.bNavZuschlagsGruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdZuschlagsgruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.Zu_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zu_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zu_AuftragZuschlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zu_Lohn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zu_Regie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabPreisgruppen = New System.Windows.Forms.TabPage()
        Me.bNavPreisgruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreisgruppeKalk = New Quatero.Controls.EvrovanButton()
        Me.grdPreisgruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.KalkulationsArt = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Rundung = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KalkulationsSpanne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tolleranz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabMengeneinheiten = New System.Windows.Forms.TabPage()
        Me.bNavMengeneinheiten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdMengeneinheiten = New Quatero.Controls.EvrovanDataGridView()
        Me.tabSynonyme = New System.Windows.Forms.TabPage()
        Me.bNavSynonyme = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdSynonyme = New Quatero.Controls.EvrovanDataGridView()
        Me.tabRundungstabelle = New System.Windows.Forms.TabPage()
        Me.bNavRundung = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdRundungstabelle = New Quatero.Controls.EvrovanDataGridView()
        Me.BSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExcel = New Quatero.Controls.EvrovanButton()
        Me.btnArtikelBereinigen = New Quatero.Controls.EvrovanButton()
        Me.splitArtikel_RabWarPreis = New Quatero.Controls.EvrovanSplitContainer()
        Me.ctlHändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl()
        Me.btnMarkieren = New Quatero.Controls.EvrovanButton()
        Me.tabDaten.SuspendLayout()
        Me.tabWarengruppen.SuspendLayout()
        CType(Me.bNavWarengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWarengruppen.SuspendLayout()
        CType(Me.grdWarengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRabattgruppen.SuspendLayout()
        CType(Me.bNavRabattGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavRabattGruppen.SuspendLayout()
        CType(Me.grdRabattGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabZuschlagsgruppen.SuspendLayout()
        CType(Me.bNavZuschlagsGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavZuschlagsGruppen.SuspendLayout()
        CType(Me.grdZuschlagsgruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreisgruppen.SuspendLayout()
        CType(Me.bNavPreisgruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPreisgruppen.SuspendLayout()
        CType(Me.grdPreisgruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMengeneinheiten.SuspendLayout()
        CType(Me.bNavMengeneinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavMengeneinheiten.SuspendLayout()
        CType(Me.grdMengeneinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSynonyme.SuspendLayout()
        CType(Me.bNavSynonyme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavSynonyme.SuspendLayout()
        CType(Me.grdSynonyme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRundungstabelle.SuspendLayout()
        CType(Me.bNavRundung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavRundung.SuspendLayout()
        CType(Me.grdRundungstabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitArtikel_RabWarPreis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitArtikel_RabWarPreis.Panel1.SuspendLayout()
        Me.splitArtikel_RabWarPreis.Panel2.SuspendLayout()
        Me.splitArtikel_RabWarPreis.SuspendLayout()
        Me.SuspendLayout()
        '
        'DatenMinus
        '
        Me.DatenMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatenMinus.Image = CType(resources.GetObject("DatenMinus.Image"), System.Drawing.Image)
        Me.DatenMinus.Location = New System.Drawing.Point(36, 530)
        Me.DatenMinus.Name = "DatenMinus"
        Me.DatenMinus.Size = New System.Drawing.Size(26, 24)
        Me.DatenMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.DatenMinus.EvrovanClickOnEnter = False
        Me.DatenMinus.EvrovanImageKey = "Minus"
        Me.DatenMinus.TabIndex = 12
        Me.DatenMinus.UseVisualStyleBackColor = True
        '
        'DatenPlus
        '
        Me.DatenPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatenPlus.Image = CType(resources.GetObject("DatenPlus.Image"), System.Drawing.Image)
        Me.DatenPlus.Location = New System.Drawing.Point(4, 530)
        Me.DatenPlus.Name = "DatenPlus"
        Me.DatenPlus.Size = New System.Drawing.Size(26, 24)
        Me.DatenPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.DatenPlus.EvrovanClickOnEnter = False
        Me.DatenPlus.EvrovanImageKey = "Plus"
        Me.DatenPlus.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.DatenPlus, "Anlegen")
        Me.DatenPlus.UseVisualStyleBackColor = True
        '
        'tabDaten
        '
        Me.tabDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDaten.Controls.Add(Me.tabWarengruppen)
        Me.tabDaten.Controls.Add(Me.tabRabattgruppen)
        Me.tabDaten.Controls.Add(Me.tabZuschlagsgruppen)
        Me.tabDaten.Controls.Add(Me.tabPreisgruppen)
        Me.tabDaten.Controls.Add(Me.tabMengeneinheiten)
        Me.tabDaten.Controls.Add(Me.tabSynonyme)
        Me.tabDaten.Controls.Add(Me.tabRundungstabelle)
        Me.tabDaten.Location = New System.Drawing.Point(3, 3)
        Me.tabDaten.Name = "tabDaten"
        Me.tabDaten.SelectedIndex = 0
        Me.tabDaten.Size = New System.Drawing.Size(644, 521)
        Me.tabDaten.TabIndex = 14
        '
        'tabWarengruppen
        '
        Me.tabWarengruppen.Controls.Add(Me.bNavWarengruppen)
        Me.tabWarengruppen.Controls.Add(Me.grdWarengruppen)
        Me.tabWarengruppen.Location = New System.Drawing.Point(4, 22)
        Me.tabWarengruppen.Name = "tabWarengruppen"
        Me.tabWarengruppen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWarengruppen.Size = New System.Drawing.Size(636, 495)
        Me.tabWarengruppen.TabIndex = 0
        Me.tabWarengruppen.Text = "Warengruppen"
        Me.tabWarengruppen.UseVisualStyleBackColor = True
        '
        'bNavWarengruppen
        '
        Me.bNavWarengruppen.AddNewItem = Nothing
        Me.bNavWarengruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWarengruppen.AutoSize = False
        Me.bNavWarengruppen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavWarengruppen.CountItemFormat = "{0} Sätze"
        Me.bNavWarengruppen.DeleteItem = Nothing
        Me.bNavWarengruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWarengruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWarengruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavWarengruppen.Location = New System.Drawing.Point(5, 472)
        Me.bNavWarengruppen.MoveFirstItem = Nothing
        Me.bNavWarengruppen.MoveLastItem = Nothing
        Me.bNavWarengruppen.MoveNextItem = Nothing
        Me.bNavWarengruppen.MovePreviousItem = Nothing
        Me.bNavWarengruppen.Name = "bNavWarengruppen"
        Me.bNavWarengruppen.PositionItem = Nothing
        Me.bNavWarengruppen.Size = New System.Drawing.Size(619, 20)
        Me.bNavWarengruppen.TabIndex = 23
        Me.bNavWarengruppen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 17)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'grdWarengruppen
        '
        Me.grdWarengruppen.AllowUserToDeleteRows = False
        Me.grdWarengruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWarengruppen.Location = New System.Drawing.Point(5, 6)
        Me.grdWarengruppen.MultiSelect = False
        Me.grdWarengruppen.Name = "grdWarengruppen"
        Me.grdWarengruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWarengruppen.Size = New System.Drawing.Size(628, 457)
        Me.grdWarengruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdWarengruppen.EvrovanDGVEditColumns = Nothing
        Me.grdWarengruppen.EvrovanDGVRegistryKey = "VorgabenForm_Warengruppen"
        Me.grdWarengruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdWarengruppen.TabIndex = 13
        '
        'tabRabattgruppen
        '
        Me.tabRabattgruppen.Controls.Add(Me.btnRabGruppeFilter)
        Me.tabRabattgruppen.Controls.Add(Me.lblSuchen)
        Me.tabRabattgruppen.Controls.Add(Me.tbxRabGrpSuchen)
        Me.tabRabattgruppen.Controls.Add(Me.bNavRabattGruppen)
        Me.tabRabattgruppen.Controls.Add(Me.grdRabattGruppen)
        Me.tabRabattgruppen.Location = New System.Drawing.Point(4, 22)
        Me.tabRabattgruppen.Name = "tabRabattgruppen"
        Me.tabRabattgruppen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRabattgruppen.Size = New System.Drawing.Size(636, 495)
        Me.tabRabattgruppen.TabIndex = 1
        Me.tabRabattgruppen.Text = "Rabattgruppen"
        Me.tabRabattgruppen.UseVisualStyleBackColor = True
        '
        'btnRabGruppeFilter
        '
        Me.btnRabGruppeFilter.Image = CType(resources.GetObject("btnRabGruppeFilter.Image"), System.Drawing.Image)
        Me.btnRabGruppeFilter.Location = New System.Drawing.Point(162, 13)
        Me.btnRabGruppeFilter.Name = "btnRabGruppeFilter"
        Me.btnRabGruppeFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnRabGruppeFilter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnRabGruppeFilter.EvrovanClickOnEnter = False
        Me.btnRabGruppeFilter.EvrovanImageKey = "Filter"
        Me.btnRabGruppeFilter.TabIndex = 27
        Me.btnRabGruppeFilter.UseVisualStyleBackColor = True
        '
        'lblSuchen
        '
        Me.lblSuchen.Location = New System.Drawing.Point(6, 17)
        Me.lblSuchen.Name = "lblSuchen"
        Me.lblSuchen.Size = New System.Drawing.Size(67, 23)
        Me.lblSuchen.EvrovanWährungAnzeigen = False
        Me.lblSuchen.TabIndex = 26
        Me.lblSuchen.Text = "Suchen"
        Me.lblSuchen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxRabGrpSuchen
        '
        Me.tbxRabGrpSuchen.Location = New System.Drawing.Point(79, 17)
        Me.tbxRabGrpSuchen.Name = "tbxRabGrpSuchen"
        Me.tbxRabGrpSuchen.Size = New System.Drawing.Size(77, 20)
        Me.tbxRabGrpSuchen.EvrovanDataBoundProzentBox = False
        Me.tbxRabGrpSuchen.EvrovanFormatEnabled = False
        Me.tbxRabGrpSuchen.EvrovanFormatString = "#,##0.00"
        Me.tbxRabGrpSuchen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRabGrpSuchen.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRabGrpSuchen.EvrovanOnFocusTextSelected = False
        Me.tbxRabGrpSuchen.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRabGrpSuchen.EvrovanProzentText = "0,00000"
        Me.tbxRabGrpSuchen.EvrovanSetDefaultValue = True
        Me.tbxRabGrpSuchen.EvrovanWinContextMenuEnabled = True
        Me.tbxRabGrpSuchen.TabIndex = 25
        '
        'bNavRabattGruppen
        '
        Me.bNavRabattGruppen.AddNewItem = Nothing
        Me.bNavRabattGruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavRabattGruppen.AutoSize = False
        Me.bNavRabattGruppen.CountItem = Me.ToolStripLabel1
        Me.bNavRabattGruppen.CountItemFormat = "{0} Sätze"
        Me.bNavRabattGruppen.DeleteItem = Nothing
        Me.bNavRabattGruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavRabattGruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavRabattGruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavRabattGruppen.Location = New System.Drawing.Point(4, 468)
        Me.bNavRabattGruppen.MoveFirstItem = Nothing
        Me.bNavRabattGruppen.MoveLastItem = Nothing
        Me.bNavRabattGruppen.MoveNextItem = Nothing
        Me.bNavRabattGruppen.MovePreviousItem = Nothing
        Me.bNavRabattGruppen.Name = "bNavRabattGruppen"
        Me.bNavRabattGruppen.PositionItem = Nothing
        Me.bNavRabattGruppen.Size = New System.Drawing.Size(615, 20)
        Me.bNavRabattGruppen.TabIndex = 24
        Me.bNavRabattGruppen.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 20)
        '
        'grdRabattGruppen
        '
        Me.grdRabattGruppen.AllowUserToDeleteRows = False
        Me.grdRabattGruppen.AllowUserToResizeRows = False
        Me.grdRabattGruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRabattGruppen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRabattGruppen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Art, Me.ZuschlagGruppe, Me.ZuschlagGruppeKleinteile, Me.HKZ, Me.Rab_Nummer, Me.Rab_Bezeichnung, Me.Rabatt, Me.Prozent, Me.Zuschlag, Me.ZuschlagKleinteile})
        Me.grdRabattGruppen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRabattGruppen.Location = New System.Drawing.Point(4, 43)
        Me.grdRabattGruppen.MultiSelect = False
        Me.grdRabattGruppen.Name = "grdRabattGruppen"
        Me.grdRabattGruppen.RowHeadersVisible = False
        Me.grdRabattGruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRabattGruppen.ShowCellToolTips = False
        Me.grdRabattGruppen.Size = New System.Drawing.Size(629, 420)
        Me.grdRabattGruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdRabattGruppen.EvrovanDGVEditColumns = Nothing
        Me.grdRabattGruppen.EvrovanDGVEnableFilter = True
        Me.grdRabattGruppen.EvrovanDGVRegistryKey = "VorgabenForm_Rabattgruppen"
        Me.grdRabattGruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdRabattGruppen.EvrovanDGVStyle = True
        Me.grdRabattGruppen.TabIndex = 14
        '
        'Art
        '
        Me.Art.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Art.DataPropertyName = "Art"
        Me.Art.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Art.HeaderText = "Art"
        Me.Art.Name = "Art"
        Me.Art.Width = 50
        '
        'ZuschlagGruppe
        '
        Me.ZuschlagGruppe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ZuschlagGruppe.DataPropertyName = "ZuschlagGruppe"
        Me.ZuschlagGruppe.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ZuschlagGruppe.DropDownColumnsWidth = Nothing
        Me.ZuschlagGruppe.HeaderText = "Auftrag ZuGrp."
        Me.ZuschlagGruppe.Name = "ZuschlagGruppe"
        Me.ZuschlagGruppe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZuschlagGruppe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ZuschlagGruppe.EvrovanMouseWheelEnabled = True
        Me.ZuschlagGruppe.Width = 50
        '
        'ZuschlagGruppeKleinteile
        '
        Me.ZuschlagGruppeKleinteile.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ZuschlagGruppeKleinteile.DataPropertyName = "ZuschlagGruppeKleinteile"
        Me.ZuschlagGruppeKleinteile.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ZuschlagGruppeKleinteile.DropDownColumnsWidth = Nothing
        Me.ZuschlagGruppeKleinteile.HeaderText = "Regie ZuGrp."
        Me.ZuschlagGruppeKleinteile.Name = "ZuschlagGruppeKleinteile"
        Me.ZuschlagGruppeKleinteile.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZuschlagGruppeKleinteile.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ZuschlagGruppeKleinteile.EvrovanMouseWheelEnabled = True
        Me.ZuschlagGruppeKleinteile.Width = 50
        '
        'HKZ
        '
        Me.HKZ.DataPropertyName = "HKZ"
        Me.HKZ.HeaderText = "HKZ"
        Me.HKZ.Name = "HKZ"
        Me.HKZ.Visible = False
        Me.HKZ.Width = 54
        '
        'Rab_Nummer
        '
        Me.Rab_Nummer.DataPropertyName = "Nummer"
        Me.Rab_Nummer.HeaderText = "Nummer"
        Me.Rab_Nummer.Name = "Rab_Nummer"
        Me.Rab_Nummer.Width = 50
        '
        'Rab_Bezeichnung
        '
        Me.Rab_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Rab_Bezeichnung.HeaderText = "Bezeichnung"
        Me.Rab_Bezeichnung.Name = "Rab_Bezeichnung"
        '
        'Rabatt
        '
        Me.Rabatt.DataPropertyName = "Rabatt"
        Me.Rabatt.HeaderText = "Rabatt/Multi"
        Me.Rabatt.Name = "Rabatt"
        Me.Rabatt.Width = 50
        '
        'Prozent
        '
        Me.Prozent.DataPropertyName = "Prozent"
        Me.Prozent.HeaderText = "Prozent"
        Me.Prozent.Name = "Prozent"
        Me.Prozent.Width = 50
        '
        'Zuschlag
        '
        Me.Zuschlag.DataPropertyName = "Zuschlag"
        Me.Zuschlag.HeaderText = "Auftrag Zuschlag"
        Me.Zuschlag.Name = "Zuschlag"
        Me.Zuschlag.Width = 50
        '
        'ZuschlagKleinteile
        '
        Me.ZuschlagKleinteile.DataPropertyName = "ZuschlagKleinteile"
        Me.ZuschlagKleinteile.HeaderText = "Regie Zuschlag"
        Me.ZuschlagKleinteile.Name = "ZuschlagKleinteile"
        Me.ZuschlagKleinteile.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZuschlagKleinteile.Width = 50
        '
        'tabZuschlagsgruppen
        '
        Me.tabZuschlagsgruppen.Controls.Add(Me.bNavZuschlagsGruppen)
        Me.tabZuschlagsgruppen.Controls.Add(Me.grdZuschlagsgruppen)
        Me.tabZuschlagsgruppen.Location = New System.Drawing.Point(4, 22)
        Me.tabZuschlagsgruppen.Name = "tabZuschlagsgruppen"
        Me.tabZuschlagsgruppen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabZuschlagsgruppen.Size = New System.Drawing.Size(636, 495)
        Me.tabZuschlagsgruppen.TabIndex = 2
        Me.tabZuschlagsgruppen.Text = "Zuschlagsgruppen"
        Me.tabZuschlagsgruppen.UseVisualStyleBackColor = True
        '
        'bNavZuschlagsGruppen
        '
        Me.bNavZuschlagsGruppen.AddNewItem = Nothing
        Me.bNavZuschlagsGruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavZuschlagsGruppen.AutoSize = False
        Me.bNavZuschlagsGruppen.CountItem = Me.ToolStripLabel2
        Me.bNavZuschlagsGruppen.CountItemFormat = "{0} Sätze"
        Me.bNavZuschlagsGruppen.DeleteItem = Nothing
        Me.bNavZuschlagsGruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavZuschlagsGruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavZuschlagsGruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavZuschlagsGruppen.Location = New System.Drawing.Point(3, 472)
        Me.bNavZuschlagsGruppen.MoveFirstItem = Nothing
        Me.bNavZuschlagsGruppen.MoveLastItem = Nothing
        Me.bNavZuschlagsGruppen.MoveNextItem = Nothing
        Me.bNavZuschlagsGruppen.MovePreviousItem = Nothing
        Me.bNavZuschlagsGruppen.Name = "bNavZuschlagsGruppen"
        Me.bNavZuschlagsGruppen.PositionItem = Nothing
        Me.bNavZuschlagsGruppen.Size = New System.Drawing.Size(627, 20)
        Me.bNavZuschlagsGruppen.TabIndex = 24
        Me.bNavZuschlagsGruppen.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'grdZuschlagsgruppen
        '
        Me.grdZuschlagsgruppen.AllowUserToDeleteRows = False
        Me.grdZuschlagsgruppen.AllowUserToResizeRows = False
        Me.grdZuschlagsgruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdZuschlagsgruppen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Zu_Nummer, Me.Zu_Bezeichnung, Me.Zu_AuftragZuschlag, Me.Zu_Lohn, Me.Zu_Regie})
        Me.grdZuschlagsgruppen.Location = New System.Drawing.Point(6, 6)
        Me.grdZuschlagsgruppen.MultiSelect = False
        Me.grdZuschlagsgruppen.Name = "grdZuschlagsgruppen"
        Me.grdZuschlagsgruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZuschlagsgruppen.Size = New System.Drawing.Size(624, 457)
        Me.grdZuschlagsgruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdZuschlagsgruppen.EvrovanDGVEditColumns = Nothing
        Me.grdZuschlagsgruppen.EvrovanDGVRegistryKey = "VorgabenForm_ZuschlagGruppen"
        Me.grdZuschlagsgruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdZuschlagsgruppen.TabIndex = 13
        '
        'Zu_Nummer
        '
        Me.Zu_Nummer.DataPropertyName = "Nummer"
        Me.Zu_Nummer.HeaderText = "Gruppe"
        Me.Zu_Nummer.Name = "Zu_Nummer"
        '
        'Zu_Bezeichnung
        '
        Me.Zu_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Zu_Bezeichnung.HeaderText = "Bezeichnung"
        Me.Zu_Bezeichnung.Name = "Zu_Bezeichnung"
        '
        'Zu_AuftragZuschlag
        '
        Me.Zu_AuftragZuschlag.DataPropertyName = "Zuschlag"
        Me.Zu_AuftragZuschlag.HeaderText = "Auftrag Zuschlag"
        Me.Zu_AuftragZuschlag.Name = "Zu_AuftragZuschlag"
        '
        'Zu_Lohn
        '
        Me.Zu_Lohn.DataPropertyName = "PreisMinute"
        Me.Zu_Lohn.HeaderText = "Auftrag Lohn/Min."
        Me.Zu_Lohn.Name = "Zu_Lohn"
        '
        'Zu_Regie
        '
        Me.Zu_Regie.DataPropertyName = "KleinZuschlag"
        Me.Zu_Regie.HeaderText = "Regie Zuschlag"
        Me.Zu_Regie.Name = "Zu_Regie"
        '
        'tabPreisgruppen
        '
        Me.tabPreisgruppen.Controls.Add(Me.bNavPreisgruppen)
        Me.tabPreisgruppen.Controls.Add(Me.PreisgruppeKalk)
        Me.tabPreisgruppen.Controls.Add(Me.grdPreisgruppen)
        Me.tabPreisgruppen.Location = New System.Drawing.Point(4, 22)
        Me.tabPreisgruppen.Name = "tabPreisgruppen"
        Me.tabPreisgruppen.Size = New System.Drawing.Size(636, 495)
        Me.tabPreisgruppen.TabIndex = 3
        Me.tabPreisgruppen.Text = "Preisgruppen"
        Me.tabPreisgruppen.UseVisualStyleBackColor = True
        '
        'bNavPreisgruppen
        '
        Me.bNavPreisgruppen.AddNewItem = Nothing
        Me.bNavPreisgruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPreisgruppen.AutoSize = False
        Me.bNavPreisgruppen.CountItem = Me.ToolStripLabel3
        Me.bNavPreisgruppen.CountItemFormat = "{0} Sätze"
        Me.bNavPreisgruppen.DeleteItem = Nothing
        Me.bNavPreisgruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPreisgruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPreisgruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator3})
        Me.bNavPreisgruppen.Location = New System.Drawing.Point(6, 437)
        Me.bNavPreisgruppen.MoveFirstItem = Nothing
        Me.bNavPreisgruppen.MoveLastItem = Nothing
        Me.bNavPreisgruppen.MoveNextItem = Nothing
        Me.bNavPreisgruppen.MovePreviousItem = Nothing
        Me.bNavPreisgruppen.Name = "bNavPreisgruppen"
        Me.bNavPreisgruppen.PositionItem = Nothing
        Me.bNavPreisgruppen.Size = New System.Drawing.Size(630, 20)
        Me.bNavPreisgruppen.TabIndex = 24
        Me.bNavPreisgruppen.Text = "Terminarten"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel3.Text = "{0} Sätze"
        Me.ToolStripLabel3.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 20)
        '
        'PreisgruppeKalk
        '
        Me.PreisgruppeKalk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PreisgruppeKalk.Image = CType(resources.GetObject("PreisgruppeKalk.Image"), System.Drawing.Image)
        Me.PreisgruppeKalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PreisgruppeKalk.Location = New System.Drawing.Point(6, 460)
        Me.PreisgruppeKalk.Name = "PreisgruppeKalk"
        Me.PreisgruppeKalk.Size = New System.Drawing.Size(105, 32)
        Me.PreisgruppeKalk.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.PreisgruppeKalk.EvrovanClickOnEnter = False
        Me.PreisgruppeKalk.EvrovanImageKey = "Bearbeiten"
        Me.PreisgruppeKalk.TabIndex = 14
        Me.PreisgruppeKalk.Text = "Kalkulieren"
        Me.PreisgruppeKalk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.PreisgruppeKalk, "Startet die Kalkulation der ausgewählten Preisgruppe")
        Me.PreisgruppeKalk.UseVisualStyleBackColor = True
        '
        'grdPreisgruppen
        '
        Me.grdPreisgruppen.AllowUserToDeleteRows = False
        Me.grdPreisgruppen.AllowUserToOrderColumns = True
        Me.grdPreisgruppen.AllowUserToResizeRows = False
        Me.grdPreisgruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPreisgruppen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KalkulationsArt, Me.Rundung, Me.Nummer, Me.Bezeichnung, Me.KalkulationsSpanne, Me.Tolleranz})
        Me.grdPreisgruppen.Location = New System.Drawing.Point(3, 7)
        Me.grdPreisgruppen.MultiSelect = False
        Me.grdPreisgruppen.Name = "grdPreisgruppen"
        Me.grdPreisgruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPreisgruppen.Size = New System.Drawing.Size(630, 426)
        Me.grdPreisgruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPreisgruppen.EvrovanDGVEditColumns = Nothing
        Me.grdPreisgruppen.EvrovanDGVRegistryKey = "VorgabenForm_Preisgruppen"
        Me.grdPreisgruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdPreisgruppen.TabIndex = 13
        '
        'KalkulationsArt
        '
        Me.KalkulationsArt.DataPropertyName = "KalkulationsArt"
        Me.KalkulationsArt.HeaderText = "Kalkulation auf"
        Me.KalkulationsArt.Name = "KalkulationsArt"
        '
        'Rundung
        '
        Me.Rundung.DataPropertyName = "Rundung"
        Me.Rundung.HeaderText = "Rundung"
        Me.Rundung.Name = "Rundung"
        Me.Rundung.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Rundung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Rundung.Width = 80
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.Width = 50
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        '
        'KalkulationsSpanne
        '
        Me.KalkulationsSpanne.DataPropertyName = "KalkulationsSpanne"
        Me.KalkulationsSpanne.HeaderText = "Spanne auf Ek %"
        Me.KalkulationsSpanne.Name = "KalkulationsSpanne"
        Me.KalkulationsSpanne.Width = 80
        '
        'Tolleranz
        '
        Me.Tolleranz.DataPropertyName = "Tolleranz"
        Me.Tolleranz.HeaderText = "Toleranz"
        Me.Tolleranz.Name = "Tolleranz"
        Me.Tolleranz.Width = 80
        '
        'tabMengeneinheiten
        '
        Me.tabMengeneinheiten.Controls.Add(Me.bNavMengeneinheiten)
        Me.tabMengeneinheiten.Controls.Add(Me.grdMengeneinheiten)
        Me.tabMengeneinheiten.Location = New System.Drawing.Point(4, 22)
        Me.tabMengeneinheiten.Name = "tabMengeneinheiten"
        Me.tabMengeneinheiten.Size = New System.Drawing.Size(636, 495)
        Me.tabMengeneinheiten.TabIndex = 4
        Me.tabMengeneinheiten.Text = "Mengeneinheiten"
        Me.tabMengeneinheiten.UseVisualStyleBackColor = True
        '
        'bNavMengeneinheiten
        '
        Me.bNavMengeneinheiten.AddNewItem = Nothing
        Me.bNavMengeneinheiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavMengeneinheiten.AutoSize = False
        Me.bNavMengeneinheiten.CountItem = Me.ToolStripLabel4
        Me.bNavMengeneinheiten.CountItemFormat = "{0} Sätze"
        Me.bNavMengeneinheiten.DeleteItem = Nothing
        Me.bNavMengeneinheiten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavMengeneinheiten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavMengeneinheiten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.ToolStripSeparator4})
        Me.bNavMengeneinheiten.Location = New System.Drawing.Point(11, 469)
        Me.bNavMengeneinheiten.MoveFirstItem = Nothing
        Me.bNavMengeneinheiten.MoveLastItem = Nothing
        Me.bNavMengeneinheiten.MoveNextItem = Nothing
        Me.bNavMengeneinheiten.MovePreviousItem = Nothing
        Me.bNavMengeneinheiten.Name = "bNavMengeneinheiten"
        Me.bNavMengeneinheiten.PositionItem = Nothing
        Me.bNavMengeneinheiten.Size = New System.Drawing.Size(616, 20)
        Me.bNavMengeneinheiten.TabIndex = 24
        Me.bNavMengeneinheiten.Text = "Terminarten"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel4.Text = "{0} Sätze"
        Me.ToolStripLabel4.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 20)
        '
        'grdMengeneinheiten
        '
        Me.grdMengeneinheiten.AllowUserToDeleteRows = False
        Me.grdMengeneinheiten.AllowUserToResizeRows = False
        Me.grdMengeneinheiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMengeneinheiten.Location = New System.Drawing.Point(11, 11)
        Me.grdMengeneinheiten.MultiSelect = False
        Me.grdMengeneinheiten.Name = "grdMengeneinheiten"
        Me.grdMengeneinheiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMengeneinheiten.Size = New System.Drawing.Size(622, 451)
        Me.grdMengeneinheiten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdMengeneinheiten.EvrovanDGVEditColumns = Nothing
        Me.grdMengeneinheiten.EvrovanDGVRegistryKey = "VorgabenForm_Mengeneinheiten"
        Me.grdMengeneinheiten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdMengeneinheiten.TabIndex = 12
        '
        'tabSynonyme
        '
        Me.tabSynonyme.Controls.Add(Me.bNavSynonyme)
        Me.tabSynonyme.Controls.Add(Me.grdSynonyme)
        Me.tabSynonyme.Location = New System.Drawing.Point(4, 22)
        Me.tabSynonyme.Name = "tabSynonyme"
        Me.tabSynonyme.Size = New System.Drawing.Size(636, 495)
        Me.tabSynonyme.TabIndex = 5
        Me.tabSynonyme.Text = "Synonyme"
        Me.tabSynonyme.UseVisualStyleBackColor = True
        '
        'bNavSynonyme
        '
        Me.bNavSynonyme.AddNewItem = Nothing
        Me.bNavSynonyme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavSynonyme.AutoSize = False
        Me.bNavSynonyme.CountItem = Me.ToolStripLabel5
        Me.bNavSynonyme.CountItemFormat = "{0} Sätze"
        Me.bNavSynonyme.DeleteItem = Nothing
        Me.bNavSynonyme.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavSynonyme.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavSynonyme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel5, Me.ToolStripSeparator5})
        Me.bNavSynonyme.Location = New System.Drawing.Point(11, 466)
        Me.bNavSynonyme.MoveFirstItem = Nothing
        Me.bNavSynonyme.MoveLastItem = Nothing
        Me.bNavSynonyme.MoveNextItem = Nothing
        Me.bNavSynonyme.MovePreviousItem = Nothing
        Me.bNavSynonyme.Name = "bNavSynonyme"
        Me.bNavSynonyme.PositionItem = Nothing
        Me.bNavSynonyme.Size = New System.Drawing.Size(618, 20)
        Me.bNavSynonyme.TabIndex = 24
        Me.bNavSynonyme.Text = "Terminarten"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel5.Text = "{0} Sätze"
        Me.ToolStripLabel5.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 20)
        '
        'grdSynonyme
        '
        Me.grdSynonyme.AllowUserToDeleteRows = False
        Me.grdSynonyme.AllowUserToResizeRows = False
        Me.grdSynonyme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSynonyme.Location = New System.Drawing.Point(11, 11)
        Me.grdSynonyme.MultiSelect = False
        Me.grdSynonyme.Name = "grdSynonyme"
        Me.grdSynonyme.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSynonyme.Size = New System.Drawing.Size(622, 451)
        Me.grdSynonyme.EvrovanDGVColsNotInvisible = Nothing
        Me.grdSynonyme.EvrovanDGVEditColumns = Nothing
        Me.grdSynonyme.EvrovanDGVRegistryKey = "VorgabenForm_grdSynonyme"
        Me.grdSynonyme.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSynonyme.TabIndex = 13
        '
        'tabRundungstabelle
        '
        Me.tabRundungstabelle.Controls.Add(Me.bNavRundung)
        Me.tabRundungstabelle.Controls.Add(Me.grdRundungstabelle)
        Me.tabRundungstabelle.Location = New System.Drawing.Point(4, 22)
        Me.tabRundungstabelle.Name = "tabRundungstabelle"
        Me.tabRundungstabelle.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRundungstabelle.Size = New System.Drawing.Size(636, 495)
        Me.tabRundungstabelle.TabIndex = 6
        Me.tabRundungstabelle.Text = "Rundungstabelle"
        Me.tabRundungstabelle.UseVisualStyleBackColor = True
        '
        'bNavRundung
        '
        Me.bNavRundung.AddNewItem = Nothing
        Me.bNavRundung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavRundung.AutoSize = False
        Me.bNavRundung.CountItem = Me.ToolStripLabel7
        Me.bNavRundung.CountItemFormat = "{0} Sätze"
        Me.bNavRundung.DeleteItem = Nothing
        Me.bNavRundung.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavRundung.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavRundung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel7, Me.ToolStripSeparator7})
        Me.bNavRundung.Location = New System.Drawing.Point(0, 472)
        Me.bNavRundung.MoveFirstItem = Nothing
        Me.bNavRundung.MoveLastItem = Nothing
        Me.bNavRundung.MoveNextItem = Nothing
        Me.bNavRundung.MovePreviousItem = Nothing
        Me.bNavRundung.Name = "bNavRundung"
        Me.bNavRundung.PositionItem = Nothing
        Me.bNavRundung.Size = New System.Drawing.Size(636, 20)
        Me.bNavRundung.TabIndex = 24
        Me.bNavRundung.Text = "Terminarten"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel7.Text = "{0} Sätze"
        Me.ToolStripLabel7.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 20)
        '
        'grdRundungstabelle
        '
        Me.grdRundungstabelle.AllowUserToDeleteRows = False
        Me.grdRundungstabelle.AllowUserToResizeRows = False
        Me.grdRundungstabelle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRundungstabelle.Location = New System.Drawing.Point(7, 11)
        Me.grdRundungstabelle.MultiSelect = False
        Me.grdRundungstabelle.Name = "grdRundungstabelle"
        Me.grdRundungstabelle.Size = New System.Drawing.Size(624, 453)
        Me.grdRundungstabelle.EvrovanDGVColsNotInvisible = Nothing
        Me.grdRundungstabelle.EvrovanDGVEditColumns = Nothing
        Me.grdRundungstabelle.EvrovanDGVRegistryKey = "VorgabenForm_grdRundungstabelle"
        Me.grdRundungstabelle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdRundungstabelle.TabIndex = 14
        '
        'BSource
        '
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripLabel6.Text = "{0} Sätze"
        Me.ToolStripLabel6.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 20)
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(538, 530)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 32)
        Me.btnExcel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnExcel.EvrovanClickOnEnter = False
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.TabIndex = 15
        Me.btnExcel.Text = "Export"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnExcel, "Exportiert die angezeigten Daten nach Excel")
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnArtikelBereinigen
        '
        Me.btnArtikelBereinigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArtikelBereinigen.Image = CType(resources.GetObject("btnArtikelBereinigen.Image"), System.Drawing.Image)
        Me.btnArtikelBereinigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArtikelBereinigen.Location = New System.Drawing.Point(389, 530)
        Me.btnArtikelBereinigen.Name = "btnArtikelBereinigen"
        Me.btnArtikelBereinigen.Size = New System.Drawing.Size(124, 32)
        Me.btnArtikelBereinigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnArtikelBereinigen.EvrovanClickOnEnter = False
        Me.btnArtikelBereinigen.EvrovanImageKey = "Minus"
        Me.btnArtikelBereinigen.TabIndex = 16
        Me.btnArtikelBereinigen.Text = "Artikel bereinigen"
        Me.btnArtikelBereinigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnArtikelBereinigen, "Löscht alle Artikel des aktuellen Händlers, die nicht übernommen werden sollen, au" & _
                "s dem Artikelstamm")
        Me.btnArtikelBereinigen.UseVisualStyleBackColor = True
        '
        'splitArtikel_RabWarPreis
        '
        Me.splitArtikel_RabWarPreis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitArtikel_RabWarPreis.Location = New System.Drawing.Point(12, 10)
        Me.splitArtikel_RabWarPreis.Name = "splitArtikel_RabWarPreis"
        '
        'splitArtikel_RabWarPreis.Panel1
        '
        Me.splitArtikel_RabWarPreis.Panel1.Controls.Add(Me.ctlHändlerGrid)
        '
        'splitArtikel_RabWarPreis.Panel2
        '
        Me.splitArtikel_RabWarPreis.Panel2.Controls.Add(Me.btnMarkieren)
        Me.splitArtikel_RabWarPreis.Panel2.Controls.Add(Me.btnArtikelBereinigen)
        Me.splitArtikel_RabWarPreis.Panel2.Controls.Add(Me.btnExcel)
        Me.splitArtikel_RabWarPreis.Panel2.Controls.Add(Me.tabDaten)
        Me.splitArtikel_RabWarPreis.Panel2.Controls.Add(Me.DatenMinus)
        Me.splitArtikel_RabWarPreis.Panel2.Controls.Add(Me.DatenPlus)
        Me.splitArtikel_RabWarPreis.Size = New System.Drawing.Size(887, 567)
        Me.splitArtikel_RabWarPreis.SplitterDistance = 232
        Me.splitArtikel_RabWarPreis.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitArtikel_RabWarPreis.EvrovanSCPanel2MinSize = 25
        Me.splitArtikel_RabWarPreis.EvrovanSCSplitterRegistryKey = "splitArtikel_RabWarPreis"
        Me.splitArtikel_RabWarPreis.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.splitArtikel_RabWarPreis.EvrovanSplitterLineEnabled = True
        Me.splitArtikel_RabWarPreis.TabIndex = 16
        '
        'ctlHändlerGrid
        '
        Me.ctlHändlerGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlHändlerGrid.Location = New System.Drawing.Point(3, 3)
        Me.ctlHändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlHändlerGrid.Name = "ctlHändlerGrid"
        Me.ctlHändlerGrid.Size = New System.Drawing.Size(226, 521)
        Me.ctlHändlerGrid.TabIndex = 15
        '
        'btnMarkieren
        '
        Me.btnMarkieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMarkieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMarkieren.Location = New System.Drawing.Point(85, 530)
        Me.btnMarkieren.Name = "btnMarkieren"
        Me.btnMarkieren.Size = New System.Drawing.Size(145, 24)
        Me.btnMarkieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMarkieren.EvrovanClickOnEnter = False
        Me.btnMarkieren.EvrovanImageKey = ""
        Me.btnMarkieren.TabIndex = 17
        Me.btnMarkieren.Text = "Alle Markieren"
        Me.btnMarkieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnMarkieren, "Markiert / Demarkiert die Warengruppen")
        Me.btnMarkieren.UseVisualStyleBackColor = True
        '
        'Artikel_RabWarPreisZusch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(911, 589)
        Me.Controls.Add(Me.splitArtikel_RabWarPreis)
        Me.Name = "Artikel_RabWarPreisZusch"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -264
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Artikel"
        Me.tabDaten.ResumeLayout(False)
        Me.tabWarengruppen.ResumeLayout(False)
        CType(Me.bNavWarengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWarengruppen.ResumeLayout(False)
        Me.bNavWarengruppen.PerformLayout()
        CType(Me.grdWarengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRabattgruppen.ResumeLayout(False)
        Me.tabRabattgruppen.PerformLayout()
        CType(Me.bNavRabattGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavRabattGruppen.ResumeLayout(False)
        Me.bNavRabattGruppen.PerformLayout()
        CType(Me.grdRabattGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabZuschlagsgruppen.ResumeLayout(False)
        CType(Me.bNavZuschlagsGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavZuschlagsGruppen.ResumeLayout(False)
        Me.bNavZuschlagsGruppen.PerformLayout()
        CType(Me.grdZuschlagsgruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreisgruppen.ResumeLayout(False)
        CType(Me.bNavPreisgruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPreisgruppen.ResumeLayout(False)
        Me.bNavPreisgruppen.PerformLayout()
        CType(Me.grdPreisgruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMengeneinheiten.ResumeLayout(False)
        CType(Me.bNavMengeneinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavMengeneinheiten.ResumeLayout(False)
        Me.bNavMengeneinheiten.PerformLayout()
        CType(Me.grdMengeneinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSynonyme.ResumeLayout(False)
        CType(Me.bNavSynonyme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavSynonyme.ResumeLayout(False)
        Me.bNavSynonyme.PerformLayout()
        CType(Me.grdSynonyme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRundungstabelle.ResumeLayout(False)
        CType(Me.bNavRundung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavRundung.ResumeLayout(False)
        Me.bNavRundung.PerformLayout()
        CType(Me.grdRundungstabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitArtikel_RabWarPreis.Panel1.ResumeLayout(False)
        Me.splitArtikel_RabWarPreis.Panel2.ResumeLayout(False)
        CType(Me.splitArtikel_RabWarPreis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitArtikel_RabWarPreis.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
