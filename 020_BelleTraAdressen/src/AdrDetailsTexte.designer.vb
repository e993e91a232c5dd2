<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsTexte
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsTexte))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.cmbDruckvorlage02 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbDruckvorlage01 = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.txtVortextVorschau = New Quatero.Controls.EvrovanTextBox()
        Me.txtVortext = New System.Windows.Forms.Label()
        Me.cmbmcVortext = New Quatero.Controls.EvrovanMCComboBox()
        Me.txtZahltextVorschau = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbmcZahltext = New Quatero.Controls.EvrovanMCComboBox()
        Me.txtSchlusstextVorschau = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbmcSchlusstext = New Quatero.Controls.EvrovanMCComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnPrev)
        Me.GroupBox2.Controls.Add(Me.btnNext)
        Me.GroupBox2.Controls.Add(Me.cmbDruckvorlage02)
        Me.GroupBox2.Controls.Add(Me.cmbDruckvorlage01)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox2.Controls.Add(Me.txtVortextVorschau)
        Me.GroupBox2.Controls.Add(Me.txtVortext)
        Me.GroupBox2.Controls.Add(Me.cmbmcVortext)
        Me.GroupBox2.Controls.Add(Me.txtZahltextVorschau)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbmcZahltext)
        Me.GroupBox2.Controls.Add(Me.txtSchlusstextVorschau)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cmbmcSchlusstext)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(682, 437)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Texte für das Rechnungsprogramm"
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(618, 407)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 8
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Zurück")
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(652, 407)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 9
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNext, "Weiter")
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'cmbDruckvorlage02
        '
        Me.cmbDruckvorlage02.FormattingEnabled = True
        Me.cmbDruckvorlage02.Location = New System.Drawing.Point(82, 48)
        Me.cmbDruckvorlage02.Name = "cmbDruckvorlage02"
        Me.cmbDruckvorlage02.Size = New System.Drawing.Size(166, 21)
        Me.cmbDruckvorlage02.TabIndex = 1
        '
        'cmbDruckvorlage01
        '
        Me.cmbDruckvorlage01.FormattingEnabled = True
        Me.cmbDruckvorlage01.Location = New System.Drawing.Point(82, 21)
        Me.cmbDruckvorlage01.Name = "cmbDruckvorlage01"
        Me.cmbDruckvorlage01.Size = New System.Drawing.Size(166, 21)
        Me.cmbDruckvorlage01.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "2. Vorlage"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "1. Vorlage"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(564, 19)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 37
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'txtVortextVorschau
        '
        Me.txtVortextVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVortextVorschau.Location = New System.Drawing.Point(82, 111)
        Me.txtVortextVorschau.Multiline = True
        Me.txtVortextVorschau.Name = "txtVortextVorschau"
        Me.txtVortextVorschau.ReadOnly = True
        Me.txtVortextVorschau.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVortextVorschau.Size = New System.Drawing.Size(594, 74)
        Me.txtVortextVorschau.TabIndex = 3
        Me.txtVortextVorschau.EvrovanDataBoundProzentBox = False
        Me.txtVortextVorschau.EvrovanFormatEnabled = False
        Me.txtVortextVorschau.EvrovanFormatString = "#,##0.00"
        Me.txtVortextVorschau.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVortextVorschau.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVortextVorschau.EvrovanOnFocusTextSelected = False
        Me.txtVortextVorschau.EvrovanProzentAusgabeAktivieren = False
        Me.txtVortextVorschau.EvrovanProzentText = "0,00000"
        Me.txtVortextVorschau.EvrovanSetDefaultValue = True
        Me.txtVortextVorschau.EvrovanWinContextMenuEnabled = True
        '
        'txtVortext
        '
        Me.txtVortext.AutoSize = True
        Me.txtVortext.Location = New System.Drawing.Point(36, 87)
        Me.txtVortext.Name = "txtVortext"
        Me.txtVortext.Size = New System.Drawing.Size(40, 13)
        Me.txtVortext.TabIndex = 34
        Me.txtVortext.Text = "Vortext"
        '
        'cmbmcVortext
        '
        Me.cmbmcVortext.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcVortext.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcVortext.BindedControl = Nothing
        Me.cmbmcVortext.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Nulla
        Me.cmbmcVortext.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcVortext.ColumnNum = 4
        Me.cmbmcVortext.ColumnWidth = "120; 40;100;120"
        Me.cmbmcVortext.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcVortext.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcVortext.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcVortext.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcVortext.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbmcVortext.DisplayMember = "Text"
        Me.cmbmcVortext.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcVortext.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcVortext.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcVortext.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Nulla
        Me.cmbmcVortext.DropDownWidth = 390
        Me.cmbmcVortext.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcVortext.GridLineHorizontal = True
        Me.cmbmcVortext.GridLineVertical = True
        Me.cmbmcVortext.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cmbmcVortext.Location = New System.Drawing.Point(82, 84)
        Me.cmbmcVortext.ManagingFastMouseMoving = True
        Me.cmbmcVortext.ManagingFastMouseMovingInterval = 30
        Me.cmbmcVortext.Name = "cmbmcVortext"
        Me.cmbmcVortext.SelectedItem = Nothing
        Me.cmbmcVortext.SelectedValue = Nothing
        Me.cmbmcVortext.Size = New System.Drawing.Size(90, 21)
        Me.cmbmcVortext.TabIndex = 2
        '
        'txtZahltextVorschau
        '
        Me.txtZahltextVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZahltextVorschau.Location = New System.Drawing.Point(82, 218)
        Me.txtZahltextVorschau.Multiline = True
        Me.txtZahltextVorschau.Name = "txtZahltextVorschau"
        Me.txtZahltextVorschau.ReadOnly = True
        Me.txtZahltextVorschau.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtZahltextVorschau.Size = New System.Drawing.Size(594, 74)
        Me.txtZahltextVorschau.TabIndex = 5
        Me.txtZahltextVorschau.EvrovanDataBoundProzentBox = False
        Me.txtZahltextVorschau.EvrovanFormatEnabled = False
        Me.txtZahltextVorschau.EvrovanFormatString = "#,##0.00"
        Me.txtZahltextVorschau.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtZahltextVorschau.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahltextVorschau.EvrovanOnFocusTextSelected = False
        Me.txtZahltextVorschau.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahltextVorschau.EvrovanProzentText = "0,00000"
        Me.txtZahltextVorschau.EvrovanSetDefaultValue = True
        Me.txtZahltextVorschau.EvrovanWinContextMenuEnabled = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 195)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Zahltext"
        '
        'cmbmcZahltext
        '
        Me.cmbmcZahltext.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcZahltext.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcZahltext.BindedControl = Nothing
        Me.cmbmcZahltext.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Nulla
        Me.cmbmcZahltext.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcZahltext.ColumnNum = 4
        Me.cmbmcZahltext.ColumnWidth = "120; 40;100;120"
        Me.cmbmcZahltext.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcZahltext.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcZahltext.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcZahltext.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcZahltext.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbmcZahltext.DisplayMember = "Text"
        Me.cmbmcZahltext.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcZahltext.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcZahltext.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcZahltext.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Nulla
        Me.cmbmcZahltext.DropDownWidth = 390
        Me.cmbmcZahltext.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcZahltext.GridLineHorizontal = True
        Me.cmbmcZahltext.GridLineVertical = True
        Me.cmbmcZahltext.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cmbmcZahltext.Location = New System.Drawing.Point(82, 191)
        Me.cmbmcZahltext.ManagingFastMouseMoving = True
        Me.cmbmcZahltext.ManagingFastMouseMovingInterval = 30
        Me.cmbmcZahltext.Name = "cmbmcZahltext"
        Me.cmbmcZahltext.SelectedItem = Nothing
        Me.cmbmcZahltext.SelectedValue = Nothing
        Me.cmbmcZahltext.Size = New System.Drawing.Size(90, 21)
        Me.cmbmcZahltext.TabIndex = 4
        '
        'txtSchlusstextVorschau
        '
        Me.txtSchlusstextVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSchlusstextVorschau.Location = New System.Drawing.Point(82, 325)
        Me.txtSchlusstextVorschau.Multiline = True
        Me.txtSchlusstextVorschau.Name = "txtSchlusstextVorschau"
        Me.txtSchlusstextVorschau.ReadOnly = True
        Me.txtSchlusstextVorschau.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSchlusstextVorschau.Size = New System.Drawing.Size(594, 74)
        Me.txtSchlusstextVorschau.TabIndex = 7
        Me.txtSchlusstextVorschau.EvrovanDataBoundProzentBox = False
        Me.txtSchlusstextVorschau.EvrovanFormatEnabled = False
        Me.txtSchlusstextVorschau.EvrovanFormatString = "#,##0.00"
        Me.txtSchlusstextVorschau.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSchlusstextVorschau.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSchlusstextVorschau.EvrovanOnFocusTextSelected = False
        Me.txtSchlusstextVorschau.EvrovanProzentAusgabeAktivieren = False
        Me.txtSchlusstextVorschau.EvrovanProzentText = "0,00000"
        Me.txtSchlusstextVorschau.EvrovanSetDefaultValue = True
        Me.txtSchlusstextVorschau.EvrovanWinContextMenuEnabled = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 302)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Schlusstext"
        '
        'cmbmcSchlusstext
        '
        Me.cmbmcSchlusstext.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSchlusstext.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcSchlusstext.BindedControl = Nothing
        Me.cmbmcSchlusstext.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Nulla
        Me.cmbmcSchlusstext.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcSchlusstext.ColumnNum = 4
        Me.cmbmcSchlusstext.ColumnWidth = "120; 40;100;120"
        Me.cmbmcSchlusstext.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSchlusstext.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcSchlusstext.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcSchlusstext.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcSchlusstext.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbmcSchlusstext.DisplayMember = "Text"
        Me.cmbmcSchlusstext.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcSchlusstext.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcSchlusstext.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcSchlusstext.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Nulla
        Me.cmbmcSchlusstext.DropDownWidth = 390
        Me.cmbmcSchlusstext.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcSchlusstext.GridLineHorizontal = True
        Me.cmbmcSchlusstext.GridLineVertical = True
        Me.cmbmcSchlusstext.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cmbmcSchlusstext.Location = New System.Drawing.Point(82, 298)
        Me.cmbmcSchlusstext.ManagingFastMouseMoving = True
        Me.cmbmcSchlusstext.ManagingFastMouseMovingInterval = 30
        Me.cmbmcSchlusstext.Name = "cmbmcSchlusstext"
        Me.cmbmcSchlusstext.SelectedItem = Nothing
        Me.cmbmcSchlusstext.SelectedValue = Nothing
        Me.cmbmcSchlusstext.Size = New System.Drawing.Size(90, 21)
        Me.cmbmcSchlusstext.TabIndex = 6
        '
        'AdrDetailsTexte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(699, 461)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsTexte"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -95
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbmcSchlusstext As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtSchlusstextVorschau As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtVortextVorschau As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVortext As System.Windows.Forms.Label
    Friend WithEvents cmbmcVortext As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtZahltextVorschau As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbmcZahltext As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents cmbDruckvorlage02 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbDruckvorlage01 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
