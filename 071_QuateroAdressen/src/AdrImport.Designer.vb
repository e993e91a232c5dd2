Partial Class AdrImport
    Inherits Basis.Vorgaben.VorgabeForm

    'Wichtig für den Designer.
    'Kann mit dem Designer bearbeitet werden.
    'Die Bearbeitung mit dem Code-Editor ist NICHT möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrImport))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabImport = New System.Windows.Forms.TabPage()
        Me.bNavImport = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.lblDatei = New System.Windows.Forms.Label()
        Me.grdImport = New Quatero.Controls.EvrovanDataGridView()
        Me.TabEinstellungen = New System.Windows.Forms.TabPage()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnNeu = New Quatero.Controls.EvrovanButton()
        Me.cmbProfile = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpProfildetails = New System.Windows.Forms.GroupBox()
        Me.cmbUntergruppe = New Quatero.Controls.EvrovanComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grdProfilStellen = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSpalteneinstellAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.bNavProfilStellen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnPlatzhalterExterneBemerkung = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterInterneBemerkung = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterWebsite = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterEMail = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterMobil = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterFax = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterTelefon = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterOrt = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterPLZ = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterLand = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterStraße = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterName3 = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterName2 = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterName1 = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterAnrede = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterSuchname = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterNummer = New Quatero.Controls.EvrovanButton()
        Me.txtFeldExterneBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtFeldInterneBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFeldWebsite = New Quatero.Controls.EvrovanTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtFeldEMail = New Quatero.Controls.EvrovanTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFeldMobil = New Quatero.Controls.EvrovanTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFeldFax = New Quatero.Controls.EvrovanTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtFeldTelefon = New Quatero.Controls.EvrovanTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtFeldOrt = New Quatero.Controls.EvrovanTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtFeldPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFeldLand = New Quatero.Controls.EvrovanTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtFeldStraße = New Quatero.Controls.EvrovanTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFeldName3 = New Quatero.Controls.EvrovanTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFeldName2 = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFeldName1 = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtFeldAnrede = New Quatero.Controls.EvrovanTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFeldSuchname = New Quatero.Controls.EvrovanTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFeldNummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkSpaltenstellenFest = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblDateiPfadVorschau = New System.Windows.Forms.Label()
        Me.btnDateiVorschau = New Quatero.Controls.EvrovanButton()
        Me.lblGrdVorschauLeer = New System.Windows.Forms.Label()
        Me.grdVorschau = New Quatero.Controls.EvrovanDataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkErsteZeileAnders = New System.Windows.Forms.CheckBox()
        Me.cmbUmschlusszeichen = New Quatero.Controls.EvrovanComboBox()
        Me.cmbTrennzeichen = New Quatero.Controls.EvrovanComboBox()
        Me.txtProfilname = New Quatero.Controls.EvrovanTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnNeueDatei = New Quatero.Controls.EvrovanButton()
        Me.btnAdressenImportieren = New Quatero.Controls.EvrovanButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsProfilStellen = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsImport = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnNummernChecken = New Quatero.Controls.EvrovanButton()
        Me.TabControl.SuspendLayout()
        Me.TabImport.SuspendLayout()
        CType(Me.bNavImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavImport.SuspendLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEinstellungen.SuspendLayout()
        Me.grpProfildetails.SuspendLayout()
        CType(Me.grdProfilStellen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavProfilStellen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavProfilStellen.SuspendLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsProfilStellen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.TabImport)
        Me.TabControl.Controls.Add(Me.TabEinstellungen)
        Me.TabControl.Location = New System.Drawing.Point(12, 3)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(784, 534)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 0
        '
        'TabImport
        '
        Me.TabImport.Controls.Add(Me.bNavImport)
        Me.TabImport.Controls.Add(Me.lblDatei)
        Me.TabImport.Controls.Add(Me.grdImport)
        Me.TabImport.Location = New System.Drawing.Point(4, 22)
        Me.TabImport.Name = "TabImport"
        Me.TabImport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImport.Size = New System.Drawing.Size(776, 508)
        Me.TabImport.TabIndex = 0
        Me.TabImport.Text = "Import"
        Me.TabImport.UseVisualStyleBackColor = True
        '
        'bNavImport
        '
        Me.bNavImport.AddNewItem = Nothing
        Me.bNavImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavImport.AutoSize = False
        Me.bNavImport.CountItem = Me.BindingNavigatorCountItem
        Me.bNavImport.CountItemFormat = "{0} Sätze"
        Me.bNavImport.DeleteItem = Nothing
        Me.bNavImport.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavImport.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavImport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavImport.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavImport.Location = New System.Drawing.Point(6, 451)
        Me.bNavImport.MoveFirstItem = Nothing
        Me.bNavImport.MoveLastItem = Nothing
        Me.bNavImport.MoveNextItem = Nothing
        Me.bNavImport.MovePreviousItem = Nothing
        Me.bNavImport.Name = "bNavImport"
        Me.bNavImport.PositionItem = Nothing
        Me.bNavImport.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavImport.Size = New System.Drawing.Size(764, 25)
        Me.bNavImport.TabIndex = 12
        Me.bNavImport.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'lblDatei
        '
        Me.lblDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDatei.AutoSize = True
        Me.lblDatei.Location = New System.Drawing.Point(10, 488)
        Me.lblDatei.Name = "lblDatei"
        Me.lblDatei.Size = New System.Drawing.Size(0, 13)
        Me.lblDatei.TabIndex = 1
        '
        'grdImport
        '
        Me.grdImport.AllowUserToAddRows = False
        Me.grdImport.AllowUserToDeleteRows = False
        Me.grdImport.AllowUserToResizeRows = False
        Me.grdImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdImport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdImport.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdImport.Location = New System.Drawing.Point(6, 18)
        Me.grdImport.Name = "grdImport"
        Me.grdImport.RowHeadersVisible = False
        Me.grdImport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdImport.ShowCellToolTips = False
        Me.grdImport.Size = New System.Drawing.Size(764, 430)
        Me.grdImport.EvrovanDGVColsNotInvisible = New String(-1) {}
        Me.grdImport.EvrovanDGVEditColumns = Nothing
        Me.grdImport.EvrovanDGVRegistryKey = "AdrImport_grdImport"
        Me.grdImport.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdImport.EvrovanDGVShowColumnsMenue = False
        Me.grdImport.TabIndex = 0
        '
        'TabEinstellungen
        '
        Me.TabEinstellungen.Controls.Add(Me.btnSpeichern)
        Me.TabEinstellungen.Controls.Add(Me.btnLöschen)
        Me.TabEinstellungen.Controls.Add(Me.btnNeu)
        Me.TabEinstellungen.Controls.Add(Me.cmbProfile)
        Me.TabEinstellungen.Controls.Add(Me.Label3)
        Me.TabEinstellungen.Controls.Add(Me.grpProfildetails)
        Me.TabEinstellungen.Location = New System.Drawing.Point(4, 22)
        Me.TabEinstellungen.Name = "TabEinstellungen"
        Me.TabEinstellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEinstellungen.Size = New System.Drawing.Size(776, 508)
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
        'grpProfildetails
        '
        Me.grpProfildetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpProfildetails.Controls.Add(Me.cmbUntergruppe)
        Me.grpProfildetails.Controls.Add(Me.Label29)
        Me.grpProfildetails.Controls.Add(Me.grdProfilStellen)
        Me.grpProfildetails.Controls.Add(Me.btnSpalteneinstellAnzeigen)
        Me.grpProfildetails.Controls.Add(Me.bNavProfilStellen)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterExterneBemerkung)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterInterneBemerkung)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterWebsite)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterEMail)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterMobil)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterFax)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterTelefon)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterOrt)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterPLZ)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterLand)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterStraße)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterName3)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterName2)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterName1)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterAnrede)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterSuchname)
        Me.grpProfildetails.Controls.Add(Me.btnPlatzhalterNummer)
        Me.grpProfildetails.Controls.Add(Me.txtFeldExterneBemerkung)
        Me.grpProfildetails.Controls.Add(Me.Label28)
        Me.grpProfildetails.Controls.Add(Me.txtFeldInterneBemerkung)
        Me.grpProfildetails.Controls.Add(Me.Label18)
        Me.grpProfildetails.Controls.Add(Me.txtFeldWebsite)
        Me.grpProfildetails.Controls.Add(Me.Label19)
        Me.grpProfildetails.Controls.Add(Me.txtFeldEMail)
        Me.grpProfildetails.Controls.Add(Me.Label21)
        Me.grpProfildetails.Controls.Add(Me.txtFeldMobil)
        Me.grpProfildetails.Controls.Add(Me.Label22)
        Me.grpProfildetails.Controls.Add(Me.txtFeldFax)
        Me.grpProfildetails.Controls.Add(Me.Label23)
        Me.grpProfildetails.Controls.Add(Me.txtFeldTelefon)
        Me.grpProfildetails.Controls.Add(Me.Label25)
        Me.grpProfildetails.Controls.Add(Me.txtFeldOrt)
        Me.grpProfildetails.Controls.Add(Me.Label26)
        Me.grpProfildetails.Controls.Add(Me.txtFeldPLZ)
        Me.grpProfildetails.Controls.Add(Me.Label27)
        Me.grpProfildetails.Controls.Add(Me.txtFeldLand)
        Me.grpProfildetails.Controls.Add(Me.Label17)
        Me.grpProfildetails.Controls.Add(Me.txtFeldStraße)
        Me.grpProfildetails.Controls.Add(Me.Label16)
        Me.grpProfildetails.Controls.Add(Me.txtFeldName3)
        Me.grpProfildetails.Controls.Add(Me.Label15)
        Me.grpProfildetails.Controls.Add(Me.txtFeldName2)
        Me.grpProfildetails.Controls.Add(Me.Label14)
        Me.grpProfildetails.Controls.Add(Me.txtFeldName1)
        Me.grpProfildetails.Controls.Add(Me.Label13)
        Me.grpProfildetails.Controls.Add(Me.txtFeldAnrede)
        Me.grpProfildetails.Controls.Add(Me.Label12)
        Me.grpProfildetails.Controls.Add(Me.txtFeldSuchname)
        Me.grpProfildetails.Controls.Add(Me.Label11)
        Me.grpProfildetails.Controls.Add(Me.txtFeldNummer)
        Me.grpProfildetails.Controls.Add(Me.Label5)
        Me.grpProfildetails.Controls.Add(Me.chkSpaltenstellenFest)
        Me.grpProfildetails.Controls.Add(Me.Label24)
        Me.grpProfildetails.Controls.Add(Me.lblDateiPfadVorschau)
        Me.grpProfildetails.Controls.Add(Me.btnDateiVorschau)
        Me.grpProfildetails.Controls.Add(Me.lblGrdVorschauLeer)
        Me.grpProfildetails.Controls.Add(Me.grdVorschau)
        Me.grpProfildetails.Controls.Add(Me.Label20)
        Me.grpProfildetails.Controls.Add(Me.chkErsteZeileAnders)
        Me.grpProfildetails.Controls.Add(Me.cmbUmschlusszeichen)
        Me.grpProfildetails.Controls.Add(Me.cmbTrennzeichen)
        Me.grpProfildetails.Controls.Add(Me.txtProfilname)
        Me.grpProfildetails.Controls.Add(Me.Label10)
        Me.grpProfildetails.Controls.Add(Me.Label9)
        Me.grpProfildetails.Controls.Add(Me.Label8)
        Me.grpProfildetails.Controls.Add(Me.Label4)
        Me.grpProfildetails.Location = New System.Drawing.Point(16, 38)
        Me.grpProfildetails.Name = "grpProfildetails"
        Me.grpProfildetails.Size = New System.Drawing.Size(737, 461)
        Me.grpProfildetails.TabIndex = 0
        Me.grpProfildetails.TabStop = False
        Me.grpProfildetails.Text = "Profildetails"
        '
        'cmbUntergruppe
        '
        Me.cmbUntergruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUntergruppe.FormattingEnabled = True
        Me.cmbUntergruppe.Location = New System.Drawing.Point(160, 51)
        Me.cmbUntergruppe.Name = "cmbUntergruppe"
        Me.cmbUntergruppe.Size = New System.Drawing.Size(151, 21)
        Me.cmbUntergruppe.TabIndex = 138
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(88, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 137
        Me.Label29.Text = "Untergruppe"
        '
        'grdProfilStellen
        '
        Me.grdProfilStellen.AllowUserToAddRows = False
        Me.grdProfilStellen.AllowUserToResizeRows = False
        Me.grdProfilStellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdProfilStellen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grdProfilStellen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProfilStellen.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdProfilStellen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdProfilStellen.Location = New System.Drawing.Point(322, 17)
        Me.grdProfilStellen.Name = "grdProfilStellen"
        Me.grdProfilStellen.ShowCellToolTips = False
        Me.grdProfilStellen.Size = New System.Drawing.Size(407, 216)
        Me.grdProfilStellen.EvrovanAllowUsersToSortColumns = False
        Me.grdProfilStellen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdProfilStellen.EvrovanDGVEditColumns = Nothing
        Me.grdProfilStellen.EvrovanDGVRegistryKey = ""
        Me.grdProfilStellen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdProfilStellen.TabIndex = 118
        Me.grdProfilStellen.Tag = "SpaltenstellenFest"
        Me.grdProfilStellen.Visible = False
        '
        'btnSpalteneinstellAnzeigen
        '
        Me.btnSpalteneinstellAnzeigen.Location = New System.Drawing.Point(181, 150)
        Me.btnSpalteneinstellAnzeigen.Name = "btnSpalteneinstellAnzeigen"
        Me.btnSpalteneinstellAnzeigen.Size = New System.Drawing.Size(107, 23)
        Me.btnSpalteneinstellAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpalteneinstellAnzeigen.EvrovanClickOnEnter = False
        Me.btnSpalteneinstellAnzeigen.EvrovanImageKey = Nothing
        Me.btnSpalteneinstellAnzeigen.TabIndex = 136
        Me.btnSpalteneinstellAnzeigen.Text = "Stellen definieren"
        Me.btnSpalteneinstellAnzeigen.UseVisualStyleBackColor = True
        '
        'bNavProfilStellen
        '
        Me.bNavProfilStellen.AddNewItem = Nothing
        Me.bNavProfilStellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavProfilStellen.AutoSize = False
        Me.bNavProfilStellen.CountItem = Nothing
        Me.bNavProfilStellen.DeleteItem = Nothing
        Me.bNavProfilStellen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavProfilStellen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavProfilStellen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorAddItem, Me.BindingNavigatorDeleteItem})
        Me.bNavProfilStellen.Location = New System.Drawing.Point(322, 233)
        Me.bNavProfilStellen.MoveFirstItem = Nothing
        Me.bNavProfilStellen.MoveLastItem = Nothing
        Me.bNavProfilStellen.MoveNextItem = Nothing
        Me.bNavProfilStellen.MovePreviousItem = Nothing
        Me.bNavProfilStellen.Name = "bNavProfilStellen"
        Me.bNavProfilStellen.PositionItem = Nothing
        Me.bNavProfilStellen.Size = New System.Drawing.Size(407, 25)
        Me.bNavProfilStellen.TabIndex = 83
        Me.bNavProfilStellen.Tag = "SpaltenstellenFest"
        Me.bNavProfilStellen.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorAddItem
        '
        Me.BindingNavigatorAddItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddItem.Image = CType(resources.GetObject("BindingNavigatorAddItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddItem.Name = "BindingNavigatorAddItem"
        Me.BindingNavigatorAddItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddItem.Text = "Neues Feld"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Feld löschen"
        '
        'btnPlatzhalterExterneBemerkung
        '
        Me.btnPlatzhalterExterneBemerkung.Location = New System.Drawing.Point(703, 203)
        Me.btnPlatzhalterExterneBemerkung.Name = "btnPlatzhalterExterneBemerkung"
        Me.btnPlatzhalterExterneBemerkung.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterExterneBemerkung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterExterneBemerkung.EvrovanClickOnEnter = False
        Me.btnPlatzhalterExterneBemerkung.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterExterneBemerkung.TabIndex = 135
        Me.btnPlatzhalterExterneBemerkung.Tag = "txtFeldExterneBemerkung"
        Me.btnPlatzhalterExterneBemerkung.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterExterneBemerkung, "Platzhalter hinzufügen")
        Me.btnPlatzhalterExterneBemerkung.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterInterneBemerkung
        '
        Me.btnPlatzhalterInterneBemerkung.Location = New System.Drawing.Point(703, 177)
        Me.btnPlatzhalterInterneBemerkung.Name = "btnPlatzhalterInterneBemerkung"
        Me.btnPlatzhalterInterneBemerkung.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterInterneBemerkung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterInterneBemerkung.EvrovanClickOnEnter = False
        Me.btnPlatzhalterInterneBemerkung.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterInterneBemerkung.TabIndex = 134
        Me.btnPlatzhalterInterneBemerkung.Tag = "txtFeldInterneBemerkung"
        Me.btnPlatzhalterInterneBemerkung.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterInterneBemerkung, "Platzhalter hinzufügen")
        Me.btnPlatzhalterInterneBemerkung.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterWebsite
        '
        Me.btnPlatzhalterWebsite.Location = New System.Drawing.Point(703, 151)
        Me.btnPlatzhalterWebsite.Name = "btnPlatzhalterWebsite"
        Me.btnPlatzhalterWebsite.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterWebsite.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterWebsite.EvrovanClickOnEnter = False
        Me.btnPlatzhalterWebsite.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterWebsite.TabIndex = 133
        Me.btnPlatzhalterWebsite.Tag = "txtFeldWebsite"
        Me.btnPlatzhalterWebsite.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterWebsite, "Platzhalter hinzufügen")
        Me.btnPlatzhalterWebsite.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterEMail
        '
        Me.btnPlatzhalterEMail.Location = New System.Drawing.Point(703, 125)
        Me.btnPlatzhalterEMail.Name = "btnPlatzhalterEMail"
        Me.btnPlatzhalterEMail.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterEMail.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterEMail.EvrovanClickOnEnter = False
        Me.btnPlatzhalterEMail.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterEMail.TabIndex = 132
        Me.btnPlatzhalterEMail.Tag = "txtFeldEMail"
        Me.btnPlatzhalterEMail.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterEMail, "Platzhalter hinzufügen")
        Me.btnPlatzhalterEMail.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterMobil
        '
        Me.btnPlatzhalterMobil.Location = New System.Drawing.Point(703, 99)
        Me.btnPlatzhalterMobil.Name = "btnPlatzhalterMobil"
        Me.btnPlatzhalterMobil.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterMobil.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterMobil.EvrovanClickOnEnter = False
        Me.btnPlatzhalterMobil.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterMobil.TabIndex = 131
        Me.btnPlatzhalterMobil.Tag = "txtFeldMobil"
        Me.btnPlatzhalterMobil.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterMobil, "Platzhalter hinzufügen")
        Me.btnPlatzhalterMobil.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterFax
        '
        Me.btnPlatzhalterFax.Location = New System.Drawing.Point(703, 73)
        Me.btnPlatzhalterFax.Name = "btnPlatzhalterFax"
        Me.btnPlatzhalterFax.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterFax.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterFax.EvrovanClickOnEnter = False
        Me.btnPlatzhalterFax.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterFax.TabIndex = 130
        Me.btnPlatzhalterFax.Tag = "txtFeldFax"
        Me.btnPlatzhalterFax.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterFax, "Platzhalter hinzufügen")
        Me.btnPlatzhalterFax.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterTelefon
        '
        Me.btnPlatzhalterTelefon.Location = New System.Drawing.Point(703, 47)
        Me.btnPlatzhalterTelefon.Name = "btnPlatzhalterTelefon"
        Me.btnPlatzhalterTelefon.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterTelefon.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterTelefon.EvrovanClickOnEnter = False
        Me.btnPlatzhalterTelefon.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterTelefon.TabIndex = 129
        Me.btnPlatzhalterTelefon.Tag = "txtFeldTelefon"
        Me.btnPlatzhalterTelefon.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterTelefon, "Platzhalter hinzufügen")
        Me.btnPlatzhalterTelefon.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterOrt
        '
        Me.btnPlatzhalterOrt.Location = New System.Drawing.Point(703, 21)
        Me.btnPlatzhalterOrt.Name = "btnPlatzhalterOrt"
        Me.btnPlatzhalterOrt.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterOrt.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterOrt.EvrovanClickOnEnter = False
        Me.btnPlatzhalterOrt.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterOrt.TabIndex = 128
        Me.btnPlatzhalterOrt.Tag = "txtFeldOrt"
        Me.btnPlatzhalterOrt.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterOrt, "Platzhalter hinzufügen")
        Me.btnPlatzhalterOrt.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterPLZ
        '
        Me.btnPlatzhalterPLZ.Location = New System.Drawing.Point(482, 229)
        Me.btnPlatzhalterPLZ.Name = "btnPlatzhalterPLZ"
        Me.btnPlatzhalterPLZ.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterPLZ.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterPLZ.EvrovanClickOnEnter = False
        Me.btnPlatzhalterPLZ.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterPLZ.TabIndex = 127
        Me.btnPlatzhalterPLZ.Tag = "txtFeldPLZ"
        Me.btnPlatzhalterPLZ.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterPLZ, "Platzhalter hinzufügen")
        Me.btnPlatzhalterPLZ.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterLand
        '
        Me.btnPlatzhalterLand.Location = New System.Drawing.Point(482, 203)
        Me.btnPlatzhalterLand.Name = "btnPlatzhalterLand"
        Me.btnPlatzhalterLand.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterLand.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterLand.EvrovanClickOnEnter = False
        Me.btnPlatzhalterLand.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterLand.TabIndex = 126
        Me.btnPlatzhalterLand.Tag = "txtFeldLand"
        Me.btnPlatzhalterLand.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterLand, "Platzhalter hinzufügen")
        Me.btnPlatzhalterLand.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterStraße
        '
        Me.btnPlatzhalterStraße.Location = New System.Drawing.Point(482, 177)
        Me.btnPlatzhalterStraße.Name = "btnPlatzhalterStraße"
        Me.btnPlatzhalterStraße.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterStraße.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterStraße.EvrovanClickOnEnter = False
        Me.btnPlatzhalterStraße.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterStraße.TabIndex = 125
        Me.btnPlatzhalterStraße.Tag = "txtFeldStraße"
        Me.btnPlatzhalterStraße.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterStraße, "Platzhalter hinzufügen")
        Me.btnPlatzhalterStraße.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterName3
        '
        Me.btnPlatzhalterName3.Location = New System.Drawing.Point(482, 151)
        Me.btnPlatzhalterName3.Name = "btnPlatzhalterName3"
        Me.btnPlatzhalterName3.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterName3.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterName3.EvrovanClickOnEnter = False
        Me.btnPlatzhalterName3.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterName3.TabIndex = 124
        Me.btnPlatzhalterName3.Tag = "txtFeldName3"
        Me.btnPlatzhalterName3.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterName3, "Platzhalter hinzufügen")
        Me.btnPlatzhalterName3.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterName2
        '
        Me.btnPlatzhalterName2.Location = New System.Drawing.Point(482, 125)
        Me.btnPlatzhalterName2.Name = "btnPlatzhalterName2"
        Me.btnPlatzhalterName2.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterName2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterName2.EvrovanClickOnEnter = False
        Me.btnPlatzhalterName2.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterName2.TabIndex = 123
        Me.btnPlatzhalterName2.Tag = "txtFeldName2"
        Me.btnPlatzhalterName2.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterName2, "Platzhalter hinzufügen")
        Me.btnPlatzhalterName2.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterName1
        '
        Me.btnPlatzhalterName1.Location = New System.Drawing.Point(482, 99)
        Me.btnPlatzhalterName1.Name = "btnPlatzhalterName1"
        Me.btnPlatzhalterName1.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterName1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterName1.EvrovanClickOnEnter = False
        Me.btnPlatzhalterName1.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterName1.TabIndex = 122
        Me.btnPlatzhalterName1.Tag = "txtFeldName1"
        Me.btnPlatzhalterName1.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterName1, "Platzhalter hinzufügen")
        Me.btnPlatzhalterName1.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterAnrede
        '
        Me.btnPlatzhalterAnrede.Location = New System.Drawing.Point(482, 73)
        Me.btnPlatzhalterAnrede.Name = "btnPlatzhalterAnrede"
        Me.btnPlatzhalterAnrede.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterAnrede.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterAnrede.EvrovanClickOnEnter = False
        Me.btnPlatzhalterAnrede.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterAnrede.TabIndex = 121
        Me.btnPlatzhalterAnrede.Tag = "txtFeldAnrede"
        Me.btnPlatzhalterAnrede.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterAnrede, "Platzhalter hinzufügen")
        Me.btnPlatzhalterAnrede.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterSuchname
        '
        Me.btnPlatzhalterSuchname.Location = New System.Drawing.Point(482, 47)
        Me.btnPlatzhalterSuchname.Name = "btnPlatzhalterSuchname"
        Me.btnPlatzhalterSuchname.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterSuchname.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterSuchname.EvrovanClickOnEnter = False
        Me.btnPlatzhalterSuchname.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterSuchname.TabIndex = 120
        Me.btnPlatzhalterSuchname.Tag = "txtFeldSuchname"
        Me.btnPlatzhalterSuchname.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterSuchname, "Platzhalter hinzufügen")
        Me.btnPlatzhalterSuchname.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterNummer
        '
        Me.btnPlatzhalterNummer.Location = New System.Drawing.Point(482, 21)
        Me.btnPlatzhalterNummer.Name = "btnPlatzhalterNummer"
        Me.btnPlatzhalterNummer.Size = New System.Drawing.Size(26, 24)
        Me.btnPlatzhalterNummer.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterNummer.EvrovanClickOnEnter = False
        Me.btnPlatzhalterNummer.EvrovanImageKey = "Plus"
        Me.btnPlatzhalterNummer.TabIndex = 119
        Me.btnPlatzhalterNummer.Tag = "txtFeldNummer"
        Me.btnPlatzhalterNummer.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnPlatzhalterNummer, "Platzhalter hinzufügen")
        Me.btnPlatzhalterNummer.UseVisualStyleBackColor = True
        '
        'txtFeldExterneBemerkung
        '
        Me.txtFeldExterneBemerkung.Location = New System.Drawing.Point(605, 207)
        Me.txtFeldExterneBemerkung.Name = "txtFeldExterneBemerkung"
        Me.txtFeldExterneBemerkung.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldExterneBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtFeldExterneBemerkung.EvrovanFormatEnabled = False
        Me.txtFeldExterneBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtFeldExterneBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldExterneBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldExterneBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtFeldExterneBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldExterneBemerkung.EvrovanProzentText = "0,00000"
        Me.txtFeldExterneBemerkung.EvrovanSetDefaultValue = True
        Me.txtFeldExterneBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtFeldExterneBemerkung.TabIndex = 117
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(515, 210)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 13)
        Me.Label28.TabIndex = 116
        Me.Label28.Text = "externe Bemerk."
        '
        'txtFeldInterneBemerkung
        '
        Me.txtFeldInterneBemerkung.Location = New System.Drawing.Point(605, 181)
        Me.txtFeldInterneBemerkung.Name = "txtFeldInterneBemerkung"
        Me.txtFeldInterneBemerkung.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldInterneBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtFeldInterneBemerkung.EvrovanFormatEnabled = False
        Me.txtFeldInterneBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtFeldInterneBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldInterneBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldInterneBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtFeldInterneBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldInterneBemerkung.EvrovanProzentText = "0,00000"
        Me.txtFeldInterneBemerkung.EvrovanSetDefaultValue = True
        Me.txtFeldInterneBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtFeldInterneBemerkung.TabIndex = 115
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(518, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 114
        Me.Label18.Text = "interne Bemerk."
        '
        'txtFeldWebsite
        '
        Me.txtFeldWebsite.Location = New System.Drawing.Point(605, 155)
        Me.txtFeldWebsite.Name = "txtFeldWebsite"
        Me.txtFeldWebsite.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldWebsite.EvrovanDataBoundProzentBox = False
        Me.txtFeldWebsite.EvrovanFormatEnabled = False
        Me.txtFeldWebsite.EvrovanFormatString = "#,##0.00"
        Me.txtFeldWebsite.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldWebsite.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldWebsite.EvrovanOnFocusTextSelected = False
        Me.txtFeldWebsite.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldWebsite.EvrovanProzentText = "0,00000"
        Me.txtFeldWebsite.EvrovanSetDefaultValue = True
        Me.txtFeldWebsite.EvrovanWinContextMenuEnabled = True
        Me.txtFeldWebsite.TabIndex = 113
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(553, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 13)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "Website"
        '
        'txtFeldEMail
        '
        Me.txtFeldEMail.Location = New System.Drawing.Point(605, 129)
        Me.txtFeldEMail.Name = "txtFeldEMail"
        Me.txtFeldEMail.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldEMail.EvrovanDataBoundProzentBox = False
        Me.txtFeldEMail.EvrovanFormatEnabled = False
        Me.txtFeldEMail.EvrovanFormatString = "#,##0.00"
        Me.txtFeldEMail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldEMail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldEMail.EvrovanOnFocusTextSelected = False
        Me.txtFeldEMail.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldEMail.EvrovanProzentText = "0,00000"
        Me.txtFeldEMail.EvrovanSetDefaultValue = True
        Me.txtFeldEMail.EvrovanWinContextMenuEnabled = True
        Me.txtFeldEMail.TabIndex = 111
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(563, 132)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 13)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "E-Mail"
        '
        'txtFeldMobil
        '
        Me.txtFeldMobil.Location = New System.Drawing.Point(605, 103)
        Me.txtFeldMobil.Name = "txtFeldMobil"
        Me.txtFeldMobil.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldMobil.EvrovanDataBoundProzentBox = False
        Me.txtFeldMobil.EvrovanFormatEnabled = False
        Me.txtFeldMobil.EvrovanFormatString = "#,##0.00"
        Me.txtFeldMobil.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldMobil.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldMobil.EvrovanOnFocusTextSelected = False
        Me.txtFeldMobil.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldMobil.EvrovanProzentText = "0,00000"
        Me.txtFeldMobil.EvrovanSetDefaultValue = True
        Me.txtFeldMobil.EvrovanWinContextMenuEnabled = True
        Me.txtFeldMobil.TabIndex = 109
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(567, 106)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Mobil"
        '
        'txtFeldFax
        '
        Me.txtFeldFax.Location = New System.Drawing.Point(605, 77)
        Me.txtFeldFax.Name = "txtFeldFax"
        Me.txtFeldFax.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldFax.EvrovanDataBoundProzentBox = False
        Me.txtFeldFax.EvrovanFormatEnabled = False
        Me.txtFeldFax.EvrovanFormatString = "#,##0.00"
        Me.txtFeldFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldFax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldFax.EvrovanOnFocusTextSelected = False
        Me.txtFeldFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldFax.EvrovanProzentText = "0,00000"
        Me.txtFeldFax.EvrovanSetDefaultValue = True
        Me.txtFeldFax.EvrovanWinContextMenuEnabled = True
        Me.txtFeldFax.TabIndex = 107
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(575, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 106
        Me.Label23.Text = "Fax"
        '
        'txtFeldTelefon
        '
        Me.txtFeldTelefon.Location = New System.Drawing.Point(605, 51)
        Me.txtFeldTelefon.Name = "txtFeldTelefon"
        Me.txtFeldTelefon.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldTelefon.EvrovanDataBoundProzentBox = False
        Me.txtFeldTelefon.EvrovanFormatEnabled = False
        Me.txtFeldTelefon.EvrovanFormatString = "#,##0.00"
        Me.txtFeldTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldTelefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldTelefon.EvrovanOnFocusTextSelected = False
        Me.txtFeldTelefon.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldTelefon.EvrovanProzentText = "0,00000"
        Me.txtFeldTelefon.EvrovanSetDefaultValue = True
        Me.txtFeldTelefon.EvrovanWinContextMenuEnabled = True
        Me.txtFeldTelefon.TabIndex = 105
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(556, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 13)
        Me.Label25.TabIndex = 104
        Me.Label25.Text = "Telefon"
        '
        'txtFeldOrt
        '
        Me.txtFeldOrt.Location = New System.Drawing.Point(605, 25)
        Me.txtFeldOrt.Name = "txtFeldOrt"
        Me.txtFeldOrt.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldOrt.EvrovanDataBoundProzentBox = False
        Me.txtFeldOrt.EvrovanFormatEnabled = False
        Me.txtFeldOrt.EvrovanFormatString = "#,##0.00"
        Me.txtFeldOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldOrt.EvrovanOnFocusTextSelected = False
        Me.txtFeldOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldOrt.EvrovanProzentText = "0,00000"
        Me.txtFeldOrt.EvrovanSetDefaultValue = True
        Me.txtFeldOrt.EvrovanWinContextMenuEnabled = True
        Me.txtFeldOrt.TabIndex = 103
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(578, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 13)
        Me.Label26.TabIndex = 102
        Me.Label26.Text = "Ort"
        '
        'txtFeldPLZ
        '
        Me.txtFeldPLZ.Location = New System.Drawing.Point(384, 233)
        Me.txtFeldPLZ.Name = "txtFeldPLZ"
        Me.txtFeldPLZ.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldPLZ.EvrovanDataBoundProzentBox = False
        Me.txtFeldPLZ.EvrovanFormatEnabled = False
        Me.txtFeldPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtFeldPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldPLZ.EvrovanOnFocusTextSelected = False
        Me.txtFeldPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldPLZ.EvrovanProzentText = "0,00000"
        Me.txtFeldPLZ.EvrovanSetDefaultValue = True
        Me.txtFeldPLZ.EvrovanWinContextMenuEnabled = True
        Me.txtFeldPLZ.TabIndex = 101
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(350, 236)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 100
        Me.Label27.Text = "PLZ"
        '
        'txtFeldLand
        '
        Me.txtFeldLand.Location = New System.Drawing.Point(384, 207)
        Me.txtFeldLand.Name = "txtFeldLand"
        Me.txtFeldLand.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldLand.EvrovanDataBoundProzentBox = False
        Me.txtFeldLand.EvrovanFormatEnabled = False
        Me.txtFeldLand.EvrovanFormatString = "#,##0.00"
        Me.txtFeldLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldLand.EvrovanOnFocusTextSelected = False
        Me.txtFeldLand.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldLand.EvrovanProzentText = "0,00000"
        Me.txtFeldLand.EvrovanSetDefaultValue = True
        Me.txtFeldLand.EvrovanWinContextMenuEnabled = True
        Me.txtFeldLand.TabIndex = 99
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(346, 210)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Land"
        '
        'txtFeldStraße
        '
        Me.txtFeldStraße.Location = New System.Drawing.Point(384, 181)
        Me.txtFeldStraße.Name = "txtFeldStraße"
        Me.txtFeldStraße.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldStraße.EvrovanDataBoundProzentBox = False
        Me.txtFeldStraße.EvrovanFormatEnabled = False
        Me.txtFeldStraße.EvrovanFormatString = "#,##0.00"
        Me.txtFeldStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldStraße.EvrovanOnFocusTextSelected = False
        Me.txtFeldStraße.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldStraße.EvrovanProzentText = "0,00000"
        Me.txtFeldStraße.EvrovanSetDefaultValue = True
        Me.txtFeldStraße.EvrovanWinContextMenuEnabled = True
        Me.txtFeldStraße.TabIndex = 97
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(339, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "Straße"
        '
        'txtFeldName3
        '
        Me.txtFeldName3.Location = New System.Drawing.Point(384, 155)
        Me.txtFeldName3.Name = "txtFeldName3"
        Me.txtFeldName3.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldName3.EvrovanDataBoundProzentBox = False
        Me.txtFeldName3.EvrovanFormatEnabled = False
        Me.txtFeldName3.EvrovanFormatString = "#,##0.00"
        Me.txtFeldName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldName3.EvrovanOnFocusTextSelected = False
        Me.txtFeldName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldName3.EvrovanProzentText = "0,00000"
        Me.txtFeldName3.EvrovanSetDefaultValue = True
        Me.txtFeldName3.EvrovanWinContextMenuEnabled = True
        Me.txtFeldName3.TabIndex = 95
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(336, 158)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 94
        Me.Label15.Text = "Name3"
        '
        'txtFeldName2
        '
        Me.txtFeldName2.Location = New System.Drawing.Point(384, 129)
        Me.txtFeldName2.Name = "txtFeldName2"
        Me.txtFeldName2.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldName2.EvrovanDataBoundProzentBox = False
        Me.txtFeldName2.EvrovanFormatEnabled = False
        Me.txtFeldName2.EvrovanFormatString = "#,##0.00"
        Me.txtFeldName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldName2.EvrovanOnFocusTextSelected = False
        Me.txtFeldName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldName2.EvrovanProzentText = "0,00000"
        Me.txtFeldName2.EvrovanSetDefaultValue = True
        Me.txtFeldName2.EvrovanWinContextMenuEnabled = True
        Me.txtFeldName2.TabIndex = 93
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(336, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "Name2"
        '
        'txtFeldName1
        '
        Me.txtFeldName1.Location = New System.Drawing.Point(384, 103)
        Me.txtFeldName1.Name = "txtFeldName1"
        Me.txtFeldName1.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldName1.EvrovanDataBoundProzentBox = False
        Me.txtFeldName1.EvrovanFormatEnabled = False
        Me.txtFeldName1.EvrovanFormatString = "#,##0.00"
        Me.txtFeldName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldName1.EvrovanOnFocusTextSelected = False
        Me.txtFeldName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldName1.EvrovanProzentText = "0,00000"
        Me.txtFeldName1.EvrovanSetDefaultValue = True
        Me.txtFeldName1.EvrovanWinContextMenuEnabled = True
        Me.txtFeldName1.TabIndex = 91
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(336, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 90
        Me.Label13.Text = "Name1"
        '
        'txtFeldAnrede
        '
        Me.txtFeldAnrede.Location = New System.Drawing.Point(384, 77)
        Me.txtFeldAnrede.Name = "txtFeldAnrede"
        Me.txtFeldAnrede.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldAnrede.EvrovanDataBoundProzentBox = False
        Me.txtFeldAnrede.EvrovanFormatEnabled = False
        Me.txtFeldAnrede.EvrovanFormatString = "#,##0.00"
        Me.txtFeldAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldAnrede.EvrovanOnFocusTextSelected = False
        Me.txtFeldAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldAnrede.EvrovanProzentText = "0,00000"
        Me.txtFeldAnrede.EvrovanSetDefaultValue = True
        Me.txtFeldAnrede.EvrovanWinContextMenuEnabled = True
        Me.txtFeldAnrede.TabIndex = 89
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(336, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Anrede"
        '
        'txtFeldSuchname
        '
        Me.txtFeldSuchname.Location = New System.Drawing.Point(384, 51)
        Me.txtFeldSuchname.Name = "txtFeldSuchname"
        Me.txtFeldSuchname.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldSuchname.EvrovanDataBoundProzentBox = False
        Me.txtFeldSuchname.EvrovanFormatEnabled = False
        Me.txtFeldSuchname.EvrovanFormatString = "#,##0.00"
        Me.txtFeldSuchname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldSuchname.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldSuchname.EvrovanOnFocusTextSelected = False
        Me.txtFeldSuchname.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldSuchname.EvrovanProzentText = "0,00000"
        Me.txtFeldSuchname.EvrovanSetDefaultValue = True
        Me.txtFeldSuchname.EvrovanWinContextMenuEnabled = True
        Me.txtFeldSuchname.TabIndex = 87
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(319, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Suchname"
        '
        'txtFeldNummer
        '
        Me.txtFeldNummer.Location = New System.Drawing.Point(384, 25)
        Me.txtFeldNummer.Name = "txtFeldNummer"
        Me.txtFeldNummer.Size = New System.Drawing.Size(96, 20)
        Me.txtFeldNummer.EvrovanDataBoundProzentBox = False
        Me.txtFeldNummer.EvrovanFormatEnabled = False
        Me.txtFeldNummer.EvrovanFormatString = "#,##0.00"
        Me.txtFeldNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFeldNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFeldNummer.EvrovanOnFocusTextSelected = False
        Me.txtFeldNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtFeldNummer.EvrovanProzentText = "0,00000"
        Me.txtFeldNummer.EvrovanSetDefaultValue = True
        Me.txtFeldNummer.EvrovanWinContextMenuEnabled = True
        Me.txtFeldNummer.TabIndex = 85
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(331, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Nummer"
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
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(61, 155)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 13)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "Spaltenstellen fest"
        '
        'lblDateiPfadVorschau
        '
        Me.lblDateiPfadVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDateiPfadVorschau.Location = New System.Drawing.Point(24, 276)
        Me.lblDateiPfadVorschau.Name = "lblDateiPfadVorschau"
        Me.lblDateiPfadVorschau.Size = New System.Drawing.Size(581, 24)
        Me.lblDateiPfadVorschau.TabIndex = 44
        Me.lblDateiPfadVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDateiVorschau
        '
        Me.btnDateiVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateiVorschau.Enabled = False
        Me.btnDateiVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDateiVorschau.Location = New System.Drawing.Point(611, 276)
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
        Me.lblGrdVorschauLeer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGrdVorschauLeer.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrdVorschauLeer.Location = New System.Drawing.Point(27, 316)
        Me.lblGrdVorschauLeer.Name = "lblGrdVorschauLeer"
        Me.lblGrdVorschauLeer.Size = New System.Drawing.Size(689, 118)
        Me.lblGrdVorschauLeer.TabIndex = 42
        Me.lblGrdVorschauLeer.Text = """Neue Datei einlesen"" für die Vorschau! "
        Me.lblGrdVorschauLeer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.grdVorschau.Size = New System.Drawing.Size(707, 139)
        Me.grdVorschau.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVorschau.EvrovanDGVEditColumns = Nothing
        Me.grdVorschau.EvrovanDGVRegistryKey = ""
        Me.grdVorschau.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdVorschau.EvrovanDGVStyle = True
        Me.grdVorschau.TabIndex = 38
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.DarkGray
        Me.Label20.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label20.Location = New System.Drawing.Point(7, 272)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(724, 1)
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
        Me.txtProfilname.EvrovanSetDefaultValue = True
        Me.txtProfilname.EvrovanWinContextMenuEnabled = True
        Me.txtProfilname.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Spaltenbeschriftung in 1. Zeile"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(59, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Umschlusszeichen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(82, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Trennzeichen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(98, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Profilname"
        '
        'btnNeueDatei
        '
        Me.btnNeueDatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNeueDatei.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNeueDatei.Location = New System.Drawing.Point(465, 543)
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
        'btnAdressenImportieren
        '
        Me.btnAdressenImportieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdressenImportieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdressenImportieren.Location = New System.Drawing.Point(687, 543)
        Me.btnAdressenImportieren.Name = "btnAdressenImportieren"
        Me.btnAdressenImportieren.Size = New System.Drawing.Size(105, 37)
        Me.btnAdressenImportieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAdressenImportieren.EvrovanClickOnEnter = False
        Me.btnAdressenImportieren.EvrovanImageKey = Nothing
        Me.btnAdressenImportieren.TabIndex = 5
        Me.btnAdressenImportieren.Text = "Adressen importieren"
        Me.btnAdressenImportieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdressenImportieren.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(56, 553)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Adressnummer noch frei."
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
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 572)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Adressnummer bereits vergeben."
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label2.Location = New System.Drawing.Point(17, 573)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 12)
        Me.Label2.TabIndex = 8
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(287, 553)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(117, 13)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Adressnummer doppelt."
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.BackColor = System.Drawing.Color.LightCoral
        Me.Label31.Location = New System.Drawing.Point(248, 554)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(33, 12)
        Me.Label31.TabIndex = 10
        '
        'btnNummernChecken
        '
        Me.btnNummernChecken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNummernChecken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNummernChecken.Location = New System.Drawing.Point(576, 543)
        Me.btnNummernChecken.Name = "btnNummernChecken"
        Me.btnNummernChecken.Size = New System.Drawing.Size(105, 37)
        Me.btnNummernChecken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNummernChecken.EvrovanClickOnEnter = False
        Me.btnNummernChecken.EvrovanImageKey = Nothing
        Me.btnNummernChecken.TabIndex = 12
        Me.btnNummernChecken.Text = "Nummern checken"
        Me.btnNummernChecken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNummernChecken.UseVisualStyleBackColor = True
        '
        'AdrImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(808, 592)
        Me.Controls.Add(Me.btnNummernChecken)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnAdressenImportieren)
        Me.Controls.Add(Me.btnNeueDatei)
        Me.Controls.Add(Me.TabControl)
        Me.MinimumSize = New System.Drawing.Size(660, 521)
        Me.Name = "AdrImport"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Adressen
        Me.Tag = "SpaltenNormal"
        Me.Text = "Adressen Import"
        Me.TabControl.ResumeLayout(False)
        Me.TabImport.ResumeLayout(False)
        Me.TabImport.PerformLayout()
        CType(Me.bNavImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavImport.ResumeLayout(False)
        Me.bNavImport.PerformLayout()
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEinstellungen.ResumeLayout(False)
        Me.TabEinstellungen.PerformLayout()
        Me.grpProfildetails.ResumeLayout(False)
        Me.grpProfildetails.PerformLayout()
        CType(Me.grdProfilStellen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavProfilStellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavProfilStellen.ResumeLayout(False)
        Me.bNavProfilStellen.PerformLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsProfilStellen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
