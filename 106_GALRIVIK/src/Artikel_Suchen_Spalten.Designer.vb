<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_Spalten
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen_Spalten))
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cntSuchErgebnis = New Quatero.Controls.EvrovanSplitContainer()
        Me.SpaltenContainer_Links = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem_WGI = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdLieferanten = New Quatero.Controls.EvrovanDataGridView()
        Me.Lieferant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavWarengruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem_WG = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdWarengruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Warengruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WarengruppeBez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gefunden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.LfdIntern = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LfdNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ampel = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MeldeNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sprache = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem_Artikel = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.cntSuchErgebnis.Panel1.SuspendLayout()
        Me.cntSuchErgebnis.Panel2.SuspendLayout()
        Me.cntSuchErgebnis.SuspendLayout()
        Me.SpaltenContainer_Links.Panel1.SuspendLayout()
        Me.SpaltenContainer_Links.Panel2.SuspendLayout()
        Me.SpaltenContainer_Links.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.grdLieferanten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavWarengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWarengruppen.SuspendLayout()
        CType(Me.grdWarengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cntSuchErgebnis
        '
        Me.cntSuchErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.cntSuchErgebnis.Location = New System.Drawing.Point(4, 4)
        Me.cntSuchErgebnis.Margin = New System.Windows.Forms.Padding(4)
        Me.cntSuchErgebnis.Name = "cntSuchErgebnis"
        '
        'cntSuchErgebnis.Panel1
        '
        Me.cntSuchErgebnis.Panel1.Controls.Add(Me.SpaltenContainer_Links)
        '
        'cntSuchErgebnis.Panel2
        '
        Me.cntSuchErgebnis.Panel2.Controls.Add(Me.grdArtikel)
        Me.cntSuchErgebnis.Panel2.Controls.Add(Me.bNavArtikel)
        Me.cntSuchErgebnis.Size = New System.Drawing.Size(976, 528)
        Me.cntSuchErgebnis.SplitterDistance = 452
        Me.cntSuchErgebnis.SplitterWidth = 5
        Me.cntSuchErgebnis.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.cntSuchErgebnis.EvrovanSCPanel2MinSize = 25
        Me.cntSuchErgebnis.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_Splitter"
        Me.cntSuchErgebnis.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.cntSuchErgebnis.EvrovanSplitterLineEnabled = True
        Me.cntSuchErgebnis.TabIndex = 60
        '
        'SpaltenContainer_Links
        '
        Me.SpaltenContainer_Links.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpaltenContainer_Links.Location = New System.Drawing.Point(0, 0)
        Me.SpaltenContainer_Links.Margin = New System.Windows.Forms.Padding(4)
        Me.SpaltenContainer_Links.Name = "SpaltenContainer_Links"
        '
        'SpaltenContainer_Links.Panel1
        '
        Me.SpaltenContainer_Links.Panel1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.SpaltenContainer_Links.Panel1.Controls.Add(Me.grdLieferanten)
        '
        'SpaltenContainer_Links.Panel2
        '
        Me.SpaltenContainer_Links.Panel2.Controls.Add(Me.bNavWarengruppen)
        Me.SpaltenContainer_Links.Panel2.Controls.Add(Me.grdWarengruppen)
        Me.SpaltenContainer_Links.Size = New System.Drawing.Size(452, 528)
        Me.SpaltenContainer_Links.SplitterDistance = 190
        Me.SpaltenContainer_Links.SplitterWidth = 5
        Me.SpaltenContainer_Links.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SpaltenContainer_Links.EvrovanSCPanel2MinSize = 25
        Me.SpaltenContainer_Links.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_SplitterLinks"
        Me.SpaltenContainer_Links.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.SpaltenContainer_Links.EvrovanSplitterLineEnabled = True
        Me.SpaltenContainer_Links.TabIndex = 0
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem_WGI
        Me.EvrovanBindingNavigator1.CountItemFormat = "0 Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem_WGI, Me.ToolStripSeparator2})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(8, 482)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(182, 37)
        Me.EvrovanBindingNavigator1.TabIndex = 27
        Me.EvrovanBindingNavigator1.Text = "Terminarten"
        '
        'BindingNavigatorCountItem_WGI
        '
        Me.BindingNavigatorCountItem_WGI.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountItem_WGI.Name = "BindingNavigatorCountItem_WGI"
        Me.BindingNavigatorCountItem_WGI.Size = New System.Drawing.Size(43, 34)
        Me.BindingNavigatorCountItem_WGI.Text = "0 Sätze"
        Me.BindingNavigatorCountItem_WGI.ToolTipText = "Die Gesamtanzahl der fertig geladenen Artikel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 37)
        '
        'grdLieferanten
        '
        Me.grdLieferanten.AllowUserToAddRows = False
        Me.grdLieferanten.AllowUserToDeleteRows = False
        Me.grdLieferanten.AllowUserToOrderColumns = True
        Me.grdLieferanten.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdLieferanten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grdLieferanten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdLieferanten.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLieferanten.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdLieferanten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdLieferanten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lieferant, Me.Anzahl})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLieferanten.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdLieferanten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdLieferanten.Location = New System.Drawing.Point(1, 9)
        Me.grdLieferanten.Margin = New System.Windows.Forms.Padding(4)
        Me.grdLieferanten.MultiSelect = False
        Me.grdLieferanten.Name = "grdLieferanten"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLieferanten.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdLieferanten.RowHeadersVisible = False
        Me.grdLieferanten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdLieferanten.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdLieferanten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLieferanten.ShowCellToolTips = False
        Me.grdLieferanten.Size = New System.Drawing.Size(188, 470)
        Me.grdLieferanten.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Lieferant"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Anzahl"
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdLieferanten.EvrovanDGVEditColumns = Nothing
        Me.grdLieferanten.EvrovanDGVRegistryKey = "GALRIVIK_grdLieferantenSuche_Spalten"
        Me.grdLieferanten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdLieferanten.EvrovanDGVStyle = True
        Me.grdLieferanten.TabIndex = 26
        '
        'Lieferant
        '
        Me.Lieferant.FillWeight = 129.9492!
        Me.Lieferant.HeaderText = "Lieferant"
        Me.Lieferant.MinimumWidth = 70
        Me.Lieferant.Name = "Lieferant"
        Me.Lieferant.ReadOnly = True
        '
        'Anzahl
        '
        Me.Anzahl.FillWeight = 70.05076!
        Me.Anzahl.HeaderText = "Anzahl"
        Me.Anzahl.MinimumWidth = 69
        Me.Anzahl.Name = "Anzahl"
        '
        'bNavWarengruppen
        '
        Me.bNavWarengruppen.AddNewItem = Nothing
        Me.bNavWarengruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWarengruppen.AutoSize = False
        Me.bNavWarengruppen.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavWarengruppen.CountItem = Me.BindingNavigatorCountItem_WG
        Me.bNavWarengruppen.CountItemFormat = "0 Sätze"
        Me.bNavWarengruppen.DeleteItem = Nothing
        Me.bNavWarengruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWarengruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWarengruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem_WG, Me.ToolStripSeparator1})
        Me.bNavWarengruppen.Location = New System.Drawing.Point(11, 484)
        Me.bNavWarengruppen.MoveFirstItem = Nothing
        Me.bNavWarengruppen.MoveLastItem = Nothing
        Me.bNavWarengruppen.MoveNextItem = Nothing
        Me.bNavWarengruppen.MovePreviousItem = Nothing
        Me.bNavWarengruppen.Name = "bNavWarengruppen"
        Me.bNavWarengruppen.PositionItem = Nothing
        Me.bNavWarengruppen.Size = New System.Drawing.Size(238, 37)
        Me.bNavWarengruppen.TabIndex = 25
        Me.bNavWarengruppen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem_WG
        '
        Me.BindingNavigatorCountItem_WG.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountItem_WG.Name = "BindingNavigatorCountItem_WG"
        Me.BindingNavigatorCountItem_WG.Size = New System.Drawing.Size(43, 34)
        Me.BindingNavigatorCountItem_WG.Text = "0 Sätze"
        Me.BindingNavigatorCountItem_WG.ToolTipText = "Die Gesamtanzahl der fertig geladenen Artikel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 37)
        '
        'grdWarengruppen
        '
        Me.grdWarengruppen.AllowUserToAddRows = False
        Me.grdWarengruppen.AllowUserToDeleteRows = False
        Me.grdWarengruppen.AllowUserToOrderColumns = True
        Me.grdWarengruppen.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdWarengruppen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdWarengruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grdWarengruppen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdWarengruppen.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdWarengruppen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdWarengruppen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdWarengruppen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdNr, Me.Warengruppe, Me.WarengruppeBez, Me.Gefunden})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdWarengruppen.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdWarengruppen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdWarengruppen.Location = New System.Drawing.Point(4, 10)
        Me.grdWarengruppen.Margin = New System.Windows.Forms.Padding(4)
        Me.grdWarengruppen.MultiSelect = False
        Me.grdWarengruppen.Name = "grdWarengruppen"
        Me.grdWarengruppen.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdWarengruppen.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdWarengruppen.RowHeadersVisible = False
        Me.grdWarengruppen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdWarengruppen.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdWarengruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWarengruppen.ShowCellToolTips = False
        Me.grdWarengruppen.Size = New System.Drawing.Size(245, 470)
        Me.grdWarengruppen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Warengruppe"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Gefunden"
        Me.grdWarengruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdWarengruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdWarengruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdWarengruppen.EvrovanDGVEditColumns = Nothing
        Me.grdWarengruppen.EvrovanDGVRegistryKey = "GALRIVIK_grdWarengruppenSuche_Spalten"
        Me.grdWarengruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdWarengruppen.EvrovanDGVStyle = True
        Me.grdWarengruppen.TabIndex = 24
        '
        'LfdNr
        '
        Me.LfdNr.FillWeight = 47.55746!
        Me.LfdNr.HeaderText = "LfdNr"
        Me.LfdNr.MinimumWidth = 35
        Me.LfdNr.Name = "LfdNr"
        Me.LfdNr.ReadOnly = True
        '
        'Warengruppe
        '
        Me.Warengruppe.HeaderText = "Warengruppe"
        Me.Warengruppe.Name = "Warengruppe"
        Me.Warengruppe.ReadOnly = True
        Me.Warengruppe.Visible = False
        '
        'WarengruppeBez
        '
        Me.WarengruppeBez.FillWeight = 85.9163!
        Me.WarengruppeBez.HeaderText = "Warengruppe"
        Me.WarengruppeBez.MinimumWidth = 80
        Me.WarengruppeBez.Name = "WarengruppeBez"
        Me.WarengruppeBez.ReadOnly = True
        '
        'Gefunden
        '
        Me.Gefunden.FillWeight = 58.45566!
        Me.Gefunden.HeaderText = "Gefunden"
        Me.Gefunden.MinimumWidth = 60
        Me.Gefunden.Name = "Gefunden"
        Me.Gefunden.ReadOnly = True
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToOrderColumns = True
        Me.grdArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdIntern, Me.LfdNummer, Me.Ampel, Me.Autor, Me.Titel, Me.Preis, Me.Verlag, Me.ISBN, Me.LagerBestand, Me.MeldeNr, Me.Sprache})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikel.DefaultCellStyle = DataGridViewCellStyle16
        Me.grdArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArtikel.Location = New System.Drawing.Point(8, 10)
        Me.grdArtikel.Margin = New System.Windows.Forms.Padding(4)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdArtikel.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.ShowCellToolTips = False
        Me.grdArtikel.Size = New System.Drawing.Size(501, 470)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Ampel"
        EvrovanDataGridViewDefaultColumn9.Width = 20
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Autor"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Titel"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Preis"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Verlag"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Lager"
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "MeldeNr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Sprache"
        EvrovanDataGridViewDefaultColumn2.Width = 45
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "GALRIVIK_grdArtikelSuche_Spalten"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.EvrovanDGVStyle = True
        Me.grdArtikel.TabIndex = 57
        '
        'LfdIntern
        '
        Me.LfdIntern.HeaderText = "LfdIntern"
        Me.LfdIntern.Name = "LfdIntern"
        Me.LfdIntern.ReadOnly = True
        Me.LfdIntern.Visible = False
        '
        'LfdNummer
        '
        Me.LfdNummer.FillWeight = 25.0!
        Me.LfdNummer.HeaderText = "Lfd"
        Me.LfdNummer.MinimumWidth = 35
        Me.LfdNummer.Name = "LfdNummer"
        Me.LfdNummer.ReadOnly = True
        Me.LfdNummer.Width = 35
        '
        'Ampel
        '
        Me.Ampel.HeaderText = ""
        Me.Ampel.Image = My.Resources.Resources.dot_grey
        Me.Ampel.MinimumWidth = 20
        Me.Ampel.Name = "Ampel"
        Me.Ampel.ReadOnly = True
        Me.Ampel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ampel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Ampel.Width = 20
        '
        'Autor
        '
        Me.Autor.HeaderText = "Autor"
        Me.Autor.MinimumWidth = 100
        Me.Autor.Name = "Autor"
        Me.Autor.ReadOnly = True
        Me.Autor.Width = 115
        '
        'Titel
        '
        Me.Titel.HeaderText = "Titel"
        Me.Titel.MinimumWidth = 120
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Width = 130
        '
        'Preis
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Preis.DefaultCellStyle = DataGridViewCellStyle8
        Me.Preis.FillWeight = 40.0!
        Me.Preis.HeaderText = "Preis"
        Me.Preis.MinimumWidth = 50
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        Me.Preis.Width = 50
        '
        'Verlag
        '
        Me.Verlag.HeaderText = "Verlag"
        Me.Verlag.MinimumWidth = 100
        Me.Verlag.Name = "Verlag"
        Me.Verlag.ReadOnly = True
        '
        'ISBN
        '
        Me.ISBN.FillWeight = 60.0!
        Me.ISBN.HeaderText = "ISBN / EAN"
        Me.ISBN.MinimumWidth = 90
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = True
        Me.ISBN.Width = 90
        '
        'LagerBestand
        '
        Me.LagerBestand.HeaderText = "WWS"
        Me.LagerBestand.MinimumWidth = 50
        Me.LagerBestand.Name = "LagerBestand"
        Me.LagerBestand.ReadOnly = True
        Me.LagerBestand.ToolTipText = "Lager / Bestellt"
        Me.LagerBestand.Width = 50
        '
        'MeldeNr
        '
        Me.MeldeNr.HeaderText = "MeldeNr"
        Me.MeldeNr.MinimumWidth = 60
        Me.MeldeNr.Name = "MeldeNr"
        Me.MeldeNr.ReadOnly = True
        Me.MeldeNr.Width = 60
        '
        'Sprache
        '
        Me.Sprache.HeaderText = "Sprache"
        Me.Sprache.MinimumWidth = 55
        Me.Sprache.Name = "Sprache"
        Me.Sprache.ReadOnly = True
        Me.Sprache.Width = 55
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem_Artikel
        Me.bNavArtikel.CountItemFormat = "0 Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem_Artikel, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(8, 484)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(501, 37)
        Me.bNavArtikel.TabIndex = 56
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem_Artikel
        '
        Me.BindingNavigatorCountItem_Artikel.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountItem_Artikel.Name = "BindingNavigatorCountItem_Artikel"
        Me.BindingNavigatorCountItem_Artikel.Size = New System.Drawing.Size(43, 34)
        Me.BindingNavigatorCountItem_Artikel.Text = "0 Sätze"
        Me.BindingNavigatorCountItem_Artikel.ToolTipText = "Die Gesamtanzahl der fertig geladenen Artikel"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 37)
        '
        'Artikel_Suchen_Spalten
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(987, 533)
        Me.Controls.Add(Me.cntSuchErgebnis)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Artikel_Suchen_Spalten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 5
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.Text = "Spaltenansicht"
        Me.cntSuchErgebnis.Panel1.ResumeLayout(False)
        Me.cntSuchErgebnis.Panel2.ResumeLayout(False)
        Me.cntSuchErgebnis.ResumeLayout(False)
        Me.SpaltenContainer_Links.Panel1.ResumeLayout(False)
        Me.SpaltenContainer_Links.Panel2.ResumeLayout(False)
        Me.SpaltenContainer_Links.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.grdLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavWarengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWarengruppen.ResumeLayout(False)
        Me.bNavWarengruppen.PerformLayout()
        CType(Me.grdWarengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem_Artikel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cntSuchErgebnis As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents SpaltenContainer_Links As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Warengruppen As System.Windows.Forms.BindingSource
    Friend WithEvents bNavWarengruppen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem_WG As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdWarengruppen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem_WGI As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdLieferanten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Lieferant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Warengruppe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarengruppeBez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gefunden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdIntern As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ampel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LagerBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MeldeNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sprache As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
