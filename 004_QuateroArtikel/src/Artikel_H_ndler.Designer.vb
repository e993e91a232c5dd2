Partial Class Artikel_Händler
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Händler))
        Me.Bearbeiten = New System.Windows.Forms.Button()
        Me.HauptContainer = New Quatero.Controls.EvrovanSplitContainer()
        Me.HändlerDazu = New Quatero.Controls.EvrovanButton()
        Me.ctrlTab = New System.Windows.Forms.TabControl()
        Me.HändlerDaten = New System.Windows.Forms.TabPage()
        Me.btnAdresseSuchen = New Quatero.Controls.EvrovanButton()
        Me.AdresseAnzeigen = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Sortierung = New Quatero.Controls.EvrovanTextBox()
        Me.NummerBeiUns = New Quatero.Controls.EvrovanTextBox()
        Me.NummerBeiLieferant = New Quatero.Controls.EvrovanTextBox()
        Me.AnzeigeName = New Quatero.Controls.EvrovanTextBox()
        Me.HKZ_Name = New Quatero.Controls.EvrovanTextBox()
        Me.Nummer = New Quatero.Controls.EvrovanTextBox()
        Me.KundenNummer = New Quatero.Controls.EvrovanTextBox()
        Me.tabOnline = New System.Windows.Forms.TabPage()
        Me.grpPasswort = New Quatero.Controls.EvrovanGroupBox()
        Me.btnManuelleFirma = New Quatero.Controls.EvrovanButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbxFirmennummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbxLokalerBenutzer = New Quatero.Controls.EvrovanComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbxBezeichnung = New Quatero.Controls.EvrovanTextBox()
        Me.tbxIDSKdName = New Quatero.Controls.EvrovanTextBox()
        Me.tbxIDSKdNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbxDatanormKdName = New Quatero.Controls.EvrovanTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbxDatanormKdNr = New Quatero.Controls.EvrovanTextBox()
        Me.btnTestDatanorm = New Quatero.Controls.EvrovanButton()
        Me.Passwort_IDSSetzen = New Quatero.Controls.EvrovanButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDatanorm = New System.Windows.Forms.Label()
        Me.tbxPasswort_IDSWieder = New Quatero.Controls.EvrovanTextBox()
        Me.tbxPasswort_IDS = New Quatero.Controls.EvrovanTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbxPasswortWieder = New Quatero.Controls.EvrovanTextBox()
        Me.lblPasswort = New System.Windows.Forms.Label()
        Me.tbxPasswort = New Quatero.Controls.EvrovanTextBox()
        Me.WebFirmaWeg = New Quatero.Controls.EvrovanButton()
        Me.WebFirmaDazu = New Quatero.Controls.EvrovanButton()
        Me.lblOnlineHändler = New System.Windows.Forms.Label()
        Me.grdWebFirmen = New Quatero.Controls.EvrovanDataGridView()
        Me.colEvrovanBenutzer = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirmenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirmenBez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKundenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBenutzer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPasswort_Vorhanden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWarenkorb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKundenNummer_IDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBenutzer_IDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPasswort_IDS_Vorhanden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgabenLesen = New System.Windows.Forms.TabPage()
        Me.Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.DataVorgabenlesen = New Quatero.Controls.EvrovanButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Data_MitHistorie = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Data_FaktorLohnÄndern = New Quatero.Controls.EvrovanTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Data_LohnMinutenErsetzen = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Data_GesperrtePreiseNichtÄndern = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Data_KurztextÄndern = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Data_MatchcodeÄndern = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Data_LagerLöschen = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ProzAbweichung = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NettoPreiseLöschen = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LetzteDatanormDatei = New Quatero.Controls.EvrovanTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DatanormPfad = New Quatero.Controls.EvrovanTextBox()
        Me.TabWartung = New System.Windows.Forms.TabPage()
        Me.btnrtfWandeln = New System.Windows.Forms.Button()
        Me.btnEkBerechnen = New System.Windows.Forms.Button()
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.BS = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_WEBFirmen = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnMakros = New System.Windows.Forms.Button()
        Me.ctlHändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl()
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HauptContainer.Panel1.SuspendLayout()
        Me.HauptContainer.Panel2.SuspendLayout()
        Me.HauptContainer.SuspendLayout()
        Me.ctrlTab.SuspendLayout()
        Me.HändlerDaten.SuspendLayout()
        Me.tabOnline.SuspendLayout()
        Me.grpPasswort.SuspendLayout()
        CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VorgabenLesen.SuspendLayout()
        Me.TabWartung.SuspendLayout()
        CType(Me.BS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_WEBFirmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bearbeiten
        '
        Me.Bearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bearbeiten.Location = New System.Drawing.Point(3, 516)
        Me.Bearbeiten.Name = "Bearbeiten"
        Me.Bearbeiten.Size = New System.Drawing.Size(105, 23)
        Me.Bearbeiten.TabIndex = 33
        Me.Bearbeiten.Text = "&Bearbeiten"
        Me.ToolTip1.SetToolTip(Me.Bearbeiten, "Gibt das Formular zur Bearbeitung frei, bzw. speichert die Änderungen")
        Me.Bearbeiten.UseVisualStyleBackColor = True
        '
        'HauptContainer
        '
        Me.HauptContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HauptContainer.Location = New System.Drawing.Point(3, 0)
        Me.HauptContainer.Name = "HauptContainer"
        '
        'HauptContainer.Panel1
        '
        Me.HauptContainer.Panel1.Controls.Add(Me.ctlHändlerGrid)
        Me.HauptContainer.Panel1.Controls.Add(Me.HändlerDazu)
        '
        'HauptContainer.Panel2
        '
        Me.HauptContainer.Panel2.Controls.Add(Me.ctrlTab)
        Me.HauptContainer.Panel2.Controls.Add(Me.Bearbeiten)
        Me.HauptContainer.Size = New System.Drawing.Size(803, 542)
        Me.HauptContainer.SplitterDistance = 229
        Me.HauptContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.HauptContainer.EvrovanSCPanel2MinSize = 25
        Me.HauptContainer.EvrovanSCSplitterRegistryKey = "Artikel_Händler_Splitter"
        Me.HauptContainer.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.HauptContainer.EvrovanSplitterLineEnabled = True
        Me.HauptContainer.TabIndex = 29
        '
        'HändlerDazu
        '
        Me.HändlerDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HändlerDazu.Image = CType(resources.GetObject("HändlerDazu.Image"), System.Drawing.Image)
        Me.HändlerDazu.Location = New System.Drawing.Point(3, 514)
        Me.HändlerDazu.Name = "HändlerDazu"
        Me.HändlerDazu.Size = New System.Drawing.Size(26, 24)
        Me.HändlerDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.HändlerDazu.EvrovanClickOnEnter = False
        Me.HändlerDazu.EvrovanImageKey = "Plus"
        Me.HändlerDazu.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.HändlerDazu, "Neuen Händler anlegen")
        Me.HändlerDazu.UseVisualStyleBackColor = True
        '
        'ctrlTab
        '
        Me.ctrlTab.AllowDrop = True
        Me.ctrlTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlTab.Controls.Add(Me.HändlerDaten)
        Me.ctrlTab.Controls.Add(Me.tabOnline)
        Me.ctrlTab.Controls.Add(Me.VorgabenLesen)
        Me.ctrlTab.Controls.Add(Me.TabWartung)
        Me.ctrlTab.Location = New System.Drawing.Point(3, 3)
        Me.ctrlTab.Name = "ctrlTab"
        Me.ctrlTab.SelectedIndex = 0
        Me.ctrlTab.Size = New System.Drawing.Size(564, 509)
        Me.ctrlTab.TabIndex = 30
        '
        'HändlerDaten
        '
        Me.HändlerDaten.Controls.Add(Me.btnAdresseSuchen)
        Me.HändlerDaten.Controls.Add(Me.AdresseAnzeigen)
        Me.HändlerDaten.Controls.Add(Me.Label7)
        Me.HändlerDaten.Controls.Add(Me.Label5)
        Me.HändlerDaten.Controls.Add(Me.Label4)
        Me.HändlerDaten.Controls.Add(Me.Label3)
        Me.HändlerDaten.Controls.Add(Me.Label2)
        Me.HändlerDaten.Controls.Add(Me.Label1)
        Me.HändlerDaten.Controls.Add(Me.Sortierung)
        Me.HändlerDaten.Controls.Add(Me.NummerBeiUns)
        Me.HändlerDaten.Controls.Add(Me.NummerBeiLieferant)
        Me.HändlerDaten.Controls.Add(Me.AnzeigeName)
        Me.HändlerDaten.Controls.Add(Me.HKZ_Name)
        Me.HändlerDaten.Controls.Add(Me.Nummer)
        Me.HändlerDaten.Controls.Add(Me.KundenNummer)
        Me.HändlerDaten.Location = New System.Drawing.Point(4, 22)
        Me.HändlerDaten.Name = "HändlerDaten"
        Me.HändlerDaten.Padding = New System.Windows.Forms.Padding(3)
        Me.HändlerDaten.Size = New System.Drawing.Size(556, 483)
        Me.HändlerDaten.TabIndex = 0
        Me.HändlerDaten.Text = "Händler"
        Me.HändlerDaten.UseVisualStyleBackColor = True
        '
        'btnAdresseSuchen
        '
        Me.btnAdresseSuchen.Image = CType(resources.GetObject("btnAdresseSuchen.Image"), System.Drawing.Image)
        Me.btnAdresseSuchen.Location = New System.Drawing.Point(310, 166)
        Me.btnAdresseSuchen.Name = "btnAdresseSuchen"
        Me.btnAdresseSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnAdresseSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAdresseSuchen.EvrovanClickOnEnter = False
        Me.btnAdresseSuchen.EvrovanImageKey = "Suchen"
        Me.btnAdresseSuchen.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnAdresseSuchen, "Ruft das Adressen-Such-Fenster auf")
        Me.btnAdresseSuchen.UseVisualStyleBackColor = True
        '
        'AdresseAnzeigen
        '
        Me.AdresseAnzeigen.Location = New System.Drawing.Point(161, 199)
        Me.AdresseAnzeigen.Multiline = True
        Me.AdresseAnzeigen.Name = "AdresseAnzeigen"
        Me.AdresseAnzeigen.ReadOnly = True
        Me.AdresseAnzeigen.Size = New System.Drawing.Size(143, 106)
        Me.AdresseAnzeigen.EvrovanDataBoundProzentBox = False
        Me.AdresseAnzeigen.EvrovanFormatEnabled = False
        Me.AdresseAnzeigen.EvrovanFormatString = "#,##0.00"
        Me.AdresseAnzeigen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.AdresseAnzeigen.EvrovanOnFocusCursorOnTextEnd = False
        Me.AdresseAnzeigen.EvrovanOnFocusTextSelected = False
        Me.AdresseAnzeigen.EvrovanProzentAusgabeAktivieren = False
        Me.AdresseAnzeigen.EvrovanProzentText = "0,00000"
        Me.AdresseAnzeigen.EvrovanSetDefaultValue = True
        Me.AdresseAnzeigen.EvrovanWinContextMenuEnabled = True
        Me.AdresseAnzeigen.TabIndex = 43
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(75, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Sortierung:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(47, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Nummer bei uns:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(26, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Nummer bei Lieferant:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(85, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Adresse:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(95, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(51, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Händler (HKZ):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Sortierung
        '
        Me.Sortierung.Location = New System.Drawing.Point(161, 144)
        Me.Sortierung.Name = "Sortierung"
        Me.Sortierung.ReadOnly = True
        Me.Sortierung.Size = New System.Drawing.Size(143, 20)
        Me.Sortierung.EvrovanDataBoundProzentBox = False
        Me.Sortierung.EvrovanFormatEnabled = False
        Me.Sortierung.EvrovanFormatString = "#,##0.00"
        Me.Sortierung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Sortierung.EvrovanOnFocusCursorOnTextEnd = False
        Me.Sortierung.EvrovanOnFocusTextSelected = False
        Me.Sortierung.EvrovanProzentAusgabeAktivieren = False
        Me.Sortierung.EvrovanProzentText = "0,00000"
        Me.Sortierung.EvrovanSetDefaultValue = True
        Me.Sortierung.EvrovanWinContextMenuEnabled = True
        Me.Sortierung.TabIndex = 6
        '
        'NummerBeiUns
        '
        Me.NummerBeiUns.Location = New System.Drawing.Point(161, 116)
        Me.NummerBeiUns.Name = "NummerBeiUns"
        Me.NummerBeiUns.ReadOnly = True
        Me.NummerBeiUns.Size = New System.Drawing.Size(143, 20)
        Me.NummerBeiUns.EvrovanDataBoundProzentBox = False
        Me.NummerBeiUns.EvrovanFormatEnabled = False
        Me.NummerBeiUns.EvrovanFormatString = "#,##0.00"
        Me.NummerBeiUns.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.NummerBeiUns.EvrovanOnFocusCursorOnTextEnd = False
        Me.NummerBeiUns.EvrovanOnFocusTextSelected = False
        Me.NummerBeiUns.EvrovanProzentAusgabeAktivieren = False
        Me.NummerBeiUns.EvrovanProzentText = "0,00000"
        Me.NummerBeiUns.EvrovanSetDefaultValue = True
        Me.NummerBeiUns.EvrovanWinContextMenuEnabled = True
        Me.NummerBeiUns.TabIndex = 5
        '
        'NummerBeiLieferant
        '
        Me.NummerBeiLieferant.Location = New System.Drawing.Point(161, 90)
        Me.NummerBeiLieferant.Name = "NummerBeiLieferant"
        Me.NummerBeiLieferant.ReadOnly = True
        Me.NummerBeiLieferant.Size = New System.Drawing.Size(143, 20)
        Me.NummerBeiLieferant.EvrovanDataBoundProzentBox = False
        Me.NummerBeiLieferant.EvrovanFormatEnabled = False
        Me.NummerBeiLieferant.EvrovanFormatString = "#,##0.00"
        Me.NummerBeiLieferant.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.NummerBeiLieferant.EvrovanOnFocusCursorOnTextEnd = False
        Me.NummerBeiLieferant.EvrovanOnFocusTextSelected = False
        Me.NummerBeiLieferant.EvrovanProzentAusgabeAktivieren = False
        Me.NummerBeiLieferant.EvrovanProzentText = "0,00000"
        Me.NummerBeiLieferant.EvrovanSetDefaultValue = True
        Me.NummerBeiLieferant.EvrovanWinContextMenuEnabled = True
        Me.NummerBeiLieferant.TabIndex = 4
        '
        'AnzeigeName
        '
        Me.AnzeigeName.Location = New System.Drawing.Point(161, 170)
        Me.AnzeigeName.Name = "AnzeigeName"
        Me.AnzeigeName.ReadOnly = True
        Me.AnzeigeName.Size = New System.Drawing.Size(143, 20)
        Me.AnzeigeName.EvrovanDataBoundProzentBox = False
        Me.AnzeigeName.EvrovanFormatEnabled = False
        Me.AnzeigeName.EvrovanFormatString = "#,##0.00"
        Me.AnzeigeName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.AnzeigeName.EvrovanOnFocusCursorOnTextEnd = False
        Me.AnzeigeName.EvrovanOnFocusTextSelected = False
        Me.AnzeigeName.EvrovanProzentAusgabeAktivieren = False
        Me.AnzeigeName.EvrovanProzentText = "0,00000"
        Me.AnzeigeName.EvrovanSetDefaultValue = True
        Me.AnzeigeName.EvrovanWinContextMenuEnabled = True
        Me.AnzeigeName.TabIndex = 7
        '
        'HKZ_Name
        '
        Me.HKZ_Name.Location = New System.Drawing.Point(161, 65)
        Me.HKZ_Name.Name = "HKZ_Name"
        Me.HKZ_Name.ReadOnly = True
        Me.HKZ_Name.Size = New System.Drawing.Size(143, 20)
        Me.HKZ_Name.EvrovanDataBoundProzentBox = False
        Me.HKZ_Name.EvrovanFormatEnabled = False
        Me.HKZ_Name.EvrovanFormatString = "#,##0.00"
        Me.HKZ_Name.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.HKZ_Name.EvrovanOnFocusCursorOnTextEnd = False
        Me.HKZ_Name.EvrovanOnFocusTextSelected = False
        Me.HKZ_Name.EvrovanProzentAusgabeAktivieren = False
        Me.HKZ_Name.EvrovanProzentText = "0,00000"
        Me.HKZ_Name.EvrovanSetDefaultValue = True
        Me.HKZ_Name.EvrovanWinContextMenuEnabled = True
        Me.HKZ_Name.TabIndex = 2
        '
        'Nummer
        '
        Me.Nummer.Location = New System.Drawing.Point(161, 39)
        Me.Nummer.MaxLength = 4
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        Me.Nummer.Size = New System.Drawing.Size(143, 20)
        Me.Nummer.EvrovanDataBoundProzentBox = False
        Me.Nummer.EvrovanFormatEnabled = False
        Me.Nummer.EvrovanFormatString = "#,##0.00"
        Me.Nummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Nummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.Nummer.EvrovanOnFocusTextSelected = False
        Me.Nummer.EvrovanProzentAusgabeAktivieren = False
        Me.Nummer.EvrovanProzentText = "0,00000"
        Me.Nummer.EvrovanSetDefaultValue = True
        Me.Nummer.EvrovanWinContextMenuEnabled = True
        Me.Nummer.TabIndex = 1
        '
        'KundenNummer
        '
        Me.KundenNummer.Location = New System.Drawing.Point(294, 221)
        Me.KundenNummer.Name = "KundenNummer"
        Me.KundenNummer.ReadOnly = True
        Me.KundenNummer.Size = New System.Drawing.Size(10, 20)
        Me.KundenNummer.EvrovanDataBoundProzentBox = False
        Me.KundenNummer.EvrovanFormatEnabled = False
        Me.KundenNummer.EvrovanFormatString = "#,##0.00"
        Me.KundenNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.KundenNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.KundenNummer.EvrovanOnFocusTextSelected = False
        Me.KundenNummer.EvrovanProzentAusgabeAktivieren = False
        Me.KundenNummer.EvrovanProzentText = "0,00000"
        Me.KundenNummer.EvrovanSetDefaultValue = True
        Me.KundenNummer.EvrovanWinContextMenuEnabled = True
        Me.KundenNummer.TabIndex = 3
        Me.KundenNummer.Visible = False
        '
        'tabOnline
        '
        Me.tabOnline.Controls.Add(Me.grpPasswort)
        Me.tabOnline.Controls.Add(Me.WebFirmaWeg)
        Me.tabOnline.Controls.Add(Me.WebFirmaDazu)
        Me.tabOnline.Controls.Add(Me.lblOnlineHändler)
        Me.tabOnline.Controls.Add(Me.grdWebFirmen)
        Me.tabOnline.Location = New System.Drawing.Point(4, 22)
        Me.tabOnline.Name = "tabOnline"
        Me.tabOnline.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOnline.Size = New System.Drawing.Size(556, 483)
        Me.tabOnline.TabIndex = 1
        Me.tabOnline.Text = "Online"
        Me.tabOnline.UseVisualStyleBackColor = True
        '
        'grpPasswort
        '
        Me.grpPasswort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPasswort.Controls.Add(Me.btnManuelleFirma)
        Me.grpPasswort.Controls.Add(Me.Label16)
        Me.grpPasswort.Controls.Add(Me.tbxFirmennummer)
        Me.grpPasswort.Controls.Add(Me.Label15)
        Me.grpPasswort.Controls.Add(Me.cbxLokalerBenutzer)
        Me.grpPasswort.Controls.Add(Me.Label11)
        Me.grpPasswort.Controls.Add(Me.tbxBezeichnung)
        Me.grpPasswort.Controls.Add(Me.tbxIDSKdName)
        Me.grpPasswort.Controls.Add(Me.tbxIDSKdNr)
        Me.grpPasswort.Controls.Add(Me.Label13)
        Me.grpPasswort.Controls.Add(Me.tbxDatanormKdName)
        Me.grpPasswort.Controls.Add(Me.Label12)
        Me.grpPasswort.Controls.Add(Me.tbxDatanormKdNr)
        Me.grpPasswort.Controls.Add(Me.btnTestDatanorm)
        Me.grpPasswort.Controls.Add(Me.Passwort_IDSSetzen)
        Me.grpPasswort.Controls.Add(Me.Label10)
        Me.grpPasswort.Controls.Add(Me.lblDatanorm)
        Me.grpPasswort.Controls.Add(Me.tbxPasswort_IDSWieder)
        Me.grpPasswort.Controls.Add(Me.tbxPasswort_IDS)
        Me.grpPasswort.Controls.Add(Me.Label9)
        Me.grpPasswort.Controls.Add(Me.tbxPasswortWieder)
        Me.grpPasswort.Controls.Add(Me.lblPasswort)
        Me.grpPasswort.Controls.Add(Me.tbxPasswort)
        Me.grpPasswort.Location = New System.Drawing.Point(6, 186)
        Me.grpPasswort.Name = "grpPasswort"
        Me.grpPasswort.Size = New System.Drawing.Size(544, 291)
        Me.grpPasswort.EvrovanScalingEnabled = True
        Me.grpPasswort.TabIndex = 0
        Me.grpPasswort.TabStop = False
        Me.grpPasswort.Text = "Passwort setzen / Zugang testen"
        '
        'btnManuelleFirma
        '
        Me.btnManuelleFirma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnManuelleFirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManuelleFirma.Location = New System.Drawing.Point(282, 15)
        Me.btnManuelleFirma.Name = "btnManuelleFirma"
        Me.btnManuelleFirma.Size = New System.Drawing.Size(105, 32)
        Me.btnManuelleFirma.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnManuelleFirma.EvrovanClickOnEnter = False
        Me.btnManuelleFirma.EvrovanImageKey = ""
        Me.btnManuelleFirma.TabIndex = 36
        Me.btnManuelleFirma.Text = "manuell anlegen"
        Me.btnManuelleFirma.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnManuelleFirma, "Fügt eine weiter WEB Firma dem Händler zu")
        Me.btnManuelleFirma.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(43, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 19)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Firmennummer"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxFirmennummer
        '
        Me.tbxFirmennummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxFirmennummer.Location = New System.Drawing.Point(149, 27)
        Me.tbxFirmennummer.Name = "tbxFirmennummer"
        Me.tbxFirmennummer.ReadOnly = True
        Me.tbxFirmennummer.Size = New System.Drawing.Size(105, 20)
        Me.tbxFirmennummer.EvrovanDataBoundProzentBox = False
        Me.tbxFirmennummer.EvrovanFormatEnabled = False
        Me.tbxFirmennummer.EvrovanFormatString = "#,##0.00"
        Me.tbxFirmennummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxFirmennummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxFirmennummer.EvrovanOnFocusTextSelected = False
        Me.tbxFirmennummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxFirmennummer.EvrovanProzentText = "0,00000"
        Me.tbxFirmennummer.EvrovanSetDefaultValue = True
        Me.tbxFirmennummer.EvrovanWinContextMenuEnabled = True
        Me.tbxFirmennummer.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(43, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 19)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "Lokaler Benutzer"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxLokalerBenutzer
        '
        Me.cbxLokalerBenutzer.FormattingEnabled = True
        Me.cbxLokalerBenutzer.Location = New System.Drawing.Point(149, 79)
        Me.cbxLokalerBenutzer.Name = "cbxLokalerBenutzer"
        Me.cbxLokalerBenutzer.Size = New System.Drawing.Size(238, 21)
        Me.cbxLokalerBenutzer.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(43, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 19)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Bezeichnung"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxBezeichnung
        '
        Me.tbxBezeichnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxBezeichnung.Location = New System.Drawing.Point(149, 53)
        Me.tbxBezeichnung.Name = "tbxBezeichnung"
        Me.tbxBezeichnung.ReadOnly = True
        Me.tbxBezeichnung.Size = New System.Drawing.Size(238, 20)
        Me.tbxBezeichnung.EvrovanDataBoundProzentBox = False
        Me.tbxBezeichnung.EvrovanFormatEnabled = False
        Me.tbxBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.tbxBezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBezeichnung.EvrovanOnFocusTextSelected = False
        Me.tbxBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBezeichnung.EvrovanProzentText = "0,00000"
        Me.tbxBezeichnung.EvrovanSetDefaultValue = True
        Me.tbxBezeichnung.EvrovanWinContextMenuEnabled = True
        Me.tbxBezeichnung.TabIndex = 1
        '
        'tbxIDSKdName
        '
        Me.tbxIDSKdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxIDSKdName.Location = New System.Drawing.Point(282, 169)
        Me.tbxIDSKdName.Name = "tbxIDSKdName"
        Me.tbxIDSKdName.ReadOnly = True
        Me.tbxIDSKdName.Size = New System.Drawing.Size(105, 20)
        Me.tbxIDSKdName.EvrovanDataBoundProzentBox = False
        Me.tbxIDSKdName.EvrovanFormatEnabled = False
        Me.tbxIDSKdName.EvrovanFormatString = "#,##0.00"
        Me.tbxIDSKdName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxIDSKdName.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxIDSKdName.EvrovanOnFocusTextSelected = False
        Me.tbxIDSKdName.EvrovanProzentAusgabeAktivieren = False
        Me.tbxIDSKdName.EvrovanProzentText = "0,00000"
        Me.tbxIDSKdName.EvrovanSetDefaultValue = True
        Me.tbxIDSKdName.EvrovanWinContextMenuEnabled = True
        Me.tbxIDSKdName.TabIndex = 9
        '
        'tbxIDSKdNr
        '
        Me.tbxIDSKdNr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxIDSKdNr.Location = New System.Drawing.Point(282, 143)
        Me.tbxIDSKdNr.Name = "tbxIDSKdNr"
        Me.tbxIDSKdNr.ReadOnly = True
        Me.tbxIDSKdNr.Size = New System.Drawing.Size(105, 20)
        Me.tbxIDSKdNr.EvrovanDataBoundProzentBox = False
        Me.tbxIDSKdNr.EvrovanFormatEnabled = False
        Me.tbxIDSKdNr.EvrovanFormatString = "#,##0.00"
        Me.tbxIDSKdNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxIDSKdNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxIDSKdNr.EvrovanOnFocusTextSelected = False
        Me.tbxIDSKdNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxIDSKdNr.EvrovanProzentText = "0,00000"
        Me.tbxIDSKdNr.EvrovanSetDefaultValue = True
        Me.tbxIDSKdNr.EvrovanWinContextMenuEnabled = True
        Me.tbxIDSKdNr.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.Location = New System.Drawing.Point(43, 170)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 19)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Benutzer"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxDatanormKdName
        '
        Me.tbxDatanormKdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxDatanormKdName.Location = New System.Drawing.Point(149, 170)
        Me.tbxDatanormKdName.Name = "tbxDatanormKdName"
        Me.tbxDatanormKdName.ReadOnly = True
        Me.tbxDatanormKdName.Size = New System.Drawing.Size(105, 20)
        Me.tbxDatanormKdName.EvrovanDataBoundProzentBox = False
        Me.tbxDatanormKdName.EvrovanFormatEnabled = False
        Me.tbxDatanormKdName.EvrovanFormatString = "#,##0.00"
        Me.tbxDatanormKdName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDatanormKdName.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDatanormKdName.EvrovanOnFocusTextSelected = False
        Me.tbxDatanormKdName.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDatanormKdName.EvrovanProzentText = "0,00000"
        Me.tbxDatanormKdName.EvrovanSetDefaultValue = True
        Me.tbxDatanormKdName.EvrovanWinContextMenuEnabled = True
        Me.tbxDatanormKdName.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(43, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 19)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "Kundennummer"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxDatanormKdNr
        '
        Me.tbxDatanormKdNr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxDatanormKdNr.Location = New System.Drawing.Point(149, 144)
        Me.tbxDatanormKdNr.Name = "tbxDatanormKdNr"
        Me.tbxDatanormKdNr.ReadOnly = True
        Me.tbxDatanormKdNr.Size = New System.Drawing.Size(105, 20)
        Me.tbxDatanormKdNr.EvrovanDataBoundProzentBox = False
        Me.tbxDatanormKdNr.EvrovanFormatEnabled = False
        Me.tbxDatanormKdNr.EvrovanFormatString = "#,##0.00"
        Me.tbxDatanormKdNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDatanormKdNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDatanormKdNr.EvrovanOnFocusTextSelected = False
        Me.tbxDatanormKdNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDatanormKdNr.EvrovanProzentText = "0,00000"
        Me.tbxDatanormKdNr.EvrovanSetDefaultValue = True
        Me.tbxDatanormKdNr.EvrovanWinContextMenuEnabled = True
        Me.tbxDatanormKdNr.TabIndex = 3
        '
        'btnTestDatanorm
        '
        Me.btnTestDatanorm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTestDatanorm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTestDatanorm.Location = New System.Drawing.Point(149, 250)
        Me.btnTestDatanorm.Name = "btnTestDatanorm"
        Me.btnTestDatanorm.Size = New System.Drawing.Size(105, 32)
        Me.btnTestDatanorm.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTestDatanorm.EvrovanClickOnEnter = False
        Me.btnTestDatanorm.EvrovanImageKey = ""
        Me.btnTestDatanorm.TabIndex = 7
        Me.btnTestDatanorm.Text = "Testen/Speichern"
        Me.btnTestDatanorm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnTestDatanorm, "Testet den Zugang für Datanorm  und speichert die  Daten")
        Me.btnTestDatanorm.UseVisualStyleBackColor = True
        '
        'Passwort_IDSSetzen
        '
        Me.Passwort_IDSSetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Passwort_IDSSetzen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Passwort_IDSSetzen.Location = New System.Drawing.Point(282, 250)
        Me.Passwort_IDSSetzen.Name = "Passwort_IDSSetzen"
        Me.Passwort_IDSSetzen.Size = New System.Drawing.Size(105, 32)
        Me.Passwort_IDSSetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Passwort_IDSSetzen.EvrovanClickOnEnter = False
        Me.Passwort_IDSSetzen.EvrovanImageKey = ""
        Me.Passwort_IDSSetzen.TabIndex = 12
        Me.Passwort_IDSSetzen.Text = "Testen/Speichern"
        Me.Passwort_IDSSetzen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Passwort_IDSSetzen, "Testet den Zugang für IDS und speichert die  Daten")
        Me.Passwort_IDSSetzen.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(279, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 19)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "IDS"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDatanorm
        '
        Me.lblDatanorm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDatanorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatanorm.Location = New System.Drawing.Point(146, 122)
        Me.lblDatanorm.Name = "lblDatanorm"
        Me.lblDatanorm.Size = New System.Drawing.Size(100, 19)
        Me.lblDatanorm.TabIndex = 0
        Me.lblDatanorm.Text = "Datanorm"
        Me.lblDatanorm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbxPasswort_IDSWieder
        '
        Me.tbxPasswort_IDSWieder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxPasswort_IDSWieder.Location = New System.Drawing.Point(282, 223)
        Me.tbxPasswort_IDSWieder.Name = "tbxPasswort_IDSWieder"
        Me.tbxPasswort_IDSWieder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPasswort_IDSWieder.ReadOnly = True
        Me.tbxPasswort_IDSWieder.Size = New System.Drawing.Size(105, 20)
        Me.tbxPasswort_IDSWieder.EvrovanDataBoundProzentBox = False
        Me.tbxPasswort_IDSWieder.EvrovanFormatEnabled = False
        Me.tbxPasswort_IDSWieder.EvrovanFormatString = "#,##0.00"
        Me.tbxPasswort_IDSWieder.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPasswort_IDSWieder.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPasswort_IDSWieder.EvrovanOnFocusTextSelected = False
        Me.tbxPasswort_IDSWieder.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPasswort_IDSWieder.EvrovanProzentText = "0,00000"
        Me.tbxPasswort_IDSWieder.EvrovanSetDefaultValue = True
        Me.tbxPasswort_IDSWieder.EvrovanWinContextMenuEnabled = True
        Me.tbxPasswort_IDSWieder.TabIndex = 11
        Me.tbxPasswort_IDSWieder.UseSystemPasswordChar = True
        '
        'tbxPasswort_IDS
        '
        Me.tbxPasswort_IDS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxPasswort_IDS.Location = New System.Drawing.Point(282, 198)
        Me.tbxPasswort_IDS.Name = "tbxPasswort_IDS"
        Me.tbxPasswort_IDS.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPasswort_IDS.ReadOnly = True
        Me.tbxPasswort_IDS.Size = New System.Drawing.Size(105, 20)
        Me.tbxPasswort_IDS.EvrovanDataBoundProzentBox = False
        Me.tbxPasswort_IDS.EvrovanFormatEnabled = False
        Me.tbxPasswort_IDS.EvrovanFormatString = "#,##0.00"
        Me.tbxPasswort_IDS.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPasswort_IDS.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPasswort_IDS.EvrovanOnFocusTextSelected = False
        Me.tbxPasswort_IDS.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPasswort_IDS.EvrovanProzentText = "0,00000"
        Me.tbxPasswort_IDS.EvrovanSetDefaultValue = True
        Me.tbxPasswort_IDS.EvrovanWinContextMenuEnabled = True
        Me.tbxPasswort_IDS.TabIndex = 10
        Me.tbxPasswort_IDS.UseSystemPasswordChar = True
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(12, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 19)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Passwort wiederholen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxPasswortWieder
        '
        Me.tbxPasswortWieder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxPasswortWieder.Location = New System.Drawing.Point(149, 224)
        Me.tbxPasswortWieder.Name = "tbxPasswortWieder"
        Me.tbxPasswortWieder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPasswortWieder.ReadOnly = True
        Me.tbxPasswortWieder.Size = New System.Drawing.Size(105, 20)
        Me.tbxPasswortWieder.EvrovanDataBoundProzentBox = False
        Me.tbxPasswortWieder.EvrovanFormatEnabled = False
        Me.tbxPasswortWieder.EvrovanFormatString = "#,##0.00"
        Me.tbxPasswortWieder.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPasswortWieder.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPasswortWieder.EvrovanOnFocusTextSelected = False
        Me.tbxPasswortWieder.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPasswortWieder.EvrovanProzentText = "0,00000"
        Me.tbxPasswortWieder.EvrovanSetDefaultValue = True
        Me.tbxPasswortWieder.EvrovanWinContextMenuEnabled = True
        Me.tbxPasswortWieder.TabIndex = 6
        Me.tbxPasswortWieder.UseSystemPasswordChar = True
        '
        'lblPasswort
        '
        Me.lblPasswort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPasswort.Location = New System.Drawing.Point(43, 198)
        Me.lblPasswort.Name = "lblPasswort"
        Me.lblPasswort.Size = New System.Drawing.Size(100, 19)
        Me.lblPasswort.TabIndex = 1
        Me.lblPasswort.Text = "Passwort"
        Me.lblPasswort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxPasswort
        '
        Me.tbxPasswort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxPasswort.Location = New System.Drawing.Point(149, 198)
        Me.tbxPasswort.Name = "tbxPasswort"
        Me.tbxPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPasswort.ReadOnly = True
        Me.tbxPasswort.Size = New System.Drawing.Size(105, 20)
        Me.tbxPasswort.EvrovanDataBoundProzentBox = False
        Me.tbxPasswort.EvrovanFormatEnabled = False
        Me.tbxPasswort.EvrovanFormatString = "#,##0.00"
        Me.tbxPasswort.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPasswort.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPasswort.EvrovanOnFocusTextSelected = False
        Me.tbxPasswort.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPasswort.EvrovanProzentText = "0,00000"
        Me.tbxPasswort.EvrovanSetDefaultValue = True
        Me.tbxPasswort.EvrovanWinContextMenuEnabled = True
        Me.tbxPasswort.TabIndex = 5
        Me.tbxPasswort.UseSystemPasswordChar = True
        '
        'WebFirmaWeg
        '
        Me.WebFirmaWeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WebFirmaWeg.Image = CType(resources.GetObject("WebFirmaWeg.Image"), System.Drawing.Image)
        Me.WebFirmaWeg.Location = New System.Drawing.Point(38, 156)
        Me.WebFirmaWeg.Name = "WebFirmaWeg"
        Me.WebFirmaWeg.Size = New System.Drawing.Size(26, 24)
        Me.WebFirmaWeg.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.WebFirmaWeg.EvrovanClickOnEnter = False
        Me.WebFirmaWeg.EvrovanImageKey = "Minus"
        Me.WebFirmaWeg.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.WebFirmaWeg, "Löscht eine zugewiesen WEB Firma bei diesem Händler")
        Me.WebFirmaWeg.UseVisualStyleBackColor = True
        '
        'WebFirmaDazu
        '
        Me.WebFirmaDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WebFirmaDazu.Image = CType(resources.GetObject("WebFirmaDazu.Image"), System.Drawing.Image)
        Me.WebFirmaDazu.Location = New System.Drawing.Point(6, 156)
        Me.WebFirmaDazu.Name = "WebFirmaDazu"
        Me.WebFirmaDazu.Size = New System.Drawing.Size(26, 24)
        Me.WebFirmaDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.WebFirmaDazu.EvrovanClickOnEnter = False
        Me.WebFirmaDazu.EvrovanImageKey = "Plus"
        Me.WebFirmaDazu.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.WebFirmaDazu, "Fügt eine weiter WEB Firma dem Händler zu")
        Me.WebFirmaDazu.UseVisualStyleBackColor = True
        '
        'lblOnlineHändler
        '
        Me.lblOnlineHändler.AutoSize = True
        Me.lblOnlineHändler.Location = New System.Drawing.Point(3, 13)
        Me.lblOnlineHändler.Name = "lblOnlineHändler"
        Me.lblOnlineHändler.Size = New System.Drawing.Size(97, 13)
        Me.lblOnlineHändler.TabIndex = 1
        Me.lblOnlineHändler.Text = "EVROVAN WEB Firmen"
        '
        'grdWebFirmen
        '
        Me.grdWebFirmen.AllowDrop = True
        Me.grdWebFirmen.AllowUserToAddRows = False
        Me.grdWebFirmen.AllowUserToResizeRows = False
        Me.grdWebFirmen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWebFirmen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEvrovanBenutzer, Me.colID, Me.colHKZ, Me.colFirmenNummer, Me.colFirmenBez, Me.colKundenNummer, Me.colBenutzer, Me.colPasswort_Vorhanden, Me.colWarenkorb, Me.colKundenNummer_IDS, Me.colBenutzer_IDS, Me.colPasswort_IDS_Vorhanden})
        Me.grdWebFirmen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdWebFirmen.Location = New System.Drawing.Point(6, 29)
        Me.grdWebFirmen.MultiSelect = False
        Me.grdWebFirmen.Name = "grdWebFirmen"
        Me.grdWebFirmen.ReadOnly = True
        Me.grdWebFirmen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWebFirmen.Size = New System.Drawing.Size(544, 121)
        Me.grdWebFirmen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdWebFirmen.EvrovanDGVEditColumns = Nothing
        Me.grdWebFirmen.EvrovanDGVRegistryKey = "Artikel_Händler_WebFirmen"
        Me.grdWebFirmen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdWebFirmen.TabIndex = 0
        '
        'colEvrovanBenutzer
        '
        Me.colEvrovanBenutzer.DataPropertyName = "Evrovan_Benutzer"
        Me.colEvrovanBenutzer.HeaderText = "LokalerBenutzer"
        Me.colEvrovanBenutzer.Name = "colEvrovanBenutzer"
        Me.colEvrovanBenutzer.ReadOnly = True
        Me.colEvrovanBenutzer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEvrovanBenutzer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colHKZ
        '
        Me.colHKZ.DataPropertyName = "HKZ"
        Me.colHKZ.HeaderText = "HKZ"
        Me.colHKZ.Name = "colHKZ"
        Me.colHKZ.ReadOnly = True
        Me.colHKZ.Visible = False
        '
        'colFirmenNummer
        '
        Me.colFirmenNummer.DataPropertyName = "Firmennummer"
        Me.colFirmenNummer.HeaderText = "Firmennummer"
        Me.colFirmenNummer.Name = "colFirmenNummer"
        Me.colFirmenNummer.ReadOnly = True
        '
        'colFirmenBez
        '
        Me.colFirmenBez.DataPropertyName = "FirmenBez"
        Me.colFirmenBez.HeaderText = "Bezeichnung"
        Me.colFirmenBez.Name = "colFirmenBez"
        Me.colFirmenBez.ReadOnly = True
        '
        'colKundenNummer
        '
        Me.colKundenNummer.DataPropertyName = "Kundennummer"
        Me.colKundenNummer.HeaderText = "Kundennummer"
        Me.colKundenNummer.Name = "colKundenNummer"
        Me.colKundenNummer.ReadOnly = True
        '
        'colBenutzer
        '
        Me.colBenutzer.DataPropertyName = "Benutzer"
        Me.colBenutzer.HeaderText = "Benutzer"
        Me.colBenutzer.Name = "colBenutzer"
        Me.colBenutzer.ReadOnly = True
        '
        'colPasswort_Vorhanden
        '
        Me.colPasswort_Vorhanden.DataPropertyName = "Passwort_Vorhanden"
        Me.colPasswort_Vorhanden.HeaderText = "Passwort"
        Me.colPasswort_Vorhanden.Name = "colPasswort_Vorhanden"
        Me.colPasswort_Vorhanden.ReadOnly = True
        '
        'colWarenkorb
        '
        Me.colWarenkorb.DataPropertyName = "Warenkorb"
        Me.colWarenkorb.HeaderText = "Warenkorb"
        Me.colWarenkorb.Name = "colWarenkorb"
        Me.colWarenkorb.ReadOnly = True
        '
        'colKundenNummer_IDS
        '
        Me.colKundenNummer_IDS.DataPropertyName = "Kundennummer_IDS"
        Me.colKundenNummer_IDS.HeaderText = "Kunde_IDS"
        Me.colKundenNummer_IDS.Name = "colKundenNummer_IDS"
        Me.colKundenNummer_IDS.ReadOnly = True
        '
        'colBenutzer_IDS
        '
        Me.colBenutzer_IDS.DataPropertyName = "Benutzer_IDS"
        Me.colBenutzer_IDS.HeaderText = "Benutzer_IDS"
        Me.colBenutzer_IDS.Name = "colBenutzer_IDS"
        Me.colBenutzer_IDS.ReadOnly = True
        '
        'colPasswort_IDS_Vorhanden
        '
        Me.colPasswort_IDS_Vorhanden.DataPropertyName = "Passwort_IDS_Vorhanden"
        Me.colPasswort_IDS_Vorhanden.HeaderText = "Passwort_IDS"
        Me.colPasswort_IDS_Vorhanden.Name = "colPasswort_IDS_Vorhanden"
        Me.colPasswort_IDS_Vorhanden.ReadOnly = True
        '
        'VorgabenLesen
        '
        Me.VorgabenLesen.Controls.Add(Me.Pfad_Suchen)
        Me.VorgabenLesen.Controls.Add(Me.DataVorgabenlesen)
        Me.VorgabenLesen.Controls.Add(Me.Label25)
        Me.VorgabenLesen.Controls.Add(Me.Data_MitHistorie)
        Me.VorgabenLesen.Controls.Add(Me.Label24)
        Me.VorgabenLesen.Controls.Add(Me.Data_FaktorLohnÄndern)
        Me.VorgabenLesen.Controls.Add(Me.Label23)
        Me.VorgabenLesen.Controls.Add(Me.Data_LohnMinutenErsetzen)
        Me.VorgabenLesen.Controls.Add(Me.Label22)
        Me.VorgabenLesen.Controls.Add(Me.Data_GesperrtePreiseNichtÄndern)
        Me.VorgabenLesen.Controls.Add(Me.Label21)
        Me.VorgabenLesen.Controls.Add(Me.Data_KurztextÄndern)
        Me.VorgabenLesen.Controls.Add(Me.Label20)
        Me.VorgabenLesen.Controls.Add(Me.Data_MatchcodeÄndern)
        Me.VorgabenLesen.Controls.Add(Me.Label18)
        Me.VorgabenLesen.Controls.Add(Me.Data_LagerLöschen)
        Me.VorgabenLesen.Controls.Add(Me.Label14)
        Me.VorgabenLesen.Controls.Add(Me.ProzAbweichung)
        Me.VorgabenLesen.Controls.Add(Me.Label6)
        Me.VorgabenLesen.Controls.Add(Me.NettoPreiseLöschen)
        Me.VorgabenLesen.Controls.Add(Me.Label8)
        Me.VorgabenLesen.Controls.Add(Me.LetzteDatanormDatei)
        Me.VorgabenLesen.Controls.Add(Me.Label19)
        Me.VorgabenLesen.Controls.Add(Me.DatanormPfad)
        Me.VorgabenLesen.Location = New System.Drawing.Point(4, 22)
        Me.VorgabenLesen.Name = "VorgabenLesen"
        Me.VorgabenLesen.Padding = New System.Windows.Forms.Padding(3)
        Me.VorgabenLesen.Size = New System.Drawing.Size(556, 483)
        Me.VorgabenLesen.TabIndex = 2
        Me.VorgabenLesen.Text = "Datanorm"
        Me.VorgabenLesen.UseVisualStyleBackColor = True
        '
        'Pfad_Suchen
        '
        Me.Pfad_Suchen.Image = CType(resources.GetObject("Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Pfad_Suchen.Location = New System.Drawing.Point(390, 35)
        Me.Pfad_Suchen.Name = "Pfad_Suchen"
        Me.Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Pfad_Suchen.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.Pfad_Suchen, "Öffent den Explorer zur Verzeichnis-Auswahl")
        Me.Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'DataVorgabenlesen
        '
        Me.DataVorgabenlesen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DataVorgabenlesen.Location = New System.Drawing.Point(210, 275)
        Me.DataVorgabenlesen.Name = "DataVorgabenlesen"
        Me.DataVorgabenlesen.Size = New System.Drawing.Size(105, 32)
        Me.DataVorgabenlesen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.DataVorgabenlesen.EvrovanClickOnEnter = False
        Me.DataVorgabenlesen.EvrovanImageKey = ""
        Me.DataVorgabenlesen.TabIndex = 61
        Me.DataVorgabenlesen.Text = "Vorgaben lesen"
        Me.DataVorgabenlesen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.DataVorgabenlesen, "Besetzt die Datanormeinstellungen dieses Händlers mit den Vorgaben aus den Progra" & _
                "mmeinstellungen")
        Me.DataVorgabenlesen.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(13, 175)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(194, 21)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Artikelpreishistorie verwenden"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_MitHistorie
        '
        Me.Data_MitHistorie.AutoSize = True
        Me.Data_MitHistorie.Location = New System.Drawing.Point(210, 179)
        Me.Data_MitHistorie.Name = "Data_MitHistorie"
        Me.Data_MitHistorie.Size = New System.Drawing.Size(15, 14)
        Me.Data_MitHistorie.TabIndex = 59
        Me.Data_MitHistorie.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(93, 206)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(116, 13)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "Faktor für Lohnminuten"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_FaktorLohnÄndern
        '
        Me.Data_FaktorLohnÄndern.Location = New System.Drawing.Point(210, 203)
        Me.Data_FaktorLohnÄndern.Name = "Data_FaktorLohnÄndern"
        Me.Data_FaktorLohnÄndern.ReadOnly = True
        Me.Data_FaktorLohnÄndern.Size = New System.Drawing.Size(53, 20)
        Me.Data_FaktorLohnÄndern.EvrovanDataBoundProzentBox = False
        Me.Data_FaktorLohnÄndern.EvrovanFormatEnabled = False
        Me.Data_FaktorLohnÄndern.EvrovanFormatString = "#,##0.00"
        Me.Data_FaktorLohnÄndern.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Data_FaktorLohnÄndern.EvrovanOnFocusCursorOnTextEnd = False
        Me.Data_FaktorLohnÄndern.EvrovanOnFocusTextSelected = False
        Me.Data_FaktorLohnÄndern.EvrovanProzentAusgabeAktivieren = False
        Me.Data_FaktorLohnÄndern.EvrovanProzentText = "0,00000"
        Me.Data_FaktorLohnÄndern.EvrovanSetDefaultValue = True
        Me.Data_FaktorLohnÄndern.EvrovanWinContextMenuEnabled = True
        Me.Data_FaktorLohnÄndern.TabIndex = 57
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(15, 152)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(194, 21)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "Alle Lohnminuten ersetzen"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_LohnMinutenErsetzen
        '
        Me.Data_LohnMinutenErsetzen.AutoSize = True
        Me.Data_LohnMinutenErsetzen.Location = New System.Drawing.Point(210, 156)
        Me.Data_LohnMinutenErsetzen.Name = "Data_LohnMinutenErsetzen"
        Me.Data_LohnMinutenErsetzen.Size = New System.Drawing.Size(15, 14)
        Me.Data_LohnMinutenErsetzen.TabIndex = 55
        Me.Data_LohnMinutenErsetzen.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(15, 131)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(194, 21)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "Gesperrte Preise nicht ändern"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_GesperrtePreiseNichtÄndern
        '
        Me.Data_GesperrtePreiseNichtÄndern.AutoSize = True
        Me.Data_GesperrtePreiseNichtÄndern.Location = New System.Drawing.Point(210, 135)
        Me.Data_GesperrtePreiseNichtÄndern.Name = "Data_GesperrtePreiseNichtÄndern"
        Me.Data_GesperrtePreiseNichtÄndern.Size = New System.Drawing.Size(15, 14)
        Me.Data_GesperrtePreiseNichtÄndern.TabIndex = 53
        Me.Data_GesperrtePreiseNichtÄndern.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(12, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(194, 24)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Matchcode ersetzen"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_KurztextÄndern
        '
        Me.Data_KurztextÄndern.AutoSize = True
        Me.Data_KurztextÄndern.Location = New System.Drawing.Point(210, 90)
        Me.Data_KurztextÄndern.Name = "Data_KurztextÄndern"
        Me.Data_KurztextÄndern.Size = New System.Drawing.Size(15, 14)
        Me.Data_KurztextÄndern.TabIndex = 51
        Me.Data_KurztextÄndern.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(13, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(194, 21)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Artikelkurztext ändern"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_MatchcodeÄndern
        '
        Me.Data_MatchcodeÄndern.AutoSize = True
        Me.Data_MatchcodeÄndern.Location = New System.Drawing.Point(210, 113)
        Me.Data_MatchcodeÄndern.Name = "Data_MatchcodeÄndern"
        Me.Data_MatchcodeÄndern.Size = New System.Drawing.Size(15, 14)
        Me.Data_MatchcodeÄndern.TabIndex = 49
        Me.Data_MatchcodeÄndern.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(13, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(194, 20)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "auch Lagerartikel löschen"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Data_LagerLöschen
        '
        Me.Data_LagerLöschen.AutoSize = True
        Me.Data_LagerLöschen.Location = New System.Drawing.Point(210, 66)
        Me.Data_LagerLöschen.Name = "Data_LagerLöschen"
        Me.Data_LagerLöschen.Size = New System.Drawing.Size(15, 14)
        Me.Data_LagerLöschen.TabIndex = 47
        Me.Data_LagerLöschen.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(115, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Abweichung in %"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProzAbweichung
        '
        Me.ProzAbweichung.Location = New System.Drawing.Point(210, 229)
        Me.ProzAbweichung.Name = "ProzAbweichung"
        Me.ProzAbweichung.ReadOnly = True
        Me.ProzAbweichung.Size = New System.Drawing.Size(53, 20)
        Me.ProzAbweichung.EvrovanDataBoundProzentBox = False
        Me.ProzAbweichung.EvrovanFormatEnabled = False
        Me.ProzAbweichung.EvrovanFormatString = "#,##0.00"
        Me.ProzAbweichung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ProzAbweichung.EvrovanOnFocusCursorOnTextEnd = False
        Me.ProzAbweichung.EvrovanOnFocusTextSelected = False
        Me.ProzAbweichung.EvrovanProzentAusgabeAktivieren = False
        Me.ProzAbweichung.EvrovanProzentText = "0,00000"
        Me.ProzAbweichung.EvrovanSetDefaultValue = True
        Me.ProzAbweichung.EvrovanWinContextMenuEnabled = True
        Me.ProzAbweichung.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(194, 27)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Nettopreise vor Preispflege löschen"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NettoPreiseLöschen
        '
        Me.NettoPreiseLöschen.AutoSize = True
        Me.NettoPreiseLöschen.Location = New System.Drawing.Point(210, 255)
        Me.NettoPreiseLöschen.Name = "NettoPreiseLöschen"
        Me.NettoPreiseLöschen.Size = New System.Drawing.Size(15, 14)
        Me.NettoPreiseLöschen.TabIndex = 26
        Me.NettoPreiseLöschen.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(92, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Letzte Datanormdatei:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LetzteDatanormDatei
        '
        Me.LetzteDatanormDatei.Location = New System.Drawing.Point(95, 368)
        Me.LetzteDatanormDatei.Multiline = True
        Me.LetzteDatanormDatei.Name = "LetzteDatanormDatei"
        Me.LetzteDatanormDatei.ReadOnly = True
        Me.LetzteDatanormDatei.Size = New System.Drawing.Size(255, 68)
        Me.LetzteDatanormDatei.EvrovanDataBoundProzentBox = False
        Me.LetzteDatanormDatei.EvrovanFormatEnabled = False
        Me.LetzteDatanormDatei.EvrovanFormatString = "#,##0.00"
        Me.LetzteDatanormDatei.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.LetzteDatanormDatei.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetzteDatanormDatei.EvrovanOnFocusTextSelected = False
        Me.LetzteDatanormDatei.EvrovanProzentAusgabeAktivieren = False
        Me.LetzteDatanormDatei.EvrovanProzentText = "0,00000"
        Me.LetzteDatanormDatei.EvrovanSetDefaultValue = True
        Me.LetzteDatanormDatei.EvrovanWinContextMenuEnabled = True
        Me.LetzteDatanormDatei.TabIndex = 27
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(108, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Einspielen von Pfad"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DatanormPfad
        '
        Me.DatanormPfad.Location = New System.Drawing.Point(210, 39)
        Me.DatanormPfad.Name = "DatanormPfad"
        Me.DatanormPfad.ReadOnly = True
        Me.DatanormPfad.Size = New System.Drawing.Size(174, 20)
        Me.DatanormPfad.EvrovanDataBoundProzentBox = False
        Me.DatanormPfad.EvrovanFormatEnabled = False
        Me.DatanormPfad.EvrovanFormatString = "#,##0.00"
        Me.DatanormPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.DatanormPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.DatanormPfad.EvrovanOnFocusTextSelected = False
        Me.DatanormPfad.EvrovanProzentAusgabeAktivieren = False
        Me.DatanormPfad.EvrovanProzentText = "0,00000"
        Me.DatanormPfad.EvrovanSetDefaultValue = True
        Me.DatanormPfad.EvrovanWinContextMenuEnabled = True
        Me.DatanormPfad.TabIndex = 17
        '
        'TabWartung
        '
        Me.TabWartung.Controls.Add(Me.btnMakros)
        Me.TabWartung.Controls.Add(Me.btnrtfWandeln)
        Me.TabWartung.Controls.Add(Me.btnEkBerechnen)
        Me.TabWartung.Location = New System.Drawing.Point(4, 22)
        Me.TabWartung.Name = "TabWartung"
        Me.TabWartung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWartung.Size = New System.Drawing.Size(556, 483)
        Me.TabWartung.TabIndex = 3
        Me.TabWartung.Text = "Wartung"
        Me.TabWartung.UseVisualStyleBackColor = True
        '
        'btnrtfWandeln
        '
        Me.btnrtfWandeln.Location = New System.Drawing.Point(170, 67)
        Me.btnrtfWandeln.Name = "btnrtfWandeln"
        Me.btnrtfWandeln.Size = New System.Drawing.Size(122, 39)
        Me.btnrtfWandeln.TabIndex = 1
        Me.btnrtfWandeln.Text = "RTF Langtexte aller Händler in ANSI wandeln"
        Me.ToolTip1.SetToolTip(Me.btnrtfWandeln, "Wandelt den Langtext aller Händler in unformatierte Texte")
        Me.btnrtfWandeln.UseVisualStyleBackColor = True
        '
        'btnEkBerechnen
        '
        Me.btnEkBerechnen.Location = New System.Drawing.Point(170, 38)
        Me.btnEkBerechnen.Name = "btnEkBerechnen"
        Me.btnEkBerechnen.Size = New System.Drawing.Size(122, 23)
        Me.btnEkBerechnen.TabIndex = 0
        Me.btnEkBerechnen.Text = "EK Preise berechnen"
        Me.ToolTip1.SetToolTip(Me.btnEkBerechnen, "Berechnet den EK aller Artikel des aktuellen Händlers und speichert diesen zur sc" & _
                "hnelleren Anzeige")
        Me.btnEkBerechnen.UseVisualStyleBackColor = True
        '
        'btnMakros
        '
        Me.btnMakros.Location = New System.Drawing.Point(170, 132)
        Me.btnMakros.Name = "btnMakros"
        Me.btnMakros.Size = New System.Drawing.Size(122, 39)
        Me.btnMakros.TabIndex = 2
        Me.btnMakros.Text = "Artikelmakros in Unterpositionen"
        Me.ToolTip1.SetToolTip(Me.btnMakros, "Die Artikel der Makros werden als Unterpositionen gepeichert")
        Me.btnMakros.UseVisualStyleBackColor = True
        '
        'ctlHändlerGrid
        '
        Me.ctlHändlerGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlHändlerGrid.Location = New System.Drawing.Point(10, 13)
        Me.ctlHändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlHändlerGrid.Name = "ctlHändlerGrid"
        Me.ctlHändlerGrid.Size = New System.Drawing.Size(218, 499)
        Me.ctlHändlerGrid.TabIndex = 33
        '
        'Artikel_Händler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(813, 568)
        Me.Controls.Add(Me.HauptContainer)
        Me.Name = "Artikel_Händler"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Händler"
        Me.HauptContainer.Panel1.ResumeLayout(False)
        Me.HauptContainer.Panel2.ResumeLayout(False)
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HauptContainer.ResumeLayout(False)
        Me.ctrlTab.ResumeLayout(False)
        Me.HändlerDaten.ResumeLayout(False)
        Me.HändlerDaten.PerformLayout()
        Me.tabOnline.ResumeLayout(False)
        Me.tabOnline.PerformLayout()
        Me.grpPasswort.ResumeLayout(False)
        Me.grpPasswort.PerformLayout()
        CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VorgabenLesen.ResumeLayout(False)
        Me.VorgabenLesen.PerformLayout()
        Me.TabWartung.ResumeLayout(False)
        CType(Me.BS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_WEBFirmen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
