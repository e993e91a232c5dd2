Imports Quatero.Basis.Forms
Partial Class LagerMain
    Inherits EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LagerMain))
        Me.cbxLager = New Quatero.Controls.EvrovanComboBox()
        Me.lblLager = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAuswertung = New Quatero.Controls.EvrovanButton()
        Me.btnLagerDazu = New Quatero.Controls.EvrovanButton()
        Me.tbxLagerwert = New Quatero.Controls.EvrovanTextBox()
        Me.lblLagerWert = New System.Windows.Forms.Label()
        Me.grpBestand = New System.Windows.Forms.GroupBox()
        Me.tbxOptBestand = New Quatero.Controls.EvrovanTextBox()
        Me.tbxMaxBestand = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAktuell = New Quatero.Controls.EvrovanTextBox()
        Me.tbxMinBestand = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbxVerkaufteMenge = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbxLagerFachNr = New Quatero.Controls.EvrovanTextBox()
        Me.tbxKurztext = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnDispoHilfeEinblenden = New Quatero.Controls.EvrovanButton()
        Me.tbxBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.tbxHKZ = New Quatero.Controls.EvrovanTextBox()
        Me.tbxArtikelIdent = New Quatero.Controls.EvrovanTextBox()
        Me.tbxLagerArtikelIdent = New Quatero.Controls.EvrovanTextBox()
        Me.tbxLagerNummer = New Quatero.Controls.EvrovanTextBox()
        Me.tbxLieferungAm = New Quatero.Controls.EvrovanTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbxDisponibleMenge = New Quatero.Controls.EvrovanTextBox()
        Me.tbxBestellteMenge = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxVerplanteMenge = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabLagerDaten = New System.Windows.Forms.TabControl()
        Me.TabBestand = New System.Windows.Forms.TabPage()
        Me.tbxLagerDispoInfo = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PreisPer = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLetzterEinkaufZu = New System.Windows.Forms.Label()
        Me.tbxLetzterEkZu = New Quatero.Controls.EvrovanTextBox()
        Me.lblLetzterEinkaufAm = New System.Windows.Forms.Label()
        Me.tbxLetzterEkAm = New Quatero.Controls.EvrovanTextBox()
        Me.lblDurchEK = New System.Windows.Forms.Label()
        Me.tbxDurchEK = New Quatero.Controls.EvrovanTextBox()
        Me.lblLethzterVk = New System.Windows.Forms.Label()
        Me.tbxLetzterVK = New Quatero.Controls.EvrovanTextBox()
        Me.lblEinkauf = New System.Windows.Forms.Label()
        Me.tbxEk = New Quatero.Controls.EvrovanTextBox()
        Me.TabBewegung = New System.Windows.Forms.TabPage()
        Me.BewegungSummen = New Quatero.Controls.DataGridViewFooter()
        Me.grdBewegungen = New Quatero.Controls.EvrovanDataGridView()
        Me.TabZuAb = New System.Windows.Forms.TabPage()
        Me.Chk_IsRetoure = New System.Windows.Forms.CheckBox()
        Me.lbl_Retoure = New System.Windows.Forms.Label()
        Me.tbx_KostenRetoure = New Quatero.Controls.EvrovanTextBox()
        Me.grpKostenStelleZuAb = New Quatero.Controls.EvrovanGroupBox()
        Me.btnVorgangSuchen_ZuAb = New Quatero.Controls.EvrovanButton()
        Me.cbxFakturaArt_ZuAb = New Quatero.Controls.EvrovanMCComboBox()
        Me.cbxKstStelle_ZuAb = New Quatero.Controls.EvrovanMCComboBox()
        Me.tbxMaterialSchein_ZuAb = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.KstAktiv_ZuAb = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblProjektRegie_ZuAb = New System.Windows.Forms.Label()
        Me.rdBtnRegie_zuAb = New Quatero.Controls.EvrovanRadioButton()
        Me.rdBtnProjekt_zuAb = New Quatero.Controls.EvrovanRadioButton()
        Me.cbxKommission = New Quatero.Controls.EvrovanComboBox()
        Me.btnRegal = New Quatero.Controls.EvrovanButton()
        Me.btnBuchen = New Quatero.Controls.EvrovanButton()
        Me.btnKommission = New Quatero.Controls.EvrovanButton()
        Me.btnLSSuchen = New Quatero.Controls.EvrovanButton()
        Me.tbxLieferscheinnummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cbxLieferant = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbxBuchMenge = New Quatero.Controls.EvrovanTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbxEinkaufGesamt = New Quatero.Controls.EvrovanTextBox()
        Me.tbxEinkaufEinzel = New Quatero.Controls.EvrovanTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbxBuchungsDatum = New Quatero.Controls.EvrovanTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grpBuchungsart = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.TabUmbuchen = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxBestandLagerUmbuchen = New Quatero.Controls.EvrovanTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnUmbuchen = New Quatero.Controls.EvrovanButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbxUmbuchenMenge = New Quatero.Controls.EvrovanTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbxUmbuchenDatum = New Quatero.Controls.EvrovanTextBox()
        Me.cbxUmbuchenLager = New Quatero.Controls.EvrovanComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabUGS = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.grpKostenStelleUGS = New Quatero.Controls.EvrovanGroupBox()
        Me.btnVorgangSuchen_UGS = New Quatero.Controls.EvrovanButton()
        Me.cbxFakturaArt_UGS = New Quatero.Controls.EvrovanMCComboBox()
        Me.cbxKstStelle_UGS = New Quatero.Controls.EvrovanMCComboBox()
        Me.tbxMaterialSchein_UGS = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.KstAktiv_UGS = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.rdBtnRegie_UGS = New Quatero.Controls.EvrovanRadioButton()
        Me.rdBtnProjekt_UGS = New Quatero.Controls.EvrovanRadioButton()
        Me.cbxKommission_UGS = New Quatero.Controls.EvrovanComboBox()
        Me.btn_UGS_BisBestellnr = New Quatero.Controls.EvrovanButton()
        Me.btn_UGS_VonBestellnr = New Quatero.Controls.EvrovanButton()
        Me.btnKommissionDrucken_UGS = New Quatero.Controls.EvrovanButton()
        Me.btnLSSuchen_UGS = New Quatero.Controls.EvrovanButton()
        Me.tbxLieferscheinnummer_UGS = New Quatero.Controls.EvrovanTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.grpUGS_LagerMengen = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton15 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton14 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton13 = New Quatero.Controls.EvrovanRadioButton()
        Me.lblAufLager = New System.Windows.Forms.Label()
        Me.lblVonLager = New System.Windows.Forms.Label()
        Me.tbxUGS_BisBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.tbxUGS_VonBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.lblUGS_VonBestellNr = New System.Windows.Forms.Label()
        Me.cbxUGS_BisHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblUGS_VonHKZ = New System.Windows.Forms.Label()
        Me.cbxUGS_VonHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.cbxUGSLagerAuf = New Quatero.Controls.EvrovanComboBox()
        Me.grpUGSArt = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton9 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton8 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton7 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton6 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton5 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.tbxUGSDatum = New Quatero.Controls.EvrovanTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnUGSStart = New Quatero.Controls.EvrovanButton()
        Me.TabWartung = New System.Windows.Forms.TabPage()
        Me.btnImExport = New Quatero.Controls.EvrovanButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cbxWartungHändler = New Quatero.Controls.EvrovanMCComboBox()
        Me.EvrovanButton6 = New Quatero.Controls.EvrovanButton()
        Me.btnVKPreiseCheck = New Quatero.Controls.EvrovanButton()
        Me.btnEK_Preise = New Quatero.Controls.EvrovanButton()
        Me.btnEkPreiseCheck = New Quatero.Controls.EvrovanButton()
        Me.btnKonsistenzCheck = New Quatero.Controls.EvrovanButton()
        Me.TabReferenzen = New System.Windows.Forms.TabPage()
        Me.grdReferenzen = New System.Windows.Forms.DataGridView()
        Me.TabScanner = New System.Windows.Forms.TabPage()
        Me.btnLsSuche_Scanner = New Quatero.Controls.EvrovanButton()
        Me.tbxLieferscheinnummer_Scanner = New Quatero.Controls.EvrovanTextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tbxScannerDatum = New Quatero.Controls.EvrovanTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cbxMobilerScanner = New Quatero.Controls.EvrovanComboBox()
        Me.cbxKommissionScanner = New Quatero.Controls.EvrovanComboBox()
        Me.btnScannerLesenStart = New Quatero.Controls.EvrovanButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grpScannerBuchungsart = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton12 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton10 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton11 = New Quatero.Controls.EvrovanRadioButton()
        Me.TabInventur = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tbxAbgewertetAuf = New Quatero.Controls.EvrovanTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tbxInventurbestand = New Quatero.Controls.EvrovanTextBox()
        Me.TabBestellungen = New System.Windows.Forms.TabPage()
        Me.BestellungSummen = New Quatero.Controls.DataGridViewFooter()
        Me.grdBestellungen = New Quatero.Controls.EvrovanDataGridView()
        Me.TabVerplant = New System.Windows.Forms.TabPage()
        Me.VerplantSummen = New Quatero.Controls.DataGridViewFooter()
        Me.grdVerplant = New Quatero.Controls.EvrovanDataGridView()
        Me.tabUnterArtikel = New System.Windows.Forms.TabPage()
        Me.grdUnterArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.Lfdnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnterHKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnterBestellnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kurztext = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Disponibel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabBestandInLager = New System.Windows.Forms.TabPage()
        Me.BeständeSummen = New Quatero.Controls.DataGridViewFooter()
        Me.grdBestaendeInLager = New Quatero.Controls.EvrovanDataGridView()
        Me.Bearbeiten = New System.Windows.Forms.Button()
        Me.BS_Lager = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBewegungNachExcel = New Quatero.Controls.EvrovanButton()
        Me.BS_Bewegung = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.grpBestand.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabLagerDaten.SuspendLayout()
        Me.TabBestand.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabBewegung.SuspendLayout()
        CType(Me.grdBewegungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZuAb.SuspendLayout()
        Me.grpKostenStelleZuAb.SuspendLayout()
        Me.grpBuchungsart.SuspendLayout()
        Me.TabUmbuchen.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.TabUGS.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.grpKostenStelleUGS.SuspendLayout()
        Me.grpUGS_LagerMengen.SuspendLayout()
        Me.grpUGSArt.SuspendLayout()
        Me.TabWartung.SuspendLayout()
        Me.TabReferenzen.SuspendLayout()
        CType(Me.grdReferenzen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabScanner.SuspendLayout()
        Me.grpScannerBuchungsart.SuspendLayout()
        Me.TabInventur.SuspendLayout()
        Me.TabBestellungen.SuspendLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabVerplant.SuspendLayout()
        CType(Me.grdVerplant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUnterArtikel.SuspendLayout()
        CType(Me.grdUnterArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBestandInLager.SuspendLayout()
        CType(Me.grdBestaendeInLager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Lager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Bewegung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbxLager
        '
        Me.cbxLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLager.FormattingEnabled = True
        Me.cbxLager.Location = New System.Drawing.Point(87, 18)
        Me.cbxLager.Name = "cbxLager"
        Me.cbxLager.Size = New System.Drawing.Size(182, 24)
        Me.cbxLager.TabIndex = 2
        Me.cbxLager.TabStop = False
        '
        'lblLager
        '
        Me.lblLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLager.Location = New System.Drawing.Point(6, 18)
        Me.lblLager.Name = "lblLager"
        Me.lblLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLager.Size = New System.Drawing.Size(71, 21)
        Me.lblLager.TabIndex = 97
        Me.lblLager.Text = "Lager"
        Me.lblLager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAuswertung)
        Me.GroupBox1.Controls.Add(Me.btnLagerDazu)
        Me.GroupBox1.Controls.Add(Me.tbxLagerwert)
        Me.GroupBox1.Controls.Add(Me.cbxLager)
        Me.GroupBox1.Controls.Add(Me.lblLagerWert)
        Me.GroupBox1.Controls.Add(Me.lblLager)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(510, 49)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        '
        'btnAuswertung
        '
        Me.btnAuswertung.Image = CType(resources.GetObject("btnAuswertung.Image"), System.Drawing.Image)
        Me.btnAuswertung.Location = New System.Drawing.Point(307, 18)
        Me.btnAuswertung.Name = "btnAuswertung"
        Me.btnAuswertung.Size = New System.Drawing.Size(26, 24)
        Me.btnAuswertung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAuswertung.EvrovanClickOnEnter = False
        Me.btnAuswertung.EvrovanImageKey = "Berichte"
        Me.btnAuswertung.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.btnAuswertung, "Lagerauswertungen, Listen etc.")
        Me.btnAuswertung.UseVisualStyleBackColor = True
        Me.btnAuswertung.Visible = False
        '
        'btnLagerDazu
        '
        Me.btnLagerDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLagerDazu.Image = CType(resources.GetObject("btnLagerDazu.Image"), System.Drawing.Image)
        Me.btnLagerDazu.Location = New System.Drawing.Point(275, 19)
        Me.btnLagerDazu.Name = "btnLagerDazu"
        Me.btnLagerDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnLagerDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLagerDazu.EvrovanClickOnEnter = False
        Me.btnLagerDazu.EvrovanImageKey = "Konfiguration"
        Me.btnLagerDazu.TabIndex = 98
        Me.btnLagerDazu.UseVisualStyleBackColor = True
        '
        'tbxLagerwert
        '
        Me.tbxLagerwert.Location = New System.Drawing.Point(432, 22)
        Me.tbxLagerwert.MaxLength = 15
        Me.tbxLagerwert.Name = "tbxLagerwert"
        Me.tbxLagerwert.ReadOnly = True
        Me.tbxLagerwert.Size = New System.Drawing.Size(61, 20)
        Me.tbxLagerwert.EvrovanDataBoundProzentBox = False
        Me.tbxLagerwert.EvrovanFormatEnabled = True
        Me.tbxLagerwert.EvrovanFormatString = "#,##0.00"
        Me.tbxLagerwert.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLagerwert.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLagerwert.EvrovanOnFocusTextSelected = False
        Me.tbxLagerwert.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLagerwert.EvrovanProzentText = "0,00000"
        Me.tbxLagerwert.EvrovanSetDefaultValue = True
        Me.tbxLagerwert.EvrovanWinContextMenuEnabled = True
        Me.tbxLagerwert.TabIndex = 3
        Me.tbxLagerwert.TabStop = False
        '
        'lblLagerWert
        '
        Me.lblLagerWert.Location = New System.Drawing.Point(308, 26)
        Me.lblLagerWert.Name = "lblLagerWert"
        Me.lblLagerWert.Size = New System.Drawing.Size(118, 13)
        Me.lblLagerWert.TabIndex = 16
        Me.lblLagerWert.Text = "Lagerwert"
        Me.lblLagerWert.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBestand
        '
        Me.grpBestand.BackColor = System.Drawing.Color.Transparent
        Me.grpBestand.Controls.Add(Me.tbxOptBestand)
        Me.grpBestand.Controls.Add(Me.tbxMaxBestand)
        Me.grpBestand.Controls.Add(Me.tbxAktuell)
        Me.grpBestand.Controls.Add(Me.tbxMinBestand)
        Me.grpBestand.Controls.Add(Me.Label4)
        Me.grpBestand.Controls.Add(Me.Label8)
        Me.grpBestand.Controls.Add(Me.Label9)
        Me.grpBestand.Controls.Add(Me.Label7)
        Me.grpBestand.Location = New System.Drawing.Point(12, 109)
        Me.grpBestand.Name = "grpBestand"
        Me.grpBestand.Size = New System.Drawing.Size(510, 51)
        Me.grpBestand.TabIndex = 0
        Me.grpBestand.TabStop = False
        Me.grpBestand.Text = "Bestand in Stück"
        '
        'tbxOptBestand
        '
        Me.tbxOptBestand.Location = New System.Drawing.Point(432, 19)
        Me.tbxOptBestand.MaxLength = 15
        Me.tbxOptBestand.Name = "tbxOptBestand"
        Me.tbxOptBestand.ReadOnly = True
        Me.tbxOptBestand.Size = New System.Drawing.Size(60, 20)
        Me.tbxOptBestand.EvrovanDataBoundProzentBox = False
        Me.tbxOptBestand.EvrovanFormatEnabled = True
        Me.tbxOptBestand.EvrovanFormatString = "#,##0.000"
        Me.tbxOptBestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxOptBestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxOptBestand.EvrovanOnFocusTextSelected = False
        Me.tbxOptBestand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxOptBestand.EvrovanProzentText = "0,00000"
        Me.tbxOptBestand.EvrovanSetDefaultValue = True
        Me.tbxOptBestand.EvrovanWinContextMenuEnabled = True
        Me.tbxOptBestand.TabIndex = 7
        '
        'tbxMaxBestand
        '
        Me.tbxMaxBestand.Location = New System.Drawing.Point(322, 19)
        Me.tbxMaxBestand.MaxLength = 15
        Me.tbxMaxBestand.Name = "tbxMaxBestand"
        Me.tbxMaxBestand.ReadOnly = True
        Me.tbxMaxBestand.Size = New System.Drawing.Size(60, 20)
        Me.tbxMaxBestand.EvrovanDataBoundProzentBox = False
        Me.tbxMaxBestand.EvrovanFormatEnabled = True
        Me.tbxMaxBestand.EvrovanFormatString = "#,##0.000"
        Me.tbxMaxBestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMaxBestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMaxBestand.EvrovanOnFocusTextSelected = False
        Me.tbxMaxBestand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMaxBestand.EvrovanProzentText = "0,00000"
        Me.tbxMaxBestand.EvrovanSetDefaultValue = True
        Me.tbxMaxBestand.EvrovanWinContextMenuEnabled = True
        Me.tbxMaxBestand.TabIndex = 6
        '
        'tbxAktuell
        '
        Me.tbxAktuell.BackColor = System.Drawing.SystemColors.Control
        Me.tbxAktuell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAktuell.Location = New System.Drawing.Point(87, 19)
        Me.tbxAktuell.MaxLength = 15
        Me.tbxAktuell.Name = "tbxAktuell"
        Me.tbxAktuell.Size = New System.Drawing.Size(77, 23)
        Me.tbxAktuell.EvrovanDataBoundProzentBox = False
        Me.tbxAktuell.EvrovanFormatEnabled = True
        Me.tbxAktuell.EvrovanFormatString = "#,##0.000"
        Me.tbxAktuell.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAktuell.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAktuell.EvrovanOnFocusTextSelected = True
        Me.tbxAktuell.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAktuell.EvrovanProzentText = "0,00000"
        Me.tbxAktuell.EvrovanSetDefaultValue = True
        Me.tbxAktuell.EvrovanWinContextMenuEnabled = True
        Me.tbxAktuell.TabIndex = 4
        Me.tbxAktuell.Text = "0.000"
        '
        'tbxMinBestand
        '
        Me.tbxMinBestand.Location = New System.Drawing.Point(209, 19)
        Me.tbxMinBestand.MaxLength = 15
        Me.tbxMinBestand.Name = "tbxMinBestand"
        Me.tbxMinBestand.ReadOnly = True
        Me.tbxMinBestand.Size = New System.Drawing.Size(60, 20)
        Me.tbxMinBestand.EvrovanDataBoundProzentBox = False
        Me.tbxMinBestand.EvrovanFormatEnabled = True
        Me.tbxMinBestand.EvrovanFormatString = "#,##0.000"
        Me.tbxMinBestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMinBestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMinBestand.EvrovanOnFocusTextSelected = False
        Me.tbxMinBestand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMinBestand.EvrovanProzentText = "0,00000"
        Me.tbxMinBestand.EvrovanSetDefaultValue = True
        Me.tbxMinBestand.EvrovanWinContextMenuEnabled = True
        Me.tbxMinBestand.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Yellow
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 20)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Aktuell"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(261, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "Max."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(371, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "Opt."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(148, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 103
        Me.Label7.Text = "Min."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(138, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Verkauft"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxVerkaufteMenge
        '
        Me.tbxVerkaufteMenge.Location = New System.Drawing.Point(199, 45)
        Me.tbxVerkaufteMenge.MaxLength = 15
        Me.tbxVerkaufteMenge.Name = "tbxVerkaufteMenge"
        Me.tbxVerkaufteMenge.ReadOnly = True
        Me.tbxVerkaufteMenge.Size = New System.Drawing.Size(107, 20)
        Me.tbxVerkaufteMenge.EvrovanDataBoundProzentBox = False
        Me.tbxVerkaufteMenge.EvrovanFormatEnabled = True
        Me.tbxVerkaufteMenge.EvrovanFormatString = "#,##0.000"
        Me.tbxVerkaufteMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVerkaufteMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVerkaufteMenge.EvrovanOnFocusTextSelected = False
        Me.tbxVerkaufteMenge.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVerkaufteMenge.EvrovanProzentText = "0,00000"
        Me.tbxVerkaufteMenge.EvrovanSetDefaultValue = True
        Me.tbxVerkaufteMenge.EvrovanWinContextMenuEnabled = True
        Me.tbxVerkaufteMenge.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(138, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Fach"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxLagerFachNr
        '
        Me.tbxLagerFachNr.Location = New System.Drawing.Point(199, 19)
        Me.tbxLagerFachNr.MaxLength = 15
        Me.tbxLagerFachNr.Name = "tbxLagerFachNr"
        Me.tbxLagerFachNr.ReadOnly = True
        Me.tbxLagerFachNr.Size = New System.Drawing.Size(107, 20)
        Me.tbxLagerFachNr.EvrovanDataBoundProzentBox = False
        Me.tbxLagerFachNr.EvrovanFormatEnabled = False
        Me.tbxLagerFachNr.EvrovanFormatString = "#,##0.000"
        Me.tbxLagerFachNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLagerFachNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLagerFachNr.EvrovanOnFocusTextSelected = False
        Me.tbxLagerFachNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLagerFachNr.EvrovanProzentText = "0,00000"
        Me.tbxLagerFachNr.EvrovanSetDefaultValue = True
        Me.tbxLagerFachNr.EvrovanWinContextMenuEnabled = True
        Me.tbxLagerFachNr.TabIndex = 9
        '
        'tbxKurztext
        '
        Me.tbxKurztext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxKurztext.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxKurztext.Location = New System.Drawing.Point(12, 3)
        Me.tbxKurztext.MaxLength = 40
        Me.tbxKurztext.Multiline = True
        Me.tbxKurztext.Name = "tbxKurztext"
        Me.tbxKurztext.ReadOnly = True
        Me.tbxKurztext.Size = New System.Drawing.Size(526, 45)
        Me.tbxKurztext.EvrovanDataBoundProzentBox = False
        Me.tbxKurztext.EvrovanFormatEnabled = False
        Me.tbxKurztext.EvrovanFormatString = "#,##0.00"
        Me.tbxKurztext.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKurztext.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKurztext.EvrovanOnFocusTextSelected = False
        Me.tbxKurztext.EvrovanProzentAusgabeAktivieren = False
        Me.tbxKurztext.EvrovanProzentText = "0,00000"
        Me.tbxKurztext.EvrovanSetDefaultValue = True
        Me.tbxKurztext.EvrovanWinContextMenuEnabled = True
        Me.tbxKurztext.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDispoHilfeEinblenden)
        Me.GroupBox2.Controls.Add(Me.tbxBestellNr)
        Me.GroupBox2.Controls.Add(Me.tbxHKZ)
        Me.GroupBox2.Controls.Add(Me.tbxArtikelIdent)
        Me.GroupBox2.Controls.Add(Me.tbxLagerArtikelIdent)
        Me.GroupBox2.Controls.Add(Me.tbxLagerNummer)
        Me.GroupBox2.Controls.Add(Me.tbxLieferungAm)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.tbxDisponibleMenge)
        Me.GroupBox2.Controls.Add(Me.tbxVerkaufteMenge)
        Me.GroupBox2.Controls.Add(Me.tbxBestellteMenge)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tbxVerplanteMenge)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbxLagerFachNr)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(500, 185)
        Me.GroupBox2.TabIndex = 102
        Me.GroupBox2.TabStop = False
        '
        'btnDispoHilfeEinblenden
        '
        Me.btnDispoHilfeEinblenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDispoHilfeEinblenden.Image = CType(resources.GetObject("btnDispoHilfeEinblenden.Image"), System.Drawing.Image)
        Me.btnDispoHilfeEinblenden.Location = New System.Drawing.Point(312, 145)
        Me.btnDispoHilfeEinblenden.Name = "btnDispoHilfeEinblenden"
        Me.btnDispoHilfeEinblenden.Size = New System.Drawing.Size(26, 24)
        Me.btnDispoHilfeEinblenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDispoHilfeEinblenden.EvrovanClickOnEnter = False
        Me.btnDispoHilfeEinblenden.EvrovanImageKey = "Hilfe"
        Me.btnDispoHilfeEinblenden.TabIndex = 116
        Me.btnDispoHilfeEinblenden.Text = "Export"
        Me.ToolTip1.SetToolTip(Me.btnDispoHilfeEinblenden, "Exportiert die Lagerbewegungen nach Excel")
        Me.btnDispoHilfeEinblenden.UseVisualStyleBackColor = True
        '
        'tbxBestellNr
        '
        Me.tbxBestellNr.BackColor = System.Drawing.Color.Red
        Me.tbxBestellNr.Location = New System.Drawing.Point(38, 123)
        Me.tbxBestellNr.MaxLength = 15
        Me.tbxBestellNr.Name = "tbxBestellNr"
        Me.tbxBestellNr.ReadOnly = True
        Me.tbxBestellNr.Size = New System.Drawing.Size(50, 20)
        Me.tbxBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbxBestellNr.EvrovanFormatEnabled = True
        Me.tbxBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbxBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbxBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBestellNr.EvrovanProzentText = "0,00000"
        Me.tbxBestellNr.EvrovanSetDefaultValue = True
        Me.tbxBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbxBestellNr.TabIndex = 115
        Me.tbxBestellNr.Visible = False
        '
        'tbxHKZ
        '
        Me.tbxHKZ.BackColor = System.Drawing.Color.Red
        Me.tbxHKZ.Location = New System.Drawing.Point(38, 100)
        Me.tbxHKZ.MaxLength = 15
        Me.tbxHKZ.Name = "tbxHKZ"
        Me.tbxHKZ.ReadOnly = True
        Me.tbxHKZ.Size = New System.Drawing.Size(50, 20)
        Me.tbxHKZ.EvrovanDataBoundProzentBox = False
        Me.tbxHKZ.EvrovanFormatEnabled = True
        Me.tbxHKZ.EvrovanFormatString = "#,##0.000"
        Me.tbxHKZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHKZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHKZ.EvrovanOnFocusTextSelected = False
        Me.tbxHKZ.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHKZ.EvrovanProzentText = "0,00000"
        Me.tbxHKZ.EvrovanSetDefaultValue = True
        Me.tbxHKZ.EvrovanWinContextMenuEnabled = True
        Me.tbxHKZ.TabIndex = 114
        Me.tbxHKZ.Visible = False
        '
        'tbxArtikelIdent
        '
        Me.tbxArtikelIdent.BackColor = System.Drawing.Color.Red
        Me.tbxArtikelIdent.Location = New System.Drawing.Point(38, 67)
        Me.tbxArtikelIdent.MaxLength = 15
        Me.tbxArtikelIdent.Name = "tbxArtikelIdent"
        Me.tbxArtikelIdent.ReadOnly = True
        Me.tbxArtikelIdent.Size = New System.Drawing.Size(50, 20)
        Me.tbxArtikelIdent.EvrovanDataBoundProzentBox = False
        Me.tbxArtikelIdent.EvrovanFormatEnabled = True
        Me.tbxArtikelIdent.EvrovanFormatString = "#,##0.000"
        Me.tbxArtikelIdent.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxArtikelIdent.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxArtikelIdent.EvrovanOnFocusTextSelected = False
        Me.tbxArtikelIdent.EvrovanProzentAusgabeAktivieren = False
        Me.tbxArtikelIdent.EvrovanProzentText = "0,00000"
        Me.tbxArtikelIdent.EvrovanSetDefaultValue = True
        Me.tbxArtikelIdent.EvrovanWinContextMenuEnabled = True
        Me.tbxArtikelIdent.TabIndex = 113
        Me.tbxArtikelIdent.Visible = False
        '
        'tbxLagerArtikelIdent
        '
        Me.tbxLagerArtikelIdent.BackColor = System.Drawing.Color.Red
        Me.tbxLagerArtikelIdent.Location = New System.Drawing.Point(38, 41)
        Me.tbxLagerArtikelIdent.MaxLength = 15
        Me.tbxLagerArtikelIdent.Name = "tbxLagerArtikelIdent"
        Me.tbxLagerArtikelIdent.ReadOnly = True
        Me.tbxLagerArtikelIdent.Size = New System.Drawing.Size(50, 20)
        Me.tbxLagerArtikelIdent.EvrovanDataBoundProzentBox = False
        Me.tbxLagerArtikelIdent.EvrovanFormatEnabled = True
        Me.tbxLagerArtikelIdent.EvrovanFormatString = "#,##0.000"
        Me.tbxLagerArtikelIdent.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLagerArtikelIdent.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLagerArtikelIdent.EvrovanOnFocusTextSelected = False
        Me.tbxLagerArtikelIdent.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLagerArtikelIdent.EvrovanProzentText = "0,00000"
        Me.tbxLagerArtikelIdent.EvrovanSetDefaultValue = True
        Me.tbxLagerArtikelIdent.EvrovanWinContextMenuEnabled = True
        Me.tbxLagerArtikelIdent.TabIndex = 112
        Me.tbxLagerArtikelIdent.Visible = False
        '
        'tbxLagerNummer
        '
        Me.tbxLagerNummer.BackColor = System.Drawing.Color.Red
        Me.tbxLagerNummer.Location = New System.Drawing.Point(38, 15)
        Me.tbxLagerNummer.MaxLength = 15
        Me.tbxLagerNummer.Name = "tbxLagerNummer"
        Me.tbxLagerNummer.ReadOnly = True
        Me.tbxLagerNummer.Size = New System.Drawing.Size(50, 20)
        Me.tbxLagerNummer.EvrovanDataBoundProzentBox = False
        Me.tbxLagerNummer.EvrovanFormatEnabled = True
        Me.tbxLagerNummer.EvrovanFormatString = "#,##0.000"
        Me.tbxLagerNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLagerNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLagerNummer.EvrovanOnFocusTextSelected = False
        Me.tbxLagerNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLagerNummer.EvrovanProzentText = "0,00000"
        Me.tbxLagerNummer.EvrovanSetDefaultValue = True
        Me.tbxLagerNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxLagerNummer.TabIndex = 111
        Me.tbxLagerNummer.Visible = False
        '
        'tbxLieferungAm
        '
        Me.tbxLieferungAm.Location = New System.Drawing.Point(199, 97)
        Me.tbxLieferungAm.MaxLength = 15
        Me.tbxLieferungAm.Name = "tbxLieferungAm"
        Me.tbxLieferungAm.ReadOnly = True
        Me.tbxLieferungAm.Size = New System.Drawing.Size(107, 20)
        Me.tbxLieferungAm.EvrovanDataBoundProzentBox = False
        Me.tbxLieferungAm.EvrovanFormatEnabled = True
        Me.tbxLieferungAm.EvrovanFormatString = ""
        Me.tbxLieferungAm.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.tbxLieferungAm.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLieferungAm.EvrovanOnFocusTextSelected = False
        Me.tbxLieferungAm.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLieferungAm.EvrovanProzentText = "0,00000"
        Me.tbxLieferungAm.EvrovanSetDefaultValue = True
        Me.tbxLieferungAm.EvrovanWinContextMenuEnabled = True
        Me.tbxLieferungAm.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(94, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 13)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "Lieferung erwartet"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(89, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "Disponibel"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxDisponibleMenge
        '
        Me.tbxDisponibleMenge.Location = New System.Drawing.Point(199, 149)
        Me.tbxDisponibleMenge.MaxLength = 15
        Me.tbxDisponibleMenge.Name = "tbxDisponibleMenge"
        Me.tbxDisponibleMenge.ReadOnly = True
        Me.tbxDisponibleMenge.Size = New System.Drawing.Size(107, 20)
        Me.tbxDisponibleMenge.EvrovanDataBoundProzentBox = False
        Me.tbxDisponibleMenge.EvrovanFormatEnabled = True
        Me.tbxDisponibleMenge.EvrovanFormatString = "#,##0.000"
        Me.tbxDisponibleMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDisponibleMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDisponibleMenge.EvrovanOnFocusTextSelected = False
        Me.tbxDisponibleMenge.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDisponibleMenge.EvrovanProzentText = "0,00000"
        Me.tbxDisponibleMenge.EvrovanSetDefaultValue = True
        Me.tbxDisponibleMenge.EvrovanWinContextMenuEnabled = True
        Me.tbxDisponibleMenge.TabIndex = 14
        '
        'tbxBestellteMenge
        '
        Me.tbxBestellteMenge.Location = New System.Drawing.Point(199, 71)
        Me.tbxBestellteMenge.MaxLength = 15
        Me.tbxBestellteMenge.Name = "tbxBestellteMenge"
        Me.tbxBestellteMenge.ReadOnly = True
        Me.tbxBestellteMenge.Size = New System.Drawing.Size(107, 20)
        Me.tbxBestellteMenge.EvrovanDataBoundProzentBox = False
        Me.tbxBestellteMenge.EvrovanFormatEnabled = True
        Me.tbxBestellteMenge.EvrovanFormatString = "#,##0.000"
        Me.tbxBestellteMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBestellteMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBestellteMenge.EvrovanOnFocusTextSelected = False
        Me.tbxBestellteMenge.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBestellteMenge.EvrovanProzentText = "0,00000"
        Me.tbxBestellteMenge.EvrovanSetDefaultValue = True
        Me.tbxBestellteMenge.EvrovanWinContextMenuEnabled = True
        Me.tbxBestellteMenge.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(138, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Verplant"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxVerplanteMenge
        '
        Me.tbxVerplanteMenge.Location = New System.Drawing.Point(199, 123)
        Me.tbxVerplanteMenge.MaxLength = 15
        Me.tbxVerplanteMenge.Name = "tbxVerplanteMenge"
        Me.tbxVerplanteMenge.ReadOnly = True
        Me.tbxVerplanteMenge.Size = New System.Drawing.Size(107, 20)
        Me.tbxVerplanteMenge.EvrovanDataBoundProzentBox = False
        Me.tbxVerplanteMenge.EvrovanFormatEnabled = True
        Me.tbxVerplanteMenge.EvrovanFormatString = "#,##0.000"
        Me.tbxVerplanteMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVerplanteMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVerplanteMenge.EvrovanOnFocusTextSelected = False
        Me.tbxVerplanteMenge.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVerplanteMenge.EvrovanProzentText = "0,00000"
        Me.tbxVerplanteMenge.EvrovanSetDefaultValue = True
        Me.tbxVerplanteMenge.EvrovanWinContextMenuEnabled = True
        Me.tbxVerplanteMenge.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(138, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Bestellt"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabLagerDaten
        '
        Me.TabLagerDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabLagerDaten.Controls.Add(Me.TabBestand)
        Me.TabLagerDaten.Controls.Add(Me.TabBewegung)
        Me.TabLagerDaten.Controls.Add(Me.TabZuAb)
        Me.TabLagerDaten.Controls.Add(Me.TabUmbuchen)
        Me.TabLagerDaten.Controls.Add(Me.TabUGS)
        Me.TabLagerDaten.Controls.Add(Me.TabWartung)
        Me.TabLagerDaten.Controls.Add(Me.TabReferenzen)
        Me.TabLagerDaten.Controls.Add(Me.TabScanner)
        Me.TabLagerDaten.Controls.Add(Me.TabInventur)
        Me.TabLagerDaten.Controls.Add(Me.TabBestellungen)
        Me.TabLagerDaten.Controls.Add(Me.TabVerplant)
        Me.TabLagerDaten.Controls.Add(Me.tabUnterArtikel)
        Me.TabLagerDaten.Controls.Add(Me.TabBestandInLager)
        Me.TabLagerDaten.Location = New System.Drawing.Point(12, 166)
        Me.TabLagerDaten.Multiline = True
        Me.TabLagerDaten.Name = "TabLagerDaten"
        Me.TabLagerDaten.SelectedIndex = 0
        Me.TabLagerDaten.Size = New System.Drawing.Size(526, 470)
        Me.TabLagerDaten.TabIndex = 8
        Me.TabLagerDaten.TabStop = False
        '
        'TabBestand
        '
        Me.TabBestand.Controls.Add(Me.tbxLagerDispoInfo)
        Me.TabBestand.Controls.Add(Me.GroupBox3)
        Me.TabBestand.Controls.Add(Me.GroupBox2)
        Me.TabBestand.Location = New System.Drawing.Point(4, 40)
        Me.TabBestand.Name = "TabBestand"
        Me.TabBestand.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBestand.Size = New System.Drawing.Size(518, 426)
        Me.TabBestand.TabIndex = 0
        Me.TabBestand.Text = "Basisdaten"
        Me.TabBestand.UseVisualStyleBackColor = True
        '
        'tbxLagerDispoInfo
        '
        Me.tbxLagerDispoInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxLagerDispoInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLagerDispoInfo.Location = New System.Drawing.Point(6, 384)
        Me.tbxLagerDispoInfo.MaxLength = 40
        Me.tbxLagerDispoInfo.Multiline = True
        Me.tbxLagerDispoInfo.Name = "tbxLagerDispoInfo"
        Me.tbxLagerDispoInfo.ReadOnly = True
        Me.tbxLagerDispoInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxLagerDispoInfo.Size = New System.Drawing.Size(500, 42)
        Me.tbxLagerDispoInfo.EvrovanDataBoundProzentBox = False
        Me.tbxLagerDispoInfo.EvrovanFormatEnabled = False
        Me.tbxLagerDispoInfo.EvrovanFormatString = "#,##0.00"
        Me.tbxLagerDispoInfo.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLagerDispoInfo.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLagerDispoInfo.EvrovanOnFocusTextSelected = False
        Me.tbxLagerDispoInfo.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLagerDispoInfo.EvrovanProzentText = "0,00000"
        Me.tbxLagerDispoInfo.EvrovanSetDefaultValue = True
        Me.tbxLagerDispoInfo.EvrovanWinContextMenuEnabled = True
        Me.tbxLagerDispoInfo.TabIndex = 104
        Me.tbxLagerDispoInfo.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PreisPer)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblLetzterEinkaufZu)
        Me.GroupBox3.Controls.Add(Me.tbxLetzterEkZu)
        Me.GroupBox3.Controls.Add(Me.lblLetzterEinkaufAm)
        Me.GroupBox3.Controls.Add(Me.tbxLetzterEkAm)
        Me.GroupBox3.Controls.Add(Me.lblDurchEK)
        Me.GroupBox3.Controls.Add(Me.tbxDurchEK)
        Me.GroupBox3.Controls.Add(Me.lblLethzterVk)
        Me.GroupBox3.Controls.Add(Me.tbxLetzterVK)
        Me.GroupBox3.Controls.Add(Me.lblEinkauf)
        Me.GroupBox3.Controls.Add(Me.tbxEk)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 206)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(500, 176)
        Me.GroupBox3.TabIndex = 103
        Me.GroupBox3.TabStop = False
        '
        'PreisPer
        '
        Me.PreisPer.Enabled = False
        Me.PreisPer.FormattingEnabled = True
        Me.PreisPer.Location = New System.Drawing.Point(199, 40)
        Me.PreisPer.Name = "PreisPer"
        Me.PreisPer.Size = New System.Drawing.Size(107, 21)
        Me.PreisPer.TabIndex = 442
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(105, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 441
        Me.Label3.Text = "Preis per"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLetzterEinkaufZu
        '
        Me.lblLetzterEinkaufZu.Location = New System.Drawing.Point(77, 145)
        Me.lblLetzterEinkaufZu.Name = "lblLetzterEinkaufZu"
        Me.lblLetzterEinkaufZu.Size = New System.Drawing.Size(116, 13)
        Me.lblLetzterEinkaufZu.TabIndex = 120
        Me.lblLetzterEinkaufZu.Text = "Letzter Einkauf zu"
        Me.lblLetzterEinkaufZu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxLetzterEkZu
        '
        Me.tbxLetzterEkZu.Location = New System.Drawing.Point(199, 141)
        Me.tbxLetzterEkZu.MaxLength = 15
        Me.tbxLetzterEkZu.Name = "tbxLetzterEkZu"
        Me.tbxLetzterEkZu.ReadOnly = True
        Me.tbxLetzterEkZu.Size = New System.Drawing.Size(107, 20)
        Me.tbxLetzterEkZu.EvrovanDataBoundProzentBox = False
        Me.tbxLetzterEkZu.EvrovanFormatEnabled = True
        Me.tbxLetzterEkZu.EvrovanFormatString = "#,##0.00"
        Me.tbxLetzterEkZu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLetzterEkZu.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLetzterEkZu.EvrovanOnFocusTextSelected = False
        Me.tbxLetzterEkZu.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLetzterEkZu.EvrovanProzentText = "0,00000"
        Me.tbxLetzterEkZu.EvrovanSetDefaultValue = True
        Me.tbxLetzterEkZu.EvrovanWinContextMenuEnabled = True
        Me.tbxLetzterEkZu.TabIndex = 19
        '
        'lblLetzterEinkaufAm
        '
        Me.lblLetzterEinkaufAm.Location = New System.Drawing.Point(35, 120)
        Me.lblLetzterEinkaufAm.Name = "lblLetzterEinkaufAm"
        Me.lblLetzterEinkaufAm.Size = New System.Drawing.Size(158, 13)
        Me.lblLetzterEinkaufAm.TabIndex = 118
        Me.lblLetzterEinkaufAm.Text = "Letzter Einkauf am"
        Me.lblLetzterEinkaufAm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxLetzterEkAm
        '
        Me.tbxLetzterEkAm.Location = New System.Drawing.Point(199, 116)
        Me.tbxLetzterEkAm.MaxLength = 15
        Me.tbxLetzterEkAm.Name = "tbxLetzterEkAm"
        Me.tbxLetzterEkAm.ReadOnly = True
        Me.tbxLetzterEkAm.Size = New System.Drawing.Size(107, 20)
        Me.tbxLetzterEkAm.EvrovanDataBoundProzentBox = False
        Me.tbxLetzterEkAm.EvrovanFormatEnabled = False
        Me.tbxLetzterEkAm.EvrovanFormatString = ""
        Me.tbxLetzterEkAm.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.tbxLetzterEkAm.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLetzterEkAm.EvrovanOnFocusTextSelected = False
        Me.tbxLetzterEkAm.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLetzterEkAm.EvrovanProzentText = "0,00000"
        Me.tbxLetzterEkAm.EvrovanSetDefaultValue = True
        Me.tbxLetzterEkAm.EvrovanWinContextMenuEnabled = True
        Me.tbxLetzterEkAm.TabIndex = 18
        '
        'lblDurchEK
        '
        Me.lblDurchEK.Location = New System.Drawing.Point(40, 95)
        Me.lblDurchEK.Name = "lblDurchEK"
        Me.lblDurchEK.Size = New System.Drawing.Size(153, 13)
        Me.lblDurchEK.TabIndex = 116
        Me.lblDurchEK.Text = "Durschnittlicher Einkauf"
        Me.lblDurchEK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxDurchEK
        '
        Me.tbxDurchEK.Location = New System.Drawing.Point(199, 91)
        Me.tbxDurchEK.MaxLength = 15
        Me.tbxDurchEK.Name = "tbxDurchEK"
        Me.tbxDurchEK.ReadOnly = True
        Me.tbxDurchEK.Size = New System.Drawing.Size(107, 20)
        Me.tbxDurchEK.EvrovanDataBoundProzentBox = False
        Me.tbxDurchEK.EvrovanFormatEnabled = True
        Me.tbxDurchEK.EvrovanFormatString = "#,##0.00"
        Me.tbxDurchEK.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDurchEK.EvrovanOnFocusCursorOnTextEnd = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
