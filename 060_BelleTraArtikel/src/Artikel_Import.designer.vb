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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Import))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BelletraGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbxDateiname = New Quatero.Controls.EvrovanTextBox
        Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.Start = New Quatero.Controls.EvrovanButton
        Me.ImportArt = New System.Windows.Forms.TabControl
        Me.Lohnminuten = New System.Windows.Forms.TabPage
        Me.BelletraGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.btnZeileLoeschen = New Quatero.Controls.EvrovanButton
        Me.cboImportType = New Quatero.Controls.EvrovanComboBox
        Me.btnImportLöschen = New Quatero.Controls.EvrovanButton
        Me.bNavImport = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImportDazu = New Quatero.Controls.EvrovanButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdImport = New Quatero.Controls.EvrovanDataGridView
        Me.colExcelFelder = New Quatero.Controls.DataGridViewMultiColumnComboColumn
        Me.colArtikelfelder = New Quatero.Controls.DataGridViewMultiColumnComboColumn
        Me.ImportTyp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpalte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTyp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLaenge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.VE_NurEintragen = New System.Windows.Forms.CheckBox
        Me.chkBlockierenFelderSetzen = New System.Windows.Forms.CheckBox
        Me.chkWarengruppe_BLock = New System.Windows.Forms.CheckBox
        Me.chkVK_BLock = New System.Windows.Forms.CheckBox
        Me.chkMatch_BLock = New System.Windows.Forms.CheckBox
        Me.chkVerlag_BLock = New System.Windows.Forms.CheckBox
        Me.cmbLieferant = New Quatero.Controls.EvrovanComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkArtikelAkt = New System.Windows.Forms.CheckBox
        Me.Faktor = New System.Windows.Forms.NumericUpDown
        Me.lblFaktor = New System.Windows.Forms.Label
        Me.chkAuchNummer = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AlsHauptlieferant = New System.Windows.Forms.CheckBox
        Me.BelletraGroupBox1.SuspendLayout()
        Me.ImportArt.SuspendLayout()
        Me.Lohnminuten.SuspendLayout()
        Me.BelletraGroupBox2.SuspendLayout()
        CType(Me.bNavImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavImport.SuspendLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Faktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BelletraGroupBox1
        '
        Me.BelletraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraGroupBox1.Controls.Add(Me.Label2)
        Me.BelletraGroupBox1.Controls.Add(Me.tbxDateiname)
        Me.BelletraGroupBox1.Controls.Add(Me.Quell_Pfad_Suchen)
        Me.BelletraGroupBox1.Controls.Add(Me.Label19)
        Me.BelletraGroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.BelletraGroupBox1.Name = "BelletraGroupBox1"
        Me.BelletraGroupBox1.Size = New System.Drawing.Size(959, 77)
        Me.BelletraGroupBox1.TabIndex = 7
        Me.BelletraGroupBox1.TabStop = False
        Me.BelletraGroupBox1.Text = "Importdatei auswählen"
        Me.BelletraGroupBox1.EvrovanScalingEnabled = True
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
        Me.tbxDateiname.Size = New System.Drawing.Size(829, 20)
        Me.tbxDateiname.TabIndex = 64
        Me.tbxDateiname.Tag = "Daten"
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
        '
        'Quell_Pfad_Suchen
        '
        Me.Quell_Pfad_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_Pfad_Suchen.BackColor = System.Drawing.Color.White
        Me.Quell_Pfad_Suchen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Quell_Pfad_Suchen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Quell_Pfad_Suchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Quell_Pfad_Suchen.ForeColor = System.Drawing.Color.Black
        Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(930, 49)
        Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
        Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(23, 21)
        Me.Quell_Pfad_Suchen.TabIndex = 66
        Me.Quell_Pfad_Suchen.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.Quell_Pfad_Suchen, "Öffent den Explorer zur Verzeichnis-Auswahl")
        Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = False
        Me.Quell_Pfad_Suchen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.Quell_Pfad_Suchen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.Quell_Pfad_Suchen.Belletra_BorderRadius = 0
        Me.Quell_Pfad_Suchen.Belletra_BorderSize = 1
        Me.Quell_Pfad_Suchen.Belletra_UseCustomFlatDesign = False
        Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Quell_Pfad_Suchen.EvrovanImageKey = "OpenFile"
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
        Me.Start.BackColor = System.Drawing.Color.White
        Me.Start.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Start.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Start.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Start.ForeColor = System.Drawing.Color.Black
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(860, 560)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(105, 32)
        Me.Start.TabIndex = 26
        Me.Start.Tag = "Daten"
        Me.Start.Text = "Importieren"
        Me.Start.TextColor = System.Drawing.Color.Black
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Start, "Startet den Export")
        Me.Start.UseVisualStyleBackColor = False
        Me.Start.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.Start.Belletra_BorderColor = System.Drawing.Color.Black
        Me.Start.Belletra_BorderRadius = 0
        Me.Start.Belletra_BorderSize = 1
        Me.Start.Belletra_UseCustomFlatDesign = False
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Start.EvrovanClickOnEnter = False
        Me.Start.EvrovanImageKey = ""
        '
        'ImportArt
        '
        Me.ImportArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportArt.Controls.Add(Me.Lohnminuten)
        Me.ImportArt.Location = New System.Drawing.Point(12, 12)
        Me.ImportArt.Name = "ImportArt"
        Me.ImportArt.SelectedIndex = 0
        Me.ImportArt.Size = New System.Drawing.Size(997, 624)
        Me.ImportArt.TabIndex = 73
        '
        'Lohnminuten
        '
        Me.Lohnminuten.Controls.Add(Me.BelletraGroupBox2)
        Me.Lohnminuten.Controls.Add(Me.GroupBox3)
        Me.Lohnminuten.Controls.Add(Me.BelletraGroupBox1)
        Me.Lohnminuten.Controls.Add(Me.Start)
        Me.Lohnminuten.Location = New System.Drawing.Point(4, 22)
        Me.Lohnminuten.Name = "Lohnminuten"
        Me.Lohnminuten.Padding = New System.Windows.Forms.Padding(3)
        Me.Lohnminuten.Size = New System.Drawing.Size(989, 598)
        Me.Lohnminuten.TabIndex = 0
        Me.Lohnminuten.Text = "Excel"
        Me.Lohnminuten.UseVisualStyleBackColor = True
        '
        'BelletraGroupBox2
        '
        Me.BelletraGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraGroupBox2.Controls.Add(Me.btnZeileLoeschen)
        Me.BelletraGroupBox2.Controls.Add(Me.cboImportType)
        Me.BelletraGroupBox2.Controls.Add(Me.btnImportLöschen)
        Me.BelletraGroupBox2.Controls.Add(Me.bNavImport)
        Me.BelletraGroupBox2.Controls.Add(Me.btnImportDazu)
        Me.BelletraGroupBox2.Controls.Add(Me.Label1)
        Me.BelletraGroupBox2.Controls.Add(Me.grdImport)
        Me.BelletraGroupBox2.Location = New System.Drawing.Point(6, 258)
        Me.BelletraGroupBox2.Name = "BelletraGroupBox2"
        Me.BelletraGroupBox2.Size = New System.Drawing.Size(959, 296)
        Me.BelletraGroupBox2.TabIndex = 77
        Me.BelletraGroupBox2.TabStop = False
        Me.BelletraGroupBox2.Text = "Import"
        Me.BelletraGroupBox2.EvrovanScalingEnabled = True
        '
        'btnZeileLoeschen
        '
        Me.btnZeileLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnZeileLoeschen.BackColor = System.Drawing.Color.White
        Me.btnZeileLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnZeileLoeschen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnZeileLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZeileLoeschen.ForeColor = System.Drawing.Color.Black
        Me.btnZeileLoeschen.Image = CType(resources.GetObject("btnZeileLoeschen.Image"), System.Drawing.Image)
        Me.btnZeileLoeschen.Location = New System.Drawing.Point(9, 268)
        Me.btnZeileLoeschen.Name = "btnZeileLoeschen"
        Me.btnZeileLoeschen.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnZeileLoeschen.Size = New System.Drawing.Size(24, 22)
        Me.btnZeileLoeschen.TabIndex = 77
        Me.btnZeileLoeschen.Tag = "Daten"
        Me.btnZeileLoeschen.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnZeileLoeschen, "Neuen Händler anlegen")
        Me.btnZeileLoeschen.UseVisualStyleBackColor = False
        Me.btnZeileLoeschen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnZeileLoeschen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnZeileLoeschen.Belletra_BorderRadius = 0
        Me.btnZeileLoeschen.Belletra_BorderSize = 1
        Me.btnZeileLoeschen.Belletra_UseCustomFlatDesign = False
        Me.btnZeileLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZeileLoeschen.EvrovanClickOnEnter = False
        Me.btnZeileLoeschen.EvrovanImageKey = "Minus"
        '
        'cboImportType
        '
        Me.cboImportType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboImportType.FormattingEnabled = True
        Me.cboImportType.Location = New System.Drawing.Point(9, 37)
        Me.cboImportType.Name = "cboImportType"
        Me.cboImportType.Size = New System.Drawing.Size(878, 21)
        Me.cboImportType.TabIndex = 71
        Me.cboImportType.Tag = "Daten"
        '
        'btnImportLöschen
        '
        Me.btnImportLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportLöschen.BackColor = System.Drawing.Color.White
        Me.btnImportLöschen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnImportLöschen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnImportLöschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportLöschen.ForeColor = System.Drawing.Color.Black
        Me.btnImportLöschen.Image = CType(resources.GetObject("btnImportLöschen.Image"), System.Drawing.Image)
        Me.btnImportLöschen.Location = New System.Drawing.Point(930, 37)
        Me.btnImportLöschen.Name = "btnImportLöschen"
        Me.btnImportLöschen.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnImportLöschen.Size = New System.Drawing.Size(23, 21)
        Me.btnImportLöschen.TabIndex = 73
        Me.btnImportLöschen.Tag = "Daten"
        Me.btnImportLöschen.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnImportLöschen, "Neuen Händler anlegen")
        Me.btnImportLöschen.UseVisualStyleBackColor = False
        Me.btnImportLöschen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnImportLöschen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnImportLöschen.Belletra_BorderRadius = 0
        Me.btnImportLöschen.Belletra_BorderSize = 1
        Me.btnImportLöschen.Belletra_UseCustomFlatDesign = False
        Me.btnImportLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnImportLöschen.EvrovanClickOnEnter = False
        Me.btnImportLöschen.EvrovanImageKey = "Minus"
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
        Me.bNavImport.Size = New System.Drawing.Size(886, 20)
        Me.bNavImport.TabIndex = 76
        Me.bNavImport.Text = "Terminarten"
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
        'btnImportDazu
        '
        Me.btnImportDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportDazu.BackColor = System.Drawing.Color.White
        Me.btnImportDazu.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnImportDazu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnImportDazu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportDazu.ForeColor = System.Drawing.Color.Black
        Me.btnImportDazu.Image = CType(resources.GetObject("btnImportDazu.Image"), System.Drawing.Image)
        Me.btnImportDazu.Location = New System.Drawing.Point(901, 37)
        Me.btnImportDazu.Name = "btnImportDazu"
        Me.btnImportDazu.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnImportDazu.Size = New System.Drawing.Size(23, 21)
        Me.btnImportDazu.TabIndex = 72
        Me.btnImportDazu.Tag = "Daten"
        Me.btnImportDazu.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnImportDazu, "Neuen Händler anlegen")
        Me.btnImportDazu.UseVisualStyleBackColor = False
        Me.btnImportDazu.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnImportDazu.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnImportDazu.Belletra_BorderRadius = 0
        Me.btnImportDazu.Belletra_BorderSize = 1
        Me.btnImportDazu.Belletra_UseCustomFlatDesign = False
        Me.btnImportDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnImportDazu.EvrovanClickOnEnter = False
        Me.btnImportDazu.EvrovanImageKey = "Plus"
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdImport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdImport.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colExcelFelder, Me.colArtikelfelder, Me.ImportTyp, Me.colSpalte, Me.colBezeichnung, Me.colTyp, Me.colLaenge})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdImport.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdImport.Location = New System.Drawing.Point(9, 64)
        Me.grdImport.Name = "grdImport"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdImport.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdImport.Size = New System.Drawing.Size(944, 156)
        Me.grdImport.TabIndex = 70
        Me.grdImport.Tag = "Daten"
        Me.grdImport.EvrovanDGVColsNotInvisible = Nothing
        Me.grdImport.EvrovanDGVEditColumns = Nothing
        Me.grdImport.EvrovanDGVRegistryKey = ""
        Me.grdImport.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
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
        Me.GroupBox3.Controls.Add(Me.AlsHauptlieferant)
        Me.GroupBox3.Controls.Add(Me.VE_NurEintragen)
        Me.GroupBox3.Controls.Add(Me.chkBlockierenFelderSetzen)
        Me.GroupBox3.Controls.Add(Me.chkWarengruppe_BLock)
        Me.GroupBox3.Controls.Add(Me.chkAuchNummer)
        Me.GroupBox3.Controls.Add(Me.chkVK_BLock)
        Me.GroupBox3.Controls.Add(Me.chkMatch_BLock)
        Me.GroupBox3.Controls.Add(Me.chkVerlag_BLock)
        Me.GroupBox3.Controls.Add(Me.cmbLieferant)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.chkArtikelAkt)
        Me.GroupBox3.Controls.Add(Me.Faktor)
        Me.GroupBox3.Controls.Add(Me.lblFaktor)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(959, 136)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Optionen"
        '
        'VE_NurEintragen
        '
        Me.VE_NurEintragen.Location = New System.Drawing.Point(564, 23)
        Me.VE_NurEintragen.Name = "VE_NurEintragen"
        Me.VE_NurEintragen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VE_NurEintragen.Size = New System.Drawing.Size(323, 50)
        Me.VE_NurEintragen.TabIndex = 78
        Me.VE_NurEintragen.Tag = "Daten"
        Me.VE_NurEintragen.Text = "Verpackungseinheit nur importieren, Preis nicht berechnen"
        Me.VE_NurEintragen.UseVisualStyleBackColor = True
        '
        'chkBlockierenFelderSetzen
        '
        Me.chkBlockierenFelderSetzen.Location = New System.Drawing.Point(92, 106)
        Me.chkBlockierenFelderSetzen.Name = "chkBlockierenFelderSetzen"
        Me.chkBlockierenFelderSetzen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBlockierenFelderSetzen.Size = New System.Drawing.Size(202, 24)
        Me.chkBlockierenFelderSetzen.TabIndex = 77
        Me.chkBlockierenFelderSetzen.Tag = "Daten"
        Me.chkBlockierenFelderSetzen.Text = "Blockieren-Felder setzen"
        Me.chkBlockierenFelderSetzen.UseVisualStyleBackColor = True
        '
        'chkWarengruppe_BLock
        '
        Me.chkWarengruppe_BLock.Location = New System.Drawing.Point(335, 108)
        Me.chkWarengruppe_BLock.Name = "chkWarengruppe_BLock"
        Me.chkWarengruppe_BLock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWarengruppe_BLock.Size = New System.Drawing.Size(202, 24)
        Me.chkWarengruppe_BLock.TabIndex = 76
        Me.chkWarengruppe_BLock.Tag = "Daten"
        Me.chkWarengruppe_BLock.Text = "Warengruppe blockieren"
        Me.chkWarengruppe_BLock.UseVisualStyleBackColor = True
        '
        'chkVK_BLock
        '
        Me.chkVK_BLock.Location = New System.Drawing.Point(575, 108)
        Me.chkVK_BLock.Name = "chkVK_BLock"
        Me.chkVK_BLock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkVK_BLock.Size = New System.Drawing.Size(149, 24)
        Me.chkVK_BLock.TabIndex = 75
        Me.chkVK_BLock.Tag = "Daten"
        Me.chkVK_BLock.Text = "VK blockieren"
        Me.chkVK_BLock.UseVisualStyleBackColor = True
        '
        'chkMatch_BLock
        '
        Me.chkMatch_BLock.Location = New System.Drawing.Point(575, 88)
        Me.chkMatch_BLock.Name = "chkMatch_BLock"
        Me.chkMatch_BLock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMatch_BLock.Size = New System.Drawing.Size(149, 24)
        Me.chkMatch_BLock.TabIndex = 74
        Me.chkMatch_BLock.Tag = "Daten"
        Me.chkMatch_BLock.Text = "Matchcode blockieren"
        Me.chkMatch_BLock.UseVisualStyleBackColor = True
        '
        'chkVerlag_BLock
        '
        Me.chkVerlag_BLock.Location = New System.Drawing.Point(335, 88)
        Me.chkVerlag_BLock.Name = "chkVerlag_BLock"
        Me.chkVerlag_BLock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkVerlag_BLock.Size = New System.Drawing.Size(202, 24)
        Me.chkVerlag_BLock.TabIndex = 73
        Me.chkVerlag_BLock.Tag = "Daten"
        Me.chkVerlag_BLock.Text = "Verlag blockieren"
        Me.chkVerlag_BLock.UseVisualStyleBackColor = True
        '
        'cmbLieferant
        '
        Me.cmbLieferant.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbLieferant.FormattingEnabled = True
        Me.cmbLieferant.Location = New System.Drawing.Point(92, 35)
        Me.cmbLieferant.Name = "cmbLieferant"
        Me.cmbLieferant.Size = New System.Drawing.Size(231, 21)
        Me.cmbLieferant.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Lieferant"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.chkArtikelAkt.Location = New System.Drawing.Point(297, 36)
        Me.chkArtikelAkt.Name = "chkArtikelAkt"
        Me.chkArtikelAkt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtikelAkt.Size = New System.Drawing.Size(240, 24)
        Me.chkArtikelAkt.TabIndex = 69
        Me.chkArtikelAkt.Tag = "Daten"
        Me.chkArtikelAkt.Text = "Bestehende Artikel aktualisieren"
        Me.chkArtikelAkt.UseVisualStyleBackColor = True
        '
        'Faktor
        '
        Me.Faktor.DecimalPlaces = 2
        Me.Faktor.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.Faktor.Location = New System.Drawing.Point(274, 62)
        Me.Faktor.Name = "Faktor"
        Me.Faktor.Size = New System.Drawing.Size(49, 20)
        Me.Faktor.TabIndex = 67
        Me.Faktor.Tag = "Daten"
        Me.ToolTip1.SetToolTip(Me.Faktor, "Faktor mit dem der gelieferte Preis multipliziert wird (Achtung - Preisbindung be" & _
                "achten)")
        Me.Faktor.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFaktor
        '
        Me.lblFaktor.Location = New System.Drawing.Point(188, 64)
        Me.lblFaktor.Name = "lblFaktor"
        Me.lblFaktor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFaktor.Size = New System.Drawing.Size(80, 18)
        Me.lblFaktor.TabIndex = 68
        Me.lblFaktor.Text = "Faktor für VK Preise"
        Me.lblFaktor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAuchNummer
        '
        Me.chkAuchNummer.BackColor = System.Drawing.Color.Red
        Me.chkAuchNummer.Location = New System.Drawing.Point(662, 64)
        Me.chkAuchNummer.Name = "chkAuchNummer"
        Me.chkAuchNummer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAuchNummer.Size = New System.Drawing.Size(184, 24)
        Me.chkAuchNummer.TabIndex = 71
        Me.chkAuchNummer.Tag = "Daten"
        Me.chkAuchNummer.Text = "Nummer Feld einfügen"
        Me.ToolTip1.SetToolTip(Me.chkAuchNummer, "Sollten Sie auch das Feld Nummer einfügen wollen, dann müssen Sie diese Einstellu" & _
                "ng aktivieren")
        Me.chkAuchNummer.UseVisualStyleBackColor = False
        Me.chkAuchNummer.Visible = False
        '
        'AlsHauptlieferant
        '
        Me.AlsHauptlieferant.Location = New System.Drawing.Point(80, 59)
        Me.AlsHauptlieferant.Name = "AlsHauptlieferant"
        Me.AlsHauptlieferant.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AlsHauptlieferant.Size = New System.Drawing.Size(119, 24)
        Me.AlsHauptlieferant.TabIndex = 79
        Me.AlsHauptlieferant.Tag = "Daten"
        Me.AlsHauptlieferant.Text = "Ist Hauptlieferant"
        Me.AlsHauptlieferant.UseVisualStyleBackColor = True
        '
        'Artikel_Import
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1021, 648)
        Me.Controls.Add(Me.ImportArt)
        Me.Name = "Artikel_Import"
        Me.Text = " "
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.BelletraGroupBox1.ResumeLayout(False)
        Me.BelletraGroupBox1.PerformLayout()
        Me.ImportArt.ResumeLayout(False)
        Me.Lohnminuten.ResumeLayout(False)
        Me.BelletraGroupBox2.ResumeLayout(False)
        CType(Me.bNavImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavImport.ResumeLayout(False)
        Me.bNavImport.PerformLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Faktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BelletraGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents tbxDateiname As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents ImportArt As System.Windows.Forms.TabControl
    Friend WithEvents Lohnminuten As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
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
    Friend WithEvents BelletraGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkAuchNummer As System.Windows.Forms.CheckBox
    Friend WithEvents btnZeileLoeschen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbLieferant As Quatero.Controls.EvrovanComboBox
    Friend WithEvents colExcelFelder As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents colArtikelfelder As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents ImportTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpalte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLaenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkVK_BLock As System.Windows.Forms.CheckBox
    Friend WithEvents chkMatch_BLock As System.Windows.Forms.CheckBox
    Friend WithEvents chkVerlag_BLock As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlockierenFelderSetzen As System.Windows.Forms.CheckBox
    Friend WithEvents chkWarengruppe_BLock As System.Windows.Forms.CheckBox
    Friend WithEvents VE_NurEintragen As System.Windows.Forms.CheckBox
    Friend WithEvents AlsHauptlieferant As System.Windows.Forms.CheckBox

End Class
