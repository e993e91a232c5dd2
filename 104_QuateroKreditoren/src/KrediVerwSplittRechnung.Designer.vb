<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwSplittRechnung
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRestBetragNetto = New Quatero.Controls.EvrovanTextBox
        Me.txtBetragNetto4 = New Quatero.Controls.EvrovanTextBox
        Me.txtBetragNetto3 = New Quatero.Controls.EvrovanTextBox
        Me.txtBetragNetto2 = New Quatero.Controls.EvrovanTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBetragNetto1 = New Quatero.Controls.EvrovanTextBox
        Me.cmbmcKST4 = New Quatero.Controls.EvrovanMCComboBox
        Me.cmbmcKST3 = New Quatero.Controls.EvrovanMCComboBox
        Me.cmbmcKST2 = New Quatero.Controls.EvrovanMCComboBox
        Me.cmbmcKST1 = New Quatero.Controls.EvrovanMCComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtRestBetrag = New Quatero.Controls.EvrovanTextBox
        Me.cmbmcGegenkonto4 = New Quatero.Controls.EvrovanMCComboBox
        Me.txtBemerkung4 = New Quatero.Controls.EvrovanTextBox
        Me.txtBemerkung3 = New Quatero.Controls.EvrovanTextBox
        Me.txtBemerkung2 = New Quatero.Controls.EvrovanTextBox
        Me.txtBemerkung1 = New Quatero.Controls.EvrovanTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBetrag4 = New Quatero.Controls.EvrovanTextBox
        Me.cmbmcGegenkonto3 = New Quatero.Controls.EvrovanMCComboBox
        Me.txtBetrag3 = New Quatero.Controls.EvrovanTextBox
        Me.cmbmcGegenkonto2 = New Quatero.Controls.EvrovanMCComboBox
        Me.txtBetrag2 = New Quatero.Controls.EvrovanTextBox
        Me.cmbmcGegenkonto1 = New Quatero.Controls.EvrovanMCComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBetrag1 = New Quatero.Controls.EvrovanTextBox
        Me.btnBuchen = New Quatero.Controls.EvrovanButton
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(124, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Rest Netto"
        '
        'txtRestBetragNetto
        '
        Me.txtRestBetragNetto.Location = New System.Drawing.Point(127, 159)
        Me.txtRestBetragNetto.Name = "txtRestBetragNetto"
        Me.txtRestBetragNetto.ReadOnly = True
        Me.txtRestBetragNetto.Size = New System.Drawing.Size(100, 20)
        Me.txtRestBetragNetto.EvrovanDataBoundProzentBox = False
        Me.txtRestBetragNetto.EvrovanFormatEnabled = True
        Me.txtRestBetragNetto.EvrovanFormatString = "#,##0.00"
        Me.txtRestBetragNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRestBetragNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRestBetragNetto.EvrovanOnFocusTextSelected = False
        Me.txtRestBetragNetto.EvrovanProzentAusgabeAktivieren = False
        Me.txtRestBetragNetto.EvrovanProzentText = "0,00000"
        Me.txtRestBetragNetto.EvrovanSetDefaultValue = True
        Me.txtRestBetragNetto.EvrovanWinContextMenuEnabled = True
        Me.txtRestBetragNetto.TabIndex = 54
        Me.txtRestBetragNetto.TabStop = False
        Me.txtRestBetragNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBetragNetto4
        '
        Me.txtBetragNetto4.Location = New System.Drawing.Point(127, 109)
        Me.txtBetragNetto4.Name = "txtBetragNetto4"
        Me.txtBetragNetto4.Size = New System.Drawing.Size(100, 20)
        Me.txtBetragNetto4.EvrovanDataBoundProzentBox = False
        Me.txtBetragNetto4.EvrovanFormatEnabled = True
        Me.txtBetragNetto4.EvrovanFormatString = "#,##0.00"
        Me.txtBetragNetto4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetragNetto4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetragNetto4.EvrovanOnFocusTextSelected = False
        Me.txtBetragNetto4.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetragNetto4.EvrovanProzentText = "0,00000"
        Me.txtBetragNetto4.EvrovanSetDefaultValue = True
        Me.txtBetragNetto4.EvrovanWinContextMenuEnabled = True
        Me.txtBetragNetto4.TabIndex = 46
        Me.txtBetragNetto4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBetragNetto3
        '
        Me.txtBetragNetto3.Location = New System.Drawing.Point(127, 83)
        Me.txtBetragNetto3.Name = "txtBetragNetto3"
        Me.txtBetragNetto3.Size = New System.Drawing.Size(100, 20)
        Me.txtBetragNetto3.EvrovanDataBoundProzentBox = False
        Me.txtBetragNetto3.EvrovanFormatEnabled = True
        Me.txtBetragNetto3.EvrovanFormatString = "#,##0.00"
        Me.txtBetragNetto3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetragNetto3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetragNetto3.EvrovanOnFocusTextSelected = False
        Me.txtBetragNetto3.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetragNetto3.EvrovanProzentText = "0,00000"
        Me.txtBetragNetto3.EvrovanSetDefaultValue = True
        Me.txtBetragNetto3.EvrovanWinContextMenuEnabled = True
        Me.txtBetragNetto3.TabIndex = 40
        Me.txtBetragNetto3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBetragNetto2
        '
        Me.txtBetragNetto2.Location = New System.Drawing.Point(127, 57)
        Me.txtBetragNetto2.Name = "txtBetragNetto2"
        Me.txtBetragNetto2.Size = New System.Drawing.Size(100, 20)
        Me.txtBetragNetto2.EvrovanDataBoundProzentBox = False
        Me.txtBetragNetto2.EvrovanFormatEnabled = True
        Me.txtBetragNetto2.EvrovanFormatString = "#,##0.00"
        Me.txtBetragNetto2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetragNetto2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetragNetto2.EvrovanOnFocusTextSelected = False
        Me.txtBetragNetto2.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetragNetto2.EvrovanProzentText = "0,00000"
        Me.txtBetragNetto2.EvrovanSetDefaultValue = True
        Me.txtBetragNetto2.EvrovanWinContextMenuEnabled = True
        Me.txtBetragNetto2.TabIndex = 34
        Me.txtBetragNetto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(124, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Netto"
        '
        'txtBetragNetto1
        '
        Me.txtBetragNetto1.Location = New System.Drawing.Point(127, 31)
        Me.txtBetragNetto1.Name = "txtBetragNetto1"
        Me.txtBetragNetto1.Size = New System.Drawing.Size(100, 20)
        Me.txtBetragNetto1.EvrovanDataBoundProzentBox = False
        Me.txtBetragNetto1.EvrovanFormatEnabled = True
        Me.txtBetragNetto1.EvrovanFormatString = "#,##0.00"
        Me.txtBetragNetto1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetragNetto1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetragNetto1.EvrovanOnFocusTextSelected = False
        Me.txtBetragNetto1.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetragNetto1.EvrovanProzentText = "0,00000"
        Me.txtBetragNetto1.EvrovanSetDefaultValue = True
        Me.txtBetragNetto1.EvrovanWinContextMenuEnabled = True
        Me.txtBetragNetto1.TabIndex = 27
        Me.txtBetragNetto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbmcKST4
        '
        Me.cmbmcKST4.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST4.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcKST4.BindedControl = Nothing
        Me.cmbmcKST4.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcKST4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcKST4.ColumnNum = 1
        Me.cmbmcKST4.ColumnWidth = "120"
        Me.cmbmcKST4.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST4.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcKST4.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST4.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcKST4.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbmcKST4.DisplayMember = "Text"
        Me.cmbmcKST4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcKST4.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcKST4.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcKST4.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcKST4.DropDownWidth = 400
        Me.cmbmcKST4.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcKST4.GridLineHorizontal = True
        Me.cmbmcKST4.GridLineVertical = True
        Me.cmbmcKST4.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcKST4.Location = New System.Drawing.Point(349, 111)
        Me.cmbmcKST4.ManagingFastMouseMoving = True
        Me.cmbmcKST4.ManagingFastMouseMovingInterval = 30
        Me.cmbmcKST4.Name = "cmbmcKST4"
        Me.cmbmcKST4.SelectedItem = Nothing
        Me.cmbmcKST4.SelectedValue = Nothing
        Me.cmbmcKST4.Size = New System.Drawing.Size(75, 21)
        Me.cmbmcKST4.TabIndex = 49
        Me.cmbmcKST4.Tag = ""
        '
        'cmbmcKST3
        '
        Me.cmbmcKST3.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST3.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcKST3.BindedControl = Nothing
        Me.cmbmcKST3.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcKST3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcKST3.ColumnNum = 1
        Me.cmbmcKST3.ColumnWidth = "121"
        Me.cmbmcKST3.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST3.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcKST3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST3.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcKST3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcKST3.DisplayMember = "Text"
        Me.cmbmcKST3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcKST3.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcKST3.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcKST3.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcKST3.DropDownWidth = 141
        Me.cmbmcKST3.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcKST3.GridLineHorizontal = False
        Me.cmbmcKST3.GridLineVertical = False
        Me.cmbmcKST3.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcKST3.Location = New System.Drawing.Point(349, 84)
        Me.cmbmcKST3.ManagingFastMouseMoving = True
        Me.cmbmcKST3.ManagingFastMouseMovingInterval = 30
        Me.cmbmcKST3.Name = "cmbmcKST3"
        Me.cmbmcKST3.SelectedItem = Nothing
        Me.cmbmcKST3.SelectedValue = Nothing
        Me.cmbmcKST3.Size = New System.Drawing.Size(75, 21)
        Me.cmbmcKST3.TabIndex = 42
        '
        'cmbmcKST2
        '
        Me.cmbmcKST2.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST2.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcKST2.BindedControl = Nothing
        Me.cmbmcKST2.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcKST2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcKST2.ColumnNum = 1
        Me.cmbmcKST2.ColumnWidth = "121"
        Me.cmbmcKST2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcKST2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST2.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcKST2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcKST2.DisplayMember = "Text"
        Me.cmbmcKST2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcKST2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcKST2.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcKST2.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcKST2.DropDownWidth = 141
        Me.cmbmcKST2.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcKST2.GridLineHorizontal = False
        Me.cmbmcKST2.GridLineVertical = False
        Me.cmbmcKST2.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcKST2.Location = New System.Drawing.Point(349, 58)
        Me.cmbmcKST2.ManagingFastMouseMoving = True
        Me.cmbmcKST2.ManagingFastMouseMovingInterval = 30
        Me.cmbmcKST2.Name = "cmbmcKST2"
        Me.cmbmcKST2.SelectedItem = Nothing
        Me.cmbmcKST2.SelectedValue = Nothing
        Me.cmbmcKST2.Size = New System.Drawing.Size(75, 21)
        Me.cmbmcKST2.TabIndex = 36
        '
        'cmbmcKST1
        '
        Me.cmbmcKST1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST1.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcKST1.BindedControl = Nothing
        Me.cmbmcKST1.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcKST1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcKST1.ColumnNum = 1
        Me.cmbmcKST1.ColumnWidth = "121"
        Me.cmbmcKST1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcKST1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcKST1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcKST1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcKST1.DisplayMember = "Text"
        Me.cmbmcKST1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcKST1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcKST1.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcKST1.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcKST1.DropDownWidth = 141
        Me.cmbmcKST1.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcKST1.GridLineHorizontal = False
        Me.cmbmcKST1.GridLineVertical = False
        Me.cmbmcKST1.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcKST1.Location = New System.Drawing.Point(349, 32)
        Me.cmbmcKST1.ManagingFastMouseMoving = True
        Me.cmbmcKST1.ManagingFastMouseMovingInterval = 30
        Me.cmbmcKST1.Name = "cmbmcKST1"
        Me.cmbmcKST1.SelectedItem = Nothing
        Me.cmbmcKST1.SelectedValue = Nothing
        Me.cmbmcKST1.Size = New System.Drawing.Size(75, 21)
        Me.cmbmcKST1.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(346, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "KST"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Rest Brutto"
        '
        'txtRestBetrag
        '
        Me.txtRestBetrag.Location = New System.Drawing.Point(21, 160)
        Me.txtRestBetrag.Name = "txtRestBetrag"
        Me.txtRestBetrag.ReadOnly = True
        Me.txtRestBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtRestBetrag.EvrovanDataBoundProzentBox = False
        Me.txtRestBetrag.EvrovanFormatEnabled = True
        Me.txtRestBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRestBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRestBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRestBetrag.EvrovanOnFocusTextSelected = False
        Me.txtRestBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtRestBetrag.EvrovanProzentText = "0,00000"
        Me.txtRestBetrag.EvrovanSetDefaultValue = True
        Me.txtRestBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtRestBetrag.TabIndex = 53
        Me.txtRestBetrag.TabStop = False
        Me.txtRestBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbmcGegenkonto4
        '
        Me.cmbmcGegenkonto4.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto4.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto4.BindedControl = Nothing
        Me.cmbmcGegenkonto4.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcGegenkonto4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcGegenkonto4.ColumnNum = 1
        Me.cmbmcGegenkonto4.ColumnWidth = "120"
        Me.cmbmcGegenkonto4.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto4.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto4.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto4.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcGegenkonto4.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbmcGegenkonto4.DisplayMember = "Text"
        Me.cmbmcGegenkonto4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcGegenkonto4.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcGegenkonto4.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto4.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcGegenkonto4.DropDownWidth = 400
        Me.cmbmcGegenkonto4.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto4.GridLineHorizontal = True
        Me.cmbmcGegenkonto4.GridLineVertical = True
        Me.cmbmcGegenkonto4.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcGegenkonto4.Location = New System.Drawing.Point(233, 110)
        Me.cmbmcGegenkonto4.ManagingFastMouseMoving = True
        Me.cmbmcGegenkonto4.ManagingFastMouseMovingInterval = 30
        Me.cmbmcGegenkonto4.Name = "cmbmcGegenkonto4"
        Me.cmbmcGegenkonto4.SelectedItem = Nothing
        Me.cmbmcGegenkonto4.SelectedValue = Nothing
        Me.cmbmcGegenkonto4.Size = New System.Drawing.Size(110, 21)
        Me.cmbmcGegenkonto4.TabIndex = 47
        '
        'txtBemerkung4
        '
        Me.txtBemerkung4.Location = New System.Drawing.Point(433, 110)
        Me.txtBemerkung4.Name = "txtBemerkung4"
        Me.txtBemerkung4.Size = New System.Drawing.Size(169, 20)
        Me.txtBemerkung4.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung4.EvrovanFormatEnabled = False
        Me.txtBemerkung4.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung4.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung4.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung4.EvrovanProzentText = "0,00000"
        Me.txtBemerkung4.EvrovanSetDefaultValue = True
        Me.txtBemerkung4.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung4.TabIndex = 50
        '
        'txtBemerkung3
        '
        Me.txtBemerkung3.Location = New System.Drawing.Point(433, 84)
        Me.txtBemerkung3.Name = "txtBemerkung3"
        Me.txtBemerkung3.Size = New System.Drawing.Size(169, 20)
        Me.txtBemerkung3.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung3.EvrovanFormatEnabled = False
        Me.txtBemerkung3.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung3.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung3.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung3.EvrovanProzentText = "0,00000"
        Me.txtBemerkung3.EvrovanSetDefaultValue = True
        Me.txtBemerkung3.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung3.TabIndex = 43
        '
        'txtBemerkung2
        '
        Me.txtBemerkung2.Location = New System.Drawing.Point(433, 58)
        Me.txtBemerkung2.Name = "txtBemerkung2"
        Me.txtBemerkung2.Size = New System.Drawing.Size(169, 20)
        Me.txtBemerkung2.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung2.EvrovanFormatEnabled = False
        Me.txtBemerkung2.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung2.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung2.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung2.EvrovanProzentText = "0,00000"
        Me.txtBemerkung2.EvrovanSetDefaultValue = True
        Me.txtBemerkung2.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung2.TabIndex = 37
        '
        'txtBemerkung1
        '
        Me.txtBemerkung1.Location = New System.Drawing.Point(433, 32)
        Me.txtBemerkung1.Name = "txtBemerkung1"
        Me.txtBemerkung1.Size = New System.Drawing.Size(169, 20)
        Me.txtBemerkung1.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung1.EvrovanFormatEnabled = False
        Me.txtBemerkung1.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung1.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung1.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung1.EvrovanProzentText = "0,00000"
        Me.txtBemerkung1.EvrovanSetDefaultValue = True
        Me.txtBemerkung1.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung1.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(430, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Bemerkung"
        '
        'txtBetrag4
        '
        Me.txtBetrag4.Location = New System.Drawing.Point(21, 110)
        Me.txtBetrag4.Name = "txtBetrag4"
        Me.txtBetrag4.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag4.EvrovanDataBoundProzentBox = False
        Me.txtBetrag4.EvrovanFormatEnabled = True
        Me.txtBetrag4.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag4.EvrovanOnFocusTextSelected = False
        Me.txtBetrag4.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag4.EvrovanProzentText = "0,00000"
        Me.txtBetrag4.EvrovanSetDefaultValue = True
        Me.txtBetrag4.EvrovanWinContextMenuEnabled = True
        Me.txtBetrag4.TabIndex = 44
        Me.txtBetrag4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbmcGegenkonto3
        '
        Me.cmbmcGegenkonto3.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto3.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto3.BindedControl = Nothing
        Me.cmbmcGegenkonto3.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcGegenkonto3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcGegenkonto3.ColumnNum = 1
        Me.cmbmcGegenkonto3.ColumnWidth = "121"
        Me.cmbmcGegenkonto3.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto3.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto3.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcGegenkonto3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcGegenkonto3.DisplayMember = "Text"
        Me.cmbmcGegenkonto3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcGegenkonto3.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcGegenkonto3.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto3.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcGegenkonto3.DropDownWidth = 141
        Me.cmbmcGegenkonto3.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto3.GridLineHorizontal = False
        Me.cmbmcGegenkonto3.GridLineVertical = False
        Me.cmbmcGegenkonto3.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcGegenkonto3.Location = New System.Drawing.Point(233, 83)
        Me.cmbmcGegenkonto3.ManagingFastMouseMoving = True
        Me.cmbmcGegenkonto3.ManagingFastMouseMovingInterval = 30
        Me.cmbmcGegenkonto3.Name = "cmbmcGegenkonto3"
        Me.cmbmcGegenkonto3.SelectedItem = Nothing
        Me.cmbmcGegenkonto3.SelectedValue = Nothing
        Me.cmbmcGegenkonto3.Size = New System.Drawing.Size(110, 21)
        Me.cmbmcGegenkonto3.TabIndex = 41
        '
        'txtBetrag3
        '
        Me.txtBetrag3.Location = New System.Drawing.Point(21, 84)
        Me.txtBetrag3.Name = "txtBetrag3"
        Me.txtBetrag3.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag3.EvrovanDataBoundProzentBox = False
        Me.txtBetrag3.EvrovanFormatEnabled = True
        Me.txtBetrag3.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag3.EvrovanOnFocusTextSelected = False
        Me.txtBetrag3.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag3.EvrovanProzentText = "0,00000"
        Me.txtBetrag3.EvrovanSetDefaultValue = True
        Me.txtBetrag3.EvrovanWinContextMenuEnabled = True
        Me.txtBetrag3.TabIndex = 38
        Me.txtBetrag3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbmcGegenkonto2
        '
        Me.cmbmcGegenkonto2.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto2.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto2.BindedControl = Nothing
        Me.cmbmcGegenkonto2.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcGegenkonto2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcGegenkonto2.ColumnNum = 1
        Me.cmbmcGegenkonto2.ColumnWidth = "121"
        Me.cmbmcGegenkonto2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto2.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcGegenkonto2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcGegenkonto2.DisplayMember = "Text"
        Me.cmbmcGegenkonto2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcGegenkonto2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcGegenkonto2.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto2.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcGegenkonto2.DropDownWidth = 141
        Me.cmbmcGegenkonto2.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto2.GridLineHorizontal = False
        Me.cmbmcGegenkonto2.GridLineVertical = False
        Me.cmbmcGegenkonto2.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcGegenkonto2.Location = New System.Drawing.Point(233, 57)
        Me.cmbmcGegenkonto2.ManagingFastMouseMoving = True
        Me.cmbmcGegenkonto2.ManagingFastMouseMovingInterval = 30
        Me.cmbmcGegenkonto2.Name = "cmbmcGegenkonto2"
        Me.cmbmcGegenkonto2.SelectedItem = Nothing
        Me.cmbmcGegenkonto2.SelectedValue = Nothing
        Me.cmbmcGegenkonto2.Size = New System.Drawing.Size(110, 21)
        Me.cmbmcGegenkonto2.TabIndex = 35
        '
        'txtBetrag2
        '
        Me.txtBetrag2.Location = New System.Drawing.Point(21, 58)
        Me.txtBetrag2.Name = "txtBetrag2"
        Me.txtBetrag2.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag2.EvrovanDataBoundProzentBox = False
        Me.txtBetrag2.EvrovanFormatEnabled = True
        Me.txtBetrag2.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag2.EvrovanOnFocusTextSelected = False
        Me.txtBetrag2.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag2.EvrovanProzentText = "0,00000"
        Me.txtBetrag2.EvrovanSetDefaultValue = True
        Me.txtBetrag2.EvrovanWinContextMenuEnabled = True
        Me.txtBetrag2.TabIndex = 33
        Me.txtBetrag2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbmcGegenkonto1
        '
        Me.cmbmcGegenkonto1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto1.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto1.BindedControl = Nothing
        Me.cmbmcGegenkonto1.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cmbmcGegenkonto1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcGegenkonto1.ColumnNum = 1
        Me.cmbmcGegenkonto1.ColumnWidth = "121"
        Me.cmbmcGegenkonto1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcGegenkonto1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcGegenkonto1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcGegenkonto1.DisplayMember = "Text"
        Me.cmbmcGegenkonto1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcGegenkonto1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcGegenkonto1.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcGegenkonto1.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcGegenkonto1.DropDownWidth = 141
        Me.cmbmcGegenkonto1.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcGegenkonto1.GridLineHorizontal = False
        Me.cmbmcGegenkonto1.GridLineVertical = False
        Me.cmbmcGegenkonto1.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcGegenkonto1.Location = New System.Drawing.Point(233, 31)
        Me.cmbmcGegenkonto1.ManagingFastMouseMoving = True
        Me.cmbmcGegenkonto1.ManagingFastMouseMovingInterval = 30
        Me.cmbmcGegenkonto1.Name = "cmbmcGegenkonto1"
        Me.cmbmcGegenkonto1.SelectedItem = Nothing
        Me.cmbmcGegenkonto1.SelectedValue = Nothing
        Me.cmbmcGegenkonto1.Size = New System.Drawing.Size(110, 21)
        Me.cmbmcGegenkonto1.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(230, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Gegenkonto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Brutto"
        '
        'txtBetrag1
        '
        Me.txtBetrag1.Location = New System.Drawing.Point(21, 32)
        Me.txtBetrag1.Name = "txtBetrag1"
        Me.txtBetrag1.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag1.EvrovanDataBoundProzentBox = False
        Me.txtBetrag1.EvrovanFormatEnabled = True
        Me.txtBetrag1.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag1.EvrovanOnFocusTextSelected = False
        Me.txtBetrag1.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag1.EvrovanProzentText = "0,00000"
        Me.txtBetrag1.EvrovanSetDefaultValue = True
        Me.txtBetrag1.EvrovanWinContextMenuEnabled = True
        Me.txtBetrag1.TabIndex = 26
        Me.txtBetrag1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnBuchen
        '
        Me.btnBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuchen.Location = New System.Drawing.Point(497, 148)
        Me.btnBuchen.Name = "btnBuchen"
        Me.btnBuchen.Size = New System.Drawing.Size(105, 32)
        Me.btnBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBuchen.EvrovanClickOnEnter = False
        Me.btnBuchen.EvrovanImageKey = Nothing
        Me.btnBuchen.TabIndex = 51
        Me.btnBuchen.Text = "&Buchen"
        Me.btnBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuchen.UseVisualStyleBackColor = True
        '
        'KrediVerwSplittRechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(621, 192)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtRestBetragNetto)
        Me.Controls.Add(Me.txtBetragNetto4)
        Me.Controls.Add(Me.txtBetragNetto3)
        Me.Controls.Add(Me.txtBetragNetto2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtBetragNetto1)
        Me.Controls.Add(Me.cmbmcKST4)
        Me.Controls.Add(Me.cmbmcKST3)
        Me.Controls.Add(Me.cmbmcKST2)
        Me.Controls.Add(Me.cmbmcKST1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtRestBetrag)
        Me.Controls.Add(Me.cmbmcGegenkonto4)
        Me.Controls.Add(Me.txtBemerkung4)
        Me.Controls.Add(Me.txtBemerkung3)
        Me.Controls.Add(Me.txtBemerkung2)
        Me.Controls.Add(Me.txtBemerkung1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBetrag4)
        Me.Controls.Add(Me.cmbmcGegenkonto3)
        Me.Controls.Add(Me.txtBetrag3)
        Me.Controls.Add(Me.cmbmcGegenkonto2)
        Me.Controls.Add(Me.txtBetrag2)
        Me.Controls.Add(Me.cmbmcGegenkonto1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBetrag1)
        Me.Controls.Add(Me.btnBuchen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KrediVerwSplittRechnung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Rechnung splitten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRestBetragNetto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBetragNetto4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBetragNetto3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBetragNetto2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBetragNetto1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbmcKST4 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbmcKST3 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbmcKST2 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbmcKST1 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRestBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbmcGegenkonto4 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtBemerkung4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBemerkung3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBemerkung2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBemerkung1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBetrag4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbmcGegenkonto3 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtBetrag3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbmcGegenkonto2 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtBetrag2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbmcGegenkonto1 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBetrag1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnBuchen As Quatero.Controls.EvrovanButton
End Class
