Partial Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn10 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn11 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn12 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn13 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn14 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle
        resources = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen_Einzel))
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
        Me.LfdIntern = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Lfd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ampel = New System.Windows.Forms.DataGridViewImageColumn
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Verlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LagerBestand = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Meldenr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Einband = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Sprache = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Erscheinungsjahr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bdnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_weitereBilder = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_WeitereBilder = New System.Windows.Forms.Label
        Me.Picture_main = New System.Windows.Forms.PictureBox
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl_PreisCH = New System.Windows.Forms.Label
        Me.Detaill_PreisCH = New System.Windows.Forms.TextBox
        Me.lbl_PreisA = New System.Windows.Forms.Label
        Me.lbl_PreisD = New System.Windows.Forms.Label
        Me.Detaill_PreisA = New System.Windows.Forms.TextBox
        Me.Detaill_PreisD = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_Detaill_BSNr = New System.Windows.Forms.Label
        Me.Detaill_BestNr = New System.Windows.Forms.TextBox
        Me.lbl_Detaill_ISBN = New System.Windows.Forms.Label
        Me.Detaill_EAN = New System.Windows.Forms.TextBox
        Me.lbl_Detaill_ArtikelNr = New System.Windows.Forms.Label
        Me.Detaill_ISBN = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_verfuegbar = New System.Windows.Forms.Label
        Me.lbl_MengeAufLager = New System.Windows.Forms.Label
        Me.Detaill_AufLager = New System.Windows.Forms.TextBox
        Me.Detaill_verfuegbar = New System.Windows.Forms.TextBox
        Me.lbl_MengeLieferbar = New System.Windows.Forms.Label
        Me.Detaill_MengeLieferbar = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Detaill_PDF = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Detaill_Video = New System.Windows.Forms.TextBox
        Me.Detaill_Audio = New System.Windows.Forms.TextBox
        Me.Picture_Produkttyp = New System.Windows.Forms.PictureBox
        Me.panel_Filialbestand = New System.Windows.Forms.Panel
        Me.Detail_Filialbestände = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.FlowPanel_Detaill = New System.Windows.Forms.FlowLayoutPanel
        Me.bn_DetailSwitch = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.cmd_Switch_Artikeldaten = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmd_Switch_Verlagsdaten = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmd_Switch_Zusatzinfo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmd_Switch_BundleInfo = New System.Windows.Forms.ToolStripButton
        Me.pic_Border_DetailSwitch = New System.Windows.Forms.PictureBox
        Me.cntHaupt = New Quatero.Controls.EvrovanSplitContainer
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Kurztext = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnterBestellnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnterHKZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Lfdnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Picture_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.Picture_Produkttyp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_Filialbestand.SuspendLayout()
        CType(Me.bn_DetailSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bn_DetailSwitch.SuspendLayout()
        CType(Me.pic_Border_DetailSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntHaupt.Panel1.SuspendLayout()
        Me.cntHaupt.Panel2.SuspendLayout()
        Me.cntHaupt.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToOrderColumns = True
        Me.grdArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.grdArtikel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdArtikel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdIntern, Me.Lfd, Me.Ampel, Me.Autor, Me.Titel, Me.Preis, Me.Verlag, Me.ISBN, Me.LagerBestand, Me.Meldenr, Me.DB, Me.Einband, Me.Sprache, Me.Erscheinungsjahr, Me.Bdnr})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikel.DefaultCellStyle = DataGridViewCellStyle19
        Me.grdArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArtikel.Location = New System.Drawing.Point(3, 3)
        Me.grdArtikel.MultiSelect = False
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdArtikel.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.ShowCellToolTips = False
        Me.grdArtikel.Size = New System.Drawing.Size(916, 157)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "LfdNrIntern"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn2.Width = 50
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Ampel"
        EvrovanDataGridViewDefaultColumn3.Width = 20
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Autor"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Titel"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Preis"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Verlag"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "WWS"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "MeldeNr"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "DB"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Einband"
        EvrovanDataGridViewDefaultColumn12.Width = 50
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Sprache"
        EvrovanDataGridViewDefaultColumn13.Width = 45
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "EJ"
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVMoveNextFirstCellOnEnter = True
        Me.grdArtikel.EvrovanDGVRegistryKey = "EvrovanForm_grdArtikel"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.EvrovanDGVStyle = True
        Me.grdArtikel.TabIndex = 57
        '
        'LfdIntern
        '
        DataGridViewCellStyle11.NullValue = Nothing
        Me.LfdIntern.DefaultCellStyle = DataGridViewCellStyle11
        Me.LfdIntern.HeaderText = "LfdIntern"
        Me.LfdIntern.Name = "LfdIntern"
        Me.LfdIntern.ReadOnly = True
        Me.LfdIntern.Visible = False
        '
        'Lfd
        '
        Me.Lfd.HeaderText = "LfdNr"
        Me.Lfd.MinimumWidth = 35
        Me.Lfd.Name = "Lfd"
        Me.Lfd.ReadOnly = True
        Me.Lfd.Width = 50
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
        Me.Autor.Width = 180
        '
        'Titel
        '
        Me.Titel.HeaderText = "Titel"
        Me.Titel.MinimumWidth = 120
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Width = 180
        '
        'Preis
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.Format = "0.00"
        DataGridViewCellStyle12.NullValue = "0.00"
        Me.Preis.DefaultCellStyle = DataGridViewCellStyle12
        Me.Preis.HeaderText = "Preis"
        Me.Preis.MinimumWidth = 60
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        Me.Preis.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Preis.Width = 65
        '
        'Verlag
        '
        Me.Verlag.HeaderText = "Verlag"
        Me.Verlag.MinimumWidth = 110
        Me.Verlag.Name = "Verlag"
        Me.Verlag.ReadOnly = True
        Me.Verlag.Width = 165
        '
        'ISBN
        '
        Me.ISBN.HeaderText = "ISBN / EAN"
        Me.ISBN.MinimumWidth = 90
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = True
        Me.ISBN.Width = 115
        '
        'LagerBestand
        '
        Me.LagerBestand.HeaderText = "WWS"
        Me.LagerBestand.MinimumWidth = 55
        Me.LagerBestand.Name = "LagerBestand"
        Me.LagerBestand.ReadOnly = True
        Me.LagerBestand.ToolTipText = "Lager / Bestellt"
        Me.LagerBestand.Width = 55
        '
        'Meldenr
        '
        Me.Meldenr.HeaderText = "MeldeNr"
        Me.Meldenr.MinimumWidth = 50
        Me.Meldenr.Name = "Meldenr"
        Me.Meldenr.ReadOnly = True
        Me.Meldenr.Width = 65
        '
        'DB
        '
        Me.DB.HeaderText = "DB"
        Me.DB.MinimumWidth = 60
        Me.DB.Name = "DB"
        Me.DB.ReadOnly = True
        Me.DB.Width = 60
        '
        'Einband
        '
        Me.Einband.HeaderText = "Einband"
        Me.Einband.MinimumWidth = 50
        Me.Einband.Name = "Einband"
        Me.Einband.ReadOnly = True
        Me.Einband.Width = 50
        '
        'Sprache
        '
        Me.Sprache.HeaderText = "Sprache"
        Me.Sprache.MinimumWidth = 55
        Me.Sprache.Name = "Sprache"
        Me.Sprache.ReadOnly = True
        Me.Sprache.Width = 55
        '
        'Erscheinungsjahr
        '
        Me.Erscheinungsjahr.FillWeight = 50.0!
        Me.Erscheinungsjahr.HeaderText = "EJ"
        Me.Erscheinungsjahr.MinimumWidth = 50
        Me.Erscheinungsjahr.Name = "Erscheinungsjahr"
        Me.Erscheinungsjahr.ReadOnly = True
        Me.Erscheinungsjahr.Width = 50
        '
        'Bdnr
        '
        Me.Bdnr.FillWeight = 35.0!
        Me.Bdnr.HeaderText = "Bdnr"
        Me.Bdnr.MinimumWidth = 35
        Me.Bdnr.Name = "Bdnr"
        Me.Bdnr.ReadOnly = True
        Me.Bdnr.Width = 35
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "0 Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavArtikel.Location = New System.Drawing.Point(3, 162)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(46, 25)
        Me.bNavArtikel.TabIndex = 56
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorCountItem.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(43, 22)
        Me.BindingNavigatorCountItem.Text = "0 Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der fertig geladenen Artikel"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmd_weitereBilder
        '
        Me.cmd_weitereBilder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_weitereBilder.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_weitereBilder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_weitereBilder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_weitereBilder.Image = My.Resources.Resources.link
        Me.cmd_weitereBilder.Location = New System.Drawing.Point(735, 217)
        Me.cmd_weitereBilder.Name = "cmd_weitereBilder"
        Me.cmd_weitereBilder.Size = New System.Drawing.Size(18, 18)
        Me.cmd_weitereBilder.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.cmd_weitereBilder, "Es sind weitere Bilder verfügbar. Zum Anzeigen bitte hier klicken.")
        Me.cmd_weitereBilder.UseVisualStyleBackColor = False
        Me.cmd_weitereBilder.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.lbl_WeitereBilder)
        Me.GroupBox1.Controls.Add(Me.cmd_weitereBilder)
        Me.GroupBox1.Controls.Add(Me.Picture_main)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.FlowPanel_Detaill)
        Me.GroupBox1.Controls.Add(Me.bn_DetailSwitch)
        Me.GroupBox1.Controls.Add(Me.pic_Border_DetailSwitch)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(919, 323)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details"
        '
        'lbl_WeitereBilder
        '
        Me.lbl_WeitereBilder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_WeitereBilder.AutoSize = True
        Me.lbl_WeitereBilder.Location = New System.Drawing.Point(765, 239)
        Me.lbl_WeitereBilder.Name = "lbl_WeitereBilder"
        Me.lbl_WeitereBilder.Size = New System.Drawing.Size(124, 13)
        Me.lbl_WeitereBilder.TabIndex = 62
        Me.lbl_WeitereBilder.Text = "(weitere Bilder verfügbar)"
        Me.lbl_WeitereBilder.Visible = False
        '
        'Picture_main
        '
        Me.Picture_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture_main.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Picture_main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture_main.ErrorImage = My.Resources.Resources.Buch
        Me.Picture_main.Image = My.Resources.Resources.Buch
        Me.Picture_main.InitialImage = My.Resources.Resources.Buch
        Me.Picture_main.Location = New System.Drawing.Point(734, 19)
        Me.Picture_main.Name = "Picture_main"
        Me.Picture_main.Size = New System.Drawing.Size(179, 218)
        Me.Picture_main.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_main.TabIndex = 59
        Me.Picture_main.TabStop = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Picture_Produkttyp)
        Me.FlowLayoutPanel1.Controls.Add(Me.panel_Filialbestand)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(532, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(197, 298)
        Me.FlowLayoutPanel1.TabIndex = 58
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lbl_PreisCH)
        Me.Panel3.Controls.Add(Me.Detaill_PreisCH)
        Me.Panel3.Controls.Add(Me.lbl_PreisA)
        Me.Panel3.Controls.Add(Me.lbl_PreisD)
        Me.Panel3.Controls.Add(Me.Detaill_PreisA)
        Me.Panel3.Controls.Add(Me.Detaill_PreisD)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(171, 49)
        Me.Panel3.TabIndex = 57
        '
        'lbl_PreisCH
        '
        Me.lbl_PreisCH.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl_PreisCH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PreisCH.Location = New System.Drawing.Point(3, 47)
        Me.lbl_PreisCH.Name = "lbl_PreisCH"
        Me.lbl_PreisCH.Size = New System.Drawing.Size(50, 18)
        Me.lbl_PreisCH.TabIndex = 56
        Me.lbl_PreisCH.Text = "Preis CH"
        Me.lbl_PreisCH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_PreisCH.Visible = False
        '
        'Detaill_PreisCH
        '
        Me.Detaill_PreisCH.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detaill_PreisCH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_PreisCH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_PreisCH.Location = New System.Drawing.Point(61, 47)
        Me.Detaill_PreisCH.MaxLength = 15
        Me.Detaill_PreisCH.Multiline = True
        Me.Detaill_PreisCH.Name = "Detaill_PreisCH"
        Me.Detaill_PreisCH.ReadOnly = True
        Me.Detaill_PreisCH.ShortcutsEnabled = False
        Me.Detaill_PreisCH.Size = New System.Drawing.Size(105, 18)
        Me.Detaill_PreisCH.TabIndex = 55
        Me.Detaill_PreisCH.Text = "- -"
        Me.Detaill_PreisCH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Detaill_PreisCH.Visible = False
        '
        'lbl_PreisA
        '
        Me.lbl_PreisA.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl_PreisA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PreisA.Location = New System.Drawing.Point(6, 45)
        Me.lbl_PreisA.Name = "lbl_PreisA"
        Me.lbl_PreisA.Size = New System.Drawing.Size(50, 18)
        Me.lbl_PreisA.TabIndex = 54
        Me.lbl_PreisA.Text = "Preis A"
        Me.lbl_PreisA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_PreisA.Visible = False
        '
        'lbl_PreisD
        '
        Me.lbl_PreisD.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl_PreisD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PreisD.Location = New System.Drawing.Point(3, 1)
        Me.lbl_PreisD.Name = "lbl_PreisD"
        Me.lbl_PreisD.Size = New System.Drawing.Size(163, 18)
        Me.lbl_PreisD.TabIndex = 50
        Me.lbl_PreisD.Text = "Preis"
        Me.lbl_PreisD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Detaill_PreisA
        '
        Me.Detaill_PreisA.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detaill_PreisA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_PreisA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_PreisA.Location = New System.Drawing.Point(64, 47)
        Me.Detaill_PreisA.MaxLength = 15
        Me.Detaill_PreisA.Multiline = True
        Me.Detaill_PreisA.Name = "Detaill_PreisA"
        Me.Detaill_PreisA.ReadOnly = True
        Me.Detaill_PreisA.ShortcutsEnabled = False
        Me.Detaill_PreisA.Size = New System.Drawing.Size(105, 16)
        Me.Detaill_PreisA.TabIndex = 53
        Me.Detaill_PreisA.Text = "- -"
        Me.Detaill_PreisA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Detaill_PreisA.Visible = False
        '
        'Detaill_PreisD
        '
        Me.Detaill_PreisD.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detaill_PreisD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_PreisD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Detaill_PreisD.Location = New System.Drawing.Point(3, 22)
        Me.Detaill_PreisD.MaxLength = 15
        Me.Detaill_PreisD.Multiline = True
        Me.Detaill_PreisD.Name = "Detaill_PreisD"
        Me.Detaill_PreisD.ReadOnly = True
        Me.Detaill_PreisD.ShortcutsEnabled = False
        Me.Detaill_PreisD.Size = New System.Drawing.Size(163, 18)
        Me.Detaill_PreisD.TabIndex = 49
        Me.Detaill_PreisD.Text = "- -"
        Me.Detaill_PreisD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_Detaill_BSNr)
        Me.Panel1.Controls.Add(Me.Detaill_BestNr)
        Me.Panel1.Controls.Add(Me.lbl_Detaill_ISBN)
        Me.Panel1.Controls.Add(Me.Detaill_EAN)
        Me.Panel1.Controls.Add(Me.lbl_Detaill_ArtikelNr)
        Me.Panel1.Controls.Add(Me.Detaill_ISBN)
        Me.Panel1.Location = New System.Drawing.Point(3, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(171, 72)
        Me.Panel1.TabIndex = 55
        '
        'lbl_Detaill_BSNr
        '
        Me.lbl_Detaill_BSNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Detaill_BSNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Detaill_BSNr.Location = New System.Drawing.Point(3, 51)
        Me.lbl_Detaill_BSNr.Name = "lbl_Detaill_BSNr"
        Me.lbl_Detaill_BSNr.Size = New System.Drawing.Size(52, 19)
        Me.lbl_Detaill_BSNr.TabIndex = 48
        Me.lbl_Detaill_BSNr.Text = "BsNr."
        Me.lbl_Detaill_BSNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_BestNr
        '
        Me.Detaill_BestNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Detaill_BestNr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_BestNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_BestNr.Location = New System.Drawing.Point(61, 51)
        Me.Detaill_BestNr.MaxLength = 15
        Me.Detaill_BestNr.Multiline = True
        Me.Detaill_BestNr.Name = "Detaill_BestNr"
        Me.Detaill_BestNr.ReadOnly = True
        Me.Detaill_BestNr.ShortcutsEnabled = False
        Me.Detaill_BestNr.Size = New System.Drawing.Size(108, 19)
        Me.Detaill_BestNr.TabIndex = 47
        Me.Detaill_BestNr.Text = "- -"
        Me.Detaill_BestNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Detaill_ISBN
        '
        Me.lbl_Detaill_ISBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Detaill_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Detaill_ISBN.Location = New System.Drawing.Point(3, 25)
        Me.lbl_Detaill_ISBN.Name = "lbl_Detaill_ISBN"
        Me.lbl_Detaill_ISBN.Size = New System.Drawing.Size(52, 19)
        Me.lbl_Detaill_ISBN.TabIndex = 46
        Me.lbl_Detaill_ISBN.Text = "EAN "
        Me.lbl_Detaill_ISBN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_EAN
        '
        Me.Detaill_EAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Detaill_EAN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_EAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_EAN.Location = New System.Drawing.Point(61, 26)
        Me.Detaill_EAN.MaxLength = 15
        Me.Detaill_EAN.Multiline = True
        Me.Detaill_EAN.Name = "Detaill_EAN"
        Me.Detaill_EAN.ReadOnly = True
        Me.Detaill_EAN.ShortcutsEnabled = False
        Me.Detaill_EAN.Size = New System.Drawing.Size(108, 18)
        Me.Detaill_EAN.TabIndex = 45
        Me.Detaill_EAN.Text = "- -"
        Me.Detaill_EAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Detaill_ArtikelNr
        '
        Me.lbl_Detaill_ArtikelNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Detaill_ArtikelNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Detaill_ArtikelNr.Location = New System.Drawing.Point(3, 1)
        Me.lbl_Detaill_ArtikelNr.Name = "lbl_Detaill_ArtikelNr"
        Me.lbl_Detaill_ArtikelNr.Size = New System.Drawing.Size(52, 19)
        Me.lbl_Detaill_ArtikelNr.TabIndex = 44
        Me.lbl_Detaill_ArtikelNr.Text = "ISBN"
        Me.lbl_Detaill_ArtikelNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_ISBN
        '
        Me.Detaill_ISBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Detaill_ISBN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_ISBN.Location = New System.Drawing.Point(61, 2)
        Me.Detaill_ISBN.MaxLength = 15
        Me.Detaill_ISBN.Multiline = True
        Me.Detaill_ISBN.Name = "Detaill_ISBN"
        Me.Detaill_ISBN.ReadOnly = True
        Me.Detaill_ISBN.ShortcutsEnabled = False
        Me.Detaill_ISBN.Size = New System.Drawing.Size(108, 18)
        Me.Detaill_ISBN.TabIndex = 42
        Me.Detaill_ISBN.Text = "- -"
        Me.Detaill_ISBN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_verfuegbar)
        Me.Panel2.Controls.Add(Me.lbl_MengeAufLager)
        Me.Panel2.Controls.Add(Me.Detaill_AufLager)
        Me.Panel2.Controls.Add(Me.Detaill_verfuegbar)
        Me.Panel2.Controls.Add(Me.lbl_MengeLieferbar)
        Me.Panel2.Controls.Add(Me.Detaill_MengeLieferbar)
        Me.Panel2.Location = New System.Drawing.Point(3, 136)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(171, 71)
        Me.Panel2.TabIndex = 56
        '
        'lbl_verfuegbar
        '
        Me.lbl_verfuegbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl_verfuegbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_verfuegbar.Location = New System.Drawing.Point(3, 1)
        Me.lbl_verfuegbar.Name = "lbl_verfuegbar"
        Me.lbl_verfuegbar.Size = New System.Drawing.Size(58, 19)
        Me.lbl_verfuegbar.TabIndex = 54
        Me.lbl_verfuegbar.Text = "verfügbar"
        Me.lbl_verfuegbar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_MengeAufLager
        '
        Me.lbl_MengeAufLager.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl_MengeAufLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MengeAufLager.Location = New System.Drawing.Point(6, 47)
        Me.lbl_MengeAufLager.Name = "lbl_MengeAufLager"
        Me.lbl_MengeAufLager.Size = New System.Drawing.Size(55, 19)
        Me.lbl_MengeAufLager.TabIndex = 52
        Me.lbl_MengeAufLager.Text = "WWS"
        Me.lbl_MengeAufLager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_AufLager
        '
        Me.Detaill_AufLager.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detaill_AufLager.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_AufLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_AufLager.Location = New System.Drawing.Point(61, 47)
        Me.Detaill_AufLager.MaxLength = 15
        Me.Detaill_AufLager.Multiline = True
        Me.Detaill_AufLager.Name = "Detaill_AufLager"
        Me.Detaill_AufLager.ReadOnly = True
        Me.Detaill_AufLager.ShortcutsEnabled = False
        Me.Detaill_AufLager.Size = New System.Drawing.Size(105, 19)
        Me.Detaill_AufLager.TabIndex = 51
        Me.Detaill_AufLager.Text = "- -"
        Me.Detaill_AufLager.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Detaill_verfuegbar
        '
        Me.Detaill_verfuegbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detaill_verfuegbar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_verfuegbar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Detaill_verfuegbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_verfuegbar.Location = New System.Drawing.Point(61, 2)
        Me.Detaill_verfuegbar.MaxLength = 15
        Me.Detaill_verfuegbar.Multiline = True
        Me.Detaill_verfuegbar.Name = "Detaill_verfuegbar"
        Me.Detaill_verfuegbar.ReadOnly = True
        Me.Detaill_verfuegbar.ShortcutsEnabled = False
        Me.Detaill_verfuegbar.Size = New System.Drawing.Size(105, 18)
        Me.Detaill_verfuegbar.TabIndex = 53
        Me.Detaill_verfuegbar.Text = "- -"
        Me.Detaill_verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_MengeLieferbar
        '
        Me.lbl_MengeLieferbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbl_MengeLieferbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MengeLieferbar.Location = New System.Drawing.Point(3, 23)
        Me.lbl_MengeLieferbar.Name = "lbl_MengeLieferbar"
        Me.lbl_MengeLieferbar.Size = New System.Drawing.Size(58, 19)
        Me.lbl_MengeLieferbar.TabIndex = 50
        Me.lbl_MengeLieferbar.Text = "lieferbar"
        Me.lbl_MengeLieferbar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_MengeLieferbar
        '
        Me.Detaill_MengeLieferbar.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detaill_MengeLieferbar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_MengeLieferbar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Detaill_MengeLieferbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_MengeLieferbar.Location = New System.Drawing.Point(61, 23)
        Me.Detaill_MengeLieferbar.MaxLength = 15
        Me.Detaill_MengeLieferbar.Multiline = True
        Me.Detaill_MengeLieferbar.Name = "Detaill_MengeLieferbar"
        Me.Detaill_MengeLieferbar.ReadOnly = True
        Me.Detaill_MengeLieferbar.ShortcutsEnabled = False
        Me.Detaill_MengeLieferbar.Size = New System.Drawing.Size(105, 20)
        Me.Detaill_MengeLieferbar.TabIndex = 49
        Me.Detaill_MengeLieferbar.Text = "- -"
        Me.Detaill_MengeLieferbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Detaill_PDF)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Detaill_Video)
        Me.Panel4.Controls.Add(Me.Detaill_Audio)
        Me.Panel4.Location = New System.Drawing.Point(3, 213)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(171, 68)
        Me.Panel4.TabIndex = 58
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 19)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "PDF"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 19)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Video"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_PDF
        '
        Me.Detaill_PDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Detaill_PDF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_PDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Detaill_PDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_PDF.Location = New System.Drawing.Point(61, 3)
        Me.Detaill_PDF.MaxLength = 15
        Me.Detaill_PDF.Multiline = True
        Me.Detaill_PDF.Name = "Detaill_PDF"
        Me.Detaill_PDF.ReadOnly = True
        Me.Detaill_PDF.ShortcutsEnabled = False
        Me.Detaill_PDF.Size = New System.Drawing.Size(105, 18)
        Me.Detaill_PDF.EvrovanDataBoundProzentBox = False
        Me.Detaill_PDF.EvrovanFormatEnabled = False
        Me.Detaill_PDF.EvrovanFormatString = "#,##0.00"
        Me.Detaill_PDF.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Detaill_PDF.EvrovanOnFocusCursorOnTextEnd = False
        Me.Detaill_PDF.EvrovanOnFocusTextSelected = False
        Me.Detaill_PDF.EvrovanProzentAusgabeAktivieren = False
        Me.Detaill_PDF.EvrovanProzentText = "0,00000"
        Me.Detaill_PDF.EvrovanWinContextMenuEnabled = True
        Me.Detaill_PDF.TabIndex = 55
        Me.Detaill_PDF.Text = "- -"
        Me.Detaill_PDF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 19)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Hörprobe"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Detaill_Video
        '
        Me.Detaill_Video.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Detaill_Video.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_Video.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Detaill_Video.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_Video.Location = New System.Drawing.Point(61, 22)
        Me.Detaill_Video.MaxLength = 15
        Me.Detaill_Video.Multiline = True
        Me.Detaill_Video.Name = "Detaill_Video"
        Me.Detaill_Video.ReadOnly = True
        Me.Detaill_Video.ShortcutsEnabled = False
        Me.Detaill_Video.Size = New System.Drawing.Size(105, 18)
        Me.Detaill_Video.TabIndex = 55
        Me.Detaill_Video.Text = "- -"
        Me.Detaill_Video.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Detaill_Audio
        '
        Me.Detaill_Audio.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Detaill_Audio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detaill_Audio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Detaill_Audio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Detaill_Audio.Location = New System.Drawing.Point(61, 41)
        Me.Detaill_Audio.MaxLength = 15
        Me.Detaill_Audio.Multiline = True
        Me.Detaill_Audio.Name = "Detaill_Audio"
        Me.Detaill_Audio.ReadOnly = True
        Me.Detaill_Audio.ShortcutsEnabled = False
        Me.Detaill_Audio.Size = New System.Drawing.Size(105, 18)
        Me.Detaill_Audio.TabIndex = 55
        Me.Detaill_Audio.Text = "- -"
        Me.Detaill_Audio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture_Produkttyp
        '
        Me.Picture_Produkttyp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture_Produkttyp.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Picture_Produkttyp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture_Produkttyp.ErrorImage = Nothing
        Me.Picture_Produkttyp.Location = New System.Drawing.Point(3, 287)
        Me.Picture_Produkttyp.Name = "Picture_Produkttyp"
        Me.Picture_Produkttyp.Size = New System.Drawing.Size(171, 68)
        Me.Picture_Produkttyp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_Produkttyp.TabIndex = 59
        Me.Picture_Produkttyp.TabStop = False
        '
        'panel_Filialbestand
        '
        Me.panel_Filialbestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_Filialbestand.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.panel_Filialbestand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_Filialbestand.Controls.Add(Me.Detail_Filialbestände)
        Me.panel_Filialbestand.Controls.Add(Me.Label4)
        Me.panel_Filialbestand.Location = New System.Drawing.Point(3, 361)
        Me.panel_Filialbestand.Name = "panel_Filialbestand"
        Me.panel_Filialbestand.Size = New System.Drawing.Size(171, 68)
        Me.panel_Filialbestand.TabIndex = 60
        '
        'Detail_Filialbestände
        '
        Me.Detail_Filialbestände.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Detail_Filialbestände.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Detail_Filialbestände.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Detail_Filialbestände.Location = New System.Drawing.Point(3, 20)
        Me.Detail_Filialbestände.Name = "Detail_Filialbestände"
        Me.Detail_Filialbestände.Size = New System.Drawing.Size(163, 46)
        Me.Detail_Filialbestände.TabIndex = 55
        Me.Detail_Filialbestände.Text = "."
        Me.Detail_Filialbestände.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(163, 19)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Filialbestände"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowPanel_Detaill
        '
        Me.FlowPanel_Detaill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowPanel_Detaill.AutoScroll = True
        Me.FlowPanel_Detaill.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlowPanel_Detaill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowPanel_Detaill.Location = New System.Drawing.Point(4, 40)
        Me.FlowPanel_Detaill.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FlowPanel_Detaill.Name = "FlowPanel_Detaill"
        Me.FlowPanel_Detaill.Size = New System.Drawing.Size(524, 274)
        Me.FlowPanel_Detaill.TabIndex = 54
        '
        'bn_DetailSwitch
        '
        Me.bn_DetailSwitch.AddNewItem = Nothing
        Me.bn_DetailSwitch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bn_DetailSwitch.AutoSize = False
        Me.bn_DetailSwitch.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_DetailSwitch.CountItem = Nothing
        Me.bn_DetailSwitch.DeleteItem = Nothing
        Me.bn_DetailSwitch.Dock = System.Windows.Forms.DockStyle.None
        Me.bn_DetailSwitch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bn_DetailSwitch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_Switch_Artikeldaten, Me.ToolStripSeparator1, Me.cmd_Switch_Verlagsdaten, Me.ToolStripSeparator2, Me.cmd_Switch_Zusatzinfo, Me.ToolStripSeparator3, Me.cmd_Switch_BundleInfo})
        Me.bn_DetailSwitch.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.bn_DetailSwitch.Location = New System.Drawing.Point(5, 20)
        Me.bn_DetailSwitch.MoveFirstItem = Nothing
        Me.bn_DetailSwitch.MoveLastItem = Nothing
        Me.bn_DetailSwitch.MoveNextItem = Nothing
        Me.bn_DetailSwitch.MovePreviousItem = Nothing
        Me.bn_DetailSwitch.Name = "bn_DetailSwitch"
        Me.bn_DetailSwitch.PositionItem = Nothing
        Me.bn_DetailSwitch.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bn_DetailSwitch.Size = New System.Drawing.Size(522, 21)
        Me.bn_DetailSwitch.TabIndex = 65
        '
        'cmd_Switch_Artikeldaten
        '
        Me.cmd_Switch_Artikeldaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_Switch_Artikeldaten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmd_Switch_Artikeldaten.Enabled = False
        Me.cmd_Switch_Artikeldaten.Image = CType(resources.GetObject("cmd_Switch_Artikeldaten.Image"), System.Drawing.Image)
        Me.cmd_Switch_Artikeldaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Switch_Artikeldaten.Name = "cmd_Switch_Artikeldaten"
        Me.cmd_Switch_Artikeldaten.Size = New System.Drawing.Size(99, 19)
        Me.cmd_Switch_Artikeldaten.Text = "Artikeldatenblatt"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'cmd_Switch_Verlagsdaten
        '
        Me.cmd_Switch_Verlagsdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_Switch_Verlagsdaten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmd_Switch_Verlagsdaten.Enabled = False
        Me.cmd_Switch_Verlagsdaten.Image = CType(resources.GetObject("cmd_Switch_Verlagsdaten.Image"), System.Drawing.Image)
        Me.cmd_Switch_Verlagsdaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Switch_Verlagsdaten.Name = "cmd_Switch_Verlagsdaten"
        Me.cmd_Switch_Verlagsdaten.Size = New System.Drawing.Size(79, 19)
        Me.cmd_Switch_Verlagsdaten.Text = "Verlagsdaten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'cmd_Switch_Zusatzinfo
        '
        Me.cmd_Switch_Zusatzinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_Switch_Zusatzinfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmd_Switch_Zusatzinfo.Enabled = False
        Me.cmd_Switch_Zusatzinfo.Image = CType(resources.GetObject("cmd_Switch_Zusatzinfo.Image"), System.Drawing.Image)
        Me.cmd_Switch_Zusatzinfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Switch_Zusatzinfo.Name = "cmd_Switch_Zusatzinfo"
        Me.cmd_Switch_Zusatzinfo.Size = New System.Drawing.Size(121, 19)
        Me.cmd_Switch_Zusatzinfo.Text = "Zusatzinformationen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'cmd_Switch_BundleInfo
        '
        Me.cmd_Switch_BundleInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmd_Switch_BundleInfo.Enabled = False
        Me.cmd_Switch_BundleInfo.Image = CType(resources.GetObject("cmd_Switch_BundleInfo.Image"), System.Drawing.Image)
        Me.cmd_Switch_BundleInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Switch_BundleInfo.Name = "cmd_Switch_BundleInfo"
        Me.cmd_Switch_BundleInfo.Size = New System.Drawing.Size(48, 19)
        Me.cmd_Switch_BundleInfo.Text = "Bundle"
        '
        'pic_Border_DetailSwitch
        '
        Me.pic_Border_DetailSwitch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Border_DetailSwitch.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pic_Border_DetailSwitch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Border_DetailSwitch.Location = New System.Drawing.Point(4, 19)
        Me.pic_Border_DetailSwitch.Name = "pic_Border_DetailSwitch"
        Me.pic_Border_DetailSwitch.Size = New System.Drawing.Size(524, 22)
        Me.pic_Border_DetailSwitch.TabIndex = 66
        Me.pic_Border_DetailSwitch.TabStop = False
        '
        'cntHaupt
        '
        Me.cntHaupt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cntHaupt.Location = New System.Drawing.Point(1, 2)
        Me.cntHaupt.Name = "cntHaupt"
        Me.cntHaupt.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'cntHaupt.Panel1
        '
        Me.cntHaupt.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cntHaupt.Panel1.Controls.Add(Me.grdArtikel)
        Me.cntHaupt.Panel1.Controls.Add(Me.bNavArtikel)
        '
        'cntHaupt.Panel2
        '
        Me.cntHaupt.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cntHaupt.Panel2.Controls.Add(Me.GroupBox1)
        Me.cntHaupt.Size = New System.Drawing.Size(921, 539)
        Me.cntHaupt.SplitterDistance = 187
        Me.cntHaupt.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.cntHaupt.EvrovanSCPanel2MinSize = 25
        Me.cntHaupt.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_EinzelAnsicht_Splitter"
        Me.cntHaupt.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.cntHaupt.EvrovanSplitterLineEnabled = True
        Me.cntHaupt.TabIndex = 59
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        '
        'Kurztext
        '
        Me.Kurztext.DataPropertyName = "Kurztext"
        Me.Kurztext.HeaderText = "Kurztext"
        Me.Kurztext.Name = "Kurztext"
        Me.Kurztext.ReadOnly = True
        '
        'UnterBestellnr
        '
        Me.UnterBestellnr.DataPropertyName = "UnterBestellnr"
        Me.UnterBestellnr.HeaderText = "Bestellnummer"
        Me.UnterBestellnr.Name = "UnterBestellnr"
        Me.UnterBestellnr.ReadOnly = True
        '
        'UnterHKZ
        '
        Me.UnterHKZ.DataPropertyName = "UnterHKZ"
        Me.UnterHKZ.HeaderText = "HKZ"
        Me.UnterHKZ.Name = "UnterHKZ"
        Me.UnterHKZ.ReadOnly = True
        '
        'Lfdnr
        '
        Me.Lfdnr.DataPropertyName = "Lfdnr"
        Me.Lfdnr.HeaderText = "Lfdnr"
        Me.Lfdnr.Name = "Lfdnr"
        Me.Lfdnr.ReadOnly = True
        Me.Lfdnr.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(89, 22)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        '
        'Artikel_Suchen_Einzel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(926, 541)
        Me.Controls.Add(Me.cntHaupt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Artikel_Suchen_Einzel"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -3
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.Text = "Detaillansicht"
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Picture_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.Picture_Produkttyp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_Filialbestand.ResumeLayout(False)
        CType(Me.bn_DetailSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bn_DetailSwitch.ResumeLayout(False)
        Me.bn_DetailSwitch.PerformLayout()
        CType(Me.pic_Border_DetailSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntHaupt.Panel1.ResumeLayout(False)
        Me.cntHaupt.Panel1.PerformLayout()
        Me.cntHaupt.Panel2.ResumeLayout(False)
        Me.cntHaupt.ResumeLayout(False)
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
