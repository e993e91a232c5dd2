<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonVorgaben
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAnhangHochladenVorgangDetailPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox7 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkFPAArtikelEindeutig = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkAnhangÖffnen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAnhangHerunterladPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnStandard = New Quatero.Controls.EvrovanButton()
        Me.txtAnhangHochladPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbRegieTextbelegung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cmbMareonHändler = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPortalURL = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAnhangHochladPfadClient = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkSkontovorschOP = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtAnhangHochladenVorgangDetailPfad)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox7)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.chkFPAArtikelEindeutig)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.chkAnhangÖffnen)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtAnhangHerunterladPfad)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.btnStandard)
        Me.GroupBox2.Controls.Add(Me.txtAnhangHochladPfad)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmbRegieTextbelegung)
        Me.GroupBox2.Controls.Add(Me.cmbMareonHändler)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtPortalURL)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(689, 543)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 220)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(158, 38)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Anhang hochladen Vorgangspfad"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnhangHochladenVorgangDetailPfad
        '
        Me.txtAnhangHochladenVorgangDetailPfad.Location = New System.Drawing.Point(168, 224)
        Me.txtAnhangHochladenVorgangDetailPfad.Name = "txtAnhangHochladenVorgangDetailPfad"
        Me.txtAnhangHochladenVorgangDetailPfad.Size = New System.Drawing.Size(255, 20)
        Me.txtAnhangHochladenVorgangDetailPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtAnhangHochladenVorgangDetailPfad.TabIndex = 48
        Me.txtAnhangHochladenVorgangDetailPfad.VorgabeDefaultValue = ""
        Me.txtAnhangHochladenVorgangDetailPfad.VorgabeInfoText = "Der Pfad in dem die Dokumente zu einem speziellem Vorgang abgelegt werden."
        Me.txtAnhangHochladenVorgangDetailPfad.VorgabeKey = "Mareon_VorgangDetailsPfad"
        Me.txtAnhangHochladenVorgangDetailPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.txtAnhangHochladenVorgangDetailPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(12, 411)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 30)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "Artikel Langtext an Mareon senden"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.AutoSize = True
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(168, 411)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox7.TabIndex = 46
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox7.VorgabeInfoText = "Beim Rechnung senden den Artikel Langtext mit übergeben."
        Me.VorgabeCheckBox7.VorgabeKey = "Mareon_ArtikelLangtextSenden"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.VorgabeCheckBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(12, 502)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 25)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Skonto übertragen"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(168, 502)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 44
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox6.VorgabeInfoText = "Soll beim Rechnung senden der im Regieauftrag eingegebene Skontosatz an Mareon üb" & _
    "ertragen werden."
        Me.VorgabeCheckBox6.VorgabeKey = "Mareon_SkontoÜbertragen"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 472)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(152, 30)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Positionsbearbeitung FPA automatisch Zu-Abschläge "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(168, 472)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 42
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "-1"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Bei FPA Aufträgen in Regie-Positionsbearbeitung automatisch Zu- und Abschläge ein" & _
    "tragen."
        Me.VorgabeCheckBox5.VorgabeKey = "Mareon2_AutoZuAbschlag"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 442)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 30)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Positionsbearbeitung FPA nur FPA Artikel zulassen"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(168, 442)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 40
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "-1"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Bei FPA Aufträgen in Regie-Positionsbearbeitung nur FPA Artikelpositionen zulassen" & _
    "."
        Me.VorgabeCheckBox4.VorgabeKey = "Mareon2"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 380)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 30)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Externe Bemerkung an Mareon senden"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(168, 380)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 38
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox3.VorgabeInfoText = "Beim Rechnung senden Externe Bemerkung Feld aus Regieauftrag mitübergeben."
        Me.VorgabeCheckBox3.VorgabeKey = "Mareon_ExterneBemerkungSenden"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 349)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 30)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Aufträge ohne FPA Positionen anlegen"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(168, 349)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 36
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Bei Aufträgen ohne EPA werden dann beim Regieauftrag anlegen die von der Wobau vo" & _
    "rgegebenen Leistungspositionen eingetragen."
        Me.VorgabeCheckBox2.VorgabeKey = "Mareon_OhneEPA_PositionenAnlegen"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 25)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "FPA Artikelnummer eindeutig"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFPAArtikelEindeutig
        '
        Me.chkFPAArtikelEindeutig.AutoSize = True
        Me.chkFPAArtikelEindeutig.Location = New System.Drawing.Point(168, 150)
        Me.chkFPAArtikelEindeutig.Name = "chkFPAArtikelEindeutig"
        Me.chkFPAArtikelEindeutig.Size = New System.Drawing.Size(15, 14)
        Me.chkFPAArtikelEindeutig.TabIndex = 34
        Me.chkFPAArtikelEindeutig.UseVisualStyleBackColor = True
        Me.chkFPAArtikelEindeutig.VorgabeDefaultValue = "1"
        Me.chkFPAArtikelEindeutig.VorgabeInfoText = "Wenn der gleiche Artikel mit unterschiedlichem Gültigkeitsdatum existiert wird nu" & _
    "r der neuste übernommen."
        Me.chkFPAArtikelEindeutig.VorgabeKey = "Mareon_FPAArtikelnummerEindeutig"
        Me.chkFPAArtikelEindeutig.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.chkFPAArtikelEindeutig.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 318)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 31)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Anhang öffnen nach herunterladen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAnhangÖffnen
        '
        Me.chkAnhangÖffnen.AutoSize = True
        Me.chkAnhangÖffnen.Location = New System.Drawing.Point(168, 318)
        Me.chkAnhangÖffnen.Name = "chkAnhangÖffnen"
        Me.chkAnhangÖffnen.Size = New System.Drawing.Size(15, 14)
        Me.chkAnhangÖffnen.TabIndex = 32
        Me.chkAnhangÖffnen.UseVisualStyleBackColor = True
        Me.chkAnhangÖffnen.VorgabeDefaultValue = "True"
        Me.chkAnhangÖffnen.VorgabeInfoText = ""
        Me.chkAnhangÖffnen.VorgabeKey = "Mareon_NachDownloadAnhangÖffen"
        Me.chkAnhangÖffnen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.chkAnhangÖffnen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(158, 40)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Anhang herunterladen Dokumentenpfad Serversicht"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnhangHerunterladPfad
        '
        Me.txtAnhangHerunterladPfad.Location = New System.Drawing.Point(168, 272)
        Me.txtAnhangHerunterladPfad.Name = "txtAnhangHerunterladPfad"
        Me.txtAnhangHerunterladPfad.Size = New System.Drawing.Size(255, 20)
        Me.txtAnhangHerunterladPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtAnhangHerunterladPfad.TabIndex = 30
        Me.txtAnhangHerunterladPfad.VorgabeDefaultValue = ""
        Me.txtAnhangHerunterladPfad.VorgabeInfoText = "Der Quatero Datenpfad aus Sicht des Servers in dem die heruntergeladenen Dokument" & _
    "e abgelegt werden."
        Me.txtAnhangHerunterladPfad.VorgabeKey = "Mareon_AnhangHerunterladPfadServer"
        Me.txtAnhangHerunterladPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.txtAnhangHerunterladPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(158, 39)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Anhang hochladen Dokumentenpfad Serversicht"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnStandard
        '
        Me.btnStandard.Location = New System.Drawing.Point(428, 67)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(84, 23)
        Me.btnStandard.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandard.EvrovanClickOnEnter = False
        Me.btnStandard.EvrovanImageKey = Nothing
        Me.btnStandard.TabIndex = 29
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'txtAnhangHochladPfad
        '
        Me.txtAnhangHochladPfad.Location = New System.Drawing.Point(168, 179)
        Me.txtAnhangHochladPfad.Name = "txtAnhangHochladPfad"
        Me.txtAnhangHochladPfad.Size = New System.Drawing.Size(255, 20)
        Me.txtAnhangHochladPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtAnhangHochladPfad.TabIndex = 15
        Me.txtAnhangHochladPfad.VorgabeDefaultValue = ""
        Me.txtAnhangHochladPfad.VorgabeInfoText = "Der Quatero Datenpfad aus Sicht des Servers in dem die hochzuladenden Dokumente " & _
    "liegen."
        Me.txtAnhangHochladPfad.VorgabeKey = "Mareon_AnhangHochladPfadServer"
        Me.txtAnhangHochladPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.txtAnhangHochladPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Mareontexte bei Regieauftrag"
        '
        'cmbRegieTextbelegung
        '
        Me.cmbRegieTextbelegung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegieTextbelegung.FormattingEnabled = True
        Me.cmbRegieTextbelegung.Location = New System.Drawing.Point(168, 96)
        Me.cmbRegieTextbelegung.Name = "cmbRegieTextbelegung"
        Me.cmbRegieTextbelegung.Size = New System.Drawing.Size(255, 21)
        Me.cmbRegieTextbelegung.TabIndex = 27
        Me.cmbRegieTextbelegung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbRegieTextbelegung.VorgabeDefaultValue = "0"
        Me.cmbRegieTextbelegung.VorgabeInfoText = "Legt fest in welchen Text die Mareontexte beim Regieauftrag erstellen eingetragen" & _
    " werden."
        Me.cmbRegieTextbelegung.VorgabeKey = "MareonTextBelegung"
        Me.cmbRegieTextbelegung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.AllgemeineEinstellung
        Me.cmbRegieTextbelegung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbMareonHändler
        '
        Me.cmbMareonHändler.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbMareonHändler.ArrowColor = System.Drawing.Color.Black
        Me.cmbMareonHändler.BindedControl = Nothing
        Me.cmbMareonHändler.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.cmbMareonHändler.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbMareonHändler.ColumnNum = 1
        Me.cmbMareonHändler.ColumnWidth = "121"
        Me.cmbMareonHändler.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbMareonHändler.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbMareonHändler.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbMareonHändler.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbMareonHändler.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbMareonHändler.DisplayMember = "Text"
        Me.cmbMareonHändler.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMareonHändler.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbMareonHändler.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbMareonHändler.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.MultiColumn
        Me.cmbMareonHändler.DropDownWidth = 141
        Me.cmbMareonHändler.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbMareonHändler.GridLineHorizontal = False
        Me.cmbMareonHändler.GridLineVertical = False
        Me.cmbMareonHändler.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbMareonHändler.Location = New System.Drawing.Point(168, 123)
        Me.cmbMareonHändler.ManagingFastMouseMoving = True
        Me.cmbMareonHändler.ManagingFastMouseMovingInterval = 30
        Me.cmbMareonHändler.Name = "cmbMareonHändler"
        Me.cmbMareonHändler.SelectedItem = Nothing
        Me.cmbMareonHändler.SelectedValue = Nothing
        Me.cmbMareonHändler.Size = New System.Drawing.Size(123, 21)
        Me.cmbMareonHändler.TabIndex = 26
        Me.cmbMareonHändler.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbMareonHändler.VorgabeDefaultValue = "0001"
        Me.cmbMareonHändler.VorgabeInfoText = "Der Händler in den die Festpreisartikel übernommen werden sollen."
        Me.cmbMareonHändler.VorgabeKey = "Artikel_Mareon_HKZ"
        Me.cmbMareonHändler.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Artikel
        Me.cmbMareonHändler.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(79, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Mareon Händler"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(103, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Portal URL"
        '
        'txtPortalURL
        '
        Me.txtPortalURL.Location = New System.Drawing.Point(168, 70)
        Me.txtPortalURL.Name = "txtPortalURL"
        Me.txtPortalURL.Size = New System.Drawing.Size(255, 20)
        Me.txtPortalURL.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtPortalURL.TabIndex = 4
        Me.txtPortalURL.VorgabeDefaultValue = "http://www.mareon.com/de/"
        Me.txtPortalURL.VorgabeInfoText = "URL die aufgerufen werden soll beim drücken des Portalknopfs im Hauptmenü."
        Me.txtPortalURL.VorgabeKey = "mareon_PortalURL"
        Me.txtPortalURL.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.AllgemeineEinstellung
        Me.txtPortalURL.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(112, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Passwort"
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(168, 44)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(100, 20)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox2.TabIndex = 2
        Me.VorgabeTextBox2.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox2.VorgabeInfoText = "Passwort für den Zugriff auf den Mareondienst."
        Me.VorgabeTextBox2.VorgabeKey = "mareon_Passwort"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.AllgemeineEinstellung
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(87, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Benutzername"
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(168, 18)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 0
        Me.VorgabeTextBox1.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox1.VorgabeInfoText = "Benutzername für den Zugriff auf den Mareondienst."
        Me.VorgabeTextBox1.VorgabeKey = "mareon_User"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.AllgemeineEinstellung
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtAnhangHochladPfadClient)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.chkSkontovorschOP)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 561)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(689, 109)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lokale Einstellungen"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(158, 44)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Anhang hochladen Dokumentenpfad Clientsicht"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnhangHochladPfadClient
        '
        Me.txtAnhangHochladPfadClient.Location = New System.Drawing.Point(168, 64)
        Me.txtAnhangHochladPfadClient.Name = "txtAnhangHochladPfadClient"
        Me.txtAnhangHochladPfadClient.Size = New System.Drawing.Size(255, 20)
        Me.txtAnhangHochladPfadClient.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtAnhangHochladPfadClient.TabIndex = 17
        Me.txtAnhangHochladPfadClient.VorgabeDefaultValue = ""
        Me.txtAnhangHochladPfadClient.VorgabeInfoText = "Der Quatero Datenpfad aus Sicht des Clients in dem die hochzuladenden Dokumente l" & _
    "iegen."
        Me.txtAnhangHochladPfadClient.VorgabeKey = "Mareon_AnhangHochladPfadClient"
        Me.txtAnhangHochladPfadClient.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.txtAnhangHochladPfadClient.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(17, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 34)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Auftragdetails automatisch abholen"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSkontovorschOP
        '
        Me.chkSkontovorschOP.AutoSize = True
        Me.chkSkontovorschOP.Location = New System.Drawing.Point(168, 34)
        Me.chkSkontovorschOP.Name = "chkSkontovorschOP"
        Me.chkSkontovorschOP.Size = New System.Drawing.Size(15, 14)
        Me.chkSkontovorschOP.TabIndex = 13
        Me.chkSkontovorschOP.UseVisualStyleBackColor = True
        Me.chkSkontovorschOP.VorgabeDefaultValue = "False"
        Me.chkSkontovorschOP.VorgabeInfoText = "Auftragdetails beim öffnen des Auftragdetailfensters automatisch abholen."
        Me.chkSkontovorschOP.VorgabeKey = "AuftragdetailsBeimOeffnenAbholen"
        Me.chkSkontovorschOP.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Mareon
        Me.chkSkontovorschOP.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'MareonVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(713, 682)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "MareonVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPortalURL As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbMareonHändler As Quatero.Basis.Vorgaben.VorgabeMCComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbRegieTextbelegung As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkSkontovorschOP As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents btnStandard As Quatero.Controls.EvrovanButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAnhangHochladPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAnhangHochladPfadClient As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAnhangHerunterladPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAnhangÖffnen As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkFPAArtikelEindeutig As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox7 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAnhangHochladenVorgangDetailPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
End Class
