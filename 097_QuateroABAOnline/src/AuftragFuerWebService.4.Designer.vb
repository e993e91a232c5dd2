Partial Class AuftragFuerWebService
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim _EvrovanDataGridViewDefaultColumn2 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn8 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn13 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn14 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn15 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn16 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn9 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn3 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn4 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn5 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn6 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn7 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim _EvrovanDataGridViewDefaultColumn10 As New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        ' 
        ' tbxRevNummer
        ' 
        Me.tbxRevNummer.Name = "tbxRevNummer"
        Me.tbxRevNummer.Size = New System.Drawing.Size(58, 22)
        Me.tbxRevNummer.EvrovanDataBoundProzentBox = False
        Me.tbxRevNummer.EvrovanFormatEnabled = True
        Me.tbxRevNummer.EvrovanFormatString = "#,##0.00"
        Me.tbxRevNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRevNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRevNummer.EvrovanOnFocusTextSelected = False
        Me.tbxRevNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRevNummer.EvrovanProzentText = "0,00000"
        Me.tbxRevNummer.EvrovanSetDefaultValue = True
        Me.tbxRevNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxRevNummer.TabIndex = 61
        Me.tbxRevNummer.Tag = "PositionsDaten"
        Me.tbxRevNummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbxRevNummer.Visible = False
        ' 
        ' HKZ
        ' 
        Me.HKZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.HKZ.BackColor = System.Drawing.Color.Red
        Me.HKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.HKZ.Location = New System.Drawing.Point(377, 14)
        Me.HKZ.Name = "HKZ"
        Me.HKZ.Size = New System.Drawing.Size(58, 22)
        Me.HKZ.EvrovanDataBoundProzentBox = False
        Me.HKZ.EvrovanFormatEnabled = True
        Me.HKZ.EvrovanFormatString = "#,##0.00"
        Me.HKZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.HKZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.HKZ.EvrovanOnFocusTextSelected = False
        Me.HKZ.EvrovanProzentAusgabeAktivieren = False
        Me.HKZ.EvrovanProzentText = "0,00000"
        Me.HKZ.EvrovanSetDefaultValue = True
        Me.HKZ.EvrovanWinContextMenuEnabled = True
        Me.HKZ.TabIndex = 60
        Me.HKZ.Tag = "PositionsDaten"
        Me.HKZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HKZ.Visible = False
        ' 
        ' EvrovanLabel8
        ' 
        Me.EvrovanLabel8.Location = New System.Drawing.Point(17, 18)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(58, 18)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 30
        Me.EvrovanLabel8.Text = "Menge"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' lblVK
        ' 
        Me.lblVK.Location = New System.Drawing.Point(605, 18)
        Me.lblVK.Name = "lblVK"
        Me.lblVK.Size = New System.Drawing.Size(88, 18)
        Me.lblVK.EvrovanWährungAnzeigen = False
        Me.lblVK.TabIndex = 52
        Me.lblVK.Text = "VK"
        Me.lblVK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' EvrovanLabel9
        ' 
        Me.EvrovanLabel9.Location = New System.Drawing.Point(550, 18)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(49, 18)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 32
        Me.EvrovanLabel9.Text = "Einheit"
        Me.EvrovanLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' lblKurztext
        ' 
        Me.lblKurztext.Location = New System.Drawing.Point(209, 18)
        Me.lblKurztext.Name = "lblKurztext"
        Me.lblKurztext.Size = New System.Drawing.Size(255, 18)
        Me.lblKurztext.EvrovanWährungAnzeigen = False
        Me.lblKurztext.TabIndex = 28
        Me.lblKurztext.Text = "Kurztext / Langtext"
        Me.lblKurztext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' EvrovanLabel6
        ' 
        Me.EvrovanLabel6.Location = New System.Drawing.Point(78, 18)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(105, 18)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 26
        Me.EvrovanLabel6.Text = "Bestellnummer"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' bNavPositionen
        ' 
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.ToolStripLabel1
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator6})
        Me.bNavPositionen.Location = New System.Drawing.Point(15, 424)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(713, 28)
        Me.bNavPositionen.TabIndex = 26
        Me.bNavPositionen.Text = "Terminarten"
        ' 
        ' ToolStripLabel1
        ' 
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        ' 
        ' ToolStripSeparator6
        ' 
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 28)
        ' 
        ' grdPositionen
        ' 
        Me.grdPositionen.AllowDrop = True
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.Location = New System.Drawing.Point(15, 237)
        Me.grdPositionen.MultiSelect = False
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.Size = New System.Drawing.Size(713, 181)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing

        _EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn2.Name = "PositionsNummer"
        _EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn8.Name = "Stueck"
        _EvrovanDataGridViewDefaultColumn8.Width = 50
        _EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn13.Name = "Bestellnummer"
        _EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn14.Name = "Text1"
        _EvrovanDataGridViewDefaultColumn14.Width = 150
        _EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn15.Name = "Text2"
        _EvrovanDataGridViewDefaultColumn15.Width = 150
        _EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn16.Name = "Text3"
        _EvrovanDataGridViewDefaultColumn16.Width = 150
        _EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn9.Name = "ListenVK"
        _EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn3.Name = "Kennziffer"
        _EvrovanDataGridViewDefaultColumn3.Width = 30
        _EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn4.Name = "ID"
        _EvrovanDataGridViewDefaultColumn4.Visible = False
        _EvrovanDataGridViewDefaultColumn4.Width = 5
        _EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn5.Name = "LaufendeNummer"
        _EvrovanDataGridViewDefaultColumn5.Visible = False
        _EvrovanDataGridViewDefaultColumn5.Width = 5
        _EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn6.Name = "KopfNummer"
        _EvrovanDataGridViewDefaultColumn6.Visible = False
        _EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn7.Name = "Artieklnummer"
        _EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        _EvrovanDataGridViewDefaultColumn10.Name = "Langtext"

        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn2)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn8)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn13)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn14)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn15)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn16)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn9)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn3)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn4)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn5)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn6)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn7)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(_EvrovanDataGridViewDefaultColumn10)

        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "ABA_Online_PositionenWEB_01"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdPositionen.TabIndex = 25
        Me.grdPositionen.Tag = "PositionsDaten"
        ' 
        ' tabStunden
        ' 
        Me.tabStunden.Controls.Add(Me.subFrmStunden)
        Me.tabStunden.Location = New System.Drawing.Point(4, 22)
        Me.tabStunden.Name = "tabStunden"
        Me.tabStunden.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStunden.Size = New System.Drawing.Size(808, 474)
        Me.tabStunden.TabIndex = 4
        Me.tabStunden.Text = "Zeiten"
        Me.tabStunden.ToolTipText = "Arbeit-/ Anfahrt- und Pausenstunden"
        Me.tabStunden.UseVisualStyleBackColor = True
        ' 
        ' subFrmStunden
        ' 
        Me.subFrmStunden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.subFrmStunden.Location = New System.Drawing.Point(3, 6)
        Me.subFrmStunden.Name = "subFrmStunden"
        Me.subFrmStunden.Size = New System.Drawing.Size(799, 460)
        Me.subFrmStunden.SubForm = Nothing
        Me.subFrmStunden.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.subFrmStunden.SubFormOhneClose = Nothing
        Me.subFrmStunden.TabIndex = 0
        Me.subFrmStunden.Tag = "StundenDaten;"
        ' 
        ' tabInfos
        ' 
        Me.tabInfos.Controls.Add(Me.EvrovanGroupBox7)
        Me.tabInfos.Location = New System.Drawing.Point(4, 22)
        Me.tabInfos.Name = "tabInfos"
        Me.tabInfos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabInfos.Size = New System.Drawing.Size(808, 474)
        Me.tabInfos.TabIndex = 3
        Me.tabInfos.Text = "Historie / Ausstattung / Messwerte"
        Me.tabInfos.UseVisualStyleBackColor = True
        ' 
        ' EvrovanGroupBox7
        ' 
        Me.EvrovanGroupBox7.Controls.Add(Me.EvrovanLabel34)
        Me.EvrovanGroupBox7.Controls.Add(Me.lblAusstattung)
        Me.EvrovanGroupBox7.Controls.Add(Me.lblMesswerte)
        Me.EvrovanGroupBox7.Controls.Add(Me.tbxMesswerte)
        Me.EvrovanGroupBox7.Controls.Add(Me.tbxAusstattung)
        Me.EvrovanGroupBox7.Controls.Add(Me.tbxHistorie)
        Me.EvrovanGroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanGroupBox7.Name = "EvrovanGroupBox7"
        Me.EvrovanGroupBox7.Size = New System.Drawing.Size(802, 468)
        Me.EvrovanGroupBox7.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox7.TabIndex = 0
        Me.EvrovanGroupBox7.TabStop = False
        ' 
        ' EvrovanLabel34
        ' 
        Me.EvrovanLabel34.Location = New System.Drawing.Point(7, 17)
        Me.EvrovanLabel34.Name = "EvrovanLabel34"
        Me.EvrovanLabel34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EvrovanLabel34.Size = New System.Drawing.Size(65, 13)
        Me.EvrovanLabel34.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel34.TabIndex = 45
        Me.EvrovanLabel34.Text = "Historie"
        ' 
        ' lblAusstattung
        ' 
        Me.lblAusstattung.Location = New System.Drawing.Point(403, 17)
        Me.lblAusstattung.Name = "lblAusstattung"
        Me.lblAusstattung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAusstattung.Size = New System.Drawing.Size(197, 13)
        Me.lblAusstattung.EvrovanWährungAnzeigen = False
        Me.lblAusstattung.TabIndex = 44
        Me.lblAusstattung.Text = "Ausstattung"
        ' 
        ' lblMesswerte
        ' 
        Me.lblMesswerte.Location = New System.Drawing.Point(403, 285)
        Me.lblMesswerte.Name = "lblMesswerte"
        Me.lblMesswerte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMesswerte.Size = New System.Drawing.Size(187, 13)
        Me.lblMesswerte.EvrovanWährungAnzeigen = False
        Me.lblMesswerte.TabIndex = 43
        Me.lblMesswerte.Text = "Messwerte"
        ' 
        ' tbxMesswerte
        ' 
        Me.tbxMesswerte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxMesswerte.Font = New System.Drawing.Font("Arial Narrow", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.tbxMesswerte.Location = New System.Drawing.Point(406, 301)
        Me.tbxMesswerte.Multiline = True
        Me.tbxMesswerte.Name = "tbxMesswerte"
        Me.tbxMesswerte.Size = New System.Drawing.Size(390, 161)
        Me.tbxMesswerte.EvrovanDataBoundProzentBox = False
        Me.tbxMesswerte.EvrovanFormatEnabled = False
        Me.tbxMesswerte.EvrovanFormatString = "#,##0.00"
        Me.tbxMesswerte.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMesswerte.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMesswerte.EvrovanOnFocusTextSelected = False
        Me.tbxMesswerte.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMesswerte.EvrovanProzentText = "0,00000"
        Me.tbxMesswerte.EvrovanSetDefaultValue = True
        Me.tbxMesswerte.EvrovanWinContextMenuEnabled = True
        Me.tbxMesswerte.TabIndex = 42
        Me.tbxMesswerte.Tag = "AuftragsDaten"
        ' 
        ' tbxAusstattung
        ' 
        Me.tbxAusstattung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbxAusstattung.Font = New System.Drawing.Font("Arial Narrow", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.tbxAusstattung.Location = New System.Drawing.Point(406, 33)
        Me.tbxAusstattung.Multiline = True
        Me.tbxAusstattung.Name = "tbxAusstattung"
        Me.tbxAusstattung.Size = New System.Drawing.Size(390, 225)
        Me.tbxAusstattung.EvrovanDataBoundProzentBox = False
        Me.tbxAusstattung.EvrovanFormatEnabled = False
        Me.tbxAusstattung.EvrovanFormatString = "#,##0.00"
        Me.tbxAusstattung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAusstattung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAusstattung.EvrovanOnFocusTextSelected = False
        Me.tbxAusstattung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAusstattung.EvrovanProzentText = "0,00000"
        Me.tbxAusstattung.EvrovanSetDefaultValue = True
        Me.tbxAusstattung.EvrovanWinContextMenuEnabled = True
        Me.tbxAusstattung.TabIndex = 41
        Me.tbxAusstattung.Tag = "AuftragsDaten"
        ' 
        ' tbxHistorie
        ' 
        Me.tbxHistorie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxHistorie.Font = New System.Drawing.Font("Arial Narrow", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.tbxHistorie.Location = New System.Drawing.Point(10, 33)
        Me.tbxHistorie.Multiline = True
        Me.tbxHistorie.Name = "tbxHistorie"
        Me.tbxHistorie.Size = New System.Drawing.Size(390, 428)
        Me.tbxHistorie.EvrovanDataBoundProzentBox = False
        Me.tbxHistorie.EvrovanFormatEnabled = False
        Me.tbxHistorie.EvrovanFormatString = "#,##0.00"
        Me.tbxHistorie.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHistorie.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHistorie.EvrovanOnFocusTextSelected = False
        Me.tbxHistorie.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHistorie.EvrovanProzentText = "0,00000"
        Me.tbxHistorie.EvrovanSetDefaultValue = True
        Me.tbxHistorie.EvrovanWinContextMenuEnabled = True
        Me.tbxHistorie.TabIndex = 40
        Me.tbxHistorie.Tag = "AuftragsDaten"
        ' 
        ' tabBemerkung
        ' 
        Me.tabBemerkung.Controls.Add(Me.tbxBeschreibung)
        Me.tabBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tabBemerkung.Name = "tabBemerkung"
        Me.tabBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBemerkung.Size = New System.Drawing.Size(808, 474)
        Me.tabBemerkung.TabIndex = 5
        Me.tabBemerkung.Text = "Bemerkung"
        Me.tabBemerkung.UseVisualStyleBackColor = True
        ' 
        ' tbxBeschreibung
        ' 
        Me.tbxBeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxBeschreibung.Font = New System.Drawing.Font("Arial Narrow", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.tbxBeschreibung.Location = New System.Drawing.Point(6, 3)
        Me.tbxBeschreibung.Multiline = True
        Me.tbxBeschreibung.Name = "tbxBeschreibung"
        Me.tbxBeschreibung.Size = New System.Drawing.Size(796, 465)
        Me.tbxBeschreibung.EvrovanDataBoundProzentBox = False
        Me.tbxBeschreibung.EvrovanFormatEnabled = False
        Me.tbxBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.tbxBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBeschreibung.EvrovanOnFocusTextSelected = False
        Me.tbxBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBeschreibung.EvrovanProzentText = "0,00000"
        Me.tbxBeschreibung.EvrovanSetDefaultValue = True
        Me.tbxBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.tbxBeschreibung.TabIndex = 41
        Me.tbxBeschreibung.Tag = "AuftragsDaten"
        ' 
        ' TabAusstattung
        ' 
        Me.TabAusstattung.Controls.Add(Me.btnRückgängigAusstattung)
        Me.TabAusstattung.Controls.Add(Me.btnAusstattungMinus)
        Me.TabAusstattung.Controls.Add(Me.btnAusstattungPlus)
        Me.TabAusstattung.Controls.Add(Me.bNavAusstattung)
        Me.TabAusstattung.Controls.Add(Me.grdAusstattung)
        Me.TabAusstattung.Controls.Add(Me.lblKeineAusstattung)
        Me.TabAusstattung.Location = New System.Drawing.Point(4, 22)
        Me.TabAusstattung.Name = "TabAusstattung"
        Me.TabAusstattung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAusstattung.Size = New System.Drawing.Size(808, 474)
        Me.TabAusstattung.TabIndex = 6
        Me.TabAusstattung.Text = "Ausstattung"
        Me.TabAusstattung.UseVisualStyleBackColor = True
        ' 
        ' bNavAusstattung
        ' 
        Me.bNavAusstattung.AddNewItem = Nothing
        Me.bNavAusstattung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.bNavAusstattung.AutoSize = False
        Me.bNavAusstattung.CountItem = Me.ToolStripLabel3
        Me.bNavAusstattung.CountItemFormat = "{0} Sätze"
        Me.bNavAusstattung.DeleteItem = Nothing
        Me.bNavAusstattung.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAusstattung.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAusstattung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator5})
        Me.bNavAusstattung.Location = New System.Drawing.Point(3, 417)
        Me.bNavAusstattung.MoveFirstItem = Nothing
        Me.bNavAusstattung.MoveLastItem = Nothing
        Me.bNavAusstattung.MoveNextItem = Nothing
        Me.bNavAusstattung.MovePreviousItem = Nothing
        Me.bNavAusstattung.Name = "bNavAusstattung"
        Me.bNavAusstattung.PositionItem = Nothing
        Me.bNavAusstattung.Size = New System.Drawing.Size(799, 28)
        Me.bNavAusstattung.TabIndex = 27
        Me.bNavAusstattung.Text = "Terminarten"
        ' 
        ' ToolStripLabel3
        ' 
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel3.Text = "{0} Sätze"
        Me.ToolStripLabel3.ToolTipText = "Die Gesamtanzahl der Elemente."
        ' 
        ' ToolStripSeparator5
        ' 
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 28)
        ' 
        ' grdAusstattung
        ' 
        Me.grdAusstattung.AllowDrop = True
        Me.grdAusstattung.AllowUserToAddRows = False
        Me.grdAusstattung.AllowUserToDeleteRows = False
        Me.grdAusstattung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAusstattung.Location = New System.Drawing.Point(6, 6)
        Me.grdAusstattung.MultiSelect = False
        Me.grdAusstattung.Name = "grdAusstattung"
        Me.grdAusstattung.RowHeadersVisible = False
        Me.grdAusstattung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAusstattung.Size = New System.Drawing.Size(796, 408)
        Me.grdAusstattung.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAusstattung.EvrovanDGVEditColumns = Nothing
        Me.grdAusstattung.EvrovanDGVRegistryKey = ""
        Me.grdAusstattung.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAusstattung.TabIndex = 26
        Me.grdAusstattung.Tag = "AusstattungDaten"
        ' 
        ' lblKeineAusstattung
        ' 
        Me.lblKeineAusstattung.BackColor = System.Drawing.Color.Yellow
        Me.lblKeineAusstattung.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.lblKeineAusstattung.Location = New System.Drawing.Point(32, 13)
        Me.lblKeineAusstattung.Name = "lblKeineAusstattung"
        Me.lblKeineAusstattung.Size = New System.Drawing.Size(736, 136)
        Me.lblKeineAusstattung.TabIndex = 33
        Me.lblKeineAusstattung.Text = "Es wurde im Kundendienst keine Ausstattung angelegt bzw. im Regieprogramm ausgewählt!"
        Me.lblKeineAusstattung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' TabMesswerte
        ' 
        Me.TabMesswerte.Controls.Add(Me.btnRückgängigMesswerte)
        Me.TabMesswerte.Controls.Add(Me.btnMesswerteDazu)
        Me.TabMesswerte.Controls.Add(Me.bNavMesswerte)
        Me.TabMesswerte.Controls.Add(Me.grdMesswerte)
        Me.TabMesswerte.Controls.Add(Me.lblKeineMesswerte)
        Me.TabMesswerte.Location = New System.Drawing.Point(4, 22)
        Me.TabMesswerte.Name = "TabMesswerte"
        Me.TabMesswerte.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMesswerte.Size = New System.Drawing.Size(808, 474)
        Me.TabMesswerte.TabIndex = 7
        Me.TabMesswerte.Text = "Messwerte"
        Me.TabMesswerte.UseVisualStyleBackColor = True
        ' 
        ' bNavMesswerte
        ' 
        Me.bNavMesswerte.AddNewItem = Nothing
        Me.bNavMesswerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.bNavMesswerte.AutoSize = False
        Me.bNavMesswerte.CountItem = Me.ToolStripLabel4
        Me.bNavMesswerte.CountItemFormat = "{0} Sätze"
        Me.bNavMesswerte.DeleteItem = Nothing
        Me.bNavMesswerte.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavMesswerte.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavMesswerte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.ToolStripSeparator7})
        Me.bNavMesswerte.Location = New System.Drawing.Point(3, 417)
        Me.bNavMesswerte.MoveFirstItem = Nothing
        Me.bNavMesswerte.MoveLastItem = Nothing
        Me.bNavMesswerte.MoveNextItem = Nothing
        Me.bNavMesswerte.MovePreviousItem = Nothing
        Me.bNavMesswerte.Name = "bNavMesswerte"
        Me.bNavMesswerte.PositionItem = Nothing
        Me.bNavMesswerte.Size = New System.Drawing.Size(799, 28)
        Me.bNavMesswerte.TabIndex = 28
        Me.bNavMesswerte.Text = "Terminarten"
        ' 
        ' ToolStripLabel4
        ' 
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel4.Text = "{0} Sätze"
        Me.ToolStripLabel4.ToolTipText = "Die Gesamtanzahl der Elemente."
        ' 
        ' ToolStripSeparator7
        ' 
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 28)
        ' 
        ' grdMesswerte
        ' 
        Me.grdMesswerte.AllowDrop = True
        Me.grdMesswerte.AllowUserToAddRows = False
        Me.grdMesswerte.AllowUserToDeleteRows = False
        Me.grdMesswerte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMesswerte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDatum, Me.clmMesswertID, Me.clmBaumID, Me.clmBrennstoff, Me.clmAbgasTemperatur, Me.clmRaumtemperatur, Me.clmKohlendioxyd, Me.clmSauerstoff, Me.clmRußzahl, Me.clmKohlenmonoxyd, Me.clmStickstoffmonoxyd, Me.clmAbgasverlust, Me.clmWirkungsgrad, Me.clmBemerkung, Me.clmStatus, Me.clmFeld13, Me.clmFeld14, Me.clmFeld15, Me.clmFeld16, Me.clmFeld17, Me.clmFeld18, Me.clmFeld19, Me.clmFeld20, Me.clmFeld21, Me.clmFeld22, Me.clmFeld23, Me.clmFeld24})
        Me.grdMesswerte.Location = New System.Drawing.Point(6, 6)
        Me.grdMesswerte.MultiSelect = False
        Me.grdMesswerte.Name = "grdMesswerte"
        Me.grdMesswerte.RowHeadersVisible = False
        Me.grdMesswerte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMesswerte.Size = New System.Drawing.Size(796, 408)
        Me.grdMesswerte.EvrovanDGVColsNotInvisible = Nothing
        Me.grdMesswerte.EvrovanDGVEditColumns = Nothing
        Me.grdMesswerte.EvrovanDGVRegistryKey = ""
        Me.grdMesswerte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdMesswerte.TabIndex = 27
        Me.grdMesswerte.Tag = "MesswerteDaten"
        ' 
        ' colDatum
        ' 
        Me.colDatum.DataPropertyName = "Datum"
        Me.colDatum.HeaderText = "Datum"
        Me.colDatum.Name = "colDatum"
        ' 
        ' clmMesswertID
        ' 
        Me.clmMesswertID.DataPropertyName = "MesswerteID"
        Me.clmMesswertID.HeaderText = "MeßwerteID"
        Me.clmMesswertID.Name = "clmMesswertID"
        Me.clmMesswertID.Visible = False
        ' 
        ' clmBaumID
        ' 
        Me.clmBaumID.DataPropertyName = "BaumID"
        Me.clmBaumID.HeaderText = "BaumID"
        Me.clmBaumID.Name = "clmBaumID"
        Me.clmBaumID.Visible = False
        ' 
        ' clmBrennstoff
        ' 
        Me.clmBrennstoff.DataPropertyName = "Brennstoff"
        Me.clmBrennstoff.HeaderText = "Brennstoff"
        Me.clmBrennstoff.Name = "clmBrennstoff"
        ' 
        ' clmAbgasTemperatur
        ' 
        Me.clmAbgasTemperatur.DataPropertyName = "tA in °C"
        Me.clmAbgasTemperatur.HeaderText = "tA in °C"
        Me.clmAbgasTemperatur.Name = "clmAbgasTemperatur"
        ' 
        ' clmRaumtemperatur
        ' 
        Me.clmRaumtemperatur.DataPropertyName = "tL in °C"
        Me.clmRaumtemperatur.HeaderText = "tL in °C"
        Me.clmRaumtemperatur.Name = "clmRaumtemperatur"
        ' 
        ' clmKohlendioxyd
        ' 
        Me.clmKohlendioxyd.DataPropertyName = "CO2 in %"
        Me.clmKohlendioxyd.HeaderText = "CO2 in %"
        Me.clmKohlendioxyd.Name = "clmKohlendioxyd"
        ' 
        ' clmSauerstoff
        ' 
        Me.clmSauerstoff.DataPropertyName = "O2 in %"
        Me.clmSauerstoff.HeaderText = "O2 in %"
        Me.clmSauerstoff.Name = "clmSauerstoff"
        ' 
        ' clmRußzahl
        ' 
        Me.clmRußzahl.DataPropertyName = "Rußzahl"
        Me.clmRußzahl.HeaderText = "Rußzahl"
        Me.clmRußzahl.Name = "clmRußzahl"
        ' 
        ' clmKohlenmonoxyd
        ' 
        Me.clmKohlenmonoxyd.DataPropertyName = "CO in ppm"
        Me.clmKohlenmonoxyd.HeaderText = "CO in ppm"
        Me.clmKohlenmonoxyd.Name = "clmKohlenmonoxyd"
        ' 
        ' clmStickstoffmonoxyd
        ' 
        Me.clmStickstoffmonoxyd.DataPropertyName = "NO in ppm"
        Me.clmStickstoffmonoxyd.HeaderText = "NO in ppm"
        Me.clmStickstoffmonoxyd.Name = "clmStickstoffmonoxyd"
        ' 
        ' clmAbgasverlust
        ' 
        Me.clmAbgasverlust.DataPropertyName = "Abgasverlust"
        Me.clmAbgasverlust.HeaderText = "Abgasverlust"
        Me.clmAbgasverlust.Name = "clmAbgasverlust"
        ' 
        ' clmWirkungsgrad
        ' 
        Me.clmWirkungsgrad.DataPropertyName = "Wirkungsgrad"
        Me.clmWirkungsgrad.HeaderText = "Wirkungsgrad"
        Me.clmWirkungsgrad.Name = "clmWirkungsgrad"
        ' 
        ' clmBemerkung
        ' 
        Me.clmBemerkung.DataPropertyName = "Bemerkung"
        Me.clmBemerkung.HeaderText = "Bemerkung"
        Me.clmBemerkung.Name = "clmBemerkung"
        ' 
        ' clmStatus
        ' 
        Me.clmStatus.DataPropertyName = "Status"
        Me.clmStatus.HeaderText = "Status"
        Me.clmStatus.Name = "clmStatus"
        ' 
        ' clmFeld13
        ' 
        Me.clmFeld13.DataPropertyName = "Feld13"
        Me.clmFeld13.HeaderText = "Feld13"
        Me.clmFeld13.Name = "clmFeld13"
        ' 
        ' clmFeld14
        ' 
        Me.clmFeld14.DataPropertyName = "Feld14"
        Me.clmFeld14.HeaderText = "Feld14"
        Me.clmFeld14.Name = "clmFeld14"
        ' 
        ' clmFeld15
        ' 
        Me.clmFeld15.DataPropertyName = "Feld15"
        Me.clmFeld15.HeaderText = "Feld15"
        Me.clmFeld15.Name = "clmFeld15"
        ' 
        ' clmFeld16
        ' 
        Me.clmFeld16.DataPropertyName = "Feld16"
        Me.clmFeld16.HeaderText = "Feld16"
        Me.clmFeld16.Name = "clmFeld16"
        ' 
        ' clmFeld17
        ' 
        Me.clmFeld17.DataPropertyName = "Feld17"
        Me.clmFeld17.HeaderText = "Feld17"
        Me.clmFeld17.Name = "clmFeld17"
        ' 
        ' clmFeld18
        ' 
        Me.clmFeld18.DataPropertyName = "Feld18"
        Me.clmFeld18.HeaderText = "Feld18"
        Me.clmFeld18.Name = "clmFeld18"
        ' 
        ' clmFeld19
        ' 
        Me.clmFeld19.DataPropertyName = "Feld19"
        Me.clmFeld19.HeaderText = "Feld19"
        Me.clmFeld19.Name = "clmFeld19"
        ' 
        ' clmFeld20
        ' 
        Me.clmFeld20.DataPropertyName = "Feld20"
        Me.clmFeld20.HeaderText = "Feld20"
        Me.clmFeld20.Name = "clmFeld20"
        ' 
        ' clmFeld21
        ' 
        Me.clmFeld21.DataPropertyName = "Feld21"
        Me.clmFeld21.HeaderText = "Feld21"
        Me.clmFeld21.Name = "clmFeld21"
        ' 
        ' clmFeld22
        ' 
        Me.clmFeld22.DataPropertyName = "Feld22"
        Me.clmFeld22.HeaderText = "Feld22"
        Me.clmFeld22.Name = "clmFeld22"
        ' 
        ' clmFeld23
        ' 
        Me.clmFeld23.DataPropertyName = "Feld23"
        Me.clmFeld23.HeaderText = "Feld23"
        Me.clmFeld23.Name = "clmFeld23"
        ' 
        ' clmFeld24
        ' 
        Me.clmFeld24.DataPropertyName = "Feld24"
        Me.clmFeld24.HeaderText = "Feld24"
        Me.clmFeld24.Name = "clmFeld24"
        ' 
        ' lblKeineMesswerte
        ' 
        Me.lblKeineMesswerte.BackColor = System.Drawing.Color.Yellow
        Me.lblKeineMesswerte.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.lblKeineMesswerte.Location = New System.Drawing.Point(32, 13)
        Me.lblKeineMesswerte.Name = "lblKeineMesswerte"
        Me.lblKeineMesswerte.Size = New System.Drawing.Size(736, 136)
        Me.lblKeineMesswerte.TabIndex = 32
        Me.lblKeineMesswerte.Text = "Es wurde im Kundendienst keine Ausstattung angelegt bzw. im Regieprogramm ausgewä" & "hlt - Messwerte können nicht erfasst werden"
        Me.lblKeineMesswerte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' tbxStatusZeile
        ' 
        Me.tbxStatusZeile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbxStatusZeile.BackColor = System.Drawing.SystemColors.Menu
        Me.tbxStatusZeile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxStatusZeile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.tbxStatusZeile.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.tbxStatusZeile.Location = New System.Drawing.Point(0, 610)
        Me.tbxStatusZeile.Multiline = True
        Me.tbxStatusZeile.Name = "tbxStatusZeile"
        Me.tbxStatusZeile.Size = New System.Drawing.Size(1061, 25)
        Me.tbxStatusZeile.EvrovanDataBoundProzentBox = False
        Me.tbxStatusZeile.EvrovanFormatEnabled = False
        Me.tbxStatusZeile.EvrovanFormatString = "#,##0.00"
        Me.tbxStatusZeile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStatusZeile.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStatusZeile.EvrovanOnFocusTextSelected = False
        Me.tbxStatusZeile.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStatusZeile.EvrovanProzentText = "0,00000"
        Me.tbxStatusZeile.EvrovanSetDefaultValue = True
        Me.tbxStatusZeile.EvrovanWinContextMenuEnabled = True
        Me.tbxStatusZeile.TabIndex = 30
        Me.tbxStatusZeile.Text = "Auftragserfassung bereit"
        Me.tbxStatusZeile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' AuftragFuerWebService
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        Me.ClientSize = New System.Drawing.Size(1061, 636)
        Me.Controls.Add(Me.tbxStatusZeile)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Controls.Add(Me.Menue)
        Me.Name = "AuftragFuerWebService"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -214
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        CType(Me.BsAufträge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel1.PerformLayout()
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.PerformLayout()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.bNavAufträge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAufträge.ResumeLayout(False)
        Me.bNavAufträge.PerformLayout()
        CType(Me.grdAufträge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabs.ResumeLayout(False)
        Me.tabAuftrag.ResumeLayout(False)
        Me.grpBaustellenAdresse.ResumeLayout(False)
        Me.grpBaustellenAdresse.PerformLayout()
        Me.grpRechnungsAdresse.ResumeLayout(False)
        Me.grpRechnungsAdresse.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.tabReport.ResumeLayout(False)
        Me.EvrovanGroupBox6.ResumeLayout(False)
        Me.EvrovanGroupBox6.PerformLayout()
        Me.TabPositionen.ResumeLayout(False)
        Me.grpPositionen.ResumeLayout(False)
        Me.grpArtikelDaten.ResumeLayout(False)
        Me.grpArtikelDaten.PerformLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStunden.ResumeLayout(False)
        Me.tabInfos.ResumeLayout(False)
        Me.EvrovanGroupBox7.ResumeLayout(False)
        Me.EvrovanGroupBox7.PerformLayout()
        Me.tabBemerkung.ResumeLayout(False)
        Me.tabBemerkung.PerformLayout()
        Me.TabAusstattung.ResumeLayout(False)
        CType(Me.bNavAusstattung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAusstattung.ResumeLayout(False)
        Me.bNavAusstattung.PerformLayout()
        CType(Me.grdAusstattung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMesswerte.ResumeLayout(False)
        CType(Me.bNavMesswerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavMesswerte.ResumeLayout(False)
        Me.bNavMesswerte.PerformLayout()
        CType(Me.grdMesswerte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSAusstattung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsMesswerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
