Partial Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KontoüberwKontoBew))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabImport = New System.Windows.Forms.TabPage()
        Me.lblDatei = New System.Windows.Forms.Label()
        Me.grdImport = New Quatero.Controls.EvrovanDataGridView()
        Me.TabEinstellungen = New System.Windows.Forms.TabPage()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnNeu = New Quatero.Controls.EvrovanButton()
        Me.cmbProfile = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtVZ4Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtVZ4Von = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVZ4 = New Quatero.Controls.EvrovanComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtVZ6Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtVZ6Von = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVZ6 = New Quatero.Controls.EvrovanComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtVZ5Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtVZ5Von = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVZ5 = New Quatero.Controls.EvrovanComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtVZ3Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtVZ3Von = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVZ3 = New Quatero.Controls.EvrovanComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.grdVorzeichenNummern = New Quatero.Controls.EvrovanDataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProfilID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVorzeichen = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFormatBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.lblFormatBetrag = New System.Windows.Forms.Label()
        Me.txtFormatDatum = New Quatero.Controls.EvrovanTextBox()
        Me.lblFormatDatum = New System.Windows.Forms.Label()
        Me.bNavVorzNummern = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmbFesteWährung = New Quatero.Controls.EvrovanComboBox()
        Me.chkVorzeichenNachNummer = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkFesteWährung = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtHabenBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtHabenVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtSollBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSollVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtVorzeichenBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtVorzeichenVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtBuchdatumBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtBuchdatumVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtVZ2Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtVZ2Von = New Quatero.Controls.EvrovanTextBox()
        Me.txtVZ1Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtVZ1Von = New Quatero.Controls.EvrovanTextBox()
        Me.txtWährBis = New Quatero.Controls.EvrovanTextBox()
        Me.lblWährungBindestrich = New System.Windows.Forms.Label()
        Me.txtWährVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtBetragBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBetragVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtAbsEmpfBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkSpaltenstellenFest = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkLetzteZeileSummen = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtAbsEmpfVon = New Quatero.Controls.EvrovanTextBox()
        Me.lblDateiPfadVorschau = New System.Windows.Forms.Label()
        Me.btnDateiVorschau = New Quatero.Controls.EvrovanButton()
        Me.lblGrdVorschauLeer = New System.Windows.Forms.Label()
        Me.cmbVorzeichen = New Quatero.Controls.EvrovanComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.grdVorschau = New Quatero.Controls.EvrovanDataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkErsteZeileAnders = New System.Windows.Forms.CheckBox()
        Me.cmbUmschlusszeichen = New Quatero.Controls.EvrovanComboBox()
        Me.cmbTrennzeichen = New Quatero.Controls.EvrovanComboBox()
        Me.cmbKassenkonten = New Quatero.Controls.EvrovanComboBox()
        Me.txtProfilname = New Quatero.Controls.EvrovanTextBox()
        Me.cmbBuchdatum = New Quatero.Controls.EvrovanComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbVZ2 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbVZ1 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbWährung = New Quatero.Controls.EvrovanComboBox()
        Me.cmbHaben = New Quatero.Controls.EvrovanComboBox()
        Me.cmbSoll = New Quatero.Controls.EvrovanComboBox()
        Me.cmbBetrag = New Quatero.Controls.EvrovanComboBox()
        Me.cmbAbsEmpf = New Quatero.Controls.EvrovanComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOPZuordnen = New Quatero.Controls.EvrovanButton()
        Me.btnOPBuchen = New Quatero.Controls.EvrovanButton()
        Me.btnKassenbuchBuchen = New Quatero.Controls.EvrovanButton()
        Me.btnNeueDatei = New Quatero.Controls.EvrovanButton()
        Me.btnAnzeigeZurück = New Quatero.Controls.EvrovanButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsVorzNummern = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnExcel = New Quatero.Controls.EvrovanButton()
        Me.TabControl.SuspendLayout()
        Me.TabImport.SuspendLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEinstellungen.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdVorzeichenNummern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavVorzNummern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorzNummern.SuspendLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVorzNummern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.TabImport)
        Me.TabControl.Controls.Add(Me.TabEinstellungen)
        Me.TabControl.Location = New System.Drawing.Point(12, 3)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(861, 497)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 0
        '
        'TabImport
        '
        Me.TabImport.Controls.Add(Me.lblDatei)
        Me.TabImport.Controls.Add(Me.grdImport)
        Me.TabImport.Location = New System.Drawing.Point(4, 22)
        Me.TabImport.Name = "TabImport"
        Me.TabImport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImport.Size = New System.Drawing.Size(853, 471)
        Me.TabImport.TabIndex = 0
        Me.TabImport.Text = "Import"
        Me.TabImport.UseVisualStyleBackColor = True
        '
        'lblDatei
        '
        Me.lblDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDatei.AutoSize = True
        Me.lblDatei.Location = New System.Drawing.Point(12, 451)
        Me.lblDatei.Name = "lblDatei"
        Me.lblDatei.Size = New System.Drawing.Size(0, 13)
        Me.lblDatei.TabIndex = 1
        '
        'grdImport
        '
        Me.grdImport.AllowUserToAddRows = False
        Me.grdImport.AllowUserToDeleteRows = False
        Me.grdImport.AllowUserToOrderColumns = True
        Me.grdImport.AllowUserToResizeRows = False
        Me.grdImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdImport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdImport.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdImport.Location = New System.Drawing.Point(6, 18)
        Me.grdImport.Name = "grdImport"
        Me.grdImport.RowHeadersVisible = False
        Me.grdImport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdImport.ShowCellToolTips = False
        Me.grdImport.Size = New System.Drawing.Size(841, 428)
        Me.grdImport.EvrovanDGVColsNotInvisible = New String() {"ID", "OK"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Name/Datum"
        EvrovanDataGridViewDefaultColumn1.Width = 123
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Betrag"
        EvrovanDataGridViewDefaultColumn2.Width = 89
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Verwendungszweck 1/2"
        EvrovanDataGridViewDefaultColumn3.Width = 155
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Verwendungszweck 3/4"
        EvrovanDataGridViewDefaultColumn4.Width = 155
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Verwendungszweck 5/6"
        EvrovanDataGridViewDefaultColumn5.Width = 155
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Rech. Nummer/Datum"
        EvrovanDataGridViewDefaultColumn6.Width = 134
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "OP-/ Rechbetrag"
        EvrovanDataGridViewDefaultColumn7.Width = 110
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Buchen"
        EvrovanDataGridViewDefaultColumn8.Width = 49
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Skonto"
        EvrovanDataGridViewDefaultColumn9.Width = 50
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "ID"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "OK"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Art"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn12.Width = 50
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Genauigkeit"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn13.Width = 80
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Datum"
        EvrovanDataGridViewDefaultColumn14.Width = 75
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdImport.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdImport.EvrovanDGVEditColumns = Nothing
        Me.grdImport.EvrovanDGVRegistryKey = "KontoüberwBew_grdImport"
        Me.grdImport.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdImport.TabIndex = 0
        '
        'TabEinstellungen
        '
        Me.TabEinstellungen.Controls.Add(Me.btnSpeichern)
        Me.TabEinstellungen.Controls.Add(Me.btnLöschen)
        Me.TabEinstellungen.Controls.Add(Me.btnNeu)
        Me.TabEinstellungen.Controls.Add(Me.cmbProfile)
        Me.TabEinstellungen.Controls.Add(Me.Label3)
        Me.TabEinstellungen.Controls.Add(Me.GroupBox1)
        Me.TabEinstellungen.Location = New System.Drawing.Point(4, 22)
        Me.TabEinstellungen.Name = "TabEinstellungen"
        Me.TabEinstellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEinstellungen.Size = New System.Drawing.Size(853, 471)
        Me.TabEinstellungen.TabIndex = 1
        Me.TabEinstellungen.Text = "Einstellungen"
        Me.TabEinstellungen.UseVisualStyleBackColor = True
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Image = CType(resources.GetObject("btnSpeichern.Image"), System.Drawing.Image)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(284, 8)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(109, 24)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = "Speichern"
        Me.btnSpeichern.TabIndex = 5
        Me.btnSpeichern.Text = "&Speichern"
        Me.ToolTip1.SetToolTip(Me.btnSpeichern, "Änderungen am Profil speichern")
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnLöschen
        '
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.Location = New System.Drawing.Point(252, 8)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = "Minus"
        Me.btnLöschen.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnLöschen, "Aktuelles Profil löschen")
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'btnNeu
        '
        Me.btnNeu.Image = CType(resources.GetObject("btnNeu.Image"), System.Drawing.Image)
        Me.btnNeu.Location = New System.Drawing.Point(221, 8)
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Size = New System.Drawing.Size(26, 24)
        Me.btnNeu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNeu.EvrovanClickOnEnter = False
        Me.btnNeu.EvrovanImageKey = "Plus"
        Me.btnNeu.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnNeu, "Neues Profil")
        Me.btnNeu.UseVisualStyleBackColor = True
        '
        'cmbProfile
        '
        Me.cmbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfile.FormattingEnabled = True
        Me.cmbProfile.Location = New System.Drawing.Point(57, 11)
        Me.cmbProfile.Name = "cmbProfile"
        Me.cmbProfile.Size = New System.Drawing.Size(158, 21)
        Me.cmbProfile.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Profil"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtVZ4Bis)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.txtVZ4Von)
        Me.GroupBox1.Controls.Add(Me.cmbVZ4)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.txtVZ6Bis)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.txtVZ6Von)
        Me.GroupBox1.Controls.Add(Me.cmbVZ6)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.txtVZ5Bis)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.txtVZ5Von)
        Me.GroupBox1.Controls.Add(Me.cmbVZ5)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.txtVZ3Bis)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.txtVZ3Von)
        Me.GroupBox1.Controls.Add(Me.cmbVZ3)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.grdVorzeichenNummern)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtFormatBetrag)
        Me.GroupBox1.Controls.Add(Me.lblFormatBetrag)
        Me.GroupBox1.Controls.Add(Me.txtFormatDatum)
        Me.GroupBox1.Controls.Add(Me.lblFormatDatum)
        Me.GroupBox1.Controls.Add(Me.bNavVorzNummern)
        Me.GroupBox1.Controls.Add(Me.cmbFesteWährung)
        Me.GroupBox1.Controls.Add(Me.chkVorzeichenNachNummer)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.chkFesteWährung)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.txtHabenBis)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.txtHabenVon)
        Me.GroupBox1.Controls.Add(Me.txtSollBis)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtSollVon)
        Me.GroupBox1.Controls.Add(Me.txtVorzeichenBis)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.txtVorzeichenVon)
        Me.GroupBox1.Controls.Add(Me.txtBuchdatumBis)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.txtBuchdatumVon)
        Me.GroupBox1.Controls.Add(Me.txtVZ2Bis)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtVZ2Von)
        Me.GroupBox1.Controls.Add(Me.txtVZ1Bis)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtVZ1Von)
        Me.GroupBox1.Controls.Add(Me.txtWährBis)
        Me.GroupBox1.Controls.Add(Me.lblWährungBindestrich)
        Me.GroupBox1.Controls.Add(Me.txtWährVon)
        Me.GroupBox1.Controls.Add(Me.txtBetragBis)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtBetragVon)
        Me.GroupBox1.Controls.Add(Me.txtAbsEmpfBis)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.chkSpaltenstellenFest)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.chkLetzteZeileSummen)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtAbsEmpfVon)
        Me.GroupBox1.Controls.Add(Me.lblDateiPfadVorschau)
        Me.GroupBox1.Controls.Add(Me.btnDateiVorschau)
        Me.GroupBox1.Controls.Add(Me.lblGrdVorschauLeer)
        Me.GroupBox1.Controls.Add(Me.cmbVorzeichen)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.grdVorschau)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.chkErsteZeileAnders)
        Me.GroupBox1.Controls.Add(Me.cmbUmschlusszeichen)
        Me.GroupBox1.Controls.Add(Me.cmbTrennzeichen)
        Me.GroupBox1.Controls.Add(Me.cmbKassenkonten)
        Me.GroupBox1.Controls.Add(Me.txtProfilname)
        Me.GroupBox1.Controls.Add(Me.cmbBuchdatum)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.cmbVZ2)
        Me.GroupBox1.Controls.Add(Me.cmbVZ1)
        Me.GroupBox1.Controls.Add(Me.cmbWährung)
        Me.GroupBox1.Controls.Add(Me.cmbHaben)
        Me.GroupBox1.Controls.Add(Me.cmbSoll)
        Me.GroupBox1.Controls.Add(Me.cmbBetrag)
        Me.GroupBox1.Controls.Add(Me.cmbAbsEmpf)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(814, 424)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Profildetails"
        '
        'txtVZ4Bis
        '
        Me.txtVZ4Bis.Location = New System.Drawing.Point(543, 183)
        Me.txtVZ4Bis.Name = "txtVZ4Bis"
        Me.txtVZ4Bis.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ4Bis.EvrovanDataBoundProzentBox = False
        Me.txtVZ4Bis.EvrovanFormatEnabled = False
        Me.txtVZ4Bis.EvrovanFormatString = "#,##0.00"
        Me.txtVZ4Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ4Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ4Bis.EvrovanOnFocusTextSelected = False
        Me.txtVZ4Bis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ4Bis.EvrovanProzentText = "0,00000"
        Me.txtVZ4Bis.EvrovanWinContextMenuEnabled = True
        Me.txtVZ4Bis.TabIndex = 109
        Me.txtVZ4Bis.Tag = "SpaltenFest"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(527, 186)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(10, 13)
        Me.Label43.TabIndex = 108
        Me.Label43.Tag = "SpaltenFest"
        Me.Label43.Text = "-"
        '
        'txtVZ4Von
        '
        Me.txtVZ4Von.Location = New System.Drawing.Point(491, 183)
        Me.txtVZ4Von.Name = "txtVZ4Von"
        Me.txtVZ4Von.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ4Von.EvrovanDataBoundProzentBox = False
        Me.txtVZ4Von.EvrovanFormatEnabled = False
        Me.txtVZ4Von.EvrovanFormatString = "#,##0.00"
        Me.txtVZ4Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ4Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ4Von.EvrovanOnFocusTextSelected = False
        Me.txtVZ4Von.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ4Von.EvrovanProzentText = "0,00000"
        Me.txtVZ4Von.EvrovanWinContextMenuEnabled = True
        Me.txtVZ4Von.TabIndex = 107
        Me.txtVZ4Von.Tag = "SpaltenFest"
        '
        'cmbVZ4
        '
        Me.cmbVZ4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVZ4.FormattingEnabled = True
        Me.cmbVZ4.Location = New System.Drawing.Point(491, 183)
        Me.cmbVZ4.Name = "cmbVZ4"
        Me.cmbVZ4.Size = New System.Drawing.Size(78, 21)
        Me.cmbVZ4.TabIndex = 106
        Me.cmbVZ4.Tag = "SpaltenNormal"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(323, 186)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(162, 15)
        Me.Label44.TabIndex = 105
        Me.Label44.Text = "Verwendungszweck 4"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVZ6Bis
        '
        Me.txtVZ6Bis.Location = New System.Drawing.Point(543, 235)
        Me.txtVZ6Bis.Name = "txtVZ6Bis"
        Me.txtVZ6Bis.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ6Bis.EvrovanDataBoundProzentBox = False
        Me.txtVZ6Bis.EvrovanFormatEnabled = False
        Me.txtVZ6Bis.EvrovanFormatString = "#,##0.00"
        Me.txtVZ6Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ6Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ6Bis.EvrovanOnFocusTextSelected = False
        Me.txtVZ6Bis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ6Bis.EvrovanProzentText = "0,00000"
        Me.txtVZ6Bis.EvrovanWinContextMenuEnabled = True
        Me.txtVZ6Bis.TabIndex = 104
        Me.txtVZ6Bis.Tag = "SpaltenFest"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(527, 238)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(10, 13)
        Me.Label41.TabIndex = 103
        Me.Label41.Tag = "SpaltenFest"
        Me.Label41.Text = "-"
        '
        'txtVZ6Von
        '
        Me.txtVZ6Von.Location = New System.Drawing.Point(491, 235)
        Me.txtVZ6Von.Name = "txtVZ6Von"
        Me.txtVZ6Von.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ6Von.EvrovanDataBoundProzentBox = False
        Me.txtVZ6Von.EvrovanFormatEnabled = False
        Me.txtVZ6Von.EvrovanFormatString = "#,##0.00"
        Me.txtVZ6Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ6Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ6Von.EvrovanOnFocusTextSelected = False
        Me.txtVZ6Von.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ6Von.EvrovanProzentText = "0,00000"
        Me.txtVZ6Von.EvrovanWinContextMenuEnabled = True
        Me.txtVZ6Von.TabIndex = 102
        Me.txtVZ6Von.Tag = "SpaltenFest"
        '
        'cmbVZ6
        '
        Me.cmbVZ6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVZ6.FormattingEnabled = True
        Me.cmbVZ6.Location = New System.Drawing.Point(491, 235)
        Me.cmbVZ6.Name = "cmbVZ6"
        Me.cmbVZ6.Size = New System.Drawing.Size(78, 21)
        Me.cmbVZ6.TabIndex = 101
        Me.cmbVZ6.Tag = "SpaltenNormal"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(323, 238)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(162, 15)
        Me.Label42.TabIndex = 100
        Me.Label42.Text = "Verwendungszweck 6"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVZ5Bis
        '
        Me.txtVZ5Bis.Location = New System.Drawing.Point(543, 209)
        Me.txtVZ5Bis.Name = "txtVZ5Bis"
        Me.txtVZ5Bis.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ5Bis.EvrovanDataBoundProzentBox = False
        Me.txtVZ5Bis.EvrovanFormatEnabled = False
        Me.txtVZ5Bis.EvrovanFormatString = "#,##0.00"
        Me.txtVZ5Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ5Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ5Bis.EvrovanOnFocusTextSelected = False
        Me.txtVZ5Bis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ5Bis.EvrovanProzentText = "0,00000"
        Me.txtVZ5Bis.EvrovanWinContextMenuEnabled = True
        Me.txtVZ5Bis.TabIndex = 99
        Me.txtVZ5Bis.Tag = "SpaltenFest"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(527, 212)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(10, 13)
        Me.Label39.TabIndex = 98
        Me.Label39.Tag = "SpaltenFest"
        Me.Label39.Text = "-"
        '
        'txtVZ5Von
        '
        Me.txtVZ5Von.Location = New System.Drawing.Point(491, 209)
        Me.txtVZ5Von.Name = "txtVZ5Von"
        Me.txtVZ5Von.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ5Von.EvrovanDataBoundProzentBox = False
        Me.txtVZ5Von.EvrovanFormatEnabled = False
        Me.txtVZ5Von.EvrovanFormatString = "#,##0.00"
        Me.txtVZ5Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ5Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ5Von.EvrovanOnFocusTextSelected = False
        Me.txtVZ5Von.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ5Von.EvrovanProzentText = "0,00000"
        Me.txtVZ5Von.EvrovanWinContextMenuEnabled = True
        Me.txtVZ5Von.TabIndex = 97
        Me.txtVZ5Von.Tag = "SpaltenFest"
        '
        'cmbVZ5
        '
        Me.cmbVZ5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVZ5.FormattingEnabled = True
        Me.cmbVZ5.Location = New System.Drawing.Point(491, 209)
        Me.cmbVZ5.Name = "cmbVZ5"
        Me.cmbVZ5.Size = New System.Drawing.Size(78, 21)
        Me.cmbVZ5.TabIndex = 96
        Me.cmbVZ5.Tag = "SpaltenNormal"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(323, 212)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(162, 15)
        Me.Label40.TabIndex = 95
        Me.Label40.Text = "Verwendungszweck 5"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVZ3Bis
        '
        Me.txtVZ3Bis.Location = New System.Drawing.Point(543, 157)
        Me.txtVZ3Bis.Name = "txtVZ3Bis"
        Me.txtVZ3Bis.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ3Bis.EvrovanDataBoundProzentBox = False
        Me.txtVZ3Bis.EvrovanFormatEnabled = False
        Me.txtVZ3Bis.EvrovanFormatString = "#,##0.00"
        Me.txtVZ3Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ3Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ3Bis.EvrovanOnFocusTextSelected = False
        Me.txtVZ3Bis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ3Bis.EvrovanProzentText = "0,00000"
        Me.txtVZ3Bis.EvrovanWinContextMenuEnabled = True
        Me.txtVZ3Bis.TabIndex = 94
        Me.txtVZ3Bis.Tag = "SpaltenFest"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(527, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(10, 13)
        Me.Label37.TabIndex = 93
        Me.Label37.Tag = "SpaltenFest"
        Me.Label37.Text = "-"
        '
        'txtVZ3Von
        '
        Me.txtVZ3Von.Location = New System.Drawing.Point(491, 157)
        Me.txtVZ3Von.Name = "txtVZ3Von"
        Me.txtVZ3Von.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ3Von.EvrovanDataBoundProzentBox = False
        Me.txtVZ3Von.EvrovanFormatEnabled = False
        Me.txtVZ3Von.EvrovanFormatString = "#,##0.00"
        Me.txtVZ3Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ3Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ3Von.EvrovanOnFocusTextSelected = False
        Me.txtVZ3Von.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ3Von.EvrovanProzentText = "0,00000"
        Me.txtVZ3Von.EvrovanWinContextMenuEnabled = True
        Me.txtVZ3Von.TabIndex = 92
        Me.txtVZ3Von.Tag = "SpaltenFest"
        '
        'cmbVZ3
        '
        Me.cmbVZ3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVZ3.FormattingEnabled = True
        Me.cmbVZ3.Location = New System.Drawing.Point(491, 157)
        Me.cmbVZ3.Name = "cmbVZ3"
        Me.cmbVZ3.Size = New System.Drawing.Size(78, 21)
        Me.cmbVZ3.TabIndex = 91
        Me.cmbVZ3.Tag = "SpaltenNormal"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(323, 160)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(162, 15)
        Me.Label38.TabIndex = 90
        Me.Label38.Text = "Verwendungszweck 3"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdVorzeichenNummern
        '
        Me.grdVorzeichenNummern.AllowUserToResizeRows = False
        Me.grdVorzeichenNummern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorzeichenNummern.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVorzeichenNummern.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colProfilID, Me.colVorzeichen, Me.colNummer})
        ' Set after the columns: Mono's grid sizes the new-row line while columns are still being added.
        Me.grdVorzeichenNummern.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grdVorzeichenNummern.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdVorzeichenNummern.Location = New System.Drawing.Point(622, 76)
        Me.grdVorzeichenNummern.Name = "grdVorzeichenNummern"
        Me.grdVorzeichenNummern.RowHeadersVisible = False
        Me.grdVorzeichenNummern.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVorzeichenNummern.ShowCellToolTips = False
        Me.grdVorzeichenNummern.Size = New System.Drawing.Size(176, 102)
        Me.grdVorzeichenNummern.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVorzeichenNummern.EvrovanDGVEditColumns = Nothing
        Me.grdVorzeichenNummern.EvrovanDGVRegistryKey = ""
        Me.grdVorzeichenNummern.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdVorzeichenNummern.EvrovanDGVStyle = True
        Me.grdVorzeichenNummern.TabIndex = 81
        Me.grdVorzeichenNummern.Tag = "VorzeichenNachNummern"
        Me.grdVorzeichenNummern.Visible = False
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        Me.colID.Width = 43
        '
        'colProfilID
        '
        Me.colProfilID.DataPropertyName = "ID"
        Me.colProfilID.HeaderText = "ProfilID"
        Me.colProfilID.Name = "colProfilID"
        Me.colProfilID.Visible = False
        Me.colProfilID.Width = 66
        '
        'colVorzeichen
        '
        Me.colVorzeichen.DataPropertyName = "Vorzeichen"
        Me.colVorzeichen.HeaderText = "Vorzeichen"
        Me.colVorzeichen.Items.AddRange(New Object() {"+", "-"})
        Me.colVorzeichen.Name = "colVorzeichen"
        Me.colVorzeichen.Width = 66
        '
        'colNummer
        '
        Me.colNummer.DataPropertyName = "Nummer"
        Me.colNummer.HeaderText = "Nummer"
        Me.colNummer.Name = "colNummer"
        Me.colNummer.Width = 71
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label36.Location = New System.Drawing.Point(771, 238)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(112, 13)
        Me.Label36.TabIndex = 89
        Me.Label36.Tag = "SpaltenFest"
        Me.Label36.Text = "z.B. 9999.99, 999999 "
        Me.Label36.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label27.Location = New System.Drawing.Point(771, 212)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 13)
        Me.Label27.TabIndex = 88
        Me.Label27.Tag = "SpaltenFest"
        Me.Label27.Text = "z.B. TT.MM.JJJJ, JJMMTT"
        Me.Label27.Visible = False
        '
        'txtFormatBetrag
        '
        Me.txtFormatBetrag.Location = New System.Drawing.Point(683, 235)
        Me.txtFormatBetrag.MaxLength = 15
        Me.txtFormatBetrag.Name = "txtFormatBetrag"
        Me.txtFormatBetrag.Size = New System.Drawing.Size(82, 20)
        Me.txtFormatBetrag.EvrovanDataBoundProzentBox = False
        Me.txtFormatBetrag.EvrovanFormatEnabled = False
        Me.txtFormatBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtFormatBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFormatBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFormatBetrag.EvrovanOnFocusTextSelected = False
        Me.txtFormatBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtFormatBetrag.EvrovanProzentText = "0,00000"
        Me.txtFormatBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtFormatBetrag.TabIndex = 87
        Me.txtFormatBetrag.Tag = "SpaltenFest"
        Me.txtFormatBetrag.Visible = False
        '
        'lblFormatBetrag
        '
        Me.lblFormatBetrag.Location = New System.Drawing.Point(566, 238)
        Me.lblFormatBetrag.Name = "lblFormatBetrag"
        Me.lblFormatBetrag.Size = New System.Drawing.Size(111, 17)
        Me.lblFormatBetrag.TabIndex = 86
        Me.lblFormatBetrag.Tag = "SpaltenFest"
        Me.lblFormatBetrag.Text = "Format-Betrag"
        Me.lblFormatBetrag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFormatBetrag.Visible = False
        '
        'txtFormatDatum
        '
        Me.txtFormatDatum.Location = New System.Drawing.Point(683, 209)
        Me.txtFormatDatum.MaxLength = 15
        Me.txtFormatDatum.Name = "txtFormatDatum"
        Me.txtFormatDatum.Size = New System.Drawing.Size(82, 20)
        Me.txtFormatDatum.EvrovanDataBoundProzentBox = False
        Me.txtFormatDatum.EvrovanFormatEnabled = False
        Me.txtFormatDatum.EvrovanFormatString = "#,##0.00"
        Me.txtFormatDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFormatDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFormatDatum.EvrovanOnFocusTextSelected = False
        Me.txtFormatDatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtFormatDatum.EvrovanProzentText = "0,00000"
        Me.txtFormatDatum.EvrovanWinContextMenuEnabled = True
        Me.txtFormatDatum.TabIndex = 85
        Me.txtFormatDatum.Tag = "SpaltenFest"
        Me.txtFormatDatum.Visible = False
        '
        'lblFormatDatum
        '
        Me.lblFormatDatum.Location = New System.Drawing.Point(581, 212)
        Me.lblFormatDatum.Name = "lblFormatDatum"
        Me.lblFormatDatum.Size = New System.Drawing.Size(96, 17)
        Me.lblFormatDatum.TabIndex = 84
        Me.lblFormatDatum.Tag = "SpaltenFest"
        Me.lblFormatDatum.Text = "Format-Datum"
        Me.lblFormatDatum.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFormatDatum.Visible = False
        '
        'bNavVorzNummern
        '
        Me.bNavVorzNummern.AddNewItem = Me.BindingNavigatorAddItem
        Me.bNavVorzNummern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorzNummern.AutoSize = False
        Me.bNavVorzNummern.CountItem = Nothing
        Me.bNavVorzNummern.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.bNavVorzNummern.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorzNummern.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorzNummern.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorAddItem, Me.BindingNavigatorDeleteItem})
        Me.bNavVorzNummern.Location = New System.Drawing.Point(622, 179)
        Me.bNavVorzNummern.MoveFirstItem = Nothing
        Me.bNavVorzNummern.MoveLastItem = Nothing
        Me.bNavVorzNummern.MoveNextItem = Nothing
        Me.bNavVorzNummern.MovePreviousItem = Nothing
        Me.bNavVorzNummern.Name = "bNavVorzNummern"
        Me.bNavVorzNummern.PositionItem = Nothing
        Me.bNavVorzNummern.Size = New System.Drawing.Size(176, 25)
        Me.bNavVorzNummern.TabIndex = 83
        Me.bNavVorzNummern.Tag = "VorzeichenNachNummern"
        Me.bNavVorzNummern.Text = "EvrovanBindingNavigator1"
        Me.bNavVorzNummern.Visible = False
        '
        'BindingNavigatorAddItem
        '
        Me.BindingNavigatorAddItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddItem.Image = CType(resources.GetObject("BindingNavigatorAddItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddItem.Name = "BindingNavigatorAddItem"
        Me.BindingNavigatorAddItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddItem.Text = "Neuer Beleg"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Beleg löschen"
        '
        'cmbFesteWährung
        '
        Me.cmbFesteWährung.FormattingEnabled = True
        Me.cmbFesteWährung.Location = New System.Drawing.Point(491, 78)
        Me.cmbFesteWährung.Name = "cmbFesteWährung"
        Me.cmbFesteWährung.Size = New System.Drawing.Size(82, 21)
        Me.cmbFesteWährung.TabIndex = 80
        Me.cmbFesteWährung.Visible = False
        '
        'chkVorzeichenNachNummer
        '
        Me.chkVorzeichenNachNummer.AutoSize = True
        Me.chkVorzeichenNachNummer.Location = New System.Drawing.Point(160, 215)
        Me.chkVorzeichenNachNummer.Name = "chkVorzeichenNachNummer"
        Me.chkVorzeichenNachNummer.Size = New System.Drawing.Size(15, 14)
        Me.chkVorzeichenNachNummer.TabIndex = 79
        Me.chkVorzeichenNachNummer.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 215)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(147, 14)
        Me.Label35.TabIndex = 78
        Me.Label35.Text = "Vorzeichen nach Nummer"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFesteWährung
        '
        Me.chkFesteWährung.AutoSize = True
        Me.chkFesteWährung.Location = New System.Drawing.Point(160, 195)
        Me.chkFesteWährung.Name = "chkFesteWährung"
        Me.chkFesteWährung.Size = New System.Drawing.Size(15, 14)
        Me.chkFesteWährung.TabIndex = 77
        Me.chkFesteWährung.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(27, 195)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(127, 14)
        Me.Label34.TabIndex = 76
        Me.Label34.Text = "Feste Währung"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtHabenBis
        '
        Me.txtHabenBis.Location = New System.Drawing.Point(735, 103)
        Me.txtHabenBis.Name = "txtHabenBis"
        Me.txtHabenBis.Size = New System.Drawing.Size(30, 20)
        Me.txtHabenBis.EvrovanDataBoundProzentBox = False
        Me.txtHabenBis.EvrovanFormatEnabled = False
        Me.txtHabenBis.EvrovanFormatString = "#,##0.00"
        Me.txtHabenBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtHabenBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtHabenBis.EvrovanOnFocusTextSelected = False
        Me.txtHabenBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtHabenBis.EvrovanProzentText = "0,00000"
        Me.txtHabenBis.EvrovanWinContextMenuEnabled = True
        Me.txtHabenBis.TabIndex = 75
        Me.txtHabenBis.Tag = "SpaltenFest"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(719, 106)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(10, 13)
        Me.Label33.TabIndex = 74
        Me.Label33.Tag = "SpaltenFest"
        Me.Label33.Text = "-"
        '
        'txtHabenVon
        '
        Me.txtHabenVon.Location = New System.Drawing.Point(683, 103)
        Me.txtHabenVon.Name = "txtHabenVon"
        Me.txtHabenVon.Size = New System.Drawing.Size(30, 20)
        Me.txtHabenVon.EvrovanDataBoundProzentBox = False
        Me.txtHabenVon.EvrovanFormatEnabled = False
        Me.txtHabenVon.EvrovanFormatString = "#,##0.00"
        Me.txtHabenVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtHabenVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtHabenVon.EvrovanOnFocusTextSelected = False
        Me.txtHabenVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtHabenVon.EvrovanProzentText = "0,00000"
        Me.txtHabenVon.EvrovanWinContextMenuEnabled = True
        Me.txtHabenVon.TabIndex = 73
        Me.txtHabenVon.Tag = "SpaltenFest"
        '
        'txtSollBis
        '
        Me.txtSollBis.Location = New System.Drawing.Point(735, 77)
        Me.txtSollBis.Name = "txtSollBis"
        Me.txtSollBis.Size = New System.Drawing.Size(30, 20)
        Me.txtSollBis.EvrovanDataBoundProzentBox = False
        Me.txtSollBis.EvrovanFormatEnabled = False
        Me.txtSollBis.EvrovanFormatString = "#,##0.00"
        Me.txtSollBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSollBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSollBis.EvrovanOnFocusTextSelected = False
        Me.txtSollBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtSollBis.EvrovanProzentText = "0,00000"
        Me.txtSollBis.EvrovanWinContextMenuEnabled = True
        Me.txtSollBis.TabIndex = 72
        Me.txtSollBis.Tag = "SpaltenFest"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(719, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 13)
        Me.Label32.TabIndex = 71
        Me.Label32.Tag = "SpaltenFest"
        Me.Label32.Text = "-"
        '
        'txtSollVon
        '
        Me.txtSollVon.Location = New System.Drawing.Point(683, 77)
        Me.txtSollVon.Name = "txtSollVon"
        Me.txtSollVon.Size = New System.Drawing.Size(30, 20)
        Me.txtSollVon.EvrovanDataBoundProzentBox = False
        Me.txtSollVon.EvrovanFormatEnabled = False
        Me.txtSollVon.EvrovanFormatString = "#,##0.00"
        Me.txtSollVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSollVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSollVon.EvrovanOnFocusTextSelected = False
        Me.txtSollVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtSollVon.EvrovanProzentText = "0,00000"
        Me.txtSollVon.EvrovanWinContextMenuEnabled = True
        Me.txtSollVon.TabIndex = 70
        Me.txtSollVon.Tag = "SpaltenFest"
        '
        'txtVorzeichenBis
        '
        Me.txtVorzeichenBis.Location = New System.Drawing.Point(735, 51)
        Me.txtVorzeichenBis.Name = "txtVorzeichenBis"
        Me.txtVorzeichenBis.Size = New System.Drawing.Size(30, 20)
        Me.txtVorzeichenBis.EvrovanDataBoundProzentBox = False
        Me.txtVorzeichenBis.EvrovanFormatEnabled = False
        Me.txtVorzeichenBis.EvrovanFormatString = "#,##0.00"
        Me.txtVorzeichenBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorzeichenBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorzeichenBis.EvrovanOnFocusTextSelected = False
        Me.txtVorzeichenBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorzeichenBis.EvrovanProzentText = "0,00000"
        Me.txtVorzeichenBis.EvrovanWinContextMenuEnabled = True
        Me.txtVorzeichenBis.TabIndex = 69
        Me.txtVorzeichenBis.Tag = "SpaltenFest"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(719, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 13)
        Me.Label31.TabIndex = 68
        Me.Label31.Tag = "SpaltenFest"
        Me.Label31.Text = "-"
        '
        'txtVorzeichenVon
        '
        Me.txtVorzeichenVon.Location = New System.Drawing.Point(683, 51)
        Me.txtVorzeichenVon.Name = "txtVorzeichenVon"
        Me.txtVorzeichenVon.Size = New System.Drawing.Size(30, 20)
        Me.txtVorzeichenVon.EvrovanDataBoundProzentBox = False
        Me.txtVorzeichenVon.EvrovanFormatEnabled = False
        Me.txtVorzeichenVon.EvrovanFormatString = "#,##0.00"
        Me.txtVorzeichenVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorzeichenVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorzeichenVon.EvrovanOnFocusTextSelected = False
        Me.txtVorzeichenVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorzeichenVon.EvrovanProzentText = "0,00000"
        Me.txtVorzeichenVon.EvrovanWinContextMenuEnabled = True
        Me.txtVorzeichenVon.TabIndex = 67
        Me.txtVorzeichenVon.Tag = "SpaltenFest"
        '
        'txtBuchdatumBis
        '
        Me.txtBuchdatumBis.Location = New System.Drawing.Point(735, 25)
        Me.txtBuchdatumBis.Name = "txtBuchdatumBis"
        Me.txtBuchdatumBis.Size = New System.Drawing.Size(30, 20)
        Me.txtBuchdatumBis.EvrovanDataBoundProzentBox = False
        Me.txtBuchdatumBis.EvrovanFormatEnabled = False
        Me.txtBuchdatumBis.EvrovanFormatString = "#,##0.00"
        Me.txtBuchdatumBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBuchdatumBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBuchdatumBis.EvrovanOnFocusTextSelected = False
        Me.txtBuchdatumBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtBuchdatumBis.EvrovanProzentText = "0,00000"
        Me.txtBuchdatumBis.EvrovanWinContextMenuEnabled = True
        Me.txtBuchdatumBis.TabIndex = 66
        Me.txtBuchdatumBis.Tag = "SpaltenFest"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(719, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 13)
        Me.Label30.TabIndex = 65
        Me.Label30.Tag = "SpaltenFest"
        Me.Label30.Text = "-"
        '
        'txtBuchdatumVon
        '
        Me.txtBuchdatumVon.Location = New System.Drawing.Point(683, 25)
        Me.txtBuchdatumVon.Name = "txtBuchdatumVon"
        Me.txtBuchdatumVon.Size = New System.Drawing.Size(30, 20)
        Me.txtBuchdatumVon.EvrovanDataBoundProzentBox = False
        Me.txtBuchdatumVon.EvrovanFormatEnabled = False
        Me.txtBuchdatumVon.EvrovanFormatString = "#,##0.00"
        Me.txtBuchdatumVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBuchdatumVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBuchdatumVon.EvrovanOnFocusTextSelected = False
        Me.txtBuchdatumVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtBuchdatumVon.EvrovanProzentText = "0,00000"
        Me.txtBuchdatumVon.EvrovanWinContextMenuEnabled = True
        Me.txtBuchdatumVon.TabIndex = 64
        Me.txtBuchdatumVon.Tag = "SpaltenFest"
        '
        'txtVZ2Bis
        '
        Me.txtVZ2Bis.Location = New System.Drawing.Point(543, 131)
        Me.txtVZ2Bis.Name = "txtVZ2Bis"
        Me.txtVZ2Bis.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ2Bis.EvrovanDataBoundProzentBox = False
        Me.txtVZ2Bis.EvrovanFormatEnabled = False
        Me.txtVZ2Bis.EvrovanFormatString = "#,##0.00"
        Me.txtVZ2Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ2Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ2Bis.EvrovanOnFocusTextSelected = False
        Me.txtVZ2Bis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ2Bis.EvrovanProzentText = "0,00000"
        Me.txtVZ2Bis.EvrovanWinContextMenuEnabled = True
        Me.txtVZ2Bis.TabIndex = 63
        Me.txtVZ2Bis.Tag = "SpaltenFest"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(527, 134)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 13)
        Me.Label29.TabIndex = 62
        Me.Label29.Tag = "SpaltenFest"
        Me.Label29.Text = "-"
        '
        'txtVZ2Von
        '
        Me.txtVZ2Von.Location = New System.Drawing.Point(491, 131)
        Me.txtVZ2Von.Name = "txtVZ2Von"
        Me.txtVZ2Von.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ2Von.EvrovanDataBoundProzentBox = False
        Me.txtVZ2Von.EvrovanFormatEnabled = False
        Me.txtVZ2Von.EvrovanFormatString = "#,##0.00"
        Me.txtVZ2Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ2Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ2Von.EvrovanOnFocusTextSelected = False
        Me.txtVZ2Von.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ2Von.EvrovanProzentText = "0,00000"
        Me.txtVZ2Von.EvrovanWinContextMenuEnabled = True
        Me.txtVZ2Von.TabIndex = 61
        Me.txtVZ2Von.Tag = "SpaltenFest"
        '
        'txtVZ1Bis
        '
        Me.txtVZ1Bis.Location = New System.Drawing.Point(543, 105)
        Me.txtVZ1Bis.Name = "txtVZ1Bis"
        Me.txtVZ1Bis.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ1Bis.EvrovanDataBoundProzentBox = False
        Me.txtVZ1Bis.EvrovanFormatEnabled = False
        Me.txtVZ1Bis.EvrovanFormatString = "#,##0.00"
        Me.txtVZ1Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ1Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ1Bis.EvrovanOnFocusTextSelected = False
        Me.txtVZ1Bis.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ1Bis.EvrovanProzentText = "0,00000"
        Me.txtVZ1Bis.EvrovanWinContextMenuEnabled = True
        Me.txtVZ1Bis.TabIndex = 60
        Me.txtVZ1Bis.Tag = "SpaltenFest"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(527, 108)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 59
        Me.Label28.Tag = "SpaltenFest"
        Me.Label28.Text = "-"
        '
        'txtVZ1Von
        '
        Me.txtVZ1Von.Location = New System.Drawing.Point(491, 105)
        Me.txtVZ1Von.Name = "txtVZ1Von"
        Me.txtVZ1Von.Size = New System.Drawing.Size(30, 20)
        Me.txtVZ1Von.EvrovanDataBoundProzentBox = False
        Me.txtVZ1Von.EvrovanFormatEnabled = False
        Me.txtVZ1Von.EvrovanFormatString = "#,##0.00"
        Me.txtVZ1Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ1Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVZ1Von.EvrovanOnFocusTextSelected = False
        Me.txtVZ1Von.EvrovanProzentAusgabeAktivieren = False
        Me.txtVZ1Von.EvrovanProzentText = "0,00000"
        Me.txtVZ1Von.EvrovanWinContextMenuEnabled = True
        Me.txtVZ1Von.TabIndex = 58
        Me.txtVZ1Von.Tag = "SpaltenFest"
        '
        'txtWährBis
        '
        Me.txtWährBis.Location = New System.Drawing.Point(543, 79)
        Me.txtWährBis.Name = "txtWährBis"
        Me.txtWährBis.Size = New System.Drawing.Size(30, 20)
        Me.txtWährBis.EvrovanDataBoundProzentBox = False
        Me.txtWährBis.EvrovanFormatEnabled = False
        Me.txtWährBis.EvrovanFormatString = "#,##0.00"
        Me.txtWährBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtWährBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtWährBis.EvrovanOnFocusTextSelected = False
        Me.txtWährBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtWährBis.EvrovanProzentText = "0,00000"
        Me.txtWährBis.EvrovanWinContextMenuEnabled = True
        Me.txtWährBis.TabIndex = 57
        Me.txtWährBis.Tag = "SpaltenFest"
        '
        'lblWährungBindestrich
        '
        Me.lblWährungBindestrich.AutoSize = True
        Me.lblWährungBindestrich.Location = New System.Drawing.Point(527, 82)
        Me.lblWährungBindestrich.Name = "lblWährungBindestrich"
        Me.lblWährungBindestrich.Size = New System.Drawing.Size(10, 13)
        Me.lblWährungBindestrich.TabIndex = 56
        Me.lblWährungBindestrich.Tag = "SpaltenFest"
        Me.lblWährungBindestrich.Text = "-"
        '
        'txtWährVon
        '
        Me.txtWährVon.Location = New System.Drawing.Point(491, 79)
        Me.txtWährVon.Name = "txtWährVon"
        Me.txtWährVon.Size = New System.Drawing.Size(30, 20)
        Me.txtWährVon.EvrovanDataBoundProzentBox = False
        Me.txtWährVon.EvrovanFormatEnabled = False
        Me.txtWährVon.EvrovanFormatString = "#,##0.00"
        Me.txtWährVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtWährVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtWährVon.EvrovanOnFocusTextSelected = False
        Me.txtWährVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtWährVon.EvrovanProzentText = "0,00000"
        Me.txtWährVon.EvrovanWinContextMenuEnabled = True
        Me.txtWährVon.TabIndex = 55
        Me.txtWährVon.Tag = "SpaltenFest"
        '
        'txtBetragBis
        '
        Me.txtBetragBis.Location = New System.Drawing.Point(543, 52)
        Me.txtBetragBis.Name = "txtBetragBis"
        Me.txtBetragBis.Size = New System.Drawing.Size(30, 20)
        Me.txtBetragBis.EvrovanDataBoundProzentBox = False
        Me.txtBetragBis.EvrovanFormatEnabled = False
        Me.txtBetragBis.EvrovanFormatString = "#,##0.00"
        Me.txtBetragBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetragBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetragBis.EvrovanOnFocusTextSelected = False
        Me.txtBetragBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetragBis.EvrovanProzentText = "0,00000"
        Me.txtBetragBis.EvrovanWinContextMenuEnabled = True
        Me.txtBetragBis.TabIndex = 54
        Me.txtBetragBis.Tag = "SpaltenFest"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(527, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 13)
        Me.Label26.TabIndex = 53
        Me.Label26.Tag = "SpaltenFest"
        Me.Label26.Text = "-"
        '
        'txtBetragVon
        '
        Me.txtBetragVon.Location = New System.Drawing.Point(491, 52)
        Me.txtBetragVon.Name = "txtBetragVon"
        Me.txtBetragVon.Size = New System.Drawing.Size(30, 20)
        Me.txtBetragVon.EvrovanDataBoundProzentBox = False
        Me.txtBetragVon.EvrovanFormatEnabled = False
        Me.txtBetragVon.EvrovanFormatString = "#,##0.00"
        Me.txtBetragVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetragVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetragVon.EvrovanOnFocusTextSelected = False
        Me.txtBetragVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetragVon.EvrovanProzentText = "0,00000"
        Me.txtBetragVon.EvrovanWinContextMenuEnabled = True
        Me.txtBetragVon.TabIndex = 52
        Me.txtBetragVon.Tag = "SpaltenFest"
        '
        'txtAbsEmpfBis
        '
        Me.txtAbsEmpfBis.Location = New System.Drawing.Point(543, 25)
        Me.txtAbsEmpfBis.Name = "txtAbsEmpfBis"
        Me.txtAbsEmpfBis.Size = New System.Drawing.Size(30, 20)
        Me.txtAbsEmpfBis.EvrovanDataBoundProzentBox = False
        Me.txtAbsEmpfBis.EvrovanFormatEnabled = False
        Me.txtAbsEmpfBis.EvrovanFormatString = "#,##0.00"
        Me.txtAbsEmpfBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsEmpfBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAbsEmpfBis.EvrovanOnFocusTextSelected = False
        Me.txtAbsEmpfBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtAbsEmpfBis.EvrovanProzentText = "0,00000"
        Me.txtAbsEmpfBis.EvrovanWinContextMenuEnabled = True
        Me.txtAbsEmpfBis.TabIndex = 51
        Me.txtAbsEmpfBis.Tag = "SpaltenFest"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(527, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(10, 13)
        Me.Label25.TabIndex = 50
        Me.Label25.Tag = "SpaltenFest"
        Me.Label25.Text = "-"
        '
        'chkSpaltenstellenFest
        '
        Me.chkSpaltenstellenFest.AutoSize = True
        Me.chkSpaltenstellenFest.Location = New System.Drawing.Point(160, 155)
        Me.chkSpaltenstellenFest.Name = "chkSpaltenstellenFest"
        Me.chkSpaltenstellenFest.Size = New System.Drawing.Size(15, 14)
        Me.chkSpaltenstellenFest.TabIndex = 49
        Me.chkSpaltenstellenFest.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(14, 155)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 14)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "Spaltenstellen fest"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkLetzteZeileSummen
        '
        Me.chkLetzteZeileSummen.AutoSize = True
        Me.chkLetzteZeileSummen.Location = New System.Drawing.Point(160, 175)
        Me.chkLetzteZeileSummen.Name = "chkLetzteZeileSummen"
        Me.chkLetzteZeileSummen.Size = New System.Drawing.Size(15, 14)
        Me.chkLetzteZeileSummen.TabIndex = 47
        Me.chkLetzteZeileSummen.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(14, 176)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 13)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Letzte Zeile Summen"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAbsEmpfVon
        '
        Me.txtAbsEmpfVon.Location = New System.Drawing.Point(491, 25)
        Me.txtAbsEmpfVon.Name = "txtAbsEmpfVon"
        Me.txtAbsEmpfVon.Size = New System.Drawing.Size(30, 20)
        Me.txtAbsEmpfVon.EvrovanDataBoundProzentBox = False
        Me.txtAbsEmpfVon.EvrovanFormatEnabled = False
        Me.txtAbsEmpfVon.EvrovanFormatString = "#,##0.00"
        Me.txtAbsEmpfVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsEmpfVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAbsEmpfVon.EvrovanOnFocusTextSelected = False
        Me.txtAbsEmpfVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtAbsEmpfVon.EvrovanProzentText = "0,00000"
        Me.txtAbsEmpfVon.EvrovanWinContextMenuEnabled = True
        Me.txtAbsEmpfVon.TabIndex = 45
        Me.txtAbsEmpfVon.Tag = "SpaltenFest"
        '
        'lblDateiPfadVorschau
        '
        Me.lblDateiPfadVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDateiPfadVorschau.Location = New System.Drawing.Point(24, 279)
        Me.lblDateiPfadVorschau.Name = "lblDateiPfadVorschau"
        Me.lblDateiPfadVorschau.Size = New System.Drawing.Size(658, 24)
        Me.lblDateiPfadVorschau.TabIndex = 44
        Me.lblDateiPfadVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDateiVorschau
        '
        Me.btnDateiVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateiVorschau.Enabled = False
        Me.btnDateiVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDateiVorschau.Location = New System.Drawing.Point(688, 279)
        Me.btnDateiVorschau.Name = "btnDateiVorschau"
        Me.btnDateiVorschau.Size = New System.Drawing.Size(110, 24)
        Me.btnDateiVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDateiVorschau.EvrovanClickOnEnter = False
        Me.btnDateiVorschau.EvrovanImageKey = "Speichern"
        Me.btnDateiVorschau.TabIndex = 43
        Me.btnDateiVorschau.Text = "Datei anzeigen..."
        Me.ToolTip1.SetToolTip(Me.btnDateiVorschau, "Änderungen am Profil speichern")
        Me.btnDateiVorschau.UseVisualStyleBackColor = True
        '
        'lblGrdVorschauLeer
        '
        Me.lblGrdVorschauLeer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblGrdVorschauLeer.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrdVorschauLeer.Location = New System.Drawing.Point(27, 315)
        Me.lblGrdVorschauLeer.Name = "lblGrdVorschauLeer"
        Me.lblGrdVorschauLeer.Size = New System.Drawing.Size(766, 82)
        Me.lblGrdVorschauLeer.TabIndex = 42
        Me.lblGrdVorschauLeer.Text = """Neue Datei einlesen"" für die Vorschau! "
        Me.lblGrdVorschauLeer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbVorzeichen
        '
        Me.cmbVorzeichen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVorzeichen.FormattingEnabled = True
        Me.cmbVorzeichen.Location = New System.Drawing.Point(683, 51)
        Me.cmbVorzeichen.Name = "cmbVorzeichen"
        Me.cmbVorzeichen.Size = New System.Drawing.Size(78, 21)
        Me.cmbVorzeichen.TabIndex = 41
        Me.cmbVorzeichen.Tag = "SpaltenNormal"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(620, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Vorzeichen"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(680, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Spalte"
        '
        'grdVorschau
        '
        Me.grdVorschau.AllowUserToAddRows = False
        Me.grdVorschau.AllowUserToDeleteRows = False
        Me.grdVorschau.AllowUserToResizeRows = False
        Me.grdVorschau.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorschau.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdVorschau.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVorschau.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVorschau.Location = New System.Drawing.Point(14, 306)
        Me.grdVorschau.Name = "grdVorschau"
        Me.grdVorschau.RowHeadersVisible = False
        Me.grdVorschau.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVorschau.ShowCellToolTips = False
        Me.grdVorschau.Size = New System.Drawing.Size(784, 102)
        Me.grdVorschau.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVorschau.EvrovanDGVEditColumns = Nothing
        Me.grdVorschau.EvrovanDGVRegistryKey = ""
        Me.grdVorschau.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdVorschau.EvrovanDGVStyle = True
        Me.grdVorschau.TabIndex = 38
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.DarkGray
        Me.Label20.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label20.Location = New System.Drawing.Point(7, 275)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(801, 1)
        Me.Label20.TabIndex = 37
        '
        'chkErsteZeileAnders
        '
        Me.chkErsteZeileAnders.AutoSize = True
        Me.chkErsteZeileAnders.Location = New System.Drawing.Point(160, 135)
        Me.chkErsteZeileAnders.Name = "chkErsteZeileAnders"
        Me.chkErsteZeileAnders.Size = New System.Drawing.Size(15, 14)
        Me.chkErsteZeileAnders.TabIndex = 36
        Me.chkErsteZeileAnders.UseVisualStyleBackColor = True
        '
        'cmbUmschlusszeichen
        '
        Me.cmbUmschlusszeichen.FormattingEnabled = True
        Me.cmbUmschlusszeichen.Items.AddRange(New Object() {"""", "'"})
        Me.cmbUmschlusszeichen.Location = New System.Drawing.Point(160, 103)
        Me.cmbUmschlusszeichen.Name = "cmbUmschlusszeichen"
        Me.cmbUmschlusszeichen.Size = New System.Drawing.Size(71, 21)
        Me.cmbUmschlusszeichen.TabIndex = 35
        '
        'cmbTrennzeichen
        '
        Me.cmbTrennzeichen.FormattingEnabled = True
        Me.cmbTrennzeichen.Items.AddRange(New Object() {";", ",", "|"})
        Me.cmbTrennzeichen.Location = New System.Drawing.Point(160, 78)
        Me.cmbTrennzeichen.Name = "cmbTrennzeichen"
        Me.cmbTrennzeichen.Size = New System.Drawing.Size(71, 21)
        Me.cmbTrennzeichen.TabIndex = 34
        '
        'cmbKassenkonten
        '
        Me.cmbKassenkonten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKassenkonten.FormattingEnabled = True
        Me.cmbKassenkonten.Location = New System.Drawing.Point(160, 51)
        Me.cmbKassenkonten.Name = "cmbKassenkonten"
        Me.cmbKassenkonten.Size = New System.Drawing.Size(151, 21)
        Me.cmbKassenkonten.TabIndex = 33
        '
        'txtProfilname
        '
        Me.txtProfilname.Location = New System.Drawing.Point(160, 25)
        Me.txtProfilname.Name = "txtProfilname"
        Me.txtProfilname.Size = New System.Drawing.Size(151, 20)
        Me.txtProfilname.EvrovanDataBoundProzentBox = False
        Me.txtProfilname.EvrovanFormatEnabled = False
        Me.txtProfilname.EvrovanFormatString = "#,##0.00"
        Me.txtProfilname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtProfilname.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProfilname.EvrovanOnFocusTextSelected = False
        Me.txtProfilname.EvrovanProzentAusgabeAktivieren = False
        Me.txtProfilname.EvrovanProzentText = "0,00000"
        Me.txtProfilname.EvrovanWinContextMenuEnabled = True
        Me.txtProfilname.TabIndex = 28
        '
        'cmbBuchdatum
        '
        Me.cmbBuchdatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBuchdatum.FormattingEnabled = True
        Me.cmbBuchdatum.Location = New System.Drawing.Point(683, 25)
        Me.cmbBuchdatum.Name = "cmbBuchdatum"
        Me.cmbBuchdatum.Size = New System.Drawing.Size(78, 21)
        Me.cmbBuchdatum.TabIndex = 27
        Me.cmbBuchdatum.Tag = "SpaltenNormal"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(579, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 17)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Buchungsdatum"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbVZ2
        '
        Me.cmbVZ2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVZ2.FormattingEnabled = True
        Me.cmbVZ2.Location = New System.Drawing.Point(491, 131)
        Me.cmbVZ2.Name = "cmbVZ2"
        Me.cmbVZ2.Size = New System.Drawing.Size(78, 21)
        Me.cmbVZ2.TabIndex = 25
        Me.cmbVZ2.Tag = "SpaltenNormal"
        '
        'cmbVZ1
        '
        Me.cmbVZ1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVZ1.FormattingEnabled = True
        Me.cmbVZ1.Location = New System.Drawing.Point(491, 105)
        Me.cmbVZ1.Name = "cmbVZ1"
        Me.cmbVZ1.Size = New System.Drawing.Size(78, 21)
        Me.cmbVZ1.TabIndex = 24
        Me.cmbVZ1.Tag = "SpaltenNormal"
        '
        'cmbWährung
        '
        Me.cmbWährung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWährung.FormattingEnabled = True
        Me.cmbWährung.Location = New System.Drawing.Point(491, 79)
        Me.cmbWährung.Name = "cmbWährung"
        Me.cmbWährung.Size = New System.Drawing.Size(78, 21)
        Me.cmbWährung.TabIndex = 23
        Me.cmbWährung.Tag = "SpaltenNormal"
        '
        'cmbHaben
        '
        Me.cmbHaben.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHaben.FormattingEnabled = True
        Me.cmbHaben.Location = New System.Drawing.Point(683, 103)
        Me.cmbHaben.Name = "cmbHaben"
        Me.cmbHaben.Size = New System.Drawing.Size(78, 21)
        Me.cmbHaben.TabIndex = 22
        Me.cmbHaben.Tag = "SpaltenNormal"
        '
        'cmbSoll
        '
        Me.cmbSoll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSoll.FormattingEnabled = True
        Me.cmbSoll.Location = New System.Drawing.Point(683, 77)
        Me.cmbSoll.Name = "cmbSoll"
        Me.cmbSoll.Size = New System.Drawing.Size(78, 21)
        Me.cmbSoll.TabIndex = 21
        Me.cmbSoll.Tag = "SpaltenNormal"
        '
        'cmbBetrag
        '
        Me.cmbBetrag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBetrag.FormattingEnabled = True
        Me.cmbBetrag.Location = New System.Drawing.Point(491, 52)
        Me.cmbBetrag.Name = "cmbBetrag"
        Me.cmbBetrag.Size = New System.Drawing.Size(78, 21)
        Me.cmbBetrag.TabIndex = 20
        Me.cmbBetrag.Tag = "SpaltenNormal"
        '
        'cmbAbsEmpf
        '
        Me.cmbAbsEmpf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAbsEmpf.FormattingEnabled = True
        Me.cmbAbsEmpf.Location = New System.Drawing.Point(491, 25)
        Me.cmbAbsEmpf.Name = "cmbAbsEmpf"
        Me.cmbAbsEmpf.Size = New System.Drawing.Size(78, 21)
        Me.cmbAbsEmpf.TabIndex = 19
        Me.cmbAbsEmpf.Tag = "SpaltenNormal"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(323, 134)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 15)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Verwendungszweck 2"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(335, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 17)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Verwendungszweck 1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(386, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 18)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Währung"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(624, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Haben"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(627, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 14)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Soll"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(404, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 17)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Betrag"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(488, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Spalte"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(347, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Absender/Empfänger"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(4, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Spaltenbeschriftung in 1. Zeile"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(27, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 17)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Umschlusszeichen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(41, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Trennzeichen"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Kassen-/Bankkonto"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(41, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Profilname"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOPZuordnen
        '
        Me.btnOPZuordnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPZuordnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOPZuordnen.Location = New System.Drawing.Point(432, 506)
        Me.btnOPZuordnen.Name = "btnOPZuordnen"
        Me.btnOPZuordnen.Size = New System.Drawing.Size(105, 37)
        Me.btnOPZuordnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOPZuordnen.EvrovanClickOnEnter = False
        Me.btnOPZuordnen.EvrovanImageKey = Nothing
        Me.btnOPZuordnen.TabIndex = 1
        Me.btnOPZuordnen.Text = "Offene Posten &zuordnen"
        Me.btnOPZuordnen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOPZuordnen.UseVisualStyleBackColor = True
        '
        'btnOPBuchen
        '
        Me.btnOPBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOPBuchen.Location = New System.Drawing.Point(543, 506)
        Me.btnOPBuchen.Name = "btnOPBuchen"
        Me.btnOPBuchen.Size = New System.Drawing.Size(105, 37)
        Me.btnOPBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOPBuchen.EvrovanClickOnEnter = False
        Me.btnOPBuchen.EvrovanImageKey = Nothing
        Me.btnOPBuchen.TabIndex = 2
        Me.btnOPBuchen.Text = "Offene Posten &buchen"
        Me.btnOPBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOPBuchen.UseVisualStyleBackColor = True
        '
        'btnKassenbuchBuchen
        '
        Me.btnKassenbuchBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKassenbuchBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKassenbuchBuchen.Location = New System.Drawing.Point(654, 506)
        Me.btnKassenbuchBuchen.Name = "btnKassenbuchBuchen"
        Me.btnKassenbuchBuchen.Size = New System.Drawing.Size(105, 37)
        Me.btnKassenbuchBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKassenbuchBuchen.EvrovanClickOnEnter = False
        Me.btnKassenbuchBuchen.EvrovanImageKey = Nothing
        Me.btnKassenbuchBuchen.TabIndex = 3
        Me.btnKassenbuchBuchen.Text = "Kontoüberw. buchen"
        Me.btnKassenbuchBuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKassenbuchBuchen.UseVisualStyleBackColor = True
        '
        'btnNeueDatei
        '
        Me.btnNeueDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNeueDatei.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNeueDatei.Location = New System.Drawing.Point(321, 506)
        Me.btnNeueDatei.Name = "btnNeueDatei"
        Me.btnNeueDatei.Size = New System.Drawing.Size(105, 37)
        Me.btnNeueDatei.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNeueDatei.EvrovanClickOnEnter = False
        Me.btnNeueDatei.EvrovanImageKey = Nothing
        Me.btnNeueDatei.TabIndex = 4
        Me.btnNeueDatei.Text = "&Neue Datei einlesen"
        Me.btnNeueDatei.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNeueDatei.UseVisualStyleBackColor = True
        '
        'btnAnzeigeZurück
        '
        Me.btnAnzeigeZurück.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnzeigeZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnzeigeZurück.Location = New System.Drawing.Point(765, 506)
        Me.btnAnzeigeZurück.Name = "btnAnzeigeZurück"
        Me.btnAnzeigeZurück.Size = New System.Drawing.Size(105, 37)
        Me.btnAnzeigeZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnzeigeZurück.EvrovanClickOnEnter = False
        Me.btnAnzeigeZurück.EvrovanImageKey = Nothing
        Me.btnAnzeigeZurück.TabIndex = 5
        Me.btnAnzeigeZurück.Text = "&Anzeige zurücksetzen"
        Me.btnAnzeigeZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnzeigeZurück.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(56, 553)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(350, 19)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Dieser Zahlungseingang konnte sicher zugeordnet werden."
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.LightGreen
        Me.Label6.Location = New System.Drawing.Point(17, 554)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 12)
        Me.Label6.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(56, 572)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(436, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Dieser Zahlungseingang konnte zugeordnet werden aber der Betrag passt nicht."
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.LightCoral
        Me.Label2.Location = New System.Drawing.Point(17, 573)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 12)
        Me.Label2.TabIndex = 8
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(12, 506)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 37)
        Me.btnExcel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnExcel.EvrovanClickOnEnter = False
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.TabIndex = 10
        Me.btnExcel.Text = "&Excel Export"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'KontoüberwKontoBew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(885, 592)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnAnzeigeZurück)
        Me.Controls.Add(Me.btnNeueDatei)
        Me.Controls.Add(Me.btnKassenbuchBuchen)
        Me.Controls.Add(Me.btnOPBuchen)
        Me.Controls.Add(Me.btnOPZuordnen)
        Me.Controls.Add(Me.TabControl)
        Me.MinimumSize = New System.Drawing.Size(901, 530)
        Me.Name = "KontoüberwKontoBew"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Kontoueberwachung
        Me.Tag = "SpaltenNormal"
        Me.TabControl.ResumeLayout(False)
        Me.TabImport.ResumeLayout(False)
        Me.TabImport.PerformLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEinstellungen.ResumeLayout(False)
        Me.TabEinstellungen.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdVorzeichenNummern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavVorzNummern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorzNummern.ResumeLayout(False)
        Me.bNavVorzNummern.PerformLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsVorzNummern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
