Imports Quatero.Artikel.Daten

Partial Public Class LagerMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LagerMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpKostenStelleUGS.Controls.Add(Me.tbxMaterialSchein_UGS)
        Me.grpKostenStelleUGS.Controls.Add(Me.Label14)
        Me.grpKostenStelleUGS.Controls.Add(Me.KstAktiv_UGS)
        Me.grpKostenStelleUGS.Controls.Add(Me.Label15)
        Me.grpKostenStelleUGS.Controls.Add(Me.Label16)
        Me.grpKostenStelleUGS.Controls.Add(Me.rdBtnRegie_UGS)
        Me.grpKostenStelleUGS.Controls.Add(Me.rdBtnProjekt_UGS)
        Me.grpKostenStelleUGS.Location = New System.Drawing.Point(29, 214)
        Me.grpKostenStelleUGS.Name = "grpKostenStelleUGS"
        Me.grpKostenStelleUGS.Size = New System.Drawing.Size(466, 139)
        Me.grpKostenStelleUGS.EvrovanScalingEnabled = True
        Me.grpKostenStelleUGS.TabIndex = 134
        Me.grpKostenStelleUGS.TabStop = False
        Me.grpKostenStelleUGS.Text = "Kostenstelle buchen"
        '
        'btnVorgangSuchen_UGS
        '
        Me.btnVorgangSuchen_UGS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVorgangSuchen_UGS.Image = CType(resources.GetObject("btnVorgangSuchen_UGS.Image"), System.Drawing.Image)
        Me.btnVorgangSuchen_UGS.Location = New System.Drawing.Point(283, 52)
        Me.btnVorgangSuchen_UGS.Name = "btnVorgangSuchen_UGS"
        Me.btnVorgangSuchen_UGS.Size = New System.Drawing.Size(26, 24)
        Me.btnVorgangSuchen_UGS.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnVorgangSuchen_UGS.EvrovanClickOnEnter = False
        Me.btnVorgangSuchen_UGS.EvrovanImageKey = "Suchen"
        Me.btnVorgangSuchen_UGS.TabIndex = 134
        Me.btnVorgangSuchen_UGS.Tag = "KstBuchen_zuAb"
        Me.btnVorgangSuchen_UGS.UseVisualStyleBackColor = True
        '
        'cbxFakturaArt_UGS
        '
        Me.cbxFakturaArt_UGS.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxFakturaArt_UGS.ArrowColor = System.Drawing.Color.Black
        Me.cbxFakturaArt_UGS.BindedControl = Nothing
        Me.cbxFakturaArt_UGS.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.STANDARD
        Me.cbxFakturaArt_UGS.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxFakturaArt_UGS.ColumnNum = 4
        Me.cbxFakturaArt_UGS.ColumnWidth = "120; 40;100;120"
        Me.cbxFakturaArt_UGS.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxFakturaArt_UGS.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxFakturaArt_UGS.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxFakturaArt_UGS.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxFakturaArt_UGS.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxFakturaArt_UGS.DisplayMember = "Text"
        Me.cbxFakturaArt_UGS.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxFakturaArt_UGS.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxFakturaArt_UGS.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxFakturaArt_UGS.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxFakturaArt_UGS.DropDownWidth = 400
        Me.cbxFakturaArt_UGS.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxFakturaArt_UGS.GridLineHorizontal = False
        Me.cbxFakturaArt_UGS.GridLineVertical = False
        Me.cbxFakturaArt_UGS.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FromIndexTextModel
        Me.cbxFakturaArt_UGS.Location = New System.Drawing.Point(135, 54)
        Me.cbxFakturaArt_UGS.ManagingFastMouseMoving = True
        Me.cbxFakturaArt_UGS.ManagingFastMouseMovingInterval = 30
        Me.cbxFakturaArt_UGS.Name = "cbxFakturaArt_UGS"
        Me.cbxFakturaArt_UGS.SelectedItem = Nothing
        Me.cbxFakturaArt_UGS.SelectedValue = Nothing
        Me.cbxFakturaArt_UGS.Size = New System.Drawing.Size(145, 21)
        Me.cbxFakturaArt_UGS.TabIndex = 133
        Me.cbxFakturaArt_UGS.Tag = "KstBuchen_UGS"
        '
        'cbxKstStelle_UGS
        '
        Me.cbxKstStelle_UGS.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxKstStelle_UGS.ArrowColor = System.Drawing.Color.Black
        Me.cbxKstStelle_UGS.BindedControl = Nothing
        Me.cbxKstStelle_UGS.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.STANDARD
        Me.cbxKstStelle_UGS.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxKstStelle_UGS.ColumnNum = 4
        Me.cbxKstStelle_UGS.ColumnWidth = "120; 40;100;120"
        Me.cbxKstStelle_UGS.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxKstStelle_UGS.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxKstStelle_UGS.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxKstStelle_UGS.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxKstStelle_UGS.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxKstStelle_UGS.DisplayMember = "Text"
        Me.cbxKstStelle_UGS.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxKstStelle_UGS.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxKstStelle_UGS.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxKstStelle_UGS.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxKstStelle_UGS.DropDownWidth = 400
        Me.cbxKstStelle_UGS.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxKstStelle_UGS.GridLineHorizontal = False
        Me.cbxKstStelle_UGS.GridLineVertical = False
        Me.cbxKstStelle_UGS.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FromIndexTextModel
        Me.cbxKstStelle_UGS.Location = New System.Drawing.Point(135, 81)
        Me.cbxKstStelle_UGS.ManagingFastMouseMoving = True
        Me.cbxKstStelle_UGS.ManagingFastMouseMovingInterval = 30
        Me.cbxKstStelle_UGS.Name = "cbxKstStelle_UGS"
        Me.cbxKstStelle_UGS.SelectedItem = Nothing
        Me.cbxKstStelle_UGS.SelectedValue = Nothing
        Me.cbxKstStelle_UGS.Size = New System.Drawing.Size(145, 21)
        Me.cbxKstStelle_UGS.TabIndex = 132
        Me.cbxKstStelle_UGS.Tag = "KstBuchen_UGS"
        '
        'tbxMaterialSchein_UGS
        '
        Me.tbxMaterialSchein_UGS.BackColor = System.Drawing.SystemColors.Window
        Me.tbxMaterialSchein_UGS.Location = New System.Drawing.Point(135, 108)
        Me.tbxMaterialSchein_UGS.MaxLength = 15
        Me.tbxMaterialSchein_UGS.Name = "tbxMaterialSchein_UGS"
        Me.tbxMaterialSchein_UGS.Size = New System.Drawing.Size(145, 20)
        Me.tbxMaterialSchein_UGS.EvrovanDataBoundProzentBox = False
        Me.tbxMaterialSchein_UGS.EvrovanFormatEnabled = False
        Me.tbxMaterialSchein_UGS.EvrovanFormatString = "#,##0.000"
        Me.tbxMaterialSchein_UGS.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMaterialSchein_UGS.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMaterialSchein_UGS.EvrovanOnFocusTextSelected = False
        Me.tbxMaterialSchein_UGS.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMaterialSchein_UGS.EvrovanProzentText = "0,00000"
        Me.tbxMaterialSchein_UGS.EvrovanSetDefaultValue = True
        Me.tbxMaterialSchein_UGS.EvrovanWinContextMenuEnabled = True
        Me.tbxMaterialSchein_UGS.TabIndex = 118
        Me.tbxMaterialSchein_UGS.Tag = "KstBuchen_UGS"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(0, 111)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(129, 17)
        Me.Label14.TabIndex = 114
        Me.Label14.Text = "Materialschein"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KstAktiv_UGS
        '
        Me.KstAktiv_UGS.AutoSize = True
        Me.KstAktiv_UGS.Location = New System.Drawing.Point(16, 21)
        Me.KstAktiv_UGS.Name = "KstAktiv_UGS"
        Me.KstAktiv_UGS.Size = New System.Drawing.Size(50, 17)
        Me.KstAktiv_UGS.TabIndex = 117
        Me.KstAktiv_UGS.Text = "Aktiv"
        Me.ToolTip1.SetToolTip(Me.KstAktiv_UGS, "Aktivieren Sie die Möglichkeit, dass Sie die Lagerbewegung auch auf eine Kostenst" &
        "elle buchen können")
        Me.KstAktiv_UGS.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label15.Location = New System.Drawing.Point(-17, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(146, 13)
        Me.Label15.TabIndex = 116
        Me.Label15.Text = "Kostenstelle"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.Location = New System.Drawing.Point(34, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 13)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = "Projekt"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdBtnRegie_UGS
        '
        Me.rdBtnRegie_UGS.AutoSize = True
        Me.rdBtnRegie_UGS.Location = New System.Drawing.Point(227, 21)
        Me.rdBtnRegie_UGS.Name = "rdBtnRegie_UGS"
        Me.rdBtnRegie_UGS.Size = New System.Drawing.Size(53, 17)
        Me.rdBtnRegie_UGS.EvrovanRadionButtonValue = 2
        Me.rdBtnRegie_UGS.TabIndex = 39
        Me.rdBtnRegie_UGS.TabStop = True
        Me.rdBtnRegie_UGS.Tag = "KstBuchen_UGS"
        Me.rdBtnRegie_UGS.Text = "Regie"
        Me.rdBtnRegie_UGS.UseVisualStyleBackColor = True
        '
        'rdBtnProjekt_UGS
        '
        Me.rdBtnProjekt_UGS.AutoSize = True
        Me.rdBtnProjekt_UGS.Location = New System.Drawing.Point(135, 21)
        Me.rdBtnProjekt_UGS.Name = "rdBtnProjekt_UGS"
        Me.rdBtnProjekt_UGS.Size = New System.Drawing.Size(58, 17)
        Me.rdBtnProjekt_UGS.EvrovanRadionButtonValue = 1
        Me.rdBtnProjekt_UGS.TabIndex = 38
        Me.rdBtnProjekt_UGS.TabStop = True
        Me.rdBtnProjekt_UGS.Tag = "KstBuchen_UGS"
        Me.rdBtnProjekt_UGS.Text = "Projekt"
        Me.rdBtnProjekt_UGS.UseVisualStyleBackColor = True
        '
        'cbxKommission_UGS
        '
        Me.cbxKommission_UGS.FormattingEnabled = True
        Me.cbxKommission_UGS.Location = New System.Drawing.Point(169, 187)
        Me.cbxKommission_UGS.Name = "cbxKommission_UGS"
        Me.cbxKommission_UGS.Size = New System.Drawing.Size(145, 21)
        Me.cbxKommission_UGS.TabIndex = 133
        '
        'btn_UGS_BisBestellnr
        '
        Me.btn_UGS_BisBestellnr.Image = CType(resources.GetObject("btn_UGS_BisBestellnr.Image"), System.Drawing.Image)
        Me.btn_UGS_BisBestellnr.Location = New System.Drawing.Point(327, 313)
        Me.btn_UGS_BisBestellnr.Name = "btn_UGS_BisBestellnr"
        Me.btn_UGS_BisBestellnr.Size = New System.Drawing.Size(26, 24)
        Me.btn_UGS_BisBestellnr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_UGS_BisBestellnr.EvrovanClickOnEnter = False
        Me.btn_UGS_BisBestellnr.EvrovanImageKey = "Suchen"
        Me.btn_UGS_BisBestellnr.TabIndex = 132
        Me.btn_UGS_BisBestellnr.UseVisualStyleBackColor = True
        '
        'btn_UGS_VonBestellnr
        '
        Me.btn_UGS_VonBestellnr.Image = CType(resources.GetObject("btn_UGS_VonBestellnr.Image"), System.Drawing.Image)
        Me.btn_UGS_VonBestellnr.Location = New System.Drawing.Point(192, 313)
        Me.btn_UGS_VonBestellnr.Name = "btn_UGS_VonBestellnr"
        Me.btn_UGS_VonBestellnr.Size = New System.Drawing.Size(26, 24)
        Me.btn_UGS_VonBestellnr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_UGS_VonBestellnr.EvrovanClickOnEnter = False
        Me.btn_UGS_VonBestellnr.EvrovanImageKey = "Suchen"
        Me.btn_UGS_VonBestellnr.TabIndex = 131
        Me.btn_UGS_VonBestellnr.UseVisualStyleBackColor = True
        '
        'btnKommissionDrucken_UGS
        '
        Me.btnKommissionDrucken_UGS.Image = CType(resources.GetObject("btnKommissionDrucken_UGS.Image"), System.Drawing.Image)
        Me.btnKommissionDrucken_UGS.Location = New System.Drawing.Point(318, 184)
        Me.btnKommissionDrucken_UGS.Name = "btnKommissionDrucken_UGS"
        Me.btnKommissionDrucken_UGS.Size = New System.Drawing.Size(26, 24)
        Me.btnKommissionDrucken_UGS.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnKommissionDrucken_UGS.EvrovanClickOnEnter = False
        Me.btnKommissionDrucken_UGS.EvrovanImageKey = "Drucken"
        Me.btnKommissionDrucken_UGS.TabIndex = 125
        Me.btnKommissionDrucken_UGS.TabStop = False
        Me.btnKommissionDrucken_UGS.UseVisualStyleBackColor = True
        Me.btnKommissionDrucken_UGS.Visible = False
        '
        'btnLSSuchen_UGS
        '
        Me.btnLSSuchen_UGS.Image = CType(resources.GetObject("btnLSSuchen_UGS.Image"), System.Drawing.Image)
        Me.btnLSSuchen_UGS.Location = New System.Drawing.Point(318, 156)
        Me.btnLSSuchen_UGS.Name = "btnLSSuchen_UGS"
        Me.btnLSSuchen_UGS.Size = New System.Drawing.Size(26, 24)
        Me.btnLSSuchen_UGS.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLSSuchen_UGS.EvrovanClickOnEnter = False
        Me.btnLSSuchen_UGS.EvrovanImageKey = "TabelleRot"
        Me.btnLSSuchen_UGS.TabIndex = 127
        Me.btnLSSuchen_UGS.Text = "..."
        Me.btnLSSuchen_UGS.UseVisualStyleBackColor = True
        '
        'tbxLieferscheinnummer_UGS
        '
        Me.tbxLieferscheinnummer_UGS.Location = New System.Drawing.Point(169, 158)
        Me.tbxLieferscheinnummer_UGS.MaxLength = 15
        Me.tbxLieferscheinnummer_UGS.Name = "tbxLieferscheinnummer_UGS"
        Me.tbxLieferscheinnummer_UGS.ReadOnly = True
        Me.tbxLieferscheinnummer_UGS.Size = New System.Drawing.Size(145, 20)
        Me.tbxLieferscheinnummer_UGS.EvrovanDataBoundProzentBox = False
        Me.tbxLieferscheinnummer_UGS.EvrovanFormatEnabled = False
        Me.tbxLieferscheinnummer_UGS.EvrovanFormatString = "#,##0.000"
        Me.tbxLieferscheinnummer_UGS.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLieferscheinnummer_UGS.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLieferscheinnummer_UGS.EvrovanOnFocusTextSelected = False
        Me.tbxLieferscheinnummer_UGS.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLieferscheinnummer_UGS.EvrovanProzentText = "0,00000"
        Me.tbxLieferscheinnummer_UGS.EvrovanSetDefaultValue = True
        Me.tbxLieferscheinnummer_UGS.EvrovanWinContextMenuEnabled = True
        Me.tbxLieferscheinnummer_UGS.TabIndex = 126
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(34, 161)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(129, 17)
        Me.Label27.TabIndex = 130
        Me.Label27.Text = "Lieferscheinnummer"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label34.Location = New System.Drawing.Point(68, 189)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(95, 13)
        Me.Label34.TabIndex = 129
        Me.Label34.Text = "Kommission"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpUGS_LagerMengen
        '
        Me.grpUGS_LagerMengen.Controls.Add(Me.EvrovanRadioButton15)
        Me.grpUGS_LagerMengen.Controls.Add(Me.EvrovanRadioButton14)
        Me.grpUGS_LagerMengen.Controls.Add(Me.EvrovanRadioButton13)
        Me.grpUGS_LagerMengen.Location = New System.Drawing.Point(358, 247)
        Me.grpUGS_LagerMengen.Name = "grpUGS_LagerMengen"
        Me.grpUGS_LagerMengen.Size = New System.Drawing.Size(131, 91)
        Me.grpUGS_LagerMengen.EvrovanScalingEnabled = True
        Me.grpUGS_LagerMengen.TabIndex = 124
        Me.grpUGS_LagerMengen.TabStop = False
        Me.grpUGS_LagerMengen.Text = "Menge ausgeben"
        Me.grpUGS_LagerMengen.Visible = False
        '
        'EvrovanRadioButton15
        '
        Me.EvrovanRadioButton15.AutoSize = True
        Me.EvrovanRadioButton15.Location = New System.Drawing.Point(13, 68)
        Me.EvrovanRadioButton15.Name = "EvrovanRadioButton15"
        Me.EvrovanRadioButton15.Size = New System.Drawing.Size(64, 17)
        Me.EvrovanRadioButton15.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton15.TabIndex = 2
        Me.EvrovanRadioButton15.TabStop = True
        Me.EvrovanRadioButton15.Text = "Bestand"
        Me.EvrovanRadioButton15.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton14
        '
        Me.EvrovanRadioButton14.AutoSize = True
        Me.EvrovanRadioButton14.Location = New System.Drawing.Point(13, 42)
        Me.EvrovanRadioButton14.Name = "EvrovanRadioButton14"
        Me.EvrovanRadioButton14.Size = New System.Drawing.Size(58, 17)
        Me.EvrovanRadioButton14.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton14.TabIndex = 1
        Me.EvrovanRadioButton14.TabStop = True
        Me.EvrovanRadioButton14.Text = "optimal"
        Me.EvrovanRadioButton14.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton13
        '
        Me.EvrovanRadioButton13.AutoSize = True
        Me.EvrovanRadioButton13.Location = New System.Drawing.Point(13, 17)
        Me.EvrovanRadioButton13.Name = "EvrovanRadioButton13"
        Me.EvrovanRadioButton13.Size = New System.Drawing.Size(62, 17)
        Me.EvrovanRadioButton13.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton13.TabIndex = 0
        Me.EvrovanRadioButton13.TabStop = True
        Me.EvrovanRadioButton13.Text = "maximal"
        Me.EvrovanRadioButton13.UseVisualStyleBackColor = True
        '
        'lblAufLager
        '
        Me.lblAufLager.Location = New System.Drawing.Point(254, 242)
        Me.lblAufLager.Name = "lblAufLager"
        Me.lblAufLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAufLager.Size = New System.Drawing.Size(75, 16)
        Me.lblAufLager.TabIndex = 123
        Me.lblAufLager.Text = "Bis"
        Me.lblAufLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVonLager
        '
        Me.lblVonLager.Location = New System.Drawing.Point(114, 240)
        Me.lblVonLager.Name = "lblVonLager"
        Me.lblVonLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVonLager.Size = New System.Drawing.Size(75, 16)
        Me.lblVonLager.TabIndex = 122
        Me.lblVonLager.Text = "Von"
        Me.lblVonLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbxUGS_BisBestellNr
        '
        Me.tbxUGS_BisBestellNr.Location = New System.Drawing.Point(237, 317)
        Me.tbxUGS_BisBestellNr.MaxLength = 15
        Me.tbxUGS_BisBestellNr.Name = "tbxUGS_BisBestellNr"
        Me.tbxUGS_BisBestellNr.ReadOnly = True
        Me.tbxUGS_BisBestellNr.Size = New System.Drawing.Size(89, 20)
        Me.tbxUGS_BisBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbxUGS_BisBestellNr.EvrovanFormatEnabled = False
        Me.tbxUGS_BisBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbxUGS_BisBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxUGS_BisBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxUGS_BisBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbxUGS_BisBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxUGS_BisBestellNr.EvrovanProzentText = "0,00000"
        Me.tbxUGS_BisBestellNr.EvrovanSetDefaultValue = True
        Me.tbxUGS_BisBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbxUGS_BisBestellNr.TabIndex = 120
        '
        'tbxUGS_VonBestellNr
        '
        Me.tbxUGS_VonBestellNr.Location = New System.Drawing.Point(100, 317)
        Me.tbxUGS_VonBestellNr.MaxLength = 15
        Me.tbxUGS_VonBestellNr.Name = "tbxUGS_VonBestellNr"
        Me.tbxUGS_VonBestellNr.ReadOnly = True
        Me.tbxUGS_VonBestellNr.Size = New System.Drawing.Size(86, 20)
        Me.tbxUGS_VonBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbxUGS_VonBestellNr.EvrovanFormatEnabled = False
        Me.tbxUGS_VonBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbxUGS_VonBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxUGS_VonBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxUGS_VonBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbxUGS_VonBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxUGS_VonBestellNr.EvrovanProzentText = "0,00000"
        Me.tbxUGS_VonBestellNr.EvrovanSetDefaultValue = True
        Me.tbxUGS_VonBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbxUGS_VonBestellNr.TabIndex = 118
        '
        'lblUGS_VonBestellNr
        '
        Me.lblUGS_VonBestellNr.Location = New System.Drawing.Point(12, 324)
        Me.lblUGS_VonBestellNr.Name = "lblUGS_VonBestellNr"
        Me.lblUGS_VonBestellNr.Size = New System.Drawing.Size(82, 13)
        Me.lblUGS_VonBestellNr.TabIndex = 119
        Me.lblUGS_VonBestellNr.Text = "Bestellnr"
        Me.lblUGS_VonBestellNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbxUGS_BisHKZ
        '
        Me.cbxUGS_BisHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_BisHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbxUGS_BisHKZ.BackColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_BisHKZ.BindedControl = Nothing
        Me.cbxUGS_BisHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.STANDARD
        Me.cbxUGS_BisHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxUGS_BisHKZ.ColumnNum = 4
        Me.cbxUGS_BisHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbxUGS_BisHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_BisHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxUGS_BisHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_BisHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxUGS_BisHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxUGS_BisHKZ.DisplayMember = "Text"
        Me.cbxUGS_BisHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxUGS_BisHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxUGS_BisHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxUGS_BisHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxUGS_BisHKZ.DropDownWidth = 400
        Me.cbxUGS_BisHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxUGS_BisHKZ.GridLineHorizontal = False
        Me.cbxUGS_BisHKZ.GridLineVertical = False
        Me.cbxUGS_BisHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FromIndexTextModel
        Me.cbxUGS_BisHKZ.Location = New System.Drawing.Point(237, 289)
        Me.cbxUGS_BisHKZ.ManagingFastMouseMoving = True
        Me.cbxUGS_BisHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbxUGS_BisHKZ.Name = "cbxUGS_BisHKZ"
        Me.cbxUGS_BisHKZ.SelectedItem = Nothing
        Me.cbxUGS_BisHKZ.SelectedValue = Nothing
        Me.cbxUGS_BisHKZ.Size = New System.Drawing.Size(115, 21)
        Me.cbxUGS_BisHKZ.TabIndex = 116
        '
        'lblUGS_VonHKZ
        '
        Me.lblUGS_VonHKZ.BackColor = System.Drawing.Color.Transparent
        Me.lblUGS_VonHKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUGS_VonHKZ.Location = New System.Drawing.Point(14, 297)
        Me.lblUGS_VonHKZ.Name = "lblUGS_VonHKZ"
        Me.lblUGS_VonHKZ.Size = New System.Drawing.Size(80, 13)
        Me.lblUGS_VonHKZ.TabIndex = 115
        Me.lblUGS_VonHKZ.Text = "Händler"
        Me.lblUGS_VonHKZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxUGS_VonHKZ
        '
        Me.cbxUGS_VonHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_VonHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbxUGS_VonHKZ.BackColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_VonHKZ.BindedControl = Nothing
        Me.cbxUGS_VonHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.STANDARD
        Me.cbxUGS_VonHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxUGS_VonHKZ.ColumnNum = 4
        Me.cbxUGS_VonHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbxUGS_VonHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_VonHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxUGS_VonHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxUGS_VonHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxUGS_VonHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxUGS_VonHKZ.DisplayMember = "Text"
        Me.cbxUGS_VonHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxUGS_VonHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxUGS_VonHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxUGS_VonHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxUGS_VonHKZ.DropDownWidth = 400
        Me.cbxUGS_VonHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxUGS_VonHKZ.GridLineHorizontal = False
        Me.cbxUGS_VonHKZ.GridLineVertical = False
        Me.cbxUGS_VonHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FromIndexTextModel
        Me.cbxUGS_VonHKZ.Location = New System.Drawing.Point(100, 289)
        Me.cbxUGS_VonHKZ.ManagingFastMouseMoving = True
        Me.cbxUGS_VonHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbxUGS_VonHKZ.Name = "cbxUGS_VonHKZ"
        Me.cbxUGS_VonHKZ.SelectedItem = Nothing
        Me.cbxUGS_VonHKZ.SelectedValue = Nothing
        Me.cbxUGS_VonHKZ.Size = New System.Drawing.Size(118, 21)
        Me.cbxUGS_VonHKZ.TabIndex = 114
        '
        'cbxUGSLagerAuf
        '
        Me.cbxUGSLagerAuf.FormattingEnabled = True
        Me.cbxUGSLagerAuf.Location = New System.Drawing.Point(237, 261)
        Me.cbxUGSLagerAuf.Name = "cbxUGSLagerAuf"
        Me.cbxUGSLagerAuf.Size = New System.Drawing.Size(114, 21)
        Me.cbxUGSLagerAuf.TabIndex = 112
        Me.cbxUGSLagerAuf.Visible = False
        '
        'grpUGSArt
        '
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton9)
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton8)
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton7)
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton6)
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton5)
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpUGSArt.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpUGSArt.Location = New System.Drawing.Point(29, 9)
        Me.grpUGSArt.Name = "grpUGSArt"
        Me.grpUGSArt.Size = New System.Drawing.Size(466, 117)
        Me.grpUGSArt.EvrovanScalingEnabled = True
        Me.grpUGSArt.TabIndex = 111
        Me.grpUGSArt.TabStop = False
        Me.grpUGSArt.Text = "UGS Dateien verarbeiten / erzeugen"
        '
        'EvrovanRadioButton9
        '
        Me.EvrovanRadioButton9.AutoSize = True
        Me.EvrovanRadioButton9.Location = New System.Drawing.Point(274, 90)
        Me.EvrovanRadioButton9.Name = "EvrovanRadioButton9"
        Me.EvrovanRadioButton9.Size = New System.Drawing.Size(165, 17)
        Me.EvrovanRadioButton9.EvrovanRadionButtonValue = 7
        Me.EvrovanRadioButton9.TabIndex = 44
        Me.EvrovanRadioButton9.TabStop = True
        Me.EvrovanRadioButton9.Text = "Erzeugen bei Mindestbestand"
        Me.EvrovanRadioButton9.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton8
        '
        Me.EvrovanRadioButton8.AutoSize = True
        Me.EvrovanRadioButton8.Location = New System.Drawing.Point(274, 67)
        Me.EvrovanRadioButton8.Name = "EvrovanRadioButton8"
        Me.EvrovanRadioButton8.Size = New System.Drawing.Size(165, 17)
        Me.EvrovanRadioButton8.EvrovanRadionButtonValue = 6
        Me.EvrovanRadioButton8.TabIndex = 43
        Me.EvrovanRadioButton8.TabStop = True
        Me.EvrovanRadioButton8.Text = "Erzeugen nach Lagerbestand"
        Me.EvrovanRadioButton8.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton7
        '
        Me.EvrovanRadioButton7.AutoSize = True
        Me.EvrovanRadioButton7.Location = New System.Drawing.Point(274, 21)
        Me.EvrovanRadioButton7.Name = "EvrovanRadioButton7"
        Me.EvrovanRadioButton7.Size = New System.Drawing.Size(156, 17)
        Me.EvrovanRadioButton7.EvrovanRadionButtonValue = 5
        Me.EvrovanRadioButton7.TabIndex = 42
        Me.EvrovanRadioButton7.TabStop = True
        Me.EvrovanRadioButton7.Text = "als absolut Bestand buchen"
        Me.EvrovanRadioButton7.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton6
        '
        Me.EvrovanRadioButton6.AutoSize = True
        Me.EvrovanRadioButton6.Location = New System.Drawing.Point(23, 90)
        Me.EvrovanRadioButton6.Name = "EvrovanRadioButton6"
        Me.EvrovanRadioButton6.Size = New System.Drawing.Size(171, 17)
        Me.EvrovanRadioButton6.EvrovanRadionButtonValue = 4
        Me.EvrovanRadioButton6.TabIndex = 41
        Me.EvrovanRadioButton6.TabStop = True
        Me.EvrovanRadioButton6.Text = "Zu- / Abgang über Hauptlager "
        Me.EvrovanRadioButton6.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton5
        '
        Me.EvrovanRadioButton5.AutoSize = True
        Me.EvrovanRadioButton5.Location = New System.Drawing.Point(23, 67)
        Me.EvrovanRadioButton5.Name = "EvrovanRadioButton5"
        Me.EvrovanRadioButton5.Size = New System.Drawing.Size(150, 17)
        Me.EvrovanRadioButton5.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton5.TabIndex = 40
        Me.EvrovanRadioButton5.TabStop = True
        Me.EvrovanRadioButton5.Text = "Zu- / Abgang (Umbuchen)"
        Me.EvrovanRadioButton5.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.AutoSize = True
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(23, 44)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(62, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton4.TabIndex = 39
        Me.EvrovanRadioButton4.TabStop = True
        Me.EvrovanRadioButton4.Text = "Abgang"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(23, 21)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(62, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton3.TabIndex = 38
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "Zugang"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'tbxUGSDatum
        '
        Me.tbxUGSDatum.Location = New System.Drawing.Point(169, 132)
        Me.tbxUGSDatum.MaxLength = 15
        Me.tbxUGSDatum.Name = "tbxUGSDatum"
        Me.tbxUGSDatum.ReadOnly = True
        Me.tbxUGSDatum.Size = New System.Drawing.Size(107, 20)
        Me.tbxUGSDatum.EvrovanDataBoundProzentBox = False
        Me.tbxUGSDatum.EvrovanFormatEnabled = False
        Me.tbxUGSDatum.EvrovanFormatString = "#,##0.000"
        Me.tbxUGSDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxUGSDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxUGSDatum.EvrovanOnFocusTextSelected = False
        Me.tbxUGSDatum.EvrovanProzentAusgabeAktivieren = False
        Me.tbxUGSDatum.EvrovanProzentText = "0,00000"
        Me.tbxUGSDatum.EvrovanSetDefaultValue = True
        Me.tbxUGSDatum.EvrovanWinContextMenuEnabled = True
        Me.tbxUGSDatum.TabIndex = 37
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(47, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(116, 17)
        Me.Label28.TabIndex = 107
        Me.Label28.Text = "Buchung"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnUGSStart
        '
        Me.btnUGSStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUGSStart.Location = New System.Drawing.Point(11, 372)
        Me.btnUGSStart.Name = "btnUGSStart"
        Me.btnUGSStart.Size = New System.Drawing.Size(458, 28)
        Me.btnUGSStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnUGSStart.EvrovanClickOnEnter = False
        Me.btnUGSStart.EvrovanImageKey = Nothing
        Me.btnUGSStart.TabIndex = 45
        Me.btnUGSStart.Text = "UGS Dateien auswählen und Verarbeitung starten"
        Me.btnUGSStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUGSStart.UseVisualStyleBackColor = True
        '
        'TabWartung
        '
        Me.TabWartung.Controls.Add(Me.btnImExport)
        Me.TabWartung.Controls.Add(Me.Label35)
        Me.TabWartung.Controls.Add(Me.cbxWartungHändler)
        Me.TabWartung.Controls.Add(Me.EvrovanButton6)
        Me.TabWartung.Controls.Add(Me.btnVKPreiseCheck)
        Me.TabWartung.Controls.Add(Me.btnEK_Preise)
        Me.TabWartung.Controls.Add(Me.btnEkPreiseCheck)
        Me.TabWartung.Controls.Add(Me.btnKonsistenzCheck)
        Me.TabWartung.Location = New System.Drawing.Point(4, 40)
        Me.TabWartung.Name = "TabWartung"
        Me.TabWartung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWartung.Size = New System.Drawing.Size(518, 426)
        Me.TabWartung.TabIndex = 4
        Me.TabWartung.Text = "Wartung"
        Me.TabWartung.UseVisualStyleBackColor = True
        '
        'btnImExport
        '
        Me.btnImExport.Location = New System.Drawing.Point(147, 364)
        Me.btnImExport.Name = "btnImExport"
        Me.btnImExport.Size = New System.Drawing.Size(226, 48)
        Me.btnImExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnImExport.EvrovanClickOnEnter = False
        Me.btnImExport.EvrovanImageKey = Nothing
        Me.btnImExport.TabIndex = 117
        Me.btnImExport.Text = "Exportieren / Importieren"
        Me.btnImExport.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label35.Location = New System.Drawing.Point(174, 161)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 13)
        Me.Label35.TabIndex = 116
        Me.Label35.Text = "Händler"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxWartungHändler
        '
        Me.cbxWartungHändler.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxWartungHändler.ArrowColor = System.Drawing.Color.Black
        Me.cbxWartungHändler.BackColor = System.Drawing.SystemColors.Control
        Me.cbxWartungHändler.BindedControl = Nothing
        Me.cbxWartungHändler.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.STANDARD
        Me.cbxWartungHändler.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxWartungHändler.ColumnNum = 4
        Me.cbxWartungHändler.ColumnWidth = "120; 40;100;120"
        Me.cbxWartungHändler.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxWartungHändler.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxWartungHändler.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxWartungHändler.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxWartungHändler.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxWartungHändler.DisplayMember = "Text"
        Me.cbxWartungHändler.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxWartungHändler.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxWartungHändler.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxWartungHändler.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxWartungHändler.DropDownWidth = 400
        Me.cbxWartungHändler.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxWartungHändler.GridLineHorizontal = False
        Me.cbxWartungHändler.GridLineVertical = False
        Me.cbxWartungHändler.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FromIndexTextModel
        Me.cbxWartungHändler.Location = New System.Drawing.Point(260, 153)
        Me.cbxWartungHändler.ManagingFastMouseMoving = True
        Me.cbxWartungHändler.ManagingFastMouseMovingInterval = 30
        Me.cbxWartungHändler.Name = "cbxWartungHändler"
        Me.cbxWartungHändler.SelectedItem = Nothing
        Me.cbxWartungHändler.SelectedValue = Nothing
        Me.cbxWartungHändler.Size = New System.Drawing.Size(107, 21)
        Me.cbxWartungHändler.TabIndex = 115
        '
        'EvrovanButton6
        '
        Me.EvrovanButton6.Location = New System.Drawing.Point(147, 310)
        Me.EvrovanButton6.Name = "EvrovanButton6"
        Me.EvrovanButton6.Size = New System.Drawing.Size(226, 48)
        Me.EvrovanButton6.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.EvrovanButton6.EvrovanClickOnEnter = False
        Me.EvrovanButton6.EvrovanImageKey = Nothing
        Me.EvrovanButton6.TabIndex = 51
        Me.EvrovanButton6.Text = "VK Preise neu kalkulieren"
        Me.EvrovanButton6.UseVisualStyleBackColor = True
        '
        'btnVKPreiseCheck
        '
        Me.btnVKPreiseCheck.Location = New System.Drawing.Point(147, 256)
        Me.btnVKPreiseCheck.Name = "btnVKPreiseCheck"
        Me.btnVKPreiseCheck.Size = New System.Drawing.Size(226, 48)
        Me.btnVKPreiseCheck.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVKPreiseCheck.EvrovanClickOnEnter = False
        Me.btnVKPreiseCheck.EvrovanImageKey = Nothing
        Me.btnVKPreiseCheck.TabIndex = 50
        Me.btnVKPreiseCheck.Text = "Kalkulierte VK Preise überprüfen"
        Me.btnVKPreiseCheck.UseVisualStyleBackColor = True
        '
        'btnEK_Preise
        '
        Me.btnEK_Preise.Location = New System.Drawing.Point(147, 180)
        Me.btnEK_Preise.Name = "btnEK_Preise"
        Me.btnEK_Preise.Size = New System.Drawing.Size(226, 48)
        Me.btnEK_Preise.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnEK_Preise.EvrovanClickOnEnter = False
        Me.btnEK_Preise.EvrovanImageKey = Nothing
        Me.btnEK_Preise.TabIndex = 49
        Me.btnEK_Preise.Text = "EK Preise neu kalkulieren"
        Me.btnEK_Preise.UseVisualStyleBackColor = True
        '
        'btnEkPreiseCheck
        '
        Me.btnEkPreiseCheck.Location = New System.Drawing.Point(147, 70)
        Me.btnEkPreiseCheck.Name = "btnEkPreiseCheck"
        Me.btnEkPreiseCheck.Size = New System.Drawing.Size(226, 48)
        Me.btnEkPreiseCheck.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnEkPreiseCheck.EvrovanClickOnEnter = False
        Me.btnEkPreiseCheck.EvrovanImageKey = Nothing
        Me.btnEkPreiseCheck.TabIndex = 48
        Me.btnEkPreiseCheck.Text = "Kalkulierte EK Preise / Artikel-Nettopreis  überprüfen"
        Me.btnEkPreiseCheck.UseVisualStyleBackColor = True
        '
        'btnKonsistenzCheck
        '
        Me.btnKonsistenzCheck.Location = New System.Drawing.Point(147, 16)
        Me.btnKonsistenzCheck.Name = "btnKonsistenzCheck"
        Me.btnKonsistenzCheck.Size = New System.Drawing.Size(226, 48)
        Me.btnKonsistenzCheck.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKonsistenzCheck.EvrovanClickOnEnter = False
        Me.btnKonsistenzCheck.EvrovanImageKey = Nothing
        Me.btnKonsistenzCheck.TabIndex = 46
        Me.btnKonsistenzCheck.Text = "Konsistenz Checken"
        Me.btnKonsistenzCheck.UseVisualStyleBackColor = True
        '
        'TabReferenzen
        '
        Me.TabReferenzen.Controls.Add(Me.grdReferenzen)
        Me.TabReferenzen.Location = New System.Drawing.Point(4, 40)
        Me.TabReferenzen.Name = "TabReferenzen"
        Me.TabReferenzen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabReferenzen.Size = New System.Drawing.Size(518, 426)
        Me.TabReferenzen.TabIndex = 5
        Me.TabReferenzen.Text = "Referenzen"
        Me.TabReferenzen.UseVisualStyleBackColor = True
        '
        'grdReferenzen
        '
        Me.grdReferenzen.AllowDrop = True
        Me.grdReferenzen.AllowUserToAddRows = False
        Me.grdReferenzen.AllowUserToDeleteRows = False
        Me.grdReferenzen.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdReferenzen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdReferenzen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdReferenzen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdReferenzen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdReferenzen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdReferenzen.Location = New System.Drawing.Point(11, 6)
        Me.grdReferenzen.MultiSelect = False
        Me.grdReferenzen.Name = "grdReferenzen"
        Me.grdReferenzen.ReadOnly = True
        Me.grdReferenzen.RowHeadersVisible = False
        Me.grdReferenzen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdReferenzen.Size = New System.Drawing.Size(494, 380)
        Me.grdReferenzen.TabIndex = 7
        Me.grdReferenzen.TabStop = False
        '
        'TabScanner
        '
        Me.TabScanner.Controls.Add(Me.btnLsSuche_Scanner)
        Me.TabScanner.Controls.Add(Me.tbxLieferscheinnummer_Scanner)
        Me.TabScanner.Controls.Add(Me.Label36)
        Me.TabScanner.Controls.Add(Me.tbxScannerDatum)
        Me.TabScanner.Controls.Add(Me.Label37)
        Me.TabScanner.Controls.Add(Me.cbxMobilerScanner)
        Me.TabScanner.Controls.Add(Me.cbxKommissionScanner)
        Me.TabScanner.Controls.Add(Me.btnScannerLesenStart)
        Me.TabScanner.Controls.Add(Me.Label30)
        Me.TabScanner.Controls.Add(Me.Label29)
        Me.TabScanner.Controls.Add(Me.grpScannerBuchungsart)
        Me.TabScanner.Location = New System.Drawing.Point(4, 40)
        Me.TabScanner.Name = "TabScanner"
        Me.TabScanner.Padding = New System.Windows.Forms.Padding(3)
        Me.TabScanner.Size = New System.Drawing.Size(518, 426)
        Me.TabScanner.TabIndex = 6
        Me.TabScanner.Text = "Scanner"
        Me.TabScanner.UseVisualStyleBackColor = True
        '
        'btnLsSuche_Scanner
        '
        Me.btnLsSuche_Scanner.Image = CType(resources.GetObject("btnLsSuche_Scanner.Image"), System.Drawing.Image)
        Me.btnLsSuche_Scanner.Location = New System.Drawing.Point(344, 171)
        Me.btnLsSuche_Scanner.Name = "btnLsSuche_Scanner"
        Me.btnLsSuche_Scanner.Size = New System.Drawing.Size(26, 24)
        Me.btnLsSuche_Scanner.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLsSuche_Scanner.EvrovanClickOnEnter = False
        Me.btnLsSuche_Scanner.EvrovanImageKey = "TabelleRot"
        Me.btnLsSuche_Scanner.TabIndex = 134
        Me.btnLsSuche_Scanner.Text = "..."
        Me.btnLsSuche_Scanner.UseVisualStyleBackColor = True
        '
        'tbxLieferscheinnummer_Scanner
        '
        Me.tbxLieferscheinnummer_Scanner.Location = New System.Drawing.Point(195, 173)
        Me.tbxLieferscheinnummer_Scanner.MaxLength = 15
        Me.tbxLieferscheinnummer_Scanner.Name = "tbxLieferscheinnummer_Scanner"
        Me.tbxLieferscheinnummer_Scanner.ReadOnly = True
        Me.tbxLieferscheinnummer_Scanner.Size = New System.Drawing.Size(145, 20)
        Me.tbxLieferscheinnummer_Scanner.EvrovanDataBoundProzentBox = False
        Me.tbxLieferscheinnummer_Scanner.EvrovanFormatEnabled = False
        Me.tbxLieferscheinnummer_Scanner.EvrovanFormatString = "#,##0.000"
        Me.tbxLieferscheinnummer_Scanner.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLieferscheinnummer_Scanner.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLieferscheinnummer_Scanner.EvrovanOnFocusTextSelected = False
        Me.tbxLieferscheinnummer_Scanner.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLieferscheinnummer_Scanner.EvrovanProzentText = "0,00000"
        Me.tbxLieferscheinnummer_Scanner.EvrovanSetDefaultValue = True
        Me.tbxLieferscheinnummer_Scanner.EvrovanWinContextMenuEnabled = True
        Me.tbxLieferscheinnummer_Scanner.TabIndex = 133
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(60, 176)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(129, 17)
        Me.Label36.TabIndex = 135
        Me.Label36.Text = "Lieferscheinnummer"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxScannerDatum
        '
        Me.tbxScannerDatum.Location = New System.Drawing.Point(195, 120)
        Me.tbxScannerDatum.MaxLength = 15
        Me.tbxScannerDatum.Name = "tbxScannerDatum"
        Me.tbxScannerDatum.ReadOnly = True
        Me.tbxScannerDatum.Size = New System.Drawing.Size(145, 20)
        Me.tbxScannerDatum.EvrovanDataBoundProzentBox = False
        Me.tbxScannerDatum.EvrovanFormatEnabled = False
        Me.tbxScannerDatum.EvrovanFormatString = "#,##0.000"
        Me.tbxScannerDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxScannerDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxScannerDatum.EvrovanOnFocusTextSelected = False
        Me.tbxScannerDatum.EvrovanProzentAusgabeAktivieren = False
        Me.tbxScannerDatum.EvrovanProzentText = "0,00000"
        Me.tbxScannerDatum.EvrovanSetDefaultValue = True
        Me.tbxScannerDatum.EvrovanWinContextMenuEnabled = True
        Me.tbxScannerDatum.TabIndex = 131
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(73, 123)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 17)
        Me.Label37.TabIndex = 132
        Me.Label37.Text = "Buchung"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbxMobilerScanner
        '
        Me.cbxMobilerScanner.FormattingEnabled = True
        Me.cbxMobilerScanner.Location = New System.Drawing.Point(195, 79)
        Me.cbxMobilerScanner.Name = "cbxMobilerScanner"
        Me.cbxMobilerScanner.Size = New System.Drawing.Size(145, 21)
        Me.cbxMobilerScanner.TabIndex = 55
        '
        'cbxKommissionScanner
        '
        Me.cbxKommissionScanner.FormattingEnabled = True
        Me.cbxKommissionScanner.Location = New System.Drawing.Point(195, 146)
        Me.cbxKommissionScanner.Name = "cbxKommissionScanner"
        Me.cbxKommissionScanner.Size = New System.Drawing.Size(145, 21)
        Me.cbxKommissionScanner.TabIndex = 57
    End Sub

End Class
