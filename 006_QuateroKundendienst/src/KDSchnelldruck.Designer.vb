<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDSchnelldruck
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.ctlDrkeVorlageAbA = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.cmbmcAbA = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.cmbAbA = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.rbAbADruckengine = New Quatero.Controls.EvrovanRadioButton()
        Me.rbAbAWord = New Quatero.Controls.EvrovanRadioButton()
        Me.rbAbAListe = New Quatero.Controls.EvrovanRadioButton()
        Me.rbAbASeriendruck = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabeRadGroup2 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.ctlDrkeVorlageWa = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.cmbmcWa = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbWa = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.rbWaDruckengine = New Quatero.Controls.EvrovanRadioButton()
        Me.rbWaWord = New Quatero.Controls.EvrovanRadioButton()
        Me.rbWaListe = New Quatero.Controls.EvrovanRadioButton()
        Me.rbWaSeriendruck = New Quatero.Controls.EvrovanRadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbKDArchivDrucker = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCheck = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCheck = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.grpCheckliste = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.ctlDrkeVorlageCheckliste = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.radChecklisteDrke = New Quatero.Controls.EvrovanRadioButton()
        Me.radChecklisteWord = New Quatero.Controls.EvrovanRadioButton()
        Me.grpIndividCheck = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.ctlDrkeVorlageIndividCheckliste = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.cmdindivi = New Quatero.Controls.EvrovanButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtindividCheck = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.radIndividChecklisteDrke = New Quatero.Controls.EvrovanRadioButton()
        Me.radIndividChecklisteWord = New Quatero.Controls.EvrovanRadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkELOÜbergabeAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeRadGroup1.SuspendLayout()
        Me.VorgabeRadGroup2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpCheckliste.SuspendLayout()
        Me.grpIndividCheck.SuspendLayout()
        Me.SuspendLayout()
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup1.Controls.Add(Me.ctlDrkeVorlageAbA)
        Me.VorgabeRadGroup1.Controls.Add(Me.cmbmcAbA)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label)
        Me.VorgabeRadGroup1.Controls.Add(Me.cmbAbA)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbAbADruckengine)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbAbAWord)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbAbAListe)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbAbASeriendruck)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(12, 3)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(563, 104)
        Me.VorgabeRadGroup1.TabIndex = 0
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Tag = ""
        Me.VorgabeRadGroup1.Text = "Arbeitsauftrag"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = "4"
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = "Adressen_KundendienstDefaultListenArt"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Anwendungseinstellungen
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ctlDrkeVorlageAbA
        '
        Me.ctlDrkeVorlageAbA.BackColor = System.Drawing.Color.Transparent
        Me.ctlDrkeVorlageAbA.Location = New System.Drawing.Point(143, 73)
        Me.ctlDrkeVorlageAbA.Name = "ctlDrkeVorlageAbA"
        Me.ctlDrkeVorlageAbA.Size = New System.Drawing.Size(208, 27)
        Me.ctlDrkeVorlageAbA.evrovanDatenpfad = "C:\Quatero\"
        Me.ctlDrkeVorlageAbA.evrovanFormNummer = 140
        Me.ctlDrkeVorlageAbA.evrovanLokalerPfad = "C:\Users\Benutzer\Documents\Quatero\"
        Me.ctlDrkeVorlageAbA.evrovanNurVorlagenDerFormNummer = True
        Me.ctlDrkeVorlageAbA.evrovanVorlageNr = 1
        Me.ctlDrkeVorlageAbA.TabIndex = 8
        Me.ctlDrkeVorlageAbA.Visible = False
        '
        'cmbmcAbA
        '
        Me.cmbmcAbA.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcAbA.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcAbA.BindedControl = Nothing
        Me.cmbmcAbA.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Piatto
        Me.cmbmcAbA.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcAbA.ColumnNum = 1
        Me.cmbmcAbA.ColumnWidth = "121"
        Me.cmbmcAbA.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcAbA.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcAbA.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcAbA.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcAbA.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcAbA.DisplayMember = "Text"
        Me.cmbmcAbA.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcAbA.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcAbA.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcAbA.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cmbmcAbA.DropDownWidth = 141
        Me.cmbmcAbA.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcAbA.GridLineHorizontal = False
        Me.cmbmcAbA.GridLineVertical = False
        Me.cmbmcAbA.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.IsNotLoaded
        Me.cmbmcAbA.Location = New System.Drawing.Point(143, 73)
        Me.cmbmcAbA.ManagingFastMouseMoving = True
        Me.cmbmcAbA.ManagingFastMouseMovingInterval = 30
        Me.cmbmcAbA.Name = "cmbmcAbA"
        Me.cmbmcAbA.SelectedItem = Nothing
        Me.cmbmcAbA.SelectedValue = Nothing
        Me.cmbmcAbA.Size = New System.Drawing.Size(208, 21)
        Me.cmbmcAbA.TabIndex = 7
        '
        'Label
        '
        Me.Label.Location = New System.Drawing.Point(26, 76)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(111, 13)
        Me.Label.TabIndex = 6
        Me.Label.Text = "Seriendruck"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAbA
        '
        Me.cmbAbA.DropDownWidth = 200
        Me.cmbAbA.FormattingEnabled = True
        Me.cmbAbA.Location = New System.Drawing.Point(143, 73)
        Me.cmbAbA.Name = "cmbAbA"
        Me.cmbAbA.Size = New System.Drawing.Size(161, 21)
        Me.cmbAbA.TabIndex = 5
        Me.cmbAbA.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbAbA.VorgabeDefaultValue = Nothing
        Me.cmbAbA.VorgabeInfoText = Nothing
        Me.cmbAbA.VorgabeKey = "Adressen_KundendienstDefaultListenName"
        Me.cmbAbA.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Anwendungseinstellungen
        Me.cmbAbA.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'rbAbADruckengine
        '
        Me.rbAbADruckengine.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbADruckengine.Location = New System.Drawing.Point(195, 42)
        Me.rbAbADruckengine.Name = "rbAbADruckengine"
        Me.rbAbADruckengine.Size = New System.Drawing.Size(156, 17)
        Me.rbAbADruckengine.EvrovanRadionButtonValue = 4
        Me.rbAbADruckengine.TabIndex = 4
        Me.rbAbADruckengine.TabStop = True
        Me.rbAbADruckengine.Text = "Druckengine"
        Me.rbAbADruckengine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbADruckengine.UseVisualStyleBackColor = True
        '
        'rbAbAWord
        '
        Me.rbAbAWord.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbAWord.Location = New System.Drawing.Point(195, 19)
        Me.rbAbAWord.Name = "rbAbAWord"
        Me.rbAbAWord.Size = New System.Drawing.Size(156, 17)
        Me.rbAbAWord.EvrovanRadionButtonValue = 3
        Me.rbAbAWord.TabIndex = 3
        Me.rbAbAWord.TabStop = True
        Me.rbAbAWord.Text = "Word"
        Me.rbAbAWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbAWord.UseVisualStyleBackColor = True
        '
        'rbAbAListe
        '
        Me.rbAbAListe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbAListe.Location = New System.Drawing.Point(15, 42)
        Me.rbAbAListe.Name = "rbAbAListe"
        Me.rbAbAListe.Size = New System.Drawing.Size(143, 17)
        Me.rbAbAListe.EvrovanRadionButtonValue = 2
        Me.rbAbAListe.TabIndex = 2
        Me.rbAbAListe.TabStop = True
        Me.rbAbAListe.Text = "Liste"
        Me.rbAbAListe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbAListe.UseVisualStyleBackColor = True
        '
        'rbAbASeriendruck
        '
        Me.rbAbASeriendruck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbASeriendruck.Location = New System.Drawing.Point(15, 19)
        Me.rbAbASeriendruck.Name = "rbAbASeriendruck"
        Me.rbAbASeriendruck.Size = New System.Drawing.Size(143, 17)
        Me.rbAbASeriendruck.EvrovanRadionButtonValue = 1
        Me.rbAbASeriendruck.TabIndex = 1
        Me.rbAbASeriendruck.TabStop = True
        Me.rbAbASeriendruck.Text = "Seriendruck"
        Me.rbAbASeriendruck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAbASeriendruck.UseVisualStyleBackColor = True
        '
        'VorgabeRadGroup2
        '
        Me.VorgabeRadGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup2.Controls.Add(Me.ctlDrkeVorlageWa)
        Me.VorgabeRadGroup2.Controls.Add(Me.cmbmcWa)
        Me.VorgabeRadGroup2.Controls.Add(Me.Label1)
        Me.VorgabeRadGroup2.Controls.Add(Me.cmbWa)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbWaDruckengine)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbWaWord)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbWaListe)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbWaSeriendruck)
        Me.VorgabeRadGroup2.Location = New System.Drawing.Point(12, 113)
        Me.VorgabeRadGroup2.Name = "VorgabeRadGroup2"
        Me.VorgabeRadGroup2.Size = New System.Drawing.Size(563, 109)
        Me.VorgabeRadGroup2.TabIndex = 8
        Me.VorgabeRadGroup2.TabStop = False
        Me.VorgabeRadGroup2.Tag = ""
        Me.VorgabeRadGroup2.Text = "Wartungsauftrag"
        Me.VorgabeRadGroup2.VorgabeDefaultValue = "4"
        Me.VorgabeRadGroup2.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup2.VorgabeKey = "Adressen_KundendienstDefaultListenArt_Wartungsauftrag"
        Me.VorgabeRadGroup2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Anwendungseinstellungen
        Me.VorgabeRadGroup2.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ctlDrkeVorlageWa
        '
        Me.ctlDrkeVorlageWa.BackColor = System.Drawing.Color.Transparent
        Me.ctlDrkeVorlageWa.Location = New System.Drawing.Point(143, 74)
        Me.ctlDrkeVorlageWa.Name = "ctlDrkeVorlageWa"
        Me.ctlDrkeVorlageWa.Size = New System.Drawing.Size(208, 27)
        Me.ctlDrkeVorlageWa.evrovanDatenpfad = "C:\Quatero\"
        Me.ctlDrkeVorlageWa.evrovanFormNummer = 150
        Me.ctlDrkeVorlageWa.evrovanLokalerPfad = "C:\Users\Benutzer\Documents\Quatero\"
        Me.ctlDrkeVorlageWa.evrovanNurVorlagenDerFormNummer = True
        Me.ctlDrkeVorlageWa.evrovanVorlageNr = 1
        Me.ctlDrkeVorlageWa.TabIndex = 9
        Me.ctlDrkeVorlageWa.Visible = False
        '
        'cmbmcWa
        '
        Me.cmbmcWa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcWa.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcWa.BindedControl = Nothing
        Me.cmbmcWa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Piatto
        Me.cmbmcWa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcWa.ColumnNum = 1
        Me.cmbmcWa.ColumnWidth = "121"
        Me.cmbmcWa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcWa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcWa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcWa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcWa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcWa.DisplayMember = "Text"
        Me.cmbmcWa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcWa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcWa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcWa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cmbmcWa.DropDownWidth = 141
        Me.cmbmcWa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcWa.GridLineHorizontal = False
        Me.cmbmcWa.GridLineVertical = False
        Me.cmbmcWa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.IsNotLoaded
        Me.cmbmcWa.Location = New System.Drawing.Point(143, 75)
        Me.cmbmcWa.ManagingFastMouseMoving = True
        Me.cmbmcWa.ManagingFastMouseMovingInterval = 30
        Me.cmbmcWa.Name = "cmbmcWa"
        Me.cmbmcWa.SelectedItem = Nothing
        Me.cmbmcWa.SelectedValue = Nothing
        Me.cmbmcWa.Size = New System.Drawing.Size(208, 21)
        Me.cmbmcWa.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Seriendruck"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbWa
        '
        Me.cmbWa.DropDownWidth = 200
        Me.cmbWa.FormattingEnabled = True
        Me.cmbWa.Location = New System.Drawing.Point(143, 75)
        Me.cmbWa.Name = "cmbWa"
        Me.cmbWa.Size = New System.Drawing.Size(161, 21)
        Me.cmbWa.TabIndex = 5
        Me.cmbWa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbWa.VorgabeDefaultValue = Nothing
        Me.cmbWa.VorgabeInfoText = Nothing
        Me.cmbWa.VorgabeKey = "Adressen_KundendienstDefaultListenName_Wartungsauftrag"
        Me.cmbWa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Anwendungseinstellungen
        Me.cmbWa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'rbWaDruckengine
        '
        Me.rbWaDruckengine.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaDruckengine.Location = New System.Drawing.Point(195, 42)
        Me.rbWaDruckengine.Name = "rbWaDruckengine"
        Me.rbWaDruckengine.Size = New System.Drawing.Size(156, 17)
        Me.rbWaDruckengine.EvrovanRadionButtonValue = 4
        Me.rbWaDruckengine.TabIndex = 4
        Me.rbWaDruckengine.TabStop = True
        Me.rbWaDruckengine.Text = "Druckengine"
        Me.rbWaDruckengine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaDruckengine.UseVisualStyleBackColor = True
        '
        'rbWaWord
        '
        Me.rbWaWord.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaWord.Location = New System.Drawing.Point(195, 19)
        Me.rbWaWord.Name = "rbWaWord"
        Me.rbWaWord.Size = New System.Drawing.Size(156, 17)
        Me.rbWaWord.EvrovanRadionButtonValue = 3
        Me.rbWaWord.TabIndex = 3
        Me.rbWaWord.TabStop = True
        Me.rbWaWord.Text = "Word"
        Me.rbWaWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaWord.UseVisualStyleBackColor = True
        '
        'rbWaListe
        '
        Me.rbWaListe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaListe.Location = New System.Drawing.Point(15, 42)
        Me.rbWaListe.Name = "rbWaListe"
        Me.rbWaListe.Size = New System.Drawing.Size(143, 17)
        Me.rbWaListe.EvrovanRadionButtonValue = 2
        Me.rbWaListe.TabIndex = 2
        Me.rbWaListe.TabStop = True
        Me.rbWaListe.Text = "Liste"
        Me.rbWaListe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaListe.UseVisualStyleBackColor = True
        '
        'rbWaSeriendruck
        '
        Me.rbWaSeriendruck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaSeriendruck.Location = New System.Drawing.Point(15, 19)
        Me.rbWaSeriendruck.Name = "rbWaSeriendruck"
        Me.rbWaSeriendruck.Size = New System.Drawing.Size(143, 17)
        Me.rbWaSeriendruck.EvrovanRadionButtonValue = 1
        Me.rbWaSeriendruck.TabIndex = 1
        Me.rbWaSeriendruck.TabStop = True
        Me.rbWaSeriendruck.Text = "Seriendruck"
        Me.rbWaSeriendruck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbWaSeriendruck.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkELOÜbergabeAktiv)
        Me.GroupBox1.Controls.Add(Me.cmbKDArchivDrucker)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 440)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 79)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Word Druck"
        '
        'cmbKDArchivDrucker
        '
        Me.cmbKDArchivDrucker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKDArchivDrucker.FormattingEnabled = True
        Me.cmbKDArchivDrucker.Location = New System.Drawing.Point(143, 19)
        Me.cmbKDArchivDrucker.Name = "cmbKDArchivDrucker"
        Me.cmbKDArchivDrucker.Size = New System.Drawing.Size(208, 21)
        Me.cmbKDArchivDrucker.TabIndex = 36
        Me.cmbKDArchivDrucker.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbKDArchivDrucker.VorgabeDefaultValue = ""
        Me.cmbKDArchivDrucker.VorgabeInfoText = "Der zu verwendende ELO Drucker, welcher beim Kundendienst Word-Druck zum archivie" & _
            "ren verwendet werden soll."
        Me.cmbKDArchivDrucker.VorgabeKey = "KDWordDruckELODrucker"
        Me.cmbKDArchivDrucker.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Server
        Me.cmbKDArchivDrucker.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Archivierungsdrucker"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdCheck
        '
        Me.cmdCheck.Location = New System.Drawing.Point(405, 66)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(26, 24)
        Me.cmdCheck.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdCheck.EvrovanClickOnEnter = False
        Me.cmdCheck.EvrovanImageKey = Nothing
        Me.cmdCheck.TabIndex = 12
        Me.cmdCheck.Text = "..."
        Me.cmdCheck.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Checkliste"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCheck
        '
        Me.txtCheck.Location = New System.Drawing.Point(143, 69)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.Size = New System.Drawing.Size(258, 20)
        Me.txtCheck.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtCheck.TabIndex = 8
        Me.txtCheck.VorgabeDefaultValue = " "
        Me.txtCheck.VorgabeInfoText = Nothing
        Me.txtCheck.VorgabeKey = "WordDoc_CheckListe"
        Me.txtCheck.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Server
        Me.txtCheck.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'grpCheckliste
        '
        Me.grpCheckliste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCheckliste.Controls.Add(Me.ctlDrkeVorlageCheckliste)
        Me.grpCheckliste.Controls.Add(Me.radChecklisteDrke)
        Me.grpCheckliste.Controls.Add(Me.radChecklisteWord)
        Me.grpCheckliste.Controls.Add(Me.cmdCheck)
        Me.grpCheckliste.Controls.Add(Me.txtCheck)
        Me.grpCheckliste.Controls.Add(Me.Label3)
        Me.grpCheckliste.Location = New System.Drawing.Point(12, 228)
        Me.grpCheckliste.Name = "grpCheckliste"
        Me.grpCheckliste.Size = New System.Drawing.Size(563, 100)
        Me.grpCheckliste.TabIndex = 10
        Me.grpCheckliste.TabStop = False
        Me.grpCheckliste.Tag = ""
        Me.grpCheckliste.Text = "Checkliste"
        Me.grpCheckliste.VorgabeDefaultValue = "0"
        Me.grpCheckliste.VorgabeInfoText = Nothing
        Me.grpCheckliste.VorgabeKey = "KundendienstChecklisteDruckArt"
        Me.grpCheckliste.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Anwendungseinstellungen
        Me.grpCheckliste.VorgabeSelectedValue = -1
        Me.grpCheckliste.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ctlDrkeVorlageCheckliste
        '
        Me.ctlDrkeVorlageCheckliste.BackColor = System.Drawing.Color.Transparent
        Me.ctlDrkeVorlageCheckliste.Location = New System.Drawing.Point(144, 67)
        Me.ctlDrkeVorlageCheckliste.Name = "ctlDrkeVorlageCheckliste"
        Me.ctlDrkeVorlageCheckliste.Size = New System.Drawing.Size(207, 22)
        Me.ctlDrkeVorlageCheckliste.evrovanDatenpfad = "C:\Quatero\"
        Me.ctlDrkeVorlageCheckliste.evrovanFormNummer = 0
        Me.ctlDrkeVorlageCheckliste.evrovanLokalerPfad = "C:\Users\Benutzer\Documents\Quatero\"
        Me.ctlDrkeVorlageCheckliste.evrovanNurVorlagenDerFormNummer = False
        Me.ctlDrkeVorlageCheckliste.evrovanVorlageNr = 1
        Me.ctlDrkeVorlageCheckliste.TabIndex = 13
        '
        'radChecklisteDrke
        '
        Me.radChecklisteDrke.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radChecklisteDrke.Location = New System.Drawing.Point(10, 42)
        Me.radChecklisteDrke.Name = "radChecklisteDrke"
        Me.radChecklisteDrke.Size = New System.Drawing.Size(148, 17)
        Me.radChecklisteDrke.EvrovanRadionButtonValue = 1
        Me.radChecklisteDrke.TabIndex = 4
        Me.radChecklisteDrke.TabStop = True
        Me.radChecklisteDrke.Text = "Druckengine"
        Me.radChecklisteDrke.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radChecklisteDrke.UseVisualStyleBackColor = True
        '
        'radChecklisteWord
        '
        Me.radChecklisteWord.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radChecklisteWord.Location = New System.Drawing.Point(10, 19)
        Me.radChecklisteWord.Name = "radChecklisteWord"
        Me.radChecklisteWord.Size = New System.Drawing.Size(148, 17)
        Me.radChecklisteWord.EvrovanRadionButtonValue = 0
        Me.radChecklisteWord.TabIndex = 3
        Me.radChecklisteWord.TabStop = True
        Me.radChecklisteWord.Text = "Word"
        Me.radChecklisteWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radChecklisteWord.UseVisualStyleBackColor = True
        '
        'grpIndividCheck
        '
        Me.grpIndividCheck.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpIndividCheck.Controls.Add(Me.ctlDrkeVorlageIndividCheckliste)
        Me.grpIndividCheck.Controls.Add(Me.cmdindivi)
        Me.grpIndividCheck.Controls.Add(Me.Label4)
        Me.grpIndividCheck.Controls.Add(Me.txtindividCheck)
        Me.grpIndividCheck.Controls.Add(Me.radIndividChecklisteDrke)
        Me.grpIndividCheck.Controls.Add(Me.radIndividChecklisteWord)
        Me.grpIndividCheck.Location = New System.Drawing.Point(12, 334)
        Me.grpIndividCheck.Name = "grpIndividCheck"
        Me.grpIndividCheck.Size = New System.Drawing.Size(563, 100)
        Me.grpIndividCheck.TabIndex = 11
        Me.grpIndividCheck.TabStop = False
        Me.grpIndividCheck.Tag = ""
        Me.grpIndividCheck.Text = "Individuelle Checkliste"
        Me.grpIndividCheck.VorgabeDefaultValue = "0"
        Me.grpIndividCheck.VorgabeInfoText = Nothing
        Me.grpIndividCheck.VorgabeKey = "KundendienstIndividChecklisteDruckArt"
        Me.grpIndividCheck.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Anwendungseinstellungen
        Me.grpIndividCheck.VorgabeSelectedValue = -1
        Me.grpIndividCheck.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ctlDrkeVorlageIndividCheckliste
        '
        Me.ctlDrkeVorlageIndividCheckliste.BackColor = System.Drawing.Color.Transparent
        Me.ctlDrkeVorlageIndividCheckliste.Location = New System.Drawing.Point(143, 64)
        Me.ctlDrkeVorlageIndividCheckliste.Name = "ctlDrkeVorlageIndividCheckliste"
        Me.ctlDrkeVorlageIndividCheckliste.Size = New System.Drawing.Size(208, 22)
        Me.ctlDrkeVorlageIndividCheckliste.evrovanDatenpfad = "C:\Quatero\"
        Me.ctlDrkeVorlageIndividCheckliste.evrovanFormNummer = 0
        Me.ctlDrkeVorlageIndividCheckliste.evrovanLokalerPfad = "C:\Users\Benutzer\Documents\Quatero\"
        Me.ctlDrkeVorlageIndividCheckliste.evrovanNurVorlagenDerFormNummer = False
        Me.ctlDrkeVorlageIndividCheckliste.evrovanVorlageNr = 1
        Me.ctlDrkeVorlageIndividCheckliste.TabIndex = 17
        '
        'cmdindivi
        '
        Me.cmdindivi.Location = New System.Drawing.Point(405, 62)
        Me.cmdindivi.Name = "cmdindivi"
        Me.cmdindivi.Size = New System.Drawing.Size(26, 24)
        Me.cmdindivi.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdindivi.EvrovanClickOnEnter = False
        Me.cmdindivi.EvrovanImageKey = Nothing
        Me.cmdindivi.TabIndex = 16
        Me.cmdindivi.Text = "..."
        Me.cmdindivi.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "individuelle Checkliste"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtindividCheck
        '
        Me.txtindividCheck.Location = New System.Drawing.Point(143, 65)
        Me.txtindividCheck.Name = "txtindividCheck"
        Me.txtindividCheck.Size = New System.Drawing.Size(257, 20)
        Me.txtindividCheck.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtindividCheck.TabIndex = 14
        Me.txtindividCheck.VorgabeDefaultValue = " "
        Me.txtindividCheck.VorgabeInfoText = Nothing
        Me.txtindividCheck.VorgabeKey = "WordDoc_IndiCheckListe"
        Me.txtindividCheck.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Server
        Me.txtindividCheck.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'radIndividChecklisteDrke
        '
        Me.radIndividChecklisteDrke.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radIndividChecklisteDrke.Location = New System.Drawing.Point(15, 42)
        Me.radIndividChecklisteDrke.Name = "radIndividChecklisteDrke"
        Me.radIndividChecklisteDrke.Size = New System.Drawing.Size(143, 17)
        Me.radIndividChecklisteDrke.EvrovanRadionButtonValue = 1
        Me.radIndividChecklisteDrke.TabIndex = 4
        Me.radIndividChecklisteDrke.TabStop = True
        Me.radIndividChecklisteDrke.Text = "Druckengine"
        Me.radIndividChecklisteDrke.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radIndividChecklisteDrke.UseVisualStyleBackColor = True
        '
        'radIndividChecklisteWord
        '
        Me.radIndividChecklisteWord.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radIndividChecklisteWord.Location = New System.Drawing.Point(15, 19)
        Me.radIndividChecklisteWord.Name = "radIndividChecklisteWord"
        Me.radIndividChecklisteWord.Size = New System.Drawing.Size(143, 17)
        Me.radIndividChecklisteWord.EvrovanRadionButtonValue = 0
        Me.radIndividChecklisteWord.TabIndex = 3
        Me.radIndividChecklisteWord.TabStop = True
        Me.radIndividChecklisteWord.Text = "Word"
        Me.radIndividChecklisteWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radIndividChecklisteWord.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 25)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "ELO Übergabe aktiv"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkELOÜbergabeAktiv
        '
        Me.chkELOÜbergabeAktiv.AutoSize = True
        Me.chkELOÜbergabeAktiv.Location = New System.Drawing.Point(145, 51)
        Me.chkELOÜbergabeAktiv.Name = "chkELOÜbergabeAktiv"
        Me.chkELOÜbergabeAktiv.Size = New System.Drawing.Size(15, 14)
        Me.chkELOÜbergabeAktiv.TabIndex = 65
        Me.chkELOÜbergabeAktiv.UseVisualStyleBackColor = True
        Me.chkELOÜbergabeAktiv.VorgabeDefaultValue = "0"
        Me.chkELOÜbergabeAktiv.VorgabeInfoText = "Soll der 'ELO Übergabe' Haken im Word Stapeldruck als Standard aktiv sein."
        Me.chkELOÜbergabeAktiv.VorgabeKey = "KDWordDruckELOÜbergabeAktiv"
        Me.chkELOÜbergabeAktiv.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Server
        Me.chkELOÜbergabeAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'KDSchnelldruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(587, 531)
        Me.Controls.Add(Me.grpIndividCheck)
        Me.Controls.Add(Me.grpCheckliste)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.VorgabeRadGroup2)
        Me.Controls.Add(Me.VorgabeRadGroup1)
        Me.Name = "KDSchnelldruck"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = " "
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.VorgabeRadGroup2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpCheckliste.ResumeLayout(False)
        Me.grpCheckliste.PerformLayout()
        Me.grpIndividCheck.ResumeLayout(False)
        Me.grpIndividCheck.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VorgabeRadGroup1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents rbAbADruckengine As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbAbAWord As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbAbAListe As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbAbASeriendruck As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents cmbAbA As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents cmbmcAbA As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents VorgabeRadGroup2 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents cmbmcWa As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbWa As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents rbWaDruckengine As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbWaWord As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbWaListe As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rbWaSeriendruck As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCheck As Quatero.Controls.EvrovanButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCheck As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents ctlDrkeVorlageAbA As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents ctlDrkeVorlageWa As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbKDArchivDrucker As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents grpCheckliste As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents radChecklisteDrke As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radChecklisteWord As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents ctlDrkeVorlageCheckliste As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents grpIndividCheck As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents cmdindivi As Quatero.Controls.EvrovanButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtindividCheck As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents radIndividChecklisteDrke As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radIndividChecklisteWord As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents ctlDrkeVorlageIndividCheckliste As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkELOÜbergabeAktiv As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
