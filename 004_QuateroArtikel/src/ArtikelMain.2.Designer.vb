Partial Class ArtikelMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelMain))
        Me.Mwst.ColumnNum = 4
        Me.Mwst.ColumnWidth = "120; 40;100;120"
        Me.Mwst.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Mwst.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Mwst.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Mwst.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Mwst.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Mwst.DisplayMember = "Text"
        Me.Mwst.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Mwst.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Mwst.DropDownForeColor = System.Drawing.Color.Black
        Me.Mwst.DropDownStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle)
        Me.Mwst.DropDownWidth = 400
        Me.Mwst.GridLineColor = System.Drawing.Color.LightGray
        Me.Mwst.GridLineHorizontal = False
        Me.Mwst.GridLineVertical = False
        Me.Mwst.LoadingType = CType(0, Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo)
        Me.Mwst.Location = New System.Drawing.Point(261, 196)
        Me.Mwst.ManagingFastMouseMoving = True
        Me.Mwst.ManagingFastMouseMovingInterval = 30
        Me.Mwst.Name = "Mwst"
        Me.Mwst.SelectedItem = Nothing
        Me.Mwst.SelectedValue = Nothing
        Me.Mwst.Size = New System.Drawing.Size(96, 21)
        Me.Mwst.TabIndex = 470
        '
        'Bestellen_BeiHkz
        '
        Me.Bestellen_BeiHkz.AccessibleDescription = "Bestellen_BeiHkz"
        Me.Bestellen_BeiHkz.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Bestellen_BeiHkz.ArrowColor = System.Drawing.Color.Black
        Me.Bestellen_BeiHkz.BindedControl = Nothing
        Me.Bestellen_BeiHkz.BorderStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.TipiBordi)
        Me.Bestellen_BeiHkz.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Bestellen_BeiHkz.ColumnNum = 4
        Me.Bestellen_BeiHkz.ColumnWidth = "120; 40;100;120"
        Me.Bestellen_BeiHkz.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Bestellen_BeiHkz.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Bestellen_BeiHkz.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Bestellen_BeiHkz.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Bestellen_BeiHkz.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Bestellen_BeiHkz.DisplayMember = "Text"
        Me.Bestellen_BeiHkz.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Bestellen_BeiHkz.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Bestellen_BeiHkz.DropDownForeColor = System.Drawing.Color.Black
        Me.Bestellen_BeiHkz.DropDownStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle)
        Me.Bestellen_BeiHkz.DropDownWidth = 400
        Me.Bestellen_BeiHkz.GridLineColor = System.Drawing.Color.LightGray
        Me.Bestellen_BeiHkz.GridLineHorizontal = False
        Me.Bestellen_BeiHkz.GridLineVertical = False
        Me.Bestellen_BeiHkz.LoadingType = CType(0, Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo)
        Me.Bestellen_BeiHkz.Location = New System.Drawing.Point(261, 223)
        Me.Bestellen_BeiHkz.ManagingFastMouseMoving = True
        Me.Bestellen_BeiHkz.ManagingFastMouseMovingInterval = 30
        Me.Bestellen_BeiHkz.Name = "Bestellen_BeiHkz"
        Me.Bestellen_BeiHkz.SelectedItem = Nothing
        Me.Bestellen_BeiHkz.SelectedValue = Nothing
        Me.Bestellen_BeiHkz.Size = New System.Drawing.Size(96, 21)
        Me.Bestellen_BeiHkz.TabIndex = 480
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(363, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 13)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "Minuten"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(363, 74)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 13)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "Minuten"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bezUnterWarenText
        '
        Me.bezUnterWarenText.Location = New System.Drawing.Point(363, 48)
        Me.bezUnterWarenText.Name = "bezUnterWarenText"
        Me.bezUnterWarenText.Size = New System.Drawing.Size(96, 13)
        Me.bezUnterWarenText.TabIndex = 12
        Me.bezUnterWarenText.Text = "UnterWarenText"
        Me.bezUnterWarenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bezHauptWarenText
        '
        Me.bezHauptWarenText.Location = New System.Drawing.Point(363, 21)
        Me.bezHauptWarenText.Name = "bezHauptWarenText"
        Me.bezHauptWarenText.Size = New System.Drawing.Size(99, 13)
        Me.bezHauptWarenText.TabIndex = 11
        Me.bezHauptWarenText.Text = "HauptWarenText"
        Me.bezHauptWarenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EigeneLohnminuten
        '
        Me.EigeneLohnminuten.Location = New System.Drawing.Point(261, 93)
        Me.EigeneLohnminuten.Name = "EigeneLohnminuten"
        Me.EigeneLohnminuten.ReadOnly = True
        Me.EigeneLohnminuten.Size = New System.Drawing.Size(96, 20)
        Me.EigeneLohnminuten.EvrovanDataBoundProzentBox = False
        Me.EigeneLohnminuten.EvrovanFormatEnabled = False
        Me.EigeneLohnminuten.EvrovanFormatString = "#,##0.00"
        Me.EigeneLohnminuten.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.EigeneLohnminuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.EigeneLohnminuten.EvrovanOnFocusTextSelected = False
        Me.EigeneLohnminuten.EvrovanProzentAusgabeAktivieren = False
        Me.EigeneLohnminuten.EvrovanProzentText = "0,00000"
        Me.EigeneLohnminuten.EvrovanSetDefaultValue = True
        Me.EigeneLohnminuten.EvrovanWinContextMenuEnabled = True
        Me.EigeneLohnminuten.TabIndex = 430
        Me.EigeneLohnminuten.Text = "0"
        '
        'LohnMinuten
        '
        Me.LohnMinuten.Location = New System.Drawing.Point(261, 67)
        Me.LohnMinuten.Name = "LohnMinuten"
        Me.LohnMinuten.ReadOnly = True
        Me.LohnMinuten.Size = New System.Drawing.Size(96, 20)
        Me.LohnMinuten.EvrovanDataBoundProzentBox = False
        Me.LohnMinuten.EvrovanFormatEnabled = False
        Me.LohnMinuten.EvrovanFormatString = "#,##0.00"
        Me.LohnMinuten.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.LohnMinuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.LohnMinuten.EvrovanOnFocusTextSelected = False
        Me.LohnMinuten.EvrovanProzentAusgabeAktivieren = False
        Me.LohnMinuten.EvrovanProzentText = "0,00000"
        Me.LohnMinuten.EvrovanSetDefaultValue = True
        Me.LohnMinuten.EvrovanWinContextMenuEnabled = True
        Me.LohnMinuten.TabIndex = 420
        Me.LohnMinuten.Text = "0"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(183, 204)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Mwst"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(143, 231)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Bestellen bei"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(138, 153)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Mengeneinheit"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(154, 179)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(101, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Positionsart"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(167, 127)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Preis per"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(118, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(137, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Lohnminuten eigen"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(118, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(137, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Lohnminuten fremd"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(120, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Unterwarengruppe"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(117, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(138, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Hauptwarengruppe"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabLangtext
        '
        Me.tabLangtext.Controls.Add(Me.lblLangTextImmerDrucken)
        Me.tabLangtext.Controls.Add(Me.LangTextImmerDrucken)
        Me.tabLangtext.Controls.Add(Me.btnTextFormatieren)
        Me.tabLangtext.Controls.Add(Me.LangTextAuswahl)
        Me.tabLangtext.Controls.Add(Me.Label16)
        Me.tabLangtext.Controls.Add(Me.EvrovanRTFToolLeiste1)
        Me.tabLangtext.Location = New System.Drawing.Point(4, 40)
        Me.tabLangtext.Name = "tabLangtext"
        Me.tabLangtext.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLangtext.Size = New System.Drawing.Size(612, 632)
        Me.tabLangtext.TabIndex = 1
        Me.tabLangtext.Text = "Langtext"
        Me.tabLangtext.UseVisualStyleBackColor = True
        '
        'lblLangTextImmerDrucken
        '
        Me.lblLangTextImmerDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLangTextImmerDrucken.Location = New System.Drawing.Point(156, 601)
        Me.lblLangTextImmerDrucken.Name = "lblLangTextImmerDrucken"
        Me.lblLangTextImmerDrucken.Size = New System.Drawing.Size(145, 15)
        Me.lblLangTextImmerDrucken.EvrovanWährungAnzeigen = False
        Me.lblLangTextImmerDrucken.TabIndex = 331
        Me.lblLangTextImmerDrucken.Text = "Langtext immer drucken"
        Me.lblLangTextImmerDrucken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LangTextImmerDrucken
        '
        Me.LangTextImmerDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LangTextImmerDrucken.AutoSize = True
        Me.LangTextImmerDrucken.Location = New System.Drawing.Point(307, 601)
        Me.LangTextImmerDrucken.Name = "LangTextImmerDrucken"
        Me.LangTextImmerDrucken.Size = New System.Drawing.Size(15, 14)
        Me.LangTextImmerDrucken.TabIndex = 332
        Me.LangTextImmerDrucken.UseVisualStyleBackColor = True
        '
        'btnTextFormatieren
        '
        Me.btnTextFormatieren.Location = New System.Drawing.Point(14, 6)
        Me.btnTextFormatieren.Name = "btnTextFormatieren"
        Me.btnTextFormatieren.Size = New System.Drawing.Size(137, 53)
        Me.btnTextFormatieren.EvrovanButtonSize = CType(0, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.btnTextFormatieren.EvrovanClickOnEnter = False
        Me.btnTextFormatieren.EvrovanImageKey = Nothing
        Me.btnTextFormatieren.TabIndex = 300
        Me.btnTextFormatieren.Text = "Langext formatieren"
        Me.btnTextFormatieren.UseVisualStyleBackColor = True
        '
        'LangTextAuswahl
        '
        Me.LangTextAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LangTextAuswahl.Controls.Add(Me.TabDatanorm)
        Me.LangTextAuswahl.Controls.Add(Me.TabEigen)
        Me.LangTextAuswahl.Location = New System.Drawing.Point(7, 65)
        Me.LangTextAuswahl.Name = "LangTextAuswahl"
        Me.LangTextAuswahl.SelectedIndex = 0
        Me.LangTextAuswahl.Size = New System.Drawing.Size(599, 522)
        Me.LangTextAuswahl.TabIndex = 34
        '
        'TabDatanorm
        '
        Me.TabDatanorm.Controls.Add(Me.Langtext)
        Me.TabDatanorm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabDatanorm.Location = New System.Drawing.Point(4, 22)
        Me.TabDatanorm.Name = "TabDatanorm"
        Me.TabDatanorm.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatanorm.Size = New System.Drawing.Size(591, 496)
        Me.TabDatanorm.TabIndex = 0
        Me.TabDatanorm.Text = "Datanorm"
        Me.TabDatanorm.UseVisualStyleBackColor = True
        '
        'Langtext
        '
        Me.Langtext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Langtext.BackColor = System.Drawing.SystemColors.Window
        Me.Langtext.Enabled = False
        Me.Langtext.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbCrLf & "\viewkind4\uc1\pard\f0\fs17\par" & vbCrLf & "}" & vbCrLf
        Me.Langtext.IsRTFText = False
        Me.Langtext.Location = New System.Drawing.Point(3, 6)
        Me.Langtext.Name = "Langtext"
        Me.Langtext.ReadOnly = True
        Me.Langtext.Size = New System.Drawing.Size(582, 484)
        Me.Langtext.TabIndex = 320
        Me.Langtext.Text = ""
        Me.Langtext.TextGeändert = False
        '
        'TabEigen
        '
        Me.TabEigen.Controls.Add(Me.Label8)
        Me.TabEigen.Controls.Add(Me.Label15)
        Me.TabEigen.Controls.Add(Me.Langtext_Eigen)
        Me.TabEigen.Location = New System.Drawing.Point(4, 22)
        Me.TabEigen.Name = "TabEigen"
        Me.TabEigen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEigen.Size = New System.Drawing.Size(591, 496)
        Me.TabEigen.TabIndex = 1
        Me.TabEigen.Text = "Eigen"
        Me.TabEigen.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(273, 469)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "F5 => Datanormtext übernehmen"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(116, 469)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "F4 => Kurztext übernehmen"
        '
        'Langtext_Eigen
        '
        Me.Langtext_Eigen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Langtext_Eigen.BackColor = System.Drawing.SystemColors.Window
        Me.Langtext_Eigen.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Langtext_Eigen.ForeColor = System.Drawing.Color.Black
        Me.Langtext_Eigen.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Arial;}}" & vbCrLf & "\viewkind4\uc1\pard\fs23\par" & vbCrLf & "}" & vbCrLf
        Me.Langtext_Eigen.IsRTFText = False
        Me.Langtext_Eigen.Location = New System.Drawing.Point(3, 6)
        Me.Langtext_Eigen.Name = "Langtext_Eigen"
        Me.Langtext_Eigen.ReadOnly = True
        Me.Langtext_Eigen.Size = New System.Drawing.Size(582, 448)
        Me.Langtext_Eigen.TabIndex = 340
        Me.Langtext_Eigen.Text = ""
        Me.Langtext_Eigen.TextGeändert = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(271, 2275)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "immer drucken"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanRTFToolLeiste1
        '
        Me.EvrovanRTFToolLeiste1.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanRTFToolLeiste1.Location = New System.Drawing.Point(157, 6)
        Me.EvrovanRTFToolLeiste1.Margin = New System.Windows.Forms.Padding(4)
        Me.EvrovanRTFToolLeiste1.Name = "EvrovanRTFToolLeiste1"
        Me.EvrovanRTFToolLeiste1.propVerändert = False
        Me.EvrovanRTFToolLeiste1.Size = New System.Drawing.Size(439, 59)
        Me.EvrovanRTFToolLeiste1.StartColor = "Black"
        Me.EvrovanRTFToolLeiste1.StartFont = Nothing
        Me.EvrovanRTFToolLeiste1.StartSize = Nothing
        Me.EvrovanRTFToolLeiste1.EvrovanRichTextBox = Me.Langtext_Eigen
        Me.EvrovanRTFToolLeiste1.TabIndex = 310
        Me.EvrovanRTFToolLeiste1.YouMustSave = False
        '
        'tabArtikel
        '
        Me.tabArtikel.Controls.Add(Me.grpBoxZuschlagPreise)
        Me.tabArtikel.Controls.Add(Me.GroupBox2)
        Me.tabArtikel.Controls.Add(Me.GroupBox1)
        Me.tabArtikel.Location = New System.Drawing.Point(4, 40)
        Me.tabArtikel.Name = "tabArtikel"
        Me.tabArtikel.Padding = New System.Windows.Forms.Padding(3)
        Me.tabArtikel.Size = New System.Drawing.Size(612, 632)
        Me.tabArtikel.TabIndex = 0
        Me.tabArtikel.Text = "Artikel"
        Me.tabArtikel.UseVisualStyleBackColor = True
        '
        'grpBoxZuschlagPreise
        '
        Me.grpBoxZuschlagPreise.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.txtZuschlagMulti_Regie)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.txtZuschlagMulti)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.lblKupferVorhanden)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.lblRegieZuschlag)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.lblAuftragZuschlag)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.lblZuschlagmultifest)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.ZuschlagVkKleinteile)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.ZuschlagVK)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.RegieZuschlagsMultiFest)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.AuftragZuschlagsMultiFest)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.bezZuschlagGruppenBezeichnung)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.Label13)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.ZuschlGr)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.lblZuschlagMulti)
        Me.grpBoxZuschlagPreise.Controls.Add(Me.Label6)
        Me.grpBoxZuschlagPreise.Location = New System.Drawing.Point(6, 382)
        Me.grpBoxZuschlagPreise.Name = "grpBoxZuschlagPreise"
        Me.grpBoxZuschlagPreise.Size = New System.Drawing.Size(566, 123)
        Me.grpBoxZuschlagPreise.TabIndex = 17
        Me.grpBoxZuschlagPreise.TabStop = False
        '
        'txtZuschlagMulti_Regie
        '
        Me.txtZuschlagMulti_Regie.Location = New System.Drawing.Point(381, 73)
        Me.txtZuschlagMulti_Regie.Name = "txtZuschlagMulti_Regie"
        Me.txtZuschlagMulti_Regie.Size = New System.Drawing.Size(39, 13)
        Me.txtZuschlagMulti_Regie.TabIndex = 36
        Me.txtZuschlagMulti_Regie.Text = "Multi"
        Me.txtZuschlagMulti_Regie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZuschlagMulti
        '
        Me.txtZuschlagMulti.Location = New System.Drawing.Point(248, 73)
        Me.txtZuschlagMulti.Name = "txtZuschlagMulti"
        Me.txtZuschlagMulti.Size = New System.Drawing.Size(39, 13)
        Me.txtZuschlagMulti.TabIndex = 35
        Me.txtZuschlagMulti.Text = "Multi"
        Me.txtZuschlagMulti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKupferVorhanden
        '
        Me.lblKupferVorhanden.BackColor = System.Drawing.Color.GreenYellow
        Me.lblKupferVorhanden.Location = New System.Drawing.Point(283, 19)
        Me.lblKupferVorhanden.Name = "lblKupferVorhanden"
        Me.lblKupferVorhanden.Size = New System.Drawing.Size(190, 25)
        Me.lblKupferVorhanden.TabIndex = 35
        Me.lblKupferVorhanden.Text = "Rohstoffzuschlag beachten"
        Me.lblKupferVorhanden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKupferVorhanden.Visible = False
        '
        'lblRegieZuschlag
        '
        Me.lblRegieZuschlag.Location = New System.Drawing.Point(289, 54)
        Me.lblRegieZuschlag.Name = "lblRegieZuschlag"
        Me.lblRegieZuschlag.Size = New System.Drawing.Size(88, 13)
        Me.lblRegieZuschlag.TabIndex = 30
        Me.lblRegieZuschlag.Text = "Regie"
        Me.lblRegieZuschlag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAuftragZuschlag
        '
        Me.lblAuftragZuschlag.Location = New System.Drawing.Point(157, 54)
        Me.lblAuftragZuschlag.Name = "lblAuftragZuschlag"
        Me.lblAuftragZuschlag.Size = New System.Drawing.Size(85, 14)
        Me.lblAuftragZuschlag.TabIndex = 29
        Me.lblAuftragZuschlag.Text = "Auftrag"
        Me.lblAuftragZuschlag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZuschlagmultifest
        '
        Me.lblZuschlagmultifest.Location = New System.Drawing.Point(381, 99)
        Me.lblZuschlagmultifest.Name = "lblZuschlagmultifest"
        Me.lblZuschlagmultifest.Size = New System.Drawing.Size(50, 17)
        Me.lblZuschlagmultifest.TabIndex = 28
        Me.lblZuschlagmultifest.Text = "fest"
        '
        'ZuschlagVkKleinteile
        '
        Me.ZuschlagVkKleinteile.Location = New System.Drawing.Point(292, 70)
        Me.ZuschlagVkKleinteile.Name = "ZuschlagVkKleinteile"
        Me.ZuschlagVkKleinteile.ReadOnly = True
        Me.ZuschlagVkKleinteile.Size = New System.Drawing.Size(83, 20)
        Me.ZuschlagVkKleinteile.EvrovanDataBoundProzentBox = False
        Me.ZuschlagVkKleinteile.EvrovanFormatEnabled = True
        Me.ZuschlagVkKleinteile.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVkKleinteile.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.ZuschlagVkKleinteile.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZuschlagVkKleinteile.EvrovanOnFocusTextSelected = False
        Me.ZuschlagVkKleinteile.EvrovanProzentAusgabeAktivieren = False
        Me.ZuschlagVkKleinteile.EvrovanProzentText = "0,00000"
        Me.ZuschlagVkKleinteile.EvrovanSetDefaultValue = True
        Me.ZuschlagVkKleinteile.EvrovanWinContextMenuEnabled = True
        Me.ZuschlagVkKleinteile.TabIndex = 190
        Me.ZuschlagVkKleinteile.Text = "0,00"
        '
        'ZuschlagVK
        '
        Me.ZuschlagVK.Location = New System.Drawing.Point(157, 70)
        Me.ZuschlagVK.Name = "ZuschlagVK"
        Me.ZuschlagVK.ReadOnly = True
        Me.ZuschlagVK.Size = New System.Drawing.Size(83, 20)
        Me.ZuschlagVK.EvrovanDataBoundProzentBox = False
        Me.ZuschlagVK.EvrovanFormatEnabled = True
        Me.ZuschlagVK.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVK.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.ZuschlagVK.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZuschlagVK.EvrovanOnFocusTextSelected = False
        Me.ZuschlagVK.EvrovanProzentAusgabeAktivieren = False
        Me.ZuschlagVK.EvrovanProzentText = "0,00000"
        Me.ZuschlagVK.EvrovanSetDefaultValue = True
        Me.ZuschlagVK.EvrovanWinContextMenuEnabled = True
        Me.ZuschlagVK.TabIndex = 180
        Me.ZuschlagVK.Text = "0,00"
        '
        'RegieZuschlagsMultiFest
        '
        Me.RegieZuschlagsMultiFest.Location = New System.Drawing.Point(292, 96)
        Me.RegieZuschlagsMultiFest.Name = "RegieZuschlagsMultiFest"
        Me.RegieZuschlagsMultiFest.ReadOnly = True
        Me.RegieZuschlagsMultiFest.Size = New System.Drawing.Size(83, 20)
        Me.RegieZuschlagsMultiFest.EvrovanDataBoundProzentBox = False
        Me.RegieZuschlagsMultiFest.EvrovanFormatEnabled = False
        Me.RegieZuschlagsMultiFest.EvrovanFormatString = "#,##0.00"
        Me.RegieZuschlagsMultiFest.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.RegieZuschlagsMultiFest.EvrovanOnFocusCursorOnTextEnd = False
        Me.RegieZuschlagsMultiFest.EvrovanOnFocusTextSelected = False
        Me.RegieZuschlagsMultiFest.EvrovanProzentAusgabeAktivieren = False
        Me.RegieZuschlagsMultiFest.EvrovanProzentText = "0,00000"
        Me.RegieZuschlagsMultiFest.EvrovanSetDefaultValue = True
        Me.RegieZuschlagsMultiFest.EvrovanWinContextMenuEnabled = True
        Me.RegieZuschlagsMultiFest.TabIndex = 210
        Me.RegieZuschlagsMultiFest.Text = "0"
        '
        'AuftragZuschlagsMultiFest
        '
        Me.AuftragZuschlagsMultiFest.Location = New System.Drawing.Point(157, 96)
        Me.AuftragZuschlagsMultiFest.Name = "AuftragZuschlagsMultiFest"
        Me.AuftragZuschlagsMultiFest.ReadOnly = True
        Me.AuftragZuschlagsMultiFest.Size = New System.Drawing.Size(83, 20)
        Me.AuftragZuschlagsMultiFest.EvrovanDataBoundProzentBox = False
        Me.AuftragZuschlagsMultiFest.EvrovanFormatEnabled = False
        Me.AuftragZuschlagsMultiFest.EvrovanFormatString = "#,##0.00"
        Me.AuftragZuschlagsMultiFest.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.AuftragZuschlagsMultiFest.EvrovanOnFocusCursorOnTextEnd = False
        Me.AuftragZuschlagsMultiFest.EvrovanOnFocusTextSelected = False
        Me.AuftragZuschlagsMultiFest.EvrovanProzentAusgabeAktivieren = False
        Me.AuftragZuschlagsMultiFest.EvrovanProzentText = "0,00000"
        Me.AuftragZuschlagsMultiFest.EvrovanSetDefaultValue = True
        Me.AuftragZuschlagsMultiFest.EvrovanWinContextMenuEnabled = True
        Me.AuftragZuschlagsMultiFest.TabIndex = 200
        Me.AuftragZuschlagsMultiFest.Text = "0"
        '
        'bezZuschlagGruppenBezeichnung
        '
        Me.bezZuschlagGruppenBezeichnung.Location = New System.Drawing.Point(247, 27)
        Me.bezZuschlagGruppenBezeichnung.Name = "bezZuschlagGruppenBezeichnung"
        Me.bezZuschlagGruppenBezeichnung.Size = New System.Drawing.Size(116, 13)
        Me.bezZuschlagGruppenBezeichnung.TabIndex = 20
        Me.bezZuschlagGruppenBezeichnung.Text = "bez"
        Me.bezZuschlagGruppenBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(70, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Zuschlag Vk"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ZuschlGr
        '
        Me.ZuschlGr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ZuschlGr.ArrowColor = System.Drawing.Color.Black
        Me.ZuschlGr.BindedControl = Nothing
        Me.ZuschlGr.BorderStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.TipiBordi)
        Me.ZuschlGr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ZuschlGr.ColumnNum = 4
        Me.ZuschlGr.ColumnWidth = "120; 40;100;120"
        Me.ZuschlGr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ZuschlGr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ZuschlGr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ZuschlGr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ZuschlGr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ZuschlGr.DisplayMember = "Text"
        Me.ZuschlGr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ZuschlGr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ZuschlGr.DropDownForeColor = System.Drawing.Color.Black
        Me.ZuschlGr.DropDownStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle)
        Me.ZuschlGr.DropDownWidth = 400
        Me.ZuschlGr.GridLineColor = System.Drawing.Color.LightGray
        Me.ZuschlGr.GridLineHorizontal = False
        Me.ZuschlGr.GridLineVertical = False
        Me.ZuschlGr.LoadingType = CType(0, Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo)
        Me.ZuschlGr.Location = New System.Drawing.Point(157, 19)
        Me.ZuschlGr.ManagingFastMouseMoving = True
        Me.ZuschlGr.ManagingFastMouseMovingInterval = 30
        Me.ZuschlGr.Name = "ZuschlGr"
        Me.ZuschlGr.SelectedItem = Nothing
        Me.ZuschlGr.SelectedValue = Nothing
        Me.ZuschlGr.Size = New System.Drawing.Size(83, 21)
        Me.ZuschlGr.TabIndex = 170
        '
        'lblZuschlagMulti
        '
        Me.lblZuschlagMulti.Location = New System.Drawing.Point(65, 99)
        Me.lblZuschlagMulti.Name = "lblZuschlagMulti"
        Me.lblZuschlagMulti.Size = New System.Drawing.Size(88, 13)
        Me.lblZuschlagMulti.TabIndex = 11
        Me.lblZuschlagMulti.Text = "Zuschlagmulti"
        Me.lblZuschlagMulti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(44, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Zuschlaggruppen"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnDatanormPreisEinblenden)
        Me.GroupBox2.Controls.Add(Me.Brutto)
        Me.GroupBox2.Controls.Add(Me.lblWerks)
        Me.GroupBox2.Controls.Add(Me.Netto)
        Me.GroupBox2.Controls.Add(Me.lblNetto)
        Me.GroupBox2.Controls.Add(Me.lblBrutto)
        Me.GroupBox2.Controls.Add(Me.Werks)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.VkListeFest)
        Me.GroupBox2.Controls.Add(Me.RabattGr)
        Me.GroupBox2.Controls.Add(Me.lblEkfest)
        Me.GroupBox2.Controls.Add(Me.ekfest)
        Me.GroupBox2.Controls.Add(Me.bezRabatt)
        Me.GroupBox2.Controls.Add(Me.bezRabattGruppenBezeichnung)
        Me.GroupBox2.Controls.Add(Me.EKMulti)
        Me.GroupBox2.Controls.Add(Me.EK)
        Me.GroupBox2.Controls.Add(Me.ListenVk)
        Me.GroupBox2.Controls.Add(Me.lblRabattGruppe)
        Me.GroupBox2.Controls.Add(Me.lblEkMulti)
        Me.GroupBox2.Controls.Add(Me.lblEK)
        Me.GroupBox2.Controls.Add(Me.lblVkListe)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 209)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 167)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'btnDatanormPreisEinblenden
        '
        Me.btnDatanormPreisEinblenden.Image = CType(resources.GetObject("btnDatanormPreisEinblenden.Image"), System.Drawing.Image)
        Me.btnDatanormPreisEinblenden.Location = New System.Drawing.Point(33, 32)
        Me.btnDatanormPreisEinblenden.Name = "btnDatanormPreisEinblenden"
        Me.btnDatanormPreisEinblenden.Size = New System.Drawing.Size(26, 24)
        Me.btnDatanormPreisEinblenden.EvrovanButtonSize = CType(1, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.btnDatanormPreisEinblenden.EvrovanClickOnEnter = False
        Me.btnDatanormPreisEinblenden.EvrovanImageKey = "Euro"
        Me.btnDatanormPreisEinblenden.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.btnDatanormPreisEinblenden, "Zeigt die Datanorm-Preisfelder zur Bearbeitung an")
        Me.btnDatanormPreisEinblenden.UseVisualStyleBackColor = True
        '
        'Brutto
        '
        Me.Brutto.ForeColor = System.Drawing.Color.Black
        Me.Brutto.Location = New System.Drawing.Point(158, 36)
        Me.Brutto.Name = "Brutto"
        Me.Brutto.ReadOnly = True
        Me.Brutto.Size = New System.Drawing.Size(84, 20)
        Me.Brutto.EvrovanDataBoundProzentBox = False
        Me.Brutto.EvrovanFormatEnabled = True
        Me.Brutto.EvrovanFormatString = "#,##0.00"
        Me.Brutto.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Brutto.EvrovanOnFocusCursorOnTextEnd = False
        Me.Brutto.EvrovanOnFocusTextSelected = False
        Me.Brutto.EvrovanProzentAusgabeAktivieren = False
        Me.Brutto.EvrovanProzentText = "0,00000"
        Me.Brutto.EvrovanSetDefaultValue = True
        Me.Brutto.EvrovanWinContextMenuEnabled = True
        Me.Brutto.TabIndex = 90
        Me.Brutto.Text = "0,00"
        Me.Brutto.Visible = False
        '
        'lblWerks
        '
        Me.lblWerks.Location = New System.Drawing.Point(248, 20)
        Me.lblWerks.Name = "lblWerks"
        Me.lblWerks.Size = New System.Drawing.Size(84, 13)
        Me.lblWerks.TabIndex = 33
        Me.lblWerks.Text = "Werkspreis"
        Me.lblWerks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWerks.Visible = False
        '
        'Netto
        '
        Me.Netto.Location = New System.Drawing.Point(68, 36)
        Me.Netto.Name = "Netto"
        Me.Netto.ReadOnly = True
        Me.Netto.Size = New System.Drawing.Size(81, 20)
        Me.Netto.EvrovanDataBoundProzentBox = False
        Me.Netto.EvrovanFormatEnabled = True
        Me.Netto.EvrovanFormatString = "#,##0.00"
        Me.Netto.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Netto.EvrovanOnFocusCursorOnTextEnd = False
        Me.Netto.EvrovanOnFocusTextSelected = False
        Me.Netto.EvrovanProzentAusgabeAktivieren = False
        Me.Netto.EvrovanProzentText = "0,00000"
        Me.Netto.EvrovanSetDefaultValue = True
        Me.Netto.EvrovanWinContextMenuEnabled = True
        Me.Netto.TabIndex = 80
        Me.Netto.Text = "0,00"
        Me.Netto.Visible = False
        '
        'lblNetto
        '
        Me.lblNetto.Location = New System.Drawing.Point(65, 20)
        Me.lblNetto.Name = "lblNetto"
        Me.lblNetto.Size = New System.Drawing.Size(84, 13)
        Me.lblNetto.TabIndex = 31
        Me.lblNetto.Text = "Nettopreis"
        Me.lblNetto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNetto.Visible = False
        '
        'lblBrutto
        '
        Me.lblBrutto.Location = New System.Drawing.Point(155, 20)
        Me.lblBrutto.Name = "lblBrutto"
        Me.lblBrutto.Size = New System.Drawing.Size(85, 13)
        Me.lblBrutto.TabIndex = 29
        Me.lblBrutto.Text = "Bruttopreis"
        Me.lblBrutto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBrutto.Visible = False
        '
        'Werks
        '
        Me.Werks.Location = New System.Drawing.Point(251, 36)
        Me.Werks.Name = "Werks"
        Me.Werks.ReadOnly = True
        Me.Werks.Size = New System.Drawing.Size(84, 20)
        Me.Werks.EvrovanDataBoundProzentBox = False
        Me.Werks.EvrovanFormatEnabled = True
        Me.Werks.EvrovanFormatString = "#,##0.00"
        Me.Werks.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Werks.EvrovanOnFocusCursorOnTextEnd = False
        Me.Werks.EvrovanOnFocusTextSelected = False
        Me.Werks.EvrovanProzentAusgabeAktivieren = False
        Me.Werks.EvrovanProzentText = "0,00000"
        Me.Werks.EvrovanSetDefaultValue = True
        Me.Werks.EvrovanWinContextMenuEnabled = True
        Me.Werks.TabIndex = 100
        Me.Werks.Text = "0,00"
        Me.Werks.Visible = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(247, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 16)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "fest"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VkListeFest
        '
        Me.VkListeFest.AutoSize = True
        Me.VkListeFest.Location = New System.Drawing.Point(292, 65)
        Me.VkListeFest.Name = "VkListeFest"
        Me.VkListeFest.Size = New System.Drawing.Size(15, 14)
        Me.VkListeFest.TabIndex = 120
        Me.VkListeFest.UseVisualStyleBackColor = True
        '
        'RabattGr
        '
        Me.RabattGr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr.ArrowColor = System.Drawing.Color.Black
        Me.RabattGr.BindedControl = Nothing
        Me.RabattGr.BorderStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.TipiBordi)
        Me.RabattGr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.RabattGr.ColumnNum = 4
        Me.RabattGr.ColumnWidth = "120; 40;100;120"
        Me.RabattGr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.RabattGr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.RabattGr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.RabattGr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.RabattGr.DisplayMember = "Text"
        Me.RabattGr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RabattGr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.RabattGr.DropDownForeColor = System.Drawing.Color.Black
        Me.RabattGr.DropDownStyle = CType(0, Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle)
        Me.RabattGr.DropDownWidth = 400
        Me.RabattGr.GridLineColor = System.Drawing.Color.LightGray
        Me.RabattGr.GridLineHorizontal = False
        Me.RabattGr.GridLineVertical = False
        Me.RabattGr.LoadingType = CType(0, Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo)
        Me.RabattGr.Location = New System.Drawing.Point(157, 88)
        Me.RabattGr.ManagingFastMouseMoving = True
        Me.RabattGr.ManagingFastMouseMovingInterval = 30
        Me.RabattGr.Name = "RabattGr"
        Me.RabattGr.SelectedItem = Nothing
        Me.RabattGr.SelectedValue = Nothing
        Me.RabattGr.Size = New System.Drawing.Size(83, 21)
        Me.RabattGr.TabIndex = 130
        '
        'lblEkfest
        '
        Me.lblEkfest.Location = New System.Drawing.Point(247, 141)
        Me.lblEkfest.Name = "lblEkfest"
        Me.lblEkfest.Size = New System.Drawing.Size(39, 16)
        Me.lblEkfest.TabIndex = 25
        Me.lblEkfest.Text = "fest"
        Me.lblEkfest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ekfest
        '
        Me.ekfest.AutoSize = True
        Me.ekfest.Location = New System.Drawing.Point(292, 141)
        Me.ekfest.Name = "ekfest"
        Me.ekfest.Size = New System.Drawing.Size(15, 14)
        Me.ekfest.TabIndex = 160
        Me.ekfest.UseVisualStyleBackColor = True
        '
        'bezRabatt
        '
        Me.bezRabatt.Location = New System.Drawing.Point(340, 92)
        Me.bezRabatt.Name = "bezRabatt"
        Me.bezRabatt.Size = New System.Drawing.Size(57, 13)
        Me.bezRabatt.TabIndex = 23
        Me.bezRabatt.Text = "Rabatt"
        Me.bezRabatt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bezRabattGruppenBezeichnung
        '
        Me.bezRabattGruppenBezeichnung.Location = New System.Drawing.Point(246, 92)
        Me.bezRabattGruppenBezeichnung.Name = "bezRabattGruppenBezeichnung"
        Me.bezRabattGruppenBezeichnung.Size = New System.Drawing.Size(86, 13)
        Me.bezRabattGruppenBezeichnung.TabIndex = 22
        Me.bezRabattGruppenBezeichnung.Text = "bez"
        '
        'EKMulti
        '
        Me.EKMulti.Location = New System.Drawing.Point(158, 115)
        Me.EKMulti.Name = "EKMulti"
        Me.EKMulti.ReadOnly = True
        Me.EKMulti.Size = New System.Drawing.Size(83, 20)
        Me.EKMulti.EvrovanDataBoundProzentBox = False
        Me.EKMulti.EvrovanFormatEnabled = True
        Me.EKMulti.EvrovanFormatString = "#,##0.00"
        Me.EKMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.EKMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.EKMulti.EvrovanOnFocusTextSelected = False
        Me.EKMulti.EvrovanProzentAusgabeAktivieren = False
        Me.EKMulti.EvrovanProzentText = "0,00000"
        Me.EKMulti.EvrovanSetDefaultValue = True
        Me.EKMulti.EvrovanWinContextMenuEnabled = True
        Me.EKMulti.TabIndex = 140
        Me.EKMulti.Text = "0,00"
        '
        'EK
        '
        Me.EK.Location = New System.Drawing.Point(158, 141)
        Me.EK.Name = "EK"
        Me.EK.ReadOnly = True
        Me.EK.Size = New System.Drawing.Size(83, 20)
        Me.EK.EvrovanDataBoundProzentBox = False
        Me.EK.EvrovanFormatEnabled = True
        Me.EK.EvrovanFormatString = "#,##0.00"
        Me.EK.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.EK.EvrovanOnFocusCursorOnTextEnd = False
        Me.EK.EvrovanOnFocusTextSelected = False
        Me.EK.EvrovanProzentAusgabeAktivieren = False
        Me.EK.EvrovanProzentText = "0,00000"
        Me.EK.EvrovanSetDefaultValue = True
        Me.EK.EvrovanWinContextMenuEnabled = True
        Me.EK.TabIndex = 150
        Me.EK.Text = "0,00"
        '
        'ListenVk
        '
        Me.ListenVk.Location = New System.Drawing.Point(158, 62)
        Me.ListenVk.Name = "ListenVk"
        Me.ListenVk.ReadOnly = True
        Me.ListenVk.Size = New System.Drawing.Size(83, 20)
        Me.ListenVk.EvrovanDataBoundProzentBox = False
        Me.ListenVk.EvrovanFormatEnabled = True
        Me.ListenVk.EvrovanFormatString = "#,##0.00"
        Me.ListenVk.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.ListenVk.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenVk.EvrovanOnFocusTextSelected = False
        Me.ListenVk.EvrovanProzentAusgabeAktivieren = False
        Me.ListenVk.EvrovanProzentText = "0,00000"
        Me.ListenVk.EvrovanSetDefaultValue = True
        Me.ListenVk.EvrovanWinContextMenuEnabled = True
        Me.ListenVk.TabIndex = 110
        Me.ListenVk.Text = "0,00"
        '
        'lblRabattGruppe
        '
        Me.lblRabattGruppe.Location = New System.Drawing.Point(6, 92)
        Me.lblRabattGruppe.Name = "lblRabattGruppe"
        Me.lblRabattGruppe.Size = New System.Drawing.Size(144, 13)
        Me.lblRabattGruppe.TabIndex = 7
        Me.lblRabattGruppe.Text = "Rabattgruppen"
        Me.lblRabattGruppe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEkMulti
        '
        Me.lblEkMulti.Location = New System.Drawing.Point(91, 118)
        Me.lblEkMulti.Name = "lblEkMulti"
        Me.lblEkMulti.Size = New System.Drawing.Size(61, 13)
        Me.lblEkMulti.TabIndex = 8
        Me.lblEkMulti.Text = "Ek-Multi"
        Me.lblEkMulti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEK
        '
        Me.lblEK.Location = New System.Drawing.Point(41, 144)
        Me.lblEK.Name = "lblEK"
        Me.lblEK.Size = New System.Drawing.Size(111, 13)
        Me.lblEK.TabIndex = 9
        Me.lblEK.Text = "EK über"
        Me.lblEK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVkListe
        '
        Me.lblVkListe.Location = New System.Drawing.Point(76, 66)
        Me.lblVkListe.Name = "lblVkListe"
        Me.lblVkListe.Size = New System.Drawing.Size(74, 13)
        Me.lblVkListe.TabIndex = 10
        Me.lblVkListe.Text = "Listen Vk"
        Me.lblVkListe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.VkMulti)
        Me.GroupBox1.Controls.Add(Me.Nummer)
        Me.GroupBox1.Controls.Add(Me.PreisArt)
        Me.GroupBox1.Controls.Add(Me.VKMultiKleinteile)
        Me.GroupBox1.Controls.Add(Me.Rab_ZuschlagGruppeKleinteile)
        Me.GroupBox1.Controls.Add(Me.Rab_ZuschlagGruppeAuftrag)
        Me.GroupBox1.Controls.Add(Me.bezHKZName)
        Me.GroupBox1.Controls.Add(Me.HKZ)
        Me.GroupBox1.Controls.Add(Me.Text3)
        Me.GroupBox1.Controls.Add(Me.Text2)
        Me.GroupBox1.Controls.Add(Me.Text1)
        Me.GroupBox1.Controls.Add(Me.MatchCode)
        Me.GroupBox1.Controls.Add(Me.Artikelnummer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.BestellNr)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 197)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'VkMulti
        '
        Me.VkMulti.BackColor = System.Drawing.Color.Red
        Me.VkMulti.Location = New System.Drawing.Point(328, 61)
        Me.VkMulti.Name = "VkMulti"
        Me.VkMulti.ReadOnly = True
        Me.VkMulti.Size = New System.Drawing.Size(83, 20)
        Me.VkMulti.EvrovanDataBoundProzentBox = False
        Me.VkMulti.EvrovanFormatEnabled = False
        Me.VkMulti.EvrovanFormatString = "#,##0.00"
        Me.VkMulti.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.VkMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.VkMulti.EvrovanOnFocusTextSelected = False
        Me.VkMulti.EvrovanProzentAusgabeAktivieren = False
        Me.VkMulti.EvrovanProzentText = "0,00000"
        Me.VkMulti.EvrovanSetDefaultValue = True
        Me.VkMulti.EvrovanWinContextMenuEnabled = True
        Me.VkMulti.TabIndex = 28
        Me.VkMulti.Text = "0"
        Me.VkMulti.Visible = False
        '
        'Nummer
        '
        Me.Nummer.BackColor = System.Drawing.Color.Red
        Me.Nummer.Location = New System.Drawing.Point(362, 39)
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        Me.Nummer.Size = New System.Drawing.Size(15, 20)
        Me.Nummer.EvrovanDataBoundProzentBox = False
        Me.Nummer.EvrovanFormatEnabled = False
        Me.Nummer.EvrovanFormatString = "#,##0.00"
        Me.Nummer.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Nummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.Nummer.EvrovanOnFocusTextSelected = False
        Me.Nummer.EvrovanProzentAusgabeAktivieren = False
        Me.Nummer.EvrovanProzentText = "0,00000"
        Me.Nummer.EvrovanSetDefaultValue = True
        Me.Nummer.EvrovanWinContextMenuEnabled = True
        Me.Nummer.TabIndex = 19
        Me.Nummer.Text = "0"
        Me.Nummer.Visible = False
        '
        'PreisArt
        '
        Me.PreisArt.BackColor = System.Drawing.Color.Red
        Me.PreisArt.Location = New System.Drawing.Point(328, 91)
        Me.PreisArt.Name = "PreisArt"
        Me.PreisArt.ReadOnly = True
        Me.PreisArt.Size = New System.Drawing.Size(83, 20)
        Me.PreisArt.EvrovanDataBoundProzentBox = False
        Me.PreisArt.EvrovanFormatEnabled = False
        Me.PreisArt.EvrovanFormatString = "#,##0.00"
        Me.PreisArt.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.PreisArt.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisArt.EvrovanOnFocusTextSelected = False
        Me.PreisArt.EvrovanProzentAusgabeAktivieren = False
        Me.PreisArt.EvrovanProzentText = "0,00000"
        Me.PreisArt.EvrovanSetDefaultValue = True
        Me.PreisArt.EvrovanWinContextMenuEnabled = True
        Me.PreisArt.TabIndex = 30
        Me.PreisArt.Text = "0"
        Me.PreisArt.Visible = False
        '
        'VKMultiKleinteile
        '
        Me.VKMultiKleinteile.BackColor = System.Drawing.Color.Red
        Me.VKMultiKleinteile.Location = New System.Drawing.Point(328, 39)
        Me.VKMultiKleinteile.Name = "VKMultiKleinteile"
        Me.VKMultiKleinteile.ReadOnly = True
        Me.VKMultiKleinteile.Size = New System.Drawing.Size(83, 20)
        Me.VKMultiKleinteile.EvrovanDataBoundProzentBox = False
        Me.VKMultiKleinteile.EvrovanFormatEnabled = False
        Me.VKMultiKleinteile.EvrovanFormatString = "#,##0.00"
        Me.VKMultiKleinteile.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.VKMultiKleinteile.EvrovanOnFocusCursorOnTextEnd = False
        Me.VKMultiKleinteile.EvrovanOnFocusTextSelected = False
        Me.VKMultiKleinteile.EvrovanProzentAusgabeAktivieren = False
        Me.VKMultiKleinteile.EvrovanProzentText = "0,00000"
        Me.VKMultiKleinteile.EvrovanSetDefaultValue = True
        Me.VKMultiKleinteile.EvrovanWinContextMenuEnabled = True
        Me.VKMultiKleinteile.TabIndex = 29
        Me.VKMultiKleinteile.Text = "0"
        Me.VKMultiKleinteile.Visible = False
        '
        'Rab_ZuschlagGruppeKleinteile
        '
        Me.Rab_ZuschlagGruppeKleinteile.BackColor = System.Drawing.Color.Red
        Me.Rab_ZuschlagGruppeKleinteile.Location = New System.Drawing.Point(328, 9)
        Me.Rab_ZuschlagGruppeKleinteile.Name = "Rab_ZuschlagGruppeKleinteile"
        Me.Rab_ZuschlagGruppeKleinteile.ReadOnly = True
        Me.Rab_ZuschlagGruppeKleinteile.Size = New System.Drawing.Size(83, 20)
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanDataBoundProzentBox = False
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanFormatEnabled = False
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanFormatString = "#,##0.00"
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanOnFocusCursorOnTextEnd = False
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanOnFocusTextSelected = False
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanProzentAusgabeAktivieren = False
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanProzentText = "0,00000"
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanSetDefaultValue = True
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanWinContextMenuEnabled = True
        Me.Rab_ZuschlagGruppeKleinteile.TabIndex = 31
        Me.Rab_ZuschlagGruppeKleinteile.Text = "0"
        Me.Rab_ZuschlagGruppeKleinteile.Visible = False
        '
        'Rab_ZuschlagGruppeAuftrag
        '
        Me.Rab_ZuschlagGruppeAuftrag.BackColor = System.Drawing.Color.Red
        Me.Rab_ZuschlagGruppeAuftrag.Location = New System.Drawing.Point(328, 35)
        Me.Rab_ZuschlagGruppeAuftrag.Name = "Rab_ZuschlagGruppeAuftrag"
        Me.Rab_ZuschlagGruppeAuftrag.ReadOnly = True
        Me.Rab_ZuschlagGruppeAuftrag.Size = New System.Drawing.Size(83, 20)

    End Sub

End Class
