Partial Class ArtikelMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wichtig: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten kann mit dem Windows Form-Designer durchgeführt werden.  
    'Die Anwendung kann nicht mit dem Code-Editor bearbeitet werden.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelMain))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Bearbeiten = New System.Windows.Forms.Button
        Me.tabPreishistorie = New System.Windows.Forms.TabPage
        Me.grdPreisHistorie = New System.Windows.Forms.DataGridView
        Me.tabUnterartikel = New System.Windows.Forms.TabPage
        Me.btnUnterArtRunter = New Quatero.Controls.EvrovanButton
        Me.btnUnterArtRauf = New Quatero.Controls.EvrovanButton
        Me.HauptArtikelKalkulieren = New System.Windows.Forms.Button
        Me.grdUnterArtikel = New Quatero.Controls.EvrovanDataGridView
        Me.Lfdnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnterHKZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnterBestellnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Kurztext = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnterMinus = New Quatero.Controls.EvrovanButton
        Me.UnterPlus = New Quatero.Controls.EvrovanButton
        Me.tabReferenzen = New System.Windows.Forms.TabPage
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel
        Me.chkHautpArtikel = New System.Windows.Forms.CheckBox
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.grdReferenzen = New System.Windows.Forms.DataGridView
        Me.RevNummer = New Quatero.Controls.EvrovanTextBox
        Me.RefMinus = New Quatero.Controls.EvrovanButton
        Me.RefPlus = New Quatero.Controls.EvrovanButton
        Me.tabKupfer = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.ZuschlagVkKleinteile_Ohne_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.ZuschlagVk_Ohne_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.ListenVk100_Ohne_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.ListenVk_Ohne_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.EK_Ohne_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.CU = New System.Windows.Forms.ComboBox
        Me.ZuschlagVkKleinteile_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.ZuschlagVk_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.ListenVk100_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ListenVk_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.EK_Kupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.KupferZuschlag_100 = New Quatero.Controls.EvrovanTextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.CU_Gewicht = New Quatero.Controls.EvrovanTextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.KupferZuschlag = New Quatero.Controls.EvrovanTextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.CU_Kz = New Quatero.Controls.EvrovanTextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.EffKupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.AktKupfer = New Quatero.Controls.EvrovanTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tabBilder = New System.Windows.Forms.TabPage
        Me.hldArtikel_Bilder = New Quatero.Controls.SubFormHolder
        Me.tabPreisgruppen = New System.Windows.Forms.TabPage
        Me.grdPreisGruppen = New Quatero.Controls.EvrovanDataGridView
        Me.tabStatistik = New System.Windows.Forms.TabPage
        Me.sfhStatistik = New Quatero.Controls.SubFormHolder
        Me.tabInfos = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel
        Me.RevNummer_Info = New Quatero.Controls.EvrovanTextBox
        Me.LetzterEK = New Quatero.Controls.EvrovanTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.LetztEkDatum = New Quatero.Controls.EvrovanTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Kostenstelle = New Quatero.Controls.EvrovanComboBox
        Me.BewegungsDatum = New Quatero.Controls.ctlDatumEingabe
        Me.AenderungsDatum = New Quatero.Controls.ctlDatumEingabe
        Me.PreisAenderungsDatum = New Quatero.Controls.ctlDatumEingabe
        Me.KostenArt = New Quatero.Controls.EvrovanTextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.AnlageDatum = New Quatero.Controls.ctlDatumEingabe
        Me.Label46 = New System.Windows.Forms.Label
        Me.VerpackungsMenge = New Quatero.Controls.EvrovanTextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.AlternativeArtikelNr = New Quatero.Controls.EvrovanTextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.HerstellerNr = New Quatero.Controls.EvrovanTextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.EuroArtikelNr = New Quatero.Controls.EvrovanTextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.AnbindungsNr = New Quatero.Controls.EvrovanTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.RevKürzel = New Quatero.Controls.EvrovanTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.KatalogSeite = New Quatero.Controls.EvrovanTextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.tabGrunddaten = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel
        Me.chkNotiz_Anzeigen = New System.Windows.Forms.CheckBox
        Me.ArtikelMemo = New Quatero.Controls.Evrovan_RichTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LetztePreispflege = New Quatero.Controls.ctlDatumEingabe
        Me.Label10 = New System.Windows.Forms.Label
        Me.Para35Anteil_Euro = New Quatero.Controls.EvrovanTextBox
        Me.Para35Anteil = New Quatero.Controls.EvrovanTextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.LetzterEKMulti = New Quatero.Controls.EvrovanTextBox
        Me.LetzterWerks = New Quatero.Controls.EvrovanTextBox
        Me.LetzterNetto = New Quatero.Controls.EvrovanTextBox
        Me.LetzterBrutto = New Quatero.Controls.EvrovanTextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PreisPer = New Quatero.Controls.EvrovanComboBox
        Me.UnterWarenGruppe = New Quatero.Controls.EvrovanComboBox
        Me.HauptWarenGruppe = New Quatero.Controls.EvrovanComboBox
        Me.Mengeneinheit = New Quatero.Controls.EvrovanComboBox
        Me.Kennung = New System.Windows.Forms.ComboBox
        Me.Mwst = New Quatero.Controls.EvrovanMCComboBox
        Me.Bestellen_BeiHkz = New Quatero.Controls.EvrovanMCComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.bezUnterWarenText = New System.Windows.Forms.Label
        Me.bezHauptWarenText = New System.Windows.Forms.Label
        Me.EigeneLohnminuten = New Quatero.Controls.EvrovanTextBox
        Me.LohnMinuten = New Quatero.Controls.EvrovanTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tabLangtext = New System.Windows.Forms.TabPage
        Me.lblLangTextImmerDrucken = New Quatero.Controls.evrovanLabel
        Me.LangTextImmerDrucken = New System.Windows.Forms.CheckBox
        Me.btnTextFormatieren = New Quatero.Controls.EvrovanButton
        Me.LangTextAuswahl = New System.Windows.Forms.TabControl
        Me.TabDatanorm = New System.Windows.Forms.TabPage
        Me.Langtext = New Quatero.Controls.Evrovan_RichTextBox
        Me.TabEigen = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Langtext_Eigen = New Quatero.Controls.Evrovan_RichTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.EvrovanRTFToolLeiste1 = New Quatero.Controls.EvrovanRTFToolLeiste
        Me.tabArtikel = New System.Windows.Forms.TabPage
        Me.grpBoxZuschlagPreise = New System.Windows.Forms.GroupBox
        Me.txtZuschlagMulti_Regie = New System.Windows.Forms.Label
        Me.txtZuschlagMulti = New System.Windows.Forms.Label
        Me.lblKupferVorhanden = New System.Windows.Forms.Label
        Me.lblRegieZuschlag = New System.Windows.Forms.Label
        Me.lblAuftragZuschlag = New System.Windows.Forms.Label
        Me.lblZuschlagmultifest = New System.Windows.Forms.Label
        Me.ZuschlagVkKleinteile = New Quatero.Controls.EvrovanTextBox
        Me.ZuschlagVK = New Quatero.Controls.EvrovanTextBox
        Me.RegieZuschlagsMultiFest = New Quatero.Controls.EvrovanTextBox
        Me.AuftragZuschlagsMultiFest = New Quatero.Controls.EvrovanTextBox
        Me.bezZuschlagGruppenBezeichnung = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ZuschlGr = New Quatero.Controls.EvrovanMCComboBox
        Me.lblZuschlagMulti = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnDatanormPreisEinblenden = New Quatero.Controls.EvrovanButton
        Me.Brutto = New Quatero.Controls.EvrovanTextBox
        Me.lblWerks = New System.Windows.Forms.Label
        Me.Netto = New Quatero.Controls.EvrovanTextBox
        Me.lblNetto = New System.Windows.Forms.Label
        Me.lblBrutto = New System.Windows.Forms.Label
        Me.Werks = New Quatero.Controls.EvrovanTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.VkListeFest = New System.Windows.Forms.CheckBox
        Me.RabattGr = New Quatero.Controls.EvrovanMCComboBox
        Me.lblEkfest = New System.Windows.Forms.Label
        Me.ekfest = New System.Windows.Forms.CheckBox
        Me.bezRabatt = New System.Windows.Forms.Label
        Me.bezRabattGruppenBezeichnung = New System.Windows.Forms.Label
        Me.EKMulti = New Quatero.Controls.EvrovanTextBox
        Me.EK = New Quatero.Controls.EvrovanTextBox
        Me.ListenVk = New Quatero.Controls.EvrovanTextBox
        Me.lblRabattGruppe = New System.Windows.Forms.Label
        Me.lblEkMulti = New System.Windows.Forms.Label
        Me.lblEK = New System.Windows.Forms.Label
        Me.lblVkListe = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.VkMulti = New Quatero.Controls.EvrovanTextBox
        Me.Nummer = New Quatero.Controls.EvrovanTextBox
        Me.PreisArt = New Quatero.Controls.EvrovanTextBox
        Me.VKMultiKleinteile = New Quatero.Controls.EvrovanTextBox
        Me.Rab_ZuschlagGruppeKleinteile = New Quatero.Controls.EvrovanTextBox
        Me.Rab_ZuschlagGruppeAuftrag = New Quatero.Controls.EvrovanTextBox
        Me.bezHKZName = New System.Windows.Forms.Label
        Me.HKZ = New Quatero.Controls.EvrovanMCComboBox
        Me.Text3 = New Quatero.Controls.EvrovanTextBox
        Me.Text2 = New Quatero.Controls.EvrovanTextBox
        Me.Text1 = New Quatero.Controls.EvrovanTextBox
        Me.MatchCode = New Quatero.Controls.EvrovanTextBox
        Me.Artikelnummer = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BestellNr = New Quatero.Controls.EvrovanTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Tabs = New System.Windows.Forms.TabControl
        Me.tabBestellungen = New System.Windows.Forms.TabPage
        Me.BestellungSummen = New Quatero.Controls.DataGridViewFooter
        Me.grdBestellungen = New Quatero.Controls.EvrovanDataGridView
        Me.tabZoll = New System.Windows.Forms.TabPage
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.Gewicht = New Quatero.Controls.EvrovanTextBox
        Me.tbxeCIATss = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.tbxPraefUrsprung = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.tbxHandelUrsprung = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.ZollNummer = New Quatero.Controls.EvrovanTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.tabRohstoffe = New System.Windows.Forms.TabPage
        Me.btnRohstoffLoeschen = New Quatero.Controls.EvrovanButton
        Me.btnRohstoffDazu = New Quatero.Controls.EvrovanButton
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.tbxRohstoffzuschlag_1 = New Quatero.Controls.EvrovanTextBox
        Me.tbxRohstoffPlus1Prozent_1 = New Quatero.Controls.EvrovanTextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.tbxRohstoffGesamt_1 = New Quatero.Controls.EvrovanTextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.tbxRohstoffzuschlag_100 = New Quatero.Controls.EvrovanTextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.tbxRohstoffPlus1Prozent_100 = New Quatero.Controls.EvrovanTextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.tbxRohstoffGesamt_100 = New Quatero.Controls.EvrovanTextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.tbxVkZuRegie_Ohne = New Quatero.Controls.EvrovanTextBox
        Me.tbxVkZuAuf_Ohne = New Quatero.Controls.EvrovanTextBox
        Me.tbxVK_Rohstoff_Ohne_1 = New Quatero.Controls.EvrovanTextBox
        Me.tbxVK_Rohstoff_Ohne_100 = New Quatero.Controls.EvrovanTextBox
        Me.tbxEK_Rohstoff_Ohne = New Quatero.Controls.EvrovanTextBox
        Me.tbxVkZuRegie_Mit = New Quatero.Controls.EvrovanTextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.tbxVkZuAuf_Mit = New Quatero.Controls.EvrovanTextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.tbxVK_Rohstoff_Mit_1 = New Quatero.Controls.EvrovanTextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.tbxVK_Rohstoff_Mit_100 = New Quatero.Controls.EvrovanTextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.tbxEK_Rohstoff_Mit = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel
        Me.grdRohstoffe = New System.Windows.Forms.DataGridView
        Me.tabHeatingLabel = New System.Windows.Forms.TabPage
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.cbxHeating_LieferantID = New Quatero.Controls.EvrovanComboBox
        Me.btnLieferantenIDAkt = New Quatero.Controls.EvrovanButton
        Me.cbxHeating_ProduktTyp = New Quatero.Controls.EvrovanComboBox
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel
        Me.tbxHeating_ProduktNummer = New Quatero.Controls.EvrovanTextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.tabMerkmale = New System.Windows.Forms.TabPage
        Me.grpMerkmale = New Quatero.Controls.EvrovanGroupBox
        Me.Merkmale_DatenMinus = New Quatero.Controls.EvrovanButton
        Me.Merkmale_DatenPlus = New Quatero.Controls.EvrovanButton
        Me.bNavMerkmale = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.grdMerkmale = New Quatero.Controls.EvrovanDataGridView
        Me.colMerkmale_Bezeichnung = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colMerkmale_Wert_Boolean = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colMerkmale_ArtikelID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAbbrechen = New System.Windows.Forms.Button
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Merkmale = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabPreishistorie.SuspendLayout()
        CType(Me.grdPreisHistorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUnterartikel.SuspendLayout()
        CType(Me.grdUnterArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReferenzen.SuspendLayout()
        CType(Me.grdReferenzen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabKupfer.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabBilder.SuspendLayout()
        Me.tabPreisgruppen.SuspendLayout()
        CType(Me.grdPreisGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStatistik.SuspendLayout()
        Me.tabInfos.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tabGrunddaten.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabLangtext.SuspendLayout()
        Me.LangTextAuswahl.SuspendLayout()
        Me.TabDatanorm.SuspendLayout()
        Me.TabEigen.SuspendLayout()
        Me.tabArtikel.SuspendLayout()
        Me.grpBoxZuschlagPreise.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.tabBestellungen.SuspendLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabZoll.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.tabRohstoffe.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.grdRohstoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabHeatingLabel.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.tabMerkmale.SuspendLayout()
        Me.grpMerkmale.SuspendLayout()
        CType(Me.bNavMerkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavMerkmale.SuspendLayout()
        CType(Me.grdMerkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Merkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bearbeiten
        '
        Me.Bearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bearbeiten.Location = New System.Drawing.Point(12, 694)
        Me.Bearbeiten.Name = "Bearbeiten"
        Me.Bearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.Bearbeiten.TabIndex = 220
        Me.Bearbeiten.Text = "&Bearbeiten"
        Me.ToolTip1.SetToolTip(Me.Bearbeiten, "Gibt das Formular zur Bearbeitung frei")
        Me.Bearbeiten.UseVisualStyleBackColor = True
        '
        'tabPreishistorie
        '
        Me.tabPreishistorie.Controls.Add(Me.grdPreisHistorie)
        Me.tabPreishistorie.Location = New System.Drawing.Point(4, 40)
        Me.tabPreishistorie.Name = "tabPreishistorie"
        Me.tabPreishistorie.Size = New System.Drawing.Size(612, 632)
        Me.tabPreishistorie.TabIndex = 10
        Me.tabPreishistorie.Text = "Preishistorie"
        Me.tabPreishistorie.UseVisualStyleBackColor = True
        '
        'grdPreisHistorie
        '
        Me.grdPreisHistorie.AllowUserToAddRows = False
        Me.grdPreisHistorie.AllowUserToDeleteRows = False
        Me.grdPreisHistorie.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdPreisHistorie.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPreisHistorie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPreisHistorie.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdPreisHistorie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPreisHistorie.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPreisHistorie.Location = New System.Drawing.Point(3, 3)
        Me.grdPreisHistorie.MultiSelect = False
        Me.grdPreisHistorie.Name = "grdPreisHistorie"
        Me.grdPreisHistorie.ReadOnly = True
        Me.grdPreisHistorie.RowHeadersVisible = False
        Me.grdPreisHistorie.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPreisHistorie.Size = New System.Drawing.Size(606, 626)
        Me.grdPreisHistorie.TabIndex = 1500
        '
        'tabUnterartikel
        '
        Me.tabUnterartikel.Controls.Add(Me.btnUnterArtRunter)
        Me.tabUnterartikel.Controls.Add(Me.btnUnterArtRauf)
        Me.tabUnterartikel.Controls.Add(Me.HauptArtikelKalkulieren)
        Me.tabUnterartikel.Controls.Add(Me.grdUnterArtikel)
        Me.tabUnterartikel.Controls.Add(Me.UnterMinus)
        Me.tabUnterartikel.Controls.Add(Me.UnterPlus)
        Me.tabUnterartikel.Location = New System.Drawing.Point(4, 40)
        Me.tabUnterartikel.Name = "tabUnterartikel"
        Me.tabUnterartikel.Size = New System.Drawing.Size(612, 632)
        Me.tabUnterartikel.TabIndex = 9
        Me.tabUnterartikel.Text = "Unterartikel"
        Me.tabUnterartikel.UseVisualStyleBackColor = True
        '
        'btnUnterArtRunter
        '
        Me.btnUnterArtRunter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnterArtRunter.Image = CType(resources.GetObject("btnUnterArtRunter.Image"), System.Drawing.Image)
        Me.btnUnterArtRunter.Location = New System.Drawing.Point(136, 604)
        Me.btnUnterArtRunter.Name = "btnUnterArtRunter"
        Me.btnUnterArtRunter.Size = New System.Drawing.Size(26, 24)
        Me.btnUnterArtRunter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnUnterArtRunter.EvrovanClickOnEnter = False
        Me.btnUnterArtRunter.EvrovanImageKey = "PfeilNachUnten"
        Me.btnUnterArtRunter.TabIndex = 1402
        Me.ToolTip1.SetToolTip(Me.btnUnterArtRunter, "Schiebt den selktierten Artikel eins nach unten")
        Me.btnUnterArtRunter.UseVisualStyleBackColor = True
        '
        'btnUnterArtRauf
        '
        Me.btnUnterArtRauf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnterArtRauf.Image = CType(resources.GetObject("btnUnterArtRauf.Image"), System.Drawing.Image)
        Me.btnUnterArtRauf.Location = New System.Drawing.Point(104, 605)
        Me.btnUnterArtRauf.Name = "btnUnterArtRauf"
        Me.btnUnterArtRauf.Size = New System.Drawing.Size(26, 24)
        Me.btnUnterArtRauf.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnUnterArtRauf.EvrovanClickOnEnter = False
        Me.btnUnterArtRauf.EvrovanImageKey = "PfeilNachOben"
        Me.btnUnterArtRauf.TabIndex = 1401
        Me.ToolTip1.SetToolTip(Me.btnUnterArtRauf, "Schiebt den selktierten Artikel eins nach oben")
        Me.btnUnterArtRauf.UseVisualStyleBackColor = True
        '
        'HauptArtikelKalkulieren
        '
        Me.HauptArtikelKalkulieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HauptArtikelKalkulieren.Location = New System.Drawing.Point(521, 605)
        Me.HauptArtikelKalkulieren.Name = "HauptArtikelKalkulieren"
        Me.HauptArtikelKalkulieren.Size = New System.Drawing.Size(88, 23)
        Me.HauptArtikelKalkulieren.TabIndex = 23
        Me.HauptArtikelKalkulieren.Text = "Kalkulieren"
        Me.ToolTip1.SetToolTip(Me.HauptArtikelKalkulieren, "Berechnet den EK / Vk des Artikels")
        Me.HauptArtikelKalkulieren.UseVisualStyleBackColor = True
        '
        'grdUnterArtikel
        '
        Me.grdUnterArtikel.AllowDrop = True
        Me.grdUnterArtikel.AllowUserToAddRows = False
        Me.grdUnterArtikel.AllowUserToOrderColumns = True
        Me.grdUnterArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdUnterArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdUnterArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdUnterArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdUnterArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUnterArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lfdnr, Me.UnterHKZ, Me.UnterBestellnr, Me.Kurztext, Me.Menge, Me.ID})
        Me.grdUnterArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdUnterArtikel.Location = New System.Drawing.Point(3, 3)
        Me.grdUnterArtikel.MultiSelect = False
        Me.grdUnterArtikel.Name = "grdUnterArtikel"
        Me.grdUnterArtikel.ReadOnly = True
        Me.grdUnterArtikel.RowHeadersVisible = False
        Me.grdUnterArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUnterArtikel.Size = New System.Drawing.Size(606, 596)
        Me.grdUnterArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdUnterArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdUnterArtikel.EvrovanDGVRegistryKey = ""
        Me.grdUnterArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdUnterArtikel.TabIndex = 1400
        Me.grdUnterArtikel.TabStop = False
        '
        'Lfdnr
        '
        Me.Lfdnr.DataPropertyName = "Lfdnr"
        Me.Lfdnr.HeaderText = "Lfdnr"
        Me.Lfdnr.Name = "Lfdnr"
        Me.Lfdnr.ReadOnly = True
        Me.Lfdnr.Visible = False
        '
        'UnterHKZ
        '
        Me.UnterHKZ.DataPropertyName = "UnterHKZ"
        Me.UnterHKZ.HeaderText = "HKZ"
        Me.UnterHKZ.Name = "UnterHKZ"
        Me.UnterHKZ.ReadOnly = True
        '
        'UnterBestellnr
        '
        Me.UnterBestellnr.DataPropertyName = "UnterBestellnr"
        Me.UnterBestellnr.HeaderText = "Bestellnummer"
        Me.UnterBestellnr.Name = "UnterBestellnr"
        Me.UnterBestellnr.ReadOnly = True
        '
        'Kurztext
        '
        Me.Kurztext.DataPropertyName = "Kurztext"
        Me.Kurztext.HeaderText = "Kurztext"
        Me.Kurztext.Name = "Kurztext"
        Me.Kurztext.ReadOnly = True
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'UnterMinus
        '
        Me.UnterMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UnterMinus.Image = CType(resources.GetObject("UnterMinus.Image"), System.Drawing.Image)
        Me.UnterMinus.Location = New System.Drawing.Point(40, 605)
        Me.UnterMinus.Name = "UnterMinus"
        Me.UnterMinus.Size = New System.Drawing.Size(26, 24)
        Me.UnterMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.UnterMinus.EvrovanClickOnEnter = False
        Me.UnterMinus.EvrovanImageKey = "Minus"
        Me.UnterMinus.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.UnterMinus, "Entfernt den in der Liste ausgewählten Unterartikel. ")
        Me.UnterMinus.UseVisualStyleBackColor = True
        '
        'UnterPlus
        '
        Me.UnterPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UnterPlus.Image = CType(resources.GetObject("UnterPlus.Image"), System.Drawing.Image)
        Me.UnterPlus.Location = New System.Drawing.Point(8, 605)
        Me.UnterPlus.Name = "UnterPlus"
        Me.UnterPlus.Size = New System.Drawing.Size(26, 24)
        Me.UnterPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.UnterPlus.EvrovanClickOnEnter = False
        Me.UnterPlus.EvrovanImageKey = "Plus"
        Me.UnterPlus.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.UnterPlus, "Neuen Unterartikel zum aktuellen Artikel hinzufügen.")
        Me.UnterPlus.UseVisualStyleBackColor = True
        '
        'tabReferenzen
        '
        Me.tabReferenzen.Controls.Add(Me.EvrovanLabel8)
        Me.tabReferenzen.Controls.Add(Me.chkHautpArtikel)
        Me.tabReferenzen.Controls.Add(Me.EvrovanLabel2)
        Me.tabReferenzen.Controls.Add(Me.grdReferenzen)
        Me.tabReferenzen.Controls.Add(Me.RevNummer)
        Me.tabReferenzen.Controls.Add(Me.RefMinus)
        Me.tabReferenzen.Controls.Add(Me.RefPlus)
        Me.tabReferenzen.Location = New System.Drawing.Point(4, 40)
        Me.tabReferenzen.Name = "tabReferenzen"
        Me.tabReferenzen.Size = New System.Drawing.Size(612, 632)
        Me.tabReferenzen.TabIndex = 8
        Me.tabReferenzen.Text = "Referenzen"
        Me.tabReferenzen.UseVisualStyleBackColor = True
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel8.Location = New System.Drawing.Point(433, 599)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel8.Size = New System.Drawing.Size(145, 15)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 1301
        Me.EvrovanLabel8.Text = "Hauptartikel"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkHautpArtikel
        '
        Me.chkHautpArtikel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkHautpArtikel.AutoSize = True
        Me.chkHautpArtikel.Location = New System.Drawing.Point(412, 600)
        Me.chkHautpArtikel.Name = "chkHautpArtikel"
        Me.chkHautpArtikel.Size = New System.Drawing.Size(15, 14)
        Me.chkHautpArtikel.TabIndex = 1302
        Me.chkHautpArtikel.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(165, 600)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(87, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 33
        Me.EvrovanLabel2.Text = "Referenznummer"
        '
        'grdReferenzen
        '
        Me.grdReferenzen.AllowDrop = True
        Me.grdReferenzen.AllowUserToAddRows = False
        Me.grdReferenzen.AllowUserToDeleteRows = False
        Me.grdReferenzen.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdReferenzen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdReferenzen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdReferenzen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdReferenzen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdReferenzen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.grdReferenzen.MultiSelect = False
        Me.grdReferenzen.Name = "grdReferenzen"
        Me.grdReferenzen.ReadOnly = True
        Me.grdReferenzen.RowHeadersVisible = False
        Me.grdReferenzen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdReferenzen.Size = New System.Drawing.Size(606, 588)
        Me.grdReferenzen.TabIndex = 1300
        Me.grdReferenzen.TabStop = False
        '
        'RevNummer
        '
        Me.RevNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RevNummer.Location = New System.Drawing.Point(258, 597)
        Me.RevNummer.Name = "RevNummer"
        Me.RevNummer.ReadOnly = True
        Me.RevNummer.Size = New System.Drawing.Size(140, 20)
        Me.RevNummer.EvrovanDataBoundProzentBox = False
        Me.RevNummer.EvrovanFormatEnabled = False
        Me.RevNummer.EvrovanFormatString = "#,##0.00"
        Me.RevNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.RevNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.RevNummer.EvrovanOnFocusTextSelected = False
        Me.RevNummer.EvrovanProzentAusgabeAktivieren = False
        Me.RevNummer.EvrovanProzentText = "0,00000"
        Me.RevNummer.EvrovanSetDefaultValue = True
        Me.RevNummer.EvrovanWinContextMenuEnabled = True
        Me.RevNummer.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.RevNummer, "Wird automatisch vergeben. Sie können diesen Vorschlag aber überschreiben. Die R" & _
                "eferenznummer verbindet die Artikel")
        '
        'RefMinus
        '
        Me.RefMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefMinus.Image = CType(resources.GetObject("RefMinus.Image"), System.Drawing.Image)
        Me.RefMinus.Location = New System.Drawing.Point(35, 597)
        Me.RefMinus.Name = "RefMinus"
        Me.RefMinus.Size = New System.Drawing.Size(26, 24)
        Me.RefMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.RefMinus.EvrovanClickOnEnter = False
        Me.RefMinus.EvrovanImageKey = "Minus"
        Me.RefMinus.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.RefMinus, "Entfernt die in der LIste ausgewählte Artikel-Referenzierung. ")
        Me.RefMinus.UseVisualStyleBackColor = True
        '
        'RefPlus
        '
        Me.RefPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RefPlus.Image = CType(resources.GetObject("RefPlus.Image"), System.Drawing.Image)
        Me.RefPlus.Location = New System.Drawing.Point(3, 597)
        Me.RefPlus.Name = "RefPlus"
        Me.RefPlus.Size = New System.Drawing.Size(26, 24)
        Me.RefPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.RefPlus.EvrovanClickOnEnter = False
        Me.RefPlus.EvrovanImageKey = "Plus"
        Me.RefPlus.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.RefPlus, "Referenzen zum aktuellen Artikel annlegen. Bitte beachten Sie - die Artikel düfen" & _
                " nicht vom gleichen Händler ausgewählt werden.")
        Me.RefPlus.UseVisualStyleBackColor = True
        '
        'tabKupfer
        '
        Me.tabKupfer.Controls.Add(Me.GroupBox8)
        Me.tabKupfer.Location = New System.Drawing.Point(4, 40)
        Me.tabKupfer.Name = "tabKupfer"
        Me.tabKupfer.Size = New System.Drawing.Size(612, 632)
        Me.tabKupfer.TabIndex = 7
        Me.tabKupfer.Text = "Kupfer"
        Me.tabKupfer.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.GroupBox8.Controls.Add(Me.Label49)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.ZuschlagVkKleinteile_Ohne_Kupfer)
        Me.GroupBox8.Controls.Add(Me.ZuschlagVk_Ohne_Kupfer)
        Me.GroupBox8.Controls.Add(Me.ListenVk100_Ohne_Kupfer)
        Me.GroupBox8.Controls.Add(Me.ListenVk_Ohne_Kupfer)
        Me.GroupBox8.Controls.Add(Me.EK_Ohne_Kupfer)
        Me.GroupBox8.Controls.Add(Me.CU)
        Me.GroupBox8.Controls.Add(Me.ZuschlagVkKleinteile_Kupfer)
        Me.GroupBox8.Controls.Add(Me.Label58)
        Me.GroupBox8.Controls.Add(Me.ZuschlagVk_Kupfer)
        Me.GroupBox8.Controls.Add(Me.Label57)
        Me.GroupBox8.Controls.Add(Me.ListenVk100_Kupfer)
        Me.GroupBox8.Controls.Add(Me.Label56)
        Me.GroupBox8.Controls.Add(Me.ListenVk_Kupfer)
        Me.GroupBox8.Controls.Add(Me.Label55)
        Me.GroupBox8.Controls.Add(Me.EK_Kupfer)
        Me.GroupBox8.Controls.Add(Me.Label54)
        Me.GroupBox8.Controls.Add(Me.KupferZuschlag_100)
        Me.GroupBox8.Controls.Add(Me.Label53)
        Me.GroupBox8.Controls.Add(Me.CU_Gewicht)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.KupferZuschlag)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.CU_Kz)
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.EffKupfer)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox8.Controls.Add(Me.AktKupfer)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Location = New System.Drawing.Point(85, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(373, 378)
        Me.GroupBox8.TabIndex = 34
        Me.GroupBox8.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label61.Location = New System.Drawing.Point(65, 300)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(293, 1)
        Me.Label61.TabIndex = 111
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label49.Location = New System.Drawing.Point(65, 178)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(293, 1)
        Me.Label49.TabIndex = 110
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(277, 199)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 13)
        Me.Label60.TabIndex = 109
        Me.Label60.Text = "Mit Kupfer"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(180, 199)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(79, 13)
        Me.Label35.TabIndex = 107
        Me.Label35.Text = "Ohne Kupfer"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ZuschlagVkKleinteile_Ohne_Kupfer
        '
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.Enabled = False
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.Location = New System.Drawing.Point(178, 334)
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.Name = "ZuschlagVkKleinteile_Ohne_Kupfer"
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.ReadOnly = True
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanFormatEnabled = True
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanProzentText = "0,00000"
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanSetDefaultValue = True
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.TabIndex = 1250
        Me.ZuschlagVkKleinteile_Ohne_Kupfer.Text = "0,00"
        '
        'ZuschlagVk_Ohne_Kupfer
        '
        Me.ZuschlagVk_Ohne_Kupfer.Enabled = False
        Me.ZuschlagVk_Ohne_Kupfer.Location = New System.Drawing.Point(178, 308)
        Me.ZuschlagVk_Ohne_Kupfer.Name = "ZuschlagVk_Ohne_Kupfer"
        Me.ZuschlagVk_Ohne_Kupfer.ReadOnly = True
        Me.ZuschlagVk_Ohne_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanFormatEnabled = True
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanProzentText = "0,00000"
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanSetDefaultValue = True
        Me.ZuschlagVk_Ohne_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ZuschlagVk_Ohne_Kupfer.TabIndex = 1230
        Me.ZuschlagVk_Ohne_Kupfer.Text = "0,00"
        '
        'ListenVk100_Ohne_Kupfer
        '
        Me.ListenVk100_Ohne_Kupfer.Enabled = False
        Me.ListenVk100_Ohne_Kupfer.Location = New System.Drawing.Point(178, 273)
        Me.ListenVk100_Ohne_Kupfer.Name = "ListenVk100_Ohne_Kupfer"
        Me.ListenVk100_Ohne_Kupfer.ReadOnly = True
        Me.ListenVk100_Ohne_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ListenVk100_Ohne_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ListenVk100_Ohne_Kupfer.EvrovanFormatEnabled = True
        Me.ListenVk100_Ohne_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ListenVk100_Ohne_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenVk100_Ohne_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenVk100_Ohne_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ListenVk100_Ohne_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ListenVk100_Ohne_Kupfer.EvrovanProzentText = "0,00000"
        Me.ListenVk100_Ohne_Kupfer.EvrovanSetDefaultValue = True
        Me.ListenVk100_Ohne_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ListenVk100_Ohne_Kupfer.TabIndex = 1210
        Me.ListenVk100_Ohne_Kupfer.Text = "0,00"
        '
        'ListenVk_Ohne_Kupfer
        '
        Me.ListenVk_Ohne_Kupfer.Enabled = False
        Me.ListenVk_Ohne_Kupfer.Location = New System.Drawing.Point(178, 247)
        Me.ListenVk_Ohne_Kupfer.Name = "ListenVk_Ohne_Kupfer"
        Me.ListenVk_Ohne_Kupfer.ReadOnly = True
        Me.ListenVk_Ohne_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ListenVk_Ohne_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ListenVk_Ohne_Kupfer.EvrovanFormatEnabled = True
        Me.ListenVk_Ohne_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ListenVk_Ohne_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenVk_Ohne_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenVk_Ohne_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ListenVk_Ohne_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ListenVk_Ohne_Kupfer.EvrovanProzentText = "0,00000"
        Me.ListenVk_Ohne_Kupfer.EvrovanSetDefaultValue = True
        Me.ListenVk_Ohne_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ListenVk_Ohne_Kupfer.TabIndex = 1190
        Me.ListenVk_Ohne_Kupfer.Text = "0,00"
        '
        'EK_Ohne_Kupfer
        '
        Me.EK_Ohne_Kupfer.Enabled = False
        Me.EK_Ohne_Kupfer.Location = New System.Drawing.Point(178, 221)
        Me.EK_Ohne_Kupfer.Name = "EK_Ohne_Kupfer"
        Me.EK_Ohne_Kupfer.ReadOnly = True
        Me.EK_Ohne_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.EK_Ohne_Kupfer.EvrovanDataBoundProzentBox = False
        Me.EK_Ohne_Kupfer.EvrovanFormatEnabled = True
        Me.EK_Ohne_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.EK_Ohne_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EK_Ohne_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.EK_Ohne_Kupfer.EvrovanOnFocusTextSelected = False
        Me.EK_Ohne_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.EK_Ohne_Kupfer.EvrovanProzentText = "0,00000"
        Me.EK_Ohne_Kupfer.EvrovanSetDefaultValue = True
        Me.EK_Ohne_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.EK_Ohne_Kupfer.TabIndex = 1170
        Me.EK_Ohne_Kupfer.Text = "0,00"
        '
        'CU
        '
        Me.CU.FormattingEnabled = True
        Me.CU.Location = New System.Drawing.Point(178, 122)
        Me.CU.Name = "CU"
        Me.CU.Size = New System.Drawing.Size(68, 21)
        Me.CU.TabIndex = 1140
        Me.CU.TabStop = False
        '
        'ZuschlagVkKleinteile_Kupfer
        '
        Me.ZuschlagVkKleinteile_Kupfer.Enabled = False
        Me.ZuschlagVkKleinteile_Kupfer.Location = New System.Drawing.Point(275, 334)
        Me.ZuschlagVkKleinteile_Kupfer.Name = "ZuschlagVkKleinteile_Kupfer"
        Me.ZuschlagVkKleinteile_Kupfer.ReadOnly = True
        Me.ZuschlagVkKleinteile_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanFormatEnabled = True
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanProzentText = "0,00000"
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanSetDefaultValue = True
        Me.ZuschlagVkKleinteile_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ZuschlagVkKleinteile_Kupfer.TabIndex = 1260
        Me.ZuschlagVkKleinteile_Kupfer.Text = "0,00"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(25, 334)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(144, 13)
        Me.Label58.TabIndex = 32
        Me.Label58.Text = "Regie Zuschlag VK"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ZuschlagVk_Kupfer
        '
        Me.ZuschlagVk_Kupfer.Enabled = False
        Me.ZuschlagVk_Kupfer.Location = New System.Drawing.Point(275, 308)
        Me.ZuschlagVk_Kupfer.Name = "ZuschlagVk_Kupfer"
        Me.ZuschlagVk_Kupfer.ReadOnly = True
        Me.ZuschlagVk_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ZuschlagVk_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ZuschlagVk_Kupfer.EvrovanFormatEnabled = True
        Me.ZuschlagVk_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVk_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZuschlagVk_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ZuschlagVk_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ZuschlagVk_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ZuschlagVk_Kupfer.EvrovanProzentText = "0,00000"
        Me.ZuschlagVk_Kupfer.EvrovanSetDefaultValue = True
        Me.ZuschlagVk_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ZuschlagVk_Kupfer.TabIndex = 1240
        Me.ZuschlagVk_Kupfer.Text = "0,00"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(19, 308)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(150, 13)
        Me.Label57.TabIndex = 30
        Me.Label57.Text = "Auftrag Zuschlag VK"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListenVk100_Kupfer
        '
        Me.ListenVk100_Kupfer.Enabled = False
        Me.ListenVk100_Kupfer.Location = New System.Drawing.Point(275, 273)
        Me.ListenVk100_Kupfer.Name = "ListenVk100_Kupfer"
        Me.ListenVk100_Kupfer.ReadOnly = True
        Me.ListenVk100_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ListenVk100_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ListenVk100_Kupfer.EvrovanFormatEnabled = True
        Me.ListenVk100_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ListenVk100_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenVk100_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenVk100_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ListenVk100_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ListenVk100_Kupfer.EvrovanProzentText = "0,00000"
        Me.ListenVk100_Kupfer.EvrovanSetDefaultValue = True
        Me.ListenVk100_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ListenVk100_Kupfer.TabIndex = 1220
        Me.ListenVk100_Kupfer.Text = "0,00"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(52, 273)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(117, 13)
        Me.Label56.TabIndex = 28
        Me.Label56.Text = "Listen VK 1 m"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListenVk_Kupfer
        '
        Me.ListenVk_Kupfer.Enabled = False
        Me.ListenVk_Kupfer.Location = New System.Drawing.Point(275, 247)
        Me.ListenVk_Kupfer.Name = "ListenVk_Kupfer"
        Me.ListenVk_Kupfer.ReadOnly = True
        Me.ListenVk_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.ListenVk_Kupfer.EvrovanDataBoundProzentBox = False
        Me.ListenVk_Kupfer.EvrovanFormatEnabled = True
        Me.ListenVk_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.ListenVk_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenVk_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenVk_Kupfer.EvrovanOnFocusTextSelected = False
        Me.ListenVk_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.ListenVk_Kupfer.EvrovanProzentText = "0,00000"
        Me.ListenVk_Kupfer.EvrovanSetDefaultValue = True
        Me.ListenVk_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.ListenVk_Kupfer.TabIndex = 1200
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
