<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwZahlung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerwZahlung))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtGsAnzeige = New Quatero.Controls.EvrovanTextBox
        Me.btnGsAuswahl = New System.Windows.Forms.Button
        Me.btnGsReset = New System.Windows.Forms.Button
        Me.GrpZahlungseingang = New Quatero.Controls.EvrovanGroupBox
        Me.lblGsText = New System.Windows.Forms.Label
        Me.cmbGkMinderung = New Quatero.Controls.EvrovanMCComboBox
        Me.txtMinderung = New Quatero.Controls.EvrovanTextBox
        Me.lblGsFarbe = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtZahldatum = New Quatero.Controls.ctlDatumEingabe
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpVertragEnde = New Quatero.Controls.EvrovanDateTimePicker
        Me.txtMinderungProz = New Quatero.Controls.EvrovanTextBox
        Me.txtZahlbetrag = New Quatero.Controls.EvrovanTextBox
        Me.dtpVertragBeginn = New Quatero.Controls.EvrovanDateTimePicker
        Me.txtSkontoProz = New Quatero.Controls.EvrovanTextBox
        Me.cmbVertragArt = New Quatero.Controls.EvrovanComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbGkBürgschaft = New Quatero.Controls.EvrovanMCComboBox
        Me.txtRestProz = New Quatero.Controls.EvrovanTextBox
        Me.txtBürgschaft = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBürgschaftProz = New Quatero.Controls.EvrovanTextBox
        Me.cmbGkGewährl = New Quatero.Controls.EvrovanMCComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGewährl = New Quatero.Controls.EvrovanTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtGewährlProz = New Quatero.Controls.EvrovanTextBox
        Me.cmbGkSicherheit = New Quatero.Controls.EvrovanMCComboBox
        Me.txtSicherheit = New Quatero.Controls.EvrovanTextBox
        Me.txtGutschrift = New Quatero.Controls.EvrovanTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSkonto = New Quatero.Controls.EvrovanTextBox
        Me.txtSicherheitProz = New Quatero.Controls.EvrovanTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbGkMahngebühr = New Quatero.Controls.EvrovanMCComboBox
        Me.txtRestbetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMahngebühr = New Quatero.Controls.EvrovanTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnBuchenMenue = New System.Windows.Forms.Button
        Me.cmbGkZahlbetrag = New Quatero.Controls.EvrovanMCComboBox
        Me.btnBuchen = New System.Windows.Forms.Button
        Me.cmbGkSkonto = New Quatero.Controls.EvrovanMCComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbGkGutschrift = New Quatero.Controls.EvrovanMCComboBox
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.txtZahlBemerkung = New Quatero.Controls.EvrovanTextBox
        Me.GrpZahlungseingang.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtGsAnzeige
        '
        Me.txtGsAnzeige.BackColor = System.Drawing.SystemColors.Control
        Me.txtGsAnzeige.Location = New System.Drawing.Point(98, 175)
        Me.txtGsAnzeige.Name = "txtGsAnzeige"
        Me.txtGsAnzeige.ReadOnly = True
        Me.txtGsAnzeige.Size = New System.Drawing.Size(55, 20)
        Me.txtGsAnzeige.EvrovanDataBoundProzentBox = False
        Me.txtGsAnzeige.EvrovanFormatEnabled = False
        Me.txtGsAnzeige.EvrovanFormatString = "#,##0.00"
        Me.txtGsAnzeige.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGsAnzeige.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGsAnzeige.EvrovanOnFocusTextSelected = False
        Me.txtGsAnzeige.EvrovanProzentAusgabeAktivieren = False
        Me.txtGsAnzeige.EvrovanProzentText = "0,00000"
        Me.txtGsAnzeige.EvrovanWinContextMenuEnabled = True
        Me.txtGsAnzeige.TabIndex = 11
        Me.txtGsAnzeige.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtGsAnzeige, "Grün wenn Gutschrift verfügbar")
        '
        'btnGsAuswahl
        '
        Me.btnGsAuswahl.Location = New System.Drawing.Point(153, 174)
        Me.btnGsAuswahl.Name = "btnGsAuswahl"
        Me.btnGsAuswahl.Size = New System.Drawing.Size(25, 22)
        Me.btnGsAuswahl.TabIndex = 25
        Me.btnGsAuswahl.TabStop = False
        Me.btnGsAuswahl.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnGsAuswahl, "Gutschrift auswählen")
        Me.btnGsAuswahl.UseVisualStyleBackColor = True
        '
        'btnGsReset
        '
        Me.btnGsReset.Location = New System.Drawing.Point(179, 174)
        Me.btnGsReset.Name = "btnGsReset"
        Me.btnGsReset.Size = New System.Drawing.Size(44, 22)
        Me.btnGsReset.TabIndex = 66
        Me.btnGsReset.TabStop = False
        Me.btnGsReset.Text = "Entf."
        Me.ToolTip1.SetToolTip(Me.btnGsReset, "Gutschrift entfernen")
        Me.btnGsReset.UseVisualStyleBackColor = True
        '
        'GrpZahlungseingang
        '
        Me.GrpZahlungseingang.Controls.Add(Me.btnGsReset)
        Me.GrpZahlungseingang.Controls.Add(Me.lblGsText)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkMinderung)
        Me.GrpZahlungseingang.Controls.Add(Me.txtMinderung)
        Me.GrpZahlungseingang.Controls.Add(Me.lblGsFarbe)
        Me.GrpZahlungseingang.Controls.Add(Me.Label7)
        Me.GrpZahlungseingang.Controls.Add(Me.txtZahldatum)
        Me.GrpZahlungseingang.Controls.Add(Me.Label4)
        Me.GrpZahlungseingang.Controls.Add(Me.dtpVertragEnde)
        Me.GrpZahlungseingang.Controls.Add(Me.txtMinderungProz)
        Me.GrpZahlungseingang.Controls.Add(Me.txtZahlbetrag)
        Me.GrpZahlungseingang.Controls.Add(Me.dtpVertragBeginn)
        Me.GrpZahlungseingang.Controls.Add(Me.txtSkontoProz)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbVertragArt)
        Me.GrpZahlungseingang.Controls.Add(Me.Label19)
        Me.GrpZahlungseingang.Controls.Add(Me.txtGsAnzeige)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkBürgschaft)
        Me.GrpZahlungseingang.Controls.Add(Me.txtRestProz)
        Me.GrpZahlungseingang.Controls.Add(Me.txtBürgschaft)
        Me.GrpZahlungseingang.Controls.Add(Me.Label1)
        Me.GrpZahlungseingang.Controls.Add(Me.Label17)
        Me.GrpZahlungseingang.Controls.Add(Me.Label2)
        Me.GrpZahlungseingang.Controls.Add(Me.Label18)
        Me.GrpZahlungseingang.Controls.Add(Me.Label3)
        Me.GrpZahlungseingang.Controls.Add(Me.txtBürgschaftProz)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkGewährl)
        Me.GrpZahlungseingang.Controls.Add(Me.Label5)
        Me.GrpZahlungseingang.Controls.Add(Me.txtGewährl)
        Me.GrpZahlungseingang.Controls.Add(Me.Label6)
        Me.GrpZahlungseingang.Controls.Add(Me.Label15)
        Me.GrpZahlungseingang.Controls.Add(Me.Label30)
        Me.GrpZahlungseingang.Controls.Add(Me.Label16)
        Me.GrpZahlungseingang.Controls.Add(Me.Label20)
        Me.GrpZahlungseingang.Controls.Add(Me.txtGewährlProz)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkSicherheit)
        Me.GrpZahlungseingang.Controls.Add(Me.btnGsAuswahl)
        Me.GrpZahlungseingang.Controls.Add(Me.txtSicherheit)
        Me.GrpZahlungseingang.Controls.Add(Me.txtGutschrift)
        Me.GrpZahlungseingang.Controls.Add(Me.Label13)
        Me.GrpZahlungseingang.Controls.Add(Me.Label14)
        Me.GrpZahlungseingang.Controls.Add(Me.txtSkonto)
        Me.GrpZahlungseingang.Controls.Add(Me.txtSicherheitProz)
        Me.GrpZahlungseingang.Controls.Add(Me.Label8)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkMahngebühr)
        Me.GrpZahlungseingang.Controls.Add(Me.txtRestbetrag)
        Me.GrpZahlungseingang.Controls.Add(Me.Label12)
        Me.GrpZahlungseingang.Controls.Add(Me.Label9)
        Me.GrpZahlungseingang.Controls.Add(Me.txtMahngebühr)
        Me.GrpZahlungseingang.Controls.Add(Me.Label10)
        Me.GrpZahlungseingang.Controls.Add(Me.btnBuchenMenue)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkZahlbetrag)
        Me.GrpZahlungseingang.Controls.Add(Me.btnBuchen)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkSkonto)
        Me.GrpZahlungseingang.Controls.Add(Me.Label11)
        Me.GrpZahlungseingang.Controls.Add(Me.cmbGkGutschrift)
        Me.GrpZahlungseingang.Location = New System.Drawing.Point(3, 0)
        Me.GrpZahlungseingang.Name = "GrpZahlungseingang"
        Me.GrpZahlungseingang.Size = New System.Drawing.Size(471, 362)
        Me.GrpZahlungseingang.EvrovanScalingEnabled = True
        Me.GrpZahlungseingang.TabIndex = 64
        Me.GrpZahlungseingang.TabStop = False
        Me.GrpZahlungseingang.Text = "Zahlungseingang"
        '
        'lblGsText
        '
        Me.lblGsText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGsText.AutoSize = True
        Me.lblGsText.Location = New System.Drawing.Point(65, 323)
        Me.lblGsText.Name = "lblGsText"
        Me.lblGsText.Size = New System.Drawing.Size(106, 13)
        Me.lblGsText.TabIndex = 65
        Me.lblGsText.Text = "verfügbare Gutschrift"
        Me.lblGsText.Visible = False
        '
        'cmbGkMinderung
        '
        Me.cmbGkMinderung.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkMinderung.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkMinderung.BindedControl = Nothing
        Me.cmbGkMinderung.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkMinderung.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkMinderung.ColumnNum = 4
        Me.cmbGkMinderung.ColumnWidth = "120; 40;100;120"
        Me.cmbGkMinderung.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkMinderung.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkMinderung.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkMinderung.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkMinderung.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkMinderung.DisplayMember = "Text"
        Me.cmbGkMinderung.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkMinderung.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkMinderung.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkMinderung.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkMinderung.DropDownWidth = 400
        Me.cmbGkMinderung.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkMinderung.GridLineHorizontal = True
        Me.cmbGkMinderung.GridLineVertical = True
        Me.cmbGkMinderung.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkMinderung.Location = New System.Drawing.Point(330, 94)
        Me.cmbGkMinderung.ManagingFastMouseMoving = True
        Me.cmbGkMinderung.ManagingFastMouseMovingInterval = 30
        Me.cmbGkMinderung.Name = "cmbGkMinderung"
        Me.cmbGkMinderung.SelectedItem = Nothing
        Me.cmbGkMinderung.SelectedValue = Nothing
        Me.cmbGkMinderung.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkMinderung.TabIndex = 7
        '
        'txtMinderung
        '
        Me.txtMinderung.Location = New System.Drawing.Point(179, 95)
        Me.txtMinderung.Name = "txtMinderung"
        Me.txtMinderung.Size = New System.Drawing.Size(129, 20)
        Me.txtMinderung.EvrovanDataBoundProzentBox = False
        Me.txtMinderung.EvrovanFormatEnabled = True
        Me.txtMinderung.EvrovanFormatString = "#,##0.00"
        Me.txtMinderung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMinderung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinderung.EvrovanOnFocusTextSelected = False
        Me.txtMinderung.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinderung.EvrovanProzentText = "0,00000"
        Me.txtMinderung.EvrovanWinContextMenuEnabled = True
        Me.txtMinderung.TabIndex = 6
        Me.txtMinderung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGsFarbe
        '
        Me.lblGsFarbe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGsFarbe.BackColor = System.Drawing.Color.LightGreen
        Me.lblGsFarbe.Location = New System.Drawing.Point(26, 324)
        Me.lblGsFarbe.Name = "lblGsFarbe"
        Me.lblGsFarbe.Size = New System.Drawing.Size(33, 12)
        Me.lblGsFarbe.TabIndex = 64
        Me.lblGsFarbe.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(156, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "%"
        '
        'txtZahldatum
        '
        Me.txtZahldatum.Location = New System.Drawing.Point(98, 19)
        Me.txtZahldatum.Name = "txtZahldatum"
        Me.txtZahldatum.Size = New System.Drawing.Size(210, 20)
        Me.txtZahldatum.EvrovanDatumEingabe = True
        Me.txtZahldatum.EvrovanUhrzeitEingabe = True
        Me.txtZahldatum.TabIndex = 0
        Me.txtZahldatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Minderung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpVertragEnde
        '
        Me.dtpVertragEnde.CustomFormat = "dd.MM.yyyy"
        Me.dtpVertragEnde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVertragEnde.Location = New System.Drawing.Point(330, 257)
        Me.dtpVertragEnde.Name = "dtpVertragEnde"
        Me.dtpVertragEnde.Size = New System.Drawing.Size(100, 20)
        Me.dtpVertragEnde.TabIndex = 63
        Me.dtpVertragEnde.TabStop = False
        Me.dtpVertragEnde.Value = New Date(2010, 1, 27, 0, 0, 0, 0)
        Me.dtpVertragEnde.ValueChangedCallback = Nothing
        Me.dtpVertragEnde.Visible = False
        '
        'txtMinderungProz
        '
        Me.txtMinderungProz.Location = New System.Drawing.Point(98, 95)
        Me.txtMinderungProz.Name = "txtMinderungProz"
        Me.txtMinderungProz.Size = New System.Drawing.Size(55, 20)
        Me.txtMinderungProz.EvrovanDataBoundProzentBox = False
        Me.txtMinderungProz.EvrovanFormatEnabled = True
        Me.txtMinderungProz.EvrovanFormatString = "#,#0.0"
        Me.txtMinderungProz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMinderungProz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinderungProz.EvrovanOnFocusTextSelected = False
        Me.txtMinderungProz.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinderungProz.EvrovanProzentText = "0,00000"
        Me.txtMinderungProz.EvrovanWinContextMenuEnabled = True
        Me.txtMinderungProz.TabIndex = 5
        Me.txtMinderungProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZahlbetrag
        '
        Me.txtZahlbetrag.Location = New System.Drawing.Point(98, 45)
        Me.txtZahlbetrag.Name = "txtZahlbetrag"
        Me.txtZahlbetrag.Size = New System.Drawing.Size(210, 20)
        Me.txtZahlbetrag.EvrovanDataBoundProzentBox = False
        Me.txtZahlbetrag.EvrovanFormatEnabled = True
        Me.txtZahlbetrag.EvrovanFormatString = "#,##0.00"
        Me.txtZahlbetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlbetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlbetrag.EvrovanOnFocusTextSelected = False
        Me.txtZahlbetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlbetrag.EvrovanProzentText = "0,00000"
        Me.txtZahlbetrag.EvrovanWinContextMenuEnabled = True
        Me.txtZahlbetrag.TabIndex = 1
        Me.txtZahlbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtpVertragBeginn
        '
        Me.dtpVertragBeginn.CustomFormat = "dd.MM.yyyy"
        Me.dtpVertragBeginn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVertragBeginn.Location = New System.Drawing.Point(98, 257)
        Me.dtpVertragBeginn.Name = "dtpVertragBeginn"
        Me.dtpVertragBeginn.Size = New System.Drawing.Size(80, 20)
        Me.dtpVertragBeginn.TabIndex = 62
        Me.dtpVertragBeginn.TabStop = False
        Me.dtpVertragBeginn.Value = New Date(2010, 1, 27, 0, 0, 0, 0)
        Me.dtpVertragBeginn.ValueChangedCallback = Nothing
        '
        'txtSkontoProz
        '
        Me.txtSkontoProz.Location = New System.Drawing.Point(98, 122)
        Me.txtSkontoProz.Name = "txtSkontoProz"
        Me.txtSkontoProz.Size = New System.Drawing.Size(55, 20)
        Me.txtSkontoProz.EvrovanDataBoundProzentBox = False
        Me.txtSkontoProz.EvrovanFormatEnabled = True
        Me.txtSkontoProz.EvrovanFormatString = "#,#0.0"
        Me.txtSkontoProz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoProz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoProz.EvrovanOnFocusTextSelected = False
        Me.txtSkontoProz.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoProz.EvrovanProzentText = "0,00000"
        Me.txtSkontoProz.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoProz.TabIndex = 8
        Me.txtSkontoProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbVertragArt
        '
        Me.cmbVertragArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVertragArt.FormattingEnabled = True
        Me.cmbVertragArt.Location = New System.Drawing.Point(183, 256)
        Me.cmbVertragArt.Name = "cmbVertragArt"
        Me.cmbVertragArt.Size = New System.Drawing.Size(125, 21)
        Me.cmbVertragArt.TabIndex = 60
        Me.cmbVertragArt.TabStop = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 259)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 18)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "Beginn und Art"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbGkBürgschaft
        '
        Me.cmbGkBürgschaft.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkBürgschaft.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkBürgschaft.BindedControl = Nothing
        Me.cmbGkBürgschaft.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkBürgschaft.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkBürgschaft.ColumnNum = 4
        Me.cmbGkBürgschaft.ColumnWidth = "120; 40;100;120"
        Me.cmbGkBürgschaft.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkBürgschaft.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkBürgschaft.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkBürgschaft.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkBürgschaft.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkBürgschaft.DisplayMember = "Text"
        Me.cmbGkBürgschaft.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkBürgschaft.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkBürgschaft.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkBürgschaft.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkBürgschaft.DropDownWidth = 400
        Me.cmbGkBürgschaft.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkBürgschaft.GridLineHorizontal = True
        Me.cmbGkBürgschaft.GridLineVertical = True
        Me.cmbGkBürgschaft.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkBürgschaft.Location = New System.Drawing.Point(330, 229)
        Me.cmbGkBürgschaft.ManagingFastMouseMoving = True
        Me.cmbGkBürgschaft.ManagingFastMouseMovingInterval = 30
        Me.cmbGkBürgschaft.Name = "cmbGkBürgschaft"
        Me.cmbGkBürgschaft.SelectedItem = Nothing
        Me.cmbGkBürgschaft.SelectedValue = Nothing
        Me.cmbGkBürgschaft.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkBürgschaft.TabIndex = 21
        '
        'txtRestProz
        '
        Me.txtRestProz.Location = New System.Drawing.Point(98, 288)
        Me.txtRestProz.Name = "txtRestProz"
        Me.txtRestProz.ReadOnly = True
        Me.txtRestProz.Size = New System.Drawing.Size(55, 20)
        Me.txtRestProz.EvrovanDataBoundProzentBox = False
        Me.txtRestProz.EvrovanFormatEnabled = True
        Me.txtRestProz.EvrovanFormatString = "#,#0.0"
        Me.txtRestProz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRestProz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRestProz.EvrovanOnFocusTextSelected = False
        Me.txtRestProz.EvrovanProzentAusgabeAktivieren = False
        Me.txtRestProz.EvrovanProzentText = "0,00000"
        Me.txtRestProz.EvrovanWinContextMenuEnabled = True
        Me.txtRestProz.TabIndex = 12
        Me.txtRestProz.TabStop = False
        Me.txtRestProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBürgschaft
        '
        Me.txtBürgschaft.Location = New System.Drawing.Point(179, 230)
        Me.txtBürgschaft.Name = "txtBürgschaft"
        Me.txtBürgschaft.Size = New System.Drawing.Size(129, 20)
        Me.txtBürgschaft.EvrovanDataBoundProzentBox = False
        Me.txtBürgschaft.EvrovanFormatEnabled = True
        Me.txtBürgschaft.EvrovanFormatString = "#,##0.00"
        Me.txtBürgschaft.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBürgschaft.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBürgschaft.EvrovanOnFocusTextSelected = False
        Me.txtBürgschaft.EvrovanProzentAusgabeAktivieren = False
        Me.txtBürgschaft.EvrovanProzentText = "0,00000"
        Me.txtBürgschaft.EvrovanWinContextMenuEnabled = True
        Me.txtBürgschaft.TabIndex = 20
        Me.txtBürgschaft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Zahldatum"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(156, 233)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 13)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "%"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Zahlbetrag"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(18, 233)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 17)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Bürgschaft"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Skonto"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBürgschaftProz
        '
        Me.txtBürgschaftProz.Location = New System.Drawing.Point(98, 230)
        Me.txtBürgschaftProz.Name = "txtBürgschaftProz"
        Me.txtBürgschaftProz.Size = New System.Drawing.Size(55, 20)
        Me.txtBürgschaftProz.EvrovanDataBoundProzentBox = False
        Me.txtBürgschaftProz.EvrovanFormatEnabled = True
        Me.txtBürgschaftProz.EvrovanFormatString = "#,#0.0"
        Me.txtBürgschaftProz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBürgschaftProz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBürgschaftProz.EvrovanOnFocusTextSelected = False
        Me.txtBürgschaftProz.EvrovanProzentAusgabeAktivieren = False
        Me.txtBürgschaftProz.EvrovanProzentText = "0,00000"
        Me.txtBürgschaftProz.EvrovanWinContextMenuEnabled = True
        Me.txtBürgschaftProz.TabIndex = 19
        Me.txtBürgschaftProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbGkGewährl
        '
        Me.cmbGkGewährl.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkGewährl.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkGewährl.BindedControl = Nothing
        Me.cmbGkGewährl.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkGewährl.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkGewährl.ColumnNum = 4
        Me.cmbGkGewährl.ColumnWidth = "120; 40;100;120"
        Me.cmbGkGewährl.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkGewährl.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkGewährl.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkGewährl.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkGewährl.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkGewährl.DisplayMember = "Text"
        Me.cmbGkGewährl.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkGewährl.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkGewährl.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkGewährl.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkGewährl.DropDownWidth = 400
        Me.cmbGkGewährl.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkGewährl.GridLineHorizontal = True
        Me.cmbGkGewährl.GridLineVertical = True
        Me.cmbGkGewährl.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkGewährl.Location = New System.Drawing.Point(330, 203)
        Me.cmbGkGewährl.ManagingFastMouseMoving = True
        Me.cmbGkGewährl.ManagingFastMouseMovingInterval = 30
        Me.cmbGkGewährl.Name = "cmbGkGewährl"
        Me.cmbGkGewährl.SelectedItem = Nothing
        Me.cmbGkGewährl.SelectedValue = Nothing
        Me.cmbGkGewährl.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkGewährl.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 15)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Gutschrift"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGewährl
        '
        Me.txtGewährl.Location = New System.Drawing.Point(179, 204)
        Me.txtGewährl.Name = "txtGewährl"
        Me.txtGewährl.Size = New System.Drawing.Size(129, 20)
        Me.txtGewährl.EvrovanDataBoundProzentBox = False
        Me.txtGewährl.EvrovanFormatEnabled = True
        Me.txtGewährl.EvrovanFormatString = "#,##0.00"
        Me.txtGewährl.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGewährl.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGewährl.EvrovanOnFocusTextSelected = False
        Me.txtGewährl.EvrovanProzentAusgabeAktivieren = False
        Me.txtGewährl.EvrovanProzentText = "0,00000"
        Me.txtGewährl.EvrovanWinContextMenuEnabled = True
        Me.txtGewährl.TabIndex = 17
        Me.txtGewährl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 291)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Restbetrag"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(156, 207)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "%"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(16, 284)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(295, 1)
        Me.Label30.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(2, 207)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Gewährleistung"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(156, 125)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 13)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "%"
        '
        'txtGewährlProz
        '
        Me.txtGewährlProz.Location = New System.Drawing.Point(98, 204)
        Me.txtGewährlProz.Name = "txtGewährlProz"
        Me.txtGewährlProz.Size = New System.Drawing.Size(55, 20)
        Me.txtGewährlProz.EvrovanDataBoundProzentBox = False
        Me.txtGewährlProz.EvrovanFormatEnabled = True
        Me.txtGewährlProz.EvrovanFormatString = "#,#0.0"
        Me.txtGewährlProz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGewährlProz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGewährlProz.EvrovanOnFocusTextSelected = False
        Me.txtGewährlProz.EvrovanProzentAusgabeAktivieren = False
        Me.txtGewährlProz.EvrovanProzentText = "0,00000"
        Me.txtGewährlProz.EvrovanWinContextMenuEnabled = True
        Me.txtGewährlProz.TabIndex = 16
        Me.txtGewährlProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbGkSicherheit
        '
        Me.cmbGkSicherheit.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkSicherheit.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkSicherheit.BindedControl = Nothing
        Me.cmbGkSicherheit.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkSicherheit.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkSicherheit.ColumnNum = 4
        Me.cmbGkSicherheit.ColumnWidth = "120; 40;100;120"
        Me.cmbGkSicherheit.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkSicherheit.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkSicherheit.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkSicherheit.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkSicherheit.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkSicherheit.DisplayMember = "Text"
        Me.cmbGkSicherheit.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkSicherheit.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkSicherheit.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkSicherheit.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkSicherheit.DropDownWidth = 400
        Me.cmbGkSicherheit.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkSicherheit.GridLineHorizontal = True
        Me.cmbGkSicherheit.GridLineVertical = True
        Me.cmbGkSicherheit.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkSicherheit.Location = New System.Drawing.Point(330, 148)
        Me.cmbGkSicherheit.ManagingFastMouseMoving = True
        Me.cmbGkSicherheit.ManagingFastMouseMovingInterval = 30
        Me.cmbGkSicherheit.Name = "cmbGkSicherheit"
        Me.cmbGkSicherheit.SelectedItem = Nothing
        Me.cmbGkSicherheit.SelectedValue = Nothing
        Me.cmbGkSicherheit.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkSicherheit.TabIndex = 13
        '
        'txtSicherheit
        '
        Me.txtSicherheit.Location = New System.Drawing.Point(179, 149)
        Me.txtSicherheit.Name = "txtSicherheit"
        Me.txtSicherheit.Size = New System.Drawing.Size(129, 20)
        Me.txtSicherheit.EvrovanDataBoundProzentBox = False
        Me.txtSicherheit.EvrovanFormatEnabled = True
        Me.txtSicherheit.EvrovanFormatString = "#,##0.00"
        Me.txtSicherheit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSicherheit.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSicherheit.EvrovanOnFocusTextSelected = False
        Me.txtSicherheit.EvrovanProzentAusgabeAktivieren = False
        Me.txtSicherheit.EvrovanProzentText = "0,00000"
        Me.txtSicherheit.EvrovanWinContextMenuEnabled = True
        Me.txtSicherheit.TabIndex = 12
        Me.txtSicherheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(229, 175)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(79, 20)
        Me.txtGutschrift.EvrovanDataBoundProzentBox = False
        Me.txtGutschrift.EvrovanFormatEnabled = True
        Me.txtGutschrift.EvrovanFormatString = "#,##0.00"
        Me.txtGutschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGutschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGutschrift.EvrovanOnFocusTextSelected = False
        Me.txtGutschrift.EvrovanProzentAusgabeAktivieren = False
        Me.txtGutschrift.EvrovanProzentText = "0,00000"
        Me.txtGutschrift.EvrovanWinContextMenuEnabled = True
        Me.txtGutschrift.TabIndex = 14
        Me.txtGutschrift.TabStop = False
        Me.txtGutschrift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(156, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "%"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Sicherheit"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(179, 122)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.Size = New System.Drawing.Size(129, 20)
        Me.txtSkonto.EvrovanDataBoundProzentBox = False
        Me.txtSkonto.EvrovanFormatEnabled = True
        Me.txtSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkonto.EvrovanOnFocusTextSelected = False
        Me.txtSkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkonto.EvrovanProzentText = "0,00000"
        Me.txtSkonto.EvrovanWinContextMenuEnabled = True
        Me.txtSkonto.TabIndex = 9
        Me.txtSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSicherheitProz
        '
        Me.txtSicherheitProz.Location = New System.Drawing.Point(98, 149)
        Me.txtSicherheitProz.Name = "txtSicherheitProz"
        Me.txtSicherheitProz.Size = New System.Drawing.Size(55, 20)
        Me.txtSicherheitProz.EvrovanDataBoundProzentBox = False
        Me.txtSicherheitProz.EvrovanFormatEnabled = True
        Me.txtSicherheitProz.EvrovanFormatString = "#,#0.0"
        Me.txtSicherheitProz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSicherheitProz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSicherheitProz.EvrovanOnFocusTextSelected = False
        Me.txtSicherheitProz.EvrovanProzentAusgabeAktivieren = False
        Me.txtSicherheitProz.EvrovanProzentText = "0,00000"
        Me.txtSicherheitProz.EvrovanWinContextMenuEnabled = True
        Me.txtSicherheitProz.TabIndex = 11
        Me.txtSicherheitProz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(156, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "%"
        '
        'cmbGkMahngebühr
        '
        Me.cmbGkMahngebühr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkMahngebühr.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkMahngebühr.BindedControl = Nothing
        Me.cmbGkMahngebühr.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkMahngebühr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkMahngebühr.ColumnNum = 4
        Me.cmbGkMahngebühr.ColumnWidth = "120; 40;100;120"
        Me.cmbGkMahngebühr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkMahngebühr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkMahngebühr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkMahngebühr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkMahngebühr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkMahngebühr.DisplayMember = "Text"
        Me.cmbGkMahngebühr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkMahngebühr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkMahngebühr.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkMahngebühr.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkMahngebühr.DropDownWidth = 400
        Me.cmbGkMahngebühr.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkMahngebühr.GridLineHorizontal = True
        Me.cmbGkMahngebühr.GridLineVertical = True
        Me.cmbGkMahngebühr.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkMahngebühr.Location = New System.Drawing.Point(330, 70)
        Me.cmbGkMahngebühr.ManagingFastMouseMoving = True
        Me.cmbGkMahngebühr.ManagingFastMouseMovingInterval = 30
        Me.cmbGkMahngebühr.Name = "cmbGkMahngebühr"
        Me.cmbGkMahngebühr.SelectedItem = Nothing
        Me.cmbGkMahngebühr.SelectedValue = Nothing
        Me.cmbGkMahngebühr.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkMahngebühr.TabIndex = 4
        '
        'txtRestbetrag
        '
        Me.txtRestbetrag.Location = New System.Drawing.Point(179, 288)
        Me.txtRestbetrag.Name = "txtRestbetrag"
        Me.txtRestbetrag.ReadOnly = True
        Me.txtRestbetrag.Size = New System.Drawing.Size(129, 20)
        Me.txtRestbetrag.EvrovanDataBoundProzentBox = False
        Me.txtRestbetrag.EvrovanFormatEnabled = True
        Me.txtRestbetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRestbetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRestbetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRestbetrag.EvrovanOnFocusTextSelected = False
        Me.txtRestbetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtRestbetrag.EvrovanProzentText = "0,00000"
        Me.txtRestbetrag.EvrovanWinContextMenuEnabled = True
        Me.txtRestbetrag.TabIndex = 30
        Me.txtRestbetrag.TabStop = False
        Me.txtRestbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(9, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 17)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Mahngebühr"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(16, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(295, 1)
        Me.Label9.TabIndex = 31
        '
        'txtMahngebühr
        '
        Me.txtMahngebühr.Location = New System.Drawing.Point(98, 71)
        Me.txtMahngebühr.Name = "txtMahngebühr"
        Me.txtMahngebühr.Size = New System.Drawing.Size(210, 20)
        Me.txtMahngebühr.EvrovanDataBoundProzentBox = False
        Me.txtMahngebühr.EvrovanFormatEnabled = True
        Me.txtMahngebühr.EvrovanFormatString = "#,##0.00"
        Me.txtMahngebühr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMahngebühr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMahngebühr.EvrovanOnFocusTextSelected = False
        Me.txtMahngebühr.EvrovanProzentAusgabeAktivieren = False
        Me.txtMahngebühr.EvrovanProzentText = "0,00000"
        Me.txtMahngebühr.EvrovanWinContextMenuEnabled = True
        Me.txtMahngebühr.TabIndex = 3
        Me.txtMahngebühr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(314, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 292)
        Me.Label10.TabIndex = 32
        '
        'btnBuchenMenue
        '
        Me.btnBuchenMenue.Image = CType(resources.GetObject("btnBuchenMenue.Image"), System.Drawing.Image)
        Me.btnBuchenMenue.Location = New System.Drawing.Point(404, 323)
        Me.btnBuchenMenue.Name = "btnBuchenMenue"
        Me.btnBuchenMenue.Size = New System.Drawing.Size(26, 27)
        Me.btnBuchenMenue.TabIndex = 23
        Me.btnBuchenMenue.UseVisualStyleBackColor = True
        '
        'cmbGkZahlbetrag
        '
        Me.cmbGkZahlbetrag.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkZahlbetrag.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkZahlbetrag.BindedControl = Nothing
        Me.cmbGkZahlbetrag.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkZahlbetrag.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkZahlbetrag.ColumnNum = 4
        Me.cmbGkZahlbetrag.ColumnWidth = "120; 40;100;120"
        Me.cmbGkZahlbetrag.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkZahlbetrag.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkZahlbetrag.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkZahlbetrag.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkZahlbetrag.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkZahlbetrag.DisplayMember = "Text"
        Me.cmbGkZahlbetrag.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkZahlbetrag.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkZahlbetrag.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkZahlbetrag.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkZahlbetrag.DropDownWidth = 400
        Me.cmbGkZahlbetrag.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkZahlbetrag.GridLineHorizontal = True
        Me.cmbGkZahlbetrag.GridLineVertical = True
        Me.cmbGkZahlbetrag.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkZahlbetrag.Location = New System.Drawing.Point(330, 44)
        Me.cmbGkZahlbetrag.ManagingFastMouseMoving = True
        Me.cmbGkZahlbetrag.ManagingFastMouseMovingInterval = 30
        Me.cmbGkZahlbetrag.Name = "cmbGkZahlbetrag"
        Me.cmbGkZahlbetrag.SelectedItem = Nothing
        Me.cmbGkZahlbetrag.SelectedValue = Nothing
        Me.cmbGkZahlbetrag.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkZahlbetrag.TabIndex = 2
        '
        'btnBuchen
        '
        Me.btnBuchen.Location = New System.Drawing.Point(305, 323)
        Me.btnBuchen.Name = "btnBuchen"
        Me.btnBuchen.Size = New System.Drawing.Size(100, 27)
        Me.btnBuchen.TabIndex = 22
        Me.btnBuchen.Text = "B&uchen"
        Me.btnBuchen.UseVisualStyleBackColor = True
        '
        'cmbGkSkonto
        '
        Me.cmbGkSkonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkSkonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkSkonto.BindedControl = Nothing
        Me.cmbGkSkonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkSkonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkSkonto.ColumnNum = 4
        Me.cmbGkSkonto.ColumnWidth = "120; 40;100;120"
        Me.cmbGkSkonto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkSkonto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkSkonto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkSkonto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkSkonto.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkSkonto.DisplayMember = "Text"
        Me.cmbGkSkonto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkSkonto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkSkonto.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkSkonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkSkonto.DropDownWidth = 400
        Me.cmbGkSkonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkSkonto.GridLineHorizontal = True
        Me.cmbGkSkonto.GridLineVertical = True
        Me.cmbGkSkonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkSkonto.Location = New System.Drawing.Point(330, 121)
        Me.cmbGkSkonto.ManagingFastMouseMoving = True
        Me.cmbGkSkonto.ManagingFastMouseMovingInterval = 30
        Me.cmbGkSkonto.Name = "cmbGkSkonto"
        Me.cmbGkSkonto.SelectedItem = Nothing
        Me.cmbGkSkonto.SelectedValue = Nothing
        Me.cmbGkSkonto.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkSkonto.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(16, 317)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(429, 1)
        Me.Label11.TabIndex = 37
        '
        'cmbGkGutschrift
        '
        Me.cmbGkGutschrift.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkGutschrift.ArrowColor = System.Drawing.Color.Black
        Me.cmbGkGutschrift.BindedControl = Nothing
        Me.cmbGkGutschrift.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tutti
        Me.cmbGkGutschrift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGkGutschrift.ColumnNum = 4
        Me.cmbGkGutschrift.ColumnWidth = "120; 40;100;120"
        Me.cmbGkGutschrift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGkGutschrift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGkGutschrift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGkGutschrift.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGkGutschrift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGkGutschrift.DisplayMember = "Text"
        Me.cmbGkGutschrift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGkGutschrift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGkGutschrift.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGkGutschrift.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Tutti
        Me.cmbGkGutschrift.DropDownWidth = 400
        Me.cmbGkGutschrift.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGkGutschrift.GridLineHorizontal = True
        Me.cmbGkGutschrift.GridLineVertical = True
        Me.cmbGkGutschrift.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.InStretto
        Me.cmbGkGutschrift.Location = New System.Drawing.Point(330, 174)
        Me.cmbGkGutschrift.ManagingFastMouseMoving = True
        Me.cmbGkGutschrift.ManagingFastMouseMovingInterval = 30
        Me.cmbGkGutschrift.Name = "cmbGkGutschrift"
        Me.cmbGkGutschrift.SelectedItem = Nothing
        Me.cmbGkGutschrift.SelectedValue = Nothing
        Me.cmbGkGutschrift.Size = New System.Drawing.Size(100, 21)
        Me.cmbGkGutschrift.TabIndex = 15
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.Label26)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label25)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label24)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label23)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label21)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label22)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(480, 0)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(200, 124)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 65
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Tastenkürzel"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label26.Location = New System.Drawing.Point(7, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Alt+U: (Buchen)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label25.Location = New System.Drawing.Point(7, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 13)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Alt+G: (Gutschrift auswählen)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label24.Location = New System.Drawing.Point(7, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(162, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Alt+ i: (Restbetrag auf Sicherheit)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label23.Location = New System.Drawing.Point(7, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(169, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Alt+M: (Restbetrag auf Minderung)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label21.Location = New System.Drawing.Point(7, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(151, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Alt+K: (Restbetrag auf Skonto)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label22.Location = New System.Drawing.Point(7, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(143, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Alt+R: (Zurücksetzen/Reset)"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.txtZahlBemerkung)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(480, 130)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(200, 230)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 66
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Zahlungsbemerkung"
        '
        'txtZahlBemerkung
        '
        Me.txtZahlBemerkung.Location = New System.Drawing.Point(10, 22)
        Me.txtZahlBemerkung.MaxLength = 1000
        Me.txtZahlBemerkung.Multiline = True
        Me.txtZahlBemerkung.Name = "txtZahlBemerkung"
        Me.txtZahlBemerkung.Size = New System.Drawing.Size(182, 156)
        Me.txtZahlBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtZahlBemerkung.EvrovanFormatEnabled = False
        Me.txtZahlBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtZahlBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlBemerkung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtZahlBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtZahlBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlBemerkung.EvrovanProzentText = "0,00000"
        Me.txtZahlBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtZahlBemerkung.TabIndex = 18
        Me.txtZahlBemerkung.TabStop = False
        '
        'DebiVerwZahlung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(684, 372)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.GrpZahlungseingang)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DebiVerwZahlung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Debitoren
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormEvrovanKeyDownEnabled = True
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.GrpZahlungseingang.ResumeLayout(False)
        Me.GrpZahlungseingang.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtZahldatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtZahlbetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSkontoProz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMinderungProz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtGsAnzeige As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRestProz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnGsAuswahl As System.Windows.Forms.Button
    Friend WithEvents txtGutschrift As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMinderung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRestbetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbGkZahlbetrag As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbGkSkonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbGkMinderung As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbGkGutschrift As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnBuchen As System.Windows.Forms.Button
    Friend WithEvents btnBuchenMenue As System.Windows.Forms.Button
    Friend WithEvents cmbGkMahngebühr As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMahngebühr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbGkSicherheit As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtSicherheit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSicherheitProz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbGkGewährl As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtGewährl As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGewährlProz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbGkBürgschaft As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtBürgschaft As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBürgschaftProz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbVertragArt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents dtpVertragBeginn As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpVertragEnde As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GrpZahlungseingang As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblGsText As System.Windows.Forms.Label
    Friend WithEvents lblGsFarbe As System.Windows.Forms.Label
    Friend WithEvents btnGsReset As System.Windows.Forms.Button
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtZahlBemerkung As Quatero.Controls.EvrovanTextBox
End Class
