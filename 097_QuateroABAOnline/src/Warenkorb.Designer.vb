Partial Class Warenkorb
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb))
        Dim DataGridViewCellStyle1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBearbeiten_Local = New System.Windows.Forms.Button()
        Me.btn_Vorgang_WEB_Anzeigen = New System.Windows.Forms.Button()
        Me.tbxSuchBegriffLokal = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.tbxSuchBegriffWEB = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.btnSucheLöschen_lokal = New Quatero.Controls.EvrovanButton()
        Me.btnAnlegen_Local = New Quatero.Controls.EvrovanButton()
        Me.btnSucheLöschen_WEB = New Quatero.Controls.EvrovanButton()
        Me.btnLöschen_WEB = New Quatero.Controls.EvrovanButton()
        Me.btnInfoRegie = New Quatero.Controls.EvrovanButton()
        Me.btnDokumente = New Quatero.Controls.EvrovanButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tbxStatusZeile = New Quatero.Controls.EvrovanTextBox()
        Me.subForm = New Quatero.Controls.SubFormHolder()
        Me.splitWarenkorb = New Quatero.Controls.EvrovanSplitContainer()
        Me.tablokaleAufträge = New System.Windows.Forms.TabControl()
        Me.tabSenden = New System.Windows.Forms.TabPage()
        Me.grdAufträge = New Quatero.Controls.EvrovanDataGridView()
        Me.col_lokal_Abgleichen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_ABA_Lokal_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Vorgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Termin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Zeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Monteur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Arbeit_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Arbeit_Straße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arbeit_PLZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Arbeit_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Arbeit_Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Arbeit_Handy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_AngestelltenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_AusstattungsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coL_Gerätenummer = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ProgID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmKostenStelle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavAufträge = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabErhalten = New System.Windows.Forms.TabPage()
        Me.bnavAufträgeErhalten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdAufträgeErhalten = New Quatero.Controls.EvrovanDataGridView()
        Me.col_ABA_Lokal_Erhalten_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Vorgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Termin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Zeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Monteur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Arbeit_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Arbeit_Straße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Arbeit_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Arbeit_Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Arbeit_Handy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_AngestelltenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Lokal_Erhalten_AusstattungsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_lokal_Erhalten_Gerätenummer = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.col_lokal_Erhalten_ProgID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmKostenStelle_Erhalten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblAufträgeLokal = New System.Windows.Forms.Label()
        Me.btnSortABA = New Quatero.Controls.EvrovanButton()
        Me.drpSortierung_local = New Quatero.Controls.EvrovanComboBox()
        Me.tbxHistorie = New Quatero.Controls.EvrovanTextBox()
        Me.bNavWarenkorb = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSplitWarenkorb = New System.Windows.Forms.Label()
        Me.grdWarenkorb = New Quatero.Controls.EvrovanDataGridView()
        Me.col_WEB_Verarbeiten = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_WEB_Status = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.col_WEB_Regie = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.col_WEB_AnzahlDokumente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_Vorgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Web_Termin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Web_Monteur = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.col_WEB_AnlageDatum = New Quatero.Controls.evrovanDataGridDatumAnzeigeDefaultLeer()
        Me.col_WEB_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_Arbeit_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_Arbeit_Straße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_Arbeit_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_Arbeit_Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_Arbeit_Handy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Web_GeräteNummer = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.col_WEB_LetzteÄnderung = New Quatero.Controls.evrovanDataGridDatumAnzeigeDefaultLeer()
        Me.col_WEB_AuftragGUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_xmlGUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WEB_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Web_Monteur_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmKostenStelle_Web = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.picAlle = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.picErbracht = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.picgesehen = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.picNeue = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.btnSortWEB = New Quatero.Controls.EvrovanButton()
        Me.drpSortierung_WEB = New Quatero.Controls.EvrovanComboBox()
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnStart = New System.Windows.Forms.ToolStripButton()
        Me.btnAnsichtAkt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAufträgeAnzeigen = New System.Windows.Forms.ToolStripButton()
        Me.btnArtikel = New System.Windows.Forms.ToolStripButton()
        Me.btnAdressen = New System.Windows.Forms.ToolStripButton()
        Me.btnMonteure = New System.Windows.Forms.ToolStripButton()
        Me.btnTextbausteine = New System.Windows.Forms.ToolStripButton()
        Me.btnWeitereDaten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHistorie = New System.Windows.Forms.ToolStripButton()
        Me.btnOnlineStundenübersicht = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGeräte = New System.Windows.Forms.ToolStripButton()
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.btnAsync = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.drpAbgleichRichtung = New System.Windows.Forms.ToolStripComboBox()
        Me.lblStandort = New System.Windows.Forms.ToolStripLabel()
        Me.lblSelektionMonteur = New System.Windows.Forms.ToolStripLabel()
        Me.cbxSelektionMonteur = New System.Windows.Forms.ToolStripComboBox()
        Me.lblSelektionKST = New System.Windows.Forms.ToolStripLabel()
        Me.cbxSelektionKst = New System.Windows.Forms.ToolStripComboBox()
        Me.BSAuftrag = New System.Windows.Forms.BindingSource(Me.components)
        Me.BSWaren = New System.Windows.Forms.BindingSource(Me.components)
        Me.BSAuftragErhalten = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.splitWarenkorb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitWarenkorb.Panel1.SuspendLayout()
        Me.splitWarenkorb.Panel2.SuspendLayout()
        Me.splitWarenkorb.SuspendLayout()
        Me.tablokaleAufträge.SuspendLayout()
        Me.tabSenden.SuspendLayout()
        CType(Me.grdAufträge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAufträge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAufträge.SuspendLayout()
        Me.tabErhalten.SuspendLayout()
        CType(Me.bnavAufträgeErhalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnavAufträgeErhalten.SuspendLayout()
        CType(Me.grdAufträgeErhalten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavWarenkorb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWarenkorb.SuspendLayout()
        CType(Me.grdWarenkorb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menue.SuspendLayout()
        CType(Me.BSAuftrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSWaren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSAuftragErhalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBearbeiten_Local
        '
        Me.btnBearbeiten_Local.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeiten_Local.Location = New System.Drawing.Point(362, 358)
        Me.btnBearbeiten_Local.Name = "btnBearbeiten_Local"
        Me.btnBearbeiten_Local.Size = New System.Drawing.Size(155, 23)
        Me.btnBearbeiten_Local.TabIndex = 69
        Me.btnBearbeiten_Local.Text = "Lokalen Vorgang anzeigen"
        Me.ToolTip1.SetToolTip(Me.btnBearbeiten_Local, "Zeigt den aktuellen Vorgang in Regie an")
        Me.btnBearbeiten_Local.UseVisualStyleBackColor = True
        '
        'btn_Vorgang_WEB_Anzeigen
        '
        Me.btn_Vorgang_WEB_Anzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Vorgang_WEB_Anzeigen.Location = New System.Drawing.Point(442, 357)
        Me.btn_Vorgang_WEB_Anzeigen.Name = "btn_Vorgang_WEB_Anzeigen"
        Me.btn_Vorgang_WEB_Anzeigen.Size = New System.Drawing.Size(163, 23)
        Me.btn_Vorgang_WEB_Anzeigen.TabIndex = 70
        Me.btn_Vorgang_WEB_Anzeigen.Text = "Lokalen Vorgang anzeigen"
        Me.ToolTip1.SetToolTip(Me.btn_Vorgang_WEB_Anzeigen, "Vorgang wird NICHT vom Webservice geladen sondern es werden nur die lokalen Daten" & _
                " angezeigt")
        Me.btn_Vorgang_WEB_Anzeigen.UseVisualStyleBackColor = True
        '
        'tbxSuchBegriffLokal
        '
        Me.tbxSuchBegriffLokal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxSuchBegriffLokal.ForeColor = System.Drawing.Color.Silver
        Me.tbxSuchBegriffLokal.Location = New System.Drawing.Point(187, 8)
        Me.tbxSuchBegriffLokal.Name = "tbxSuchBegriffLokal"
        Me.tbxSuchBegriffLokal.Size = New System.Drawing.Size(261, 20)
        Me.tbxSuchBegriffLokal.EvrovanBeschreibung = "<<Bitte Suchbegriff eingeben>>"
        Me.tbxSuchBegriffLokal.EvrovanBeschreibungAnzeigen = True
        Me.tbxSuchBegriffLokal.EvrovanBeschreibungFarbe = System.Drawing.Color.Silver
        Me.tbxSuchBegriffLokal.EvrovanDataBoundProzentBox = False
        Me.tbxSuchBegriffLokal.EvrovanFormatEnabled = False
        Me.tbxSuchBegriffLokal.EvrovanFormatString = "#,##0.00"
        Me.tbxSuchBegriffLokal.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxSuchBegriffLokal.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxSuchBegriffLokal.EvrovanOnFocusTextSelected = False
        Me.tbxSuchBegriffLokal.EvrovanProzentAusgabeAktivieren = False
        Me.tbxSuchBegriffLokal.EvrovanProzentText = "0,00000"
        Me.tbxSuchBegriffLokal.EvrovanSetDefaultValue = True
        Me.tbxSuchBegriffLokal.EvrovanWinContextMenuEnabled = True
        Me.tbxSuchBegriffLokal.TabIndex = 71
        Me.tbxSuchBegriffLokal.Text = "<<Bitte Suchbegriff eingeben>>"
        Me.ToolTip1.SetToolTip(Me.tbxSuchBegriffLokal, "Zum Suchen bitte gewünschten Suchbegriff eingeben und mit ENTER bestätigen")
        '
        'tbxSuchBegriffWEB
        '
        Me.tbxSuchBegriffWEB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxSuchBegriffWEB.ForeColor = System.Drawing.Color.Gray
        Me.tbxSuchBegriffWEB.Location = New System.Drawing.Point(235, 8)
        Me.tbxSuchBegriffWEB.Name = "tbxSuchBegriffWEB"
        Me.tbxSuchBegriffWEB.Size = New System.Drawing.Size(334, 20)
        Me.tbxSuchBegriffWEB.EvrovanBeschreibung = "<<Bitte Suchbegriff eingeben>>"
        Me.tbxSuchBegriffWEB.EvrovanBeschreibungAnzeigen = True
        Me.tbxSuchBegriffWEB.EvrovanBeschreibungFarbe = System.Drawing.Color.Gray
        Me.tbxSuchBegriffWEB.EvrovanDataBoundProzentBox = False
        Me.tbxSuchBegriffWEB.EvrovanFormatEnabled = False
        Me.tbxSuchBegriffWEB.EvrovanFormatString = "#,##0.00"
        Me.tbxSuchBegriffWEB.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxSuchBegriffWEB.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxSuchBegriffWEB.EvrovanOnFocusTextSelected = False
        Me.tbxSuchBegriffWEB.EvrovanProzentAusgabeAktivieren = False
        Me.tbxSuchBegriffWEB.EvrovanProzentText = "0,00000"
        Me.tbxSuchBegriffWEB.EvrovanSetDefaultValue = True
        Me.tbxSuchBegriffWEB.EvrovanWinContextMenuEnabled = True
        Me.tbxSuchBegriffWEB.TabIndex = 72
        Me.tbxSuchBegriffWEB.Text = "<<Bitte Suchbegriff eingeben>>"
        Me.ToolTip1.SetToolTip(Me.tbxSuchBegriffWEB, "Zum Suchen bitte gewünschten Suchbegriff eingeben und mit ENTER bestätigen")
        '
        'btnSucheLöschen_lokal
        '
        Me.btnSucheLöschen_lokal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSucheLöschen_lokal.Image = CType(resources.GetObject("btnSucheLöschen_lokal.Image"), System.Drawing.Image)
        Me.btnSucheLöschen_lokal.Location = New System.Drawing.Point(454, 4)
        Me.btnSucheLöschen_lokal.Name = "btnSucheLöschen_lokal"
        Me.btnSucheLöschen_lokal.Size = New System.Drawing.Size(26, 24)
        Me.btnSucheLöschen_lokal.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSucheLöschen_lokal.EvrovanClickOnEnter = False
        Me.btnSucheLöschen_lokal.EvrovanImageKey = "Loeschen"
        Me.btnSucheLöschen_lokal.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.btnSucheLöschen_lokal, "Zeigt alle Aufträge an")
        Me.btnSucheLöschen_lokal.UseVisualStyleBackColor = True
        '
        'btnAnlegen_Local
        '
        Me.btnAnlegen_Local.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen_Local.Image = CType(resources.GetObject("btnAnlegen_Local.Image"), System.Drawing.Image)
        Me.btnAnlegen_Local.Location = New System.Drawing.Point(6, 357)
        Me.btnAnlegen_Local.Name = "btnAnlegen_Local"
        Me.btnAnlegen_Local.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen_Local.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen_Local.EvrovanClickOnEnter = False
        Me.btnAnlegen_Local.EvrovanImageKey = "Plus"
        Me.btnAnlegen_Local.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.btnAnlegen_Local, "Ruft  Regie auf und startet den Anlegenvorgang.")
        Me.btnAnlegen_Local.UseVisualStyleBackColor = True
        '
        'btnSucheLöschen_WEB
        '
        Me.btnSucheLöschen_WEB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSucheLöschen_WEB.Image = CType(resources.GetObject("btnSucheLöschen_WEB.Image"), System.Drawing.Image)
        Me.btnSucheLöschen_WEB.Location = New System.Drawing.Point(575, 4)
        Me.btnSucheLöschen_WEB.Name = "btnSucheLöschen_WEB"
        Me.btnSucheLöschen_WEB.Size = New System.Drawing.Size(26, 24)
        Me.btnSucheLöschen_WEB.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSucheLöschen_WEB.EvrovanClickOnEnter = False
        Me.btnSucheLöschen_WEB.EvrovanImageKey = "Loeschen"
        Me.btnSucheLöschen_WEB.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.btnSucheLöschen_WEB, "Ruft die Daten vom Webservice neu ab und zeigt alle Daten an")
        Me.btnSucheLöschen_WEB.UseVisualStyleBackColor = True
        '
        'btnLöschen_WEB
        '
        Me.btnLöschen_WEB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLöschen_WEB.Image = CType(resources.GetObject("btnLöschen_WEB.Image"), System.Drawing.Image)
        Me.btnLöschen_WEB.Location = New System.Drawing.Point(7, 357)
        Me.btnLöschen_WEB.Name = "btnLöschen_WEB"
        Me.btnLöschen_WEB.Size = New System.Drawing.Size(26, 24)
        Me.btnLöschen_WEB.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLöschen_WEB.EvrovanClickOnEnter = False
        Me.btnLöschen_WEB.EvrovanImageKey = "Minus"
        Me.btnLöschen_WEB.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.btnLöschen_WEB, "Setzt den aktuellen Vorgang auf dem Webservice auf erledigt und zeigt diesen in R" & _
                "egie an")
        Me.btnLöschen_WEB.UseVisualStyleBackColor = True
        '
        'btnInfoRegie
        '
        Me.btnInfoRegie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfoRegie.Image = CType(resources.GetObject("btnInfoRegie.Image"), System.Drawing.Image)
        Me.btnInfoRegie.Location = New System.Drawing.Point(483, 5)
        Me.btnInfoRegie.Name = "btnInfoRegie"
        Me.btnInfoRegie.Size = New System.Drawing.Size(26, 24)
        Me.btnInfoRegie.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnInfoRegie.EvrovanClickOnEnter = False
        Me.btnInfoRegie.EvrovanImageKey = "Bericht"
        Me.btnInfoRegie.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.btnInfoRegie, "Zeigt die Historie zum gewählten Auftrag an")
        Me.btnInfoRegie.UseVisualStyleBackColor = True
        '
        'btnDokumente
        '
        Me.btnDokumente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDokumente.Image = CType(resources.GetObject("btnDokumente.Image"), System.Drawing.Image)
        Me.btnDokumente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDokumente.Location = New System.Drawing.Point(50, 358)
        Me.btnDokumente.Name = "btnDokumente"
        Me.btnDokumente.Size = New System.Drawing.Size(105, 23)
        Me.btnDokumente.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDokumente.EvrovanClickOnEnter = False
        Me.btnDokumente.EvrovanImageKey = "Dokumente"
        Me.btnDokumente.TabIndex = 77
        Me.btnDokumente.Text = "Daten / Bilder"
        Me.btnDokumente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnDokumente, "Öffnet den Dokumenten-Ordner des Vorgangs")
        Me.btnDokumente.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'tbxStatusZeile
        '
        Me.tbxStatusZeile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStatusZeile.BackColor = System.Drawing.SystemColors.Menu
        Me.tbxStatusZeile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxStatusZeile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStatusZeile.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.tbxStatusZeile.Location = New System.Drawing.Point(4, 448)
        Me.tbxStatusZeile.Name = "tbxStatusZeile"
        Me.tbxStatusZeile.Size = New System.Drawing.Size(1128, 17)
        Me.tbxStatusZeile.EvrovanDataBoundProzentBox = False
        Me.tbxStatusZeile.EvrovanFormatEnabled = False
        Me.tbxStatusZeile.EvrovanFormatString = "#,##0.00"
        Me.tbxStatusZeile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStatusZeile.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStatusZeile.EvrovanOnFocusTextSelected = False
        Me.tbxStatusZeile.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStatusZeile.EvrovanProzentText = "0,00000"
        Me.tbxStatusZeile.EvrovanSetDefaultValue = True
        Me.tbxStatusZeile.EvrovanWinContextMenuEnabled = True
        Me.tbxStatusZeile.TabIndex = 29
        Me.tbxStatusZeile.Text = "quatero Webservice"
        Me.tbxStatusZeile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'subForm
        '
        Me.subForm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.subForm.Location = New System.Drawing.Point(0, 61)
        Me.subForm.Name = "subForm"
        Me.subForm.Size = New System.Drawing.Size(1136, 384)
        Me.subForm.SubForm = Nothing
        Me.subForm.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.subForm.SubFormOhneClose = Nothing
        Me.subForm.TabIndex = 28
        '
        'splitWarenkorb
        '
        Me.splitWarenkorb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitWarenkorb.Location = New System.Drawing.Point(0, 61)
        Me.splitWarenkorb.Name = "splitWarenkorb"
        '
        'splitWarenkorb.Panel1
        '
        Me.splitWarenkorb.Panel1.Controls.Add(Me.btnDokumente)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.btnInfoRegie)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.btnSucheLöschen_lokal)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.tbxSuchBegriffLokal)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.tablokaleAufträge)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.btnBearbeiten_Local)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.btnAnlegen_Local)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.lblAufträgeLokal)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.btnSortABA)
        Me.splitWarenkorb.Panel1.Controls.Add(Me.drpSortierung_local)
        '
        'splitWarenkorb.Panel2
        '
        Me.splitWarenkorb.Panel2.Controls.Add(Me.tbxHistorie)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.btnSucheLöschen_WEB)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.tbxSuchBegriffWEB)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.btn_Vorgang_WEB_Anzeigen)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.btnLöschen_WEB)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.bNavWarenkorb)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.lblSplitWarenkorb)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.grdWarenkorb)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.ShapeContainer1)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.btnSortWEB)
        Me.splitWarenkorb.Panel2.Controls.Add(Me.drpSortierung_WEB)
        Me.splitWarenkorb.Size = New System.Drawing.Size(1136, 385)
        Me.splitWarenkorb.SplitterDistance = 523
        Me.splitWarenkorb.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitWarenkorb.EvrovanSCPanel2MinSize = 25
        Me.splitWarenkorb.EvrovanSCSplitterRegistryKey = "ABA_Online_Abgleich_Warenkorb_Splitter"
        Me.splitWarenkorb.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.splitWarenkorb.EvrovanSplitterLineEnabled = True
        Me.splitWarenkorb.TabIndex = 13
        '
        'tablokaleAufträge
        '
        Me.tablokaleAufträge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablokaleAufträge.Controls.Add(Me.tabSenden)
        Me.tablokaleAufträge.Controls.Add(Me.tabErhalten)
        Me.tablokaleAufträge.Location = New System.Drawing.Point(6, 32)
        Me.tablokaleAufträge.Name = "tablokaleAufträge"
        Me.tablokaleAufträge.SelectedIndex = 0
        Me.tablokaleAufträge.Size = New System.Drawing.Size(511, 319)
        Me.tablokaleAufträge.TabIndex = 70
        '
        'tabSenden
        '
        Me.tabSenden.Controls.Add(Me.grdAufträge)
        Me.tabSenden.Controls.Add(Me.bNavAufträge)
        Me.tabSenden.Location = New System.Drawing.Point(4, 22)
        Me.tabSenden.Name = "tabSenden"
        Me.tabSenden.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSenden.Size = New System.Drawing.Size(503, 293)
        Me.tabSenden.TabIndex = 0
        Me.tabSenden.Text = "Neue (zum Senden)"
        Me.tabSenden.UseVisualStyleBackColor = True
        '
        'grdAufträge
        '
        Me.grdAufträge.AllowUserToAddRows = False
        Me.grdAufträge.AllowUserToDeleteRows = False
        Me.grdAufträge.AllowUserToOrderColumns = True
        Me.grdAufträge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAufträge.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_lokal_Abgleichen, Me.col_ABA_Lokal_Status, Me.col_Lokal_Vorgang, Me.col_lokal_Termin, Me.col_lokal_Zeit, Me.col_lokal_Monteur, Me.col_lokal_Arbeit_Name, Me.col_lokal_Arbeit_Straße, Me.Arbeit_PLZ, Me.col_lokal_Arbeit_Ort, Me.col_lokal_Arbeit_Telefon, Me.col_Lokal_Arbeit_Handy, Me.col_lokal_Bezeichnung, Me.col_lokal_AngestelltenNr, Me.col_lokal_AusstattungsNummer, Me.coL_Gerätenummer, Me.ProgID, Me.clmKostenStelle})
        Me.grdAufträge.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAufträge.Location = New System.Drawing.Point(4, 3)
        Me.grdAufträge.MultiSelect = False
        Me.grdAufträge.Name = "grdAufträge"
        Me.grdAufträge.RowHeadersVisible = False
        Me.grdAufträge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAufträge.ShowCellToolTips = False
        Me.grdAufträge.Size = New System.Drawing.Size(496, 257)
        Me.grdAufträge.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAufträge.EvrovanDGVEditColumns = Nothing
        Me.grdAufträge.EvrovanDGVRegistryKey = "ABA_Online_grdAufträge_Warenkorb"
        Me.grdAufträge.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdAufträge.EvrovanDGVStyle = True
        Me.grdAufträge.TabIndex = 25
        '
        'col_lokal_Abgleichen
        '
        Me.col_lokal_Abgleichen.DataPropertyName = "Abgleichen"
        Me.col_lokal_Abgleichen.HeaderText = "Übertragen"
        Me.col_lokal_Abgleichen.Name = "col_lokal_Abgleichen"
        Me.col_lokal_Abgleichen.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_lokal_Abgleichen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_ABA_Lokal_Status
        '
        Me.col_ABA_Lokal_Status.DataPropertyName = "ABA_Status"
        Me.col_ABA_Lokal_Status.HeaderText = "Status"
        Me.col_ABA_Lokal_Status.Name = "col_ABA_Lokal_Status"
        Me.col_ABA_Lokal_Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'col_Lokal_Vorgang
        '
        Me.col_Lokal_Vorgang.DataPropertyName = "Vorgang"
        Me.col_Lokal_Vorgang.HeaderText = "Vorgang"
        Me.col_Lokal_Vorgang.Name = "col_Lokal_Vorgang"
        Me.col_Lokal_Vorgang.ReadOnly = True
        '
        'col_lokal_Termin
        '
        Me.col_lokal_Termin.DataPropertyName = "Termin"
        Me.col_lokal_Termin.HeaderText = "Termin"
        Me.col_lokal_Termin.Name = "col_lokal_Termin"
        Me.col_lokal_Termin.ReadOnly = True
        '
        'col_lokal_Zeit
        '
        Me.col_lokal_Zeit.DataPropertyName = "Zeit"
        Me.col_lokal_Zeit.HeaderText = "Zeit"
        Me.col_lokal_Zeit.Name = "col_lokal_Zeit"
        Me.col_lokal_Zeit.ReadOnly = True
        '
        'col_lokal_Monteur
        '
        Me.col_lokal_Monteur.DataPropertyName = "Monteur"
        Me.col_lokal_Monteur.HeaderText = "Monteur"
        Me.col_lokal_Monteur.Name = "col_lokal_Monteur"
        Me.col_lokal_Monteur.ReadOnly = True
        '
        'col_lokal_Arbeit_Name
        '
        Me.col_lokal_Arbeit_Name.DataPropertyName = "Arbeit_Name"
        Me.col_lokal_Arbeit_Name.HeaderText = "Arbeit_Name"
        Me.col_lokal_Arbeit_Name.Name = "col_lokal_Arbeit_Name"
        Me.col_lokal_Arbeit_Name.ReadOnly = True
        '
        'col_lokal_Arbeit_Straße
        '
        Me.col_lokal_Arbeit_Straße.DataPropertyName = "Arbeit_Straße"
        Me.col_lokal_Arbeit_Straße.HeaderText = "Arbeit_Straße"
        Me.col_lokal_Arbeit_Straße.Name = "col_lokal_Arbeit_Straße"
        Me.col_lokal_Arbeit_Straße.ReadOnly = True
        '
        'Arbeit_PLZ
        '
        Me.Arbeit_PLZ.DataPropertyName = "Arbeit_PLZ"
        Me.Arbeit_PLZ.HeaderText = "Arbeit_PLZ"
        Me.Arbeit_PLZ.Name = "Arbeit_PLZ"
        '
        'col_lokal_Arbeit_Ort
        '
        Me.col_lokal_Arbeit_Ort.DataPropertyName = "Arbeit_Ort"
        Me.col_lokal_Arbeit_Ort.HeaderText = "Arbeit_Ort"
        Me.col_lokal_Arbeit_Ort.Name = "col_lokal_Arbeit_Ort"
        Me.col_lokal_Arbeit_Ort.ReadOnly = True
        '
        'col_lokal_Arbeit_Telefon
        '
        Me.col_lokal_Arbeit_Telefon.DataPropertyName = "Arbeit_Telefon"
        Me.col_lokal_Arbeit_Telefon.HeaderText = "Arbeit_Telefon"
        Me.col_lokal_Arbeit_Telefon.Name = "col_lokal_Arbeit_Telefon"
        Me.col_lokal_Arbeit_Telefon.ReadOnly = True
        '
        'col_Lokal_Arbeit_Handy
        '
        Me.col_Lokal_Arbeit_Handy.DataPropertyName = "Arbeit_Handy"
        Me.col_Lokal_Arbeit_Handy.HeaderText = "Arbeit_Handy"
        Me.col_Lokal_Arbeit_Handy.Name = "col_Lokal_Arbeit_Handy"
        Me.col_Lokal_Arbeit_Handy.ReadOnly = True
        Me.col_Lokal_Arbeit_Handy.Visible = False
        '
        'col_lokal_Bezeichnung
        '
        Me.col_lokal_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.col_lokal_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_lokal_Bezeichnung.Name = "col_lokal_Bezeichnung"
        Me.col_lokal_Bezeichnung.ReadOnly = True
        '
        'col_lokal_AngestelltenNr
        '
        Me.col_lokal_AngestelltenNr.DataPropertyName = "AngestelltenNr"
        Me.col_lokal_AngestelltenNr.HeaderText = "AngestelltenNr"
        Me.col_lokal_AngestelltenNr.Name = "col_lokal_AngestelltenNr"
        Me.col_lokal_AngestelltenNr.ReadOnly = True
        Me.col_lokal_AngestelltenNr.Visible = False
        '
        'col_lokal_AusstattungsNummer
        '
        Me.col_lokal_AusstattungsNummer.DataPropertyName = "AusstattungsNummer"
        Me.col_lokal_AusstattungsNummer.HeaderText = "AusstattungsNummer"
        Me.col_lokal_AusstattungsNummer.Name = "col_lokal_AusstattungsNummer"
        Me.col_lokal_AusstattungsNummer.ReadOnly = True
        Me.col_lokal_AusstattungsNummer.Visible = False
        '
        'coL_Gerätenummer
        '
        Me.coL_Gerätenummer.DataPropertyName = "GeräteNummer"
        Me.coL_Gerätenummer.HeaderText = "Mobiles Gerät"
        Me.coL_Gerätenummer.Name = "coL_Gerätenummer"
        Me.coL_Gerätenummer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.coL_Gerätenummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ProgID
        '
        Me.ProgID.DataPropertyName = "ProgID"
        Me.ProgID.HeaderText = "ProgID"
        Me.ProgID.Name = "ProgID"
        Me.ProgID.ReadOnly = True
        Me.ProgID.Visible = False
        '
        'clmKostenStelle
        '
        Me.clmKostenStelle.DataPropertyName = "Kostenstelle"
        Me.clmKostenStelle.HeaderText = "Kostenstelle"
        Me.clmKostenStelle.Name = "clmKostenStelle"
        '
        'bNavAufträge
        '
        Me.bNavAufträge.AddNewItem = Nothing
        Me.bNavAufträge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAufträge.AutoSize = False
        Me.bNavAufträge.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAufträge.CountItemFormat = "{0} Sätze"
        Me.bNavAufträge.DeleteItem = Nothing
        Me.bNavAufträge.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAufträge.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAufträge.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bNavAufträge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavAufträge.Location = New System.Drawing.Point(3, 262)
        Me.bNavAufträge.MoveFirstItem = Nothing
        Me.bNavAufträge.MoveLastItem = Nothing
        Me.bNavAufträge.MoveNextItem = Nothing
        Me.bNavAufträge.MovePreviousItem = Nothing
        Me.bNavAufträge.Name = "bNavAufträge"
        Me.bNavAufträge.PositionItem = Nothing
        Me.bNavAufträge.Size = New System.Drawing.Size(497, 28)
        Me.bNavAufträge.TabIndex = 24
        Me.bNavAufträge.Text = "Aufträge lokal"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 25)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'tabErhalten
        '
        Me.tabErhalten.Controls.Add(Me.bnavAufträgeErhalten)
        Me.tabErhalten.Controls.Add(Me.grdAufträgeErhalten)
        Me.tabErhalten.Location = New System.Drawing.Point(4, 22)
        Me.tabErhalten.Name = "tabErhalten"
        Me.tabErhalten.Padding = New System.Windows.Forms.Padding(3)
        Me.tabErhalten.Size = New System.Drawing.Size(503, 293)
        Me.tabErhalten.TabIndex = 1
        Me.tabErhalten.Text = "Erhalten (zum Verrechnen)"
        Me.tabErhalten.UseVisualStyleBackColor = True
        '
        'bnavAufträgeErhalten
        '
        Me.bnavAufträgeErhalten.AddNewItem = Nothing
        Me.bnavAufträgeErhalten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnavAufträgeErhalten.AutoSize = False
        Me.bnavAufträgeErhalten.CountItem = Me.ToolStripLabel3
        Me.bnavAufträgeErhalten.CountItemFormat = "{0} Sätze"
        Me.bnavAufträgeErhalten.DeleteItem = Nothing
        Me.bnavAufträgeErhalten.Dock = System.Windows.Forms.DockStyle.None
        Me.bnavAufträgeErhalten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnavAufträgeErhalten.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bnavAufträgeErhalten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator3})
        Me.bnavAufträgeErhalten.Location = New System.Drawing.Point(4, 262)
        Me.bnavAufträgeErhalten.MoveFirstItem = Nothing
        Me.bnavAufträgeErhalten.MoveLastItem = Nothing
        Me.bnavAufträgeErhalten.MoveNextItem = Nothing
        Me.bnavAufträgeErhalten.MovePreviousItem = Nothing
        Me.bnavAufträgeErhalten.Name = "bnavAufträgeErhalten"
        Me.bnavAufträgeErhalten.PositionItem = Nothing
        Me.bnavAufträgeErhalten.Size = New System.Drawing.Size(495, 28)
        Me.bnavAufträgeErhalten.TabIndex = 27
        Me.bnavAufträgeErhalten.Text = "Aufträge lokal"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel3.Text = "{0} Sätze"
        Me.ToolStripLabel3.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'grdAufträgeErhalten
        '
        Me.grdAufträgeErhalten.AllowUserToAddRows = False
        Me.grdAufträgeErhalten.AllowUserToDeleteRows = False
        Me.grdAufträgeErhalten.AllowUserToOrderColumns = True
        Me.grdAufträgeErhalten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAufträgeErhalten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_ABA_Lokal_Erhalten_Status, Me.col_Lokal_Erhalten_Vorgang, Me.col_Lokal_Erhalten_Termin, Me.col_Lokal_Erhalten_Zeit, Me.col_Lokal_Erhalten_Monteur, Me.col_Lokal_Erhalten_Arbeit_Name, Me.col_Lokal_Erhalten_Arbeit_Straße, Me.col_Lokal_Erhalten_Arbeit_Ort, Me.col_Lokal_Erhalten_Arbeit_Telefon, Me.col_Lokal_Erhalten_Arbeit_Handy, Me.col_Lokal_Erhalten_Bezeichnung, Me.col_Lokal_Erhalten_AngestelltenNr, Me.col_Lokal_Erhalten_AusstattungsNummer, Me.col_lokal_Erhalten_Gerätenummer, Me.col_lokal_Erhalten_ProgID, Me.clmKostenStelle_Erhalten})
        Me.grdAufträgeErhalten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAufträgeErhalten.Location = New System.Drawing.Point(4, 4)
        Me.grdAufträgeErhalten.MultiSelect = False
        Me.grdAufträgeErhalten.Name = "grdAufträgeErhalten"
        Me.grdAufträgeErhalten.RowHeadersVisible = False
        Me.grdAufträgeErhalten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAufträgeErhalten.ShowCellToolTips = False
        Me.grdAufträgeErhalten.Size = New System.Drawing.Size(495, 254)
        Me.grdAufträgeErhalten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAufträgeErhalten.EvrovanDGVEditColumns = Nothing
        Me.grdAufträgeErhalten.EvrovanDGVRegistryKey = "ABA_Online_grdAufträgeErhalten _Warenkorb"
        Me.grdAufträgeErhalten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdAufträgeErhalten.EvrovanDGVStyle = True
        Me.grdAufträgeErhalten.TabIndex = 26
        '
        'col_ABA_Lokal_Erhalten_Status
        '
        Me.col_ABA_Lokal_Erhalten_Status.DataPropertyName = "ABA_Status"
        Me.col_ABA_Lokal_Erhalten_Status.HeaderText = "Status"
        Me.col_ABA_Lokal_Erhalten_Status.Name = "col_ABA_Lokal_Erhalten_Status"
        Me.col_ABA_Lokal_Erhalten_Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_ABA_Lokal_Erhalten_Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_Lokal_Erhalten_Vorgang
        '
        Me.col_Lokal_Erhalten_Vorgang.DataPropertyName = "Vorgang"
        Me.col_Lokal_Erhalten_Vorgang.HeaderText = "Vorgang"
        Me.col_Lokal_Erhalten_Vorgang.Name = "col_Lokal_Erhalten_Vorgang"
        Me.col_Lokal_Erhalten_Vorgang.ReadOnly = True
        '
        'col_Lokal_Erhalten_Termin
        '
        Me.col_Lokal_Erhalten_Termin.DataPropertyName = "Termin"
        Me.col_Lokal_Erhalten_Termin.HeaderText = "Termin"
        Me.col_Lokal_Erhalten_Termin.Name = "col_Lokal_Erhalten_Termin"
        Me.col_Lokal_Erhalten_Termin.ReadOnly = True
        '
        'col_Lokal_Erhalten_Zeit
        '
        Me.col_Lokal_Erhalten_Zeit.DataPropertyName = "Zeit"
        Me.col_Lokal_Erhalten_Zeit.HeaderText = "Zeit"
        Me.col_Lokal_Erhalten_Zeit.Name = "col_Lokal_Erhalten_Zeit"
        Me.col_Lokal_Erhalten_Zeit.ReadOnly = True
        '
        'col_Lokal_Erhalten_Monteur
        '
        Me.col_Lokal_Erhalten_Monteur.DataPropertyName = "Monteur"
        Me.col_Lokal_Erhalten_Monteur.HeaderText = "Monteur"
        Me.col_Lokal_Erhalten_Monteur.Name = "col_Lokal_Erhalten_Monteur"
        Me.col_Lokal_Erhalten_Monteur.ReadOnly = True
        '
        'col_Lokal_Erhalten_Arbeit_Name
        '
        Me.col_Lokal_Erhalten_Arbeit_Name.DataPropertyName = "Arbeit_Name"
        Me.col_Lokal_Erhalten_Arbeit_Name.HeaderText = "Arbeit_Name"
        Me.col_Lokal_Erhalten_Arbeit_Name.Name = "col_Lokal_Erhalten_Arbeit_Name"
        Me.col_Lokal_Erhalten_Arbeit_Name.ReadOnly = True
        '
        'col_Lokal_Erhalten_Arbeit_Straße
        '
        Me.col_Lokal_Erhalten_Arbeit_Straße.DataPropertyName = "Arbeit_Straße"
        Me.col_Lokal_Erhalten_Arbeit_Straße.HeaderText = "Arbeit_Straße"
        Me.col_Lokal_Erhalten_Arbeit_Straße.Name = "col_Lokal_Erhalten_Arbeit_Straße"
        Me.col_Lokal_Erhalten_Arbeit_Straße.ReadOnly = True
        '
        'col_Lokal_Erhalten_Arbeit_Ort
        '
        Me.col_Lokal_Erhalten_Arbeit_Ort.DataPropertyName = "Arbeit_Ort"
        Me.col_Lokal_Erhalten_Arbeit_Ort.HeaderText = "Arbeit_Ort"
        Me.col_Lokal_Erhalten_Arbeit_Ort.Name = "col_Lokal_Erhalten_Arbeit_Ort"
        Me.col_Lokal_Erhalten_Arbeit_Ort.ReadOnly = True
        '
        'col_Lokal_Erhalten_Arbeit_Telefon
        '
        Me.col_Lokal_Erhalten_Arbeit_Telefon.DataPropertyName = "Arbeit_Telefon"
        Me.col_Lokal_Erhalten_Arbeit_Telefon.HeaderText = "Arbeit_Telefon"
        Me.col_Lokal_Erhalten_Arbeit_Telefon.Name = "col_Lokal_Erhalten_Arbeit_Telefon"
        Me.col_Lokal_Erhalten_Arbeit_Telefon.ReadOnly = True
        '
        'col_Lokal_Erhalten_Arbeit_Handy
        '
        Me.col_Lokal_Erhalten_Arbeit_Handy.DataPropertyName = "Arbeit_Handy"
        Me.col_Lokal_Erhalten_Arbeit_Handy.HeaderText = "Arbeit_Handy"
        Me.col_Lokal_Erhalten_Arbeit_Handy.Name = "col_Lokal_Erhalten_Arbeit_Handy"
        Me.col_Lokal_Erhalten_Arbeit_Handy.ReadOnly = True
        Me.col_Lokal_Erhalten_Arbeit_Handy.Visible = False
        '
        'col_Lokal_Erhalten_Bezeichnung
        '
        Me.col_Lokal_Erhalten_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.col_Lokal_Erhalten_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_Lokal_Erhalten_Bezeichnung.Name = "col_Lokal_Erhalten_Bezeichnung"
        Me.col_Lokal_Erhalten_Bezeichnung.ReadOnly = True
        '
        'col_Lokal_Erhalten_AngestelltenNr
        '
        Me.col_Lokal_Erhalten_AngestelltenNr.DataPropertyName = "AngestelltenNr"
        Me.col_Lokal_Erhalten_AngestelltenNr.HeaderText = "AngestelltenNr"
        Me.col_Lokal_Erhalten_AngestelltenNr.Name = "col_Lokal_Erhalten_AngestelltenNr"
        Me.col_Lokal_Erhalten_AngestelltenNr.ReadOnly = True
        Me.col_Lokal_Erhalten_AngestelltenNr.Visible = False
        '
        'col_Lokal_Erhalten_AusstattungsNummer
        '
        Me.col_Lokal_Erhalten_AusstattungsNummer.DataPropertyName = "AusstattungsNummer"
        Me.col_Lokal_Erhalten_AusstattungsNummer.HeaderText = "AusstattungsNummer"
        Me.col_Lokal_Erhalten_AusstattungsNummer.Name = "col_Lokal_Erhalten_AusstattungsNummer"
        Me.col_Lokal_Erhalten_AusstattungsNummer.ReadOnly = True
        Me.col_Lokal_Erhalten_AusstattungsNummer.Visible = False
        '
        'col_lokal_Erhalten_Gerätenummer
        '
        Me.col_lokal_Erhalten_Gerätenummer.DataPropertyName = "GeräteNummer"
        Me.col_lokal_Erhalten_Gerätenummer.HeaderText = "Mobiles Gerät"
        Me.col_lokal_Erhalten_Gerätenummer.Name = "col_lokal_Erhalten_Gerätenummer"
        Me.col_lokal_Erhalten_Gerätenummer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_lokal_Erhalten_Gerätenummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_lokal_Erhalten_ProgID
        '
        Me.col_lokal_Erhalten_ProgID.DataPropertyName = "ProgID"
        Me.col_lokal_Erhalten_ProgID.HeaderText = "ProgID"
        Me.col_lokal_Erhalten_ProgID.Name = "col_lokal_Erhalten_ProgID"
        Me.col_lokal_Erhalten_ProgID.ReadOnly = True
        Me.col_lokal_Erhalten_ProgID.Visible = False
        '
        'clmKostenStelle_Erhalten
        '
        Me.clmKostenStelle_Erhalten.DataPropertyName = "KostenStelle"
        Me.clmKostenStelle_Erhalten.HeaderText = "Kostenstelle"
        Me.clmKostenStelle_Erhalten.Name = "clmKostenStelle_Erhalten"
        '
        'lblAufträgeLokal
        '
        Me.lblAufträgeLokal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAufträgeLokal.Location = New System.Drawing.Point(3, 8)
        Me.lblAufträgeLokal.Name = "lblAufträgeLokal"
        Me.lblAufträgeLokal.Size = New System.Drawing.Size(160, 20)
        Me.lblAufträgeLokal.TabIndex = 14
        Me.lblAufträgeLokal.Text = "Aufträge - lokal (PC)"
        '
        'btnSortABA
        '
        Me.btnSortABA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSortABA.Image = CType(resources.GetObject("btnSortABA.Image"), System.Drawing.Image)
        Me.btnSortABA.Location = New System.Drawing.Point(140, 0)
        Me.btnSortABA.Name = "btnSortABA"
        Me.btnSortABA.Size = New System.Drawing.Size(26, 24)
        Me.btnSortABA.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSortABA.EvrovanClickOnEnter = False
        Me.btnSortABA.EvrovanImageKey = "PfeilNachUnten"
        Me.btnSortABA.TabIndex = 27
        Me.btnSortABA.UseVisualStyleBackColor = True
        Me.btnSortABA.Visible = False
        '
        'drpSortierung_local
        '
        Me.drpSortierung_local.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpSortierung_local.FormattingEnabled = True
        Me.drpSortierung_local.Location = New System.Drawing.Point(80, 3)
        Me.drpSortierung_local.Name = "drpSortierung_local"
        Me.drpSortierung_local.Size = New System.Drawing.Size(104, 21)
        Me.drpSortierung_local.TabIndex = 26
        Me.drpSortierung_local.Visible = False
        '
        'tbxHistorie
        '
        Me.tbxHistorie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxHistorie.ForeColor = System.Drawing.Color.Black
        Me.tbxHistorie.Location = New System.Drawing.Point(3, 54)
        Me.tbxHistorie.Multiline = True
        Me.tbxHistorie.Name = "tbxHistorie"
        Me.tbxHistorie.Size = New System.Drawing.Size(601, 330)
        Me.tbxHistorie.EvrovanDataBoundProzentBox = False
        Me.tbxHistorie.EvrovanFormatEnabled = False
        Me.tbxHistorie.EvrovanFormatString = "#,##0.00"
        Me.tbxHistorie.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHistorie.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHistorie.EvrovanOnFocusTextSelected = False
        Me.tbxHistorie.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHistorie.EvrovanProzentText = "0,00000"
        Me.tbxHistorie.EvrovanSetDefaultValue = True
        Me.tbxHistorie.EvrovanWinContextMenuEnabled = True
        Me.tbxHistorie.TabIndex = 77
        Me.tbxHistorie.Visible = False
        '
        'bNavWarenkorb
        '
        Me.bNavWarenkorb.AddNewItem = Nothing
        Me.bNavWarenkorb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWarenkorb.AutoSize = False
        Me.bNavWarenkorb.CountItem = Me.ToolStripLabel1
        Me.bNavWarenkorb.CountItemFormat = "{0} Sätze"
        Me.bNavWarenkorb.DeleteItem = Nothing
        Me.bNavWarenkorb.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWarenkorb.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWarenkorb.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bNavWarenkorb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavWarenkorb.Location = New System.Drawing.Point(3, 326)
        Me.bNavWarenkorb.MoveFirstItem = Nothing
        Me.bNavWarenkorb.MoveLastItem = Nothing
        Me.bNavWarenkorb.MoveNextItem = Nothing
        Me.bNavWarenkorb.MovePreviousItem = Nothing
        Me.bNavWarenkorb.Name = "bNavWarenkorb"
        Me.bNavWarenkorb.PositionItem = Nothing
        Me.bNavWarenkorb.Size = New System.Drawing.Size(602, 28)
        Me.bNavWarenkorb.TabIndex = 25
        Me.bNavWarenkorb.Text = "Aufträge Web"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'lblSplitWarenkorb
        '
        Me.lblSplitWarenkorb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSplitWarenkorb.Location = New System.Drawing.Point(4, 8)
        Me.lblSplitWarenkorb.Name = "lblSplitWarenkorb"
        Me.lblSplitWarenkorb.Size = New System.Drawing.Size(234, 20)
        Me.lblSplitWarenkorb.TabIndex = 13
        Me.lblSplitWarenkorb.Text = "Aufträge - Webservice (Internet)"
        '
        'grdWarenkorb
        '
        Me.grdWarenkorb.AllowUserToAddRows = False
        Me.grdWarenkorb.AllowUserToDeleteRows = False
        Me.grdWarenkorb.AllowUserToOrderColumns = True
        Me.grdWarenkorb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWarenkorb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_WEB_Verarbeiten, Me.col_WEB_Status, Me.col_WEB_Regie, Me.col_WEB_AnzahlDokumente, Me.col_WEB_Vorgang, Me.col_Web_Termin, Me.col_Web_Monteur, Me.col_WEB_AnlageDatum, Me.col_WEB_Bezeichnung, Me.col_WEB_Arbeit_Name, Me.col_WEB_Arbeit_Straße, Me.DataGridViewTextBoxColumn1, Me.col_WEB_Arbeit_Ort, Me.col_WEB_Arbeit_Telefon, Me.col_WEB_Arbeit_Handy, Me.col_Web_GeräteNummer, Me.col_WEB_LetzteÄnderung, Me.col_WEB_AuftragGUID, Me.col_WEB_xmlGUID, Me.col_WEB_ID, Me.Col_Web_Monteur_Name, Me.clmKostenStelle_Web})
        Me.grdWarenkorb.Location = New System.Drawing.Point(3, 54)
        Me.grdWarenkorb.MultiSelect = False
        Me.grdWarenkorb.Name = "grdWarenkorb"
        Me.grdWarenkorb.RowTemplate.Height = 24
        Me.grdWarenkorb.Size = New System.Drawing.Size(598, 269)
        Me.grdWarenkorb.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewCellStyle1.DisplayIndex = 0
        DataGridViewCellStyle1.Name = "col_WEB_Verarbeiten"
        DataGridViewCellStyle1.Width = 50
        DataGridViewCellStyle2.DisplayIndex = 0
        DataGridViewCellStyle2.Name = "col_WEB_Status"
        DataGridViewCellStyle3.DisplayIndex = 0
        DataGridViewCellStyle3.Name = "col_WEB_Regie"
        DataGridViewCellStyle4.DisplayIndex = 0
        DataGridViewCellStyle4.Name = "col_WEB_AnzahlDokumente"
        DataGridViewCellStyle4.Width = 50
        DataGridViewCellStyle5.DisplayIndex = 0
        DataGridViewCellStyle5.Name = "col_WEB_Vorgang"
        DataGridViewCellStyle6.DisplayIndex = 0
        DataGridViewCellStyle6.Name = "col_Web_Termin"
        DataGridViewCellStyle6.Width = 70
        DataGridViewCellStyle7.DisplayIndex = 0
        DataGridViewCellStyle7.Name = "col_Web_Monteur"
        DataGridViewCellStyle8.DisplayIndex = 0
        DataGridViewCellStyle8.Name = "col_WEB_AnlageDatum"
        DataGridViewCellStyle9.DisplayIndex = 0
        DataGridViewCellStyle9.Name = "col_WEB_Bezeichnung"
        DataGridViewCellStyle10.DisplayIndex = 0
        DataGridViewCellStyle10.Name = "col_WEB_Arbeit_Name"
        DataGridViewCellStyle11.DisplayIndex = 0
        DataGridViewCellStyle11.Name = "col_WEB_Arbeit_Straße"
        DataGridViewCellStyle12.DisplayIndex = 0
        DataGridViewCellStyle12.Name = "col_WEB_Arbeit_Ort"
        DataGridViewCellStyle13.DisplayIndex = 0
        DataGridViewCellStyle13.Name = "col_WEB_Arbeit_Telefon"
        DataGridViewCellStyle14.DisplayIndex = 0
        DataGridViewCellStyle14.Name = "col_WEB_Arbeit_Handy"
        DataGridViewCellStyle15.DisplayIndex = 0
        DataGridViewCellStyle15.Name = "col_Web_GeräteNummer"
        DataGridViewCellStyle16.DisplayIndex = 0
        DataGridViewCellStyle16.Name = "col_WEB_LetzteÄnderung"
        DataGridViewCellStyle16.Width = 50
        DataGridViewCellStyle17.DisplayIndex = 0
        DataGridViewCellStyle17.Name = "col_WEB_AuftragGUID"
        DataGridViewCellStyle17.Visible = False
        DataGridViewCellStyle18.DisplayIndex = 0
        DataGridViewCellStyle18.Name = "col_WEB_xmlGUID"
        DataGridViewCellStyle18.Visible = False
        DataGridViewCellStyle19.DisplayIndex = 0
        DataGridViewCellStyle19.Name = "col_WEB_ID"
        DataGridViewCellStyle19.Visible = False
        DataGridViewCellStyle20.DisplayIndex = 0
        DataGridViewCellStyle20.Name = "Col_Web_Monteur_Name"
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle1)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle2)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle3)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle4)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle5)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle6)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle7)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle8)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle9)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle10)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle11)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle12)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle13)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle14)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle15)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle16)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle17)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle18)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle19)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle20)
        Me.grdWarenkorb.EvrovanDGVEditColumns = Nothing
        Me.grdWarenkorb.EvrovanDGVRegistryKey = "ABA_Online_grdWarenkorb_Abgleich"
        Me.grdWarenkorb.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdWarenkorb.TabIndex = 12
        '
        'col_WEB_Verarbeiten
        '
        Me.col_WEB_Verarbeiten.DataPropertyName = "Abgleichen"
        Me.col_WEB_Verarbeiten.HeaderText = "Übertragen"
        Me.col_WEB_Verarbeiten.Name = "col_WEB_Verarbeiten"
        '
        'col_WEB_Status
        '
        Me.col_WEB_Status.DataPropertyName = "Status"
        Me.col_WEB_Status.HeaderText = "Status"
        Me.col_WEB_Status.Name = "col_WEB_Status"
        Me.col_WEB_Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_WEB_Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_WEB_Regie
        '
        Me.col_WEB_Regie.HeaderText = "Verarbeiten"
        Me.col_WEB_Regie.Name = "col_WEB_Regie"
        Me.col_WEB_Regie.Text = "Regie"
        Me.col_WEB_Regie.ToolTipText = "Ruft den aktullen Vorgang vom Webservice ab und öffnet das Regieprogramm"
        Me.col_WEB_Regie.UseColumnTextForButtonValue = True
        '
        'col_WEB_AnzahlDokumente
        '
        Me.col_WEB_AnzahlDokumente.DataPropertyName = "AnzahlDokumente"
        Me.col_WEB_AnzahlDokumente.HeaderText = "Dokumente"
        Me.col_WEB_AnzahlDokumente.Name = "col_WEB_AnzahlDokumente"
        Me.col_WEB_AnzahlDokumente.Width = 80
        '
        'col_WEB_Vorgang
        '
        Me.col_WEB_Vorgang.DataPropertyName = "Vorgang"
        Me.col_WEB_Vorgang.HeaderText = "Vorgang"
        Me.col_WEB_Vorgang.Name = "col_WEB_Vorgang"
        '
        'col_Web_Termin
        '
        Me.col_Web_Termin.DataPropertyName = "geplanterTermin"
        Me.col_Web_Termin.HeaderText = "Termin"
        Me.col_Web_Termin.Name = "col_Web_Termin"
        '
        'col_Web_Monteur
        '
        Me.col_Web_Monteur.DataPropertyName = "Monteur"
        Me.col_Web_Monteur.HeaderText = "Monteur"
        Me.col_Web_Monteur.Name = "col_Web_Monteur"
        Me.col_Web_Monteur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_WEB_AnlageDatum
        '
        Me.col_WEB_AnlageDatum.DataPropertyName = "Angelegt"
        Me.col_WEB_AnlageDatum.HeaderText = "Anlage"
        Me.col_WEB_AnlageDatum.Name = "col_WEB_AnlageDatum"
        Me.col_WEB_AnlageDatum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_WEB_Bezeichnung
        '
        Me.col_WEB_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.col_WEB_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_WEB_Bezeichnung.Name = "col_WEB_Bezeichnung"
        '
        'col_WEB_Arbeit_Name
        '
        Me.col_WEB_Arbeit_Name.DataPropertyName = "Arbeit_Name"
        Me.col_WEB_Arbeit_Name.HeaderText = "Arbeit_Name"
        Me.col_WEB_Arbeit_Name.Name = "col_WEB_Arbeit_Name"
        '
        'col_WEB_Arbeit_Straße
        '
        Me.col_WEB_Arbeit_Straße.DataPropertyName = "Arbeit_Straße"
        Me.col_WEB_Arbeit_Straße.HeaderText = "Arbeit_Straße"
        Me.col_WEB_Arbeit_Straße.Name = "col_WEB_Arbeit_Straße"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Arbeit_PLZ"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Arbeit_PLZ"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'col_WEB_Arbeit_Ort
        '
        Me.col_WEB_Arbeit_Ort.DataPropertyName = "Arbeit_Ort"
        Me.col_WEB_Arbeit_Ort.HeaderText = "Arbeit_Ort"
        Me.col_WEB_Arbeit_Ort.Name = "col_WEB_Arbeit_Ort"
        '
        'col_WEB_Arbeit_Telefon
        '
        Me.col_WEB_Arbeit_Telefon.DataPropertyName = "Arbeit_Telefon"
        Me.col_WEB_Arbeit_Telefon.HeaderText = "Arbeit_Telefon"
        Me.col_WEB_Arbeit_Telefon.Name = "col_WEB_Arbeit_Telefon"
        '
        'col_WEB_Arbeit_Handy
        '
        Me.col_WEB_Arbeit_Handy.DataPropertyName = "Arbeit_Handy"
        Me.col_WEB_Arbeit_Handy.HeaderText = "Arbeit_Handy"
        Me.col_WEB_Arbeit_Handy.Name = "col_WEB_Arbeit_Handy"
        '
        'col_Web_GeräteNummer
        '
        Me.col_Web_GeräteNummer.DataPropertyName = "Gerätenummer"
        Me.col_Web_GeräteNummer.HeaderText = "Mobiles Gerät"
        Me.col_Web_GeräteNummer.Name = "col_Web_GeräteNummer"
        Me.col_Web_GeräteNummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_WEB_LetzteÄnderung
        '
        Me.col_WEB_LetzteÄnderung.DataPropertyName = "Geändert"
        Me.col_WEB_LetzteÄnderung.HeaderText = "Änderung"
        Me.col_WEB_LetzteÄnderung.Name = "col_WEB_LetzteÄnderung"
        Me.col_WEB_LetzteÄnderung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_WEB_AuftragGUID
        '
        Me.col_WEB_AuftragGUID.DataPropertyName = "AuftragsGUID"
        Me.col_WEB_AuftragGUID.HeaderText = "AuftragGUID"
        Me.col_WEB_AuftragGUID.Name = "col_WEB_AuftragGUID"
        Me.col_WEB_AuftragGUID.Visible = False
        '
        'col_WEB_xmlGUID
        '
        Me.col_WEB_xmlGUID.DataPropertyName = "xmlGUID"
        Me.col_WEB_xmlGUID.HeaderText = "xmlGUID"
        Me.col_WEB_xmlGUID.Name = "col_WEB_xmlGUID"
        Me.col_WEB_xmlGUID.Visible = False
        '
        'col_WEB_ID
        '
        Me.col_WEB_ID.DataPropertyName = "ID"
        Me.col_WEB_ID.HeaderText = "ID"
        Me.col_WEB_ID.Name = "col_WEB_ID"
        Me.col_WEB_ID.Visible = False
        '
        'Col_Web_Monteur_Name
        '
        Me.Col_Web_Monteur_Name.DataPropertyName = "Monteur_Name"
        Me.Col_Web_Monteur_Name.HeaderText = "Monteur_Name"
        Me.Col_Web_Monteur_Name.Name = "Col_Web_Monteur_Name"
        Me.Col_Web_Monteur_Name.Visible = False
        '
        'clmKostenStelle_Web
        '
        Me.clmKostenStelle_Web.DataPropertyName = "Kostenstelle"
        Me.clmKostenStelle_Web.HeaderText = "Kostenstelle"
        Me.clmKostenStelle_Web.Name = "clmKostenStelle_Web"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.picAlle, Me.picErbracht, Me.picgesehen, Me.picNeue})
        Me.ShapeContainer1.Size = New System.Drawing.Size(609, 385)
        Me.ShapeContainer1.TabIndex = 29
        Me.ShapeContainer1.TabStop = False
        '
        'picAlle
        '
        Me.picAlle.BorderColor = System.Drawing.Color.Black
        Me.picAlle.FillColor = System.Drawing.Color.White
        Me.picAlle.FillGradientColor = System.Drawing.Color.White
        Me.picAlle.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.picAlle.Location = New System.Drawing.Point(66, 34)
        Me.picAlle.Name = "picAlle"
        Me.picAlle.Size = New System.Drawing.Size(12, 10)
        '
        'picErbracht
        '
        Me.picErbracht.BorderColor = System.Drawing.Color.Black
        Me.picErbracht.FillColor = System.Drawing.Color.LightGreen
        Me.picErbracht.FillGradientColor = System.Drawing.Color.LightGreen
        Me.picErbracht.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.picErbracht.Location = New System.Drawing.Point(47, 34)
        Me.picErbracht.Name = "picErbracht"
        Me.picErbracht.Size = New System.Drawing.Size(12, 10)
        '
        'picgesehen
        '
        Me.picgesehen.BorderColor = System.Drawing.Color.Black
        Me.picgesehen.FillColor = System.Drawing.Color.LightYellow
        Me.picgesehen.FillGradientColor = System.Drawing.Color.LightYellow
        Me.picgesehen.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.picgesehen.Location = New System.Drawing.Point(27, 34)
        Me.picgesehen.Name = "picgesehen"
        Me.picgesehen.Size = New System.Drawing.Size(12, 10)
        '
        'picNeue
        '
        Me.picNeue.BorderColor = System.Drawing.Color.Black
        Me.picNeue.FillColor = System.Drawing.Color.LightCoral
        Me.picNeue.FillGradientColor = System.Drawing.Color.LightCoral
        Me.picNeue.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.picNeue.Location = New System.Drawing.Point(7, 34)
        Me.picNeue.Name = "picNeue"
        Me.picNeue.Size = New System.Drawing.Size(12, 10)
        '
        'btnSortWEB
        '
        Me.btnSortWEB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSortWEB.Image = CType(resources.GetObject("btnSortWEB.Image"), System.Drawing.Image)
        Me.btnSortWEB.Location = New System.Drawing.Point(269, 3)
        Me.btnSortWEB.Name = "btnSortWEB"
        Me.btnSortWEB.Size = New System.Drawing.Size(26, 24)
        Me.btnSortWEB.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSortWEB.EvrovanClickOnEnter = False
        Me.btnSortWEB.EvrovanImageKey = "PfeilNachUnten"
        Me.btnSortWEB.TabIndex = 28
        Me.btnSortWEB.UseVisualStyleBackColor = True
        Me.btnSortWEB.Visible = False
        '
        'drpSortierung_WEB
        '
        Me.drpSortierung_WEB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpSortierung_WEB.FormattingEnabled = True
        Me.drpSortierung_WEB.Location = New System.Drawing.Point(179, 5)
        Me.drpSortierung_WEB.Name = "drpSortierung_WEB"
        Me.drpSortierung_WEB.Size = New System.Drawing.Size(130, 21)
        Me.drpSortierung_WEB.TabIndex = 27
        Me.drpSortierung_WEB.Visible = False
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnStart, Me.btnAnsichtAkt, Me.ToolStripSeparator4, Me.btnAufträgeAnzeigen, Me.btnArtikel, Me.btnAdressen, Me.btnMonteure, Me.btnTextbausteine, Me.btnWeitereDaten, Me.ToolStripSeparator6, Me.btnHistorie, Me.btnOnlineStundenübersicht, Me.ToolStripSeparator5, Me.btnGeräte, Me.btnEinstellungen, Me.btnAsync, Me.ToolStripSeparator2, Me.drpAbgleichRichtung, Me.lblStandort, Me.lblSelektionMonteur, Me.cbxSelektionMonteur, Me.lblSelektionKST, Me.cbxSelektionKst})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(1136, 58)
        Me.Menue.TabIndex = 11
        '
        'btnStart
        '
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStart.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(70, 55)
        Me.btnStart.Text = "Übertragen"
        Me.btnStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnStart.ToolTipText = "Sendet / Empfängt Aufträge"
        '
        'btnAnsichtAkt
        '
        Me.btnAnsichtAkt.Image = CType(resources.GetObject("btnAnsichtAkt.Image"), System.Drawing.Image)
        Me.btnAnsichtAkt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnsichtAkt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAnsichtAkt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnsichtAkt.Name = "btnAnsichtAkt"
        Me.btnAnsichtAkt.Size = New System.Drawing.Size(79, 55)
        Me.btnAnsichtAkt.Text = "Aktualisieren"
        Me.btnAnsichtAkt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnsichtAkt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAnsichtAkt.ToolTipText = "Die beiden Tabellen werden aktualisiert und neu angezeigt."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 58)
        '
        'btnAufträgeAnzeigen
        '
        Me.btnAufträgeAnzeigen.Image = CType(resources.GetObject("btnAufträgeAnzeigen.Image"), System.Drawing.Image)
        Me.btnAufträgeAnzeigen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAufträgeAnzeigen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAufträgeAnzeigen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAufträgeAnzeigen.Name = "btnAufträgeAnzeigen"
        Me.btnAufträgeAnzeigen.Size = New System.Drawing.Size(57, 55)
        Me.btnAufträgeAnzeigen.Text = "Aufträge"
        Me.btnAufträgeAnzeigen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAufträgeAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAufträgeAnzeigen.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'btnArtikel
        '
        Me.btnArtikel.Image = CType(resources.GetObject("btnArtikel.Image"), System.Drawing.Image)
        Me.btnArtikel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnArtikel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnArtikel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnArtikel.Name = "btnArtikel"
        Me.btnArtikel.Size = New System.Drawing.Size(45, 55)
        Me.btnArtikel.Text = "Artikel"
        Me.btnArtikel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnArtikel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnArtikel.ToolTipText = "Auswahl Artikel anzeigen"
        '
        'btnAdressen
        '
        Me.btnAdressen.Image = CType(resources.GetObject("btnAdressen.Image"), System.Drawing.Image)
        Me.btnAdressen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdressen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAdressen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdressen.Name = "btnAdressen"
        Me.btnAdressen.Size = New System.Drawing.Size(59, 55)
        Me.btnAdressen.Text = "Adressen"
        Me.btnAdressen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdressen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdressen.ToolTipText = "Auswahl Kundenadressen anzeigen"
        '
        'btnMonteure
        '
        Me.btnMonteure.Image = CType(resources.GetObject("btnMonteure.Image"), System.Drawing.Image)
        Me.btnMonteure.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMonteure.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMonteure.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMonteure.Name = "btnMonteure"
        Me.btnMonteure.Size = New System.Drawing.Size(56, 55)
        Me.btnMonteure.Text = "Personal"
        Me.btnMonteure.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMonteure.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMonteure.ToolTipText = "Auswahl Monteurdaten anzeigen"
        '
        'btnTextbausteine
        '
        Me.btnTextbausteine.Image = CType(resources.GetObject("btnTextbausteine.Image"), System.Drawing.Image)
        Me.btnTextbausteine.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTextbausteine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTextbausteine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTextbausteine.Name = "btnTextbausteine"
        Me.btnTextbausteine.Size = New System.Drawing.Size(38, 55)
        Me.btnTextbausteine.Text = "Texte"
        Me.btnTextbausteine.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTextbausteine.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTextbausteine.ToolTipText = "Auswahl Textbausteine anzeigen"
        '
        'btnWeitereDaten
        '
        Me.btnWeitereDaten.Image = CType(resources.GetObject("btnWeitereDaten.Image"), System.Drawing.Image)
        Me.btnWeitereDaten.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWeitereDaten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnWeitereDaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnWeitereDaten.Name = "btnWeitereDaten"
        Me.btnWeitereDaten.Size = New System.Drawing.Size(77, 55)
        Me.btnWeitereDaten.Text = "Logo / AGBs"
        Me.btnWeitereDaten.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWeitereDaten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnWeitereDaten.ToolTipText = "Logo / AGBs senden"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 58)
        '
        'btnHistorie
        '
        Me.btnHistorie.Image = CType(resources.GetObject("btnHistorie.Image"), System.Drawing.Image)
        Me.btnHistorie.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHistorie.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHistorie.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHistorie.Name = "btnHistorie"
        Me.btnHistorie.Size = New System.Drawing.Size(52, 55)
        Me.btnHistorie.Text = "Historie"
        Me.btnHistorie.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHistorie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHistorie.ToolTipText = "Übersicht empfangener Monteurstunden"
        Me.btnHistorie.Visible = False
        '
        'btnOnlineStundenübersicht
        '
        Me.btnOnlineStundenübersicht.Image = CType(resources.GetObject("btnOnlineStundenübersicht.Image"), System.Drawing.Image)
        Me.btnOnlineStundenübersicht.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOnlineStundenübersicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOnlineStundenübersicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOnlineStundenübersicht.Name = "btnOnlineStundenübersicht"
        Me.btnOnlineStundenübersicht.Size = New System.Drawing.Size(83, 55)
        Me.btnOnlineStundenübersicht.Text = "Stundenzettel"
        Me.btnOnlineStundenübersicht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOnlineStundenübersicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOnlineStundenübersicht.ToolTipText = "Zeigt die empfangenen Arbeitsstunden an"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 58)
        '
        'btnGeräte
        '
        Me.btnGeräte.Image = CType(resources.GetObject("btnGeräte.Image"), System.Drawing.Image)
        Me.btnGeräte.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeräte.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGeräte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGeräte.Name = "btnGeräte"
        Me.btnGeräte.Size = New System.Drawing.Size(45, 55)
        Me.btnGeräte.Text = "Geräte"
        Me.btnGeräte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeräte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGeräte.ToolTipText = "Mobile Geräte dem Monteur zuweisen"
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 55)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEinstellungen.ToolTipText = "WEB Service Vorgabewerte öffnen"
        '
        'btnAsync
        '
        Me.btnAsync.CheckOnClick = True
        Me.btnAsync.Image = CType(resources.GetObject("btnAsync.Image"), System.Drawing.Image)
        Me.btnAsync.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAsync.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAsync.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAsync.Name = "btnAsync"
        Me.btnAsync.Size = New System.Drawing.Size(91, 55)
        Me.btnAsync.Text = "Automatik: aus"
        Me.btnAsync.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAsync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAsync.ToolTipText = "Im Automatik Modus wird der Webservice automatisch aktualisiert"
        Me.btnAsync.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 58)
        '
        'drpAbgleichRichtung
        '
        Me.drpAbgleichRichtung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.drpAbgleichRichtung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.drpAbgleichRichtung.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drpAbgleichRichtung.Items.AddRange(New Object() {"Buero", "Notebook", "iPAD"})
        Me.drpAbgleichRichtung.MaxDropDownItems = 20
        Me.drpAbgleichRichtung.Name = "drpAbgleichRichtung"
        Me.drpAbgleichRichtung.Size = New System.Drawing.Size(92, 58)
        Me.drpAbgleichRichtung.Visible = False
        '
        'lblStandort
        '
        Me.lblStandort.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblStandort.BackColor = System.Drawing.Color.Transparent
        Me.lblStandort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.lblStandort.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblStandort.Enabled = False
        Me.lblStandort.Name = "lblStandort"
        Me.lblStandort.Size = New System.Drawing.Size(105, 55)
        Me.lblStandort.Text = "Aktueller Standort:"
        Me.lblStandort.Visible = False
        Me.lblStandort.VisitedLinkColor = System.Drawing.Color.White
        '
        'lblSelektionMonteur
        '
        Me.lblSelektionMonteur.Name = "lblSelektionMonteur"
        Me.lblSelektionMonteur.Size = New System.Drawing.Size(53, 55)
        Me.lblSelektionMonteur.Text = "Monteur"
        '
        'cbxSelektionMonteur
        '
        Me.cbxSelektionMonteur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSelektionMonteur.Name = "cbxSelektionMonteur"
        Me.cbxSelektionMonteur.Size = New System.Drawing.Size(121, 23)
        '
        'lblSelektionKST
        '
        Me.lblSelektionKST.Name = "lblSelektionKST"
        Me.lblSelektionKST.Size = New System.Drawing.Size(70, 15)
        Me.lblSelektionKST.Text = "Kostenstelle"
        '
        'cbxSelektionKst
        '
        Me.cbxSelektionKst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSelektionKst.MaxDropDownItems = 20
        Me.cbxSelektionKst.Name = "cbxSelektionKst"
        Me.cbxSelektionKst.Size = New System.Drawing.Size(121, 23)
        '
        'BSAuftrag
        '
        '
        'BSWaren
        '
        '
        'BSAuftragErhalten
        '
        '
        'Warenkorb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1136, 470)
        Me.Controls.Add(Me.tbxStatusZeile)
        Me.Controls.Add(Me.subForm)
        Me.Controls.Add(Me.splitWarenkorb)
        Me.Controls.Add(Me.Menue)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Warenkorb"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.splitWarenkorb.Panel1.ResumeLayout(False)
        Me.splitWarenkorb.Panel1.PerformLayout()
        Me.splitWarenkorb.Panel2.ResumeLayout(False)
        Me.splitWarenkorb.Panel2.PerformLayout()
        CType(Me.splitWarenkorb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitWarenkorb.ResumeLayout(False)
        Me.tablokaleAufträge.ResumeLayout(False)
        Me.tabSenden.ResumeLayout(False)
        CType(Me.grdAufträge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAufträge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAufträge.ResumeLayout(False)
        Me.bNavAufträge.PerformLayout()
        Me.tabErhalten.ResumeLayout(False)
        CType(Me.bnavAufträgeErhalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnavAufträgeErhalten.ResumeLayout(False)
        Me.bnavAufträgeErhalten.PerformLayout()
        CType(Me.grdAufträgeErhalten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavWarenkorb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWarenkorb.ResumeLayout(False)
        Me.bNavWarenkorb.PerformLayout()
        CType(Me.grdWarenkorb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        CType(Me.BSAuftrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSWaren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSAuftragErhalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
