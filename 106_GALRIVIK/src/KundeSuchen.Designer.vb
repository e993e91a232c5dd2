Partial Class KundeSuchen
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        resources = New System.ComponentModel.ComponentResourceManager(GetType(KundeSuchen))
        DataGridViewCellStyle41 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle42 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle43 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle44 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle50 = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn2 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn1 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        EvrovanDataGridViewDefaultColumn12 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdKunden = New Quatero.Controls.EvrovanDataGridView
        Me.cmd_Suchen = New System.Windows.Forms.Button
        Me.bNavArtikelÜbernahme = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.tl_AnzahlGefunden = New System.Windows.Forms.ToolStripLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.objToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_KundeGewaehlt = New System.Windows.Forms.Button
        Me.cmd_Abbrechen = New System.Windows.Forms.Button
        Me.cmd_Bearbeiten = New System.Windows.Forms.Button
        Me.cmd_Speichern = New System.Windows.Forms.Button
        Me.cmd_Loeschen = New System.Windows.Forms.Button
        Me.cmd_Anlegen = New System.Windows.Forms.Button
        Me.grp_Anschrift = New System.Windows.Forms.GroupBox
        Me.cmb_Gruppe = New System.Windows.Forms.ComboBox
        Me.cmb_Anrede = New System.Windows.Forms.ComboBox
        Me.cmb_Land = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_Bonitaet = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbl_BonitaetColor = New System.Windows.Forms.Label
        Me.grp_Suchbereich = New System.Windows.Forms.GroupBox
        Me.radio_Personal = New System.Windows.Forms.RadioButton
        Me.radio_Lieferant = New System.Windows.Forms.RadioButton
        Me.radio_Kunden = New System.Windows.Forms.RadioButton
        Me.cmd_ClearSearch = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.picture_LoadWait = New System.Windows.Forms.PictureBox
        Me.cmd_schliessen = New System.Windows.Forms.Button
        Me.tabControl_Kunden = New System.Windows.Forms.TabControl
        Me.tab_Suche = New System.Windows.Forms.TabPage
        Me.tab_Statistik = New System.Windows.Forms.TabPage
        Me.cmb_Statistik_Kundennummer = New System.Windows.Forms.ComboBox
        Me.cmb_StatistikListen = New System.Windows.Forms.ComboBox
        Me.cmd_Berechnen = New System.Windows.Forms.Button
        Me.line = New System.Windows.Forms.PictureBox
        Me.lbl_Statistik_BestellwertAverage = New System.Windows.Forms.Label
        Me.lbl_Statistik_Bestellwert = New System.Windows.Forms.Label
        Me.lbl_Statistik_AnzahlBestellpositionen = New System.Windows.Forms.Label
        Me.lbl_Statistik_AnzahlBestellungen = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmd_back2 = New System.Windows.Forms.Button
        Me.lbl_Statistik_Kundennummer = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.tab_Einstellungen = New System.Windows.Forms.TabPage
        Me.check_DetailbereichAusbledenBeiSuche = New System.Windows.Forms.CheckBox
        Me.cmd_ImportDBF = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt_KundennummerPräfix = New System.Windows.Forms.TextBox
        Me.cmd_back = New System.Windows.Forms.Button
        Me.cmd_Save = New System.Windows.Forms.Button
        Me.grd_Statistik = New Quatero.Controls.EvrovanDataGridView
        Me.txt_Krit_AllgemeineSuche = New GALRIVIK.ColoredTextBox
        Me.txt_Krit_Suchname = New GALRIVIK.ColoredTextBox
        Me.txt_krit_Nachname = New GALRIVIK.ColoredTextBox
        Me.txt_Krit_Vorname = New GALRIVIK.ColoredTextBox
        Me.txt_Krit_Ort = New GALRIVIK.ColoredTextBox
        Me.txt_Krit_PLZ = New GALRIVIK.ColoredTextBox
        Me.txt_Krit_Telefon = New GALRIVIK.ColoredTextBox
        Me.txt_telefon2 = New GALRIVIK.ColoredTextBox
        Me.txt_telefon = New GALRIVIK.ColoredTextBox
        Me.txt_Fax = New GALRIVIK.ColoredTextBox
        Me.txt_Handynummer = New GALRIVIK.ColoredTextBox
        Me.txt_Email = New GALRIVIK.ColoredTextBox
        Me.txt_AdrNummer = New GALRIVIK.ColoredTextBox
        Me.txt_PLZ = New GALRIVIK.ColoredTextBox
        Me.txt_Ort = New GALRIVIK.ColoredTextBox
        Me.txt_Strasse = New GALRIVIK.ColoredTextBox
        Me.txt_Nachname = New GALRIVIK.ColoredTextBox
        Me.txt_Vorname = New GALRIVIK.ColoredTextBox
        Me.txt_Suchname = New GALRIVIK.ColoredTextBox
        Me.txt_interessen = New GALRIVIK.ColoredTextBox
        Me.txt_Notiz = New GALRIVIK.ColoredTextBox
        CType(Me.grdKunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikelÜbernahme.SuspendLayout()
        Me.grp_Anschrift.SuspendLayout()
        Me.grp_Suchbereich.SuspendLayout()
        CType(Me.picture_LoadWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControl_Kunden.SuspendLayout()
        Me.tab_Suche.SuspendLayout()
        Me.tab_Statistik.SuspendLayout()
        CType(Me.line, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Einstellungen.SuspendLayout()
        CType(Me.grd_Statistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Allgemeine Suche..........."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Suchname...................................."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Postleitzahl / Ort................"
        '
        'grdKunden
        '
        Me.grdKunden.AllowDrop = True
        Me.grdKunden.AllowUserToAddRows = False
        Me.grdKunden.AllowUserToDeleteRows = False
        Me.grdKunden.AllowUserToOrderColumns = True
        Me.grdKunden.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdKunden.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdKunden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKunden.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdKunden.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdKunden.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdKunden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdKunden.DefaultCellStyle = DataGridViewCellStyle23
        Me.grdKunden.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKunden.Location = New System.Drawing.Point(1, 214)
        Me.grdKunden.MultiSelect = False
        Me.grdKunden.Name = "grdKunden"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdKunden.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.grdKunden.RowHeadersVisible = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdKunden.RowsDefaultCellStyle = DataGridViewCellStyle39
        Me.grdKunden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKunden.ShowCellToolTips = False
        Me.grdKunden.Size = New System.Drawing.Size(646, 292)
        Me.grdKunden.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "lfdNr"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 25
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Menge"
        EvrovanDataGridViewDefaultColumn3.Width = 25
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Titel"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn8.Width = 50
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Preis"
        EvrovanDataGridViewDefaultColumn9.Width = 35
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "markiert"
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdKunden.EvrovanDGVEditColumns = Nothing
        Me.grdKunden.EvrovanDGVRegistryKey = "EvrovanForm_grdKunden"
        Me.grdKunden.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdKunden.EvrovanDGVStyle = True
        Me.grdKunden.TabIndex = 59
        '
        'cmd_Suchen
        '
        Me.cmd_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Suchen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Suchen.Image = CType(resources.GetObject("cmd_Suchen.Image"), System.Drawing.Image)
        Me.cmd_Suchen.Location = New System.Drawing.Point(526, 13)
        Me.cmd_Suchen.Name = "cmd_Suchen"
        Me.cmd_Suchen.Size = New System.Drawing.Size(78, 23)
        Me.cmd_Suchen.TabIndex = 7
        Me.cmd_Suchen.Text = "Suchen"
        Me.cmd_Suchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_Suchen, "Suche starten")
        Me.cmd_Suchen.UseVisualStyleBackColor = True
        '
        'bNavArtikelÜbernahme
        '
        Me.bNavArtikelÜbernahme.AddNewItem = Me.tl_AnzahlGefunden
        Me.bNavArtikelÜbernahme.AllowMerge = False
        Me.bNavArtikelÜbernahme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikelÜbernahme.AutoSize = False
        Me.bNavArtikelÜbernahme.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavArtikelÜbernahme.CountItem = Nothing
        Me.bNavArtikelÜbernahme.CountItemFormat = "{0} Sätze"
        Me.bNavArtikelÜbernahme.DeleteItem = Nothing
        Me.bNavArtikelÜbernahme.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikelÜbernahme.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikelÜbernahme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tl_AnzahlGefunden})
        Me.bNavArtikelÜbernahme.Location = New System.Drawing.Point(1, 509)
        Me.bNavArtikelÜbernahme.MoveFirstItem = Nothing
        Me.bNavArtikelÜbernahme.MoveLastItem = Nothing
        Me.bNavArtikelÜbernahme.MoveNextItem = Nothing
        Me.bNavArtikelÜbernahme.MovePreviousItem = Nothing
        Me.bNavArtikelÜbernahme.Name = "bNavArtikelÜbernahme"
        Me.bNavArtikelÜbernahme.PositionItem = Nothing
        Me.bNavArtikelÜbernahme.Size = New System.Drawing.Size(645, 30)
        Me.bNavArtikelÜbernahme.TabIndex = 61
        Me.bNavArtikelÜbernahme.Text = "Terminarten"
        '
        'tl_AnzahlGefunden
        '
        Me.tl_AnzahlGefunden.Name = "tl_AnzahlGefunden"
        Me.tl_AnzahlGefunden.Size = New System.Drawing.Size(65, 27)
        Me.tl_AnzahlGefunden.Text = "Gefunden: "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(242, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Telefon....................................."
        '
        'cmd_KundeGewaehlt
        '
        Me.cmd_KundeGewaehlt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_KundeGewaehlt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_KundeGewaehlt.Image = CType(resources.GetObject("cmd_KundeGewaehlt.Image"), System.Drawing.Image)
        Me.cmd_KundeGewaehlt.Location = New System.Drawing.Point(824, 508)
        Me.cmd_KundeGewaehlt.Name = "cmd_KundeGewaehlt"
        Me.cmd_KundeGewaehlt.Size = New System.Drawing.Size(159, 30)
        Me.cmd_KundeGewaehlt.TabIndex = 65
        Me.cmd_KundeGewaehlt.Text = "Kunde übernehmen"
        Me.cmd_KundeGewaehlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_KundeGewaehlt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_KundeGewaehlt, "Aktuell ausgewählten Kunden übernehmen")
        Me.cmd_KundeGewaehlt.UseVisualStyleBackColor = True
        '
        'cmd_Abbrechen
        '
        Me.cmd_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Abbrechen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Abbrechen.Image = CType(resources.GetObject("cmd_Abbrechen.Image"), System.Drawing.Image)
        Me.cmd_Abbrechen.Location = New System.Drawing.Point(649, 508)
        Me.cmd_Abbrechen.Name = "cmd_Abbrechen"
        Me.cmd_Abbrechen.Size = New System.Drawing.Size(159, 30)
        Me.cmd_Abbrechen.TabIndex = 65
        Me.cmd_Abbrechen.Text = "Abbrechen"
        Me.cmd_Abbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Abbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_Abbrechen, "Kundenauswahl abbrechen")
        Me.cmd_Abbrechen.UseVisualStyleBackColor = True
        '
        'cmd_Bearbeiten
        '
        Me.cmd_Bearbeiten.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Bearbeiten.Image = CType(resources.GetObject("cmd_Bearbeiten.Image"), System.Drawing.Image)
        Me.cmd_Bearbeiten.Location = New System.Drawing.Point(178, 22)
        Me.cmd_Bearbeiten.Name = "cmd_Bearbeiten"
        Me.cmd_Bearbeiten.Size = New System.Drawing.Size(34, 23)
        Me.cmd_Bearbeiten.TabIndex = 17
        Me.cmd_Bearbeiten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Bearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_Bearbeiten, "Kundendaten bearbeiten")
        Me.cmd_Bearbeiten.UseVisualStyleBackColor = True
        '
        'cmd_Speichern
        '
        Me.cmd_Speichern.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Speichern.Image = CType(resources.GetObject("cmd_Speichern.Image"), System.Drawing.Image)
        Me.cmd_Speichern.Location = New System.Drawing.Point(216, 22)
        Me.cmd_Speichern.Name = "cmd_Speichern"
        Me.cmd_Speichern.Size = New System.Drawing.Size(34, 23)
        Me.cmd_Speichern.TabIndex = 18
        Me.cmd_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Speichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_Speichern, "Kundendaten speichern")
        Me.cmd_Speichern.UseVisualStyleBackColor = True
        '
        'cmd_Loeschen
        '
        Me.cmd_Loeschen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Loeschen.Image = CType(resources.GetObject("cmd_Loeschen.Image"), System.Drawing.Image)
        Me.cmd_Loeschen.Location = New System.Drawing.Point(292, 22)
        Me.cmd_Loeschen.Name = "cmd_Loeschen"
        Me.cmd_Loeschen.Size = New System.Drawing.Size(34, 23)
        Me.cmd_Loeschen.TabIndex = 20
        Me.cmd_Loeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Loeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_Loeschen, "aktuellen Kunden löschen")
        Me.cmd_Loeschen.UseVisualStyleBackColor = True
        '
        'cmd_Anlegen
        '
        Me.cmd_Anlegen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Anlegen.Image = CType(resources.GetObject("cmd_Anlegen.Image"), System.Drawing.Image)
        Me.cmd_Anlegen.Location = New System.Drawing.Point(254, 22)
        Me.cmd_Anlegen.Name = "cmd_Anlegen"
        Me.cmd_Anlegen.Size = New System.Drawing.Size(34, 23)
        Me.cmd_Anlegen.TabIndex = 19
        Me.cmd_Anlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Anlegen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.objToolTip.SetToolTip(Me.cmd_Anlegen, "Einen neuen Kunden anlegen")
        Me.cmd_Anlegen.UseVisualStyleBackColor = True
        '
        'grp_Anschrift
        '
        Me.grp_Anschrift.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Anschrift.Controls.Add(Me.txt_telefon2)
        Me.grp_Anschrift.Controls.Add(Me.txt_telefon)
        Me.grp_Anschrift.Controls.Add(Me.cmd_Loeschen)
        Me.grp_Anschrift.Controls.Add(Me.txt_Fax)
        Me.grp_Anschrift.Controls.Add(Me.cmb_Gruppe)
        Me.grp_Anschrift.Controls.Add(Me.cmb_Anrede)
        Me.grp_Anschrift.Controls.Add(Me.txt_Handynummer)
        Me.grp_Anschrift.Controls.Add(Me.cmb_Land)
        Me.grp_Anschrift.Controls.Add(Me.cmd_Speichern)
        Me.grp_Anschrift.Controls.Add(Me.txt_Email)
        Me.grp_Anschrift.Controls.Add(Me.txt_AdrNummer)
        Me.grp_Anschrift.Controls.Add(Me.Label24)
        Me.grp_Anschrift.Controls.Add(Me.Label16)
        Me.grp_Anschrift.Controls.Add(Me.Label10)
        Me.grp_Anschrift.Controls.Add(Me.cmd_Anlegen)
        Me.grp_Anschrift.Controls.Add(Me.Label21)
        Me.grp_Anschrift.Controls.Add(Me.cmd_Bearbeiten)
        Me.grp_Anschrift.Controls.Add(Me.Label13)
        Me.grp_Anschrift.Controls.Add(Me.txt_PLZ)
        Me.grp_Anschrift.Controls.Add(Me.Label12)
        Me.grp_Anschrift.Controls.Add(Me.Label15)
        Me.grp_Anschrift.Controls.Add(Me.Label11)
        Me.grp_Anschrift.Controls.Add(Me.txt_Ort)
        Me.grp_Anschrift.Controls.Add(Me.Label14)
        Me.grp_Anschrift.Controls.Add(Me.txt_Strasse)
        Me.grp_Anschrift.Controls.Add(Me.txt_Nachname)
        Me.grp_Anschrift.Controls.Add(Me.txt_Vorname)
        Me.grp_Anschrift.Controls.Add(Me.txt_Suchname)
        Me.grp_Anschrift.Controls.Add(Me.Label9)
        Me.grp_Anschrift.Controls.Add(Me.Label8)
        Me.grp_Anschrift.Controls.Add(Me.Label7)
        Me.grp_Anschrift.Controls.Add(Me.Label6)
        Me.grp_Anschrift.Controls.Add(Me.Label4)
        Me.grp_Anschrift.Controls.Add(Me.cmb_Bonitaet)
        Me.grp_Anschrift.Controls.Add(Me.Label20)
        Me.grp_Anschrift.Controls.Add(Me.txt_interessen)
        Me.grp_Anschrift.Controls.Add(Me.txt_Notiz)
        Me.grp_Anschrift.Controls.Add(Me.Label22)
        Me.grp_Anschrift.Controls.Add(Me.Label17)
        Me.grp_Anschrift.Controls.Add(Me.lbl_BonitaetColor)
        Me.grp_Anschrift.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Anschrift.Location = New System.Drawing.Point(649, 12)
        Me.grp_Anschrift.Name = "grp_Anschrift"
        Me.grp_Anschrift.Size = New System.Drawing.Size(334, 494)
        Me.grp_Anschrift.TabIndex = 63
        Me.grp_Anschrift.TabStop = False
        Me.grp_Anschrift.Text = "Anschrift"
        '
        'cmb_Gruppe
        '
        Me.cmb_Gruppe.BackColor = System.Drawing.Color.White
        Me.cmb_Gruppe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Gruppe.FormattingEnabled = True
        Me.cmb_Gruppe.Items.AddRange(New Object() {"Kunde", "Lieferant", "Personal"})
        Me.cmb_Gruppe.Location = New System.Drawing.Point(238, 47)
        Me.cmb_Gruppe.MaxLength = 50
        Me.cmb_Gruppe.Name = "cmb_Gruppe"
        Me.cmb_Gruppe.Size = New System.Drawing.Size(88, 24)
        Me.cmb_Gruppe.TabIndex = 1
        '
        'cmb_Anrede
        '
        Me.cmb_Anrede.BackColor = System.Drawing.Color.White
        Me.cmb_Anrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Anrede.FormattingEnabled = True
        Me.cmb_Anrede.Items.AddRange(New Object() {"Herr", "Frau", "Firma", "Dr.", "Schwester", "Bruder"})
        Me.cmb_Anrede.Location = New System.Drawing.Point(83, 47)
        Me.cmb_Anrede.MaxLength = 50
        Me.cmb_Anrede.Name = "cmb_Anrede"
        Me.cmb_Anrede.Size = New System.Drawing.Size(88, 24)
        Me.cmb_Anrede.TabIndex = 1
        '
        'cmb_Land
        '
        Me.cmb_Land.BackColor = System.Drawing.Color.White
        Me.cmb_Land.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Land.FormattingEnabled = True
        Me.cmb_Land.Items.AddRange(New Object() {"", "Deutschland", "Albanien", "Andorra", "Belgien", "Bosnien", "Bulgarien", "Dänemark", "Estland", "Färöer", "Finnland", "Frankreich", "Gibraltar", "Griechenland", "Grönland", "Irland", "Island", "Israel", "Italien", "Kroatien", "Lettland", "Liechtenstein", "Littauen", "Luxemburg", "Malta", "Mauritius", "Mazedonien", "Monaco", "Mentenegro", "Niederlande", "Norwegen", "Österreich", "Polen", "Portugal", "Rumänien", "San Marino", "Saudi-Arabien", "Schweden", "Schweiz", "Serbien", "Slowakische Republik", "Slowenien", "Spanien", "Tschechien", "Tunesien", "Türkei", "Ungarn", "Gorßbritanien", "Zypern"})
        Me.cmb_Land.Location = New System.Drawing.Point(83, 193)
        Me.cmb_Land.MaxLength = 50
        Me.cmb_Land.Name = "cmb_Land"
        Me.cmb_Land.Size = New System.Drawing.Size(174, 24)
        Me.cmb_Land.TabIndex = 8
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(175, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(114, 16)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Gruppe............"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 16)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Anrede............"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 306)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Mobil.................."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 258)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 16)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Telefon 2............"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 234)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Telefon............"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 16)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Land..............."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 330)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 16)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Email.................."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Nummer............"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 282)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Fax................."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 172)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "PLZ / Ort.............."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 16)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Strasse..............."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Nachname................."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Vorname..................."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(171, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Suchname..................."
        '
        'cmb_Bonitaet
        '
        Me.cmb_Bonitaet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb_Bonitaet.BackColor = System.Drawing.Color.White
        Me.cmb_Bonitaet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Bonitaet.FormattingEnabled = True
        Me.cmb_Bonitaet.Items.AddRange(New Object() {"OK", "ACHTUNG", "GESPERRT"})
        Me.cmb_Bonitaet.Location = New System.Drawing.Point(83, 402)
        Me.cmb_Bonitaet.MaxLength = 50
        Me.cmb_Bonitaet.Name = "cmb_Bonitaet"
        Me.cmb_Bonitaet.Size = New System.Drawing.Size(129, 24)
        Me.cmb_Bonitaet.TabIndex = 15
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 405)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(130, 16)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Bonität..............."
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 435)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(153, 16)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Interessen..............."
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 366)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 16)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Notiz..............."
        '
        'lbl_BonitaetColor
        '
        Me.lbl_BonitaetColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_BonitaetColor.Location = New System.Drawing.Point(83, 402)
        Me.lbl_BonitaetColor.Name = "lbl_BonitaetColor"
        Me.lbl_BonitaetColor.Size = New System.Drawing.Size(243, 24)
        Me.lbl_BonitaetColor.TabIndex = 18
        Me.lbl_BonitaetColor.Text = "Label23"
        '
        'grp_Suchbereich
        '
        Me.grp_Suchbereich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Suchbereich.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.grp_Suchbereich.Controls.Add(Me.radio_Personal)
        Me.grp_Suchbereich.Controls.Add(Me.radio_Lieferant)
        Me.grp_Suchbereich.Controls.Add(Me.radio_Kunden)
        Me.grp_Suchbereich.Controls.Add(Me.cmd_ClearSearch)
        Me.grp_Suchbereich.Controls.Add(Me.txt_Krit_AllgemeineSuche)
        Me.grp_Suchbereich.Controls.Add(Me.txt_Krit_Suchname)
        Me.grp_Suchbereich.Controls.Add(Me.txt_krit_Nachname)
        Me.grp_Suchbereich.Controls.Add(Me.txt_Krit_Vorname)
        Me.grp_Suchbereich.Controls.Add(Me.txt_Krit_Ort)
        Me.grp_Suchbereich.Controls.Add(Me.txt_Krit_PLZ)
        Me.grp_Suchbereich.Controls.Add(Me.cmd_Suchen)
        Me.grp_Suchbereich.Controls.Add(Me.txt_Krit_Telefon)
        Me.grp_Suchbereich.Controls.Add(Me.Label1)
        Me.grp_Suchbereich.Controls.Add(Me.Label19)
        Me.grp_Suchbereich.Controls.Add(Me.Label18)
        Me.grp_Suchbereich.Controls.Add(Me.Label2)
        Me.grp_Suchbereich.Controls.Add(Me.Label3)
        Me.grp_Suchbereich.Controls.Add(Me.Label23)
        Me.grp_Suchbereich.Controls.Add(Me.Label5)
        Me.grp_Suchbereich.Location = New System.Drawing.Point(0, 0)
        Me.grp_Suchbereich.Name = "grp_Suchbereich"
        Me.grp_Suchbereich.Size = New System.Drawing.Size(644, 188)
        Me.grp_Suchbereich.TabIndex = 0
        Me.grp_Suchbereich.TabStop = False
        '
        'radio_Personal
        '
        Me.radio_Personal.AutoSize = True
        Me.radio_Personal.Location = New System.Drawing.Point(351, 158)
        Me.radio_Personal.Name = "radio_Personal"
        Me.radio_Personal.Size = New System.Drawing.Size(81, 20)
        Me.radio_Personal.TabIndex = 0
        Me.radio_Personal.Text = "Personal"
        Me.radio_Personal.UseVisualStyleBackColor = True
        '
        'radio_Lieferant
        '
        Me.radio_Lieferant.AutoSize = True
        Me.radio_Lieferant.Location = New System.Drawing.Point(243, 158)
        Me.radio_Lieferant.Name = "radio_Lieferant"
        Me.radio_Lieferant.Size = New System.Drawing.Size(100, 20)
        Me.radio_Lieferant.TabIndex = 0
        Me.radio_Lieferant.Text = "Lieferanten"
        Me.radio_Lieferant.UseVisualStyleBackColor = True
        '
        'radio_Kunden
        '
        Me.radio_Kunden.AutoSize = True
        Me.radio_Kunden.Checked = True
        Me.radio_Kunden.Location = New System.Drawing.Point(154, 158)
        Me.radio_Kunden.Name = "radio_Kunden"
        Me.radio_Kunden.Size = New System.Drawing.Size(74, 20)
        Me.radio_Kunden.TabIndex = 0
        Me.radio_Kunden.TabStop = True
        Me.radio_Kunden.Text = "Kunden"
        Me.radio_Kunden.UseVisualStyleBackColor = True
        '
        'cmd_ClearSearch
        '
        Me.cmd_ClearSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ClearSearch.Image = CType(resources.GetObject("cmd_ClearSearch.Image"), System.Drawing.Image)
        Me.cmd_ClearSearch.Location = New System.Drawing.Point(607, 13)
        Me.cmd_ClearSearch.Name = "cmd_ClearSearch"
        Me.cmd_ClearSearch.Size = New System.Drawing.Size(32, 23)
        Me.cmd_ClearSearch.TabIndex = 8
        Me.cmd_ClearSearch.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(156, 16)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Nachname................"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(15, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(145, 16)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Vorname................"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(15, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(147, 16)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Adressgruppe.........."
        '
        'picture_LoadWait
        '
        Me.picture_LoadWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picture_LoadWait.BackColor = System.Drawing.Color.Transparent
        Me.picture_LoadWait.Image = CType(resources.GetObject("picture_LoadWait.Image"), System.Drawing.Image)
        Me.picture_LoadWait.InitialImage = Nothing
        Me.picture_LoadWait.Location = New System.Drawing.Point(623, 511)
        Me.picture_LoadWait.Name = "picture_LoadWait"
        Me.picture_LoadWait.Size = New System.Drawing.Size(24, 24)
        Me.picture_LoadWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picture_LoadWait.TabIndex = 132
        Me.picture_LoadWait.TabStop = False
        Me.picture_LoadWait.Visible = False
        '
        'cmd_schliessen
        '
        Me.cmd_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_schliessen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_schliessen.Image = CType(resources.GetObject("cmd_schliessen.Image"), System.Drawing.Image)
        Me.cmd_schliessen.Location = New System.Drawing.Point(824, 508)
        Me.cmd_schliessen.Name = "cmd_schliessen"
        Me.cmd_schliessen.Size = New System.Drawing.Size(159, 30)
        Me.cmd_schliessen.TabIndex = 65
        Me.cmd_schliessen.Text = "Schließen"
        Me.cmd_schliessen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_schliessen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_schliessen.UseVisualStyleBackColor = True
        '
        'tabControl_Kunden
        '
        Me.tabControl_Kunden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl_Kunden.Controls.Add(Me.tab_Suche)
        Me.tabControl_Kunden.Controls.Add(Me.tab_Statistik)
        Me.tabControl_Kunden.Controls.Add(Me.tab_Einstellungen)
        Me.tabControl_Kunden.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabControl_Kunden.Location = New System.Drawing.Point(1, 0)
        Me.tabControl_Kunden.Name = "tabControl_Kunden"
        Me.tabControl_Kunden.SelectedIndex = 0
        Me.tabControl_Kunden.Size = New System.Drawing.Size(648, 214)
        Me.tabControl_Kunden.TabIndex = 133
        '
        'tab_Suche
        '
        Me.tab_Suche.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.tab_Suche.Controls.Add(Me.grp_Suchbereich)
        Me.tab_Suche.Location = New System.Drawing.Point(4, 25)
        Me.tab_Suche.Name = "tab_Suche"
        Me.tab_Suche.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Suche.Size = New System.Drawing.Size(640, 185)
        Me.tab_Suche.TabIndex = 0
        Me.tab_Suche.Text = "Suche"
        '
        'tab_Statistik
        '
        Me.tab_Statistik.Controls.Add(Me.cmb_Statistik_Kundennummer)
        Me.tab_Statistik.Controls.Add(Me.cmb_StatistikListen)
        Me.tab_Statistik.Controls.Add(Me.cmd_Berechnen)
        Me.tab_Statistik.Controls.Add(Me.line)
        Me.tab_Statistik.Controls.Add(Me.lbl_Statistik_BestellwertAverage)
        Me.tab_Statistik.Controls.Add(Me.lbl_Statistik_Bestellwert)
        Me.tab_Statistik.Controls.Add(Me.lbl_Statistik_AnzahlBestellpositionen)
        Me.tab_Statistik.Controls.Add(Me.lbl_Statistik_AnzahlBestellungen)
        Me.tab_Statistik.Controls.Add(Me.Label31)
        Me.tab_Statistik.Controls.Add(Me.Label29)
        Me.tab_Statistik.Controls.Add(Me.Label28)
        Me.tab_Statistik.Controls.Add(Me.Label27)
        Me.tab_Statistik.Controls.Add(Me.Label26)
        Me.tab_Statistik.Controls.Add(Me.cmd_back2)
        Me.tab_Statistik.Controls.Add(Me.lbl_Statistik_Kundennummer)
        Me.tab_Statistik.Controls.Add(Me.Label30)
        Me.tab_Statistik.Location = New System.Drawing.Point(4, 25)
        Me.tab_Statistik.Name = "tab_Statistik"
        Me.tab_Statistik.Size = New System.Drawing.Size(640, 185)
        Me.tab_Statistik.TabIndex = 2
        Me.tab_Statistik.Text = "Statistik"
        Me.tab_Statistik.UseVisualStyleBackColor = True
        '
        'cmb_Statistik_Kundennummer
        '
        Me.cmb_Statistik_Kundennummer.FormattingEnabled = True
        Me.cmb_Statistik_Kundennummer.Location = New System.Drawing.Point(67, 11)
        Me.cmb_Statistik_Kundennummer.Name = "cmb_Statistik_Kundennummer"
        Me.cmb_Statistik_Kundennummer.Size = New System.Drawing.Size(234, 24)
        Me.cmb_Statistik_Kundennummer.TabIndex = 10
        '
        'cmb_StatistikListen
        '
        Me.cmb_StatistikListen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb_StatistikListen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_StatistikListen.FormattingEnabled = True
        Me.cmb_StatistikListen.Items.AddRange(New Object() {"Bestellumsatz aktueller Kunde", "Top Kunden", "Top Artikel"})
        Me.cmb_StatistikListen.Location = New System.Drawing.Point(119, 152)
        Me.cmb_StatistikListen.Name = "cmb_StatistikListen"
        Me.cmb_StatistikListen.Size = New System.Drawing.Size(331, 24)
        Me.cmb_StatistikListen.TabIndex = 8
        '
        'cmd_Berechnen
        '
        Me.cmd_Berechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Berechnen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Berechnen.Location = New System.Drawing.Point(456, 149)
        Me.cmd_Berechnen.Name = "cmd_Berechnen"
        Me.cmd_Berechnen.Size = New System.Drawing.Size(92, 29)
        Me.cmd_Berechnen.TabIndex = 7
        Me.cmd_Berechnen.Text = "berechnen"
        Me.cmd_Berechnen.UseVisualStyleBackColor = True
        '
        'line
        '
        Me.line.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.line.Location = New System.Drawing.Point(10, 104)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(330, 2)
        Me.line.TabIndex = 6
        Me.line.TabStop = False
        '
        'lbl_Statistik_BestellwertAverage
        '
        Me.lbl_Statistik_BestellwertAverage.AutoSize = True
        Me.lbl_Statistik_BestellwertAverage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Statistik_BestellwertAverage.Location = New System.Drawing.Point(188, 109)
        Me.lbl_Statistik_BestellwertAverage.Name = "lbl_Statistik_BestellwertAverage"
        Me.lbl_Statistik_BestellwertAverage.Size = New System.Drawing.Size(198, 16)
        Me.lbl_Statistik_BestellwertAverage.TabIndex = 5
        Me.lbl_Statistik_BestellwertAverage.Text = "<<BESTELLWERTAVERAGE>>"
        '
        'lbl_Statistik_Bestellwert
        '
        Me.lbl_Statistik_Bestellwert.AutoSize = True
        Me.lbl_Statistik_Bestellwert.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Statistik_Bestellwert.Location = New System.Drawing.Point(188, 85)
        Me.lbl_Statistik_Bestellwert.Name = "lbl_Statistik_Bestellwert"
        Me.lbl_Statistik_Bestellwert.Size = New System.Drawing.Size(138, 16)
        Me.lbl_Statistik_Bestellwert.TabIndex = 5
        Me.lbl_Statistik_Bestellwert.Text = "<<BESTELLWERT>>"
        '
        'lbl_Statistik_AnzahlBestellpositionen
        '
        Me.lbl_Statistik_AnzahlBestellpositionen.AutoSize = True
        Me.lbl_Statistik_AnzahlBestellpositionen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Statistik_AnzahlBestellpositionen.Location = New System.Drawing.Point(188, 61)
        Me.lbl_Statistik_AnzahlBestellpositionen.Name = "lbl_Statistik_AnzahlBestellpositionen"
        Me.lbl_Statistik_AnzahlBestellpositionen.Size = New System.Drawing.Size(234, 16)
        Me.lbl_Statistik_AnzahlBestellpositionen.TabIndex = 5
        Me.lbl_Statistik_AnzahlBestellpositionen.Text = "<<ANZAHLBESTELLPOSITIONEN>>"
        '
        'lbl_Statistik_AnzahlBestellungen
        '
        Me.lbl_Statistik_AnzahlBestellungen.AutoSize = True
        Me.lbl_Statistik_AnzahlBestellungen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Statistik_AnzahlBestellungen.Location = New System.Drawing.Point(188, 37)
        Me.lbl_Statistik_AnzahlBestellungen.Name = "lbl_Statistik_AnzahlBestellungen"
        Me.lbl_Statistik_AnzahlBestellungen.Size = New System.Drawing.Size(196, 16)
        Me.lbl_Statistik_AnzahlBestellungen.TabIndex = 5
        Me.lbl_Statistik_AnzahlBestellungen.Text = "<<ANZAHLBESTELLUNGEN>>"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 109)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(196, 16)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Durchschn. Bestellwert:......"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 85)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(192, 16)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Bestellwert:....................."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(7, 61)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(192, 16)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Anzahl Bestellpositionen:...."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(7, 37)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(190, 16)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Anzahl Bestellungen:........."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 16)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Kunde:"
        '
        'cmd_back2
        '
        Me.cmd_back2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_back2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_back2.Location = New System.Drawing.Point(554, 149)
        Me.cmd_back2.Name = "cmd_back2"
        Me.cmd_back2.Size = New System.Drawing.Size(83, 30)
        Me.cmd_back2.TabIndex = 2
        Me.cmd_back2.Text = "zurück"
        Me.cmd_back2.UseVisualStyleBackColor = True
        '
        'lbl_Statistik_Kundennummer
        '
        Me.lbl_Statistik_Kundennummer.AutoSize = True
        Me.lbl_Statistik_Kundennummer.BackColor = System.Drawing.Color.Red
        Me.lbl_Statistik_Kundennummer.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Statistik_Kundennummer.Location = New System.Drawing.Point(307, 13)
        Me.lbl_Statistik_Kundennummer.Name = "lbl_Statistik_Kundennummer"
        Me.lbl_Statistik_Kundennummer.Size = New System.Drawing.Size(152, 16)
        Me.lbl_Statistik_Kundennummer.TabIndex = 1
        Me.lbl_Statistik_Kundennummer.Text = "<<KUNDENNUMMER>>"
        Me.lbl_Statistik_Kundennummer.Visible = False
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(7, 155)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 16)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "Listenauswahl:...."
        '
        'tab_Einstellungen
        '
        Me.tab_Einstellungen.Controls.Add(Me.check_DetailbereichAusbledenBeiSuche)
        Me.tab_Einstellungen.Controls.Add(Me.cmd_ImportDBF)
        Me.tab_Einstellungen.Controls.Add(Me.Label25)
        Me.tab_Einstellungen.Controls.Add(Me.txt_KundennummerPräfix)
        Me.tab_Einstellungen.Controls.Add(Me.cmd_back)
        Me.tab_Einstellungen.Controls.Add(Me.cmd_Save)
        Me.tab_Einstellungen.Location = New System.Drawing.Point(4, 25)
        Me.tab_Einstellungen.Name = "tab_Einstellungen"
        Me.tab_Einstellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Einstellungen.Size = New System.Drawing.Size(640, 185)
        Me.tab_Einstellungen.TabIndex = 1
        Me.tab_Einstellungen.Text = "Einstellungen"
        Me.tab_Einstellungen.UseVisualStyleBackColor = True
        '
        'check_DetailbereichAusbledenBeiSuche
        '
        Me.check_DetailbereichAusbledenBeiSuche.AutoSize = True
        Me.check_DetailbereichAusbledenBeiSuche.Location = New System.Drawing.Point(10, 45)
        Me.check_DetailbereichAusbledenBeiSuche.Name = "check_DetailbereichAusbledenBeiSuche"
        Me.check_DetailbereichAusbledenBeiSuche.Size = New System.Drawing.Size(303, 20)
        Me.check_DetailbereichAusbledenBeiSuche.TabIndex = 6
        Me.check_DetailbereichAusbledenBeiSuche.Tag = "setting;DetailbereichAusblendenBeiSuche;text"
        Me.check_DetailbereichAusbledenBeiSuche.Text = "Detailbereich bei reiner Suche ausblenden"
        Me.check_DetailbereichAusbledenBeiSuche.UseVisualStyleBackColor = True
        '
        'cmd_ImportDBF
        '
        Me.cmd_ImportDBF.BackColor = System.Drawing.Color.Transparent
        Me.cmd_ImportDBF.Location = New System.Drawing.Point(6, 148)
        Me.cmd_ImportDBF.Name = "cmd_ImportDBF"
        Me.cmd_ImportDBF.Size = New System.Drawing.Size(172, 30)
        Me.cmd_ImportDBF.TabIndex = 3
        Me.cmd_ImportDBF.Text = "BiblosWin Import"
        Me.cmd_ImportDBF.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(7, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(191, 16)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "- Präfix für Kundennummern"
        '
        'txt_KundennummerPräfix
        '
        Me.txt_KundennummerPräfix.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_KundennummerPräfix.Location = New System.Drawing.Point(204, 16)
        Me.txt_KundennummerPräfix.MaxLength = 3
        Me.txt_KundennummerPräfix.Name = "txt_KundennummerPräfix"
        Me.txt_KundennummerPräfix.Size = New System.Drawing.Size(42, 23)
        Me.txt_KundennummerPräfix.TabIndex = 1
        Me.txt_KundennummerPräfix.Tag = "setting;KundennummerPräfix;text"
        Me.txt_KundennummerPräfix.Text = "K"
        '
        'cmd_back
        '
        Me.cmd_back.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_back.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_back.Location = New System.Drawing.Point(462, 152)
        Me.cmd_back.Name = "cmd_back"
        Me.cmd_back.Size = New System.Drawing.Size(83, 30)
        Me.cmd_back.TabIndex = 0
        Me.cmd_back.Text = "zurück"
        Me.cmd_back.UseVisualStyleBackColor = True
        '
        'cmd_Save
        '
        Me.cmd_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Save.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Save.Location = New System.Drawing.Point(551, 152)
        Me.cmd_Save.Name = "cmd_Save"
        Me.cmd_Save.Size = New System.Drawing.Size(83, 30)
        Me.cmd_Save.TabIndex = 0
        Me.cmd_Save.Text = "speichern"
        Me.cmd_Save.UseVisualStyleBackColor = True
        '
        'grd_Statistik
        '
        Me.grd_Statistik.AllowDrop = True
        Me.grd_Statistik.AllowUserToAddRows = False
        Me.grd_Statistik.AllowUserToDeleteRows = False
        Me.grd_Statistik.AllowUserToOrderColumns = True
        Me.grd_Statistik.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grd_Statistik.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.grd_Statistik.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd_Statistik.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd_Statistik.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.grd_Statistik.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd_Statistik.DefaultCellStyle = DataGridViewCellStyle43
        Me.grd_Statistik.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grd_Statistik.Location = New System.Drawing.Point(1, 214)
        Me.grd_Statistik.MultiSelect = False
        Me.grd_Statistik.Name = "grd_Statistik"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd_Statistik.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.grd_Statistik.RowHeadersVisible = False
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd_Statistik.RowsDefaultCellStyle = DataGridViewCellStyle50
        Me.grd_Statistik.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd_Statistik.ShowCellToolTips = False
        Me.grd_Statistik.Size = New System.Drawing.Size(646, 292)
        Me.grd_Statistik.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "lfdNr"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn11.Width = 25
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Menge"
        EvrovanDataGridViewDefaultColumn5.Width = 25
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Titel"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn2.Width = 50
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Preis"
        EvrovanDataGridViewDefaultColumn1.Width = 35
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "markiert"
        Me.grd_Statistik.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grd_Statistik.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grd_Statistik.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grd_Statistik.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grd_Statistik.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grd_Statistik.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grd_Statistik.EvrovanDGVEditColumns = Nothing
        Me.grd_Statistik.EvrovanDGVRegistryKey = "EvrovanForm_grdKundenStatistik"
        Me.grd_Statistik.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grd_Statistik.EvrovanDGVStyle = True
        Me.grd_Statistik.TabIndex = 134
        Me.grd_Statistik.Visible = False
        '
        'txt_Krit_AllgemeineSuche
        '
        Me.txt_Krit_AllgemeineSuche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Krit_AllgemeineSuche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Krit_AllgemeineSuche.Location = New System.Drawing.Point(154, 13)
        Me.txt_Krit_AllgemeineSuche.Name = "txt_Krit_AllgemeineSuche"
        Me.txt_Krit_AllgemeineSuche.SetColorOnFocus = True
        Me.txt_Krit_AllgemeineSuche.Size = New System.Drawing.Size(366, 22)
        Me.txt_Krit_AllgemeineSuche.TabIndex = 0
        Me.objToolTip.SetToolTip(Me.txt_Krit_AllgemeineSuche, "Durchsucht Suchname, Vorname, Nachname, Telefon und Ort")
        '
        'txt_Krit_Suchname
        '
        Me.txt_Krit_Suchname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Krit_Suchname.Location = New System.Drawing.Point(154, 37)
        Me.txt_Krit_Suchname.Name = "txt_Krit_Suchname"
        Me.txt_Krit_Suchname.SetColorOnFocus = True
        Me.txt_Krit_Suchname.Size = New System.Drawing.Size(263, 22)
        Me.txt_Krit_Suchname.TabIndex = 1
        Me.objToolTip.SetToolTip(Me.txt_Krit_Suchname, "Durchsucht die Datenbank nach dem Suchnamen")
        '
        'txt_krit_Nachname
        '
        Me.txt_krit_Nachname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_krit_Nachname.Location = New System.Drawing.Point(154, 85)
        Me.txt_krit_Nachname.Name = "txt_krit_Nachname"
        Me.txt_krit_Nachname.SetColorOnFocus = True
        Me.txt_krit_Nachname.Size = New System.Drawing.Size(263, 22)
        Me.txt_krit_Nachname.TabIndex = 3
        Me.objToolTip.SetToolTip(Me.txt_krit_Nachname, "Durchsucht die Datenbank nach Nachname")
        '
        'txt_Krit_Vorname
        '
        Me.txt_Krit_Vorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Krit_Vorname.Location = New System.Drawing.Point(154, 61)
        Me.txt_Krit_Vorname.Name = "txt_Krit_Vorname"
        Me.txt_Krit_Vorname.SetColorOnFocus = True
        Me.txt_Krit_Vorname.Size = New System.Drawing.Size(263, 22)
        Me.txt_Krit_Vorname.TabIndex = 2
        Me.objToolTip.SetToolTip(Me.txt_Krit_Vorname, "Durchsucht die Datenbank nach Vorname")
        '
        'txt_Krit_Ort
        '
        Me.txt_Krit_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Krit_Ort.Location = New System.Drawing.Point(224, 109)
        Me.txt_Krit_Ort.Name = "txt_Krit_Ort"
        Me.txt_Krit_Ort.SetColorOnFocus = True
        Me.txt_Krit_Ort.Size = New System.Drawing.Size(193, 22)
        Me.txt_Krit_Ort.TabIndex = 4
        Me.objToolTip.SetToolTip(Me.txt_Krit_Ort, "Durchsucht die Datenbank nach Ort")
        '
        'txt_Krit_PLZ
        '
        Me.txt_Krit_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Krit_PLZ.Location = New System.Drawing.Point(154, 109)
        Me.txt_Krit_PLZ.Name = "txt_Krit_PLZ"
        Me.txt_Krit_PLZ.SetColorOnFocus = True
        Me.txt_Krit_PLZ.Size = New System.Drawing.Size(64, 22)
        Me.txt_Krit_PLZ.TabIndex = 5
        Me.objToolTip.SetToolTip(Me.txt_Krit_PLZ, "Durchsucht die Datenbank nach der Postleitzahl")
        '
        'txt_Krit_Telefon
        '
        Me.txt_Krit_Telefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Krit_Telefon.Location = New System.Drawing.Point(154, 133)
        Me.txt_Krit_Telefon.Name = "txt_Krit_Telefon"
        Me.txt_Krit_Telefon.SetColorOnFocus = True
        Me.txt_Krit_Telefon.Size = New System.Drawing.Size(193, 22)
        Me.txt_Krit_Telefon.TabIndex = 5
        Me.objToolTip.SetToolTip(Me.txt_Krit_Telefon, "Durchsucht Telefon-, Fax- und Handynummer")
        '
        'txt_telefon2
        '
        Me.txt_telefon2.BackColor = System.Drawing.Color.White
        Me.txt_telefon2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_telefon2.Location = New System.Drawing.Point(83, 255)
        Me.txt_telefon2.MaxLength = 50
        Me.txt_telefon2.Name = "txt_telefon2"
        Me.txt_telefon2.SetColorOnFocus = True
        Me.txt_telefon2.Size = New System.Drawing.Size(243, 22)
        Me.txt_telefon2.TabIndex = 10
        '
        'txt_telefon
        '
        Me.txt_telefon.BackColor = System.Drawing.Color.White
        Me.txt_telefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_telefon.Location = New System.Drawing.Point(83, 231)
        Me.txt_telefon.MaxLength = 50
        Me.txt_telefon.Name = "txt_telefon"
        Me.txt_telefon.SetColorOnFocus = True
        Me.txt_telefon.Size = New System.Drawing.Size(243, 22)
        Me.txt_telefon.TabIndex = 9
        '
        'txt_Fax
        '
        Me.txt_Fax.BackColor = System.Drawing.Color.White
        Me.txt_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Fax.Location = New System.Drawing.Point(83, 279)
        Me.txt_Fax.MaxLength = 50
        Me.txt_Fax.Name = "txt_Fax"
        Me.txt_Fax.SetColorOnFocus = True
        Me.txt_Fax.Size = New System.Drawing.Size(243, 22)
        Me.txt_Fax.TabIndex = 11
        '
        'txt_Handynummer
        '
        Me.txt_Handynummer.BackColor = System.Drawing.Color.White
        Me.txt_Handynummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Handynummer.Location = New System.Drawing.Point(83, 303)
        Me.txt_Handynummer.MaxLength = 100
        Me.txt_Handynummer.Name = "txt_Handynummer"
        Me.txt_Handynummer.SetColorOnFocus = True
        Me.txt_Handynummer.Size = New System.Drawing.Size(243, 22)
        Me.txt_Handynummer.TabIndex = 12
        '
        'txt_Email
        '
        Me.txt_Email.BackColor = System.Drawing.Color.White
        Me.txt_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Email.Location = New System.Drawing.Point(83, 327)
        Me.txt_Email.MaxLength = 100
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.SetColorOnFocus = True
        Me.txt_Email.Size = New System.Drawing.Size(243, 22)
        Me.txt_Email.TabIndex = 13
        '
        'txt_AdrNummer
        '
        Me.txt_AdrNummer.BackColor = System.Drawing.Color.White
        Me.txt_AdrNummer.Enabled = False
        Me.txt_AdrNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AdrNummer.Location = New System.Drawing.Point(83, 23)
        Me.txt_AdrNummer.Name = "txt_AdrNummer"
        Me.txt_AdrNummer.SetColorOnFocus = True
        Me.txt_AdrNummer.Size = New System.Drawing.Size(88, 22)
        Me.txt_AdrNummer.TabIndex = 0
        Me.txt_AdrNummer.TabStop = False
        '
        'txt_PLZ
        '
        Me.txt_PLZ.BackColor = System.Drawing.Color.White
        Me.txt_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PLZ.Location = New System.Drawing.Point(83, 169)
        Me.txt_PLZ.MaxLength = 10
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.SetColorOnFocus = True
        Me.txt_PLZ.Size = New System.Drawing.Size(64, 22)
        Me.txt_PLZ.TabIndex = 6
        '
        'txt_Ort
        '
        Me.txt_Ort.BackColor = System.Drawing.Color.White
        Me.txt_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ort.Location = New System.Drawing.Point(152, 169)
        Me.txt_Ort.MaxLength = 100
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.SetColorOnFocus = True
        Me.txt_Ort.Size = New System.Drawing.Size(174, 22)
        Me.txt_Ort.TabIndex = 7
        '
        'txt_Strasse
        '
        Me.txt_Strasse.BackColor = System.Drawing.Color.White
        Me.txt_Strasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Strasse.Location = New System.Drawing.Point(83, 145)
        Me.txt_Strasse.MaxLength = 255
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.SetColorOnFocus = True
        Me.txt_Strasse.Size = New System.Drawing.Size(243, 22)
        Me.txt_Strasse.TabIndex = 5
        '
        'txt_Nachname
        '
        Me.txt_Nachname.BackColor = System.Drawing.Color.White
        Me.txt_Nachname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Nachname.Location = New System.Drawing.Point(83, 121)
        Me.txt_Nachname.MaxLength = 100
        Me.txt_Nachname.Name = "txt_Nachname"
        Me.txt_Nachname.SetColorOnFocus = True
        Me.txt_Nachname.Size = New System.Drawing.Size(243, 22)
        Me.txt_Nachname.TabIndex = 4
        '
        'txt_Vorname
        '
        Me.txt_Vorname.BackColor = System.Drawing.Color.White
        Me.txt_Vorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vorname.Location = New System.Drawing.Point(83, 97)
        Me.txt_Vorname.MaxLength = 100
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.SetColorOnFocus = True
        Me.txt_Vorname.Size = New System.Drawing.Size(243, 22)
        Me.txt_Vorname.TabIndex = 3
        '
        'txt_Suchname
        '
        Me.txt_Suchname.BackColor = System.Drawing.Color.White
        Me.txt_Suchname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Suchname.Location = New System.Drawing.Point(83, 73)
        Me.txt_Suchname.MaxLength = 255
        Me.txt_Suchname.Name = "txt_Suchname"
        Me.txt_Suchname.SetColorOnFocus = True
        Me.txt_Suchname.Size = New System.Drawing.Size(243, 22)
        Me.txt_Suchname.TabIndex = 2
        '
        'txt_interessen
        '
        Me.txt_interessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_interessen.BackColor = System.Drawing.Color.White
        Me.txt_interessen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_interessen.Location = New System.Drawing.Point(83, 432)
        Me.txt_interessen.MaxLength = 255
        Me.txt_interessen.Multiline = True
        Me.txt_interessen.Name = "txt_interessen"
        Me.txt_interessen.SetColorOnFocus = True
        Me.txt_interessen.Size = New System.Drawing.Size(243, 37)
        Me.txt_interessen.TabIndex = 16
        '
        'txt_Notiz
        '
        Me.txt_Notiz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_Notiz.BackColor = System.Drawing.Color.White
        Me.txt_Notiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Notiz.Location = New System.Drawing.Point(83, 363)
        Me.txt_Notiz.MaxLength = 255
        Me.txt_Notiz.Multiline = True
        Me.txt_Notiz.Name = "txt_Notiz"
        Me.txt_Notiz.SetColorOnFocus = True
        Me.txt_Notiz.Size = New System.Drawing.Size(243, 37)
        Me.txt_Notiz.TabIndex = 14
        '
        'KundeSuchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 541)
        Me.Controls.Add(Me.tabControl_Kunden)
        Me.Controls.Add(Me.picture_LoadWait)
        Me.Controls.Add(Me.cmd_schliessen)
        Me.Controls.Add(Me.cmd_Abbrechen)
        Me.Controls.Add(Me.cmd_KundeGewaehlt)
        Me.Controls.Add(Me.grp_Anschrift)
        Me.Controls.Add(Me.bNavArtikelÜbernahme)
        Me.Controls.Add(Me.grdKunden)
        Me.Controls.Add(Me.grd_Statistik)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1000, 579)
        Me.Name = "KundeSuchen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GALRIVIK Adressverwaltung"
        CType(Me.grdKunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikelÜbernahme.ResumeLayout(False)
        Me.bNavArtikelÜbernahme.PerformLayout()
        Me.grp_Anschrift.ResumeLayout(False)
        Me.grp_Anschrift.PerformLayout()
        Me.grp_Suchbereich.ResumeLayout(False)
        Me.grp_Suchbereich.PerformLayout()
        CType(Me.picture_LoadWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControl_Kunden.ResumeLayout(False)
        Me.tab_Suche.ResumeLayout(False)
        Me.tab_Statistik.ResumeLayout(False)
        Me.tab_Statistik.PerformLayout()
        CType(Me.line, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Einstellungen.ResumeLayout(False)
        Me.tab_Einstellungen.PerformLayout()
        CType(Me.grd_Statistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
 End Class
