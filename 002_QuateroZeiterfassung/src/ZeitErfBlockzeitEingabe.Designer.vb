Partial Class ZeitErfBlockzeitEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfBlockzeitEingabe))
        Me.GBZeitEingabe = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanButton2 = New Quatero.Controls.EvrovanButton()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.txtKSTBezeichnung = New System.Windows.Forms.TextBox()
        Me.txtLABezeichnung = New System.Windows.Forms.TextBox()
        Me.txtMKName = New System.Windows.Forms.TextBox()
        Me.cmbKST = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbLA = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.lblAusstattung = New Quatero.Controls.evrovanLabel()
        Me.lblKolonne = New Quatero.Controls.evrovanLabel()
        Me.cmbMitarbeiter = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbProj = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.txtTag = New Quatero.Controls.EvrovanTextBox()
        Me.lblTag = New Quatero.Controls.evrovanLabel()
        Me.cmbÜstKat = New Quatero.Controls.EvrovanComboBox()
        Me.ÜstKat = New Quatero.Controls.evrovanLabel()
        Me.btnNeuAnlegen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.txtDatumBis = New Quatero.Controls.ctlDatumEingabe()
        Me.txtDatumVon = New Quatero.Controls.ctlDatumEingabe()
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
        Me.txtPause = New Quatero.Controls.EvrovanTextBox()
        Me.txtBis = New Quatero.Controls.EvrovanTextBox()
        Me.txtVon = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.lblMitarbeiter = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.cmbAusloese = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.lblAusloese = New System.Windows.Forms.Label()
        Me.cmbKolonne = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.GBZeitEingabe.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBZeitEingabe
        '
        Me.GBZeitEingabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanButton2)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanButton1)
        Me.GBZeitEingabe.Controls.Add(Me.txtKSTBezeichnung)
        Me.GBZeitEingabe.Controls.Add(Me.txtLABezeichnung)
        Me.GBZeitEingabe.Controls.Add(Me.txtMKName)
        Me.GBZeitEingabe.Controls.Add(Me.cmbKST)
        Me.GBZeitEingabe.Controls.Add(Me.cmbLA)
        Me.GBZeitEingabe.Controls.Add(Me.lblAusstattung)
        Me.GBZeitEingabe.Controls.Add(Me.lblKolonne)
        Me.GBZeitEingabe.Controls.Add(Me.cmbMitarbeiter)
        Me.GBZeitEingabe.Controls.Add(Me.cmbProj)
        Me.GBZeitEingabe.Controls.Add(Me.txtTag)
        Me.GBZeitEingabe.Controls.Add(Me.lblTag)
        Me.GBZeitEingabe.Controls.Add(Me.cmbÜstKat)
        Me.GBZeitEingabe.Controls.Add(Me.ÜstKat)
        Me.GBZeitEingabe.Controls.Add(Me.btnNeuAnlegen)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel14)
        Me.GBZeitEingabe.Controls.Add(Me.txtDatumBis)
        Me.GBZeitEingabe.Controls.Add(Me.txtDatumVon)
        Me.GBZeitEingabe.Controls.Add(Me.cmdBuchen)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel13)
        Me.GBZeitEingabe.Controls.Add(Me.cmbTyp)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel12)
        Me.GBZeitEingabe.Controls.Add(Me.txtBemerkung)
        Me.GBZeitEingabe.Controls.Add(Me.txtMulti)
        Me.GBZeitEingabe.Controls.Add(Me.txtLohn)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel8)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel9)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel10)
        Me.GBZeitEingabe.Controls.Add(Me.lblLohnAusloese)
        Me.GBZeitEingabe.Controls.Add(Me.txtStunden)
        Me.GBZeitEingabe.Controls.Add(Me.txtPause)
        Me.GBZeitEingabe.Controls.Add(Me.txtBis)
        Me.GBZeitEingabe.Controls.Add(Me.txtVon)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel7)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel6)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel5)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel4)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel3)
        Me.GBZeitEingabe.Controls.Add(Me.lblMitarbeiter)
        Me.GBZeitEingabe.Controls.Add(Me.EvrovanLabel1)
        Me.GBZeitEingabe.Controls.Add(Me.cmbAusloese)
        Me.GBZeitEingabe.Controls.Add(Me.lblAusloese)
        Me.GBZeitEingabe.Controls.Add(Me.cmbKolonne)
        Me.GBZeitEingabe.Location = New System.Drawing.Point(12, 12)
        Me.GBZeitEingabe.Name = "GBZeitEingabe"
        Me.GBZeitEingabe.Size = New System.Drawing.Size(1043, 165)
        Me.GBZeitEingabe.EvrovanScalingEnabled = True
        Me.GBZeitEingabe.TabIndex = 0
        Me.GBZeitEingabe.TabStop = False
        Me.GBZeitEingabe.Text = "Blockzeit-Eingabe:"
        '
        'EvrovanButton2
        '
        Me.EvrovanButton2.Image = CType(resources.GetObject("EvrovanButton2.Image"), System.Drawing.Image)
        Me.EvrovanButton2.Location = New System.Drawing.Point(279, 96)
        Me.EvrovanButton2.Name = "EvrovanButton2"
        Me.EvrovanButton2.Size = New System.Drawing.Size(26, 22)
        Me.EvrovanButton2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.EvrovanButton2.EvrovanClickOnEnter = False
        Me.EvrovanButton2.EvrovanImageKey = "Kalender"
        Me.EvrovanButton2.TabIndex = 36
        Me.EvrovanButton2.TabStop = False
        Me.EvrovanButton2.UseVisualStyleBackColor = True
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Image = CType(resources.GetObject("EvrovanButton1.Image"), System.Drawing.Image)
        Me.EvrovanButton1.Location = New System.Drawing.Point(279, 70)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(26, 22)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = "Kalender"
        Me.EvrovanButton1.TabIndex = 34
        Me.EvrovanButton1.TabStop = False
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        '
        'txtKSTBezeichnung
        '
        Me.txtKSTBezeichnung.Location = New System.Drawing.Point(615, 73)
        Me.txtKSTBezeichnung.Name = "txtKSTBezeichnung"
        Me.txtKSTBezeichnung.ReadOnly = True
        Me.txtKSTBezeichnung.Size = New System.Drawing.Size(98, 20)
        Me.txtKSTBezeichnung.TabIndex = 35
        '
        'txtLABezeichnung
        '
        Me.txtLABezeichnung.Location = New System.Drawing.Point(616, 46)
        Me.txtLABezeichnung.Name = "txtLABezeichnung"
        Me.txtLABezeichnung.ReadOnly = True
        Me.txtLABezeichnung.Size = New System.Drawing.Size(97, 20)
        Me.txtLABezeichnung.TabIndex = 34
        '
        'txtMKName
        '
        Me.txtMKName.Location = New System.Drawing.Point(178, 47)
        Me.txtMKName.Name = "txtMKName"
        Me.txtMKName.ReadOnly = True
        Me.txtMKName.Size = New System.Drawing.Size(127, 20)
        Me.txtMKName.TabIndex = 33
        '
        'cmbKST
        '
        Me.cmbKST.DropDownHeight = 200
        Me.cmbKST.DropDownWidth = 242
        Me.cmbKST.FormattingEnabled = True
        Me.cmbKST.IntegralHeight = False
        Me.cmbKST.Location = New System.Drawing.Point(511, 73)
        Me.cmbKST.Name = "cmbKST"
        Me.cmbKST.Size = New System.Drawing.Size(98, 21)
        Me.cmbKST.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKST.EvrovanJITDataTable = Nothing
        Me.cmbKST.EvrovanJITOneClickClose = True
        Me.cmbKST.EvrovanJITSelectedText = ""
        Me.cmbKST.EvrovanJITSelectedValue = Nothing
        Me.cmbKST.TabIndex = 11
        '
        'cmbLA
        '
        Me.cmbLA.DropDownHeight = 200
        Me.cmbLA.DropDownWidth = 242
        Me.cmbLA.FormattingEnabled = True
        Me.cmbLA.IntegralHeight = False
        Me.cmbLA.Location = New System.Drawing.Point(512, 47)
        Me.cmbLA.Name = "cmbLA"
        Me.cmbLA.Size = New System.Drawing.Size(98, 21)
        Me.cmbLA.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbLA.EvrovanJITDataTable = Nothing
        Me.cmbLA.EvrovanJITOneClickClose = True
        Me.cmbLA.EvrovanJITSelectedText = ""
        Me.cmbLA.EvrovanJITSelectedValue = Nothing
        Me.cmbLA.TabIndex = 10
        '
        'lblAusstattung
        '
        Me.lblAusstattung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAusstattung.AutoSize = True
        Me.lblAusstattung.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblAusstattung.Location = New System.Drawing.Point(38, 146)
        Me.lblAusstattung.Name = "lblAusstattung"
        Me.lblAusstattung.Size = New System.Drawing.Size(0, 13)
        Me.lblAusstattung.EvrovanWährungAnzeigen = False
        Me.lblAusstattung.TabIndex = 30
        Me.lblAusstattung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKolonne
        '
        Me.lblKolonne.AutoSize = True
        Me.lblKolonne.Location = New System.Drawing.Point(51, 49)
        Me.lblKolonne.Name = "lblKolonne"
        Me.lblKolonne.Size = New System.Drawing.Size(46, 13)
        Me.lblKolonne.EvrovanWährungAnzeigen = False
        Me.lblKolonne.TabIndex = 27
        Me.lblKolonne.Text = "Kolonne"
        Me.lblKolonne.Visible = False
        '
        'cmbMitarbeiter
        '
        Me.cmbMitarbeiter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbMitarbeiter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMitarbeiter.DropDownHeight = 200
        Me.cmbMitarbeiter.DropDownWidth = 100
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
        Me.cmbProj.DropDownHeight = 200
        Me.cmbProj.DropDownWidth = 100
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
        'txtTag
        '
        Me.txtTag.Location = New System.Drawing.Point(792, 71)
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
        Me.txtTag.TabIndex = 15
        Me.txtTag.Visible = False
        '
        'lblTag
        '
        Me.lblTag.AutoSize = True
        Me.lblTag.Location = New System.Drawing.Point(760, 74)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(26, 13)
        Me.lblTag.EvrovanWährungAnzeigen = False
        Me.lblTag.TabIndex = 26
        Me.lblTag.Text = "Tag"
        Me.lblTag.Visible = False
        '
        'cmbÜstKat
        '
        Me.cmbÜstKat.FormattingEnabled = True
        Me.cmbÜstKat.ItemHeight = 13
        Me.cmbÜstKat.Items.AddRange(New Object() {"", "Ü1", "Ü2", "Ü3", "Ü4", "Ü5", "Ü6"})
        Me.cmbÜstKat.Location = New System.Drawing.Point(792, 71)
        Me.cmbÜstKat.Name = "cmbÜstKat"
        Me.cmbÜstKat.Size = New System.Drawing.Size(76, 21)
        Me.cmbÜstKat.TabIndex = 15
        '
        'ÜstKat
        '
        Me.ÜstKat.AutoSize = True
        Me.ÜstKat.Location = New System.Drawing.Point(747, 74)
        Me.ÜstKat.Name = "ÜstKat"
        Me.ÜstKat.Size = New System.Drawing.Size(39, 13)
        Me.ÜstKat.EvrovanWährungAnzeigen = False
        Me.ÜstKat.TabIndex = 25
        Me.ÜstKat.Text = "ÜstKat"
        '
        'btnNeuAnlegen
        '
        Me.btnNeuAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNeuAnlegen.Image = CType(resources.GetObject("btnNeuAnlegen.Image"), System.Drawing.Image)
        Me.btnNeuAnlegen.Location = New System.Drawing.Point(6, 136)
        Me.btnNeuAnlegen.Name = "btnNeuAnlegen"
        Me.btnNeuAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnNeuAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNeuAnlegen.EvrovanClickOnEnter = False
        Me.btnNeuAnlegen.EvrovanImageKey = "Plus"
        Me.btnNeuAnlegen.TabIndex = 0
        Me.btnNeuAnlegen.UseVisualStyleBackColor = True
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.AutoSize = True
        Me.EvrovanLabel14.Location = New System.Drawing.Point(36, 100)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(61, 13)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 17
        Me.EvrovanLabel14.Text = "Datum (Bis)"
        '
        'txtDatumBis
        '
        Me.txtDatumBis.Location = New System.Drawing.Point(103, 97)
        Me.txtDatumBis.Name = "txtDatumBis"
        Me.txtDatumBis.Size = New System.Drawing.Size(175, 20)
        Me.txtDatumBis.EvrovanDatumEingabe = True
        Me.txtDatumBis.EvrovanUhrzeitEingabe = False
        Me.txtDatumBis.TabIndex = 4
        Me.txtDatumBis.Tag = "DatumBisBlock"
        '
        'txtDatumVon
        '
        Me.txtDatumVon.Location = New System.Drawing.Point(103, 71)
        Me.txtDatumVon.Name = "txtDatumVon"
        Me.txtDatumVon.Size = New System.Drawing.Size(175, 20)
        Me.txtDatumVon.EvrovanDatumEingabe = True
        Me.txtDatumVon.EvrovanUhrzeitEingabe = False
        Me.txtDatumVon.TabIndex = 3
        Me.txtDatumVon.Tag = "DatumVonBlock"
        '
        'cmdBuchen
        '
        Me.cmdBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuchen.Location = New System.Drawing.Point(932, 127)
        Me.cmdBuchen.Name = "cmdBuchen"
        Me.cmdBuchen.Size = New System.Drawing.Size(105, 32)
        Me.cmdBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdBuchen.EvrovanClickOnEnter = False
        Me.cmdBuchen.EvrovanImageKey = Nothing
        Me.cmdBuchen.TabIndex = 16
        Me.cmdBuchen.Text = "B&uchen"
        Me.cmdBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBuchen.UseVisualStyleBackColor = True
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.AutoSize = True
        Me.EvrovanLabel13.Location = New System.Drawing.Point(761, 23)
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
        Me.cmbTyp.Location = New System.Drawing.Point(792, 20)
        Me.cmbTyp.Name = "cmbTyp"
        Me.cmbTyp.Size = New System.Drawing.Size(245, 21)
        Me.cmbTyp.TabIndex = 13
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.AutoSize = True
        Me.EvrovanLabel12.Location = New System.Drawing.Point(725, 50)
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
        Me.txtBemerkung.Location = New System.Drawing.Point(792, 46)
        Me.txtBemerkung.MaxLength = 300
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(245, 20)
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
        Me.txtBemerkung.TabIndex = 14
        '
        'txtMulti
        '
        Me.txtMulti.Location = New System.Drawing.Point(511, 99)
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
        Me.txtMulti.TabIndex = 12
        '
        'txtLohn
        '
        Me.txtLohn.Location = New System.Drawing.Point(511, 21)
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
        Me.txtLohn.TabIndex = 9
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(477, 102)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(29, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 0
        Me.EvrovanLabel8.Text = "Multi"
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.AutoSize = True
        Me.EvrovanLabel9.Location = New System.Drawing.Point(477, 76)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 0
        Me.EvrovanLabel9.Text = "KST"
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.AutoSize = True
        Me.EvrovanLabel10.Location = New System.Drawing.Point(463, 50)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(43, 13)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 0
        Me.EvrovanLabel10.Text = "Lohnart"
        '
        'lblLohnAusloese
        '
        Me.lblLohnAusloese.AutoSize = True
        Me.lblLohnAusloese.Location = New System.Drawing.Point(474, 24)
        Me.lblLohnAusloese.Name = "lblLohnAusloese"
        Me.lblLohnAusloese.Size = New System.Drawing.Size(31, 13)
        Me.lblLohnAusloese.EvrovanWährungAnzeigen = False
        Me.lblLohnAusloese.TabIndex = 0
        Me.lblLohnAusloese.Text = "Lohn"
        '
        'txtStunden
        '
        Me.txtStunden.Location = New System.Drawing.Point(381, 99)
        Me.txtStunden.Name = "txtStunden"
        Me.txtStunden.ReadOnly = True
        Me.txtStunden.Size = New System.Drawing.Size(76, 20)
        Me.txtStunden.EvrovanDataBoundProzentBox = False
        Me.txtStunden.EvrovanFormatEnabled = False
        Me.txtStunden.EvrovanFormatString = "#,##0.00"
        Me.txtStunden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStunden.EvrovanOnFocusTextSelected = False
        Me.txtStunden.EvrovanProzentAusgabeAktivieren = False
        Me.txtStunden.EvrovanProzentText = "0,00000"
        Me.txtStunden.EvrovanSetDefaultValue = True
        Me.txtStunden.EvrovanWinContextMenuEnabled = True
        Me.txtStunden.TabIndex = 8
        '
        'txtPause
        '
        Me.txtPause.Location = New System.Drawing.Point(381, 73)
        Me.txtPause.Name = "txtPause"
        Me.txtPause.Size = New System.Drawing.Size(76, 20)
        Me.txtPause.EvrovanDataBoundProzentBox = False
        Me.txtPause.EvrovanFormatEnabled = False
        Me.txtPause.EvrovanFormatString = "#,##0.00"
        Me.txtPause.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPause.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPause.EvrovanOnFocusTextSelected = False
        Me.txtPause.EvrovanProzentAusgabeAktivieren = False
        Me.txtPause.EvrovanProzentText = "0,00000"
        Me.txtPause.EvrovanSetDefaultValue = True
        Me.txtPause.EvrovanWinContextMenuEnabled = True
        Me.txtPause.TabIndex = 7
        '
        'txtBis
        '
        Me.txtBis.Location = New System.Drawing.Point(381, 47)
        Me.txtBis.Name = "txtBis"
        Me.txtBis.Size = New System.Drawing.Size(76, 20)
        Me.txtBis.EvrovanDataBoundProzentBox = False
        Me.txtBis.EvrovanFormatEnabled = True
        Me.txtBis.EvrovanFormatString = "HH:mm"
        Me.txtBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBis.EvrovanOnFocusTextSelected = False
        Me.txtBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtBis.EvrovanProzentText = "0,00000"
        Me.txtBis.EvrovanSetDefaultValue = False
        Me.txtBis.EvrovanWinContextMenuEnabled = True
        Me.txtBis.TabIndex = 6
        '
        'txtVon
        '
        Me.txtVon.Location = New System.Drawing.Point(381, 21)
        Me.txtVon.Name = "txtVon"
        Me.txtVon.Size = New System.Drawing.Size(76, 20)
        Me.txtVon.EvrovanDataBoundProzentBox = False
        Me.txtVon.EvrovanFormatEnabled = True
        Me.txtVon.EvrovanFormatString = "HH:MM"
        Me.txtVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVon.EvrovanOnFocusTextSelected = False
        Me.txtVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtVon.EvrovanProzentText = "0,00000"
        Me.txtVon.EvrovanSetDefaultValue = False
        Me.txtVon.EvrovanWinContextMenuEnabled = True
        Me.txtVon.TabIndex = 5
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(320, 102)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(55, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 0
        Me.EvrovanLabel7.Text = "Arbeitszeit"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(338, 76)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(37, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 0
        Me.EvrovanLabel6.Text = "Pause"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(354, 50)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(21, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 0
        Me.EvrovanLabel5.Text = "Bis"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(349, 24)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(26, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 0
        Me.EvrovanLabel4.Text = "Von"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(31, 75)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(66, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 0
        Me.EvrovanLabel3.Text = "Datum (Von)"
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
        'cmbAusloese
        '
        Me.cmbAusloese.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAusloese.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAusloese.DropDownHeight = 200
        Me.cmbAusloese.DropDownWidth = 141
        Me.cmbAusloese.FormattingEnabled = True
        Me.cmbAusloese.IntegralHeight = False
        Me.cmbAusloese.Location = New System.Drawing.Point(792, 71)
        Me.cmbAusloese.Name = "cmbAusloese"
        Me.cmbAusloese.Size = New System.Drawing.Size(96, 21)
        Me.cmbAusloese.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbAusloese.EvrovanJITDataTable = Nothing
        Me.cmbAusloese.EvrovanJITOneClickClose = True
        Me.cmbAusloese.EvrovanJITSelectedText = ""
        Me.cmbAusloese.EvrovanJITSelectedValue = Nothing
        Me.cmbAusloese.TabIndex = 15
        Me.cmbAusloese.Visible = False
        '
        'lblAusloese
        '
        Me.lblAusloese.AutoSize = True
        Me.lblAusloese.Location = New System.Drawing.Point(742, 74)
        Me.lblAusloese.Name = "lblAusloese"
        Me.lblAusloese.Size = New System.Drawing.Size(44, 13)
        Me.lblAusloese.TabIndex = 32
        Me.lblAusloese.Text = "Auslöse"
        Me.lblAusloese.Visible = False
        '
        'cmbKolonne
        '
        Me.cmbKolonne.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKolonne.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKolonne.DropDownHeight = 200
        Me.cmbKolonne.DropDownWidth = 100
        Me.cmbKolonne.FormattingEnabled = True
        Me.cmbKolonne.IntegralHeight = False
        Me.cmbKolonne.Location = New System.Drawing.Point(103, 46)
        Me.cmbKolonne.Name = "cmbKolonne"
        Me.cmbKolonne.Size = New System.Drawing.Size(202, 21)
        Me.cmbKolonne.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKolonne.EvrovanJITDataTable = Nothing
        Me.cmbKolonne.EvrovanJITOneClickClose = True
        Me.cmbKolonne.EvrovanJITSelectedText = ""
        Me.cmbKolonne.EvrovanJITSelectedValue = Nothing
        Me.cmbKolonne.TabIndex = 2
        Me.cmbKolonne.Visible = False
        '
        'ZeitErfBlockzeitEingabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1067, 184)
        Me.Controls.Add(Me.GBZeitEingabe)
        Me.Name = "ZeitErfBlockzeitEingabe"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GBZeitEingabe.ResumeLayout(False)
        Me.GBZeitEingabe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
