<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfExportEinstellungen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grbEinstellungen = New Quatero.Controls.EvrovanGroupBox
        Me.mccbCFGDatei = New Quatero.Controls.EvrovanMCComboBox
        Me.mccbTrennzeichen = New Quatero.Controls.EvrovanMCComboBox
        Me.mccbWertumschluss = New Quatero.Controls.EvrovanMCComboBox
        Me.btnExport = New Quatero.Controls.EvrovanButton
        Me.btnExpDatei = New Quatero.Controls.EvrovanButton
        Me.txtExportDatei = New Quatero.Controls.EvrovanTextBox
        Me.lblWertumsch = New Quatero.Controls.evrovanLabel
        Me.lblTrennz = New Quatero.Controls.evrovanLabel
        Me.lblExport_Datei = New Quatero.Controls.evrovanLabel
        Me.lblCFG_Datei = New Quatero.Controls.evrovanLabel
        Me.chbSpaltenbez = New System.Windows.Forms.CheckBox
        Me.cbKolonne = New Quatero.Controls.EvrovanComboBox
        Me.dtpBis = New Quatero.Controls.EvrovanDateTimePicker
        Me.dtpVon = New Quatero.Controls.EvrovanDateTimePicker
        Me.lbSpaltenbez = New Quatero.Controls.evrovanLabel
        Me.lbKolonne = New Quatero.Controls.evrovanLabel
        Me.lbDatumBis = New Quatero.Controls.evrovanLabel
        Me.lbDatumVon = New Quatero.Controls.evrovanLabel
        Me.grbEinstellungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbEinstellungen
        '
        Me.grbEinstellungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbEinstellungen.Controls.Add(Me.mccbCFGDatei)
        Me.grbEinstellungen.Controls.Add(Me.mccbTrennzeichen)
        Me.grbEinstellungen.Controls.Add(Me.mccbWertumschluss)
        Me.grbEinstellungen.Controls.Add(Me.btnExport)
        Me.grbEinstellungen.Controls.Add(Me.btnExpDatei)
        Me.grbEinstellungen.Controls.Add(Me.txtExportDatei)
        Me.grbEinstellungen.Controls.Add(Me.lblWertumsch)
        Me.grbEinstellungen.Controls.Add(Me.lblTrennz)
        Me.grbEinstellungen.Controls.Add(Me.lblExport_Datei)
        Me.grbEinstellungen.Controls.Add(Me.lblCFG_Datei)
        Me.grbEinstellungen.Controls.Add(Me.chbSpaltenbez)
        Me.grbEinstellungen.Controls.Add(Me.cbKolonne)
        Me.grbEinstellungen.Controls.Add(Me.dtpBis)
        Me.grbEinstellungen.Controls.Add(Me.dtpVon)
        Me.grbEinstellungen.Controls.Add(Me.lbSpaltenbez)
        Me.grbEinstellungen.Controls.Add(Me.lbKolonne)
        Me.grbEinstellungen.Controls.Add(Me.lbDatumBis)
        Me.grbEinstellungen.Controls.Add(Me.lbDatumVon)
        Me.grbEinstellungen.Location = New System.Drawing.Point(12, 12)
        Me.grbEinstellungen.Name = "grbEinstellungen"
        Me.grbEinstellungen.Size = New System.Drawing.Size(1036, 185)
        Me.grbEinstellungen.EvrovanScalingEnabled = True
        Me.grbEinstellungen.TabIndex = 0
        Me.grbEinstellungen.TabStop = False
        Me.grbEinstellungen.Text = "Einstellungen"
        '
        'mccbCFGDatei
        '
        Me.mccbCFGDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mccbCFGDatei.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbCFGDatei.ArrowColor = System.Drawing.Color.Black
        Me.mccbCFGDatei.BindedControl = Nothing
        Me.mccbCFGDatei.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.ThreeD
        Me.mccbCFGDatei.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbCFGDatei.ColumnNum = 1
        Me.mccbCFGDatei.ColumnWidth = "121"
        Me.mccbCFGDatei.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbCFGDatei.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbCFGDatei.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbCFGDatei.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbCFGDatei.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbCFGDatei.DisplayMember = "Text"
        Me.mccbCFGDatei.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbCFGDatei.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbCFGDatei.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbCFGDatei.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.mccbCFGDatei.DropDownWidth = 141
        Me.mccbCFGDatei.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbCFGDatei.GridLineHorizontal = False
        Me.mccbCFGDatei.GridLineVertical = False
        Me.mccbCFGDatei.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.mccbCFGDatei.Location = New System.Drawing.Point(423, 30)
        Me.mccbCFGDatei.ManagingFastMouseMoving = True
        Me.mccbCFGDatei.ManagingFastMouseMovingInterval = 30
        Me.mccbCFGDatei.Name = "mccbCFGDatei"
        Me.mccbCFGDatei.SelectedItem = Nothing
        Me.mccbCFGDatei.SelectedValue = Nothing
        Me.mccbCFGDatei.Size = New System.Drawing.Size(607, 21)
        Me.mccbCFGDatei.TabIndex = 19
        '
        'mccbTrennzeichen
        '
        Me.mccbTrennzeichen.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbTrennzeichen.ArrowColor = System.Drawing.Color.Black
        Me.mccbTrennzeichen.BindedControl = Nothing
        Me.mccbTrennzeichen.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.ThreeD
        Me.mccbTrennzeichen.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbTrennzeichen.ColumnNum = 1
        Me.mccbTrennzeichen.ColumnWidth = "121"
        Me.mccbTrennzeichen.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbTrennzeichen.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbTrennzeichen.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbTrennzeichen.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbTrennzeichen.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbTrennzeichen.DisplayMember = "Text"
        Me.mccbTrennzeichen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbTrennzeichen.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbTrennzeichen.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbTrennzeichen.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.mccbTrennzeichen.DropDownWidth = 141
        Me.mccbTrennzeichen.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbTrennzeichen.GridLineHorizontal = False
        Me.mccbTrennzeichen.GridLineVertical = False
        Me.mccbTrennzeichen.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.mccbTrennzeichen.Location = New System.Drawing.Point(423, 83)
        Me.mccbTrennzeichen.ManagingFastMouseMoving = True
        Me.mccbTrennzeichen.ManagingFastMouseMovingInterval = 30
        Me.mccbTrennzeichen.Name = "mccbTrennzeichen"
        Me.mccbTrennzeichen.SelectedItem = Nothing
        Me.mccbTrennzeichen.SelectedValue = Nothing
        Me.mccbTrennzeichen.Size = New System.Drawing.Size(114, 21)
        Me.mccbTrennzeichen.TabIndex = 18
        '
        'mccbWertumschluss
        '
        Me.mccbWertumschluss.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbWertumschluss.ArrowColor = System.Drawing.Color.Black
        Me.mccbWertumschluss.BindedControl = Nothing
        Me.mccbWertumschluss.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.ThreeD
        Me.mccbWertumschluss.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mccbWertumschluss.ColumnNum = 1
        Me.mccbWertumschluss.ColumnWidth = "121"
        Me.mccbWertumschluss.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.mccbWertumschluss.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.mccbWertumschluss.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.mccbWertumschluss.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.mccbWertumschluss.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.mccbWertumschluss.DisplayMember = "Text"
        Me.mccbWertumschluss.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.mccbWertumschluss.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.mccbWertumschluss.DropDownForeColor = System.Drawing.Color.Black
        Me.mccbWertumschluss.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.mccbWertumschluss.DropDownWidth = 141
        Me.mccbWertumschluss.GridLineColor = System.Drawing.Color.LightGray
        Me.mccbWertumschluss.GridLineHorizontal = False
        Me.mccbWertumschluss.GridLineVertical = False
        Me.mccbWertumschluss.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.mccbWertumschluss.Location = New System.Drawing.Point(423, 110)
        Me.mccbWertumschluss.ManagingFastMouseMoving = True
        Me.mccbWertumschluss.ManagingFastMouseMovingInterval = 30
        Me.mccbWertumschluss.Name = "mccbWertumschluss"
        Me.mccbWertumschluss.SelectedItem = Nothing
        Me.mccbWertumschluss.SelectedValue = Nothing
        Me.mccbWertumschluss.Size = New System.Drawing.Size(114, 21)
        Me.mccbWertumschluss.TabIndex = 18
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(904, 156)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(130, 23)
        Me.btnExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnExport.EvrovanClickOnEnter = False
        Me.btnExport.EvrovanImageKey = Nothing
        Me.btnExport.TabIndex = 17
        Me.btnExport.Text = "&Export starten"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnExpDatei
        '
        Me.btnExpDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExpDatei.Location = New System.Drawing.Point(1004, 57)
        Me.btnExpDatei.Name = "btnExpDatei"
        Me.btnExpDatei.Size = New System.Drawing.Size(26, 20)
        Me.btnExpDatei.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnExpDatei.EvrovanClickOnEnter = False
        Me.btnExpDatei.EvrovanImageKey = Nothing
        Me.btnExpDatei.TabIndex = 16
        Me.btnExpDatei.Text = "..."
        Me.btnExpDatei.UseVisualStyleBackColor = True
        '
        'txtExportDatei
        '
        Me.txtExportDatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExportDatei.Location = New System.Drawing.Point(423, 57)
        Me.txtExportDatei.Name = "txtExportDatei"
        Me.txtExportDatei.Size = New System.Drawing.Size(575, 20)
        Me.txtExportDatei.EvrovanDataBoundProzentBox = False
        Me.txtExportDatei.EvrovanFormatEnabled = False
        Me.txtExportDatei.EvrovanFormatString = "#,##0.00"
        Me.txtExportDatei.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtExportDatei.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtExportDatei.EvrovanOnFocusTextSelected = False
        Me.txtExportDatei.EvrovanProzentAusgabeAktivieren = False
        Me.txtExportDatei.EvrovanProzentText = "0,00000"
        Me.txtExportDatei.EvrovanSetDefaultValue = True
        Me.txtExportDatei.EvrovanWinContextMenuEnabled = True
        Me.txtExportDatei.TabIndex = 15
        '
        'lblWertumsch
        '
        Me.lblWertumsch.AutoSize = True
        Me.lblWertumsch.Location = New System.Drawing.Point(338, 112)
        Me.lblWertumsch.Name = "lblWertumsch"
        Me.lblWertumsch.Size = New System.Drawing.Size(79, 13)
        Me.lblWertumsch.EvrovanWährungAnzeigen = False
        Me.lblWertumsch.TabIndex = 11
        Me.lblWertumsch.Text = "Wertumschluss"
        '
        'lblTrennz
        '
        Me.lblTrennz.AutoSize = True
        Me.lblTrennz.Location = New System.Drawing.Point(338, 86)
        Me.lblTrennz.Name = "lblTrennz"
        Me.lblTrennz.Size = New System.Drawing.Size(72, 13)
        Me.lblTrennz.EvrovanWährungAnzeigen = False
        Me.lblTrennz.TabIndex = 10
        Me.lblTrennz.Text = "Trennzeichen"
        '
        'lblExport_Datei
        '
        Me.lblExport_Datei.AutoSize = True
        Me.lblExport_Datei.Location = New System.Drawing.Point(338, 60)
        Me.lblExport_Datei.Name = "lblExport_Datei"
        Me.lblExport_Datei.Size = New System.Drawing.Size(65, 13)
        Me.lblExport_Datei.EvrovanWährungAnzeigen = False
        Me.lblExport_Datei.TabIndex = 9
        Me.lblExport_Datei.Text = "Export-Datei"
        '
        'lblCFG_Datei
        '
        Me.lblCFG_Datei.AutoSize = True
        Me.lblCFG_Datei.Location = New System.Drawing.Point(338, 34)
        Me.lblCFG_Datei.Name = "lblCFG_Datei"
        Me.lblCFG_Datei.Size = New System.Drawing.Size(56, 13)
        Me.lblCFG_Datei.EvrovanWährungAnzeigen = False
        Me.lblCFG_Datei.TabIndex = 8
        Me.lblCFG_Datei.Text = "CFG-Datei"
        '
        'chbSpaltenbez
        '
        Me.chbSpaltenbez.AutoSize = True
        Me.chbSpaltenbez.Location = New System.Drawing.Point(84, 111)
        Me.chbSpaltenbez.Name = "chbSpaltenbez"
        Me.chbSpaltenbez.Size = New System.Drawing.Size(15, 14)
        Me.chbSpaltenbez.TabIndex = 7
        Me.chbSpaltenbez.UseVisualStyleBackColor = True
        '
        'cbKolonne
        '
        Me.cbKolonne.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbKolonne.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbKolonne.FormattingEnabled = True
        Me.cbKolonne.Location = New System.Drawing.Point(84, 83)
        Me.cbKolonne.Name = "cbKolonne"
        Me.cbKolonne.Size = New System.Drawing.Size(200, 21)
        Me.cbKolonne.TabIndex = 6
        Me.cbKolonne.Tag = ""
        '
        'dtpBis
        '
        Me.dtpBis.CustomFormat = "dd. MMMM yyyy"
        Me.dtpBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBis.Location = New System.Drawing.Point(84, 57)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(200, 20)
        Me.dtpBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpBis.TabIndex = 5
        Me.dtpBis.ValueChangedCallback = Nothing
        '
        'dtpVon
        '
        Me.dtpVon.CustomFormat = "dd. MMMM yyyy"
        Me.dtpVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpVon.Location = New System.Drawing.Point(84, 31)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(200, 20)
        Me.dtpVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpVon.TabIndex = 4
        Me.dtpVon.ValueChangedCallback = Nothing
        '
        'lbSpaltenbez
        '
        Me.lbSpaltenbez.AutoSize = True
        Me.lbSpaltenbez.Location = New System.Drawing.Point(12, 112)
        Me.lbSpaltenbez.Name = "lbSpaltenbez"
        Me.lbSpaltenbez.Size = New System.Drawing.Size(63, 13)
        Me.lbSpaltenbez.EvrovanWährungAnzeigen = False
        Me.lbSpaltenbez.TabIndex = 3
        Me.lbSpaltenbez.Text = "Spaltenbez."
        '
        'lbKolonne
        '
        Me.lbKolonne.AutoSize = True
        Me.lbKolonne.Location = New System.Drawing.Point(12, 86)
        Me.lbKolonne.Name = "lbKolonne"
        Me.lbKolonne.Size = New System.Drawing.Size(46, 13)
        Me.lbKolonne.EvrovanWährungAnzeigen = False
        Me.lbKolonne.TabIndex = 2
        Me.lbKolonne.Text = "Kolonne"
        '
        'lbDatumBis
        '
        Me.lbDatumBis.AutoSize = True
        Me.lbDatumBis.Location = New System.Drawing.Point(12, 60)
        Me.lbDatumBis.Name = "lbDatumBis"
        Me.lbDatumBis.Size = New System.Drawing.Size(61, 13)
        Me.lbDatumBis.EvrovanWährungAnzeigen = False
        Me.lbDatumBis.TabIndex = 1
        Me.lbDatumBis.Text = "Datum (Bis)"
        '
        'lbDatumVon
        '
        Me.lbDatumVon.AutoSize = True
        Me.lbDatumVon.Location = New System.Drawing.Point(12, 34)
        Me.lbDatumVon.Name = "lbDatumVon"
        Me.lbDatumVon.Size = New System.Drawing.Size(66, 13)
        Me.lbDatumVon.EvrovanWährungAnzeigen = False
        Me.lbDatumVon.TabIndex = 0
        Me.lbDatumVon.Text = "Datum (Von)"
        '
        'ZeitErfExportEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1060, 209)
        Me.Controls.Add(Me.grbEinstellungen)
        Me.Name = "ZeitErfExportEinstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ZeitErfExportEinstellungen"
        Me.grbEinstellungen.ResumeLayout(False)
        Me.grbEinstellungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbEinstellungen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lbDatumVon As Quatero.Controls.evrovanLabel
    Friend WithEvents lbKolonne As Quatero.Controls.evrovanLabel
    Friend WithEvents lbDatumBis As Quatero.Controls.evrovanLabel
    Friend WithEvents lbSpaltenbez As Quatero.Controls.evrovanLabel
    Friend WithEvents chbSpaltenbez As System.Windows.Forms.CheckBox
    Friend WithEvents cbKolonne As Quatero.Controls.EvrovanComboBox
    Friend WithEvents dtpBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents btnExport As Quatero.Controls.EvrovanButton
    Friend WithEvents btnExpDatei As Quatero.Controls.EvrovanButton
    Friend WithEvents txtExportDatei As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblExport_Datei As Quatero.Controls.evrovanLabel
    Friend WithEvents lblCFG_Datei As Quatero.Controls.evrovanLabel
    Friend WithEvents lblTrennz As Quatero.Controls.evrovanLabel
    Friend WithEvents lblWertumsch As Quatero.Controls.evrovanLabel
    Friend WithEvents mccbTrennzeichen As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents mccbWertumschluss As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents mccbCFGDatei As Quatero.Controls.EvrovanMCComboBox
End Class
