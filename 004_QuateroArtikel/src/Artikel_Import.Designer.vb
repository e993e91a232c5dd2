<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Import
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Import))
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxDateiname = New Quatero.Controls.EvrovanTextBox()
        Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Start = New Quatero.Controls.EvrovanButton()
        Me.ImportArt = New System.Windows.Forms.TabControl()
        Me.Lohnminuten = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnZeileLoeschen = New Quatero.Controls.EvrovanButton()
        Me.cboImportType = New Quatero.Controls.EvrovanComboBox()
        Me.btnImportLöschen = New Quatero.Controls.EvrovanButton()
        Me.bNavImport = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnImportDazu = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdImport = New Quatero.Controls.EvrovanDataGridView()
        Me.colExcelFelder = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.colArtikelfelder = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.ImportTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpalte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLaenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkAuchNummer = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkArtikelAkt = New System.Windows.Forms.CheckBox()
        Me.Faktor = New System.Windows.Forms.NumericUpDown()
        Me.lblFaktor = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.sfh1 = New Quatero.Controls.SubFormHolder()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.ctlHändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl()
        Me.bSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.ImportArt.SuspendLayout()
        Me.Lohnminuten.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.bNavImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavImport.SuspendLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Faktor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.bSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxDateiname)
        Me.EvrovanGroupBox1.Controls.Add(Me.Quell_Pfad_Suchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label19)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(730, 77)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 7
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Importdatei auswählen"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(285, 20)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "1. Zu importierdende Datei wählen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxDateiname
        '
        Me.tbxDateiname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxDateiname.Location = New System.Drawing.Point(92, 49)
        Me.tbxDateiname.Name = "tbxDateiname"
        Me.tbxDateiname.ReadOnly = True
        Me.tbxDateiname.Size = New System.Drawing.Size(600, 22)
        Me.tbxDateiname.EvrovanDataBoundProzentBox = False
        Me.tbxDateiname.EvrovanFormatEnabled = False
        Me.tbxDateiname.EvrovanFormatString = "#,##0.00"
        Me.tbxDateiname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDateiname.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDateiname.EvrovanOnFocusTextSelected = False
        Me.tbxDateiname.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDateiname.EvrovanProzentText = "0,00000"
        Me.tbxDateiname.EvrovanSetDefaultValue = True
        Me.tbxDateiname.EvrovanWinContextMenuEnabled = True
        Me.tbxDateiname.TabIndex = 64
        Me.tbxDateiname.Tag = "Daten"
        '
        'Quell_Pfad_Suchen
        '
        Me.Quell_Pfad_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(698, 45)
        Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
        Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Quell_Pfad_Suchen.EvrovanImageKey = "OpenFile"
        Me.Quell_Pfad_Suchen.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.Quell_Pfad_Suchen, "Öffent den Explorer zur Verzeichnis-Auswahl")
        Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 50)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "Dateiname"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Start
        '
        Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(631, 472)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(105, 32)
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.Start.EvrovanClickOnEnter = False
        Me.Start.EvrovanImageKey = ""
        Me.Start.TabIndex = 26
        Me.Start.Tag = "Daten"
        Me.Start.Text = "Importieren"
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Start, "Startet den Export")
        Me.Start.UseVisualStyleBackColor = True
        '
        'ImportArt
        '
        Me.ImportArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportArt.Controls.Add(Me.Lohnminuten)
        Me.ImportArt.Controls.Add(Me.TabPage1)
        Me.ImportArt.Location = New System.Drawing.Point(3, 3)
        Me.ImportArt.Name = "ImportArt"
        Me.ImportArt.SelectedIndex = 0
        Me.ImportArt.Size = New System.Drawing.Size(768, 539)
        Me.ImportArt.TabIndex = 73
        '
        'Lohnminuten
        '
        Me.Lohnminuten.Controls.Add(Me.EvrovanGroupBox2)
        Me.Lohnminuten.Controls.Add(Me.GroupBox3)
        Me.Lohnminuten.Controls.Add(Me.EvrovanGroupBox1)
        Me.Lohnminuten.Controls.Add(Me.Start)
        Me.Lohnminuten.Location = New System.Drawing.Point(4, 25)
        Me.Lohnminuten.Name = "Lohnminuten"
        Me.Lohnminuten.Padding = New System.Windows.Forms.Padding(3)
        Me.Lohnminuten.Size = New System.Drawing.Size(760, 510)
        Me.Lohnminuten.TabIndex = 0
        Me.Lohnminuten.Text = "Excel"
        Me.Lohnminuten.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.btnZeileLoeschen)
        Me.EvrovanGroupBox2.Controls.Add(Me.cboImportType)
        Me.EvrovanGroupBox2.Controls.Add(Me.btnImportLöschen)
        Me.EvrovanGroupBox2.Controls.Add(Me.bNavImport)
        Me.EvrovanGroupBox2.Controls.Add(Me.btnImportDazu)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdImport)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(6, 162)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(730, 296)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 77
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Import"
        '
        'btnZeileLoeschen
        '
        Me.btnZeileLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnZeileLoeschen.Image = CType(resources.GetObject("btnZeileLoeschen.Image"), System.Drawing.Image)
        Me.btnZeileLoeschen.Location = New System.Drawing.Point(10, 266)
        Me.btnZeileLoeschen.Name = "btnZeileLoeschen"
        Me.btnZeileLoeschen.Size = New System.Drawing.Size(26, 24)
        Me.btnZeileLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZeileLoeschen.EvrovanClickOnEnter = False
        Me.btnZeileLoeschen.EvrovanImageKey = "Minus"
        Me.btnZeileLoeschen.TabIndex = 77
        Me.btnZeileLoeschen.Tag = "Daten"
        Me.ToolTip1.SetToolTip(Me.btnZeileLoeschen, "Neuen Händler anlegen")
        Me.btnZeileLoeschen.UseVisualStyleBackColor = True
        '
        'cboImportType
        '
        Me.cboImportType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboImportType.FormattingEnabled = True
        Me.cboImportType.Location = New System.Drawing.Point(9, 37)
        Me.cboImportType.Name = "cboImportType"
        Me.cboImportType.Size = New System.Drawing.Size(649, 24)
        Me.cboImportType.TabIndex = 71
        Me.cboImportType.Tag = "Daten"
        '
        'btnImportLöschen
        '
        Me.btnImportLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportLöschen.Image = CType(resources.GetObject("btnImportLöschen.Image"), System.Drawing.Image)
        Me.btnImportLöschen.Location = New System.Drawing.Point(696, 37)
        Me.btnImportLöschen.Name = "btnImportLöschen"
        Me.btnImportLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnImportLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnImportLöschen.EvrovanClickOnEnter = False
        Me.btnImportLöschen.EvrovanImageKey = "Minus"
        Me.btnImportLöschen.TabIndex = 73
        Me.btnImportLöschen.Tag = "Daten"
        Me.ToolTip1.SetToolTip(Me.btnImportLöschen, "Neuen Händler anlegen")
        Me.btnImportLöschen.UseVisualStyleBackColor = True
        '
        'bNavImport
        '
        Me.bNavImport.AddNewItem = Nothing
        Me.bNavImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavImport.AutoSize = False
        Me.bNavImport.CountItem = Me.ToolStripLabel1
        Me.bNavImport.CountItemFormat = "{0} Sätze"
        Me.bNavImport.DeleteItem = Nothing
        Me.bNavImport.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavImport.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavImport.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bNavImport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavImport.Location = New System.Drawing.Point(9, 223)
        Me.bNavImport.MoveFirstItem = Nothing
        Me.bNavImport.MoveLastItem = Nothing
        Me.bNavImport.MoveNextItem = Nothing
        Me.bNavImport.MovePreviousItem = Nothing
        Me.bNavImport.Name = "bNavImport"
        Me.bNavImport.PositionItem = Nothing
        Me.bNavImport.Size = New System.Drawing.Size(657, 20)
        Me.bNavImport.TabIndex = 76
        Me.bNavImport.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 20)
        '
        'btnImportDazu
        '
        Me.btnImportDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportDazu.Image = CType(resources.GetObject("btnImportDazu.Image"), System.Drawing.Image)
        Me.btnImportDazu.Location = New System.Drawing.Point(664, 37)
        Me.btnImportDazu.Name = "btnImportDazu"
        Me.btnImportDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnImportDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnImportDazu.EvrovanClickOnEnter = False
        Me.btnImportDazu.EvrovanImageKey = "Plus"
        Me.btnImportDazu.TabIndex = 72
        Me.btnImportDazu.Tag = "Daten"
        Me.ToolTip1.SetToolTip(Me.btnImportDazu, "Neuen Händler anlegen")
        Me.btnImportDazu.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(450, 18)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "3. Importbeschreibung wählen oder mit + neue anlegen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdImport
        '
        Me.grdImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdImport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdImport.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colExcelFelder, Me.colArtikelfelder, Me.ImportTyp, Me.colSpalte, Me.colBezeichnung, Me.colTyp, Me.colLaenge})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdImport.DefaultCellStyle = DataGridViewCellStyle23
        Me.grdImport.Location = New System.Drawing.Point(9, 64)
        Me.grdImport.Name = "grdImport"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdImport.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.grdImport.Size = New System.Drawing.Size(715, 156)
        Me.grdImport.EvrovanDGVColsNotInvisible = Nothing
        Me.grdImport.EvrovanDGVEditColumns = Nothing
        Me.grdImport.EvrovanDGVRegistryKey = ""
        Me.grdImport.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdImport.TabIndex = 70
        Me.grdImport.Tag = "Daten"
        '
        'colExcelFelder
        '
        Me.colExcelFelder.DataPropertyName = "ExcelBez"
        Me.colExcelFelder.DropDownColumnsWidth = Nothing
        Me.colExcelFelder.HeaderText = "Excelfelder"
        Me.colExcelFelder.Name = "colExcelFelder"
        Me.colExcelFelder.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colExcelFelder.EvrovanMouseWheelEnabled = True
        Me.colExcelFelder.Width = 150
        '
        'colArtikelfelder
        '
        Me.colArtikelfelder.DataPropertyName = "Artikelbez"
        Me.colArtikelfelder.DropDownColumnsWidth = Nothing
        Me.colArtikelfelder.HeaderText = "Artikelfelder"
        Me.colArtikelfelder.Name = "colArtikelfelder"
        Me.colArtikelfelder.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colArtikelfelder.EvrovanMouseWheelEnabled = True
        Me.colArtikelfelder.Width = 150
        '
        'ImportTyp
        '
        Me.ImportTyp.DataPropertyName = "ImportTyp"
        Me.ImportTyp.HeaderText = "ImportTyp"
        Me.ImportTyp.Name = "ImportTyp"
        Me.ImportTyp.Visible = False
        '
        'colSpalte
        '
        Me.colSpalte.DataPropertyName = "ExcelSpalte"
        Me.colSpalte.HeaderText = "Spalte"
        Me.colSpalte.Name = "colSpalte"
        Me.colSpalte.Visible = False
        '
        'colBezeichnung
        '
        Me.colBezeichnung.DataPropertyName = "Bezeichnung"
        Me.colBezeichnung.HeaderText = "Bezeichnung"
        Me.colBezeichnung.Name = "colBezeichnung"
        Me.colBezeichnung.Visible = False
        '
        'colTyp
        '
        Me.colTyp.DataPropertyName = "Typ"
        Me.colTyp.HeaderText = "Typ"
        Me.colTyp.Name = "colTyp"
        '
        'colLaenge
        '
        Me.colLaenge.DataPropertyName = "Laenge"
        Me.colLaenge.HeaderText = "Länge"
        Me.colLaenge.Name = "colLaenge"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkAuchNummer)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.chkArtikelAkt)
        Me.GroupBox3.Controls.Add(Me.Faktor)
        Me.GroupBox3.Controls.Add(Me.lblFaktor)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(730, 67)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Optionen"
        '
        'chkAuchNummer
        '
        Me.chkAuchNummer.Location = New System.Drawing.Point(288, 35)
        Me.chkAuchNummer.Name = "chkAuchNummer"
        Me.chkAuchNummer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAuchNummer.Size = New System.Drawing.Size(242, 24)
        Me.chkAuchNummer.TabIndex = 71
        Me.chkAuchNummer.Tag = "Daten"
        Me.chkAuchNummer.Text = "Nummer Feld einfügen"
        Me.ToolTip1.SetToolTip(Me.chkAuchNummer, "Sollten Sie auch das Feld Nummer einfügen wollen, dann müssen Sie diese Einstellu" & _
                "ng aktivieren")
        Me.chkAuchNummer.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 20)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "2. Optionen setzen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkArtikelAkt
        '
        Me.chkArtikelAkt.Location = New System.Drawing.Point(9, 36)
        Me.chkArtikelAkt.Name = "chkArtikelAkt"
        Me.chkArtikelAkt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtikelAkt.Size = New System.Drawing.Size(249, 24)
        Me.chkArtikelAkt.TabIndex = 69
        Me.chkArtikelAkt.Tag = "Daten"
        Me.chkArtikelAkt.Text = "Bestehende Artikel aktualisieren"
        Me.chkArtikelAkt.UseVisualStyleBackColor = True
        '
        'Faktor
        '
        Me.Faktor.DecimalPlaces = 2
        Me.Faktor.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.Faktor.Location = New System.Drawing.Point(631, 36)
        Me.Faktor.Name = "Faktor"
        Me.Faktor.Size = New System.Drawing.Size(49, 22)
        Me.Faktor.TabIndex = 67
        Me.Faktor.Tag = "Daten"
        Me.ToolTip1.SetToolTip(Me.Faktor, "Faktor mit dem die ")
        Me.Faktor.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Faktor.Visible = False
        '
        'lblFaktor
        '
        Me.lblFaktor.Location = New System.Drawing.Point(545, 36)
        Me.lblFaktor.Name = "lblFaktor"
        Me.lblFaktor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFaktor.Size = New System.Drawing.Size(80, 18)
        Me.lblFaktor.TabIndex = 68
        Me.lblFaktor.Text = "Faktor für VK Preise"
        Me.lblFaktor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFaktor.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.sfh1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(760, 510)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "SQL Server"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'sfh1
        '
        Me.sfh1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sfh1.Location = New System.Drawing.Point(3, 6)
        Me.sfh1.Name = "sfh1"
        Me.sfh1.Size = New System.Drawing.Size(751, 498)
        Me.sfh1.SubForm = Nothing
        Me.sfh1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfh1.SubFormOhneClose = Nothing
        Me.sfh1.TabIndex = 0
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.ctlHändlerGrid)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.ImportArt)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1175, 545)
        Me.EvrovanSplitContainer1.SplitterDistance = 387
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "splitArtikel_Excel_Import"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 75
        '
        'ctlHändlerGrid
        '
        Me.ctlHändlerGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlHändlerGrid.Location = New System.Drawing.Point(4, 31)
        Me.ctlHändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlHändlerGrid.Name = "ctlHändlerGrid"
        Me.ctlHändlerGrid.Size = New System.Drawing.Size(381, 491)
        Me.ctlHändlerGrid.TabIndex = 74
        '
        'Artikel_Import
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1190, 569)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "Artikel_Import"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -95
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = " "
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ImportArt.ResumeLayout(False)
        Me.Lohnminuten.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.bNavImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavImport.ResumeLayout(False)
        Me.bNavImport.PerformLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Faktor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.bSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents tbxDateiname As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents ImportArt As System.Windows.Forms.TabControl
    Friend WithEvents Lohnminuten As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ctlHändlerGrid As Quatero.Artikel.Suchen.EvrovanHändlerCtrl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdImport As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboImportType As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnImportDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents btnImportLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents bSource As System.Windows.Forms.BindingSource
    Friend WithEvents bNavImport As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkArtikelAkt As System.Windows.Forms.CheckBox
    Friend WithEvents Faktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFaktor As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents sfh1 As Quatero.Controls.SubFormHolder
    Friend WithEvents colLaenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpalte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colArtikelfelder As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents colExcelFelder As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents chkAuchNummer As System.Windows.Forms.CheckBox
    Friend WithEvents btnZeileLoeschen As Quatero.Controls.EvrovanButton
End Class
