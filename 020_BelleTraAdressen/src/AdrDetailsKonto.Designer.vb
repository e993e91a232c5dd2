Partial Class AdrDetailsKonto
    Inherits Quatero.Basis.Forms.EvrovanForm


    'Hinweis: Die folgende Prozedur ist für den Windows-Formular-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows-Formular-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsKonto))
        Me.grpKontoverbindung = New System.Windows.Forms.GroupBox()
        Me.txtBIC = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.txtIBAN = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.btnNeueMandatNr = New Quatero.Controls.EvrovanButton()
        Me.btnIBANBerechnen = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMandatsreferenznummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtInhaber = New Quatero.Controls.EvrovanTextBox()
        Me.lblInhaber = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBankeinzug = New System.Windows.Forms.Label()
        Me.chkBankeinzug = New System.Windows.Forms.CheckBox()
        Me.txtKontoNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtBLZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtBankname = New Quatero.Controls.EvrovanTextBox()
        Me.lblBLZ = New System.Windows.Forms.Label()
        Me.lblKontoNr = New System.Windows.Forms.Label()
        Me.lblBankname = New System.Windows.Forms.Label()
        Me.grpZahlungsbedingungen = New System.Windows.Forms.GroupBox()
        Me.EditGlobaleStaffelrabatte = New Quatero.Controls.EvrovanButton()
        Me.chkStaffelrabattAktiv = New System.Windows.Forms.CheckBox()
        Me.chkKeinRabattAufAbos = New System.Windows.Forms.CheckBox()
        Me.txtKreditlimit = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRabattLimit = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.txtRegieRabatt = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkMahnen = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSkontoSatz_Regie = New Quatero.Controls.EvrovanTextBox()
        Me.txtSkontoZiel_Regie = New Quatero.Controls.EvrovanTextBox()
        Me.txtZahlungsZiel_Regie = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSkontoSatz_Regie_Binding = New Quatero.Controls.EvrovanTextBox()
        Me.txtRegieRabatt_Binding = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_EndpointID = New Quatero.Controls.EvrovanTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.check_RechnungenAnHauptadressNummer = New System.Windows.Forms.CheckBox()
        Me.txtGegenkonto_Voll = New Quatero.Controls.EvrovanTextBox()
        Me.lblGegenKto_Voll = New System.Windows.Forms.Label()
        Me.txtGegenkonto_Halb = New Quatero.Controls.EvrovanTextBox()
        Me.lblGegenKto_Halb = New System.Windows.Forms.Label()
        Me.txtGegenkonto_Ohne = New Quatero.Controls.EvrovanTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmb_XrechnungVariante = New System.Windows.Forms.ComboBox()
        Me.check_ImmerXRechnung = New System.Windows.Forms.CheckBox()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.txt_Kennung = New Quatero.Controls.EvrovanTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbBonArt = New Quatero.Controls.EvrovanComboBox()
        Me.txt_LeitwegID = New Quatero.Controls.EvrovanTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblLieferantPreisbasis = New System.Windows.Forms.Label()
        Me.cmbLieferantPreisBasis = New Quatero.Controls.EvrovanComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbPreisgruppenTyp = New Quatero.Controls.EvrovanComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbPreisgruppe = New Quatero.Controls.EvrovanComboBox()
        Me.chkBeiRechnungImmerPdfErstellen = New System.Windows.Forms.CheckBox()
        Me.cmbFakturaTyp = New System.Windows.Forms.ComboBox()
        Me.lblFakturaTyp = New System.Windows.Forms.Label()
        Me.txtLieferscheinKopien = New Quatero.Controls.EvrovanTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkRgVierNachkommastellen = New System.Windows.Forms.CheckBox()
        Me.cmd_getFibuKontoNr = New Quatero.Controls.EvrovanButton()
        Me.cmd_AmpelBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.grdKostenstellen = New System.Windows.Forms.DataGridView()
        Me.btnGutschriftErzeugen = New Quatero.Controls.EvrovanButton()
        Me.txtAktuellesGuthaben = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtJahresGuthaben = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkKundendatenBlattGedruckt = New System.Windows.Forms.CheckBox()
        Me.chkProPosNeueRg = New System.Windows.Forms.CheckBox()
        Me.chkSammelRgOhneLS = New System.Windows.Forms.CheckBox()
        Me.chkOrganschaft = New System.Windows.Forms.CheckBox()
        Me.chkAutomatischeRg = New System.Windows.Forms.CheckBox()
        Me.chkFirmenkunde = New System.Windows.Forms.CheckBox()
        Me.txtUmsatzSteuerID = New Quatero.Controls.EvrovanTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtRechnungsKopien = New Quatero.Controls.EvrovanTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbBonitätsampel = New Quatero.Controls.EvrovanComboBox()
        Me.txtFiBuKonto = New Quatero.Controls.EvrovanTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsKostenstellen = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpKontoverbindung.SuspendLayout()
        Me.grpZahlungsbedingungen.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdKostenstellen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsKostenstellen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpKontoverbindung
        '
        Me.grpKontoverbindung.Controls.Add(Me.txtBIC)
        Me.grpKontoverbindung.Controls.Add(Me.txtIBAN)
        Me.grpKontoverbindung.Controls.Add(Me.btnNeueMandatNr)
        Me.grpKontoverbindung.Controls.Add(Me.btnIBANBerechnen)
        Me.grpKontoverbindung.Controls.Add(Me.Label1)
        Me.grpKontoverbindung.Controls.Add(Me.txtMandatsreferenznummer)
        Me.grpKontoverbindung.Controls.Add(Me.Label16)
        Me.grpKontoverbindung.Controls.Add(Me.txtInhaber)
        Me.grpKontoverbindung.Controls.Add(Me.lblInhaber)
        Me.grpKontoverbindung.Controls.Add(Me.Label2)
        Me.grpKontoverbindung.Controls.Add(Me.lblBankeinzug)
        Me.grpKontoverbindung.Controls.Add(Me.chkBankeinzug)
        Me.grpKontoverbindung.Controls.Add(Me.txtKontoNr)
        Me.grpKontoverbindung.Controls.Add(Me.txtBLZ)
        Me.grpKontoverbindung.Controls.Add(Me.txtBankname)
        Me.grpKontoverbindung.Controls.Add(Me.lblBLZ)
        Me.grpKontoverbindung.Controls.Add(Me.lblKontoNr)
        Me.grpKontoverbindung.Controls.Add(Me.lblBankname)
        Me.grpKontoverbindung.Location = New System.Drawing.Point(5, 0)
        Me.grpKontoverbindung.Name = "grpKontoverbindung"
        Me.grpKontoverbindung.Size = New System.Drawing.Size(380, 205)
        Me.grpKontoverbindung.TabIndex = 0
        Me.grpKontoverbindung.TabStop = False
        Me.grpKontoverbindung.Text = "Kontoverbindung"
        '
        'txtBIC
        '
        Me.txtBIC.Location = New System.Drawing.Point(99, 123)
        Me.txtBIC.Mask = "&&&& && && &&&"
        Me.txtBIC.Name = "txtBIC"
        Me.txtBIC.ResetOnSpace = False
        Me.txtBIC.Size = New System.Drawing.Size(242, 20)
        Me.txtBIC.TabIndex = 4
        Me.txtBIC.EvrovanDataBoundAutoReplaceBlanks = True
        '
        'txtIBAN
        '
        Me.txtIBAN.AsciiOnly = True
        Me.txtIBAN.Location = New System.Drawing.Point(99, 97)
        Me.txtIBAN.Mask = "??## AAAA AAAA AAAA AAAA AA"
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(242, 20)
        Me.txtIBAN.TabIndex = 3
        Me.txtIBAN.EvrovanDataBoundAutoReplaceBlanks = True
        '
        'btnNeueMandatNr
        '
        Me.btnNeueMandatNr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNeueMandatNr.BackColor = System.Drawing.Color.White
        Me.btnNeueMandatNr.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNeueMandatNr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNeueMandatNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNeueMandatNr.ForeColor = System.Drawing.Color.Black
        Me.btnNeueMandatNr.Image = CType(resources.GetObject("btnNeueMandatNr.Image"), System.Drawing.Image)
        Me.btnNeueMandatNr.Location = New System.Drawing.Point(229, 175)
        Me.btnNeueMandatNr.Name = "btnNeueMandatNr"
        Me.btnNeueMandatNr.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNeueMandatNr.Size = New System.Drawing.Size(22, 20)
        Me.btnNeueMandatNr.TabIndex = 7
        Me.btnNeueMandatNr.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNeueMandatNr, "IBAN und BIC berechnen.")
        Me.btnNeueMandatNr.UseVisualStyleBackColor = False
        Me.btnNeueMandatNr.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNeueMandatNr.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNeueMandatNr.Belletra_BorderRadius = 0
        Me.btnNeueMandatNr.Belletra_BorderSize = 1
        Me.btnNeueMandatNr.Belletra_UseCustomFlatDesign = False
        Me.btnNeueMandatNr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNeueMandatNr.EvrovanClickOnEnter = False
        Me.btnNeueMandatNr.EvrovanImageKey = "plus"
        Me.btnNeueMandatNr.Visible = False
        '
        'btnIBANBerechnen
        '
        Me.btnIBANBerechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIBANBerechnen.BackColor = System.Drawing.Color.White
        Me.btnIBANBerechnen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnIBANBerechnen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnIBANBerechnen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIBANBerechnen.ForeColor = System.Drawing.Color.Black
        Me.btnIBANBerechnen.Image = CType(resources.GetObject("btnIBANBerechnen.Image"), System.Drawing.Image)
        Me.btnIBANBerechnen.Location = New System.Drawing.Point(347, 97)
        Me.btnIBANBerechnen.Name = "btnIBANBerechnen"
        Me.btnIBANBerechnen.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnIBANBerechnen.Size = New System.Drawing.Size(22, 20)
        Me.btnIBANBerechnen.TabIndex = 30
        Me.btnIBANBerechnen.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnIBANBerechnen, "KontoNr und Bakleitzahl besetzen wenn IBAN vorgegeben, wenn IBAN leer und KtoNr u" &
        "nd Blz besetzt wird die IBAN und BIC kalkuliert.")
        Me.btnIBANBerechnen.UseVisualStyleBackColor = False
        Me.btnIBANBerechnen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnIBANBerechnen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnIBANBerechnen.Belletra_BorderRadius = 0
        Me.btnIBANBerechnen.Belletra_BorderSize = 1
        Me.btnIBANBerechnen.Belletra_UseCustomFlatDesign = False
        Me.btnIBANBerechnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnIBANBerechnen.EvrovanClickOnEnter = False
        Me.btnIBANBerechnen.EvrovanImageKey = "Bank"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(69, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "BIC"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMandatsreferenznummer
        '
        Me.txtMandatsreferenznummer.Location = New System.Drawing.Point(100, 175)
        Me.txtMandatsreferenznummer.MaxLength = 35
        Me.txtMandatsreferenznummer.Name = "txtMandatsreferenznummer"
        Me.txtMandatsreferenznummer.Size = New System.Drawing.Size(124, 20)
        Me.txtMandatsreferenznummer.TabIndex = 6
        Me.txtMandatsreferenznummer.EvrovanDataBoundProzentBox = False
        Me.txtMandatsreferenznummer.EvrovanFormatEnabled = False
        Me.txtMandatsreferenznummer.EvrovanFormatString = "#,##0.00"
        Me.txtMandatsreferenznummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMandatsreferenznummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMandatsreferenznummer.EvrovanOnFocusTextSelected = False
        Me.txtMandatsreferenznummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtMandatsreferenznummer.EvrovanProzentText = "0,00000"
        Me.txtMandatsreferenznummer.EvrovanSetDefaultValue = True
        Me.txtMandatsreferenznummer.EvrovanWinContextMenuEnabled = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 178)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(91, 14)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Mandatsreferenz"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInhaber
        '
        Me.txtInhaber.Location = New System.Drawing.Point(99, 149)
        Me.txtInhaber.MaxLength = 30
        Me.txtInhaber.Name = "txtInhaber"
        Me.txtInhaber.Size = New System.Drawing.Size(242, 20)
        Me.txtInhaber.TabIndex = 5
        Me.txtInhaber.EvrovanDataBoundProzentBox = False
        Me.txtInhaber.EvrovanFormatEnabled = False
        Me.txtInhaber.EvrovanFormatString = "#,##0.00"
        Me.txtInhaber.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtInhaber.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtInhaber.EvrovanOnFocusTextSelected = False
        Me.txtInhaber.EvrovanProzentAusgabeAktivieren = False
        Me.txtInhaber.EvrovanProzentText = "0,00000"
        Me.txtInhaber.EvrovanSetDefaultValue = True
        Me.txtInhaber.EvrovanWinContextMenuEnabled = True
        '
        'lblInhaber
        '
        Me.lblInhaber.Location = New System.Drawing.Point(50, 152)
        Me.lblInhaber.Name = "lblInhaber"
        Me.lblInhaber.Size = New System.Drawing.Size(43, 13)
        Me.lblInhaber.TabIndex = 1
        Me.lblInhaber.Text = "Inhaber"
        Me.lblInhaber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(61, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "IBAN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBankeinzug
        '
        Me.lblBankeinzug.Location = New System.Drawing.Point(258, 178)
        Me.lblBankeinzug.Name = "lblBankeinzug"
        Me.lblBankeinzug.Size = New System.Drawing.Size(63, 13)
        Me.lblBankeinzug.TabIndex = 8
        Me.lblBankeinzug.Text = "Bankeinzug"
        Me.lblBankeinzug.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkBankeinzug
        '
        Me.chkBankeinzug.AutoSize = True
        Me.chkBankeinzug.Location = New System.Drawing.Point(327, 178)
        Me.chkBankeinzug.Name = "chkBankeinzug"
        Me.chkBankeinzug.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBankeinzug.Size = New System.Drawing.Size(15, 14)
        Me.chkBankeinzug.TabIndex = 6
        Me.chkBankeinzug.TabStop = False
        Me.chkBankeinzug.UseVisualStyleBackColor = True
        '
        'txtKontoNr
        '
        Me.txtKontoNr.Location = New System.Drawing.Point(99, 71)
        Me.txtKontoNr.MaxLength = 10
        Me.txtKontoNr.Name = "txtKontoNr"
        Me.txtKontoNr.Size = New System.Drawing.Size(124, 20)
        Me.txtKontoNr.TabIndex = 2
        Me.txtKontoNr.EvrovanDataBoundProzentBox = False
        Me.txtKontoNr.EvrovanFormatEnabled = False
        Me.txtKontoNr.EvrovanFormatString = "#,##0.00"
        Me.txtKontoNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKontoNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKontoNr.EvrovanOnFocusTextSelected = False
        Me.txtKontoNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtKontoNr.EvrovanProzentText = "0,00000"
        Me.txtKontoNr.EvrovanSetDefaultValue = True
        Me.txtKontoNr.EvrovanWinContextMenuEnabled = True
        '
        'txtBLZ
        '
        Me.txtBLZ.Location = New System.Drawing.Point(99, 45)
        Me.txtBLZ.MaxLength = 10
        Me.txtBLZ.Name = "txtBLZ"
        Me.txtBLZ.Size = New System.Drawing.Size(124, 20)
        Me.txtBLZ.TabIndex = 1
        Me.txtBLZ.EvrovanDataBoundProzentBox = False
        Me.txtBLZ.EvrovanFormatEnabled = False
        Me.txtBLZ.EvrovanFormatString = "#,##0.00"
        Me.txtBLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBLZ.EvrovanOnFocusTextSelected = False
        Me.txtBLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtBLZ.EvrovanProzentText = "0,00000"
        Me.txtBLZ.EvrovanSetDefaultValue = True
        Me.txtBLZ.EvrovanWinContextMenuEnabled = True
        '
        'txtBankname
        '
        Me.txtBankname.Location = New System.Drawing.Point(99, 19)
        Me.txtBankname.MaxLength = 40
        Me.txtBankname.Name = "txtBankname"
        Me.txtBankname.Size = New System.Drawing.Size(242, 20)
        Me.txtBankname.TabIndex = 0
        Me.txtBankname.EvrovanDataBoundProzentBox = False
        Me.txtBankname.EvrovanFormatEnabled = False
        Me.txtBankname.EvrovanFormatString = "#,##0.00"
        Me.txtBankname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankname.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankname.EvrovanOnFocusTextSelected = False
        Me.txtBankname.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankname.EvrovanProzentText = "0,00000"
        Me.txtBankname.EvrovanSetDefaultValue = True
        Me.txtBankname.EvrovanWinContextMenuEnabled = True
        '
        'lblBLZ
        '
        Me.lblBLZ.Location = New System.Drawing.Point(66, 48)
        Me.lblBLZ.Name = "lblBLZ"
        Me.lblBLZ.Size = New System.Drawing.Size(27, 13)
        Me.lblBLZ.TabIndex = 3
        Me.lblBLZ.Text = "BLZ"
        Me.lblBLZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKontoNr
        '
        Me.lblKontoNr.Location = New System.Drawing.Point(47, 74)
        Me.lblKontoNr.Name = "lblKontoNr"
        Me.lblKontoNr.Size = New System.Drawing.Size(46, 13)
        Me.lblKontoNr.TabIndex = 2
        Me.lblKontoNr.Text = "KontoNr"
        Me.lblKontoNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBankname
        '
        Me.lblBankname.Location = New System.Drawing.Point(35, 22)
        Me.lblBankname.Name = "lblBankname"
        Me.lblBankname.Size = New System.Drawing.Size(58, 13)
        Me.lblBankname.TabIndex = 0
        Me.lblBankname.Text = "Bankname"
        Me.lblBankname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpZahlungsbedingungen
        '
        Me.grpZahlungsbedingungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpZahlungsbedingungen.Controls.Add(Me.EditGlobaleStaffelrabatte)
        Me.grpZahlungsbedingungen.Controls.Add(Me.chkStaffelrabattAktiv)
        Me.grpZahlungsbedingungen.Controls.Add(Me.chkKeinRabattAufAbos)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtKreditlimit)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label7)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtRabattLimit)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label3)
        Me.grpZahlungsbedingungen.Controls.Add(Me.btnEnabledStatus)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtRegieRabatt)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label8)
        Me.grpZahlungsbedingungen.Controls.Add(Me.chkMahnen)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label10)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtSkontoSatz_Regie)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtSkontoZiel_Regie)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtZahlungsZiel_Regie)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label4)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label5)
        Me.grpZahlungsbedingungen.Controls.Add(Me.Label6)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtSkontoSatz_Regie_Binding)
        Me.grpZahlungsbedingungen.Controls.Add(Me.txtRegieRabatt_Binding)
        Me.grpZahlungsbedingungen.Location = New System.Drawing.Point(391, 0)
        Me.grpZahlungsbedingungen.Name = "grpZahlungsbedingungen"
        Me.grpZahlungsbedingungen.Size = New System.Drawing.Size(399, 205)
        Me.grpZahlungsbedingungen.TabIndex = 1
        Me.grpZahlungsbedingungen.TabStop = False
        Me.grpZahlungsbedingungen.Text = "Zahlungsbedingungen"
        '
        'EditGlobaleStaffelrabatte
        '
        Me.EditGlobaleStaffelrabatte.BackColor = System.Drawing.Color.White
        Me.EditGlobaleStaffelrabatte.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.EditGlobaleStaffelrabatte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.EditGlobaleStaffelrabatte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EditGlobaleStaffelrabatte.ForeColor = System.Drawing.Color.Black
        Me.EditGlobaleStaffelrabatte.Image = CType(resources.GetObject("EditGlobaleStaffelrabatte.Image"), System.Drawing.Image)
        Me.EditGlobaleStaffelrabatte.Location = New System.Drawing.Point(10, 172)
        Me.EditGlobaleStaffelrabatte.Name = "EditGlobaleStaffelrabatte"
        Me.EditGlobaleStaffelrabatte.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.EditGlobaleStaffelrabatte.Size = New System.Drawing.Size(163, 27)
        Me.EditGlobaleStaffelrabatte.TabIndex = 60
        Me.EditGlobaleStaffelrabatte.Text = "Glob.  Staffelrabatte edit."
        Me.EditGlobaleStaffelrabatte.TextColor = System.Drawing.Color.Black
        Me.EditGlobaleStaffelrabatte.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.EditGlobaleStaffelrabatte.UseVisualStyleBackColor = False
        Me.EditGlobaleStaffelrabatte.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.EditGlobaleStaffelrabatte.Belletra_BorderColor = System.Drawing.Color.Black
        Me.EditGlobaleStaffelrabatte.Belletra_BorderRadius = 0
        Me.EditGlobaleStaffelrabatte.Belletra_BorderSize = 1
        Me.EditGlobaleStaffelrabatte.Belletra_UseCustomFlatDesign = False
        Me.EditGlobaleStaffelrabatte.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.EditGlobaleStaffelrabatte.EvrovanClickOnEnter = False
        Me.EditGlobaleStaffelrabatte.EvrovanImageKey = "Bearbeiten"
        '
        'chkStaffelrabattAktiv
        '
        Me.chkStaffelrabattAktiv.Location = New System.Drawing.Point(179, 175)
        Me.chkStaffelrabattAktiv.Name = "chkStaffelrabattAktiv"
        Me.chkStaffelrabattAktiv.Size = New System.Drawing.Size(155, 17)
        Me.chkStaffelrabattAktiv.TabIndex = 51
        Me.chkStaffelrabattAktiv.TabStop = False
        Me.chkStaffelrabattAktiv.Text = "Staffelrabatt verwenden"
        Me.chkStaffelrabattAktiv.UseVisualStyleBackColor = True
        '
        'chkKeinRabattAufAbos
        '
        Me.chkKeinRabattAufAbos.Location = New System.Drawing.Point(179, 151)
        Me.chkKeinRabattAufAbos.Name = "chkKeinRabattAufAbos"
        Me.chkKeinRabattAufAbos.Size = New System.Drawing.Size(155, 17)
        Me.chkKeinRabattAufAbos.TabIndex = 48
        Me.chkKeinRabattAufAbos.TabStop = False
        Me.chkKeinRabattAufAbos.Text = "Kein Rabatt auf Abos"
        Me.chkKeinRabattAufAbos.UseVisualStyleBackColor = True
        '
        'txtKreditlimit
        '
        Me.txtKreditlimit.Location = New System.Drawing.Point(94, 123)
        Me.txtKreditlimit.Name = "txtKreditlimit"
        Me.txtKreditlimit.Size = New System.Drawing.Size(79, 20)
        Me.txtKreditlimit.TabIndex = 4
        Me.txtKreditlimit.Text = "0.00"
        Me.txtKreditlimit.EvrovanDataBoundProzentBox = False
        Me.txtKreditlimit.EvrovanFormatEnabled = True
        Me.txtKreditlimit.EvrovanFormatString = "#,##0.00"
        Me.txtKreditlimit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKreditlimit.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKreditlimit.EvrovanOnFocusTextSelected = False
        Me.txtKreditlimit.EvrovanProzentAusgabeAktivieren = False
        Me.txtKreditlimit.EvrovanProzentText = "0,00000"
        Me.txtKreditlimit.EvrovanSetDefaultValue = True
        Me.txtKreditlimit.EvrovanWinContextMenuEnabled = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(33, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Kreditlimit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRabattLimit
        '
        Me.txtRabattLimit.Location = New System.Drawing.Point(94, 97)
        Me.txtRabattLimit.Name = "txtRabattLimit"
        Me.txtRabattLimit.Size = New System.Drawing.Size(79, 20)
        Me.txtRabattLimit.TabIndex = 3
        Me.txtRabattLimit.Text = "0.00"
        Me.txtRabattLimit.EvrovanDataBoundProzentBox = False
        Me.txtRabattLimit.EvrovanFormatEnabled = True
        Me.txtRabattLimit.EvrovanFormatString = "#,##0.00"
        Me.txtRabattLimit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRabattLimit.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRabattLimit.EvrovanOnFocusTextSelected = False
        Me.txtRabattLimit.EvrovanProzentAusgabeAktivieren = False
        Me.txtRabattLimit.EvrovanProzentText = "0,00000"
        Me.txtRabattLimit.EvrovanSetDefaultValue = True
        Me.txtRabattLimit.EvrovanWinContextMenuEnabled = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(28, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Rabattlimit"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(259, 45)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 7
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'txtRegieRabatt
        '
        Me.txtRegieRabatt.Location = New System.Drawing.Point(94, 149)
        Me.txtRegieRabatt.Name = "txtRegieRabatt"
        Me.txtRegieRabatt.Size = New System.Drawing.Size(79, 20)
        Me.txtRegieRabatt.TabIndex = 5
        Me.txtRegieRabatt.Text = "0,00"
        Me.txtRegieRabatt.EvrovanDataBoundProzentBox = False
        Me.txtRegieRabatt.EvrovanFormatEnabled = False
        Me.txtRegieRabatt.EvrovanFormatString = "#,##0.00"
        Me.txtRegieRabatt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRegieRabatt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRegieRabatt.EvrovanOnFocusTextSelected = False
        Me.txtRegieRabatt.EvrovanProzentAusgabeAktivieren = False
        Me.txtRegieRabatt.EvrovanProzentText = "0,00000"
        Me.txtRegieRabatt.EvrovanSetDefaultValue = True
        Me.txtRegieRabatt.EvrovanWinContextMenuEnabled = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(267, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Mahnen"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Visible = False
        '
        'chkMahnen
        '
        Me.chkMahnen.AutoSize = True
        Me.chkMahnen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkMahnen.Location = New System.Drawing.Point(319, 25)
        Me.chkMahnen.Name = "chkMahnen"
        Me.chkMahnen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMahnen.Size = New System.Drawing.Size(15, 14)
        Me.chkMahnen.TabIndex = 6
        Me.chkMahnen.TabStop = False
        Me.chkMahnen.UseVisualStyleBackColor = False
        Me.chkMahnen.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(45, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Rabatt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontoSatz_Regie
        '
        Me.txtSkontoSatz_Regie.Location = New System.Drawing.Point(94, 71)
        Me.txtSkontoSatz_Regie.Name = "txtSkontoSatz_Regie"
        Me.txtSkontoSatz_Regie.Size = New System.Drawing.Size(79, 20)
        Me.txtSkontoSatz_Regie.TabIndex = 2
        Me.txtSkontoSatz_Regie.Text = "0,00"
        Me.txtSkontoSatz_Regie.EvrovanDataBoundProzentBox = False
        Me.txtSkontoSatz_Regie.EvrovanFormatEnabled = False
        Me.txtSkontoSatz_Regie.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoSatz_Regie.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoSatz_Regie.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoSatz_Regie.EvrovanOnFocusTextSelected = False
        Me.txtSkontoSatz_Regie.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoSatz_Regie.EvrovanProzentText = "0,00000"
        Me.txtSkontoSatz_Regie.EvrovanSetDefaultValue = True
        Me.txtSkontoSatz_Regie.EvrovanWinContextMenuEnabled = True
        '
        'txtSkontoZiel_Regie
        '
        Me.txtSkontoZiel_Regie.Location = New System.Drawing.Point(94, 45)
        Me.txtSkontoZiel_Regie.Name = "txtSkontoZiel_Regie"
        Me.txtSkontoZiel_Regie.Size = New System.Drawing.Size(79, 20)
        Me.txtSkontoZiel_Regie.TabIndex = 1
        Me.txtSkontoZiel_Regie.EvrovanDataBoundProzentBox = False
        Me.txtSkontoZiel_Regie.EvrovanFormatEnabled = False
        Me.txtSkontoZiel_Regie.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoZiel_Regie.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoZiel_Regie.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoZiel_Regie.EvrovanOnFocusTextSelected = False
        Me.txtSkontoZiel_Regie.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoZiel_Regie.EvrovanProzentText = "0,00000"
        Me.txtSkontoZiel_Regie.EvrovanSetDefaultValue = True
        Me.txtSkontoZiel_Regie.EvrovanWinContextMenuEnabled = True
        '
        'txtZahlungsZiel_Regie
        '
        Me.txtZahlungsZiel_Regie.Location = New System.Drawing.Point(94, 19)
        Me.txtZahlungsZiel_Regie.Name = "txtZahlungsZiel_Regie"
        Me.txtZahlungsZiel_Regie.Size = New System.Drawing.Size(79, 20)
        Me.txtZahlungsZiel_Regie.TabIndex = 0
        Me.txtZahlungsZiel_Regie.EvrovanDataBoundProzentBox = False
        Me.txtZahlungsZiel_Regie.EvrovanFormatEnabled = False
        Me.txtZahlungsZiel_Regie.EvrovanFormatString = "#,##0.00"
        Me.txtZahlungsZiel_Regie.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlungsZiel_Regie.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlungsZiel_Regie.EvrovanOnFocusTextSelected = False
        Me.txtZahlungsZiel_Regie.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlungsZiel_Regie.EvrovanProzentText = "0,00000"
        Me.txtZahlungsZiel_Regie.EvrovanSetDefaultValue = True
        Me.txtZahlungsZiel_Regie.EvrovanWinContextMenuEnabled = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(27, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Skontoziel"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Skontosatz"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Zahlungsziel"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontoSatz_Regie_Binding
        '
        Me.txtSkontoSatz_Regie_Binding.Location = New System.Drawing.Point(94, 71)
        Me.txtSkontoSatz_Regie_Binding.Name = "txtSkontoSatz_Regie_Binding"
        Me.txtSkontoSatz_Regie_Binding.Size = New System.Drawing.Size(79, 20)
        Me.txtSkontoSatz_Regie_Binding.TabIndex = 50
        Me.txtSkontoSatz_Regie_Binding.Text = "0,00"
        Me.txtSkontoSatz_Regie_Binding.EvrovanDataBoundProzentBox = False
        Me.txtSkontoSatz_Regie_Binding.EvrovanFormatEnabled = False
        Me.txtSkontoSatz_Regie_Binding.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoSatz_Regie_Binding.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoSatz_Regie_Binding.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoSatz_Regie_Binding.EvrovanOnFocusTextSelected = False
        Me.txtSkontoSatz_Regie_Binding.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoSatz_Regie_Binding.EvrovanProzentText = "0,00000"
        Me.txtSkontoSatz_Regie_Binding.EvrovanSetDefaultValue = True
        Me.txtSkontoSatz_Regie_Binding.EvrovanWinContextMenuEnabled = False
        '
        'txtRegieRabatt_Binding
        '
        Me.txtRegieRabatt_Binding.Location = New System.Drawing.Point(94, 150)
        Me.txtRegieRabatt_Binding.Name = "txtRegieRabatt_Binding"
        Me.txtRegieRabatt_Binding.Size = New System.Drawing.Size(79, 20)
        Me.txtRegieRabatt_Binding.TabIndex = 49
        Me.txtRegieRabatt_Binding.Text = "0,00"
        Me.txtRegieRabatt_Binding.EvrovanDataBoundProzentBox = False
        Me.txtRegieRabatt_Binding.EvrovanFormatEnabled = False
        Me.txtRegieRabatt_Binding.EvrovanFormatString = "#,##0.00"
        Me.txtRegieRabatt_Binding.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRegieRabatt_Binding.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRegieRabatt_Binding.EvrovanOnFocusTextSelected = False
        Me.txtRegieRabatt_Binding.EvrovanProzentAusgabeAktivieren = False
        Me.txtRegieRabatt_Binding.EvrovanProzentText = "0,00000"
        Me.txtRegieRabatt_Binding.EvrovanSetDefaultValue = True
        Me.txtRegieRabatt_Binding.EvrovanWinContextMenuEnabled = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txt_EndpointID)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.check_RechnungenAnHauptadressNummer)
        Me.GroupBox2.Controls.Add(Me.txtGegenkonto_Voll)
        Me.GroupBox2.Controls.Add(Me.lblGegenKto_Voll)
        Me.GroupBox2.Controls.Add(Me.txtGegenkonto_Halb)
        Me.GroupBox2.Controls.Add(Me.lblGegenKto_Halb)
        Me.GroupBox2.Controls.Add(Me.txtGegenkonto_Ohne)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.cmb_XrechnungVariante)
        Me.GroupBox2.Controls.Add(Me.check_ImmerXRechnung)
        Me.GroupBox2.Controls.Add(Me.btnNext)
        Me.GroupBox2.Controls.Add(Me.btnPrev)
        Me.GroupBox2.Controls.Add(Me.txt_Kennung)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.cmbBonArt)
        Me.GroupBox2.Controls.Add(Me.txt_LeitwegID)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.lblLieferantPreisbasis)
        Me.GroupBox2.Controls.Add(Me.cmbLieferantPreisBasis)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.cmbPreisgruppenTyp)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.cmbPreisgruppe)
        Me.GroupBox2.Controls.Add(Me.chkBeiRechnungImmerPdfErstellen)
        Me.GroupBox2.Controls.Add(Me.cmbFakturaTyp)
        Me.GroupBox2.Controls.Add(Me.lblFakturaTyp)
        Me.GroupBox2.Controls.Add(Me.txtLieferscheinKopien)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.chkRgVierNachkommastellen)
        Me.GroupBox2.Controls.Add(Me.cmd_getFibuKontoNr)
        Me.GroupBox2.Controls.Add(Me.cmd_AmpelBearbeiten)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.grdKostenstellen)
        Me.GroupBox2.Controls.Add(Me.btnGutschriftErzeugen)
        Me.GroupBox2.Controls.Add(Me.txtAktuellesGuthaben)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtJahresGuthaben)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.chkKundendatenBlattGedruckt)
        Me.GroupBox2.Controls.Add(Me.chkProPosNeueRg)
        Me.GroupBox2.Controls.Add(Me.chkSammelRgOhneLS)
        Me.GroupBox2.Controls.Add(Me.chkOrganschaft)
        Me.GroupBox2.Controls.Add(Me.chkAutomatischeRg)
        Me.GroupBox2.Controls.Add(Me.chkFirmenkunde)
        Me.GroupBox2.Controls.Add(Me.txtUmsatzSteuerID)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtRechnungsKopien)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbBonitätsampel)
        Me.GroupBox2.Controls.Add(Me.txtFiBuKonto)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(785, 442)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vorgaben"
        '
        'txt_EndpointID
        '
        Me.txt_EndpointID.Location = New System.Drawing.Point(99, 256)
        Me.txt_EndpointID.Name = "txt_EndpointID"
        Me.txt_EndpointID.Size = New System.Drawing.Size(242, 20)
        Me.txt_EndpointID.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.txt_EndpointID, "Dieses Feld ist ein MUSS Feld für das Peppol-Rechnungsverfahren")
        Me.txt_EndpointID.EvrovanDataBoundProzentBox = False
        Me.txt_EndpointID.EvrovanFormatEnabled = False
        Me.txt_EndpointID.EvrovanFormatString = "#,##0.00"
        Me.txt_EndpointID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_EndpointID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_EndpointID.EvrovanOnFocusTextSelected = False
        Me.txt_EndpointID.EvrovanProzentAusgabeAktivieren = False
        Me.txt_EndpointID.EvrovanProzentText = "0,00000"
        Me.txt_EndpointID.EvrovanSetDefaultValue = True
        Me.txt_EndpointID.EvrovanWinContextMenuEnabled = True
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 259)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(93, 36)
        Me.Label26.TabIndex = 78
        Me.Label26.Text = "EndpointID (Peppol) "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'check_RechnungenAnHauptadressNummer
        '
        Me.check_RechnungenAnHauptadressNummer.Location = New System.Drawing.Point(480, 232)
        Me.check_RechnungenAnHauptadressNummer.Name = "check_RechnungenAnHauptadressNummer"
        Me.check_RechnungenAnHauptadressNummer.Size = New System.Drawing.Size(273, 17)
        Me.check_RechnungenAnHauptadressNummer.TabIndex = 77
        Me.check_RechnungenAnHauptadressNummer.TabStop = False
        Me.check_RechnungenAnHauptadressNummer.Text = "Rechnungen an Haupt-Adress-Nummer ausstellen"
        Me.check_RechnungenAnHauptadressNummer.UseVisualStyleBackColor = True
        '
        'txtGegenkonto_Voll
        '
        Me.txtGegenkonto_Voll.Location = New System.Drawing.Point(615, 45)
        Me.txtGegenkonto_Voll.MaxLength = 12
        Me.txtGegenkonto_Voll.Name = "txtGegenkonto_Voll"
        Me.txtGegenkonto_Voll.Size = New System.Drawing.Size(79, 20)
        Me.txtGegenkonto_Voll.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.txtGegenkonto_Voll, "Abweichendes Erlöskonto. Ist hier kein Konto eingetragen, wird das Erlöskonto aus " &
        "den Vorgaben verwendet.")
        Me.txtGegenkonto_Voll.EvrovanDataBoundProzentBox = False
        Me.txtGegenkonto_Voll.EvrovanFormatEnabled = False
        Me.txtGegenkonto_Voll.EvrovanFormatString = "#,##0.00"
        Me.txtGegenkonto_Voll.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGegenkonto_Voll.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGegenkonto_Voll.EvrovanOnFocusTextSelected = False
        Me.txtGegenkonto_Voll.EvrovanProzentAusgabeAktivieren = False
        Me.txtGegenkonto_Voll.EvrovanProzentText = "0,00000"
        Me.txtGegenkonto_Voll.EvrovanSetDefaultValue = True
        Me.txtGegenkonto_Voll.EvrovanWinContextMenuEnabled = True
        '
        'lblGegenKto_Voll
        '
        Me.lblGegenKto_Voll.Location = New System.Drawing.Point(575, 48)
        Me.lblGegenKto_Voll.Name = "lblGegenKto_Voll"
        Me.lblGegenKto_Voll.Size = New System.Drawing.Size(33, 13)
        Me.lblGegenKto_Voll.TabIndex = 76
        Me.lblGegenKto_Voll.Text = "19 %"
        Me.lblGegenKto_Voll.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGegenkonto_Halb
        '
        Me.txtGegenkonto_Halb.Location = New System.Drawing.Point(615, 19)
        Me.txtGegenkonto_Halb.MaxLength = 12
        Me.txtGegenkonto_Halb.Name = "txtGegenkonto_Halb"
        Me.txtGegenkonto_Halb.Size = New System.Drawing.Size(79, 20)
        Me.txtGegenkonto_Halb.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.txtGegenkonto_Halb, "Abweichendes Erlöskonto. Ist hier kein Konto eingetragen, wird das Erlöskonto aus " &
        "den Vorgaben verwendet.")
        Me.txtGegenkonto_Halb.EvrovanDataBoundProzentBox = False
        Me.txtGegenkonto_Halb.EvrovanFormatEnabled = False
        Me.txtGegenkonto_Halb.EvrovanFormatString = "#,##0.00"
        Me.txtGegenkonto_Halb.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGegenkonto_Halb.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGegenkonto_Halb.EvrovanOnFocusTextSelected = False
        Me.txtGegenkonto_Halb.EvrovanProzentAusgabeAktivieren = False
        Me.txtGegenkonto_Halb.EvrovanProzentText = "0,00000"
        Me.txtGegenkonto_Halb.EvrovanSetDefaultValue = True
        Me.txtGegenkonto_Halb.EvrovanWinContextMenuEnabled = True
        '
        'lblGegenKto_Halb
        '
        Me.lblGegenKto_Halb.Location = New System.Drawing.Point(575, 22)
        Me.lblGegenKto_Halb.Name = "lblGegenKto_Halb"
        Me.lblGegenKto_Halb.Size = New System.Drawing.Size(33, 13)
        Me.lblGegenKto_Halb.TabIndex = 74
        Me.lblGegenKto_Halb.Text = "7 %"
        Me.lblGegenKto_Halb.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGegenkonto_Ohne
        '
        Me.txtGegenkonto_Ohne.Location = New System.Drawing.Point(480, 19)
        Me.txtGegenkonto_Ohne.MaxLength = 12
        Me.txtGegenkonto_Ohne.Name = "txtGegenkonto_Ohne"
        Me.txtGegenkonto_Ohne.Size = New System.Drawing.Size(79, 20)
        Me.txtGegenkonto_Ohne.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.txtGegenkonto_Ohne, "Abweichendes Erlöskonto. Ist hier kein Konto eingetragen, wird das Erlöskonto aus " &
        "den Vorgaben verwendet.")
        Me.txtGegenkonto_Ohne.EvrovanDataBoundProzentBox = False
        Me.txtGegenkonto_Ohne.EvrovanFormatEnabled = False
        Me.txtGegenkonto_Ohne.EvrovanFormatString = "#,##0.00"
        Me.txtGegenkonto_Ohne.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGegenkonto_Ohne.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGegenkonto_Ohne.EvrovanOnFocusTextSelected = False
        Me.txtGegenkonto_Ohne.EvrovanProzentAusgabeAktivieren = False
        Me.txtGegenkonto_Ohne.EvrovanProzentText = "0,00000"
        Me.txtGegenkonto_Ohne.EvrovanSetDefaultValue = True
        Me.txtGegenkonto_Ohne.EvrovanWinContextMenuEnabled = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(376, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 13)
        Me.Label25.TabIndex = 72
        Me.Label25.Text = "Gegenkonto 0%"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(348, 148)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(127, 13)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "XRechnung Variante"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmb_XrechnungVariante
        '
        Me.cmb_XrechnungVariante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_XrechnungVariante.FormattingEnabled = True
        Me.cmb_XrechnungVariante.Location = New System.Drawing.Point(480, 145)
        Me.cmb_XrechnungVariante.Name = "cmb_XrechnungVariante"
        Me.cmb_XrechnungVariante.Size = New System.Drawing.Size(214, 21)
        Me.cmb_XrechnungVariante.TabIndex = 69
        '
        'check_ImmerXRechnung
        '
        Me.check_ImmerXRechnung.Checked = True
        Me.check_ImmerXRechnung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.check_ImmerXRechnung.Location = New System.Drawing.Point(480, 121)
        Me.check_ImmerXRechnung.Name = "check_ImmerXRechnung"
        Me.check_ImmerXRechnung.Size = New System.Drawing.Size(213, 23)
        Me.check_ImmerXRechnung.TabIndex = 68
        Me.check_ImmerXRechnung.TabStop = False
        Me.check_ImmerXRechnung.Text = "Rechnung immer als XRechnung"
        Me.ToolTip1.SetToolTip(Me.check_ImmerXRechnung, "Lieferscheine werden dabei auch immer markiert als XRechnung damit die Beträge de" &
        "r Netto erzeugen XRechnung mit den Beträgen des Lieferscheins übereinstimmt")
        Me.check_ImmerXRechnung.UseVisualStyleBackColor = True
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
        Me.btnNext.Location = New System.Drawing.Point(759, 414)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 14
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNext, "Weiter")
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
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
        Me.btnPrev.Location = New System.Drawing.Point(729, 414)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 13
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Zurück")
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'txt_Kennung
        '
        Me.txt_Kennung.Location = New System.Drawing.Point(99, 230)
        Me.txt_Kennung.Name = "txt_Kennung"
        Me.txt_Kennung.Size = New System.Drawing.Size(242, 20)
        Me.txt_Kennung.TabIndex = 67
        Me.txt_Kennung.EvrovanDataBoundProzentBox = False
        Me.txt_Kennung.EvrovanFormatEnabled = False
        Me.txt_Kennung.EvrovanFormatString = "#,##0.00"
        Me.txt_Kennung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Kennung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Kennung.EvrovanOnFocusTextSelected = False
        Me.txt_Kennung.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Kennung.EvrovanProzentText = "0,00000"
        Me.txt_Kennung.EvrovanSetDefaultValue = True
        Me.txt_Kennung.EvrovanWinContextMenuEnabled = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(15, 233)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 13)
        Me.Label23.TabIndex = 66
        Me.Label23.Text = "Kennung"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(394, 207)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 13)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Kassenbon"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBonArt
        '
        Me.cmbBonArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBonArt.FormattingEnabled = True
        Me.cmbBonArt.Items.AddRange(New Object() {"Gedruckter Bon", "Email Bon", "SMS Bon"})
        Me.cmbBonArt.Location = New System.Drawing.Point(480, 204)
        Me.cmbBonArt.Name = "cmbBonArt"
        Me.cmbBonArt.Size = New System.Drawing.Size(214, 21)
        Me.cmbBonArt.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmbBonArt, "Kunde erhält einen individuellen preis anhand der Preisgruppe die im Artikelstamm" &
        " definiert ist")
        '
        'txt_LeitwegID
        '
        Me.txt_LeitwegID.Location = New System.Drawing.Point(99, 204)
        Me.txt_LeitwegID.Name = "txt_LeitwegID"
        Me.txt_LeitwegID.Size = New System.Drawing.Size(242, 20)
        Me.txt_LeitwegID.TabIndex = 63
        Me.txt_LeitwegID.EvrovanDataBoundProzentBox = False
        Me.txt_LeitwegID.EvrovanFormatEnabled = False
        Me.txt_LeitwegID.EvrovanFormatString = "#,##0.00"
        Me.txt_LeitwegID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_LeitwegID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_LeitwegID.EvrovanOnFocusTextSelected = False
        Me.txt_LeitwegID.EvrovanProzentAusgabeAktivieren = False
        Me.txt_LeitwegID.EvrovanProzentText = "0,00000"
        Me.txt_LeitwegID.EvrovanSetDefaultValue = True
        Me.txt_LeitwegID.EvrovanWinContextMenuEnabled = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(15, 207)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 62
        Me.Label21.Text = "LeitwegID"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLieferantPreisbasis
        '
        Me.lblLieferantPreisbasis.Location = New System.Drawing.Point(12, 180)
        Me.lblLieferantPreisbasis.Name = "lblLieferantPreisbasis"
        Me.lblLieferantPreisbasis.Size = New System.Drawing.Size(81, 13)
        Me.lblLieferantPreisbasis.TabIndex = 61
        Me.lblLieferantPreisbasis.Text = "Lief. Preisbasis"
        Me.lblLieferantPreisbasis.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblLieferantPreisbasis, "Regelt welcher Preis im Rechnungsprogramm dem Kunden zugeordnet wird. Preis wird " &
        "bezogen über Maske Bestellnummern -> VKBrutto")
        '
        'cmbLieferantPreisBasis
        '
        Me.cmbLieferantPreisBasis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbLieferantPreisBasis.FormattingEnabled = True
        Me.cmbLieferantPreisBasis.Items.AddRange(New Object() {"keine", "Gruppe 1", "Gruppe 2", "Gruppe 3", "Gruppe 4", "Gruppe 5"})
        Me.cmbLieferantPreisBasis.Location = New System.Drawing.Point(99, 177)
        Me.cmbLieferantPreisBasis.Name = "cmbLieferantPreisBasis"
        Me.cmbLieferantPreisBasis.Size = New System.Drawing.Size(242, 21)
        Me.cmbLieferantPreisBasis.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.cmbLieferantPreisBasis, "Regelt welcher Preis im Rechnungsprogramm dem Kunden zugeordnet wird. Preis wird b" &
        "ezogen über Maske Bestellnummern -> VKBrutto")
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(12, 153)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 13)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "Preisgr. gültig"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbPreisgruppenTyp
        '
        Me.cmbPreisgruppenTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreisgruppenTyp.FormattingEnabled = True
        Me.cmbPreisgruppenTyp.Items.AddRange(New Object() {"keine", "Immer", "nur auf Rechnung/Listen"})
        Me.cmbPreisgruppenTyp.Location = New System.Drawing.Point(99, 150)
        Me.cmbPreisgruppenTyp.Name = "cmbPreisgruppenTyp"
        Me.cmbPreisgruppenTyp.Size = New System.Drawing.Size(124, 21)
        Me.cmbPreisgruppenTyp.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.cmbPreisgruppenTyp, "Wann soll die Preisgruppe greifen?")
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12, 126)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Preisgruppe"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbPreisgruppe
        '
        Me.cmbPreisgruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreisgruppe.FormattingEnabled = True
        Me.cmbPreisgruppe.Items.AddRange(New Object() {"keine", "Gruppe 1", "Gruppe 2", "Gruppe 3", "Gruppe 4", "Gruppe 5"})
        Me.cmbPreisgruppe.Location = New System.Drawing.Point(99, 123)
        Me.cmbPreisgruppe.Name = "cmbPreisgruppe"
        Me.cmbPreisgruppe.Size = New System.Drawing.Size(124, 21)
        Me.cmbPreisgruppe.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.cmbPreisgruppe, "Kunde erhält einen individuellen preis anhand der Preisgruppe die im Artikelstamm" &
        " definiert ist")
        '
        'chkBeiRechnungImmerPdfErstellen
        '
        Me.chkBeiRechnungImmerPdfErstellen.Checked = True
        Me.chkBeiRechnungImmerPdfErstellen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBeiRechnungImmerPdfErstellen.Location = New System.Drawing.Point(480, 345)
        Me.chkBeiRechnungImmerPdfErstellen.Name = "chkBeiRechnungImmerPdfErstellen"
        Me.chkBeiRechnungImmerPdfErstellen.Size = New System.Drawing.Size(197, 23)
        Me.chkBeiRechnungImmerPdfErstellen.TabIndex = 55
        Me.chkBeiRechnungImmerPdfErstellen.TabStop = False
        Me.chkBeiRechnungImmerPdfErstellen.Text = "PDF erstellen bei Rechnungsdruck"
        Me.chkBeiRechnungImmerPdfErstellen.UseVisualStyleBackColor = True
        '
        'cmbFakturaTyp
        '
        Me.cmbFakturaTyp.FormattingEnabled = True
        Me.cmbFakturaTyp.Location = New System.Drawing.Point(480, 95)
        Me.cmbFakturaTyp.Name = "cmbFakturaTyp"
        Me.cmbFakturaTyp.Size = New System.Drawing.Size(214, 21)
        Me.cmbFakturaTyp.TabIndex = 54
        '
        'lblFakturaTyp
        '
        Me.lblFakturaTyp.Location = New System.Drawing.Point(392, 97)
        Me.lblFakturaTyp.Name = "lblFakturaTyp"
        Me.lblFakturaTyp.Size = New System.Drawing.Size(83, 13)
        Me.lblFakturaTyp.TabIndex = 53
        Me.lblFakturaTyp.Text = "Fakturatyp"
        Me.lblFakturaTyp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLieferscheinKopien
        '
        Me.txtLieferscheinKopien.Location = New System.Drawing.Point(646, 177)
        Me.txtLieferscheinKopien.Name = "txtLieferscheinKopien"
        Me.txtLieferscheinKopien.Size = New System.Drawing.Size(48, 20)
        Me.txtLieferscheinKopien.TabIndex = 51
        Me.txtLieferscheinKopien.EvrovanDataBoundProzentBox = False
        Me.txtLieferscheinKopien.EvrovanFormatEnabled = False
        Me.txtLieferscheinKopien.EvrovanFormatString = "#,##0.00"
        Me.txtLieferscheinKopien.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLieferscheinKopien.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLieferscheinKopien.EvrovanOnFocusTextSelected = False
        Me.txtLieferscheinKopien.EvrovanProzentAusgabeAktivieren = False
        Me.txtLieferscheinKopien.EvrovanProzentText = "0,00000"
        Me.txtLieferscheinKopien.EvrovanSetDefaultValue = True
        Me.txtLieferscheinKopien.EvrovanWinContextMenuEnabled = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(533, 179)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Lieferscheinkopien"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkRgVierNachkommastellen
        '
        Me.chkRgVierNachkommastellen.Location = New System.Drawing.Point(480, 301)
        Me.chkRgVierNachkommastellen.Name = "chkRgVierNachkommastellen"
        Me.chkRgVierNachkommastellen.Size = New System.Drawing.Size(129, 18)
        Me.chkRgVierNachkommastellen.TabIndex = 49
        Me.chkRgVierNachkommastellen.TabStop = False
        Me.chkRgVierNachkommastellen.Text = "4 Nachkommastellen"
        Me.ToolTip1.SetToolTip(Me.chkRgVierNachkommastellen, "In der Faktura werden die Preise mit 4 Nachkommastellen gerechnet")
        Me.chkRgVierNachkommastellen.UseVisualStyleBackColor = True
        '
        'cmd_getFibuKontoNr
        '
        Me.cmd_getFibuKontoNr.BackColor = System.Drawing.Color.White
        Me.cmd_getFibuKontoNr.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_getFibuKontoNr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_getFibuKontoNr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_getFibuKontoNr.ForeColor = System.Drawing.Color.Black
        Me.cmd_getFibuKontoNr.Image = CType(resources.GetObject("cmd_getFibuKontoNr.Image"), System.Drawing.Image)
        Me.cmd_getFibuKontoNr.Location = New System.Drawing.Point(229, 19)
        Me.cmd_getFibuKontoNr.Name = "cmd_getFibuKontoNr"
        Me.cmd_getFibuKontoNr.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmd_getFibuKontoNr.Size = New System.Drawing.Size(22, 20)
        Me.cmd_getFibuKontoNr.TabIndex = 48
        Me.cmd_getFibuKontoNr.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.cmd_getFibuKontoNr, "Neue Fibu-Kontonummer holen")
        Me.cmd_getFibuKontoNr.UseVisualStyleBackColor = False
        Me.cmd_getFibuKontoNr.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_getFibuKontoNr.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_getFibuKontoNr.Belletra_BorderRadius = 0
        Me.cmd_getFibuKontoNr.Belletra_BorderSize = 1
        Me.cmd_getFibuKontoNr.Belletra_UseCustomFlatDesign = False
        Me.cmd_getFibuKontoNr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmd_getFibuKontoNr.EvrovanClickOnEnter = False
        Me.cmd_getFibuKontoNr.EvrovanImageKey = "plus"
        '
        'cmd_AmpelBearbeiten
        '
        Me.cmd_AmpelBearbeiten.BackColor = System.Drawing.Color.White
        Me.cmd_AmpelBearbeiten.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_AmpelBearbeiten.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_AmpelBearbeiten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AmpelBearbeiten.ForeColor = System.Drawing.Color.Black
        Me.cmd_AmpelBearbeiten.Image = CType(resources.GetObject("cmd_AmpelBearbeiten.Image"), System.Drawing.Image)
        Me.cmd_AmpelBearbeiten.Location = New System.Drawing.Point(318, 45)
        Me.cmd_AmpelBearbeiten.Name = "cmd_AmpelBearbeiten"
        Me.cmd_AmpelBearbeiten.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmd_AmpelBearbeiten.Size = New System.Drawing.Size(23, 21)
        Me.cmd_AmpelBearbeiten.TabIndex = 47
        Me.cmd_AmpelBearbeiten.Text = " "
        Me.cmd_AmpelBearbeiten.TextColor = System.Drawing.Color.Black
        Me.cmd_AmpelBearbeiten.UseVisualStyleBackColor = False
        Me.cmd_AmpelBearbeiten.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_AmpelBearbeiten.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_AmpelBearbeiten.Belletra_BorderRadius = 0
        Me.cmd_AmpelBearbeiten.Belletra_BorderSize = 1
        Me.cmd_AmpelBearbeiten.Belletra_UseCustomFlatDesign = False
        Me.cmd_AmpelBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmd_AmpelBearbeiten.EvrovanClickOnEnter = False
        Me.cmd_AmpelBearbeiten.EvrovanImageKey = "Bearbeiten"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 301)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Kostenstellen"
        '
        'grdKostenstellen
        '
        Me.grdKostenstellen.AllowUserToAddRows = False
        Me.grdKostenstellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdKostenstellen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdKostenstellen.ColumnHeadersHeight = 34
        Me.grdKostenstellen.Location = New System.Drawing.Point(25, 315)
        Me.grdKostenstellen.Name = "grdKostenstellen"
        Me.grdKostenstellen.RowHeadersWidth = 62
        Me.grdKostenstellen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKostenstellen.Size = New System.Drawing.Size(355, 119)
        Me.grdKostenstellen.TabIndex = 45
        '
        'btnGutschriftErzeugen
        '
        Me.btnGutschriftErzeugen.BackColor = System.Drawing.Color.White
        Me.btnGutschriftErzeugen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnGutschriftErzeugen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnGutschriftErzeugen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGutschriftErzeugen.ForeColor = System.Drawing.Color.Black
        Me.btnGutschriftErzeugen.Location = New System.Drawing.Point(230, 74)
        Me.btnGutschriftErzeugen.Name = "btnGutschriftErzeugen"
        Me.btnGutschriftErzeugen.Size = New System.Drawing.Size(112, 23)
        Me.btnGutschriftErzeugen.TabIndex = 3
        Me.btnGutschriftErzeugen.Text = "Gutschrift erzeugen"
        Me.btnGutschriftErzeugen.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnGutschriftErzeugen, "Eine Gutschrift für diesen Kunden erzeugen")
        Me.btnGutschriftErzeugen.UseVisualStyleBackColor = False
        Me.btnGutschriftErzeugen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnGutschriftErzeugen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnGutschriftErzeugen.Belletra_BorderRadius = 0
        Me.btnGutschriftErzeugen.Belletra_BorderSize = 1
        Me.btnGutschriftErzeugen.Belletra_UseCustomFlatDesign = False
        Me.btnGutschriftErzeugen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnGutschriftErzeugen.EvrovanClickOnEnter = False
        Me.btnGutschriftErzeugen.EvrovanImageKey = Nothing
        '
        'txtAktuellesGuthaben
        '
        Me.txtAktuellesGuthaben.Location = New System.Drawing.Point(99, 97)
        Me.txtAktuellesGuthaben.Name = "txtAktuellesGuthaben"
        Me.txtAktuellesGuthaben.Size = New System.Drawing.Size(124, 20)
        Me.txtAktuellesGuthaben.TabIndex = 4
        Me.txtAktuellesGuthaben.EvrovanDataBoundProzentBox = False
        Me.txtAktuellesGuthaben.EvrovanFormatEnabled = False
        Me.txtAktuellesGuthaben.EvrovanFormatString = "#,##0.00"
        Me.txtAktuellesGuthaben.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAktuellesGuthaben.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAktuellesGuthaben.EvrovanOnFocusTextSelected = False
        Me.txtAktuellesGuthaben.EvrovanProzentAusgabeAktivieren = False
        Me.txtAktuellesGuthaben.EvrovanProzentText = "0,00000"
        Me.txtAktuellesGuthaben.EvrovanSetDefaultValue = True
        Me.txtAktuellesGuthaben.EvrovanWinContextMenuEnabled = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Akt. Guthaben"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtJahresGuthaben
        '
        Me.txtJahresGuthaben.Location = New System.Drawing.Point(99, 74)
        Me.txtJahresGuthaben.Name = "txtJahresGuthaben"
        Me.txtJahresGuthaben.Size = New System.Drawing.Size(124, 20)
        Me.txtJahresGuthaben.TabIndex = 2
        Me.txtJahresGuthaben.EvrovanDataBoundProzentBox = False
        Me.txtJahresGuthaben.EvrovanFormatEnabled = False
        Me.txtJahresGuthaben.EvrovanFormatString = "#,##0.00"
        Me.txtJahresGuthaben.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtJahresGuthaben.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtJahresGuthaben.EvrovanOnFocusTextSelected = False
        Me.txtJahresGuthaben.EvrovanProzentAusgabeAktivieren = False
        Me.txtJahresGuthaben.EvrovanProzentText = "0,00000"
        Me.txtJahresGuthaben.EvrovanSetDefaultValue = True
        Me.txtJahresGuthaben.EvrovanWinContextMenuEnabled = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Jahresguthaben"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkKundendatenBlattGedruckt
        '
        Me.chkKundendatenBlattGedruckt.Location = New System.Drawing.Point(480, 324)
        Me.chkKundendatenBlattGedruckt.Name = "chkKundendatenBlattGedruckt"
        Me.chkKundendatenBlattGedruckt.Size = New System.Drawing.Size(176, 17)
        Me.chkKundendatenBlattGedruckt.TabIndex = 12
        Me.chkKundendatenBlattGedruckt.TabStop = False
        Me.chkKundendatenBlattGedruckt.Text = "Kundendatenblatt gedruckt"
        Me.chkKundendatenBlattGedruckt.UseVisualStyleBackColor = True
        '
        'chkProPosNeueRg
        '
        Me.chkProPosNeueRg.Location = New System.Drawing.Point(480, 417)
        Me.chkProPosNeueRg.Name = "chkProPosNeueRg"
        Me.chkProPosNeueRg.Size = New System.Drawing.Size(156, 17)
        Me.chkProPosNeueRg.TabIndex = 11
        Me.chkProPosNeueRg.TabStop = False
        Me.chkProPosNeueRg.Text = "Abo: Pro Pos neue Rg"
        Me.chkProPosNeueRg.UseVisualStyleBackColor = True
        '
        'chkSammelRgOhneLS
        '
        Me.chkSammelRgOhneLS.Location = New System.Drawing.Point(480, 394)
        Me.chkSammelRgOhneLS.Name = "chkSammelRgOhneLS"
        Me.chkSammelRgOhneLS.Size = New System.Drawing.Size(187, 17)
        Me.chkSammelRgOhneLS.TabIndex = 9
        Me.chkSammelRgOhneLS.TabStop = False
        Me.chkSammelRgOhneLS.Text = "Sammelrg. ohne LS Bez"
        Me.chkSammelRgOhneLS.UseVisualStyleBackColor = True
        '
        'chkOrganschaft
        '
        Me.chkOrganschaft.Location = New System.Drawing.Point(480, 278)
        Me.chkOrganschaft.Name = "chkOrganschaft"
        Me.chkOrganschaft.Size = New System.Drawing.Size(88, 17)
        Me.chkOrganschaft.TabIndex = 10
        Me.chkOrganschaft.TabStop = False
        Me.chkOrganschaft.Text = "Organschaft"
        Me.chkOrganschaft.UseVisualStyleBackColor = True
        '
        'chkAutomatischeRg
        '
        Me.chkAutomatischeRg.Location = New System.Drawing.Point(480, 371)
        Me.chkAutomatischeRg.Name = "chkAutomatischeRg"
        Me.chkAutomatischeRg.Size = New System.Drawing.Size(156, 17)
        Me.chkAutomatischeRg.TabIndex = 8
        Me.chkAutomatischeRg.TabStop = False
        Me.chkAutomatischeRg.Text = "automatische Rechnung"
        Me.chkAutomatischeRg.UseVisualStyleBackColor = True
        '
        'chkFirmenkunde
        '
        Me.chkFirmenkunde.Location = New System.Drawing.Point(480, 255)
        Me.chkFirmenkunde.Name = "chkFirmenkunde"
        Me.chkFirmenkunde.Size = New System.Drawing.Size(112, 17)
        Me.chkFirmenkunde.TabIndex = 7
        Me.chkFirmenkunde.TabStop = False
        Me.chkFirmenkunde.Text = "Firmenkunde"
        Me.chkFirmenkunde.UseVisualStyleBackColor = True
        '
        'txtUmsatzSteuerID
        '
        Me.txtUmsatzSteuerID.Location = New System.Drawing.Point(480, 71)
        Me.txtUmsatzSteuerID.Name = "txtUmsatzSteuerID"
        Me.txtUmsatzSteuerID.Size = New System.Drawing.Size(214, 20)
        Me.txtUmsatzSteuerID.TabIndex = 5
        Me.txtUmsatzSteuerID.EvrovanDataBoundProzentBox = False
        Me.txtUmsatzSteuerID.EvrovanFormatEnabled = False
        Me.txtUmsatzSteuerID.EvrovanFormatString = "#,##0.00"
        Me.txtUmsatzSteuerID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUmsatzSteuerID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUmsatzSteuerID.EvrovanOnFocusTextSelected = False
        Me.txtUmsatzSteuerID.EvrovanProzentAusgabeAktivieren = False
        Me.txtUmsatzSteuerID.EvrovanProzentText = "0,00000"
        Me.txtUmsatzSteuerID.EvrovanSetDefaultValue = True
        Me.txtUmsatzSteuerID.EvrovanWinContextMenuEnabled = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(392, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "UmsatzSt. ID"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRechnungsKopien
        '
        Me.txtRechnungsKopien.Location = New System.Drawing.Point(480, 176)
        Me.txtRechnungsKopien.Name = "txtRechnungsKopien"
        Me.txtRechnungsKopien.Size = New System.Drawing.Size(47, 20)
        Me.txtRechnungsKopien.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtRechnungsKopien, "Geben Sie hier die Anzahl der benötigten Rechnungskopien ein.")
        Me.txtRechnungsKopien.EvrovanDataBoundProzentBox = False
        Me.txtRechnungsKopien.EvrovanFormatEnabled = False
        Me.txtRechnungsKopien.EvrovanFormatString = "#,##0.00"
        Me.txtRechnungsKopien.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechnungsKopien.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechnungsKopien.EvrovanOnFocusTextSelected = False
        Me.txtRechnungsKopien.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechnungsKopien.EvrovanProzentText = "0,00000"
        Me.txtRechnungsKopien.EvrovanSetDefaultValue = True
        Me.txtRechnungsKopien.EvrovanWinContextMenuEnabled = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(12, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Bonitätsampel"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBonitätsampel
        '
        Me.cmbBonitätsampel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBonitätsampel.FormattingEnabled = True
        Me.cmbBonitätsampel.Location = New System.Drawing.Point(99, 45)
        Me.cmbBonitätsampel.Name = "cmbBonitätsampel"
        Me.cmbBonitätsampel.Size = New System.Drawing.Size(210, 21)
        Me.cmbBonitätsampel.TabIndex = 1
        '
        'txtFiBuKonto
        '
        Me.txtFiBuKonto.Location = New System.Drawing.Point(99, 19)
        Me.txtFiBuKonto.MaxLength = 12
        Me.txtFiBuKonto.Name = "txtFiBuKonto"
        Me.txtFiBuKonto.Size = New System.Drawing.Size(124, 20)
        Me.txtFiBuKonto.TabIndex = 0
        Me.txtFiBuKonto.EvrovanDataBoundProzentBox = False
        Me.txtFiBuKonto.EvrovanFormatEnabled = False
        Me.txtFiBuKonto.EvrovanFormatString = "#,##0.00"
        Me.txtFiBuKonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFiBuKonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFiBuKonto.EvrovanOnFocusTextSelected = False
        Me.txtFiBuKonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtFiBuKonto.EvrovanProzentText = "0,00000"
        Me.txtFiBuKonto.EvrovanSetDefaultValue = True
        Me.txtFiBuKonto.EvrovanWinContextMenuEnabled = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(343, 179)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Rechnungskopien"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label12, "Geben Sie hier die Anzahl der benötigten Rechnungskopien ein.")
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(25, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "FiBu-Konto"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bsKostenstellen
        '
        '
        'AdrDetailsKonto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(802, 661)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpZahlungsbedingungen)
        Me.Controls.Add(Me.grpKontoverbindung)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "AdrDetailsKonto"
        Me.Text = " "
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -204
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.grpKontoverbindung.ResumeLayout(False)
        Me.grpKontoverbindung.PerformLayout()
        Me.grpZahlungsbedingungen.ResumeLayout(False)
        Me.grpZahlungsbedingungen.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdKostenstellen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsKostenstellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
