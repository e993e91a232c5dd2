<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VorgabeEchtzeit
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VorgabeEchtzeit))
        Me.SGBMZeiterfassung1 = New Quatero.Controls.EvrovanGroupBox()
        Me.cmEZProgPfadDO = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EZProgPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.cmdEZReportsDO = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EZPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.ConfigPathButton = New Quatero.Controls.EvrovanButton()
        Me.lblconfigPfad = New Quatero.Controls.evrovanLabel()
        Me.EchtzeitConfigPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.sgbEchtzeitConfig = New Quatero.Controls.EvrovanGroupBox()
        Me.txtEchtzeitConfig = New Quatero.Controls.EvrovanTextBox()
        Me.cmdSaveSettings = New Quatero.Controls.EvrovanButton()
        Me.BS_Log = New System.Windows.Forms.BindingSource(Me.components)
        Me.sgbAllgemein = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.vcbDigizeitImportAnz = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.slblDigizeitExport = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.lbEchtzeit = New Quatero.Controls.evrovanLabel()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanBindingNavigator2 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.dgvMZKstDelete = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgvMZKstSortHoch = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.dgvMZKstSortRunter = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.dgvMZKst = New Quatero.Controls.EvrovanDataGridView()
        Me.dgvKst = New Quatero.Controls.EvrovanDataGridView()
        Me.SGBMZeiterfassung1.SuspendLayout()
        Me.sgbEchtzeitConfig.SuspendLayout()
        CType(Me.BS_Log, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sgbAllgemein.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.EvrovanBindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.dgvMZKst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvKst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SGBMZeiterfassung1
        '
        Me.SGBMZeiterfassung1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGBMZeiterfassung1.Controls.Add(Me.cmEZProgPfadDO)
        Me.SGBMZeiterfassung1.Controls.Add(Me.EvrovanLabel2)
        Me.SGBMZeiterfassung1.Controls.Add(Me.EZProgPfad)
        Me.SGBMZeiterfassung1.Controls.Add(Me.cmdEZReportsDO)
        Me.SGBMZeiterfassung1.Controls.Add(Me.EvrovanLabel1)
        Me.SGBMZeiterfassung1.Controls.Add(Me.EZPfad)
        Me.SGBMZeiterfassung1.Controls.Add(Me.ConfigPathButton)
        Me.SGBMZeiterfassung1.Controls.Add(Me.lblconfigPfad)
        Me.SGBMZeiterfassung1.Controls.Add(Me.EchtzeitConfigPfad)
        Me.SGBMZeiterfassung1.Location = New System.Drawing.Point(13, 106)
        Me.SGBMZeiterfassung1.Name = "SGBMZeiterfassung1"
        Me.SGBMZeiterfassung1.Size = New System.Drawing.Size(474, 102)
        Me.SGBMZeiterfassung1.EvrovanScalingEnabled = True
        Me.SGBMZeiterfassung1.TabIndex = 0
        Me.SGBMZeiterfassung1.TabStop = False
        Me.SGBMZeiterfassung1.Text = "Pfade"
        '
        'cmEZProgPfadDO
        '
        Me.cmEZProgPfadDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmEZProgPfadDO.Location = New System.Drawing.Point(439, 43)
        Me.cmEZProgPfadDO.Name = "cmEZProgPfadDO"
        Me.cmEZProgPfadDO.Size = New System.Drawing.Size(26, 24)
        Me.cmEZProgPfadDO.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.kleinerButton
        Me.cmEZProgPfadDO.EvrovanClickOnEnter = False
        Me.cmEZProgPfadDO.EvrovanImageKey = Nothing
        Me.cmEZProgPfadDO.TabIndex = 11
        Me.cmEZProgPfadDO.Text = "..."
        Me.cmEZProgPfadDO.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(6, 49)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(168, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 10
        Me.EvrovanLabel2.Text = "Echtzeit Programm Pfad"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EZProgPfad
        '
        Me.EZProgPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EZProgPfad.Location = New System.Drawing.Point(180, 46)
        Me.EZProgPfad.Name = "EZProgPfad"
        Me.EZProgPfad.Size = New System.Drawing.Size(253, 20)
        Me.EZProgPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.EZProgPfad.TabIndex = 9
        Me.EZProgPfad.VorgabeDefaultValue = Nothing
        Me.EZProgPfad.VorgabeInfoText = Nothing
        Me.EZProgPfad.VorgabeKey = "MZeitEZProgPfad"
        Me.EZProgPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.EZProgPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmdEZReportsDO
        '
        Me.cmdEZReportsDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEZReportsDO.Location = New System.Drawing.Point(439, 69)
        Me.cmdEZReportsDO.Name = "cmdEZReportsDO"
        Me.cmdEZReportsDO.Size = New System.Drawing.Size(26, 24)
        Me.cmdEZReportsDO.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.kleinerButton
        Me.cmdEZReportsDO.EvrovanClickOnEnter = False
        Me.cmdEZReportsDO.EvrovanImageKey = Nothing
        Me.cmdEZReportsDO.TabIndex = 5
        Me.cmdEZReportsDO.Text = "..."
        Me.cmdEZReportsDO.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 75)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(168, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 4
        Me.EvrovanLabel1.Text = "Echtzeit Reports Pfad"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EZPfad
        '
        Me.EZPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EZPfad.Location = New System.Drawing.Point(180, 72)
        Me.EZPfad.Name = "EZPfad"
        Me.EZPfad.Size = New System.Drawing.Size(253, 20)
        Me.EZPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.EZPfad.TabIndex = 3
        Me.EZPfad.VorgabeDefaultValue = Nothing
        Me.EZPfad.VorgabeInfoText = Nothing
        Me.EZPfad.VorgabeKey = "MZeitEZReportsPfad"
        Me.EZPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.EZPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'ConfigPathButton
        '
        Me.ConfigPathButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfigPathButton.Location = New System.Drawing.Point(439, 17)
        Me.ConfigPathButton.Name = "ConfigPathButton"
        Me.ConfigPathButton.Size = New System.Drawing.Size(26, 24)
        Me.ConfigPathButton.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.kleinerButton
        Me.ConfigPathButton.EvrovanClickOnEnter = False
        Me.ConfigPathButton.EvrovanImageKey = Nothing
        Me.ConfigPathButton.TabIndex = 2
        Me.ConfigPathButton.Text = "..."
        Me.ConfigPathButton.UseVisualStyleBackColor = True
        '
        'lblconfigPfad
        '
        Me.lblconfigPfad.Location = New System.Drawing.Point(6, 23)
        Me.lblconfigPfad.Name = "lblconfigPfad"
        Me.lblconfigPfad.Size = New System.Drawing.Size(168, 13)
        Me.lblconfigPfad.EvrovanWährungAnzeigen = False
        Me.lblconfigPfad.TabIndex = 1
        Me.lblconfigPfad.Text = "Echtzeit Config Pfad"
        Me.lblconfigPfad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EchtzeitConfigPfad
        '
        Me.EchtzeitConfigPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EchtzeitConfigPfad.Location = New System.Drawing.Point(180, 20)
        Me.EchtzeitConfigPfad.Name = "EchtzeitConfigPfad"
        Me.EchtzeitConfigPfad.Size = New System.Drawing.Size(253, 20)
        Me.EchtzeitConfigPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.EchtzeitConfigPfad.TabIndex = 0
        Me.EchtzeitConfigPfad.VorgabeDefaultValue = Nothing
        Me.EchtzeitConfigPfad.VorgabeInfoText = Nothing
        Me.EchtzeitConfigPfad.VorgabeKey = "MZeiterfassungEchzeitConfigPfad"
        Me.EchtzeitConfigPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.EchtzeitConfigPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'sgbEchtzeitConfig
        '
        Me.sgbEchtzeitConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sgbEchtzeitConfig.Controls.Add(Me.txtEchtzeitConfig)
        Me.sgbEchtzeitConfig.Location = New System.Drawing.Point(21, 458)
        Me.sgbEchtzeitConfig.Name = "sgbEchtzeitConfig"
        Me.sgbEchtzeitConfig.Size = New System.Drawing.Size(465, 0)
        Me.sgbEchtzeitConfig.EvrovanScalingEnabled = True
        Me.sgbEchtzeitConfig.TabIndex = 1
        Me.sgbEchtzeitConfig.TabStop = False
        Me.sgbEchtzeitConfig.Text = "Echtzeit Config"
        Me.sgbEchtzeitConfig.Visible = False
        '
        'txtEchtzeitConfig
        '
        Me.txtEchtzeitConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEchtzeitConfig.Location = New System.Drawing.Point(7, 20)
        Me.txtEchtzeitConfig.Multiline = True
        Me.txtEchtzeitConfig.Name = "txtEchtzeitConfig"
        Me.txtEchtzeitConfig.Size = New System.Drawing.Size(449, 0)
        Me.txtEchtzeitConfig.EvrovanDataBoundProzentBox = False
        Me.txtEchtzeitConfig.EvrovanFormatEnabled = False
        Me.txtEchtzeitConfig.EvrovanFormatString = "#,##0.00"
        Me.txtEchtzeitConfig.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEchtzeitConfig.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEchtzeitConfig.EvrovanOnFocusTextSelected = False
        Me.txtEchtzeitConfig.EvrovanProzentAusgabeAktivieren = False
        Me.txtEchtzeitConfig.EvrovanProzentText = "0,00000"
        Me.txtEchtzeitConfig.EvrovanWinContextMenuEnabled = True
        Me.txtEchtzeitConfig.TabIndex = 0
        '
        'cmdSaveSettings
        '
        Me.cmdSaveSettings.Location = New System.Drawing.Point(364, 476)
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        Me.cmdSaveSettings.Size = New System.Drawing.Size(75, 23)
        Me.cmdSaveSettings.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdSaveSettings.EvrovanClickOnEnter = False
        Me.cmdSaveSettings.EvrovanImageKey = Nothing
        Me.cmdSaveSettings.TabIndex = 2
        Me.cmdSaveSettings.Text = "Speichern"
        Me.cmdSaveSettings.UseVisualStyleBackColor = True
        Me.cmdSaveSettings.Visible = False
        '
        'sgbAllgemein
        '
        Me.sgbAllgemein.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sgbAllgemein.Controls.Add(Me.VorgabeCheckBox3)
        Me.sgbAllgemein.Controls.Add(Me.EvrovanLabel6)
        Me.sgbAllgemein.Controls.Add(Me.vcbDigizeitImportAnz)
        Me.sgbAllgemein.Controls.Add(Me.slblDigizeitExport)
        Me.sgbAllgemein.Controls.Add(Me.EvrovanLabel3)
        Me.sgbAllgemein.Controls.Add(Me.VorgabeCheckBox2)
        Me.sgbAllgemein.Controls.Add(Me.lbEchtzeit)
        Me.sgbAllgemein.Controls.Add(Me.VorgabeCheckBox1)
        Me.sgbAllgemein.Location = New System.Drawing.Point(12, 12)
        Me.sgbAllgemein.Name = "sgbAllgemein"
        Me.sgbAllgemein.Size = New System.Drawing.Size(474, 88)
        Me.sgbAllgemein.EvrovanScalingEnabled = True
        Me.sgbAllgemein.TabIndex = 3
        Me.sgbAllgemein.TabStop = False
        Me.sgbAllgemein.Text = "Allgemein"
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(196, 66)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 7
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "VorgNrEntTerminNr"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(6, 66)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(184, 14)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 6
        Me.EvrovanLabel6.Text = "Vorgangnr. enthält Terminnr."
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'vcbDigizeitImportAnz
        '
        Me.vcbDigizeitImportAnz.AutoSize = True
        Me.vcbDigizeitImportAnz.Location = New System.Drawing.Point(196, 42)
        Me.vcbDigizeitImportAnz.Name = "vcbDigizeitImportAnz"
        Me.vcbDigizeitImportAnz.Size = New System.Drawing.Size(15, 14)
        Me.vcbDigizeitImportAnz.TabIndex = 5
        Me.vcbDigizeitImportAnz.UseVisualStyleBackColor = True
        Me.vcbDigizeitImportAnz.VorgabeDefaultValue = "0"
        Me.vcbDigizeitImportAnz.VorgabeInfoText = Nothing
        Me.vcbDigizeitImportAnz.VorgabeKey = "DigizeitImportAktiv"
        Me.vcbDigizeitImportAnz.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.vcbDigizeitImportAnz.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'slblDigizeitExport
        '
        Me.slblDigizeitExport.Location = New System.Drawing.Point(6, 42)
        Me.slblDigizeitExport.Name = "slblDigizeitExport"
        Me.slblDigizeitExport.Size = New System.Drawing.Size(184, 14)
        Me.slblDigizeitExport.EvrovanWährungAnzeigen = False
        Me.slblDigizeitExport.TabIndex = 4
        Me.slblDigizeitExport.Text = "Digizeit Import aktivieren"
        Me.slblDigizeitExport.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(250, 19)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(184, 14)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 3
        Me.EvrovanLabel3.Text = "Digizeit Export aktivieren"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.EvrovanLabel3.Visible = False
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(440, 19)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 2
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.Visible = False
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "DigizeitExportAktiv"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lbEchtzeit
        '
        Me.lbEchtzeit.Location = New System.Drawing.Point(6, 19)
        Me.lbEchtzeit.Name = "lbEchtzeit"
        Me.lbEchtzeit.Size = New System.Drawing.Size(184, 14)
        Me.lbEchtzeit.EvrovanWährungAnzeigen = False
        Me.lbEchtzeit.TabIndex = 1
        Me.lbEchtzeit.Text = "Echtzeit Ex- und Import aktivieren"
        Me.lbEchtzeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(196, 19)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 0
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "EZExImportAktiv"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanBindingNavigator2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanGroupBox1.Controls.Add(Me.dgvMZKst)
        Me.EvrovanGroupBox1.Controls.Add(Me.dgvKst)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 214)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(475, 225)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 4
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Mobile Kostenstellen"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(236, 20)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(233, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 5
        Me.EvrovanLabel5.Text = "Kostenstellen für die Mobile Zeiterfassung"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(6, 20)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(224, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 4
        Me.EvrovanLabel4.Text = "Alle Kostenstellen"
        '
        'EvrovanBindingNavigator2
        '
        Me.EvrovanBindingNavigator2.AddNewItem = Nothing
        Me.EvrovanBindingNavigator2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator2.AutoSize = False
        Me.EvrovanBindingNavigator2.CountItem = Nothing
        Me.EvrovanBindingNavigator2.DeleteItem = Nothing
        Me.EvrovanBindingNavigator2.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator2.Location = New System.Drawing.Point(6, 194)
        Me.EvrovanBindingNavigator2.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator2.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator2.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator2.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator2.Name = "EvrovanBindingNavigator2"
        Me.EvrovanBindingNavigator2.PositionItem = Nothing
        Me.EvrovanBindingNavigator2.Size = New System.Drawing.Size(224, 25)
        Me.EvrovanBindingNavigator2.TabIndex = 3
        Me.EvrovanBindingNavigator2.Text = "EvrovanBindingNavigator2"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.CountItem = Nothing
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dgvMZKstDelete, Me.ToolStripSeparator1, Me.dgvMZKstSortHoch, Me.dgvMZKstSortRunter})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(236, 194)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(233, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 2
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'dgvMZKstDelete
        '
        Me.dgvMZKstDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.dgvMZKstDelete.Image = CType(resources.GetObject("dgvMZKstDelete.Image"), System.Drawing.Image)
        Me.dgvMZKstDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.dgvMZKstDelete.Name = "dgvMZKstDelete"
        Me.dgvMZKstDelete.Size = New System.Drawing.Size(23, 22)
        Me.dgvMZKstDelete.EvrovanImageKey = "Minus"
        Me.dgvMZKstDelete.Tag = ""
        Me.dgvMZKstDelete.Text = "Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'dgvMZKstSortHoch
        '
        Me.dgvMZKstSortHoch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.dgvMZKstSortHoch.Image = CType(resources.GetObject("dgvMZKstSortHoch.Image"), System.Drawing.Image)
        Me.dgvMZKstSortHoch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.dgvMZKstSortHoch.Name = "dgvMZKstSortHoch"
        Me.dgvMZKstSortHoch.Size = New System.Drawing.Size(23, 22)
        Me.dgvMZKstSortHoch.EvrovanImageKey = "PfeilNachOben"
        Me.dgvMZKstSortHoch.Text = "Nach Oben Verschieben"
        '
        'dgvMZKstSortRunter
        '
        Me.dgvMZKstSortRunter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.dgvMZKstSortRunter.Image = CType(resources.GetObject("dgvMZKstSortRunter.Image"), System.Drawing.Image)
        Me.dgvMZKstSortRunter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.dgvMZKstSortRunter.Name = "dgvMZKstSortRunter"
        Me.dgvMZKstSortRunter.Size = New System.Drawing.Size(23, 22)
        Me.dgvMZKstSortRunter.EvrovanImageKey = "PfeilNachUnten"
        Me.dgvMZKstSortRunter.Text = "Nach Unten Verschieben"
        '
        'dgvMZKst
        '
        Me.dgvMZKst.AllowUserToAddRows = False
        Me.dgvMZKst.AllowUserToDeleteRows = False
        Me.dgvMZKst.AllowUserToResizeRows = False
        Me.dgvMZKst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvMZKst.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvMZKst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMZKst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvMZKst.Location = New System.Drawing.Point(236, 36)
        Me.dgvMZKst.MultiSelect = False
        Me.dgvMZKst.Name = "dgvMZKst"
        Me.dgvMZKst.RowHeadersVisible = False
        Me.dgvMZKst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMZKst.ShowCellToolTips = False
        Me.dgvMZKst.Size = New System.Drawing.Size(233, 155)
        Me.dgvMZKst.EvrovanAllowUsersToSortColumns = False
        Me.dgvMZKst.EvrovanDGVColsNotInvisible = Nothing
        Me.dgvMZKst.EvrovanDGVEditColumns = Nothing
        Me.dgvMZKst.EvrovanDGVRegistryKey = "EvrovanForm_dgvKstMZ"
        Me.dgvMZKst.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.dgvMZKst.EvrovanDGVStyle = True
        Me.dgvMZKst.EvrovanEnableSystemContextMenu = False
        Me.dgvMZKst.TabIndex = 1
        '
        'dgvKst
        '
        Me.dgvKst.AllowUserToAddRows = False
        Me.dgvKst.AllowUserToDeleteRows = False
        Me.dgvKst.AllowUserToResizeRows = False
        Me.dgvKst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvKst.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvKst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvKst.Location = New System.Drawing.Point(6, 36)
        Me.dgvKst.Name = "dgvKst"
        Me.dgvKst.RowHeadersVisible = False
        Me.dgvKst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKst.ShowCellToolTips = False
        Me.dgvKst.Size = New System.Drawing.Size(224, 155)
        Me.dgvKst.EvrovanDGVColsNotInvisible = Nothing
        Me.dgvKst.EvrovanDGVEditColumns = Nothing
        Me.dgvKst.EvrovanDGVRegistryKey = "EvrovanForm_dgvKst"
        Me.dgvKst.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.dgvKst.EvrovanDGVStyle = True
        Me.dgvKst.TabIndex = 0
        '
        'VorgabeEchtzeit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(498, 451)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.sgbAllgemein)
        Me.Controls.Add(Me.cmdSaveSettings)
        Me.Controls.Add(Me.sgbEchtzeitConfig)
        Me.Controls.Add(Me.SGBMZeiterfassung1)
        Me.Name = "VorgabeEchtzeit"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 7
        Me.SGBMZeiterfassung1.ResumeLayout(False)
        Me.SGBMZeiterfassung1.PerformLayout()
        Me.sgbEchtzeitConfig.ResumeLayout(False)
        Me.sgbEchtzeitConfig.PerformLayout()
        CType(Me.BS_Log, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sgbAllgemein.ResumeLayout(False)
        Me.sgbAllgemein.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.dgvMZKst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvKst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SGBMZeiterfassung1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EchtzeitConfigPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents ConfigPathButton As Quatero.Controls.EvrovanButton
    Friend WithEvents lblconfigPfad As Quatero.Controls.evrovanLabel
    Friend WithEvents sgbEchtzeitConfig As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents cmdSaveSettings As Quatero.Controls.EvrovanButton
    Friend WithEvents txtEchtzeitConfig As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BS_Log As System.Windows.Forms.BindingSource
    Friend WithEvents cmdEZReportsDO As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EZPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents cmEZProgPfadDO As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EZProgPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents sgbAllgemein As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents lbEchtzeit As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents dgvKst As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents dgvMZKst As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanBindingNavigator2 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents dgvMZKstDelete As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgvMZKstSortHoch As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents dgvMZKstSortRunter As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents vcbDigizeitImportAnz As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents slblDigizeitExport As Quatero.Controls.evrovanLabel
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
End Class
