Partial Class LagerMain
	Inherits Quatero.Basis.Forms.EvrovanForm

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart2()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LagerMain))
		Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
		Me.tbxDurchEK.EvrovanOnFocusTextSelected = False
		Me.tbxDurchEK.EvrovanProzentAusgabeAktivieren = False
		Me.tbxDurchEK.EvrovanProzentText = "0,00000"
		Me.tbxDurchEK.EvrovanSetDefaultValue = True
		Me.tbxDurchEK.EvrovanWinContextMenuEnabled = True
		Me.tbxDurchEK.TabIndex = 17
		Me.lblLethzterVk.Location = New System.Drawing.Point(92, 70)
		Me.lblLethzterVk.Name = "lblLethzterVk"
		Me.lblLethzterVk.Size = New System.Drawing.Size(101, 13)
		Me.lblLethzterVk.TabIndex = 114
		Me.lblLethzterVk.Text = "Listen Verkauf"
		Me.lblLethzterVk.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.tbxLetzterVK.Location = New System.Drawing.Point(199, 66)
		Me.tbxLetzterVK.MaxLength = 15
		Me.tbxLetzterVK.Name = "tbxLetzterVK"
		Me.tbxLetzterVK.ReadOnly = True
		Me.tbxLetzterVK.Size = New System.Drawing.Size(107, 20)
		Me.tbxLetzterVK.EvrovanDataBoundProzentBox = False
		Me.tbxLetzterVK.EvrovanFormatEnabled = True
		Me.tbxLetzterVK.EvrovanFormatString = "#,##0.00"
		Me.tbxLetzterVK.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxLetzterVK.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxLetzterVK.EvrovanOnFocusTextSelected = False
		Me.tbxLetzterVK.EvrovanProzentAusgabeAktivieren = False
		Me.tbxLetzterVK.EvrovanProzentText = "0,00000"
		Me.tbxLetzterVK.EvrovanSetDefaultValue = True
		Me.tbxLetzterVK.EvrovanWinContextMenuEnabled = True
		Me.tbxLetzterVK.TabIndex = 16
		Me.lblEinkauf.Location = New System.Drawing.Point(138, 19)
		Me.lblEinkauf.Name = "lblEinkauf"
		Me.lblEinkauf.Size = New System.Drawing.Size(55, 13)
		Me.lblEinkauf.TabIndex = 112
		Me.lblEinkauf.Text = "Einkauf"
		Me.lblEinkauf.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.tbxEk.Location = New System.Drawing.Point(199, 15)
		Me.tbxEk.MaxLength = 15
		Me.tbxEk.Name = "tbxEk"
		Me.tbxEk.ReadOnly = True
		Me.tbxEk.Size = New System.Drawing.Size(107, 20)
		Me.tbxEk.EvrovanDataBoundProzentBox = False
		Me.tbxEk.EvrovanFormatEnabled = True
		Me.tbxEk.EvrovanFormatString = "#,##0.00"
		Me.tbxEk.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxEk.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxEk.EvrovanOnFocusTextSelected = False
		Me.tbxEk.EvrovanProzentAusgabeAktivieren = False
		Me.tbxEk.EvrovanProzentText = "0,00000"
		Me.tbxEk.EvrovanSetDefaultValue = True
		Me.tbxEk.EvrovanWinContextMenuEnabled = True
		Me.tbxEk.TabIndex = 15
		Me.TabBewegung.Controls.Add(Me.BewegungSummen)
		Me.TabBewegung.Controls.Add(Me.grdBewegungen)
		Me.TabBewegung.Location = New System.Drawing.Point(4, 40)
		Me.TabBewegung.Name = "TabBewegung"
		Me.TabBewegung.Padding = New System.Windows.Forms.Padding(3)
		Me.TabBewegung.Size = New System.Drawing.Size(518, 426)
		Me.TabBewegung.TabIndex = 8
		Me.TabBewegung.Text = "Bewegungen"
		Me.TabBewegung.UseVisualStyleBackColor = True
		'
		'BewegungSummen
		'
		Me.BewegungSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
								   Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BewegungSummen.BackColor = System.Drawing.Color.Transparent
		Me.BewegungSummen.Location = New System.Drawing.Point(2, 399)
		Me.BewegungSummen.Margin = New System.Windows.Forms.Padding(4)
		Me.BewegungSummen.Name = "BewegungSummen"
		Me.BewegungSummen.ReferedDataGridView = Me.grdBewegungen
		Me.BewegungSummen.Size = New System.Drawing.Size(510, 25)
		Me.BewegungSummen.SummenLabelText = "Summen"
		Me.BewegungSummen.SummenLabelVisible = False
		Me.BewegungSummen.SummenLabelWidht = 60
		Me.BewegungSummen.TabIndex = 18
		'
		'grdBewegungen
		'
		Me.grdBewegungen.AllowUserToAddRows = False
		Me.grdBewegungen.AllowUserToDeleteRows = False
		Me.grdBewegungen.AllowUserToResizeRows = False
		Me.grdBewegungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
									Or System.Windows.Forms.AnchorStyles.Left) _
									Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grdBewegungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.grdBewegungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
		Me.grdBewegungen.Location = New System.Drawing.Point(2, 6)
		Me.grdBewegungen.Name = "grdBewegungen"
		Me.grdBewegungen.RowHeadersVisible = False
		Me.grdBewegungen.RowHeadersWidth = 60
		Me.grdBewegungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.grdBewegungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdBewegungen.ShowCellToolTips = False
		Me.grdBewegungen.Size = New System.Drawing.Size(510, 394)
		Me.grdBewegungen.EvrovanDGVColsNotInvisible = Nothing
		EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn1.Name = "EingangsDatum"
		EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn2.Name = "Zugang"
		EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn3.Name = "Abgang"
		EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn4.Name = "EK_Preis"
		EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn5.Name = "LieferscheinNr"
		EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn6.Name = "Lieferanten"
		EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn7.Name = "Kommission"
		EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn8.Name = "Mitarbeiter"
		EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn9.Name = "Kostenstelle"
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
		Me.grdBewegungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
		Me.grdBewegungen.EvrovanDGVEditColumns = Nothing
		Me.grdBewegungen.EvrovanDGVRegistryKey = "Lager_Bewegungen"
		Me.grdBewegungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
		Me.grdBewegungen.EvrovanDGVStyle = True
		Me.grdBewegungen.TabIndex = 16
		Me.grdBewegungen.TabStop = False
		Me.TabZuAb.Controls.Add(Me.Chk_IsRetoure)
		Me.TabZuAb.Controls.Add(Me.lbl_Retoure)
		Me.TabZuAb.Controls.Add(Me.tbx_KostenRetoure)
		Me.TabZuAb.Controls.Add(Me.grpKostenStelleZuAb)
		Me.TabZuAb.Controls.Add(Me.cbxKommission)
		Me.TabZuAb.Controls.Add(Me.btnRegal)
		Me.TabZuAb.Controls.Add(Me.btnBuchen)
		Me.TabZuAb.Controls.Add(Me.btnKommission)
		Me.TabZuAb.Controls.Add(Me.btnLSSuchen)
		Me.TabZuAb.Controls.Add(Me.tbxLieferscheinnummer)
		Me.TabZuAb.Controls.Add(Me.Label24)
		Me.TabZuAb.Controls.Add(Me.Label23)
		Me.TabZuAb.Controls.Add(Me.Label22)
		Me.TabZuAb.Controls.Add(Me.cbxLieferant)
		Me.TabZuAb.Controls.Add(Me.Label21)
		Me.TabZuAb.Controls.Add(Me.tbxBuchMenge)
		Me.TabZuAb.Controls.Add(Me.Label19)
		Me.TabZuAb.Controls.Add(Me.tbxEinkaufGesamt)
		Me.TabZuAb.Controls.Add(Me.tbxEinkaufEinzel)
		Me.TabZuAb.Controls.Add(Me.Label18)
		Me.TabZuAb.Controls.Add(Me.tbxBuchungsDatum)
		Me.TabZuAb.Controls.Add(Me.Label17)
		Me.TabZuAb.Controls.Add(Me.grpBuchungsart)
		Me.TabZuAb.Location = New System.Drawing.Point(4, 40)
		Me.TabZuAb.Name = "TabZuAb"
		Me.TabZuAb.Padding = New System.Windows.Forms.Padding(3)
		Me.TabZuAb.Size = New System.Drawing.Size(518, 426)
		Me.TabZuAb.TabIndex = 1
		Me.TabZuAb.Text = "Zu- / Abgang buchen"
		Me.TabZuAb.UseVisualStyleBackColor = True
		'
		'Chk_IsRetoure
		'
		Me.Chk_IsRetoure.AutoSize = True
		Me.Chk_IsRetoure.Location = New System.Drawing.Point(107, 233)
		Me.Chk_IsRetoure.Name = "Chk_IsRetoure"
		Me.Chk_IsRetoure.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Chk_IsRetoure.Size = New System.Drawing.Size(64, 17)
		Me.Chk_IsRetoure.TabIndex = 118
		Me.Chk_IsRetoure.Text = "Retoure"
		Me.ToolTip1.SetToolTip(Me.Chk_IsRetoure, "Aktivieren Sie die Möglichkeit, dass Sie die Lagerbewegung auch auf eine Kostenst" & _
				"elle buchen können")
		Me.Chk_IsRetoure.UseVisualStyleBackColor = True
		'
		'lbl_Retoure
		'
		Me.lbl_Retoure.Location = New System.Drawing.Point(169, 233)
		Me.lbl_Retoure.Name = "lbl_Retoure"
		Me.lbl_Retoure.Size = New System.Drawing.Size(50, 17)
		Me.lbl_Retoure.TabIndex = 120
		Me.lbl_Retoure.Text = "Kosten"
		Me.lbl_Retoure.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'tbx_KostenRetoure
		'
		Me.tbx_KostenRetoure.Location = New System.Drawing.Point(222, 230)
		Me.tbx_KostenRetoure.MaxLength = 15
		Me.tbx_KostenRetoure.Name = "tbx_KostenRetoure"
		Me.tbx_KostenRetoure.ReadOnly = True
		Me.tbx_KostenRetoure.Size = New System.Drawing.Size(81, 20)
		Me.tbx_KostenRetoure.EvrovanDataBoundProzentBox = False
		Me.tbx_KostenRetoure.EvrovanFormatEnabled = True
		Me.tbx_KostenRetoure.EvrovanFormatString = "#,##0.00"
		Me.tbx_KostenRetoure.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbx_KostenRetoure.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbx_KostenRetoure.EvrovanOnFocusTextSelected = False
		Me.tbx_KostenRetoure.EvrovanProzentAusgabeAktivieren = False
		Me.tbx_KostenRetoure.EvrovanProzentText = "0,00000"
		Me.tbx_KostenRetoure.EvrovanSetDefaultValue = True
		Me.tbx_KostenRetoure.EvrovanWinContextMenuEnabled = True
		Me.tbx_KostenRetoure.TabIndex = 119
		'
		'grpKostenStelleZuAb
		'
		Me.grpKostenStelleZuAb.Controls.Add(Me.btnVorgangSuchen_ZuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.cbxFakturaArt_ZuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.cbxKstStelle_ZuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.tbxMaterialSchein_ZuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.Label13)
		Me.grpKostenStelleZuAb.Controls.Add(Me.KstAktiv_ZuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.Label12)
		Me.grpKostenStelleZuAb.Controls.Add(Me.lblProjektRegie_ZuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.rdBtnRegie_zuAb)
		Me.grpKostenStelleZuAb.Controls.Add(Me.rdBtnProjekt_zuAb)
		Me.grpKostenStelleZuAb.Location = New System.Drawing.Point(6, 268)
		Me.grpKostenStelleZuAb.Name = "grpKostenStelleZuAb"
		Me.grpKostenStelleZuAb.Size = New System.Drawing.Size(500, 113)
		Me.grpKostenStelleZuAb.EvrovanScalingEnabled = True
		Me.grpKostenStelleZuAb.TabIndex = 112
		Me.grpKostenStelleZuAb.TabStop = False
		Me.grpKostenStelleZuAb.Text = "Kostenstelle buchen"
		'
		'btnVorgangSuchen_ZuAb
		'
		Me.btnVorgangSuchen_ZuAb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnVorgangSuchen_ZuAb.Image = CType(resources.GetObject("btnVorgangSuchen_ZuAb.Image"), System.Drawing.Image)
		Me.btnVorgangSuchen_ZuAb.Location = New System.Drawing.Point(252, 19)
		Me.btnVorgangSuchen_ZuAb.Name = "btnVorgangSuchen_ZuAb"
		Me.btnVorgangSuchen_ZuAb.Size = New System.Drawing.Size(26, 24)
		Me.btnVorgangSuchen_ZuAb.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
		Me.btnVorgangSuchen_ZuAb.EvrovanClickOnEnter = False
		Me.btnVorgangSuchen_ZuAb.EvrovanImageKey = "Suchen"
		Me.btnVorgangSuchen_ZuAb.TabIndex = 135
		Me.btnVorgangSuchen_ZuAb.Tag = "KstBuchen_zuAb"
		Me.btnVorgangSuchen_ZuAb.UseVisualStyleBackColor = True
		'
		'cbxFakturaArt_ZuAb
		'
		Me.cbxFakturaArt_ZuAb.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.cbxFakturaArt_ZuAb.ArrowColor = System.Drawing.Color.Black
		Me.cbxFakturaArt_ZuAb.BindedControl = Nothing
		Me.cbxFakturaArt_ZuAb.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Classico
		Me.cbxFakturaArt_ZuAb.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.cbxFakturaArt_ZuAb.ColumnNum = 4
		Me.cbxFakturaArt_ZuAb.ColumnWidth = "120; 40;100;120"
		Me.cbxFakturaArt_ZuAb.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.cbxFakturaArt_ZuAb.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.cbxFakturaArt_ZuAb.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.cbxFakturaArt_ZuAb.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.cbxFakturaArt_ZuAb.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.cbxFakturaArt_ZuAb.DisplayMember = "Text"
		Me.cbxFakturaArt_ZuAb.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.cbxFakturaArt_ZuAb.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.cbxFakturaArt_ZuAb.DropDownForeColor = System.Drawing.Color.Black
		Me.cbxFakturaArt_ZuAb.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Dropdown
		Me.cbxFakturaArt_ZuAb.DropDownWidth = 400
		Me.cbxFakturaArt_ZuAb.GridLineColor = System.Drawing.Color.LightGray
		Me.cbxFakturaArt_ZuAb.GridLineHorizontal = False
		Me.cbxFakturaArt_ZuAb.GridLineVertical = False
		Me.cbxFakturaArt_ZuAb.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
		Me.cbxFakturaArt_ZuAb.Location = New System.Drawing.Point(90, 54)
		Me.cbxFakturaArt_ZuAb.ManagingFastMouseMoving = True
		Me.cbxFakturaArt_ZuAb.ManagingFastMouseMovingInterval = 30
		Me.cbxFakturaArt_ZuAb.Name = "cbxFakturaArt_ZuAb"
		Me.cbxFakturaArt_ZuAb.SelectedItem = Nothing
		Me.cbxFakturaArt_ZuAb.SelectedValue = Nothing
		Me.cbxFakturaArt_ZuAb.Size = New System.Drawing.Size(145, 21)
		Me.cbxFakturaArt_ZuAb.TabIndex = 132
		Me.cbxFakturaArt_ZuAb.Tag = "KstBuchen_zuAb"
		'
		'cbxKstStelle_ZuAb
		'
		Me.cbxKstStelle_ZuAb.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.cbxKstStelle_ZuAb.ArrowColor = System.Drawing.Color.Black
		Me.cbxKstStelle_ZuAb.BindedControl = Nothing
		Me.cbxKstStelle_ZuAb.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Classico
		Me.cbxKstStelle_ZuAb.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.cbxKstStelle_ZuAb.ColumnNum = 4
		Me.cbxKstStelle_ZuAb.ColumnWidth = "120; 40;100;120"
		Me.cbxKstStelle_ZuAb.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.cbxKstStelle_ZuAb.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.cbxKstStelle_ZuAb.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.cbxKstStelle_ZuAb.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.cbxKstStelle_ZuAb.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.cbxKstStelle_ZuAb.DisplayMember = "Text"
		Me.cbxKstStelle_ZuAb.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.cbxKstStelle_ZuAb.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.cbxKstStelle_ZuAb.DropDownForeColor = System.Drawing.Color.Black
		Me.cbxKstStelle_ZuAb.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Dropdown
		Me.cbxKstStelle_ZuAb.DropDownWidth = 400
		Me.cbxKstStelle_ZuAb.GridLineColor = System.Drawing.Color.LightGray
		Me.cbxKstStelle_ZuAb.GridLineHorizontal = False
		Me.cbxKstStelle_ZuAb.GridLineVertical = False
		Me.cbxKstStelle_ZuAb.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
		Me.cbxKstStelle_ZuAb.Location = New System.Drawing.Point(90, 81)
		Me.cbxKstStelle_ZuAb.ManagingFastMouseMoving = True
		Me.cbxKstStelle_ZuAb.ManagingFastMouseMovingInterval = 30
		Me.cbxKstStelle_ZuAb.Name = "cbxKstStelle_ZuAb"
		Me.cbxKstStelle_ZuAb.SelectedItem = Nothing
		Me.cbxKstStelle_ZuAb.SelectedValue = Nothing
		Me.cbxKstStelle_ZuAb.Size = New System.Drawing.Size(145, 21)
		Me.cbxKstStelle_ZuAb.TabIndex = 131
		Me.cbxKstStelle_ZuAb.Tag = "KstBuchen_zuAb"
		'
		'tbxMaterialSchein_ZuAb
		'
		Me.tbxMaterialSchein_ZuAb.BackColor = System.Drawing.SystemColors.Window
		Me.tbxMaterialSchein_ZuAb.Location = New System.Drawing.Point(329, 82)
		Me.tbxMaterialSchein_ZuAb.MaxLength = 15
		Me.tbxMaterialSchein_ZuAb.Name = "tbxMaterialSchein_ZuAb"
		Me.tbxMaterialSchein_ZuAb.Size = New System.Drawing.Size(145, 20)
		Me.tbxMaterialSchein_ZuAb.EvrovanDataBoundProzentBox = False
		Me.tbxMaterialSchein_ZuAb.EvrovanFormatEnabled = False
		Me.tbxMaterialSchein_ZuAb.EvrovanFormatString = "#,##0.000"
		Me.tbxMaterialSchein_ZuAb.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxMaterialSchein_ZuAb.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxMaterialSchein_ZuAb.EvrovanOnFocusTextSelected = False
		Me.tbxMaterialSchein_ZuAb.EvrovanProzentAusgabeAktivieren = False
		Me.tbxMaterialSchein_ZuAb.EvrovanProzentText = "0,00000"
		Me.tbxMaterialSchein_ZuAb.EvrovanSetDefaultValue = True
		Me.tbxMaterialSchein_ZuAb.EvrovanWinContextMenuEnabled = True
		Me.tbxMaterialSchein_ZuAb.TabIndex = 113
		Me.tbxMaterialSchein_ZuAb.Tag = "KstBuchen_zuAb"
		'
		'Label13
		'
		Me.Label13.Location = New System.Drawing.Point(219, 85)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(104, 17)
		Me.Label13.TabIndex = 114
		Me.Label13.Text = "Materialschein"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'KstAktiv_ZuAb
		'
		Me.KstAktiv_ZuAb.AutoSize = True
		Me.KstAktiv_ZuAb.Location = New System.Drawing.Point(16, 21)
		Me.KstAktiv_ZuAb.Name = "KstAktiv_ZuAb"
		Me.KstAktiv_ZuAb.Size = New System.Drawing.Size(50, 17)
		Me.KstAktiv_ZuAb.TabIndex = 117
		Me.KstAktiv_ZuAb.Text = "Aktiv"
		Me.ToolTip1.SetToolTip(Me.KstAktiv_ZuAb, "Aktivieren Sie die Möglichkeit, dass Sie die Lagerbewegung auch auf eine Kostenst" & _
				"elle buchen können")
		Me.KstAktiv_ZuAb.UseVisualStyleBackColor = True
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.Label12.Location = New System.Drawing.Point(4, 82)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(80, 17)
		Me.Label12.TabIndex = 116
		Me.Label12.Text = "Kostenstelle"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblProjektRegie_ZuAb
		'
		Me.lblProjektRegie_ZuAb.BackColor = System.Drawing.Color.Transparent
		Me.lblProjektRegie_ZuAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.lblProjektRegie_ZuAb.Location = New System.Drawing.Point(20, 54)
		Me.lblProjektRegie_ZuAb.Name = "lblProjektRegie_ZuAb"
		Me.lblProjektRegie_ZuAb.Size = New System.Drawing.Size(64, 21)
		Me.lblProjektRegie_ZuAb.TabIndex = 114
		Me.lblProjektRegie_ZuAb.Text = "Projekt"
		Me.lblProjektRegie_ZuAb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'rdBtnRegie_zuAb
		'
		Me.rdBtnRegie_zuAb.AutoSize = True
		Me.rdBtnRegie_zuAb.Location = New System.Drawing.Point(182, 21)
		Me.rdBtnRegie_zuAb.Name = "rdBtnRegie_zuAb"
		Me.rdBtnRegie_zuAb.Size = New System.Drawing.Size(53, 17)
		Me.rdBtnRegie_zuAb.EvrovanRadionButtonValue = 2
		Me.rdBtnRegie_zuAb.TabIndex = 39
		Me.rdBtnRegie_zuAb.TabStop = True
		Me.rdBtnRegie_zuAb.Tag = "KstBuchen_zuAb"
		Me.rdBtnRegie_zuAb.Text = "Regie"
		Me.rdBtnRegie_zuAb.UseVisualStyleBackColor = True
		'
		'rdBtnProjekt_zuAb
		'
		Me.rdBtnProjekt_zuAb.AutoSize = True
		Me.rdBtnProjekt_zuAb.Location = New System.Drawing.Point(90, 21)
		Me.rdBtnProjekt_zuAb.Name = "rdBtnProjekt_zuAb"
		Me.rdBtnProjekt_zuAb.Size = New System.Drawing.Size(58, 17)
		Me.rdBtnProjekt_zuAb.EvrovanRadionButtonValue = 1
		Me.rdBtnProjekt_zuAb.TabIndex = 38
		Me.rdBtnProjekt_zuAb.TabStop = True
		Me.rdBtnProjekt_zuAb.Tag = "KstBuchen_zuAb"
		Me.rdBtnProjekt_zuAb.Text = "Projekt"
		Me.rdBtnProjekt_zuAb.UseVisualStyleBackColor = True
		'
		'cbxKommission
		'
		Me.cbxKommission.FormattingEnabled = True
		Me.cbxKommission.Location = New System.Drawing.Point(158, 205)
		Me.cbxKommission.Name = "cbxKommission"
		Me.cbxKommission.Size = New System.Drawing.Size(145, 21)
		Me.cbxKommission.TabIndex = 60
		'
		'btnRegal
		'
		Me.btnRegal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnRegal.Location = New System.Drawing.Point(333, 387)
		Me.btnRegal.Name = "btnRegal"
		Me.btnRegal.Size = New System.Drawing.Size(105, 32)
		Me.btnRegal.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
		Me.btnRegal.EvrovanClickOnEnter = False
		Me.btnRegal.EvrovanImageKey = Nothing
		Me.btnRegal.TabIndex = 11
		Me.btnRegal.TabStop = False
		Me.btnRegal.Text = "Regal anfahren"
		Me.btnRegal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnRegal.UseVisualStyleBackColor = True
		'
		'btnBuchen
		'
		Me.btnBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnBuchen.Location = New System.Drawing.Point(158, 387)
		Me.btnBuchen.Name = "btnBuchen"
		Me.btnBuchen.Size = New System.Drawing.Size(145, 32)
		Me.btnBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
		Me.btnBuchen.EvrovanClickOnEnter = False
		Me.btnBuchen.EvrovanImageKey = Nothing
		Me.btnBuchen.TabIndex = 31
		Me.btnBuchen.Text = "Buchen"
		Me.btnBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnBuchen.UseVisualStyleBackColor = True
		'
		'btnKommission
		'
		Me.btnKommission.Image = CType(resources.GetObject("btnKommission.Image"), System.Drawing.Image)
		Me.btnKommission.Location = New System.Drawing.Point(309, 202)
		Me.btnKommission.Name = "btnKommission"
		Me.btnKommission.Size = New System.Drawing.Size(26, 24)
		Me.btnKommission.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
		Me.btnKommission.EvrovanClickOnEnter = False
		Me.btnKommission.EvrovanImageKey = "Drucken"
		Me.btnKommission.TabIndex = 10
		Me.btnKommission.TabStop = False
		Me.btnKommission.UseVisualStyleBackColor = True
		Me.btnKommission.Visible = False
		'
		'btnLSSuchen
		'
		Me.btnLSSuchen.Image = CType(resources.GetObject("btnLSSuchen.Image"), System.Drawing.Image)
		Me.btnLSSuchen.Location = New System.Drawing.Point(309, 174)
		Me.btnLSSuchen.Name = "btnLSSuchen"
		Me.btnLSSuchen.Size = New System.Drawing.Size(26, 24)
		Me.btnLSSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
		Me.btnLSSuchen.EvrovanClickOnEnter = False
		Me.btnLSSuchen.EvrovanImageKey = "TabelleRot"
		Me.btnLSSuchen.TabIndex = 29
		Me.btnLSSuchen.Text = "..."
		Me.btnLSSuchen.UseVisualStyleBackColor = True
		'
		'tbxLieferscheinnummer
		'
		Me.tbxLieferscheinnummer.Location = New System.Drawing.Point(158, 178)
		Me.tbxLieferscheinnummer.MaxLength = 15
		Me.tbxLieferscheinnummer.Name = "tbxLieferscheinnummer"
		Me.tbxLieferscheinnummer.ReadOnly = True
		Me.tbxLieferscheinnummer.Size = New System.Drawing.Size(145, 20)
		Me.tbxLieferscheinnummer.EvrovanDataBoundProzentBox = False
		Me.tbxLieferscheinnummer.EvrovanFormatEnabled = False
		Me.tbxLieferscheinnummer.EvrovanFormatString = "#,##0.000"
		Me.tbxLieferscheinnummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxLieferscheinnummer.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxLieferscheinnummer.EvrovanOnFocusTextSelected = False
		Me.tbxLieferscheinnummer.EvrovanProzentAusgabeAktivieren = False
		Me.tbxLieferscheinnummer.EvrovanProzentText = "0,00000"
		Me.tbxLieferscheinnummer.EvrovanSetDefaultValue = True
		Me.tbxLieferscheinnummer.EvrovanWinContextMenuEnabled = True
		Me.tbxLieferscheinnummer.TabIndex = 28
		'
		'Label24
		'
		Me.Label24.Location = New System.Drawing.Point(23, 181)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(129, 17)
		Me.Label24.TabIndex = 59
		Me.Label24.Text = "Lieferscheinnummer"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.Label23.Location = New System.Drawing.Point(57, 208)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(95, 13)
		Me.Label23.TabIndex = 56
		Me.Label23.Text = "Kommission"
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.Transparent
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.Label22.Location = New System.Drawing.Point(57, 68)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(95, 13)
		Me.Label22.TabIndex = 54
		Me.Label22.Text = "Lieferant"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cbxLieferant
		'
		Me.cbxLieferant.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.cbxLieferant.ArrowColor = System.Drawing.Color.Black
		Me.cbxLieferant.BackColor = System.Drawing.SystemColors.Control
		Me.cbxLieferant.BindedControl = Nothing
		Me.cbxLieferant.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Classico
		Me.cbxLieferant.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.cbxLieferant.ColumnNum = 4
		Me.cbxLieferant.ColumnWidth = "120; 40;100;120"
		Me.cbxLieferant.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.cbxLieferant.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.cbxLieferant.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.cbxLieferant.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.cbxLieferant.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.cbxLieferant.DisplayMember = "Text"
		Me.cbxLieferant.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.cbxLieferant.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.cbxLieferant.DropDownForeColor = System.Drawing.Color.Black
		Me.cbxLieferant.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Dropdown
		Me.cbxLieferant.DropDownWidth = 400
		Me.cbxLieferant.GridLineColor = System.Drawing.Color.LightGray
		Me.cbxLieferant.GridLineHorizontal = False
		Me.cbxLieferant.GridLineVertical = False
		Me.cbxLieferant.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
		Me.cbxLieferant.Location = New System.Drawing.Point(158, 63)
		Me.cbxLieferant.ManagingFastMouseMoving = True
		Me.cbxLieferant.ManagingFastMouseMovingInterval = 30
		Me.cbxLieferant.Name = "cbxLieferant"
		Me.cbxLieferant.SelectedItem = Nothing
		Me.cbxLieferant.SelectedValue = Nothing
		Me.cbxLieferant.Size = New System.Drawing.Size(145, 21)
		Me.cbxLieferant.TabIndex = 22
		'
		'Label21
		'
		Me.Label21.Location = New System.Drawing.Point(23, 103)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(129, 17)
		Me.Label21.TabIndex = 30
		Me.Label21.Text = "Menge"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'tbxBuchMenge
		'
		Me.tbxBuchMenge.Location = New System.Drawing.Point(158, 100)
		Me.tbxBuchMenge.MaxLength = 15
		Me.tbxBuchMenge.Name = "tbxBuchMenge"
		Me.tbxBuchMenge.ReadOnly = True
		Me.tbxBuchMenge.Size = New System.Drawing.Size(107, 20)
		Me.tbxBuchMenge.EvrovanDataBoundProzentBox = False
		Me.tbxBuchMenge.EvrovanFormatEnabled = True
		Me.tbxBuchMenge.EvrovanFormatString = "#,##0.000"
		Me.tbxBuchMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxBuchMenge.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxBuchMenge.EvrovanOnFocusTextSelected = False
		Me.tbxBuchMenge.EvrovanProzentAusgabeAktivieren = False
		Me.tbxBuchMenge.EvrovanProzentText = "0,00000"
		Me.tbxBuchMenge.EvrovanSetDefaultValue = True
		Me.tbxBuchMenge.EvrovanWinContextMenuEnabled = True
		Me.tbxBuchMenge.TabIndex = 23
		'
		'Label19
		'
		Me.Label19.Location = New System.Drawing.Point(268, 129)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(16, 17)
		Me.Label19.TabIndex = 26
		Me.Label19.Text = "/"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'tbxEinkaufGesamt
		'
		Me.tbxEinkaufGesamt.Location = New System.Drawing.Point(290, 126)
		Me.tbxEinkaufGesamt.MaxLength = 15
		Me.tbxEinkaufGesamt.Name = "tbxEinkaufGesamt"
		Me.tbxEinkaufGesamt.ReadOnly = True
		Me.tbxEinkaufGesamt.Size = New System.Drawing.Size(107, 20)
		Me.tbxEinkaufGesamt.EvrovanDataBoundProzentBox = False
		Me.tbxEinkaufGesamt.EvrovanFormatEnabled = True
		Me.tbxEinkaufGesamt.EvrovanFormatString = "#,##0.00"
		Me.tbxEinkaufGesamt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxEinkaufGesamt.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxEinkaufGesamt.EvrovanOnFocusTextSelected = False
		Me.tbxEinkaufGesamt.EvrovanProzentAusgabeAktivieren = False
		Me.tbxEinkaufGesamt.EvrovanProzentText = "0,00000"
		Me.tbxEinkaufGesamt.EvrovanSetDefaultValue = True
		Me.tbxEinkaufGesamt.EvrovanWinContextMenuEnabled = True
		Me.tbxEinkaufGesamt.TabIndex = 25
		'
		'tbxEinkaufEinzel
		'
		Me.tbxEinkaufEinzel.Location = New System.Drawing.Point(158, 126)
		Me.tbxEinkaufEinzel.MaxLength = 15
		Me.tbxEinkaufEinzel.Name = "tbxEinkaufEinzel"
		Me.tbxEinkaufEinzel.ReadOnly = True
		Me.tbxEinkaufEinzel.Size = New System.Drawing.Size(107, 20)
		Me.tbxEinkaufEinzel.EvrovanDataBoundProzentBox = False
		Me.tbxEinkaufEinzel.EvrovanFormatEnabled = True
		Me.tbxEinkaufEinzel.EvrovanFormatString = "#,##0.00"
		Me.tbxEinkaufEinzel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxEinkaufEinzel.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxEinkaufEinzel.EvrovanOnFocusTextSelected = False
		Me.tbxEinkaufEinzel.EvrovanProzentAusgabeAktivieren = False
		Me.tbxEinkaufEinzel.EvrovanProzentText = "0,00000"
		Me.tbxEinkaufEinzel.EvrovanSetDefaultValue = True
		Me.tbxEinkaufEinzel.EvrovanWinContextMenuEnabled = True
		Me.tbxEinkaufEinzel.TabIndex = 24
		'
		'Label18
		'
		Me.Label18.Location = New System.Drawing.Point(3, 129)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(149, 17)
		Me.Label18.TabIndex = 24
		Me.Label18.Text = "Einkauf einzel / gesamt"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'tbxBuchungsDatum
		'
		Me.tbxBuchungsDatum.Location = New System.Drawing.Point(158, 152)
		Me.tbxBuchungsDatum.MaxLength = 15
		Me.tbxBuchungsDatum.Name = "tbxBuchungsDatum"
		Me.tbxBuchungsDatum.ReadOnly = True
		Me.tbxBuchungsDatum.Size = New System.Drawing.Size(107, 20)
		Me.tbxBuchungsDatum.EvrovanDataBoundProzentBox = False
		Me.tbxBuchungsDatum.EvrovanFormatEnabled = False
		Me.tbxBuchungsDatum.EvrovanFormatString = "#,##0.000"
		Me.tbxBuchungsDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxBuchungsDatum.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxBuchungsDatum.EvrovanOnFocusTextSelected = False
		Me.tbxBuchungsDatum.EvrovanProzentAusgabeAktivieren = False
		Me.tbxBuchungsDatum.EvrovanProzentText = "0,00000"
		Me.tbxBuchungsDatum.EvrovanSetDefaultValue = True
		Me.tbxBuchungsDatum.EvrovanWinContextMenuEnabled = True
		Me.tbxBuchungsDatum.TabIndex = 27
		'
		'Label17
		'
		Me.Label17.Location = New System.Drawing.Point(36, 155)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(116, 17)
		Me.Label17.TabIndex = 22
		Me.Label17.Text = "Buchhungsdatum"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'grpBuchungsart
		'
		Me.grpBuchungsart.Controls.Add(Me.EvrovanRadioButton2)
		Me.grpBuchungsart.Controls.Add(Me.EvrovanRadioButton1)
		Me.grpBuchungsart.Location = New System.Drawing.Point(6, 6)
		Me.grpBuchungsart.Name = "grpBuchungsart"
		Me.grpBuchungsart.Size = New System.Drawing.Size(500, 51)
		Me.grpBuchungsart.EvrovanScalingEnabled = True
		Me.grpBuchungsart.TabIndex = 0
		Me.grpBuchungsart.TabStop = False
		Me.grpBuchungsart.Text = "Buchungsart"
		'
		'EvrovanRadioButton2
		'
		Me.EvrovanRadioButton2.AutoSize = True
		Me.EvrovanRadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EvrovanRadioButton2.ForeColor = System.Drawing.Color.Red
		Me.EvrovanRadioButton2.Location = New System.Drawing.Point(330, 19)
		Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
		Me.EvrovanRadioButton2.Size = New System.Drawing.Size(153, 24)
		Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 2
		Me.EvrovanRadioButton2.TabIndex = 21
		Me.EvrovanRadioButton2.TabStop = True
		Me.EvrovanRadioButton2.Text = "Abgang buchen"
		Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
		'
		'EvrovanRadioButton1
		'
		Me.EvrovanRadioButton1.AutoSize = True
		Me.EvrovanRadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EvrovanRadioButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.EvrovanRadioButton1.Location = New System.Drawing.Point(17, 19)
		Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
		Me.EvrovanRadioButton1.Size = New System.Drawing.Size(152, 24)
		Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 1
		Me.EvrovanRadioButton1.TabIndex = 20
		Me.EvrovanRadioButton1.TabStop = True
		Me.EvrovanRadioButton1.Text = "Zugang buchen"
		Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
		'
		'TabUmbuchen
		'
		Me.TabUmbuchen.Controls.Add(Me.EvrovanGroupBox2)
		Me.TabUmbuchen.Location = New System.Drawing.Point(4, 40)
		Me.TabUmbuchen.Name = "TabUmbuchen"
		Me.TabUmbuchen.Padding = New System.Windows.Forms.Padding(3)
		Me.TabUmbuchen.Size = New System.Drawing.Size(518, 426)
		Me.TabUmbuchen.TabIndex = 2
		Me.TabUmbuchen.Text = "Umbuchen"
		Me.TabUmbuchen.UseVisualStyleBackColor = True
		'
		'EvrovanGroupBox2
		'
		Me.EvrovanGroupBox2.Controls.Add(Me.tbxBestandLagerUmbuchen)
		Me.EvrovanGroupBox2.Controls.Add(Me.Label33)
		Me.EvrovanGroupBox2.Controls.Add(Me.btnUmbuchen)
		Me.EvrovanGroupBox2.Controls.Add(Me.Label20)
		Me.EvrovanGroupBox2.Controls.Add(Me.tbxUmbuchenMenge)
		Me.EvrovanGroupBox2.Controls.Add(Me.Label26)
		Me.EvrovanGroupBox2.Controls.Add(Me.tbxUmbuchenDatum)
		Me.EvrovanGroupBox2.Controls.Add(Me.cbxUmbuchenLager)
		Me.EvrovanGroupBox2.Controls.Add(Me.Label25)
		Me.EvrovanGroupBox2.Location = New System.Drawing.Point(11, 18)
		Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
		Me.EvrovanGroupBox2.Size = New System.Drawing.Size(495, 199)
		Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
		Me.EvrovanGroupBox2.TabIndex = 106
		Me.EvrovanGroupBox2.TabStop = False
		'
		'tbxBestandLagerUmbuchen
		'
		Me.tbxBestandLagerUmbuchen.BackColor = System.Drawing.SystemColors.Control
		Me.tbxBestandLagerUmbuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.tbxBestandLagerUmbuchen.Location = New System.Drawing.Point(400, 70)
		Me.tbxBestandLagerUmbuchen.MaxLength = 15
		Me.tbxBestandLagerUmbuchen.Name = "tbxBestandLagerUmbuchen"
		Me.tbxBestandLagerUmbuchen.Size = New System.Drawing.Size(77, 20)
		Me.tbxBestandLagerUmbuchen.EvrovanDataBoundProzentBox = False
		Me.tbxBestandLagerUmbuchen.EvrovanFormatEnabled = True
		Me.tbxBestandLagerUmbuchen.EvrovanFormatString = "#,##0.000"
		Me.tbxBestandLagerUmbuchen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxBestandLagerUmbuchen.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxBestandLagerUmbuchen.EvrovanOnFocusTextSelected = True
		Me.tbxBestandLagerUmbuchen.EvrovanProzentAusgabeAktivieren = False
		Me.tbxBestandLagerUmbuchen.EvrovanProzentText = "0,00000"
		Me.tbxBestandLagerUmbuchen.EvrovanSetDefaultValue = True
		Me.tbxBestandLagerUmbuchen.EvrovanWinContextMenuEnabled = True
		Me.tbxBestandLagerUmbuchen.TabIndex = 104
		Me.tbxBestandLagerUmbuchen.Text = "0.000"
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.Color.Yellow
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.Label33.Location = New System.Drawing.Point(329, 72)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(65, 17)
		Me.Label33.TabIndex = 105
		Me.Label33.Text = "Bestand"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'btnUmbuchen
		'
		Me.btnUmbuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnUmbuchen.Location = New System.Drawing.Point(206, 121)
		Me.btnUmbuchen.Name = "btnUmbuchen"
		Me.btnUmbuchen.Size = New System.Drawing.Size(107, 70)
		Me.btnUmbuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
		Me.btnUmbuchen.EvrovanClickOnEnter = False
		Me.btnUmbuchen.EvrovanImageKey = Nothing
		Me.btnUmbuchen.TabIndex = 35
		Me.btnUmbuchen.Text = "Umbuchen"
		Me.btnUmbuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnUmbuchen.UseVisualStyleBackColor = True
		'
		'Label20
		'
		Me.Label20.Location = New System.Drawing.Point(71, 47)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(129, 17)
		Me.Label20.TabIndex = 102
		Me.Label20.Text = "Menge"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'tbxUmbuchenMenge
		'
		Me.tbxUmbuchenMenge.Location = New System.Drawing.Point(206, 44)
		Me.tbxUmbuchenMenge.MaxLength = 15
		Me.tbxUmbuchenMenge.Name = "tbxUmbuchenMenge"
		Me.tbxUmbuchenMenge.ReadOnly = True
		Me.tbxUmbuchenMenge.Size = New System.Drawing.Size(107, 20)
		Me.tbxUmbuchenMenge.EvrovanDataBoundProzentBox = False
		Me.tbxUmbuchenMenge.EvrovanFormatEnabled = True
		Me.tbxUmbuchenMenge.EvrovanFormatString = "#,##0.000"
		Me.tbxUmbuchenMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxUmbuchenMenge.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxUmbuchenMenge.EvrovanOnFocusTextSelected = False
		Me.tbxUmbuchenMenge.EvrovanProzentAusgabeAktivieren = False
		Me.tbxUmbuchenMenge.EvrovanProzentText = "0,00000"
		Me.tbxUmbuchenMenge.EvrovanSetDefaultValue = True
		Me.tbxUmbuchenMenge.EvrovanWinContextMenuEnabled = True
		Me.tbxUmbuchenMenge.TabIndex = 33
		'
		'Label26
		'
		Me.Label26.Location = New System.Drawing.Point(146, 22)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label26.Size = New System.Drawing.Size(50, 13)
		Me.Label26.TabIndex = 103
		Me.Label26.Text = "Lager"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tbxUmbuchenDatum
		'
		Me.tbxUmbuchenDatum.Location = New System.Drawing.Point(206, 70)
		Me.tbxUmbuchenDatum.MaxLength = 15
		Me.tbxUmbuchenDatum.Name = "tbxUmbuchenDatum"
		Me.tbxUmbuchenDatum.ReadOnly = True
		Me.tbxUmbuchenDatum.Size = New System.Drawing.Size(107, 20)
		Me.tbxUmbuchenDatum.EvrovanDataBoundProzentBox = False
		Me.tbxUmbuchenDatum.EvrovanFormatEnabled = False
		Me.tbxUmbuchenDatum.EvrovanFormatString = "#,##0.000"
		Me.tbxUmbuchenDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
		Me.tbxUmbuchenDatum.EvrovanOnFocusCursorOnTextEnd = False
		Me.tbxUmbuchenDatum.EvrovanOnFocusTextSelected = False
		Me.tbxUmbuchenDatum.EvrovanProzentAusgabeAktivieren = False
		Me.tbxUmbuchenDatum.EvrovanProzentText = "0,00000"
		Me.tbxUmbuchenDatum.EvrovanSetDefaultValue = True
		Me.tbxUmbuchenDatum.EvrovanWinContextMenuEnabled = True
		Me.tbxUmbuchenDatum.TabIndex = 34
		'
		'cbxUmbuchenLager
		'
		Me.cbxUmbuchenLager.FormattingEnabled = True
		Me.cbxUmbuchenLager.Location = New System.Drawing.Point(206, 17)
		Me.cbxUmbuchenLager.Name = "cbxUmbuchenLager"
		Me.cbxUmbuchenLager.Size = New System.Drawing.Size(107, 21)
		Me.cbxUmbuchenLager.TabIndex = 32
		'
		'Label25
		'
		Me.Label25.Location = New System.Drawing.Point(84, 73)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(116, 17)
		Me.Label25.TabIndex = 100
		Me.Label25.Text = "Buchhungsdatum"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'TabUGS
		'
		Me.TabUGS.Controls.Add(Me.EvrovanGroupBox3)
		Me.TabUGS.Controls.Add(Me.btnUGSStart)
		Me.TabUGS.Location = New System.Drawing.Point(4, 40)
		Me.TabUGS.Name = "TabUGS"
		Me.TabUGS.Padding = New System.Windows.Forms.Padding(3)
		Me.TabUGS.Size = New System.Drawing.Size(518, 426)
		Me.TabUGS.TabIndex = 3
		Me.TabUGS.Text = "UGS Schnittstelle"
		Me.TabUGS.UseVisualStyleBackColor = True
		'
		'EvrovanGroupBox3
		'
		Me.EvrovanGroupBox3.Controls.Add(Me.grpKostenStelleUGS)
		Me.EvrovanGroupBox3.Controls.Add(Me.cbxKommission_UGS)
		Me.EvrovanGroupBox3.Controls.Add(Me.btn_UGS_BisBestellnr)
		Me.EvrovanGroupBox3.Controls.Add(Me.btn_UGS_VonBestellnr)
		Me.EvrovanGroupBox3.Controls.Add(Me.btnKommissionDrucken_UGS)
		Me.EvrovanGroupBox3.Controls.Add(Me.btnLSSuchen_UGS)
		Me.EvrovanGroupBox3.Controls.Add(Me.tbxLieferscheinnummer_UGS)
		Me.EvrovanGroupBox3.Controls.Add(Me.Label27)
		Me.EvrovanGroupBox3.Controls.Add(Me.Label34)
		Me.EvrovanGroupBox3.Controls.Add(Me.grpUGS_LagerMengen)
		Me.EvrovanGroupBox3.Controls.Add(Me.lblAufLager)
		Me.EvrovanGroupBox3.Controls.Add(Me.lblVonLager)
		Me.EvrovanGroupBox3.Controls.Add(Me.tbxUGS_BisBestellNr)
		Me.EvrovanGroupBox3.Controls.Add(Me.tbxUGS_VonBestellNr)
		Me.EvrovanGroupBox3.Controls.Add(Me.lblUGS_VonBestellNr)
		Me.EvrovanGroupBox3.Controls.Add(Me.cbxUGS_BisHKZ)
		Me.EvrovanGroupBox3.Controls.Add(Me.lblUGS_VonHKZ)
		Me.EvrovanGroupBox3.Controls.Add(Me.cbxUGS_VonHKZ)
		Me.EvrovanGroupBox3.Controls.Add(Me.cbxUGSLagerAuf)
		Me.EvrovanGroupBox3.Controls.Add(Me.grpUGSArt)
		Me.EvrovanGroupBox3.Controls.Add(Me.tbxUGSDatum)
		Me.EvrovanGroupBox3.Controls.Add(Me.Label28)
		Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 6)
		Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
		Me.EvrovanGroupBox3.Size = New System.Drawing.Size(495, 360)
		Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
		Me.EvrovanGroupBox3.TabIndex = 111
		Me.EvrovanGroupBox3.TabStop = False
		'
		'grpKostenStelleUGS
		'
		Me.grpKostenStelleUGS.Controls.Add(Me.btnVorgangSuchen_UGS)
		Me.grpKostenStelleUGS.Controls.Add(Me.cbxFakturaArt_UGS)
		Me.grpKostenStelleUGS.Controls.Add(Me.cbxKstStelle_UGS)
	End Sub

End Class
