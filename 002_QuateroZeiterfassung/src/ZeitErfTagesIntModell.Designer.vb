Partial Class ZeitErfTagesIntModell
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Groupbox = New System.Windows.Forms.GroupBox()
        Me.cdeDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.stbPause = New Quatero.Controls.EvrovanTextBox()
        Me.txtEnde = New Quatero.Controls.EvrovanTextBox()
        Me.txtBeginn = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel38 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel37 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel36 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel35 = New Quatero.Controls.evrovanLabel()
        Me.mccbLohnartÜ4 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbLohnartÜ2 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbLohnartÜ3 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbLohnart = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbLohnartÜ1 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKstÜ4 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKstÜ2 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKstÜ3 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKst = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKstÜ1 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanLabel31 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel32 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel33 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel34 = New Quatero.Controls.evrovanLabel()
        Me.txtMultiÜ4 = New Quatero.Controls.EvrovanTextBox()
        Me.txtMultiÜ3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtMultiÜ2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtMultiÜ1 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel30 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel29 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel28 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel27 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel25 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel26 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel23 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel24 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel21 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel22 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel19 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel20 = New Quatero.Controls.evrovanLabel()
        Me.txtÜ4E = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ4B = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ3E = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ3B = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ2E = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ2B = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ1E = New Quatero.Controls.EvrovanTextBox()
        Me.lblDatum = New Quatero.Controls.evrovanLabel()
        Me.txtÜ1B = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.lbZeitWerte = New System.Windows.Forms.Label()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.txtTypTI = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel()
        Me.txtMaIdTI = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtÜ5E = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ5B = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.txtÜ6E = New Quatero.Controls.EvrovanTextBox()
        Me.txtÜ6B = New Quatero.Controls.EvrovanTextBox()
        Me.mccbLohnartÜ5 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKstÜ5 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.txtMultiÜ5 = New Quatero.Controls.EvrovanTextBox()
        Me.mccbLohnartÜ6 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.mccbKstÜ6 = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.txtMultiÜ6 = New Quatero.Controls.EvrovanTextBox()
        Me.Groupbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Groupbox
        '
        Me.Groupbox.Controls.Add(Me.mccbLohnartÜ6)
        Me.Groupbox.Controls.Add(Me.mccbKstÜ6)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel14)
        Me.Groupbox.Controls.Add(Me.txtMultiÜ6)
        Me.Groupbox.Controls.Add(Me.mccbLohnartÜ5)
        Me.Groupbox.Controls.Add(Me.mccbKstÜ5)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel13)
        Me.Groupbox.Controls.Add(Me.txtMultiÜ5)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel4)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel5)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel6)
        Me.Groupbox.Controls.Add(Me.txtÜ6E)
        Me.Groupbox.Controls.Add(Me.txtÜ6B)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel1)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel2)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel3)
        Me.Groupbox.Controls.Add(Me.txtÜ5E)
        Me.Groupbox.Controls.Add(Me.txtÜ5B)
        Me.Groupbox.Controls.Add(Me.cdeDatum)
        Me.Groupbox.Controls.Add(Me.stbPause)
        Me.Groupbox.Controls.Add(Me.txtEnde)
        Me.Groupbox.Controls.Add(Me.txtBeginn)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel38)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel37)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel36)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel35)
        Me.Groupbox.Controls.Add(Me.mccbLohnartÜ4)
        Me.Groupbox.Controls.Add(Me.mccbLohnartÜ2)
        Me.Groupbox.Controls.Add(Me.mccbLohnartÜ3)
        Me.Groupbox.Controls.Add(Me.mccbLohnart)
        Me.Groupbox.Controls.Add(Me.mccbLohnartÜ1)
        Me.Groupbox.Controls.Add(Me.mccbKstÜ4)
        Me.Groupbox.Controls.Add(Me.mccbKstÜ2)
        Me.Groupbox.Controls.Add(Me.mccbKstÜ3)
        Me.Groupbox.Controls.Add(Me.mccbKst)
        Me.Groupbox.Controls.Add(Me.mccbKstÜ1)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel31)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel32)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel33)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel34)
        Me.Groupbox.Controls.Add(Me.txtMultiÜ4)
        Me.Groupbox.Controls.Add(Me.txtMultiÜ3)
        Me.Groupbox.Controls.Add(Me.txtMultiÜ2)
        Me.Groupbox.Controls.Add(Me.txtMultiÜ1)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel30)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel29)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel28)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel27)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel25)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel26)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel23)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel24)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel21)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel22)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel19)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel20)
        Me.Groupbox.Controls.Add(Me.txtÜ4E)
        Me.Groupbox.Controls.Add(Me.txtÜ4B)
        Me.Groupbox.Controls.Add(Me.txtÜ3E)
        Me.Groupbox.Controls.Add(Me.txtÜ3B)
        Me.Groupbox.Controls.Add(Me.txtÜ2E)
        Me.Groupbox.Controls.Add(Me.txtÜ2B)
        Me.Groupbox.Controls.Add(Me.txtÜ1E)
        Me.Groupbox.Controls.Add(Me.lblDatum)
        Me.Groupbox.Controls.Add(Me.txtÜ1B)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel12)
        Me.Groupbox.Controls.Add(Me.lbZeitWerte)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel10)
        Me.Groupbox.Controls.Add(Me.txtTypTI)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel11)
        Me.Groupbox.Controls.Add(Me.txtMaIdTI)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel9)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel8)
        Me.Groupbox.Controls.Add(Me.EvrovanLabel7)
        Me.Groupbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Groupbox.Location = New System.Drawing.Point(0, 0)
        Me.Groupbox.Name = "Groupbox"
        Me.Groupbox.Size = New System.Drawing.Size(828, 521)
        Me.Groupbox.TabIndex = 0
        Me.Groupbox.TabStop = False
        Me.Groupbox.Text = "Tagesintervalle"
        '
        'cdeDatum
        '
        Me.cdeDatum.Location = New System.Drawing.Point(177, 39)
        Me.cdeDatum.Name = "cdeDatum"
        Me.cdeDatum.Size = New System.Drawing.Size(200, 20)
        Me.cdeDatum.EvrovanDatumEingabe = True
        Me.cdeDatum.EvrovanUhrzeitEingabe = False
        Me.cdeDatum.TabIndex = 0
        Me.cdeDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stbPause
        '
        Me.stbPause.Location = New System.Drawing.Point(177, 117)
        Me.stbPause.Name = "stbPause"
        Me.stbPause.Size = New System.Drawing.Size(200, 20)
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
        Me.stbPause.TabIndex = 3
        Me.stbPause.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEnde
        '
        Me.txtEnde.Location = New System.Drawing.Point(177, 91)
        Me.txtEnde.Name = "txtEnde"
        Me.txtEnde.Size = New System.Drawing.Size(200, 20)
        Me.txtEnde.EvrovanDataBoundProzentBox = False
        Me.txtEnde.EvrovanFormatEnabled = True
        Me.txtEnde.EvrovanFormatString = "##:##00.00"
        Me.txtEnde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtEnde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEnde.EvrovanOnFocusTextSelected = False
        Me.txtEnde.EvrovanProzentAusgabeAktivieren = False
        Me.txtEnde.EvrovanProzentText = "0,00000"
        Me.txtEnde.EvrovanSetDefaultValue = True
        Me.txtEnde.EvrovanWinContextMenuEnabled = True
        Me.txtEnde.TabIndex = 2
        Me.txtEnde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBeginn
        '
        Me.txtBeginn.Location = New System.Drawing.Point(177, 65)
        Me.txtBeginn.Name = "txtBeginn"
        Me.txtBeginn.Size = New System.Drawing.Size(200, 20)
        Me.txtBeginn.EvrovanDataBoundProzentBox = False
        Me.txtBeginn.EvrovanFormatEnabled = True
        Me.txtBeginn.EvrovanFormatString = "##:##00.00"
        Me.txtBeginn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtBeginn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeginn.EvrovanOnFocusTextSelected = False
        Me.txtBeginn.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeginn.EvrovanProzentText = "0,00000"
        Me.txtBeginn.EvrovanSetDefaultValue = True
        Me.txtBeginn.EvrovanWinContextMenuEnabled = True
        Me.txtBeginn.TabIndex = 1
        Me.txtBeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EvrovanLabel38
        '
        Me.EvrovanLabel38.AutoSize = True
        Me.EvrovanLabel38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel38.Location = New System.Drawing.Point(215, 247)
        Me.EvrovanLabel38.Name = "EvrovanLabel38"
        Me.EvrovanLabel38.Size = New System.Drawing.Size(50, 13)
        Me.EvrovanLabel38.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel38.TabIndex = 338
        Me.EvrovanLabel38.Text = "Lohnart"
        '
        'EvrovanLabel37
        '
        Me.EvrovanLabel37.AutoSize = True
        Me.EvrovanLabel37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel37.Location = New System.Drawing.Point(159, 248)
        Me.EvrovanLabel37.Name = "EvrovanLabel37"
        Me.EvrovanLabel37.Size = New System.Drawing.Size(31, 13)
        Me.EvrovanLabel37.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel37.TabIndex = 337
        Me.EvrovanLabel37.Text = "KST"
        '
        'EvrovanLabel36
        '
        Me.EvrovanLabel36.AutoSize = True
        Me.EvrovanLabel36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel36.Location = New System.Drawing.Point(99, 248)
        Me.EvrovanLabel36.Name = "EvrovanLabel36"
        Me.EvrovanLabel36.Size = New System.Drawing.Size(34, 13)
        Me.EvrovanLabel36.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel36.TabIndex = 336
        Me.EvrovanLabel36.Text = "Multi"
        '
        'EvrovanLabel35
        '
        Me.EvrovanLabel35.AutoSize = True
        Me.EvrovanLabel35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel35.Location = New System.Drawing.Point(56, 268)
        Me.EvrovanLabel35.Name = "EvrovanLabel35"
        Me.EvrovanLabel35.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel35.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel35.TabIndex = 335
        Me.EvrovanLabel35.Text = "Soll"
        '
        'mccbLohnartÜ4
        '
        Me.mccbLohnartÜ4.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ4.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ4.BindedControl = Nothing
        Me.mccbLohnartÜ4.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnartÜ4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnartÜ4.ColumnNum = 1
        Me.mccbLohnartÜ4.ColumnWidth = "121"
        Me.mccbLohnartÜ4.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ4.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ4.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ4.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnartÜ4.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnartÜ4.DisplayMember = "Text"
        Me.mccbLohnartÜ4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnartÜ4.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnartÜ4.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ4.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnartÜ4.DropDownWidth = 141
        Me.mccbLohnartÜ4.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ4.GridLineHorizontal = False
        Me.mccbLohnartÜ4.GridLineVertical = False
        Me.mccbLohnartÜ4.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnartÜ4.Location = New System.Drawing.Point(209, 369)
        Me.mccbLohnartÜ4.ManagingFastMouseMoving = True
        Me.mccbLohnartÜ4.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnartÜ4.Name = "mccbLohnartÜ4"
        Me.mccbLohnartÜ4.SelectedItem = Nothing
        Me.mccbLohnartÜ4.SelectedValue = Nothing
        Me.mccbLohnartÜ4.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnartÜ4.TabIndex = 25
        Me.mccbLohnartÜ4.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnartÜ4.VorgabeDefaultValue = Nothing
        Me.mccbLohnartÜ4.VorgabeInfoText = Nothing
        Me.mccbLohnartÜ4.VorgabeKey = Nothing
        Me.mccbLohnartÜ4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnartÜ4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbLohnartÜ2
        '
        Me.mccbLohnartÜ2.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ2.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ2.BindedControl = Nothing
        Me.mccbLohnartÜ2.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnartÜ2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnartÜ2.ColumnNum = 1
        Me.mccbLohnartÜ2.ColumnWidth = "121"
        Me.mccbLohnartÜ2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ2.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnartÜ2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnartÜ2.DisplayMember = "Text"
        Me.mccbLohnartÜ2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnartÜ2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnartÜ2.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ2.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnartÜ2.DropDownWidth = 141
        Me.mccbLohnartÜ2.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ2.GridLineHorizontal = False
        Me.mccbLohnartÜ2.GridLineVertical = False
        Me.mccbLohnartÜ2.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnartÜ2.Location = New System.Drawing.Point(209, 317)
        Me.mccbLohnartÜ2.ManagingFastMouseMoving = True
        Me.mccbLohnartÜ2.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnartÜ2.Name = "mccbLohnartÜ2"
        Me.mccbLohnartÜ2.SelectedItem = Nothing
        Me.mccbLohnartÜ2.SelectedValue = Nothing
        Me.mccbLohnartÜ2.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnartÜ2.TabIndex = 19
        Me.mccbLohnartÜ2.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnartÜ2.VorgabeDefaultValue = Nothing
        Me.mccbLohnartÜ2.VorgabeInfoText = Nothing
        Me.mccbLohnartÜ2.VorgabeKey = Nothing
        Me.mccbLohnartÜ2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnartÜ2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbLohnartÜ3
        '
        Me.mccbLohnartÜ3.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ3.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ3.BindedControl = Nothing
        Me.mccbLohnartÜ3.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnartÜ3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnartÜ3.ColumnNum = 1
        Me.mccbLohnartÜ3.ColumnWidth = "121"
        Me.mccbLohnartÜ3.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ3.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ3.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnartÜ3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnartÜ3.DisplayMember = "Text"
        Me.mccbLohnartÜ3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnartÜ3.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnartÜ3.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ3.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnartÜ3.DropDownWidth = 141
        Me.mccbLohnartÜ3.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ3.GridLineHorizontal = False
        Me.mccbLohnartÜ3.GridLineVertical = False
        Me.mccbLohnartÜ3.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnartÜ3.Location = New System.Drawing.Point(209, 343)
        Me.mccbLohnartÜ3.ManagingFastMouseMoving = True
        Me.mccbLohnartÜ3.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnartÜ3.Name = "mccbLohnartÜ3"
        Me.mccbLohnartÜ3.SelectedItem = Nothing
        Me.mccbLohnartÜ3.SelectedValue = Nothing
        Me.mccbLohnartÜ3.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnartÜ3.TabIndex = 22
        Me.mccbLohnartÜ3.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnartÜ3.VorgabeDefaultValue = Nothing
        Me.mccbLohnartÜ3.VorgabeInfoText = Nothing
        Me.mccbLohnartÜ3.VorgabeKey = Nothing
        Me.mccbLohnartÜ3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnartÜ3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbLohnart
        '
        Me.mccbLohnart.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnart.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnart.BindedControl = Nothing
        Me.mccbLohnart.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnart.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnart.ColumnNum = 1
        Me.mccbLohnart.ColumnWidth = "121"
        Me.mccbLohnart.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnart.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnart.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnart.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnart.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnart.DisplayMember = "Text"
        Me.mccbLohnart.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnart.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnart.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnart.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnart.DropDownWidth = 141
        Me.mccbLohnart.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnart.GridLineHorizontal = False
        Me.mccbLohnart.GridLineVertical = False
        Me.mccbLohnart.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnart.Location = New System.Drawing.Point(209, 265)
        Me.mccbLohnart.ManagingFastMouseMoving = True
        Me.mccbLohnart.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnart.Name = "mccbLohnart"
        Me.mccbLohnart.SelectedItem = Nothing
        Me.mccbLohnart.SelectedValue = Nothing
        Me.mccbLohnart.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnart.TabIndex = 13
        Me.mccbLohnart.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnart.VorgabeDefaultValue = Nothing
        Me.mccbLohnart.VorgabeInfoText = Nothing
        Me.mccbLohnart.VorgabeKey = Nothing
        Me.mccbLohnart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbLohnartÜ1
        '
        Me.mccbLohnartÜ1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ1.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ1.BindedControl = Nothing
        Me.mccbLohnartÜ1.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnartÜ1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnartÜ1.ColumnNum = 1
        Me.mccbLohnartÜ1.ColumnWidth = "121"
        Me.mccbLohnartÜ1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnartÜ1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnartÜ1.DisplayMember = "Text"
        Me.mccbLohnartÜ1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnartÜ1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnartÜ1.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ1.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnartÜ1.DropDownWidth = 141
        Me.mccbLohnartÜ1.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ1.GridLineHorizontal = False
        Me.mccbLohnartÜ1.GridLineVertical = False
        Me.mccbLohnartÜ1.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnartÜ1.Location = New System.Drawing.Point(209, 291)
        Me.mccbLohnartÜ1.ManagingFastMouseMoving = True
        Me.mccbLohnartÜ1.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnartÜ1.Name = "mccbLohnartÜ1"
        Me.mccbLohnartÜ1.SelectedItem = Nothing
        Me.mccbLohnartÜ1.SelectedValue = Nothing
        Me.mccbLohnartÜ1.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnartÜ1.TabIndex = 16
        Me.mccbLohnartÜ1.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnartÜ1.VorgabeDefaultValue = Nothing
        Me.mccbLohnartÜ1.VorgabeInfoText = Nothing
        Me.mccbLohnartÜ1.VorgabeKey = Nothing
        Me.mccbLohnartÜ1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnartÜ1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKstÜ4
        '
        Me.mccbKstÜ4.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ4.ArrowColor = System.Drawing.Color.Black
        Me.mccbKstÜ4.BindedControl = Nothing
        Me.mccbKstÜ4.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKstÜ4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKstÜ4.ColumnNum = 1
        Me.mccbKstÜ4.ColumnWidth = "121"
        Me.mccbKstÜ4.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ4.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ4.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ4.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKstÜ4.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKstÜ4.DisplayMember = "Text"
        Me.mccbKstÜ4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKstÜ4.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKstÜ4.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKstÜ4.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKstÜ4.DropDownWidth = 141
        Me.mccbKstÜ4.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ4.GridLineHorizontal = False
        Me.mccbKstÜ4.GridLineVertical = False
        Me.mccbKstÜ4.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKstÜ4.Location = New System.Drawing.Point(144, 369)
        Me.mccbKstÜ4.ManagingFastMouseMoving = True
        Me.mccbKstÜ4.ManagingFastMouseMovingInterval = 30
        Me.mccbKstÜ4.Name = "mccbKstÜ4"
        Me.mccbKstÜ4.SelectedItem = Nothing
        Me.mccbKstÜ4.SelectedValue = Nothing
        Me.mccbKstÜ4.Size = New System.Drawing.Size(59, 21)
        Me.mccbKstÜ4.TabIndex = 24
        Me.mccbKstÜ4.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKstÜ4.VorgabeDefaultValue = Nothing
        Me.mccbKstÜ4.VorgabeInfoText = Nothing
        Me.mccbKstÜ4.VorgabeKey = Nothing
        Me.mccbKstÜ4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKstÜ4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKstÜ2
        '
        Me.mccbKstÜ2.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ2.ArrowColor = System.Drawing.Color.Black
        Me.mccbKstÜ2.BindedControl = Nothing
        Me.mccbKstÜ2.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKstÜ2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKstÜ2.ColumnNum = 1
        Me.mccbKstÜ2.ColumnWidth = "121"
        Me.mccbKstÜ2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ2.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKstÜ2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKstÜ2.DisplayMember = "Text"
        Me.mccbKstÜ2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKstÜ2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKstÜ2.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKstÜ2.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKstÜ2.DropDownWidth = 141
        Me.mccbKstÜ2.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ2.GridLineHorizontal = False
        Me.mccbKstÜ2.GridLineVertical = False
        Me.mccbKstÜ2.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKstÜ2.Location = New System.Drawing.Point(144, 317)
        Me.mccbKstÜ2.ManagingFastMouseMoving = True
        Me.mccbKstÜ2.ManagingFastMouseMovingInterval = 30
        Me.mccbKstÜ2.Name = "mccbKstÜ2"
        Me.mccbKstÜ2.SelectedItem = Nothing
        Me.mccbKstÜ2.SelectedValue = Nothing
        Me.mccbKstÜ2.Size = New System.Drawing.Size(59, 21)
        Me.mccbKstÜ2.TabIndex = 18
        Me.mccbKstÜ2.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKstÜ2.VorgabeDefaultValue = Nothing
        Me.mccbKstÜ2.VorgabeInfoText = Nothing
        Me.mccbKstÜ2.VorgabeKey = Nothing
        Me.mccbKstÜ2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKstÜ2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKstÜ3
        '
        Me.mccbKstÜ3.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ3.ArrowColor = System.Drawing.Color.Black
        Me.mccbKstÜ3.BindedControl = Nothing
        Me.mccbKstÜ3.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKstÜ3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKstÜ3.ColumnNum = 1
        Me.mccbKstÜ3.ColumnWidth = "121"
        Me.mccbKstÜ3.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ3.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ3.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKstÜ3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKstÜ3.DisplayMember = "Text"
        Me.mccbKstÜ3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKstÜ3.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKstÜ3.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKstÜ3.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKstÜ3.DropDownWidth = 141
        Me.mccbKstÜ3.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ3.GridLineHorizontal = False
        Me.mccbKstÜ3.GridLineVertical = False
        Me.mccbKstÜ3.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKstÜ3.Location = New System.Drawing.Point(144, 343)
        Me.mccbKstÜ3.ManagingFastMouseMoving = True
        Me.mccbKstÜ3.ManagingFastMouseMovingInterval = 30
        Me.mccbKstÜ3.Name = "mccbKstÜ3"
        Me.mccbKstÜ3.SelectedItem = Nothing
        Me.mccbKstÜ3.SelectedValue = Nothing
        Me.mccbKstÜ3.Size = New System.Drawing.Size(59, 21)
        Me.mccbKstÜ3.TabIndex = 21
        Me.mccbKstÜ3.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKstÜ3.VorgabeDefaultValue = Nothing
        Me.mccbKstÜ3.VorgabeInfoText = Nothing
        Me.mccbKstÜ3.VorgabeKey = Nothing
        Me.mccbKstÜ3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKstÜ3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKst
        '
        Me.mccbKst.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKst.ArrowColor = System.Drawing.Color.Black
        Me.mccbKst.BindedControl = Nothing
        Me.mccbKst.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKst.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKst.ColumnNum = 1
        Me.mccbKst.ColumnWidth = "121"
        Me.mccbKst.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKst.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKst.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKst.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKst.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKst.DisplayMember = "Text"
        Me.mccbKst.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKst.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKst.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKst.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKst.DropDownWidth = 141
        Me.mccbKst.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKst.GridLineHorizontal = False
        Me.mccbKst.GridLineVertical = False
        Me.mccbKst.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKst.Location = New System.Drawing.Point(144, 265)
        Me.mccbKst.ManagingFastMouseMoving = True
        Me.mccbKst.ManagingFastMouseMovingInterval = 30
        Me.mccbKst.Name = "mccbKst"
        Me.mccbKst.SelectedItem = Nothing
        Me.mccbKst.SelectedValue = Nothing
        Me.mccbKst.Size = New System.Drawing.Size(59, 21)
        Me.mccbKst.TabIndex = 12
        Me.mccbKst.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKst.VorgabeDefaultValue = Nothing
        Me.mccbKst.VorgabeInfoText = Nothing
        Me.mccbKst.VorgabeKey = Nothing
        Me.mccbKst.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKst.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKstÜ1
        '
        Me.mccbKstÜ1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ1.ArrowColor = System.Drawing.Color.Black
        Me.mccbKstÜ1.BindedControl = Nothing
        Me.mccbKstÜ1.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKstÜ1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKstÜ1.ColumnNum = 1
        Me.mccbKstÜ1.ColumnWidth = "121"
        Me.mccbKstÜ1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKstÜ1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKstÜ1.DisplayMember = "Text"
        Me.mccbKstÜ1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKstÜ1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKstÜ1.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKstÜ1.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKstÜ1.DropDownWidth = 141
        Me.mccbKstÜ1.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ1.GridLineHorizontal = False
        Me.mccbKstÜ1.GridLineVertical = False
        Me.mccbKstÜ1.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKstÜ1.Location = New System.Drawing.Point(144, 291)
        Me.mccbKstÜ1.ManagingFastMouseMoving = True
        Me.mccbKstÜ1.ManagingFastMouseMovingInterval = 30
        Me.mccbKstÜ1.Name = "mccbKstÜ1"
        Me.mccbKstÜ1.SelectedItem = Nothing
        Me.mccbKstÜ1.SelectedValue = Nothing
        Me.mccbKstÜ1.Size = New System.Drawing.Size(59, 21)
        Me.mccbKstÜ1.TabIndex = 15
        Me.mccbKstÜ1.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKstÜ1.VorgabeDefaultValue = Nothing
        Me.mccbKstÜ1.VorgabeInfoText = Nothing
        Me.mccbKstÜ1.VorgabeKey = Nothing
        Me.mccbKstÜ1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKstÜ1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel31
        '
        Me.EvrovanLabel31.AutoSize = True
        Me.EvrovanLabel31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel31.Location = New System.Drawing.Point(63, 346)
        Me.EvrovanLabel31.Name = "EvrovanLabel31"
        Me.EvrovanLabel31.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel31.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel31.TabIndex = 334
        Me.EvrovanLabel31.Text = "Ü3"
        '
        'EvrovanLabel32
        '
        Me.EvrovanLabel32.AutoSize = True
        Me.EvrovanLabel32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel32.Location = New System.Drawing.Point(63, 372)
        Me.EvrovanLabel32.Name = "EvrovanLabel32"
        Me.EvrovanLabel32.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel32.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel32.TabIndex = 333
        Me.EvrovanLabel32.Text = "Ü4"
        '
        'EvrovanLabel33
        '
        Me.EvrovanLabel33.AutoSize = True
        Me.EvrovanLabel33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel33.Location = New System.Drawing.Point(63, 320)
        Me.EvrovanLabel33.Name = "EvrovanLabel33"
        Me.EvrovanLabel33.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel33.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel33.TabIndex = 332
        Me.EvrovanLabel33.Text = "Ü2"
        '
        'EvrovanLabel34
        '
        Me.EvrovanLabel34.AutoSize = True
        Me.EvrovanLabel34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel34.Location = New System.Drawing.Point(63, 294)
        Me.EvrovanLabel34.Name = "EvrovanLabel34"
        Me.EvrovanLabel34.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel34.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel34.TabIndex = 331
        Me.EvrovanLabel34.Text = "Ü1"
        '
        'txtMultiÜ4
        '
        Me.txtMultiÜ4.Location = New System.Drawing.Point(90, 369)
        Me.txtMultiÜ4.Name = "txtMultiÜ4"
        Me.txtMultiÜ4.Size = New System.Drawing.Size(48, 20)
        Me.txtMultiÜ4.EvrovanDataBoundProzentBox = False
        Me.txtMultiÜ4.EvrovanFormatEnabled = True
        Me.txtMultiÜ4.EvrovanFormatString = "#,##0.00"
        Me.txtMultiÜ4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMultiÜ4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMultiÜ4.EvrovanOnFocusTextSelected = False
        Me.txtMultiÜ4.EvrovanProzentAusgabeAktivieren = False
        Me.txtMultiÜ4.EvrovanProzentText = "0,00000"
        Me.txtMultiÜ4.EvrovanSetDefaultValue = True
        Me.txtMultiÜ4.EvrovanWinContextMenuEnabled = True
        Me.txtMultiÜ4.TabIndex = 23
        Me.txtMultiÜ4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMultiÜ3
        '
        Me.txtMultiÜ3.Location = New System.Drawing.Point(90, 343)
        Me.txtMultiÜ3.Name = "txtMultiÜ3"
        Me.txtMultiÜ3.Size = New System.Drawing.Size(48, 20)
        Me.txtMultiÜ3.EvrovanDataBoundProzentBox = False
        Me.txtMultiÜ3.EvrovanFormatEnabled = True
        Me.txtMultiÜ3.EvrovanFormatString = "#,##0.00"
        Me.txtMultiÜ3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMultiÜ3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMultiÜ3.EvrovanOnFocusTextSelected = False
        Me.txtMultiÜ3.EvrovanProzentAusgabeAktivieren = False
        Me.txtMultiÜ3.EvrovanProzentText = "0,00000"
        Me.txtMultiÜ3.EvrovanSetDefaultValue = True
        Me.txtMultiÜ3.EvrovanWinContextMenuEnabled = True
        Me.txtMultiÜ3.TabIndex = 20
        Me.txtMultiÜ3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMultiÜ2
        '
        Me.txtMultiÜ2.Location = New System.Drawing.Point(90, 317)
        Me.txtMultiÜ2.Name = "txtMultiÜ2"
        Me.txtMultiÜ2.Size = New System.Drawing.Size(48, 20)
        Me.txtMultiÜ2.EvrovanDataBoundProzentBox = False
        Me.txtMultiÜ2.EvrovanFormatEnabled = True
        Me.txtMultiÜ2.EvrovanFormatString = "#,##0.00"
        Me.txtMultiÜ2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMultiÜ2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMultiÜ2.EvrovanOnFocusTextSelected = False
        Me.txtMultiÜ2.EvrovanProzentAusgabeAktivieren = False
        Me.txtMultiÜ2.EvrovanProzentText = "0,00000"
        Me.txtMultiÜ2.EvrovanSetDefaultValue = True
        Me.txtMultiÜ2.EvrovanWinContextMenuEnabled = True
        Me.txtMultiÜ2.TabIndex = 17
        Me.txtMultiÜ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMultiÜ1
        '
        Me.txtMultiÜ1.Location = New System.Drawing.Point(90, 292)
        Me.txtMultiÜ1.Name = "txtMultiÜ1"
        Me.txtMultiÜ1.Size = New System.Drawing.Size(48, 20)
        Me.txtMultiÜ1.EvrovanDataBoundProzentBox = False
        Me.txtMultiÜ1.EvrovanFormatEnabled = True
        Me.txtMultiÜ1.EvrovanFormatString = "#,##0.00"
        Me.txtMultiÜ1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMultiÜ1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMultiÜ1.EvrovanOnFocusTextSelected = False
        Me.txtMultiÜ1.EvrovanProzentAusgabeAktivieren = False
        Me.txtMultiÜ1.EvrovanProzentText = "0,00000"
        Me.txtMultiÜ1.EvrovanSetDefaultValue = True
        Me.txtMultiÜ1.EvrovanWinContextMenuEnabled = True
        Me.txtMultiÜ1.TabIndex = 14
        Me.txtMultiÜ1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EvrovanLabel30
        '
        Me.EvrovanLabel30.AutoSize = True
        Me.EvrovanLabel30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel30.Location = New System.Drawing.Point(488, 178)
        Me.EvrovanLabel30.Name = "EvrovanLabel30"
        Me.EvrovanLabel30.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel30.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel30.TabIndex = 316
        Me.EvrovanLabel30.Text = "Ü4"
        '
        'EvrovanLabel29
        '
        Me.EvrovanLabel29.AutoSize = True
        Me.EvrovanLabel29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel29.Location = New System.Drawing.Point(372, 178)
        Me.EvrovanLabel29.Name = "EvrovanLabel29"
        Me.EvrovanLabel29.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel29.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel29.TabIndex = 315
        Me.EvrovanLabel29.Text = "Ü3"
        '
        'EvrovanLabel28
        '
        Me.EvrovanLabel28.AutoSize = True
        Me.EvrovanLabel28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel28.Location = New System.Drawing.Point(252, 178)
        Me.EvrovanLabel28.Name = "EvrovanLabel28"
        Me.EvrovanLabel28.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel28.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel28.TabIndex = 314
        Me.EvrovanLabel28.Text = "Ü2"
        '
        'EvrovanLabel27
        '
        Me.EvrovanLabel27.AutoSize = True
        Me.EvrovanLabel27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel27.Location = New System.Drawing.Point(131, 178)
        Me.EvrovanLabel27.Name = "EvrovanLabel27"
        Me.EvrovanLabel27.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel27.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel27.TabIndex = 313
        Me.EvrovanLabel27.Text = "Ü1"
        '
        'EvrovanLabel25
        '
        Me.EvrovanLabel25.AutoSize = True
        Me.EvrovanLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel25.Location = New System.Drawing.Point(508, 196)
        Me.EvrovanLabel25.Name = "EvrovanLabel25"
        Me.EvrovanLabel25.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel25.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel25.TabIndex = 312
        Me.EvrovanLabel25.Text = "Ende"
        '
        'EvrovanLabel26
        '
        Me.EvrovanLabel26.AutoSize = True
        Me.EvrovanLabel26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel26.Location = New System.Drawing.Point(451, 196)
        Me.EvrovanLabel26.Name = "EvrovanLabel26"
        Me.EvrovanLabel26.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel26.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel26.TabIndex = 311
        Me.EvrovanLabel26.Text = "Beginn"
        '
        'EvrovanLabel23
        '
        Me.EvrovanLabel23.AutoSize = True
        Me.EvrovanLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel23.Location = New System.Drawing.Point(391, 196)
        Me.EvrovanLabel23.Name = "EvrovanLabel23"
        Me.EvrovanLabel23.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel23.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel23.TabIndex = 310
        Me.EvrovanLabel23.Text = "Ende"
        '
        'EvrovanLabel24
        '
        Me.EvrovanLabel24.AutoSize = True
        Me.EvrovanLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel24.Location = New System.Drawing.Point(334, 196)
        Me.EvrovanLabel24.Name = "EvrovanLabel24"
        Me.EvrovanLabel24.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel24.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel24.TabIndex = 309
        Me.EvrovanLabel24.Text = "Beginn"
        '
        'EvrovanLabel21
        '
        Me.EvrovanLabel21.AutoSize = True
        Me.EvrovanLabel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel21.Location = New System.Drawing.Point(271, 196)
        Me.EvrovanLabel21.Name = "EvrovanLabel21"
        Me.EvrovanLabel21.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel21.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel21.TabIndex = 308
        Me.EvrovanLabel21.Text = "Ende"
        '
        'EvrovanLabel22
        '
        Me.EvrovanLabel22.AutoSize = True
        Me.EvrovanLabel22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel22.Location = New System.Drawing.Point(214, 196)
        Me.EvrovanLabel22.Name = "EvrovanLabel22"
        Me.EvrovanLabel22.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel22.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel22.TabIndex = 307
        Me.EvrovanLabel22.Text = "Beginn"
        '
        'EvrovanLabel19
        '
        Me.EvrovanLabel19.AutoSize = True
        Me.EvrovanLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel19.Location = New System.Drawing.Point(152, 196)
        Me.EvrovanLabel19.Name = "EvrovanLabel19"
        Me.EvrovanLabel19.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel19.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel19.TabIndex = 306
        Me.EvrovanLabel19.Text = "Ende"
        '
        'EvrovanLabel20
        '
        Me.EvrovanLabel20.AutoSize = True
        Me.EvrovanLabel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel20.Location = New System.Drawing.Point(95, 196)
        Me.EvrovanLabel20.Name = "EvrovanLabel20"
        Me.EvrovanLabel20.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel20.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel20.TabIndex = 305
        Me.EvrovanLabel20.Text = "Beginn"
        '
        'txtÜ4E
        '
        Me.txtÜ4E.Location = New System.Drawing.Point(501, 213)
        Me.txtÜ4E.Name = "txtÜ4E"
        Me.txtÜ4E.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ4E.EvrovanDataBoundProzentBox = False
        Me.txtÜ4E.EvrovanFormatEnabled = True
        Me.txtÜ4E.EvrovanFormatString = "##:##00.00"
        Me.txtÜ4E.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ4E.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ4E.EvrovanOnFocusTextSelected = False
        Me.txtÜ4E.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ4E.EvrovanProzentText = "0,00000"
        Me.txtÜ4E.EvrovanSetDefaultValue = True
        Me.txtÜ4E.EvrovanWinContextMenuEnabled = True
        Me.txtÜ4E.TabIndex = 11
        Me.txtÜ4E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ4B
        '
        Me.txtÜ4B.Location = New System.Drawing.Point(447, 213)
        Me.txtÜ4B.Name = "txtÜ4B"
        Me.txtÜ4B.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ4B.EvrovanDataBoundProzentBox = False
        Me.txtÜ4B.EvrovanFormatEnabled = True
        Me.txtÜ4B.EvrovanFormatString = "##:##00.00"
        Me.txtÜ4B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ4B.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ4B.EvrovanOnFocusTextSelected = False
        Me.txtÜ4B.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ4B.EvrovanProzentText = "0,00000"
        Me.txtÜ4B.EvrovanSetDefaultValue = True
        Me.txtÜ4B.EvrovanWinContextMenuEnabled = True
        Me.txtÜ4B.TabIndex = 10
        Me.txtÜ4B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ3E
        '
        Me.txtÜ3E.Location = New System.Drawing.Point(382, 213)
        Me.txtÜ3E.Name = "txtÜ3E"
        Me.txtÜ3E.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ3E.EvrovanDataBoundProzentBox = False
        Me.txtÜ3E.EvrovanFormatEnabled = True
        Me.txtÜ3E.EvrovanFormatString = "##:##00.00"
        Me.txtÜ3E.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ3E.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ3E.EvrovanOnFocusTextSelected = False
        Me.txtÜ3E.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ3E.EvrovanProzentText = "0,00000"
        Me.txtÜ3E.EvrovanSetDefaultValue = True
        Me.txtÜ3E.EvrovanWinContextMenuEnabled = True
        Me.txtÜ3E.TabIndex = 9
        Me.txtÜ3E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ3B
        '
        Me.txtÜ3B.Location = New System.Drawing.Point(328, 213)
        Me.txtÜ3B.Name = "txtÜ3B"
        Me.txtÜ3B.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ3B.EvrovanDataBoundProzentBox = False
        Me.txtÜ3B.EvrovanFormatEnabled = True
        Me.txtÜ3B.EvrovanFormatString = "##:##00.00"
        Me.txtÜ3B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ3B.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ3B.EvrovanOnFocusTextSelected = False
        Me.txtÜ3B.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ3B.EvrovanProzentText = "0,00000"
        Me.txtÜ3B.EvrovanSetDefaultValue = True
        Me.txtÜ3B.EvrovanWinContextMenuEnabled = True
        Me.txtÜ3B.TabIndex = 8
        Me.txtÜ3B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ2E
        '
        Me.txtÜ2E.Location = New System.Drawing.Point(263, 213)
        Me.txtÜ2E.Name = "txtÜ2E"
        Me.txtÜ2E.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ2E.EvrovanDataBoundProzentBox = False
        Me.txtÜ2E.EvrovanFormatEnabled = True
        Me.txtÜ2E.EvrovanFormatString = "##:##00.00"
        Me.txtÜ2E.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ2E.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ2E.EvrovanOnFocusTextSelected = False
        Me.txtÜ2E.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ2E.EvrovanProzentText = "0,00000"
        Me.txtÜ2E.EvrovanSetDefaultValue = True
        Me.txtÜ2E.EvrovanWinContextMenuEnabled = True
        Me.txtÜ2E.TabIndex = 7
        Me.txtÜ2E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ2B
        '
        Me.txtÜ2B.Location = New System.Drawing.Point(209, 213)
        Me.txtÜ2B.Name = "txtÜ2B"
        Me.txtÜ2B.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ2B.EvrovanDataBoundProzentBox = False
        Me.txtÜ2B.EvrovanFormatEnabled = True
        Me.txtÜ2B.EvrovanFormatString = "##:##00.00"
        Me.txtÜ2B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ2B.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ2B.EvrovanOnFocusTextSelected = False
        Me.txtÜ2B.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ2B.EvrovanProzentText = "0,00000"
        Me.txtÜ2B.EvrovanSetDefaultValue = True
        Me.txtÜ2B.EvrovanWinContextMenuEnabled = True
        Me.txtÜ2B.TabIndex = 6
        Me.txtÜ2B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ1E
        '
        Me.txtÜ1E.Location = New System.Drawing.Point(144, 213)
        Me.txtÜ1E.Name = "txtÜ1E"
        Me.txtÜ1E.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ1E.EvrovanDataBoundProzentBox = False
        Me.txtÜ1E.EvrovanFormatEnabled = True
        Me.txtÜ1E.EvrovanFormatString = "##:##00.00"
        Me.txtÜ1E.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ1E.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ1E.EvrovanOnFocusTextSelected = False
        Me.txtÜ1E.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ1E.EvrovanProzentText = "0,00000"
        Me.txtÜ1E.EvrovanSetDefaultValue = True
        Me.txtÜ1E.EvrovanWinContextMenuEnabled = True
        Me.txtÜ1E.TabIndex = 5
        Me.txtÜ1E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDatum
        '
        Me.lblDatum.Location = New System.Drawing.Point(9, 217)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(75, 13)
        Me.lblDatum.EvrovanWährungAnzeigen = False
        Me.lblDatum.TabIndex = 298
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtÜ1B
        '
        Me.txtÜ1B.Location = New System.Drawing.Point(90, 213)
        Me.txtÜ1B.Name = "txtÜ1B"
        Me.txtÜ1B.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ1B.EvrovanDataBoundProzentBox = False
        Me.txtÜ1B.EvrovanFormatEnabled = True
        Me.txtÜ1B.EvrovanFormatString = "##:##00.00"
        Me.txtÜ1B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ1B.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ1B.EvrovanOnFocusTextSelected = False
        Me.txtÜ1B.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ1B.EvrovanProzentText = "0,00000"
        Me.txtÜ1B.EvrovanSetDefaultValue = True
        Me.txtÜ1B.EvrovanWinContextMenuEnabled = True
        Me.txtÜ1B.TabIndex = 4
        Me.txtÜ1B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.AutoSize = True
        Me.EvrovanLabel12.Location = New System.Drawing.Point(129, 120)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(37, 13)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 34
        Me.EvrovanLabel12.Text = "Pause"
        '
        'lbZeitWerte
        '
        Me.lbZeitWerte.AutoSize = True
        Me.lbZeitWerte.Location = New System.Drawing.Point(6, 20)
        Me.lbZeitWerte.Name = "lbZeitWerte"
        Me.lbZeitWerte.Size = New System.Drawing.Size(13, 13)
        Me.lbZeitWerte.TabIndex = 32
        Me.lbZeitWerte.Text = "1"
        Me.lbZeitWerte.Visible = False
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.AutoSize = True
        Me.EvrovanLabel10.Location = New System.Drawing.Point(141, 146)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(25, 13)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 31
        Me.EvrovanLabel10.Text = "Typ"
        Me.EvrovanLabel10.Visible = False
        '
        'txtTypTI
        '
        Me.txtTypTI.Location = New System.Drawing.Point(177, 143)
        Me.txtTypTI.Name = "txtTypTI"
        Me.txtTypTI.ReadOnly = True
        Me.txtTypTI.Size = New System.Drawing.Size(200, 20)
        Me.txtTypTI.EvrovanDataBoundProzentBox = False
        Me.txtTypTI.EvrovanFormatEnabled = False
        Me.txtTypTI.EvrovanFormatString = "#,##0.00"
        Me.txtTypTI.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTypTI.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTypTI.EvrovanOnFocusTextSelected = False
        Me.txtTypTI.EvrovanProzentAusgabeAktivieren = False
        Me.txtTypTI.EvrovanProzentText = "0,00000"
        Me.txtTypTI.EvrovanSetDefaultValue = True
        Me.txtTypTI.EvrovanWinContextMenuEnabled = True
        Me.txtTypTI.TabIndex = 30
        Me.txtTypTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTypTI.Visible = False
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.AutoSize = True
        Me.EvrovanLabel11.Location = New System.Drawing.Point(104, 16)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(67, 13)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 29
        Me.EvrovanLabel11.Text = "MitarbeiterID"
        '
        'txtMaIdTI
        '
        Me.txtMaIdTI.Location = New System.Drawing.Point(177, 13)
        Me.txtMaIdTI.Name = "txtMaIdTI"
        Me.txtMaIdTI.ReadOnly = True
        Me.txtMaIdTI.Size = New System.Drawing.Size(200, 20)
        Me.txtMaIdTI.EvrovanDataBoundProzentBox = False
        Me.txtMaIdTI.EvrovanFormatEnabled = False
        Me.txtMaIdTI.EvrovanFormatString = "#,##0.00"
        Me.txtMaIdTI.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMaIdTI.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMaIdTI.EvrovanOnFocusTextSelected = False
        Me.txtMaIdTI.EvrovanProzentAusgabeAktivieren = False
        Me.txtMaIdTI.EvrovanProzentText = "0,00000"
        Me.txtMaIdTI.EvrovanSetDefaultValue = True
        Me.txtMaIdTI.EvrovanWinContextMenuEnabled = True
        Me.txtMaIdTI.TabIndex = 28
        Me.txtMaIdTI.TabStop = False
        Me.txtMaIdTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.AutoSize = True
        Me.EvrovanLabel9.Location = New System.Drawing.Point(99, 94)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(71, 13)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 27
        Me.EvrovanLabel9.Text = "bis Arbeitszeit"
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(95, 68)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(79, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 25
        Me.EvrovanLabel8.Text = "von Arbeitszeit "
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(133, 42)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 23
        Me.EvrovanLabel7.Text = "Datum"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel1.Location = New System.Drawing.Point(605, 178)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 343
        Me.EvrovanLabel1.Text = "Ü5"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel2.Location = New System.Drawing.Point(625, 196)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 342
        Me.EvrovanLabel2.Text = "Ende"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel3.Location = New System.Drawing.Point(568, 196)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 341
        Me.EvrovanLabel3.Text = "Beginn"
        '
        'txtÜ5E
        '
        Me.txtÜ5E.Location = New System.Drawing.Point(618, 213)
        Me.txtÜ5E.Name = "txtÜ5E"
        Me.txtÜ5E.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ5E.EvrovanDataBoundProzentBox = False
        Me.txtÜ5E.EvrovanFormatEnabled = True
        Me.txtÜ5E.EvrovanFormatString = "##:##00.00"
        Me.txtÜ5E.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ5E.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ5E.EvrovanOnFocusTextSelected = False
        Me.txtÜ5E.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ5E.EvrovanProzentText = "0,00000"
        Me.txtÜ5E.EvrovanSetDefaultValue = True
        Me.txtÜ5E.EvrovanWinContextMenuEnabled = True
        Me.txtÜ5E.TabIndex = 340
        Me.txtÜ5E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ5B
        '
        Me.txtÜ5B.Location = New System.Drawing.Point(564, 213)
        Me.txtÜ5B.Name = "txtÜ5B"
        Me.txtÜ5B.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ5B.EvrovanDataBoundProzentBox = False
        Me.txtÜ5B.EvrovanFormatEnabled = True
        Me.txtÜ5B.EvrovanFormatString = "##:##00.00"
        Me.txtÜ5B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ5B.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ5B.EvrovanOnFocusTextSelected = False
        Me.txtÜ5B.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ5B.EvrovanProzentText = "0,00000"
        Me.txtÜ5B.EvrovanSetDefaultValue = True
        Me.txtÜ5B.EvrovanWinContextMenuEnabled = True
        Me.txtÜ5B.TabIndex = 339
        Me.txtÜ5B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel4.Location = New System.Drawing.Point(721, 178)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 348
        Me.EvrovanLabel4.Text = "Ü6"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel5.Location = New System.Drawing.Point(741, 196)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 347
        Me.EvrovanLabel5.Text = "Ende"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel6.Location = New System.Drawing.Point(684, 196)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 346
        Me.EvrovanLabel6.Text = "Beginn"
        '
        'txtÜ6E
        '
        Me.txtÜ6E.Location = New System.Drawing.Point(734, 213)
        Me.txtÜ6E.Name = "txtÜ6E"
        Me.txtÜ6E.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ6E.EvrovanDataBoundProzentBox = False
        Me.txtÜ6E.EvrovanFormatEnabled = True
        Me.txtÜ6E.EvrovanFormatString = "##:##00.00"
        Me.txtÜ6E.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ6E.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ6E.EvrovanOnFocusTextSelected = False
        Me.txtÜ6E.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ6E.EvrovanProzentText = "0,00000"
        Me.txtÜ6E.EvrovanSetDefaultValue = True
        Me.txtÜ6E.EvrovanWinContextMenuEnabled = True
        Me.txtÜ6E.TabIndex = 345
        Me.txtÜ6E.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtÜ6B
        '
        Me.txtÜ6B.Location = New System.Drawing.Point(680, 213)
        Me.txtÜ6B.Name = "txtÜ6B"
        Me.txtÜ6B.Size = New System.Drawing.Size(48, 20)
        Me.txtÜ6B.EvrovanDataBoundProzentBox = False
        Me.txtÜ6B.EvrovanFormatEnabled = True
        Me.txtÜ6B.EvrovanFormatString = "##:##00.00"
        Me.txtÜ6B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.txtÜ6B.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜ6B.EvrovanOnFocusTextSelected = False
        Me.txtÜ6B.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜ6B.EvrovanProzentText = "0,00000"
        Me.txtÜ6B.EvrovanSetDefaultValue = True
        Me.txtÜ6B.EvrovanWinContextMenuEnabled = True
        Me.txtÜ6B.TabIndex = 344
        Me.txtÜ6B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mccbLohnartÜ5
        '
        Me.mccbLohnartÜ5.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ5.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ5.BindedControl = Nothing
        Me.mccbLohnartÜ5.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnartÜ5.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnartÜ5.ColumnNum = 1
        Me.mccbLohnartÜ5.ColumnWidth = "121"
        Me.mccbLohnartÜ5.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ5.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ5.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ5.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnartÜ5.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnartÜ5.DisplayMember = "Text"
        Me.mccbLohnartÜ5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnartÜ5.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnartÜ5.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ5.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnartÜ5.DropDownWidth = 141
        Me.mccbLohnartÜ5.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ5.GridLineHorizontal = False
        Me.mccbLohnartÜ5.GridLineVertical = False
        Me.mccbLohnartÜ5.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnartÜ5.Location = New System.Drawing.Point(209, 396)
        Me.mccbLohnartÜ5.ManagingFastMouseMoving = True
        Me.mccbLohnartÜ5.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnartÜ5.Name = "mccbLohnartÜ5"
        Me.mccbLohnartÜ5.SelectedItem = Nothing
        Me.mccbLohnartÜ5.SelectedValue = Nothing
        Me.mccbLohnartÜ5.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnartÜ5.TabIndex = 351
        Me.mccbLohnartÜ5.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnartÜ5.VorgabeDefaultValue = Nothing
        Me.mccbLohnartÜ5.VorgabeInfoText = Nothing
        Me.mccbLohnartÜ5.VorgabeKey = Nothing
        Me.mccbLohnartÜ5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnartÜ5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKstÜ5
        '
        Me.mccbKstÜ5.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ5.ArrowColor = System.Drawing.Color.Black
        Me.mccbKstÜ5.BindedControl = Nothing
        Me.mccbKstÜ5.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKstÜ5.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKstÜ5.ColumnNum = 1
        Me.mccbKstÜ5.ColumnWidth = "121"
        Me.mccbKstÜ5.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ5.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ5.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ5.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKstÜ5.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKstÜ5.DisplayMember = "Text"
        Me.mccbKstÜ5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKstÜ5.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKstÜ5.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKstÜ5.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKstÜ5.DropDownWidth = 141
        Me.mccbKstÜ5.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ5.GridLineHorizontal = False
        Me.mccbKstÜ5.GridLineVertical = False
        Me.mccbKstÜ5.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKstÜ5.Location = New System.Drawing.Point(144, 396)
        Me.mccbKstÜ5.ManagingFastMouseMoving = True
        Me.mccbKstÜ5.ManagingFastMouseMovingInterval = 30
        Me.mccbKstÜ5.Name = "mccbKstÜ5"
        Me.mccbKstÜ5.SelectedItem = Nothing
        Me.mccbKstÜ5.SelectedValue = Nothing
        Me.mccbKstÜ5.Size = New System.Drawing.Size(59, 21)
        Me.mccbKstÜ5.TabIndex = 350
        Me.mccbKstÜ5.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKstÜ5.VorgabeDefaultValue = Nothing
        Me.mccbKstÜ5.VorgabeInfoText = Nothing
        Me.mccbKstÜ5.VorgabeKey = Nothing
        Me.mccbKstÜ5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKstÜ5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.AutoSize = True
        Me.EvrovanLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel13.Location = New System.Drawing.Point(63, 399)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 352
        Me.EvrovanLabel13.Text = "Ü5"
        '
        'txtMultiÜ5
        '
        Me.txtMultiÜ5.Location = New System.Drawing.Point(90, 396)
        Me.txtMultiÜ5.Name = "txtMultiÜ5"
        Me.txtMultiÜ5.Size = New System.Drawing.Size(48, 20)
        Me.txtMultiÜ5.EvrovanDataBoundProzentBox = False
        Me.txtMultiÜ5.EvrovanFormatEnabled = True
        Me.txtMultiÜ5.EvrovanFormatString = "#,##0.00"
        Me.txtMultiÜ5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMultiÜ5.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMultiÜ5.EvrovanOnFocusTextSelected = False
        Me.txtMultiÜ5.EvrovanProzentAusgabeAktivieren = False
        Me.txtMultiÜ5.EvrovanProzentText = "0,00000"
        Me.txtMultiÜ5.EvrovanSetDefaultValue = True
        Me.txtMultiÜ5.EvrovanWinContextMenuEnabled = True
        Me.txtMultiÜ5.TabIndex = 349
        Me.txtMultiÜ5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mccbLohnartÜ6
        '
        Me.mccbLohnartÜ6.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ6.ArrowColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ6.BindedControl = Nothing
        Me.mccbLohnartÜ6.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbLohnartÜ6.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbLohnartÜ6.ColumnNum = 1
        Me.mccbLohnartÜ6.ColumnWidth = "121"
        Me.mccbLohnartÜ6.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ6.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ6.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbLohnartÜ6.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbLohnartÜ6.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbLohnartÜ6.DisplayMember = "Text"
        Me.mccbLohnartÜ6.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbLohnartÜ6.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbLohnartÜ6.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbLohnartÜ6.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbLohnartÜ6.DropDownWidth = 141
        Me.mccbLohnartÜ6.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbLohnartÜ6.GridLineHorizontal = False
        Me.mccbLohnartÜ6.GridLineVertical = False
        Me.mccbLohnartÜ6.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbLohnartÜ6.Location = New System.Drawing.Point(209, 423)
        Me.mccbLohnartÜ6.ManagingFastMouseMoving = True
        Me.mccbLohnartÜ6.ManagingFastMouseMovingInterval = 30
        Me.mccbLohnartÜ6.Name = "mccbLohnartÜ6"
        Me.mccbLohnartÜ6.SelectedItem = Nothing
        Me.mccbLohnartÜ6.SelectedValue = Nothing
        Me.mccbLohnartÜ6.Size = New System.Drawing.Size(59, 21)
        Me.mccbLohnartÜ6.TabIndex = 355
        Me.mccbLohnartÜ6.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbLohnartÜ6.VorgabeDefaultValue = Nothing
        Me.mccbLohnartÜ6.VorgabeInfoText = Nothing
        Me.mccbLohnartÜ6.VorgabeKey = Nothing
        Me.mccbLohnartÜ6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbLohnartÜ6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'mccbKstÜ6
        '
        Me.mccbKstÜ6.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ6.ArrowColor = System.Drawing.Color.Black
        Me.mccbKstÜ6.BindedControl = Nothing
        Me.mccbKstÜ6.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Singolo
        Me.mccbKstÜ6.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbKstÜ6.ColumnNum = 1
        Me.mccbKstÜ6.ColumnWidth = "121"
        Me.mccbKstÜ6.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ6.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ6.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbKstÜ6.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbKstÜ6.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbKstÜ6.DisplayMember = "Text"
        Me.mccbKstÜ6.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbKstÜ6.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbKstÜ6.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbKstÜ6.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.mccbKstÜ6.DropDownWidth = 141
        Me.mccbKstÜ6.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbKstÜ6.GridLineHorizontal = False
        Me.mccbKstÜ6.GridLineVertical = False
        Me.mccbKstÜ6.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.NonVirtualizzato
        Me.mccbKstÜ6.Location = New System.Drawing.Point(144, 423)
        Me.mccbKstÜ6.ManagingFastMouseMoving = True
        Me.mccbKstÜ6.ManagingFastMouseMovingInterval = 30
        Me.mccbKstÜ6.Name = "mccbKstÜ6"
        Me.mccbKstÜ6.SelectedItem = Nothing
        Me.mccbKstÜ6.SelectedValue = Nothing
        Me.mccbKstÜ6.Size = New System.Drawing.Size(59, 21)
        Me.mccbKstÜ6.TabIndex = 354
        Me.mccbKstÜ6.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.mccbKstÜ6.VorgabeDefaultValue = Nothing
        Me.mccbKstÜ6.VorgabeInfoText = Nothing
        Me.mccbKstÜ6.VorgabeKey = Nothing
        Me.mccbKstÜ6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.mccbKstÜ6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.AutoSize = True
        Me.EvrovanLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel14.Location = New System.Drawing.Point(63, 426)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(23, 13)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 356
        Me.EvrovanLabel14.Text = "Ü6"
        '
        'txtMultiÜ6
        '
        Me.txtMultiÜ6.Location = New System.Drawing.Point(90, 423)
        Me.txtMultiÜ6.Name = "txtMultiÜ6"
        Me.txtMultiÜ6.Size = New System.Drawing.Size(48, 20)
        Me.txtMultiÜ6.EvrovanDataBoundProzentBox = False
        Me.txtMultiÜ6.EvrovanFormatEnabled = True
        Me.txtMultiÜ6.EvrovanFormatString = "#,##0.00"
        Me.txtMultiÜ6.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMultiÜ6.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMultiÜ6.EvrovanOnFocusTextSelected = False
        Me.txtMultiÜ6.EvrovanProzentAusgabeAktivieren = False
        Me.txtMultiÜ6.EvrovanProzentText = "0,00000"
        Me.txtMultiÜ6.EvrovanSetDefaultValue = True
        Me.txtMultiÜ6.EvrovanWinContextMenuEnabled = True
        Me.txtMultiÜ6.TabIndex = 353
        Me.txtMultiÜ6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ZeitErfTagesIntModell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(828, 521)
        Me.Controls.Add(Me.Groupbox)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "ZeitErfTagesIntModell"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ZeitErfTagesIntModell"
        Me.Groupbox.ResumeLayout(False)
        Me.Groupbox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
