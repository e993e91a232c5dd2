Partial Class LagerMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LagerMain))
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnScannerLesenStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScannerLesenStart.Location = New System.Drawing.Point(195, 210)
        Me.btnScannerLesenStart.Name = "btnScannerLesenStart"
        Me.btnScannerLesenStart.Size = New System.Drawing.Size(145, 43)
        Me.btnScannerLesenStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnScannerLesenStart.EvrovanClickOnEnter = False
        Me.btnScannerLesenStart.EvrovanImageKey = Nothing
        Me.btnScannerLesenStart.TabIndex = 58
        Me.btnScannerLesenStart.Text = "Scanner lesen starten"
        Me.btnScannerLesenStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnScannerLesenStart.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label30.Location = New System.Drawing.Point(94, 151)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(95, 13)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "Kommission"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(34, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(155, 13)
        Me.Label29.TabIndex = 56
        Me.Label29.Text = "Scanner wählen"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpScannerBuchungsart
        '
        Me.grpScannerBuchungsart.Controls.Add(Me.EvrovanRadioButton12)
        Me.grpScannerBuchungsart.Controls.Add(Me.EvrovanRadioButton10)
        Me.grpScannerBuchungsart.Controls.Add(Me.EvrovanRadioButton11)
        Me.grpScannerBuchungsart.Location = New System.Drawing.Point(6, 6)
        Me.grpScannerBuchungsart.Name = "grpScannerBuchungsart"
        Me.grpScannerBuchungsart.Size = New System.Drawing.Size(500, 50)
        Me.grpScannerBuchungsart.EvrovanScalingEnabled = True
        Me.grpScannerBuchungsart.TabIndex = 1
        Me.grpScannerBuchungsart.TabStop = False
        Me.grpScannerBuchungsart.Text = "Buchungsart"
        '
        'EvrovanRadioButton12
        '
        Me.EvrovanRadioButton12.AutoSize = True
        Me.EvrovanRadioButton12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanRadioButton12.ForeColor = System.Drawing.Color.Black
        Me.EvrovanRadioButton12.Location = New System.Drawing.Point(378, 19)
        Me.EvrovanRadioButton12.Name = "EvrovanRadioButton12"
        Me.EvrovanRadioButton12.Size = New System.Drawing.Size(114, 24)
        Me.EvrovanRadioButton12.EvrovanRadionButtonValue = 5
        Me.EvrovanRadioButton12.TabIndex = 54
        Me.EvrovanRadioButton12.TabStop = True
        Me.EvrovanRadioButton12.Text = "als absolut"
        Me.EvrovanRadioButton12.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton10
        '
        Me.EvrovanRadioButton10.AutoSize = True
        Me.EvrovanRadioButton10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanRadioButton10.ForeColor = System.Drawing.Color.Red
        Me.EvrovanRadioButton10.Location = New System.Drawing.Point(198, 19)
        Me.EvrovanRadioButton10.Name = "EvrovanRadioButton10"
        Me.EvrovanRadioButton10.Size = New System.Drawing.Size(153, 24)
        Me.EvrovanRadioButton10.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton10.TabIndex = 53
        Me.EvrovanRadioButton10.TabStop = True
        Me.EvrovanRadioButton10.Text = "Abgang buchen"
        Me.EvrovanRadioButton10.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton11
        '
        Me.EvrovanRadioButton11.AutoSize = True
        Me.EvrovanRadioButton11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanRadioButton11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EvrovanRadioButton11.Location = New System.Drawing.Point(21, 19)
        Me.EvrovanRadioButton11.Name = "EvrovanRadioButton11"
        Me.EvrovanRadioButton11.Size = New System.Drawing.Size(152, 24)
        Me.EvrovanRadioButton11.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton11.TabIndex = 52
        Me.EvrovanRadioButton11.TabStop = True
        Me.EvrovanRadioButton11.Text = "Zugang buchen"
        Me.EvrovanRadioButton11.UseVisualStyleBackColor = True
        '
        'TabInventur
        '
        Me.TabInventur.Controls.Add(Me.Label32)
        Me.TabInventur.Controls.Add(Me.tbxAbgewertetAuf)
        Me.TabInventur.Controls.Add(Me.Label31)
        Me.TabInventur.Controls.Add(Me.tbxInventurbestand)
        Me.TabInventur.Location = New System.Drawing.Point(4, 40)
        Me.TabInventur.Name = "TabInventur"
        Me.TabInventur.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInventur.Size = New System.Drawing.Size(518, 426)
        Me.TabInventur.TabIndex = 7
        Me.TabInventur.Text = "Inventur"
        Me.TabInventur.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(70, 63)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(129, 17)
        Me.Label32.TabIndex = 106
        Me.Label32.Text = "Abgewertet"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxAbgewertetAuf
        '
        Me.tbxAbgewertetAuf.Location = New System.Drawing.Point(205, 60)
        Me.tbxAbgewertetAuf.MaxLength = 15
        Me.tbxAbgewertetAuf.Name = "tbxAbgewertetAuf"
        Me.tbxAbgewertetAuf.ReadOnly = True
        Me.tbxAbgewertetAuf.Size = New System.Drawing.Size(107, 20)
        Me.tbxAbgewertetAuf.EvrovanDataBoundProzentBox = False
        Me.tbxAbgewertetAuf.EvrovanFormatEnabled = True
        Me.tbxAbgewertetAuf.EvrovanFormatString = "#,##0.000"
        Me.tbxAbgewertetAuf.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAbgewertetAuf.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAbgewertetAuf.EvrovanOnFocusTextSelected = False
        Me.tbxAbgewertetAuf.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAbgewertetAuf.EvrovanProzentText = "0,00000"
        Me.tbxAbgewertetAuf.EvrovanSetDefaultValue = True
        Me.tbxAbgewertetAuf.EvrovanWinContextMenuEnabled = True
        Me.tbxAbgewertetAuf.TabIndex = 60
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(70, 37)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(129, 17)
        Me.Label31.TabIndex = 104
        Me.Label31.Text = "Inventur"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxInventurbestand
        '
        Me.tbxInventurbestand.Location = New System.Drawing.Point(205, 34)
        Me.tbxInventurbestand.MaxLength = 15
        Me.tbxInventurbestand.Name = "tbxInventurbestand"
        Me.tbxInventurbestand.ReadOnly = True
        Me.tbxInventurbestand.Size = New System.Drawing.Size(107, 20)
        Me.tbxInventurbestand.EvrovanDataBoundProzentBox = False
        Me.tbxInventurbestand.EvrovanFormatEnabled = True
        Me.tbxInventurbestand.EvrovanFormatString = "#,##0.000"
        Me.tbxInventurbestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxInventurbestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxInventurbestand.EvrovanOnFocusTextSelected = False
        Me.tbxInventurbestand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxInventurbestand.EvrovanProzentText = "0,00000"
        Me.tbxInventurbestand.EvrovanSetDefaultValue = True
        Me.tbxInventurbestand.EvrovanWinContextMenuEnabled = True
        Me.tbxInventurbestand.TabIndex = 59
        Me.tbxInventurbestand.Text = "0,000"
        '
        'TabBestellungen
        '
        Me.TabBestellungen.Controls.Add(Me.BestellungSummen)
        Me.TabBestellungen.Controls.Add(Me.grdBestellungen)
        Me.TabBestellungen.Location = New System.Drawing.Point(4, 40)
        Me.TabBestellungen.Name = "TabBestellungen"
        Me.TabBestellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBestellungen.Size = New System.Drawing.Size(518, 426)
        Me.TabBestellungen.TabIndex = 9
        Me.TabBestellungen.Text = "Bestellungen"
        Me.TabBestellungen.UseVisualStyleBackColor = True
        '
        'BestellungSummen
        '
        Me.BestellungSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BestellungSummen.BackColor = System.Drawing.Color.Transparent
        Me.BestellungSummen.Location = New System.Drawing.Point(5, 395)
        Me.BestellungSummen.Margin = New System.Windows.Forms.Padding(4)
        Me.BestellungSummen.Name = "BestellungSummen"
        Me.BestellungSummen.ReferedDataGridView = Me.grdBestellungen
        Me.BestellungSummen.Size = New System.Drawing.Size(511, 25)
        Me.BestellungSummen.SummenLabelText = "Summe"
        Me.BestellungSummen.SummenLabelVisible = False
        Me.BestellungSummen.SummenLabelWidht = 44
        Me.BestellungSummen.TabIndex = 1702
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
        Me.grdBestellungen.Location = New System.Drawing.Point(6, 6)
        Me.grdBestellungen.Name = "grdBestellungen"
        Me.grdBestellungen.ReadOnly = True
        Me.grdBestellungen.RowHeadersVisible = False
        Me.grdBestellungen.RowHeadersWidth = 44
        Me.grdBestellungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBestellungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestellungen.ShowCellToolTips = False
        Me.grdBestellungen.Size = New System.Drawing.Size(511, 387)
        Me.grdBestellungen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn2.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn3.Name = "Name1"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn4.Name = "BestellDatum"
        EvrovanDataGridViewDefaultColumn4.Width = 70
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn5.Name = "Bestell_Status"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn6.Name = "LieferDatum"
        EvrovanDataGridViewDefaultColumn6.Width = 70
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn7.Name = "Stueck"
        EvrovanDataGridViewDefaultColumn7.Width = 50
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn8.Name = "VK1"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn9.Name = "Vk2"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn10.Name = "Rabatt"
        EvrovanDataGridViewDefaultColumn10.Width = 70
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn11.Name = "Rabatt_2"
        EvrovanDataGridViewDefaultColumn11.Width = 70
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn12.Name = "Rabatt_3"
        EvrovanDataGridViewDefaultColumn12.Width = 70
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdBestellungen.EvrovanDGVEditColumns = Nothing
        Me.grdBestellungen.EvrovanDGVRegistryKey = "Artikel_Main_Bestellungen"
        Me.grdBestellungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdBestellungen.EvrovanDGVStyle = True
        Me.grdBestellungen.TabIndex = 1701
        '
        'TabVerplant
        '
        Me.TabVerplant.Controls.Add(Me.VerplantSummen)
        Me.TabVerplant.Controls.Add(Me.grdVerplant)
        Me.TabVerplant.Location = New System.Drawing.Point(4, 40)
        Me.TabVerplant.Name = "TabVerplant"
        Me.TabVerplant.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVerplant.Size = New System.Drawing.Size(518, 426)
        Me.TabVerplant.TabIndex = 10
        Me.TabVerplant.Text = "Verplant für Projekt"
        Me.TabVerplant.UseVisualStyleBackColor = True
        '
        'VerplantSummen
        '
        Me.VerplantSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerplantSummen.BackColor = System.Drawing.Color.Transparent
        Me.VerplantSummen.Location = New System.Drawing.Point(3, 395)
        Me.VerplantSummen.Margin = New System.Windows.Forms.Padding(4)
        Me.VerplantSummen.Name = "VerplantSummen"
        Me.VerplantSummen.ReferedDataGridView = Me.grdVerplant
        Me.VerplantSummen.Size = New System.Drawing.Size(511, 25)
        Me.VerplantSummen.SummenLabelText = "Summe"
        Me.VerplantSummen.SummenLabelVisible = False
        Me.VerplantSummen.SummenLabelWidht = 44
        Me.VerplantSummen.TabIndex = 1704
        '
        'grdVerplant
        '
        Me.grdVerplant.AllowUserToAddRows = False
        Me.grdVerplant.AllowUserToDeleteRows = False
        Me.grdVerplant.AllowUserToOrderColumns = True
        Me.grdVerplant.AllowUserToResizeRows = False
        Me.grdVerplant.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVerplant.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVerplant.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVerplant.Location = New System.Drawing.Point(4, 6)
        Me.grdVerplant.Name = "grdVerplant"
        Me.grdVerplant.ReadOnly = True
        Me.grdVerplant.RowHeadersVisible = False
        Me.grdVerplant.RowHeadersWidth = 44
        Me.grdVerplant.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVerplant.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVerplant.ShowCellToolTips = False
        Me.grdVerplant.Size = New System.Drawing.Size(511, 387)
        Me.grdVerplant.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn13.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn14.Name = "BestellInfo"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn15.Name = "BestellInfoLS"
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn16.Name = "Bestell_Status"
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn17.Name = "Stueck"
        EvrovanDataGridViewDefaultColumn17.Width = 50
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn18.Name = "Stueck_Bestellt"
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn19.Name = "Name1"
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn20.Name = "BestellDatum"
        EvrovanDataGridViewDefaultColumn20.Width = 70
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn21.Name = "LieferDatum"
        EvrovanDataGridViewDefaultColumn21.Width = 70
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdVerplant.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdVerplant.EvrovanDGVEditColumns = Nothing
        Me.grdVerplant.EvrovanDGVRegistryKey = "Artikel_Main_Verplant"
        Me.grdVerplant.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdVerplant.EvrovanDGVStyle = True
        Me.grdVerplant.TabIndex = 1703
        '
        'tabUnterArtikel
        '
        Me.tabUnterArtikel.Controls.Add(Me.grdUnterArtikel)
        Me.tabUnterArtikel.Location = New System.Drawing.Point(4, 40)
        Me.tabUnterArtikel.Name = "tabUnterArtikel"
        Me.tabUnterArtikel.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUnterArtikel.Size = New System.Drawing.Size(518, 426)
        Me.tabUnterArtikel.TabIndex = 11
        Me.tabUnterArtikel.Text = "Unterartikel"
        Me.tabUnterArtikel.UseVisualStyleBackColor = True
        '
        'grdUnterArtikel
        '
        Me.grdUnterArtikel.AllowDrop = True
        Me.grdUnterArtikel.AllowUserToAddRows = False
        Me.grdUnterArtikel.AllowUserToOrderColumns = True
        Me.grdUnterArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdUnterArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdUnterArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdUnterArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdUnterArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUnterArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lfdnr, Me.UnterHKZ, Me.UnterBestellnr, Me.Kurztext, Me.Menge, Me.Disponibel, Me.ID})
        Me.grdUnterArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdUnterArtikel.Location = New System.Drawing.Point(5, 6)
        Me.grdUnterArtikel.MultiSelect = False
        Me.grdUnterArtikel.Name = "grdUnterArtikel"
        Me.grdUnterArtikel.ReadOnly = True
        Me.grdUnterArtikel.RowHeadersVisible = False
        Me.grdUnterArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUnterArtikel.Size = New System.Drawing.Size(507, 415)
        Me.grdUnterArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdUnterArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdUnterArtikel.EvrovanDGVRegistryKey = ""
        Me.grdUnterArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdUnterArtikel.TabIndex = 1401
        Me.grdUnterArtikel.TabStop = False
        '
        'Lfdnr
        '
        Me.Lfdnr.DataPropertyName = "Lfdnr"
        Me.Lfdnr.HeaderText = "Lfdnr"
        Me.Lfdnr.Name = "Lfdnr"
        Me.Lfdnr.ReadOnly = True
        Me.Lfdnr.Visible = False
        '
        'UnterHKZ
        '
        Me.UnterHKZ.DataPropertyName = "UnterHKZ"
        Me.UnterHKZ.HeaderText = "HKZ"
        Me.UnterHKZ.Name = "UnterHKZ"
        Me.UnterHKZ.ReadOnly = True
        '
        'UnterBestellnr
        '
        Me.UnterBestellnr.DataPropertyName = "UnterBestellnr"
        Me.UnterBestellnr.HeaderText = "BestellNummer"
        Me.UnterBestellnr.Name = "UnterBestellnr"
        Me.UnterBestellnr.ReadOnly = True
        '
        'Kurztext
        '
        Me.Kurztext.DataPropertyName = "Kurztext"
        Me.Kurztext.HeaderText = "Kurztext"
        Me.Kurztext.Name = "Kurztext"
        Me.Kurztext.ReadOnly = True
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        '
        'Disponibel
        '
        Me.Disponibel.DataPropertyName = "Disponibel"
        Me.Disponibel.HeaderText = "Disponibel"
        Me.Disponibel.Name = "Disponibel"
        Me.Disponibel.ReadOnly = True
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'TabBestandInLager
        '
        Me.TabBestandInLager.Controls.Add(Me.BeständeSummen)
        Me.TabBestandInLager.Controls.Add(Me.grdBestaendeInLager)
        Me.TabBestandInLager.Location = New System.Drawing.Point(4, 40)
        Me.TabBestandInLager.Margin = New System.Windows.Forms.Padding(2)
        Me.TabBestandInLager.Name = "TabBestandInLager"
        Me.TabBestandInLager.Padding = New System.Windows.Forms.Padding(2)
        Me.TabBestandInLager.Size = New System.Drawing.Size(518, 426)
        Me.TabBestandInLager.TabIndex = 12
        Me.TabBestandInLager.Text = "Bestände in Lager"
        Me.TabBestandInLager.UseVisualStyleBackColor = True
        '
        'BeständeSummen
        '
        Me.BeständeSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BeständeSummen.BackColor = System.Drawing.Color.Transparent
        Me.BeständeSummen.Location = New System.Drawing.Point(3, 396)
        Me.BeständeSummen.Margin = New System.Windows.Forms.Padding(4)
        Me.BeständeSummen.Name = "BeständeSummen"
        Me.BeständeSummen.ReferedDataGridView = Me.grdBestaendeInLager
        Me.BeständeSummen.Size = New System.Drawing.Size(511, 25)
        Me.BeständeSummen.SummenLabelText = "Summe"
        Me.BeständeSummen.SummenLabelVisible = False
        Me.BeständeSummen.SummenLabelWidht = 44
        Me.BeständeSummen.TabIndex = 1705
        '
        'grdBestaendeInLager
        '
        Me.grdBestaendeInLager.AllowUserToAddRows = False
        Me.grdBestaendeInLager.AllowUserToDeleteRows = False
        Me.grdBestaendeInLager.AllowUserToOrderColumns = True
        Me.grdBestaendeInLager.AllowUserToResizeRows = False
        Me.grdBestaendeInLager.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBestaendeInLager.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBestaendeInLager.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBestaendeInLager.Location = New System.Drawing.Point(4, 6)
        Me.grdBestaendeInLager.Name = "grdBestaendeInLager"
        Me.grdBestaendeInLager.ReadOnly = True
        Me.grdBestaendeInLager.RowHeadersVisible = False
        Me.grdBestaendeInLager.RowHeadersWidth = 44
        Me.grdBestaendeInLager.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBestaendeInLager.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestaendeInLager.ShowCellToolTips = False
        Me.grdBestaendeInLager.Size = New System.Drawing.Size(511, 388)
        Me.grdBestaendeInLager.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn22.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn23.Name = "BestellInfo"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn24.Name = "BestellInfoLS"
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn25.Name = "Bestell_Status"
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn26.Name = "Stueck"
        EvrovanDataGridViewDefaultColumn26.Width = 50
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn27.Name = "Stueck_Bestellt"
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn28.Name = "Name1"
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn29.Name = "BestellDatum"
        EvrovanDataGridViewDefaultColumn29.Width = 70
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = Nothing
        EvrovanDataGridViewDefaultColumn30.Name = "LieferDatum"
        EvrovanDataGridViewDefaultColumn30.Width = 70
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdBestaendeInLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.grdBestaendeInLager.EvrovanDGVEditColumns = Nothing
        Me.grdBestaendeInLager.EvrovanDGVRegistryKey = "Artikel_Main_Verplant"
        Me.grdBestaendeInLager.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdBestaendeInLager.EvrovanDGVStyle = True
        Me.grdBestaendeInLager.TabIndex = 1704
        Me.ToolTip1.SetToolTip(Me.grdBestaendeInLager, "Zeig die Bestände es aktuell ausgewählten Artikel in allen Lagern an")
        '
        'Bearbeiten
        '
        Me.Bearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bearbeiten.Location = New System.Drawing.Point(12, 638)
        Me.Bearbeiten.Name = "Bearbeiten"
        Me.Bearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.Bearbeiten.TabIndex = 0
        Me.Bearbeiten.Text = "&Bearbeiten"
        Me.Bearbeiten.UseVisualStyleBackColor = True
        '
        'btnBewegungNachExcel
        '
        Me.btnBewegungNachExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBewegungNachExcel.Image = CType(resources.GetObject("btnBewegungNachExcel.Image"), System.Drawing.Image)
        Me.btnBewegungNachExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBewegungNachExcel.Location = New System.Drawing.Point(110, 637)
        Me.btnBewegungNachExcel.Name = "btnBewegungNachExcel"
        Me.btnBewegungNachExcel.Size = New System.Drawing.Size(105, 24)
        Me.btnBewegungNachExcel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBewegungNachExcel.EvrovanClickOnEnter = False
        Me.btnBewegungNachExcel.EvrovanImageKey = "Excel"
        Me.btnBewegungNachExcel.TabIndex = 101
        Me.btnBewegungNachExcel.Text = "Export"
        Me.btnBewegungNachExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnBewegungNachExcel, "Exportiert die Lagerbewegungen nach Excel")
        Me.btnBewegungNachExcel.UseVisualStyleBackColor = True
        '
        'LagerMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(550, 666)
        Me.Controls.Add(Me.btnBewegungNachExcel)
        Me.Controls.Add(Me.Bearbeiten)
        Me.Controls.Add(Me.TabLagerDaten)
        Me.Controls.Add(Me.tbxKurztext)
        Me.Controls.Add(Me.grpBestand)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(566, 705)
        Me.Name = "LagerMain"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -71
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Artikel
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormEvrovanKeyDownEnabled = True
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Lager"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpBestand.ResumeLayout(False)
        Me.grpBestand.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabLagerDaten.ResumeLayout(False)
        Me.TabBestand.ResumeLayout(False)
        Me.TabBestand.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabBewegung.ResumeLayout(False)
        CType(Me.grdBewegungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZuAb.ResumeLayout(False)
        Me.TabZuAb.PerformLayout()
        Me.grpKostenStelleZuAb.ResumeLayout(False)
        Me.grpKostenStelleZuAb.PerformLayout()
        Me.grpBuchungsart.ResumeLayout(False)
        Me.grpBuchungsart.PerformLayout()
        Me.TabUmbuchen.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.TabUGS.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.grpKostenStelleUGS.ResumeLayout(False)
        Me.grpKostenStelleUGS.PerformLayout()
        Me.grpUGS_LagerMengen.ResumeLayout(False)
        Me.grpUGS_LagerMengen.PerformLayout()
        Me.grpUGSArt.ResumeLayout(False)
        Me.grpUGSArt.PerformLayout()
        Me.TabWartung.ResumeLayout(False)
        Me.TabReferenzen.ResumeLayout(False)
        CType(Me.grdReferenzen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabScanner.ResumeLayout(False)
        Me.TabScanner.PerformLayout()
        Me.grpScannerBuchungsart.ResumeLayout(False)
        Me.grpScannerBuchungsart.PerformLayout()
        Me.TabInventur.ResumeLayout(False)
        Me.TabInventur.PerformLayout()
        Me.TabBestellungen.ResumeLayout(False)
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabVerplant.ResumeLayout(False)
        CType(Me.grdVerplant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUnterArtikel.ResumeLayout(False)
        CType(Me.grdUnterArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBestandInLager.ResumeLayout(False)
        CType(Me.grdBestaendeInLager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Lager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Bewegung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
