<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Regie_Einstellungen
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
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabRegie = New System.Windows.Forms.TabControl()
        Me.TabPageAllgemein = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxBeschreibung = New Quatero.Controls.EvrovanTextBox()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnPlatzhalter = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
        Me.cboFahrtZone = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.cboStatusBeiRg = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboMonteur = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.TabPageBuchhaltung = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox6 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox8 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox7 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbxZahlungsZiel = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.TabPageABAOnline = New System.Windows.Forms.TabPage()
        Me.grpDaten = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.cboABA_HKZ = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeTextBox5 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeTextBox4 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeTextBox3 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.cboZeitRunden = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkStartErforderlich = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabPageDrucken = New System.Windows.Forms.TabPage()
        Me.grpTexte = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbxRabattArtikel_Text = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.tbxZuschlagArtikel_Text = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbxRabattText = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbxZuschlag_Text = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.TabPageLokal = New System.Windows.Forms.TabPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabRegie.SuspendLayout()
        Me.TabPageAllgemein.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.TabPageBuchhaltung.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.TabPageABAOnline.SuspendLayout()
        Me.grpDaten.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TabPageDrucken.SuspendLayout()
        Me.grpTexte.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabRegie
        '
        Me.tabRegie.Controls.Add(Me.TabPageAllgemein)
        Me.tabRegie.Controls.Add(Me.TabPageBuchhaltung)
        Me.tabRegie.Controls.Add(Me.TabPageABAOnline)
        Me.tabRegie.Controls.Add(Me.TabPageDrucken)
        Me.tabRegie.Controls.Add(Me.TabPageLokal)
        Me.tabRegie.Location = New System.Drawing.Point(4, 23)
        Me.tabRegie.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tabRegie.Name = "tabRegie"
        Me.tabRegie.SelectedIndex = 0
        Me.tabRegie.Size = New System.Drawing.Size(1130, 910)
        Me.tabRegie.TabIndex = 34
        '
        'TabPageAllgemein
        '
        Me.TabPageAllgemein.Controls.Add(Me.EvrovanGroupBox5)
        Me.TabPageAllgemein.Controls.Add(Me.EvrovanGroupBox4)
        Me.TabPageAllgemein.Location = New System.Drawing.Point(8, 39)
        Me.TabPageAllgemein.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageAllgemein.Name = "TabPageAllgemein"
        Me.TabPageAllgemein.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageAllgemein.Size = New System.Drawing.Size(1114, 863)
        Me.TabPageAllgemein.TabIndex = 1
        Me.TabPageAllgemein.Text = "Allgemein"
        Me.TabPageAllgemein.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox5
        '
        Me.EvrovanGroupBox5.Controls.Add(Me.tbxBeschreibung)
        Me.EvrovanGroupBox5.Controls.Add(Me.VorgabeCheckBox5)
        Me.EvrovanGroupBox5.Controls.Add(Me.btnPlatzhalter)
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(30, 317)
        Me.EvrovanGroupBox5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(1040, 460)
        Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox5.TabIndex = 10
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Text = "Platzhalter für Beschreibung"
        '
        'tbxBeschreibung
        '
        Me.tbxBeschreibung.Location = New System.Drawing.Point(12, 37)
        Me.tbxBeschreibung.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tbxBeschreibung.Multiline = True
        Me.tbxBeschreibung.Name = "tbxBeschreibung"
        Me.tbxBeschreibung.Size = New System.Drawing.Size(984, 329)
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
        Me.tbxBeschreibung.TabIndex = 3
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(12, 410)
        Me.VorgabeCheckBox5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(486, 29)
        Me.VorgabeCheckBox5.TabIndex = 2
        Me.VorgabeCheckBox5.Text = "Gespeicherte Kontakte des Kunden anhängen"
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Die Kontakte der Baustellenadresse werden an die Beschreibung angehangen"
        Me.VorgabeCheckBox5.VorgabeKey = "Regie_BeschreibungMitKontakt"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnPlatzhalter
        '
        Me.btnPlatzhalter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlatzhalter.Location = New System.Drawing.Point(790, 381)
        Me.btnPlatzhalter.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.btnPlatzhalter.Name = "btnPlatzhalter"
        Me.btnPlatzhalter.Size = New System.Drawing.Size(210, 62)
        Me.btnPlatzhalter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalter.EvrovanClickOnEnter = False
        Me.btnPlatzhalter.EvrovanImageKey = Nothing
        Me.btnPlatzhalter.TabIndex = 1
        Me.btnPlatzhalter.Text = "Platzhalter"
        Me.btnPlatzhalter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlatzhalter.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Controls.Add(Me.cboFahrtZone)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel8)
        Me.EvrovanGroupBox4.Controls.Add(Me.cboStatusBeiRg)
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox4.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox4.Controls.Add(Me.cboMonteur)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(30, 33)
        Me.EvrovanGroupBox4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(1040, 235)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 9
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Arbeitsaufträge"
        '
        'cboFahrtZone
        '
        Me.cboFahrtZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFahrtZone.FormattingEnabled = True
        Me.cboFahrtZone.Location = New System.Drawing.Point(382, 140)
        Me.cboFahrtZone.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboFahrtZone.Name = "cboFahrtZone"
        Me.cboFahrtZone.Size = New System.Drawing.Size(238, 33)
        Me.cboFahrtZone.TabIndex = 32
        Me.cboFahrtZone.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cboFahrtZone.VorgabeDefaultValue = ""
        Me.cboFahrtZone.VorgabeInfoText = ""
        Me.cboFahrtZone.VorgabeKey = "Regie_Fahrtzone"
        Me.cboFahrtZone.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.cboFahrtZone.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Location = New System.Drawing.Point(54, 146)
        Me.EvrovanLabel8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(314, 35)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 31
        Me.EvrovanLabel8.Text = "Fahrtzone"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboStatusBeiRg
        '
        Me.cboStatusBeiRg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusBeiRg.FormattingEnabled = True
        Me.cboStatusBeiRg.Location = New System.Drawing.Point(380, 88)
        Me.cboStatusBeiRg.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboStatusBeiRg.Name = "cboStatusBeiRg"
        Me.cboStatusBeiRg.Size = New System.Drawing.Size(238, 33)
        Me.cboStatusBeiRg.TabIndex = 30
        Me.cboStatusBeiRg.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cboStatusBeiRg.VorgabeDefaultValue = "0"
        Me.cboStatusBeiRg.VorgabeInfoText = "Legen Sie hier fest, auf welchen Status Ihr Vorgang beim Wandeln in eine Rechnun" & _
    "g gesetzt wird"
        Me.cboStatusBeiRg.VorgabeKey = "Regie_ABAStatus"
        Me.cboStatusBeiRg.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.cboStatusBeiRg.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(48, 94)
        Me.EvrovanLabel7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(320, 35)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 29
        Me.EvrovanLabel7.Text = "Status bei Rechnung"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(138, 46)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 31)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Monteur"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboMonteur
        '
        Me.cboMonteur.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboMonteur.ArrowColor = System.Drawing.Color.Black
        Me.cboMonteur.BindedControl = Nothing
        Me.cboMonteur.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Fixed3d
        Me.cboMonteur.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboMonteur.ColumnNum = 1
        Me.cboMonteur.ColumnWidth = "121"
        Me.cboMonteur.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboMonteur.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboMonteur.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboMonteur.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboMonteur.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboMonteur.DisplayMember = "Text"
        Me.cboMonteur.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboMonteur.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboMonteur.DropDownForeColor = System.Drawing.Color.Black
        Me.cboMonteur.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cboMonteur.DropDownWidth = 141
        Me.cboMonteur.GridLineColor = System.Drawing.Color.LightGray
        Me.cboMonteur.GridLineHorizontal = False
        Me.cboMonteur.GridLineVertical = False
        Me.cboMonteur.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.SQLQuery
        Me.cboMonteur.Location = New System.Drawing.Point(380, 37)
        Me.cboMonteur.ManagingFastMouseMoving = True
        Me.cboMonteur.ManagingFastMouseMovingInterval = 30
        Me.cboMonteur.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboMonteur.Name = "cboMonteur"
        Me.cboMonteur.SelectedItem = Nothing
        Me.cboMonteur.SelectedValue = Nothing
        Me.cboMonteur.Size = New System.Drawing.Size(242, 32)
        Me.cboMonteur.TabIndex = 27
        Me.cboMonteur.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cboMonteur.VorgabeDefaultValue = ""
        Me.cboMonteur.VorgabeInfoText = ""
        Me.cboMonteur.VorgabeKey = "Regie_Monteur"
        Me.cboMonteur.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.cboMonteur.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabPageBuchhaltung
        '
        Me.TabPageBuchhaltung.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabPageBuchhaltung.Location = New System.Drawing.Point(8, 39)
        Me.TabPageBuchhaltung.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageBuchhaltung.Name = "TabPageBuchhaltung"
        Me.TabPageBuchhaltung.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageBuchhaltung.Size = New System.Drawing.Size(1114, 863)
        Me.TabPageBuchhaltung.TabIndex = 3
        Me.TabPageBuchhaltung.Text = "Buchhaltung"
        Me.TabPageBuchhaltung.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeTextBox6)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeTextBox8)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeTextBox7)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxZahlungsZiel)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(130, 12)
        Me.EvrovanGroupBox2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(732, 456)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 9
        Me.EvrovanGroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 233)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(290, 33)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Selbstkosten pro Stunde"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox6
        '
        Me.VorgabeTextBox6.Location = New System.Drawing.Point(334, 227)
        Me.VorgabeTextBox6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox6.Name = "VorgabeTextBox6"
        Me.VorgabeTextBox6.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox6.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox6.TabIndex = 12
        Me.VorgabeTextBox6.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox6.VorgabeInfoText = Nothing
        Me.VorgabeTextBox6.VorgabeKey = "Regie_LohnEK"
        Me.VorgabeTextBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.VorgabeTextBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(38, 142)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(284, 33)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Skontosatz"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox8
        '
        Me.VorgabeTextBox8.Location = New System.Drawing.Point(334, 137)
        Me.VorgabeTextBox8.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox8.Name = "VorgabeTextBox8"
        Me.VorgabeTextBox8.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox8.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox8.TabIndex = 10
        Me.VorgabeTextBox8.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox8.VorgabeInfoText = Nothing
        Me.VorgabeTextBox8.VorgabeKey = "Regie_SkontoSatz"
        Me.VorgabeTextBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.VorgabeTextBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(44, 92)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(278, 33)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Skontoziel"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox7
        '
        Me.VorgabeTextBox7.Location = New System.Drawing.Point(334, 87)
        Me.VorgabeTextBox7.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox7.Name = "VorgabeTextBox7"
        Me.VorgabeTextBox7.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox7.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox7.TabIndex = 8
        Me.VorgabeTextBox7.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox7.VorgabeInfoText = Nothing
        Me.VorgabeTextBox7.VorgabeKey = "Regie_SkontoZiel"
        Me.VorgabeTextBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.VorgabeTextBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(44, 42)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(284, 33)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Zahlungsziel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxZahlungsZiel
        '
        Me.tbxZahlungsZiel.Location = New System.Drawing.Point(334, 37)
        Me.tbxZahlungsZiel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tbxZahlungsZiel.Name = "tbxZahlungsZiel"
        Me.tbxZahlungsZiel.Size = New System.Drawing.Size(196, 31)
        Me.tbxZahlungsZiel.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxZahlungsZiel.TabIndex = 6
        Me.tbxZahlungsZiel.VorgabeDefaultValue = "0"
        Me.tbxZahlungsZiel.VorgabeInfoText = Nothing
        Me.tbxZahlungsZiel.VorgabeKey = "Regie_ZahlungZiel"
        Me.tbxZahlungsZiel.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.tbxZahlungsZiel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabPageABAOnline
        '
        Me.TabPageABAOnline.Controls.Add(Me.grpDaten)
        Me.TabPageABAOnline.Controls.Add(Me.EvrovanGroupBox3)
        Me.TabPageABAOnline.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabPageABAOnline.Location = New System.Drawing.Point(8, 39)
        Me.TabPageABAOnline.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageABAOnline.Name = "TabPageABAOnline"
        Me.TabPageABAOnline.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageABAOnline.Size = New System.Drawing.Size(1114, 863)
        Me.TabPageABAOnline.TabIndex = 0
        Me.TabPageABAOnline.Text = "ABA Online"
        Me.TabPageABAOnline.UseVisualStyleBackColor = True
        '
        'grpDaten
        '
        Me.grpDaten.Controls.Add(Me.EvrovanLabel9)
        Me.grpDaten.Controls.Add(Me.cboABA_HKZ)
        Me.grpDaten.Controls.Add(Me.EvrovanLabel6)
        Me.grpDaten.Controls.Add(Me.VorgabeTextBox5)
        Me.grpDaten.Controls.Add(Me.EvrovanLabel5)
        Me.grpDaten.Controls.Add(Me.VorgabeTextBox4)
        Me.grpDaten.Controls.Add(Me.EvrovanLabel4)
        Me.grpDaten.Controls.Add(Me.VorgabeTextBox3)
        Me.grpDaten.Controls.Add(Me.EvrovanLabel3)
        Me.grpDaten.Controls.Add(Me.VorgabeTextBox2)
        Me.grpDaten.Controls.Add(Me.EvrovanLabel2)
        Me.grpDaten.Controls.Add(Me.VorgabeTextBox1)
        Me.grpDaten.Location = New System.Drawing.Point(12, 231)
        Me.grpDaten.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.grpDaten.Name = "grpDaten"
        Me.grpDaten.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.grpDaten.Size = New System.Drawing.Size(1062, 371)
        Me.grpDaten.EvrovanScalingEnabled = True
        Me.grpDaten.TabIndex = 10
        Me.grpDaten.TabStop = False
        Me.grpDaten.Text = "Daten"
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.Location = New System.Drawing.Point(182, 315)
        Me.EvrovanLabel9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(266, 35)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 34
        Me.EvrovanLabel9.Text = "Standard Händler"
        Me.EvrovanLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboABA_HKZ
        '
        Me.cboABA_HKZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboABA_HKZ.FormattingEnabled = True
        Me.cboABA_HKZ.Location = New System.Drawing.Point(454, 310)
        Me.cboABA_HKZ.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboABA_HKZ.Name = "cboABA_HKZ"
        Me.cboABA_HKZ.Size = New System.Drawing.Size(566, 33)
        Me.cboABA_HKZ.TabIndex = 33
        Me.cboABA_HKZ.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cboABA_HKZ.VorgabeDefaultValue = ""
        Me.cboABA_HKZ.VorgabeInfoText = "Legen Sie hier den standard Händlerbereich fest, den das ABA Online Modul verwend" & _
    "en soll."
        Me.cboABA_HKZ.VorgabeKey = "ABA_Online_HKZ_Vorgabe"
        Me.cboABA_HKZ.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.cboABA_HKZ.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(18, 265)
        Me.EvrovanLabel6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(430, 33)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 18
        Me.EvrovanLabel6.Text = "Text für Monteurstunden auf Rechnung"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox5
        '
        Me.VorgabeTextBox5.Location = New System.Drawing.Point(454, 260)
        Me.VorgabeTextBox5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox5.Name = "VorgabeTextBox5"
        Me.VorgabeTextBox5.Size = New System.Drawing.Size(566, 31)
        Me.VorgabeTextBox5.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox5.TabIndex = 19
        Me.VorgabeTextBox5.VorgabeDefaultValue = "Monteurstunden"
        Me.VorgabeTextBox5.VorgabeInfoText = Nothing
        Me.VorgabeTextBox5.VorgabeKey = "Regie_Stunden_Text"
        Me.VorgabeTextBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.VorgabeTextBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(120, 192)
        Me.EvrovanLabel5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(328, 33)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 16
        Me.EvrovanLabel5.Text = "Rechnungsnummer"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox4
        '
        Me.VorgabeTextBox4.Location = New System.Drawing.Point(454, 187)
        Me.VorgabeTextBox4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox4.Name = "VorgabeTextBox4"
        Me.VorgabeTextBox4.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox4.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox4.TabIndex = 17
        Me.VorgabeTextBox4.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox4.VorgabeInfoText = Nothing
        Me.VorgabeTextBox4.VorgabeKey = "Mobil_RechnungsNummer"
        Me.VorgabeTextBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeTextBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(158, 142)
        Me.EvrovanLabel4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(290, 33)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 14
        Me.EvrovanLabel4.Text = "Kassenbeleg"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox3
        '
        Me.VorgabeTextBox3.Location = New System.Drawing.Point(454, 137)
        Me.VorgabeTextBox3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox3.Name = "VorgabeTextBox3"
        Me.VorgabeTextBox3.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox3.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox3.TabIndex = 15
        Me.VorgabeTextBox3.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox3.VorgabeInfoText = Nothing
        Me.VorgabeTextBox3.VorgabeKey = "Mobil_KassenBelegNr"
        Me.VorgabeTextBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeTextBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(102, 92)
        Me.EvrovanLabel3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(346, 33)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 12
        Me.EvrovanLabel3.Text = "Arbeitsauftragsnummer"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(454, 87)
        Me.VorgabeTextBox2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox2.TabIndex = 13
        Me.VorgabeTextBox2.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox2.VorgabeInfoText = Nothing
        Me.VorgabeTextBox2.VorgabeKey = "Mobil_ArbeitsauftragsNummer"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(108, 42)
        Me.EvrovanLabel2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(340, 33)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "Vorgangsnummer "
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(454, 37)
        Me.VorgabeTextBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(196, 31)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 11
        Me.VorgabeTextBox1.VorgabeDefaultValue = ""
        Me.VorgabeTextBox1.VorgabeInfoText = Nothing
        Me.VorgabeTextBox1.VorgabeKey = "Mobil_VorgangsNummer"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.cboZeitRunden)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(536, 12)
        Me.EvrovanGroupBox3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(538, 177)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 10
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Berechnung"
        '
        'cboZeitRunden
        '
        Me.cboZeitRunden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZeitRunden.FormattingEnabled = True
        Me.cboZeitRunden.Location = New System.Drawing.Point(260, 40)
        Me.cboZeitRunden.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboZeitRunden.Name = "cboZeitRunden"
        Me.cboZeitRunden.Size = New System.Drawing.Size(238, 33)
        Me.cboZeitRunden.TabIndex = 11
        Me.cboZeitRunden.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cboZeitRunden.VorgabeDefaultValue = "0"
        Me.cboZeitRunden.VorgabeInfoText = "Auf welchen Wert sollen die angefallenen Zeiten gerundet werden"
        Me.cboZeitRunden.VorgabeKey = "KT_ABA_StundenRundenAuf"
        Me.cboZeitRunden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.cboZeitRunden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 48)
        Me.EvrovanLabel1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(236, 33)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Arbeitszeit runden "
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox4)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkStartErforderlich)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(482, 177)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 9
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Eingabe Optionen"
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(18, 131)
        Me.VorgabeCheckBox4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(420, 35)
        Me.VorgabeCheckBox4.TabIndex = 2
        Me.VorgabeCheckBox4.Text = "Tabellen doppelte Zeilenhöhe"
        Me.VorgabeCheckBox4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox4, "Die Zeilen der Tabelle werden größer dargestellt")
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Tabellen werden mit doppelter Zeilenhöhe angezeigt"
        Me.VorgabeCheckBox4.VorgabeKey = "ABA_Tabellen_DoppelteHöhe"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(16, 87)
        Me.VorgabeCheckBox2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(422, 33)
        Me.VorgabeCheckBox2.TabIndex = 1
        Me.VorgabeCheckBox2.Text = "Artikelmaske leer starten"
        Me.VorgabeCheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "ABA_Artikel_Leer_Starten"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkStartErforderlich
        '
        Me.chkStartErforderlich.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStartErforderlich.Location = New System.Drawing.Point(16, 42)
        Me.chkStartErforderlich.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkStartErforderlich.Name = "chkStartErforderlich"
        Me.chkStartErforderlich.Size = New System.Drawing.Size(422, 35)
        Me.chkStartErforderlich.TabIndex = 0
        Me.chkStartErforderlich.Text = "Starten des Auftrags erforderlich"
        Me.chkStartErforderlich.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkStartErforderlich, "Ist diese Option gesetzt, muss ein Auftrag zwingend mit dem ""Start-Button"" gestar" & _
        "tet werden")
        Me.chkStartErforderlich.UseVisualStyleBackColor = True
        Me.chkStartErforderlich.VorgabeDefaultValue = "1"
        Me.chkStartErforderlich.VorgabeInfoText = Nothing
        Me.chkStartErforderlich.VorgabeKey = "ABA_Auftrag_StartButton_Muss"
        Me.chkStartErforderlich.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.chkStartErforderlich.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'TabPageDrucken
        '
        Me.TabPageDrucken.Controls.Add(Me.grpTexte)
        Me.TabPageDrucken.Location = New System.Drawing.Point(8, 39)
        Me.TabPageDrucken.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageDrucken.Name = "TabPageDrucken"
        Me.TabPageDrucken.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageDrucken.Size = New System.Drawing.Size(1114, 863)
        Me.TabPageDrucken.TabIndex = 4
        Me.TabPageDrucken.Text = "Drucken"
        Me.TabPageDrucken.UseVisualStyleBackColor = True
        '
        'grpTexte
        '
        Me.grpTexte.Controls.Add(Me.VorgabeCheckBox3)
        Me.grpTexte.Controls.Add(Me.Label9)
        Me.grpTexte.Controls.Add(Me.tbxRabattArtikel_Text)
        Me.grpTexte.Controls.Add(Me.tbxZuschlagArtikel_Text)
        Me.grpTexte.Controls.Add(Me.Label8)
        Me.grpTexte.Controls.Add(Me.Label6)
        Me.grpTexte.Controls.Add(Me.tbxRabattText)
        Me.grpTexte.Controls.Add(Me.VorgabeCheckBox1)
        Me.grpTexte.Controls.Add(Me.Label5)
        Me.grpTexte.Controls.Add(Me.tbxZuschlag_Text)
        Me.grpTexte.Location = New System.Drawing.Point(186, 12)
        Me.grpTexte.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.grpTexte.Name = "grpTexte"
        Me.grpTexte.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.grpTexte.Size = New System.Drawing.Size(742, 415)
        Me.grpTexte.EvrovanScalingEnabled = True
        Me.grpTexte.TabIndex = 10
        Me.grpTexte.TabStop = False
        Me.grpTexte.Text = "Texte"
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(24, 308)
        Me.VorgabeCheckBox3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(474, 35)
        Me.VorgabeCheckBox3.TabIndex = 16
        Me.VorgabeCheckBox3.Text = "Mengeneinheit in extra Zeile drucken"
        Me.VorgabeCheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "KT_Druck_EinheitInExtraFeld"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(500, 54)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(230, 25)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Artikelpositionen"
        '
        'tbxRabattArtikel_Text
        '
        Me.tbxRabattArtikel_Text.Location = New System.Drawing.Point(484, 165)
        Me.tbxRabattArtikel_Text.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tbxRabattArtikel_Text.Name = "tbxRabattArtikel_Text"
        Me.tbxRabattArtikel_Text.Size = New System.Drawing.Size(196, 31)
        Me.tbxRabattArtikel_Text.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxRabattArtikel_Text.TabIndex = 14
        Me.tbxRabattArtikel_Text.VorgabeDefaultValue = ""
        Me.tbxRabattArtikel_Text.VorgabeInfoText = Nothing
        Me.tbxRabattArtikel_Text.VorgabeKey = "Regie_RabattArtikel_Text"
        Me.tbxRabattArtikel_Text.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.tbxRabattArtikel_Text.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'tbxZuschlagArtikel_Text
        '
        Me.tbxZuschlagArtikel_Text.Location = New System.Drawing.Point(484, 115)
        Me.tbxZuschlagArtikel_Text.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tbxZuschlagArtikel_Text.Name = "tbxZuschlagArtikel_Text"
        Me.tbxZuschlagArtikel_Text.Size = New System.Drawing.Size(196, 31)
        Me.tbxZuschlagArtikel_Text.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxZuschlagArtikel_Text.TabIndex = 13
        Me.tbxZuschlagArtikel_Text.VorgabeDefaultValue = ""
        Me.tbxZuschlagArtikel_Text.VorgabeInfoText = Nothing
        Me.tbxZuschlagArtikel_Text.VorgabeKey = "Regie_ZuschlagArtikel_Text"
        Me.tbxZuschlagArtikel_Text.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.tbxZuschlagArtikel_Text.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(232, 54)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(228, 25)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Zuschlagspositionen"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 171)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(208, 33)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Rabatttext"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxRabattText
        '
        Me.tbxRabattText.Location = New System.Drawing.Point(238, 165)
        Me.tbxRabattText.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tbxRabattText.Name = "tbxRabattText"
        Me.tbxRabattText.Size = New System.Drawing.Size(196, 31)
        Me.tbxRabattText.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxRabattText.TabIndex = 10
        Me.tbxRabattText.VorgabeDefaultValue = ""
        Me.tbxRabattText.VorgabeInfoText = Nothing
        Me.tbxRabattText.VorgabeKey = "Regie_Rabatt_Text"
        Me.tbxRabattText.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.tbxRabattText.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(24, 263)
        Me.VorgabeCheckBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(474, 33)
        Me.VorgabeCheckBox1.TabIndex = 0
        Me.VorgabeCheckBox1.Text = "PDF Archivdatei - autom. Hyperlink"
        Me.VorgabeCheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox1, "Legt einen Link in der Adresse zu dem gedruckten PDF an")
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "REGIE_PDFAutomHyperlink"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User_Userintern_Comp
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 121)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(214, 33)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Zuschlagstext"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxZuschlag_Text
        '
        Me.tbxZuschlag_Text.Location = New System.Drawing.Point(238, 115)
        Me.tbxZuschlag_Text.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.tbxZuschlag_Text.Name = "tbxZuschlag_Text"
        Me.tbxZuschlag_Text.Size = New System.Drawing.Size(196, 31)
        Me.tbxZuschlag_Text.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxZuschlag_Text.TabIndex = 8
        Me.tbxZuschlag_Text.VorgabeDefaultValue = ""
        Me.tbxZuschlag_Text.VorgabeInfoText = Nothing
        Me.tbxZuschlag_Text.VorgabeKey = "Regie_Zuschlag_Text"
        Me.tbxZuschlag_Text.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System_Default
        Me.tbxZuschlag_Text.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabPageLokal
        '
        Me.TabPageLokal.Location = New System.Drawing.Point(8, 39)
        Me.TabPageLokal.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageLokal.Name = "TabPageLokal"
        Me.TabPageLokal.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TabPageLokal.Size = New System.Drawing.Size(1114, 863)
        Me.TabPageLokal.TabIndex = 2
        Me.TabPageLokal.Text = "Lokal"
        Me.TabPageLokal.UseVisualStyleBackColor = True
        '
        'Regie_Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.ClientSize = New System.Drawing.Size(1158, 975)
        Me.Controls.Add(Me.tabRegie)
        Me.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.Name = "Regie_Einstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Regie Einstellungen"
        Me.tabRegie.ResumeLayout(False)
        Me.TabPageAllgemein.ResumeLayout(False)
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox5.PerformLayout()
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.TabPageBuchhaltung.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.TabPageABAOnline.ResumeLayout(False)
        Me.grpDaten.ResumeLayout(False)
        Me.grpDaten.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.TabPageDrucken.ResumeLayout(False)
        Me.grpTexte.ResumeLayout(False)
        Me.grpTexte.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tabRegie As System.Windows.Forms.TabControl
    Friend WithEvents TabPageABAOnline As System.Windows.Forms.TabPage
    Friend WithEvents TabPageAllgemein As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkStartErforderlich As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpDaten As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeTextBox4 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeTextBox3 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeTextBox2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeTextBox5 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents cboZeitRunden As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents TabPageLokal As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBuchhaltung As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox8 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox7 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbxZahlungsZiel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents cboMonteur As Quatero.Basis.Vorgaben.VorgabeMCComboBox
    Friend WithEvents cboStatusBeiRg As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox6 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents cboFahrtZone As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents TabPageDrucken As System.Windows.Forms.TabPage
    Friend WithEvents grpTexte As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbxRabattArtikel_Text As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents tbxZuschlagArtikel_Text As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbxRabattText As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbxZuschlag_Text As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents cboABA_HKZ As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox5 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnPlatzhalter As Quatero.Controls.EvrovanButton
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents tbxBeschreibung As Quatero.Controls.EvrovanTextBox
End Class
