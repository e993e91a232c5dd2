<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwZahlung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KrediVerwZahlung))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.btnGsReset = New System.Windows.Forms.Button
        Me.lblGsText = New System.Windows.Forms.Label
        Me.lblGsFarbe = New System.Windows.Forms.Label
        Me.btnBuchenMenue = New System.Windows.Forms.Button
        Me.btnBuchen = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbGKGutschrift = New Quatero.Controls.EvrovanMCComboBox
        Me.cmbGKMinderung = New Quatero.Controls.EvrovanMCComboBox
        Me.cmbGKSkonto = New Quatero.Controls.EvrovanMCComboBox
        Me.cmbGKZahlbetrag = New Quatero.Controls.EvrovanMCComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRestbetrag = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSkonto = New System.Windows.Forms.TextBox
        Me.txtMinderung = New System.Windows.Forms.TextBox
        Me.txtGutschrift = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRestProz = New System.Windows.Forms.TextBox
        Me.txtGutschriftNr = New System.Windows.Forms.TextBox
        Me.txtMinderungProz = New System.Windows.Forms.TextBox
        Me.txtSkontoProz = New System.Windows.Forms.TextBox
        Me.txtZahlbetrag = New System.Windows.Forms.TextBox
        Me.txtZahldatum = New System.Windows.Forms.TextBox
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.btnGsReset)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblGsText)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbGKMinderung)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblGsFarbe)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtMinderungProz)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnBuchenMenue)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnBuchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label11)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtMinderung)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbGKGutschrift)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbGKSkonto)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbGKZahlbetrag)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label10)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label9)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtRestbetrag)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label8)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtSkonto)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtGutschrift)
        Me.EvrovanGroupBox1.Controls.Add(Me.Button1)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label20)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label30)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label6)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtRestProz)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtGutschriftNr)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtSkontoProz)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtZahlbetrag)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtZahldatum)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(3, 2)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(472, 226)
        Me.EvrovanGroupBox1.TabIndex = 40
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Zahlungsausgang"
        '
        'btnGsReset
        '
        Me.btnGsReset.Location = New System.Drawing.Point(170, 122)
        Me.btnGsReset.Name = "btnGsReset"
        Me.btnGsReset.Size = New System.Drawing.Size(44, 22)
        Me.btnGsReset.TabIndex = 72
        Me.btnGsReset.TabStop = False
        Me.btnGsReset.Text = "Entf."
        Me.btnGsReset.UseVisualStyleBackColor = True
        '
        'lblGsText
        '
        Me.lblGsText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGsText.AutoSize = True
        Me.lblGsText.Location = New System.Drawing.Point(56, 188)
        Me.lblGsText.Name = "lblGsText"
        Me.lblGsText.Size = New System.Drawing.Size(106, 13)
        Me.lblGsText.TabIndex = 71
        Me.lblGsText.Text = "verfügbare Gutschrift"
        Me.lblGsText.Visible = False
        '
        'lblGsFarbe
        '
        Me.lblGsFarbe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGsFarbe.BackColor = System.Drawing.Color.LightGreen
        Me.lblGsFarbe.Location = New System.Drawing.Point(17, 189)
        Me.lblGsFarbe.Name = "lblGsFarbe"
        Me.lblGsFarbe.Size = New System.Drawing.Size(33, 12)
        Me.lblGsFarbe.TabIndex = 70
        Me.lblGsFarbe.Visible = False
        '
        'btnBuchenMenue
        '
        Me.btnBuchenMenue.Image = CType(resources.GetObject("btnBuchenMenue.Image"), System.Drawing.Image)
        Me.btnBuchenMenue.Location = New System.Drawing.Point(376, 181)
        Me.btnBuchenMenue.Name = "btnBuchenMenue"
        Me.btnBuchenMenue.Size = New System.Drawing.Size(26, 27)
        Me.btnBuchenMenue.TabIndex = 69
        Me.btnBuchenMenue.UseVisualStyleBackColor = True
        '
        'btnBuchen
        '
        Me.btnBuchen.Location = New System.Drawing.Point(277, 181)
        Me.btnBuchen.Name = "btnBuchen"
        Me.btnBuchen.Size = New System.Drawing.Size(100, 27)
        Me.btnBuchen.TabIndex = 68
        Me.btnBuchen.Text = "B&uchen"
        Me.btnBuchen.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(16, 177)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(383, 1)
        Me.Label11.TabIndex = 67
        '
        'cmbGKGutschrift
        '
        Me.cmbGKGutschrift.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKGutschrift.ArrowColor = System.Drawing.Color.Black
        Me.cmbGKGutschrift.BindedControl = Nothing
        Me.cmbGKGutschrift.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.cmbGKGutschrift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGKGutschrift.ColumnNum = 4
        Me.cmbGKGutschrift.ColumnWidth = "120; 40;100;120"
        Me.cmbGKGutschrift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKGutschrift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGKGutschrift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGKGutschrift.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGKGutschrift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGKGutschrift.DisplayMember = "Text"
        Me.cmbGKGutschrift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGKGutschrift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGKGutschrift.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGKGutschrift.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Condensed
        Me.cmbGKGutschrift.DropDownWidth = 400
        Me.cmbGKGutschrift.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGKGutschrift.GridLineHorizontal = True
        Me.cmbGKGutschrift.GridLineVertical = True
        Me.cmbGKGutschrift.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TastoPremuto
        Me.cmbGKGutschrift.Location = New System.Drawing.Point(333, 122)
        Me.cmbGKGutschrift.ManagingFastMouseMoving = True
        Me.cmbGKGutschrift.ManagingFastMouseMovingInterval = 30
        Me.cmbGKGutschrift.Name = "cmbGKGutschrift"
        Me.cmbGKGutschrift.SelectedItem = Nothing
        Me.cmbGKGutschrift.SelectedValue = Nothing
        Me.cmbGKGutschrift.Size = New System.Drawing.Size(100, 21)
        Me.cmbGKGutschrift.TabIndex = 66
        '
        'cmbGKMinderung
        '
        Me.cmbGKMinderung.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKMinderung.ArrowColor = System.Drawing.Color.Black
        Me.cmbGKMinderung.BindedControl = Nothing
        Me.cmbGKMinderung.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.cmbGKMinderung.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGKMinderung.ColumnNum = 4
        Me.cmbGKMinderung.ColumnWidth = "120; 40;100;120"
        Me.cmbGKMinderung.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKMinderung.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGKMinderung.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGKMinderung.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGKMinderung.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGKMinderung.DisplayMember = "Text"
        Me.cmbGKMinderung.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGKMinderung.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGKMinderung.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGKMinderung.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Condensed
        Me.cmbGKMinderung.DropDownWidth = 400
        Me.cmbGKMinderung.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGKMinderung.GridLineHorizontal = True
        Me.cmbGKMinderung.GridLineVertical = True
        Me.cmbGKMinderung.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TastoPremuto
        Me.cmbGKMinderung.Location = New System.Drawing.Point(333, 72)
        Me.cmbGKMinderung.ManagingFastMouseMoving = True
        Me.cmbGKMinderung.ManagingFastMouseMovingInterval = 30
        Me.cmbGKMinderung.Name = "cmbGKMinderung"
        Me.cmbGKMinderung.SelectedItem = Nothing
        Me.cmbGKMinderung.SelectedValue = Nothing
        Me.cmbGKMinderung.Size = New System.Drawing.Size(100, 21)
        Me.cmbGKMinderung.TabIndex = 44
        '
        'cmbGKSkonto
        '
        Me.cmbGKSkonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKSkonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbGKSkonto.BindedControl = Nothing
        Me.cmbGKSkonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.cmbGKSkonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGKSkonto.ColumnNum = 4
        Me.cmbGKSkonto.ColumnWidth = "120; 40;100;120"
        Me.cmbGKSkonto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKSkonto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGKSkonto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGKSkonto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGKSkonto.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGKSkonto.DisplayMember = "Text"
        Me.cmbGKSkonto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGKSkonto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGKSkonto.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGKSkonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Condensed
        Me.cmbGKSkonto.DropDownWidth = 400
        Me.cmbGKSkonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGKSkonto.GridLineHorizontal = True
        Me.cmbGKSkonto.GridLineVertical = True
        Me.cmbGKSkonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TastoPremuto
        Me.cmbGKSkonto.Location = New System.Drawing.Point(333, 97)
        Me.cmbGKSkonto.ManagingFastMouseMoving = True
        Me.cmbGKSkonto.ManagingFastMouseMovingInterval = 30
        Me.cmbGKSkonto.Name = "cmbGKSkonto"
        Me.cmbGKSkonto.SelectedItem = Nothing
        Me.cmbGKSkonto.SelectedValue = Nothing
        Me.cmbGKSkonto.Size = New System.Drawing.Size(100, 21)
        Me.cmbGKSkonto.TabIndex = 47
        '
        'cmbGKZahlbetrag
        '
        Me.cmbGKZahlbetrag.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKZahlbetrag.ArrowColor = System.Drawing.Color.Black
        Me.cmbGKZahlbetrag.BindedControl = Nothing
        Me.cmbGKZahlbetrag.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.cmbGKZahlbetrag.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGKZahlbetrag.ColumnNum = 4
        Me.cmbGKZahlbetrag.ColumnWidth = "120; 40;100;120"
        Me.cmbGKZahlbetrag.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGKZahlbetrag.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGKZahlbetrag.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGKZahlbetrag.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGKZahlbetrag.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbGKZahlbetrag.DisplayMember = "Text"
        Me.cmbGKZahlbetrag.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGKZahlbetrag.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGKZahlbetrag.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGKZahlbetrag.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Condensed
        Me.cmbGKZahlbetrag.DropDownWidth = 400
        Me.cmbGKZahlbetrag.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGKZahlbetrag.GridLineHorizontal = True
        Me.cmbGKZahlbetrag.GridLineVertical = True
        Me.cmbGKZahlbetrag.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.TastoPremuto
        Me.cmbGKZahlbetrag.Location = New System.Drawing.Point(333, 46)
        Me.cmbGKZahlbetrag.ManagingFastMouseMoving = True
        Me.cmbGKZahlbetrag.ManagingFastMouseMovingInterval = 30
        Me.cmbGKZahlbetrag.Name = "cmbGKZahlbetrag"
        Me.cmbGKZahlbetrag.SelectedItem = Nothing
        Me.cmbGKZahlbetrag.SelectedValue = Nothing
        Me.cmbGKZahlbetrag.Size = New System.Drawing.Size(100, 21)
        Me.cmbGKZahlbetrag.TabIndex = 63
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(326, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 156)
        Me.Label10.TabIndex = 62
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(16, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(306, 1)
        Me.Label9.TabIndex = 61
        '
        'txtRestbetrag
        '
        Me.txtRestbetrag.Location = New System.Drawing.Point(170, 150)
        Me.txtRestbetrag.Name = "txtRestbetrag"
        Me.txtRestbetrag.ReadOnly = True
        Me.txtRestbetrag.Size = New System.Drawing.Size(142, 20)
        Me.txtRestbetrag.TabIndex = 60
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(147, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "%"
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(170, 97)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.Size = New System.Drawing.Size(142, 20)
        Me.txtSkonto.TabIndex = 46
        '
        'txtMinderung
        '
        Me.txtMinderung.Location = New System.Drawing.Point(170, 72)
        Me.txtMinderung.Name = "txtMinderung"
        Me.txtMinderung.Size = New System.Drawing.Size(142, 20)
        Me.txtMinderung.TabIndex = 43
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(220, 124)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(92, 20)
        Me.txtGutschrift.TabIndex = 56
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(143, 122)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 22)
        Me.Button1.TabIndex = 55
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(147, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(147, 100)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 13)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "%"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(16, 147)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(306, 1)
        Me.Label30.TabIndex = 52
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(22, 153)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Restbetrag"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(30, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Gutschrift"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(25, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Minderung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Skonto"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Zahlbetrag"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Zahldatum"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRestProz
        '
        Me.txtRestProz.Location = New System.Drawing.Point(87, 150)
        Me.txtRestProz.Name = "txtRestProz"
        Me.txtRestProz.ReadOnly = True
        Me.txtRestProz.Size = New System.Drawing.Size(55, 20)
        Me.txtRestProz.TabIndex = 45
        '
        'txtGutschriftNr
        '
        Me.txtGutschriftNr.Location = New System.Drawing.Point(88, 124)
        Me.txtGutschriftNr.Name = "txtGutschriftNr"
        Me.txtGutschriftNr.ReadOnly = True
        Me.txtGutschriftNr.Size = New System.Drawing.Size(55, 20)
        Me.txtGutschriftNr.TabIndex = 44
        '
        'txtMinderungProz
        '
        Me.txtMinderungProz.Location = New System.Drawing.Point(88, 72)
        Me.txtMinderungProz.Name = "txtMinderungProz"
        Me.txtMinderungProz.Size = New System.Drawing.Size(55, 20)
        Me.txtMinderungProz.TabIndex = 42
        '
        'txtSkontoProz
        '
        Me.txtSkontoProz.Location = New System.Drawing.Point(88, 97)
        Me.txtSkontoProz.Name = "txtSkontoProz"
        Me.txtSkontoProz.Size = New System.Drawing.Size(55, 20)
        Me.txtSkontoProz.TabIndex = 45
        '
        'txtZahlbetrag
        '
        Me.txtZahlbetrag.Location = New System.Drawing.Point(88, 46)
        Me.txtZahlbetrag.Name = "txtZahlbetrag"
        Me.txtZahlbetrag.Size = New System.Drawing.Size(224, 20)
        Me.txtZahlbetrag.TabIndex = 41
        '
        'txtZahldatum
        '
        Me.txtZahldatum.Location = New System.Drawing.Point(88, 20)
        Me.txtZahldatum.Name = "txtZahldatum"
        Me.txtZahldatum.Size = New System.Drawing.Size(224, 20)
        Me.txtZahldatum.TabIndex = 40
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.Label26)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label25)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label23)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label21)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label22)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(482, 2)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(199, 114)
        Me.EvrovanGroupBox2.TabIndex = 66
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Tastenkürzel"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label26.Location = New System.Drawing.Point(7, 78)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Alt+U: (Buchen)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label25.Location = New System.Drawing.Point(7, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 13)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Alt+G: (Gutschrift auswählen)"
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
        'KrediVerwZahlung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(732, 244)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "KrediVerwZahlung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Kontoueberwachung
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnBuchenMenue As System.Windows.Forms.Button
    Friend WithEvents btnBuchen As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbGKGutschrift As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbGKMinderung As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbGKSkonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbGKZahlbetrag As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRestbetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSkonto As System.Windows.Forms.TextBox
    Friend WithEvents txtMinderung As System.Windows.Forms.TextBox
    Friend WithEvents txtGutschrift As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRestProz As System.Windows.Forms.TextBox
    Friend WithEvents txtGutschriftNr As System.Windows.Forms.TextBox
    Friend WithEvents txtMinderungProz As System.Windows.Forms.TextBox
    Friend WithEvents txtSkontoProz As System.Windows.Forms.TextBox
    Friend WithEvents txtZahlbetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtZahldatum As System.Windows.Forms.TextBox
    Friend WithEvents lblGsText As System.Windows.Forms.Label
    Friend WithEvents lblGsFarbe As System.Windows.Forms.Label
    Friend WithEvents btnGsReset As System.Windows.Forms.Button
End Class
