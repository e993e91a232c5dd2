Partial Class ZeitErfBuchungenEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfBuchungenEingabe))
        Me.grpBox = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.cdeDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtKSTBezeichnung = New System.Windows.Forms.TextBox()
        Me.txtLABezeichnung = New System.Windows.Forms.TextBox()
        Me.txtMKName = New System.Windows.Forms.TextBox()
        Me.lblAusstattung = New Quatero.Controls.evrovanLabel()
        Me.lblKolonne = New Quatero.Controls.evrovanLabel()
        Me.txtTag = New Quatero.Controls.EvrovanTextBox()
        Me.cmbKST = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbLA = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbMitarbeiter = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbProj = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.stbVon = New Quatero.Controls.EvrovanTextBox()
        Me.stbBis = New Quatero.Controls.EvrovanTextBox()
        Me.stbPause = New Quatero.Controls.EvrovanTextBox()
        Me.cmbÜstKat = New Quatero.Controls.EvrovanComboBox()
        Me.ÜstKat = New Quatero.Controls.evrovanLabel()
        Me.btnNeuAnlegen = New Quatero.Controls.EvrovanButton()
        Me.cmdBuchen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.cmbTyp = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.txtBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.txtMulti = New Quatero.Controls.EvrovanTextBox()
        Me.txtLohn = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.lblLohnAusloese = New Quatero.Controls.evrovanLabel()
        Me.txtStunden = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.lblMitarbeiter = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.lblTag = New Quatero.Controls.evrovanLabel()
        Me.cmbAusloese = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.lblAusloese = New System.Windows.Forms.Label()
        Me.cmbKolonnen = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.CBJITProj = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.grpBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBox
        '
        Me.grpBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpBox.Controls.Add(Me.EvrovanButton1)
        Me.grpBox.Controls.Add(Me.cdeDatum)
        Me.grpBox.Controls.Add(Me.txtKSTBezeichnung)
        Me.grpBox.Controls.Add(Me.txtLABezeichnung)
        Me.grpBox.Controls.Add(Me.txtMKName)
        Me.grpBox.Controls.Add(Me.lblAusstattung)
        Me.grpBox.Controls.Add(Me.lblKolonne)
        Me.grpBox.Controls.Add(Me.txtTag)
        Me.grpBox.Controls.Add(Me.cmbKST)
        Me.grpBox.Controls.Add(Me.cmbLA)
        Me.grpBox.Controls.Add(Me.cmbMitarbeiter)
        Me.grpBox.Controls.Add(Me.cmbProj)
        Me.grpBox.Controls.Add(Me.stbVon)
        Me.grpBox.Controls.Add(Me.stbBis)
        Me.grpBox.Controls.Add(Me.stbPause)
        Me.grpBox.Controls.Add(Me.cmbÜstKat)
        Me.grpBox.Controls.Add(Me.ÜstKat)
        Me.grpBox.Controls.Add(Me.btnNeuAnlegen)
        Me.grpBox.Controls.Add(Me.cmdBuchen)
        Me.grpBox.Controls.Add(Me.EvrovanLabel13)
        Me.grpBox.Controls.Add(Me.cmbTyp)
        Me.grpBox.Controls.Add(Me.EvrovanLabel12)
        Me.grpBox.Controls.Add(Me.txtBemerkung)
        Me.grpBox.Controls.Add(Me.txtMulti)
        Me.grpBox.Controls.Add(Me.txtLohn)
        Me.grpBox.Controls.Add(Me.EvrovanLabel8)
        Me.grpBox.Controls.Add(Me.EvrovanLabel9)
        Me.grpBox.Controls.Add(Me.EvrovanLabel10)
        Me.grpBox.Controls.Add(Me.lblLohnAusloese)
        Me.grpBox.Controls.Add(Me.txtStunden)
        Me.grpBox.Controls.Add(Me.EvrovanLabel7)
        Me.grpBox.Controls.Add(Me.EvrovanLabel6)
        Me.grpBox.Controls.Add(Me.EvrovanLabel5)
        Me.grpBox.Controls.Add(Me.EvrovanLabel4)
        Me.grpBox.Controls.Add(Me.EvrovanLabel3)
        Me.grpBox.Controls.Add(Me.lblMitarbeiter)
        Me.grpBox.Controls.Add(Me.EvrovanLabel1)
        Me.grpBox.Controls.Add(Me.lblTag)
        Me.grpBox.Controls.Add(Me.cmbAusloese)
        Me.grpBox.Controls.Add(Me.lblAusloese)
        Me.grpBox.Controls.Add(Me.cmbKolonnen)
        Me.grpBox.Location = New System.Drawing.Point(12, 12)
        Me.grpBox.Name = "grpBox"
        Me.grpBox.Size = New System.Drawing.Size(1042, 175)
        Me.grpBox.EvrovanScalingEnabled = True
        Me.grpBox.TabIndex = 0
        Me.grpBox.TabStop = False
        Me.grpBox.Text = "Zeit-Eingabe:"
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Image = CType(resources.GetObject("EvrovanButton1.Image"), System.Drawing.Image)
        Me.EvrovanButton1.Location = New System.Drawing.Point(279, 71)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(26, 22)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.[Standard]
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = "Kalender"
        Me.EvrovanButton1.TabIndex = 33
        Me.EvrovanButton1.TabStop = False
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        '
        'cdeDatum
        '
        Me.cdeDatum.Location = New System.Drawing.Point(103, 72)
        Me.cdeDatum.Name = "cdeDatum"
        Me.cdeDatum.Size = New System.Drawing.Size(175, 20)
        Me.cdeDatum.EvrovanDatumEingabe = True
        Me.cdeDatum.EvrovanLeerstringZulassen = True
        Me.cdeDatum.EvrovanUhrzeitEingabe = False
        Me.cdeDatum.TabIndex = 3
        Me.cdeDatum.Tag = "DatumEinzel"
        '
        'txtKSTBezeichnung
        '
        Me.txtKSTBezeichnung.Location = New System.Drawing.Point(610, 72)
        Me.txtKSTBezeichnung.Name = "txtKSTBezeichnung"
        Me.txtKSTBezeichnung.ReadOnly = True
        Me.txtKSTBezeichnung.Size = New System.Drawing.Size(98, 20)
        Me.txtKSTBezeichnung.TabIndex = 32
        Me.txtKSTBezeichnung.TabStop = False
        '
        'txtLABezeichnung
        '
        Me.txtLABezeichnung.Location = New System.Drawing.Point(610, 46)
        Me.txtLABezeichnung.Name = "txtLABezeichnung"
        Me.txtLABezeichnung.ReadOnly = True
        Me.txtLABezeichnung.Size = New System.Drawing.Size(98, 20)
        Me.txtLABezeichnung.TabIndex = 31
        Me.txtLABezeichnung.TabStop = False
        '
        'txtMKName
        '
        Me.txtMKName.Location = New System.Drawing.Point(178, 46)
        Me.txtMKName.Name = "txtMKName"
        Me.txtMKName.ReadOnly = True
        Me.txtMKName.Size = New System.Drawing.Size(127, 20)
        Me.txtMKName.TabIndex = 30
        Me.txtMKName.TabStop = False
        '
        'lblAusstattung
        '
        Me.lblAusstattung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAusstattung.AutoSize = True
        Me.lblAusstattung.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblAusstattung.Location = New System.Drawing.Point(38, 157)
        Me.lblAusstattung.Name = "lblAusstattung"
        Me.lblAusstattung.Size = New System.Drawing.Size(0, 13)
        Me.lblAusstattung.EvrovanWährungAnzeigen = False
        Me.lblAusstattung.TabIndex = 29
        Me.lblAusstattung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKolonne
        '
        Me.lblKolonne.AutoSize = True
        Me.lblKolonne.Location = New System.Drawing.Point(51, 49)
        Me.lblKolonne.Name = "lblKolonne"
        Me.lblKolonne.Size = New System.Drawing.Size(46, 13)
        Me.lblKolonne.EvrovanWährungAnzeigen = False
        Me.lblKolonne.TabIndex = 26
        Me.lblKolonne.Text = "Kolonne"
        Me.lblKolonne.Visible = False
        '
        'txtTag
        '
        Me.txtTag.Location = New System.Drawing.Point(790, 72)
        Me.txtTag.Name = "txtTag"
        Me.txtTag.ReadOnly = True
        Me.txtTag.Size = New System.Drawing.Size(48, 20)
        Me.txtTag.EvrovanDataBoundProzentBox = False
        Me.txtTag.EvrovanFormatEnabled = False
        Me.txtTag.EvrovanFormatString = "#,##0.00"
        Me.txtTag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTag.EvrovanOnFocusTextSelected = False
        Me.txtTag.EvrovanProzentAusgabeAktivieren = False
        Me.txtTag.EvrovanProzentText = "0,00000"
        Me.txtTag.EvrovanSetDefaultValue = True
        Me.txtTag.EvrovanWinContextMenuEnabled = True
        Me.txtTag.TabIndex = 14
        Me.txtTag.Visible = False
        '
        'cmbKST
        '
        Me.cmbKST.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKST.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKST.DropDownHeight = 200
        Me.cmbKST.DropDownWidth = 300
        Me.cmbKST.FormattingEnabled = True
        Me.cmbKST.IntegralHeight = False
        Me.cmbKST.Location = New System.Drawing.Point(506, 73)
        Me.cmbKST.Name = "cmbKST"
        Me.cmbKST.Size = New System.Drawing.Size(98, 21)
        Me.cmbKST.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKST.EvrovanJITDataTable = Nothing
        Me.cmbKST.EvrovanJITOneClickClose = True
        Me.cmbKST.EvrovanJITSelectedText = ""
        Me.cmbKST.EvrovanJITSelectedValue = Nothing
        Me.cmbKST.TabIndex = 10
        '
        'cmbLA
        '
        Me.cmbLA.DropDownHeight = 200
        Me.cmbLA.DropDownWidth = 300
        Me.cmbLA.IntegralHeight = False
        Me.cmbLA.Location = New System.Drawing.Point(506, 46)
        Me.cmbLA.Name = "cmbLA"
        Me.cmbLA.Size = New System.Drawing.Size(98, 21)
        Me.cmbLA.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbLA.EvrovanJITDataTable = Nothing
        Me.cmbLA.EvrovanJITOneClickClose = True
        Me.cmbLA.EvrovanJITSelectedText = ""
        Me.cmbLA.EvrovanJITSelectedValue = Nothing
        Me.cmbLA.TabIndex = 9
        '
        'cmbMitarbeiter
        '
        Me.cmbMitarbeiter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbMitarbeiter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMitarbeiter.DropDownHeight = 200
        Me.cmbMitarbeiter.DropDownWidth = 300
        Me.cmbMitarbeiter.FormattingEnabled = True
        Me.cmbMitarbeiter.IntegralHeight = False
        Me.cmbMitarbeiter.Location = New System.Drawing.Point(103, 46)
        Me.cmbMitarbeiter.Name = "cmbMitarbeiter"
        Me.cmbMitarbeiter.Size = New System.Drawing.Size(69, 21)
        Me.cmbMitarbeiter.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbMitarbeiter.EvrovanJITDataTable = Nothing
        Me.cmbMitarbeiter.EvrovanJITOneClickClose = True
        Me.cmbMitarbeiter.EvrovanJITSelectedText = ""
        Me.cmbMitarbeiter.EvrovanJITSelectedValue = Nothing
        Me.cmbMitarbeiter.TabIndex = 2
        '
        'cmbProj
        '
        Me.cmbProj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbProj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProj.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbProj.DropDownHeight = 200
        Me.cmbProj.DropDownWidth = 300
        Me.cmbProj.FormattingEnabled = True
        Me.cmbProj.IntegralHeight = False
        Me.cmbProj.Location = New System.Drawing.Point(103, 20)
        Me.cmbProj.Name = "cmbProj"
        Me.cmbProj.Size = New System.Drawing.Size(202, 21)
        Me.cmbProj.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbProj.EvrovanJITDataTable = Nothing
        Me.cmbProj.EvrovanJITOneClickClose = True
        Me.cmbProj.EvrovanJITSelectedText = ""
        Me.cmbProj.EvrovanJITSelectedValue = Nothing
        Me.cmbProj.TabIndex = 1
        '
        'stbVon
        '
        Me.stbVon.Location = New System.Drawing.Point(372, 20)
        Me.stbVon.Name = "stbVon"
        Me.stbVon.Size = New System.Drawing.Size(76, 20)
        Me.stbVon.EvrovanDataBoundProzentBox = False
        Me.stbVon.EvrovanFormatEnabled = True
        Me.stbVon.EvrovanFormatString = "HH:MM"
        Me.stbVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.stbVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.stbVon.EvrovanOnFocusTextSelected = False
        Me.stbVon.EvrovanProzentAusgabeAktivieren = False
        Me.stbVon.EvrovanProzentText = "0,00000"
        Me.stbVon.EvrovanSetDefaultValue = False
        Me.stbVon.EvrovanWinContextMenuEnabled = True
        Me.stbVon.TabIndex = 4
        '
        'stbBis
        '
        Me.stbBis.Location = New System.Drawing.Point(372, 46)
        Me.stbBis.Name = "stbBis"
        Me.stbBis.Size = New System.Drawing.Size(76, 20)
        Me.stbBis.EvrovanDataBoundProzentBox = False
        Me.stbBis.EvrovanFormatEnabled = True
        Me.stbBis.EvrovanFormatString = "HH:MM"
        Me.stbBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.stbBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.stbBis.EvrovanOnFocusTextSelected = False
        Me.stbBis.EvrovanProzentAusgabeAktivieren = False
        Me.stbBis.EvrovanProzentText = "0,00000"
        Me.stbBis.EvrovanSetDefaultValue = False
        Me.stbBis.EvrovanWinContextMenuEnabled = True
        Me.stbBis.TabIndex = 5
        '
        'stbPause
        '
        Me.stbPause.Location = New System.Drawing.Point(372, 72)
        Me.stbPause.Name = "stbPause"
        Me.stbPause.Size = New System.Drawing.Size(76, 20)
        Me.stbPause.EvrovanDataBoundProzentBox = False
        Me.stbPause.EvrovanFormatEnabled = True
        Me.stbPause.EvrovanFormatString = "#,##0.00"
        Me.stbPause.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.stbPause.EvrovanOnFocusCursorOnTextEnd = False
        Me.stbPause.EvrovanOnFocusTextSelected = False
        Me.stbPause.EvrovanProzentAusgabeAktivieren = False
        Me.stbPause.EvrovanProzentText = "0,00000"
        Me.stbPause.EvrovanSetDefaultValue = True
        Me.stbPause.EvrovanWinContextMenuEnabled = True
        Me.stbPause.TabIndex = 6
        '
        'cmbÜstKat
        '
        Me.cmbÜstKat.FormattingEnabled = True
        Me.cmbÜstKat.ItemHeight = 13
        Me.cmbÜstKat.Items.AddRange(New Object() {"", "Ü1", "Ü2", "Ü3", "Ü4", "Ü5", "Ü6"})
        Me.cmbÜstKat.Location = New System.Drawing.Point(790, 72)
        Me.cmbÜstKat.Name = "cmbÜstKat"
        Me.cmbÜstKat.Size = New System.Drawing.Size(76, 21)
        Me.cmbÜstKat.TabIndex = 14
        Me.cmbÜstKat.Visible = False
        '
        'ÜstKat
        '
        Me.ÜstKat.AutoSize = True
        Me.ÜstKat.Location = New System.Drawing.Point(745, 75)
        Me.ÜstKat.Name = "ÜstKat"
        Me.ÜstKat.Size = New System.Drawing.Size(39, 13)
        Me.ÜstKat.EvrovanWährungAnzeigen = False
        Me.ÜstKat.TabIndex = 23
        Me.ÜstKat.Text = "ÜstKat"
        Me.ÜstKat.Visible = False
        '
        'btnNeuAnlegen
        '
        Me.btnNeuAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNeuAnlegen.Image = CType(resources.GetObject("btnNeuAnlegen.Image"), System.Drawing.Image)
        Me.btnNeuAnlegen.Location = New System.Drawing.Point(6, 146)
        Me.btnNeuAnlegen.Name = "btnNeuAnlegen"
        Me.btnNeuAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnNeuAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNeuAnlegen.EvrovanClickOnEnter = False
        Me.btnNeuAnlegen.EvrovanImageKey = "Plus"
        Me.btnNeuAnlegen.TabIndex = 0
        Me.btnNeuAnlegen.UseVisualStyleBackColor = True
        '
        'cmdBuchen
        '
        Me.cmdBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuchen.Location = New System.Drawing.Point(931, 137)
        Me.cmdBuchen.Name = "cmdBuchen"
        Me.cmdBuchen.Size = New System.Drawing.Size(105, 32)
        Me.cmdBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdBuchen.EvrovanClickOnEnter = False
        Me.cmdBuchen.EvrovanImageKey = Nothing
        Me.cmdBuchen.TabIndex = 15
        Me.cmdBuchen.Text = "B&uchen"
        Me.cmdBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBuchen.UseVisualStyleBackColor = True
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.AutoSize = True
        Me.EvrovanLabel13.Location = New System.Drawing.Point(759, 23)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(25, 13)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 0
        Me.EvrovanLabel13.Text = "Typ"
        '
        'cmbTyp
        '
        Me.cmbTyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTyp.FormattingEnabled = True
        Me.cmbTyp.ItemHeight = 13
        Me.cmbTyp.Location = New System.Drawing.Point(790, 20)
        Me.cmbTyp.Name = "cmbTyp"
        Me.cmbTyp.Size = New System.Drawing.Size(246, 21)
        Me.cmbTyp.TabIndex = 12
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.AutoSize = True
        Me.EvrovanLabel12.Location = New System.Drawing.Point(723, 49)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(61, 13)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 0
        Me.EvrovanLabel12.Text = "Bemerkung"
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBemerkung.Location = New System.Drawing.Point(790, 46)
        Me.txtBemerkung.MaxLength = 300
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(246, 20)
        Me.txtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung.EvrovanFormatEnabled = False
        Me.txtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtBemerkung.EvrovanSetDefaultValue = True
        Me.txtBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung.TabIndex = 13
        '
        'txtMulti
        '
        Me.txtMulti.Location = New System.Drawing.Point(506, 100)
        Me.txtMulti.Name = "txtMulti"
        Me.txtMulti.Size = New System.Drawing.Size(202, 20)
        Me.txtMulti.EvrovanDataBoundProzentBox = False
        Me.txtMulti.EvrovanFormatEnabled = False
        Me.txtMulti.EvrovanFormatString = "#,##0.00"
        Me.txtMulti.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMulti.EvrovanOnFocusTextSelected = False
        Me.txtMulti.EvrovanProzentAusgabeAktivieren = False
        Me.txtMulti.EvrovanProzentText = "0,00000"
        Me.txtMulti.EvrovanSetDefaultValue = True
        Me.txtMulti.EvrovanWinContextMenuEnabled = True
        Me.txtMulti.TabIndex = 11
        '
        'txtLohn
        '
        Me.txtLohn.Location = New System.Drawing.Point(506, 20)
        Me.txtLohn.Name = "txtLohn"
        Me.txtLohn.Size = New System.Drawing.Size(202, 20)
        Me.txtLohn.EvrovanDataBoundProzentBox = False
        Me.txtLohn.EvrovanFormatEnabled = False
        Me.txtLohn.EvrovanFormatString = "#,##0.00"
        Me.txtLohn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLohn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLohn.EvrovanOnFocusTextSelected = False
        Me.txtLohn.EvrovanProzentAusgabeAktivieren = False
        Me.txtLohn.EvrovanProzentText = "0,00000"
        Me.txtLohn.EvrovanSetDefaultValue = True
        Me.txtLohn.EvrovanWinContextMenuEnabled = True
        Me.txtLohn.TabIndex = 8
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(472, 103)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(29, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 0
        Me.EvrovanLabel8.Text = "Multi"
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.AutoSize = True
        Me.EvrovanLabel9.Location = New System.Drawing.Point(473, 75)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 0
        Me.EvrovanLabel9.Text = "KST"
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.AutoSize = True
        Me.EvrovanLabel10.Location = New System.Drawing.Point(457, 49)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(43, 13)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 0
        Me.EvrovanLabel10.Text = "Lohnart"
        '
        'lblLohnAusloese
        '
        Me.lblLohnAusloese.AutoSize = True
        Me.lblLohnAusloese.Location = New System.Drawing.Point(469, 23)
        Me.lblLohnAusloese.Name = "lblLohnAusloese"
        Me.lblLohnAusloese.Size = New System.Drawing.Size(31, 13)
        Me.lblLohnAusloese.EvrovanWährungAnzeigen = False
        Me.lblLohnAusloese.TabIndex = 0
        Me.lblLohnAusloese.Text = "Lohn"
        '
        'txtStunden
        '
        Me.txtStunden.Location = New System.Drawing.Point(372, 97)
        Me.txtStunden.Name = "txtStunden"
        Me.txtStunden.Size = New System.Drawing.Size(76, 20)
        Me.txtStunden.EvrovanDataBoundProzentBox = False
        Me.txtStunden.EvrovanFormatEnabled = True
        Me.txtStunden.EvrovanFormatString = "#,##0.00"
        Me.txtStunden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStunden.EvrovanOnFocusTextSelected = False
        Me.txtStunden.EvrovanProzentAusgabeAktivieren = False
        Me.txtStunden.EvrovanProzentText = "0,00000"
        Me.txtStunden.EvrovanSetDefaultValue = True
        Me.txtStunden.EvrovanWinContextMenuEnabled = True
        Me.txtStunden.TabIndex = 7
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(311, 100)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(55, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 0
        Me.EvrovanLabel7.Text = "Arbeitszeit"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(329, 75)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(37, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 0
        Me.EvrovanLabel6.Text = "Pause"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(345, 49)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(21, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 0
        Me.EvrovanLabel5.Text = "Bis"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(340, 23)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(26, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 0
        Me.EvrovanLabel4.Text = "Von"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(59, 75)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 0
        Me.EvrovanLabel3.Text = "Datum"
        '
        'lblMitarbeiter
        '
        Me.lblMitarbeiter.AutoSize = True
        Me.lblMitarbeiter.Location = New System.Drawing.Point(41, 49)
        Me.lblMitarbeiter.Name = "lblMitarbeiter"
        Me.lblMitarbeiter.Size = New System.Drawing.Size(56, 13)
        Me.lblMitarbeiter.EvrovanWährungAnzeigen = False
        Me.lblMitarbeiter.TabIndex = 0
        Me.lblMitarbeiter.Text = "Mitarbeiter"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(39, 23)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(58, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Proj./Vorg."
        '
        'lblTag
        '
        Me.lblTag.AutoSize = True
        Me.lblTag.Location = New System.Drawing.Point(758, 75)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(26, 13)
        Me.lblTag.EvrovanWährungAnzeigen = False
        Me.lblTag.TabIndex = 24
        Me.lblTag.Text = "Tag"
        Me.lblTag.Visible = False
        '
        'cmbAusloese
        '
        Me.cmbAusloese.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAusloese.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAusloese.DropDownHeight = 200
        Me.cmbAusloese.DropDownWidth = 141
        Me.cmbAusloese.FormattingEnabled = True
        Me.cmbAusloese.IntegralHeight = False
        Me.cmbAusloese.Location = New System.Drawing.Point(790, 72)
        Me.cmbAusloese.Name = "cmbAusloese"
        Me.cmbAusloese.Size = New System.Drawing.Size(96, 21)
        Me.cmbAusloese.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbAusloese.EvrovanJITDataTable = Nothing
        Me.cmbAusloese.EvrovanJITOneClickClose = True
        Me.cmbAusloese.EvrovanJITSelectedText = ""
        Me.cmbAusloese.EvrovanJITSelectedValue = Nothing
        Me.cmbAusloese.TabIndex = 14
        Me.cmbAusloese.Visible = False
        '
        'lblAusloese
        '
        Me.lblAusloese.AutoSize = True
        Me.lblAusloese.Location = New System.Drawing.Point(740, 75)
        Me.lblAusloese.Name = "lblAusloese"
        Me.lblAusloese.Size = New System.Drawing.Size(44, 13)
        Me.lblAusloese.TabIndex = 27
        Me.lblAusloese.Text = "Auslöse"
        Me.lblAusloese.Visible = False
        '
        'cmbKolonnen
        '
        Me.cmbKolonnen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKolonnen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKolonnen.DropDownHeight = 200
        Me.cmbKolonnen.DropDownWidth = 100
        Me.cmbKolonnen.FormattingEnabled = True
        Me.cmbKolonnen.IntegralHeight = False
        Me.cmbKolonnen.Location = New System.Drawing.Point(103, 46)
        Me.cmbKolonnen.Name = "cmbKolonnen"
        Me.cmbKolonnen.Size = New System.Drawing.Size(202, 21)
        Me.cmbKolonnen.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKolonnen.EvrovanJITDataTable = Nothing
        Me.cmbKolonnen.EvrovanJITOneClickClose = True
        Me.cmbKolonnen.EvrovanJITSelectedText = ""
        Me.cmbKolonnen.EvrovanJITSelectedValue = Nothing
        Me.cmbKolonnen.TabIndex = 2
        Me.cmbKolonnen.Visible = False
        '
        'CBJITProj
        '
        Me.CBJITProj.DropDownHeight = 200
        Me.CBJITProj.DropDownWidth = 242
        Me.CBJITProj.IntegralHeight = False
        Me.CBJITProj.Location = New System.Drawing.Point(0, 0)
        Me.CBJITProj.Name = "CBJITProj"
        Me.CBJITProj.Size = New System.Drawing.Size(121, 21)
        Me.CBJITProj.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.CBJITProj.EvrovanJITDataTable = Nothing
        Me.CBJITProj.EvrovanJITOneClickClose = True
        Me.CBJITProj.EvrovanJITSelectedText = ""
        Me.CBJITProj.EvrovanJITSelectedValue = Nothing
        Me.CBJITProj.TabIndex = 0
        '
        'ZeitErfBuchungenEingabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1066, 193)
        Me.Controls.Add(Me.grpBox)
        Me.DoubleBuffered = True
        Me.Name = "ZeitErfBuchungenEingabe"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grpBox.ResumeLayout(False)
        Me.grpBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
