Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports System.ComponentModel
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung
Imports Quatero.Basis.Vorgaben


Partial Public Class frmMain
  Inherits EvrovanForm

  'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
  'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Dim EvrovanDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
    Me.cmdvorgabe = New Quatero.Controls.EvrovanButton()
    Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
    Me.EvrovanGroupBox7 = New Quatero.Controls.EvrovanGroupBox()
    Me.EvrovanBindingNavigator6 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
    Me.BS_Gruppe = New System.Windows.Forms.BindingSource(Me.components)
    Me.BindingNavigatorCountItem3 = New System.Windows.Forms.ToolStripLabel()
    Me.BindingNavigatorSeparator4 = New System.Windows.Forms.ToolStripSeparator()
    Me.AddNewGruppe = New Quatero.Controls.EvrovanSmallToolStripButton()
    Me.DelGruppe = New Quatero.Controls.EvrovanSmallToolStripButton()
    Me.GridGruppe = New Quatero.Controls.EvrovanDataGridView()
    Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
    Me.SplitContainerMonteur = New Quatero.Controls.EvrovanSplitContainer()
    Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox()
    Me.EvrovanBindingNavigator7 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
    Me.BS_Monteur = New System.Windows.Forms.BindingSource(Me.components)
    Me.BindingNavigatorCountItem4 = New System.Windows.Forms.ToolStripLabel()
    Me.BindingNavigatorSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.AddMonteur = New Quatero.Controls.EvrovanSmallToolStripButton()
    Me.DelMonteur = New Quatero.Controls.EvrovanSmallToolStripButton()
    Me.GridMonteur = New Quatero.Controls.EvrovanDataGridView()
    Me.EvrovanBindingNavDD = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
    Me.BS_MonteurDD = New System.Windows.Forms.BindingSource(Me.components)
    Me.BindingNavigatorCountItem5 = New System.Windows.Forms.ToolStripLabel()
    Me.GridMonteurDD = New Quatero.Controls.EvrovanDataGridView()
    Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
    Me.EvrovanBindingNavigator5 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
    Me.BS_Projekte = New System.Windows.Forms.BindingSource(Me.components)
    Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.EvrovanSmallToolStripButton3 = New Quatero.Controls.EvrovanSmallToolStripButton()
    Me.DelProjekt = New Quatero.Controls.EvrovanSmallToolStripButton()
    Me.GridProjekte = New Quatero.Controls.EvrovanDataGridView()
    Me.cmdSendenEmpfangen = New Quatero.Controls.EvrovanButton()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.PBar = New System.Windows.Forms.ProgressBar()
    Me.BS_ProjekteVerg = New System.Windows.Forms.BindingSource(Me.components)
    Me.BS_EZLohnarten = New System.Windows.Forms.BindingSource(Me.components)
    Me.BS_MonteurAuswahl = New System.Windows.Forms.BindingSource(Me.components)
    Me.BS_MonteurVerg = New System.Windows.Forms.BindingSource(Me.components)
    Me.miniToolStrip = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
    Me.TabControl = New System.Windows.Forms.TabControl()
    Me.ExImport = New System.Windows.Forms.TabPage()
    Me.History = New System.Windows.Forms.TabPage()
    Me.sgbGridHistory = New Quatero.Controls.EvrovanGroupBox()
    Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
    Me.BS_History = New System.Windows.Forms.BindingSource(Me.components)
    Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
    Me.GridHistory = New Quatero.Controls.EvrovanDataGridView()
    Me.ArticleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AuftragsNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.PostalCodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.CityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Zeit_Start = New Quatero.Controls.evrovanDataGridDatumAnzeige()
    Me.Zeit_Ende = New Quatero.Controls.evrovanDataGridDatumAnzeige()
    Me.GPS_Start = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.GPS_Ende = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.MonteurID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Monteur = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Map = New System.Windows.Forms.DataGridViewButtonColumn()
    Me.sgbeingrenzung = New Quatero.Controls.EvrovanGroupBox()
    Me.cmdHistoryFilter = New Quatero.Controls.EvrovanButton()
    Me.dtpDatumBis = New System.Windows.Forms.DateTimePicker()
    Me.HistoryRefresh = New Quatero.Controls.EvrovanButton()
    Me.dtpDatumVon = New System.Windows.Forms.DateTimePicker()
    Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
    Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
    Me.cbMonteur = New Quatero.Controls.EvrovanComboBox()
    Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
    Me.txtImport = New System.Windows.Forms.TabPage()
    Me.SFHImport = New Quatero.Controls.SubFormHolder()
    Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
    Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
    Me.EvrovanSplitContainer1.SuspendLayout()
    Me.EvrovanGroupBox7.SuspendLayout()
    CType(Me.EvrovanBindingNavigator6, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanBindingNavigator6.SuspendLayout()
    CType(Me.BS_Gruppe, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridGruppe, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
    Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
    Me.EvrovanSplitContainer2.SuspendLayout()
    Me.SplitContainerMonteur.Panel1.SuspendLayout()
    Me.SplitContainerMonteur.Panel2.SuspendLayout()
    Me.SplitContainerMonteur.SuspendLayout()
    Me.EvrovanGroupBox6.SuspendLayout()
    CType(Me.EvrovanBindingNavigator7, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanBindingNavigator7.SuspendLayout()
    CType(Me.BS_Monteur, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridMonteur, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.EvrovanBindingNavDD, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanBindingNavDD.SuspendLayout()
    CType(Me.BS_MonteurDD, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridMonteurDD, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanGroupBox5.SuspendLayout()
    CType(Me.EvrovanBindingNavigator5, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanBindingNavigator5.SuspendLayout()
    CType(Me.BS_Projekte, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridProjekte, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BS_ProjekteVerg, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BS_EZLohnarten, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BS_MonteurAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BS_MonteurVerg, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.miniToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabControl.SuspendLayout()
    Me.ExImport.SuspendLayout()
    Me.History.SuspendLayout()
    Me.sgbGridHistory.SuspendLayout()
    CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.EvrovanBindingNavigator1.SuspendLayout()
    CType(Me.BS_History, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridHistory, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.sgbeingrenzung.SuspendLayout()
    Me.txtImport.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdvorgabe
    '
    Me.cmdvorgabe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdvorgabe.Image = CType(resources.GetObject("cmdvorgabe.Image"), System.Drawing.Image)
    Me.cmdvorgabe.Location = New System.Drawing.Point(733, 627)
    Me.cmdvorgabe.Name = "cmdvorgabe"
    Me.cmdvorgabe.Size = New System.Drawing.Size(26, 24)
    Me.cmdvorgabe.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
    Me.cmdvorgabe.EvrovanClickOnEnter = False
    Me.cmdvorgabe.EvrovanImageKey = "Einstellungen"
    Me.cmdvorgabe.TabIndex = 4
    Me.cmdvorgabe.UseVisualStyleBackColor = True
    '
    'EvrovanSplitContainer1
    '
    Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(-1, 6)
    Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
    '
    'EvrovanSplitContainer1.Panel1
    '
    Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanGroupBox7)
    '
    'EvrovanSplitContainer1.Panel2
    '
    Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer2)
    Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(966, 616)
    Me.EvrovanSplitContainer1.SplitterDistance = 257
    Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
    Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
    Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
    Me.EvrovanSplitContainer1.TabIndex = 11
    '
    'EvrovanGroupBox7
    '
    Me.EvrovanGroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanGroupBox7.Controls.Add(Me.EvrovanBindingNavigator6)
    Me.EvrovanGroupBox7.Controls.Add(Me.GridGruppe)
    Me.EvrovanGroupBox7.Location = New System.Drawing.Point(4, 12)
    Me.EvrovanGroupBox7.Name = "EvrovanGroupBox7"
    Me.EvrovanGroupBox7.Size = New System.Drawing.Size(250, 601)
    Me.EvrovanGroupBox7.EvrovanScalingEnabled = True
    Me.EvrovanGroupBox7.TabIndex = 0
    Me.EvrovanGroupBox7.TabStop = False
    Me.EvrovanGroupBox7.Text = "Monteur Gruppen"
    '
    'EvrovanBindingNavigator6
    '
    Me.EvrovanBindingNavigator6.AddNewItem = Nothing
    Me.EvrovanBindingNavigator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanBindingNavigator6.AutoSize = False
    Me.EvrovanBindingNavigator6.BindingSource = Me.BS_Gruppe
    Me.EvrovanBindingNavigator6.CountItem = Me.BindingNavigatorCountItem3
    Me.EvrovanBindingNavigator6.CountItemFormat = "{0} Sätze"
    Me.EvrovanBindingNavigator6.DeleteItem = Nothing
    Me.EvrovanBindingNavigator6.Dock = System.Windows.Forms.DockStyle.None
    Me.EvrovanBindingNavigator6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.EvrovanBindingNavigator6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem3, Me.BindingNavigatorSeparator4, Me.AddNewGruppe, Me.DelGruppe})
    Me.EvrovanBindingNavigator6.Location = New System.Drawing.Point(6, 570)
    Me.EvrovanBindingNavigator6.MoveFirstItem = Nothing
    Me.EvrovanBindingNavigator6.MoveLastItem = Nothing
    Me.EvrovanBindingNavigator6.MoveNextItem = Nothing
    Me.EvrovanBindingNavigator6.MovePreviousItem = Nothing
    Me.EvrovanBindingNavigator6.Name = "EvrovanBindingNavigator6"
    Me.EvrovanBindingNavigator6.PositionItem = Nothing
    Me.EvrovanBindingNavigator6.Size = New System.Drawing.Size(241, 25)
    Me.EvrovanBindingNavigator6.TabIndex = 5
    Me.EvrovanBindingNavigator6.Text = "EvrovanBindingNavigator6"
    '
    'BindingNavigatorCountItem3
    '
    Me.BindingNavigatorCountItem3.Name = "BindingNavigatorCountItem3"
    Me.BindingNavigatorCountItem3.Size = New System.Drawing.Size(51, 22)
    Me.BindingNavigatorCountItem3.Text = "{0} Sätze"
    Me.BindingNavigatorCountItem3.ToolTipText = "Die Gesamtanzahl der Elemente."
    '
    'BindingNavigatorSeparator4
    '
    Me.BindingNavigatorSeparator4.Name = "BindingNavigatorSeparator4"
    Me.BindingNavigatorSeparator4.Size = New System.Drawing.Size(6, 25)
    '
    'AddNewGruppe
    '
    Me.AddNewGruppe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.AddNewGruppe.Image = CType(resources.GetObject("AddNewGruppe.Image"), System.Drawing.Image)
    Me.AddNewGruppe.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.AddNewGruppe.Name = "AddNewGruppe"
    Me.AddNewGruppe.Size = New System.Drawing.Size(23, 22)
    Me.AddNewGruppe.EvrovanImageKey = "Plus"
    Me.AddNewGruppe.Text = "EvrovanSmallToolStripButton1"
    Me.AddNewGruppe.ToolTipText = "Hinzufügen"
    '
    'DelGruppe
    '
    Me.DelGruppe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.DelGruppe.Image = CType(resources.GetObject("DelGruppe.Image"), System.Drawing.Image)
    Me.DelGruppe.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.DelGruppe.Name = "DelGruppe"
    Me.DelGruppe.Size = New System.Drawing.Size(23, 22)
    Me.DelGruppe.EvrovanImageKey = "Minus"
    Me.DelGruppe.Text = "EvrovanSmallToolStripButton2"
    Me.DelGruppe.ToolTipText = "Löschen"
    '
    'GridGruppe
    '
    Me.GridGruppe.AllowUserToAddRows = False
    Me.GridGruppe.AllowUserToResizeRows = False
    Me.GridGruppe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridGruppe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
    DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridGruppe.DefaultCellStyle = DataGridViewCellStyle11
    Me.GridGruppe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.GridGruppe.Location = New System.Drawing.Point(6, 19)
    Me.GridGruppe.MultiSelect = False
    Me.GridGruppe.Name = "GridGruppe"
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridGruppe.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
    Me.GridGruppe.RowHeadersVisible = False
    Me.GridGruppe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridGruppe.Size = New System.Drawing.Size(238, 543)
    Me.GridGruppe.EvrovanDGVColsNotInvisible = Nothing
    EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn13.Name = "Nr"
    EvrovanDataGridViewDefaultColumn13.Width = 27
    EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn14.Name = "Name"
    EvrovanDataGridViewDefaultColumn14.Width = 127
    Me.GridGruppe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
    Me.GridGruppe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
    Me.GridGruppe.EvrovanDGVEditColumns = Nothing
    Me.GridGruppe.EvrovanDGVRegistryKey = "MZeitGruppe"
    Me.GridGruppe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
    Me.GridGruppe.EvrovanDGVStyle = True
    Me.GridGruppe.TabIndex = 4
    '
    'EvrovanSplitContainer2
    '
    Me.EvrovanSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
    Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
    '
    'EvrovanSplitContainer2.Panel1
    '
    Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.SplitContainerMonteur)
    '
    'EvrovanSplitContainer2.Panel2
    '
    Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.EvrovanGroupBox5)
    Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(705, 616)
    Me.EvrovanSplitContainer2.SplitterDistance = 396
    Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
    Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = Nothing
    Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
    Me.EvrovanSplitContainer2.TabIndex = 0
    '
    'SplitContainerMonteur
    '
    Me.SplitContainerMonteur.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainerMonteur.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainerMonteur.Name = "SplitContainerMonteur"
    Me.SplitContainerMonteur.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainerMonteur.Panel1
    '
    Me.SplitContainerMonteur.Panel1.Controls.Add(Me.EvrovanGroupBox6)
    '
    'SplitContainerMonteur.Panel2
    '
    Me.SplitContainerMonteur.Panel2.Controls.Add(Me.EvrovanBindingNavDD)
    Me.SplitContainerMonteur.Panel2.Controls.Add(Me.GridMonteurDD)
    Me.SplitContainerMonteur.Size = New System.Drawing.Size(396, 616)
    Me.SplitContainerMonteur.SplitterDistance = 321
    Me.SplitContainerMonteur.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainerMonteur.EvrovanSCPanel2MinSize = 25
    Me.SplitContainerMonteur.EvrovanSCSplitterRegistryKey = Nothing
    Me.SplitContainerMonteur.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
    Me.SplitContainerMonteur.TabIndex = 3
    '
    'EvrovanGroupBox6
    '
    Me.EvrovanGroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanGroupBox6.Controls.Add(Me.EvrovanBindingNavigator7)
    Me.EvrovanGroupBox6.Controls.Add(Me.GridMonteur)
    Me.EvrovanGroupBox6.Location = New System.Drawing.Point(6, 12)
    Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
    Me.EvrovanGroupBox6.Size = New System.Drawing.Size(387, 306)
    Me.EvrovanGroupBox6.EvrovanScalingEnabled = True
    Me.EvrovanGroupBox6.TabIndex = 0
    Me.EvrovanGroupBox6.TabStop = False
    Me.EvrovanGroupBox6.Text = "Monteure"
    '
    'EvrovanBindingNavigator7
    '
    Me.EvrovanBindingNavigator7.AddNewItem = Nothing
    Me.EvrovanBindingNavigator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanBindingNavigator7.AutoSize = False
    Me.EvrovanBindingNavigator7.BindingSource = Me.BS_Monteur
    Me.EvrovanBindingNavigator7.CountItem = Me.BindingNavigatorCountItem4
    Me.EvrovanBindingNavigator7.CountItemFormat = "{0} Sätze"
    Me.EvrovanBindingNavigator7.DeleteItem = Nothing
    Me.EvrovanBindingNavigator7.Dock = System.Windows.Forms.DockStyle.None
    Me.EvrovanBindingNavigator7.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.EvrovanBindingNavigator7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem4, Me.BindingNavigatorSeparator5, Me.AddMonteur, Me.DelMonteur})
    Me.EvrovanBindingNavigator7.Location = New System.Drawing.Point(6, 275)
    Me.EvrovanBindingNavigator7.MoveFirstItem = Nothing
    Me.EvrovanBindingNavigator7.MoveLastItem = Nothing
    Me.EvrovanBindingNavigator7.MoveNextItem = Nothing
    Me.EvrovanBindingNavigator7.MovePreviousItem = Nothing
    Me.EvrovanBindingNavigator7.Name = "EvrovanBindingNavigator7"
    Me.EvrovanBindingNavigator7.PositionItem = Nothing
    Me.EvrovanBindingNavigator7.Size = New System.Drawing.Size(378, 25)
    Me.EvrovanBindingNavigator7.TabIndex = 6
    Me.EvrovanBindingNavigator7.Text = "EvrovanBindingNavigator7"
    '
    'BindingNavigatorCountItem4
    '
    Me.BindingNavigatorCountItem4.Name = "BindingNavigatorCountItem4"
    Me.BindingNavigatorCountItem4.Size = New System.Drawing.Size(51, 22)
    Me.BindingNavigatorCountItem4.Text = "{0} Sätze"
    Me.BindingNavigatorCountItem4.ToolTipText = "Die Gesamtanzahl der Elemente."
    '
    'BindingNavigatorSeparator5
    '
    Me.BindingNavigatorSeparator5.Name = "BindingNavigatorSeparator5"
    Me.BindingNavigatorSeparator5.Size = New System.Drawing.Size(6, 25)
    '
    'AddMonteur
    '
    Me.AddMonteur.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.AddMonteur.Image = CType(resources.GetObject("AddMonteur.Image"), System.Drawing.Image)
    Me.AddMonteur.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.AddMonteur.Name = "AddMonteur"
    Me.AddMonteur.Size = New System.Drawing.Size(23, 22)
    Me.AddMonteur.EvrovanImageKey = "Plus"
    Me.AddMonteur.Text = "EvrovanSmallToolStripButton1"
    Me.AddMonteur.ToolTipText = "Hinzufügen"
    Me.AddMonteur.Visible = False
    '
    'DelMonteur
    '
    Me.DelMonteur.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.DelMonteur.Image = CType(resources.GetObject("DelMonteur.Image"), System.Drawing.Image)
    Me.DelMonteur.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.DelMonteur.Name = "DelMonteur"
    Me.DelMonteur.Size = New System.Drawing.Size(23, 22)
    Me.DelMonteur.EvrovanImageKey = "Minus"
    Me.DelMonteur.Text = "EvrovanSmallToolStripButton2"
    Me.DelMonteur.ToolTipText = "Löschen"
    Me.DelMonteur.Visible = False
    '
    'GridMonteur
    '
    Me.GridMonteur.AllowDrop = True
    Me.GridMonteur.AllowUserToAddRows = False
    Me.GridMonteur.AllowUserToResizeRows = False
    Me.GridMonteur.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridMonteur.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridMonteur.DefaultCellStyle = DataGridViewCellStyle14
    Me.GridMonteur.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.GridMonteur.Location = New System.Drawing.Point(6, 19)
    Me.GridMonteur.MultiSelect = False
    Me.GridMonteur.Name = "GridMonteur"
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridMonteur.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
    Me.GridMonteur.RowHeadersVisible = False
    Me.GridMonteur.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridMonteur.Size = New System.Drawing.Size(378, 249)
    Me.GridMonteur.EvrovanDGVColsNotInvisible = Nothing
    EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn15.Name = "Nummer"
    EvrovanDataGridViewDefaultColumn15.Width = 27
    EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn16.Name = "Name1"
    EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn17.Name = "Name2"
    EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn18.Name = "SuchName"
    EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn19.Name = "Handy"
    Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
    Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
    Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
    Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
    Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
    Me.GridMonteur.EvrovanDGVEditColumns = Nothing
    Me.GridMonteur.EvrovanDGVRegistryKey = "MZeitMonteur"
    Me.GridMonteur.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
    Me.GridMonteur.EvrovanDGVStyle = True
    Me.GridMonteur.TabIndex = 5
    '
    'EvrovanBindingNavDD
    '
    Me.EvrovanBindingNavDD.AddNewItem = Nothing
    Me.EvrovanBindingNavDD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanBindingNavDD.AutoSize = False
    Me.EvrovanBindingNavDD.BindingSource = Me.BS_MonteurDD
    Me.EvrovanBindingNavDD.CountItem = Me.BindingNavigatorCountItem5
    Me.EvrovanBindingNavDD.CountItemFormat = "{0} Sätze"
    Me.EvrovanBindingNavDD.DeleteItem = Nothing
    Me.EvrovanBindingNavDD.Dock = System.Windows.Forms.DockStyle.None
    Me.EvrovanBindingNavDD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.EvrovanBindingNavDD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem5})
    Me.EvrovanBindingNavDD.Location = New System.Drawing.Point(6, 257)
    Me.EvrovanBindingNavDD.MoveFirstItem = Nothing
    Me.EvrovanBindingNavDD.MoveLastItem = Nothing
    Me.EvrovanBindingNavDD.MoveNextItem = Nothing
    Me.EvrovanBindingNavDD.MovePreviousItem = Nothing
    Me.EvrovanBindingNavDD.Name = "EvrovanBindingNavDD"
    Me.EvrovanBindingNavDD.PositionItem = Nothing
    Me.EvrovanBindingNavDD.Size = New System.Drawing.Size(387, 25)
    Me.EvrovanBindingNavDD.TabIndex = 1
    Me.EvrovanBindingNavDD.Text = "EvrovanBindingNavigator8"
    '
    'BindingNavigatorCountItem5
    '
    Me.BindingNavigatorCountItem5.Name = "BindingNavigatorCountItem5"
    Me.BindingNavigatorCountItem5.Size = New System.Drawing.Size(51, 22)
    Me.BindingNavigatorCountItem5.Text = "{0} Sätze"
    Me.BindingNavigatorCountItem5.ToolTipText = "Die Gesamtanzahl der Elemente."
    '
    'GridMonteurDD
    '
    Me.GridMonteurDD.AllowUserToAddRows = False
    Me.GridMonteurDD.AllowUserToDeleteRows = False
    Me.GridMonteurDD.AllowUserToResizeRows = False
    Me.GridMonteurDD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridMonteurDD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
    Me.GridMonteurDD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridMonteurDD.DefaultCellStyle = DataGridViewCellStyle17
    Me.GridMonteurDD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.GridMonteurDD.Location = New System.Drawing.Point(6, 6)
    Me.GridMonteurDD.Name = "GridMonteurDD"
    DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridMonteurDD.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
    Me.GridMonteurDD.RowHeadersVisible = False
    Me.GridMonteurDD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridMonteurDD.ShowCellToolTips = False
    Me.GridMonteurDD.Size = New System.Drawing.Size(384, 243)
    Me.GridMonteurDD.EvrovanDGVColsNotInvisible = Nothing
    Me.GridMonteurDD.EvrovanDGVEditColumns = Nothing
    Me.GridMonteurDD.EvrovanDGVRegistryKey = "EvrovanForm_GridMonteurDD"
    Me.GridMonteurDD.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
    Me.GridMonteurDD.EvrovanDGVStyle = True
    Me.GridMonteurDD.TabIndex = 0
    '
    'EvrovanGroupBox5
    '
    Me.EvrovanGroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanBindingNavigator5)
    Me.EvrovanGroupBox5.Controls.Add(Me.GridProjekte)
    Me.EvrovanGroupBox5.Location = New System.Drawing.Point(3, 12)
    Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
    Me.EvrovanGroupBox5.Size = New System.Drawing.Size(299, 601)
    Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
    Me.EvrovanGroupBox5.TabIndex = 11
    Me.EvrovanGroupBox5.TabStop = False
    Me.EvrovanGroupBox5.Text = "Projekte u. Aufträge"
    '
    'EvrovanBindingNavigator5
    '
    Me.EvrovanBindingNavigator5.AddNewItem = Nothing
    Me.EvrovanBindingNavigator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanBindingNavigator5.AutoSize = False
    Me.EvrovanBindingNavigator5.BindingSource = Me.BS_Projekte
    Me.EvrovanBindingNavigator5.CountItem = Me.ToolStripLabel2
    Me.EvrovanBindingNavigator5.CountItemFormat = "{0} Sätze"
    Me.EvrovanBindingNavigator5.DeleteItem = Nothing
    Me.EvrovanBindingNavigator5.Dock = System.Windows.Forms.DockStyle.None
    Me.EvrovanBindingNavigator5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.EvrovanBindingNavigator5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2, Me.EvrovanSmallToolStripButton3, Me.DelProjekt})
    Me.EvrovanBindingNavigator5.Location = New System.Drawing.Point(6, 570)
    Me.EvrovanBindingNavigator5.MoveFirstItem = Nothing
    Me.EvrovanBindingNavigator5.MoveLastItem = Nothing
    Me.EvrovanBindingNavigator5.MoveNextItem = Nothing
    Me.EvrovanBindingNavigator5.MovePreviousItem = Nothing
    Me.EvrovanBindingNavigator5.Name = "EvrovanBindingNavigator5"
    Me.EvrovanBindingNavigator5.PositionItem = Nothing
    Me.EvrovanBindingNavigator5.Size = New System.Drawing.Size(290, 25)
    Me.EvrovanBindingNavigator5.TabIndex = 1
    Me.EvrovanBindingNavigator5.Text = "EvrovanBindingNavigator5"
    '
    'ToolStripLabel2
    '
    Me.ToolStripLabel2.Name = "ToolStripLabel2"
    Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 22)
    Me.ToolStripLabel2.Text = "{0} Sätze"
    Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'EvrovanSmallToolStripButton3
    '
    Me.EvrovanSmallToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.EvrovanSmallToolStripButton3.Image = CType(resources.GetObject("EvrovanSmallToolStripButton3.Image"), System.Drawing.Image)
    Me.EvrovanSmallToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.EvrovanSmallToolStripButton3.Name = "EvrovanSmallToolStripButton3"
    Me.EvrovanSmallToolStripButton3.Size = New System.Drawing.Size(23, 22)
    Me.EvrovanSmallToolStripButton3.EvrovanImageKey = "Plus"
    Me.EvrovanSmallToolStripButton3.Text = "EvrovanSmallToolStripButton3"
    Me.EvrovanSmallToolStripButton3.ToolTipText = "Hinzufügen"
    '
    'DelProjekt
    '
    Me.DelProjekt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.DelProjekt.Image = CType(resources.GetObject("DelProjekt.Image"), System.Drawing.Image)
    Me.DelProjekt.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.DelProjekt.Name = "DelProjekt"
    Me.DelProjekt.Size = New System.Drawing.Size(23, 22)
    Me.DelProjekt.EvrovanImageKey = "Minus"
    Me.DelProjekt.Text = "EvrovanSmallToolStripButton4"
    Me.DelProjekt.ToolTipText = "Löschen"
    '
    'GridProjekte
    '
    Me.GridProjekte.AllowUserToAddRows = False
    Me.GridProjekte.AllowUserToResizeRows = False
    Me.GridProjekte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridProjekte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
    DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GridProjekte.DefaultCellStyle = DataGridViewCellStyle20
    Me.GridProjekte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.GridProjekte.Location = New System.Drawing.Point(6, 19)
    Me.GridProjekte.MultiSelect = False
    Me.GridProjekte.Name = "GridProjekte"
    DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridProjekte.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
    Me.GridProjekte.RowHeadersVisible = False
    Me.GridProjekte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridProjekte.Size = New System.Drawing.Size(290, 543)
    Me.GridProjekte.EvrovanDGVColsNotInvisible = Nothing
    Me.GridProjekte.EvrovanDGVEditColumns = Nothing
    Me.GridProjekte.EvrovanDGVRegistryKey = ""
    Me.GridProjekte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
    Me.GridProjekte.EvrovanDGVStyle = True
    Me.GridProjekte.TabIndex = 0
    '
    'cmdSendenEmpfangen
    '
    Me.cmdSendenEmpfangen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdSendenEmpfangen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdSendenEmpfangen.Location = New System.Drawing.Point(846, 627)
    Me.cmdSendenEmpfangen.Name = "cmdSendenEmpfangen"
    Me.cmdSendenEmpfangen.Size = New System.Drawing.Size(113, 24)
    Me.cmdSendenEmpfangen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.cmdSendenEmpfangen.EvrovanClickOnEnter = False
    Me.cmdSendenEmpfangen.EvrovanImageKey = Nothing
    Me.cmdSendenEmpfangen.TabIndex = 12
    Me.cmdSendenEmpfangen.Text = "Senden/Empfangen"
    Me.cmdSendenEmpfangen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmdSendenEmpfangen.UseVisualStyleBackColor = True
    '
    'Button2
    '
    Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Button2.Location = New System.Drawing.Point(765, 627)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(75, 24)
    Me.Button2.TabIndex = 14
    Me.Button2.Text = "Import"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'PBar
    '
    Me.PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PBar.Location = New System.Drawing.Point(9, 628)
    Me.PBar.Name = "PBar"
    Me.PBar.Size = New System.Drawing.Size(718, 23)
    Me.PBar.TabIndex = 16
    Me.PBar.Visible = False
    '
    'miniToolStrip
    '
    Me.miniToolStrip.AddNewItem = Nothing
    Me.miniToolStrip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.miniToolStrip.AutoSize = False
    Me.miniToolStrip.CanOverflow = False
    Me.miniToolStrip.CountItem = Nothing
    Me.miniToolStrip.CountItemFormat = "{0} Sätze"
    Me.miniToolStrip.DeleteItem = Nothing
    Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
    Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.miniToolStrip.Location = New System.Drawing.Point(89, 3)
    Me.miniToolStrip.MoveFirstItem = Nothing
    Me.miniToolStrip.MoveLastItem = Nothing
    Me.miniToolStrip.MoveNextItem = Nothing
    Me.miniToolStrip.MovePreviousItem = Nothing
    Me.miniToolStrip.Name = "miniToolStrip"
    Me.miniToolStrip.PositionItem = Nothing
    Me.miniToolStrip.Size = New System.Drawing.Size(646, 25)
    Me.miniToolStrip.TabIndex = 2
    Me.miniToolStrip.Visible = False
    '
    'TabControl
    '
    Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TabControl.Controls.Add(Me.ExImport)
    Me.TabControl.Controls.Add(Me.History)
    Me.TabControl.Controls.Add(Me.txtImport)
    Me.TabControl.Location = New System.Drawing.Point(0, 2)
    Me.TabControl.Name = "TabControl"
    Me.TabControl.SelectedIndex = 0
    Me.TabControl.Size = New System.Drawing.Size(973, 683)
    Me.TabControl.TabIndex = 17
    '
    'ExImport
    '
    Me.ExImport.Controls.Add(Me.EvrovanSplitContainer1)
    Me.ExImport.Controls.Add(Me.PBar)
    Me.ExImport.Controls.Add(Me.cmdvorgabe)
    Me.ExImport.Controls.Add(Me.cmdSendenEmpfangen)
    Me.ExImport.Controls.Add(Me.Button2)
    Me.ExImport.Location = New System.Drawing.Point(4, 22)
    Me.ExImport.Name = "ExImport"
    Me.ExImport.Padding = New System.Windows.Forms.Padding(3)
    Me.ExImport.Size = New System.Drawing.Size(965, 657)
    Me.ExImport.TabIndex = 0
    Me.ExImport.Text = "Im- & Export"
    Me.ExImport.UseVisualStyleBackColor = True
    '
    'History
    '
    Me.History.Controls.Add(Me.sgbGridHistory)
    Me.History.Controls.Add(Me.sgbeingrenzung)
    Me.History.Location = New System.Drawing.Point(4, 22)
    Me.History.Name = "History"
    Me.History.Padding = New System.Windows.Forms.Padding(3)
    Me.History.Size = New System.Drawing.Size(965, 657)
    Me.History.TabIndex = 1
    Me.History.Text = "History"
    Me.History.UseVisualStyleBackColor = True
    '
    'sgbGridHistory
    '
    Me.sgbGridHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.sgbGridHistory.Controls.Add(Me.EvrovanBindingNavigator1)
    Me.sgbGridHistory.Controls.Add(Me.GridHistory)
    Me.sgbGridHistory.Location = New System.Drawing.Point(8, 66)
    Me.sgbGridHistory.Name = "sgbGridHistory"
    Me.sgbGridHistory.Size = New System.Drawing.Size(952, 585)
    Me.sgbGridHistory.EvrovanScalingEnabled = True
    Me.sgbGridHistory.TabIndex = 3
    Me.sgbGridHistory.TabStop = False
    Me.sgbGridHistory.Text = "History"
    '
    'EvrovanBindingNavigator1
    '
    Me.EvrovanBindingNavigator1.AddNewItem = Nothing
    Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.EvrovanBindingNavigator1.AutoSize = False
    Me.EvrovanBindingNavigator1.BindingSource = Me.BS_History
    Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
    Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
    Me.EvrovanBindingNavigator1.DeleteItem = Nothing
    Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
    Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
    Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 551)
    Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
    Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
    Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
    Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
    Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
    Me.EvrovanBindingNavigator1.PositionItem = Nothing
    Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(940, 25)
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
    'GridHistory
    '
    Me.GridHistory.AllowUserToAddRows = False
    Me.GridHistory.AllowUserToDeleteRows = False
    Me.GridHistory.AllowUserToOrderColumns = True
    Me.GridHistory.AllowUserToResizeRows = False
    Me.GridHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GridHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.GridHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ArticleColumn, Me.AuftragsNr, Me.Name1, Me.Strasse, Me.PostalCodeColumn, Me.CityColumn, Me.Zeit_Start, Me.Zeit_Ende, Me.GPS_Start, Me.GPS_Ende, Me.MonteurID, Me.Monteur, Me.Map})
    Me.GridHistory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.GridHistory.Location = New System.Drawing.Point(6, 19)
    Me.GridHistory.MultiSelect = False
    Me.GridHistory.Name = "GridHistory"
    Me.GridHistory.RowHeadersVisible = False
    Me.GridHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridHistory.ShowCellToolTips = False
    Me.GridHistory.Size = New System.Drawing.Size(939, 529)
    Me.GridHistory.EvrovanDGVColsNotInvisible = Nothing
    EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn20.Name = "Art"
    EvrovanDataGridViewDefaultColumn20.Width = 30
    EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn21.Name = "AuftragsNr"
    EvrovanDataGridViewDefaultColumn21.Width = 80
    EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn22.Name = "Name1"
    EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn23.Name = "Strasse"
    EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn24.Name = "PLZ"
    EvrovanDataGridViewDefaultColumn24.Width = 50
    EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn25.Name = "Ort"
    EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn26.Name = "Zeit_Start"
    EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn27.Name = "Zeit_Ende"
    EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn28.Name = "Monteur"
    EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn29.Name = "GPS_Start"
    EvrovanDataGridViewDefaultColumn29.Visible = False
    EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn30.Name = "GPS_Ende"
    EvrovanDataGridViewDefaultColumn30.Visible = False
    EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn31.Name = "Map"
    EvrovanDataGridViewDefaultColumn31.Width = 33
    EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn32.Name = "MonteurID"
    EvrovanDataGridViewDefaultColumn32.Visible = False
    EvrovanDataGridViewDefaultColumn32.Width = 60
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
    Me.GridHistory.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
    Me.GridHistory.EvrovanDGVEditColumns = Nothing
    Me.GridHistory.EvrovanDGVRegistryKey = "EvrovanForm_GridHistory"
    Me.GridHistory.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
    Me.GridHistory.EvrovanDGVStyle = True
    Me.GridHistory.TabIndex = 0
    '
    'ArticleColumn
    '
    Me.ArticleColumn.DataPropertyName = "Art"
    Me.ArticleColumn.HeaderText = "Art"
    Me.ArticleColumn.Name = "Art"
    Me.ArticleColumn.Width = 45
    '
    'AuftragsNr
    '
    Me.AuftragsNr.DataPropertyName = "AuftragsNr"
    Me.AuftragsNr.HeaderText = "AuftragsNr"
    Me.AuftragsNr.Name = "AuftragsNr"
    Me.AuftragsNr.Width = 82
    '
    'Name1
    '
    Me.Name1.DataPropertyName = "Name1"
    Me.Name1.HeaderText = "Name1"
    Me.Name1.Name = "Name1"
    '
    'Strasse
    '
    Me.Strasse.DataPropertyName = "Strasse"
    Me.Strasse.HeaderText = "Strasse"
    Me.Strasse.Name = "Strasse"
    '
    'PostalCodeColumn
    '
    Me.PostalCodeColumn.DataPropertyName = "PLZ"
    Me.PostalCodeColumn.HeaderText = "PLZ"
    Me.PostalCodeColumn.Name = "PLZ"
    '
    'CityColumn
    '
    Me.CityColumn.DataPropertyName = "Ort"
    Me.CityColumn.HeaderText = "Ort"
    Me.CityColumn.Name = "Ort"
    '
    'Zeit_Start
    '
    Me.Zeit_Start.DataPropertyName = "Zeit_Start"
    Me.Zeit_Start.HeaderText = "Zeit Start"
    Me.Zeit_Start.Name = "Zeit_Start"
    Me.Zeit_Start.Width = 56
    '
    'Zeit_Ende
    '
    Me.Zeit_Ende.DataPropertyName = "Zeit_Ende"
    Me.Zeit_Ende.HeaderText = "Zeit Ende"
    Me.Zeit_Ende.Name = "Zeit_Ende"
    Me.Zeit_Ende.Width = 59
    '
    'GPS_Start
    '
    Me.GPS_Start.DataPropertyName = "GPS_Start"
    Me.GPS_Start.HeaderText = "GPS Start"
    Me.GPS_Start.Name = "GPS_Start"
    Me.GPS_Start.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GPS_Start.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.GPS_Start.Visible = False
    Me.GPS_Start.Width = 60
    '
    'GPS_Ende
    '
    Me.GPS_Ende.DataPropertyName = "GPS_Ende"
    Me.GPS_Ende.HeaderText = "GPS Ende"
    Me.GPS_Ende.Name = "GPS_Ende"
    Me.GPS_Ende.Visible = False
    Me.GPS_Ende.Width = 82
    '
    'MonteurID
    '
    Me.MonteurID.DataPropertyName = "MonteurID"
    Me.MonteurID.HeaderText = "MonteurID"
    Me.MonteurID.Name = "MonteurID"
    Me.MonteurID.Visible = False
    Me.MonteurID.Width = 82
    '
    'Monteur
    '
    Me.Monteur.DataPropertyName = "Monteur"
    Me.Monteur.HeaderText = "Monteur"
    Me.Monteur.Name = "Monteur"
    Me.Monteur.Width = 71
    '
    'Map
    '
    Me.Map.HeaderText = "Map"
    Me.Map.Name = "Map"
    Me.Map.Text = ""
    Me.Map.UseColumnTextForButtonValue = True
    Me.Map.Width = 34
    '
    'sgbeingrenzung
    '
    Me.sgbeingrenzung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.sgbeingrenzung.Controls.Add(Me.cmdHistoryFilter)
    Me.sgbeingrenzung.Controls.Add(Me.dtpDatumBis)
    Me.sgbeingrenzung.Controls.Add(Me.HistoryRefresh)
    Me.sgbeingrenzung.Controls.Add(Me.dtpDatumVon)
    Me.sgbeingrenzung.Controls.Add(Me.EvrovanLabel3)
    Me.sgbeingrenzung.Controls.Add(Me.EvrovanLabel2)
    Me.sgbeingrenzung.Controls.Add(Me.cbMonteur)
    Me.sgbeingrenzung.Controls.Add(Me.EvrovanLabel1)
    Me.sgbeingrenzung.Location = New System.Drawing.Point(8, 6)
    Me.sgbeingrenzung.Name = "sgbeingrenzung"
    Me.sgbeingrenzung.Size = New System.Drawing.Size(950, 54)
    Me.sgbeingrenzung.EvrovanScalingEnabled = True
    Me.sgbeingrenzung.TabIndex = 2
    Me.sgbeingrenzung.TabStop = False
    Me.sgbeingrenzung.Text = "Eingrenzung"
    '
    'cmdHistoryFilter
    '
    Me.cmdHistoryFilter.Image = CType(resources.GetObject("cmdHistoryFilter.Image"), System.Drawing.Image)
    Me.cmdHistoryFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdHistoryFilter.Location = New System.Drawing.Point(728, 16)
    Me.cmdHistoryFilter.Name = "cmdHistoryFilter"
    Me.cmdHistoryFilter.Size = New System.Drawing.Size(105, 32)
    Me.cmdHistoryFilter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.cmdHistoryFilter.EvrovanClickOnEnter = False
    Me.cmdHistoryFilter.EvrovanImageKey = "Vorschau"
    Me.cmdHistoryFilter.TabIndex = 10
    Me.cmdHistoryFilter.Text = "Filtern"
    Me.cmdHistoryFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.cmdHistoryFilter.UseVisualStyleBackColor = True
    '
    'dtpDatumBis
    '
    Me.dtpDatumBis.Location = New System.Drawing.Point(516, 21)
    Me.dtpDatumBis.Name = "dtpDatumBis"
    Me.dtpDatumBis.Size = New System.Drawing.Size(200, 20)
    Me.dtpDatumBis.TabIndex = 9
    '
    'HistoryRefresh
    '
    Me.HistoryRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.HistoryRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.HistoryRefresh.Location = New System.Drawing.Point(839, 16)
    Me.HistoryRefresh.Name = "HistoryRefresh"
    Me.HistoryRefresh.Size = New System.Drawing.Size(105, 32)
    Me.HistoryRefresh.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
    Me.HistoryRefresh.EvrovanClickOnEnter = False
    Me.HistoryRefresh.EvrovanImageKey = ""
    Me.HistoryRefresh.TabIndex = 1
    Me.HistoryRefresh.Text = "Alles Anzeigen"
    Me.HistoryRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.HistoryRefresh.UseVisualStyleBackColor = True
    '
    'dtpDatumVon
    '
    Me.dtpDatumVon.Location = New System.Drawing.Point(250, 21)
    Me.dtpDatumVon.Name = "dtpDatumVon"
    Me.dtpDatumVon.Size = New System.Drawing.Size(200, 20)
    Me.dtpDatumVon.TabIndex = 8
    Me.dtpDatumVon.Value = New Date(2012, 1, 1, 0, 0, 0, 0)
    '
    'EvrovanLabel3
    '
    Me.EvrovanLabel3.AutoSize = True
    Me.EvrovanLabel3.Location = New System.Drawing.Point(456, 24)
    Me.EvrovanLabel3.Name = "EvrovanLabel3"
    Me.EvrovanLabel3.Size = New System.Drawing.Size(54, 13)
    Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel3.TabIndex = 6
    Me.EvrovanLabel3.Text = "Datum bis"
    '
    'EvrovanLabel2
    '
    Me.EvrovanLabel2.AutoSize = True
    Me.EvrovanLabel2.Location = New System.Drawing.Point(185, 24)
    Me.EvrovanLabel2.Name = "EvrovanLabel2"
    Me.EvrovanLabel2.Size = New System.Drawing.Size(59, 13)
    Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel2.TabIndex = 5
    Me.EvrovanLabel2.Text = "Datum von"
    '
    'cbMonteur
    '
    Me.cbMonteur.FormattingEnabled = True
    Me.cbMonteur.Location = New System.Drawing.Point(58, 20)
    Me.cbMonteur.Name = "cbMonteur"
    Me.cbMonteur.Size = New System.Drawing.Size(121, 21)
    Me.cbMonteur.TabIndex = 1
    '
    'EvrovanLabel1
    '
    Me.EvrovanLabel1.AutoSize = True
    Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 23)
    Me.EvrovanLabel1.Name = "EvrovanLabel1"
    Me.EvrovanLabel1.Size = New System.Drawing.Size(46, 13)
    Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
    Me.EvrovanLabel1.TabIndex = 0
    Me.EvrovanLabel1.Text = "Monteur"
    '
    'txtImport
    '
    Me.txtImport.Controls.Add(Me.SFHImport)
    Me.txtImport.Location = New System.Drawing.Point(4, 22)
    Me.txtImport.Name = "txtImport"
    Me.txtImport.Padding = New System.Windows.Forms.Padding(3)
    Me.txtImport.Size = New System.Drawing.Size(965, 657)
    Me.txtImport.TabIndex = 2
    Me.txtImport.Text = "Import"
    Me.txtImport.UseVisualStyleBackColor = True
    '
    'SFHImport
    '
    Me.SFHImport.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SFHImport.Location = New System.Drawing.Point(3, 3)
    Me.SFHImport.Name = "SFHImport"
    Me.SFHImport.Size = New System.Drawing.Size(959, 651)
    Me.SFHImport.SubForm = Nothing
    Me.SFHImport.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
    Me.SFHImport.SubFormOhneClose = Nothing
    Me.SFHImport.TabIndex = 0
    '
    'frmMain
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(974, 687)
    Me.Controls.Add(Me.TabControl)
    Me.Name = "frmMain"
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = 2
    Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
    Me.Text = "Mobile Zeiterfassung - 25.05.2012"
    Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
    Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
    Me.EvrovanSplitContainer1.ResumeLayout(False)
    Me.EvrovanGroupBox7.ResumeLayout(False)
    CType(Me.EvrovanBindingNavigator6, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanBindingNavigator6.ResumeLayout(False)
    Me.EvrovanBindingNavigator6.PerformLayout()
    CType(Me.BS_Gruppe, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridGruppe, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
    Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
    Me.EvrovanSplitContainer2.ResumeLayout(False)
    Me.SplitContainerMonteur.Panel1.ResumeLayout(False)
    Me.SplitContainerMonteur.Panel2.ResumeLayout(False)
    Me.SplitContainerMonteur.ResumeLayout(False)
    Me.EvrovanGroupBox6.ResumeLayout(False)
    CType(Me.EvrovanBindingNavigator7, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanBindingNavigator7.ResumeLayout(False)
    Me.EvrovanBindingNavigator7.PerformLayout()
    CType(Me.BS_Monteur, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridMonteur, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.EvrovanBindingNavDD, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanBindingNavDD.ResumeLayout(False)
    Me.EvrovanBindingNavDD.PerformLayout()
    CType(Me.BS_MonteurDD, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridMonteurDD, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanGroupBox5.ResumeLayout(False)
    CType(Me.EvrovanBindingNavigator5, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanBindingNavigator5.ResumeLayout(False)
    Me.EvrovanBindingNavigator5.PerformLayout()
    CType(Me.BS_Projekte, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridProjekte, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BS_ProjekteVerg, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BS_EZLohnarten, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BS_MonteurAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BS_MonteurVerg, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.miniToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabControl.ResumeLayout(False)
    Me.ExImport.ResumeLayout(False)
    Me.History.ResumeLayout(False)
    Me.sgbGridHistory.ResumeLayout(False)
    CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.EvrovanBindingNavigator1.ResumeLayout(False)
    Me.EvrovanBindingNavigator1.PerformLayout()
    CType(Me.BS_History, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridHistory, System.ComponentModel.ISupportInitialize).EndInit()
    Me.sgbeingrenzung.ResumeLayout(False)
    Me.sgbeingrenzung.PerformLayout()
    Me.txtImport.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
