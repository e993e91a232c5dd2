Imports Quatero.Artikel.Daten
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank

Partial Public Class ArtikelMain
    Inherits EvrovanForm

#Region "Designer"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelMain))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.tbxVK_Rohstoff_Mit_1.EvrovanOnFocusTextSelected = False
        Me.tbxVK_Rohstoff_Mit_1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVK_Rohstoff_Mit_1.EvrovanProzentText = "0,00000"
        Me.tbxVK_Rohstoff_Mit_1.EvrovanSetDefaultValue = True
        Me.tbxVK_Rohstoff_Mit_1.EvrovanWinContextMenuEnabled = True
        Me.tbxVK_Rohstoff_Mit_1.TabIndex = 1535
        Me.tbxVK_Rohstoff_Mit_1.Text = "0,00"
        Me.Label68.Location = New System.Drawing.Point(162, 234)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(117, 13)
        Me.Label68.TabIndex = 1524
        Me.Label68.Text = "Listen VK 1 m"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbxVK_Rohstoff_Mit_100.Enabled = False
        Me.tbxVK_Rohstoff_Mit_100.Location = New System.Drawing.Point(385, 205)
        Me.tbxVK_Rohstoff_Mit_100.Name = "tbxVK_Rohstoff_Mit_100"
        Me.tbxVK_Rohstoff_Mit_100.ReadOnly = True
        Me.tbxVK_Rohstoff_Mit_100.Size = New System.Drawing.Size(81, 20)
        Me.tbxVK_Rohstoff_Mit_100.EvrovanDataBoundProzentBox = False
        Me.tbxVK_Rohstoff_Mit_100.EvrovanFormatEnabled = True
        Me.tbxVK_Rohstoff_Mit_100.EvrovanFormatString = "#,##0.00"
        Me.tbxVK_Rohstoff_Mit_100.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVK_Rohstoff_Mit_100.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVK_Rohstoff_Mit_100.EvrovanOnFocusTextSelected = False
        Me.tbxVK_Rohstoff_Mit_100.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVK_Rohstoff_Mit_100.EvrovanProzentText = "0,00000"
        Me.tbxVK_Rohstoff_Mit_100.EvrovanSetDefaultValue = True
        Me.tbxVK_Rohstoff_Mit_100.EvrovanWinContextMenuEnabled = True
        Me.tbxVK_Rohstoff_Mit_100.TabIndex = 1533
        Me.tbxVK_Rohstoff_Mit_100.Text = "0,00"
        Me.Label69.Location = New System.Drawing.Point(160, 208)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 13)
        Me.Label69.TabIndex = 1523
        Me.Label69.Text = "Listen Verkauf"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbxEK_Rohstoff_Mit.Enabled = False
        Me.tbxEK_Rohstoff_Mit.Location = New System.Drawing.Point(385, 179)
        Me.tbxEK_Rohstoff_Mit.Name = "tbxEK_Rohstoff_Mit"
        Me.tbxEK_Rohstoff_Mit.ReadOnly = True
        Me.tbxEK_Rohstoff_Mit.Size = New System.Drawing.Size(81, 20)
        Me.tbxEK_Rohstoff_Mit.EvrovanDataBoundProzentBox = False
        Me.tbxEK_Rohstoff_Mit.EvrovanFormatEnabled = True
        Me.tbxEK_Rohstoff_Mit.EvrovanFormatString = "#,##0.00"
        Me.tbxEK_Rohstoff_Mit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxEK_Rohstoff_Mit.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEK_Rohstoff_Mit.EvrovanOnFocusTextSelected = False
        Me.tbxEK_Rohstoff_Mit.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEK_Rohstoff_Mit.EvrovanProzentText = "0,00000"
        Me.tbxEK_Rohstoff_Mit.EvrovanSetDefaultValue = True
        Me.tbxEK_Rohstoff_Mit.EvrovanWinContextMenuEnabled = True
        Me.tbxEK_Rohstoff_Mit.TabIndex = 1531
        Me.tbxEK_Rohstoff_Mit.Text = "0,00"
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(213, 269)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(0, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 1503
        Me.grdRohstoffe.AllowUserToAddRows = False
        Me.grdRohstoffe.AllowUserToDeleteRows = False
        Me.grdRohstoffe.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdRohstoffe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdRohstoffe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRohstoffe.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdRohstoffe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRohstoffe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdRohstoffe.Location = New System.Drawing.Point(3, 6)
        Me.grdRohstoffe.MultiSelect = False
        Me.grdRohstoffe.Name = "grdRohstoffe"
        Me.grdRohstoffe.ReadOnly = True
        Me.grdRohstoffe.RowHeadersVisible = False
        Me.grdRohstoffe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRohstoffe.Size = New System.Drawing.Size(606, 131)
        Me.grdRohstoffe.TabIndex = 1501
        Me.tabHeatingLabel.Controls.Add(Me.EvrovanGroupBox3)
        Me.tabHeatingLabel.Location = New System.Drawing.Point(4, 40)
        Me.tabHeatingLabel.Name = "tabHeatingLabel"
        Me.tabHeatingLabel.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHeatingLabel.Size = New System.Drawing.Size(612, 632)
        Me.tabHeatingLabel.TabIndex = 14
        Me.tabHeatingLabel.Text = "Heizungslabel"
        Me.tabHeatingLabel.UseVisualStyleBackColor = True
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxHeating_LieferantID)
        Me.EvrovanGroupBox3.Controls.Add(Me.btnLieferantenIDAkt)
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxHeating_ProduktTyp)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxHeating_ProduktNummer)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label76)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label77)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 55)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(600, 125)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 93
        Me.EvrovanGroupBox3.TabStop = False
        Me.cbxHeating_LieferantID.FormattingEnabled = True
        Me.cbxHeating_LieferantID.Location = New System.Drawing.Point(159, 31)
        Me.cbxHeating_LieferantID.Name = "cbxHeating_LieferantID"
        Me.cbxHeating_LieferantID.Size = New System.Drawing.Size(376, 21)
        Me.cbxHeating_LieferantID.TabIndex = 1812
        Me.btnLieferantenIDAkt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLieferantenIDAkt.Image = CType(resources.GetObject("btnLieferantenIDAkt.Image"), System.Drawing.Image)
        Me.btnLieferantenIDAkt.Location = New System.Drawing.Point(541, 31)
        Me.btnLieferantenIDAkt.Name = "btnLieferantenIDAkt"
        Me.btnLieferantenIDAkt.Size = New System.Drawing.Size(26, 24)
        Me.btnLieferantenIDAkt.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLieferantenIDAkt.EvrovanClickOnEnter = False
        Me.btnLieferantenIDAkt.EvrovanImageKey = "Abgleich"
        Me.btnLieferantenIDAkt.TabIndex = 94
        Me.btnLieferantenIDAkt.Tag = "Daten"
        Me.ToolTip1.SetToolTip(Me.btnLieferantenIDAkt, "Aktualisiert die Liste der Lieferant IDs")
        Me.btnLieferantenIDAkt.UseVisualStyleBackColor = True
        Me.cbxHeating_ProduktTyp.FormattingEnabled = True
        Me.cbxHeating_ProduktTyp.Location = New System.Drawing.Point(159, 84)
        Me.cbxHeating_ProduktTyp.Name = "cbxHeating_ProduktTyp"
        Me.cbxHeating_ProduktTyp.Size = New System.Drawing.Size(376, 21)
        Me.cbxHeating_ProduktTyp.TabIndex = 1811
        Me.EvrovanLabel7.Location = New System.Drawing.Point(53, 83)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(100, 20)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 82
        Me.EvrovanLabel7.Text = "Produkttyp"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbxHeating_ProduktNummer.Location = New System.Drawing.Point(159, 57)
        Me.tbxHeating_ProduktNummer.MaxLength = 12
        Me.tbxHeating_ProduktNummer.Name = "tbxHeating_ProduktNummer"
        Me.tbxHeating_ProduktNummer.ReadOnly = True
        Me.tbxHeating_ProduktNummer.Size = New System.Drawing.Size(376, 20)
        Me.tbxHeating_ProduktNummer.EvrovanDataBoundProzentBox = False
        Me.tbxHeating_ProduktNummer.EvrovanFormatEnabled = False
        Me.tbxHeating_ProduktNummer.EvrovanFormatString = "#,##0.00"
        Me.tbxHeating_ProduktNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHeating_ProduktNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHeating_ProduktNummer.EvrovanOnFocusTextSelected = False
        Me.tbxHeating_ProduktNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHeating_ProduktNummer.EvrovanProzentText = "0,00000"
        Me.tbxHeating_ProduktNummer.EvrovanSetDefaultValue = True
        Me.tbxHeating_ProduktNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxHeating_ProduktNummer.TabIndex = 1810
        Me.Label76.Location = New System.Drawing.Point(34, 34)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(119, 17)
        Me.Label76.TabIndex = 85
        Me.Label76.Text = "LieferantID"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label77.Location = New System.Drawing.Point(34, 60)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(119, 17)
        Me.Label77.TabIndex = 87
        Me.Label77.Text = "Produktnummer"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.tabMerkmale.Controls.Add(Me.grpMerkmale)
        Me.tabMerkmale.Location = New System.Drawing.Point(4, 40)
        Me.tabMerkmale.Name = "tabMerkmale"
        Me.tabMerkmale.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMerkmale.Size = New System.Drawing.Size(612, 632)
        Me.tabMerkmale.TabIndex = 15
        Me.tabMerkmale.Text = "Merkmale"
        Me.tabMerkmale.UseVisualStyleBackColor = True
        Me.grpMerkmale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMerkmale.Controls.Add(Me.Merkmale_DatenMinus)
        Me.grpMerkmale.Controls.Add(Me.Merkmale_DatenPlus)
        Me.grpMerkmale.Controls.Add(Me.bNavMerkmale)
        Me.grpMerkmale.Controls.Add(Me.grdMerkmale)
        Me.grpMerkmale.Location = New System.Drawing.Point(3, 6)
        Me.grpMerkmale.Name = "grpMerkmale"
        Me.grpMerkmale.Size = New System.Drawing.Size(603, 637)
        Me.grpMerkmale.EvrovanScalingEnabled = True
        Me.grpMerkmale.TabIndex = 23
        Me.grpMerkmale.TabStop = False
        Me.grpMerkmale.Text = "Merkmale"
        Me.Merkmale_DatenMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Merkmale_DatenMinus.Image = CType(resources.GetObject("Merkmale_DatenMinus.Image"), System.Drawing.Image)
        Me.Merkmale_DatenMinus.Location = New System.Drawing.Point(39, 600)
        Me.Merkmale_DatenMinus.Name = "Merkmale_DatenMinus"
        Me.Merkmale_DatenMinus.Size = New System.Drawing.Size(26, 24)
        Me.Merkmale_DatenMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Merkmale_DatenMinus.EvrovanClickOnEnter = False
        Me.Merkmale_DatenMinus.EvrovanImageKey = "Minus"
        Me.Merkmale_DatenMinus.TabIndex = 25
        Me.Merkmale_DatenMinus.UseVisualStyleBackColor = True
        Me.Merkmale_DatenPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Merkmale_DatenPlus.Image = CType(resources.GetObject("Merkmale_DatenPlus.Image"), System.Drawing.Image)
        Me.Merkmale_DatenPlus.Location = New System.Drawing.Point(9, 600)
        Me.Merkmale_DatenPlus.Name = "Merkmale_DatenPlus"
        Me.Merkmale_DatenPlus.Size = New System.Drawing.Size(26, 24)
        Me.Merkmale_DatenPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Merkmale_DatenPlus.EvrovanClickOnEnter = False
        Me.Merkmale_DatenPlus.EvrovanImageKey = "Plus"
        Me.Merkmale_DatenPlus.TabIndex = 24
        Me.Merkmale_DatenPlus.UseVisualStyleBackColor = True
        Me.bNavMerkmale.AddNewItem = Nothing
        Me.bNavMerkmale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavMerkmale.AutoSize = False
        Me.bNavMerkmale.CountItem = Me.BindingNavigatorCountItem
        Me.bNavMerkmale.CountItemFormat = "{0} Sätze"
        Me.bNavMerkmale.DeleteItem = Nothing
        Me.bNavMerkmale.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavMerkmale.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavMerkmale.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bNavMerkmale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavMerkmale.Location = New System.Drawing.Point(9, 573)
        Me.bNavMerkmale.MoveFirstItem = Nothing
        Me.bNavMerkmale.MoveLastItem = Nothing
        Me.bNavMerkmale.MoveNextItem = Nothing
        Me.bNavMerkmale.MovePreviousItem = Nothing
        Me.bNavMerkmale.Name = "bNavMerkmale"
        Me.bNavMerkmale.PositionItem = Nothing
        Me.bNavMerkmale.Size = New System.Drawing.Size(589, 24)
        Me.bNavMerkmale.TabIndex = 24
        Me.bNavMerkmale.Text = "Merkmale"
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 21)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 24)
        Me.grdMerkmale.AllowUserToAddRows = False
        Me.grdMerkmale.AllowUserToDeleteRows = False
        Me.grdMerkmale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMerkmale.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMerkmale_Bezeichnung, Me.colMerkmale_Wert_Boolean, Me.colMerkmale_ArtikelID})
        Me.grdMerkmale.Location = New System.Drawing.Point(6, 18)
        Me.grdMerkmale.MultiSelect = False
        Me.grdMerkmale.Name = "grdMerkmale"
        Me.grdMerkmale.ReadOnly = True
        Me.grdMerkmale.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMerkmale.Size = New System.Drawing.Size(592, 552)
        Me.grdMerkmale.EvrovanAllowUsersToSortColumns = False
        Me.grdMerkmale.EvrovanDGVByteArrayFelderVisible = False
        Me.grdMerkmale.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "colMerkmale_Bezeichnung"
        EvrovanDataGridViewDefaultColumn11.Width = 300
        Me.grdMerkmale.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdMerkmale.EvrovanDGVEditColumns = Nothing
        Me.grdMerkmale.EvrovanDGVNoCellMoveInEditModeOnEnter = True
        Me.grdMerkmale.EvrovanDGVRegistryKey = "ArtikelFinder_Merkmale"
        Me.grdMerkmale.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdMerkmale.TabIndex = 15
        Me.colMerkmale_Bezeichnung.DataPropertyName = "KopfID"
        Me.colMerkmale_Bezeichnung.HeaderText = "Merkmal"
        Me.colMerkmale_Bezeichnung.Name = "colMerkmale_Bezeichnung"
        Me.colMerkmale_Bezeichnung.ReadOnly = True
        Me.colMerkmale_Bezeichnung.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colMerkmale_Wert_Boolean.DataPropertyName = "Wert_Boolean"
        Me.colMerkmale_Wert_Boolean.HeaderText = "Wert"
        Me.colMerkmale_Wert_Boolean.Name = "colMerkmale_Wert_Boolean"
        Me.colMerkmale_Wert_Boolean.ReadOnly = True
        Me.colMerkmale_Wert_Boolean.Visible = False
        Me.colMerkmale_ArtikelID.DataPropertyName = "ArtikelID"
        Me.colMerkmale_ArtikelID.HeaderText = "ArtikelID"
        Me.colMerkmale_ArtikelID.Name = "colMerkmale_ArtikelID"
        Me.colMerkmale_ArtikelID.ReadOnly = True
        Me.colMerkmale_ArtikelID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMerkmale_ArtikelID.Visible = False
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(106, 694)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(88, 23)
        Me.btnAbbrechen.TabIndex = 221
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.ToolTip1.SetToolTip(Me.btnAbbrechen, "Bricht die akteuelle Bearbeitung ab. ")
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        Me.btnAbbrechen.Visible = False
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "UnterHKZ"
        Me.DataGridViewTextBoxColumn1.HeaderText = "HKZ"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 99
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "UnterBestellnr"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bestellnummer"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 98
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Kurztext"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Kurztext"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 99
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Menge"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Menge"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 98
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn5.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 98
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(644, 729)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.Bearbeiten)
        Me.Controls.Add(Me.Tabs)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ArtikelMain"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 14
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Artikelstamm"
        Me.tabPreishistorie.ResumeLayout(False)
        CType(Me.grdPreisHistorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUnterartikel.ResumeLayout(False)
        CType(Me.grdUnterArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReferenzen.ResumeLayout(False)
        Me.tabReferenzen.PerformLayout()
        CType(Me.grdReferenzen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabKupfer.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tabBilder.ResumeLayout(False)
        Me.tabPreisgruppen.ResumeLayout(False)
        CType(Me.grdPreisGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStatistik.ResumeLayout(False)
        Me.tabStatistik.PerformLayout()
        Me.tabInfos.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.tabGrunddaten.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabLangtext.ResumeLayout(False)
        Me.tabLangtext.PerformLayout()
        Me.LangTextAuswahl.ResumeLayout(False)
        Me.TabDatanorm.ResumeLayout(False)
        Me.TabEigen.ResumeLayout(False)
        Me.TabEigen.PerformLayout()
        Me.tabArtikel.ResumeLayout(False)
        Me.grpBoxZuschlagPreise.ResumeLayout(False)
        Me.grpBoxZuschlagPreise.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Tabs.ResumeLayout(False)
        Me.tabBestellungen.ResumeLayout(False)
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabZoll.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.tabRohstoffe.ResumeLayout(False)
        Me.tabRohstoffe.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        CType(Me.grdRohstoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHeatingLabel.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.tabMerkmale.ResumeLayout(False)
        Me.grpMerkmale.ResumeLayout(False)
        CType(Me.bNavMerkmale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavMerkmale.ResumeLayout(False)
        Me.bNavMerkmale.PerformLayout()
        CType(Me.grdMerkmale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Merkmale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
