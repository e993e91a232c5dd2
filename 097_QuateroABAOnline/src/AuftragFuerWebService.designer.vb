Partial Class AuftragFuerWebService
    Inherits Quatero.Basis.Forms.EvrovanForm

    ' Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    ' Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    ' Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AuftragFuerWebService))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbxEmail_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxOrt_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxTelefon_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxPLZ_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxLand_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxStraße_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxName3_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAnrede_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxName2_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxName1_B = New Quatero.Controls.EvrovanTextBox()
        Me.tbxEmail = New Quatero.Controls.EvrovanTextBox()
        Me.tbxOrt = New Quatero.Controls.EvrovanTextBox()
        Me.tbxTelefon = New Quatero.Controls.EvrovanTextBox()
        Me.tbxPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.tbxLand = New Quatero.Controls.EvrovanTextBox()
        Me.tbxStraße = New Quatero.Controls.EvrovanTextBox()
        Me.tbxName3 = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAnrede = New Quatero.Controls.EvrovanTextBox()
        Me.tbxName2 = New Quatero.Controls.EvrovanTextBox()
        Me.tbxName1 = New Quatero.Controls.EvrovanTextBox()
        Me.tbxMenge = New Quatero.Controls.EvrovanTextBox()
        Me.btnArtikelzuAuftrag = New Quatero.Controls.EvrovanButton()
        Me.tbxVk = New Quatero.Controls.EvrovanTextBox()
        Me.tbxText2 = New Quatero.Controls.EvrovanTextBox()
        Me.btnBearbeitenAdr_Baustelle = New System.Windows.Forms.Button()
        Me.btnPlusAdr_Baustelle = New Quatero.Controls.EvrovanButton()
        Me.btnBearbeitenAdr_Rechnung = New System.Windows.Forms.Button()
        Me.btnPlusAdr_Rechnung = New Quatero.Controls.EvrovanButton()
        Me.btnSenden = New System.Windows.Forms.Button()
        Me.btnDokumente = New Quatero.Controls.EvrovanButton()
        Me.btnBaustelleFelderLöschen = New System.Windows.Forms.Button()
        Me.btnBRechnungFelderLöschen = New System.Windows.Forms.Button()
        Me.btnArbeitenDazu = New Quatero.Controls.EvrovanButton()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.tbxBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.tbxText1 = New Quatero.Controls.EvrovanTextBox()
        Me.btnTerminanfrage = New System.Windows.Forms.Button()
        Me.btnFelderLeer = New Quatero.Controls.EvrovanButton()
        Me.tbxVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.btnAdresseSuchen_B = New Quatero.Controls.EvrovanButton()
        Me.btnAdresseSuchen_R = New Quatero.Controls.EvrovanButton()
        Me.btnArbeitenDazu2 = New Quatero.Controls.EvrovanButton()
        Me.btnArtikelSuchen = New Quatero.Controls.EvrovanButton()
        Me.tbxSuchBegriff = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.cmbArtikelArt = New Quatero.Controls.EvrovanComboBox()
        Me.cbxMengeneinheit = New Quatero.Controls.EvrovanComboBox()
        Me.btnUGLDateiAuswählen = New Quatero.Controls.EvrovanButton()
        Me.btnAusstattungPlus = New Quatero.Controls.EvrovanButton()
        Me.btnAusstattungMinus = New Quatero.Controls.EvrovanButton()
        Me.btnMesswerteDazu = New Quatero.Controls.EvrovanButton()
        Me.btnRückgängigAusstattung = New Quatero.Controls.EvrovanButton()
        Me.btnRückgängigMesswerte = New Quatero.Controls.EvrovanButton()
        Me.tbxText3 = New Quatero.Controls.EvrovanTextBox()
        Me.BsAufträge = New System.Windows.Forms.BindingSource(Me.components)
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnAufträgeEinblenden = New System.Windows.Forms.ToolStripButton()
        Me.btnDirektEmpfangen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDirektSenden = New System.Windows.Forms.ToolStripButton()
        Me.btnSendenTeil = New System.Windows.Forms.ToolStripButton()
        Me.btnSendenDokumente = New System.Windows.Forms.ToolStripButton()
        Me.strSepAbgelehnt = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAblehnen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPostAusgang = New System.Windows.Forms.ToolStripButton()
        Me.btnAufträgeAbgleich = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDrucken = New System.Windows.Forms.ToolStripButton()
        Me.btnExport = New System.Windows.Forms.ToolStripButton()
        Me.btnAgbs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.drpAbgleichRichtung = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.btnSucheLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnBearbeiten = New System.Windows.Forms.Button()
        Me.bNavAufträge = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAuftragDazu = New Quatero.Controls.EvrovanButton()
        Me.grdAufträge = New Quatero.Controls.EvrovanDataGridView()
        Me.tbxAdressInfoZeile = New Quatero.Controls.EvrovanTextBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabAuftrag = New System.Windows.Forms.TabPage()
        Me.grpBaustellenAdresse = New Quatero.Controls.EvrovanGroupBox()
        Me.tbx_BaustelleSuchName = New System.Windows.Forms.TextBox()
        Me.tbx_BaustelleNr = New System.Windows.Forms.TextBox()
        Me.EvrovanLabel21 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel20 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel19 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel18 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel17 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btnBaustelleGleichRgAdr = New Quatero.Controls.EvrovanButton()
        Me.grpRechnungsAdresse = New Quatero.Controls.EvrovanGroupBox()
        Me.tbx_RechnungSuchName = New System.Windows.Forms.TextBox()
        Me.tbx_RechnungNr = New System.Windows.Forms.TextBox()
        Me.EvrovanLabel27 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel28 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel29 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel30 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel31 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel32 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel24 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel25 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel22 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel26 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel23 = New Quatero.Controls.evrovanLabel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnDoks_Büro = New System.Windows.Forms.Button()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.tbxErteiltDurch = New Quatero.Controls.EvrovanTextBox()
        Me.cbxMobilesGerät = New Quatero.Controls.EvrovanComboBox()
        Me.lblStatus = New Quatero.Controls.evrovanLabel()
        Me.cmbStatus = New Quatero.Controls.EvrovanComboBox()
        Me.datZeit = New Quatero.Controls.ctlDatumEingabe()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.tbxAuszuführendeArbeiten = New Quatero.Controls.EvrovanTextBox()
        Me.cboAuszuführendeArbeiten = New Quatero.Controls.EvrovanMCComboBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.datErteiltAm = New Quatero.Controls.ctlDatumEingabe()
        Me.datTermin = New Quatero.Controls.ctlDatumEingabe()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.tabReport = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnDoks_Note = New System.Windows.Forms.Button()
        Me.EvrovanLabel33 = New Quatero.Controls.evrovanLabel()
        Me.cboAusgeführteArbeiten = New Quatero.Controls.EvrovanMCComboBox()
        Me.tbxAusgeführteArbeiten = New Quatero.Controls.EvrovanTextBox()
        Me.TabPositionen = New System.Windows.Forms.TabPage()
        Me.grpPositionen = New Quatero.Controls.EvrovanGroupBox()
        Me.grpArtikelDaten = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxLangtext = New Quatero.Controls.Evrovan_RichTextBox()
        Me.tbxID = New Quatero.Controls.EvrovanTextBox()
        Me.tbxArtikelNummer = New Quatero.Controls.EvrovanTextBox()
        Me.tbxRevNummer = New Quatero.Controls.EvrovanTextBox()
        Me.HKZ = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.lblVK = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.lblKurztext = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.tabStunden = New System.Windows.Forms.TabPage()
        Me.subFrmStunden = New Quatero.Controls.SubFormHolder()
        Me.tabInfos = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox7 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel34 = New Quatero.Controls.evrovanLabel()
        Me.lblAusstattung = New Quatero.Controls.evrovanLabel()
        Me.lblMesswerte = New Quatero.Controls.evrovanLabel()
        Me.tbxMesswerte = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAusstattung = New Quatero.Controls.EvrovanTextBox()
        Me.tbxHistorie = New Quatero.Controls.EvrovanTextBox()
        Me.tabBemerkung = New System.Windows.Forms.TabPage()
        Me.tbxBeschreibung = New Quatero.Controls.EvrovanTextBox()
        Me.TabAusstattung = New System.Windows.Forms.TabPage()
        Me.bNavAusstattung = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdAusstattung = New Quatero.Controls.EvrovanDataGridView()
        Me.lblKeineAusstattung = New System.Windows.Forms.Label()
        Me.TabMesswerte = New System.Windows.Forms.TabPage()
        Me.bNavMesswerte = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdMesswerte = New Quatero.Controls.EvrovanDataGridView()
        Me.colDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmMesswertID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBaumID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBrennstoff = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmAbgasTemperatur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRaumtemperatur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmKohlendioxyd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSauerstoff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRußzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmKohlenmonoxyd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStickstoffmonoxyd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbgasverlust = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmWirkungsgrad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeld24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblKeineMesswerte = New System.Windows.Forms.Label()
        Me.tbxStatusZeile = New Quatero.Controls.EvrovanTextBox()
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.BSAusstattung = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsMesswerte = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.BsAufträge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menue.SuspendLayout()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.bNavAufträge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAufträge.SuspendLayout()
        CType(Me.grdAufträge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabs.SuspendLayout()
        Me.tabAuftrag.SuspendLayout()
        Me.grpBaustellenAdresse.SuspendLayout()
        Me.grpRechnungsAdresse.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.tabReport.SuspendLayout()
        Me.EvrovanGroupBox6.SuspendLayout()
        Me.TabPositionen.SuspendLayout()
        Me.grpPositionen.SuspendLayout()
        Me.grpArtikelDaten.SuspendLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStunden.SuspendLayout()
        Me.tabInfos.SuspendLayout()
        Me.EvrovanGroupBox7.SuspendLayout()
        Me.tabBemerkung.SuspendLayout()
        Me.TabAusstattung.SuspendLayout()
        CType(Me.bNavAusstattung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAusstattung.SuspendLayout()
        CType(Me.grdAusstattung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMesswerte.SuspendLayout()
        CType(Me.bNavMesswerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavMesswerte.SuspendLayout()
        CType(Me.grdMesswerte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSAusstattung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsMesswerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbxEmail_B
        '
        Me.tbxEmail_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxEmail_B.Location = New System.Drawing.Point(155, 254)
        Me.tbxEmail_B.Name = "tbxEmail_B"
        Me.tbxEmail_B.Size = New System.Drawing.Size(198, 20)
        Me.tbxEmail_B.EvrovanDataBoundProzentBox = False
        Me.tbxEmail_B.EvrovanFormatEnabled = False
        Me.tbxEmail_B.EvrovanFormatString = "#,##0.00"
        Me.tbxEmail_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxEmail_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEmail_B.EvrovanOnFocusTextSelected = False
        Me.tbxEmail_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEmail_B.EvrovanProzentText = "0,00000"
        Me.tbxEmail_B.EvrovanSetDefaultValue = True
        Me.tbxEmail_B.EvrovanWinContextMenuEnabled = True
        Me.tbxEmail_B.TabIndex = 10
        Me.tbxEmail_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxEmail_B, "Email")
        '
        'tbxOrt_B
        '
        Me.tbxOrt_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxOrt_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOrt_B.Location = New System.Drawing.Point(116, 208)
        Me.tbxOrt_B.Name = "tbxOrt_B"
        Me.tbxOrt_B.Size = New System.Drawing.Size(237, 22)
        Me.tbxOrt_B.EvrovanDataBoundProzentBox = False
        Me.tbxOrt_B.EvrovanFormatEnabled = False
        Me.tbxOrt_B.EvrovanFormatString = "#,##0.00"
        Me.tbxOrt_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxOrt_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxOrt_B.EvrovanOnFocusTextSelected = False
        Me.tbxOrt_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxOrt_B.EvrovanProzentText = "0,00000"
        Me.tbxOrt_B.EvrovanSetDefaultValue = True
        Me.tbxOrt_B.EvrovanWinContextMenuEnabled = True
        Me.tbxOrt_B.TabIndex = 8
        Me.tbxOrt_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxOrt_B, "Ort")
        '
        'tbxTelefon_B
        '
        Me.tbxTelefon_B.Location = New System.Drawing.Point(6, 254)
        Me.tbxTelefon_B.Name = "tbxTelefon_B"
        Me.tbxTelefon_B.Size = New System.Drawing.Size(143, 20)
        Me.tbxTelefon_B.EvrovanDataBoundProzentBox = False
        Me.tbxTelefon_B.EvrovanFormatEnabled = False
        Me.tbxTelefon_B.EvrovanFormatString = "#,##0.00"
        Me.tbxTelefon_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxTelefon_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxTelefon_B.EvrovanOnFocusTextSelected = False
        Me.tbxTelefon_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxTelefon_B.EvrovanProzentText = "0,00000"
        Me.tbxTelefon_B.EvrovanSetDefaultValue = True
        Me.tbxTelefon_B.EvrovanWinContextMenuEnabled = True
        Me.tbxTelefon_B.TabIndex = 9
        Me.tbxTelefon_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxTelefon_B, "Telefon")
        '
        'tbxPLZ_B
        '
        Me.tbxPLZ_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPLZ_B.Location = New System.Drawing.Point(41, 208)
        Me.tbxPLZ_B.Name = "tbxPLZ_B"
        Me.tbxPLZ_B.Size = New System.Drawing.Size(69, 22)
        Me.tbxPLZ_B.EvrovanDataBoundProzentBox = False
        Me.tbxPLZ_B.EvrovanFormatEnabled = False
        Me.tbxPLZ_B.EvrovanFormatString = "#,##0.00"
        Me.tbxPLZ_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPLZ_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPLZ_B.EvrovanOnFocusTextSelected = False
        Me.tbxPLZ_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPLZ_B.EvrovanProzentText = "0,00000"
        Me.tbxPLZ_B.EvrovanSetDefaultValue = True
        Me.tbxPLZ_B.EvrovanWinContextMenuEnabled = True
        Me.tbxPLZ_B.TabIndex = 7
        Me.tbxPLZ_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxPLZ_B, "PLZ")
        '
        'tbxLand_B
        '
        Me.tbxLand_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLand_B.Location = New System.Drawing.Point(6, 208)
        Me.tbxLand_B.Name = "tbxLand_B"
        Me.tbxLand_B.Size = New System.Drawing.Size(29, 22)
        Me.tbxLand_B.EvrovanDataBoundProzentBox = False
        Me.tbxLand_B.EvrovanFormatEnabled = False
        Me.tbxLand_B.EvrovanFormatString = "#,##0.00"
        Me.tbxLand_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLand_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLand_B.EvrovanOnFocusTextSelected = False
        Me.tbxLand_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLand_B.EvrovanProzentText = "0,00000"
        Me.tbxLand_B.EvrovanSetDefaultValue = True
        Me.tbxLand_B.EvrovanWinContextMenuEnabled = True
        Me.tbxLand_B.TabIndex = 6
        Me.tbxLand_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxLand_B, "Land")
        '
        'tbxStraße_B
        '
        Me.tbxStraße_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStraße_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStraße_B.Location = New System.Drawing.Point(116, 158)
        Me.tbxStraße_B.Name = "tbxStraße_B"
        Me.tbxStraße_B.Size = New System.Drawing.Size(237, 22)
        Me.tbxStraße_B.EvrovanDataBoundProzentBox = False
        Me.tbxStraße_B.EvrovanFormatEnabled = False
        Me.tbxStraße_B.EvrovanFormatString = "#,##0.00"
        Me.tbxStraße_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStraße_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStraße_B.EvrovanOnFocusTextSelected = False
        Me.tbxStraße_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStraße_B.EvrovanProzentText = "0,00000"
        Me.tbxStraße_B.EvrovanSetDefaultValue = True
        Me.tbxStraße_B.EvrovanWinContextMenuEnabled = True
        Me.tbxStraße_B.TabIndex = 5
        Me.tbxStraße_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxStraße_B, "Straße")
        '
        'tbxName3_B
        '
        Me.tbxName3_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName3_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName3_B.Location = New System.Drawing.Point(116, 130)
        Me.tbxName3_B.Name = "tbxName3_B"
        Me.tbxName3_B.Size = New System.Drawing.Size(237, 22)
        Me.tbxName3_B.EvrovanDataBoundProzentBox = False
        Me.tbxName3_B.EvrovanFormatEnabled = False
        Me.tbxName3_B.EvrovanFormatString = "#,##0.00"
        Me.tbxName3_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName3_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName3_B.EvrovanOnFocusTextSelected = False
        Me.tbxName3_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName3_B.EvrovanProzentText = "0,00000"
        Me.tbxName3_B.EvrovanSetDefaultValue = True
        Me.tbxName3_B.EvrovanWinContextMenuEnabled = True
        Me.tbxName3_B.TabIndex = 4
        Me.tbxName3_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxName3_B, "Name3")
        '
        'tbxAnrede_B
        '
        Me.tbxAnrede_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAnrede_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAnrede_B.Location = New System.Drawing.Point(116, 44)
        Me.tbxAnrede_B.Name = "tbxAnrede_B"
        Me.tbxAnrede_B.Size = New System.Drawing.Size(237, 22)
        Me.tbxAnrede_B.EvrovanDataBoundProzentBox = False
        Me.tbxAnrede_B.EvrovanFormatEnabled = False
        Me.tbxAnrede_B.EvrovanFormatString = "#,##0.00"
        Me.tbxAnrede_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAnrede_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAnrede_B.EvrovanOnFocusTextSelected = False
        Me.tbxAnrede_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAnrede_B.EvrovanProzentText = "0,00000"
        Me.tbxAnrede_B.EvrovanSetDefaultValue = True
        Me.tbxAnrede_B.EvrovanWinContextMenuEnabled = True
        Me.tbxAnrede_B.TabIndex = 1
        Me.tbxAnrede_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxAnrede_B, "Anrede")
        '
        'tbxName2_B
        '
        Me.tbxName2_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName2_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName2_B.Location = New System.Drawing.Point(116, 102)
        Me.tbxName2_B.Name = "tbxName2_B"
        Me.tbxName2_B.Size = New System.Drawing.Size(237, 22)
        Me.tbxName2_B.EvrovanDataBoundProzentBox = False
        Me.tbxName2_B.EvrovanFormatEnabled = False
        Me.tbxName2_B.EvrovanFormatString = "#,##0.00"
        Me.tbxName2_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName2_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName2_B.EvrovanOnFocusTextSelected = False
        Me.tbxName2_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName2_B.EvrovanProzentText = "0,00000"
        Me.tbxName2_B.EvrovanSetDefaultValue = True
        Me.tbxName2_B.EvrovanWinContextMenuEnabled = True
        Me.tbxName2_B.TabIndex = 3
        Me.tbxName2_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxName2_B, "Name2")
        '
        'tbxName1_B
        '
        Me.tbxName1_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName1_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName1_B.Location = New System.Drawing.Point(116, 74)
        Me.tbxName1_B.Name = "tbxName1_B"
        Me.tbxName1_B.Size = New System.Drawing.Size(237, 22)
        Me.tbxName1_B.EvrovanDataBoundProzentBox = False
        Me.tbxName1_B.EvrovanFormatEnabled = False
        Me.tbxName1_B.EvrovanFormatString = "#,##0.00"
        Me.tbxName1_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName1_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName1_B.EvrovanOnFocusTextSelected = False
        Me.tbxName1_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName1_B.EvrovanProzentText = "0,00000"
        Me.tbxName1_B.EvrovanSetDefaultValue = True
        Me.tbxName1_B.EvrovanWinContextMenuEnabled = True
        Me.tbxName1_B.TabIndex = 2
        Me.tbxName1_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxName1_B, "Name1")
        '
        'tbxEmail
        '
        Me.tbxEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxEmail.Location = New System.Drawing.Point(165, 254)
        Me.tbxEmail.Name = "tbxEmail"
        Me.tbxEmail.Size = New System.Drawing.Size(195, 20)
        Me.tbxEmail.EvrovanDataBoundProzentBox = False
        Me.tbxEmail.EvrovanFormatEnabled = False
        Me.tbxEmail.EvrovanFormatString = "#,##0.00"
        Me.tbxEmail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxEmail.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEmail.EvrovanOnFocusTextSelected = False
        Me.tbxEmail.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEmail.EvrovanProzentText = "0,00000"
        Me.tbxEmail.EvrovanSetDefaultValue = True
        Me.tbxEmail.EvrovanWinContextMenuEnabled = True
        Me.tbxEmail.TabIndex = 10
        Me.tbxEmail.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxEmail, "Email")
        '
        'tbxOrt
        '
        Me.tbxOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOrt.Location = New System.Drawing.Point(122, 208)
        Me.tbxOrt.Name = "tbxOrt"
        Me.tbxOrt.Size = New System.Drawing.Size(237, 22)
        Me.tbxOrt.EvrovanDataBoundProzentBox = False
        Me.tbxOrt.EvrovanFormatEnabled = False
        Me.tbxOrt.EvrovanFormatString = "#,##0.00"
        Me.tbxOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxOrt.EvrovanOnFocusTextSelected = False
        Me.tbxOrt.EvrovanProzentAusgabeAktivieren = False
        Me.tbxOrt.EvrovanProzentText = "0,00000"
        Me.tbxOrt.EvrovanSetDefaultValue = True
        Me.tbxOrt.EvrovanWinContextMenuEnabled = True
        Me.tbxOrt.TabIndex = 8
        Me.tbxOrt.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxOrt, "Ort")
        '
        'tbxTelefon
        '
        Me.tbxTelefon.Location = New System.Drawing.Point(16, 254)
        Me.tbxTelefon.Name = "tbxTelefon"
        Me.tbxTelefon.Size = New System.Drawing.Size(143, 20)
        Me.tbxTelefon.EvrovanDataBoundProzentBox = False
        Me.tbxTelefon.EvrovanFormatEnabled = False
        Me.tbxTelefon.EvrovanFormatString = "#,##0.00"
        Me.tbxTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxTelefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxTelefon.EvrovanOnFocusTextSelected = False
        Me.tbxTelefon.EvrovanProzentAusgabeAktivieren = False
        Me.tbxTelefon.EvrovanProzentText = "0,00000"
        Me.tbxTelefon.EvrovanSetDefaultValue = True
        Me.tbxTelefon.EvrovanWinContextMenuEnabled = True
        Me.tbxTelefon.TabIndex = 9
        Me.tbxTelefon.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxTelefon, "Telefon")
        '
        'tbxPLZ
        '
        Me.tbxPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPLZ.Location = New System.Drawing.Point(51, 208)
        Me.tbxPLZ.Name = "tbxPLZ"
        Me.tbxPLZ.Size = New System.Drawing.Size(62, 22)
        Me.tbxPLZ.EvrovanDataBoundProzentBox = False
        Me.tbxPLZ.EvrovanFormatEnabled = False
        Me.tbxPLZ.EvrovanFormatString = "#,##0.00"
        Me.tbxPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPLZ.EvrovanOnFocusTextSelected = False
        Me.tbxPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPLZ.EvrovanProzentText = "0,00000"
        Me.tbxPLZ.EvrovanSetDefaultValue = True
        Me.tbxPLZ.EvrovanWinContextMenuEnabled = True
        Me.tbxPLZ.TabIndex = 7
        Me.tbxPLZ.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxPLZ, "PLZ")
        '
        'tbxLand
        '
        Me.tbxLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLand.Location = New System.Drawing.Point(16, 208)
        Me.tbxLand.Name = "tbxLand"
        Me.tbxLand.Size = New System.Drawing.Size(29, 22)
        Me.tbxLand.EvrovanDataBoundProzentBox = False
        Me.tbxLand.EvrovanFormatEnabled = False
        Me.tbxLand.EvrovanFormatString = "#,##0.00"
        Me.tbxLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLand.EvrovanOnFocusTextSelected = False
        Me.tbxLand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLand.EvrovanProzentText = "0,00000"
        Me.tbxLand.EvrovanSetDefaultValue = True
        Me.tbxLand.EvrovanWinContextMenuEnabled = True
        Me.tbxLand.TabIndex = 6
        Me.tbxLand.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxLand, "Land")
        '
        'tbxStraße
        '
        Me.tbxStraße.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStraße.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStraße.Location = New System.Drawing.Point(123, 158)
        Me.tbxStraße.Name = "tbxStraße"
        Me.tbxStraße.Size = New System.Drawing.Size(237, 22)
        Me.tbxStraße.EvrovanDataBoundProzentBox = False
        Me.tbxStraße.EvrovanFormatEnabled = False
        Me.tbxStraße.EvrovanFormatString = "#,##0.00"
        Me.tbxStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStraße.EvrovanOnFocusTextSelected = False
        Me.tbxStraße.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStraße.EvrovanProzentText = "0,00000"
        Me.tbxStraße.EvrovanSetDefaultValue = True
        Me.tbxStraße.EvrovanWinContextMenuEnabled = True
        Me.tbxStraße.TabIndex = 5
        Me.tbxStraße.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxStraße, "Straße")
        '
        'tbxName3
        '
        Me.tbxName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName3.Location = New System.Drawing.Point(123, 130)
        Me.tbxName3.Name = "tbxName3"
        Me.tbxName3.Size = New System.Drawing.Size(237, 22)
        Me.tbxName3.EvrovanDataBoundProzentBox = False
        Me.tbxName3.EvrovanFormatEnabled = False
        Me.tbxName3.EvrovanFormatString = "#,##0.00"
        Me.tbxName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName3.EvrovanOnFocusTextSelected = False
        Me.tbxName3.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName3.EvrovanProzentText = "0,00000"
        Me.tbxName3.EvrovanSetDefaultValue = True
        Me.tbxName3.EvrovanWinContextMenuEnabled = True
        Me.tbxName3.TabIndex = 4
        Me.tbxName3.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxName3, "Name3")
        '
        'tbxAnrede
        '
        Me.tbxAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAnrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAnrede.Location = New System.Drawing.Point(123, 46)
        Me.tbxAnrede.Name = "tbxAnrede"
        Me.tbxAnrede.Size = New System.Drawing.Size(237, 22)
        Me.tbxAnrede.EvrovanDataBoundProzentBox = False
        Me.tbxAnrede.EvrovanFormatEnabled = False
        Me.tbxAnrede.EvrovanFormatString = "#,##0.00"
        Me.tbxAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAnrede.EvrovanOnFocusTextSelected = False
        Me.tbxAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAnrede.EvrovanProzentText = "0,00000"
        Me.tbxAnrede.EvrovanSetDefaultValue = True
        Me.tbxAnrede.EvrovanWinContextMenuEnabled = True
        Me.tbxAnrede.TabIndex = 1
        Me.tbxAnrede.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxAnrede, "Anrede")
        '
        'tbxName2
        '
        Me.tbxName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName2.Location = New System.Drawing.Point(123, 102)
        Me.tbxName2.Name = "tbxName2"
        Me.tbxName2.Size = New System.Drawing.Size(237, 22)
        Me.tbxName2.EvrovanDataBoundProzentBox = False
        Me.tbxName2.EvrovanFormatEnabled = False
        Me.tbxName2.EvrovanFormatString = "#,##0.00"
        Me.tbxName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName2.EvrovanOnFocusTextSelected = False
        Me.tbxName2.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName2.EvrovanProzentText = "0,00000"
        Me.tbxName2.EvrovanSetDefaultValue = True
        Me.tbxName2.EvrovanWinContextMenuEnabled = True
        Me.tbxName2.TabIndex = 3
        Me.tbxName2.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxName2, "Name2")
        '
        'tbxName1
        '
        Me.tbxName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName1.Location = New System.Drawing.Point(123, 74)
        Me.tbxName1.Name = "tbxName1"
        Me.tbxName1.Size = New System.Drawing.Size(237, 22)
        Me.tbxName1.EvrovanDataBoundProzentBox = False
        Me.tbxName1.EvrovanFormatEnabled = False
        Me.tbxName1.EvrovanFormatString = "#,##0.00"
        Me.tbxName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName1.EvrovanOnFocusTextSelected = False
        Me.tbxName1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName1.EvrovanProzentText = "0,00000"
        Me.tbxName1.EvrovanSetDefaultValue = True
        Me.tbxName1.EvrovanWinContextMenuEnabled = True
        Me.tbxName1.TabIndex = 2
        Me.tbxName1.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxName1, "Name1")
        '
        'tbxMenge
        '
        Me.tbxMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxMenge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxMenge.Location = New System.Drawing.Point(17, 39)
        Me.tbxMenge.Name = "tbxMenge"
        Me.tbxMenge.Size = New System.Drawing.Size(58, 22)
        Me.tbxMenge.EvrovanDataBoundProzentBox = False
        Me.tbxMenge.EvrovanFormatEnabled = True
        Me.tbxMenge.EvrovanFormatString = "#,##0.00"
        Me.tbxMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMenge.EvrovanOnFocusTextSelected = False
        Me.tbxMenge.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMenge.EvrovanProzentText = "0,00000"
        Me.tbxMenge.EvrovanSetDefaultValue = True
        Me.tbxMenge.EvrovanWinContextMenuEnabled = True
        Me.tbxMenge.TabIndex = 0
        Me.tbxMenge.Tag = "PositionsDaten"
        Me.tbxMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.tbxMenge, "Menge")
        '
        'btnArtikelzuAuftrag
        '
        Me.btnArtikelzuAuftrag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnArtikelzuAuftrag.Image = CType(resources.GetObject("btnArtikelzuAuftrag.Image"), System.Drawing.Image)
        Me.btnArtikelzuAuftrag.Location = New System.Drawing.Point(48, 68)
        Me.btnArtikelzuAuftrag.Name = "btnArtikelzuAuftrag"
        Me.btnArtikelzuAuftrag.Size = New System.Drawing.Size(26, 24)
        Me.btnArtikelzuAuftrag.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnArtikelzuAuftrag.EvrovanClickOnEnter = False
        Me.btnArtikelzuAuftrag.EvrovanImageKey = "Plus"
        Me.btnArtikelzuAuftrag.TabIndex = 6
        Me.btnArtikelzuAuftrag.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.btnArtikelzuAuftrag, "Der eingebene Artikel wird dem aktuellen Auftrag zugeordnet und mit auf den Webse" & _
        "rvice übertragen")
        Me.btnArtikelzuAuftrag.UseVisualStyleBackColor = True
        '
        'tbxVk
        '
        Me.tbxVk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxVk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxVk.Location = New System.Drawing.Point(605, 38)
        Me.tbxVk.Name = "tbxVk"
        Me.tbxVk.Size = New System.Drawing.Size(88, 22)
        Me.tbxVk.EvrovanDataBoundProzentBox = False
        Me.tbxVk.EvrovanFormatEnabled = False
        Me.tbxVk.EvrovanFormatString = "#,##0.00"
        Me.tbxVk.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxVk.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVk.EvrovanOnFocusTextSelected = False
        Me.tbxVk.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVk.EvrovanProzentText = "0,00000"
        Me.tbxVk.EvrovanSetDefaultValue = True
        Me.tbxVk.EvrovanWinContextMenuEnabled = True
        Me.tbxVk.TabIndex = 5
        Me.tbxVk.Tag = "PositionsDaten"
        Me.tbxVk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.tbxVk, "Verkaufspreis")
        '
        'tbxText2
        '
        Me.tbxText2.AcceptsTab = True
        Me.tbxText2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxText2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxText2.Location = New System.Drawing.Point(209, 67)
        Me.tbxText2.Name = "tbxText2"
        Me.tbxText2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbxText2.Size = New System.Drawing.Size(338, 22)
        Me.tbxText2.EvrovanDataBoundProzentBox = False
        Me.tbxText2.EvrovanFormatEnabled = False
        Me.tbxText2.EvrovanFormatString = "#,##0.00"
        Me.tbxText2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxText2.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxText2.EvrovanOnFocusTextSelected = False
        Me.tbxText2.EvrovanProzentAusgabeAktivieren = False
        Me.tbxText2.EvrovanProzentText = "0,00000"
        Me.tbxText2.EvrovanSetDefaultValue = True
        Me.tbxText2.EvrovanWinContextMenuEnabled = True
        Me.tbxText2.TabIndex = 3
        Me.tbxText2.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.tbxText2, "Kurztext 2")
        '
        'btnBearbeitenAdr_Baustelle
        '
        Me.btnBearbeitenAdr_Baustelle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeitenAdr_Baustelle.Location = New System.Drawing.Point(265, 280)
        Me.btnBearbeitenAdr_Baustelle.Name = "btnBearbeitenAdr_Baustelle"
        Me.btnBearbeitenAdr_Baustelle.Size = New System.Drawing.Size(88, 23)
        Me.btnBearbeitenAdr_Baustelle.TabIndex = 13
        Me.btnBearbeitenAdr_Baustelle.Tag = "ADR_Baustelle"
        Me.btnBearbeitenAdr_Baustelle.Text = "Bearbeiten"
        Me.ToolTip1.SetToolTip(Me.btnBearbeitenAdr_Baustelle, "Berarbeitet die bereits gespeicherte Adresse")
        Me.btnBearbeitenAdr_Baustelle.UseVisualStyleBackColor = True
        '
        'btnPlusAdr_Baustelle
        '
        Me.btnPlusAdr_Baustelle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPlusAdr_Baustelle.Image = CType(resources.GetObject("btnPlusAdr_Baustelle.Image"), System.Drawing.Image)
        Me.btnPlusAdr_Baustelle.Location = New System.Drawing.Point(6, 279)
        Me.btnPlusAdr_Baustelle.Name = "btnPlusAdr_Baustelle"
        Me.btnPlusAdr_Baustelle.Size = New System.Drawing.Size(26, 24)
        Me.btnPlusAdr_Baustelle.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPlusAdr_Baustelle.EvrovanClickOnEnter = False
        Me.btnPlusAdr_Baustelle.EvrovanImageKey = "Plus"
        Me.btnPlusAdr_Baustelle.TabIndex = 11
        Me.btnPlusAdr_Baustelle.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnPlusAdr_Baustelle, "Aktuelle Adresse in Datenbank aufnehmen")
        Me.btnPlusAdr_Baustelle.UseVisualStyleBackColor = True
        '
        'btnBearbeitenAdr_Rechnung
        '
        Me.btnBearbeitenAdr_Rechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeitenAdr_Rechnung.Location = New System.Drawing.Point(271, 279)
        Me.btnBearbeitenAdr_Rechnung.Name = "btnBearbeitenAdr_Rechnung"
        Me.btnBearbeitenAdr_Rechnung.Size = New System.Drawing.Size(88, 23)
        Me.btnBearbeitenAdr_Rechnung.TabIndex = 13
        Me.btnBearbeitenAdr_Rechnung.Tag = "ADR_Rechnung"
        Me.btnBearbeitenAdr_Rechnung.Text = "Bearbeiten"
        Me.ToolTip1.SetToolTip(Me.btnBearbeitenAdr_Rechnung, "Berarbeitet die bereits gespeicherte Adresse")
        Me.btnBearbeitenAdr_Rechnung.UseVisualStyleBackColor = True
        '
        'btnPlusAdr_Rechnung
        '
        Me.btnPlusAdr_Rechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPlusAdr_Rechnung.Image = CType(resources.GetObject("btnPlusAdr_Rechnung.Image"), System.Drawing.Image)
        Me.btnPlusAdr_Rechnung.Location = New System.Drawing.Point(15, 279)
        Me.btnPlusAdr_Rechnung.Name = "btnPlusAdr_Rechnung"
        Me.btnPlusAdr_Rechnung.Size = New System.Drawing.Size(26, 24)
        Me.btnPlusAdr_Rechnung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPlusAdr_Rechnung.EvrovanClickOnEnter = False
        Me.btnPlusAdr_Rechnung.EvrovanImageKey = "Plus"
        Me.btnPlusAdr_Rechnung.TabIndex = 11
        Me.btnPlusAdr_Rechnung.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.btnPlusAdr_Rechnung, "Aktuelle Adresse in Datenbank aufnehmen")
        Me.btnPlusAdr_Rechnung.UseVisualStyleBackColor = True
        '
        'btnSenden
        '
        Me.btnSenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSenden.Enabled = False
        Me.btnSenden.Location = New System.Drawing.Point(657, 128)
        Me.btnSenden.Name = "btnSenden"
        Me.btnSenden.Size = New System.Drawing.Size(98, 23)
        Me.btnSenden.TabIndex = 8
        Me.btnSenden.Tag = ""
        Me.btnSenden.Text = "Senden"
        Me.ToolTip1.SetToolTip(Me.btnSenden, "Sendet der aktuellen Vorgang an direkt den Quatero Webservice")
        Me.btnSenden.UseVisualStyleBackColor = True
        '
        'btnDokumente
        '
        Me.btnDokumente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDokumente.Image = CType(resources.GetObject("btnDokumente.Image"), System.Drawing.Image)
        Me.btnDokumente.Location = New System.Drawing.Point(35, 509)
        Me.btnDokumente.Name = "btnDokumente"
        Me.btnDokumente.Size = New System.Drawing.Size(26, 24)
        Me.btnDokumente.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDokumente.EvrovanClickOnEnter = False
        Me.btnDokumente.EvrovanImageKey = "Dokumente"
        Me.btnDokumente.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.btnDokumente, "Wenn vorhanden, wird der Ordner des Regievorgangs geöffnet und der Arbeitsauftra" & _
        "g und die Unterschrift angezeigt.")
        Me.btnDokumente.UseVisualStyleBackColor = True
        '
        'btnBaustelleFelderLöschen
        '
        Me.btnBaustelleFelderLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBaustelleFelderLöschen.Location = New System.Drawing.Point(171, 279)
        Me.btnBaustelleFelderLöschen.Name = "btnBaustelleFelderLöschen"
        Me.btnBaustelleFelderLöschen.Size = New System.Drawing.Size(88, 23)
        Me.btnBaustelleFelderLöschen.TabIndex = 12
        Me.btnBaustelleFelderLöschen.Tag = ""
        Me.btnBaustelleFelderLöschen.Text = "Felder leer"
        Me.ToolTip1.SetToolTip(Me.btnBaustelleFelderLöschen, "Berarbeitet die bereits gespeicherte Adresse")
        Me.btnBaustelleFelderLöschen.UseVisualStyleBackColor = True
        '
        'btnBRechnungFelderLöschen
        '
        Me.btnBRechnungFelderLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBRechnungFelderLöschen.Location = New System.Drawing.Point(177, 279)
        Me.btnBRechnungFelderLöschen.Name = "btnBRechnungFelderLöschen"
        Me.btnBRechnungFelderLöschen.Size = New System.Drawing.Size(88, 23)
        Me.btnBRechnungFelderLöschen.TabIndex = 12
        Me.btnBRechnungFelderLöschen.Tag = ""
        Me.btnBRechnungFelderLöschen.Text = "Felder leer"
        Me.ToolTip1.SetToolTip(Me.btnBRechnungFelderLöschen, "löscht die Rechnungsadressfelder")
        Me.btnBRechnungFelderLöschen.UseVisualStyleBackColor = True
        '
        'btnArbeitenDazu
        '
        Me.btnArbeitenDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnArbeitenDazu.Location = New System.Drawing.Point(320, 23)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
