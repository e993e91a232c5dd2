<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwGutschriftenVerw
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerwGutschriftenVerw))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.SplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.bNavGrdKunden = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.btnMenue = New Quatero.Controls.EvrovanButton()
        Me.txtSuchBegriff = New Quatero.Controls.EvrovanTextBox()
        Me.grdKunden = New Quatero.Controls.EvrovanDataGridView()
        Me.btnGutschriftAusb = New Quatero.Controls.EvrovanButton()
        Me.btnGutschriftVerb = New Quatero.Controls.EvrovanButton()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdOffeneGs = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grdOffeneRech = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grdVerbGs = New Quatero.Controls.EvrovanDataGridView()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.bNavGrdKunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavGrdKunden.SuspendLayout()
        CType(Me.grdKunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdOffeneGs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdOffeneRech, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.grdVerbGs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.bNavGrdKunden)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnMenue)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSuchBegriff)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdKunden)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnGutschriftAusb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnGutschriftVerb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer1)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(852, 548)
        Me.SplitContainer1.SplitterDistance = 242
        Me.SplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.EvrovanSCPanel2MinSize = 700
        Me.SplitContainer1.EvrovanSCSplitterRegistryKey = "DebiGsVerw_SplitContainer1"
        Me.SplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.SplitContainer1.EvrovanSplitterLineEnabled = True
        Me.SplitContainer1.TabIndex = 1
        '
        'bNavGrdKunden
        '
        Me.bNavGrdKunden.AddNewItem = Nothing
        Me.bNavGrdKunden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavGrdKunden.AutoSize = False
        Me.bNavGrdKunden.CountItem = Me.BindingNavigatorCountItem
        Me.bNavGrdKunden.CountItemFormat = "{0} Sätze"
        Me.bNavGrdKunden.DeleteItem = Nothing
        Me.bNavGrdKunden.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavGrdKunden.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavGrdKunden.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavGrdKunden.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavGrdKunden.Location = New System.Drawing.Point(7, 516)
        Me.bNavGrdKunden.MoveFirstItem = Nothing
        Me.bNavGrdKunden.MoveLastItem = Nothing
        Me.bNavGrdKunden.MoveNextItem = Nothing
        Me.bNavGrdKunden.MovePreviousItem = Nothing
        Me.bNavGrdKunden.Name = "bNavGrdKunden"
        Me.bNavGrdKunden.PositionItem = Nothing
        Me.bNavGrdKunden.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavGrdKunden.Size = New System.Drawing.Size(229, 25)
        Me.bNavGrdKunden.TabIndex = 20
        Me.bNavGrdKunden.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'btnMenue
        '
        Me.btnMenue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenue.Image = CType(resources.GetObject("btnMenue.Image"), System.Drawing.Image)
        Me.btnMenue.Location = New System.Drawing.Point(210, 8)
        Me.btnMenue.Name = "btnMenue"
        Me.btnMenue.Size = New System.Drawing.Size(26, 24)
        Me.btnMenue.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnMenue.EvrovanClickOnEnter = False
        Me.btnMenue.EvrovanImageKey = "DropDown"
        Me.btnMenue.TabIndex = 19
        Me.btnMenue.UseVisualStyleBackColor = True
        '
        'txtSuchBegriff
        '
        Me.txtSuchBegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchBegriff.Location = New System.Drawing.Point(5, 12)
        Me.txtSuchBegriff.Name = "txtSuchBegriff"
        Me.txtSuchBegriff.Size = New System.Drawing.Size(202, 20)
        Me.txtSuchBegriff.EvrovanDataBoundProzentBox = False
        Me.txtSuchBegriff.EvrovanFormatEnabled = False
        Me.txtSuchBegriff.EvrovanFormatString = "#,##0.00"
        Me.txtSuchBegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSuchBegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchBegriff.EvrovanOnFocusTextSelected = False
        Me.txtSuchBegriff.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchBegriff.EvrovanProzentText = "0,00000"
        Me.txtSuchBegriff.EvrovanWinContextMenuEnabled = True
        Me.txtSuchBegriff.TabIndex = 16
        '
        'grdKunden
        '
        Me.grdKunden.AllowUserToAddRows = False
        Me.grdKunden.AllowUserToDeleteRows = False
        Me.grdKunden.AllowUserToOrderColumns = True
        Me.grdKunden.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdKunden.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdKunden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKunden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdKunden.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKunden.Location = New System.Drawing.Point(4, 38)
        Me.grdKunden.MultiSelect = False
        Me.grdKunden.Name = "grdKunden"
        Me.grdKunden.RowHeadersVisible = False
        Me.grdKunden.RowHeadersWidth = 44
        Me.grdKunden.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdKunden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKunden.ShowCellToolTips = False
        Me.grdKunden.Size = New System.Drawing.Size(232, 475)
        Me.grdKunden.EvrovanDGVColsNotInvisible = New String() {"ZuordNr"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn1.Width = 54
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KdName"
        EvrovanDataGridViewDefaultColumn2.Width = 121
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "GsBetrag"
        EvrovanDataGridViewDefaultColumn3.Width = 71
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdKunden.EvrovanDGVEditColumns = Nothing
        Me.grdKunden.EvrovanDGVRegistryKey = "DebiGsVerw_grdKunden"
        Me.grdKunden.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdKunden.EvrovanDGVStyle = True
        Me.grdKunden.TabIndex = 0
        '
        'btnGutschriftAusb
        '
        Me.btnGutschriftAusb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGutschriftAusb.AutoSize = True
        Me.btnGutschriftAusb.Image = CType(resources.GetObject("btnGutschriftAusb.Image"), System.Drawing.Image)
        Me.btnGutschriftAusb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGutschriftAusb.Location = New System.Drawing.Point(168, 522)
        Me.btnGutschriftAusb.Name = "btnGutschriftAusb"
        Me.btnGutschriftAusb.Size = New System.Drawing.Size(152, 24)
        Me.btnGutschriftAusb.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGutschriftAusb.EvrovanClickOnEnter = True
        Me.btnGutschriftAusb.EvrovanImageKey = "BuchenRueck"
        Me.btnGutschriftAusb.TabIndex = 31
        Me.btnGutschriftAusb.Text = "Gutschrift &ausbuchen"
        Me.btnGutschriftAusb.UseVisualStyleBackColor = True
        '
        'btnGutschriftVerb
        '
        Me.btnGutschriftVerb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGutschriftVerb.Image = CType(resources.GetObject("btnGutschriftVerb.Image"), System.Drawing.Image)
        Me.btnGutschriftVerb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGutschriftVerb.Location = New System.Drawing.Point(11, 522)
        Me.btnGutschriftVerb.Name = "btnGutschriftVerb"
        Me.btnGutschriftVerb.Size = New System.Drawing.Size(151, 24)
        Me.btnGutschriftVerb.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGutschriftVerb.EvrovanClickOnEnter = True
        Me.btnGutschriftVerb.EvrovanImageKey = "BuchenAuf"
        Me.btnGutschriftVerb.TabIndex = 30
        Me.btnGutschriftVerb.Text = "Gutschrift &verbuchen"
        Me.btnGutschriftVerb.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(-4, -2)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer2)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(612, 526)
        Me.EvrovanSplitContainer1.SplitterDistance = 159
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "DebiGsVerw_Splitt1"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdOffeneGs)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 150)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "offene Gutschriften / überzahlte Rechnungen"
        '
        'grdOffeneGs
        '
        Me.grdOffeneGs.AllowUserToAddRows = False
        Me.grdOffeneGs.AllowUserToDeleteRows = False
        Me.grdOffeneGs.AllowUserToOrderColumns = True
        Me.grdOffeneGs.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdOffeneGs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdOffeneGs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOffeneGs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdOffeneGs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOffeneGs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdOffeneGs.Location = New System.Drawing.Point(6, 19)
        Me.grdOffeneGs.MultiSelect = False
        Me.grdOffeneGs.Name = "grdOffeneGs"
        Me.grdOffeneGs.RowHeadersVisible = False
        Me.grdOffeneGs.RowHeadersWidth = 44
        Me.grdOffeneGs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdOffeneGs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOffeneGs.ShowCellToolTips = False
        Me.grdOffeneGs.Size = New System.Drawing.Size(585, 125)
        Me.grdOffeneGs.EvrovanDGVColsNotInvisible = New String() {"ZuordNr"}
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn4.Width = 81
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn5.Width = 55
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "KdName"
        EvrovanDataGridViewDefaultColumn6.Width = 83
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn7.Width = 49
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn8.Width = 70
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn9.Width = 61
        Me.grdOffeneGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdOffeneGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdOffeneGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdOffeneGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdOffeneGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdOffeneGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdOffeneGs.EvrovanDGVEditColumns = Nothing
        Me.grdOffeneGs.EvrovanDGVRegistryKey = "DebiGsVerw_grdOffeneGs"
        Me.grdOffeneGs.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdOffeneGs.EvrovanDGVShowColumnsMenue = False
        Me.grdOffeneGs.EvrovanDGVStyle = True
        Me.grdOffeneGs.TabIndex = 2
        '
        'EvrovanSplitContainer2
        '
        Me.EvrovanSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        Me.EvrovanSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer2.Panel1
        '
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.GroupBox2)
        '
        'EvrovanSplitContainer2.Panel2
        '
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.GroupBox3)
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(612, 363)
        Me.EvrovanSplitContainer2.SplitterDistance = 181
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = "DebiGsVerw_Splitt2"
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.grdOffeneRech)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(598, 176)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "offene Rechnungen"
        '
        'grdOffeneRech
        '
        Me.grdOffeneRech.AllowUserToAddRows = False
        Me.grdOffeneRech.AllowUserToDeleteRows = False
        Me.grdOffeneRech.AllowUserToOrderColumns = True
        Me.grdOffeneRech.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdOffeneRech.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdOffeneRech.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOffeneRech.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdOffeneRech.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOffeneRech.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdOffeneRech.Location = New System.Drawing.Point(6, 19)
        Me.grdOffeneRech.MultiSelect = False
        Me.grdOffeneRech.Name = "grdOffeneRech"
        Me.grdOffeneRech.RowHeadersVisible = False
        Me.grdOffeneRech.RowHeadersWidth = 44
        Me.grdOffeneRech.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdOffeneRech.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOffeneRech.ShowCellToolTips = False
        Me.grdOffeneRech.Size = New System.Drawing.Size(585, 151)
        Me.grdOffeneRech.EvrovanDGVColsNotInvisible = New String() {"ZuordNr"}
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn10.Width = 81
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn11.Width = 55
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "KdName"
        EvrovanDataGridViewDefaultColumn12.Width = 83
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn13.Width = 49
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn14.Width = 70
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn15.Width = 61
        Me.grdOffeneRech.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdOffeneRech.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdOffeneRech.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdOffeneRech.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdOffeneRech.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdOffeneRech.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdOffeneRech.EvrovanDGVEditColumns = Nothing
        Me.grdOffeneRech.EvrovanDGVRegistryKey = "DebiGsVerw_grdOffeneRech"
        Me.grdOffeneRech.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdOffeneRech.EvrovanDGVShowColumnsMenue = False
        Me.grdOffeneRech.EvrovanDGVStyle = True
        Me.grdOffeneRech.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.grdVerbGs)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(598, 171)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "verbuchte Gutschriften"
        '
        'grdVerbGs
        '
        Me.grdVerbGs.AllowUserToAddRows = False
        Me.grdVerbGs.AllowUserToDeleteRows = False
        Me.grdVerbGs.AllowUserToOrderColumns = True
        Me.grdVerbGs.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdVerbGs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdVerbGs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVerbGs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdVerbGs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVerbGs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVerbGs.Location = New System.Drawing.Point(6, 19)
        Me.grdVerbGs.MultiSelect = False
        Me.grdVerbGs.Name = "grdVerbGs"
        Me.grdVerbGs.RowHeadersVisible = False
        Me.grdVerbGs.RowHeadersWidth = 44
        Me.grdVerbGs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVerbGs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVerbGs.ShowCellToolTips = False
        Me.grdVerbGs.Size = New System.Drawing.Size(585, 146)
        Me.grdVerbGs.EvrovanDGVColsNotInvisible = New String() {"ZuordNr"}
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn16.Width = 81
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn17.Width = 55
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "KdName"
        EvrovanDataGridViewDefaultColumn18.Width = 83
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn19.Width = 49
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn20.Width = 70
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn21.Width = 61
        Me.grdVerbGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdVerbGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdVerbGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdVerbGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdVerbGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdVerbGs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdVerbGs.EvrovanDGVEditColumns = Nothing
        Me.grdVerbGs.EvrovanDGVRegistryKey = "DebiGsVerw_grdVerbGs"
        Me.grdVerbGs.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdVerbGs.EvrovanDGVShowColumnsMenue = False
        Me.grdVerbGs.EvrovanDGVStyle = True
        Me.grdVerbGs.TabIndex = 2
        '
        'DebiVerwGutschriftenVerw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(852, 548)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "DebiVerwGutschriftenVerw"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.bNavGrdKunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavGrdKunden.ResumeLayout(False)
        Me.bNavGrdKunden.PerformLayout()
        CType(Me.grdKunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdOffeneGs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdOffeneRech, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.grdVerbGs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents btnMenue As Quatero.Controls.EvrovanButton
    Friend WithEvents txtSuchBegriff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grdKunden As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdOffeneRech As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdOffeneGs As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grdVerbGs As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents bNavGrdKunden As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnGutschriftAusb As Quatero.Controls.EvrovanButton
    Friend WithEvents btnGutschriftVerb As Quatero.Controls.EvrovanButton
End Class
