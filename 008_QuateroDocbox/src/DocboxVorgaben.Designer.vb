<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocboxVorgaben
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocboxVorgaben))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLogsPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnAuswahlLogsPfad = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel()
        Me.txtMandant = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.cmbDocboxVersion = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.btnOrderIDHelp = New Quatero.Controls.EvrovanButton()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.txtArchivName = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.btnServerUrlTesten = New Quatero.Controls.EvrovanButton()
        Me.txtDocboxPortalUrl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtAutoArchivePfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnAuswahlAutoArchivePfad = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.chkDocboxAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkAufDocboxBestätigungWarten = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton5 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton6 = New Quatero.Controls.EvrovanRadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageArchivierung = New System.Windows.Forms.TabPage()
        Me.grpRegisterBestimmen = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.TabPageEingangsfach = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel()
        Me.GrpEingangsfachPfadOption = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.txtLokalerEingangsfachPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnEingangsfachPfadLokalAuswahl = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel()
        Me.txtGlobalerEingangsfachPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnEingangsfachPfadGlobalAuswahl = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.radEingangsfachLokal = New Quatero.Controls.EvrovanRadioButton()
        Me.radEingangsfachGlobal = New Quatero.Controls.EvrovanRadioButton()
        Me.TabPageSuche = New System.Windows.Forms.TabPage()
        Me.VorgabeRadGroup4 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton10 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton11 = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabeRadGroup3 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton8 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton9 = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabeRadGroup2 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton7 = New Quatero.Controls.EvrovanRadioButton()
        Me.TabPageOrdnerstruktur = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkAZOrdner = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkListStrukturFormulartypen = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkListStrukturJahre = New System.Windows.Forms.CheckedListBox()
        Me.chkListStrukturBereiche = New System.Windows.Forms.CheckedListBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.btnStrukturDateiErstellen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.VorgabeRadGroup1.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPageArchivierung.SuspendLayout
        Me.grpRegisterBestimmen.SuspendLayout
        Me.TabPageEingangsfach.SuspendLayout
        Me.EvrovanGroupBox1.SuspendLayout
        Me.GrpEingangsfachPfadOption.SuspendLayout
        Me.TabPageSuche.SuspendLayout
        Me.VorgabeRadGroup4.SuspendLayout
        Me.VorgabeRadGroup3.SuspendLayout
        Me.VorgabeRadGroup2.SuspendLayout
        Me.TabPageOrdnerstruktur.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.TableLayoutPanel1.SuspendLayout
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtLogsPfad)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlLogsPfad)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel15)
        Me.GroupBox1.Controls.Add(Me.txtMandant)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel13)
        Me.GroupBox1.Controls.Add(Me.cmbDocboxVersion)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel12)
        Me.GroupBox1.Controls.Add(Me.btnOrderIDHelp)
        Me.GroupBox1.Controls.Add(Me.VorgabeTextBox2)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel9)
        Me.GroupBox1.Controls.Add(Me.txtArchivName)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.GroupBox1.Controls.Add(Me.btnServerUrlTesten)
        Me.GroupBox1.Controls.Add(Me.txtDocboxPortalUrl)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.txtAutoArchivePfad)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlAutoArchivePfad)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 237)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(525, 184)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Archiv"
        '
        'txtLogsPfad
        '
        Me.txtLogsPfad.Location = New System.Drawing.Point(132, 71)
        Me.txtLogsPfad.Name = "txtLogsPfad"
        Me.txtLogsPfad.Size = New System.Drawing.Size(349, 20)
        Me.txtLogsPfad.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtLogsPfad.TabIndex = 77
        Me.txtLogsPfad.Tag = "DocboxArchivierung"
        Me.txtLogsPfad.VorgabeDefaultValue = "\\Server\logs"
        Me.txtLogsPfad.VorgabeInfoText = "Geben Sie hier den Netzwerkpfad zum freigegebnen ""logs"" Docbox Pfad an."
        Me.txtLogsPfad.VorgabeKey = "Docbox_LogsPfad"
        Me.txtLogsPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtLogsPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnAuswahlLogsPfad
        '
        Me.btnAuswahlLogsPfad.Location = New System.Drawing.Point(484, 68)
        Me.btnAuswahlLogsPfad.Name = "btnAuswahlLogsPfad"
        Me.btnAuswahlLogsPfad.Size = New System.Drawing.Size(26, 24)
        Me.btnAuswahlLogsPfad.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAuswahlLogsPfad.EvrovanClickOnEnter = false
        Me.btnAuswahlLogsPfad.EvrovanImageKey = Nothing
        Me.btnAuswahlLogsPfad.TabIndex = 76
        Me.btnAuswahlLogsPfad.Tag = "DocboxArchivierung"
        Me.btnAuswahlLogsPfad.Text = "..."
        Me.btnAuswahlLogsPfad.UseVisualStyleBackColor = true
        '
        'EvrovanLabel15
        '
        Me.EvrovanLabel15.Location = New System.Drawing.Point(14, 74)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.Size = New System.Drawing.Size(112, 23)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel15.TabIndex = 75
        Me.EvrovanLabel15.Tag = "DocboxArchivierung"
        Me.EvrovanLabel15.Text = "Logs Pfad"
        Me.EvrovanLabel15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMandant
        '
        Me.txtMandant.Location = New System.Drawing.Point(376, 97)
        Me.txtMandant.Name = "txtMandant"
        Me.txtMandant.Size = New System.Drawing.Size(106, 20)
        Me.txtMandant.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtMandant.TabIndex = 74
        Me.txtMandant.Tag = "DocboxArchivierung"
        Me.txtMandant.VorgabeDefaultValue = ""
        Me.txtMandant.VorgabeInfoText = "Geben Sie hier den Mandant Namen ein, unter dem alle Dokumente archiviert werden "& _ 
            "sollen."
        Me.txtMandant.VorgabeKey = "Docbox_Mandant"
        Me.txtMandant.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtMandant.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.Location = New System.Drawing.Point(282, 100)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(88, 23)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel13.TabIndex = 73
        Me.EvrovanLabel13.Tag = "DocboxArchivierung"
        Me.EvrovanLabel13.Text = "Mandant"
        Me.EvrovanLabel13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbDocboxVersion
        '
        Me.cmbDocboxVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocboxVersion.FormattingEnabled = true
        Me.cmbDocboxVersion.Location = New System.Drawing.Point(133, 150)
        Me.cmbDocboxVersion.Name = "cmbDocboxVersion"
        Me.cmbDocboxVersion.Size = New System.Drawing.Size(106, 21)
        Me.cmbDocboxVersion.TabIndex = 72
        Me.cmbDocboxVersion.Tag = "DocboxArchivierung"
        Me.cmbDocboxVersion.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbDocboxVersion.VorgabeDefaultValue = "640"
        Me.cmbDocboxVersion.VorgabeInfoText = "Stellen Sie hier die Version Ihrer Docbox Installation ein. Hinweis ab Version 4"& _ 
            ".5.1 muss die Version eingetragen werden!"
        Me.cmbDocboxVersion.VorgabeKey = "Docbox_Version"
        Me.cmbDocboxVersion.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.cmbDocboxVersion.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.Location = New System.Drawing.Point(25, 153)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(101, 18)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel12.TabIndex = 71
        Me.EvrovanLabel12.Text = "Docbox Version"
        Me.EvrovanLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOrderIDHelp
        '
        Me.btnOrderIDHelp.Image = CType(resources.GetObject("btnOrderIDHelp.Image"),System.Drawing.Image)
        Me.btnOrderIDHelp.Location = New System.Drawing.Point(213, 120)
        Me.btnOrderIDHelp.Name = "btnOrderIDHelp"
        Me.btnOrderIDHelp.Size = New System.Drawing.Size(26, 24)
        Me.btnOrderIDHelp.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnOrderIDHelp.EvrovanClickOnEnter = false
        Me.btnOrderIDHelp.EvrovanImageKey = "Hilfe"
        Me.btnOrderIDHelp.TabIndex = 70
        Me.btnOrderIDHelp.Tag = "DocboxArchivierung"
        Me.btnOrderIDHelp.UseVisualStyleBackColor = true
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(133, 123)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(74, 20)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = false
        Me.VorgabeTextBox2.TabIndex = 69
        Me.VorgabeTextBox2.Tag = "DocboxArchivierung"
        Me.VorgabeTextBox2.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox2.VorgabeInfoText = "Geben Sie hier die Archiv Ordner-ID ein, wenn Sie bei der Suche nur im angegebnen"& _ 
            "m Archiv suchen möchten."
        Me.VorgabeTextBox2.VorgabeKey = "Docbox_ArchivOrdnerID"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.Location = New System.Drawing.Point(6, 126)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(120, 23)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel9.TabIndex = 68
        Me.EvrovanLabel9.Tag = "DocboxArchivierung"
        Me.EvrovanLabel9.Text = "Archiv Ordner-ID"
        Me.EvrovanLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtArchivName
        '
        Me.txtArchivName.Location = New System.Drawing.Point(133, 97)
        Me.txtArchivName.Name = "txtArchivName"
        Me.txtArchivName.Size = New System.Drawing.Size(106, 20)
        Me.txtArchivName.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtArchivName.TabIndex = 67
        Me.txtArchivName.Tag = "DocboxArchivierung"
        Me.txtArchivName.VorgabeDefaultValue = "Quatero"
        Me.txtArchivName.VorgabeInfoText = "Geben Sie hier den Archiv-Stamm Namen ein."
        Me.txtArchivName.VorgabeKey = "Docbox_ArchivName"
        Me.txtArchivName.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtArchivName.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(6, 100)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(120, 23)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel4.TabIndex = 66
        Me.EvrovanLabel4.Tag = "DocboxArchivierung"
        Me.EvrovanLabel4.Text = "Archiv Name"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnServerUrlTesten
        '
        Me.btnServerUrlTesten.Location = New System.Drawing.Point(450, 16)
        Me.btnServerUrlTesten.Name = "btnServerUrlTesten"
        Me.btnServerUrlTesten.Size = New System.Drawing.Size(60, 24)
        Me.btnServerUrlTesten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnServerUrlTesten.EvrovanClickOnEnter = false
        Me.btnServerUrlTesten.EvrovanImageKey = ""
        Me.btnServerUrlTesten.TabIndex = 65
        Me.btnServerUrlTesten.Tag = "DocboxArchivierung"
        Me.btnServerUrlTesten.Text = "Testen"
        Me.btnServerUrlTesten.UseVisualStyleBackColor = true
        '
        'txtDocboxPortalUrl
        '
        Me.txtDocboxPortalUrl.Location = New System.Drawing.Point(132, 19)
        Me.txtDocboxPortalUrl.Name = "txtDocboxPortalUrl"
        Me.txtDocboxPortalUrl.Size = New System.Drawing.Size(312, 20)
        Me.txtDocboxPortalUrl.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtDocboxPortalUrl.TabIndex = 33
        Me.txtDocboxPortalUrl.Tag = "DocboxArchivierung"
        Me.txtDocboxPortalUrl.VorgabeDefaultValue = "http://Server/docbox.webapp/"
        Me.txtDocboxPortalUrl.VorgabeInfoText = "Geben Sie hier die Url zum Docbox Portal ein."
        Me.txtDocboxPortalUrl.VorgabeKey = "Docbox_PortalUrl"
        Me.txtDocboxPortalUrl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtDocboxPortalUrl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(11, 22)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(115, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel2.TabIndex = 32
        Me.EvrovanLabel2.Tag = "DocboxArchivierung"
        Me.EvrovanLabel2.Text = "Docbox Webapp Url"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAutoArchivePfad
        '
        Me.txtAutoArchivePfad.Location = New System.Drawing.Point(132, 45)
        Me.txtAutoArchivePfad.Name = "txtAutoArchivePfad"
        Me.txtAutoArchivePfad.Size = New System.Drawing.Size(349, 20)
        Me.txtAutoArchivePfad.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtAutoArchivePfad.TabIndex = 31
        Me.txtAutoArchivePfad.Tag = "DocboxArchivierung"
        Me.txtAutoArchivePfad.VorgabeDefaultValue = "\\Server\autoarchive"
        Me.txtAutoArchivePfad.VorgabeInfoText = "Geben Sie hier den Netzwerkpfad zum freigegebnen ""autoarchive"" Docbox Pfad an."& _ 
            ""
        Me.txtAutoArchivePfad.VorgabeKey = "Docbox_AutoArchivePfad"
        Me.txtAutoArchivePfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtAutoArchivePfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnAuswahlAutoArchivePfad
        '
        Me.btnAuswahlAutoArchivePfad.Location = New System.Drawing.Point(484, 42)
        Me.btnAuswahlAutoArchivePfad.Name = "btnAuswahlAutoArchivePfad"
        Me.btnAuswahlAutoArchivePfad.Size = New System.Drawing.Size(26, 24)
        Me.btnAuswahlAutoArchivePfad.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAuswahlAutoArchivePfad.EvrovanClickOnEnter = false
        Me.btnAuswahlAutoArchivePfad.EvrovanImageKey = Nothing
        Me.btnAuswahlAutoArchivePfad.TabIndex = 2
        Me.btnAuswahlAutoArchivePfad.Tag = "DocboxArchivierung"
        Me.btnAuswahlAutoArchivePfad.Text = "..."
        Me.btnAuswahlAutoArchivePfad.UseVisualStyleBackColor = true
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(14, 48)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(112, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Tag = "DocboxArchivierung"
        Me.EvrovanLabel1.Text = "AutoArchive Pfad"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkDocboxAktiv
        '
        Me.chkDocboxAktiv.AutoSize = true
        Me.chkDocboxAktiv.Location = New System.Drawing.Point(133, 23)
        Me.chkDocboxAktiv.Name = "chkDocboxAktiv"
        Me.chkDocboxAktiv.Size = New System.Drawing.Size(15, 14)
        Me.chkDocboxAktiv.TabIndex = 64
        Me.chkDocboxAktiv.UseVisualStyleBackColor = true
        Me.chkDocboxAktiv.VorgabeDefaultValue = "0"
        Me.chkDocboxAktiv.VorgabeInfoText = "Bei Aktivierung wird im ganzem Programm die Docbox Archivierung verwendet."
        Me.chkDocboxAktiv.VorgabeKey = "Docbox_Aktiv"
        Me.chkDocboxAktiv.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.chkDocboxAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(9, 23)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(117, 18)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel3.TabIndex = 35
        Me.EvrovanLabel3.Text = "Docbox Archivierung"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkAufDocboxBestätigungWarten)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel14)
        Me.GroupBox3.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel8)
        Me.GroupBox3.Controls.Add(Me.VorgabeRadGroup1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel6)
        Me.GroupBox3.Controls.Add(Me.chkDocboxAktiv)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(525, 225)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Lokale Einstellungen"
        '
        'chkAufDocboxBestätigungWarten
        '
        Me.chkAufDocboxBestätigungWarten.AutoSize = true
        Me.chkAufDocboxBestätigungWarten.Location = New System.Drawing.Point(302, 76)
        Me.chkAufDocboxBestätigungWarten.Name = "chkAufDocboxBestätigungWarten"
        Me.chkAufDocboxBestätigungWarten.Size = New System.Drawing.Size(15, 14)
        Me.chkAufDocboxBestätigungWarten.TabIndex = 77
        Me.chkAufDocboxBestätigungWarten.Tag = "DocboxArchivierung"
        Me.chkAufDocboxBestätigungWarten.UseVisualStyleBackColor = true
        Me.chkAufDocboxBestätigungWarten.VorgabeDefaultValue = "0"
        Me.chkAufDocboxBestätigungWarten.VorgabeInfoText = "Nach dem Drucken eines Dokumentes auf die Bestätigung von Docbox warten bis archi"& _ 
            "viert Meldung oder ggf. Fehlermeldung ausgegeben wird."
        Me.chkAufDocboxBestätigungWarten.VorgabeKey = "Docbox_AufBestätigungWarten"
        Me.chkAufDocboxBestätigungWarten.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.chkAufDocboxBestätigungWarten.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.Location = New System.Drawing.Point(168, 76)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(127, 30)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel14.TabIndex = 76
        Me.EvrovanLabel14.Tag = "DocboxArchivierung"
        Me.EvrovanLabel14.Text = "Auf Docbox archiviert Bestätigung warten"
        Me.EvrovanLabel14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = true
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(133, 76)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 75
        Me.VorgabeCheckBox1.Tag = "DocboxArchivierung"
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = true
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Nach dem Drucken eines Dokumentes und erfolgreicher Archivierung eine Meldung aus"& _ 
            "geben."
        Me.VorgabeCheckBox1.VorgabeKey = "Docbox_ArchiviertMeldung"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Location = New System.Drawing.Point(9, 76)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(117, 30)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel8.TabIndex = 74
        Me.EvrovanLabel8.Tag = "DocboxArchivierung"
        Me.EvrovanLabel8.Text = "Archiviert Meldung ausgeben"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton5)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton6)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(16, 122)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(247, 90)
        Me.VorgabeRadGroup1.TabIndex = 71
        Me.VorgabeRadGroup1.TabStop = false
        Me.VorgabeRadGroup1.Tag = "DocboxArchivierung"
        Me.VorgabeRadGroup1.Text = "Bei Dokumente Drucken.."
        Me.VorgabeRadGroup1.VorgabeDefaultValue = "0"
        Me.VorgabeRadGroup1.VorgabeInfoText = "Soll beim Drucken eines Dokumentes aus Quatero gefragt oder automatisch archivie"& _ 
            "rt werden?"
        Me.VorgabeRadGroup1.VorgabeKey = "bytConfig"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanRadioButton5
        '
        Me.EvrovanRadioButton5.AutoSize = true
        Me.EvrovanRadioButton5.Location = New System.Drawing.Point(30, 50)
        Me.EvrovanRadioButton5.Name = "EvrovanRadioButton5"
        Me.EvrovanRadioButton5.Size = New System.Drawing.Size(150, 17)
        Me.EvrovanRadioButton5.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton5.TabIndex = 1
        Me.EvrovanRadioButton5.TabStop = true
        Me.EvrovanRadioButton5.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton5.Text = "automatische Archivierung"
        Me.EvrovanRadioButton5.UseVisualStyleBackColor = true
        '
        'EvrovanRadioButton6
        '
        Me.EvrovanRadioButton6.AutoSize = true
        Me.EvrovanRadioButton6.Location = New System.Drawing.Point(30, 25)
        Me.EvrovanRadioButton6.Name = "EvrovanRadioButton6"
        Me.EvrovanRadioButton6.Size = New System.Drawing.Size(135, 17)
        Me.EvrovanRadioButton6.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton6.TabIndex = 0
        Me.EvrovanRadioButton6.TabStop = true
        Me.EvrovanRadioButton6.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton6.Text = "vor Archivierung fragen"
        Me.EvrovanRadioButton6.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Location = New System.Drawing.Point(186, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 13)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Benutzer-ID aus Docbox ohne ""u"". Nur die Nummer eintragen."
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(132, 47)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(48, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = false
        Me.VorgabeTextBox1.TabIndex = 69
        Me.VorgabeTextBox1.Tag = "DocboxArchivierung"
        Me.VorgabeTextBox1.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox1.VorgabeInfoText = "Benutzer-ID unter der die Dokumente für diesen Arbeitsplatz abgelegt werden solle"& _ 
            "n. 0=Administrator"
        Me.VorgabeTextBox1.VorgabeKey = "Docbox_BenutzerID"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(12, 50)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(113, 20)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel6.TabIndex = 68
        Me.EvrovanLabel6.Tag = "DocboxArchivierung"
        Me.EvrovanLabel6.Text = "Docbox Benutzer-ID"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageArchivierung)
        Me.TabControl1.Controls.Add(Me.TabPageEingangsfach)
        Me.TabControl1.Controls.Add(Me.TabPageSuche)
        Me.TabControl1.Controls.Add(Me.TabPageOrdnerstruktur)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(545, 532)
        Me.TabControl1.TabIndex = 3
        '
        'TabPageArchivierung
        '
        Me.TabPageArchivierung.AutoScroll = true
        Me.TabPageArchivierung.Controls.Add(Me.grpRegisterBestimmen)
        Me.TabPageArchivierung.Controls.Add(Me.GroupBox3)
        Me.TabPageArchivierung.Controls.Add(Me.GroupBox1)
        Me.TabPageArchivierung.Location = New System.Drawing.Point(4, 22)
        Me.TabPageArchivierung.Name = "TabPageArchivierung"
        Me.TabPageArchivierung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageArchivierung.Size = New System.Drawing.Size(537, 506)
        Me.TabPageArchivierung.TabIndex = 0
        Me.TabPageArchivierung.Text = "Archivierung"
        Me.TabPageArchivierung.UseVisualStyleBackColor = true
        '
        'grpRegisterBestimmen
        '
        Me.grpRegisterBestimmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpRegisterBestimmen.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpRegisterBestimmen.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpRegisterBestimmen.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpRegisterBestimmen.Location = New System.Drawing.Point(6, 427)
        Me.grpRegisterBestimmen.Name = "grpRegisterBestimmen"
        Me.grpRegisterBestimmen.Size = New System.Drawing.Size(525, 66)
        Me.grpRegisterBestimmen.TabIndex = 3
        Me.grpRegisterBestimmen.TabStop = false
        Me.grpRegisterBestimmen.Text = "A-Z Register bestimmen durch.."
        Me.grpRegisterBestimmen.VorgabeDefaultValue = "2"
        Me.grpRegisterBestimmen.VorgabeInfoText = "Bestimmen Sie in welchem Feld der Anfangsbuchstabe für die Registerablage ermitte"& _ 
            "lt werden soll."
        Me.grpRegisterBestimmen.VorgabeKey = "Docbox_RegisterAblage"
        Me.grpRegisterBestimmen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.grpRegisterBestimmen.VorgabeSelectedValue = -1
        Me.grpRegisterBestimmen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = true
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(32, 30)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(76, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton3.TabIndex = 2
        Me.EvrovanRadioButton3.TabStop = true
        Me.EvrovanRadioButton3.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton3.Text = "Suchname"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = true
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = true
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(332, 30)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(59, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 1
        Me.EvrovanRadioButton2.TabStop = true
        Me.EvrovanRadioButton2.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton2.Text = "Name2"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = true
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = true
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(183, 30)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(59, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton1.TabIndex = 0
        Me.EvrovanRadioButton1.TabStop = true
        Me.EvrovanRadioButton1.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton1.Text = "Name1"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = true
        '
        'TabPageEingangsfach
        '
        Me.TabPageEingangsfach.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabPageEingangsfach.Controls.Add(Me.GrpEingangsfachPfadOption)
        Me.TabPageEingangsfach.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEingangsfach.Name = "TabPageEingangsfach"
        Me.TabPageEingangsfach.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEingangsfach.Size = New System.Drawing.Size(537, 506)
        Me.TabPageEingangsfach.TabIndex = 2
        Me.TabPageEingangsfach.Text = "Eingangsfach"
        Me.TabPageEingangsfach.UseVisualStyleBackColor = true
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel16)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(6, 163)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(525, 93)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = true
        Me.EvrovanGroupBox1.TabIndex = 73
        Me.EvrovanGroupBox1.TabStop = false
        Me.EvrovanGroupBox1.Text = "Globale Einstellungen"
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = true
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(196, 32)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 77
        Me.VorgabeCheckBox2.Tag = "DocboxArchivierung"
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = true
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Bei der Archivierung im Eingangsfach wird immer zusätzlich der Dateiname in die D"& _ 
            "ocbox Dokumentenbeschriftung geschrieben. "
        Me.VorgabeCheckBox2.VorgabeKey = "Docbox_DateinameImDokumentenname"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel16
        '
        Me.EvrovanLabel16.Location = New System.Drawing.Point(6, 25)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.Size = New System.Drawing.Size(184, 30)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel16.TabIndex = 76
        Me.EvrovanLabel16.Tag = "DocboxArchivierung"
        Me.EvrovanLabel16.Text = "Dateiname in Docbox Dokumentenname schreiben"
        Me.EvrovanLabel16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrpEingangsfachPfadOption
        '
        Me.GrpEingangsfachPfadOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.txtLokalerEingangsfachPfad)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.btnEingangsfachPfadLokalAuswahl)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.EvrovanLabel11)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.txtGlobalerEingangsfachPfad)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.btnEingangsfachPfadGlobalAuswahl)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.EvrovanLabel10)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.radEingangsfachLokal)
        Me.GrpEingangsfachPfadOption.Controls.Add(Me.radEingangsfachGlobal)
        Me.GrpEingangsfachPfadOption.Location = New System.Drawing.Point(6, 6)
        Me.GrpEingangsfachPfadOption.Name = "GrpEingangsfachPfadOption"
        Me.GrpEingangsfachPfadOption.Size = New System.Drawing.Size(525, 151)
        Me.GrpEingangsfachPfadOption.TabIndex = 72
        Me.GrpEingangsfachPfadOption.TabStop = false
        Me.GrpEingangsfachPfadOption.Tag = "DocboxArchivierung"
        Me.GrpEingangsfachPfadOption.Text = "Pfad"
        Me.GrpEingangsfachPfadOption.VorgabeDefaultValue = "0"
        Me.GrpEingangsfachPfadOption.VorgabeInfoText = "Bestimmen Sie ob das Eingangsfach an jedem Arbeitsplatz einen eigenen Pfad hat ode"& _ 
            "r nicht."
        Me.GrpEingangsfachPfadOption.VorgabeKey = "Docbox_EingangsfachPfadOption"
        Me.GrpEingangsfachPfadOption.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.GrpEingangsfachPfadOption.VorgabeSelectedValue = -1
        Me.GrpEingangsfachPfadOption.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtLokalerEingangsfachPfad
        '
        Me.txtLokalerEingangsfachPfad.Location = New System.Drawing.Point(123, 108)
        Me.txtLokalerEingangsfachPfad.Name = "txtLokalerEingangsfachPfad"
        Me.txtLokalerEingangsfachPfad.Size = New System.Drawing.Size(349, 20)
        Me.txtLokalerEingangsfachPfad.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtLokalerEingangsfachPfad.TabIndex = 37
        Me.txtLokalerEingangsfachPfad.Tag = "DocboxArchivierung"
        Me.txtLokalerEingangsfachPfad.VorgabeDefaultValue = "C:\"
        Me.txtLokalerEingangsfachPfad.VorgabeInfoText = "Geben Sie hier das lokale Eingangsfach Verzeichnis an."
        Me.txtLokalerEingangsfachPfad.VorgabeKey = "Docbox_EingangsfachPfadLokal"
        Me.txtLokalerEingangsfachPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtLokalerEingangsfachPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnEingangsfachPfadLokalAuswahl
        '
        Me.btnEingangsfachPfadLokalAuswahl.Location = New System.Drawing.Point(475, 105)
        Me.btnEingangsfachPfadLokalAuswahl.Name = "btnEingangsfachPfadLokalAuswahl"
        Me.btnEingangsfachPfadLokalAuswahl.Size = New System.Drawing.Size(26, 24)
        Me.btnEingangsfachPfadLokalAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEingangsfachPfadLokalAuswahl.EvrovanClickOnEnter = false
        Me.btnEingangsfachPfadLokalAuswahl.EvrovanImageKey = Nothing
        Me.btnEingangsfachPfadLokalAuswahl.TabIndex = 36
        Me.btnEingangsfachPfadLokalAuswahl.Tag = "DocboxArchivierung"
        Me.btnEingangsfachPfadLokalAuswahl.Text = "..."
        Me.btnEingangsfachPfadLokalAuswahl.UseVisualStyleBackColor = true
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.Location = New System.Drawing.Point(37, 111)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(80, 23)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel11.TabIndex = 35
        Me.EvrovanLabel11.Tag = "DocboxArchivierung"
        Me.EvrovanLabel11.Text = "Lokaler Pfad"
        Me.EvrovanLabel11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGlobalerEingangsfachPfad
        '
        Me.txtGlobalerEingangsfachPfad.Location = New System.Drawing.Point(123, 48)
        Me.txtGlobalerEingangsfachPfad.Name = "txtGlobalerEingangsfachPfad"
        Me.txtGlobalerEingangsfachPfad.Size = New System.Drawing.Size(349, 20)
        Me.txtGlobalerEingangsfachPfad.EvrovanDataBoundAutoReplaceBlanks = false
        Me.txtGlobalerEingangsfachPfad.TabIndex = 34
        Me.txtGlobalerEingangsfachPfad.Tag = "DocboxArchivierung"
        Me.txtGlobalerEingangsfachPfad.VorgabeDefaultValue = "\\Server\Eingangsfach\"
        Me.txtGlobalerEingangsfachPfad.VorgabeInfoText = "Geben Sie hier den Netzwerkpfad zum globalen Eingangsfach Verzeichnis an."
        Me.txtGlobalerEingangsfachPfad.VorgabeKey = "Docbox_EingangsfachPfadGlobal"
        Me.txtGlobalerEingangsfachPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtGlobalerEingangsfachPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnEingangsfachPfadGlobalAuswahl
        '
        Me.btnEingangsfachPfadGlobalAuswahl.Location = New System.Drawing.Point(475, 45)
        Me.btnEingangsfachPfadGlobalAuswahl.Name = "btnEingangsfachPfadGlobalAuswahl"
        Me.btnEingangsfachPfadGlobalAuswahl.Size = New System.Drawing.Size(26, 24)
        Me.btnEingangsfachPfadGlobalAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEingangsfachPfadGlobalAuswahl.EvrovanClickOnEnter = false
        Me.btnEingangsfachPfadGlobalAuswahl.EvrovanImageKey = Nothing
        Me.btnEingangsfachPfadGlobalAuswahl.TabIndex = 33
        Me.btnEingangsfachPfadGlobalAuswahl.Tag = "DocboxArchivierung"
        Me.btnEingangsfachPfadGlobalAuswahl.Text = "..."
        Me.btnEingangsfachPfadGlobalAuswahl.UseVisualStyleBackColor = true
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.Location = New System.Drawing.Point(37, 51)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(80, 23)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel10.TabIndex = 32
        Me.EvrovanLabel10.Tag = "DocboxArchivierung"
        Me.EvrovanLabel10.Text = "Globaler Pfad"
        Me.EvrovanLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'radEingangsfachLokal
        '
        Me.radEingangsfachLokal.AutoSize = true
        Me.radEingangsfachLokal.Location = New System.Drawing.Point(30, 85)
        Me.radEingangsfachLokal.Name = "radEingangsfachLokal"
        Me.radEingangsfachLokal.Size = New System.Drawing.Size(288, 17)
        Me.radEingangsfachLokal.EvrovanRadionButtonValue = 1
        Me.radEingangsfachLokal.TabIndex = 1
        Me.radEingangsfachLokal.TabStop = true
        Me.radEingangsfachLokal.Tag = "DocboxArchivierung"
        Me.radEingangsfachLokal.Text = "Lokales Eingangsfach Verzeichnis für jeden Arbeitsplatz"
        Me.radEingangsfachLokal.UseVisualStyleBackColor = true
        '
        'radEingangsfachGlobal
        '
        Me.radEingangsfachGlobal.AutoSize = true
        Me.radEingangsfachGlobal.Location = New System.Drawing.Point(30, 25)
        Me.radEingangsfachGlobal.Name = "radEingangsfachGlobal"
        Me.radEingangsfachGlobal.Size = New System.Drawing.Size(288, 17)
        Me.radEingangsfachGlobal.EvrovanRadionButtonValue = 0
        Me.radEingangsfachGlobal.TabIndex = 0
        Me.radEingangsfachGlobal.TabStop = true
        Me.radEingangsfachGlobal.Tag = "DocboxArchivierung"
        Me.radEingangsfachGlobal.Text = "Globales Eingangsfach Verzeichnis für alle Arbeitsplätze"
        Me.radEingangsfachGlobal.UseVisualStyleBackColor = true
        '
        'TabPageSuche
        '
        Me.TabPageSuche.Controls.Add(Me.VorgabeRadGroup4)
        Me.TabPageSuche.Controls.Add(Me.VorgabeRadGroup3)
        Me.TabPageSuche.Controls.Add(Me.VorgabeRadGroup2)
        Me.TabPageSuche.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSuche.Name = "TabPageSuche"
        Me.TabPageSuche.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSuche.Size = New System.Drawing.Size(537, 506)
        Me.TabPageSuche.TabIndex = 3
        Me.TabPageSuche.Text = "Suche"
        Me.TabPageSuche.UseVisualStyleBackColor = true
        '
        'VorgabeRadGroup4
        '
        Me.VorgabeRadGroup4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup4.Controls.Add(Me.EvrovanRadioButton10)
        Me.VorgabeRadGroup4.Controls.Add(Me.EvrovanRadioButton11)
        Me.VorgabeRadGroup4.Location = New System.Drawing.Point(6, 108)
        Me.VorgabeRadGroup4.Name = "VorgabeRadGroup4"
        Me.VorgabeRadGroup4.Size = New System.Drawing.Size(525, 96)
        Me.VorgabeRadGroup4.TabIndex = 75
        Me.VorgabeRadGroup4.TabStop = false
        Me.VorgabeRadGroup4.Tag = "DocboxArchivierung"
        Me.VorgabeRadGroup4.Text = "Standard Auswahl beim Aufruf aus Adressen, Projekt, Regie etc."
        Me.VorgabeRadGroup4.VorgabeDefaultValue = "1"
        Me.VorgabeRadGroup4.VorgabeInfoText = "Bestimmt welche Suchoption beim öffnen der Suche als Standard ausgewählt ist wenn"& _ 
            " die Suche von einem anderem Modul aus geöffnet wird."
        Me.VorgabeRadGroup4.VorgabeKey = "Docbox_SucheAuswahlOptionModuleAufruf"
        Me.VorgabeRadGroup4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeRadGroup4.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton10
        '
        Me.EvrovanRadioButton10.AutoSize = true
        Me.EvrovanRadioButton10.Location = New System.Drawing.Point(30, 59)
        Me.EvrovanRadioButton10.Name = "EvrovanRadioButton10"
        Me.EvrovanRadioButton10.Size = New System.Drawing.Size(87, 17)
        Me.EvrovanRadioButton10.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton10.TabIndex = 1
        Me.EvrovanRadioButton10.TabStop = true
        Me.EvrovanRadioButton10.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton10.Text = "Schlagwörter"
        Me.EvrovanRadioButton10.UseVisualStyleBackColor = true
        '
        'EvrovanRadioButton11
        '
        Me.EvrovanRadioButton11.AutoSize = true
        Me.EvrovanRadioButton11.Location = New System.Drawing.Point(30, 25)
        Me.EvrovanRadioButton11.Name = "EvrovanRadioButton11"
        Me.EvrovanRadioButton11.Size = New System.Drawing.Size(109, 17)
        Me.EvrovanRadioButton11.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton11.TabIndex = 0
        Me.EvrovanRadioButton11.TabStop = true
        Me.EvrovanRadioButton11.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton11.Text = "Dokument enthält"
        Me.EvrovanRadioButton11.UseVisualStyleBackColor = true
        '
        'VorgabeRadGroup3
        '
        Me.VorgabeRadGroup3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup3.Controls.Add(Me.EvrovanRadioButton8)
        Me.VorgabeRadGroup3.Controls.Add(Me.EvrovanRadioButton9)
        Me.VorgabeRadGroup3.Location = New System.Drawing.Point(6, 6)
        Me.VorgabeRadGroup3.Name = "VorgabeRadGroup3"
        Me.VorgabeRadGroup3.Size = New System.Drawing.Size(525, 96)
        Me.VorgabeRadGroup3.TabIndex = 74
        Me.VorgabeRadGroup3.TabStop = false
        Me.VorgabeRadGroup3.Tag = "DocboxArchivierung"
        Me.VorgabeRadGroup3.Text = "Standard Auswahl"
        Me.VorgabeRadGroup3.VorgabeDefaultValue = "0"
        Me.VorgabeRadGroup3.VorgabeInfoText = "Bestimmt welche Suchoption beim öffnen der Suche als Standard ausgewählt ist."
        Me.VorgabeRadGroup3.VorgabeKey = "Docbox_SucheAuswahlOption"
        Me.VorgabeRadGroup3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeRadGroup3.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton8
        '
        Me.EvrovanRadioButton8.AutoSize = true
        Me.EvrovanRadioButton8.Location = New System.Drawing.Point(30, 59)
        Me.EvrovanRadioButton8.Name = "EvrovanRadioButton8"
        Me.EvrovanRadioButton8.Size = New System.Drawing.Size(87, 17)
        Me.EvrovanRadioButton8.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton8.TabIndex = 1
        Me.EvrovanRadioButton8.TabStop = true
        Me.EvrovanRadioButton8.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton8.Text = "Schlagwörter"
        Me.EvrovanRadioButton8.UseVisualStyleBackColor = true
        '
        'EvrovanRadioButton9
        '
        Me.EvrovanRadioButton9.AutoSize = true
        Me.EvrovanRadioButton9.Location = New System.Drawing.Point(30, 25)
        Me.EvrovanRadioButton9.Name = "EvrovanRadioButton9"
        Me.EvrovanRadioButton9.Size = New System.Drawing.Size(109, 17)
        Me.EvrovanRadioButton9.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton9.TabIndex = 0
        Me.EvrovanRadioButton9.TabStop = true
        Me.EvrovanRadioButton9.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton9.Text = "Dokument enthält"
        Me.EvrovanRadioButton9.UseVisualStyleBackColor = true
        '
        'VorgabeRadGroup2
        '
        Me.VorgabeRadGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup2.Controls.Add(Me.EvrovanRadioButton4)
        Me.VorgabeRadGroup2.Controls.Add(Me.EvrovanRadioButton7)
        Me.VorgabeRadGroup2.Location = New System.Drawing.Point(6, 210)
        Me.VorgabeRadGroup2.Name = "VorgabeRadGroup2"
        Me.VorgabeRadGroup2.Size = New System.Drawing.Size(525, 99)
        Me.VorgabeRadGroup2.TabIndex = 73
        Me.VorgabeRadGroup2.TabStop = false
        Me.VorgabeRadGroup2.Tag = "DocboxArchivierung"
        Me.VorgabeRadGroup2.Text = "Suchparameter bei Aufruf aus Projekt oder Regie"
        Me.VorgabeRadGroup2.VorgabeDefaultValue = "1"
        Me.VorgabeRadGroup2.VorgabeInfoText = "Bestimmt welche Suchparameter beim Aufruf der Suche aus Projekt/Regie in der Such"& _ 
            "maske eingetragen werden."
        Me.VorgabeRadGroup2.VorgabeKey = "Docbox_SucheNummernOption"
        Me.VorgabeRadGroup2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeRadGroup2.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.AutoSize = true
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(30, 59)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(184, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton4.TabIndex = 1
        Me.EvrovanRadioButton4.TabStop = true
        Me.EvrovanRadioButton4.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton4.Text = "ProjektNr / VorgangsNr vorgeben"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = true
        '
        'EvrovanRadioButton7
        '
        Me.EvrovanRadioButton7.AutoSize = true
        Me.EvrovanRadioButton7.Location = New System.Drawing.Point(30, 25)
        Me.EvrovanRadioButton7.Name = "EvrovanRadioButton7"
        Me.EvrovanRadioButton7.Size = New System.Drawing.Size(346, 17)
        Me.EvrovanRadioButton7.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton7.TabIndex = 0
        Me.EvrovanRadioButton7.TabStop = true
        Me.EvrovanRadioButton7.Tag = "DocboxArchivierung"
        Me.EvrovanRadioButton7.Text = "Nummer des jeweiligen Status (RechNr, AngebotsNr, etc.) vorgeben"
        Me.EvrovanRadioButton7.UseVisualStyleBackColor = true
        '
        'TabPageOrdnerstruktur
        '
        Me.TabPageOrdnerstruktur.Controls.Add(Me.GroupBox2)
        Me.TabPageOrdnerstruktur.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOrdnerstruktur.Name = "TabPageOrdnerstruktur"
        Me.TabPageOrdnerstruktur.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOrdnerstruktur.Size = New System.Drawing.Size(537, 506)
        Me.TabPageOrdnerstruktur.TabIndex = 1
        Me.TabPageOrdnerstruktur.Text = "Ordnerstruktur"
        Me.TabPageOrdnerstruktur.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkAZOrdner)
        Me.GroupBox2.Controls.Add(Me.EvrovanLabel7)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.Controls.Add(Me.EvrovanLabel5)
        Me.GroupBox2.Controls.Add(Me.btnStrukturDateiErstellen)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(525, 321)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Struktur definieren"
        '
        'chkAZOrdner
        '
        Me.chkAZOrdner.AutoSize = true
        Me.chkAZOrdner.Location = New System.Drawing.Point(85, 278)
        Me.chkAZOrdner.Name = "chkAZOrdner"
        Me.chkAZOrdner.Size = New System.Drawing.Size(15, 14)
        Me.chkAZOrdner.TabIndex = 78
        Me.chkAZOrdner.Tag = "DocboxArchivierung"
        Me.chkAZOrdner.UseVisualStyleBackColor = true
        Me.chkAZOrdner.VorgabeDefaultValue = "0"
        Me.chkAZOrdner.VorgabeInfoText = "Soll beim Struktur erstellen unterhalb der Formulartypen noch A-Z Ordner erstellt"& _ 
            " werden"
        Me.chkAZOrdner.VorgabeKey = "Docbox_AZROrdner"
        Me.chkAZOrdner.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.chkAZOrdner.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(8, 278)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(71, 18)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel7.TabIndex = 77
        Me.EvrovanLabel7.Tag = "DocboxArchivierung"
        Me.EvrovanLabel7.Text = "A-Z Ordner"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.chkListStrukturFormulartypen, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.chkListStrukturJahre, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.chkListStrukturBereiche, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(17, 53)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 76!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(492, 214)
        Me.TableLayoutPanel1.TabIndex = 76
        '
        'chkListStrukturFormulartypen
        '
        Me.chkListStrukturFormulartypen.CheckOnClick = true
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkListStrukturFormulartypen, 2)
        Me.chkListStrukturFormulartypen.ColumnWidth = 175
        Me.chkListStrukturFormulartypen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkListStrukturFormulartypen.FormattingEnabled = true
        Me.chkListStrukturFormulartypen.Location = New System.Drawing.Point(3, 111)
        Me.chkListStrukturFormulartypen.MultiColumn = true
        Me.chkListStrukturFormulartypen.Name = "chkListStrukturFormulartypen"
        Me.chkListStrukturFormulartypen.Size = New System.Drawing.Size(486, 100)
        Me.chkListStrukturFormulartypen.TabIndex = 74
        Me.chkListStrukturFormulartypen.Tag = "DocboxArchivierung"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Jahre"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(249, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Bereiche"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(3, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Formulartypen"
        '
        'chkListStrukturJahre
        '
        Me.chkListStrukturJahre.CheckOnClick = true
        Me.chkListStrukturJahre.ColumnWidth = 75
        Me.chkListStrukturJahre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkListStrukturJahre.FormattingEnabled = true
        Me.chkListStrukturJahre.Location = New System.Drawing.Point(3, 20)
        Me.chkListStrukturJahre.MultiColumn = true
        Me.chkListStrukturJahre.Name = "chkListStrukturJahre"
        Me.chkListStrukturJahre.Size = New System.Drawing.Size(240, 70)
        Me.chkListStrukturJahre.TabIndex = 67
        Me.chkListStrukturJahre.Tag = "DocboxArchivierung"
        '
        'chkListStrukturBereiche
        '
        Me.chkListStrukturBereiche.CheckOnClick = true
        Me.chkListStrukturBereiche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkListStrukturBereiche.FormattingEnabled = true
        Me.chkListStrukturBereiche.Location = New System.Drawing.Point(249, 20)
        Me.chkListStrukturBereiche.MultiColumn = true
        Me.chkListStrukturBereiche.Name = "chkListStrukturBereiche"
        Me.chkListStrukturBereiche.Size = New System.Drawing.Size(240, 70)
        Me.chkListStrukturBereiche.TabIndex = 72
        Me.chkListStrukturBereiche.Tag = "DocboxArchivierung"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel5.Location = New System.Drawing.Point(18, 23)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(491, 34)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel5.TabIndex = 68
        Me.EvrovanLabel5.Tag = "DocboxArchivierung"
        Me.EvrovanLabel5.Text = "Erstellen Sie hier die Ordnerstruktur Datei und importieren Sie diese als Adminis"& _ 
            "trator in der Docbox Webapp unter Administration>Datenbank>Ordnerstruktur Impor"& _ 
            "t/Export."
        '
        'btnStrukturDateiErstellen
        '
        Me.btnStrukturDateiErstellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnStrukturDateiErstellen.Location = New System.Drawing.Point(355, 275)
        Me.btnStrukturDateiErstellen.Name = "btnStrukturDateiErstellen"
        Me.btnStrukturDateiErstellen.Size = New System.Drawing.Size(151, 35)
        Me.btnStrukturDateiErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStrukturDateiErstellen.EvrovanClickOnEnter = false
        Me.btnStrukturDateiErstellen.EvrovanImageKey = ""
        Me.btnStrukturDateiErstellen.TabIndex = 66
        Me.btnStrukturDateiErstellen.Tag = "DocboxArchivierung"
        Me.btnStrukturDateiErstellen.Text = "Datei erstellen"
        Me.btnStrukturDateiErstellen.UseVisualStyleBackColor = true
        '
        'DocboxVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = true
        Me.ClientSize = New System.Drawing.Size(569, 556)
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(585, 559)
        Me.Name = "DocboxVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = false
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "DocboxVorgaben"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.VorgabeRadGroup1.ResumeLayout(false)
        Me.VorgabeRadGroup1.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabPageArchivierung.ResumeLayout(false)
        Me.grpRegisterBestimmen.ResumeLayout(false)
        Me.grpRegisterBestimmen.PerformLayout
        Me.TabPageEingangsfach.ResumeLayout(false)
        Me.EvrovanGroupBox1.ResumeLayout(false)
        Me.EvrovanGroupBox1.PerformLayout
        Me.GrpEingangsfachPfadOption.ResumeLayout(false)
        Me.GrpEingangsfachPfadOption.PerformLayout
        Me.TabPageSuche.ResumeLayout(false)
        Me.VorgabeRadGroup4.ResumeLayout(false)
        Me.VorgabeRadGroup4.PerformLayout
        Me.VorgabeRadGroup3.ResumeLayout(false)
        Me.VorgabeRadGroup3.PerformLayout
        Me.VorgabeRadGroup2.ResumeLayout(false)
        Me.VorgabeRadGroup2.PerformLayout
        Me.TabPageOrdnerstruktur.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAuswahlAutoArchivePfad As Quatero.Controls.EvrovanButton
    Friend WithEvents txtAutoArchivePfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtDocboxPortalUrl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkDocboxAktiv As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnServerUrlTesten As Quatero.Controls.EvrovanButton
    Friend WithEvents txtArchivName As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageArchivierung As System.Windows.Forms.TabPage
    Friend WithEvents TabPageOrdnerstruktur As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAZOrdner As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkListStrukturFormulartypen As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkListStrukturJahre As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkListStrukturBereiche As System.Windows.Forms.CheckedListBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnStrukturDateiErstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpRegisterBestimmen As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents VorgabeRadGroup1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton5 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton6 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnOrderIDHelp As Quatero.Controls.EvrovanButton
    Friend WithEvents VorgabeTextBox2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents TabPageEingangsfach As System.Windows.Forms.TabPage
    Friend WithEvents GrpEingangsfachPfadOption As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents radEingangsfachLokal As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radEingangsfachGlobal As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents txtLokalerEingangsfachPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnEingangsfachPfadLokalAuswahl As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel11 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtGlobalerEingangsfachPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnEingangsfachPfadGlobalAuswahl As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents TabPageSuche As System.Windows.Forms.TabPage
    Friend WithEvents VorgabeRadGroup2 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton7 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents VorgabeRadGroup3 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton8 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton9 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents VorgabeRadGroup4 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton10 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton11 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents cmbDocboxVersion As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents EvrovanLabel12 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtMandant As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel13 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkAufDocboxBestätigungWarten As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel14 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtLogsPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnAuswahlLogsPfad As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel15 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanLabel16 As Quatero.Controls.evrovanLabel
End Class
