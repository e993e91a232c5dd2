<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_WerteEintragen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_WerteEintragen))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnSuchenBis = New Quatero.Controls.EvrovanButton()
        Me.btnSuchenVon = New Quatero.Controls.EvrovanButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Selektion = New Quatero.Controls.EvrovanComboBox()
        Me.tbxBis = New Quatero.Controls.EvrovanTextBox()
        Me.tbxVon = New Quatero.Controls.EvrovanTextBox()
        Me.cbxVon = New Quatero.Controls.EvrovanMCComboBox()
        Me.cbxBis = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Feldauswahl = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbxNeu = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAktuell = New Quatero.Controls.EvrovanTextBox()
        Me.lblAktuell = New System.Windows.Forms.Label()
        Me.lblNeu = New System.Windows.Forms.Label()
        Me.cbxNeu = New Quatero.Controls.EvrovanMCComboBox()
        Me.cbxAktuell = New Quatero.Controls.EvrovanMCComboBox()
        Me.Start = New Quatero.Controls.EvrovanButton()
        Me.Umorgmeldung = New System.Windows.Forms.Label()
        Me.grdHändler = New Quatero.Artikel.Suchen.EvrovanHändlerGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkReferenzArtikelAendern = New System.Windows.Forms.CheckBox()
        Me.grpOptionen = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.subStapel = New Quatero.Controls.SubFormHolder()
        Me.EvrovanGroupBox1.SuspendLayout
        Me.EvrovanGroupBox2.SuspendLayout
        CType(Me.grdHändler,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpOptionen.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.SuspendLayout
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(106, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Von"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(243, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Bis"
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnSuchenBis)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnSuchenVon)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label8)
        Me.EvrovanGroupBox1.Controls.Add(Me.Selektion)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxBis)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxVon)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxVon)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxBis)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(377, 6)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(373, 122)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = true
        Me.EvrovanGroupBox1.TabIndex = 7
        Me.EvrovanGroupBox1.TabStop = false
        Me.EvrovanGroupBox1.Text = "Artikel eingrenzen"
        '
        'btnSuchenBis
        '
        Me.btnSuchenBis.Image = CType(resources.GetObject("btnSuchenBis.Image"),System.Drawing.Image)
        Me.btnSuchenBis.Location = New System.Drawing.Point(313, 80)
        Me.btnSuchenBis.Name = "btnSuchenBis"
        Me.btnSuchenBis.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchenBis.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchenBis.EvrovanClickOnEnter = false
        Me.btnSuchenBis.EvrovanImageKey = "Suchen"
        Me.btnSuchenBis.TabIndex = 34
        Me.btnSuchenBis.UseVisualStyleBackColor = true
        '
        'btnSuchenVon
        '
        Me.btnSuchenVon.Image = CType(resources.GetObject("btnSuchenVon.Image"),System.Drawing.Image)
        Me.btnSuchenVon.Location = New System.Drawing.Point(171, 81)
        Me.btnSuchenVon.Name = "btnSuchenVon"
        Me.btnSuchenVon.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchenVon.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchenVon.EvrovanClickOnEnter = false
        Me.btnSuchenVon.EvrovanImageKey = "Suchen"
        Me.btnSuchenVon.TabIndex = 33
        Me.btnSuchenVon.UseVisualStyleBackColor = true
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(161, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Selektion"
        '
        'Selektion
        '
        Me.Selektion.FormattingEnabled = true
        Me.Selektion.Items.AddRange(New Object() {"Bestellnummer", "Artikelnummer", "Hauptwarengruppe", "Rabattgruppe"})
        Me.Selektion.Location = New System.Drawing.Point(69, 35)
        Me.Selektion.Name = "Selektion"
        Me.Selektion.Size = New System.Drawing.Size(237, 21)
        Me.Selektion.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.Selektion, "Nach was möchten Sie eingrenzen? Stellen Sie hier die gewünschte Selektion ein")
        '
        'tbxBis
        '
        Me.tbxBis.Location = New System.Drawing.Point(206, 85)
        Me.tbxBis.Name = "tbxBis"
        Me.tbxBis.Size = New System.Drawing.Size(100, 20)
        Me.tbxBis.EvrovanDataBoundProzentBox = false
        Me.tbxBis.EvrovanFormatEnabled = false
        Me.tbxBis.EvrovanFormatString = "#,##0.00"
        Me.tbxBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBis.EvrovanOnFocusCursorOnTextEnd = false
        Me.tbxBis.EvrovanOnFocusTextSelected = false
        Me.tbxBis.EvrovanProzentAusgabeAktivieren = false
        Me.tbxBis.EvrovanProzentText = "0,00000"
        Me.tbxBis.EvrovanSetDefaultValue = true
        Me.tbxBis.EvrovanWinContextMenuEnabled = true
        Me.tbxBis.TabIndex = 9
        '
        'tbxVon
        '
        Me.tbxVon.Location = New System.Drawing.Point(69, 84)
        Me.tbxVon.Name = "tbxVon"
        Me.tbxVon.Size = New System.Drawing.Size(96, 20)
        Me.tbxVon.EvrovanDataBoundProzentBox = false
        Me.tbxVon.EvrovanFormatEnabled = false
        Me.tbxVon.EvrovanFormatString = "#,##0.00"
        Me.tbxVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVon.EvrovanOnFocusCursorOnTextEnd = false
        Me.tbxVon.EvrovanOnFocusTextSelected = false
        Me.tbxVon.EvrovanProzentAusgabeAktivieren = false
        Me.tbxVon.EvrovanProzentText = "0,00000"
        Me.tbxVon.EvrovanSetDefaultValue = true
        Me.tbxVon.EvrovanWinContextMenuEnabled = true
        Me.tbxVon.TabIndex = 8
        '
        'cbxVon
        '
        Me.cbxVon.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxVon.ArrowColor = System.Drawing.Color.Black
        Me.cbxVon.BindedControl = Nothing
        Me.cbxVon.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tre_D
        Me.cbxVon.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxVon.ColumnNum = 1
        Me.cbxVon.ColumnWidth = "121"
        Me.cbxVon.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxVon.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxVon.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxVon.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxVon.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxVon.DisplayMember = "Text"
        Me.cbxVon.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxVon.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136,Byte),Integer), CType(CType(169,Byte),Integer), CType(CType(223,Byte),Integer))
        Me.cbxVon.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(210,Byte),Integer), CType(CType(238,Byte),Integer))
        Me.cbxVon.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxVon.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Both
        Me.cbxVon.DropDownWidth = 141
        Me.cbxVon.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxVon.GridLineHorizontal = false
        Me.cbxVon.GridLineVertical = false
        Me.cbxVon.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbxVon.HighlightBorderOnMouseEvents = true
        Me.cbxVon.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cbxVon.Location = New System.Drawing.Point(70, 84)
        Me.cbxVon.ManagingFastMouseMoving = true
        Me.cbxVon.ManagingFastMouseMovingInterval = 30
        Me.cbxVon.Name = "cbxVon"
        Me.cbxVon.NormalBorderColor = System.Drawing.Color.Black
        Me.cbxVon.SelectedItem = Nothing
        Me.cbxVon.SelectedValue = Nothing
        Me.cbxVon.Size = New System.Drawing.Size(96, 21)
        Me.cbxVon.TabIndex = 32
        '
        'cbxBis
        '
        Me.cbxBis.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxBis.ArrowColor = System.Drawing.Color.Black
        Me.cbxBis.BindedControl = Nothing
        Me.cbxBis.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tre_D
        Me.cbxBis.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxBis.ColumnNum = 1
        Me.cbxBis.ColumnWidth = "121"
        Me.cbxBis.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxBis.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxBis.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxBis.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxBis.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxBis.DisplayMember = "Text"
        Me.cbxBis.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxBis.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136,Byte),Integer), CType(CType(169,Byte),Integer), CType(CType(223,Byte),Integer))
        Me.cbxBis.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(210,Byte),Integer), CType(CType(238,Byte),Integer))
        Me.cbxBis.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxBis.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Both
        Me.cbxBis.DropDownWidth = 141
        Me.cbxBis.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxBis.GridLineHorizontal = false
        Me.cbxBis.GridLineVertical = false
        Me.cbxBis.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbxBis.HighlightBorderOnMouseEvents = true
        Me.cbxBis.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cbxBis.Location = New System.Drawing.Point(207, 84)
        Me.cbxBis.ManagingFastMouseMoving = true
        Me.cbxBis.ManagingFastMouseMovingInterval = 30
        Me.cbxBis.Name = "cbxBis"
        Me.cbxBis.NormalBorderColor = System.Drawing.Color.Black
        Me.cbxBis.SelectedItem = Nothing
        Me.cbxBis.SelectedValue = Nothing
        Me.cbxBis.Size = New System.Drawing.Size(100, 21)
        Me.cbxBis.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(153, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Feld / Funktionen"
        '
        'Feldauswahl
        '
        Me.Feldauswahl.FormattingEnabled = true
        Me.Feldauswahl.Items.AddRange(New Object() {"Teuerungszuschlag (auf den Bruttopreis)", "Listenpreis", "Nettopreis", "Werkspreis", "Multi", "Lohnminuten fremd", "Lohnminuten eigen", "Zuschlagsgruppen", "Warengruppen", "Rabattgruppen", "Umorganisieren", "Mengeneinheit", "Kostenstelle"})
        Me.Feldauswahl.Location = New System.Drawing.Point(65, 36)
        Me.Feldauswahl.Name = "Feldauswahl"
        Me.Feldauswahl.Size = New System.Drawing.Size(237, 21)
        Me.Feldauswahl.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.Feldauswahl, "Welches Feld in der Artikeltabelle möchten Sie verändern? ")
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxNeu)
        Me.EvrovanGroupBox2.Controls.Add(Me.Feldauswahl)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxAktuell)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblAktuell)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblNeu)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxNeu)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxAktuell)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(374, 134)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(376, 119)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = true
        Me.EvrovanGroupBox2.TabIndex = 8
        Me.EvrovanGroupBox2.TabStop = false
        Me.EvrovanGroupBox2.Text = "Werte eintragen"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(169, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "---->"
        '
        'tbxNeu
        '
        Me.tbxNeu.Location = New System.Drawing.Point(202, 86)
        Me.tbxNeu.Name = "tbxNeu"
        Me.tbxNeu.Size = New System.Drawing.Size(100, 20)
        Me.tbxNeu.EvrovanDataBoundProzentBox = false
        Me.tbxNeu.EvrovanFormatEnabled = false
        Me.tbxNeu.EvrovanFormatString = "#,##0.00"
        Me.tbxNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxNeu.EvrovanOnFocusCursorOnTextEnd = false
        Me.tbxNeu.EvrovanOnFocusTextSelected = false
        Me.tbxNeu.EvrovanProzentAusgabeAktivieren = false
        Me.tbxNeu.EvrovanProzentText = "0,00000"
        Me.tbxNeu.EvrovanSetDefaultValue = true
        Me.tbxNeu.EvrovanWinContextMenuEnabled = true
        Me.tbxNeu.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbxNeu, "Hier legen Sie den Wert fest, auf den Sie das o.g. Feld ändern möchten")
        '
        'tbxAktuell
        '
        Me.tbxAktuell.Location = New System.Drawing.Point(65, 86)
        Me.tbxAktuell.Name = "tbxAktuell"
        Me.tbxAktuell.Size = New System.Drawing.Size(100, 20)
        Me.tbxAktuell.EvrovanDataBoundProzentBox = false
        Me.tbxAktuell.EvrovanFormatEnabled = false
        Me.tbxAktuell.EvrovanFormatString = "#,##0.00"
        Me.tbxAktuell.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAktuell.EvrovanOnFocusCursorOnTextEnd = false
        Me.tbxAktuell.EvrovanOnFocusTextSelected = false
        Me.tbxAktuell.EvrovanProzentAusgabeAktivieren = false
        Me.tbxAktuell.EvrovanProzentText = "0,00000"
        Me.tbxAktuell.EvrovanSetDefaultValue = true
        Me.tbxAktuell.EvrovanWinContextMenuEnabled = true
        Me.tbxAktuell.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbxAktuell, "Alle Artikel mit diesem Wert werden auf den Wert vom Feld ""Neu"" gesetzt")
        '
        'lblAktuell
        '
        Me.lblAktuell.AutoSize = true
        Me.lblAktuell.Location = New System.Drawing.Point(93, 66)
        Me.lblAktuell.Name = "lblAktuell"
        Me.lblAktuell.Size = New System.Drawing.Size(39, 13)
        Me.lblAktuell.TabIndex = 11
        Me.lblAktuell.Text = "Aktuell"
        '
        'lblNeu
        '
        Me.lblNeu.AutoSize = true
        Me.lblNeu.Location = New System.Drawing.Point(217, 66)
        Me.lblNeu.Name = "lblNeu"
        Me.lblNeu.Size = New System.Drawing.Size(27, 13)
        Me.lblNeu.TabIndex = 12
        Me.lblNeu.Text = "Neu"
        '
        'cbxNeu
        '
        Me.cbxNeu.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxNeu.ArrowColor = System.Drawing.Color.Black
        Me.cbxNeu.BindedControl = Nothing
        Me.cbxNeu.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tre_D
        Me.cbxNeu.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxNeu.ColumnNum = 1
        Me.cbxNeu.ColumnWidth = "121"
        Me.cbxNeu.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxNeu.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxNeu.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxNeu.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxNeu.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxNeu.DisplayMember = "Text"
        Me.cbxNeu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxNeu.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136,Byte),Integer), CType(CType(169,Byte),Integer), CType(CType(223,Byte),Integer))
        Me.cbxNeu.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(210,Byte),Integer), CType(CType(238,Byte),Integer))
        Me.cbxNeu.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxNeu.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Both
        Me.cbxNeu.DropDownWidth = 141
        Me.cbxNeu.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxNeu.GridLineHorizontal = false
        Me.cbxNeu.GridLineVertical = false
        Me.cbxNeu.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbxNeu.HighlightBorderOnMouseEvents = true
        Me.cbxNeu.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cbxNeu.Location = New System.Drawing.Point(203, 86)
        Me.cbxNeu.ManagingFastMouseMoving = true
        Me.cbxNeu.ManagingFastMouseMovingInterval = 30
        Me.cbxNeu.Name = "cbxNeu"
        Me.cbxNeu.NormalBorderColor = System.Drawing.Color.Black
        Me.cbxNeu.SelectedItem = Nothing
        Me.cbxNeu.SelectedValue = Nothing
        Me.cbxNeu.Size = New System.Drawing.Size(100, 21)
        Me.cbxNeu.TabIndex = 30
        '
        'cbxAktuell
        '
        Me.cbxAktuell.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxAktuell.ArrowColor = System.Drawing.Color.Black
        Me.cbxAktuell.BindedControl = Nothing
        Me.cbxAktuell.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Tre_D
        Me.cbxAktuell.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxAktuell.ColumnNum = 1
        Me.cbxAktuell.ColumnWidth = "121"
        Me.cbxAktuell.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxAktuell.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxAktuell.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxAktuell.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxAktuell.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxAktuell.DisplayMember = "Text"
        Me.cbxAktuell.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxAktuell.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136,Byte),Integer), CType(CType(169,Byte),Integer), CType(CType(223,Byte),Integer))
        Me.cbxAktuell.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(210,Byte),Integer), CType(CType(238,Byte),Integer))
        Me.cbxAktuell.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxAktuell.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Both
        Me.cbxAktuell.DropDownWidth = 141
        Me.cbxAktuell.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxAktuell.GridLineHorizontal = false
        Me.cbxAktuell.GridLineVertical = false
        Me.cbxAktuell.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbxAktuell.HighlightBorderOnMouseEvents = true
        Me.cbxAktuell.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cbxAktuell.Location = New System.Drawing.Point(66, 86)
        Me.cbxAktuell.ManagingFastMouseMoving = true
        Me.cbxAktuell.ManagingFastMouseMovingInterval = 30
        Me.cbxAktuell.Name = "cbxAktuell"
        Me.cbxAktuell.NormalBorderColor = System.Drawing.Color.Black
        Me.cbxAktuell.SelectedItem = Nothing
        Me.cbxAktuell.SelectedValue = Nothing
        Me.cbxAktuell.Size = New System.Drawing.Size(100, 21)
        Me.cbxAktuell.TabIndex = 29
        '
        'Start
        '
        Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(646, 353)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(105, 32)
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.Start.EvrovanClickOnEnter = false
        Me.Start.EvrovanImageKey = ""
        Me.Start.TabIndex = 25
        Me.Start.Text = "Eintragen"
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Start, "Startet den Vorgang.")
        Me.Start.UseVisualStyleBackColor = true
        '
        'Umorgmeldung
        '
        Me.Umorgmeldung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Umorgmeldung.BackColor = System.Drawing.Color.Cyan
        Me.Umorgmeldung.Location = New System.Drawing.Point(371, 403)
        Me.Umorgmeldung.Name = "Umorgmeldung"
        Me.Umorgmeldung.Size = New System.Drawing.Size(380, 13)
        Me.Umorgmeldung.TabIndex = 33
        Me.Umorgmeldung.Text = "Umorganisieren ist nur über die Bestellnummer möglich"
        Me.Umorgmeldung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Umorgmeldung.Visible = false
        '
        'grdHändler
        '
        Me.grdHändler.AllowUserToAddRows = false
        Me.grdHändler.AllowUserToDeleteRows = false
        Me.grdHändler.AllowUserToResizeRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdHändler.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdHändler.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.grdHändler.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grdHändler.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdHändler.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdHändler.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdHändler.DatenSourceFestlegen = Quatero.Artikel.Suchen.EvrovanHändlerGridView.SourceFestlegen.Händler
        Me.grdHändler.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdHändler.HKZ = ""
        Me.grdHändler.LeerStarten = false
        Me.grdHändler.Location = New System.Drawing.Point(6, 6)
        Me.grdHändler.MitArtikelAnzahl = true
        Me.grdHändler.MultiSelect = false
        Me.grdHändler.Name = "grdHändler"
        Me.grdHändler.NurGelöschteErmitteln = false
        Me.grdHändler.RowHeadersVisible = false
        Me.grdHändler.RowTemplate.Height = 24
        Me.grdHändler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdHändler.Size = New System.Drawing.Size(359, 520)
        Me.grdHändler.EvrovanDGVColsNotInvisible = Nothing
        Me.grdHändler.EvrovanDGVEditColumns = Nothing
        Me.grdHändler.EvrovanDGVRegistryKey = ""
        Me.grdHändler.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdHändler.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.grdHändler, "Bitte Händler wählen")
        '
        'chkReferenzArtikelAendern
        '
        Me.chkReferenzArtikelAendern.Location = New System.Drawing.Point(22, 28)
        Me.chkReferenzArtikelAendern.Name = "chkReferenzArtikelAendern"
        Me.chkReferenzArtikelAendern.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkReferenzArtikelAendern.Size = New System.Drawing.Size(280, 37)
        Me.chkReferenzArtikelAendern.TabIndex = 34
        Me.chkReferenzArtikelAendern.Text = "Referenzierten ""eigenen Artikel"" mit ändern, wenn der geänderte Artikel der Hauptar"& _ 
    "tikel ist"
        Me.chkReferenzArtikelAendern.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.chkReferenzArtikelAendern, "Beim Ändern eines Hauptartikels ändert sich der Wert der referenzierten Artikel au"& _ 
                "tomatisch mit")
        Me.chkReferenzArtikelAendern.UseVisualStyleBackColor = true
        '
        'grpOptionen
        '
        Me.grpOptionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpOptionen.Controls.Add(Me.chkReferenzArtikelAendern)
        Me.grpOptionen.Location = New System.Drawing.Point(377, 259)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(374, 87)
        Me.grpOptionen.TabIndex = 35
        Me.grpOptionen.TabStop = false
        Me.grpOptionen.Text = "Optionen"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(764, 579)
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Umorgmeldung)
        Me.TabPage1.Controls.Add(Me.Start)
        Me.TabPage1.Controls.Add(Me.grdHändler)
        Me.TabPage1.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabPage1.Controls.Add(Me.grpOptionen)
        Me.TabPage1.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(756, 553)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Von / Bis Eintragen"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.subStapel)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(756, 553)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Stapelbearbeitung"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'subStapel
        '
        Me.subStapel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.subStapel.AutoSize = true
        Me.subStapel.Location = New System.Drawing.Point(6, 6)
        Me.subStapel.Name = "subStapel"
        Me.subStapel.Size = New System.Drawing.Size(1118, 537)
        Me.subStapel.SubForm = Nothing
        Me.subStapel.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.subStapel.SubFormOhneClose = Nothing
        Me.subStapel.TabIndex = 19
        '
        'Artikel_WerteEintragen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.ClientSize = New System.Drawing.Size(782, 603)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Artikel_WerteEintragen"
        Me.EvrovanFormAutoBackColorEnabled = false
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -27
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.EvrovanGroupBox1.ResumeLayout(false)
        Me.EvrovanGroupBox1.PerformLayout
        Me.EvrovanGroupBox2.ResumeLayout(false)
        Me.EvrovanGroupBox2.PerformLayout
        CType(Me.grdHändler,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpOptionen.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdHändler As Quatero.Artikel.Suchen.EvrovanHändlerGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbxBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Feldauswahl As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents tbxNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAktuell As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAktuell As System.Windows.Forms.Label
    Friend WithEvents lblNeu As System.Windows.Forms.Label
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Selektion As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbxNeu As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxAktuell As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxVon As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxBis As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Umorgmeldung As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSuchenBis As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSuchenVon As Quatero.Controls.EvrovanButton
    Friend WithEvents grpOptionen As System.Windows.Forms.GroupBox
    Friend WithEvents chkReferenzArtikelAendern As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents subStapel As Quatero.Controls.SubFormHolder
End Class
