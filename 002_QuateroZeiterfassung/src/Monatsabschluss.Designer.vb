Partial Class Monatsabschluss
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumn1 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer
        Me.gbMitarbeiter = New Quatero.Controls.EvrovanGroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.dgvMitarbeiter = New Quatero.Controls.EvrovanDataGridView
        Me.bnMitarbeiter = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSMitarbeiter = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.NUDJahr = New DevExpress.XtraEditors.DateEdit
        Me.bnDatum = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSDatum = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.dgvDatum = New Quatero.Controls.EvrovanDataGridView
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.lbÜ6 = New Quatero.Controls.evrovanLabel
        Me.txtÜ6 = New Quatero.Controls.EvrovanTextBox
        Me.Ü6StMulti = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel77 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel78 = New Quatero.Controls.evrovanLabel
        Me.lbÜ5 = New Quatero.Controls.evrovanLabel
        Me.txtÜ5 = New Quatero.Controls.EvrovanTextBox
        Me.Ü5StMulti = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel73 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel75 = New Quatero.Controls.evrovanLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbÜ2 = New Quatero.Controls.evrovanLabel
        Me.lbÜ4 = New Quatero.Controls.evrovanLabel
        Me.lbÜ3 = New Quatero.Controls.evrovanLabel
        Me.lbÜ1 = New Quatero.Controls.evrovanLabel
        Me.txtZeitAusgleich = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel30 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel29 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel28 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel27 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel26 = New Quatero.Controls.evrovanLabel
        Me.txtLeistungsstunden = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel25 = New Quatero.Controls.evrovanLabel
        Me.lbPZeitausgleich = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel23 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel22 = New Quatero.Controls.evrovanLabel
        Me.txtKrank = New Quatero.Controls.EvrovanTextBox
        Me.txtUrlaub = New Quatero.Controls.EvrovanTextBox
        Me.txtIstAZ = New Quatero.Controls.EvrovanTextBox
        Me.lbZeitausgleich = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel20 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel19 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel18 = New Quatero.Controls.evrovanLabel
        Me.txtÜ4 = New Quatero.Controls.EvrovanTextBox
        Me.Ü4StMulti = New Quatero.Controls.EvrovanTextBox
        Me.txtSollAZ = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel
        Me.txtÜ3 = New Quatero.Controls.EvrovanTextBox
        Me.txtÜ2 = New Quatero.Controls.EvrovanTextBox
        Me.txtÜ1 = New Quatero.Controls.EvrovanTextBox
        Me.Ü3StMulti = New Quatero.Controls.EvrovanTextBox
        Me.Ü2StMulti = New Quatero.Controls.EvrovanTextBox
        Me.Ü1StMulti = New Quatero.Controls.EvrovanTextBox
        Me.txtÜberstunden = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel
        Me.txtNormalstunden = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.lblNormalstunden = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanLabel74 = New Quatero.Controls.evrovanLabel
        Me.txtFeiertag = New Quatero.Controls.EvrovanTextBox
        Me.lblFeiertag = New Quatero.Controls.evrovanLabel
        Me.btnAbschließen = New Quatero.Controls.EvrovanButton
        Me.EvrovanLabel72 = New Quatero.Controls.evrovanLabel
        Me.txtSonntag = New Quatero.Controls.EvrovanTextBox
        Me.lblSonntag = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel70 = New Quatero.Controls.evrovanLabel
        Me.txtSamstag = New Quatero.Controls.EvrovanTextBox
        Me.lblSamstage = New Quatero.Controls.evrovanLabel
        Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox
        Me.dgrvAusloese = New Quatero.Controls.EvrovanDataGridView
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Anzahl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Betrag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gesamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.txtUeStdManTage = New Quatero.Controls.EvrovanTextBox
        Me.txtUrlaubManTage = New Quatero.Controls.EvrovanTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblUrlaubNeu = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel34 = New Quatero.Controls.evrovanLabel
        Me.txtUrlaubNeu = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel69 = New Quatero.Controls.evrovanLabel
        Me.lbUrlaubMan = New Quatero.Controls.evrovanLabel
        Me.txtUrlaubMan = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel24 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel21 = New Quatero.Controls.evrovanLabel
        Me.lbgenZA = New Quatero.Controls.evrovanLabel
        Me.lbAusÜst = New Quatero.Controls.evrovanLabel
        Me.lbÜstNÜ = New Quatero.Controls.evrovanLabel
        Me.lbÜstMan = New Quatero.Controls.evrovanLabel
        Me.lbÜst = New Quatero.Controls.evrovanLabel
        Me.lbÜstAÜ = New Quatero.Controls.evrovanLabel
        Me.lbKrankNÜ = New Quatero.Controls.evrovanLabel
        Me.lbKrank = New Quatero.Controls.evrovanLabel
        Me.lbKrankAÜ = New Quatero.Controls.evrovanLabel
        Me.lbUrlaubNÜ = New Quatero.Controls.evrovanLabel
        Me.lbUrlaubAÜ = New Quatero.Controls.evrovanLabel
        Me.lblUrlaub = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel68 = New Quatero.Controls.evrovanLabel
        Me.txtÜStdNÜ = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel66 = New Quatero.Controls.evrovanLabel
        Me.txtgenZeitAG = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel67 = New Quatero.Controls.evrovanLabel
        Me.txtBezÜStd = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel63 = New Quatero.Controls.evrovanLabel
        Me.txtÜStdMan = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel64 = New Quatero.Controls.evrovanLabel
        Me.txtÜStdAM = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel65 = New Quatero.Controls.evrovanLabel
        Me.txtÜStdVM = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel60 = New Quatero.Controls.evrovanLabel
        Me.txtKrankÜ = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel61 = New Quatero.Controls.evrovanLabel
        Me.txtKrankAM = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel62 = New Quatero.Controls.evrovanLabel
        Me.txtKrankVM = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel59 = New Quatero.Controls.evrovanLabel
        Me.txtUrlaubÜ = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel58 = New Quatero.Controls.evrovanLabel
        Me.txtUrlaubAM = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel57 = New Quatero.Controls.evrovanLabel
        Me.txtUrlaubVM = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel56 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel55 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel54 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel50 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel51 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel52 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel53 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel46 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel47 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel48 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel49 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel45 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel31 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel17 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.EvrovanLabel44 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel43 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel42 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel41 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel40 = New Quatero.Controls.evrovanLabel
        Me.txtZeitKonto = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel39 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel38 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel37 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel36 = New Quatero.Controls.evrovanLabel
        Me.txtAuszuZahlÜbStunden = New Quatero.Controls.EvrovanTextBox
        Me.txtZeitausgleich2 = New Quatero.Controls.EvrovanTextBox
        Me.txtSollarbeitszeit2 = New Quatero.Controls.EvrovanTextBox
        Me.txtLeistungsstunden2 = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel35 = New Quatero.Controls.evrovanLabel
        Me.lbZeitA = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel33 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel32 = New Quatero.Controls.evrovanLabel
        Me.BWLoadMonatsZahlen = New System.ComponentModel.BackgroundWorker
        Me.BWLoadGesamtUebersicht = New System.ComponentModel.BackgroundWorker
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.EvrovanSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        Me.gbMitarbeiter.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgvMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bnMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnMitarbeiter.SuspendLayout()
        CType(Me.BSMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.NUDJahr.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDJahr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bnDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnDatum.SuspendLayout()
        CType(Me.BSDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.EvrovanGroupBox6.SuspendLayout()
        CType(Me.dgrvAusloese, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.SuspendLayout()
        'EvrovanSplitContainer1
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        'EvrovanSplitContainer1.Panel1
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanSplitContainer2)
        'EvrovanSplitContainer1.Panel2
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1176, 880)
        Me.EvrovanSplitContainer1.SplitterDistance = 361
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = CType(0, Quatero.Controls.EvrovanSplitContainerSaveOption)
        Me.EvrovanSplitContainer1.TabIndex = 0
        'EvrovanSplitContainer2
        Me.EvrovanSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        'EvrovanSplitContainer2.Panel1
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.gbMitarbeiter)
        'EvrovanSplitContainer2.Panel2
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.EvrovanGroupBox1)
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(361, 880)
        Me.EvrovanSplitContainer2.SplitterDistance = 164
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = CType(0, Quatero.Controls.EvrovanSplitContainerSaveOption)
        Me.EvrovanSplitContainer2.TabIndex = 0
        'gbMitarbeiter
        Me.gbMitarbeiter.Controls.Add(Me.TableLayoutPanel2)
        Me.gbMitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMitarbeiter.Location = New System.Drawing.Point(0, 0)
        Me.gbMitarbeiter.Name = "gbMitarbeiter"
        Me.gbMitarbeiter.Size = New System.Drawing.Size(164, 880)
        Me.gbMitarbeiter.EvrovanScalingEnabled = True
        Me.gbMitarbeiter.TabIndex = 0
        Me.gbMitarbeiter.TabStop = False
        Me.gbMitarbeiter.Text = "Mitarbeiter"
        'TableLayoutPanel2
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.dgvMitarbeiter, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.bnMitarbeiter, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(158, 861)
        Me.TableLayoutPanel2.TabIndex = 2
        'dgvMitarbeiter
        Me.dgvMitarbeiter.AllowUserToAddRows = False
        Me.dgvMitarbeiter.AllowUserToDeleteRows = False
        Me.dgvMitarbeiter.AllowUserToResizeRows = False
        Me.dgvMitarbeiter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMitarbeiter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvMitarbeiter.Location = New System.Drawing.Point(3, 3)
        Me.dgvMitarbeiter.MultiSelect = False
        Me.dgvMitarbeiter.Name = "dgvMitarbeiter"
        Me.dgvMitarbeiter.RowHeadersVisible = False
        Me.dgvMitarbeiter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMitarbeiter.ShowCellToolTips = False
        Me.dgvMitarbeiter.Size = New System.Drawing.Size(152, 830)
        Me.dgvMitarbeiter.EvrovanDGVColsNotInvisible = New String(-1) {}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Name"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Mitarbeiter"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        Me.dgvMitarbeiter.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.dgvMitarbeiter.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.dgvMitarbeiter.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.dgvMitarbeiter.EvrovanDGVEditColumns = Nothing
        Me.dgvMitarbeiter.EvrovanDGVEnableFilter = True
        Me.dgvMitarbeiter.EvrovanDGVRegistryKey = "EvrovanForm_dgvMitarbeiter"
        Me.dgvMitarbeiter.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.dgvMitarbeiter.EvrovanDGVStyle = True
        Me.dgvMitarbeiter.TabIndex = 0
        'bnMitarbeiter
        Me.bnMitarbeiter.AddNewItem = Nothing
        Me.bnMitarbeiter.AutoSize = False
        Me.bnMitarbeiter.BindingSource = Me.BSMitarbeiter
        Me.bnMitarbeiter.CountItem = Me.BindingNavigatorCountItem
        Me.bnMitarbeiter.CountItemFormat = "{0} Sätze"
        Me.bnMitarbeiter.DeleteItem = Nothing
        Me.bnMitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bnMitarbeiter.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnMitarbeiter.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bnMitarbeiter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bnMitarbeiter.Location = New System.Drawing.Point(0, 836)
        Me.bnMitarbeiter.MoveFirstItem = Nothing
        Me.bnMitarbeiter.MoveLastItem = Nothing
        Me.bnMitarbeiter.MoveNextItem = Nothing
        Me.bnMitarbeiter.MovePreviousItem = Nothing
        Me.bnMitarbeiter.Name = "bnMitarbeiter"
        Me.bnMitarbeiter.PositionItem = Nothing
        Me.bnMitarbeiter.Size = New System.Drawing.Size(158, 25)
        Me.bnMitarbeiter.TabIndex = 1
        Me.bnMitarbeiter.Text = "EvrovanBindingNavigator1"
        'BindingNavigatorCountItem
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        'EvrovanGroupBox1
        Me.EvrovanGroupBox1.Controls.Add(Me.TableLayoutPanel3)
        Me.EvrovanGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(193, 880)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Monat/Jahr"
        'TableLayoutPanel3
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.NUDJahr, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.bnDatum, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.dgvDatum, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(187, 861)
        Me.TableLayoutPanel3.TabIndex = 3
        'NUDJahr
        Me.NUDJahr.Dock = System.Windows.Forms.DockStyle.Top
        Me.NUDJahr.EditValue = New Date(2018, 1, 17, 0, 0, 0, 0)
        Me.NUDJahr.Location = New System.Drawing.Point(3, 3)
        Me.NUDJahr.Name = "NUDJahr"
        Me.NUDJahr.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.NUDJahr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.NUDJahr.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.NUDJahr.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.NUDJahr.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.NUDJahr.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.NUDJahr.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.NUDJahr.Properties.CalendarTimeProperties.Mask.EditMask = "Y"
        Me.NUDJahr.Properties.DisplayFormat.FormatString = "yyyy"
        Me.NUDJahr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.NUDJahr.Properties.EditFormat.FormatString = "yyyy"
        Me.NUDJahr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.NUDJahr.Properties.Mask.EditMask = "yyyy"
        Me.NUDJahr.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearsGroupView
        Me.NUDJahr.Properties.VistaCalendarViewStyle = DevExpress.XtraEditors.VistaCalendarViewStyle.YearsGroupView
        Me.NUDJahr.Size = New System.Drawing.Size(181, 20)
        Me.NUDJahr.TabIndex = 1
        'bnDatum
        Me.bnDatum.AddNewItem = Nothing
        Me.bnDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnDatum.AutoSize = False
        Me.bnDatum.BindingSource = Me.BSDatum
        Me.bnDatum.CountItem = Me.ToolStripLabel1
        Me.bnDatum.CountItemFormat = "{0} Sätze"
        Me.bnDatum.DeleteItem = Nothing
        Me.bnDatum.Dock = System.Windows.Forms.DockStyle.None
        Me.bnDatum.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnDatum.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bnDatum.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1})
        Me.bnDatum.Location = New System.Drawing.Point(0, 836)
        Me.bnDatum.MoveFirstItem = Nothing
        Me.bnDatum.MoveLastItem = Nothing
        Me.bnDatum.MoveNextItem = Nothing
        Me.bnDatum.MovePreviousItem = Nothing
        Me.bnDatum.Name = "bnDatum"
        Me.bnDatum.PositionItem = Nothing
        Me.bnDatum.Size = New System.Drawing.Size(187, 25)
        Me.bnDatum.TabIndex = 2
        Me.bnDatum.Text = "EvrovanBindingNavigator2"
        'ToolStripLabel1
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        'dgvDatum
        Me.dgvDatum.AllowUserToAddRows = False
        Me.dgvDatum.AllowUserToDeleteRows = False
        Me.dgvDatum.AllowUserToResizeRows = False
        Me.dgvDatum.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDatum.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDatum.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDatum.Location = New System.Drawing.Point(3, 29)
        Me.dgvDatum.MultiSelect = False
        Me.dgvDatum.Name = "dgvDatum"
        Me.dgvDatum.RowHeadersVisible = False
        Me.dgvDatum.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDatum.ShowCellToolTips = False
        Me.dgvDatum.Size = New System.Drawing.Size(181, 804)
        Me.dgvDatum.EvrovanAllowUsersToSortColumns = False
        Me.dgvDatum.EvrovanDGVColsNotInvisible = Nothing
        Me.dgvDatum.EvrovanDGVEditColumns = Nothing
        Me.dgvDatum.EvrovanDGVRegistryKey = "EvrovanForm_dgvDatum"
        Me.dgvDatum.EvrovanDGVSaveOption = CType(3, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.dgvDatum.EvrovanDGVStyle = True
        Me.dgvDatum.TabIndex = 1
        'TableLayoutPanel1
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.TableLayoutPanel1.AutoScrollMinSize = New System.Drawing.Size(780, 850)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 325.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox6, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox4, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 445.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 205.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(811, 880)
        Me.TableLayoutPanel1.TabIndex = 67
        'EvrovanGroupBox2
        Me.EvrovanGroupBox2.Controls.Add(Me.lbÜ6)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜ6)
        Me.EvrovanGroupBox2.Controls.Add(Me.Ü6StMulti)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel77)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel78)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbÜ5)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜ5)
        Me.EvrovanGroupBox2.Controls.Add(Me.Ü5StMulti)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel73)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel75)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label9)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label8)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbÜ2)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbÜ4)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbÜ3)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbÜ1)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtZeitAusgleich)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel30)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel29)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel28)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel27)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel26)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtLeistungsstunden)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel25)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbPZeitausgleich)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel23)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel22)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtKrank)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtUrlaub)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtIstAZ)
        Me.EvrovanGroupBox2.Controls.Add(Me.lbZeitausgleich)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel20)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel19)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel18)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜ4)
        Me.EvrovanGroupBox2.Controls.Add(Me.Ü4StMulti)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtSollAZ)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel15)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel14)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel11)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel12)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel13)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel10)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜ3)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜ2)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜ1)
        Me.EvrovanGroupBox2.Controls.Add(Me.Ü3StMulti)
        Me.EvrovanGroupBox2.Controls.Add(Me.Ü2StMulti)
        Me.EvrovanGroupBox2.Controls.Add(Me.Ü1StMulti)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtÜberstunden)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel9)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtNormalstunden)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel8)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblNormalstunden)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(319, 439)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 0
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Monatszahlen"
        'lbÜ6
        Me.lbÜ6.AutoSize = True
        Me.lbÜ6.Location = New System.Drawing.Point(69, 238)
        Me.lbÜ6.Name = "lbÜ6"
        Me.lbÜ6.Size = New System.Drawing.Size(13, 13)
        Me.lbÜ6.EvrovanWährungAnzeigen = False
        Me.lbÜ6.TabIndex = 65
        Me.lbÜ6.Text = "1"
        'txtÜ6
        Me.txtÜ6.Location = New System.Drawing.Point(109, 235)
        Me.txtÜ6.Name = "txtÜ6"
        Me.txtÜ6.ReadOnly = True
        Me.txtÜ6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtÜ6.Size = New System.Drawing.Size(60, 20)
        Me.txtÜ6.EvrovanDataBoundProzentBox = False
        Me.txtÜ6.EvrovanFormatEnabled = True
        Me.txtÜ6.EvrovanFormatString = "#,##0.00"
        Me.txtÜ6.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜ6.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ6.EvrovanOnFocusTextSelected = False
        Me.txtÜ6.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ6.EvrovanProzentText = "0,00000"
        Me.txtÜ6.EvrovanSetDefaultValue = False
        Me.txtÜ6.EvrovanWinContextMenuEnabled = True
        Me.txtÜ6.TabIndex = 63
        Me.txtÜ6.TabStop = False
        'Ü6StMulti
        Me.Ü6StMulti.Location = New System.Drawing.Point(184, 235)
        Me.Ü6StMulti.Name = "Ü6StMulti"
        Me.Ü6StMulti.ReadOnly = True
        Me.Ü6StMulti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ü6StMulti.Size = New System.Drawing.Size(100, 20)
        Me.Ü6StMulti.EvrovanDataBoundProzentBox = False
        Me.Ü6StMulti.EvrovanFormatEnabled = True
        Me.Ü6StMulti.EvrovanFormatString = "#,##0.00"
        Me.Ü6StMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Ü6StMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.Ü6StMulti.EvrovanOnFocusTextSelected = False
        Me.Ü6StMulti.EvrovanProzentAusgabeAktivieren = False
        Me.Ü6StMulti.EvrovanProzentText = "0,00000"
        Me.Ü6StMulti.EvrovanSetDefaultValue = False
        Me.Ü6StMulti.EvrovanWinContextMenuEnabled = True
        Me.Ü6StMulti.TabIndex = 62
        Me.Ü6StMulti.TabStop = False
        Me.Ü6StMulti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel77
        Me.EvrovanLabel77.AutoSize = True
        Me.EvrovanLabel77.Location = New System.Drawing.Point(286, 238)
        Me.EvrovanLabel77.Name = "EvrovanLabel77"
        Me.EvrovanLabel77.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel77.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel77.TabIndex = 64
        Me.EvrovanLabel77.Text = "h"
        'EvrovanLabel78
        Me.EvrovanLabel78.AutoSize = True
        Me.EvrovanLabel78.Location = New System.Drawing.Point(38, 238)
        Me.EvrovanLabel78.Name = "EvrovanLabel78"
        Me.EvrovanLabel78.Size = New System.Drawing.Size(33, 13)
        Me.EvrovanLabel78.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel78.TabIndex = 61
        Me.EvrovanLabel78.Text = "Ü6 = "
        'lbÜ5
        Me.lbÜ5.AutoSize = True
        Me.lbÜ5.Location = New System.Drawing.Point(69, 212)
        Me.lbÜ5.Name = "lbÜ5"
        Me.lbÜ5.Size = New System.Drawing.Size(13, 13)
        Me.lbÜ5.EvrovanWährungAnzeigen = False
        Me.lbÜ5.TabIndex = 60
        Me.lbÜ5.Text = "1"
        'txtÜ5
        Me.txtÜ5.Location = New System.Drawing.Point(109, 209)
        Me.txtÜ5.Name = "txtÜ5"
        Me.txtÜ5.ReadOnly = True
        Me.txtÜ5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtÜ5.Size = New System.Drawing.Size(60, 20)
        Me.txtÜ5.EvrovanDataBoundProzentBox = False
        Me.txtÜ5.EvrovanFormatEnabled = True
        Me.txtÜ5.EvrovanFormatString = "#,##0.00"
        Me.txtÜ5.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜ5.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ5.EvrovanOnFocusTextSelected = False
        Me.txtÜ5.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ5.EvrovanProzentText = "0,00000"
        Me.txtÜ5.EvrovanSetDefaultValue = False
        Me.txtÜ5.EvrovanWinContextMenuEnabled = True
        Me.txtÜ5.TabIndex = 58
        Me.txtÜ5.TabStop = False
        'Ü5StMulti
        Me.Ü5StMulti.Location = New System.Drawing.Point(184, 209)
        Me.Ü5StMulti.Name = "Ü5StMulti"
        Me.Ü5StMulti.ReadOnly = True
        Me.Ü5StMulti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ü5StMulti.Size = New System.Drawing.Size(100, 20)
        Me.Ü5StMulti.EvrovanDataBoundProzentBox = False
        Me.Ü5StMulti.EvrovanFormatEnabled = True
        Me.Ü5StMulti.EvrovanFormatString = "#,##0.00"
        Me.Ü5StMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Ü5StMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.Ü5StMulti.EvrovanOnFocusTextSelected = False
        Me.Ü5StMulti.EvrovanProzentAusgabeAktivieren = False
        Me.Ü5StMulti.EvrovanProzentText = "0,00000"
        Me.Ü5StMulti.EvrovanSetDefaultValue = False
        Me.Ü5StMulti.EvrovanWinContextMenuEnabled = True
        Me.Ü5StMulti.TabIndex = 57
        Me.Ü5StMulti.TabStop = False
        Me.Ü5StMulti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel73
        Me.EvrovanLabel73.AutoSize = True
        Me.EvrovanLabel73.Location = New System.Drawing.Point(286, 212)
        Me.EvrovanLabel73.Name = "EvrovanLabel73"
        Me.EvrovanLabel73.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel73.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel73.TabIndex = 59
        Me.EvrovanLabel73.Text = "h"
        'EvrovanLabel75
        Me.EvrovanLabel75.AutoSize = True
        Me.EvrovanLabel75.Location = New System.Drawing.Point(38, 212)
        Me.EvrovanLabel75.Name = "EvrovanLabel75"
        Me.EvrovanLabel75.Size = New System.Drawing.Size(33, 13)
        Me.EvrovanLabel75.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel75.TabIndex = 56
        Me.EvrovanLabel75.Text = "Ü5 = "
        'Label9
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(182, 414)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 1)
        Me.Label9.TabIndex = 55
        'Label8
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(182, 409)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 1)
        Me.Label8.TabIndex = 54
        'Label3
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(22, 369)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(280, 1)
        Me.Label3.TabIndex = 53
        'Label2
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(22, 260)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 1)
        Me.Label2.TabIndex = 52
        'Label1
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(22, 51)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 1)
        Me.Label1.TabIndex = 51
        'lbÜ2
        Me.lbÜ2.AutoSize = True
        Me.lbÜ2.Location = New System.Drawing.Point(69, 134)
        Me.lbÜ2.Name = "lbÜ2"
        Me.lbÜ2.Size = New System.Drawing.Size(13, 13)
        Me.lbÜ2.EvrovanWährungAnzeigen = False
        Me.lbÜ2.TabIndex = 50
        Me.lbÜ2.Text = "1"
        'lbÜ4
        Me.lbÜ4.AutoSize = True
        Me.lbÜ4.Location = New System.Drawing.Point(69, 186)
        Me.lbÜ4.Name = "lbÜ4"
        Me.lbÜ4.Size = New System.Drawing.Size(13, 13)
        Me.lbÜ4.EvrovanWährungAnzeigen = False
        Me.lbÜ4.TabIndex = 49
        Me.lbÜ4.Text = "1"
        'lbÜ3
        Me.lbÜ3.AutoSize = True
        Me.lbÜ3.Location = New System.Drawing.Point(69, 160)
        Me.lbÜ3.Name = "lbÜ3"
        Me.lbÜ3.Size = New System.Drawing.Size(13, 13)
        Me.lbÜ3.EvrovanWährungAnzeigen = False
        Me.lbÜ3.TabIndex = 48
        Me.lbÜ3.Text = "1"
        'lbÜ1
        Me.lbÜ1.AutoSize = True
        Me.lbÜ1.Location = New System.Drawing.Point(69, 110)
        Me.lbÜ1.Name = "lbÜ1"
        Me.lbÜ1.Size = New System.Drawing.Size(13, 13)
        Me.lbÜ1.EvrovanWährungAnzeigen = False
        Me.lbÜ1.TabIndex = 47
        Me.lbÜ1.Text = "1"
        'txtZeitAusgleich
        Me.txtZeitAusgleich.Location = New System.Drawing.Point(184, 346)
        Me.txtZeitAusgleich.Name = "txtZeitAusgleich"
        Me.txtZeitAusgleich.ReadOnly = True
        Me.txtZeitAusgleich.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZeitAusgleich.Size = New System.Drawing.Size(100, 20)
        Me.txtZeitAusgleich.EvrovanDataBoundProzentBox = False
        Me.txtZeitAusgleich.EvrovanFormatEnabled = True
        Me.txtZeitAusgleich.EvrovanFormatString = "#,##0.00"
        Me.txtZeitAusgleich.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtZeitAusgleich.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZeitAusgleich.EvrovanOnFocusTextSelected = False
        Me.txtZeitAusgleich.EvrovanProzentAusgabeAktivieren = False
        Me.txtZeitAusgleich.EvrovanProzentText = "0,00000"
        Me.txtZeitAusgleich.EvrovanSetDefaultValue = False
        Me.txtZeitAusgleich.EvrovanWinContextMenuEnabled = True
        Me.txtZeitAusgleich.TabIndex = 35
        Me.txtZeitAusgleich.TabStop = False
        Me.txtZeitAusgleich.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel30
        Me.EvrovanLabel30.AutoSize = True
        Me.EvrovanLabel30.Location = New System.Drawing.Point(286, 390)
        Me.EvrovanLabel30.Name = "EvrovanLabel30"
        Me.EvrovanLabel30.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel30.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel30.TabIndex = 45
        Me.EvrovanLabel30.Text = "h"
        'EvrovanLabel29
        Me.EvrovanLabel29.AutoSize = True
        Me.EvrovanLabel29.Location = New System.Drawing.Point(286, 349)
        Me.EvrovanLabel29.Name = "EvrovanLabel29"
        Me.EvrovanLabel29.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel29.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel29.TabIndex = 44
        Me.EvrovanLabel29.Text = "h"
        'EvrovanLabel28
        Me.EvrovanLabel28.AutoSize = True
        Me.EvrovanLabel28.Location = New System.Drawing.Point(286, 323)
        Me.EvrovanLabel28.Name = "EvrovanLabel28"
        Me.EvrovanLabel28.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel28.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel28.TabIndex = 43
        Me.EvrovanLabel28.Text = "h"
        'EvrovanLabel27
        Me.EvrovanLabel27.AutoSize = True
        Me.EvrovanLabel27.Location = New System.Drawing.Point(286, 297)
        Me.EvrovanLabel27.Name = "EvrovanLabel27"
        Me.EvrovanLabel27.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel27.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel27.TabIndex = 42
        Me.EvrovanLabel27.Text = "h"
        'EvrovanLabel26
        Me.EvrovanLabel26.AutoSize = True
        Me.EvrovanLabel26.Location = New System.Drawing.Point(286, 271)
        Me.EvrovanLabel26.Name = "EvrovanLabel26"
        Me.EvrovanLabel26.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel26.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel26.TabIndex = 41
        Me.EvrovanLabel26.Text = "h"
        'txtLeistungsstunden
        Me.txtLeistungsstunden.Location = New System.Drawing.Point(184, 386)
        Me.txtLeistungsstunden.Name = "txtLeistungsstunden"
        Me.txtLeistungsstunden.ReadOnly = True
        Me.txtLeistungsstunden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeistungsstunden.Size = New System.Drawing.Size(100, 20)
        Me.txtLeistungsstunden.EvrovanDataBoundProzentBox = False
        Me.txtLeistungsstunden.EvrovanFormatEnabled = True
        Me.txtLeistungsstunden.EvrovanFormatString = "#,##0.00"
        Me.txtLeistungsstunden.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtLeistungsstunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLeistungsstunden.EvrovanOnFocusTextSelected = False
        Me.txtLeistungsstunden.EvrovanProzentAusgabeAktivieren = False
        Me.txtLeistungsstunden.EvrovanProzentText = "0,00000"
        Me.txtLeistungsstunden.EvrovanSetDefaultValue = False
        Me.txtLeistungsstunden.EvrovanWinContextMenuEnabled = True
        Me.txtLeistungsstunden.TabIndex = 40
        Me.txtLeistungsstunden.TabStop = False
        Me.txtLeistungsstunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel25
        Me.EvrovanLabel25.AutoSize = True
        Me.EvrovanLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel25.Location = New System.Drawing.Point(22, 392)
        Me.EvrovanLabel25.Name = "EvrovanLabel25"
        Me.EvrovanLabel25.Size = New System.Drawing.Size(106, 13)
        Me.EvrovanLabel25.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel25.TabIndex = 39
        Me.EvrovanLabel25.Text = "Leistungsstunden"
        'lbPZeitausgleich
        Me.lbPZeitausgleich.AutoSize = True
        Me.lbPZeitausgleich.Location = New System.Drawing.Point(169, 349)
        Me.lbPZeitausgleich.Name = "lbPZeitausgleich"
        Me.lbPZeitausgleich.Size = New System.Drawing.Size(13, 13)
        Me.lbPZeitausgleich.EvrovanWährungAnzeigen = False
        Me.lbPZeitausgleich.TabIndex = 38
        Me.lbPZeitausgleich.Text = "+"
        'EvrovanLabel23
        Me.EvrovanLabel23.AutoSize = True
        Me.EvrovanLabel23.Location = New System.Drawing.Point(169, 323)
        Me.EvrovanLabel23.Name = "EvrovanLabel23"
        Me.EvrovanLabel23.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel23.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel23.TabIndex = 37
        Me.EvrovanLabel23.Text = "+"
        'EvrovanLabel22
        Me.EvrovanLabel22.AutoSize = True
        Me.EvrovanLabel22.Location = New System.Drawing.Point(169, 297)
        Me.EvrovanLabel22.Name = "EvrovanLabel22"
        Me.EvrovanLabel22.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel22.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel22.TabIndex = 36
        Me.EvrovanLabel22.Text = "+"
        'txtKrank
        Me.txtKrank.Location = New System.Drawing.Point(184, 320)
        Me.txtKrank.Name = "txtKrank"
        Me.txtKrank.ReadOnly = True
        Me.txtKrank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKrank.Size = New System.Drawing.Size(100, 20)
        Me.txtKrank.EvrovanDataBoundProzentBox = False
        Me.txtKrank.EvrovanFormatEnabled = True
        Me.txtKrank.EvrovanFormatString = "#,##0.00"
        Me.txtKrank.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtKrank.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrank.EvrovanOnFocusTextSelected = False
        Me.txtKrank.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrank.EvrovanProzentText = "0,00000"
        Me.txtKrank.EvrovanSetDefaultValue = False
        Me.txtKrank.EvrovanWinContextMenuEnabled = True
        Me.txtKrank.TabIndex = 34
        Me.txtKrank.TabStop = False
        Me.txtKrank.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtUrlaub
        Me.txtUrlaub.Location = New System.Drawing.Point(184, 294)
        Me.txtUrlaub.Name = "txtUrlaub"
        Me.txtUrlaub.ReadOnly = True
        Me.txtUrlaub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaub.Size = New System.Drawing.Size(100, 20)
        Me.txtUrlaub.EvrovanDataBoundProzentBox = False
        Me.txtUrlaub.EvrovanFormatEnabled = True
        Me.txtUrlaub.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaub.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaub.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaub.EvrovanOnFocusTextSelected = False
        Me.txtUrlaub.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaub.EvrovanProzentText = "0,00000"
        Me.txtUrlaub.EvrovanSetDefaultValue = False
        Me.txtUrlaub.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaub.TabIndex = 33
        Me.txtUrlaub.TabStop = False
        Me.txtUrlaub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtIstAZ
        Me.txtIstAZ.Location = New System.Drawing.Point(184, 268)
        Me.txtIstAZ.Name = "txtIstAZ"
        Me.txtIstAZ.ReadOnly = True
        Me.txtIstAZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIstAZ.Size = New System.Drawing.Size(100, 20)
        Me.txtIstAZ.EvrovanDataBoundProzentBox = False
        Me.txtIstAZ.EvrovanFormatEnabled = True
        Me.txtIstAZ.EvrovanFormatString = "#,##0.00"
        Me.txtIstAZ.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtIstAZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIstAZ.EvrovanOnFocusTextSelected = False
        Me.txtIstAZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtIstAZ.EvrovanProzentText = "0,00000"
        Me.txtIstAZ.EvrovanSetDefaultValue = False
        Me.txtIstAZ.EvrovanWinContextMenuEnabled = True
        Me.txtIstAZ.TabIndex = 32
        Me.txtIstAZ.TabStop = False
        Me.txtIstAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lbZeitausgleich
        Me.lbZeitausgleich.AutoSize = True
        Me.lbZeitausgleich.Location = New System.Drawing.Point(22, 349)
        Me.lbZeitausgleich.Name = "lbZeitausgleich"
        Me.lbZeitausgleich.Size = New System.Drawing.Size(94, 13)
        Me.lbZeitausgleich.EvrovanWährungAnzeigen = False
        Me.lbZeitausgleich.TabIndex = 31
        Me.lbZeitausgleich.Text = "gen. Zeitausgleich"
        'EvrovanLabel20
        Me.EvrovanLabel20.AutoSize = True
        Me.EvrovanLabel20.Location = New System.Drawing.Point(22, 323)
        Me.EvrovanLabel20.Name = "EvrovanLabel20"
        Me.EvrovanLabel20.Size = New System.Drawing.Size(35, 13)
        Me.EvrovanLabel20.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel20.TabIndex = 30
        Me.EvrovanLabel20.Text = "Krank"
        'EvrovanLabel19
        Me.EvrovanLabel19.AutoSize = True
        Me.EvrovanLabel19.Location = New System.Drawing.Point(22, 297)
        Me.EvrovanLabel19.Name = "EvrovanLabel19"
        Me.EvrovanLabel19.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel19.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel19.TabIndex = 29
        Me.EvrovanLabel19.Text = "Urlaub"
        'EvrovanLabel18
        Me.EvrovanLabel18.AutoSize = True
        Me.EvrovanLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel18.Location = New System.Drawing.Point(22, 271)
        Me.EvrovanLabel18.Name = "EvrovanLabel18"
        Me.EvrovanLabel18.Size = New System.Drawing.Size(79, 13)
        Me.EvrovanLabel18.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel18.TabIndex = 28
        Me.EvrovanLabel18.Text = "Istarbeitszeit"
        'txtÜ4
        Me.txtÜ4.Location = New System.Drawing.Point(109, 183)
        Me.txtÜ4.Name = "txtÜ4"
        Me.txtÜ4.ReadOnly = True
        Me.txtÜ4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtÜ4.Size = New System.Drawing.Size(60, 20)
        Me.txtÜ4.EvrovanDataBoundProzentBox = False
        Me.txtÜ4.EvrovanFormatEnabled = True
        Me.txtÜ4.EvrovanFormatString = "#,##0.00"
        Me.txtÜ4.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜ4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ4.EvrovanOnFocusTextSelected = False
        Me.txtÜ4.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ4.EvrovanProzentText = "0,00000"
        Me.txtÜ4.EvrovanSetDefaultValue = False
        Me.txtÜ4.EvrovanWinContextMenuEnabled = True
        Me.txtÜ4.TabIndex = 19
        Me.txtÜ4.TabStop = False
        'Ü4StMulti
        Me.Ü4StMulti.Location = New System.Drawing.Point(184, 183)
        Me.Ü4StMulti.Name = "Ü4StMulti"
        Me.Ü4StMulti.ReadOnly = True
        Me.Ü4StMulti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ü4StMulti.Size = New System.Drawing.Size(100, 20)
        Me.Ü4StMulti.EvrovanDataBoundProzentBox = False
        Me.Ü4StMulti.EvrovanFormatEnabled = True
        Me.Ü4StMulti.EvrovanFormatString = "#,##0.00"
        Me.Ü4StMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Ü4StMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.Ü4StMulti.EvrovanOnFocusTextSelected = False
        Me.Ü4StMulti.EvrovanProzentAusgabeAktivieren = False
        Me.Ü4StMulti.EvrovanProzentText = "0,00000"
        Me.Ü4StMulti.EvrovanSetDefaultValue = False
        Me.Ü4StMulti.EvrovanWinContextMenuEnabled = True
        Me.Ü4StMulti.TabIndex = 15
        Me.Ü4StMulti.TabStop = False
        Me.Ü4StMulti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtSollAZ
        Me.txtSollAZ.Location = New System.Drawing.Point(184, 27)
        Me.txtSollAZ.Name = "txtSollAZ"
        Me.txtSollAZ.ReadOnly = True
        Me.txtSollAZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSollAZ.Size = New System.Drawing.Size(100, 20)
        Me.txtSollAZ.EvrovanDataBoundProzentBox = False
        Me.txtSollAZ.EvrovanFormatEnabled = True
        Me.txtSollAZ.EvrovanFormatString = "#,##0.00"
        Me.txtSollAZ.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtSollAZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSollAZ.EvrovanOnFocusTextSelected = False
        Me.txtSollAZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtSollAZ.EvrovanProzentText = "0,00000"
        Me.txtSollAZ.EvrovanSetDefaultValue = False
        Me.txtSollAZ.EvrovanWinContextMenuEnabled = True
        Me.txtSollAZ.TabIndex = 1
        Me.txtSollAZ.TabStop = False
        Me.txtSollAZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel15
        Me.EvrovanLabel15.AutoSize = True
        Me.EvrovanLabel15.Location = New System.Drawing.Point(169, 84)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel15.TabIndex = 25
        Me.EvrovanLabel15.Text = "+"
        'EvrovanLabel14
        Me.EvrovanLabel14.AutoSize = True
        Me.EvrovanLabel14.Location = New System.Drawing.Point(286, 186)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 24
        Me.EvrovanLabel14.Text = "h"
        'EvrovanLabel11
        Me.EvrovanLabel11.AutoSize = True
        Me.EvrovanLabel11.Location = New System.Drawing.Point(286, 160)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 23
        Me.EvrovanLabel11.Text = "h"
        'EvrovanLabel12
        Me.EvrovanLabel12.AutoSize = True
        Me.EvrovanLabel12.Location = New System.Drawing.Point(286, 134)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 22
        Me.EvrovanLabel12.Text = "h"
        'EvrovanLabel13
        Me.EvrovanLabel13.AutoSize = True
        Me.EvrovanLabel13.Location = New System.Drawing.Point(286, 107)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 21
        Me.EvrovanLabel13.Text = "h"
        'EvrovanLabel10
        Me.EvrovanLabel10.AutoSize = True
        Me.EvrovanLabel10.Location = New System.Drawing.Point(286, 84)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 20
        Me.EvrovanLabel10.Text = "h"
        'txtÜ3
        Me.txtÜ3.Location = New System.Drawing.Point(109, 157)
        Me.txtÜ3.Name = "txtÜ3"
        Me.txtÜ3.ReadOnly = True
        Me.txtÜ3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtÜ3.Size = New System.Drawing.Size(60, 20)
        Me.txtÜ3.EvrovanDataBoundProzentBox = False
        Me.txtÜ3.EvrovanFormatEnabled = True
        Me.txtÜ3.EvrovanFormatString = "#,##0.00"
        Me.txtÜ3.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜ3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ3.EvrovanOnFocusTextSelected = False
        Me.txtÜ3.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ3.EvrovanProzentText = "0,00000"
        Me.txtÜ3.EvrovanSetDefaultValue = False
        Me.txtÜ3.EvrovanWinContextMenuEnabled = True
        Me.txtÜ3.TabIndex = 18
        Me.txtÜ3.TabStop = False
        'txtÜ2
        Me.txtÜ2.Location = New System.Drawing.Point(109, 131)
        Me.txtÜ2.Name = "txtÜ2"
        Me.txtÜ2.ReadOnly = True
        Me.txtÜ2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtÜ2.Size = New System.Drawing.Size(60, 20)
        Me.txtÜ2.EvrovanDataBoundProzentBox = False
        Me.txtÜ2.EvrovanFormatEnabled = True
        Me.txtÜ2.EvrovanFormatString = "#,##0.00"
        Me.txtÜ2.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜ2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ2.EvrovanOnFocusTextSelected = False
        Me.txtÜ2.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ2.EvrovanProzentText = "0,00000"
        Me.txtÜ2.EvrovanSetDefaultValue = False
        Me.txtÜ2.EvrovanWinContextMenuEnabled = True
        Me.txtÜ2.TabIndex = 17
        Me.txtÜ2.TabStop = False
        'txtÜ1
        Me.txtÜ1.Location = New System.Drawing.Point(109, 107)
        Me.txtÜ1.Name = "txtÜ1"
        Me.txtÜ1.ReadOnly = True
        Me.txtÜ1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtÜ1.Size = New System.Drawing.Size(60, 20)
        Me.txtÜ1.EvrovanDataBoundProzentBox = False
        Me.txtÜ1.EvrovanFormatEnabled = True
        Me.txtÜ1.EvrovanFormatString = "#,##0.00"
        Me.txtÜ1.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜ1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ1.EvrovanOnFocusTextSelected = False
        Me.txtÜ1.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ1.EvrovanProzentText = "0,00000"
        Me.txtÜ1.EvrovanSetDefaultValue = False
        Me.txtÜ1.EvrovanWinContextMenuEnabled = True
        Me.txtÜ1.TabIndex = 16
        Me.txtÜ1.TabStop = False
        'Ü3StMulti
        Me.Ü3StMulti.Location = New System.Drawing.Point(184, 157)
        Me.Ü3StMulti.Name = "Ü3StMulti"
        Me.Ü3StMulti.ReadOnly = True
        Me.Ü3StMulti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ü3StMulti.Size = New System.Drawing.Size(100, 20)
        Me.Ü3StMulti.EvrovanDataBoundProzentBox = False
        Me.Ü3StMulti.EvrovanFormatEnabled = True
        Me.Ü3StMulti.EvrovanFormatString = "#,##0.00"
        Me.Ü3StMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Ü3StMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.Ü3StMulti.EvrovanOnFocusTextSelected = False
        Me.Ü3StMulti.EvrovanProzentAusgabeAktivieren = False
        Me.Ü3StMulti.EvrovanProzentText = "0,00000"
        Me.Ü3StMulti.EvrovanSetDefaultValue = False
        Me.Ü3StMulti.EvrovanWinContextMenuEnabled = True
        Me.Ü3StMulti.TabIndex = 14
        Me.Ü3StMulti.TabStop = False
        Me.Ü3StMulti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Ü2StMulti
        Me.Ü2StMulti.Location = New System.Drawing.Point(184, 131)
        Me.Ü2StMulti.Name = "Ü2StMulti"
        Me.Ü2StMulti.ReadOnly = True
        Me.Ü2StMulti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ü2StMulti.Size = New System.Drawing.Size(100, 20)
        Me.Ü2StMulti.EvrovanDataBoundProzentBox = False
        Me.Ü2StMulti.EvrovanFormatEnabled = True
        Me.Ü2StMulti.EvrovanFormatString = "#,##0.00"
        Me.Ü2StMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Ü2StMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.Ü2StMulti.EvrovanOnFocusTextSelected = False
        Me.Ü2StMulti.EvrovanProzentAusgabeAktivieren = False
        Me.Ü2StMulti.EvrovanProzentText = "0,00000"
        Me.Ü2StMulti.EvrovanSetDefaultValue = False
        Me.Ü2StMulti.EvrovanWinContextMenuEnabled = True
        Me.Ü2StMulti.TabIndex = 13
        Me.Ü2StMulti.TabStop = False
        Me.Ü2StMulti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Ü1StMulti
        Me.Ü1StMulti.Location = New System.Drawing.Point(184, 107)
        Me.Ü1StMulti.Name = "Ü1StMulti"
        Me.Ü1StMulti.ReadOnly = True
        Me.Ü1StMulti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ü1StMulti.Size = New System.Drawing.Size(100, 20)
        Me.Ü1StMulti.EvrovanDataBoundProzentBox = False
        Me.Ü1StMulti.EvrovanFormatEnabled = True
        Me.Ü1StMulti.EvrovanFormatString = "#,##0.00"
        Me.Ü1StMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Ü1StMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.Ü1StMulti.EvrovanOnFocusTextSelected = False
        Me.Ü1StMulti.EvrovanProzentAusgabeAktivieren = False
        Me.Ü1StMulti.EvrovanProzentText = "0,00000"
        Me.Ü1StMulti.EvrovanSetDefaultValue = False
        Me.Ü1StMulti.EvrovanWinContextMenuEnabled = True
        Me.Ü1StMulti.TabIndex = 12
        Me.Ü1StMulti.TabStop = False
        Me.Ü1StMulti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtÜberstunden
        Me.txtÜberstunden.Location = New System.Drawing.Point(184, 81)
        Me.txtÜberstunden.Name = "txtÜberstunden"
        Me.txtÜberstunden.ReadOnly = True
        Me.txtÜberstunden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtÜberstunden.Size = New System.Drawing.Size(100, 20)
        Me.txtÜberstunden.EvrovanDataBoundProzentBox = False
        Me.txtÜberstunden.EvrovanFormatEnabled = True
        Me.txtÜberstunden.EvrovanFormatString = "#,##0.00"
        Me.txtÜberstunden.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜberstunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜberstunden.EvrovanOnFocusTextSelected = False
        Me.txtÜberstunden.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜberstunden.EvrovanProzentText = "0,00000"
        Me.txtÜberstunden.EvrovanSetDefaultValue = False
        Me.txtÜberstunden.EvrovanWinContextMenuEnabled = True
        Me.txtÜberstunden.TabIndex = 11
        Me.txtÜberstunden.TabStop = False
        Me.txtÜberstunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel9
        Me.EvrovanLabel9.AutoSize = True
        Me.EvrovanLabel9.Location = New System.Drawing.Point(286, 58)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 10
        Me.EvrovanLabel9.Text = "h"
        'txtNormalstunden
        Me.txtNormalstunden.Location = New System.Drawing.Point(184, 55)
        Me.txtNormalstunden.Name = "txtNormalstunden"
        Me.txtNormalstunden.ReadOnly = True
        Me.txtNormalstunden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNormalstunden.Size = New System.Drawing.Size(100, 20)
        Me.txtNormalstunden.EvrovanDataBoundProzentBox = False
        Me.txtNormalstunden.EvrovanFormatEnabled = True
        Me.txtNormalstunden.EvrovanFormatString = "#,##0.00"
        Me.txtNormalstunden.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtNormalstunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNormalstunden.EvrovanOnFocusTextSelected = False
        Me.txtNormalstunden.EvrovanProzentAusgabeAktivieren = False
        Me.txtNormalstunden.EvrovanProzentText = "0,00000"
        Me.txtNormalstunden.EvrovanSetDefaultValue = False
        Me.txtNormalstunden.EvrovanWinContextMenuEnabled = True
        Me.txtNormalstunden.TabIndex = 9
        Me.txtNormalstunden.TabStop = False
        Me.txtNormalstunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel8
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(22, 84)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(68, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 8
        Me.EvrovanLabel8.Text = "Überstunden"
        'EvrovanLabel7
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(38, 134)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(33, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 7
        Me.EvrovanLabel7.Text = "Ü2 = "
        'EvrovanLabel6
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(38, 186)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(33, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 6
        Me.EvrovanLabel6.Text = "Ü4 = "
        'EvrovanLabel5
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(38, 160)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(30, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 5
        Me.EvrovanLabel5.Text = "Ü3 ="
        'EvrovanLabel4
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(38, 110)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(33, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 4
        Me.EvrovanLabel4.Text = "Ü1 = "
        'lblNormalstunden
        Me.lblNormalstunden.AutoSize = True
        Me.lblNormalstunden.Location = New System.Drawing.Point(22, 58)
        Me.lblNormalstunden.Name = "lblNormalstunden"
        Me.lblNormalstunden.Size = New System.Drawing.Size(78, 13)
        Me.lblNormalstunden.EvrovanWährungAnzeigen = False
        Me.lblNormalstunden.TabIndex = 3
        Me.lblNormalstunden.Text = "Normalstunden"
        'EvrovanLabel2
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(286, 30)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 2
        Me.EvrovanLabel2.Text = "h"
        'EvrovanLabel1
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel1.Location = New System.Drawing.Point(22, 30)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(86, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Sollarbeitszeit"
        'EvrovanGroupBox5
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel74)
        Me.EvrovanGroupBox5.Controls.Add(Me.txtFeiertag)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblFeiertag)
        Me.EvrovanGroupBox5.Controls.Add(Me.btnAbschließen)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel72)
        Me.EvrovanGroupBox5.Controls.Add(Me.txtSonntag)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblSonntag)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel70)
        Me.EvrovanGroupBox5.Controls.Add(Me.txtSamstag)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblSamstage)
        Me.EvrovanGroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(3, 653)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(319, 294)
        Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox5.TabIndex = 3
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Text = "Samstage, Sonntage && Feiertage"
        'EvrovanLabel74
        Me.EvrovanLabel74.AutoSize = True
        Me.EvrovanLabel74.Location = New System.Drawing.Point(286, 82)
        Me.EvrovanLabel74.Name = "EvrovanLabel74"
        Me.EvrovanLabel74.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel74.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel74.TabIndex = 66
        Me.EvrovanLabel74.Text = "h"
        'txtFeiertag
        Me.txtFeiertag.Location = New System.Drawing.Point(184, 79)
        Me.txtFeiertag.Name = "txtFeiertag"
        Me.txtFeiertag.ReadOnly = True
        Me.txtFeiertag.Size = New System.Drawing.Size(100, 20)
        Me.txtFeiertag.EvrovanDataBoundProzentBox = False
        Me.txtFeiertag.EvrovanFormatEnabled = True
        Me.txtFeiertag.EvrovanFormatString = "#,##0.00"
        Me.txtFeiertag.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtFeiertag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeiertag.EvrovanOnFocusTextSelected = False
        Me.txtFeiertag.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeiertag.EvrovanProzentText = "0,00000"
        Me.txtFeiertag.EvrovanSetDefaultValue = False
        Me.txtFeiertag.EvrovanWinContextMenuEnabled = True
        Me.txtFeiertag.TabIndex = 65
        Me.txtFeiertag.TabStop = False
        Me.txtFeiertag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblFeiertag
        Me.lblFeiertag.AutoSize = True
        Me.lblFeiertag.Location = New System.Drawing.Point(22, 82)
        Me.lblFeiertag.Name = "lblFeiertag"
        Me.lblFeiertag.Size = New System.Drawing.Size(45, 13)
        Me.lblFeiertag.EvrovanWährungAnzeigen = False
        Me.lblFeiertag.TabIndex = 64
        Me.lblFeiertag.Text = "Feiertag"
        'btnAbschließen
        Me.btnAbschließen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbschließen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbschließen.Location = New System.Drawing.Point(6, 256)
        Me.btnAbschließen.MinimumSize = New System.Drawing.Size(0, 32)
        Me.btnAbschließen.Name = "btnAbschließen"
        Me.btnAbschließen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbschließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbschließen.EvrovanClickOnEnter = False
        Me.btnAbschließen.EvrovanImageKey = Nothing
        Me.btnAbschließen.TabIndex = 6
        Me.btnAbschließen.Text = "Monatsabschluss"
        Me.btnAbschließen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbschließen.UseVisualStyleBackColor = True
        Me.btnAbschließen.Visible = False
        'EvrovanLabel72
        Me.EvrovanLabel72.AutoSize = True
        Me.EvrovanLabel72.Location = New System.Drawing.Point(286, 56)
        Me.EvrovanLabel72.Name = "EvrovanLabel72"
        Me.EvrovanLabel72.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel72.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel72.TabIndex = 63
        Me.EvrovanLabel72.Text = "h"
        'txtSonntag
        Me.txtSonntag.Location = New System.Drawing.Point(184, 53)
        Me.txtSonntag.Name = "txtSonntag"
        Me.txtSonntag.ReadOnly = True
        Me.txtSonntag.Size = New System.Drawing.Size(100, 20)
        Me.txtSonntag.EvrovanDataBoundProzentBox = False
        Me.txtSonntag.EvrovanFormatEnabled = True
        Me.txtSonntag.EvrovanFormatString = "#,##0.00"
        Me.txtSonntag.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtSonntag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSonntag.EvrovanOnFocusTextSelected = False
        Me.txtSonntag.EvrovanProzentAusgabeAktivieren = False
        Me.txtSonntag.EvrovanProzentText = "0,00000"
        Me.txtSonntag.EvrovanSetDefaultValue = False
        Me.txtSonntag.EvrovanWinContextMenuEnabled = True
        Me.txtSonntag.TabIndex = 62
        Me.txtSonntag.TabStop = False
        Me.txtSonntag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblSonntag
        Me.lblSonntag.AutoSize = True
        Me.lblSonntag.Location = New System.Drawing.Point(22, 56)
        Me.lblSonntag.Name = "lblSonntag"
        Me.lblSonntag.Size = New System.Drawing.Size(47, 13)
        Me.lblSonntag.EvrovanWährungAnzeigen = False
        Me.lblSonntag.TabIndex = 61
        Me.lblSonntag.Text = "Sonntag"
        'EvrovanLabel70
        Me.EvrovanLabel70.AutoSize = True
        Me.EvrovanLabel70.Location = New System.Drawing.Point(286, 30)
        Me.EvrovanLabel70.Name = "EvrovanLabel70"
        Me.EvrovanLabel70.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel70.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel70.TabIndex = 60
        Me.EvrovanLabel70.Text = "h"
        'txtSamstag
        Me.txtSamstag.Location = New System.Drawing.Point(184, 27)
        Me.txtSamstag.Name = "txtSamstag"
        Me.txtSamstag.ReadOnly = True
        Me.txtSamstag.Size = New System.Drawing.Size(100, 20)
        Me.txtSamstag.EvrovanDataBoundProzentBox = False
        Me.txtSamstag.EvrovanFormatEnabled = True
        Me.txtSamstag.EvrovanFormatString = "#,##0.00"
        Me.txtSamstag.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtSamstag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSamstag.EvrovanOnFocusTextSelected = False
        Me.txtSamstag.EvrovanProzentAusgabeAktivieren = False
        Me.txtSamstag.EvrovanProzentText = "0,00000"
        Me.txtSamstag.EvrovanSetDefaultValue = False
        Me.txtSamstag.EvrovanWinContextMenuEnabled = True
        Me.txtSamstag.TabIndex = 59
        Me.txtSamstag.TabStop = False
        Me.txtSamstag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lblSamstage
        Me.lblSamstage.AutoSize = True
        Me.lblSamstage.Location = New System.Drawing.Point(22, 30)
        Me.lblSamstage.Name = "lblSamstage"
        Me.lblSamstage.Size = New System.Drawing.Size(48, 13)
        Me.lblSamstage.EvrovanWährungAnzeigen = False
        Me.lblSamstage.TabIndex = 58
        Me.lblSamstage.Text = "Samstag"
        'EvrovanGroupBox6
        Me.EvrovanGroupBox6.Controls.Add(Me.dgrvAusloese)
        Me.EvrovanGroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox6.Location = New System.Drawing.Point(328, 653)
        Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
        Me.EvrovanGroupBox6.Size = New System.Drawing.Size(549, 294)
        Me.EvrovanGroupBox6.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox6.TabIndex = 67
        Me.EvrovanGroupBox6.TabStop = False
        Me.EvrovanGroupBox6.Text = "Auslöse"
        'dgrvAusloese
        Me.dgrvAusloese.AllowUserToAddRows = False
        Me.dgrvAusloese.AllowUserToDeleteRows = False
        Me.dgrvAusloese.AllowUserToResizeRows = False
        Me.dgrvAusloese.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgrvAusloese.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgrvAusloese.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrvAusloese.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bezeichnung, Me.Anzahl, Me.Betrag, Me.Gesamt})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgrvAusloese.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgrvAusloese.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrvAusloese.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgrvAusloese.Location = New System.Drawing.Point(3, 16)
        Me.dgrvAusloese.Name = "dgrvAusloese"
        Me.dgrvAusloese.RowHeadersVisible = False
        Me.dgrvAusloese.Size = New System.Drawing.Size(543, 275)
        Me.dgrvAusloese.EvrovanDGVColsNotInvisible = Nothing
        Me.dgrvAusloese.EvrovanDGVEditColumns = Nothing
        Me.dgrvAusloese.EvrovanDGVRegistryKey = ""
        Me.dgrvAusloese.EvrovanDGVSaveOption = CType(4, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.dgrvAusloese.TabIndex = 0
        'Bezeichnung
        Me.Bezeichnung.DataPropertyName = "Name"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bezeichnung.Width = 94
        'Anzahl
        Me.Anzahl.DataPropertyName = "Anzahl"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Anzahl.DefaultCellStyle = DataGridViewCellStyle3
        Me.Anzahl.HeaderText = "Tage"
        Me.Anzahl.Name = "Anzahl"
        Me.Anzahl.ReadOnly = True
        Me.Anzahl.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Anzahl.Width = 57
        'Betrag
        Me.Betrag.DataPropertyName = "Betrag"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle4
        Me.Betrag.HeaderText = "Betrag"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.ReadOnly = True
        Me.Betrag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Betrag.Width = 63
        'Gesamt
        Me.Gesamt.DataPropertyName = "Gesamt"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Gesamt.DefaultCellStyle = DataGridViewCellStyle5
        Me.Gesamt.HeaderText = "Gesamt"
        Me.Gesamt.Name = "Gesamt"
        Me.Gesamt.ReadOnly = True
        Me.Gesamt.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Gesamt.Width = 68
        'EvrovanGroupBox3
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUeStdManTage)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUrlaubManTage)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label13)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label12)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label6)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblUrlaubNeu)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel34)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUrlaubNeu)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel69)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbUrlaubMan)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUrlaubMan)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel24)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel21)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbgenZA)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbAusÜst)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbÜstNÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbÜstMan)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbÜst)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbÜstAÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbKrankNÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbKrank)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbKrankAÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbUrlaubNÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.lbUrlaubAÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblUrlaub)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel68)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtÜStdNÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel66)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtgenZeitAG)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel67)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtBezÜStd)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel63)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtÜStdMan)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel64)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtÜStdAM)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel65)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtÜStdVM)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel60)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtKrankÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel61)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtKrankAM)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel62)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtKrankVM)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel59)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUrlaubÜ)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel58)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUrlaubAM)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel57)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtUrlaubVM)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel56)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel55)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel54)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel50)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel51)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel52)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel53)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel46)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel47)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel48)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel49)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel45)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel31)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel17)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel16)
        Me.EvrovanGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(328, 3)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.TableLayoutPanel1.SetRowSpan(Me.EvrovanGroupBox3, 2)
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(549, 644)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 1
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Gesamtübersicht"
        'txtUeStdManTage
        Me.txtUeStdManTage.Location = New System.Drawing.Point(341, 439)
        Me.txtUeStdManTage.Name = "txtUeStdManTage"
        Me.txtUeStdManTage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUeStdManTage.Size = New System.Drawing.Size(42, 20)
        Me.txtUeStdManTage.EvrovanDataBoundProzentBox = False
        Me.txtUeStdManTage.EvrovanFormatEnabled = True
        Me.txtUeStdManTage.EvrovanFormatString = "#,##0.00"
        Me.txtUeStdManTage.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUeStdManTage.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUeStdManTage.EvrovanOnFocusTextSelected = False
        Me.txtUeStdManTage.EvrovanProzentAusgabeAktivieren = False
        Me.txtUeStdManTage.EvrovanProzentText = "0,00000"
        Me.txtUeStdManTage.EvrovanSetDefaultValue = True
        Me.txtUeStdManTage.EvrovanWinContextMenuEnabled = True
        Me.txtUeStdManTage.TabIndex = 5
        Me.txtUeStdManTage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtUrlaubManTage
        Me.txtUrlaubManTage.Location = New System.Drawing.Point(341, 131)
        Me.txtUrlaubManTage.Name = "txtUrlaubManTage"
        Me.txtUrlaubManTage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaubManTage.Size = New System.Drawing.Size(42, 20)
        Me.txtUrlaubManTage.EvrovanDataBoundProzentBox = False
        Me.txtUrlaubManTage.EvrovanFormatEnabled = True
        Me.txtUrlaubManTage.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaubManTage.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaubManTage.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaubManTage.EvrovanOnFocusTextSelected = False
        Me.txtUrlaubManTage.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaubManTage.EvrovanProzentText = "0,00000"
        Me.txtUrlaubManTage.EvrovanSetDefaultValue = True
        Me.txtUrlaubManTage.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaubManTage.TabIndex = 3
        Me.txtUrlaubManTage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(209, 506)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(201, 1)
        Me.Label13.TabIndex = 63
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(209, 500)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(201, 1)
        Me.Label12.TabIndex = 58
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 462)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(395, 1)
        Me.Label7.TabIndex = 62
        'Label6
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.DarkGray
        Me.Label6.Location = New System.Drawing.Point(5, 317)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(539, 1)
        Me.Label6.TabIndex = 61
        'Label5
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(8, 181)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(537, 1)
        Me.Label5.TabIndex = 57
        'lblUrlaubNeu
        Me.lblUrlaubNeu.Location = New System.Drawing.Point(333, 84)
        Me.lblUrlaubNeu.Name = "lblUrlaubNeu"
        Me.lblUrlaubNeu.Size = New System.Drawing.Size(80, 13)
        Me.lblUrlaubNeu.EvrovanWährungAnzeigen = False
        Me.lblUrlaubNeu.TabIndex = 60
        Me.lblUrlaubNeu.Text = "0,00 Tage"
        Me.lblUrlaubNeu.TextAlign = System.Drawing.ContentAlignment.TopRight
        'EvrovanLabel34
        Me.EvrovanLabel34.AutoSize = True
        Me.EvrovanLabel34.Location = New System.Drawing.Point(314, 84)
        Me.EvrovanLabel34.Name = "EvrovanLabel34"
        Me.EvrovanLabel34.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel34.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel34.TabIndex = 59
        Me.EvrovanLabel34.Text = "h"
        'txtUrlaubNeu
        Me.txtUrlaubNeu.Location = New System.Drawing.Point(212, 81)
        Me.txtUrlaubNeu.Name = "txtUrlaubNeu"
        Me.txtUrlaubNeu.ReadOnly = True
        Me.txtUrlaubNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaubNeu.Size = New System.Drawing.Size(100, 20)
        Me.txtUrlaubNeu.EvrovanDataBoundProzentBox = False
        Me.txtUrlaubNeu.EvrovanFormatEnabled = True
        Me.txtUrlaubNeu.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaubNeu.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaubNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaubNeu.EvrovanOnFocusTextSelected = False
        Me.txtUrlaubNeu.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaubNeu.EvrovanProzentText = "0,00000"
        Me.txtUrlaubNeu.EvrovanSetDefaultValue = False
        Me.txtUrlaubNeu.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaubNeu.TabIndex = 58
        Me.txtUrlaubNeu.TabStop = False
        Me.txtUrlaubNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel69
        Me.EvrovanLabel69.AutoSize = True
        Me.EvrovanLabel69.Location = New System.Drawing.Point(16, 84)
        Me.EvrovanLabel69.Name = "EvrovanLabel69"
        Me.EvrovanLabel69.Size = New System.Drawing.Size(97, 13)
        Me.EvrovanLabel69.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel69.TabIndex = 57
        Me.EvrovanLabel69.Text = "neuer Jahresurlaub"
        'lbUrlaubMan
        Me.lbUrlaubMan.Location = New System.Drawing.Point(381, 134)
        Me.lbUrlaubMan.Name = "lbUrlaubMan"
        Me.lbUrlaubMan.Size = New System.Drawing.Size(32, 13)
        Me.lbUrlaubMan.EvrovanWährungAnzeigen = False
        Me.lbUrlaubMan.TabIndex = 56
        Me.lbUrlaubMan.Text = "Tage"
        Me.lbUrlaubMan.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtUrlaubMan
        Me.txtUrlaubMan.Location = New System.Drawing.Point(212, 131)
        Me.txtUrlaubMan.Name = "txtUrlaubMan"
        Me.txtUrlaubMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaubMan.Size = New System.Drawing.Size(100, 20)
        Me.txtUrlaubMan.EvrovanDataBoundProzentBox = False
        Me.txtUrlaubMan.EvrovanFormatEnabled = True
        Me.txtUrlaubMan.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaubMan.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaubMan.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaubMan.EvrovanOnFocusTextSelected = False
        Me.txtUrlaubMan.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaubMan.EvrovanProzentText = "0,00000"
        Me.txtUrlaubMan.EvrovanSetDefaultValue = True
        Me.txtUrlaubMan.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaubMan.TabIndex = 2
        Me.txtUrlaubMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel24
        Me.EvrovanLabel24.AutoSize = True
        Me.EvrovanLabel24.Location = New System.Drawing.Point(314, 134)
        Me.EvrovanLabel24.Name = "EvrovanLabel24"
        Me.EvrovanLabel24.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel24.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel24.TabIndex = 54
        Me.EvrovanLabel24.Text = "h"
        'EvrovanLabel21
        Me.EvrovanLabel21.AutoSize = True
        Me.EvrovanLabel21.Location = New System.Drawing.Point(16, 134)
        Me.EvrovanLabel21.Name = "EvrovanLabel21"
        Me.EvrovanLabel21.Size = New System.Drawing.Size(130, 13)
        Me.EvrovanLabel21.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel21.TabIndex = 52
        Me.EvrovanLabel21.Text = "manuelle Urlaubsbuchung"
        'lbgenZA
        Me.lbgenZA.Location = New System.Drawing.Point(331, 547)
        Me.lbgenZA.Name = "lbgenZA"
        Me.lbgenZA.Size = New System.Drawing.Size(80, 13)
        Me.lbgenZA.EvrovanWährungAnzeigen = False
        Me.lbgenZA.TabIndex = 51
        Me.lbgenZA.Text = "0,00 Tage"
        Me.lbgenZA.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbAusÜst
        Me.lbAusÜst.Location = New System.Drawing.Point(331, 519)
        Me.lbAusÜst.Name = "lbAusÜst"
        Me.lbAusÜst.Size = New System.Drawing.Size(80, 13)
        Me.lbAusÜst.EvrovanWährungAnzeigen = False
        Me.lbAusÜst.TabIndex = 50
        Me.lbAusÜst.Text = "0,00 Tage"
        Me.lbAusÜst.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbÜstNÜ
        Me.lbÜstNÜ.Location = New System.Drawing.Point(331, 480)
        Me.lbÜstNÜ.Name = "lbÜstNÜ"
        Me.lbÜstNÜ.Size = New System.Drawing.Size(80, 13)
        Me.lbÜstNÜ.EvrovanWährungAnzeigen = False
        Me.lbÜstNÜ.TabIndex = 49
        Me.lbÜstNÜ.Text = "0,00 Tage"
        Me.lbÜstNÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbÜstMan
        Me.lbÜstMan.Location = New System.Drawing.Point(384, 442)
        Me.lbÜstMan.Name = "lbÜstMan"
        Me.lbÜstMan.Size = New System.Drawing.Size(27, 13)
        Me.lbÜstMan.EvrovanWährungAnzeigen = False
        Me.lbÜstMan.TabIndex = 48
        Me.lbÜstMan.Text = "Tage"
        Me.lbÜstMan.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbÜst
        Me.lbÜst.Location = New System.Drawing.Point(331, 416)
        Me.lbÜst.Name = "lbÜst"
        Me.lbÜst.Size = New System.Drawing.Size(80, 13)
        Me.lbÜst.EvrovanWährungAnzeigen = False
        Me.lbÜst.TabIndex = 47
        Me.lbÜst.Text = "0,00 Tage"
        Me.lbÜst.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbÜstAÜ
        Me.lbÜstAÜ.Location = New System.Drawing.Point(331, 390)
        Me.lbÜstAÜ.Name = "lbÜstAÜ"
        Me.lbÜstAÜ.Size = New System.Drawing.Size(80, 13)
        Me.lbÜstAÜ.EvrovanWährungAnzeigen = False
        Me.lbÜstAÜ.TabIndex = 46
        Me.lbÜstAÜ.Text = "0,00 Tage"
        Me.lbÜstAÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbKrankNÜ
        Me.lbKrankNÜ.Location = New System.Drawing.Point(331, 296)
        Me.lbKrankNÜ.Name = "lbKrankNÜ"
        Me.lbKrankNÜ.Size = New System.Drawing.Size(80, 13)
        Me.lbKrankNÜ.EvrovanWährungAnzeigen = False
        Me.lbKrankNÜ.TabIndex = 45
        Me.lbKrankNÜ.Text = "0,00 Tage"
        Me.lbKrankNÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbKrank
        Me.lbKrank.Location = New System.Drawing.Point(331, 270)
        Me.lbKrank.Name = "lbKrank"
        Me.lbKrank.Size = New System.Drawing.Size(80, 13)
        Me.lbKrank.EvrovanWährungAnzeigen = False
        Me.lbKrank.TabIndex = 44
        Me.lbKrank.Text = "0,00 Tage"
        Me.lbKrank.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbKrankAÜ
        Me.lbKrankAÜ.Location = New System.Drawing.Point(331, 244)
        Me.lbKrankAÜ.Name = "lbKrankAÜ"
        Me.lbKrankAÜ.Size = New System.Drawing.Size(80, 13)
        Me.lbKrankAÜ.EvrovanWährungAnzeigen = False
        Me.lbKrankAÜ.TabIndex = 43
        Me.lbKrankAÜ.Text = "0,00 Tage"
        Me.lbKrankAÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbUrlaubNÜ
        Me.lbUrlaubNÜ.Location = New System.Drawing.Point(331, 160)
        Me.lbUrlaubNÜ.Name = "lbUrlaubNÜ"
        Me.lbUrlaubNÜ.Size = New System.Drawing.Size(82, 13)
        Me.lbUrlaubNÜ.EvrovanWährungAnzeigen = False
        Me.lbUrlaubNÜ.TabIndex = 42
        Me.lbUrlaubNÜ.Text = "0,00 Tage"
        Me.lbUrlaubNÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbUrlaubAÜ
        Me.lbUrlaubAÜ.Location = New System.Drawing.Point(333, 58)
        Me.lbUrlaubAÜ.Name = "lbUrlaubAÜ"
        Me.lbUrlaubAÜ.Size = New System.Drawing.Size(80, 13)
        Me.lbUrlaubAÜ.EvrovanWährungAnzeigen = False
        Me.lbUrlaubAÜ.TabIndex = 41
        Me.lbUrlaubAÜ.Text = "0,00 Tage"
        Me.lbUrlaubAÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lblUrlaub
        Me.lblUrlaub.Location = New System.Drawing.Point(333, 110)
        Me.lblUrlaub.Name = "lblUrlaub"
        Me.lblUrlaub.Size = New System.Drawing.Size(80, 13)
        Me.lblUrlaub.EvrovanWährungAnzeigen = False
        Me.lblUrlaub.TabIndex = 40
        Me.lblUrlaub.Text = "0,00 Tage"
        Me.lblUrlaub.TextAlign = System.Drawing.ContentAlignment.TopRight
        'EvrovanLabel68
        Me.EvrovanLabel68.AutoSize = True
        Me.EvrovanLabel68.Location = New System.Drawing.Point(314, 480)
        Me.EvrovanLabel68.Name = "EvrovanLabel68"
        Me.EvrovanLabel68.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel68.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel68.TabIndex = 38
        Me.EvrovanLabel68.Text = "h"
        'txtÜStdNÜ
        Me.txtÜStdNÜ.Location = New System.Drawing.Point(212, 477)
        Me.txtÜStdNÜ.Name = "txtÜStdNÜ"
        Me.txtÜStdNÜ.ReadOnly = True
        Me.txtÜStdNÜ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtÜStdNÜ.Size = New System.Drawing.Size(100, 20)
        Me.txtÜStdNÜ.EvrovanDataBoundProzentBox = False
        Me.txtÜStdNÜ.EvrovanFormatEnabled = True
        Me.txtÜStdNÜ.EvrovanFormatString = "#,##0.00"
        Me.txtÜStdNÜ.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜStdNÜ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜStdNÜ.EvrovanOnFocusTextSelected = False
        Me.txtÜStdNÜ.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜStdNÜ.EvrovanProzentText = "0,00000"
        Me.txtÜStdNÜ.EvrovanSetDefaultValue = False
        Me.txtÜStdNÜ.EvrovanWinContextMenuEnabled = True
        Me.txtÜStdNÜ.TabIndex = 37
        Me.txtÜStdNÜ.TabStop = False
        Me.txtÜStdNÜ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel66
        Me.EvrovanLabel66.AutoSize = True
        Me.EvrovanLabel66.Location = New System.Drawing.Point(314, 547)
        Me.EvrovanLabel66.Name = "EvrovanLabel66"
        Me.EvrovanLabel66.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel66.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel66.TabIndex = 36
        Me.EvrovanLabel66.Text = "h"
        'txtgenZeitAG
        Me.txtgenZeitAG.Location = New System.Drawing.Point(212, 545)
        Me.txtgenZeitAG.Name = "txtgenZeitAG"
        Me.txtgenZeitAG.ReadOnly = True
        Me.txtgenZeitAG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtgenZeitAG.Size = New System.Drawing.Size(100, 20)
        Me.txtgenZeitAG.EvrovanDataBoundProzentBox = False
        Me.txtgenZeitAG.EvrovanFormatEnabled = True
        Me.txtgenZeitAG.EvrovanFormatString = "#,##0.00"
        Me.txtgenZeitAG.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtgenZeitAG.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtgenZeitAG.EvrovanOnFocusTextSelected = False
        Me.txtgenZeitAG.EvrovanProzentAusgabeAktivieren = False
        Me.txtgenZeitAG.EvrovanProzentText = "0,00000"
        Me.txtgenZeitAG.EvrovanSetDefaultValue = False
        Me.txtgenZeitAG.EvrovanWinContextMenuEnabled = True
        Me.txtgenZeitAG.TabIndex = 35
        Me.txtgenZeitAG.TabStop = False
        Me.txtgenZeitAG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel67
        Me.EvrovanLabel67.AutoSize = True
        Me.EvrovanLabel67.Location = New System.Drawing.Point(314, 519)
        Me.EvrovanLabel67.Name = "EvrovanLabel67"
        Me.EvrovanLabel67.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel67.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel67.TabIndex = 34
        Me.EvrovanLabel67.Text = "h"
        'txtBezÜStd
        Me.txtBezÜStd.Location = New System.Drawing.Point(212, 515)
        Me.txtBezÜStd.Name = "txtBezÜStd"
        Me.txtBezÜStd.ReadOnly = True
        Me.txtBezÜStd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBezÜStd.Size = New System.Drawing.Size(100, 20)
        Me.txtBezÜStd.EvrovanDataBoundProzentBox = False
        Me.txtBezÜStd.EvrovanFormatEnabled = True
        Me.txtBezÜStd.EvrovanFormatString = "#,##0.00"
        Me.txtBezÜStd.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtBezÜStd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBezÜStd.EvrovanOnFocusTextSelected = False
        Me.txtBezÜStd.EvrovanProzentAusgabeAktivieren = False
        Me.txtBezÜStd.EvrovanProzentText = "0,00000"
        Me.txtBezÜStd.EvrovanSetDefaultValue = False
        Me.txtBezÜStd.EvrovanWinContextMenuEnabled = True
        Me.txtBezÜStd.TabIndex = 33
        Me.txtBezÜStd.TabStop = False
        Me.txtBezÜStd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel63
        Me.EvrovanLabel63.AutoSize = True
        Me.EvrovanLabel63.Location = New System.Drawing.Point(314, 442)
        Me.EvrovanLabel63.Name = "EvrovanLabel63"
        Me.EvrovanLabel63.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel63.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel63.TabIndex = 32
        Me.EvrovanLabel63.Text = "h"
        'txtÜStdMan
        Me.txtÜStdMan.Location = New System.Drawing.Point(212, 439)
        Me.txtÜStdMan.Name = "txtÜStdMan"
        Me.txtÜStdMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtÜStdMan.Size = New System.Drawing.Size(100, 20)
        Me.txtÜStdMan.EvrovanDataBoundProzentBox = False
        Me.txtÜStdMan.EvrovanFormatEnabled = True
        Me.txtÜStdMan.EvrovanFormatString = "#,##0.00"
        Me.txtÜStdMan.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜStdMan.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜStdMan.EvrovanOnFocusTextSelected = False
        Me.txtÜStdMan.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜStdMan.EvrovanProzentText = "0,00000"
        Me.txtÜStdMan.EvrovanSetDefaultValue = True
        Me.txtÜStdMan.EvrovanWinContextMenuEnabled = True
        Me.txtÜStdMan.TabIndex = 4
        Me.txtÜStdMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel64
        Me.EvrovanLabel64.AutoSize = True
        Me.EvrovanLabel64.Location = New System.Drawing.Point(314, 416)
        Me.EvrovanLabel64.Name = "EvrovanLabel64"
        Me.EvrovanLabel64.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel64.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel64.TabIndex = 30
        Me.EvrovanLabel64.Text = "h"
        'txtÜStdAM
        Me.txtÜStdAM.Location = New System.Drawing.Point(212, 413)
        Me.txtÜStdAM.Name = "txtÜStdAM"
        Me.txtÜStdAM.ReadOnly = True
        Me.txtÜStdAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtÜStdAM.Size = New System.Drawing.Size(100, 20)
        Me.txtÜStdAM.EvrovanDataBoundProzentBox = False
        Me.txtÜStdAM.EvrovanFormatEnabled = True
        Me.txtÜStdAM.EvrovanFormatString = "#,##0.00"
        Me.txtÜStdAM.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜStdAM.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜStdAM.EvrovanOnFocusTextSelected = False
        Me.txtÜStdAM.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜStdAM.EvrovanProzentText = "0,00000"
        Me.txtÜStdAM.EvrovanSetDefaultValue = False
        Me.txtÜStdAM.EvrovanWinContextMenuEnabled = True
        Me.txtÜStdAM.TabIndex = 29
        Me.txtÜStdAM.TabStop = False
        Me.txtÜStdAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel65
        Me.EvrovanLabel65.AutoSize = True
        Me.EvrovanLabel65.Location = New System.Drawing.Point(314, 390)
        Me.EvrovanLabel65.Name = "EvrovanLabel65"
        Me.EvrovanLabel65.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel65.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel65.TabIndex = 28
        Me.EvrovanLabel65.Text = "h"
        'txtÜStdVM
        Me.txtÜStdVM.Location = New System.Drawing.Point(212, 387)
        Me.txtÜStdVM.Name = "txtÜStdVM"
        Me.txtÜStdVM.ReadOnly = True
        Me.txtÜStdVM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtÜStdVM.Size = New System.Drawing.Size(100, 20)
        Me.txtÜStdVM.EvrovanDataBoundProzentBox = False
        Me.txtÜStdVM.EvrovanFormatEnabled = True
        Me.txtÜStdVM.EvrovanFormatString = "#,##0.00"
        Me.txtÜStdVM.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtÜStdVM.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜStdVM.EvrovanOnFocusTextSelected = False
        Me.txtÜStdVM.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜStdVM.EvrovanProzentText = "0,00000"
        Me.txtÜStdVM.EvrovanSetDefaultValue = False
        Me.txtÜStdVM.EvrovanWinContextMenuEnabled = True
        Me.txtÜStdVM.TabIndex = 27
        Me.txtÜStdVM.TabStop = False
        Me.txtÜStdVM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel60
        Me.EvrovanLabel60.AutoSize = True
        Me.EvrovanLabel60.Location = New System.Drawing.Point(314, 296)
        Me.EvrovanLabel60.Name = "EvrovanLabel60"
        Me.EvrovanLabel60.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel60.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel60.TabIndex = 26
        Me.EvrovanLabel60.Text = "h"
        'txtKrankÜ
        Me.txtKrankÜ.Location = New System.Drawing.Point(212, 293)
        Me.txtKrankÜ.Name = "txtKrankÜ"
        Me.txtKrankÜ.ReadOnly = True
        Me.txtKrankÜ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKrankÜ.Size = New System.Drawing.Size(100, 20)
        Me.txtKrankÜ.EvrovanDataBoundProzentBox = False
        Me.txtKrankÜ.EvrovanFormatEnabled = True
        Me.txtKrankÜ.EvrovanFormatString = "#,##0.00"
        Me.txtKrankÜ.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtKrankÜ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrankÜ.EvrovanOnFocusTextSelected = False
        Me.txtKrankÜ.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrankÜ.EvrovanProzentText = "0,00000"
        Me.txtKrankÜ.EvrovanSetDefaultValue = False
        Me.txtKrankÜ.EvrovanWinContextMenuEnabled = True
        Me.txtKrankÜ.TabIndex = 25
        Me.txtKrankÜ.TabStop = False
        Me.txtKrankÜ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel61
        Me.EvrovanLabel61.AutoSize = True
        Me.EvrovanLabel61.Location = New System.Drawing.Point(314, 270)
        Me.EvrovanLabel61.Name = "EvrovanLabel61"
        Me.EvrovanLabel61.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel61.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel61.TabIndex = 24
        Me.EvrovanLabel61.Text = "h"
        'txtKrankAM
        Me.txtKrankAM.Location = New System.Drawing.Point(212, 267)
        Me.txtKrankAM.Name = "txtKrankAM"
        Me.txtKrankAM.ReadOnly = True
        Me.txtKrankAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKrankAM.Size = New System.Drawing.Size(100, 20)
        Me.txtKrankAM.EvrovanDataBoundProzentBox = False
        Me.txtKrankAM.EvrovanFormatEnabled = True
        Me.txtKrankAM.EvrovanFormatString = "#,##0.00"
        Me.txtKrankAM.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtKrankAM.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrankAM.EvrovanOnFocusTextSelected = False
        Me.txtKrankAM.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrankAM.EvrovanProzentText = "0,00000"
        Me.txtKrankAM.EvrovanSetDefaultValue = False
        Me.txtKrankAM.EvrovanWinContextMenuEnabled = True
        Me.txtKrankAM.TabIndex = 23
        Me.txtKrankAM.TabStop = False
        Me.txtKrankAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel62
        Me.EvrovanLabel62.AutoSize = True
        Me.EvrovanLabel62.Location = New System.Drawing.Point(314, 244)
        Me.EvrovanLabel62.Name = "EvrovanLabel62"
        Me.EvrovanLabel62.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel62.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel62.TabIndex = 22
        Me.EvrovanLabel62.Text = "h"
        'txtKrankVM
        Me.txtKrankVM.Location = New System.Drawing.Point(212, 241)
        Me.txtKrankVM.Name = "txtKrankVM"
        Me.txtKrankVM.ReadOnly = True
        Me.txtKrankVM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKrankVM.Size = New System.Drawing.Size(100, 20)
        Me.txtKrankVM.EvrovanDataBoundProzentBox = False
        Me.txtKrankVM.EvrovanFormatEnabled = True
        Me.txtKrankVM.EvrovanFormatString = "#,##0.00"
        Me.txtKrankVM.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtKrankVM.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrankVM.EvrovanOnFocusTextSelected = False
        Me.txtKrankVM.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrankVM.EvrovanProzentText = "0,00000"
        Me.txtKrankVM.EvrovanSetDefaultValue = False
        Me.txtKrankVM.EvrovanWinContextMenuEnabled = True
        Me.txtKrankVM.TabIndex = 21
        Me.txtKrankVM.TabStop = False
        Me.txtKrankVM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel59
        Me.EvrovanLabel59.AutoSize = True
        Me.EvrovanLabel59.Location = New System.Drawing.Point(314, 160)
        Me.EvrovanLabel59.Name = "EvrovanLabel59"
        Me.EvrovanLabel59.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel59.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel59.TabIndex = 20
        Me.EvrovanLabel59.Text = "h"
        'txtUrlaubÜ
        Me.txtUrlaubÜ.Location = New System.Drawing.Point(212, 157)
        Me.txtUrlaubÜ.Name = "txtUrlaubÜ"
        Me.txtUrlaubÜ.ReadOnly = True
        Me.txtUrlaubÜ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaubÜ.Size = New System.Drawing.Size(100, 20)
        Me.txtUrlaubÜ.EvrovanDataBoundProzentBox = False
        Me.txtUrlaubÜ.EvrovanFormatEnabled = True
        Me.txtUrlaubÜ.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaubÜ.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaubÜ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaubÜ.EvrovanOnFocusTextSelected = False
        Me.txtUrlaubÜ.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaubÜ.EvrovanProzentText = "0,00000"
        Me.txtUrlaubÜ.EvrovanSetDefaultValue = False
        Me.txtUrlaubÜ.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaubÜ.TabIndex = 19
        Me.txtUrlaubÜ.TabStop = False
        Me.txtUrlaubÜ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel58
        Me.EvrovanLabel58.AutoSize = True
        Me.EvrovanLabel58.Location = New System.Drawing.Point(314, 110)
        Me.EvrovanLabel58.Name = "EvrovanLabel58"
        Me.EvrovanLabel58.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel58.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel58.TabIndex = 18
        Me.EvrovanLabel58.Text = "h"
        'txtUrlaubAM
        Me.txtUrlaubAM.Location = New System.Drawing.Point(212, 107)
        Me.txtUrlaubAM.Name = "txtUrlaubAM"
        Me.txtUrlaubAM.ReadOnly = True
        Me.txtUrlaubAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaubAM.Size = New System.Drawing.Size(100, 20)
        Me.txtUrlaubAM.EvrovanDataBoundProzentBox = False
        Me.txtUrlaubAM.EvrovanFormatEnabled = True
        Me.txtUrlaubAM.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaubAM.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaubAM.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaubAM.EvrovanOnFocusTextSelected = False
        Me.txtUrlaubAM.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaubAM.EvrovanProzentText = "0,00000"
        Me.txtUrlaubAM.EvrovanSetDefaultValue = False
        Me.txtUrlaubAM.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaubAM.TabIndex = 17
        Me.txtUrlaubAM.TabStop = False
        Me.txtUrlaubAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel57
        Me.EvrovanLabel57.AutoSize = True
        Me.EvrovanLabel57.Location = New System.Drawing.Point(314, 58)
        Me.EvrovanLabel57.Name = "EvrovanLabel57"
        Me.EvrovanLabel57.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel57.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel57.TabIndex = 16
        Me.EvrovanLabel57.Text = "h"
        'txtUrlaubVM
        Me.txtUrlaubVM.Location = New System.Drawing.Point(212, 55)
        Me.txtUrlaubVM.Name = "txtUrlaubVM"
        Me.txtUrlaubVM.ReadOnly = True
        Me.txtUrlaubVM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlaubVM.Size = New System.Drawing.Size(100, 20)
        Me.txtUrlaubVM.EvrovanDataBoundProzentBox = False
        Me.txtUrlaubVM.EvrovanFormatEnabled = True
        Me.txtUrlaubVM.EvrovanFormatString = "#,##0.00"
        Me.txtUrlaubVM.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtUrlaubVM.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUrlaubVM.EvrovanOnFocusTextSelected = False
        Me.txtUrlaubVM.EvrovanProzentAusgabeAktivieren = False
        Me.txtUrlaubVM.EvrovanProzentText = "0,00000"
        Me.txtUrlaubVM.EvrovanSetDefaultValue = False
        Me.txtUrlaubVM.EvrovanWinContextMenuEnabled = True
        Me.txtUrlaubVM.TabIndex = 15
        Me.txtUrlaubVM.TabStop = False
        Me.txtUrlaubVM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel56
        Me.EvrovanLabel56.AutoSize = True
        Me.EvrovanLabel56.Location = New System.Drawing.Point(16, 547)
        Me.EvrovanLabel56.Name = "EvrovanLabel56"
        Me.EvrovanLabel56.Size = New System.Drawing.Size(134, 13)
        Me.EvrovanLabel56.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel56.TabIndex = 14
        Me.EvrovanLabel56.Text = "genommener Zeitausgleich"
        'EvrovanLabel55
        Me.EvrovanLabel55.AutoSize = True
        Me.EvrovanLabel55.Location = New System.Drawing.Point(16, 519)
        Me.EvrovanLabel55.Name = "EvrovanLabel55"
        Me.EvrovanLabel55.Size = New System.Drawing.Size(128, 13)
        Me.EvrovanLabel55.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel55.TabIndex = 13
        Me.EvrovanLabel55.Text = "ausgezahlte Überstunden"
        'EvrovanLabel54
        Me.EvrovanLabel54.AutoSize = True
        Me.EvrovanLabel54.Location = New System.Drawing.Point(16, 480)
        Me.EvrovanLabel54.Name = "EvrovanLabel54"
        Me.EvrovanLabel54.Size = New System.Drawing.Size(78, 13)
        Me.EvrovanLabel54.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel54.TabIndex = 12
        Me.EvrovanLabel54.Text = "neuer Übertrag"
        'EvrovanLabel50
        Me.EvrovanLabel50.AutoSize = True
        Me.EvrovanLabel50.Location = New System.Drawing.Point(16, 442)
        Me.EvrovanLabel50.Name = "EvrovanLabel50"
        Me.EvrovanLabel50.Size = New System.Drawing.Size(155, 13)
        Me.EvrovanLabel50.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel50.TabIndex = 11
        Me.EvrovanLabel50.Text = "manuelle Überstundenbuchung"
        'EvrovanLabel51
        Me.EvrovanLabel51.AutoSize = True
        Me.EvrovanLabel51.Location = New System.Drawing.Point(16, 416)
        Me.EvrovanLabel51.Name = "EvrovanLabel51"
        Me.EvrovanLabel51.Size = New System.Drawing.Size(158, 13)
        Me.EvrovanLabel51.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel51.TabIndex = 10
        Me.EvrovanLabel51.Text = "Zeitkonto / Üst. aktueller Monat"
        'EvrovanLabel52
        Me.EvrovanLabel52.AutoSize = True
        Me.EvrovanLabel52.Location = New System.Drawing.Point(16, 390)
        Me.EvrovanLabel52.Name = "EvrovanLabel52"
        Me.EvrovanLabel52.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel52.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel52.TabIndex = 9
        Me.EvrovanLabel52.Text = "Übertrag"
        'EvrovanLabel53
        Me.EvrovanLabel53.AutoSize = True
        Me.EvrovanLabel53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel53.Location = New System.Drawing.Point(16, 352)
        Me.EvrovanLabel53.Name = "EvrovanLabel53"
        Me.EvrovanLabel53.Size = New System.Drawing.Size(147, 13)
        Me.EvrovanLabel53.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel53.TabIndex = 8
        Me.EvrovanLabel53.Text = "Zeitkonto / Überstunden"
        'EvrovanLabel46
        Me.EvrovanLabel46.AutoSize = True
        Me.EvrovanLabel46.Location = New System.Drawing.Point(16, 296)
        Me.EvrovanLabel46.Name = "EvrovanLabel46"
        Me.EvrovanLabel46.Size = New System.Drawing.Size(78, 13)
        Me.EvrovanLabel46.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel46.TabIndex = 7
        Me.EvrovanLabel46.Text = "neuer Übertrag"
        'EvrovanLabel47
        Me.EvrovanLabel47.AutoSize = True
        Me.EvrovanLabel47.Location = New System.Drawing.Point(16, 270)
        Me.EvrovanLabel47.Name = "EvrovanLabel47"
        Me.EvrovanLabel47.Size = New System.Drawing.Size(132, 13)
        Me.EvrovanLabel47.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel47.TabIndex = 6
        Me.EvrovanLabel47.Text = "Kranktage aktueller Monat"
        'EvrovanLabel48
        Me.EvrovanLabel48.AutoSize = True
        Me.EvrovanLabel48.Location = New System.Drawing.Point(16, 244)
        Me.EvrovanLabel48.Name = "EvrovanLabel48"
        Me.EvrovanLabel48.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel48.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel48.TabIndex = 5
        Me.EvrovanLabel48.Text = "Übertrag"
        'EvrovanLabel49
        Me.EvrovanLabel49.AutoSize = True
        Me.EvrovanLabel49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel49.Location = New System.Drawing.Point(16, 218)
        Me.EvrovanLabel49.Name = "EvrovanLabel49"
        Me.EvrovanLabel49.Size = New System.Drawing.Size(40, 13)
        Me.EvrovanLabel49.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel49.TabIndex = 4
        Me.EvrovanLabel49.Text = "Krank"
        'EvrovanLabel45
        Me.EvrovanLabel45.AutoSize = True
        Me.EvrovanLabel45.Location = New System.Drawing.Point(16, 160)
        Me.EvrovanLabel45.Name = "EvrovanLabel45"
        Me.EvrovanLabel45.Size = New System.Drawing.Size(78, 13)
        Me.EvrovanLabel45.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel45.TabIndex = 3
        Me.EvrovanLabel45.Text = "neuer Übertrag"
        'EvrovanLabel31
        Me.EvrovanLabel31.AutoSize = True
        Me.EvrovanLabel31.Location = New System.Drawing.Point(16, 110)
        Me.EvrovanLabel31.Name = "EvrovanLabel31"
        Me.EvrovanLabel31.Size = New System.Drawing.Size(114, 13)
        Me.EvrovanLabel31.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel31.TabIndex = 2
        Me.EvrovanLabel31.Text = "Urlaub aktueller Monat"
        'EvrovanLabel17
        Me.EvrovanLabel17.AutoSize = True
        Me.EvrovanLabel17.Location = New System.Drawing.Point(16, 58)
        Me.EvrovanLabel17.Name = "EvrovanLabel17"
        Me.EvrovanLabel17.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel17.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel17.TabIndex = 1
        Me.EvrovanLabel17.Text = "Übertrag"
        'EvrovanLabel16
        Me.EvrovanLabel16.AutoSize = True
        Me.EvrovanLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel16.Location = New System.Drawing.Point(16, 30)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.Size = New System.Drawing.Size(44, 13)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel16.TabIndex = 0
        Me.EvrovanLabel16.Text = "Urlaub"
        'EvrovanGroupBox4
        Me.EvrovanGroupBox4.Controls.Add(Me.Label10)
        Me.EvrovanGroupBox4.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox4.Controls.Add(Me.Label11)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel44)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel43)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel42)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel41)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel40)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtZeitKonto)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel39)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel38)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel37)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel36)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtAuszuZahlÜbStunden)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtZeitausgleich2)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtSollarbeitszeit2)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtLeistungsstunden2)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel35)
        Me.EvrovanGroupBox4.Controls.Add(Me.lbZeitA)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel33)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel32)
        Me.EvrovanGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(3, 448)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(319, 199)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 2
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Monatszahlen Zeitkonto:"
        'Label10
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(182, 170)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 1)
        Me.Label10.TabIndex = 57
        'Label4
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(22, 137)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(284, 1)
        Me.Label4.TabIndex = 54
        'Label11
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(182, 166)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 1)
        Me.Label11.TabIndex = 56
        'EvrovanLabel44
        Me.EvrovanLabel44.AutoSize = True
        Me.EvrovanLabel44.Location = New System.Drawing.Point(286, 146)
        Me.EvrovanLabel44.Name = "EvrovanLabel44"
        Me.EvrovanLabel44.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel44.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel44.TabIndex = 56
        Me.EvrovanLabel44.Text = "h"
        'EvrovanLabel43
        Me.EvrovanLabel43.AutoSize = True
        Me.EvrovanLabel43.Location = New System.Drawing.Point(286, 117)
        Me.EvrovanLabel43.Name = "EvrovanLabel43"
        Me.EvrovanLabel43.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel43.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel43.TabIndex = 55
        Me.EvrovanLabel43.Text = "h"
        'EvrovanLabel42
        Me.EvrovanLabel42.AutoSize = True
        Me.EvrovanLabel42.Location = New System.Drawing.Point(286, 91)
        Me.EvrovanLabel42.Name = "EvrovanLabel42"
        Me.EvrovanLabel42.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel42.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel42.TabIndex = 54
        Me.EvrovanLabel42.Text = "h"
        'EvrovanLabel41
        Me.EvrovanLabel41.AutoSize = True
        Me.EvrovanLabel41.Location = New System.Drawing.Point(286, 65)
        Me.EvrovanLabel41.Name = "EvrovanLabel41"
        Me.EvrovanLabel41.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel41.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel41.TabIndex = 53
        Me.EvrovanLabel41.Text = "h"
        'EvrovanLabel40
        Me.EvrovanLabel40.AutoSize = True
        Me.EvrovanLabel40.Location = New System.Drawing.Point(286, 39)
        Me.EvrovanLabel40.Name = "EvrovanLabel40"
        Me.EvrovanLabel40.Size = New System.Drawing.Size(13, 13)
        Me.EvrovanLabel40.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel40.TabIndex = 52
        Me.EvrovanLabel40.Text = "h"
        'txtZeitKonto
        Me.txtZeitKonto.Location = New System.Drawing.Point(184, 143)
        Me.txtZeitKonto.Name = "txtZeitKonto"
        Me.txtZeitKonto.ReadOnly = True
        Me.txtZeitKonto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZeitKonto.Size = New System.Drawing.Size(100, 20)
        Me.txtZeitKonto.EvrovanDataBoundProzentBox = False
        Me.txtZeitKonto.EvrovanFormatEnabled = True
        Me.txtZeitKonto.EvrovanFormatString = "#,##0.00"
        Me.txtZeitKonto.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtZeitKonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZeitKonto.EvrovanOnFocusTextSelected = False
        Me.txtZeitKonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtZeitKonto.EvrovanProzentText = "0,00000"
        Me.txtZeitKonto.EvrovanSetDefaultValue = False
        Me.txtZeitKonto.EvrovanWinContextMenuEnabled = True
        Me.txtZeitKonto.TabIndex = 51
        Me.txtZeitKonto.TabStop = False
        Me.txtZeitKonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel39
        Me.EvrovanLabel39.AutoSize = True
        Me.EvrovanLabel39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel39.Location = New System.Drawing.Point(22, 146)
        Me.EvrovanLabel39.Name = "EvrovanLabel39"
        Me.EvrovanLabel39.Size = New System.Drawing.Size(153, 13)
        Me.EvrovanLabel39.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel39.TabIndex = 50
        Me.EvrovanLabel39.Text = "Zeitkonto aktueller Monat"
        'EvrovanLabel38
        Me.EvrovanLabel38.AutoSize = True
        Me.EvrovanLabel38.Location = New System.Drawing.Point(172, 117)
        Me.EvrovanLabel38.Name = "EvrovanLabel38"
        Me.EvrovanLabel38.Size = New System.Drawing.Size(10, 13)
        Me.EvrovanLabel38.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel38.TabIndex = 49
        Me.EvrovanLabel38.Text = "-"
        'EvrovanLabel37
        Me.EvrovanLabel37.AutoSize = True
        Me.EvrovanLabel37.Location = New System.Drawing.Point(172, 65)
        Me.EvrovanLabel37.Name = "EvrovanLabel37"
        Me.EvrovanLabel37.Size = New System.Drawing.Size(10, 13)
        Me.EvrovanLabel37.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel37.TabIndex = 48
        Me.EvrovanLabel37.Text = "-"
        'EvrovanLabel36
        Me.EvrovanLabel36.AutoSize = True
        Me.EvrovanLabel36.Location = New System.Drawing.Point(172, 91)
        Me.EvrovanLabel36.Name = "EvrovanLabel36"
        Me.EvrovanLabel36.Size = New System.Drawing.Size(10, 13)
        Me.EvrovanLabel36.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel36.TabIndex = 47
        Me.EvrovanLabel36.Text = "-"
        'txtAuszuZahlÜbStunden
        Me.txtAuszuZahlÜbStunden.Location = New System.Drawing.Point(184, 114)
        Me.txtAuszuZahlÜbStunden.Name = "txtAuszuZahlÜbStunden"
        Me.txtAuszuZahlÜbStunden.ReadOnly = True
        Me.txtAuszuZahlÜbStunden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAuszuZahlÜbStunden.Size = New System.Drawing.Size(100, 20)
        Me.txtAuszuZahlÜbStunden.EvrovanDataBoundProzentBox = False
        Me.txtAuszuZahlÜbStunden.EvrovanFormatEnabled = True
        Me.txtAuszuZahlÜbStunden.EvrovanFormatString = "#,##0.00"
        Me.txtAuszuZahlÜbStunden.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtAuszuZahlÜbStunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAuszuZahlÜbStunden.EvrovanOnFocusTextSelected = False
        Me.txtAuszuZahlÜbStunden.EvrovanProzentAusgabeAktivieren = False
        Me.txtAuszuZahlÜbStunden.EvrovanProzentText = "0,00000"
        Me.txtAuszuZahlÜbStunden.EvrovanSetDefaultValue = False
        Me.txtAuszuZahlÜbStunden.EvrovanWinContextMenuEnabled = True
        Me.txtAuszuZahlÜbStunden.TabIndex = 39
        Me.txtAuszuZahlÜbStunden.TabStop = False
        Me.txtAuszuZahlÜbStunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtZeitausgleich2
        Me.txtZeitausgleich2.Location = New System.Drawing.Point(184, 88)
        Me.txtZeitausgleich2.Name = "txtZeitausgleich2"
        Me.txtZeitausgleich2.ReadOnly = True
        Me.txtZeitausgleich2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZeitausgleich2.Size = New System.Drawing.Size(100, 20)
        Me.txtZeitausgleich2.EvrovanDataBoundProzentBox = False
        Me.txtZeitausgleich2.EvrovanFormatEnabled = True
        Me.txtZeitausgleich2.EvrovanFormatString = "#,##0.00"
        Me.txtZeitausgleich2.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtZeitausgleich2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZeitausgleich2.EvrovanOnFocusTextSelected = False
        Me.txtZeitausgleich2.EvrovanProzentAusgabeAktivieren = False
        Me.txtZeitausgleich2.EvrovanProzentText = "0,00000"
        Me.txtZeitausgleich2.EvrovanSetDefaultValue = False
        Me.txtZeitausgleich2.EvrovanWinContextMenuEnabled = True
        Me.txtZeitausgleich2.TabIndex = 38
        Me.txtZeitausgleich2.TabStop = False
        Me.txtZeitausgleich2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtSollarbeitszeit2
        Me.txtSollarbeitszeit2.Location = New System.Drawing.Point(184, 62)
        Me.txtSollarbeitszeit2.Name = "txtSollarbeitszeit2"
        Me.txtSollarbeitszeit2.ReadOnly = True
        Me.txtSollarbeitszeit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSollarbeitszeit2.Size = New System.Drawing.Size(100, 20)
        Me.txtSollarbeitszeit2.EvrovanDataBoundProzentBox = False
        Me.txtSollarbeitszeit2.EvrovanFormatEnabled = True
        Me.txtSollarbeitszeit2.EvrovanFormatString = "#,##0.00"
        Me.txtSollarbeitszeit2.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtSollarbeitszeit2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSollarbeitszeit2.EvrovanOnFocusTextSelected = False
        Me.txtSollarbeitszeit2.EvrovanProzentAusgabeAktivieren = False
        Me.txtSollarbeitszeit2.EvrovanProzentText = "0,00000"
        Me.txtSollarbeitszeit2.EvrovanSetDefaultValue = False
        Me.txtSollarbeitszeit2.EvrovanWinContextMenuEnabled = True
        Me.txtSollarbeitszeit2.TabIndex = 37
        Me.txtSollarbeitszeit2.TabStop = False
        Me.txtSollarbeitszeit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtLeistungsstunden2
        Me.txtLeistungsstunden2.Location = New System.Drawing.Point(184, 36)
        Me.txtLeistungsstunden2.Name = "txtLeistungsstunden2"
        Me.txtLeistungsstunden2.ReadOnly = True
        Me.txtLeistungsstunden2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeistungsstunden2.Size = New System.Drawing.Size(100, 20)
        Me.txtLeistungsstunden2.EvrovanDataBoundProzentBox = False
        Me.txtLeistungsstunden2.EvrovanFormatEnabled = True
        Me.txtLeistungsstunden2.EvrovanFormatString = "#,##0.00"
        Me.txtLeistungsstunden2.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtLeistungsstunden2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLeistungsstunden2.EvrovanOnFocusTextSelected = False
        Me.txtLeistungsstunden2.EvrovanProzentAusgabeAktivieren = False
        Me.txtLeistungsstunden2.EvrovanProzentText = "0,00000"
        Me.txtLeistungsstunden2.EvrovanSetDefaultValue = False
        Me.txtLeistungsstunden2.EvrovanWinContextMenuEnabled = True
        Me.txtLeistungsstunden2.TabIndex = 36
        Me.txtLeistungsstunden2.TabStop = False
        Me.txtLeistungsstunden2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'EvrovanLabel35
        Me.EvrovanLabel35.AutoSize = True
        Me.EvrovanLabel35.Location = New System.Drawing.Point(22, 117)
        Me.EvrovanLabel35.Name = "EvrovanLabel35"
        Me.EvrovanLabel35.Size = New System.Drawing.Size(142, 13)
        Me.EvrovanLabel35.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel35.TabIndex = 3
        Me.EvrovanLabel35.Text = "auszuzahlende Überstunden"
        'lbZeitA
        Me.lbZeitA.AutoSize = True
        Me.lbZeitA.Location = New System.Drawing.Point(22, 91)
        Me.lbZeitA.Name = "lbZeitA"
        Me.lbZeitA.Size = New System.Drawing.Size(70, 13)
        Me.lbZeitA.EvrovanWährungAnzeigen = False
        Me.lbZeitA.TabIndex = 2
        Me.lbZeitA.Text = "Zeitausgleich"
        'EvrovanLabel33
        Me.EvrovanLabel33.AutoSize = True
        Me.EvrovanLabel33.Location = New System.Drawing.Point(22, 65)
        Me.EvrovanLabel33.Name = "EvrovanLabel33"
        Me.EvrovanLabel33.Size = New System.Drawing.Size(71, 13)
        Me.EvrovanLabel33.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel33.TabIndex = 1
        Me.EvrovanLabel33.Text = "Sollarbeitszeit"
        'EvrovanLabel32
        Me.EvrovanLabel32.AutoSize = True
        Me.EvrovanLabel32.Location = New System.Drawing.Point(22, 39)
        Me.EvrovanLabel32.Name = "EvrovanLabel32"
        Me.EvrovanLabel32.Size = New System.Drawing.Size(90, 13)
        Me.EvrovanLabel32.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel32.TabIndex = 0
        Me.EvrovanLabel32.Text = "Leistungsstunden"
        'BWLoadMonatsZahlen
        Me.BWLoadMonatsZahlen.WorkerSupportsCancellation = True
        'BWLoadGesamtUebersicht
        Me.BWLoadGesamtUebersicht.WorkerSupportsCancellation = True
        'Monatsabschluss
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1176, 880)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Monatsabschluss"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfMonatsabschluss
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        Me.gbMitarbeiter.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgvMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bnMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnMitarbeiter.ResumeLayout(False)
        Me.bnMitarbeiter.PerformLayout()
        CType(Me.BSMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.NUDJahr.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDJahr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bnDatum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnDatum.ResumeLayout(False)
        Me.bnDatum.PerformLayout()
        CType(Me.BSDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDatum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox5.PerformLayout()
        Me.EvrovanGroupBox6.ResumeLayout(False)
        CType(Me.dgrvAusloese, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.EvrovanGroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
