Partial Class AdrDetailsLieferant
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsLieferant))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.check_VEBestellungImmerEinzelstück = New System.Windows.Forms.CheckBox()
        Me.cmbBarsortimentProfil = New System.Windows.Forms.ComboBox()
        Me.check_isBarsortiment = New System.Windows.Forms.CheckBox()
        Me.txtLief_Kalkulationsfaktor = New Quatero.Controls.EvrovanTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbMinBestellwertNettoBezeichnung = New System.Windows.Forms.ComboBox()
        Me.cmbMinBestellgewichtHinweisTyp = New System.Windows.Forms.ComboBox()
        Me.txtMinBestellgewicht = New Quatero.Controls.EvrovanTextBox()
        Me.lblMinBestGewicht = New System.Windows.Forms.Label()
        Me.check_BestGruppieren = New System.Windows.Forms.CheckBox()
        Me.check_VVA_Auslieferung = New System.Windows.Forms.CheckBox()
        Me.check_KoenemannKunde = New System.Windows.Forms.CheckBox()
        Me.check_ImmerVormerken = New System.Windows.Forms.CheckBox()
        Me.check_Bestell_Verlagsauslieferung = New System.Windows.Forms.CheckBox()
        Me.cmbMaxPosBestellanzahlHinweisTyp = New System.Windows.Forms.ComboBox()
        Me.txtMaxPosBestellanzahl = New Quatero.Controls.EvrovanTextBox()
        Me.lblMaxPosBestellanzahl = New System.Windows.Forms.Label()
        Me.cmbMinPosBestellanzahlHinweisTyp = New System.Windows.Forms.ComboBox()
        Me.txtMinPosBestellanzahl = New Quatero.Controls.EvrovanTextBox()
        Me.lblMinPosBestellanzahl = New System.Windows.Forms.Label()
        Me.cmbMinBestellwertNettoHinweisTyp = New System.Windows.Forms.ComboBox()
        Me.txtMinBestellwertNetto = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_GLN = New Quatero.Controls.EvrovanTextBox()
        Me.cmb_Versandart = New System.Windows.Forms.ComboBox()
        Me.cmb_BAG = New System.Windows.Forms.ComboBox()
        Me.txt_FrankoAb = New Quatero.Controls.EvrovanTextBox()
        Me.check_VKNausAdresse = New System.Windows.Forms.CheckBox()
        Me.txt_LS_MWSTSatz_halb = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_LS_MWSTSatz_Voll = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_Kontaktperson = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_UnsereKundennummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Verlagsauslieferung = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_verlagsstammNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_VerkehrsNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Rabatt = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Rabatt_Binding = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnZeitenEintragen = New Quatero.Controls.EvrovanButton()
        Me.dtp_AutoBestellung_ZeitSA = New System.Windows.Forms.DateTimePicker()
        Me.dtp_AutoBestellung_ZeitWoche = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.check_AutoBestellung = New System.Windows.Forms.CheckBox()
        Me.txt_ZeitSA = New System.Windows.Forms.TextBox()
        Me.txt_ZeitWoche = New System.Windows.Forms.TextBox()
        Me.group_Bedingung = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_Remissionstage = New Quatero.Controls.EvrovanTextBox()
        Me.radio_Bedingung_Remission = New Quatero.Controls.EvrovanRadioButton()
        Me.radio_Bedingung_Kommission = New Quatero.Controls.EvrovanRadioButton()
        Me.radio_Bedingung_Nix = New Quatero.Controls.EvrovanRadioButton()
        Me.txt_Versandbedingung_Binding = New System.Windows.Forms.TextBox()
        Me.cmdRemidatenNachtraeglichSetzen = New Quatero.Controls.EvrovanButton()
        Me.BelletraToolStrip1 = New Quatero.Controls.EvrovanToolStrip()
        Me.cmd_Bestellvorgaenge = New System.Windows.Forms.ToolStripButton()
        Me.btn_RechnungenErfassen = New System.Windows.Forms.ToolStripButton()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.grpLieferantZuordnung = New System.Windows.Forms.GroupBox()
        Me.cmdLoschenAuslieferung = New Quatero.Controls.EvrovanButton()
        Me.cmdLoschenZusammenschluss = New Quatero.Controls.EvrovanButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbAbbestellungAn = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbLieferantTyp = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbReklamationAn = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbRemissionAn = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbBestellungAn = New System.Windows.Forms.ComboBox()
        Me.lblZusammenschluss = New System.Windows.Forms.Label()
        Me.cmbZusammenschluss = New System.Windows.Forms.ComboBox()
        Me.lblAuslieferung = New System.Windows.Forms.Label()
        Me.cmbAuslieferung = New System.Windows.Forms.ComboBox()
        Me.cmbAbteilung = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.group_Bedingung.SuspendLayout()
        Me.BelletraToolStrip1.SuspendLayout()
        Me.grpLieferantZuordnung.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.check_VEBestellungImmerEinzelstück)
        Me.GroupBox1.Controls.Add(Me.cmbBarsortimentProfil)
        Me.GroupBox1.Controls.Add(Me.check_isBarsortiment)
        Me.GroupBox1.Controls.Add(Me.txtLief_Kalkulationsfaktor)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cmbMinBestellwertNettoBezeichnung)
        Me.GroupBox1.Controls.Add(Me.cmbMinBestellgewichtHinweisTyp)
        Me.GroupBox1.Controls.Add(Me.txtMinBestellgewicht)
        Me.GroupBox1.Controls.Add(Me.lblMinBestGewicht)
        Me.GroupBox1.Controls.Add(Me.check_BestGruppieren)
        Me.GroupBox1.Controls.Add(Me.check_VVA_Auslieferung)
        Me.GroupBox1.Controls.Add(Me.check_KoenemannKunde)
        Me.GroupBox1.Controls.Add(Me.check_ImmerVormerken)
        Me.GroupBox1.Controls.Add(Me.check_Bestell_Verlagsauslieferung)
        Me.GroupBox1.Controls.Add(Me.cmbMaxPosBestellanzahlHinweisTyp)
        Me.GroupBox1.Controls.Add(Me.txtMaxPosBestellanzahl)
        Me.GroupBox1.Controls.Add(Me.lblMaxPosBestellanzahl)
        Me.GroupBox1.Controls.Add(Me.cmbMinPosBestellanzahlHinweisTyp)
        Me.GroupBox1.Controls.Add(Me.txtMinPosBestellanzahl)
        Me.GroupBox1.Controls.Add(Me.lblMinPosBestellanzahl)
        Me.GroupBox1.Controls.Add(Me.cmbMinBestellwertNettoHinweisTyp)
        Me.GroupBox1.Controls.Add(Me.txtMinBestellwertNetto)
        Me.GroupBox1.Location = New System.Drawing.Point(390, 0)
        Me.GroupBox1.MinimumSize = New System.Drawing.Size(400, 279)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(406, 305)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bestellkriterien"
        '
        'check_VEBestellungImmerEinzelstück
        '
        Me.check_VEBestellungImmerEinzelstück.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_VEBestellungImmerEinzelstück.Location = New System.Drawing.Point(10, 275)
        Me.check_VEBestellungImmerEinzelstück.Name = "check_VEBestellungImmerEinzelstück"
        Me.check_VEBestellungImmerEinzelstück.Size = New System.Drawing.Size(203, 17)
        Me.check_VEBestellungImmerEinzelstück.TabIndex = 19
        Me.check_VEBestellungImmerEinzelstück.Text = "VE Bestellung immer Einzelstück"
        Me.check_VEBestellungImmerEinzelstück.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_VEBestellungImmerEinzelstück.UseVisualStyleBackColor = True
        '
        'cmbBarsortimentProfil
        '
        Me.cmbBarsortimentProfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBarsortimentProfil.FormattingEnabled = True
        Me.cmbBarsortimentProfil.Items.AddRange(New Object() {"Warnung", "Bestellabbruch"})
        Me.cmbBarsortimentProfil.Location = New System.Drawing.Point(219, 250)
        Me.cmbBarsortimentProfil.Name = "cmbBarsortimentProfil"
        Me.cmbBarsortimentProfil.Size = New System.Drawing.Size(178, 21)
        Me.cmbBarsortimentProfil.TabIndex = 18
        '
        'check_isBarsortiment
        '
        Me.check_isBarsortiment.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_isBarsortiment.Enabled = False
        Me.check_isBarsortiment.Location = New System.Drawing.Point(10, 252)
        Me.check_isBarsortiment.Name = "check_isBarsortiment"
        Me.check_isBarsortiment.Size = New System.Drawing.Size(203, 17)
        Me.check_isBarsortiment.TabIndex = 17
        Me.check_isBarsortiment.Text = "Lieferant ist ein Barsortiment"
        Me.check_isBarsortiment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_isBarsortiment.UseVisualStyleBackColor = True
        '
        'txtLief_Kalkulationsfaktor
        '
        Me.txtLief_Kalkulationsfaktor.Location = New System.Drawing.Point(199, 113)
        Me.txtLief_Kalkulationsfaktor.MaxLength = 40
        Me.txtLief_Kalkulationsfaktor.Name = "txtLief_Kalkulationsfaktor"
        Me.txtLief_Kalkulationsfaktor.Size = New System.Drawing.Size(75, 20)
        Me.txtLief_Kalkulationsfaktor.TabIndex = 15
        Me.txtLief_Kalkulationsfaktor.EvrovanDataBoundProzentBox = False
        Me.txtLief_Kalkulationsfaktor.EvrovanFormatEnabled = False
        Me.txtLief_Kalkulationsfaktor.EvrovanFormatString = "#,##0.00"
        Me.txtLief_Kalkulationsfaktor.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtLief_Kalkulationsfaktor.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLief_Kalkulationsfaktor.EvrovanOnFocusTextSelected = False
        Me.txtLief_Kalkulationsfaktor.EvrovanProzentAusgabeAktivieren = False
        Me.txtLief_Kalkulationsfaktor.EvrovanProzentText = "0,00000"
        Me.txtLief_Kalkulationsfaktor.EvrovanSetDefaultValue = True
        Me.txtLief_Kalkulationsfaktor.EvrovanWinContextMenuEnabled = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(43, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Kalkulationsfaktor"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMinBestellwertNettoBezeichnung
        '
        Me.cmbMinBestellwertNettoBezeichnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinBestellwertNettoBezeichnung.FormattingEnabled = True
        Me.cmbMinBestellwertNettoBezeichnung.Items.AddRange(New Object() {"Mind. Best. Wert EK brutto", "Mind. Best. Wert VK brutto", "Mind. Best. Wert EK netto", "Mind. Best. Wert VK netto"})
        Me.cmbMinBestellwertNettoBezeichnung.Location = New System.Drawing.Point(43, 20)
        Me.cmbMinBestellwertNettoBezeichnung.Name = "cmbMinBestellwertNettoBezeichnung"
        Me.cmbMinBestellwertNettoBezeichnung.Size = New System.Drawing.Size(150, 21)
        Me.cmbMinBestellwertNettoBezeichnung.TabIndex = 14
        '
        'cmbMinBestellgewichtHinweisTyp
        '
        Me.cmbMinBestellgewichtHinweisTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinBestellgewichtHinweisTyp.FormattingEnabled = True
        Me.cmbMinBestellgewichtHinweisTyp.Items.AddRange(New Object() {"Warnung", "Bestellabbruch"})
        Me.cmbMinBestellgewichtHinweisTyp.Location = New System.Drawing.Point(280, 90)
        Me.cmbMinBestellgewichtHinweisTyp.Name = "cmbMinBestellgewichtHinweisTyp"
        Me.cmbMinBestellgewichtHinweisTyp.Size = New System.Drawing.Size(117, 21)
        Me.cmbMinBestellgewichtHinweisTyp.TabIndex = 12
        '
        'txtMinBestellgewicht
        '
        Me.txtMinBestellgewicht.Location = New System.Drawing.Point(199, 90)
        Me.txtMinBestellgewicht.MaxLength = 40
        Me.txtMinBestellgewicht.Name = "txtMinBestellgewicht"
        Me.txtMinBestellgewicht.Size = New System.Drawing.Size(75, 20)
        Me.txtMinBestellgewicht.TabIndex = 11
        Me.txtMinBestellgewicht.EvrovanDataBoundProzentBox = False
        Me.txtMinBestellgewicht.EvrovanFormatEnabled = False
        Me.txtMinBestellgewicht.EvrovanFormatString = "#,##0.00"
        Me.txtMinBestellgewicht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMinBestellgewicht.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinBestellgewicht.EvrovanOnFocusTextSelected = False
        Me.txtMinBestellgewicht.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinBestellgewicht.EvrovanProzentText = "0,00000"
        Me.txtMinBestellgewicht.EvrovanSetDefaultValue = True
        Me.txtMinBestellgewicht.EvrovanWinContextMenuEnabled = True
        '
        'lblMinBestGewicht
        '
        Me.lblMinBestGewicht.Location = New System.Drawing.Point(43, 93)
        Me.lblMinBestGewicht.Name = "lblMinBestGewicht"
        Me.lblMinBestGewicht.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMinBestGewicht.Size = New System.Drawing.Size(150, 17)
        Me.lblMinBestGewicht.TabIndex = 13
        Me.lblMinBestGewicht.Text = "Min. Gesamtgewicht (in kg)"
        Me.lblMinBestGewicht.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'check_BestGruppieren
        '
        Me.check_BestGruppieren.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_BestGruppieren.Location = New System.Drawing.Point(10, 229)
        Me.check_BestGruppieren.Name = "check_BestGruppieren"
        Me.check_BestGruppieren.Size = New System.Drawing.Size(203, 17)
        Me.check_BestGruppieren.TabIndex = 10
        Me.check_BestGruppieren.Text = "Bestellpos. vor Versand gruppieren"
        Me.check_BestGruppieren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_BestGruppieren.UseVisualStyleBackColor = True
        '
        'check_VVA_Auslieferung
        '
        Me.check_VVA_Auslieferung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_VVA_Auslieferung.Location = New System.Drawing.Point(10, 205)
        Me.check_VVA_Auslieferung.Name = "check_VVA_Auslieferung"
        Me.check_VVA_Auslieferung.Size = New System.Drawing.Size(203, 17)
        Me.check_VVA_Auslieferung.TabIndex = 9
        Me.check_VVA_Auslieferung.Text = "Verlagsauslieferung"
        Me.check_VVA_Auslieferung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_VVA_Auslieferung.UseVisualStyleBackColor = True
        '
        'check_KoenemannKunde
        '
        Me.check_KoenemannKunde.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_KoenemannKunde.Location = New System.Drawing.Point(10, 184)
        Me.check_KoenemannKunde.Name = "check_KoenemannKunde"
        Me.check_KoenemannKunde.Size = New System.Drawing.Size(203, 17)
        Me.check_KoenemannKunde.TabIndex = 8
        Me.check_KoenemannKunde.Text = "Könemannkunde"
        Me.check_KoenemannKunde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_KoenemannKunde.UseVisualStyleBackColor = True
        '
        'check_ImmerVormerken
        '
        Me.check_ImmerVormerken.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_ImmerVormerken.Location = New System.Drawing.Point(10, 162)
        Me.check_ImmerVormerken.Name = "check_ImmerVormerken"
        Me.check_ImmerVormerken.Size = New System.Drawing.Size(203, 17)
        Me.check_ImmerVormerken.TabIndex = 7
        Me.check_ImmerVormerken.Text = "Bestellungen immer Vormerken"
        Me.check_ImmerVormerken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_ImmerVormerken.UseVisualStyleBackColor = True
        '
        'check_Bestell_Verlagsauslieferung
        '
        Me.check_Bestell_Verlagsauslieferung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_Bestell_Verlagsauslieferung.Location = New System.Drawing.Point(10, 139)
        Me.check_Bestell_Verlagsauslieferung.Name = "check_Bestell_Verlagsauslieferung"
        Me.check_Bestell_Verlagsauslieferung.Size = New System.Drawing.Size(203, 17)
        Me.check_Bestell_Verlagsauslieferung.TabIndex = 6
        Me.check_Bestell_Verlagsauslieferung.Text = "Bestell - Verlagsauslieferung"
        Me.check_Bestell_Verlagsauslieferung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_Bestell_Verlagsauslieferung.UseVisualStyleBackColor = True
        '
        'cmbMaxPosBestellanzahlHinweisTyp
        '
        Me.cmbMaxPosBestellanzahlHinweisTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaxPosBestellanzahlHinweisTyp.FormattingEnabled = True
        Me.cmbMaxPosBestellanzahlHinweisTyp.Items.AddRange(New Object() {"Warnung", "Bestellabbruch"})
        Me.cmbMaxPosBestellanzahlHinweisTyp.Location = New System.Drawing.Point(280, 67)
        Me.cmbMaxPosBestellanzahlHinweisTyp.Name = "cmbMaxPosBestellanzahlHinweisTyp"
        Me.cmbMaxPosBestellanzahlHinweisTyp.Size = New System.Drawing.Size(117, 21)
        Me.cmbMaxPosBestellanzahlHinweisTyp.TabIndex = 5
        '
        'txtMaxPosBestellanzahl
        '
        Me.txtMaxPosBestellanzahl.Location = New System.Drawing.Point(199, 67)
        Me.txtMaxPosBestellanzahl.MaxLength = 40
        Me.txtMaxPosBestellanzahl.Name = "txtMaxPosBestellanzahl"
        Me.txtMaxPosBestellanzahl.Size = New System.Drawing.Size(75, 20)
        Me.txtMaxPosBestellanzahl.TabIndex = 4
        Me.txtMaxPosBestellanzahl.EvrovanDataBoundProzentBox = False
        Me.txtMaxPosBestellanzahl.EvrovanFormatEnabled = False
        Me.txtMaxPosBestellanzahl.EvrovanFormatString = "#,##0.00"
        Me.txtMaxPosBestellanzahl.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMaxPosBestellanzahl.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMaxPosBestellanzahl.EvrovanOnFocusTextSelected = False
        Me.txtMaxPosBestellanzahl.EvrovanProzentAusgabeAktivieren = False
        Me.txtMaxPosBestellanzahl.EvrovanProzentText = "0,00000"
        Me.txtMaxPosBestellanzahl.EvrovanSetDefaultValue = True
        Me.txtMaxPosBestellanzahl.EvrovanWinContextMenuEnabled = True
        '
        'lblMaxPosBestellanzahl
        '
        Me.lblMaxPosBestellanzahl.Location = New System.Drawing.Point(43, 70)
        Me.lblMaxPosBestellanzahl.Name = "lblMaxPosBestellanzahl"
        Me.lblMaxPosBestellanzahl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMaxPosBestellanzahl.Size = New System.Drawing.Size(150, 20)
        Me.lblMaxPosBestellanzahl.TabIndex = 7
        Me.lblMaxPosBestellanzahl.Text = "Max. Pos. Bestellanzahl"
        Me.lblMaxPosBestellanzahl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMinPosBestellanzahlHinweisTyp
        '
        Me.cmbMinPosBestellanzahlHinweisTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinPosBestellanzahlHinweisTyp.FormattingEnabled = True
        Me.cmbMinPosBestellanzahlHinweisTyp.Items.AddRange(New Object() {"Warnung", "Bestellabbruch"})
        Me.cmbMinPosBestellanzahlHinweisTyp.Location = New System.Drawing.Point(280, 44)
        Me.cmbMinPosBestellanzahlHinweisTyp.Name = "cmbMinPosBestellanzahlHinweisTyp"
        Me.cmbMinPosBestellanzahlHinweisTyp.Size = New System.Drawing.Size(117, 21)
        Me.cmbMinPosBestellanzahlHinweisTyp.TabIndex = 3
        '
        'txtMinPosBestellanzahl
        '
        Me.txtMinPosBestellanzahl.Location = New System.Drawing.Point(199, 44)
        Me.txtMinPosBestellanzahl.MaxLength = 40
        Me.txtMinPosBestellanzahl.Name = "txtMinPosBestellanzahl"
        Me.txtMinPosBestellanzahl.Size = New System.Drawing.Size(75, 20)
        Me.txtMinPosBestellanzahl.TabIndex = 2
        Me.txtMinPosBestellanzahl.EvrovanDataBoundProzentBox = False
        Me.txtMinPosBestellanzahl.EvrovanFormatEnabled = False
        Me.txtMinPosBestellanzahl.EvrovanFormatString = "#,##0,00"
        Me.txtMinPosBestellanzahl.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMinPosBestellanzahl.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinPosBestellanzahl.EvrovanOnFocusTextSelected = False
        Me.txtMinPosBestellanzahl.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinPosBestellanzahl.EvrovanProzentText = "0,00000"
        Me.txtMinPosBestellanzahl.EvrovanSetDefaultValue = True
        Me.txtMinPosBestellanzahl.EvrovanWinContextMenuEnabled = True
        '
        'lblMinPosBestellanzahl
        '
        Me.lblMinPosBestellanzahl.Location = New System.Drawing.Point(43, 47)
        Me.lblMinPosBestellanzahl.Name = "lblMinPosBestellanzahl"
        Me.lblMinPosBestellanzahl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMinPosBestellanzahl.Size = New System.Drawing.Size(150, 20)
        Me.lblMinPosBestellanzahl.TabIndex = 4
        Me.lblMinPosBestellanzahl.Text = "Mind. Pos. Bestellanzahl"
        Me.lblMinPosBestellanzahl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMinBestellwertNettoHinweisTyp
        '
        Me.cmbMinBestellwertNettoHinweisTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinBestellwertNettoHinweisTyp.FormattingEnabled = True
        Me.cmbMinBestellwertNettoHinweisTyp.Items.AddRange(New Object() {"Warnung", "Bestellabbruch"})
        Me.cmbMinBestellwertNettoHinweisTyp.Location = New System.Drawing.Point(280, 20)
        Me.cmbMinBestellwertNettoHinweisTyp.Name = "cmbMinBestellwertNettoHinweisTyp"
        Me.cmbMinBestellwertNettoHinweisTyp.Size = New System.Drawing.Size(117, 21)
        Me.cmbMinBestellwertNettoHinweisTyp.TabIndex = 1
        '
        'txtMinBestellwertNetto
        '
        Me.txtMinBestellwertNetto.Location = New System.Drawing.Point(199, 20)
        Me.txtMinBestellwertNetto.MaxLength = 40
        Me.txtMinBestellwertNetto.Name = "txtMinBestellwertNetto"
        Me.txtMinBestellwertNetto.Size = New System.Drawing.Size(75, 20)
        Me.txtMinBestellwertNetto.TabIndex = 0
        Me.txtMinBestellwertNetto.EvrovanDataBoundProzentBox = False
        Me.txtMinBestellwertNetto.EvrovanFormatEnabled = False
        Me.txtMinBestellwertNetto.EvrovanFormatString = "#,##0.00 €"
        Me.txtMinBestellwertNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMinBestellwertNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinBestellwertNetto.EvrovanOnFocusTextSelected = False
        Me.txtMinBestellwertNetto.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinBestellwertNetto.EvrovanProzentText = "0,00000"
        Me.txtMinBestellwertNetto.EvrovanSetDefaultValue = True
        Me.txtMinBestellwertNetto.EvrovanWinContextMenuEnabled = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbAbteilung)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txt_GLN)
        Me.GroupBox2.Controls.Add(Me.cmb_Versandart)
        Me.GroupBox2.Controls.Add(Me.cmb_BAG)
        Me.GroupBox2.Controls.Add(Me.txt_FrankoAb)
        Me.GroupBox2.Controls.Add(Me.check_VKNausAdresse)
        Me.GroupBox2.Controls.Add(Me.txt_LS_MWSTSatz_halb)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txt_LS_MWSTSatz_Voll)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txt_Kontaktperson)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txt_UnsereKundennummer)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txt_Verlagsauslieferung)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txt_verlagsstammNr)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txt_VerkehrsNr)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txt_Rabatt)
        Me.GroupBox2.Controls.Add(Me.txt_Rabatt_Binding)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox2.MinimumSize = New System.Drawing.Size(365, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(379, 305)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Stammdaten"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(2, 68)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(134, 17)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "GLN"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_GLN
        '
        Me.txt_GLN.Location = New System.Drawing.Point(142, 66)
        Me.txt_GLN.MaxLength = 40
        Me.txt_GLN.Name = "txt_GLN"
        Me.txt_GLN.Size = New System.Drawing.Size(223, 20)
        Me.txt_GLN.TabIndex = 3
        Me.txt_GLN.EvrovanDataBoundProzentBox = False
        Me.txt_GLN.EvrovanFormatEnabled = False
        Me.txt_GLN.EvrovanFormatString = "#,##0.00"
        Me.txt_GLN.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_GLN.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_GLN.EvrovanOnFocusTextSelected = False
        Me.txt_GLN.EvrovanProzentAusgabeAktivieren = False
        Me.txt_GLN.EvrovanProzentText = "0,00000"
        Me.txt_GLN.EvrovanSetDefaultValue = True
        Me.txt_GLN.EvrovanWinContextMenuEnabled = True
        '
        'cmb_Versandart
        '
        Me.cmb_Versandart.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmb_Versandart.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_Versandart.FormattingEnabled = True
        Me.cmb_Versandart.Location = New System.Drawing.Point(142, 204)
        Me.cmb_Versandart.Name = "cmb_Versandart"
        Me.cmb_Versandart.Size = New System.Drawing.Size(223, 21)
        Me.cmb_Versandart.TabIndex = 8
        '
        'cmb_BAG
        '
        Me.cmb_BAG.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmb_BAG.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb_BAG.FormattingEnabled = True
        Me.cmb_BAG.Location = New System.Drawing.Point(142, 180)
        Me.cmb_BAG.Name = "cmb_BAG"
        Me.cmb_BAG.Size = New System.Drawing.Size(223, 21)
        Me.cmb_BAG.TabIndex = 7
        '
        'txt_FrankoAb
        '
        Me.txt_FrankoAb.Location = New System.Drawing.Point(142, 253)
        Me.txt_FrankoAb.MaxLength = 40
        Me.txt_FrankoAb.Name = "txt_FrankoAb"
        Me.txt_FrankoAb.Size = New System.Drawing.Size(78, 20)
        Me.txt_FrankoAb.TabIndex = 7
        Me.txt_FrankoAb.EvrovanDataBoundProzentBox = False
        Me.txt_FrankoAb.EvrovanFormatEnabled = True
        Me.txt_FrankoAb.EvrovanFormatString = "#,##0.00 €"
        Me.txt_FrankoAb.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_FrankoAb.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_FrankoAb.EvrovanOnFocusTextSelected = False
        Me.txt_FrankoAb.EvrovanProzentAusgabeAktivieren = False
        Me.txt_FrankoAb.EvrovanProzentText = "0,00000"
        Me.txt_FrankoAb.EvrovanSetDefaultValue = True
        Me.txt_FrankoAb.EvrovanWinContextMenuEnabled = True
        '
        'check_VKNausAdresse
        '
        Me.check_VKNausAdresse.AutoSize = True
        Me.check_VKNausAdresse.Location = New System.Drawing.Point(226, 45)
        Me.check_VKNausAdresse.Name = "check_VKNausAdresse"
        Me.check_VKNausAdresse.Size = New System.Drawing.Size(146, 17)
        Me.check_VKNausAdresse.TabIndex = 2
        Me.check_VKNausAdresse.Text = "VerkehrsNr aus Adressen"
        Me.check_VKNausAdresse.UseVisualStyleBackColor = True
        '
        'txt_LS_MWSTSatz_halb
        '
        Me.txt_LS_MWSTSatz_halb.Location = New System.Drawing.Point(287, 229)
        Me.txt_LS_MWSTSatz_halb.MaxLength = 40
        Me.txt_LS_MWSTSatz_halb.Name = "txt_LS_MWSTSatz_halb"
        Me.txt_LS_MWSTSatz_halb.Size = New System.Drawing.Size(78, 20)
        Me.txt_LS_MWSTSatz_halb.TabIndex = 6
        Me.txt_LS_MWSTSatz_halb.Text = "0"
        Me.txt_LS_MWSTSatz_halb.EvrovanDataBoundProzentBox = False
        Me.txt_LS_MWSTSatz_halb.EvrovanFormatEnabled = False
        Me.txt_LS_MWSTSatz_halb.EvrovanFormatString = "#,##0.00 %"
        Me.txt_LS_MWSTSatz_halb.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_LS_MWSTSatz_halb.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_LS_MWSTSatz_halb.EvrovanOnFocusTextSelected = False
        Me.txt_LS_MWSTSatz_halb.EvrovanProzentAusgabeAktivieren = True
        Me.txt_LS_MWSTSatz_halb.EvrovanProzentText = "0,00000"
        Me.txt_LS_MWSTSatz_halb.EvrovanSetDefaultValue = True
        Me.txt_LS_MWSTSatz_halb.EvrovanWinContextMenuEnabled = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(2, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 18)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "IBU"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 252)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 20)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Franko ab"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(2, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 18)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Versandart"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_LS_MWSTSatz_Voll
        '
        Me.txt_LS_MWSTSatz_Voll.Location = New System.Drawing.Point(142, 229)
        Me.txt_LS_MWSTSatz_Voll.MaxLength = 40
        Me.txt_LS_MWSTSatz_Voll.Name = "txt_LS_MWSTSatz_Voll"
        Me.txt_LS_MWSTSatz_Voll.Size = New System.Drawing.Size(78, 20)
        Me.txt_LS_MWSTSatz_Voll.TabIndex = 5
        Me.txt_LS_MWSTSatz_Voll.Text = "0"
        Me.txt_LS_MWSTSatz_Voll.EvrovanDataBoundProzentBox = False
        Me.txt_LS_MWSTSatz_Voll.EvrovanFormatEnabled = False
        Me.txt_LS_MWSTSatz_Voll.EvrovanFormatString = "#,##0.00 %"
        Me.txt_LS_MWSTSatz_Voll.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_LS_MWSTSatz_Voll.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_LS_MWSTSatz_Voll.EvrovanOnFocusTextSelected = False
        Me.txt_LS_MWSTSatz_Voll.EvrovanProzentAusgabeAktivieren = True
        Me.txt_LS_MWSTSatz_Voll.EvrovanProzentText = "0,00000"
        Me.txt_LS_MWSTSatz_Voll.EvrovanSetDefaultValue = True
        Me.txt_LS_MWSTSatz_Voll.EvrovanWinContextMenuEnabled = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(2, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 17)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Kontaktperson"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(231, 228)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 20)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "halb"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Kontaktperson
        '
        Me.txt_Kontaktperson.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Kontaktperson.Location = New System.Drawing.Point(142, 157)
        Me.txt_Kontaktperson.MaxLength = 40
        Me.txt_Kontaktperson.Name = "txt_Kontaktperson"
        Me.txt_Kontaktperson.Size = New System.Drawing.Size(223, 20)
        Me.txt_Kontaktperson.TabIndex = 6
        Me.txt_Kontaktperson.EvrovanDataBoundProzentBox = False
        Me.txt_Kontaktperson.EvrovanFormatEnabled = False
        Me.txt_Kontaktperson.EvrovanFormatString = "#,##0.00"
        Me.txt_Kontaktperson.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_Kontaktperson.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Kontaktperson.EvrovanOnFocusTextSelected = False
        Me.txt_Kontaktperson.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Kontaktperson.EvrovanProzentText = "0,00000"
        Me.txt_Kontaktperson.EvrovanSetDefaultValue = True
        Me.txt_Kontaktperson.EvrovanWinContextMenuEnabled = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(2, 228)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 20)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Mehrwertsteuer voll"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(2, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Unsere Kunden-Nr."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_UnsereKundennummer
        '
        Me.txt_UnsereKundennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_UnsereKundennummer.Location = New System.Drawing.Point(142, 134)
        Me.txt_UnsereKundennummer.MaxLength = 40
        Me.txt_UnsereKundennummer.Name = "txt_UnsereKundennummer"
        Me.txt_UnsereKundennummer.Size = New System.Drawing.Size(223, 20)
        Me.txt_UnsereKundennummer.TabIndex = 5
        Me.txt_UnsereKundennummer.EvrovanDataBoundProzentBox = False
        Me.txt_UnsereKundennummer.EvrovanFormatEnabled = False
        Me.txt_UnsereKundennummer.EvrovanFormatString = "#,##0.00"
        Me.txt_UnsereKundennummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_UnsereKundennummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_UnsereKundennummer.EvrovanOnFocusTextSelected = False
        Me.txt_UnsereKundennummer.EvrovanProzentAusgabeAktivieren = False
        Me.txt_UnsereKundennummer.EvrovanProzentText = "0,00000"
        Me.txt_UnsereKundennummer.EvrovanSetDefaultValue = True
        Me.txt_UnsereKundennummer.EvrovanWinContextMenuEnabled = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(2, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Verlagsauslieferung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Verlagsauslieferung
        '
        Me.txt_Verlagsauslieferung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Verlagsauslieferung.Location = New System.Drawing.Point(142, 111)
        Me.txt_Verlagsauslieferung.MaxLength = 40
        Me.txt_Verlagsauslieferung.Name = "txt_Verlagsauslieferung"
        Me.txt_Verlagsauslieferung.Size = New System.Drawing.Size(223, 20)
        Me.txt_Verlagsauslieferung.TabIndex = 4
        Me.txt_Verlagsauslieferung.EvrovanDataBoundProzentBox = False
        Me.txt_Verlagsauslieferung.EvrovanFormatEnabled = False
        Me.txt_Verlagsauslieferung.EvrovanFormatString = "#,##0.00"
        Me.txt_Verlagsauslieferung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_Verlagsauslieferung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Verlagsauslieferung.EvrovanOnFocusTextSelected = False
        Me.txt_Verlagsauslieferung.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Verlagsauslieferung.EvrovanProzentText = "0,00000"
        Me.txt_Verlagsauslieferung.EvrovanSetDefaultValue = True
        Me.txt_Verlagsauslieferung.EvrovanWinContextMenuEnabled = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(2, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Verlagsstammnummer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_verlagsstammNr
        '
        Me.txt_verlagsstammNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_verlagsstammNr.Location = New System.Drawing.Point(142, 88)
        Me.txt_verlagsstammNr.MaxLength = 40
        Me.txt_verlagsstammNr.Name = "txt_verlagsstammNr"
        Me.txt_verlagsstammNr.Size = New System.Drawing.Size(223, 20)
        Me.txt_verlagsstammNr.TabIndex = 3
        Me.txt_verlagsstammNr.EvrovanDataBoundProzentBox = False
        Me.txt_verlagsstammNr.EvrovanFormatEnabled = False
        Me.txt_verlagsstammNr.EvrovanFormatString = "#,##0.00"
        Me.txt_verlagsstammNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_verlagsstammNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_verlagsstammNr.EvrovanOnFocusTextSelected = False
        Me.txt_verlagsstammNr.EvrovanProzentAusgabeAktivieren = False
        Me.txt_verlagsstammNr.EvrovanProzentText = "0,00000"
        Me.txt_verlagsstammNr.EvrovanSetDefaultValue = True
        Me.txt_verlagsstammNr.EvrovanWinContextMenuEnabled = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Verkehrsnummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_VerkehrsNr
        '
        Me.txt_VerkehrsNr.Location = New System.Drawing.Point(142, 43)
        Me.txt_VerkehrsNr.MaxLength = 10
        Me.txt_VerkehrsNr.Name = "txt_VerkehrsNr"
        Me.txt_VerkehrsNr.Size = New System.Drawing.Size(78, 20)
        Me.txt_VerkehrsNr.TabIndex = 1
        Me.txt_VerkehrsNr.EvrovanDataBoundProzentBox = False
        Me.txt_VerkehrsNr.EvrovanFormatEnabled = False
        Me.txt_VerkehrsNr.EvrovanFormatString = "#,##0.00"
        Me.txt_VerkehrsNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_VerkehrsNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_VerkehrsNr.EvrovanOnFocusTextSelected = False
        Me.txt_VerkehrsNr.EvrovanProzentAusgabeAktivieren = False
        Me.txt_VerkehrsNr.EvrovanProzentText = "0,00000"
        Me.txt_VerkehrsNr.EvrovanSetDefaultValue = True
        Me.txt_VerkehrsNr.EvrovanWinContextMenuEnabled = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Rabatt"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Rabatt
        '
        Me.txt_Rabatt.Location = New System.Drawing.Point(142, 20)
        Me.txt_Rabatt.MaxLength = 40
        Me.txt_Rabatt.Name = "txt_Rabatt"
        Me.txt_Rabatt.Size = New System.Drawing.Size(78, 20)
        Me.txt_Rabatt.TabIndex = 0
        Me.txt_Rabatt.Text = "0,00"
        Me.txt_Rabatt.EvrovanDataBoundProzentBox = False
        Me.txt_Rabatt.EvrovanFormatEnabled = False
        Me.txt_Rabatt.EvrovanFormatString = "#,##0.00"
        Me.txt_Rabatt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_Rabatt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Rabatt.EvrovanOnFocusTextSelected = False
        Me.txt_Rabatt.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Rabatt.EvrovanProzentText = "0,00000"
        Me.txt_Rabatt.EvrovanSetDefaultValue = True
        Me.txt_Rabatt.EvrovanWinContextMenuEnabled = False
        '
        'txt_Rabatt_Binding
        '
        Me.txt_Rabatt_Binding.Location = New System.Drawing.Point(142, 20)
        Me.txt_Rabatt_Binding.MaxLength = 40
        Me.txt_Rabatt_Binding.Name = "txt_Rabatt_Binding"
        Me.txt_Rabatt_Binding.Size = New System.Drawing.Size(78, 20)
        Me.txt_Rabatt_Binding.TabIndex = 27
        Me.txt_Rabatt_Binding.Text = "0,00"
        Me.txt_Rabatt_Binding.EvrovanDataBoundProzentBox = False
        Me.txt_Rabatt_Binding.EvrovanFormatEnabled = False
        Me.txt_Rabatt_Binding.EvrovanFormatString = "#,##0.00"
        Me.txt_Rabatt_Binding.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_Rabatt_Binding.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Rabatt_Binding.EvrovanOnFocusTextSelected = False
        Me.txt_Rabatt_Binding.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Rabatt_Binding.EvrovanProzentText = "0,00000"
        Me.txt_Rabatt_Binding.EvrovanSetDefaultValue = True
        Me.txt_Rabatt_Binding.EvrovanWinContextMenuEnabled = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnZeitenEintragen)
        Me.GroupBox3.Controls.Add(Me.dtp_AutoBestellung_ZeitSA)
        Me.GroupBox3.Controls.Add(Me.dtp_AutoBestellung_ZeitWoche)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.check_AutoBestellung)
        Me.GroupBox3.Controls.Add(Me.txt_ZeitSA)
        Me.GroupBox3.Controls.Add(Me.txt_ZeitWoche)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 449)
        Me.GroupBox3.MinimumSize = New System.Drawing.Size(365, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(365, 96)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Automatisches Bestellen"
        '
        'btnZeitenEintragen
        '
        Me.btnZeitenEintragen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnZeitenEintragen.BackColor = System.Drawing.Color.White
        Me.btnZeitenEintragen.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnZeitenEintragen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnZeitenEintragen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZeitenEintragen.ForeColor = System.Drawing.Color.Black
        Me.btnZeitenEintragen.Image = CType(resources.GetObject("btnZeitenEintragen.Image"), System.Drawing.Image)
        Me.btnZeitenEintragen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZeitenEintragen.Location = New System.Drawing.Point(20, 47)
        Me.btnZeitenEintragen.Name = "btnZeitenEintragen"
        Me.btnZeitenEintragen.Size = New System.Drawing.Size(225, 43)
        Me.btnZeitenEintragen.TabIndex = 41
        Me.btnZeitenEintragen.Text = "Zeiten definieren"
        Me.btnZeitenEintragen.TextColor = System.Drawing.Color.Black
        Me.btnZeitenEintragen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnZeitenEintragen.UseVisualStyleBackColor = False
        Me.btnZeitenEintragen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnZeitenEintragen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnZeitenEintragen.Belletra_BorderRadius = 3
        Me.btnZeitenEintragen.Belletra_BorderSize = 1
        Me.btnZeitenEintragen.Belletra_UseCustomFlatDesign = False
        Me.btnZeitenEintragen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnZeitenEintragen.EvrovanClickOnEnter = False
        Me.btnZeitenEintragen.EvrovanImageKey = "Bearbeiten"
        '
        'dtp_AutoBestellung_ZeitSA
        '
        Me.dtp_AutoBestellung_ZeitSA.CustomFormat = "HH:mm"
        Me.dtp_AutoBestellung_ZeitSA.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_AutoBestellung_ZeitSA.Location = New System.Drawing.Point(166, 67)
        Me.dtp_AutoBestellung_ZeitSA.Name = "dtp_AutoBestellung_ZeitSA"
        Me.dtp_AutoBestellung_ZeitSA.ShowUpDown = True
        Me.dtp_AutoBestellung_ZeitSA.Size = New System.Drawing.Size(78, 20)
        Me.dtp_AutoBestellung_ZeitSA.TabIndex = 2
        Me.dtp_AutoBestellung_ZeitSA.Visible = False
        '
        'dtp_AutoBestellung_ZeitWoche
        '
        Me.dtp_AutoBestellung_ZeitWoche.CustomFormat = "HH:mm"
        Me.dtp_AutoBestellung_ZeitWoche.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_AutoBestellung_ZeitWoche.Location = New System.Drawing.Point(167, 44)
        Me.dtp_AutoBestellung_ZeitWoche.Name = "dtp_AutoBestellung_ZeitWoche"
        Me.dtp_AutoBestellung_ZeitWoche.ShowUpDown = True
        Me.dtp_AutoBestellung_ZeitWoche.Size = New System.Drawing.Size(78, 20)
        Me.dtp_AutoBestellung_ZeitWoche.TabIndex = 1
        Me.dtp_AutoBestellung_ZeitWoche.UseWaitCursor = True
        Me.dtp_AutoBestellung_ZeitWoche.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(36, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Bestellzeit an Samstagen"
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Bestellzeit an Arbeitstagen"
        Me.Label9.Visible = False
        '
        'check_AutoBestellung
        '
        Me.check_AutoBestellung.AutoSize = True
        Me.check_AutoBestellung.Location = New System.Drawing.Point(20, 21)
        Me.check_AutoBestellung.Name = "check_AutoBestellung"
        Me.check_AutoBestellung.Size = New System.Drawing.Size(191, 17)
        Me.check_AutoBestellung.TabIndex = 0
        Me.check_AutoBestellung.Text = "Automatische Bestellung aktivieren"
        Me.check_AutoBestellung.UseVisualStyleBackColor = True
        '
        'txt_ZeitSA
        '
        Me.txt_ZeitSA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_ZeitSA.Location = New System.Drawing.Point(167, 67)
        Me.txt_ZeitSA.Name = "txt_ZeitSA"
        Me.txt_ZeitSA.Size = New System.Drawing.Size(44, 20)
        Me.txt_ZeitSA.TabIndex = 17
        '
        'txt_ZeitWoche
        '
        Me.txt_ZeitWoche.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_ZeitWoche.Location = New System.Drawing.Point(167, 44)
        Me.txt_ZeitWoche.Name = "txt_ZeitWoche"
        Me.txt_ZeitWoche.Size = New System.Drawing.Size(44, 20)
        Me.txt_ZeitWoche.TabIndex = 17
        '
        'group_Bedingung
        '
        Me.group_Bedingung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.group_Bedingung.Controls.Add(Me.Label11)
        Me.group_Bedingung.Controls.Add(Me.txt_Remissionstage)
        Me.group_Bedingung.Controls.Add(Me.radio_Bedingung_Remission)
        Me.group_Bedingung.Controls.Add(Me.radio_Bedingung_Kommission)
        Me.group_Bedingung.Controls.Add(Me.radio_Bedingung_Nix)
        Me.group_Bedingung.Controls.Add(Me.txt_Versandbedingung_Binding)
        Me.group_Bedingung.Controls.Add(Me.cmdRemidatenNachtraeglichSetzen)
        Me.group_Bedingung.Location = New System.Drawing.Point(376, 449)
        Me.group_Bedingung.MinimumSize = New System.Drawing.Size(420, 93)
        Me.group_Bedingung.Name = "group_Bedingung"
        Me.group_Bedingung.Size = New System.Drawing.Size(420, 96)
        Me.group_Bedingung.TabIndex = 4
        Me.group_Bedingung.TabStop = False
        Me.group_Bedingung.Text = "Bedingung"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(266, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Tage"
        '
        'txt_Remissionstage
        '
        Me.txt_Remissionstage.Location = New System.Drawing.Point(304, 47)
        Me.txt_Remissionstage.MaxLength = 40
        Me.txt_Remissionstage.Name = "txt_Remissionstage"
        Me.txt_Remissionstage.Size = New System.Drawing.Size(39, 20)
        Me.txt_Remissionstage.TabIndex = 3
        Me.txt_Remissionstage.EvrovanDataBoundProzentBox = False
        Me.txt_Remissionstage.EvrovanFormatEnabled = False
        Me.txt_Remissionstage.EvrovanFormatString = "#,##0.00"
        Me.txt_Remissionstage.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_Remissionstage.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Remissionstage.EvrovanOnFocusTextSelected = False
        Me.txt_Remissionstage.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Remissionstage.EvrovanProzentText = "0,00000"
        Me.txt_Remissionstage.EvrovanSetDefaultValue = True
        Me.txt_Remissionstage.EvrovanWinContextMenuEnabled = True
        '
        'radio_Bedingung_Remission
        '
        Me.radio_Bedingung_Remission.AutoSize = True
        Me.radio_Bedingung_Remission.Location = New System.Drawing.Point(270, 24)
        Me.radio_Bedingung_Remission.Name = "radio_Bedingung_Remission"
        Me.radio_Bedingung_Remission.Size = New System.Drawing.Size(73, 17)
        Me.radio_Bedingung_Remission.TabIndex = 1
        Me.radio_Bedingung_Remission.TabStop = True
        Me.radio_Bedingung_Remission.Text = "Remission"
        Me.radio_Bedingung_Remission.UseVisualStyleBackColor = True
        Me.radio_Bedingung_Remission.EvrovanRadionButtonValue = 0
        '
        'radio_Bedingung_Kommission
        '
        Me.radio_Bedingung_Kommission.AutoSize = True
        Me.radio_Bedingung_Kommission.Location = New System.Drawing.Point(133, 23)
        Me.radio_Bedingung_Kommission.Name = "radio_Bedingung_Kommission"
        Me.radio_Bedingung_Kommission.Size = New System.Drawing.Size(80, 17)
        Me.radio_Bedingung_Kommission.TabIndex = 1
        Me.radio_Bedingung_Kommission.TabStop = True
        Me.radio_Bedingung_Kommission.Text = "Kommission"
        Me.radio_Bedingung_Kommission.UseVisualStyleBackColor = True
        Me.radio_Bedingung_Kommission.EvrovanRadionButtonValue = 0
        '
        'radio_Bedingung_Nix
        '
        Me.radio_Bedingung_Nix.AutoSize = True
        Me.radio_Bedingung_Nix.Location = New System.Drawing.Point(21, 23)
        Me.radio_Bedingung_Nix.Name = "radio_Bedingung_Nix"
        Me.radio_Bedingung_Nix.Size = New System.Drawing.Size(40, 17)
        Me.radio_Bedingung_Nix.TabIndex = 0
        Me.radio_Bedingung_Nix.TabStop = True
        Me.radio_Bedingung_Nix.Text = "Nix"
        Me.radio_Bedingung_Nix.UseVisualStyleBackColor = True
        Me.radio_Bedingung_Nix.EvrovanRadionButtonValue = 0
        '
        'txt_Versandbedingung_Binding
        '
        Me.txt_Versandbedingung_Binding.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Versandbedingung_Binding.Location = New System.Drawing.Point(304, 47)
        Me.txt_Versandbedingung_Binding.Name = "txt_Versandbedingung_Binding"
        Me.txt_Versandbedingung_Binding.Size = New System.Drawing.Size(11, 20)
        Me.txt_Versandbedingung_Binding.TabIndex = 23
        '
        'cmdRemidatenNachtraeglichSetzen
        '
        Me.cmdRemidatenNachtraeglichSetzen.BackColor = System.Drawing.Color.White
        Me.cmdRemidatenNachtraeglichSetzen.ForeColor = System.Drawing.Color.Black
        Me.cmdRemidatenNachtraeglichSetzen.Location = New System.Drawing.Point(349, 47)
        Me.cmdRemidatenNachtraeglichSetzen.Name = "cmdRemidatenNachtraeglichSetzen"
        Me.cmdRemidatenNachtraeglichSetzen.Size = New System.Drawing.Size(62, 23)
        Me.cmdRemidatenNachtraeglichSetzen.TabIndex = 24
        Me.cmdRemidatenNachtraeglichSetzen.Text = "ReOrg"
        Me.cmdRemidatenNachtraeglichSetzen.TextColor = System.Drawing.Color.Black
        Me.cmdRemidatenNachtraeglichSetzen.UseVisualStyleBackColor = False
        Me.cmdRemidatenNachtraeglichSetzen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdRemidatenNachtraeglichSetzen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdRemidatenNachtraeglichSetzen.Belletra_BorderRadius = 3
        Me.cmdRemidatenNachtraeglichSetzen.Belletra_BorderSize = 1
        Me.cmdRemidatenNachtraeglichSetzen.Belletra_UseCustomFlatDesign = False
        Me.cmdRemidatenNachtraeglichSetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdRemidatenNachtraeglichSetzen.EvrovanClickOnEnter = False
        Me.cmdRemidatenNachtraeglichSetzen.EvrovanImageKey = Nothing
        '
        'BelletraToolStrip1
        '
        Me.BelletraToolStrip1.AutoSize = False
        Me.BelletraToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.BelletraToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BelletraToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BelletraToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_Bestellvorgaenge, Me.btn_RechnungenErfassen})
        Me.BelletraToolStrip1.Location = New System.Drawing.Point(0, 551)
        Me.BelletraToolStrip1.Name = "BelletraToolStrip1"
        Me.BelletraToolStrip1.Size = New System.Drawing.Size(805, 39)
        Me.BelletraToolStrip1.TabIndex = 4
        Me.BelletraToolStrip1.Text = "BelletraToolStrip1"
        '
        'cmd_Bestellvorgaenge
        '
        Me.cmd_Bestellvorgaenge.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Bestellvorgaenge.Image = CType(resources.GetObject("cmd_Bestellvorgaenge.Image"), System.Drawing.Image)
        Me.cmd_Bestellvorgaenge.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmd_Bestellvorgaenge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Bestellvorgaenge.Name = "cmd_Bestellvorgaenge"
        Me.cmd_Bestellvorgaenge.Size = New System.Drawing.Size(129, 36)
        Me.cmd_Bestellvorgaenge.Text = "Bestellvorgänge"
        Me.cmd_Bestellvorgaenge.ToolTipText = "Bestellvorgänge dieses Lieferanten anzeigen"
        Me.cmd_Bestellvorgaenge.Visible = False
        '
        'btn_RechnungenErfassen
        '
        Me.btn_RechnungenErfassen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RechnungenErfassen.Image = CType(resources.GetObject("btn_RechnungenErfassen.Image"), System.Drawing.Image)
        Me.btn_RechnungenErfassen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_RechnungenErfassen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_RechnungenErfassen.Name = "btn_RechnungenErfassen"
        Me.btn_RechnungenErfassen.Size = New System.Drawing.Size(160, 36)
        Me.btn_RechnungenErfassen.Text = "Rechnungen erfassen"
        Me.btn_RechnungenErfassen.Visible = False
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
        Me.btnPrev.Location = New System.Drawing.Point(742, 557)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 40
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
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
        Me.btnNext.Location = New System.Drawing.Point(772, 557)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 41
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'grpLieferantZuordnung
        '
        Me.grpLieferantZuordnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmdLoschenAuslieferung)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmdLoschenZusammenschluss)
        Me.grpLieferantZuordnung.Controls.Add(Me.Label16)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbAbbestellungAn)
        Me.grpLieferantZuordnung.Controls.Add(Me.Label21)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbLieferantTyp)
        Me.grpLieferantZuordnung.Controls.Add(Me.Label20)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbReklamationAn)
        Me.grpLieferantZuordnung.Controls.Add(Me.Label19)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbRemissionAn)
        Me.grpLieferantZuordnung.Controls.Add(Me.Label18)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbBestellungAn)
        Me.grpLieferantZuordnung.Controls.Add(Me.lblZusammenschluss)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbZusammenschluss)
        Me.grpLieferantZuordnung.Controls.Add(Me.lblAuslieferung)
        Me.grpLieferantZuordnung.Controls.Add(Me.cmbAuslieferung)
        Me.grpLieferantZuordnung.Location = New System.Drawing.Point(5, 311)
        Me.grpLieferantZuordnung.MinimumSize = New System.Drawing.Size(791, 103)
        Me.grpLieferantZuordnung.Name = "grpLieferantZuordnung"
        Me.grpLieferantZuordnung.Size = New System.Drawing.Size(791, 135)
        Me.grpLieferantZuordnung.TabIndex = 42
        Me.grpLieferantZuordnung.TabStop = False
        Me.grpLieferantZuordnung.Text = "Zuordnung"
        '
        'cmdLoschenAuslieferung
        '
        Me.cmdLoschenAuslieferung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLoschenAuslieferung.BackColor = System.Drawing.Color.White
        Me.cmdLoschenAuslieferung.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdLoschenAuslieferung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdLoschenAuslieferung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLoschenAuslieferung.ForeColor = System.Drawing.Color.Black
        Me.cmdLoschenAuslieferung.Image = CType(resources.GetObject("cmdLoschenAuslieferung.Image"), System.Drawing.Image)
        Me.cmdLoschenAuslieferung.Location = New System.Drawing.Point(371, 73)
        Me.cmdLoschenAuslieferung.Name = "cmdLoschenAuslieferung"
        Me.cmdLoschenAuslieferung.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmdLoschenAuslieferung.Size = New System.Drawing.Size(23, 21)
        Me.cmdLoschenAuslieferung.TabIndex = 43
        Me.cmdLoschenAuslieferung.TextColor = System.Drawing.Color.Black
        Me.cmdLoschenAuslieferung.UseVisualStyleBackColor = False
        Me.cmdLoschenAuslieferung.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdLoschenAuslieferung.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdLoschenAuslieferung.Belletra_BorderRadius = 0
        Me.cmdLoschenAuslieferung.Belletra_BorderSize = 1
        Me.cmdLoschenAuslieferung.Belletra_UseCustomFlatDesign = False
        Me.cmdLoschenAuslieferung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdLoschenAuslieferung.EvrovanClickOnEnter = False
        Me.cmdLoschenAuslieferung.EvrovanImageKey = "Minus"
        '
        'cmdLoschenZusammenschluss
        '
        Me.cmdLoschenZusammenschluss.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLoschenZusammenschluss.BackColor = System.Drawing.Color.White
        Me.cmdLoschenZusammenschluss.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdLoschenZusammenschluss.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdLoschenZusammenschluss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLoschenZusammenschluss.ForeColor = System.Drawing.Color.Black
        Me.cmdLoschenZusammenschluss.Image = CType(resources.GetObject("cmdLoschenZusammenschluss.Image"), System.Drawing.Image)
        Me.cmdLoschenZusammenschluss.Location = New System.Drawing.Point(371, 46)
        Me.cmdLoschenZusammenschluss.Name = "cmdLoschenZusammenschluss"
        Me.cmdLoschenZusammenschluss.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmdLoschenZusammenschluss.Size = New System.Drawing.Size(23, 21)
        Me.cmdLoschenZusammenschluss.TabIndex = 42
        Me.cmdLoschenZusammenschluss.TextColor = System.Drawing.Color.Black
        Me.cmdLoschenZusammenschluss.UseVisualStyleBackColor = False
        Me.cmdLoschenZusammenschluss.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdLoschenZusammenschluss.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdLoschenZusammenschluss.Belletra_BorderRadius = 3
        Me.cmdLoschenZusammenschluss.Belletra_BorderSize = 1
        Me.cmdLoschenZusammenschluss.Belletra_UseCustomFlatDesign = False
        Me.cmdLoschenZusammenschluss.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdLoschenZusammenschluss.EvrovanClickOnEnter = False
        Me.cmdLoschenZusammenschluss.EvrovanImageKey = "Minus"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(454, 103)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(121, 18)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Abbestellung an..."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAbbestellungAn
        '
        Me.cmbAbbestellungAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAbbestellungAn.FormattingEnabled = True
        Me.cmbAbbestellungAn.Location = New System.Drawing.Point(584, 100)
        Me.cmbAbbestellungAn.Name = "cmbAbbestellungAn"
        Me.cmbAbbestellungAn.Size = New System.Drawing.Size(198, 21)
        Me.cmbAbbestellungAn.TabIndex = 12
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(121, 18)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Lieferant Typ"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbLieferantTyp
        '
        Me.cmbLieferantTyp.FormattingEnabled = True
        Me.cmbLieferantTyp.Location = New System.Drawing.Point(142, 19)
        Me.cmbLieferantTyp.Name = "cmbLieferantTyp"
        Me.cmbLieferantTyp.Size = New System.Drawing.Size(223, 21)
        Me.cmbLieferantTyp.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(454, 76)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 18)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Reklamation an..."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbReklamationAn
        '
        Me.cmbReklamationAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbReklamationAn.FormattingEnabled = True
        Me.cmbReklamationAn.Location = New System.Drawing.Point(584, 73)
        Me.cmbReklamationAn.Name = "cmbReklamationAn"
        Me.cmbReklamationAn.Size = New System.Drawing.Size(198, 21)
        Me.cmbReklamationAn.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.Location = New System.Drawing.Point(451, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(121, 18)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Bestellung an..."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbRemissionAn
        '
        Me.cmbRemissionAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRemissionAn.FormattingEnabled = True
        Me.cmbRemissionAn.Location = New System.Drawing.Point(584, 46)
        Me.cmbRemissionAn.Name = "cmbRemissionAn"
        Me.cmbRemissionAn.Size = New System.Drawing.Size(198, 21)
        Me.cmbRemissionAn.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(454, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(121, 18)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Remission an..."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBestellungAn
        '
        Me.cmbBestellungAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBestellungAn.FormattingEnabled = True
        Me.cmbBestellungAn.Location = New System.Drawing.Point(584, 19)
        Me.cmbBestellungAn.Name = "cmbBestellungAn"
        Me.cmbBestellungAn.Size = New System.Drawing.Size(198, 21)
        Me.cmbBestellungAn.TabIndex = 4
        '
        'lblZusammenschluss
        '
        Me.lblZusammenschluss.Location = New System.Drawing.Point(6, 49)
        Me.lblZusammenschluss.Name = "lblZusammenschluss"
        Me.lblZusammenschluss.Size = New System.Drawing.Size(121, 18)
        Me.lblZusammenschluss.TabIndex = 3
        Me.lblZusammenschluss.Text = "Zusammenschluss"
        Me.lblZusammenschluss.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbZusammenschluss
        '
        Me.cmbZusammenschluss.FormattingEnabled = True
        Me.cmbZusammenschluss.Location = New System.Drawing.Point(142, 46)
        Me.cmbZusammenschluss.Name = "cmbZusammenschluss"
        Me.cmbZusammenschluss.Size = New System.Drawing.Size(223, 21)
        Me.cmbZusammenschluss.TabIndex = 2
        '
        'lblAuslieferung
        '
        Me.lblAuslieferung.Location = New System.Drawing.Point(6, 76)
        Me.lblAuslieferung.Name = "lblAuslieferung"
        Me.lblAuslieferung.Size = New System.Drawing.Size(121, 18)
        Me.lblAuslieferung.TabIndex = 1
        Me.lblAuslieferung.Text = "Auslieferung"
        Me.lblAuslieferung.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAuslieferung
        '
        Me.cmbAuslieferung.FormattingEnabled = True
        Me.cmbAuslieferung.Location = New System.Drawing.Point(142, 73)
        Me.cmbAuslieferung.Name = "cmbAuslieferung"
        Me.cmbAuslieferung.Size = New System.Drawing.Size(223, 21)
        Me.cmbAuslieferung.TabIndex = 0
        '
        'cmbAbteilung
        '
        Me.cmbAbteilung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAbteilung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAbteilung.FormattingEnabled = True
        Me.cmbAbteilung.Location = New System.Drawing.Point(142, 278)
        Me.cmbAbteilung.Name = "cmbAbteilung"
        Me.cmbAbteilung.Size = New System.Drawing.Size(223, 21)
        Me.cmbAbteilung.TabIndex = 30
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 277)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 20)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Abteilungskennzeichen"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AdrDetailsLieferant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 590)
        Me.Controls.Add(Me.grpLieferantZuordnung)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.BelletraToolStrip1)
        Me.Controls.Add(Me.group_Bedingung)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(821, 543)
        Me.Name = "AdrDetailsLieferant"
        Me.Text = "AdrDetailsLieferant"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -8
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.group_Bedingung.ResumeLayout(False)
        Me.group_Bedingung.PerformLayout()
        Me.BelletraToolStrip1.ResumeLayout(False)
        Me.BelletraToolStrip1.PerformLayout()
        Me.grpLieferantZuordnung.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
