Partial Class Evrovan_WebService_Zugang
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Evrovan_WebService_Zugang))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel27 = New Quatero.Controls.evrovanLabel()
        Me.cbxHKZ_GC = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.cbxStandOrt2 = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanLabel26 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.lblBenutzer = New Quatero.Controls.evrovanLabel()
        Me.tbxPasswort = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.tbxBenutzer = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.grpEinstellungenLokal = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.chkErledigteAusblenden_lokal = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPolling = New Quatero.Controls.evrovanLabel()
        Me.lblStandort = New Quatero.Controls.evrovanLabel()
        Me.lblMinutenInStunden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkProMonteurEinePos = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkStundenVerrechnen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkArtikelTextPlusName = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.ckhTexte = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cbxStatusNachÜbertragung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cbxWurdeVerrechnet = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkSendenSchalterAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.tbxEmailBetreff = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkEmailSenden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.tbxEmailCC = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkEmailAnKunden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkFertigeAnhaken = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkEmpfangenenABADrucken = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkBeiRgAuchDrucken = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkAutomatischeRG = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkDoppelteZeilenHöhe_WEB = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkErledigteAusblenden_WEB = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.ClientServerPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.ServerPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.VorgabeCheckBox7 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkDoppelteZeilenHöhe_lokal = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnNoteInit = New System.Windows.Forms.Button()
        Me.tbxVorgangsNummer = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAbaNummer = New Quatero.Controls.EvrovanTextBox()
        Me.chkZeiterfassung = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeTextBox3 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.VorgabeTextBox4 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkArtikelNummerÜbertragen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnDoks = New Quatero.Controls.EvrovanButton()
        Me.VorgabeTextBox5 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.VorgabeStandardTextBox1 = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox8 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox9 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkDruckVorDemSenden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.tbxAnzahlDruckeVorSenden = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.tbxEmailText = New Quatero.Controls.EvrovanTextBox()
        Me.btnMessUndAusstatt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.chkDokumenteNichtLöschen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel18 = New Quatero.Controls.evrovanLabel()
        Me.tbxGeräteNummer = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.grpLokal_EinstellungenAnzeige = New Quatero.Controls.EvrovanGroupBox()
        Me.cbxWarenKorbPolling = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Notebook = New System.Windows.Forms.TabControl()
        Me.tabGlobal = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxPng = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.tbxAgbs = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnLogoSuchen = New Quatero.Controls.EvrovanButton()
        Me.btnAgbsSuchen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.cbxHKZ_Anfahrt = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.cbxHKZ_Arbeit = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.cbxHKZ_Pause = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.tbxBestellnr_Anfahrt = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.tbxBestellNr_Arbeit = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.tbxBestellNr_Pause = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.tabEmail = New System.Windows.Forms.TabPage()
        Me.grpAnzeige = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.grpÜbertragen = New Quatero.Controls.EvrovanGroupBox()
        Me.grpInRegie = New Quatero.Controls.EvrovanGroupBox()
        Me.grpEmail = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel22 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel21 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.tabAuswertung = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel23 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel24 = New Quatero.Controls.evrovanLabel()
        Me.tabLokal = New System.Windows.Forms.TabPage()
        Me.grpLokal_Verarbeitung = New Quatero.Controls.EvrovanGroupBox()
        Me.tabPfade = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox7 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnPfadtesten = New Quatero.Controls.EvrovanButton()
        Me.ServerPfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.ClientServerPfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabNotebookDaten = New System.Windows.Forms.TabPage()
        Me.EvrovanLabel25 = New Quatero.Controls.evrovanLabel()
        Me.lblTbxABANummer = New Quatero.Controls.evrovanLabel()
        Me.lblTbxVorgangsNummer = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox9 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel19 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel20 = New Quatero.Controls.evrovanLabel()
        Me.tbxWebPasswort = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.tbxWebBenutzer = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.cbxStandort = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.EvrovanGroupBox8 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel17 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel()
        Me.cbxNachBearbNote = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cbxNachÜberNote = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.grpEinstellungenLokal.SuspendLayout()
        Me.grpLokal_EinstellungenAnzeige.SuspendLayout()
        Me.Notebook.SuspendLayout()
        Me.tabGlobal.SuspendLayout()
        Me.EvrovanGroupBox6.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.tabEmail.SuspendLayout()
        Me.grpAnzeige.SuspendLayout()
        Me.grpÜbertragen.SuspendLayout()
        Me.grpInRegie.SuspendLayout()
        Me.grpEmail.SuspendLayout()
        Me.tabAuswertung.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.tabLokal.SuspendLayout()
        Me.grpLokal_Verarbeitung.SuspendLayout()
        Me.tabPfade.SuspendLayout()
        Me.EvrovanGroupBox7.SuspendLayout()
        Me.TabNotebookDaten.SuspendLayout()
        Me.EvrovanGroupBox9.SuspendLayout()
        Me.EvrovanGroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel27)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxHKZ_GC)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxStandOrt2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel26)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblBenutzer)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPasswort)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxBenutzer)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(461, 66)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Zugangsdaten"
        '
        'EvrovanLabel27
        '
        Me.EvrovanLabel27.Location = New System.Drawing.Point(269, 41)
        Me.EvrovanLabel27.Name = "EvrovanLabel27"
        Me.EvrovanLabel27.Size = New System.Drawing.Size(84, 20)
        Me.EvrovanLabel27.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel27.TabIndex = 34
        Me.EvrovanLabel27.Text = "GC Online"
        Me.EvrovanLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.EvrovanLabel27, "Bitte wählen den Händler aus, bei  dem Sie die GC Zugangsdaten hinterlegt haben")
        '
        'cbxHKZ_GC
        '
        Me.cbxHKZ_GC.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_GC.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ_GC.BindedControl = Nothing
        Me.cbxHKZ_GC.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.None
        Me.cbxHKZ_GC.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ_GC.ColumnNum = 1
        Me.cbxHKZ_GC.ColumnWidth = "121"
        Me.cbxHKZ_GC.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_GC.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_GC.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_GC.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ_GC.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ_GC.DisplayMember = "Text"
        Me.cbxHKZ_GC.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ_GC.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ_GC.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ_GC.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.cbxHKZ_GC.DropDownWidth = 141
        Me.cbxHKZ_GC.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_GC.GridLineHorizontal = False
        Me.cbxHKZ_GC.GridLineVertical = False
        Me.cbxHKZ_GC.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.OnDemand
        Me.cbxHKZ_GC.Location = New System.Drawing.Point(359, 42)
        Me.cbxHKZ_GC.ManagingFastMouseMoving = True
        Me.cbxHKZ_GC.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ_GC.Name = "cbxHKZ_GC"
        Me.cbxHKZ_GC.SelectedItem = Nothing
        Me.cbxHKZ_GC.SelectedValue = Nothing
        Me.cbxHKZ_GC.Size = New System.Drawing.Size(64, 21)
        Me.cbxHKZ_GC.TabIndex = 33
        Me.cbxHKZ_GC.Tag = ""
        Me.cbxHKZ_GC.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxHKZ_GC.VorgabeDefaultValue = "0001"
        Me.cbxHKZ_GC.VorgabeInfoText = Nothing
        Me.cbxHKZ_GC.VorgabeKey = "Web_ABA_HKZ_GC"
        Me.cbxHKZ_GC.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxHKZ_GC.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cbxStandOrt2
        '
        Me.cbxStandOrt2.FormattingEnabled = True
        Me.cbxStandOrt2.Location = New System.Drawing.Point(114, 42)
        Me.cbxStandOrt2.Name = "cbxStandOrt2"
        Me.cbxStandOrt2.Size = New System.Drawing.Size(122, 21)
        Me.cbxStandOrt2.TabIndex = 8
        Me.cbxStandOrt2.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cbxStandOrt2.VorgabeDefaultValue = "1"
        Me.cbxStandOrt2.VorgabeInfoText = "Standort des aktuellen Gerätes"
        Me.cbxStandOrt2.VorgabeKey = "ABA_AktuellerStandort"
        Me.cbxStandOrt2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxStandOrt2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel26
        '
        Me.EvrovanLabel26.Location = New System.Drawing.Point(27, 43)
        Me.EvrovanLabel26.Name = "EvrovanLabel26"
        Me.EvrovanLabel26.Size = New System.Drawing.Size(84, 20)
        Me.EvrovanLabel26.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel26.TabIndex = 9
        Me.EvrovanLabel26.Text = "Standort"
        Me.EvrovanLabel26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.EvrovanLabel26, "Bitte stellen Sie hier Notebook ein, wenn Sie sich auf dem Notebook befinden, das" & _
        " über den Webservice aktualisiert werden soll")
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(248, 19)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(12, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "/"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBenutzer
        '
        Me.lblBenutzer.Location = New System.Drawing.Point(-3, 19)
        Me.lblBenutzer.Name = "lblBenutzer"
        Me.lblBenutzer.Size = New System.Drawing.Size(114, 13)
        Me.lblBenutzer.EvrovanWährungAnzeigen = False
        Me.lblBenutzer.TabIndex = 2
        Me.lblBenutzer.Text = "Benutzer / Kennwort"
        Me.lblBenutzer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxPasswort
        '
        Me.tbxPasswort.Location = New System.Drawing.Point(266, 16)
        Me.tbxPasswort.Name = "tbxPasswort"
        Me.tbxPasswort.Size = New System.Drawing.Size(158, 20)
        Me.tbxPasswort.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxPasswort.TabIndex = 1
        Me.tbxPasswort.VorgabeDefaultValue = Nothing
        Me.tbxPasswort.VorgabeInfoText = Nothing
        Me.tbxPasswort.VorgabeKey = "Warenkorb_Passwort"
        Me.tbxPasswort.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxPasswort.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxBenutzer
        '
        Me.tbxBenutzer.Location = New System.Drawing.Point(114, 16)
        Me.tbxBenutzer.Name = "tbxBenutzer"
        Me.tbxBenutzer.Size = New System.Drawing.Size(122, 20)
        Me.tbxBenutzer.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxBenutzer.TabIndex = 0
        Me.tbxBenutzer.VorgabeDefaultValue = Nothing
        Me.tbxBenutzer.VorgabeInfoText = Nothing
        Me.tbxBenutzer.VorgabeKey = "Warenkorb_Benutzer"
        Me.tbxBenutzer.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxBenutzer.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'grpEinstellungenLokal
        '
        Me.grpEinstellungenLokal.Controls.Add(Me.VorgabeCheckBox4)
        Me.grpEinstellungenLokal.Controls.Add(Me.VorgabeTextBox1)
        Me.grpEinstellungenLokal.Controls.Add(Me.EvrovanLabel13)
        Me.grpEinstellungenLokal.Controls.Add(Me.chkErledigteAusblenden_lokal)
        Me.grpEinstellungenLokal.Location = New System.Drawing.Point(6, 6)
        Me.grpEinstellungenLokal.Name = "grpEinstellungenLokal"
        Me.grpEinstellungenLokal.Size = New System.Drawing.Size(461, 86)
        Me.grpEinstellungenLokal.EvrovanScalingEnabled = True
        Me.grpEinstellungenLokal.TabIndex = 4
        Me.grpEinstellungenLokal.TabStop = False
        Me.grpEinstellungenLokal.Text = "Einstellungen Anzeige: Aufträge lokal (PC)"
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(274, 23)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(150, 24)
        Me.VorgabeCheckBox4.TabIndex = 61
        Me.VorgabeCheckBox4.Text = "Doppelte Zeilehöhe"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox4, "Die Zeilen der Tabelle werden mit doppelter Zeilenhöhe dargestellt.")
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.Visible = False
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox4.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox4.VorgabeKey = "Web_ABA_AnzLokal_DoppelteZeilen"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(224, 53)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(52, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.VorgabeTextBox1, "Wieviel Tage sollen Arbeitsaufträge aus der Vergangenheit angezeigt werden")
        Me.VorgabeTextBox1.VorgabeDefaultValue = "300"
        Me.VorgabeTextBox1.VorgabeInfoText = Nothing
        Me.VorgabeTextBox1.VorgabeKey = "KT_Warenkorb_AnzahlTageInTabelle"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.Location = New System.Drawing.Point(56, 52)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(162, 21)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 60
        Me.EvrovanLabel13.Tag = ""
        Me.EvrovanLabel13.Text = "Anzahl Tage in Tabelle"
        Me.EvrovanLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkErledigteAusblenden_lokal
        '
        Me.chkErledigteAusblenden_lokal.Location = New System.Drawing.Point(21, 23)
        Me.chkErledigteAusblenden_lokal.Name = "chkErledigteAusblenden_lokal"
        Me.chkErledigteAusblenden_lokal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkErledigteAusblenden_lokal.Size = New System.Drawing.Size(215, 24)
        Me.chkErledigteAusblenden_lokal.TabIndex = 0
        Me.chkErledigteAusblenden_lokal.Text = "Übertragene Aufträge ausblenden"
        Me.ToolTip1.SetToolTip(Me.chkErledigteAusblenden_lokal, "Aufträge, die an den QUATERO Webservice übertragen wurden, werden ausgeblendet")
        Me.chkErledigteAusblenden_lokal.UseVisualStyleBackColor = True
        Me.chkErledigteAusblenden_lokal.VorgabeDefaultValue = "True"
        Me.chkErledigteAusblenden_lokal.VorgabeInfoText = Nothing
        Me.chkErledigteAusblenden_lokal.VorgabeKey = "Web_ABA_AnzLokal_OhneÜbertragene"
        Me.chkErledigteAusblenden_lokal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkErledigteAusblenden_lokal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblPolling
        '
        Me.lblPolling.Location = New System.Drawing.Point(41, 52)
        Me.lblPolling.Name = "lblPolling"
        Me.lblPolling.Size = New System.Drawing.Size(175, 20)
        Me.lblPolling.EvrovanWährungAnzeigen = False
        Me.lblPolling.TabIndex = 5
        Me.lblPolling.Text = "Intervall für Aktualisierung"
        Me.lblPolling.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPolling, "In welchen Abständen soll auf dem WEB Service nach Aktualisierungen gesucht werde" & _
        "n")
        '
        'lblStandort
        '
        Me.lblStandort.Location = New System.Drawing.Point(27, 45)
        Me.lblStandort.Name = "lblStandort"
        Me.lblStandort.Size = New System.Drawing.Size(84, 20)
        Me.lblStandort.EvrovanWährungAnzeigen = False
        Me.lblStandort.TabIndex = 7
        Me.lblStandort.Text = "Standort"
        Me.lblStandort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblStandort, "Bitte stellen Sie hier Notebook ein, wenn Sie sich auf dem Notebook befinden, das" & _
        " über den Webservice aktualisiert werden soll")
        '
        'lblMinutenInStunden
        '
        Me.lblMinutenInStunden.Location = New System.Drawing.Point(266, 155)
        Me.lblMinutenInStunden.Name = "lblMinutenInStunden"
        Me.lblMinutenInStunden.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMinutenInStunden.Size = New System.Drawing.Size(174, 24)
        Me.lblMinutenInStunden.TabIndex = 48
        Me.lblMinutenInStunden.Tag = "StundenWandeln;"
        Me.lblMinutenInStunden.Text = "Zeit in Stunden umrechnen"
        Me.ToolTip1.SetToolTip(Me.lblMinutenInStunden, "Die übergebene Arbeitszeit wird in Stunden umgerechnet")
        Me.lblMinutenInStunden.UseVisualStyleBackColor = True
        Me.lblMinutenInStunden.VorgabeDefaultValue = "True"
        Me.lblMinutenInStunden.VorgabeInfoText = ""
        Me.lblMinutenInStunden.VorgabeKey = "Web_ABA_ZeitenInStunden"
        Me.lblMinutenInStunden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.lblMinutenInStunden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkProMonteurEinePos
        '
        Me.chkProMonteurEinePos.BackColor = System.Drawing.Color.Tomato
        Me.chkProMonteurEinePos.Location = New System.Drawing.Point(14, 155)
        Me.chkProMonteurEinePos.Name = "chkProMonteurEinePos"
        Me.chkProMonteurEinePos.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkProMonteurEinePos.Size = New System.Drawing.Size(230, 24)
        Me.chkProMonteurEinePos.TabIndex = 47
        Me.chkProMonteurEinePos.Tag = ""
        Me.chkProMonteurEinePos.Text = "Pro Monteur eine Position"
        Me.ToolTip1.SetToolTip(Me.chkProMonteurEinePos, "Wenn diese Option aktiviert ist, wird pro Monteur / Zeit eine Position erzeugt")
        Me.chkProMonteurEinePos.UseVisualStyleBackColor = False
        Me.chkProMonteurEinePos.Visible = False
        Me.chkProMonteurEinePos.VorgabeDefaultValue = "True"
        Me.chkProMonteurEinePos.VorgabeInfoText = ""
        Me.chkProMonteurEinePos.VorgabeKey = "Web_ABA_ZeitenProMonteur"
        Me.chkProMonteurEinePos.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkProMonteurEinePos.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkStundenVerrechnen
        '
        Me.chkStundenVerrechnen.Location = New System.Drawing.Point(6, 19)
        Me.chkStundenVerrechnen.Name = "chkStundenVerrechnen"
        Me.chkStundenVerrechnen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkStundenVerrechnen.Size = New System.Drawing.Size(230, 24)
        Me.chkStundenVerrechnen.TabIndex = 46
        Me.chkStundenVerrechnen.Text = "Arbeitszeit in Position wandeln"
        Me.ToolTip1.SetToolTip(Me.chkStundenVerrechnen, "Die auf den mobilen Geräten erfassten Zeiten, werden in Lohnpositionen gewandelt")
        Me.chkStundenVerrechnen.UseVisualStyleBackColor = True
        Me.chkStundenVerrechnen.VorgabeDefaultValue = "True"
        Me.chkStundenVerrechnen.VorgabeInfoText = ""
        Me.chkStundenVerrechnen.VorgabeKey = "ABA_ZeitInPositionenWandeln"
        Me.chkStundenVerrechnen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkStundenVerrechnen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkABA_MonteurVerrechnungsSatzVomMonteur
        '
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.Location = New System.Drawing.Point(248, 129)
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.Name = "chkABA_MonteurVerrechnungsSatzVomMonteur"
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.Size = New System.Drawing.Size(192, 24)
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.TabIndex = 43
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.Tag = "StundenWandeln;"
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.Text = "Verrechnungssatz vom Monteur"
        Me.ToolTip1.SetToolTip(Me.chkABA_MonteurVerrechnungsSatzVomMonteur, "Ist diese Option nicht gewählt, ermitteln sich die Lohnkosten aus dem entsprechen" & _
        "den Artikel")
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.UseVisualStyleBackColor = True
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.VorgabeDefaultValue = "False"
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.VorgabeInfoText = Nothing
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.VorgabeKey = "ABA_MonteurVerrechnungsSatzVomMonteur"
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkABA_MonteurVerrechnungsSatzVomMonteur.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkArtikelTextPlusName
        '
        Me.chkArtikelTextPlusName.Location = New System.Drawing.Point(52, 129)
        Me.chkArtikelTextPlusName.Name = "chkArtikelTextPlusName"
        Me.chkArtikelTextPlusName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtikelTextPlusName.Size = New System.Drawing.Size(192, 24)
        Me.chkArtikelTextPlusName.TabIndex = 37
        Me.chkArtikelTextPlusName.Tag = "StundenWandeln;"
        Me.chkArtikelTextPlusName.Text = "Artikeltext + Monteurname"
        Me.ToolTip1.SetToolTip(Me.chkArtikelTextPlusName, "Am Ende der Artikelbeschreibung wird der Name des Monteurs angehangen")
        Me.chkArtikelTextPlusName.UseVisualStyleBackColor = True
        Me.chkArtikelTextPlusName.VorgabeDefaultValue = "False"
        Me.chkArtikelTextPlusName.VorgabeInfoText = Nothing
        Me.chkArtikelTextPlusName.VorgabeKey = "Web_ABA_TextPlusMonteur"
        Me.chkArtikelTextPlusName.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkArtikelTextPlusName.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ckhTexte
        '
        Me.ckhTexte.Location = New System.Drawing.Point(-10, 46)
        Me.ckhTexte.Name = "ckhTexte"
        Me.ckhTexte.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckhTexte.Size = New System.Drawing.Size(246, 24)
        Me.ckhTexte.TabIndex = 45
        Me.ckhTexte.Text = "Texte übernehmen nur bei neuen Artikeln"
        Me.ToolTip1.SetToolTip(Me.ckhTexte, "Wenn der Artikel in der Datenbank vorhanden ist, wird dieser verwendet. Falls nic" & _
        "ht, wird der Text des mobilen Gerätes verwendet")
        Me.ckhTexte.UseVisualStyleBackColor = True
        Me.ckhTexte.VorgabeDefaultValue = "False"
        Me.ckhTexte.VorgabeInfoText = Nothing
        Me.ckhTexte.VorgabeKey = "Web_ABA_TexteNurBeiNeuenArtikeln"
        Me.ckhTexte.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.ckhTexte.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cbxStatusNachÜbertragung
        '
        Me.cbxStatusNachÜbertragung.FormattingEnabled = True
        Me.cbxStatusNachÜbertragung.Location = New System.Drawing.Point(222, 19)
        Me.cbxStatusNachÜbertragung.Name = "cbxStatusNachÜbertragung"
        Me.cbxStatusNachÜbertragung.Size = New System.Drawing.Size(202, 21)
        Me.cbxStatusNachÜbertragung.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cbxStatusNachÜbertragung, "Welchen Status erhalten ")
        Me.cbxStatusNachÜbertragung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxStatusNachÜbertragung.VorgabeDefaultValue = "verrechnen WEB"
        Me.cbxStatusNachÜbertragung.VorgabeInfoText = "verrechnen"
        Me.cbxStatusNachÜbertragung.VorgabeKey = "Web_ABA_NachEmpfang"
        Me.cbxStatusNachÜbertragung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.cbxStatusNachÜbertragung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cbxWurdeVerrechnet
        '
        Me.cbxWurdeVerrechnet.FormattingEnabled = True
        Me.cbxWurdeVerrechnet.Location = New System.Drawing.Point(210, 19)
        Me.cbxWurdeVerrechnet.Name = "cbxWurdeVerrechnet"
        Me.cbxWurdeVerrechnet.Size = New System.Drawing.Size(245, 21)
        Me.cbxWurdeVerrechnet.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cbxWurdeVerrechnet, "Welchen Status erhalten ")
        Me.cbxWurdeVerrechnet.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxWurdeVerrechnet.VorgabeDefaultValue = "berechnet"
        Me.cbxWurdeVerrechnet.VorgabeInfoText = "berechnet"
        Me.cbxWurdeVerrechnet.VorgabeKey = "KT_ABA_Status_NachABA"
        Me.cbxWurdeVerrechnet.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.cbxWurdeVerrechnet.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(6, 43)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(214, 17)
        Me.VorgabeCheckBox2.TabIndex = 1
        Me.VorgabeCheckBox2.Tag = ""
        Me.VorgabeCheckBox2.Text = "Externe Bemerkung übertragen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox2, "Die externe Bemerkung  der Postion wird übertragen")
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "Web_ABA_ExterneBemerkungSenden"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(6, 19)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(214, 18)
        Me.VorgabeCheckBox1.TabIndex = 0
        Me.VorgabeCheckBox1.Tag = ""
        Me.VorgabeCheckBox1.Text = "Regie-Positionen mit Langtext"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox1, "Langtext der Postion wird übertragen")
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "Web_ABA_ArtikelMitLangText"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkSendenSchalterAktiv
        '
        Me.chkSendenSchalterAktiv.Location = New System.Drawing.Point(6, 19)
        Me.chkSendenSchalterAktiv.Name = "chkSendenSchalterAktiv"
        Me.chkSendenSchalterAktiv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSendenSchalterAktiv.Size = New System.Drawing.Size(214, 18)
        Me.chkSendenSchalterAktiv.TabIndex = 0
        Me.chkSendenSchalterAktiv.Tag = ""
        Me.chkSendenSchalterAktiv.Text = "Senden Schalter für WEB  aktivieren"
        Me.ToolTip1.SetToolTip(Me.chkSendenSchalterAktiv, "Im Regieprogramm wird der Senden Schalter (neben dem Statusfeld) für den WEB Serv" & _
        "ice aktiviert. D. h. mit nur einem Klick ist der Vorgang übertragen.")
        Me.chkSendenSchalterAktiv.UseVisualStyleBackColor = True
        Me.chkSendenSchalterAktiv.VorgabeDefaultValue = "1"
        Me.chkSendenSchalterAktiv.VorgabeInfoText = Nothing
        Me.chkSendenSchalterAktiv.VorgabeKey = "Web_ABA_SendenSchalterAktiv"
        Me.chkSendenSchalterAktiv.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkSendenSchalterAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxEmailBetreff
        '
        Me.tbxEmailBetreff.Location = New System.Drawing.Point(210, 121)
        Me.tbxEmailBetreff.Name = "tbxEmailBetreff"
        Me.tbxEmailBetreff.Size = New System.Drawing.Size(245, 20)
        Me.tbxEmailBetreff.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxEmailBetreff.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbxEmailBetreff, "Legen Sie hier den Betreff Ihrer Email fest")
        Me.tbxEmailBetreff.VorgabeDefaultValue = Nothing
        Me.tbxEmailBetreff.VorgabeInfoText = Nothing
        Me.tbxEmailBetreff.VorgabeKey = "Web_ABA_Email_Betreff"
        Me.tbxEmailBetreff.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.tbxEmailBetreff.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkEmailSenden
        '
        Me.chkEmailSenden.Location = New System.Drawing.Point(6, 19)
        Me.chkEmailSenden.Name = "chkEmailSenden"
        Me.chkEmailSenden.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEmailSenden.Size = New System.Drawing.Size(220, 24)
        Me.chkEmailSenden.TabIndex = 0
        Me.chkEmailSenden.Tag = ""
        Me.chkEmailSenden.Text = "Senden"
        Me.ToolTip1.SetToolTip(Me.chkEmailSenden, "Aktiviert das Senden von Emails der mobilen Geräte. Nach Änderung bitte die Geräte" & _
        "konfiguration erneut übertragen.")
        Me.chkEmailSenden.UseVisualStyleBackColor = True
        Me.chkEmailSenden.VorgabeDefaultValue = "True"
        Me.chkEmailSenden.VorgabeInfoText = Nothing
        Me.chkEmailSenden.VorgabeKey = "Web_ABA_EmailSenden"
        Me.chkEmailSenden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkEmailSenden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxEmailCC
        '
        Me.tbxEmailCC.Location = New System.Drawing.Point(210, 214)
        Me.tbxEmailCC.Name = "tbxEmailCC"
        Me.tbxEmailCC.Size = New System.Drawing.Size(245, 20)
        Me.tbxEmailCC.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxEmailCC.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbxEmailCC, "Hier können Sie z. B. Ihre eigene Emailadresse hinterlegen. Die Kundenemail wird " & _
        "dann auch noch an Sie in Kopie geschickt")
        Me.tbxEmailCC.VorgabeDefaultValue = Nothing
        Me.tbxEmailCC.VorgabeInfoText = Nothing
        Me.tbxEmailCC.VorgabeKey = "Web_ABA_Email_CC"
        Me.tbxEmailCC.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.tbxEmailCC.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkEmailAnKunden
        '
        Me.chkEmailAnKunden.Location = New System.Drawing.Point(6, 39)
        Me.chkEmailAnKunden.Name = "chkEmailAnKunden"
        Me.chkEmailAnKunden.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEmailAnKunden.Size = New System.Drawing.Size(220, 24)
        Me.chkEmailAnKunden.TabIndex = 1
        Me.chkEmailAnKunden.Tag = ""
        Me.chkEmailAnKunden.Text = "Auftrag auch an Kunde senden"
        Me.ToolTip1.SetToolTip(Me.chkEmailAnKunden, "Arbeitsaufträge werden direkt nach dem Senden ans Büro auch per Email an den Kund" & _
        "en übermittelt")
        Me.chkEmailAnKunden.UseVisualStyleBackColor = True
        Me.chkEmailAnKunden.VorgabeDefaultValue = "True"
        Me.chkEmailAnKunden.VorgabeInfoText = Nothing
        Me.chkEmailAnKunden.VorgabeKey = "Web_ABA_EmailAnKunden"
        Me.chkEmailAnKunden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkEmailAnKunden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(386, 50)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(38, 20)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox2.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.VorgabeTextBox2, "Geben Sie die Anzahl der benötigten Kopien an. ")
        Me.VorgabeTextBox2.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox2.VorgabeInfoText = Nothing
        Me.VorgabeTextBox2.VorgabeKey = "KT_Warenkorb_AnzahlKopien_Druck"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkFertigeAnhaken
        '
        Me.chkFertigeAnhaken.Location = New System.Drawing.Point(0, 22)
        Me.chkFertigeAnhaken.Name = "chkFertigeAnhaken"
        Me.chkFertigeAnhaken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFertigeAnhaken.Size = New System.Drawing.Size(236, 24)
        Me.chkFertigeAnhaken.TabIndex = 47
        Me.chkFertigeAnhaken.Text = "Vorgänge ""Leistung erbracht"" anhaken"
        Me.ToolTip1.SetToolTip(Me.chkFertigeAnhaken, "Arbeitsaufträge mit dem Status ""Leistung erbracht"" werden nach Empfang zur Verarb" & _
        "eitung gekennzeichnet")
        Me.chkFertigeAnhaken.UseVisualStyleBackColor = True
        Me.chkFertigeAnhaken.VorgabeDefaultValue = "False"
        Me.chkFertigeAnhaken.VorgabeInfoText = Nothing
        Me.chkFertigeAnhaken.VorgabeKey = "EmpfangenenABA_anhaken"
        Me.chkFertigeAnhaken.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkFertigeAnhaken.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkEmpfangenenABADrucken
        '
        Me.chkEmpfangenenABADrucken.Location = New System.Drawing.Point(57, 50)
        Me.chkEmpfangenenABADrucken.Name = "chkEmpfangenenABADrucken"
        Me.chkEmpfangenenABADrucken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEmpfangenenABADrucken.Size = New System.Drawing.Size(179, 24)
        Me.chkEmpfangenenABADrucken.TabIndex = 44
        Me.chkEmpfangenenABADrucken.Text = "ABA nach Empfang Drucken"
        Me.ToolTip1.SetToolTip(Me.chkEmpfangenenABADrucken, "Arbeitsaufträge werden nach Empfang gedruckt")
        Me.chkEmpfangenenABADrucken.UseVisualStyleBackColor = True
        Me.chkEmpfangenenABADrucken.VorgabeDefaultValue = "False"
        Me.chkEmpfangenenABADrucken.VorgabeInfoText = Nothing
        Me.chkEmpfangenenABADrucken.VorgabeKey = "EmpfangenenABADrucken"
        Me.chkEmpfangenenABADrucken.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkEmpfangenenABADrucken.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkBeiRgAuchDrucken
        '
        Me.chkBeiRgAuchDrucken.Location = New System.Drawing.Point(-8, 110)
        Me.chkBeiRgAuchDrucken.Name = "chkBeiRgAuchDrucken"
        Me.chkBeiRgAuchDrucken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBeiRgAuchDrucken.Size = New System.Drawing.Size(244, 24)
        Me.chkBeiRgAuchDrucken.TabIndex = 46
        Me.chkBeiRgAuchDrucken.Text = "Arbeitsauftrag.pdf als Anhang drucken"
        Me.ToolTip1.SetToolTip(Me.chkBeiRgAuchDrucken, "Arbeitsaufträge werden beim Drucken der Rechnung als extra Seite mit ausge")
        Me.chkBeiRgAuchDrucken.UseVisualStyleBackColor = True
        Me.chkBeiRgAuchDrucken.Visible = False
        Me.chkBeiRgAuchDrucken.VorgabeDefaultValue = "False"
        Me.chkBeiRgAuchDrucken.VorgabeInfoText = Nothing
        Me.chkBeiRgAuchDrucken.VorgabeKey = "ABABeiRgAuchDrucken"
        Me.chkBeiRgAuchDrucken.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkBeiRgAuchDrucken.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkAutomatischeRG
        '
        Me.chkAutomatischeRG.Location = New System.Drawing.Point(44, 80)
        Me.chkAutomatischeRG.Name = "chkAutomatischeRG"
        Me.chkAutomatischeRG.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAutomatischeRG.Size = New System.Drawing.Size(192, 24)
        Me.chkAutomatischeRG.TabIndex = 2
        Me.chkAutomatischeRG.Text = "Automatische Rechnung"
        Me.ToolTip1.SetToolTip(Me.chkAutomatischeRG, "Arbeitsaufträge die mit dem Status ""Leistung erbracht"" ans Büro gesendet werden, " & _
        " werden automatisch in Rechnungen gewandelt")
        Me.chkAutomatischeRG.UseVisualStyleBackColor = True
        Me.chkAutomatischeRG.Visible = False
        Me.chkAutomatischeRG.VorgabeDefaultValue = "False"
        Me.chkAutomatischeRG.VorgabeInfoText = Nothing
        Me.chkAutomatischeRG.VorgabeKey = "Web_ABA_NachEmpfangRG"
        Me.chkAutomatischeRG.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkAutomatischeRG.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkDoppelteZeilenHöhe_WEB
        '
        Me.chkDoppelteZeilenHöhe_WEB.Location = New System.Drawing.Point(274, 23)
        Me.chkDoppelteZeilenHöhe_WEB.Name = "chkDoppelteZeilenHöhe_WEB"
        Me.chkDoppelteZeilenHöhe_WEB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDoppelteZeilenHöhe_WEB.Size = New System.Drawing.Size(150, 24)
        Me.chkDoppelteZeilenHöhe_WEB.TabIndex = 1
        Me.chkDoppelteZeilenHöhe_WEB.Text = "Doppelte Zeilehöhe"
        Me.ToolTip1.SetToolTip(Me.chkDoppelteZeilenHöhe_WEB, "Die Zeilen der Tabelle werden mit doppelter Zeilenhöhe dargestellt.")
        Me.chkDoppelteZeilenHöhe_WEB.UseVisualStyleBackColor = True
        Me.chkDoppelteZeilenHöhe_WEB.Visible = False
        Me.chkDoppelteZeilenHöhe_WEB.VorgabeDefaultValue = "False"
        Me.chkDoppelteZeilenHöhe_WEB.VorgabeInfoText = Nothing
        Me.chkDoppelteZeilenHöhe_WEB.VorgabeKey = "Web_ABA_AnzWEB_DoppelteZeilen"
        Me.chkDoppelteZeilenHöhe_WEB.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkDoppelteZeilenHöhe_WEB.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkErledigteAusblenden_WEB
        '
        Me.chkErledigteAusblenden_WEB.Location = New System.Drawing.Point(44, 23)
        Me.chkErledigteAusblenden_WEB.Name = "chkErledigteAusblenden_WEB"
        Me.chkErledigteAusblenden_WEB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkErledigteAusblenden_WEB.Size = New System.Drawing.Size(192, 24)
        Me.chkErledigteAusblenden_WEB.TabIndex = 0
        Me.chkErledigteAusblenden_WEB.Text = "Erledigte Aufträge ausblenden"
        Me.ToolTip1.SetToolTip(Me.chkErledigteAusblenden_WEB, "Aufträge, die vom  QUATERO Webservice an den lokalen PC  übertragen wurden, werde" & _
        "n ausgeblendet")
        Me.chkErledigteAusblenden_WEB.UseVisualStyleBackColor = True
        Me.chkErledigteAusblenden_WEB.VorgabeDefaultValue = "True"
        Me.chkErledigteAusblenden_WEB.VorgabeInfoText = Nothing
        Me.chkErledigteAusblenden_WEB.VorgabeKey = "Web_ABA_AnzWEB_OhneÜbertragene"
        Me.chkErledigteAusblenden_WEB.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkErledigteAusblenden_WEB.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'ClientServerPfad
        '
        Me.ClientServerPfad.Location = New System.Drawing.Point(131, 19)
        Me.ClientServerPfad.Name = "ClientServerPfad"
        Me.ClientServerPfad.Size = New System.Drawing.Size(233, 20)
        Me.ClientServerPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ClientServerPfad.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.ClientServerPfad, "QUATERO Datenpfad auf dem Server vom client aus (z.B. \\Server\Quatero)")
        Me.ClientServerPfad.VorgabeDefaultValue = "C:\Quatero"
        Me.ClientServerPfad.VorgabeInfoText = Nothing
        Me.ClientServerPfad.VorgabeKey = "Web_ABA_PfadClientServer"
        Me.ClientServerPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.ClientServerPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ServerPfad
        '
        Me.ServerPfad.Location = New System.Drawing.Point(131, 45)
        Me.ServerPfad.Name = "ServerPfad"
        Me.ServerPfad.Size = New System.Drawing.Size(233, 20)
        Me.ServerPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ServerPfad.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.ServerPfad, "QUATERO Datenpfad auf dem Server vom Server aus (z.B. C:\Quatero)")
        Me.ServerPfad.VorgabeDefaultValue = "C:\Quatero"
        Me.ServerPfad.VorgabeInfoText = Nothing
        Me.ServerPfad.VorgabeKey = "Web_ABA_PfadServer"
        Me.ServerPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.ServerPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(24, 60)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(222, 24)
        Me.VorgabeCheckBox7.TabIndex = 70
        Me.VorgabeCheckBox7.Text = "Texte vor dem Einspielen löschen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox7, "Die Zeilen der Tabelle werden mit doppelter Zeilenhöhe dargestellt.")
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox7.VorgabeInfoText = "Die lokalen Texte auf dem Notebook werden vor dem Ableich mit dem Webservice gelö" & _
    "scht"
        Me.VorgabeCheckBox7.VorgabeKey = "WEB_ABA_Note_TexteLöschen"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(24, 40)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(222, 24)
        Me.VorgabeCheckBox6.TabIndex = 69
        Me.VorgabeCheckBox6.Text = "Adressen vor dem Einspielen löschen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox6, "Die Zeilen der Tabelle werden mit doppelter Zeilenhöhe dargestellt.")
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox6.VorgabeInfoText = "Die lokalen Adressen auf dem Notebook werden vor dem Ableich mit dem Webservice g" & _
    "elöscht"
        Me.VorgabeCheckBox6.VorgabeKey = "WEB_ABA_Note_AdressenLöschen"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(24, 19)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(222, 24)
        Me.VorgabeCheckBox5.TabIndex = 68
        Me.VorgabeCheckBox5.Text = "Artikel vor dem Einspielen löschen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox5, "Die Zeilen der Tabelle werden mit doppelter Zeilenhöhe dargestellt.")
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Die lokalen Artikel auf dem Notebook werden vor dem Ableich mit dem Webservice gel" & _
    "öscht"
        Me.VorgabeCheckBox5.VorgabeKey = "WEB_ABA_Note_ArtikelLöschen"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkDoppelteZeilenHöhe_lokal
        '
        Me.chkDoppelteZeilenHöhe_lokal.Location = New System.Drawing.Point(105, 123)
        Me.chkDoppelteZeilenHöhe_lokal.Name = "chkDoppelteZeilenHöhe_lokal"
        Me.chkDoppelteZeilenHöhe_lokal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDoppelteZeilenHöhe_lokal.Size = New System.Drawing.Size(150, 24)
        Me.chkDoppelteZeilenHöhe_lokal.TabIndex = 63
        Me.chkDoppelteZeilenHöhe_lokal.Text = "Doppelte Zeilehöhe"
        Me.ToolTip1.SetToolTip(Me.chkDoppelteZeilenHöhe_lokal, "Die Zeilen der Tabelle werden mit doppelter Zeilenhöhe dargestellt.")
        Me.chkDoppelteZeilenHöhe_lokal.UseVisualStyleBackColor = True
        Me.chkDoppelteZeilenHöhe_lokal.VorgabeDefaultValue = "False"
        Me.chkDoppelteZeilenHöhe_lokal.VorgabeInfoText = Nothing
        Me.chkDoppelteZeilenHöhe_lokal.VorgabeKey = "ABA_Tabellen_DoppelteHöhe"
        Me.chkDoppelteZeilenHöhe_lokal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkDoppelteZeilenHöhe_lokal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnNoteInit
        '
        Me.btnNoteInit.Location = New System.Drawing.Point(317, 61)
        Me.btnNoteInit.Name = "btnNoteInit"
        Me.btnNoteInit.Size = New System.Drawing.Size(118, 23)
        Me.btnNoteInit.TabIndex = 71
        Me.btnNoteInit.Text = "Starte Initialisierung"
        Me.ToolTip1.SetToolTip(Me.btnNoteInit, "Lädt die Konfiguration und Stammdaten für das Notebook vom quatero Webservice")
        Me.btnNoteInit.UseVisualStyleBackColor = True
        '
        'tbxVorgangsNummer
        '
        Me.tbxVorgangsNummer.Location = New System.Drawing.Point(242, 210)
        Me.tbxVorgangsNummer.Name = "tbxVorgangsNummer"
        Me.tbxVorgangsNummer.Size = New System.Drawing.Size(122, 20)
        Me.tbxVorgangsNummer.EvrovanDataBoundProzentBox = False
        Me.tbxVorgangsNummer.EvrovanFormatEnabled = False
        Me.tbxVorgangsNummer.EvrovanFormatString = "#,##0.00"
        Me.tbxVorgangsNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.tbxVorgangsNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVorgangsNummer.EvrovanOnFocusTextSelected = False
        Me.tbxVorgangsNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVorgangsNummer.EvrovanProzentText = "0,00000"
        Me.tbxVorgangsNummer.EvrovanSetDefaultValue = True
        Me.tbxVorgangsNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxVorgangsNummer.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.tbxVorgangsNummer, "Vorgangsnummer für neue Regieaufträge die am mobilen Gerät angelegt werden (Achtun" & _
        "g - nur am mobilen Gerät einstellen)")
        '
        'tbxAbaNummer
        '
        Me.tbxAbaNummer.Location = New System.Drawing.Point(242, 236)
        Me.tbxAbaNummer.Name = "tbxAbaNummer"
        Me.tbxAbaNummer.Size = New System.Drawing.Size(122, 20)
        Me.tbxAbaNummer.EvrovanDataBoundProzentBox = False
        Me.tbxAbaNummer.EvrovanFormatEnabled = False
        Me.tbxAbaNummer.EvrovanFormatString = "#,##0.00"
        Me.tbxAbaNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.tbxAbaNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAbaNummer.EvrovanOnFocusTextSelected = False
        Me.tbxAbaNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAbaNummer.EvrovanProzentText = "0,00000"
        Me.tbxAbaNummer.EvrovanSetDefaultValue = True
        Me.tbxAbaNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxAbaNummer.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.tbxAbaNummer, "Arbeitsauftragsnummer für neue Regieaufträge die am mobilen Gerät angelegt werden" & _
        " (Achtung - nur am mobilen Gerät einstellen)")
        '
        'chkZeiterfassung
        '
        Me.chkZeiterfassung.Location = New System.Drawing.Point(266, 182)
        Me.chkZeiterfassung.Name = "chkZeiterfassung"
        Me.chkZeiterfassung.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkZeiterfassung.Size = New System.Drawing.Size(174, 24)
        Me.chkZeiterfassung.TabIndex = 49
        Me.chkZeiterfassung.Tag = ""
        Me.chkZeiterfassung.Text = "In Zeiterfassung buchen"
        Me.ToolTip1.SetToolTip(Me.chkZeiterfassung, "Die übergebene Arbeitszeit wird in die Zeiterfassung gebucht")
        Me.chkZeiterfassung.UseVisualStyleBackColor = True
        Me.chkZeiterfassung.VorgabeDefaultValue = "False"
        Me.chkZeiterfassung.VorgabeInfoText = ""
        Me.chkZeiterfassung.VorgabeKey = "WEB_ABA_MobileStundenBuchen"
        Me.chkZeiterfassung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkZeiterfassung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeTextBox3
        '
        Me.VorgabeTextBox3.Location = New System.Drawing.Point(210, 69)
        Me.VorgabeTextBox3.Name = "VorgabeTextBox3"
        Me.VorgabeTextBox3.Size = New System.Drawing.Size(245, 20)
        Me.VorgabeTextBox3.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox3.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.VorgabeTextBox3, "Welcher Absender (email) soll beim Empfänger angezeigt werden")
        Me.VorgabeTextBox3.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox3.VorgabeInfoText = Nothing
        Me.VorgabeTextBox3.VorgabeKey = "Web_ABA_Email_AbsenderAdresse"
        Me.VorgabeTextBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeTextBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeTextBox4
        '
        Me.VorgabeTextBox4.Location = New System.Drawing.Point(210, 95)
        Me.VorgabeTextBox4.Name = "VorgabeTextBox4"
        Me.VorgabeTextBox4.Size = New System.Drawing.Size(245, 20)
        Me.VorgabeTextBox4.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox4.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.VorgabeTextBox4, "Welcher Absender (Name) soll beim Empfänger angezeigt werden")
        Me.VorgabeTextBox4.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox4.VorgabeInfoText = Nothing
        Me.VorgabeTextBox4.VorgabeKey = "Web_ABA_Email_AbsenderName"
        Me.VorgabeTextBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeTextBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkArtikelNummerÜbertragen
        '
        Me.chkArtikelNummerÜbertragen.Location = New System.Drawing.Point(244, 45)
        Me.chkArtikelNummerÜbertragen.Name = "chkArtikelNummerÜbertragen"
        Me.chkArtikelNummerÜbertragen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtikelNummerÜbertragen.Size = New System.Drawing.Size(184, 24)
        Me.chkArtikelNummerÜbertragen.TabIndex = 46
        Me.chkArtikelNummerÜbertragen.Text = "Artikel- anstelle BestellNr. senden"
        Me.ToolTip1.SetToolTip(Me.chkArtikelNummerÜbertragen, "Beim Übetragen der Artikeldaten an das mobile Gerät (iPad / Android) , wird  bei " & _
        "Aktivierung dieser Option, die Artikelnummer übertragen.")
        Me.chkArtikelNummerÜbertragen.UseVisualStyleBackColor = True
        Me.chkArtikelNummerÜbertragen.VorgabeDefaultValue = "False"
        Me.chkArtikelNummerÜbertragen.VorgabeInfoText = Nothing
        Me.chkArtikelNummerÜbertragen.VorgabeKey = "Web_ABA_Artikel_MitArtikelnummer"
        Me.chkArtikelNummerÜbertragen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkArtikelNummerÜbertragen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnDoks
        '
        Me.btnDoks.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDoks.Location = New System.Drawing.Point(350, 19)
        Me.btnDoks.Name = "btnDoks"
        Me.btnDoks.Size = New System.Drawing.Size(105, 32)
        Me.btnDoks.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDoks.EvrovanClickOnEnter = False
        Me.btnDoks.EvrovanImageKey = ""
        Me.btnDoks.TabIndex = 2
        Me.btnDoks.Text = "Dokumente"
        Me.btnDoks.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnDoks, "Wählen Sie die Dokumente aus, die bei jedem Vorgang an das mobile Gerät übertragen" & _
        " werden sollen (z.B. Checklisten)")
        Me.btnDoks.UseVisualStyleBackColor = True
        '
        'VorgabeTextBox5
        '
        Me.VorgabeTextBox5.Location = New System.Drawing.Point(92, 32)
        Me.VorgabeTextBox5.Name = "VorgabeTextBox5"
        Me.VorgabeTextBox5.Size = New System.Drawing.Size(341, 20)
        Me.VorgabeTextBox5.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox5.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.VorgabeTextBox5, "Legen Sie hier den Betreff Ihrer Email fest")
        Me.VorgabeTextBox5.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox5.VorgabeInfoText = Nothing
        Me.VorgabeTextBox5.VorgabeKey = "StundeZettel_EmailBetreff"
        Me.VorgabeTextBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeTextBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeStandardTextBox1
        '
        Me.VorgabeStandardTextBox1.Location = New System.Drawing.Point(92, 58)
        Me.VorgabeStandardTextBox1.Multiline = True
        Me.VorgabeStandardTextBox1.Name = "VorgabeStandardTextBox1"
        Me.VorgabeStandardTextBox1.Size = New System.Drawing.Size(341, 111)
        Me.VorgabeStandardTextBox1.EvrovanDataBoundProzentBox = False
        Me.VorgabeStandardTextBox1.EvrovanFormatEnabled = False
        Me.VorgabeStandardTextBox1.EvrovanFormatString = "#,##0.00"
        Me.VorgabeStandardTextBox1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.VorgabeStandardTextBox1.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorgabeStandardTextBox1.EvrovanOnFocusTextSelected = False
        Me.VorgabeStandardTextBox1.EvrovanProzentAusgabeAktivieren = False
        Me.VorgabeStandardTextBox1.EvrovanProzentText = "0,00000"
        Me.VorgabeStandardTextBox1.EvrovanSetDefaultValue = True
        Me.VorgabeStandardTextBox1.EvrovanWinContextMenuEnabled = True
        Me.VorgabeStandardTextBox1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.VorgabeStandardTextBox1, "Text für die automatisch erzeugte Email")
        Me.VorgabeStandardTextBox1.VorgabeDefaultValue = Nothing
        Me.VorgabeStandardTextBox1.VorgabeInfoText = Nothing
        Me.VorgabeStandardTextBox1.VorgabeKey = "StundeZettel_EmailText"
        Me.VorgabeStandardTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeStandardTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(41, 262)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(214, 18)
        Me.VorgabeCheckBox3.TabIndex = 75
        Me.VorgabeCheckBox3.Tag = ""
        Me.VorgabeCheckBox3.Text = "Regie-Positionen mit Langtext"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox3, "Langtext der Postion wird übertragen")
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "Web_ABA_ArtikelMitLangText"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(261, 262)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(103, 18)
        Me.VorgabeCheckBox8.TabIndex = 76
        Me.VorgabeCheckBox8.Tag = ""
        Me.VorgabeCheckBox8.Text = "auch drucken"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox8, "Langtext der Postion wird übertragen")
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox8.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox8.VorgabeKey = "MitLangText"
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox9
        '
        Me.VorgabeCheckBox9.Location = New System.Drawing.Point(237, 19)
        Me.VorgabeCheckBox9.Name = "VorgabeCheckBox9"
        Me.VorgabeCheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox9.Size = New System.Drawing.Size(88, 18)
        Me.VorgabeCheckBox9.TabIndex = 3
        Me.VorgabeCheckBox9.Tag = ""
        Me.VorgabeCheckBox9.Text = "Protokoll"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox9, "Protokolliert wichtige Daten mit. Z.B. Artikelinformationen etc.")
        Me.VorgabeCheckBox9.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox9.Visible = False
        Me.VorgabeCheckBox9.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox9.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox9.VorgabeKey = "Regie_AusführlichesLog"
        Me.VorgabeCheckBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.VorgabeCheckBox9.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkDruckVorDemSenden
        '
        Me.chkDruckVorDemSenden.Location = New System.Drawing.Point(41, 286)
        Me.chkDruckVorDemSenden.Name = "chkDruckVorDemSenden"
        Me.chkDruckVorDemSenden.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDruckVorDemSenden.Size = New System.Drawing.Size(214, 18)
        Me.chkDruckVorDemSenden.TabIndex = 77
        Me.chkDruckVorDemSenden.Tag = ""
        Me.chkDruckVorDemSenden.Text = "Arbeitsauftrag vor dem Senden drucken"
        Me.ToolTip1.SetToolTip(Me.chkDruckVorDemSenden, "Der unterschriebene Arbeitsauftrag wird vor dem Senden auf dem mobilen Drucker ge" & _
        "druckt")
        Me.chkDruckVorDemSenden.UseVisualStyleBackColor = True
        Me.chkDruckVorDemSenden.VorgabeDefaultValue = "0"
        Me.chkDruckVorDemSenden.VorgabeInfoText = Nothing
        Me.chkDruckVorDemSenden.VorgabeKey = "ABA_AuftragVorSendenDrucken"
        Me.chkDruckVorDemSenden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkDruckVorDemSenden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxAnzahlDruckeVorSenden
        '
        Me.tbxAnzahlDruckeVorSenden.Location = New System.Drawing.Point(312, 284)
        Me.tbxAnzahlDruckeVorSenden.Name = "tbxAnzahlDruckeVorSenden"
        Me.tbxAnzahlDruckeVorSenden.Size = New System.Drawing.Size(52, 20)
        Me.tbxAnzahlDruckeVorSenden.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxAnzahlDruckeVorSenden.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.tbxAnzahlDruckeVorSenden, "Wieviele Exemplare sollen beim Ausdruck erstellt werden")
        Me.tbxAnzahlDruckeVorSenden.VorgabeDefaultValue = "2"
        Me.tbxAnzahlDruckeVorSenden.VorgabeInfoText = "Gibt die eindeutige Nummer des Notebooks an "
        Me.tbxAnzahlDruckeVorSenden.VorgabeKey = "ABA_AuftragVorSendenDrucken_Anzahl"
        Me.tbxAnzahlDruckeVorSenden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.tbxAnzahlDruckeVorSenden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'tbxEmailText
        '
        Me.tbxEmailText.Location = New System.Drawing.Point(210, 148)
        Me.tbxEmailText.Multiline = True
        Me.tbxEmailText.Name = "tbxEmailText"
        Me.tbxEmailText.Size = New System.Drawing.Size(245, 60)
        Me.tbxEmailText.EvrovanDataBoundProzentBox = False
        Me.tbxEmailText.EvrovanFormatEnabled = False
        Me.tbxEmailText.EvrovanFormatString = "#,##0.00"
        Me.tbxEmailText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.TimeValue
        Me.tbxEmailText.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEmailText.EvrovanOnFocusTextSelected = False
        Me.tbxEmailText.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEmailText.EvrovanProzentText = "0,00000"
        Me.tbxEmailText.EvrovanSetDefaultValue = True
        Me.tbxEmailText.EvrovanWinContextMenuEnabled = True
        Me.tbxEmailText.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.tbxEmailText, "Text für die automatisch erzeugte Email")
        '
        'btnMessUndAusstatt
        '
        Me.btnMessUndAusstatt.Location = New System.Drawing.Point(6, 65)
        Me.btnMessUndAusstatt.Name = "btnMessUndAusstatt"
        Me.btnMessUndAusstatt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnMessUndAusstatt.Size = New System.Drawing.Size(214, 18)
        Me.btnMessUndAusstatt.TabIndex = 4
        Me.btnMessUndAusstatt.Tag = ""
        Me.btnMessUndAusstatt.Text = "Messwerte / Ausstattung übertragen"
        Me.ToolTip1.SetToolTip(Me.btnMessUndAusstatt, "Messwerte und Ausstattungsdaten werden an den Webservice übergeben und können von" & _
        " den mobilen Geräten geladen und bearbeitet werden")
        Me.btnMessUndAusstatt.UseVisualStyleBackColor = True
        Me.btnMessUndAusstatt.VorgabeDefaultValue = "0"
        Me.btnMessUndAusstatt.VorgabeInfoText = Nothing
        Me.btnMessUndAusstatt.VorgabeKey = "Warenkorb_MitAusstattungUndMessewerteSenden"
        Me.btnMessUndAusstatt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.btnMessUndAusstatt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkDokumenteNichtLöschen
        '
        Me.chkDokumenteNichtLöschen.Location = New System.Drawing.Point(220, 65)
        Me.chkDokumenteNichtLöschen.Name = "chkDokumenteNichtLöschen"
        Me.chkDokumenteNichtLöschen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDokumenteNichtLöschen.Size = New System.Drawing.Size(234, 18)
        Me.chkDokumenteNichtLöschen.TabIndex = 5
        Me.chkDokumenteNichtLöschen.Tag = ""
        Me.chkDokumenteNichtLöschen.Text = "Dokumente nach Senden nicht löschen"
        Me.ToolTip1.SetToolTip(Me.chkDokumenteNichtLöschen, "Dokumente werden nach dem Senden NICHT aus dem Sendeverzeichnis gelöscht")
        Me.chkDokumenteNichtLöschen.UseVisualStyleBackColor = True
        Me.chkDokumenteNichtLöschen.VorgabeDefaultValue = "0"
        Me.chkDokumenteNichtLöschen.VorgabeInfoText = Nothing
        Me.chkDokumenteNichtLöschen.VorgabeKey = "Warenkorb_DokumenteNachSendenNichtLöschen"
        Me.chkDokumenteNichtLöschen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.chkDokumenteNichtLöschen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel18
        '
        Me.EvrovanLabel18.Location = New System.Drawing.Point(242, 50)
        Me.EvrovanLabel18.Name = "EvrovanLabel18"
        Me.EvrovanLabel18.Size = New System.Drawing.Size(138, 20)
        Me.EvrovanLabel18.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel18.TabIndex = 6
        Me.EvrovanLabel18.Text = "Anzahl Kopien"
        Me.EvrovanLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxGeräteNummer
        '
        Me.tbxGeräteNummer.Location = New System.Drawing.Point(242, 97)
        Me.tbxGeräteNummer.Name = "tbxGeräteNummer"
        Me.tbxGeräteNummer.Size = New System.Drawing.Size(52, 20)
        Me.tbxGeräteNummer.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxGeräteNummer.TabIndex = 61
        Me.tbxGeräteNummer.VorgabeDefaultValue = "2"
        Me.tbxGeräteNummer.VorgabeInfoText = "Gibt die eindeutige Nummer des Notebooks an "
        Me.tbxGeräteNummer.VorgabeKey = "ABA_GeräteNummer"
        Me.tbxGeräteNummer.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.tbxGeräteNummer.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'grpLokal_EinstellungenAnzeige
        '
        Me.grpLokal_EinstellungenAnzeige.Controls.Add(Me.lblPolling)
        Me.grpLokal_EinstellungenAnzeige.Controls.Add(Me.cbxWarenKorbPolling)
        Me.grpLokal_EinstellungenAnzeige.Controls.Add(Me.chkDoppelteZeilenHöhe_WEB)
        Me.grpLokal_EinstellungenAnzeige.Controls.Add(Me.chkErledigteAusblenden_WEB)
        Me.grpLokal_EinstellungenAnzeige.Location = New System.Drawing.Point(6, 113)
        Me.grpLokal_EinstellungenAnzeige.Name = "grpLokal_EinstellungenAnzeige"
        Me.grpLokal_EinstellungenAnzeige.Size = New System.Drawing.Size(461, 79)
        Me.grpLokal_EinstellungenAnzeige.EvrovanScalingEnabled = True
        Me.grpLokal_EinstellungenAnzeige.TabIndex = 5
        Me.grpLokal_EinstellungenAnzeige.TabStop = False
        Me.grpLokal_EinstellungenAnzeige.Tag = "Büro"
        Me.grpLokal_EinstellungenAnzeige.Text = "Einstellungen Anzeige: Aufträge Webservice (Internet)"
        '
        'cbxWarenKorbPolling
        '
        Me.cbxWarenKorbPolling.FormattingEnabled = True
        Me.cbxWarenKorbPolling.Items.AddRange(New Object() {"1", "3", "5", "10", "15", "30", "60"})
        Me.cbxWarenKorbPolling.Location = New System.Drawing.Point(224, 52)
        Me.cbxWarenKorbPolling.Name = "cbxWarenKorbPolling"
        Me.cbxWarenKorbPolling.Size = New System.Drawing.Size(52, 21)
        Me.cbxWarenKorbPolling.TabIndex = 2
        Me.cbxWarenKorbPolling.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxWarenKorbPolling.VorgabeDefaultValue = "5"
        Me.cbxWarenKorbPolling.VorgabeInfoText = "In welchem Intrerval soll nach Aktualisierungen gesucht werden"
        Me.cbxWarenKorbPolling.VorgabeKey = "KT_Warenkorb_PollingInterval"
        Me.cbxWarenKorbPolling.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxWarenKorbPolling.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Notebook
        '
        Me.Notebook.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Notebook.Controls.Add(Me.tabGlobal)
        Me.Notebook.Controls.Add(Me.tabEmail)
        Me.Notebook.Controls.Add(Me.tabAuswertung)
        Me.Notebook.Controls.Add(Me.tabLokal)
        Me.Notebook.Controls.Add(Me.tabPfade)
        Me.Notebook.Controls.Add(Me.TabNotebookDaten)
        Me.Notebook.Location = New System.Drawing.Point(12, 2)
        Me.Notebook.Name = "Notebook"
        Me.Notebook.SelectedIndex = 0
        Me.Notebook.Size = New System.Drawing.Size(495, 482)
        Me.Notebook.TabIndex = 2
        Me.Notebook.Tag = ""
        '
        'tabGlobal
        '
        Me.tabGlobal.Controls.Add(Me.EvrovanGroupBox6)
        Me.tabGlobal.Controls.Add(Me.EvrovanGroupBox5)
        Me.tabGlobal.Controls.Add(Me.EvrovanGroupBox3)
        Me.tabGlobal.Controls.Add(Me.EvrovanGroupBox1)
        Me.tabGlobal.Location = New System.Drawing.Point(4, 22)
        Me.tabGlobal.Name = "tabGlobal"
        Me.tabGlobal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGlobal.Size = New System.Drawing.Size(487, 456)
        Me.tabGlobal.TabIndex = 0
        Me.tabGlobal.Text = "Global"
        Me.tabGlobal.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox6
        '
        Me.EvrovanGroupBox6.Controls.Add(Me.tbxPng)
        Me.EvrovanGroupBox6.Controls.Add(Me.tbxAgbs)
        Me.EvrovanGroupBox6.Controls.Add(Me.btnLogoSuchen)
        Me.EvrovanGroupBox6.Controls.Add(Me.btnAgbsSuchen)
        Me.EvrovanGroupBox6.Controls.Add(Me.EvrovanLabel9)
        Me.EvrovanGroupBox6.Controls.Add(Me.EvrovanLabel8)
        Me.EvrovanGroupBox6.Location = New System.Drawing.Point(6, 374)
        Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
        Me.EvrovanGroupBox6.Size = New System.Drawing.Size(461, 76)
        Me.EvrovanGroupBox6.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox6.TabIndex = 48
        Me.EvrovanGroupBox6.TabStop = False
        Me.EvrovanGroupBox6.Text = "Logo / AGBs"
        '
        'tbxPng
        '
        Me.tbxPng.Location = New System.Drawing.Point(114, 45)
        Me.tbxPng.Name = "tbxPng"
        Me.tbxPng.Size = New System.Drawing.Size(310, 20)
        Me.tbxPng.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxPng.TabIndex = 52
        Me.tbxPng.VorgabeDefaultValue = Nothing
        Me.tbxPng.VorgabeInfoText = Nothing
        Me.tbxPng.VorgabeKey = "Warenkorb_LogoDatei"
        Me.tbxPng.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxPng.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxAgbs
        '
        Me.tbxAgbs.Location = New System.Drawing.Point(114, 18)
        Me.tbxAgbs.Name = "tbxAgbs"
        Me.tbxAgbs.Size = New System.Drawing.Size(310, 20)
        Me.tbxAgbs.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxAgbs.TabIndex = 51
        Me.tbxAgbs.VorgabeDefaultValue = Nothing
        Me.tbxAgbs.VorgabeInfoText = Nothing
        Me.tbxAgbs.VorgabeKey = "Warenkorb_AGBDatei"
        Me.tbxAgbs.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxAgbs.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnLogoSuchen
        '
        Me.btnLogoSuchen.Image = CType(resources.GetObject("btnLogoSuchen.Image"), System.Drawing.Image)
        Me.btnLogoSuchen.Location = New System.Drawing.Point(429, 41)
        Me.btnLogoSuchen.Name = "btnLogoSuchen"
        Me.btnLogoSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnLogoSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnLogoSuchen.EvrovanClickOnEnter = False
        Me.btnLogoSuchen.EvrovanImageKey = "Suchen"
        Me.btnLogoSuchen.TabIndex = 50
        Me.btnLogoSuchen.UseVisualStyleBackColor = True
        '
        'btnAgbsSuchen
        '
        Me.btnAgbsSuchen.Image = CType(resources.GetObject("btnAgbsSuchen.Image"), System.Drawing.Image)
        Me.btnAgbsSuchen.Location = New System.Drawing.Point(429, 15)
        Me.btnAgbsSuchen.Name = "btnAgbsSuchen"
        Me.btnAgbsSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnAgbsSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAgbsSuchen.EvrovanClickOnEnter = False
        Me.btnAgbsSuchen.EvrovanImageKey = "Suchen"
        Me.btnAgbsSuchen.TabIndex = 49
        Me.btnAgbsSuchen.UseVisualStyleBackColor = True
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.Location = New System.Drawing.Point(6, 39)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(102, 23)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 48
        Me.EvrovanLabel9.Tag = ""
        Me.EvrovanLabel9.Text = "Logo (PNG)"
        Me.EvrovanLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Location = New System.Drawing.Point(6, 16)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(102, 23)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 47
        Me.EvrovanLabel8.Tag = ""
        Me.EvrovanLabel8.Text = "AGBs  (PDF)"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanGroupBox5
        '
        Me.EvrovanGroupBox5.Controls.Add(Me.chkZeiterfassung)
        Me.EvrovanGroupBox5.Controls.Add(Me.lblMinutenInStunden)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkProMonteurEinePos)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkStundenVerrechnen)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkABA_MonteurVerrechnungsSatzVomMonteur)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox5.Controls.Add(Me.cbxHKZ_Anfahrt)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox5.Controls.Add(Me.cbxHKZ_Arbeit)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox5.Controls.Add(Me.cbxHKZ_Pause)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox5.Controls.Add(Me.tbxBestellnr_Anfahrt)
        Me.EvrovanGroupBox5.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox5.Controls.Add(Me.tbxBestellNr_Arbeit)
        Me.EvrovanGroupBox5.Controls.Add(Me.chkArtikelTextPlusName)
        Me.EvrovanGroupBox5.Controls.Add(Me.tbxBestellNr_Pause)
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(6, 158)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(461, 210)
        Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox5.TabIndex = 47
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Text = "Arbeitszeit"
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(333, 21)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(90, 23)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 42
        Me.EvrovanLabel7.Tag = "StundenWandeln;"
        Me.EvrovanLabel7.Text = "Bestellnummer"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxHKZ_Anfahrt
        '
        Me.cbxHKZ_Anfahrt.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Anfahrt.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ_Anfahrt.BindedControl = Nothing
        Me.cbxHKZ_Anfahrt.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.None
        Me.cbxHKZ_Anfahrt.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ_Anfahrt.ColumnNum = 1
        Me.cbxHKZ_Anfahrt.ColumnWidth = "121"
        Me.cbxHKZ_Anfahrt.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Anfahrt.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_Anfahrt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Anfahrt.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ_Anfahrt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ_Anfahrt.DisplayMember = "Text"
        Me.cbxHKZ_Anfahrt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ_Anfahrt.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ_Anfahrt.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ_Anfahrt.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.cbxHKZ_Anfahrt.DropDownWidth = 141
        Me.cbxHKZ_Anfahrt.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_Anfahrt.GridLineHorizontal = False
        Me.cbxHKZ_Anfahrt.GridLineVertical = False
        Me.cbxHKZ_Anfahrt.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.OnDemand
        Me.cbxHKZ_Anfahrt.Location = New System.Drawing.Point(232, 51)
        Me.cbxHKZ_Anfahrt.ManagingFastMouseMoving = True
        Me.cbxHKZ_Anfahrt.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ_Anfahrt.Name = "cbxHKZ_Anfahrt"
        Me.cbxHKZ_Anfahrt.SelectedItem = Nothing
        Me.cbxHKZ_Anfahrt.SelectedValue = Nothing
        Me.cbxHKZ_Anfahrt.Size = New System.Drawing.Size(64, 21)
        Me.cbxHKZ_Anfahrt.TabIndex = 32
        Me.cbxHKZ_Anfahrt.Tag = "StundenWandeln;"
        Me.cbxHKZ_Anfahrt.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxHKZ_Anfahrt.VorgabeDefaultValue = "0001"
        Me.cbxHKZ_Anfahrt.VorgabeInfoText = Nothing
        Me.cbxHKZ_Anfahrt.VorgabeKey = "Web_ABA_HKZ_Anfahrt"
        Me.cbxHKZ_Anfahrt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxHKZ_Anfahrt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(241, 20)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(48, 23)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 41
        Me.EvrovanLabel6.Tag = "StundenWandeln;"
        Me.EvrovanLabel6.Text = "HKZ"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbxHKZ_Arbeit
        '
        Me.cbxHKZ_Arbeit.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Arbeit.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ_Arbeit.BindedControl = Nothing
        Me.cbxHKZ_Arbeit.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.None
        Me.cbxHKZ_Arbeit.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ_Arbeit.ColumnNum = 1
        Me.cbxHKZ_Arbeit.ColumnWidth = "121"
        Me.cbxHKZ_Arbeit.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Arbeit.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_Arbeit.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Arbeit.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ_Arbeit.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ_Arbeit.DisplayMember = "Text"
        Me.cbxHKZ_Arbeit.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ_Arbeit.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ_Arbeit.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ_Arbeit.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.cbxHKZ_Arbeit.DropDownWidth = 141
        Me.cbxHKZ_Arbeit.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_Arbeit.GridLineHorizontal = False
        Me.cbxHKZ_Arbeit.GridLineVertical = False
        Me.cbxHKZ_Arbeit.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.OnDemand
        Me.cbxHKZ_Arbeit.Location = New System.Drawing.Point(232, 78)
        Me.cbxHKZ_Arbeit.ManagingFastMouseMoving = True
        Me.cbxHKZ_Arbeit.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ_Arbeit.Name = "cbxHKZ_Arbeit"
        Me.cbxHKZ_Arbeit.SelectedItem = Nothing
        Me.cbxHKZ_Arbeit.SelectedValue = Nothing
        Me.cbxHKZ_Arbeit.Size = New System.Drawing.Size(64, 21)
        Me.cbxHKZ_Arbeit.TabIndex = 33
        Me.cbxHKZ_Arbeit.Tag = "StundenWandeln;"
        Me.cbxHKZ_Arbeit.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxHKZ_Arbeit.VorgabeDefaultValue = "0001"
        Me.cbxHKZ_Arbeit.VorgabeInfoText = Nothing
        Me.cbxHKZ_Arbeit.VorgabeKey = "Web_ABA_HKZ_Arbeit"
        Me.cbxHKZ_Arbeit.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxHKZ_Arbeit.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(5, 103)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(227, 23)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 40
        Me.EvrovanLabel5.Tag = "StundenWandeln;"
        Me.EvrovanLabel5.Text = "Artikel für Pause"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxHKZ_Pause
        '
        Me.cbxHKZ_Pause.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Pause.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ_Pause.BindedControl = Nothing
        Me.cbxHKZ_Pause.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.None
        Me.cbxHKZ_Pause.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ_Pause.ColumnNum = 1
        Me.cbxHKZ_Pause.ColumnWidth = "121"
        Me.cbxHKZ_Pause.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Pause.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_Pause.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ_Pause.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ_Pause.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ_Pause.DisplayMember = "Text"
        Me.cbxHKZ_Pause.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ_Pause.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ_Pause.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ_Pause.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.cbxHKZ_Pause.DropDownWidth = 141
        Me.cbxHKZ_Pause.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ_Pause.GridLineHorizontal = False
        Me.cbxHKZ_Pause.GridLineVertical = False
        Me.cbxHKZ_Pause.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.OnDemand
        Me.cbxHKZ_Pause.Location = New System.Drawing.Point(232, 105)
        Me.cbxHKZ_Pause.ManagingFastMouseMoving = True
        Me.cbxHKZ_Pause.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ_Pause.Name = "cbxHKZ_Pause"
        Me.cbxHKZ_Pause.SelectedItem = Nothing
        Me.cbxHKZ_Pause.SelectedValue = Nothing
        Me.cbxHKZ_Pause.Size = New System.Drawing.Size(64, 21)
        Me.cbxHKZ_Pause.TabIndex = 34
        Me.cbxHKZ_Pause.Tag = "StundenWandeln;"
        Me.cbxHKZ_Pause.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxHKZ_Pause.VorgabeDefaultValue = "0001"
        Me.cbxHKZ_Pause.VorgabeInfoText = Nothing
        Me.cbxHKZ_Pause.VorgabeKey = "Web_ABA_HKZ_Pause"
        Me.cbxHKZ_Pause.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxHKZ_Pause.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(5, 77)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(227, 23)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 39
        Me.EvrovanLabel4.Tag = "StundenWandeln;"
        Me.EvrovanLabel4.Text = "Artikel für Arbeitszeit"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxBestellnr_Anfahrt
        '
        Me.tbxBestellnr_Anfahrt.Location = New System.Drawing.Point(318, 52)
        Me.tbxBestellnr_Anfahrt.Name = "tbxBestellnr_Anfahrt"
        Me.tbxBestellnr_Anfahrt.Size = New System.Drawing.Size(122, 20)
        Me.tbxBestellnr_Anfahrt.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxBestellnr_Anfahrt.TabIndex = 4
        Me.tbxBestellnr_Anfahrt.Tag = "StundenWandeln;"
        Me.tbxBestellnr_Anfahrt.VorgabeDefaultValue = "Anfahrt001"
        Me.tbxBestellnr_Anfahrt.VorgabeInfoText = Nothing
        Me.tbxBestellnr_Anfahrt.VorgabeKey = "Web_ABA_BestellNr_Anfahrt"
        Me.tbxBestellnr_Anfahrt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxBestellnr_Anfahrt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(5, 51)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(227, 23)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 38
        Me.EvrovanLabel3.Tag = "StundenWandeln;"
        Me.EvrovanLabel3.Text = "Artikel für Anfahrt"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxBestellNr_Arbeit
        '
        Me.tbxBestellNr_Arbeit.Location = New System.Drawing.Point(318, 79)
        Me.tbxBestellNr_Arbeit.Name = "tbxBestellNr_Arbeit"
        Me.tbxBestellNr_Arbeit.Size = New System.Drawing.Size(122, 20)
        Me.tbxBestellNr_Arbeit.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxBestellNr_Arbeit.TabIndex = 35
        Me.tbxBestellNr_Arbeit.Tag = "StundenWandeln;"
        Me.tbxBestellNr_Arbeit.VorgabeDefaultValue = "MonteurStd001"
        Me.tbxBestellNr_Arbeit.VorgabeInfoText = Nothing
        Me.tbxBestellNr_Arbeit.VorgabeKey = "Web_ABA_BestellNr_Arbeit"
        Me.tbxBestellNr_Arbeit.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxBestellNr_Arbeit.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxBestellNr_Pause
        '
        Me.tbxBestellNr_Pause.Location = New System.Drawing.Point(318, 105)
        Me.tbxBestellNr_Pause.Name = "tbxBestellNr_Pause"
        Me.tbxBestellNr_Pause.Size = New System.Drawing.Size(122, 20)
        Me.tbxBestellNr_Pause.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxBestellNr_Pause.TabIndex = 36
        Me.tbxBestellNr_Pause.Tag = "StundenWandeln;"
        Me.tbxBestellNr_Pause.VorgabeDefaultValue = "Pause001"
        Me.tbxBestellNr_Pause.VorgabeInfoText = Nothing
        Me.tbxBestellNr_Pause.VorgabeKey = "Web_ABA_BestellNr_Pause"
        Me.tbxBestellNr_Pause.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxBestellNr_Pause.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.chkArtikelNummerÜbertragen)
        Me.EvrovanGroupBox3.Controls.Add(Me.ckhTexte)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxStatusNachÜbertragung)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 78)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(461, 74)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 7
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Verarbeitung"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(41, 19)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(175, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 4
        Me.EvrovanLabel1.Text = "Status nach Übertragung im Büro"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabEmail
        '
        Me.tabEmail.Controls.Add(Me.grpAnzeige)
        Me.tabEmail.Controls.Add(Me.grpÜbertragen)
        Me.tabEmail.Controls.Add(Me.grpInRegie)
        Me.tabEmail.Controls.Add(Me.grpEmail)
        Me.tabEmail.Location = New System.Drawing.Point(4, 22)
        Me.tabEmail.Name = "tabEmail"
        Me.tabEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEmail.Size = New System.Drawing.Size(487, 456)
        Me.tabEmail.TabIndex = 2
        Me.tabEmail.Tag = "Büro"
        Me.tabEmail.Text = "Global (Email, etc.)"
        Me.tabEmail.UseVisualStyleBackColor = True
        '
        'grpAnzeige
        '
        Me.grpAnzeige.Controls.Add(Me.EvrovanLabel14)
        Me.grpAnzeige.Controls.Add(Me.cbxWurdeVerrechnet)
        Me.grpAnzeige.Location = New System.Drawing.Point(6, 264)
        Me.grpAnzeige.Name = "grpAnzeige"
        Me.grpAnzeige.Size = New System.Drawing.Size(461, 49)
        Me.grpAnzeige.EvrovanScalingEnabled = True
        Me.grpAnzeige.TabIndex = 59
        Me.grpAnzeige.TabStop = False
        Me.grpAnzeige.Text = "Anzeige"
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.Location = New System.Drawing.Point(6, 16)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(198, 23)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 6
        Me.EvrovanLabel14.Text = "Status wenn berechnet"
        Me.EvrovanLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpÜbertragen
        '
        Me.grpÜbertragen.Controls.Add(Me.chkDokumenteNichtLöschen)
        Me.grpÜbertragen.Controls.Add(Me.btnMessUndAusstatt)
        Me.grpÜbertragen.Controls.Add(Me.VorgabeCheckBox9)
        Me.grpÜbertragen.Controls.Add(Me.btnDoks)
        Me.grpÜbertragen.Controls.Add(Me.VorgabeCheckBox2)
        Me.grpÜbertragen.Controls.Add(Me.VorgabeCheckBox1)
        Me.grpÜbertragen.Location = New System.Drawing.Point(6, 367)
        Me.grpÜbertragen.Name = "grpÜbertragen"
        Me.grpÜbertragen.Size = New System.Drawing.Size(461, 86)
        Me.grpÜbertragen.EvrovanScalingEnabled = True
        Me.grpÜbertragen.TabIndex = 58
        Me.grpÜbertragen.TabStop = False
        Me.grpÜbertragen.Text = "Für Übertragung"
        '
        'grpInRegie
        '
        Me.grpInRegie.Controls.Add(Me.chkSendenSchalterAktiv)
        Me.grpInRegie.Location = New System.Drawing.Point(6, 319)
        Me.grpInRegie.Name = "grpInRegie"
        Me.grpInRegie.Size = New System.Drawing.Size(461, 42)
        Me.grpInRegie.EvrovanScalingEnabled = True
        Me.grpInRegie.TabIndex = 57
        Me.grpInRegie.TabStop = False
        Me.grpInRegie.Text = "Im Regieprogramm"
        '
        'grpEmail
        '
        Me.grpEmail.Controls.Add(Me.tbxEmailText)
        Me.grpEmail.Controls.Add(Me.VorgabeTextBox4)
        Me.grpEmail.Controls.Add(Me.EvrovanLabel22)
        Me.grpEmail.Controls.Add(Me.VorgabeTextBox3)
        Me.grpEmail.Controls.Add(Me.EvrovanLabel21)
        Me.grpEmail.Controls.Add(Me.tbxEmailBetreff)
        Me.grpEmail.Controls.Add(Me.EvrovanLabel12)
        Me.grpEmail.Controls.Add(Me.chkEmailSenden)
        Me.grpEmail.Controls.Add(Me.EvrovanLabel11)
        Me.grpEmail.Controls.Add(Me.tbxEmailCC)
        Me.grpEmail.Controls.Add(Me.chkEmailAnKunden)
        Me.grpEmail.Controls.Add(Me.EvrovanLabel10)
        Me.grpEmail.Location = New System.Drawing.Point(6, 15)
        Me.grpEmail.Name = "grpEmail"
        Me.grpEmail.Size = New System.Drawing.Size(461, 243)
        Me.grpEmail.EvrovanScalingEnabled = True
        Me.grpEmail.TabIndex = 54
        Me.grpEmail.TabStop = False
        Me.grpEmail.Text = "Email"
        '
        'EvrovanLabel22
        '
        Me.EvrovanLabel22.Location = New System.Drawing.Point(9, 94)
        Me.EvrovanLabel22.Name = "EvrovanLabel22"
        Me.EvrovanLabel22.Size = New System.Drawing.Size(195, 21)
        Me.EvrovanLabel22.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel22.TabIndex = 62
        Me.EvrovanLabel22.Tag = ""
        Me.EvrovanLabel22.Text = "Anzeigename"
        Me.EvrovanLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel21
        '
        Me.EvrovanLabel21.Location = New System.Drawing.Point(21, 68)
        Me.EvrovanLabel21.Name = "EvrovanLabel21"
        Me.EvrovanLabel21.Size = New System.Drawing.Size(183, 21)
        Me.EvrovanLabel21.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel21.TabIndex = 60
        Me.EvrovanLabel21.Tag = ""
        Me.EvrovanLabel21.Text = "Email-Absender Adresse"
        Me.EvrovanLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.Location = New System.Drawing.Point(102, 120)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(102, 21)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 58
        Me.EvrovanLabel12.Tag = ""
        Me.EvrovanLabel12.Text = "Betreff"
        Me.EvrovanLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.Location = New System.Drawing.Point(102, 214)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(102, 23)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 56
        Me.EvrovanLabel11.Tag = ""
        Me.EvrovanLabel11.Text = "Email-Adresse CC "
        Me.EvrovanLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.Location = New System.Drawing.Point(102, 147)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(102, 21)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 48
        Me.EvrovanLabel10.Tag = ""
        Me.EvrovanLabel10.Text = "Text"
        Me.EvrovanLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabAuswertung
        '
        Me.tabAuswertung.Controls.Add(Me.EvrovanGroupBox2)
        Me.tabAuswertung.Location = New System.Drawing.Point(4, 22)
        Me.tabAuswertung.Name = "tabAuswertung"
        Me.tabAuswertung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAuswertung.Size = New System.Drawing.Size(487, 456)
        Me.tabAuswertung.TabIndex = 5
        Me.tabAuswertung.Text = "Global(Auswertung)"
        Me.tabAuswertung.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel23)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel24)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeStandardTextBox1)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeTextBox5)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(475, 185)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 6
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Stundenzettel für Monteure: Email Einstellungen"
        '
        'EvrovanLabel23
        '
        Me.EvrovanLabel23.Location = New System.Drawing.Point(22, 32)
        Me.EvrovanLabel23.Name = "EvrovanLabel23"
        Me.EvrovanLabel23.Size = New System.Drawing.Size(64, 21)
        Me.EvrovanLabel23.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel23.TabIndex = 60
        Me.EvrovanLabel23.Tag = ""
        Me.EvrovanLabel23.Text = "Betreff"
        Me.EvrovanLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel24
        '
        Me.EvrovanLabel24.Location = New System.Drawing.Point(25, 59)
        Me.EvrovanLabel24.Name = "EvrovanLabel24"
        Me.EvrovanLabel24.Size = New System.Drawing.Size(61, 21)
        Me.EvrovanLabel24.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel24.TabIndex = 59
        Me.EvrovanLabel24.Tag = ""
        Me.EvrovanLabel24.Text = "Text"
        Me.EvrovanLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabLokal
        '
        Me.tabLokal.Controls.Add(Me.grpLokal_Verarbeitung)
        Me.tabLokal.Controls.Add(Me.grpEinstellungenLokal)
        Me.tabLokal.Controls.Add(Me.grpLokal_EinstellungenAnzeige)
        Me.tabLokal.Location = New System.Drawing.Point(4, 22)
        Me.tabLokal.Name = "tabLokal"
        Me.tabLokal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLokal.Size = New System.Drawing.Size(487, 456)
        Me.tabLokal.TabIndex = 1
        Me.tabLokal.Text = "Lokal"
        Me.tabLokal.UseVisualStyleBackColor = True
        '
        'grpLokal_Verarbeitung
        '
        Me.grpLokal_Verarbeitung.Controls.Add(Me.EvrovanLabel18)
        Me.grpLokal_Verarbeitung.Controls.Add(Me.VorgabeTextBox2)
        Me.grpLokal_Verarbeitung.Controls.Add(Me.chkFertigeAnhaken)
        Me.grpLokal_Verarbeitung.Controls.Add(Me.chkEmpfangenenABADrucken)
        Me.grpLokal_Verarbeitung.Controls.Add(Me.chkBeiRgAuchDrucken)
        Me.grpLokal_Verarbeitung.Controls.Add(Me.chkAutomatischeRG)
        Me.grpLokal_Verarbeitung.Location = New System.Drawing.Point(6, 198)
        Me.grpLokal_Verarbeitung.Name = "grpLokal_Verarbeitung"
        Me.grpLokal_Verarbeitung.Size = New System.Drawing.Size(461, 139)
        Me.grpLokal_Verarbeitung.EvrovanScalingEnabled = True
        Me.grpLokal_Verarbeitung.TabIndex = 6
        Me.grpLokal_Verarbeitung.TabStop = False
        Me.grpLokal_Verarbeitung.Tag = "Büro"
        Me.grpLokal_Verarbeitung.Text = "Verarbeitung"
        '
        'tabPfade
        '
        Me.tabPfade.Controls.Add(Me.EvrovanGroupBox7)
        Me.tabPfade.Location = New System.Drawing.Point(4, 22)
        Me.tabPfade.Name = "tabPfade"
        Me.tabPfade.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPfade.Size = New System.Drawing.Size(487, 456)
        Me.tabPfade.TabIndex = 3
        Me.tabPfade.Text = "Pfade"
        Me.tabPfade.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox7
        '
        Me.EvrovanGroupBox7.Controls.Add(Me.btnPfadtesten)
        Me.EvrovanGroupBox7.Controls.Add(Me.ClientServerPfad)
        Me.EvrovanGroupBox7.Controls.Add(Me.ServerPfad_Suchen)
        Me.EvrovanGroupBox7.Controls.Add(Me.ClientServerPfad_Suchen)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox7.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox7.Controls.Add(Me.ServerPfad)
        Me.EvrovanGroupBox7.Location = New System.Drawing.Point(3, 6)
        Me.EvrovanGroupBox7.Name = "EvrovanGroupBox7"
        Me.EvrovanGroupBox7.Size = New System.Drawing.Size(478, 82)
        Me.EvrovanGroupBox7.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox7.TabIndex = 36
        Me.EvrovanGroupBox7.TabStop = False
        Me.EvrovanGroupBox7.Text = "Zwischenpfad auf dem Server"
        '
        'btnPfadtesten
        '
        Me.btnPfadtesten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPfadtesten.Location = New System.Drawing.Point(402, 15)
        Me.btnPfadtesten.Name = "btnPfadtesten"
        Me.btnPfadtesten.Size = New System.Drawing.Size(65, 50)
        Me.btnPfadtesten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPfadtesten.EvrovanClickOnEnter = False
        Me.btnPfadtesten.EvrovanImageKey = ""
        Me.btnPfadtesten.TabIndex = 33
        Me.btnPfadtesten.Text = "Testen"
        Me.btnPfadtesten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPfadtesten.UseVisualStyleBackColor = True
        '
        'ServerPfad_Suchen
        '
        Me.ServerPfad_Suchen.Image = CType(resources.GetObject("ServerPfad_Suchen.Image"), System.Drawing.Image)
        Me.ServerPfad_Suchen.Location = New System.Drawing.Point(370, 41)
        Me.ServerPfad_Suchen.Name = "ServerPfad_Suchen"
        Me.ServerPfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.ServerPfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.ServerPfad_Suchen.EvrovanClickOnEnter = False
        Me.ServerPfad_Suchen.EvrovanImageKey = "Suchen"
        Me.ServerPfad_Suchen.TabIndex = 32
        Me.ServerPfad_Suchen.UseVisualStyleBackColor = True
        '
        'ClientServerPfad_Suchen
        '
        Me.ClientServerPfad_Suchen.Image = CType(resources.GetObject("ClientServerPfad_Suchen.Image"), System.Drawing.Image)
        Me.ClientServerPfad_Suchen.Location = New System.Drawing.Point(370, 15)
        Me.ClientServerPfad_Suchen.Name = "ClientServerPfad_Suchen"
        Me.ClientServerPfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.ClientServerPfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.ClientServerPfad_Suchen.EvrovanClickOnEnter = False
        Me.ClientServerPfad_Suchen.EvrovanImageKey = "Suchen"
        Me.ClientServerPfad_Suchen.TabIndex = 29
        Me.ClientServerPfad_Suchen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(12, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "vom Arbeitsplatz"
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(35, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "vom Server"
        '
        'TabNotebookDaten
        '
        Me.TabNotebookDaten.Controls.Add(Me.EvrovanLabel25)
        Me.TabNotebookDaten.Controls.Add(Me.tbxAnzahlDruckeVorSenden)
        Me.TabNotebookDaten.Controls.Add(Me.chkDruckVorDemSenden)
        Me.TabNotebookDaten.Controls.Add(Me.VorgabeCheckBox8)
        Me.TabNotebookDaten.Controls.Add(Me.VorgabeCheckBox3)
        Me.TabNotebookDaten.Controls.Add(Me.tbxAbaNummer)
        Me.TabNotebookDaten.Controls.Add(Me.tbxVorgangsNummer)
        Me.TabNotebookDaten.Controls.Add(Me.lblTbxABANummer)
        Me.TabNotebookDaten.Controls.Add(Me.lblTbxVorgangsNummer)
        Me.TabNotebookDaten.Controls.Add(Me.EvrovanGroupBox9)
        Me.TabNotebookDaten.Controls.Add(Me.EvrovanGroupBox8)
        Me.TabNotebookDaten.Controls.Add(Me.EvrovanLabel17)
        Me.TabNotebookDaten.Controls.Add(Me.EvrovanLabel16)
        Me.TabNotebookDaten.Controls.Add(Me.EvrovanLabel15)
        Me.TabNotebookDaten.Controls.Add(Me.cbxNachBearbNote)
        Me.TabNotebookDaten.Controls.Add(Me.cbxNachÜberNote)
        Me.TabNotebookDaten.Controls.Add(Me.chkDoppelteZeilenHöhe_lokal)
        Me.TabNotebookDaten.Controls.Add(Me.tbxGeräteNummer)
        Me.TabNotebookDaten.Location = New System.Drawing.Point(4, 22)
        Me.TabNotebookDaten.Name = "TabNotebookDaten"
        Me.TabNotebookDaten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNotebookDaten.Size = New System.Drawing.Size(487, 456)
        Me.TabNotebookDaten.TabIndex = 4
        Me.TabNotebookDaten.Text = "Notebook"
        Me.TabNotebookDaten.UseVisualStyleBackColor = True
        '
        'EvrovanLabel25
        '
        Me.EvrovanLabel25.Location = New System.Drawing.Point(261, 283)
        Me.EvrovanLabel25.Name = "EvrovanLabel25"
        Me.EvrovanLabel25.Size = New System.Drawing.Size(45, 21)
        Me.EvrovanLabel25.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel25.TabIndex = 79
        Me.EvrovanLabel25.Tag = ""
        Me.EvrovanLabel25.Text = "Anzahl"
        Me.EvrovanLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTbxABANummer
        '
        Me.lblTbxABANummer.Location = New System.Drawing.Point(122, 239)
        Me.lblTbxABANummer.Name = "lblTbxABANummer"
        Me.lblTbxABANummer.Size = New System.Drawing.Size(114, 13)
        Me.lblTbxABANummer.EvrovanWährungAnzeigen = False
        Me.lblTbxABANummer.TabIndex = 72
        Me.lblTbxABANummer.Text = "Arbeitsauftragsnummer"
        Me.lblTbxABANummer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTbxVorgangsNummer
        '
        Me.lblTbxVorgangsNummer.Location = New System.Drawing.Point(122, 213)
        Me.lblTbxVorgangsNummer.Name = "lblTbxVorgangsNummer"
        Me.lblTbxVorgangsNummer.Size = New System.Drawing.Size(114, 13)
        Me.lblTbxVorgangsNummer.EvrovanWährungAnzeigen = False
        Me.lblTbxVorgangsNummer.TabIndex = 9
        Me.lblTbxVorgangsNummer.Text = "Vorgangsnummer"
        Me.lblTbxVorgangsNummer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanGroupBox9
        '
        Me.EvrovanGroupBox9.Controls.Add(Me.EvrovanLabel19)
        Me.EvrovanGroupBox9.Controls.Add(Me.EvrovanLabel20)
        Me.EvrovanGroupBox9.Controls.Add(Me.tbxWebPasswort)
        Me.EvrovanGroupBox9.Controls.Add(Me.tbxWebBenutzer)
        Me.EvrovanGroupBox9.Controls.Add(Me.cbxStandort)
        Me.EvrovanGroupBox9.Controls.Add(Me.lblStandort)
        Me.EvrovanGroupBox9.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox9.Name = "EvrovanGroupBox9"
        Me.EvrovanGroupBox9.Size = New System.Drawing.Size(475, 71)
        Me.EvrovanGroupBox9.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox9.TabIndex = 70
        Me.EvrovanGroupBox9.TabStop = False
        Me.EvrovanGroupBox9.Text = "Zugangsdaten"
        '
        'EvrovanLabel19
        '
        Me.EvrovanLabel19.AutoSize = True
        Me.EvrovanLabel19.Location = New System.Drawing.Point(248, 22)
        Me.EvrovanLabel19.Name = "EvrovanLabel19"
        Me.EvrovanLabel19.Size = New System.Drawing.Size(12, 13)
        Me.EvrovanLabel19.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel19.TabIndex = 3
        Me.EvrovanLabel19.Text = "/"
        Me.EvrovanLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel20
        '
        Me.EvrovanLabel20.Location = New System.Drawing.Point(-3, 22)
        Me.EvrovanLabel20.Name = "EvrovanLabel20"
        Me.EvrovanLabel20.Size = New System.Drawing.Size(114, 13)
        Me.EvrovanLabel20.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel20.TabIndex = 2
        Me.EvrovanLabel20.Text = "Benutzer / Kennwort"
        Me.EvrovanLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxWebPasswort
        '
        Me.tbxWebPasswort.Location = New System.Drawing.Point(266, 19)
        Me.tbxWebPasswort.Name = "tbxWebPasswort"
        Me.tbxWebPasswort.Size = New System.Drawing.Size(158, 20)
        Me.tbxWebPasswort.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxWebPasswort.TabIndex = 1
        Me.tbxWebPasswort.VorgabeDefaultValue = Nothing
        Me.tbxWebPasswort.VorgabeInfoText = Nothing
        Me.tbxWebPasswort.VorgabeKey = "Warenkorb_Passwort"
        Me.tbxWebPasswort.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxWebPasswort.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tbxWebBenutzer
        '
        Me.tbxWebBenutzer.Location = New System.Drawing.Point(114, 19)
        Me.tbxWebBenutzer.Name = "tbxWebBenutzer"
        Me.tbxWebBenutzer.Size = New System.Drawing.Size(122, 20)
        Me.tbxWebBenutzer.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxWebBenutzer.TabIndex = 0
        Me.tbxWebBenutzer.VorgabeDefaultValue = Nothing
        Me.tbxWebBenutzer.VorgabeInfoText = Nothing
        Me.tbxWebBenutzer.VorgabeKey = "Warenkorb_Benutzer"
        Me.tbxWebBenutzer.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.tbxWebBenutzer.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cbxStandort
        '
        Me.cbxStandort.FormattingEnabled = True
        Me.cbxStandort.Location = New System.Drawing.Point(114, 44)
        Me.cbxStandort.Name = "cbxStandort"
        Me.cbxStandort.Size = New System.Drawing.Size(122, 21)
        Me.cbxStandort.TabIndex = 6
        Me.cbxStandort.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cbxStandort.VorgabeDefaultValue = "1"
        Me.cbxStandort.VorgabeInfoText = "Standort des aktuellen Gerätes"
        Me.cbxStandort.VorgabeKey = "ABA_AktuellerStandort"
        Me.cbxStandort.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxStandort.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox8
        '
        Me.EvrovanGroupBox8.Controls.Add(Me.btnNoteInit)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox7)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox6)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox5)
        Me.EvrovanGroupBox8.Location = New System.Drawing.Point(6, 363)
        Me.EvrovanGroupBox8.Name = "EvrovanGroupBox8"
        Me.EvrovanGroupBox8.Size = New System.Drawing.Size(475, 87)
        Me.EvrovanGroupBox8.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox8.TabIndex = 69
        Me.EvrovanGroupBox8.TabStop = False
        Me.EvrovanGroupBox8.Text = "Optionen für den Abgleich"
        '
        'EvrovanLabel17
        '
        Me.EvrovanLabel17.Location = New System.Drawing.Point(30, 180)
        Me.EvrovanLabel17.Name = "EvrovanLabel17"
        Me.EvrovanLabel17.Size = New System.Drawing.Size(206, 23)
        Me.EvrovanLabel17.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel17.TabIndex = 67
        Me.EvrovanLabel17.Text = "Status nach Bearbeitung auf Notebook"
        Me.EvrovanLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel16
        '
        Me.EvrovanLabel16.Location = New System.Drawing.Point(30, 150)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.Size = New System.Drawing.Size(206, 23)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel16.TabIndex = 65
        Me.EvrovanLabel16.Text = "Status nach Übertragung auf Notebook"
        Me.EvrovanLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel15
        '
        Me.EvrovanLabel15.Location = New System.Drawing.Point(74, 93)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.Size = New System.Drawing.Size(162, 21)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel15.TabIndex = 62
        Me.EvrovanLabel15.Tag = ""
        Me.EvrovanLabel15.Text = "Nummer des mobilen Gerätes"
        Me.EvrovanLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxNachBearbNote
        '
        Me.cbxNachBearbNote.FormattingEnabled = True
        Me.cbxNachBearbNote.Location = New System.Drawing.Point(242, 180)
        Me.cbxNachBearbNote.Name = "cbxNachBearbNote"
        Me.cbxNachBearbNote.Size = New System.Drawing.Size(202, 21)
        Me.cbxNachBearbNote.TabIndex = 66
        Me.cbxNachBearbNote.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxNachBearbNote.VorgabeDefaultValue = "Leistung erbracht"
        Me.cbxNachBearbNote.VorgabeInfoText = "Leistung erbracht"
        Me.cbxNachBearbNote.VorgabeKey = "Web_ABA_NachBearbeitung_AufNote"
        Me.cbxNachBearbNote.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxNachBearbNote.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cbxNachÜberNote
        '
        Me.cbxNachÜberNote.FormattingEnabled = True
        Me.cbxNachÜberNote.Location = New System.Drawing.Point(242, 153)
        Me.cbxNachÜberNote.Name = "cbxNachÜberNote"
        Me.cbxNachÜberNote.Size = New System.Drawing.Size(202, 21)
        Me.cbxNachÜberNote.TabIndex = 64
        Me.cbxNachÜberNote.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cbxNachÜberNote.VorgabeDefaultValue = "in Bearbeitung"
        Me.cbxNachÜberNote.VorgabeInfoText = "in Bearbeitung"
        Me.cbxNachÜberNote.VorgabeKey = "Web_ABA_NachEmpfang_AufNote"
        Me.cbxNachÜberNote.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Warenkorb
        Me.cbxNachÜberNote.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Evrovan_WebService_Zugang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(518, 496)
        Me.Controls.Add(Me.Notebook)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Evrovan_WebService_Zugang"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -151
        Me.Text = "Webservice"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.grpEinstellungenLokal.ResumeLayout(False)
        Me.grpEinstellungenLokal.PerformLayout()
        Me.grpLokal_EinstellungenAnzeige.ResumeLayout(False)
        Me.Notebook.ResumeLayout(False)
        Me.tabGlobal.ResumeLayout(False)
        Me.EvrovanGroupBox6.ResumeLayout(False)
        Me.EvrovanGroupBox6.PerformLayout()
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox5.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.tabEmail.ResumeLayout(False)
        Me.grpAnzeige.ResumeLayout(False)
        Me.grpÜbertragen.ResumeLayout(False)
        Me.grpInRegie.ResumeLayout(False)
        Me.grpEmail.ResumeLayout(False)
        Me.grpEmail.PerformLayout()
        Me.tabAuswertung.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.tabLokal.ResumeLayout(False)
        Me.grpLokal_Verarbeitung.ResumeLayout(False)
        Me.grpLokal_Verarbeitung.PerformLayout()
        Me.tabPfade.ResumeLayout(False)
        Me.EvrovanGroupBox7.ResumeLayout(False)
        Me.EvrovanGroupBox7.PerformLayout()
        Me.TabNotebookDaten.ResumeLayout(False)
        Me.TabNotebookDaten.PerformLayout()
        Me.EvrovanGroupBox9.ResumeLayout(False)
        Me.EvrovanGroupBox9.PerformLayout()
        Me.EvrovanGroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
