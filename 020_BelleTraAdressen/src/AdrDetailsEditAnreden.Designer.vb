<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsEditAnreden
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsEditAnreden))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bNavHyperlinks = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItemAnreden = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItemAnrede = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdAnreden = New Quatero.Controls.EvrovanDataGridView()
        Me.AnredeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anrede = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsHyperlinks = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.BelletraButton1 = New Quatero.Controls.EvrovanButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BelletraBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItemBriefAnreden = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItemBriefanrede = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdBriefAnreden = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.bNavHyperlinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavHyperlinks.SuspendLayout()
        CType(Me.grdAnreden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsHyperlinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.BelletraBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BelletraBindingNavigator1.SuspendLayout()
        CType(Me.grdBriefAnreden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.bNavHyperlinks)
        Me.GroupBox1.Controls.Add(Me.grdAnreden)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 230)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anreden"
        '
        'bNavHyperlinks
        '
        Me.bNavHyperlinks.AddNewItem = Nothing
        Me.bNavHyperlinks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavHyperlinks.AutoSize = False
        Me.bNavHyperlinks.CountItem = Me.BindingNavigatorCountItemAnreden
        Me.bNavHyperlinks.CountItemFormat = "{0} Sätze"
        Me.bNavHyperlinks.DeleteItem = Nothing
        Me.bNavHyperlinks.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavHyperlinks.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavHyperlinks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItemAnreden, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItemAnrede})
        Me.bNavHyperlinks.Location = New System.Drawing.Point(8, 199)
        Me.bNavHyperlinks.MoveFirstItem = Nothing
        Me.bNavHyperlinks.MoveLastItem = Nothing
        Me.bNavHyperlinks.MoveNextItem = Nothing
        Me.bNavHyperlinks.MovePreviousItem = Nothing
        Me.bNavHyperlinks.Name = "bNavHyperlinks"
        Me.bNavHyperlinks.PositionItem = Nothing
        Me.bNavHyperlinks.Size = New System.Drawing.Size(305, 25)
        Me.bNavHyperlinks.TabIndex = 3
        Me.bNavHyperlinks.Text = "Terminarten"
        '
        'BindingNavigatorCountItemAnreden
        '
        Me.BindingNavigatorCountItemAnreden.Name = "BindingNavigatorCountItemAnreden"
        Me.BindingNavigatorCountItemAnreden.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItemAnreden.Text = "{0} Sätze"
        Me.BindingNavigatorCountItemAnreden.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItemAnrede
        '
        Me.BindingNavigatorDeleteItemAnrede.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItemAnrede.Image = CType(resources.GetObject("BindingNavigatorDeleteItemAnrede.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItemAnrede.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItemAnrede.Name = "BindingNavigatorDeleteItemAnrede"
        Me.BindingNavigatorDeleteItemAnrede.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItemAnrede.Text = "Löschen"
        Me.BindingNavigatorDeleteItemAnrede.EvrovanImageKey = "Minus"
        '
        'grdAnreden
        '
        Me.grdAnreden.AllowUserToDeleteRows = False
        Me.grdAnreden.AllowUserToResizeColumns = False
        Me.grdAnreden.AllowUserToResizeRows = False
        Me.grdAnreden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAnreden.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdAnreden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdAnreden.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AnredeID, Me.Anrede})
        Me.grdAnreden.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAnreden.Location = New System.Drawing.Point(8, 20)
        Me.grdAnreden.Name = "grdAnreden"
        Me.grdAnreden.RowHeadersWidth = 25
        Me.grdAnreden.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAnreden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAnreden.Size = New System.Drawing.Size(305, 181)
        Me.grdAnreden.TabIndex = 0
        Me.grdAnreden.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "colLinkID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "colBezeichnung"
        BelletraDataGridViewDefaultColumn2.Width = 125
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "colHyperlink"
        BelletraDataGridViewDefaultColumn3.Width = 300
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "colBtnAufruf"
        BelletraDataGridViewDefaultColumn4.Width = 46
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "colButtonAuswahl"
        BelletraDataGridViewDefaultColumn5.Width = 28
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "colButtonAuswahlFolder"
        BelletraDataGridViewDefaultColumn6.Width = 28
        Me.grdAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdAnreden.EvrovanDGVEditColumns = Nothing
        Me.grdAnreden.EvrovanDGVRegistryKey = "AdrDetailsHyperlinks_grdHyperlinks"
        Me.grdAnreden.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdAnreden.EvrovanDGVShowColumnsMenue = False
        Me.grdAnreden.EvrovanEnableSystemContextMenu = False
        '
        'AnredeID
        '
        Me.AnredeID.DataPropertyName = "AnredeID"
        Me.AnredeID.HeaderText = "AnredeID"
        Me.AnredeID.Name = "AnredeID"
        Me.AnredeID.Visible = False
        '
        'Anrede
        '
        Me.Anrede.DataPropertyName = "Anrede"
        Me.Anrede.FillWeight = 200.0!
        Me.Anrede.HeaderText = "Anrede"
        Me.Anrede.MinimumWidth = 150
        Me.Anrede.Name = "Anrede"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(5, 462)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 4
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.BackColor = System.Drawing.Color.White
        Me.btnSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpeichern.ForeColor = System.Drawing.Color.Black
        Me.btnSpeichern.Image = CType(resources.GetObject("btnSpeichern.Image"), System.Drawing.Image)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(215, 461)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(109, 24)
        Me.btnSpeichern.TabIndex = 6
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnSpeichern, "Änderungen am Profil speichern")
        Me.btnSpeichern.UseVisualStyleBackColor = False
        Me.btnSpeichern.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnSpeichern.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnSpeichern.Belletra_BorderRadius = 0
        Me.btnSpeichern.Belletra_BorderSize = 1
        Me.btnSpeichern.Belletra_UseCustomFlatDesign = False
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = "Speichern"
        '
        'BelletraButton1
        '
        Me.BelletraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraButton1.BackColor = System.Drawing.Color.White
        Me.BelletraButton1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BelletraButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.BelletraButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BelletraButton1.ForeColor = System.Drawing.Color.Black
        Me.BelletraButton1.Image = CType(resources.GetObject("BelletraButton1.Image"), System.Drawing.Image)
        Me.BelletraButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BelletraButton1.Location = New System.Drawing.Point(100, 461)
        Me.BelletraButton1.Name = "BelletraButton1"
        Me.BelletraButton1.Size = New System.Drawing.Size(109, 24)
        Me.BelletraButton1.TabIndex = 7
        Me.BelletraButton1.Text = "&Abbrechen"
        Me.BelletraButton1.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.BelletraButton1, "Änderungen am Profil speichern")
        Me.BelletraButton1.UseVisualStyleBackColor = False
        Me.BelletraButton1.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.BelletraButton1.Belletra_BorderColor = System.Drawing.Color.Black
        Me.BelletraButton1.Belletra_BorderRadius = 0
        Me.BelletraButton1.Belletra_BorderSize = 1
        Me.BelletraButton1.Belletra_UseCustomFlatDesign = False
        Me.BelletraButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BelletraButton1.EvrovanClickOnEnter = False
        Me.BelletraButton1.EvrovanImageKey = "Abbrechen"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BelletraBindingNavigator1)
        Me.GroupBox2.Controls.Add(Me.grdBriefAnreden)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 236)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(319, 219)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Briefanreden"
        '
        'BelletraBindingNavigator1
        '
        Me.BelletraBindingNavigator1.AddNewItem = Nothing
        Me.BelletraBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraBindingNavigator1.AutoSize = False
        Me.BelletraBindingNavigator1.CountItem = Me.BindingNavigatorCountItemBriefAnreden
        Me.BelletraBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.BelletraBindingNavigator1.DeleteItem = Nothing
        Me.BelletraBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.BelletraBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BelletraBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItemBriefAnreden, Me.ToolStripSeparator1, Me.BindingNavigatorDeleteItemBriefanrede})
        Me.BelletraBindingNavigator1.Location = New System.Drawing.Point(8, 188)
        Me.BelletraBindingNavigator1.MoveFirstItem = Nothing
        Me.BelletraBindingNavigator1.MoveLastItem = Nothing
        Me.BelletraBindingNavigator1.MoveNextItem = Nothing
        Me.BelletraBindingNavigator1.MovePreviousItem = Nothing
        Me.BelletraBindingNavigator1.Name = "BelletraBindingNavigator1"
        Me.BelletraBindingNavigator1.PositionItem = Nothing
        Me.BelletraBindingNavigator1.Size = New System.Drawing.Size(305, 25)
        Me.BelletraBindingNavigator1.TabIndex = 3
        Me.BelletraBindingNavigator1.Text = "Terminarten"
        '
        'BindingNavigatorCountItemBriefAnreden
        '
        Me.BindingNavigatorCountItemBriefAnreden.Name = "BindingNavigatorCountItemBriefAnreden"
        Me.BindingNavigatorCountItemBriefAnreden.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItemBriefAnreden.Text = "{0} Sätze"
        Me.BindingNavigatorCountItemBriefAnreden.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItemBriefanrede
        '
        Me.BindingNavigatorDeleteItemBriefanrede.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItemBriefanrede.Image = CType(resources.GetObject("BindingNavigatorDeleteItemBriefanrede.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItemBriefanrede.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItemBriefanrede.Name = "BindingNavigatorDeleteItemBriefanrede"
        Me.BindingNavigatorDeleteItemBriefanrede.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItemBriefanrede.Text = "Löschen"
        Me.BindingNavigatorDeleteItemBriefanrede.EvrovanImageKey = "Minus"
        '
        'grdBriefAnreden
        '
        Me.grdBriefAnreden.AllowUserToDeleteRows = False
        Me.grdBriefAnreden.AllowUserToResizeColumns = False
        Me.grdBriefAnreden.AllowUserToResizeRows = False
        Me.grdBriefAnreden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdBriefAnreden.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdBriefAnreden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBriefAnreden.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBriefAnreden.Location = New System.Drawing.Point(8, 20)
        Me.grdBriefAnreden.Name = "grdBriefAnreden"
        Me.grdBriefAnreden.RowHeadersWidth = 25
        Me.grdBriefAnreden.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBriefAnreden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBriefAnreden.Size = New System.Drawing.Size(305, 170)
        Me.grdBriefAnreden.TabIndex = 0
        Me.grdBriefAnreden.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "colLinkID"
        BelletraDataGridViewDefaultColumn7.Visible = False
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "colBezeichnung"
        BelletraDataGridViewDefaultColumn8.Width = 125
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "colHyperlink"
        BelletraDataGridViewDefaultColumn9.Width = 300
        BelletraDataGridViewDefaultColumn10.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn10.Name = "colBtnAufruf"
        BelletraDataGridViewDefaultColumn10.Width = 46
        BelletraDataGridViewDefaultColumn11.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn11.Name = "colButtonAuswahl"
        BelletraDataGridViewDefaultColumn11.Width = 28
        BelletraDataGridViewDefaultColumn12.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn12.Name = "colButtonAuswahlFolder"
        BelletraDataGridViewDefaultColumn12.Width = 28
        Me.grdBriefAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.grdBriefAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.grdBriefAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.grdBriefAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.grdBriefAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.grdBriefAnreden.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn12)
        Me.grdBriefAnreden.EvrovanDGVEditColumns = Nothing
        Me.grdBriefAnreden.EvrovanDGVRegistryKey = "AdrDetailsHyperlinks_grdHyperlinks"
        Me.grdBriefAnreden.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdBriefAnreden.EvrovanDGVShowColumnsMenue = False
        Me.grdBriefAnreden.EvrovanEnableSystemContextMenu = False
        '
        'AdrDetailsEditAnreden
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(336, 497)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BelletraButton1)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsEditAnreden"
        Me.Text = "Anreden bearbeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.bNavHyperlinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavHyperlinks.ResumeLayout(False)
        Me.bNavHyperlinks.PerformLayout()
        CType(Me.grdAnreden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsHyperlinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.BelletraBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BelletraBindingNavigator1.ResumeLayout(False)
        Me.BelletraBindingNavigator1.PerformLayout()
        CType(Me.grdBriefAnreden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdAnreden As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavHyperlinks As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItemAnreden As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItemAnrede As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsHyperlinks As System.Windows.Forms.BindingSource
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents BelletraButton1 As Quatero.Controls.EvrovanButton
    Friend WithEvents AnredeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anrede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BelletraBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItemBriefAnreden As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItemBriefanrede As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grdBriefAnreden As Quatero.Controls.EvrovanDataGridView
End Class
