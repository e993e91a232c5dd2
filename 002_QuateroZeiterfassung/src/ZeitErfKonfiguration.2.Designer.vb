Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Partial Public Class ZeitErfKonfiguration
    Inherits VorgabeForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblAlteAZAutomImport = New System.Windows.Forms.Label()
        Me.chkAlteAZAutomImport = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblBlockzeitSamstag = New System.Windows.Forms.Label()
        Me.lblBlockzeitSonntag = New System.Windows.Forms.Label()
        Me.lblBlockzeitFreierTag = New System.Windows.Forms.Label()
        Me.lblBlockzeitFreitag = New System.Windows.Forms.Label()
        Me.chkBlockzeitSonntag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkBlockzeitSamstag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkBlockzeitFreierTag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkBlockzeitFreitag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblWarnungSamstag = New System.Windows.Forms.Label()
        Me.lblWarnungFreierTag = New System.Windows.Forms.Label()
        Me.lblWarnungSonntag = New System.Windows.Forms.Label()
        Me.lblWarnungFreitag = New System.Windows.Forms.Label()
        Me.chkWarnungSonntag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkWarnungSamstag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkWarnungFreierTag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkWarnungFreitag = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.lblBezZuLS = New System.Windows.Forms.Label()
        Me.lblZAzuLS = New System.Windows.Forms.Label()
        Me.chkBezZuLS = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkZAzuLS = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkKrankTageweise = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblUrlaubKrankTageweise = New System.Windows.Forms.Label()
        Me.chkUrlaubTageweise = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMeldungAb2 = New System.Windows.Forms.Label()
        Me.lblMeldungAb1 = New System.Windows.Forms.Label()
        Me.txtMeldungAb = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkMeldungAb = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.RadGroupStunden = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.lblSollAZ = New System.Windows.Forms.Label()
        Me.lblVonBis = New System.Windows.Forms.Label()
        Me.lblStunden = New System.Windows.Forms.Label()
        Me.rbSollAZ = New Quatero.Controls.EvrovanRadioButton()
        Me.rbStunden = New Quatero.Controls.EvrovanRadioButton()
        Me.rbVonBis = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtAusbezahlenAbStunden = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.lblÜberstwenn2 = New System.Windows.Forms.Label()
        Me.lblÜberstwenn1 = New System.Windows.Forms.Label()
        Me.lblÜStdAusbezahlen = New System.Windows.Forms.Label()
        Me.lblZeitErfFesteFeiertageBezahlen = New System.Windows.Forms.Label()
        Me.lblÜStdOhneMulti = New System.Windows.Forms.Label()
        Me.chkÜstdAusbezahlen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkZeitErfFesteFeiertageBezahlen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkÜstdOhneMulti = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.EvrovanGroupBox9 = New Quatero.Controls.EvrovanGroupBox()
        Me.cmbLSUndefLa = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cmbLSArbLa = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cmbLSAnfahrLa = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox()
        Me.cmbUndefZLa = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cmbUndefZKST = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cmbArbZLa = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cmbArbZKST = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cmbAnfahrZLa = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.lblUndefZeit = New System.Windows.Forms.Label()
        Me.lblArbeitszeit = New System.Windows.Forms.Label()
        Me.lblLA = New System.Windows.Forms.Label()
        Me.lblKST = New System.Windows.Forms.Label()
        Me.lblAnfahrt = New System.Windows.Forms.Label()
        Me.cmbAnfahrZKST = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblTomTomStundenRunden = New System.Windows.Forms.Label()
        Me.lblTomTomÜberstundenBuchen = New System.Windows.Forms.Label()
        Me.chkTomTomStundenRunden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkTomTomÜberstundenBuchen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblTomTomZeitenAkt = New System.Windows.Forms.Label()
        Me.lblTomTomVonBisAusblenden = New System.Windows.Forms.Label()
        Me.chkTomTomZeitenAkt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkTomTomVonBisAusblenden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblchkTomTomAufträgeAutom = New System.Windows.Forms.Label()
        Me.chkTomTomAufträgeAutom = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VGBStundenrundung = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.lblRundungVoll = New System.Windows.Forms.Label()
        Me.lblRundungHalb = New System.Windows.Forms.Label()
        Me.lblRundungViertel = New System.Windows.Forms.Label()
        Me.rbRundungVoll = New Quatero.Controls.EvrovanRadioButton()
        Me.rbRundungHalb = New Quatero.Controls.EvrovanRadioButton()
        Me.rbRundungViertel = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.lblAllgMobileZF = New System.Windows.Forms.Label()
        Me.lblPersonalzeitenKomb = New System.Windows.Forms.Label()
        Me.lblNachPersonalzeiten = New System.Windows.Forms.Label()
        Me.lblNachVorgängen = New System.Windows.Forms.Label()
        Me.rbAllgMobileZF = New Quatero.Controls.EvrovanRadioButton()
        Me.rbVorgPersonalzeitenKomb = New Quatero.Controls.EvrovanRadioButton()
        Me.rbNachPersonalzeiten = New Quatero.Controls.EvrovanRadioButton()
        Me.rbNachVorgängen = New Quatero.Controls.EvrovanRadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblAuslöseLohnart = New System.Windows.Forms.Label()
        Me.cmbAuslöseLohnart = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.lblAuslöseKST = New System.Windows.Forms.Label()
        Me.cmbAuslöseKST = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.VorgabeRadGroup2 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.lblRechText = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblSuchname = New System.Windows.Forms.Label()
        Me.lblNam1 = New System.Windows.Forms.Label()
        Me.rbName1 = New Quatero.Controls.EvrovanRadioButton()
        Me.rbSuchname = New Quatero.Controls.EvrovanRadioButton()
        Me.rbText = New Quatero.Controls.EvrovanRadioButton()
        Me.txtRechText = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Seperator1 = New System.Windows.Forms.Label()
        Me.lblAuswahlAufklappen = New System.Windows.Forms.Label()
        Me.lblKSTundLAfürÜstd = New System.Windows.Forms.Label()
        Me.lblKolonneNurBeiSelbenAZModellBuchen = New System.Windows.Forms.Label()
        Me.lblZeitüberschneidungNichtZulassen = New System.Windows.Forms.Label()
        Me.lblLöschWarnung = New System.Windows.Forms.Label()
        Me.lblKeineMeldungBeiKÜ = New System.Windows.Forms.Label()
        Me.lblZeitenInKÜ = New System.Windows.Forms.Label()
        Me.lblDiffBeiBlockbuchung2 = New Quatero.Controls.evrovanLabel()
        Me.txtDiffBeiBlockbuchung = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.lblDiffBeiBlockbuchung1 = New Quatero.Controls.evrovanLabel()
        Me.chkKeineMeldungBeiKÜ = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkLöschWarnung = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkZeitüberschneidungNichtZulassen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkKolonneNurBeiSelbenAZModellBuchen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkKSTundLAfürÜstd = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkAuswahlAufklappen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkZeitenInKÜ = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox8 = New Quatero.Controls.EvrovanGroupBox()
        Me.cbBuchungenJahr = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.NUDJahreBuchung = New System.Windows.Forms.NumericUpDown()
        Me.slblBuchungenderL2 = New Quatero.Controls.evrovanLabel()
        Me.slblBuchungenderL1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox7 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox32 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox29 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox30 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox31 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.RadGroupStunden.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.EvrovanGroupBox9.SuspendLayout()
        Me.EvrovanGroupBox6.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.VGBStundenrundung.SuspendLayout()
        Me.VorgabeRadGroup1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.VorgabeRadGroup2.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.EvrovanGroupBox8.SuspendLayout()
        CType(Me.NUDJahreBuchung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(2, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1040, 651)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Tag = "ZeitErfVorgabenMain"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.RadGroupStunden)
        Me.TabPage1.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1032, 625)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "ZeitErfVorgabenMain"
        Me.TabPage1.Text = "Allgemein"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(369, 247)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(657, 71)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox3.Text = "Blockzeit"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(356, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Tag = "ZeitErfVorgabenMain"
        Me.Label3.Text = "Schnellabfrage (Soll- als Ist-Zeit oder eingegebene Stunden)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(368, 29)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 8
        Me.VorgabeCheckBox2.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = ""
        Me.VorgabeCheckBox2.VorgabeKey = "chkSollAlsIstOderStunden"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.lblAlteAZAutomImport)
        Me.GroupBox7.Controls.Add(Me.chkAlteAZAutomImport)
        Me.GroupBox7.Location = New System.Drawing.Point(369, 324)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(657, 71)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox7.Text = "Alte Zeiterfassung"
        Me.GroupBox7.Visible = False
        '
        'lblAlteAZAutomImport
        '
        Me.lblAlteAZAutomImport.Location = New System.Drawing.Point(6, 30)
        Me.lblAlteAZAutomImport.Name = "lblAlteAZAutomImport"
        Me.lblAlteAZAutomImport.Size = New System.Drawing.Size(356, 13)
        Me.lblAlteAZAutomImport.TabIndex = 9
        Me.lblAlteAZAutomImport.Tag = "ZeitErfVorgabenMain"
        Me.lblAlteAZAutomImport.Text = "Alte Arbeitszeitmodelle automatisch importieren"
        Me.lblAlteAZAutomImport.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAlteAZAutomImport.Visible = False
        '
        'chkAlteAZAutomImport
        '
        Me.chkAlteAZAutomImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAlteAZAutomImport.Location = New System.Drawing.Point(368, 30)
        Me.chkAlteAZAutomImport.Name = "chkAlteAZAutomImport"
        Me.chkAlteAZAutomImport.Size = New System.Drawing.Size(15, 14)
        Me.chkAlteAZAutomImport.TabIndex = 8
        Me.chkAlteAZAutomImport.Tag = "ZeitErfVorgabenMain"
        Me.chkAlteAZAutomImport.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkAlteAZAutomImport.UseVisualStyleBackColor = True
        Me.chkAlteAZAutomImport.Visible = False
        Me.chkAlteAZAutomImport.VorgabeDefaultValue = "0"
        Me.chkAlteAZAutomImport.VorgabeInfoText = ""
        Me.chkAlteAZAutomImport.VorgabeKey = "chkAlteAZMImportieren"
        Me.chkAlteAZAutomImport.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkAlteAZAutomImport.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.lblBlockzeitSamstag)
        Me.GroupBox5.Controls.Add(Me.lblBlockzeitSonntag)
        Me.GroupBox5.Controls.Add(Me.lblBlockzeitFreierTag)
        Me.GroupBox5.Controls.Add(Me.lblBlockzeitFreitag)
        Me.GroupBox5.Controls.Add(Me.chkBlockzeitSonntag)
        Me.GroupBox5.Controls.Add(Me.chkBlockzeitSamstag)
        Me.GroupBox5.Controls.Add(Me.chkBlockzeitFreierTag)
        Me.GroupBox5.Controls.Add(Me.chkBlockzeitFreitag)
        Me.GroupBox5.Location = New System.Drawing.Point(369, 144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(657, 97)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox5.Text = "Blockzeit nicht buchen"
        '
        'lblBlockzeitSamstag
        '
        Me.lblBlockzeitSamstag.Location = New System.Drawing.Point(104, 22)
        Me.lblBlockzeitSamstag.Name = "lblBlockzeitSamstag"
        Me.lblBlockzeitSamstag.Size = New System.Drawing.Size(59, 13)
        Me.lblBlockzeitSamstag.TabIndex = 11
        Me.lblBlockzeitSamstag.Tag = "ZeitErfVorgabenMain"
        Me.lblBlockzeitSamstag.Text = "Samstag"
        Me.lblBlockzeitSamstag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBlockzeitSonntag
        '
        Me.lblBlockzeitSonntag.Location = New System.Drawing.Point(104, 44)
        Me.lblBlockzeitSonntag.Name = "lblBlockzeitSonntag"
        Me.lblBlockzeitSonntag.Size = New System.Drawing.Size(59, 13)
        Me.lblBlockzeitSonntag.TabIndex = 10
        Me.lblBlockzeitSonntag.Tag = "ZeitErfVorgabenMain"
        Me.lblBlockzeitSonntag.Text = "Sonntag"
        Me.lblBlockzeitSonntag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBlockzeitFreierTag
        '
        Me.lblBlockzeitFreierTag.Location = New System.Drawing.Point(6, 44)
        Me.lblBlockzeitFreierTag.Name = "lblBlockzeitFreierTag"
        Me.lblBlockzeitFreierTag.Size = New System.Drawing.Size(69, 13)
        Me.lblBlockzeitFreierTag.TabIndex = 9
        Me.lblBlockzeitFreierTag.Tag = "ZeitErfVorgabenMain"
        Me.lblBlockzeitFreierTag.Text = "freier Tag"
        Me.lblBlockzeitFreierTag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBlockzeitFreitag
        '
        Me.lblBlockzeitFreitag.Location = New System.Drawing.Point(6, 23)
        Me.lblBlockzeitFreitag.Name = "lblBlockzeitFreitag"
        Me.lblBlockzeitFreitag.Size = New System.Drawing.Size(69, 13)
        Me.lblBlockzeitFreitag.TabIndex = 8
        Me.lblBlockzeitFreitag.Tag = "ZeitErfVorgabenMain"
        Me.lblBlockzeitFreitag.Text = "Feiertag"
        Me.lblBlockzeitFreitag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkBlockzeitSonntag
        '
        Me.chkBlockzeitSonntag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBlockzeitSonntag.Location = New System.Drawing.Point(171, 45)
        Me.chkBlockzeitSonntag.Name = "chkBlockzeitSonntag"
        Me.chkBlockzeitSonntag.Size = New System.Drawing.Size(15, 14)
        Me.chkBlockzeitSonntag.TabIndex = 7
        Me.chkBlockzeitSonntag.Tag = "ZeitErfVorgabenMain"
        Me.chkBlockzeitSonntag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkBlockzeitSonntag.UseVisualStyleBackColor = True
        Me.chkBlockzeitSonntag.VorgabeDefaultValue = "0"
        Me.chkBlockzeitSonntag.VorgabeInfoText = Nothing
        Me.chkBlockzeitSonntag.VorgabeKey = "chkBlockzeitSonntag"
        Me.chkBlockzeitSonntag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkBlockzeitSonntag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkBlockzeitSamstag
        '
        Me.chkBlockzeitSamstag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBlockzeitSamstag.Location = New System.Drawing.Point(171, 22)
        Me.chkBlockzeitSamstag.Name = "chkBlockzeitSamstag"
        Me.chkBlockzeitSamstag.Size = New System.Drawing.Size(15, 14)
        Me.chkBlockzeitSamstag.TabIndex = 6
        Me.chkBlockzeitSamstag.Tag = "ZeitErfVorgabenMain"
        Me.chkBlockzeitSamstag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkBlockzeitSamstag.UseVisualStyleBackColor = True
        Me.chkBlockzeitSamstag.VorgabeDefaultValue = "0"
        Me.chkBlockzeitSamstag.VorgabeInfoText = Nothing
        Me.chkBlockzeitSamstag.VorgabeKey = "chkBlockzeitSamstag"
        Me.chkBlockzeitSamstag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkBlockzeitSamstag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkBlockzeitFreierTag
        '
        Me.chkBlockzeitFreierTag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBlockzeitFreierTag.Location = New System.Drawing.Point(83, 45)
        Me.chkBlockzeitFreierTag.Name = "chkBlockzeitFreierTag"
        Me.chkBlockzeitFreierTag.Size = New System.Drawing.Size(15, 14)
        Me.chkBlockzeitFreierTag.TabIndex = 5
        Me.chkBlockzeitFreierTag.Tag = "ZeitErfVorgabenMain"
        Me.chkBlockzeitFreierTag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkBlockzeitFreierTag.UseVisualStyleBackColor = True
        Me.chkBlockzeitFreierTag.VorgabeDefaultValue = "0"
        Me.chkBlockzeitFreierTag.VorgabeInfoText = Nothing
        Me.chkBlockzeitFreierTag.VorgabeKey = "chkBlockzeitFreierTag"
        Me.chkBlockzeitFreierTag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkBlockzeitFreierTag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkBlockzeitFreitag
        '
        Me.chkBlockzeitFreitag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBlockzeitFreitag.Location = New System.Drawing.Point(83, 22)
        Me.chkBlockzeitFreitag.Name = "chkBlockzeitFreitag"
        Me.chkBlockzeitFreitag.Size = New System.Drawing.Size(15, 14)
        Me.chkBlockzeitFreitag.TabIndex = 4
        Me.chkBlockzeitFreitag.Tag = "ZeitErfVorgabenMain"
        Me.chkBlockzeitFreitag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkBlockzeitFreitag.UseVisualStyleBackColor = True
        Me.chkBlockzeitFreitag.VorgabeDefaultValue = "0"
        Me.chkBlockzeitFreitag.VorgabeInfoText = Nothing
        Me.chkBlockzeitFreitag.VorgabeKey = "chkBlockzeitFeiertag"
        Me.chkBlockzeitFreitag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkBlockzeitFreitag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.lblWarnungSamstag)
        Me.GroupBox4.Controls.Add(Me.lblWarnungFreierTag)
        Me.GroupBox4.Controls.Add(Me.lblWarnungSonntag)
        Me.GroupBox4.Controls.Add(Me.lblWarnungFreitag)
        Me.GroupBox4.Controls.Add(Me.chkWarnungSonntag)
        Me.GroupBox4.Controls.Add(Me.chkWarnungSamstag)
        Me.GroupBox4.Controls.Add(Me.chkWarnungFreierTag)
        Me.GroupBox4.Controls.Add(Me.chkWarnungFreitag)
        Me.GroupBox4.Location = New System.Drawing.Point(369, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(657, 132)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox4.Text = "Warnungen bei Eingabe"
        '
        'lblWarnungSamstag
        '
        Me.lblWarnungSamstag.Location = New System.Drawing.Point(104, 24)
        Me.lblWarnungSamstag.Name = "lblWarnungSamstag"
        Me.lblWarnungSamstag.Size = New System.Drawing.Size(59, 13)
        Me.lblWarnungSamstag.TabIndex = 7
        Me.lblWarnungSamstag.Tag = "ZeitErfVorgabenMain"
        Me.lblWarnungSamstag.Text = "Samstag"
        Me.lblWarnungSamstag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWarnungFreierTag
        '
        Me.lblWarnungFreierTag.Location = New System.Drawing.Point(6, 46)
        Me.lblWarnungFreierTag.Name = "lblWarnungFreierTag"
        Me.lblWarnungFreierTag.Size = New System.Drawing.Size(69, 13)
        Me.lblWarnungFreierTag.TabIndex = 6
        Me.lblWarnungFreierTag.Tag = "ZeitErfVorgabenMain"
        Me.lblWarnungFreierTag.Text = "freier Tag"
        Me.lblWarnungFreierTag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWarnungSonntag
        '
        Me.lblWarnungSonntag.Location = New System.Drawing.Point(104, 46)
        Me.lblWarnungSonntag.Name = "lblWarnungSonntag"
        Me.lblWarnungSonntag.Size = New System.Drawing.Size(59, 13)
        Me.lblWarnungSonntag.TabIndex = 5
        Me.lblWarnungSonntag.Tag = "ZeitErfVorgabenMain"
        Me.lblWarnungSonntag.Text = "Sonntag"
        Me.lblWarnungSonntag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWarnungFreitag
        '
        Me.lblWarnungFreitag.Location = New System.Drawing.Point(6, 24)
        Me.lblWarnungFreitag.Name = "lblWarnungFreitag"
        Me.lblWarnungFreitag.Size = New System.Drawing.Size(69, 13)
        Me.lblWarnungFreitag.TabIndex = 4
        Me.lblWarnungFreitag.Tag = "ZeitErfVorgabenMain"
        Me.lblWarnungFreitag.Text = "Feiertag"
        Me.lblWarnungFreitag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkWarnungSonntag
        '
        Me.chkWarnungSonntag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWarnungSonntag.Location = New System.Drawing.Point(171, 47)
        Me.chkWarnungSonntag.Name = "chkWarnungSonntag"
        Me.chkWarnungSonntag.Size = New System.Drawing.Size(15, 14)
        Me.chkWarnungSonntag.TabIndex = 3
        Me.chkWarnungSonntag.Tag = "ZeitErfVorgabenMain"
        Me.chkWarnungSonntag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkWarnungSonntag.UseVisualStyleBackColor = True
        Me.chkWarnungSonntag.VorgabeDefaultValue = "0"
        Me.chkWarnungSonntag.VorgabeInfoText = Nothing
        Me.chkWarnungSonntag.VorgabeKey = "chkWarnungSonntag"
        Me.chkWarnungSonntag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkWarnungSonntag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkWarnungSamstag
        '
        Me.chkWarnungSamstag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWarnungSamstag.Location = New System.Drawing.Point(171, 23)
        Me.chkWarnungSamstag.Name = "chkWarnungSamstag"
        Me.chkWarnungSamstag.Size = New System.Drawing.Size(15, 14)
        Me.chkWarnungSamstag.TabIndex = 2
        Me.chkWarnungSamstag.Tag = "ZeitErfVorgabenMain"
        Me.chkWarnungSamstag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkWarnungSamstag.UseVisualStyleBackColor = True
        Me.chkWarnungSamstag.VorgabeDefaultValue = "0"
        Me.chkWarnungSamstag.VorgabeInfoText = Nothing
        Me.chkWarnungSamstag.VorgabeKey = "chkWarnungSamstag"
        Me.chkWarnungSamstag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkWarnungSamstag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkWarnungFreierTag
        '
        Me.chkWarnungFreierTag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWarnungFreierTag.Location = New System.Drawing.Point(83, 46)
        Me.chkWarnungFreierTag.Name = "chkWarnungFreierTag"
        Me.chkWarnungFreierTag.Size = New System.Drawing.Size(15, 14)
        Me.chkWarnungFreierTag.TabIndex = 1
        Me.chkWarnungFreierTag.Tag = "ZeitErfVorgabenMain"
        Me.chkWarnungFreierTag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkWarnungFreierTag.UseVisualStyleBackColor = True
        Me.chkWarnungFreierTag.VorgabeDefaultValue = "0"
        Me.chkWarnungFreierTag.VorgabeInfoText = Nothing
        Me.chkWarnungFreierTag.VorgabeKey = "chkWarnungFreierTag"
        Me.chkWarnungFreierTag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkWarnungFreierTag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkWarnungFreitag
        '
        Me.chkWarnungFreitag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWarnungFreitag.Checked = True
        Me.chkWarnungFreitag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWarnungFreitag.Enabled = False
        Me.chkWarnungFreitag.Location = New System.Drawing.Point(83, 24)
        Me.chkWarnungFreitag.Name = "chkWarnungFreitag"
        Me.chkWarnungFreitag.Size = New System.Drawing.Size(15, 14)
        Me.chkWarnungFreitag.TabIndex = 0
        Me.chkWarnungFreitag.Tag = "ZeitErfVorgabenMain"
        Me.chkWarnungFreitag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkWarnungFreitag.UseVisualStyleBackColor = True
        Me.chkWarnungFreitag.VorgabeDefaultValue = "1"
        Me.chkWarnungFreitag.VorgabeInfoText = Nothing
        Me.chkWarnungFreitag.VorgabeKey = ""
        Me.chkWarnungFreitag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Sonstige
        Me.chkWarnungFreitag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox6.Controls.Add(Me.lblBezZuLS)
        Me.GroupBox6.Controls.Add(Me.lblZAzuLS)
        Me.GroupBox6.Controls.Add(Me.chkBezZuLS)
        Me.GroupBox6.Controls.Add(Me.chkZAzuLS)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 410)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(357, 97)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox6.Text = "Monatsabschluß"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(5, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(349, 1)
        Me.Label5.TabIndex = 18
        Me.Label5.Tag = "ZeitErfVorgabenMain"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(302, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Tag = "ZeitErfVorgabenMain"
        Me.Label4.Text = "bearbeiten der Datensätze nach Monatsabschluss sperren"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(314, 74)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 5
        Me.VorgabeCheckBox3.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "ZFBearbNMonatsabsch"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblBezZuLS
        '
        Me.lblBezZuLS.Location = New System.Drawing.Point(6, 45)
        Me.lblBezZuLS.Name = "lblBezZuLS"
        Me.lblBezZuLS.Size = New System.Drawing.Size(302, 13)
        Me.lblBezZuLS.TabIndex = 4
        Me.lblBezZuLS.Tag = "ZeitErfVorgabenMain"
        Me.lblBezZuLS.Text = "bezahlte Überstunden zu Leistungsstunden rechnen"
        Me.lblBezZuLS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblZAzuLS
        '
        Me.lblZAzuLS.Location = New System.Drawing.Point(9, 21)
        Me.lblZAzuLS.Name = "lblZAzuLS"
        Me.lblZAzuLS.Size = New System.Drawing.Size(299, 13)
        Me.lblZAzuLS.TabIndex = 3
        Me.lblZAzuLS.Tag = "ZeitErfVorgabenMain"
        Me.lblZAzuLS.Text = "Zeitausgleich zu Leistungsstunden rechnen"
        Me.lblZAzuLS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkBezZuLS
        '
        Me.chkBezZuLS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBezZuLS.Location = New System.Drawing.Point(314, 44)
        Me.chkBezZuLS.Name = "chkBezZuLS"
        Me.chkBezZuLS.Size = New System.Drawing.Size(15, 14)
        Me.chkBezZuLS.TabIndex = 2
        Me.chkBezZuLS.Tag = "ZeitErfVorgabenMain"
        Me.chkBezZuLS.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkBezZuLS.UseVisualStyleBackColor = True
        Me.chkBezZuLS.VorgabeDefaultValue = "1"
        Me.chkBezZuLS.VorgabeInfoText = Nothing
        Me.chkBezZuLS.VorgabeKey = "chkBezZuLS"
        Me.chkBezZuLS.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkBezZuLS.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkZAzuLS
        '
        Me.chkZAzuLS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZAzuLS.Location = New System.Drawing.Point(314, 22)
        Me.chkZAzuLS.Name = "chkZAzuLS"
        Me.chkZAzuLS.Size = New System.Drawing.Size(15, 14)
        Me.chkZAzuLS.TabIndex = 1
        Me.chkZAzuLS.Tag = "ZeitErfVorgabenMain"
        Me.chkZAzuLS.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkZAzuLS.UseVisualStyleBackColor = True
        Me.chkZAzuLS.VorgabeDefaultValue = "1"
        Me.chkZAzuLS.VorgabeInfoText = Nothing
        Me.chkZAzuLS.VorgabeKey = "chkZAzuLS"
        Me.chkZAzuLS.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkZAzuLS.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkKrankTageweise)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblUrlaubKrankTageweise)
        Me.GroupBox2.Controls.Add(Me.chkUrlaubTageweise)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 324)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(357, 80)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox2.Text = "Urlaub- / Kranktage"
        '
        'chkKrankTageweise
        '
        Me.chkKrankTageweise.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKrankTageweise.Location = New System.Drawing.Point(313, 53)
        Me.chkKrankTageweise.Name = "chkKrankTageweise"
        Me.chkKrankTageweise.Size = New System.Drawing.Size(15, 14)
        Me.chkKrankTageweise.TabIndex = 3
        Me.chkKrankTageweise.Tag = "ZeitErfVorgabenMain"
        Me.chkKrankTageweise.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkKrankTageweise.UseVisualStyleBackColor = True
        Me.chkKrankTageweise.VorgabeDefaultValue = "1"
        Me.chkKrankTageweise.VorgabeInfoText = Nothing
        Me.chkKrankTageweise.VorgabeKey = "chkKrankTageweise"
        Me.chkKrankTageweise.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkKrankTageweise.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Tag = "ZeitErfVorgabenMain"
        Me.Label1.Text = "Kranktage nach Tage berechnen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUrlaubKrankTageweise
        '
        Me.lblUrlaubKrankTageweise.Location = New System.Drawing.Point(12, 29)
        Me.lblUrlaubKrankTageweise.Name = "lblUrlaubKrankTageweise"
        Me.lblUrlaubKrankTageweise.Size = New System.Drawing.Size(296, 13)
        Me.lblUrlaubKrankTageweise.TabIndex = 1
        Me.lblUrlaubKrankTageweise.Tag = "ZeitErfVorgabenMain"
        Me.lblUrlaubKrankTageweise.Text = "Urlaub nach Tage berechnen"
        Me.lblUrlaubKrankTageweise.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkUrlaubTageweise
        '
        Me.chkUrlaubTageweise.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUrlaubTageweise.Location = New System.Drawing.Point(313, 29)
        Me.chkUrlaubTageweise.Name = "chkUrlaubTageweise"
        Me.chkUrlaubTageweise.Size = New System.Drawing.Size(15, 14)
        Me.chkUrlaubTageweise.TabIndex = 0
        Me.chkUrlaubTageweise.Tag = "ZeitErfVorgabenMain"
        Me.chkUrlaubTageweise.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkUrlaubTageweise.UseVisualStyleBackColor = True
        Me.chkUrlaubTageweise.VorgabeDefaultValue = "1"
        Me.chkUrlaubTageweise.VorgabeInfoText = Nothing
        Me.chkUrlaubTageweise.VorgabeKey = "chkUrlaubTageweise"
        Me.chkUrlaubTageweise.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkUrlaubTageweise.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMeldungAb2)
        Me.GroupBox1.Controls.Add(Me.lblMeldungAb1)
        Me.GroupBox1.Controls.Add(Me.txtMeldungAb)
        Me.GroupBox1.Controls.Add(Me.chkMeldungAb)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 247)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 71)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox1.Text = "Kontrolle der kalkulierten und gebuchten Zeiten"
        '
        'lblMeldungAb2
        '
        Me.lblMeldungAb2.Location = New System.Drawing.Point(191, 30)
        Me.lblMeldungAb2.Name = "lblMeldungAb2"
        Me.lblMeldungAb2.Size = New System.Drawing.Size(117, 13)
        Me.lblMeldungAb2.TabIndex = 3
        Me.lblMeldungAb2.Tag = "ZeitErfVorgabenMain"
        Me.lblMeldungAb2.Text = "% der kalkulierten Zeit"
        Me.lblMeldungAb2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMeldungAb1
        '
        Me.lblMeldungAb1.Location = New System.Drawing.Point(6, 31)
        Me.lblMeldungAb1.Name = "lblMeldungAb1"
        Me.lblMeldungAb1.Size = New System.Drawing.Size(73, 13)
        Me.lblMeldungAb1.TabIndex = 2
        Me.lblMeldungAb1.Tag = "ZeitErfVorgabenMain"
        Me.lblMeldungAb1.Text = "Meldung bei"
        Me.lblMeldungAb1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMeldungAb
        '
        Me.txtMeldungAb.Location = New System.Drawing.Point(81, 27)
        Me.txtMeldungAb.Name = "txtMeldungAb"
        Me.txtMeldungAb.Size = New System.Drawing.Size(104, 20)
        Me.txtMeldungAb.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtMeldungAb.TabIndex = 1
        Me.txtMeldungAb.Tag = "ZeitErfVorgabenMain"
        Me.txtMeldungAb.VorgabeDefaultValue = Nothing
        Me.txtMeldungAb.VorgabeInfoText = Nothing
        Me.txtMeldungAb.VorgabeKey = "txtMeldungAb"
        Me.txtMeldungAb.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.txtMeldungAb.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkMeldungAb
        '
        Me.chkMeldungAb.Location = New System.Drawing.Point(314, 30)
        Me.chkMeldungAb.Name = "chkMeldungAb"
        Me.chkMeldungAb.Size = New System.Drawing.Size(15, 14)
        Me.chkMeldungAb.TabIndex = 0
        Me.chkMeldungAb.Tag = "ZeitErfVorgabenMain"
        Me.chkMeldungAb.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkMeldungAb.UseVisualStyleBackColor = True
        Me.chkMeldungAb.VorgabeDefaultValue = "0"
        Me.chkMeldungAb.VorgabeInfoText = Nothing
        Me.chkMeldungAb.VorgabeKey = "chkMeldungAb"
        Me.chkMeldungAb.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkMeldungAb.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'RadGroupStunden
        '
        Me.RadGroupStunden.Controls.Add(Me.lblSollAZ)
        Me.RadGroupStunden.Controls.Add(Me.lblVonBis)
        Me.RadGroupStunden.Controls.Add(Me.lblStunden)
        Me.RadGroupStunden.Controls.Add(Me.rbSollAZ)
        Me.RadGroupStunden.Controls.Add(Me.rbStunden)
        Me.RadGroupStunden.Controls.Add(Me.rbVonBis)
        Me.RadGroupStunden.Location = New System.Drawing.Point(6, 144)
        Me.RadGroupStunden.Name = "RadGroupStunden"
        Me.RadGroupStunden.Size = New System.Drawing.Size(357, 97)
        Me.RadGroupStunden.TabIndex = 0
        Me.RadGroupStunden.TabStop = False
        Me.RadGroupStunden.Tag = "ZeitErfVorgabenMain"
        Me.RadGroupStunden.Text = "Stundenberechnung"
        Me.RadGroupStunden.VorgabeDefaultValue = "1"
        Me.RadGroupStunden.VorgabeInfoText = Nothing
        Me.RadGroupStunden.VorgabeKey = "grpStundenberechnung"
        Me.RadGroupStunden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.RadGroupStunden.VorgabeSelectedValue = -1
        Me.RadGroupStunden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblSollAZ
        '
        Me.lblSollAZ.Location = New System.Drawing.Point(6, 70)
        Me.lblSollAZ.Name = "lblSollAZ"
        Me.lblSollAZ.Size = New System.Drawing.Size(302, 13)
        Me.lblSollAZ.TabIndex = 5
        Me.lblSollAZ.Tag = "ZeitErfVorgabenMain"
        Me.lblSollAZ.Text = "SollAZ als IstAZ buchen"
        Me.lblSollAZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVonBis
        '
        Me.lblVonBis.Location = New System.Drawing.Point(6, 22)
        Me.lblVonBis.Name = "lblVonBis"
        Me.lblVonBis.Size = New System.Drawing.Size(302, 13)
        Me.lblVonBis.TabIndex = 4
        Me.lblVonBis.Tag = "ZeitErfVorgabenMain"
        Me.lblVonBis.Text = "anhand der Anfangs- und Endzeit"
        Me.lblVonBis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStunden
        '
        Me.lblStunden.Location = New System.Drawing.Point(6, 44)
        Me.lblStunden.Name = "lblStunden"
        Me.lblStunden.Size = New System.Drawing.Size(302, 13)
        Me.lblStunden.TabIndex = 3
        Me.lblStunden.Tag = "ZeitErfVorgabenMain"
        Me.lblStunden.Text = "anhand der Arbeitsstunden"
        Me.lblStunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbSollAZ
        '
        Me.rbSollAZ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbSollAZ.Location = New System.Drawing.Point(314, 68)
        Me.rbSollAZ.Name = "rbSollAZ"
        Me.rbSollAZ.Size = New System.Drawing.Size(14, 13)
        Me.rbSollAZ.EvrovanRadionButtonValue = 3
        Me.rbSollAZ.TabIndex = 2
        Me.rbSollAZ.TabStop = True
        Me.rbSollAZ.Tag = "ZeitErfVorgabenMain"
        Me.rbSollAZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbSollAZ.UseVisualStyleBackColor = True
        '
        'rbStunden
        '
        Me.rbStunden.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbStunden.Location = New System.Drawing.Point(314, 45)
        Me.rbStunden.Name = "rbStunden"
        Me.rbStunden.Size = New System.Drawing.Size(14, 13)
        Me.rbStunden.EvrovanRadionButtonValue = 2
        Me.rbStunden.TabIndex = 1
        Me.rbStunden.TabStop = True
        Me.rbStunden.Tag = "ZeitErfVorgabenMain"
        Me.rbStunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbStunden.UseVisualStyleBackColor = True
        '
        'rbVonBis
        '
        Me.rbVonBis.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbVonBis.Location = New System.Drawing.Point(314, 22)
        Me.rbVonBis.Name = "rbVonBis"
        Me.rbVonBis.Size = New System.Drawing.Size(14, 13)
        Me.rbVonBis.EvrovanRadionButtonValue = 1
        Me.rbVonBis.TabIndex = 0
        Me.rbVonBis.TabStop = True
        Me.rbVonBis.Tag = "ZeitErfVorgabenMain"
        Me.rbVonBis.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbVonBis.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.txtAusbezahlenAbStunden)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblÜberstwenn2)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblÜberstwenn1)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblÜStdAusbezahlen)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblZeitErfFesteFeiertageBezahlen)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblÜStdOhneMulti)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkÜstdAusbezahlen)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkZeitErfFesteFeiertageBezahlen)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkÜstdOhneMulti)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(357, 132)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox1.Text = "Zeitkonto"
        '
        'txtAusbezahlenAbStunden
        '
        Me.txtAusbezahlenAbStunden.Location = New System.Drawing.Point(212, 93)
        Me.txtAusbezahlenAbStunden.Name = "txtAusbezahlenAbStunden"
        Me.txtAusbezahlenAbStunden.Size = New System.Drawing.Size(58, 20)
        Me.txtAusbezahlenAbStunden.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtAusbezahlenAbStunden.TabIndex = 4
        Me.txtAusbezahlenAbStunden.Tag = "ZeitErfVorgabenMain"
        Me.txtAusbezahlenAbStunden.Visible = False
        Me.txtAusbezahlenAbStunden.VorgabeDefaultValue = Nothing
        Me.txtAusbezahlenAbStunden.VorgabeInfoText = Nothing
        Me.txtAusbezahlenAbStunden.VorgabeKey = "txtAusbezahlenAbStunden"
        Me.txtAusbezahlenAbStunden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.txtAusbezahlenAbStunden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblÜberstwenn2
        '
        Me.lblÜberstwenn2.Location = New System.Drawing.Point(276, 96)
        Me.lblÜberstwenn2.Name = "lblÜberstwenn2"
        Me.lblÜberstwenn2.Size = New System.Drawing.Size(75, 13)
        Me.lblÜberstwenn2.TabIndex = 7
        Me.lblÜberstwenn2.Tag = "ZeitErfVorgabenMain"
        Me.lblÜberstwenn2.Text = "Stunden"
        Me.lblÜberstwenn2.Visible = False
        '
        'lblÜberstwenn1
        '
        Me.lblÜberstwenn1.Location = New System.Drawing.Point(6, 96)
        Me.lblÜberstwenn1.Name = "lblÜberstwenn1"
        Me.lblÜberstwenn1.Size = New System.Drawing.Size(200, 13)
        Me.lblÜberstwenn1.TabIndex = 6
        Me.lblÜberstwenn1.Tag = "ZeitErfVorgabenMain"
        Me.lblÜberstwenn1.Text = "wenn >"
        Me.lblÜberstwenn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblÜberstwenn1.Visible = False
        '
        'lblÜStdAusbezahlen
        '
        Me.lblÜStdAusbezahlen.Location = New System.Drawing.Point(6, 70)
        Me.lblÜStdAusbezahlen.Name = "lblÜStdAusbezahlen"
        Me.lblÜStdAusbezahlen.Size = New System.Drawing.Size(302, 13)
        Me.lblÜStdAusbezahlen.TabIndex = 5
        Me.lblÜStdAusbezahlen.Tag = "ZeitErfVorgabenMain"
        Me.lblÜStdAusbezahlen.Text = "Überstunden ausbezahlen"
        Me.lblÜStdAusbezahlen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblZeitErfFesteFeiertageBezahlen
        '
        Me.lblZeitErfFesteFeiertageBezahlen.Location = New System.Drawing.Point(6, 46)
        Me.lblZeitErfFesteFeiertageBezahlen.Name = "lblZeitErfFesteFeiertageBezahlen"
        Me.lblZeitErfFesteFeiertageBezahlen.Size = New System.Drawing.Size(302, 13)
        Me.lblZeitErfFesteFeiertageBezahlen.TabIndex = 4
        Me.lblZeitErfFesteFeiertageBezahlen.Tag = "ZeitErfVorgabenMain"
        Me.lblZeitErfFesteFeiertageBezahlen.Text = "Feste Feiertage nach AZ-Modell bezahlen"
        Me.lblZeitErfFesteFeiertageBezahlen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblÜStdOhneMulti
        '
        Me.lblÜStdOhneMulti.Location = New System.Drawing.Point(6, 23)
        Me.lblÜStdOhneMulti.Name = "lblÜStdOhneMulti"
        Me.lblÜStdOhneMulti.Size = New System.Drawing.Size(302, 13)
        Me.lblÜStdOhneMulti.TabIndex = 3
        Me.lblÜStdOhneMulti.Tag = "ZeitErfVorgabenMain"
        Me.lblÜStdOhneMulti.Text = "Überstunden ohne Multi verarbeiten"
        Me.lblÜStdOhneMulti.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkÜstdAusbezahlen
        '
        Me.chkÜstdAusbezahlen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkÜstdAusbezahlen.Location = New System.Drawing.Point(314, 70)
        Me.chkÜstdAusbezahlen.Name = "chkÜstdAusbezahlen"
        Me.chkÜstdAusbezahlen.Size = New System.Drawing.Size(15, 14)
        Me.chkÜstdAusbezahlen.TabIndex = 2
        Me.chkÜstdAusbezahlen.Tag = "ZeitErfVorgabenMain"
        Me.chkÜstdAusbezahlen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkÜstdAusbezahlen.UseVisualStyleBackColor = True
        Me.chkÜstdAusbezahlen.VorgabeDefaultValue = "0"
        Me.chkÜstdAusbezahlen.VorgabeInfoText = Nothing
        Me.chkÜstdAusbezahlen.VorgabeKey = "chkÜStdAusbezahlen"
        Me.chkÜstdAusbezahlen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkÜstdAusbezahlen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkZeitErfFesteFeiertageBezahlen
        '
        Me.chkZeitErfFesteFeiertageBezahlen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZeitErfFesteFeiertageBezahlen.Location = New System.Drawing.Point(314, 47)
        Me.chkZeitErfFesteFeiertageBezahlen.Name = "chkZeitErfFesteFeiertageBezahlen"
        Me.chkZeitErfFesteFeiertageBezahlen.Size = New System.Drawing.Size(15, 14)
        Me.chkZeitErfFesteFeiertageBezahlen.TabIndex = 1
        Me.chkZeitErfFesteFeiertageBezahlen.Tag = "ZeitErfVorgabenMain"
        Me.chkZeitErfFesteFeiertageBezahlen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkZeitErfFesteFeiertageBezahlen.UseVisualStyleBackColor = True
        Me.chkZeitErfFesteFeiertageBezahlen.VorgabeDefaultValue = "0"
        Me.chkZeitErfFesteFeiertageBezahlen.VorgabeInfoText = Nothing
        Me.chkZeitErfFesteFeiertageBezahlen.VorgabeKey = "chkZeitErfFesteFeiertagBezahlen"
        Me.chkZeitErfFesteFeiertageBezahlen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkZeitErfFesteFeiertageBezahlen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkÜstdOhneMulti
        '
        Me.chkÜstdOhneMulti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkÜstdOhneMulti.Location = New System.Drawing.Point(314, 25)
        Me.chkÜstdOhneMulti.Name = "chkÜstdOhneMulti"
        Me.chkÜstdOhneMulti.Size = New System.Drawing.Size(15, 14)
        Me.chkÜstdOhneMulti.TabIndex = 0
        Me.chkÜstdOhneMulti.Tag = "ZeitErfVorgabenMain"
        Me.chkÜstdOhneMulti.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkÜstdOhneMulti.UseVisualStyleBackColor = True
        Me.chkÜstdOhneMulti.VorgabeDefaultValue = "0"
        Me.chkÜstdOhneMulti.VorgabeInfoText = Nothing
        Me.chkÜstdOhneMulti.VorgabeKey = "chkÜStdOhneMulti"
        Me.chkÜstdOhneMulti.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkÜstdOhneMulti.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage2.Controls.Add(Me.EvrovanGroupBox4)
        Me.TabPage2.Controls.Add(Me.EvrovanGroupBox3)
        Me.TabPage2.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabPage2.Controls.Add(Me.VGBStundenrundung)
        Me.TabPage2.Controls.Add(Me.VorgabeRadGroup1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1032, 625)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "ZeitErfVorgabenMain"
        Me.TabPage2.Text = "Zeitenübernahme"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox6, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 467)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1020, 155)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'EvrovanGroupBox9
        '
        Me.EvrovanGroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox9.Controls.Add(Me.cmbLSUndefLa)
        Me.EvrovanGroupBox9.Controls.Add(Me.cmbLSArbLa)
        Me.EvrovanGroupBox9.Controls.Add(Me.cmbLSAnfahrLa)
        Me.EvrovanGroupBox9.Controls.Add(Me.Label6)
        Me.EvrovanGroupBox9.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox9.Controls.Add(Me.Label8)
        Me.EvrovanGroupBox9.Controls.Add(Me.Label10)
        Me.EvrovanGroupBox9.Location = New System.Drawing.Point(513, 0)
        Me.EvrovanGroupBox9.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.EvrovanGroupBox9.Name = "EvrovanGroupBox9"
        Me.EvrovanGroupBox9.Size = New System.Drawing.Size(507, 155)
        Me.EvrovanGroupBox9.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox9.TabIndex = 8
        Me.EvrovanGroupBox9.TabStop = False
        Me.EvrovanGroupBox9.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox9.Text = "Standardwerte Velbefen"
        '
        'cmbLSUndefLa
        '
        Me.cmbLSUndefLa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbLSUndefLa.ArrowColor = System.Drawing.Color.Black
        Me.cmbLSUndefLa.BindedControl = Nothing
        Me.cmbLSUndefLa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbLSUndefLa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbLSUndefLa.ColumnNum = 1
        Me.cmbLSUndefLa.ColumnWidth = "121"
        Me.cmbLSUndefLa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbLSUndefLa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbLSUndefLa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbLSUndefLa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbLSUndefLa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbLSUndefLa.DisplayMember = "Text"
        Me.cmbLSUndefLa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLSUndefLa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbLSUndefLa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbLSUndefLa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbLSUndefLa.DropDownWidth = 141
        Me.cmbLSUndefLa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbLSUndefLa.GridLineHorizontal = False
        Me.cmbLSUndefLa.GridLineVertical = False
        Me.cmbLSUndefLa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbLSUndefLa.Location = New System.Drawing.Point(270, 94)
        Me.cmbLSUndefLa.ManagingFastMouseMoving = True
        Me.cmbLSUndefLa.ManagingFastMouseMovingInterval = 30
        Me.cmbLSUndefLa.Name = "cmbLSUndefLa"
        Me.cmbLSUndefLa.SelectedItem = Nothing
        Me.cmbLSUndefLa.SelectedValue = Nothing
        Me.cmbLSUndefLa.Size = New System.Drawing.Size(62, 21)
        Me.cmbLSUndefLa.TabIndex = 18
        Me.cmbLSUndefLa.Tag = "ZeitErfVorgabenMain"
        Me.cmbLSUndefLa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbLSUndefLa.VorgabeDefaultValue = Nothing
        Me.cmbLSUndefLa.VorgabeInfoText = "Hierzu zählen alle Kostenstellen, die nicht die Kostenstellenart Lohn, Produktive" &
    " Stunden oder Fahrtzeit haben"
        Me.cmbLSUndefLa.VorgabeKey = "ZF_LSSonsige_Lohnart"
        Me.cmbLSUndefLa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbLSUndefLa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbLSArbLa
        '
        Me.cmbLSArbLa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbLSArbLa.ArrowColor = System.Drawing.Color.Black
        Me.cmbLSArbLa.BindedControl = Nothing
        Me.cmbLSArbLa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbLSArbLa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbLSArbLa.ColumnNum = 1
        Me.cmbLSArbLa.ColumnWidth = "121"
        Me.cmbLSArbLa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbLSArbLa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbLSArbLa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbLSArbLa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbLSArbLa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbLSArbLa.DisplayMember = "Text"
        Me.cmbLSArbLa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLSArbLa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbLSArbLa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbLSArbLa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbLSArbLa.DropDownWidth = 141
        Me.cmbLSArbLa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbLSArbLa.GridLineHorizontal = False
        Me.cmbLSArbLa.GridLineVertical = False
        Me.cmbLSArbLa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbLSArbLa.Location = New System.Drawing.Point(270, 67)
        Me.cmbLSArbLa.ManagingFastMouseMoving = True
        Me.cmbLSArbLa.ManagingFastMouseMovingInterval = 30
        Me.cmbLSArbLa.Name = "cmbLSArbLa"
        Me.cmbLSArbLa.SelectedItem = Nothing
        Me.cmbLSArbLa.SelectedValue = Nothing
        Me.cmbLSArbLa.Size = New System.Drawing.Size(62, 21)
        Me.cmbLSArbLa.TabIndex = 16
        Me.cmbLSArbLa.Tag = "ZeitErfVorgabenMain"
        Me.cmbLSArbLa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbLSArbLa.VorgabeDefaultValue = Nothing
        Me.cmbLSArbLa.VorgabeInfoText = "Hierzu zählen Kostenstellen mit der Kostenstellenart Lohn und Produktive Stunden"
        Me.cmbLSArbLa.VorgabeKey = "ZF_LSArbeits_Lohnart"
        Me.cmbLSArbLa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbLSArbLa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbLSAnfahrLa
        '
        Me.cmbLSAnfahrLa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbLSAnfahrLa.ArrowColor = System.Drawing.Color.Black
        Me.cmbLSAnfahrLa.BindedControl = Nothing
        Me.cmbLSAnfahrLa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbLSAnfahrLa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbLSAnfahrLa.ColumnNum = 1
        Me.cmbLSAnfahrLa.ColumnWidth = "121"
        Me.cmbLSAnfahrLa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbLSAnfahrLa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbLSAnfahrLa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbLSAnfahrLa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbLSAnfahrLa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbLSAnfahrLa.DisplayMember = "Text"
        Me.cmbLSAnfahrLa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLSAnfahrLa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbLSAnfahrLa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbLSAnfahrLa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbLSAnfahrLa.DropDownWidth = 141
        Me.cmbLSAnfahrLa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbLSAnfahrLa.GridLineHorizontal = False
        Me.cmbLSAnfahrLa.GridLineVertical = False
        Me.cmbLSAnfahrLa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbLSAnfahrLa.Location = New System.Drawing.Point(270, 40)
        Me.cmbLSAnfahrLa.ManagingFastMouseMoving = True
        Me.cmbLSAnfahrLa.ManagingFastMouseMovingInterval = 30
        Me.cmbLSAnfahrLa.Name = "cmbLSAnfahrLa"
        Me.cmbLSAnfahrLa.SelectedItem = Nothing
        Me.cmbLSAnfahrLa.SelectedValue = Nothing
        Me.cmbLSAnfahrLa.Size = New System.Drawing.Size(62, 21)
        Me.cmbLSAnfahrLa.TabIndex = 14
        Me.cmbLSAnfahrLa.Tag = "ZeitErfVorgabenMain"
        Me.cmbLSAnfahrLa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbLSAnfahrLa.VorgabeDefaultValue = Nothing
        Me.cmbLSAnfahrLa.VorgabeInfoText = "Hierzu zählen Kostenstellen mit der Kostenstellenart Fahrtzeit"
        Me.cmbLSAnfahrLa.VorgabeKey = "ZF_LSAnfahrt_Lohnart"
        Me.cmbLSAnfahrLa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbLSAnfahrLa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Tag = "ZeitErfVorgabenMain"
        Me.Label6.Text = "undefinierte Zeit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(255, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Tag = "ZeitErfVorgabenMain"
        Me.Label7.Text = "Arbeitszeit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(270, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Tag = "ZeitErfVorgabenMain"
        Me.Label8.Text = "Lohnart"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(255, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Tag = "ZeitErfVorgabenMain"
        Me.Label10.Text = "Anfahrtszeit"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox6
        '
        Me.EvrovanGroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox6.Controls.Add(Me.cmbUndefZLa)
        Me.EvrovanGroupBox6.Controls.Add(Me.cmbUndefZKST)
        Me.EvrovanGroupBox6.Controls.Add(Me.cmbArbZLa)
        Me.EvrovanGroupBox6.Controls.Add(Me.cmbArbZKST)
        Me.EvrovanGroupBox6.Controls.Add(Me.cmbAnfahrZLa)
        Me.EvrovanGroupBox6.Controls.Add(Me.lblUndefZeit)
        Me.EvrovanGroupBox6.Controls.Add(Me.lblArbeitszeit)
        Me.EvrovanGroupBox6.Controls.Add(Me.lblLA)
        Me.EvrovanGroupBox6.Controls.Add(Me.lblKST)
        Me.EvrovanGroupBox6.Controls.Add(Me.lblAnfahrt)
        Me.EvrovanGroupBox6.Controls.Add(Me.cmbAnfahrZKST)
        Me.EvrovanGroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanGroupBox6.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
        Me.EvrovanGroupBox6.Size = New System.Drawing.Size(507, 155)
        Me.EvrovanGroupBox6.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox6.TabIndex = 7
        Me.EvrovanGroupBox6.TabStop = False
        Me.EvrovanGroupBox6.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox6.Text = "Standardwerte ABA Online"
        '
        'cmbUndefZLa
        '
        Me.cmbUndefZLa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbUndefZLa.ArrowColor = System.Drawing.Color.Black
        Me.cmbUndefZLa.BindedControl = Nothing
        Me.cmbUndefZLa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbUndefZLa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbUndefZLa.ColumnNum = 1
        Me.cmbUndefZLa.ColumnWidth = "121"
        Me.cmbUndefZLa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbUndefZLa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbUndefZLa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbUndefZLa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbUndefZLa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbUndefZLa.DisplayMember = "Text"
        Me.cmbUndefZLa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbUndefZLa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbUndefZLa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbUndefZLa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbUndefZLa.DropDownWidth = 141
        Me.cmbUndefZLa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbUndefZLa.GridLineHorizontal = False
        Me.cmbUndefZLa.GridLineVertical = False
        Me.cmbUndefZLa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbUndefZLa.Location = New System.Drawing.Point(338, 94)
        Me.cmbUndefZLa.ManagingFastMouseMoving = True
        Me.cmbUndefZLa.ManagingFastMouseMovingInterval = 30
        Me.cmbUndefZLa.Name = "cmbUndefZLa"
        Me.cmbUndefZLa.SelectedItem = Nothing
        Me.cmbUndefZLa.SelectedValue = Nothing
        Me.cmbUndefZLa.Size = New System.Drawing.Size(62, 21)
        Me.cmbUndefZLa.TabIndex = 18
        Me.cmbUndefZLa.Tag = "ZeitErfVorgabenMain"
        Me.cmbUndefZLa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbUndefZLa.VorgabeDefaultValue = Nothing
        Me.cmbUndefZLa.VorgabeInfoText = Nothing
        Me.cmbUndefZLa.VorgabeKey = "ZF_Sonsigezeit_Lohnart"
        Me.cmbUndefZLa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbUndefZLa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbUndefZKST
        '
        Me.cmbUndefZKST.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbUndefZKST.ArrowColor = System.Drawing.Color.Black
        Me.cmbUndefZKST.BindedControl = Nothing
        Me.cmbUndefZKST.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbUndefZKST.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbUndefZKST.ColumnNum = 1
        Me.cmbUndefZKST.ColumnWidth = "121"
        Me.cmbUndefZKST.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbUndefZKST.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbUndefZKST.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbUndefZKST.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbUndefZKST.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbUndefZKST.DisplayMember = "Text"
        Me.cmbUndefZKST.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbUndefZKST.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbUndefZKST.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbUndefZKST.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbUndefZKST.DropDownWidth = 141
        Me.cmbUndefZKST.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbUndefZKST.GridLineHorizontal = False
        Me.cmbUndefZKST.GridLineVertical = False
        Me.cmbUndefZKST.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbUndefZKST.Location = New System.Drawing.Point(270, 94)
        Me.cmbUndefZKST.ManagingFastMouseMoving = True
        Me.cmbUndefZKST.ManagingFastMouseMovingInterval = 30
        Me.cmbUndefZKST.Name = "cmbUndefZKST"
        Me.cmbUndefZKST.SelectedItem = Nothing
        Me.cmbUndefZKST.SelectedValue = Nothing
        Me.cmbUndefZKST.Size = New System.Drawing.Size(62, 21)
        Me.cmbUndefZKST.TabIndex = 17
        Me.cmbUndefZKST.Tag = "ZeitErfVorgabenMain"
        Me.cmbUndefZKST.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbUndefZKST.VorgabeDefaultValue = Nothing
        Me.cmbUndefZKST.VorgabeInfoText = Nothing
        Me.cmbUndefZKST.VorgabeKey = "ZF_Sonsigezeit_KST"
        Me.cmbUndefZKST.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbUndefZKST.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbArbZLa
        '
        Me.cmbArbZLa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbArbZLa.ArrowColor = System.Drawing.Color.Black
        Me.cmbArbZLa.BindedControl = Nothing
        Me.cmbArbZLa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbArbZLa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbArbZLa.ColumnNum = 1
        Me.cmbArbZLa.ColumnWidth = "121"
        Me.cmbArbZLa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbArbZLa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbArbZLa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbArbZLa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbArbZLa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbArbZLa.DisplayMember = "Text"
        Me.cmbArbZLa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbArbZLa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbArbZLa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbArbZLa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbArbZLa.DropDownWidth = 141
        Me.cmbArbZLa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbArbZLa.GridLineHorizontal = False
        Me.cmbArbZLa.GridLineVertical = False
        Me.cmbArbZLa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbArbZLa.Location = New System.Drawing.Point(338, 67)
        Me.cmbArbZLa.ManagingFastMouseMoving = True
        Me.cmbArbZLa.ManagingFastMouseMovingInterval = 30
        Me.cmbArbZLa.Name = "cmbArbZLa"
        Me.cmbArbZLa.SelectedItem = Nothing
        Me.cmbArbZLa.SelectedValue = Nothing
        Me.cmbArbZLa.Size = New System.Drawing.Size(62, 21)
        Me.cmbArbZLa.TabIndex = 16
        Me.cmbArbZLa.Tag = "ZeitErfVorgabenMain"
        Me.cmbArbZLa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbArbZLa.VorgabeDefaultValue = Nothing
        Me.cmbArbZLa.VorgabeInfoText = Nothing
        Me.cmbArbZLa.VorgabeKey = "ZF_Arbeitszeit_Lohnart"
        Me.cmbArbZLa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbArbZLa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbArbZKST
        '
        Me.cmbArbZKST.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbArbZKST.ArrowColor = System.Drawing.Color.Black
        Me.cmbArbZKST.BindedControl = Nothing
        Me.cmbArbZKST.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbArbZKST.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbArbZKST.ColumnNum = 1
        Me.cmbArbZKST.ColumnWidth = "121"
        Me.cmbArbZKST.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbArbZKST.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbArbZKST.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbArbZKST.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbArbZKST.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbArbZKST.DisplayMember = "Text"
        Me.cmbArbZKST.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbArbZKST.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbArbZKST.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbArbZKST.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbArbZKST.DropDownWidth = 141
        Me.cmbArbZKST.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbArbZKST.GridLineHorizontal = False
        Me.cmbArbZKST.GridLineVertical = False
        Me.cmbArbZKST.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbArbZKST.Location = New System.Drawing.Point(270, 67)
        Me.cmbArbZKST.ManagingFastMouseMoving = True
        Me.cmbArbZKST.ManagingFastMouseMovingInterval = 30
        Me.cmbArbZKST.Name = "cmbArbZKST"
        Me.cmbArbZKST.SelectedItem = Nothing
        Me.cmbArbZKST.SelectedValue = Nothing
        Me.cmbArbZKST.Size = New System.Drawing.Size(62, 21)
        Me.cmbArbZKST.TabIndex = 15
        Me.cmbArbZKST.Tag = "ZeitErfVorgabenMain"
        Me.cmbArbZKST.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbArbZKST.VorgabeDefaultValue = Nothing
        Me.cmbArbZKST.VorgabeInfoText = Nothing
        Me.cmbArbZKST.VorgabeKey = "ZF_Arbeitszeit_KST"
        Me.cmbArbZKST.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbArbZKST.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbAnfahrZLa
        '
        Me.cmbAnfahrZLa.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAnfahrZLa.ArrowColor = System.Drawing.Color.Black
        Me.cmbAnfahrZLa.BindedControl = Nothing
        Me.cmbAnfahrZLa.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbAnfahrZLa.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbAnfahrZLa.ColumnNum = 1
        Me.cmbAnfahrZLa.ColumnWidth = "121"
        Me.cmbAnfahrZLa.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAnfahrZLa.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbAnfahrZLa.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbAnfahrZLa.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbAnfahrZLa.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbAnfahrZLa.DisplayMember = "Text"
        Me.cmbAnfahrZLa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAnfahrZLa.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbAnfahrZLa.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbAnfahrZLa.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbAnfahrZLa.DropDownWidth = 141
        Me.cmbAnfahrZLa.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbAnfahrZLa.GridLineHorizontal = False
        Me.cmbAnfahrZLa.GridLineVertical = False
        Me.cmbAnfahrZLa.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbAnfahrZLa.Location = New System.Drawing.Point(338, 40)
        Me.cmbAnfahrZLa.ManagingFastMouseMoving = True
        Me.cmbAnfahrZLa.ManagingFastMouseMovingInterval = 30
        Me.cmbAnfahrZLa.Name = "cmbAnfahrZLa"
        Me.cmbAnfahrZLa.SelectedItem = Nothing
        Me.cmbAnfahrZLa.SelectedValue = Nothing
        Me.cmbAnfahrZLa.Size = New System.Drawing.Size(62, 21)
        Me.cmbAnfahrZLa.TabIndex = 14
        Me.cmbAnfahrZLa.Tag = "ZeitErfVorgabenMain"
        Me.cmbAnfahrZLa.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAnfahrZLa.VorgabeDefaultValue = Nothing
        Me.cmbAnfahrZLa.VorgabeInfoText = Nothing
        Me.cmbAnfahrZLa.VorgabeKey = "ZF_Anfahrtszeit_Lohnart"
        Me.cmbAnfahrZLa.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbAnfahrZLa.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblUndefZeit
        '
        Me.lblUndefZeit.Location = New System.Drawing.Point(9, 97)
        Me.lblUndefZeit.Name = "lblUndefZeit"
        Me.lblUndefZeit.Size = New System.Drawing.Size(255, 13)
        Me.lblUndefZeit.TabIndex = 12
        Me.lblUndefZeit.Tag = "ZeitErfVorgabenMain"
        Me.lblUndefZeit.Text = "undefinierte Zeit"
        Me.lblUndefZeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblArbeitszeit
        '
        Me.lblArbeitszeit.Location = New System.Drawing.Point(9, 70)
        Me.lblArbeitszeit.Name = "lblArbeitszeit"
        Me.lblArbeitszeit.Size = New System.Drawing.Size(255, 13)
        Me.lblArbeitszeit.TabIndex = 11
        Me.lblArbeitszeit.Tag = "ZeitErfVorgabenMain"
        Me.lblArbeitszeit.Text = "Arbeitszeit"
        Me.lblArbeitszeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLA
        '
        Me.lblLA.Location = New System.Drawing.Point(338, 24)
        Me.lblLA.Name = "lblLA"
        Me.lblLA.Size = New System.Drawing.Size(62, 13)
        Me.lblLA.TabIndex = 10
        Me.lblLA.Tag = "ZeitErfVorgabenMain"
        Me.lblLA.Text = "Lohnart"
        Me.lblLA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKST
        '
        Me.lblKST.Location = New System.Drawing.Point(270, 24)
        Me.lblKST.Name = "lblKST"
        Me.lblKST.Size = New System.Drawing.Size(62, 13)
        Me.lblKST.TabIndex = 9
        Me.lblKST.Tag = "ZeitErfVorgabenMain"
        Me.lblKST.Text = "KST"
        Me.lblKST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAnfahrt
        '
        Me.lblAnfahrt.Location = New System.Drawing.Point(9, 43)
        Me.lblAnfahrt.Name = "lblAnfahrt"
        Me.lblAnfahrt.Size = New System.Drawing.Size(255, 13)
        Me.lblAnfahrt.TabIndex = 2
        Me.lblAnfahrt.Tag = "ZeitErfVorgabenMain"
        Me.lblAnfahrt.Text = "Anfahrtszeit"
        Me.lblAnfahrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAnfahrZKST
        '
        Me.cmbAnfahrZKST.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAnfahrZKST.ArrowColor = System.Drawing.Color.Black
        Me.cmbAnfahrZKST.BindedControl = Nothing
        Me.cmbAnfahrZKST.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbAnfahrZKST.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbAnfahrZKST.ColumnNum = 1
        Me.cmbAnfahrZKST.ColumnWidth = "121"
        Me.cmbAnfahrZKST.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAnfahrZKST.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbAnfahrZKST.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbAnfahrZKST.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbAnfahrZKST.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbAnfahrZKST.DisplayMember = "Text"
        Me.cmbAnfahrZKST.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAnfahrZKST.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbAnfahrZKST.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbAnfahrZKST.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbAnfahrZKST.DropDownWidth = 141
        Me.cmbAnfahrZKST.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbAnfahrZKST.GridLineHorizontal = False
        Me.cmbAnfahrZKST.GridLineVertical = False
        Me.cmbAnfahrZKST.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbAnfahrZKST.Location = New System.Drawing.Point(270, 40)
        Me.cmbAnfahrZKST.ManagingFastMouseMoving = True
        Me.cmbAnfahrZKST.ManagingFastMouseMovingInterval = 30
        Me.cmbAnfahrZKST.Name = "cmbAnfahrZKST"
        Me.cmbAnfahrZKST.SelectedItem = Nothing
        Me.cmbAnfahrZKST.SelectedValue = Nothing
        Me.cmbAnfahrZKST.Size = New System.Drawing.Size(62, 21)
        Me.cmbAnfahrZKST.TabIndex = 13
        Me.cmbAnfahrZKST.Tag = "ZeitErfVorgabenMain"
        Me.cmbAnfahrZKST.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAnfahrZKST.VorgabeDefaultValue = Nothing
        Me.cmbAnfahrZKST.VorgabeInfoText = Nothing
        Me.cmbAnfahrZKST.VorgabeKey = "ZF_Anfahrtszeit_KST"
        Me.cmbAnfahrZKST.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbAnfahrZKST.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblTomTomStundenRunden)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblTomTomÜberstundenBuchen)
        Me.EvrovanGroupBox4.Controls.Add(Me.chkTomTomStundenRunden)
        Me.EvrovanGroupBox4.Controls.Add(Me.chkTomTomÜberstundenBuchen)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(6, 280)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(1020, 75)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 6
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox4.Text = "Buchung"
        '
        'lblTomTomStundenRunden
        '
        Me.lblTomTomStundenRunden.Location = New System.Drawing.Point(9, 43)
        Me.lblTomTomStundenRunden.Name = "lblTomTomStundenRunden"
        Me.lblTomTomStundenRunden.Size = New System.Drawing.Size(255, 13)
        Me.lblTomTomStundenRunden.TabIndex = 3
        Me.lblTomTomStundenRunden.Tag = "ZeitErfVorgabenMain"
        Me.lblTomTomStundenRunden.Text = "automatisch Stunden runden"
        Me.lblTomTomStundenRunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTomTomÜberstundenBuchen
        '
        Me.lblTomTomÜberstundenBuchen.Location = New System.Drawing.Point(9, 16)
        Me.lblTomTomÜberstundenBuchen.Name = "lblTomTomÜberstundenBuchen"
        Me.lblTomTomÜberstundenBuchen.Size = New System.Drawing.Size(255, 13)
        Me.lblTomTomÜberstundenBuchen.TabIndex = 2
        Me.lblTomTomÜberstundenBuchen.Tag = "ZeitErfVorgabenMain"
        Me.lblTomTomÜberstundenBuchen.Text = "Überstunden automatisch buchen"
        Me.lblTomTomÜberstundenBuchen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTomTomStundenRunden
        '
        Me.chkTomTomStundenRunden.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTomTomStundenRunden.Location = New System.Drawing.Point(270, 43)
        Me.chkTomTomStundenRunden.Name = "chkTomTomStundenRunden"
        Me.chkTomTomStundenRunden.Size = New System.Drawing.Size(15, 14)
        Me.chkTomTomStundenRunden.TabIndex = 1
        Me.chkTomTomStundenRunden.Tag = "ZeitErfVorgabenMain"
        Me.chkTomTomStundenRunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkTomTomStundenRunden.UseVisualStyleBackColor = True
        Me.chkTomTomStundenRunden.VorgabeDefaultValue = "0"
        Me.chkTomTomStundenRunden.VorgabeInfoText = Nothing
        Me.chkTomTomStundenRunden.VorgabeKey = "chkTomTomStundenRunden"
        Me.chkTomTomStundenRunden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkTomTomStundenRunden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkTomTomÜberstundenBuchen
        '
        Me.chkTomTomÜberstundenBuchen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTomTomÜberstundenBuchen.Location = New System.Drawing.Point(270, 16)
        Me.chkTomTomÜberstundenBuchen.Name = "chkTomTomÜberstundenBuchen"
        Me.chkTomTomÜberstundenBuchen.Size = New System.Drawing.Size(15, 14)
        Me.chkTomTomÜberstundenBuchen.TabIndex = 0
        Me.chkTomTomÜberstundenBuchen.Tag = "ZeitErfVorgabenMain"
        Me.chkTomTomÜberstundenBuchen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkTomTomÜberstundenBuchen.UseVisualStyleBackColor = True
        Me.chkTomTomÜberstundenBuchen.VorgabeDefaultValue = "0"
        Me.chkTomTomÜberstundenBuchen.VorgabeInfoText = Nothing
        Me.chkTomTomÜberstundenBuchen.VorgabeKey = "chkTomTomÜberstundenBuchen"
        Me.chkTomTomÜberstundenBuchen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkTomTomÜberstundenBuchen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblTomTomZeitenAkt)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblTomTomVonBisAusblenden)
        Me.EvrovanGroupBox3.Controls.Add(Me.chkTomTomZeitenAkt)
        Me.EvrovanGroupBox3.Controls.Add(Me.chkTomTomVonBisAusblenden)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 199)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(1020, 75)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 5
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox3.Text = "Ansicht"
        '
        'lblTomTomZeitenAkt
        '
        Me.lblTomTomZeitenAkt.Location = New System.Drawing.Point(6, 43)
        Me.lblTomTomZeitenAkt.Name = "lblTomTomZeitenAkt"
        Me.lblTomTomZeitenAkt.Size = New System.Drawing.Size(258, 13)
        Me.lblTomTomZeitenAkt.TabIndex = 3
        Me.lblTomTomZeitenAkt.Tag = "ZeitErfVorgabenMain"
        Me.lblTomTomZeitenAkt.Text = "Bei Zeitänderung Ansicht aktuallisieren"
        Me.lblTomTomZeitenAkt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTomTomVonBisAusblenden
        '
        Me.lblTomTomVonBisAusblenden.Location = New System.Drawing.Point(6, 16)
        Me.lblTomTomVonBisAusblenden.Name = "lblTomTomVonBisAusblenden"
        Me.lblTomTomVonBisAusblenden.Size = New System.Drawing.Size(258, 13)
        Me.lblTomTomVonBisAusblenden.TabIndex = 2
        Me.lblTomTomVonBisAusblenden.Tag = "ZeitErfVorgabenMain"
        Me.lblTomTomVonBisAusblenden.Text = "Zeit Von -Bis Spalten ausblenden"
        Me.lblTomTomVonBisAusblenden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTomTomZeitenAkt
        '
        Me.chkTomTomZeitenAkt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTomTomZeitenAkt.Location = New System.Drawing.Point(270, 43)
        Me.chkTomTomZeitenAkt.Name = "chkTomTomZeitenAkt"
        Me.chkTomTomZeitenAkt.Size = New System.Drawing.Size(15, 14)
        Me.chkTomTomZeitenAkt.TabIndex = 1
        Me.chkTomTomZeitenAkt.Tag = "ZeitErfVorgabenMain"
        Me.chkTomTomZeitenAkt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkTomTomZeitenAkt.UseVisualStyleBackColor = True
        Me.chkTomTomZeitenAkt.VorgabeDefaultValue = "0"
        Me.chkTomTomZeitenAkt.VorgabeInfoText = Nothing
        Me.chkTomTomZeitenAkt.VorgabeKey = "chkTomTomZeitenAkt"
        Me.chkTomTomZeitenAkt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkTomTomZeitenAkt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkTomTomVonBisAusblenden
        '
        Me.chkTomTomVonBisAusblenden.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTomTomVonBisAusblenden.Location = New System.Drawing.Point(270, 16)
        Me.chkTomTomVonBisAusblenden.Name = "chkTomTomVonBisAusblenden"
        Me.chkTomTomVonBisAusblenden.Size = New System.Drawing.Size(15, 14)
        Me.chkTomTomVonBisAusblenden.TabIndex = 0
        Me.chkTomTomVonBisAusblenden.Tag = "ZeitErfVorgabenMain"
        Me.chkTomTomVonBisAusblenden.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkTomTomVonBisAusblenden.UseVisualStyleBackColor = True
        Me.chkTomTomVonBisAusblenden.VorgabeDefaultValue = "0"
        Me.chkTomTomVonBisAusblenden.VorgabeInfoText = Nothing
        Me.chkTomTomVonBisAusblenden.VorgabeKey = "chkTomTomVonBisAusblenden"
        Me.chkTomTomVonBisAusblenden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkTomTomVonBisAusblenden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblchkTomTomAufträgeAutom)
        Me.EvrovanGroupBox2.Controls.Add(Me.chkTomTomAufträgeAutom)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(6, 137)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(1020, 56)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 4
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox2.Text = "Daten"
        '
        'lblchkTomTomAufträgeAutom
        '
        Me.lblchkTomTomAufträgeAutom.Location = New System.Drawing.Point(6, 20)
        Me.lblchkTomTomAufträgeAutom.Name = "lblchkTomTomAufträgeAutom"
        Me.lblchkTomTomAufträgeAutom.Size = New System.Drawing.Size(258, 13)
        Me.lblchkTomTomAufträgeAutom.TabIndex = 1
        Me.lblchkTomTomAufträgeAutom.Tag = "ZeitErfVorgabenMain"
        Me.lblchkTomTomAufträgeAutom.Text = "Auftragsdaten automatisch abrufen (TomTom)"
        Me.lblchkTomTomAufträgeAutom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTomTomAufträgeAutom
        '
        Me.chkTomTomAufträgeAutom.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTomTomAufträgeAutom.Location = New System.Drawing.Point(270, 20)
        Me.chkTomTomAufträgeAutom.Name = "chkTomTomAufträgeAutom"
        Me.chkTomTomAufträgeAutom.Size = New System.Drawing.Size(15, 14)
        Me.chkTomTomAufträgeAutom.TabIndex = 0
        Me.chkTomTomAufträgeAutom.Tag = "ZeitErfVorgabenMain"
        Me.chkTomTomAufträgeAutom.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkTomTomAufträgeAutom.UseVisualStyleBackColor = True
        Me.chkTomTomAufträgeAutom.VorgabeDefaultValue = "0"
        Me.chkTomTomAufträgeAutom.VorgabeInfoText = Nothing
        Me.chkTomTomAufträgeAutom.VorgabeKey = "chkTomTomAufträgeAutom"
        Me.chkTomTomAufträgeAutom.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkTomTomAufträgeAutom.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VGBStundenrundung
        '
        Me.VGBStundenrundung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VGBStundenrundung.Controls.Add(Me.lblRundungVoll)
        Me.VGBStundenrundung.Controls.Add(Me.lblRundungHalb)
        Me.VGBStundenrundung.Controls.Add(Me.lblRundungViertel)
        Me.VGBStundenrundung.Controls.Add(Me.rbRundungVoll)
        Me.VGBStundenrundung.Controls.Add(Me.rbRundungHalb)
        Me.VGBStundenrundung.Controls.Add(Me.rbRundungViertel)
        Me.VGBStundenrundung.Location = New System.Drawing.Point(6, 361)
        Me.VGBStundenrundung.Name = "VGBStundenrundung"
        Me.VGBStundenrundung.Size = New System.Drawing.Size(1020, 100)
        Me.VGBStundenrundung.TabIndex = 3
        Me.VGBStundenrundung.TabStop = False
        Me.VGBStundenrundung.Tag = "ZeitErfVorgabenMain"
        Me.VGBStundenrundung.Text = "Stundenrundung"
        Me.VGBStundenrundung.VorgabeDefaultValue = "1"
        Me.VGBStundenrundung.VorgabeInfoText = Nothing
        Me.VGBStundenrundung.VorgabeKey = "grpTomTomStundenrundung"
        Me.VGBStundenrundung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.VGBStundenrundung.VorgabeSelectedValue = -1
        Me.VGBStundenrundung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblRundungVoll
        '
        Me.lblRundungVoll.Location = New System.Drawing.Point(138, 67)
        Me.lblRundungVoll.Name = "lblRundungVoll"
        Me.lblRundungVoll.Size = New System.Drawing.Size(126, 13)
        Me.lblRundungVoll.TabIndex = 9
        Me.lblRundungVoll.Tag = "ZeitErfVorgabenMain"
        Me.lblRundungVoll.Text = "auf nächste Volle Stunde"
        Me.lblRundungVoll.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRundungHalb
        '
        Me.lblRundungHalb.Location = New System.Drawing.Point(138, 42)
        Me.lblRundungHalb.Name = "lblRundungHalb"
        Me.lblRundungHalb.Size = New System.Drawing.Size(126, 13)
        Me.lblRundungHalb.TabIndex = 8
        Me.lblRundungHalb.Tag = "ZeitErfVorgabenMain"
        Me.lblRundungHalb.Text = "auf nächste Halbestunde"
        Me.lblRundungHalb.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRundungViertel
        '
        Me.lblRundungViertel.Location = New System.Drawing.Point(137, 19)
        Me.lblRundungViertel.Name = "lblRundungViertel"
        Me.lblRundungViertel.Size = New System.Drawing.Size(127, 13)
        Me.lblRundungViertel.TabIndex = 7
        Me.lblRundungViertel.Tag = "ZeitErfVorgabenMain"
        Me.lblRundungViertel.Text = "auf nächste Viertelstunde"
        Me.lblRundungViertel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbRundungVoll
        '
        Me.rbRundungVoll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbRundungVoll.Location = New System.Drawing.Point(270, 67)
        Me.rbRundungVoll.Name = "rbRundungVoll"
        Me.rbRundungVoll.Size = New System.Drawing.Size(14, 13)
        Me.rbRundungVoll.EvrovanRadionButtonValue = 3
        Me.rbRundungVoll.TabIndex = 6
        Me.rbRundungVoll.TabStop = True
        Me.rbRundungVoll.Tag = "ZeitErfVorgabenMain"
        Me.rbRundungVoll.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbRundungVoll.UseVisualStyleBackColor = True
        '
        'rbRundungHalb
        '
        Me.rbRundungHalb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbRundungHalb.Location = New System.Drawing.Point(270, 42)
        Me.rbRundungHalb.Name = "rbRundungHalb"
        Me.rbRundungHalb.Size = New System.Drawing.Size(14, 13)
        Me.rbRundungHalb.EvrovanRadionButtonValue = 2
        Me.rbRundungHalb.TabIndex = 5
        Me.rbRundungHalb.TabStop = True
        Me.rbRundungHalb.Tag = "ZeitErfVorgabenMain"
        Me.rbRundungHalb.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbRundungHalb.UseVisualStyleBackColor = True
        '
        'rbRundungViertel
        '
        Me.rbRundungViertel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbRundungViertel.Location = New System.Drawing.Point(270, 19)
        Me.rbRundungViertel.Name = "rbRundungViertel"
        Me.rbRundungViertel.Size = New System.Drawing.Size(14, 13)
        Me.rbRundungViertel.EvrovanRadionButtonValue = 1
        Me.rbRundungViertel.TabIndex = 4
        Me.rbRundungViertel.TabStop = True
        Me.rbRundungViertel.Tag = "ZeitErfVorgabenMain"
        Me.rbRundungViertel.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbRundungViertel.UseVisualStyleBackColor = True
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup1.Controls.Add(Me.lblAllgMobileZF)
        Me.VorgabeRadGroup1.Controls.Add(Me.lblPersonalzeitenKomb)
        Me.VorgabeRadGroup1.Controls.Add(Me.lblNachPersonalzeiten)
        Me.VorgabeRadGroup1.Controls.Add(Me.lblNachVorgängen)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbAllgMobileZF)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbVorgPersonalzeitenKomb)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbNachPersonalzeiten)
        Me.VorgabeRadGroup1.Controls.Add(Me.rbNachVorgängen)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(6, 6)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(1020, 125)
        Me.VorgabeRadGroup1.TabIndex = 0
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeRadGroup1.Text = "Modus"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = "0"
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = "grpTomTomModus"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblAllgMobileZF
        '
        Me.lblAllgMobileZF.Location = New System.Drawing.Point(6, 93)
        Me.lblAllgMobileZF.Name = "lblAllgMobileZF"
        Me.lblAllgMobileZF.Size = New System.Drawing.Size(258, 13)
        Me.lblAllgMobileZF.TabIndex = 7
        Me.lblAllgMobileZF.Tag = "ZeitErfVorgabenMain"
        Me.lblAllgMobileZF.Text = "Allgemeine mobile Zeiterfassung"
        Me.lblAllgMobileZF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPersonalzeitenKomb
        '
        Me.lblPersonalzeitenKomb.Location = New System.Drawing.Point(6, 72)
        Me.lblPersonalzeitenKomb.Name = "lblPersonalzeitenKomb"
        Me.lblPersonalzeitenKomb.Size = New System.Drawing.Size(258, 13)
        Me.lblPersonalzeitenKomb.TabIndex = 6
        Me.lblPersonalzeitenKomb.Tag = "ZeitErfVorgabenMain"
        Me.lblPersonalzeitenKomb.Text = "Vorgänge Personalzeiten kombiniert"
        Me.lblPersonalzeitenKomb.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNachPersonalzeiten
        '
        Me.lblNachPersonalzeiten.Location = New System.Drawing.Point(6, 49)
        Me.lblNachPersonalzeiten.Name = "lblNachPersonalzeiten"
        Me.lblNachPersonalzeiten.Size = New System.Drawing.Size(258, 13)
        Me.lblNachPersonalzeiten.TabIndex = 5
        Me.lblNachPersonalzeiten.Tag = "ZeitErfVorgabenMain"
        Me.lblNachPersonalzeiten.Text = "nach Personalzeiten"
        Me.lblNachPersonalzeiten.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNachVorgängen
        '
        Me.lblNachVorgängen.Location = New System.Drawing.Point(6, 27)
        Me.lblNachVorgängen.Name = "lblNachVorgängen"
        Me.lblNachVorgängen.Size = New System.Drawing.Size(258, 13)
        Me.lblNachVorgängen.TabIndex = 4
        Me.lblNachVorgängen.Tag = "ZeitErfVorgabenMain"
        Me.lblNachVorgängen.Text = "nach Vorgängen"
        Me.lblNachVorgängen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbAllgMobileZF
        '
        Me.rbAllgMobileZF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAllgMobileZF.Location = New System.Drawing.Point(270, 93)
        Me.rbAllgMobileZF.Name = "rbAllgMobileZF"
        Me.rbAllgMobileZF.Size = New System.Drawing.Size(14, 13)
        Me.rbAllgMobileZF.EvrovanRadionButtonValue = 3
        Me.rbAllgMobileZF.TabIndex = 3
        Me.rbAllgMobileZF.TabStop = True
        Me.rbAllgMobileZF.Tag = "ZeitErfVorgabenMain"
        Me.rbAllgMobileZF.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbAllgMobileZF.UseVisualStyleBackColor = True
        '
        'rbVorgPersonalzeitenKomb
        '
        Me.rbVorgPersonalzeitenKomb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbVorgPersonalzeitenKomb.Location = New System.Drawing.Point(270, 72)
        Me.rbVorgPersonalzeitenKomb.Name = "rbVorgPersonalzeitenKomb"
        Me.rbVorgPersonalzeitenKomb.Size = New System.Drawing.Size(14, 13)
        Me.rbVorgPersonalzeitenKomb.EvrovanRadionButtonValue = 2
        Me.rbVorgPersonalzeitenKomb.TabIndex = 2
        Me.rbVorgPersonalzeitenKomb.TabStop = True
        Me.rbVorgPersonalzeitenKomb.Tag = "ZeitErfVorgabenMain"
        Me.rbVorgPersonalzeitenKomb.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbVorgPersonalzeitenKomb.UseVisualStyleBackColor = True
        '
        'rbNachPersonalzeiten
        '
        Me.rbNachPersonalzeiten.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbNachPersonalzeiten.Location = New System.Drawing.Point(270, 49)
        Me.rbNachPersonalzeiten.Name = "rbNachPersonalzeiten"
        Me.rbNachPersonalzeiten.Size = New System.Drawing.Size(14, 13)
        Me.rbNachPersonalzeiten.EvrovanRadionButtonValue = 1
        Me.rbNachPersonalzeiten.TabIndex = 1
        Me.rbNachPersonalzeiten.TabStop = True
        Me.rbNachPersonalzeiten.Tag = "ZeitErfVorgabenMain"
        Me.rbNachPersonalzeiten.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbNachPersonalzeiten.UseVisualStyleBackColor = True
        '
        'rbNachVorgängen
        '
        Me.rbNachVorgängen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbNachVorgängen.Location = New System.Drawing.Point(270, 27)
        Me.rbNachVorgängen.Name = "rbNachVorgängen"
        Me.rbNachVorgängen.Size = New System.Drawing.Size(14, 13)
        Me.rbNachVorgängen.EvrovanRadionButtonValue = 0
        Me.rbNachVorgängen.TabIndex = 0
        Me.rbNachVorgängen.TabStop = True
        Me.rbNachVorgängen.Tag = "ZeitErfVorgabenMain"
        Me.rbNachVorgängen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbNachVorgängen.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.VorgabeRadGroup2)
        Me.TabPage3.Controls.Add(Me.EvrovanGroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1032, 625)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "ZeitErfVorgabenMain"
        Me.TabPage3.Text = "Sonstige"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.lblAuslöseLohnart)
        Me.GroupBox8.Controls.Add(Me.cmbAuslöseLohnart)
        Me.GroupBox8.Controls.Add(Me.lblAuslöseKST)
        Me.GroupBox8.Controls.Add(Me.cmbAuslöseKST)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 343)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1020, 66)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Tag = "ZeitErfVorgabenMain"
        Me.GroupBox8.Text = "Auslöse"
        '
        'lblAuslöseLohnart
        '
        Me.lblAuslöseLohnart.Location = New System.Drawing.Point(454, 32)
        Me.lblAuslöseLohnart.Name = "lblAuslöseLohnart"
        Me.lblAuslöseLohnart.Size = New System.Drawing.Size(177, 13)
        Me.lblAuslöseLohnart.TabIndex = 18
        Me.lblAuslöseLohnart.Tag = "ZeitErfVorgabenMain"
        Me.lblAuslöseLohnart.Text = "Lohnart:"
        Me.lblAuslöseLohnart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAuslöseLohnart
        '
        Me.cmbAuslöseLohnart.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAuslöseLohnart.ArrowColor = System.Drawing.Color.Black
        Me.cmbAuslöseLohnart.BindedControl = Nothing
        Me.cmbAuslöseLohnart.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbAuslöseLohnart.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbAuslöseLohnart.ColumnNum = 1
        Me.cmbAuslöseLohnart.ColumnWidth = "121"
        Me.cmbAuslöseLohnart.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAuslöseLohnart.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbAuslöseLohnart.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbAuslöseLohnart.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbAuslöseLohnart.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbAuslöseLohnart.DisplayMember = "Text"
        Me.cmbAuslöseLohnart.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAuslöseLohnart.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbAuslöseLohnart.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbAuslöseLohnart.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbAuslöseLohnart.DropDownWidth = 141
        Me.cmbAuslöseLohnart.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbAuslöseLohnart.GridLineHorizontal = False
        Me.cmbAuslöseLohnart.GridLineVertical = False
        Me.cmbAuslöseLohnart.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbAuslöseLohnart.Location = New System.Drawing.Point(637, 27)
        Me.cmbAuslöseLohnart.ManagingFastMouseMoving = True
        Me.cmbAuslöseLohnart.ManagingFastMouseMovingInterval = 30
        Me.cmbAuslöseLohnart.Name = "cmbAuslöseLohnart"
        Me.cmbAuslöseLohnart.SelectedItem = Nothing
        Me.cmbAuslöseLohnart.SelectedValue = Nothing
        Me.cmbAuslöseLohnart.Size = New System.Drawing.Size(62, 21)
        Me.cmbAuslöseLohnart.TabIndex = 17
        Me.cmbAuslöseLohnart.Tag = "ZeitErfVorgabenMain"
        Me.cmbAuslöseLohnart.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAuslöseLohnart.VorgabeDefaultValue = Nothing
        Me.cmbAuslöseLohnart.VorgabeInfoText = Nothing
        Me.cmbAuslöseLohnart.VorgabeKey = "cboAuslöseLohnart"
        Me.cmbAuslöseLohnart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbAuslöseLohnart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblAuslöseKST
        '
        Me.lblAuslöseKST.Location = New System.Drawing.Point(107, 32)
        Me.lblAuslöseKST.Name = "lblAuslöseKST"
        Me.lblAuslöseKST.Size = New System.Drawing.Size(258, 13)
        Me.lblAuslöseKST.TabIndex = 15
        Me.lblAuslöseKST.Tag = "ZeitErfVorgabenMain"
        Me.lblAuslöseKST.Text = "Kostenstelle:"
        Me.lblAuslöseKST.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAuslöseKST
        '
        Me.cmbAuslöseKST.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAuslöseKST.ArrowColor = System.Drawing.Color.Black
        Me.cmbAuslöseKST.BindedControl = Nothing
        Me.cmbAuslöseKST.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cmbAuslöseKST.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbAuslöseKST.ColumnNum = 1
        Me.cmbAuslöseKST.ColumnWidth = "121"
        Me.cmbAuslöseKST.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbAuslöseKST.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbAuslöseKST.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbAuslöseKST.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbAuslöseKST.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbAuslöseKST.DisplayMember = "Text"
        Me.cmbAuslöseKST.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAuslöseKST.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbAuslöseKST.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbAuslöseKST.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbAuslöseKST.DropDownWidth = 141
        Me.cmbAuslöseKST.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbAuslöseKST.GridLineHorizontal = False
        Me.cmbAuslöseKST.GridLineVertical = False
        Me.cmbAuslöseKST.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cmbAuslöseKST.Location = New System.Drawing.Point(371, 27)
        Me.cmbAuslöseKST.ManagingFastMouseMoving = True
        Me.cmbAuslöseKST.ManagingFastMouseMovingInterval = 30
        Me.cmbAuslöseKST.Name = "cmbAuslöseKST"
        Me.cmbAuslöseKST.SelectedItem = Nothing
        Me.cmbAuslöseKST.SelectedValue = Nothing
        Me.cmbAuslöseKST.Size = New System.Drawing.Size(62, 21)
        Me.cmbAuslöseKST.TabIndex = 16
        Me.cmbAuslöseKST.Tag = "ZeitErfVorgabenMain"
        Me.cmbAuslöseKST.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAuslöseKST.VorgabeDefaultValue = Nothing
        Me.cmbAuslöseKST.VorgabeInfoText = Nothing
        Me.cmbAuslöseKST.VorgabeKey = "cboAuslöseKST"
        Me.cmbAuslöseKST.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cmbAuslöseKST.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeRadGroup2
        '
        Me.VorgabeRadGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup2.Controls.Add(Me.lblRechText)
        Me.VorgabeRadGroup2.Controls.Add(Me.lblText)
        Me.VorgabeRadGroup2.Controls.Add(Me.lblSuchname)
        Me.VorgabeRadGroup2.Controls.Add(Me.lblNam1)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbName1)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbSuchname)
        Me.VorgabeRadGroup2.Controls.Add(Me.rbText)
        Me.VorgabeRadGroup2.Controls.Add(Me.txtRechText)
        Me.VorgabeRadGroup2.Location = New System.Drawing.Point(6, 237)
        Me.VorgabeRadGroup2.Name = "VorgabeRadGroup2"
        Me.VorgabeRadGroup2.Size = New System.Drawing.Size(1020, 100)
        Me.VorgabeRadGroup2.TabIndex = 4
        Me.VorgabeRadGroup2.TabStop = False
        Me.VorgabeRadGroup2.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeRadGroup2.Text = "Zeiten als Rechnungsposition"
        Me.VorgabeRadGroup2.VorgabeDefaultValue = Nothing
        Me.VorgabeRadGroup2.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup2.VorgabeKey = "Regie_Stunden_Vorgabe"
        Me.VorgabeRadGroup2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Sonstige
        Me.VorgabeRadGroup2.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblRechText
        '
        Me.lblRechText.Location = New System.Drawing.Point(9, 41)
        Me.lblRechText.Name = "lblRechText"
        Me.lblRechText.Size = New System.Drawing.Size(226, 13)
        Me.lblRechText.TabIndex = 11
        Me.lblRechText.Tag = "ZeitErfVorgabenMain"
        Me.lblRechText.Text = "Rechnungstext:"
        Me.lblRechText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblText
        '
        Me.lblText.Location = New System.Drawing.Point(109, 67)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(126, 13)
        Me.lblText.TabIndex = 9
        Me.lblText.Tag = "ZeitErfVorgabenMain"
        Me.lblText.Text = "nur RechText"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSuchname
        '
        Me.lblSuchname.Location = New System.Drawing.Point(261, 67)
        Me.lblSuchname.Name = "lblSuchname"
        Me.lblSuchname.Size = New System.Drawing.Size(172, 13)
        Me.lblSuchname.TabIndex = 8
        Me.lblSuchname.Tag = "ZeitErfVorgabenMain"
        Me.lblSuchname.Text = "RechText + Suchname"
        Me.lblSuchname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNam1
        '
        Me.lblNam1.Location = New System.Drawing.Point(459, 67)
        Me.lblNam1.Name = "lblNam1"
        Me.lblNam1.Size = New System.Drawing.Size(172, 13)
        Me.lblNam1.TabIndex = 7
        Me.lblNam1.Tag = "ZeitErfVorgabenMain"
        Me.lblNam1.Text = "Rechtext + Name1"
        Me.lblNam1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbName1
        '
        Me.rbName1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbName1.Location = New System.Drawing.Point(637, 67)
        Me.rbName1.Name = "rbName1"
        Me.rbName1.Size = New System.Drawing.Size(14, 13)
        Me.rbName1.EvrovanRadionButtonValue = 3
        Me.rbName1.TabIndex = 6
        Me.rbName1.TabStop = True
        Me.rbName1.Tag = "ZeitErfVorgabenMain"
        Me.rbName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbName1.UseVisualStyleBackColor = True
        '
        'rbSuchname
        '
        Me.rbSuchname.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbSuchname.Location = New System.Drawing.Point(439, 67)
        Me.rbSuchname.Name = "rbSuchname"
        Me.rbSuchname.Size = New System.Drawing.Size(14, 13)
        Me.rbSuchname.EvrovanRadionButtonValue = 2
        Me.rbSuchname.TabIndex = 5
        Me.rbSuchname.TabStop = True
        Me.rbSuchname.Tag = "ZeitErfVorgabenMain"
        Me.rbSuchname.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbSuchname.UseVisualStyleBackColor = True
        '
        'rbText
        '
        Me.rbText.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbText.Location = New System.Drawing.Point(241, 67)
        Me.rbText.Name = "rbText"
        Me.rbText.Size = New System.Drawing.Size(14, 13)
        Me.rbText.EvrovanRadionButtonValue = 1
        Me.rbText.TabIndex = 4
        Me.rbText.TabStop = True
        Me.rbText.Tag = "ZeitErfVorgabenMain"
        Me.rbText.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.rbText.UseVisualStyleBackColor = True
        '
        'txtRechText
        '
        Me.txtRechText.Location = New System.Drawing.Point(241, 38)
        Me.txtRechText.Name = "txtRechText"
        Me.txtRechText.Size = New System.Drawing.Size(410, 20)
        Me.txtRechText.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtRechText.TabIndex = 10
        Me.txtRechText.Tag = "ZeitErfVorgabenMain"
        Me.txtRechText.VorgabeDefaultValue = Nothing
        Me.txtRechText.VorgabeInfoText = Nothing
        Me.txtRechText.VorgabeKey = "Regie_Stunden_Text"
        Me.txtRechText.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.txtRechText.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox5
        '
        Me.EvrovanGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox5.Controls.Add(Me.Label47)
        Me.EvrovanGroupBox5.Controls.Add(Me.Seperator1)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblAuswahlAufklappen)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblKSTundLAfürÜstd)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblKolonneNurBeiSelbenAZModellBuchen)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblZeitüberschneidungNichtZulassen)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblLöschWarnung)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblKeineMeldungBeiKÜ)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblZeitenInKÜ)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblDiffBeiBlockbuchung2)
        Me.EvrovanGroupBox5.Controls.Add(Me.txtDiffBeiBlockbuchung)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblDiffBeiBlockbuchung1)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkKeineMeldungBeiKÜ)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkLöschWarnung)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkZeitüberschneidungNichtZulassen)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkKolonneNurBeiSelbenAZModellBuchen)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkKSTundLAfürÜstd)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkAuswahlAufklappen)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkZeitenInKÜ)
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(1020, 225)
        Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox5.TabIndex = 0
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox5.Text = "Sonstige"
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.Location = New System.Drawing.Point(0, 183)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(1020, 2)
        Me.Label47.TabIndex = 18
        Me.Label47.Tag = "ZeitErfVorgabenMain"
        '
        'Seperator1
        '
        Me.Seperator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Seperator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Seperator1.Location = New System.Drawing.Point(0, 66)
        Me.Seperator1.Name = "Seperator1"
        Me.Seperator1.Size = New System.Drawing.Size(1020, 2)
        Me.Seperator1.TabIndex = 17
        Me.Seperator1.Tag = "ZeitErfVorgabenMain"
        '
        'lblAuswahlAufklappen
        '
        Me.lblAuswahlAufklappen.Location = New System.Drawing.Point(6, 166)
        Me.lblAuswahlAufklappen.Name = "lblAuswahlAufklappen"
        Me.lblAuswahlAufklappen.Size = New System.Drawing.Size(427, 13)
        Me.lblAuswahlAufklappen.TabIndex = 16
        Me.lblAuswahlAufklappen.Tag = "ZeitErfVorgabenMain"
        Me.lblAuswahlAufklappen.Text = "Auswahlfeld ""Proj./Vorg."" bei Eingabe automatisch aufklappen (Zeiten buchen)"
        Me.lblAuswahlAufklappen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKSTundLAfürÜstd
        '
        Me.lblKSTundLAfürÜstd.Location = New System.Drawing.Point(6, 143)
        Me.lblKSTundLAfürÜstd.Name = "lblKSTundLAfürÜstd"
        Me.lblKSTundLAfürÜstd.Size = New System.Drawing.Size(427, 13)
        Me.lblKSTundLAfürÜstd.TabIndex = 15
        Me.lblKSTundLAfürÜstd.Tag = "ZeitErfVorgabenMain"
        Me.lblKSTundLAfürÜstd.Text = "Kostenstelle und Lohnart auch für die Buchung von Überstunden verwenden"
        Me.lblKSTundLAfürÜstd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKolonneNurBeiSelbenAZModellBuchen
        '
        Me.lblKolonneNurBeiSelbenAZModellBuchen.Location = New System.Drawing.Point(6, 120)
        Me.lblKolonneNurBeiSelbenAZModellBuchen.Name = "lblKolonneNurBeiSelbenAZModellBuchen"
        Me.lblKolonneNurBeiSelbenAZModellBuchen.Size = New System.Drawing.Size(427, 13)
        Me.lblKolonneNurBeiSelbenAZModellBuchen.TabIndex = 14
        Me.lblKolonneNurBeiSelbenAZModellBuchen.Tag = "ZeitErfVorgabenMain"
        Me.lblKolonneNurBeiSelbenAZModellBuchen.Text = "Kolonnen nur buchen, wenn die Mitarbeiter dem selben AZ-Modell zugeordnet sind"
        Me.lblKolonneNurBeiSelbenAZModellBuchen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblZeitüberschneidungNichtZulassen
        '
        Me.lblZeitüberschneidungNichtZulassen.Location = New System.Drawing.Point(6, 97)
        Me.lblZeitüberschneidungNichtZulassen.Name = "lblZeitüberschneidungNichtZulassen"
        Me.lblZeitüberschneidungNichtZulassen.Size = New System.Drawing.Size(427, 13)
        Me.lblZeitüberschneidungNichtZulassen.TabIndex = 13
        Me.lblZeitüberschneidungNichtZulassen.Tag = "ZeitErfVorgabenMain"
        Me.lblZeitüberschneidungNichtZulassen.Text = "Zeitüberschneidungen nicht zulassen"
        Me.lblZeitüberschneidungNichtZulassen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLöschWarnung
        '
        Me.lblLöschWarnung.Location = New System.Drawing.Point(6, 74)
        Me.lblLöschWarnung.Name = "lblLöschWarnung"
        Me.lblLöschWarnung.Size = New System.Drawing.Size(427, 13)
        Me.lblLöschWarnung.TabIndex = 12
        Me.lblLöschWarnung.Tag = "ZeitErfVorgabenMain"
        Me.lblLöschWarnung.Text = "Warnung vor dem löschen von Zeiten"
        Me.lblLöschWarnung.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKeineMeldungBeiKÜ
        '
        Me.lblKeineMeldungBeiKÜ.Location = New System.Drawing.Point(6, 49)
        Me.lblKeineMeldungBeiKÜ.Name = "lblKeineMeldungBeiKÜ"
        Me.lblKeineMeldungBeiKÜ.Size = New System.Drawing.Size(427, 13)
        Me.lblKeineMeldungBeiKÜ.TabIndex = 11
        Me.lblKeineMeldungBeiKÜ.Tag = "ZeitErfVorgabenMain"
        Me.lblKeineMeldungBeiKÜ.Text = "keine Meldung bei erfolgreicher Übergabe"
        Me.lblKeineMeldungBeiKÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblZeitenInKÜ
        '
        Me.lblZeitenInKÜ.Location = New System.Drawing.Point(6, 26)
        Me.lblZeitenInKÜ.Name = "lblZeitenInKÜ"
        Me.lblZeitenInKÜ.Size = New System.Drawing.Size(427, 13)
        Me.lblZeitenInKÜ.TabIndex = 10
        Me.lblZeitenInKÜ.Tag = "ZeitErfVorgabenMain"
        Me.lblZeitenInKÜ.Text = "Zeiten in Kostenüberwachung buchen"
        Me.lblZeitenInKÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDiffBeiBlockbuchung2
        '
        Me.lblDiffBeiBlockbuchung2.Location = New System.Drawing.Point(504, 195)
        Me.lblDiffBeiBlockbuchung2.Name = "lblDiffBeiBlockbuchung2"
        Me.lblDiffBeiBlockbuchung2.Size = New System.Drawing.Size(317, 13)
        Me.lblDiffBeiBlockbuchung2.EvrovanWährungAnzeigen = False
        Me.lblDiffBeiBlockbuchung2.TabIndex = 9
        Me.lblDiffBeiBlockbuchung2.Tag = "ZeitErfVorgabenMain"
        Me.lblDiffBeiBlockbuchung2.Text = "Tage (Bei Blockbuchungen)"
        '
        'txtDiffBeiBlockbuchung
        '
        Me.txtDiffBeiBlockbuchung.Location = New System.Drawing.Point(439, 192)
        Me.txtDiffBeiBlockbuchung.Name = "txtDiffBeiBlockbuchung"
        Me.txtDiffBeiBlockbuchung.Size = New System.Drawing.Size(59, 20)
        Me.txtDiffBeiBlockbuchung.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtDiffBeiBlockbuchung.TabIndex = 8
        Me.txtDiffBeiBlockbuchung.Tag = "ZeitErfVorgabenMain"
        Me.txtDiffBeiBlockbuchung.VorgabeDefaultValue = Nothing
        Me.txtDiffBeiBlockbuchung.VorgabeInfoText = Nothing
        Me.txtDiffBeiBlockbuchung.VorgabeKey = "txtDiffBeiBlockbuchung"
        Me.txtDiffBeiBlockbuchung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.txtDiffBeiBlockbuchung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblDiffBeiBlockbuchung1
        '
        Me.lblDiffBeiBlockbuchung1.Location = New System.Drawing.Point(6, 195)
        Me.lblDiffBeiBlockbuchung1.Name = "lblDiffBeiBlockbuchung1"
        Me.lblDiffBeiBlockbuchung1.Size = New System.Drawing.Size(427, 13)
        Me.lblDiffBeiBlockbuchung1.EvrovanWährungAnzeigen = False
        Me.lblDiffBeiBlockbuchung1.TabIndex = 7
        Me.lblDiffBeiBlockbuchung1.Tag = "ZeitErfVorgabenMain"
        Me.lblDiffBeiBlockbuchung1.Text = "Wieviel Tage soll das Datum (Bis) nach dem Datum (Vom) liegen?"
        Me.lblDiffBeiBlockbuchung1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkKeineMeldungBeiKÜ
        '
        Me.chkKeineMeldungBeiKÜ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKeineMeldungBeiKÜ.Location = New System.Drawing.Point(439, 49)
        Me.chkKeineMeldungBeiKÜ.Name = "chkKeineMeldungBeiKÜ"
        Me.chkKeineMeldungBeiKÜ.Size = New System.Drawing.Size(15, 14)
        Me.chkKeineMeldungBeiKÜ.TabIndex = 6
        Me.chkKeineMeldungBeiKÜ.Tag = "ZeitErfVorgabenMain"
        Me.chkKeineMeldungBeiKÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkKeineMeldungBeiKÜ.UseVisualStyleBackColor = True
        Me.chkKeineMeldungBeiKÜ.VorgabeDefaultValue = "0"
        Me.chkKeineMeldungBeiKÜ.VorgabeInfoText = Nothing
        Me.chkKeineMeldungBeiKÜ.VorgabeKey = "chkKeineMeldungBeiKÜ"
        Me.chkKeineMeldungBeiKÜ.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkKeineMeldungBeiKÜ.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkLöschWarnung
        '
        Me.chkLöschWarnung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLöschWarnung.Location = New System.Drawing.Point(439, 74)
        Me.chkLöschWarnung.Name = "chkLöschWarnung"
        Me.chkLöschWarnung.Size = New System.Drawing.Size(15, 14)
        Me.chkLöschWarnung.TabIndex = 5
        Me.chkLöschWarnung.Tag = "ZeitErfVorgabenMain"
        Me.chkLöschWarnung.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkLöschWarnung.UseVisualStyleBackColor = True
        Me.chkLöschWarnung.VorgabeDefaultValue = "-1"
        Me.chkLöschWarnung.VorgabeInfoText = Nothing
        Me.chkLöschWarnung.VorgabeKey = "chkLöschWarnung"
        Me.chkLöschWarnung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkLöschWarnung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkZeitüberschneidungNichtZulassen
        '
        Me.chkZeitüberschneidungNichtZulassen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZeitüberschneidungNichtZulassen.Location = New System.Drawing.Point(439, 97)
        Me.chkZeitüberschneidungNichtZulassen.Name = "chkZeitüberschneidungNichtZulassen"
        Me.chkZeitüberschneidungNichtZulassen.Size = New System.Drawing.Size(15, 14)
        Me.chkZeitüberschneidungNichtZulassen.TabIndex = 4
        Me.chkZeitüberschneidungNichtZulassen.Tag = "ZeitErfVorgabenMain"
        Me.chkZeitüberschneidungNichtZulassen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkZeitüberschneidungNichtZulassen.UseVisualStyleBackColor = True
        Me.chkZeitüberschneidungNichtZulassen.VorgabeDefaultValue = "0"
        Me.chkZeitüberschneidungNichtZulassen.VorgabeInfoText = Nothing
        Me.chkZeitüberschneidungNichtZulassen.VorgabeKey = "chkZeitüberschneidungNichtZulassen"
        Me.chkZeitüberschneidungNichtZulassen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkZeitüberschneidungNichtZulassen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkKolonneNurBeiSelbenAZModellBuchen
        '
        Me.chkKolonneNurBeiSelbenAZModellBuchen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKolonneNurBeiSelbenAZModellBuchen.Location = New System.Drawing.Point(439, 120)
        Me.chkKolonneNurBeiSelbenAZModellBuchen.Name = "chkKolonneNurBeiSelbenAZModellBuchen"
        Me.chkKolonneNurBeiSelbenAZModellBuchen.Size = New System.Drawing.Size(15, 14)
        Me.chkKolonneNurBeiSelbenAZModellBuchen.TabIndex = 3
        Me.chkKolonneNurBeiSelbenAZModellBuchen.Tag = "ZeitErfVorgabenMain"
        Me.chkKolonneNurBeiSelbenAZModellBuchen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkKolonneNurBeiSelbenAZModellBuchen.UseVisualStyleBackColor = True
        Me.chkKolonneNurBeiSelbenAZModellBuchen.VorgabeDefaultValue = "0"
        Me.chkKolonneNurBeiSelbenAZModellBuchen.VorgabeInfoText = Nothing
        Me.chkKolonneNurBeiSelbenAZModellBuchen.VorgabeKey = "chkKolonneNurBeiSelbenAZModellBuchen"
        Me.chkKolonneNurBeiSelbenAZModellBuchen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkKolonneNurBeiSelbenAZModellBuchen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkKSTundLAfürÜstd
        '
        Me.chkKSTundLAfürÜstd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKSTundLAfürÜstd.Location = New System.Drawing.Point(439, 143)
        Me.chkKSTundLAfürÜstd.Name = "chkKSTundLAfürÜstd"
        Me.chkKSTundLAfürÜstd.Size = New System.Drawing.Size(15, 14)
        Me.chkKSTundLAfürÜstd.TabIndex = 2
        Me.chkKSTundLAfürÜstd.Tag = "ZeitErfVorgabenMain"
        Me.chkKSTundLAfürÜstd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkKSTundLAfürÜstd.UseVisualStyleBackColor = True
        Me.chkKSTundLAfürÜstd.VorgabeDefaultValue = "0"
        Me.chkKSTundLAfürÜstd.VorgabeInfoText = Nothing
        Me.chkKSTundLAfürÜstd.VorgabeKey = "chkKSTundLAfürÜstd"
        Me.chkKSTundLAfürÜstd.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkKSTundLAfürÜstd.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkAuswahlAufklappen
        '
        Me.chkAuswahlAufklappen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuswahlAufklappen.Location = New System.Drawing.Point(439, 166)
        Me.chkAuswahlAufklappen.Name = "chkAuswahlAufklappen"
        Me.chkAuswahlAufklappen.Size = New System.Drawing.Size(15, 14)
        Me.chkAuswahlAufklappen.TabIndex = 1
        Me.chkAuswahlAufklappen.Tag = "ZeitErfVorgabenMain"
        Me.chkAuswahlAufklappen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkAuswahlAufklappen.UseVisualStyleBackColor = True
        Me.chkAuswahlAufklappen.VorgabeDefaultValue = "0"
        Me.chkAuswahlAufklappen.VorgabeInfoText = Nothing
        Me.chkAuswahlAufklappen.VorgabeKey = "chkAuswahlAufklappen"
        Me.chkAuswahlAufklappen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkAuswahlAufklappen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkZeitenInKÜ
        '
        Me.chkZeitenInKÜ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZeitenInKÜ.Location = New System.Drawing.Point(439, 26)
        Me.chkZeitenInKÜ.Name = "chkZeitenInKÜ"
        Me.chkZeitenInKÜ.Size = New System.Drawing.Size(15, 14)
        Me.chkZeitenInKÜ.TabIndex = 0
        Me.chkZeitenInKÜ.Tag = "ZeitErfVorgabenMain"
        Me.chkZeitenInKÜ.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkZeitenInKÜ.UseVisualStyleBackColor = True
        Me.chkZeitenInKÜ.VorgabeDefaultValue = "0"
        Me.chkZeitenInKÜ.VorgabeInfoText = Nothing
        Me.chkZeitenInKÜ.VorgabeKey = "chkZeitenInKÜ"
        Me.chkZeitenInKÜ.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.chkZeitenInKÜ.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.EvrovanGroupBox8)
        Me.TabPage4.Controls.Add(Me.EvrovanGroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1032, 625)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Tag = "ZeitErfVorgabenMain"
        Me.TabPage4.Text = "Lokal"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox8
        '
        Me.EvrovanGroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox8.Controls.Add(Me.cbBuchungenJahr)
        Me.EvrovanGroupBox8.Controls.Add(Me.NUDJahreBuchung)
        Me.EvrovanGroupBox8.Controls.Add(Me.slblBuchungenderL2)
        Me.EvrovanGroupBox8.Controls.Add(Me.slblBuchungenderL1)
        Me.EvrovanGroupBox8.Location = New System.Drawing.Point(6, 151)
        Me.EvrovanGroupBox8.Name = "EvrovanGroupBox8"
        Me.EvrovanGroupBox8.Size = New System.Drawing.Size(1020, 59)
        Me.EvrovanGroupBox8.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox8.TabIndex = 2
        Me.EvrovanGroupBox8.TabStop = False
        Me.EvrovanGroupBox8.Text = "Anzeige"
        '
        'cbBuchungenJahr
        '
        Me.cbBuchungenJahr.AutoSize = True
        Me.cbBuchungenJahr.Checked = True
        Me.cbBuchungenJahr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbBuchungenJahr.Location = New System.Drawing.Point(95, 16)
        Me.cbBuchungenJahr.Name = "cbBuchungenJahr"
        Me.cbBuchungenJahr.Size = New System.Drawing.Size(15, 14)
        Me.cbBuchungenJahr.TabIndex = 14
        Me.cbBuchungenJahr.UseVisualStyleBackColor = True
        Me.cbBuchungenJahr.VorgabeDefaultValue = "True"
        Me.cbBuchungenJahr.VorgabeInfoText = Nothing
        Me.cbBuchungenJahr.VorgabeKey = "AnzBuchungenJahrAktiv"
        Me.cbBuchungenJahr.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.cbBuchungenJahr.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'NUDJahreBuchung
        '
        Me.NUDJahreBuchung.Location = New System.Drawing.Point(314, 14)
        Me.NUDJahreBuchung.Name = "NUDJahreBuchung"
        Me.NUDJahreBuchung.Size = New System.Drawing.Size(59, 20)
        Me.NUDJahreBuchung.TabIndex = 13
        '
        'slblBuchungenderL2
        '
        Me.slblBuchungenderL2.Location = New System.Drawing.Point(379, 16)
        Me.slblBuchungenderL2.Name = "slblBuchungenderL2"
        Me.slblBuchungenderL2.Size = New System.Drawing.Size(317, 13)
        Me.slblBuchungenderL2.EvrovanWährungAnzeigen = False
        Me.slblBuchungenderL2.TabIndex = 12
        Me.slblBuchungenderL2.Tag = "ZeitErfVorgabenMain"
        Me.slblBuchungenderL2.Text = "Jahre laden."
        '
        'slblBuchungenderL1
        '
        Me.slblBuchungenderL1.Location = New System.Drawing.Point(116, 16)
        Me.slblBuchungenderL1.Name = "slblBuchungenderL1"
        Me.slblBuchungenderL1.Size = New System.Drawing.Size(192, 13)
        Me.slblBuchungenderL1.EvrovanWährungAnzeigen = False
        Me.slblBuchungenderL1.TabIndex = 10
        Me.slblBuchungenderL1.Tag = "ZeitErfVorgabenMain"
        Me.slblBuchungenderL1.Text = "Buchungen der letzten"
        Me.slblBuchungenderL1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox7
        '
        Me.EvrovanGroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox1)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox32)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label57)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label54)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label55)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label56)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox29)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox30)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox31)
        Me.EvrovanGroupBox7.Location = New System.Drawing.Point(6, 3)
        Me.EvrovanGroupBox7.Name = "EvrovanGroupBox7"
        Me.EvrovanGroupBox7.Size = New System.Drawing.Size(1020, 142)
        Me.EvrovanGroupBox7.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox7.TabIndex = 1
        Me.EvrovanGroupBox7.TabStop = False
        Me.EvrovanGroupBox7.Tag = "ZeitErfVorgabenMain"
        Me.EvrovanGroupBox7.Text = "Infos"
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(314, 105)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 9
        Me.VorgabeCheckBox1.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "chkExportSofortVorschau"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Tag = "ZeitErfVorgabenMain"
        Me.Label2.Text = "Vorschau beim Exportieren sofort anzeigen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox32
        '
        Me.VorgabeCheckBox32.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox32.Location = New System.Drawing.Point(314, 85)
        Me.VorgabeCheckBox32.Name = "VorgabeCheckBox32"
        Me.VorgabeCheckBox32.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox32.TabIndex = 7
        Me.VorgabeCheckBox32.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox32.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox32.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox32.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox32.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox32.VorgabeKey = "chkFilterEingrSpeichern"
        Me.VorgabeCheckBox32.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Allgemein
        Me.VorgabeCheckBox32.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 86)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(302, 13)
        Me.Label57.TabIndex = 6
        Me.Label57.Tag = "ZeitErfVorgabenMain"
        Me.Label57.Text = "Filter und Eingrenzungen speichern"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(6, 66)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(302, 13)
        Me.Label54.TabIndex = 5
        Me.Label54.Tag = "ZeitErfVorgabenMain"
        Me.Label54.Text = "letzter Monatsabschluss"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(6, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(302, 13)
        Me.Label55.TabIndex = 4
        Me.Label55.Tag = "ZeitErfVorgabenMain"
        Me.Label55.Text = "aktuelle Zeiten"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(6, 26)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(302, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Tag = "ZeitErfVorgabenMain"
        Me.Label56.Text = "ProjektInfo anzeigen"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox29
        '
        Me.VorgabeCheckBox29.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox29.Location = New System.Drawing.Point(314, 65)
        Me.VorgabeCheckBox29.Name = "VorgabeCheckBox29"
        Me.VorgabeCheckBox29.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox29.TabIndex = 2
        Me.VorgabeCheckBox29.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox29.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox29.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox29.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox29.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox29.VorgabeKey = "chkMonatsabschluß"
        Me.VorgabeCheckBox29.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Sonstige
        Me.VorgabeCheckBox29.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox30
        '
        Me.VorgabeCheckBox30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox30.Location = New System.Drawing.Point(314, 45)
        Me.VorgabeCheckBox30.Name = "VorgabeCheckBox30"
        Me.VorgabeCheckBox30.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox30.TabIndex = 1
        Me.VorgabeCheckBox30.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox30.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox30.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox30.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox30.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox30.VorgabeKey = "chkAktuelleZeiten"
        Me.VorgabeCheckBox30.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Sonstige
        Me.VorgabeCheckBox30.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox31
        '
        Me.VorgabeCheckBox31.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox31.Location = New System.Drawing.Point(314, 25)
        Me.VorgabeCheckBox31.Name = "VorgabeCheckBox31"
        Me.VorgabeCheckBox31.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox31.TabIndex = 0
        Me.VorgabeCheckBox31.Tag = "ZeitErfVorgabenMain"
        Me.VorgabeCheckBox31.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox31.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox31.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox31.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox31.VorgabeKey = "chkProjektInfo"
        Me.VorgabeCheckBox31.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Sonstige
        Me.VorgabeCheckBox31.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'ZeitErfKonfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1044, 655)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "ZeitErfKonfiguration"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -35
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Text = "ZeitErfVorgabenMain"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.RadGroupStunden.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.EvrovanGroupBox9.ResumeLayout(False)
        Me.EvrovanGroupBox6.ResumeLayout(False)
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.VGBStundenrundung.ResumeLayout(False)
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.VorgabeRadGroup2.ResumeLayout(False)
        Me.VorgabeRadGroup2.PerformLayout()
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.EvrovanGroupBox8.ResumeLayout(False)
        Me.EvrovanGroupBox8.PerformLayout()
        CType(Me.NUDJahreBuchung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
