Partial Class ArtikelMain
    Inherits Basis.Forms.EvrovanForm

    'Anmerkung: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelMain))
        Dim EvrovanDataGridViewDefaultColumn89 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn90 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn91 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn92 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn93 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn94 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn95 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn96 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn97 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn98 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        '
        'Rab_ZuschlagGruppeAuftrag
        '
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanDataBoundProzentBox = False
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanFormatEnabled = False
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanFormatString = "#,##0.00"
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanOnFocusTextSelected = False
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanProzentAusgabeAktivieren = False
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanProzentText = "0,00000"
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanSetDefaultValue = True
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanWinContextMenuEnabled = True
        Me.Rab_ZuschlagGruppeAuftrag.TabIndex = 32
        Me.Rab_ZuschlagGruppeAuftrag.Text = "0"
        Me.Rab_ZuschlagGruppeAuftrag.Visible = False
        '
        'bezHKZName
        '
        Me.bezHKZName.Location = New System.Drawing.Point(247, 17)
        Me.bezHKZName.Name = "bezHKZName"
        Me.bezHKZName.Size = New System.Drawing.Size(116, 16)
        Me.bezHKZName.TabIndex = 18
        Me.bezHKZName.Text = "HKZName"
        '
        'HKZ
        '
        Me.HKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.HKZ.ArrowColor = System.Drawing.Color.Black
        Me.HKZ.BindedControl = Nothing
        Me.HKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.HKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.HKZ.ColumnNum = 4
        Me.HKZ.ColumnWidth = "120; 40;100;120"
        Me.HKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.HKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.HKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.HKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.HKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.HKZ.DisplayMember = "Text"
        Me.HKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.HKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.HKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Simple
        Me.HKZ.DropDownWidth = 400
        Me.HKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.HKZ.GridLineHorizontal = False
        Me.HKZ.GridLineVertical = False
        Me.HKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Managed
        Me.HKZ.Location = New System.Drawing.Point(158, 12)
        Me.HKZ.ManagingFastMouseMoving = True
        Me.HKZ.ManagingFastMouseMovingInterval = 30
        Me.HKZ.Name = "HKZ"
        Me.HKZ.SelectedItem = Nothing
        Me.HKZ.SelectedValue = Nothing
        Me.HKZ.Size = New System.Drawing.Size(83, 21)
        Me.HKZ.TabIndex = 10
        '
        'Text3
        '
        Me.Text3.Location = New System.Drawing.Point(158, 169)
        Me.Text3.MaxLength = 40
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(239, 20)
        Me.Text3.EvrovanDataBoundProzentBox = False
        Me.Text3.EvrovanFormatEnabled = False
        Me.Text3.EvrovanFormatString = "#,##0.00"
        Me.Text3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text3.EvrovanOnFocusCursorOnTextEnd = False
        Me.Text3.EvrovanOnFocusTextSelected = False
        Me.Text3.EvrovanProzentAusgabeAktivieren = False
        Me.Text3.EvrovanProzentText = "0,00000"
        Me.Text3.EvrovanSetDefaultValue = True
        Me.Text3.EvrovanWinContextMenuEnabled = True
        Me.Text3.TabIndex = 70
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(158, 143)
        Me.Text2.MaxLength = 40
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(239, 20)
        Me.Text2.EvrovanDataBoundProzentBox = False
        Me.Text2.EvrovanFormatEnabled = False
        Me.Text2.EvrovanFormatString = "#,##0.00"
        Me.Text2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text2.EvrovanOnFocusCursorOnTextEnd = False
        Me.Text2.EvrovanOnFocusTextSelected = False
        Me.Text2.EvrovanProzentAusgabeAktivieren = False
        Me.Text2.EvrovanProzentText = "0,00000"
        Me.Text2.EvrovanSetDefaultValue = True
        Me.Text2.EvrovanWinContextMenuEnabled = True
        Me.Text2.TabIndex = 60
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(158, 117)
        Me.Text1.MaxLength = 40
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(239, 20)
        Me.Text1.EvrovanDataBoundProzentBox = False
        Me.Text1.EvrovanFormatEnabled = False
        Me.Text1.EvrovanFormatString = "#,##0.00"
        Me.Text1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text1.EvrovanOnFocusCursorOnTextEnd = False
        Me.Text1.EvrovanOnFocusTextSelected = False
        Me.Text1.EvrovanProzentAusgabeAktivieren = False
        Me.Text1.EvrovanProzentText = "0,00000"
        Me.Text1.EvrovanSetDefaultValue = True
        Me.Text1.EvrovanWinContextMenuEnabled = True
        Me.Text1.TabIndex = 50
        '
        'MatchCode
        '
        Me.MatchCode.Location = New System.Drawing.Point(158, 91)
        Me.MatchCode.MaxLength = 15
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        Me.MatchCode.Size = New System.Drawing.Size(146, 20)
        Me.MatchCode.EvrovanDataBoundProzentBox = False
        Me.MatchCode.EvrovanFormatEnabled = False
        Me.MatchCode.EvrovanFormatString = "#,##0.00"
        Me.MatchCode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.MatchCode.EvrovanOnFocusCursorOnTextEnd = False
        Me.MatchCode.EvrovanOnFocusTextSelected = False
        Me.MatchCode.EvrovanProzentAusgabeAktivieren = False
        Me.MatchCode.EvrovanProzentText = "0,00000"
        Me.MatchCode.EvrovanSetDefaultValue = True
        Me.MatchCode.EvrovanWinContextMenuEnabled = True
        Me.MatchCode.TabIndex = 40
        '
        'Artikelnummer
        '
        Me.Artikelnummer.Location = New System.Drawing.Point(158, 65)
        Me.Artikelnummer.MaxLength = 15
        Me.Artikelnummer.Name = "Artikelnummer"
        Me.Artikelnummer.ReadOnly = True
        Me.Artikelnummer.Size = New System.Drawing.Size(146, 20)
        Me.Artikelnummer.EvrovanDataBoundProzentBox = False
        Me.Artikelnummer.EvrovanFormatEnabled = False
        Me.Artikelnummer.EvrovanFormatString = "#,##0.00"
        Me.Artikelnummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Artikelnummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.Artikelnummer.EvrovanOnFocusTextSelected = False
        Me.Artikelnummer.EvrovanProzentAusgabeAktivieren = False
        Me.Artikelnummer.EvrovanProzentText = "0,00000"
        Me.Artikelnummer.EvrovanSetDefaultValue = True
        Me.Artikelnummer.EvrovanWinContextMenuEnabled = True
        Me.Artikelnummer.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(73, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Händler"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BestellNr
        '
        Me.BestellNr.Location = New System.Drawing.Point(158, 39)
        Me.BestellNr.MaxLength = 15
        Me.BestellNr.Name = "BestellNr"
        Me.BestellNr.ReadOnly = True
        Me.BestellNr.Size = New System.Drawing.Size(146, 20)
        Me.BestellNr.EvrovanDataBoundProzentBox = False
        Me.BestellNr.EvrovanFormatEnabled = False
        Me.BestellNr.EvrovanFormatString = "#,##0.00"
        Me.BestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.BestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.BestellNr.EvrovanOnFocusTextSelected = False
        Me.BestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.BestellNr.EvrovanProzentText = "0,00000"
        Me.BestellNr.EvrovanSetDefaultValue = True
        Me.BestellNr.EvrovanWinContextMenuEnabled = True
        Me.BestellNr.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(41, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bestellnummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(44, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Artikelnummer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(57, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Matchcode"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(72, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Kurztext"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tabs
        '
        Me.Tabs.AllowDrop = True
        Me.Tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabs.Controls.Add(Me.tabArtikel)
        Me.Tabs.Controls.Add(Me.tabLangtext)
        Me.Tabs.Controls.Add(Me.tabGrunddaten)
        Me.Tabs.Controls.Add(Me.tabInfos)
        Me.Tabs.Controls.Add(Me.tabStatistik)
        Me.Tabs.Controls.Add(Me.tabPreisgruppen)
        Me.Tabs.Controls.Add(Me.tabBilder)
        Me.Tabs.Controls.Add(Me.tabKupfer)
        Me.Tabs.Controls.Add(Me.tabReferenzen)
        Me.Tabs.Controls.Add(Me.tabUnterartikel)
        Me.Tabs.Controls.Add(Me.tabPreishistorie)
        Me.Tabs.Controls.Add(Me.tabBestellungen)
        Me.Tabs.Controls.Add(Me.tabZoll)
        Me.Tabs.Controls.Add(Me.tabRohstoffe)
        Me.Tabs.Controls.Add(Me.tabHeatingLabel)
        Me.Tabs.Controls.Add(Me.tabMerkmale)
        Me.Tabs.Location = New System.Drawing.Point(12, 12)
        Me.Tabs.Multiline = True
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(620, 676)
        Me.Tabs.TabIndex = 0
        Me.Tabs.TabStop = False
        '
        'tabBestellungen
        '
        Me.tabBestellungen.Controls.Add(Me.BestellungSummen)
        Me.tabBestellungen.Controls.Add(Me.grdBestellungen)
        Me.tabBestellungen.Location = New System.Drawing.Point(4, 40)
        Me.tabBestellungen.Name = "tabBestellungen"
        Me.tabBestellungen.Size = New System.Drawing.Size(612, 632)
        Me.tabBestellungen.TabIndex = 11
        Me.tabBestellungen.Text = "Bestellungen"
        Me.tabBestellungen.UseVisualStyleBackColor = True
        '
        'BestellungSummen
        '
        Me.BestellungSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BestellungSummen.BackColor = System.Drawing.Color.Transparent
        Me.BestellungSummen.Location = New System.Drawing.Point(3, 604)
        Me.BestellungSummen.Margin = New System.Windows.Forms.Padding(4)
        Me.BestellungSummen.Name = "BestellungSummen"
        Me.BestellungSummen.ReferedDataGridView = Me.grdBestellungen
        Me.BestellungSummen.Size = New System.Drawing.Size(606, 25)
        Me.BestellungSummen.SummenLabelText = "Summe"
        Me.BestellungSummen.SummenLabelVisible = False
        Me.BestellungSummen.SummenLabelWidht = 44
        Me.BestellungSummen.TabIndex = 1700
        '
        'grdBestellungen
        '
        Me.grdBestellungen.AllowUserToAddRows = False
        Me.grdBestellungen.AllowUserToDeleteRows = False
        Me.grdBestellungen.AllowUserToOrderColumns = True
        Me.grdBestellungen.AllowUserToResizeRows = False
        Me.grdBestellungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBestellungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBestellungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBestellungen.Location = New System.Drawing.Point(3, 3)
        Me.grdBestellungen.Name = "grdBestellungen"
        Me.grdBestellungen.ReadOnly = True
        Me.grdBestellungen.RowHeadersVisible = False
        Me.grdBestellungen.RowHeadersWidth = 44
        Me.grdBestellungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBestellungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestellungen.ShowCellToolTips = False
        Me.grdBestellungen.Size = New System.Drawing.Size(606, 600)
        Me.grdBestellungen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn89.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn89.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn89.Width = 70
        EvrovanDataGridViewDefaultColumn90.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn90.Name = "Name1"
        EvrovanDataGridViewDefaultColumn91.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn91.Name = "BestellDatum"
        EvrovanDataGridViewDefaultColumn91.Width = 70
        EvrovanDataGridViewDefaultColumn92.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn92.Name = "Bestell_Status"
        EvrovanDataGridViewDefaultColumn92.Width = 70
        EvrovanDataGridViewDefaultColumn93.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn93.Name = "Lieferdatum"
        EvrovanDataGridViewDefaultColumn93.Width = 70
        EvrovanDataGridViewDefaultColumn94.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn94.Name = "Stueck"
        EvrovanDataGridViewDefaultColumn94.Width = 50
        EvrovanDataGridViewDefaultColumn95.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn95.Name = "VK1"
        EvrovanDataGridViewDefaultColumn96.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn96.Name = "Rabatt"
        EvrovanDataGridViewDefaultColumn96.Width = 70
        EvrovanDataGridViewDefaultColumn97.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn97.Name = "Rabatt_2"
        EvrovanDataGridViewDefaultColumn97.Width = 70
        EvrovanDataGridViewDefaultColumn98.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn98.Name = "Rabatt_3"
        EvrovanDataGridViewDefaultColumn98.Width = 70
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn89)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn90)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn91)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn92)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn93)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn94)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn95)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn96)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn97)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn98)
        Me.grdBestellungen.EvrovanDGVEditColumns = Nothing
        Me.grdBestellungen.EvrovanDGVRegistryKey = "Artikel_Main_Bestellungen"
        Me.grdBestellungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdBestellungen.EvrovanDGVStyle = True
        Me.grdBestellungen.TabIndex = 1600
        '
        'tabZoll
        '
        Me.tabZoll.Controls.Add(Me.EvrovanGroupBox1)
        Me.tabZoll.Location = New System.Drawing.Point(4, 40)
        Me.tabZoll.Name = "tabZoll"
        Me.tabZoll.Padding = New System.Windows.Forms.Padding(3)
        Me.tabZoll.Size = New System.Drawing.Size(612, 632)
        Me.tabZoll.TabIndex = 12
        Me.tabZoll.Text = "Zollangaben"
        Me.tabZoll.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.Gewicht)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxeCIATss)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPraefUrsprung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxHandelUrsprung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.ZollNummer)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label62)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(140, 17)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(304, 190)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 92
        Me.EvrovanGroupBox1.TabStop = False
        '
        'Gewicht
        '
        Me.Gewicht.Location = New System.Drawing.Point(170, 32)
        Me.Gewicht.MaxLength = 12
        Me.Gewicht.Name = "Gewicht"
        Me.Gewicht.ReadOnly = True
        Me.Gewicht.Size = New System.Drawing.Size(128, 20)
        Me.Gewicht.EvrovanDataBoundProzentBox = False
        Me.Gewicht.EvrovanFormatEnabled = True
        Me.Gewicht.EvrovanFormatString = "#,##0.000"
        Me.Gewicht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Gewicht.EvrovanOnFocusCursorOnTextEnd = False
        Me.Gewicht.EvrovanOnFocusTextSelected = False
        Me.Gewicht.EvrovanProzentAusgabeAktivieren = False
        Me.Gewicht.EvrovanProzentText = "0,00000"
        Me.Gewicht.EvrovanSetDefaultValue = True
        Me.Gewicht.EvrovanWinContextMenuEnabled = True
        Me.Gewicht.TabIndex = 1800
        Me.Gewicht.Text = "0,000"
        '
        'tbxeCIATss
        '
        Me.tbxeCIATss.Location = New System.Drawing.Point(170, 85)
        Me.tbxeCIATss.MaxLength = 12
        Me.tbxeCIATss.Name = "tbxeCIATss"
        Me.tbxeCIATss.ReadOnly = True
        Me.tbxeCIATss.Size = New System.Drawing.Size(128, 20)
        Me.tbxeCIATss.EvrovanDataBoundProzentBox = False
        Me.tbxeCIATss.EvrovanFormatEnabled = False
        Me.tbxeCIATss.EvrovanFormatString = "#,##0.00"
        Me.tbxeCIATss.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxeCIATss.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxeCIATss.EvrovanOnFocusTextSelected = False
        Me.tbxeCIATss.EvrovanProzentAusgabeAktivieren = False
        Me.tbxeCIATss.EvrovanProzentText = "0,00000"
        Me.tbxeCIATss.EvrovanSetDefaultValue = True
        Me.tbxeCIATss.EvrovanWinContextMenuEnabled = True
        Me.tbxeCIATss.TabIndex = 1820
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(64, 84)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(100, 20)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 82
        Me.EvrovanLabel4.Text = "eCI@ss"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxPraefUrsprung
        '
        Me.tbxPraefUrsprung.Location = New System.Drawing.Point(170, 111)
        Me.tbxPraefUrsprung.MaxLength = 12
        Me.tbxPraefUrsprung.Name = "tbxPraefUrsprung"
        Me.tbxPraefUrsprung.ReadOnly = True
        Me.tbxPraefUrsprung.Size = New System.Drawing.Size(128, 20)
        Me.tbxPraefUrsprung.EvrovanDataBoundProzentBox = False
        Me.tbxPraefUrsprung.EvrovanFormatEnabled = False
        Me.tbxPraefUrsprung.EvrovanFormatString = "#,##0.00"
        Me.tbxPraefUrsprung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPraefUrsprung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPraefUrsprung.EvrovanOnFocusTextSelected = False
        Me.tbxPraefUrsprung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPraefUrsprung.EvrovanProzentText = "0,00000"
        Me.tbxPraefUrsprung.EvrovanSetDefaultValue = True
        Me.tbxPraefUrsprung.EvrovanWinContextMenuEnabled = True
        Me.tbxPraefUrsprung.TabIndex = 1830
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(4, 110)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(160, 20)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 83
        Me.EvrovanLabel1.Text = "Präferenzieller Ursprung"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxHandelUrsprung
        '
        Me.tbxHandelUrsprung.Location = New System.Drawing.Point(170, 137)
        Me.tbxHandelUrsprung.MaxLength = 12
        Me.tbxHandelUrsprung.Name = "tbxHandelUrsprung"
        Me.tbxHandelUrsprung.ReadOnly = True
        Me.tbxHandelUrsprung.Size = New System.Drawing.Size(128, 20)
        Me.tbxHandelUrsprung.EvrovanDataBoundProzentBox = False
        Me.tbxHandelUrsprung.EvrovanFormatEnabled = False
        Me.tbxHandelUrsprung.EvrovanFormatString = "#,##0.00"
        Me.tbxHandelUrsprung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHandelUrsprung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHandelUrsprung.EvrovanOnFocusTextSelected = False
        Me.tbxHandelUrsprung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHandelUrsprung.EvrovanProzentText = "0,00000"
        Me.tbxHandelUrsprung.EvrovanSetDefaultValue = True
        Me.tbxHandelUrsprung.EvrovanWinContextMenuEnabled = True
        Me.tbxHandelUrsprung.TabIndex = 1840
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(4, 134)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(160, 20)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 84
        Me.EvrovanLabel3.Text = "Handelsrechtlicher Ursprung"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ZollNummer
        '
        Me.ZollNummer.Location = New System.Drawing.Point(170, 58)
        Me.ZollNummer.MaxLength = 12
        Me.ZollNummer.Name = "ZollNummer"
        Me.ZollNummer.ReadOnly = True
        Me.ZollNummer.Size = New System.Drawing.Size(128, 20)
        Me.ZollNummer.EvrovanDataBoundProzentBox = False
        Me.ZollNummer.EvrovanFormatEnabled = False
        Me.ZollNummer.EvrovanFormatString = "#,##0.00"
        Me.ZollNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZollNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZollNummer.EvrovanOnFocusTextSelected = False
        Me.ZollNummer.EvrovanProzentAusgabeAktivieren = False
        Me.ZollNummer.EvrovanProzentText = "0,00000"
        Me.ZollNummer.EvrovanSetDefaultValue = True
        Me.ZollNummer.EvrovanWinContextMenuEnabled = True
        Me.ZollNummer.TabIndex = 1810
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(45, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 17)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "Gewicht Kg"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(45, 61)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(119, 17)
        Me.Label62.TabIndex = 87
        Me.Label62.Text = "Zolltarifnummer"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabRohstoffe
        '
        Me.tabRohstoffe.Controls.Add(Me.btnRohstoffLoeschen)
        Me.tabRohstoffe.Controls.Add(Me.btnRohstoffDazu)
        Me.tabRohstoffe.Controls.Add(Me.EvrovanGroupBox2)
        Me.tabRohstoffe.Controls.Add(Me.EvrovanLabel6)
        Me.tabRohstoffe.Controls.Add(Me.grdRohstoffe)
        Me.tabRohstoffe.Location = New System.Drawing.Point(4, 40)
        Me.tabRohstoffe.Name = "tabRohstoffe"
        Me.tabRohstoffe.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRohstoffe.Size = New System.Drawing.Size(612, 632)
        Me.tabRohstoffe.TabIndex = 13
        Me.tabRohstoffe.Text = "Rohstoffe"
        Me.tabRohstoffe.UseVisualStyleBackColor = True
        '
        'btnRohstoffLoeschen
        '
        Me.btnRohstoffLoeschen.Image = CType(resources.GetObject("btnRohstoffLoeschen.Image"), System.Drawing.Image)
        Me.btnRohstoffLoeschen.Location = New System.Drawing.Point(40, 143)
        Me.btnRohstoffLoeschen.Name = "btnRohstoffLoeschen"
        Me.btnRohstoffLoeschen.Size = New System.Drawing.Size(26, 24)
        Me.btnRohstoffLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnRohstoffLoeschen.EvrovanClickOnEnter = False
        Me.btnRohstoffLoeschen.EvrovanImageKey = "Minus"
        Me.btnRohstoffLoeschen.TabIndex = 1525
        Me.ToolTip1.SetToolTip(Me.btnRohstoffLoeschen, "Entfernt den in der Liste ausgewählten Rohstoff.")
        Me.btnRohstoffLoeschen.UseVisualStyleBackColor = True
        '
        'btnRohstoffDazu
        '
        Me.btnRohstoffDazu.Image = CType(resources.GetObject("btnRohstoffDazu.Image"), System.Drawing.Image)
        Me.btnRohstoffDazu.Location = New System.Drawing.Point(8, 143)
        Me.btnRohstoffDazu.Name = "btnRohstoffDazu"
        Me.btnRohstoffDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnRohstoffDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnRohstoffDazu.EvrovanClickOnEnter = False
        Me.btnRohstoffDazu.EvrovanImageKey = "Plus"
        Me.btnRohstoffDazu.TabIndex = 1524
        Me.ToolTip1.SetToolTip(Me.btnRohstoffDazu, "Legt einen neuen Rohstoff in der Liste an.")
        Me.btnRohstoffDazu.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxRohstoffzuschlag_1)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxRohstoffPlus1Prozent_1)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label75)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label74)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxRohstoffGesamt_1)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label73)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxRohstoffzuschlag_100)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label72)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxRohstoffPlus1Prozent_100)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label71)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxRohstoffGesamt_100)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label70)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label63)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label64)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label65)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVkZuRegie_Ohne)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVkZuAuf_Ohne)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVK_Rohstoff_Ohne_1)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVK_Rohstoff_Ohne_100)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxEK_Rohstoff_Ohne)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVkZuRegie_Mit)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label66)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVkZuAuf_Mit)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label67)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVK_Rohstoff_Mit_1)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label68)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxVK_Rohstoff_Mit_100)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label69)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxEK_Rohstoff_Mit)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(3, 167)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(603, 328)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 1523
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Berechnung"
        '
        'tbxRohstoffzuschlag_1
        '
        Me.tbxRohstoffzuschlag_1.Enabled = False
        Me.tbxRohstoffzuschlag_1.Location = New System.Drawing.Point(385, 97)
        Me.tbxRohstoffzuschlag_1.Name = "tbxRohstoffzuschlag_1"
        Me.tbxRohstoffzuschlag_1.ReadOnly = True
        Me.tbxRohstoffzuschlag_1.Size = New System.Drawing.Size(81, 20)
        Me.tbxRohstoffzuschlag_1.EvrovanDataBoundProzentBox = False
        Me.tbxRohstoffzuschlag_1.EvrovanFormatEnabled = True
        Me.tbxRohstoffzuschlag_1.EvrovanFormatString = "#,##0.0000"
        Me.tbxRohstoffzuschlag_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRohstoffzuschlag_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRohstoffzuschlag_1.EvrovanOnFocusTextSelected = False
        Me.tbxRohstoffzuschlag_1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRohstoffzuschlag_1.EvrovanProzentText = "0,00000"
        Me.tbxRohstoffzuschlag_1.EvrovanSetDefaultValue = True
        Me.tbxRohstoffzuschlag_1.EvrovanWinContextMenuEnabled = True
        Me.tbxRohstoffzuschlag_1.TabIndex = 1553
        Me.tbxRohstoffzuschlag_1.Text = "0,00"
        '
        'tbxRohstoffPlus1Prozent_1
        '
        Me.tbxRohstoffPlus1Prozent_1.Enabled = False
        Me.tbxRohstoffPlus1Prozent_1.Location = New System.Drawing.Point(385, 71)
        Me.tbxRohstoffPlus1Prozent_1.Name = "tbxRohstoffPlus1Prozent_1"
        Me.tbxRohstoffPlus1Prozent_1.ReadOnly = True
        Me.tbxRohstoffPlus1Prozent_1.Size = New System.Drawing.Size(81, 20)
        Me.tbxRohstoffPlus1Prozent_1.EvrovanDataBoundProzentBox = False
        Me.tbxRohstoffPlus1Prozent_1.EvrovanFormatEnabled = True
        Me.tbxRohstoffPlus1Prozent_1.EvrovanFormatString = "#,##0.0000"
        Me.tbxRohstoffPlus1Prozent_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRohstoffPlus1Prozent_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRohstoffPlus1Prozent_1.EvrovanOnFocusTextSelected = False
        Me.tbxRohstoffPlus1Prozent_1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRohstoffPlus1Prozent_1.EvrovanProzentText = "0,00000"
        Me.tbxRohstoffPlus1Prozent_1.EvrovanSetDefaultValue = True
        Me.tbxRohstoffPlus1Prozent_1.EvrovanWinContextMenuEnabled = True
        Me.tbxRohstoffPlus1Prozent_1.TabIndex = 1552
        Me.tbxRohstoffPlus1Prozent_1.Text = "0,00"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(382, 16)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(79, 13)
        Me.Label75.TabIndex = 1551
        Me.Label75.Text = "pro Meter"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(290, 16)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(79, 13)
        Me.Label74.TabIndex = 1550
        Me.Label74.Text = "pro 100 Meter"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbxRohstoffGesamt_1
        '
        Me.tbxRohstoffGesamt_1.Enabled = False
        Me.tbxRohstoffGesamt_1.Location = New System.Drawing.Point(385, 45)
        Me.tbxRohstoffGesamt_1.Name = "tbxRohstoffGesamt_1"
        Me.tbxRohstoffGesamt_1.ReadOnly = True
        Me.tbxRohstoffGesamt_1.Size = New System.Drawing.Size(81, 20)
        Me.tbxRohstoffGesamt_1.EvrovanDataBoundProzentBox = False
        Me.tbxRohstoffGesamt_1.EvrovanFormatEnabled = True
        Me.tbxRohstoffGesamt_1.EvrovanFormatString = "#,##0.0000"
        Me.tbxRohstoffGesamt_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRohstoffGesamt_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRohstoffGesamt_1.EvrovanOnFocusTextSelected = False
        Me.tbxRohstoffGesamt_1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRohstoffGesamt_1.EvrovanProzentText = "0,00000"
        Me.tbxRohstoffGesamt_1.EvrovanSetDefaultValue = True
        Me.tbxRohstoffGesamt_1.EvrovanWinContextMenuEnabled = True
        Me.tbxRohstoffGesamt_1.TabIndex = 1549
        Me.tbxRohstoffGesamt_1.Text = "0,00"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(210, 182)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(66, 13)
        Me.Label73.TabIndex = 1548
        Me.Label73.Text = "EK"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxRohstoffzuschlag_100
        '
        Me.tbxRohstoffzuschlag_100.Enabled = False
        Me.tbxRohstoffzuschlag_100.Location = New System.Drawing.Point(288, 97)
        Me.tbxRohstoffzuschlag_100.Name = "tbxRohstoffzuschlag_100"
        Me.tbxRohstoffzuschlag_100.ReadOnly = True
        Me.tbxRohstoffzuschlag_100.Size = New System.Drawing.Size(81, 20)
        Me.tbxRohstoffzuschlag_100.EvrovanDataBoundProzentBox = False
        Me.tbxRohstoffzuschlag_100.EvrovanFormatEnabled = True
        Me.tbxRohstoffzuschlag_100.EvrovanFormatString = "#,##0.00"
        Me.tbxRohstoffzuschlag_100.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRohstoffzuschlag_100.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRohstoffzuschlag_100.EvrovanOnFocusTextSelected = False
        Me.tbxRohstoffzuschlag_100.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRohstoffzuschlag_100.EvrovanProzentText = "0,00000"
        Me.tbxRohstoffzuschlag_100.EvrovanSetDefaultValue = True
        Me.tbxRohstoffzuschlag_100.EvrovanWinContextMenuEnabled = True
        Me.tbxRohstoffzuschlag_100.TabIndex = 1547
        Me.tbxRohstoffzuschlag_100.Text = "0,00"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(25, 100)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(254, 13)
        Me.Label72.TabIndex = 1545
        Me.Label72.Text = "Rohstoffzuschlag (mit Bezugskosten)"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxRohstoffPlus1Prozent_100
        '
        Me.tbxRohstoffPlus1Prozent_100.Enabled = False
        Me.tbxRohstoffPlus1Prozent_100.Location = New System.Drawing.Point(288, 71)
        Me.tbxRohstoffPlus1Prozent_100.Name = "tbxRohstoffPlus1Prozent_100"
        Me.tbxRohstoffPlus1Prozent_100.ReadOnly = True
        Me.tbxRohstoffPlus1Prozent_100.Size = New System.Drawing.Size(81, 20)
        Me.tbxRohstoffPlus1Prozent_100.EvrovanDataBoundProzentBox = False
        Me.tbxRohstoffPlus1Prozent_100.EvrovanFormatEnabled = True
        Me.tbxRohstoffPlus1Prozent_100.EvrovanFormatString = "#,##0.00"
        Me.tbxRohstoffPlus1Prozent_100.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRohstoffPlus1Prozent_100.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRohstoffPlus1Prozent_100.EvrovanOnFocusTextSelected = False
        Me.tbxRohstoffPlus1Prozent_100.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRohstoffPlus1Prozent_100.EvrovanProzentText = "0,00000"
        Me.tbxRohstoffPlus1Prozent_100.EvrovanSetDefaultValue = True
        Me.tbxRohstoffPlus1Prozent_100.EvrovanWinContextMenuEnabled = True
        Me.tbxRohstoffPlus1Prozent_100.TabIndex = 1543
        Me.tbxRohstoffPlus1Prozent_100.Text = "0,00"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(88, 74)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(192, 13)
        Me.Label71.TabIndex = 1542
        Me.Label71.Text = "1% Bezugskosten"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxRohstoffGesamt_100
        '
        Me.tbxRohstoffGesamt_100.Enabled = False
        Me.tbxRohstoffGesamt_100.Location = New System.Drawing.Point(288, 45)
        Me.tbxRohstoffGesamt_100.Name = "tbxRohstoffGesamt_100"
        Me.tbxRohstoffGesamt_100.ReadOnly = True
        Me.tbxRohstoffGesamt_100.Size = New System.Drawing.Size(81, 20)
        Me.tbxRohstoffGesamt_100.EvrovanDataBoundProzentBox = False
        Me.tbxRohstoffGesamt_100.EvrovanFormatEnabled = True
        Me.tbxRohstoffGesamt_100.EvrovanFormatString = "#,##0.00"
        Me.tbxRohstoffGesamt_100.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRohstoffGesamt_100.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRohstoffGesamt_100.EvrovanOnFocusTextSelected = False
        Me.tbxRohstoffGesamt_100.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRohstoffGesamt_100.EvrovanProzentText = "0,00000"
        Me.tbxRohstoffGesamt_100.EvrovanSetDefaultValue = True
        Me.tbxRohstoffGesamt_100.EvrovanWinContextMenuEnabled = True
        Me.tbxRohstoffGesamt_100.TabIndex = 1541
        Me.tbxRohstoffGesamt_100.Text = "0,00"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(6, 48)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(270, 13)
        Me.Label70.TabIndex = 1540
        Me.Label70.Text = "Rohstoffzuschlag aller Stoffe (ohne Bezugskosten)"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label63.Location = New System.Drawing.Point(175, 258)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(293, 1)
        Me.Label63.TabIndex = 1529
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(387, 157)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(79, 13)
        Me.Label64.TabIndex = 1528
        Me.Label64.Text = "Mit Rohstoff"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(290, 157)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(79, 13)
        Me.Label65.TabIndex = 1527
        Me.Label65.Text = "Ohne Rohstoff"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbxVkZuRegie_Ohne
        '
        Me.tbxVkZuRegie_Ohne.Enabled = False
        Me.tbxVkZuRegie_Ohne.Location = New System.Drawing.Point(288, 292)
        Me.tbxVkZuRegie_Ohne.Name = "tbxVkZuRegie_Ohne"
        Me.tbxVkZuRegie_Ohne.ReadOnly = True
        Me.tbxVkZuRegie_Ohne.Size = New System.Drawing.Size(81, 20)
        Me.tbxVkZuRegie_Ohne.EvrovanDataBoundProzentBox = False
        Me.tbxVkZuRegie_Ohne.EvrovanFormatEnabled = True
        Me.tbxVkZuRegie_Ohne.EvrovanFormatString = "#,##0.00"
        Me.tbxVkZuRegie_Ohne.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVkZuRegie_Ohne.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVkZuRegie_Ohne.EvrovanOnFocusTextSelected = False
        Me.tbxVkZuRegie_Ohne.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVkZuRegie_Ohne.EvrovanProzentText = "0,00000"
        Me.tbxVkZuRegie_Ohne.EvrovanSetDefaultValue = True
        Me.tbxVkZuRegie_Ohne.EvrovanWinContextMenuEnabled = True
        Me.tbxVkZuRegie_Ohne.TabIndex = 1538
        Me.tbxVkZuRegie_Ohne.Text = "0,00"
        '
        'tbxVkZuAuf_Ohne
        '
        Me.tbxVkZuAuf_Ohne.Enabled = False
        Me.tbxVkZuAuf_Ohne.Location = New System.Drawing.Point(288, 266)
        Me.tbxVkZuAuf_Ohne.Name = "tbxVkZuAuf_Ohne"
        Me.tbxVkZuAuf_Ohne.ReadOnly = True
        Me.tbxVkZuAuf_Ohne.Size = New System.Drawing.Size(81, 20)
        Me.tbxVkZuAuf_Ohne.EvrovanDataBoundProzentBox = False
        Me.tbxVkZuAuf_Ohne.EvrovanFormatEnabled = True
        Me.tbxVkZuAuf_Ohne.EvrovanFormatString = "#,##0.00"
        Me.tbxVkZuAuf_Ohne.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVkZuAuf_Ohne.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVkZuAuf_Ohne.EvrovanOnFocusTextSelected = False
        Me.tbxVkZuAuf_Ohne.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVkZuAuf_Ohne.EvrovanProzentText = "0,00000"
        Me.tbxVkZuAuf_Ohne.EvrovanSetDefaultValue = True
        Me.tbxVkZuAuf_Ohne.EvrovanWinContextMenuEnabled = True
        Me.tbxVkZuAuf_Ohne.TabIndex = 1536
        Me.tbxVkZuAuf_Ohne.Text = "0,00"
        '
        'tbxVK_Rohstoff_Ohne_1
        '
        Me.tbxVK_Rohstoff_Ohne_1.Enabled = False
        Me.tbxVK_Rohstoff_Ohne_1.Location = New System.Drawing.Point(288, 231)
        Me.tbxVK_Rohstoff_Ohne_1.Name = "tbxVK_Rohstoff_Ohne_1"
        Me.tbxVK_Rohstoff_Ohne_1.ReadOnly = True
        Me.tbxVK_Rohstoff_Ohne_1.Size = New System.Drawing.Size(81, 20)
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanDataBoundProzentBox = False
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanFormatEnabled = True
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanFormatString = "#,##0.00"
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanOnFocusTextSelected = False
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanProzentText = "0,00000"
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanSetDefaultValue = True
        Me.tbxVK_Rohstoff_Ohne_1.EvrovanWinContextMenuEnabled = True
        Me.tbxVK_Rohstoff_Ohne_1.TabIndex = 1534
        Me.tbxVK_Rohstoff_Ohne_1.Text = "0,00"
        '
        'tbxVK_Rohstoff_Ohne_100
        '
        Me.tbxVK_Rohstoff_Ohne_100.Enabled = False
        Me.tbxVK_Rohstoff_Ohne_100.Location = New System.Drawing.Point(288, 205)
        Me.tbxVK_Rohstoff_Ohne_100.Name = "tbxVK_Rohstoff_Ohne_100"
        Me.tbxVK_Rohstoff_Ohne_100.ReadOnly = True
        Me.tbxVK_Rohstoff_Ohne_100.Size = New System.Drawing.Size(81, 20)
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanDataBoundProzentBox = False
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanFormatEnabled = True
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanFormatString = "#,##0.00"
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanOnFocusTextSelected = False
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanProzentText = "0,00000"
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanSetDefaultValue = True
        Me.tbxVK_Rohstoff_Ohne_100.EvrovanWinContextMenuEnabled = True
        Me.tbxVK_Rohstoff_Ohne_100.TabIndex = 1532
        Me.tbxVK_Rohstoff_Ohne_100.Text = "0,00"
        '
        'tbxEK_Rohstoff_Ohne
        '
        Me.tbxEK_Rohstoff_Ohne.Enabled = False
        Me.tbxEK_Rohstoff_Ohne.Location = New System.Drawing.Point(288, 179)
        Me.tbxEK_Rohstoff_Ohne.Name = "tbxEK_Rohstoff_Ohne"
        Me.tbxEK_Rohstoff_Ohne.ReadOnly = True
        Me.tbxEK_Rohstoff_Ohne.Size = New System.Drawing.Size(81, 20)
        Me.tbxEK_Rohstoff_Ohne.EvrovanDataBoundProzentBox = False
        Me.tbxEK_Rohstoff_Ohne.EvrovanFormatEnabled = True
        Me.tbxEK_Rohstoff_Ohne.EvrovanFormatString = "#,##0.00"
        Me.tbxEK_Rohstoff_Ohne.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxEK_Rohstoff_Ohne.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEK_Rohstoff_Ohne.EvrovanOnFocusTextSelected = False
        Me.tbxEK_Rohstoff_Ohne.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEK_Rohstoff_Ohne.EvrovanProzentText = "0,00000"
        Me.tbxEK_Rohstoff_Ohne.EvrovanSetDefaultValue = True
        Me.tbxEK_Rohstoff_Ohne.EvrovanWinContextMenuEnabled = True
        Me.tbxEK_Rohstoff_Ohne.TabIndex = 1530
        Me.tbxEK_Rohstoff_Ohne.Text = "0,00"
        '
        'tbxVkZuRegie_Mit
        '
        Me.tbxVkZuRegie_Mit.Enabled = False
        Me.tbxVkZuRegie_Mit.Location = New System.Drawing.Point(385, 292)
        Me.tbxVkZuRegie_Mit.Name = "tbxVkZuRegie_Mit"
        Me.tbxVkZuRegie_Mit.ReadOnly = True
        Me.tbxVkZuRegie_Mit.Size = New System.Drawing.Size(81, 20)
        Me.tbxVkZuRegie_Mit.EvrovanDataBoundProzentBox = False
        Me.tbxVkZuRegie_Mit.EvrovanFormatEnabled = True
        Me.tbxVkZuRegie_Mit.EvrovanFormatString = "#,##0.00"
        Me.tbxVkZuRegie_Mit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVkZuRegie_Mit.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVkZuRegie_Mit.EvrovanOnFocusTextSelected = False
        Me.tbxVkZuRegie_Mit.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVkZuRegie_Mit.EvrovanProzentText = "0,00000"
        Me.tbxVkZuRegie_Mit.EvrovanSetDefaultValue = True
        Me.tbxVkZuRegie_Mit.EvrovanWinContextMenuEnabled = True
        Me.tbxVkZuRegie_Mit.TabIndex = 1539
        Me.tbxVkZuRegie_Mit.Text = "0,00"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(136, 295)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(144, 13)
        Me.Label66.TabIndex = 1526
        Me.Label66.Text = "Regie Zuschlag VK"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxVkZuAuf_Mit
        '
        Me.tbxVkZuAuf_Mit.Enabled = False
        Me.tbxVkZuAuf_Mit.Location = New System.Drawing.Point(385, 266)
        Me.tbxVkZuAuf_Mit.Name = "tbxVkZuAuf_Mit"
        Me.tbxVkZuAuf_Mit.ReadOnly = True
        Me.tbxVkZuAuf_Mit.Size = New System.Drawing.Size(81, 20)
        Me.tbxVkZuAuf_Mit.EvrovanDataBoundProzentBox = False
        Me.tbxVkZuAuf_Mit.EvrovanFormatEnabled = True
        Me.tbxVkZuAuf_Mit.EvrovanFormatString = "#,##0.00"
        Me.tbxVkZuAuf_Mit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVkZuAuf_Mit.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVkZuAuf_Mit.EvrovanOnFocusTextSelected = False
        Me.tbxVkZuAuf_Mit.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVkZuAuf_Mit.EvrovanProzentText = "0,00000"
        Me.tbxVkZuAuf_Mit.EvrovanSetDefaultValue = True
        Me.tbxVkZuAuf_Mit.EvrovanWinContextMenuEnabled = True
        Me.tbxVkZuAuf_Mit.TabIndex = 1537
        Me.tbxVkZuAuf_Mit.Text = "0,00"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(130, 269)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(150, 13)
        Me.Label67.TabIndex = 1525
        Me.Label67.Text = "Auftrag Zuschlag VK"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxVK_Rohstoff_Mit_1
        '
        Me.tbxVK_Rohstoff_Mit_1.Enabled = False
        Me.tbxVK_Rohstoff_Mit_1.Location = New System.Drawing.Point(385, 231)
        Me.tbxVK_Rohstoff_Mit_1.Name = "tbxVK_Rohstoff_Mit_1"
        Me.tbxVK_Rohstoff_Mit_1.ReadOnly = True
        Me.tbxVK_Rohstoff_Mit_1.Size = New System.Drawing.Size(81, 20)
        Me.tbxVK_Rohstoff_Mit_1.EvrovanDataBoundProzentBox = False
        Me.tbxVK_Rohstoff_Mit_1.EvrovanFormatEnabled = True
        Me.tbxVK_Rohstoff_Mit_1.EvrovanFormatString = "#,##0.00"
        Me.tbxVK_Rohstoff_Mit_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVK_Rohstoff_Mit_1.EvrovanOnFocusCursorOnTextEnd = False
    End Sub

End Class
