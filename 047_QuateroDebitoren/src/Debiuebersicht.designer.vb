Partial Class Debiuebersicht
    Inherits Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Debiuebersicht))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSuchMakros = New System.Windows.Forms.Button
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton
        Me.btnFunktionen = New Quatero.Controls.EvrovanButton
        Me.btnKunde = New System.Windows.Forms.Button
        Me.txtMahnstufe = New Quatero.Controls.EvrovanTextBox
        Me.btnFunktionen2 = New Quatero.Controls.EvrovanButton
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsRech = New System.Windows.Forms.BindingSource(Me.components)
        Me.SplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.btnAnlegenKey = New Quatero.Controls.EvrovanButton
        Me.grdOPsFooter = New Quatero.Controls.DataGridViewFooter
        Me.grdOPs = New Quatero.Controls.EvrovanDataGridView
        Me.btnMenue = New Quatero.Controls.EvrovanButton
        Me.bNavGrdOPs = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshData = New System.Windows.Forms.ToolStripButton
        Me.txtSuchBegriff = New Quatero.Controls.EvrovanTextBox
        Me.btnMahnungDrucken = New Quatero.Controls.EvrovanButton
        Me.PanelDebitorDetails = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtExtBemerkung = New Quatero.Controls.EvrovanTextBox
        Me.grpSicherheiten = New System.Windows.Forms.GroupBox
        Me.txtGewährleistung = New Quatero.Controls.EvrovanTextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtVertragende = New Quatero.Controls.EvrovanTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtVertragbeginn = New Quatero.Controls.EvrovanTextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtBürgschaft = New Quatero.Controls.EvrovanTextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.grpStatistik = New System.Windows.Forms.GroupBox
        Me.txtFremdleistung = New Quatero.Controls.EvrovanTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtSonderwartung = New Quatero.Controls.EvrovanTextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtWartung = New Quatero.Controls.EvrovanTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtLohn = New Quatero.Controls.EvrovanTextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMaterial = New Quatero.Controls.EvrovanTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.grdBuchungen = New Quatero.Controls.EvrovanDataGridView
        Me.grpBetraege = New System.Windows.Forms.GroupBox
        Me.txtRechBetragNetto = New Quatero.Controls.EvrovanTextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtGewährleist = New Quatero.Controls.EvrovanTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtSicherheit = New Quatero.Controls.EvrovanTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtMahngebühr = New Quatero.Controls.EvrovanTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtOPBetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtZahlbetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtGutschrift = New Quatero.Controls.EvrovanTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtMinderung = New Quatero.Controls.EvrovanTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtSkonto = New Quatero.Controls.EvrovanTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtRechBetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblMS = New System.Windows.Forms.Label
        Me.txtFälligAm = New Quatero.Controls.ctlDatumEingabe
        Me.cmbDruckWährung = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbSachbearbeiter = New System.Windows.Forms.ComboBox
        Me.cmbMwStSatz = New System.Windows.Forms.ComboBox
        Me.cmbKST = New Quatero.Controls.EvrovanMCComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSkontozielDatum = New Quatero.Controls.ctlDatumEingabe
        Me.txtSkontoziel = New Quatero.Controls.EvrovanTextBox
        Me.txtZahlzielDatum = New Quatero.Controls.ctlDatumEingabe
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtZahlziel = New Quatero.Controls.EvrovanTextBox
        Me.txtRechDatum = New Quatero.Controls.ctlDatumEingabe
        Me.txtVorgNr = New Quatero.Controls.EvrovanTextBox
        Me.txtRechNr = New Quatero.Controls.EvrovanTextBox
        Me.GroupBoxKunde = New System.Windows.Forms.GroupBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtBIC = New Quatero.Controls.EvrovanTextBox
        Me.txtIBAN = New Quatero.Controls.EvrovanTextBox
        Me.chkMahnen = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtFiBuKonto = New Quatero.Controls.EvrovanTextBox
        Me.chkBankeinzug = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBankKontoNr = New Quatero.Controls.EvrovanTextBox
        Me.txtBLZ = New Quatero.Controls.EvrovanTextBox
        Me.txtBank = New Quatero.Controls.EvrovanTextBox
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox
        Me.txtStraße = New Quatero.Controls.EvrovanTextBox
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox
        Me.txtKdNr = New Quatero.Controls.EvrovanTextBox
        Me.FormHolderBuchen = New Quatero.Controls.SubFormHolder
        Me.lblGoBD = New System.Windows.Forms.Label
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsRech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdOPs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavGrdOPs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavGrdOPs.SuspendLayout()
        Me.PanelDebitorDetails.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpSicherheiten.SuspendLayout()
        Me.grpStatistik.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBetraege.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxKunde.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSuchMakros
        '
        Me.btnSuchMakros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchMakros.Location = New System.Drawing.Point(246, 9)
        Me.btnSuchMakros.Name = "btnSuchMakros"
        Me.btnSuchMakros.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchMakros.TabIndex = 18
        Me.btnSuchMakros.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnSuchMakros, "Gespeicherte Suchen")
        Me.btnSuchMakros.UseVisualStyleBackColor = True
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen.BackColor = System.Drawing.Color.Transparent
        Me.btnAnlegen.Image = CType(resources.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.Location = New System.Drawing.Point(5, 720)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnAnlegen, "Debitor anlegen")
        Me.btnAnlegen.UseVisualStyleBackColor = False
        '
        'btnFunktionen
        '
        Me.btnFunktionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFunktionen.Location = New System.Drawing.Point(13, 720)
        Me.btnFunktionen.Name = "btnFunktionen"
        Me.btnFunktionen.Size = New System.Drawing.Size(100, 23)
        Me.btnFunktionen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFunktionen.EvrovanClickOnEnter = True
        Me.btnFunktionen.EvrovanImageKey = Nothing
        Me.btnFunktionen.TabIndex = 25
        Me.btnFunktionen.Text = "&Bearbeiten"
        Me.ToolTip1.SetToolTip(Me.btnFunktionen, "Aktuellen Debitor bearbeiten")
        Me.btnFunktionen.UseVisualStyleBackColor = True
        '
        'btnKunde
        '
        Me.btnKunde.Location = New System.Drawing.Point(157, 17)
        Me.btnKunde.Name = "btnKunde"
        Me.btnKunde.Size = New System.Drawing.Size(27, 23)
        Me.btnKunde.TabIndex = 18
        Me.btnKunde.TabStop = False
        Me.btnKunde.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnKunde, "Kunde suchen (F5)")
        Me.btnKunde.UseVisualStyleBackColor = True
        '
        'txtMahnstufe
        '
        Me.txtMahnstufe.Location = New System.Drawing.Point(195, 254)
        Me.txtMahnstufe.Name = "txtMahnstufe"
        Me.txtMahnstufe.Size = New System.Drawing.Size(40, 20)
        Me.txtMahnstufe.EvrovanDataBoundProzentBox = False
        Me.txtMahnstufe.EvrovanFormatEnabled = False
        Me.txtMahnstufe.EvrovanFormatString = "#,##0.00"
        Me.txtMahnstufe.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMahnstufe.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMahnstufe.EvrovanOnFocusTextSelected = False
        Me.txtMahnstufe.EvrovanProzentAusgabeAktivieren = False
        Me.txtMahnstufe.EvrovanProzentText = "0,00000"
        Me.txtMahnstufe.EvrovanSetDefaultValue = True
        Me.txtMahnstufe.EvrovanWinContextMenuEnabled = True
        Me.txtMahnstufe.TabIndex = 31
        Me.txtMahnstufe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMahnstufe, "Mahnstufe")
        '
        'btnFunktionen2
        '
        Me.btnFunktionen2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFunktionen2.AutoSize = True
        Me.btnFunktionen2.Location = New System.Drawing.Point(119, 720)
        Me.btnFunktionen2.Name = "btnFunktionen2"
        Me.btnFunktionen2.Size = New System.Drawing.Size(100, 23)
        Me.btnFunktionen2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFunktionen2.EvrovanClickOnEnter = True
        Me.btnFunktionen2.EvrovanImageKey = Nothing
        Me.btnFunktionen2.TabIndex = 29
        Me.btnFunktionen2.Text = "&Zahlungseingang"
        Me.btnFunktionen2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAnlegen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAnlegenKey)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdOPsFooter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnMenue)
        Me.SplitContainer1.Panel1.Controls.Add(Me.bNavGrdOPs)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSuchMakros)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSuchBegriff)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdOPs)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnMahnungDrucken)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnFunktionen2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelDebitorDetails)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnFunktionen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grpBetraege)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBoxKunde)
        Me.SplitContainer1.Panel2.Controls.Add(Me.FormHolderBuchen)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(996, 746)
        Me.SplitContainer1.SplitterDistance = 284
        Me.SplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.EvrovanSCPanel2MinSize = 700
        Me.SplitContainer1.EvrovanSCSplitterRegistryKey = "DebiUeber_SplitContainer1"
        Me.SplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.SplitContainer1.EvrovanSplitterLineEnabled = True
        Me.SplitContainer1.TabIndex = 0
        '
        'btnAnlegenKey
        '
        Me.btnAnlegenKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegenKey.Location = New System.Drawing.Point(5, 720)
        Me.btnAnlegenKey.Name = "btnAnlegenKey"
        Me.btnAnlegenKey.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegenKey.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegenKey.EvrovanClickOnEnter = False
        Me.btnAnlegenKey.EvrovanImageKey = Nothing
        Me.btnAnlegenKey.TabIndex = 28
        Me.btnAnlegenKey.Text = "&A"
        Me.btnAnlegenKey.UseVisualStyleBackColor = True
        '
        'grdOPsFooter
        '
        Me.grdOPsFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOPsFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdOPsFooter.Location = New System.Drawing.Point(4, 664)
        Me.grdOPsFooter.Name = "grdOPsFooter"
        Me.grdOPsFooter.ReferedDataGridView = Me.grdOPs
        Me.grdOPsFooter.Size = New System.Drawing.Size(268, 25)
        Me.grdOPsFooter.SummenLabelText = "Summe"
        Me.grdOPsFooter.SummenLabelVisible = False
        Me.grdOPsFooter.SummenLabelWidht = 44
        Me.grdOPsFooter.TabIndex = 27
        '
        'grdOPs
        '
        Me.grdOPs.AllowUserToAddRows = False
        Me.grdOPs.AllowUserToDeleteRows = False
        Me.grdOPs.AllowUserToOrderColumns = True
        Me.grdOPs.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdOPs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdOPs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOPs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOPs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdOPs.Location = New System.Drawing.Point(4, 38)
        Me.grdOPs.MultiSelect = False
        Me.grdOPs.Name = "grdOPs"
        Me.grdOPs.RowHeadersVisible = False
        Me.grdOPs.RowHeadersWidth = 44
        Me.grdOPs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdOPs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOPs.ShowCellToolTips = False
        Me.grdOPs.Size = New System.Drawing.Size(268, 627)
        Me.grdOPs.EvrovanDGVColsNotInvisible = New String() {"ZuordNr"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn1.Width = 65
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn2.Width = 55
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "KdName"
        EvrovanDataGridViewDefaultColumn3.Width = 83
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn4.Width = 49
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn5.Width = 70
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "RechBetrag"
        EvrovanDataGridViewDefaultColumn6.Visible = False
        EvrovanDataGridViewDefaultColumn6.Width = 70
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn7.Width = 61
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdOPs.EvrovanDGVEditColumns = Nothing
        Me.grdOPs.EvrovanDGVRegistryKey = "Debiuebersicht_grdOps"
        Me.grdOPs.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdOPs.EvrovanDGVStyle = True
        Me.grdOPs.TabIndex = 0
        '
        'btnMenue
        '
        Me.btnMenue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenue.Image = CType(resources.GetObject("btnMenue.Image"), System.Drawing.Image)
        Me.btnMenue.Location = New System.Drawing.Point(220, 9)
        Me.btnMenue.Name = "btnMenue"
        Me.btnMenue.Size = New System.Drawing.Size(26, 24)
        Me.btnMenue.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnMenue.EvrovanClickOnEnter = False
        Me.btnMenue.EvrovanImageKey = "DropDown"
        Me.btnMenue.TabIndex = 19
        Me.btnMenue.UseVisualStyleBackColor = True
        '
        'bNavGrdOPs
        '
        Me.bNavGrdOPs.AddNewItem = Nothing
        Me.bNavGrdOPs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavGrdOPs.AutoSize = False
        Me.bNavGrdOPs.CountItem = Me.BindingNavigatorCountItem
        Me.bNavGrdOPs.CountItemFormat = "{0} Sätze"
        Me.bNavGrdOPs.DeleteItem = Nothing
        Me.bNavGrdOPs.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavGrdOPs.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavGrdOPs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnRefreshData})
        Me.bNavGrdOPs.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavGrdOPs.Location = New System.Drawing.Point(4, 688)
        Me.bNavGrdOPs.MoveFirstItem = Nothing
        Me.bNavGrdOPs.MoveLastItem = Nothing
        Me.bNavGrdOPs.MoveNextItem = Nothing
        Me.bNavGrdOPs.MovePreviousItem = Nothing
        Me.bNavGrdOPs.Name = "bNavGrdOPs"
        Me.bNavGrdOPs.PositionItem = Nothing
        Me.bNavGrdOPs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavGrdOPs.Size = New System.Drawing.Size(268, 25)
        Me.bNavGrdOPs.TabIndex = 19
        Me.bNavGrdOPs.Text = "Terminarten"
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
        'btnRefreshData
        '
        Me.btnRefreshData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshData.Image = My.Resources.Resources.Refresh
        Me.btnRefreshData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshData.Name = "btnRefreshData"
        Me.btnRefreshData.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshData.Text = "Ansicht aktualisieren"
        '
        'txtSuchBegriff
        '
        Me.txtSuchBegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchBegriff.Location = New System.Drawing.Point(5, 12)
        Me.txtSuchBegriff.Name = "txtSuchBegriff"
        Me.txtSuchBegriff.Size = New System.Drawing.Size(214, 20)
        Me.txtSuchBegriff.EvrovanDataBoundProzentBox = False
        Me.txtSuchBegriff.EvrovanFormatEnabled = False
        Me.txtSuchBegriff.EvrovanFormatString = "#,##0.00"
        Me.txtSuchBegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSuchBegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchBegriff.EvrovanOnFocusTextSelected = False
        Me.txtSuchBegriff.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchBegriff.EvrovanProzentText = "0,00000"
        Me.txtSuchBegriff.EvrovanSetDefaultValue = True
        Me.txtSuchBegriff.EvrovanWinContextMenuEnabled = True
        Me.txtSuchBegriff.TabIndex = 16
        '
        'btnMahnungDrucken
        '
        Me.btnMahnungDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMahnungDrucken.AutoSize = True
        Me.btnMahnungDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMahnungDrucken.Location = New System.Drawing.Point(225, 720)
        Me.btnMahnungDrucken.Name = "btnMahnungDrucken"
        Me.btnMahnungDrucken.Size = New System.Drawing.Size(104, 23)
        Me.btnMahnungDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMahnungDrucken.EvrovanClickOnEnter = True
        Me.btnMahnungDrucken.EvrovanImageKey = "Drucken"
        Me.btnMahnungDrucken.TabIndex = 30
        Me.btnMahnungDrucken.Text = "&Mahnung drucken"
        Me.btnMahnungDrucken.UseVisualStyleBackColor = True
        '
        'PanelDebitorDetails
        '
        Me.PanelDebitorDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDebitorDetails.BackColor = System.Drawing.Color.Transparent
        Me.PanelDebitorDetails.Controls.Add(Me.GroupBox5)
        Me.PanelDebitorDetails.Controls.Add(Me.grpSicherheiten)
        Me.PanelDebitorDetails.Controls.Add(Me.grpStatistik)
        Me.PanelDebitorDetails.Controls.Add(Me.GroupBox4)
        Me.PanelDebitorDetails.Location = New System.Drawing.Point(3, 305)
        Me.PanelDebitorDetails.Name = "PanelDebitorDetails"
        Me.PanelDebitorDetails.Size = New System.Drawing.Size(707, 405)
        Me.PanelDebitorDetails.TabIndex = 28
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtExtBemerkung)
        Me.GroupBox5.Location = New System.Drawing.Point(499, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(199, 158)
        Me.GroupBox5.TabIndex = 33
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Externe Bemerkung"
        '
        'txtExtBemerkung
        '
        Me.txtExtBemerkung.Location = New System.Drawing.Point(6, 20)
        Me.txtExtBemerkung.Multiline = True
        Me.txtExtBemerkung.Name = "txtExtBemerkung"
        Me.txtExtBemerkung.Size = New System.Drawing.Size(187, 125)
        Me.txtExtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtExtBemerkung.EvrovanFormatEnabled = False
        Me.txtExtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtExtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtExtBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtExtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtExtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtExtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtExtBemerkung.EvrovanSetDefaultValue = True
        Me.txtExtBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtExtBemerkung.TabIndex = 0
        Me.txtExtBemerkung.TabStop = False
        '
        'grpSicherheiten
        '
        Me.grpSicherheiten.Controls.Add(Me.txtGewährleistung)
        Me.grpSicherheiten.Controls.Add(Me.Label41)
        Me.grpSicherheiten.Controls.Add(Me.txtVertragende)
        Me.grpSicherheiten.Controls.Add(Me.Label38)
        Me.grpSicherheiten.Controls.Add(Me.txtVertragbeginn)
        Me.grpSicherheiten.Controls.Add(Me.Label39)
        Me.grpSicherheiten.Controls.Add(Me.txtBürgschaft)
        Me.grpSicherheiten.Controls.Add(Me.Label40)
        Me.grpSicherheiten.Location = New System.Drawing.Point(252, 6)
        Me.grpSicherheiten.Name = "grpSicherheiten"
        Me.grpSicherheiten.Size = New System.Drawing.Size(241, 158)
        Me.grpSicherheiten.TabIndex = 29
        Me.grpSicherheiten.TabStop = False
        Me.grpSicherheiten.Text = "Gewährleistung/Bürgschafturkunde"
        '
        'txtGewährleistung
        '
        Me.txtGewährleistung.Location = New System.Drawing.Point(100, 47)
        Me.txtGewährleistung.Name = "txtGewährleistung"
        Me.txtGewährleistung.ReadOnly = True
        Me.txtGewährleistung.Size = New System.Drawing.Size(100, 20)
        Me.txtGewährleistung.EvrovanDataBoundProzentBox = False
        Me.txtGewährleistung.EvrovanFormatEnabled = True
        Me.txtGewährleistung.EvrovanFormatString = "#,##0.00"
        Me.txtGewährleistung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGewährleistung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGewährleistung.EvrovanOnFocusTextSelected = False
        Me.txtGewährleistung.EvrovanProzentAusgabeAktivieren = False
        Me.txtGewährleistung.EvrovanProzentText = "0,00000"
        Me.txtGewährleistung.EvrovanSetDefaultValue = True
        Me.txtGewährleistung.EvrovanWinContextMenuEnabled = True
        Me.txtGewährleistung.TabIndex = 41
        Me.txtGewährleistung.TabStop = False
        Me.txtGewährleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(6, 50)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 13)
        Me.Label41.TabIndex = 40
        Me.Label41.Text = "Gewährleistung"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVertragende
        '
        Me.txtVertragende.Location = New System.Drawing.Point(100, 99)
        Me.txtVertragende.Name = "txtVertragende"
        Me.txtVertragende.ReadOnly = True
        Me.txtVertragende.Size = New System.Drawing.Size(100, 20)
        Me.txtVertragende.EvrovanDataBoundProzentBox = False
        Me.txtVertragende.EvrovanFormatEnabled = False
        Me.txtVertragende.EvrovanFormatString = "#,##0.00"
        Me.txtVertragende.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVertragende.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVertragende.EvrovanOnFocusTextSelected = False
        Me.txtVertragende.EvrovanProzentAusgabeAktivieren = False
        Me.txtVertragende.EvrovanProzentText = "0,00000"
        Me.txtVertragende.EvrovanSetDefaultValue = True
        Me.txtVertragende.EvrovanWinContextMenuEnabled = True
        Me.txtVertragende.TabIndex = 39
        Me.txtVertragende.TabStop = False
        Me.txtVertragende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(9, 102)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(85, 13)
        Me.Label38.TabIndex = 38
        Me.Label38.Text = "Vertragende"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVertragbeginn
        '
        Me.txtVertragbeginn.Location = New System.Drawing.Point(100, 73)
        Me.txtVertragbeginn.Name = "txtVertragbeginn"
        Me.txtVertragbeginn.ReadOnly = True
        Me.txtVertragbeginn.Size = New System.Drawing.Size(100, 20)
        Me.txtVertragbeginn.EvrovanDataBoundProzentBox = False
        Me.txtVertragbeginn.EvrovanFormatEnabled = False
        Me.txtVertragbeginn.EvrovanFormatString = "#,##0.00"
        Me.txtVertragbeginn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVertragbeginn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVertragbeginn.EvrovanOnFocusTextSelected = False
        Me.txtVertragbeginn.EvrovanProzentAusgabeAktivieren = False
        Me.txtVertragbeginn.EvrovanProzentText = "0,00000"
        Me.txtVertragbeginn.EvrovanSetDefaultValue = True
        Me.txtVertragbeginn.EvrovanWinContextMenuEnabled = True
        Me.txtVertragbeginn.TabIndex = 37
        Me.txtVertragbeginn.TabStop = False
        Me.txtVertragbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(6, 76)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 17)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Vertragbeginn"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBürgschaft
        '
        Me.txtBürgschaft.Location = New System.Drawing.Point(100, 21)
        Me.txtBürgschaft.Name = "txtBürgschaft"
        Me.txtBürgschaft.ReadOnly = True
        Me.txtBürgschaft.Size = New System.Drawing.Size(100, 20)
        Me.txtBürgschaft.EvrovanDataBoundProzentBox = False
        Me.txtBürgschaft.EvrovanFormatEnabled = True
        Me.txtBürgschaft.EvrovanFormatString = "#,##0.00"
        Me.txtBürgschaft.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBürgschaft.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBürgschaft.EvrovanOnFocusTextSelected = False
        Me.txtBürgschaft.EvrovanProzentAusgabeAktivieren = False
        Me.txtBürgschaft.EvrovanProzentText = "0,00000"
        Me.txtBürgschaft.EvrovanSetDefaultValue = True
        Me.txtBürgschaft.EvrovanWinContextMenuEnabled = True
        Me.txtBürgschaft.TabIndex = 35
        Me.txtBürgschaft.TabStop = False
        Me.txtBürgschaft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(19, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(75, 13)
        Me.Label40.TabIndex = 34
        Me.Label40.Text = "Bürgschaft"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpStatistik
        '
        Me.grpStatistik.Controls.Add(Me.txtFremdleistung)
        Me.grpStatistik.Controls.Add(Me.Label33)
        Me.grpStatistik.Controls.Add(Me.txtSonderwartung)
        Me.grpStatistik.Controls.Add(Me.Label34)
        Me.grpStatistik.Controls.Add(Me.txtWartung)
        Me.grpStatistik.Controls.Add(Me.Label35)
        Me.grpStatistik.Controls.Add(Me.txtLohn)
        Me.grpStatistik.Controls.Add(Me.Label36)
        Me.grpStatistik.Controls.Add(Me.txtMaterial)
        Me.grpStatistik.Controls.Add(Me.Label37)
        Me.grpStatistik.Location = New System.Drawing.Point(10, 6)
        Me.grpStatistik.Name = "grpStatistik"
        Me.grpStatistik.Size = New System.Drawing.Size(236, 158)
        Me.grpStatistik.TabIndex = 28
        Me.grpStatistik.TabStop = False
        Me.grpStatistik.Text = "Statistik (Netto)"
        '
        'txtFremdleistung
        '
        Me.txtFremdleistung.Location = New System.Drawing.Point(82, 102)
        Me.txtFremdleistung.Name = "txtFremdleistung"
        Me.txtFremdleistung.ReadOnly = True
        Me.txtFremdleistung.Size = New System.Drawing.Size(141, 20)
        Me.txtFremdleistung.EvrovanDataBoundProzentBox = False
        Me.txtFremdleistung.EvrovanFormatEnabled = True
        Me.txtFremdleistung.EvrovanFormatString = "#,##0.00"
        Me.txtFremdleistung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFremdleistung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFremdleistung.EvrovanOnFocusTextSelected = False
        Me.txtFremdleistung.EvrovanProzentAusgabeAktivieren = False
        Me.txtFremdleistung.EvrovanProzentText = "0,00000"
        Me.txtFremdleistung.EvrovanSetDefaultValue = True
        Me.txtFremdleistung.EvrovanWinContextMenuEnabled = True
        Me.txtFremdleistung.TabIndex = 29
        Me.txtFremdleistung.TabStop = False
        Me.txtFremdleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(0, 105)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Fremdleistung"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSonderwartung
        '
        Me.txtSonderwartung.Location = New System.Drawing.Point(82, 128)
        Me.txtSonderwartung.Name = "txtSonderwartung"
        Me.txtSonderwartung.ReadOnly = True
        Me.txtSonderwartung.Size = New System.Drawing.Size(141, 20)
        Me.txtSonderwartung.EvrovanDataBoundProzentBox = False
        Me.txtSonderwartung.EvrovanFormatEnabled = True
        Me.txtSonderwartung.EvrovanFormatString = "#,##0.00"
        Me.txtSonderwartung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSonderwartung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSonderwartung.EvrovanOnFocusTextSelected = False
        Me.txtSonderwartung.EvrovanProzentAusgabeAktivieren = False
        Me.txtSonderwartung.EvrovanProzentText = "0,00000"
        Me.txtSonderwartung.EvrovanSetDefaultValue = True
        Me.txtSonderwartung.EvrovanWinContextMenuEnabled = True
        Me.txtSonderwartung.TabIndex = 27
        Me.txtSonderwartung.TabStop = False
        Me.txtSonderwartung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSonderwartung.Visible = False
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(7, 131)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Sonderwrtg."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label34.Visible = False
        '
        'txtWartung
        '
        Me.txtWartung.Location = New System.Drawing.Point(82, 73)
        Me.txtWartung.Name = "txtWartung"
        Me.txtWartung.ReadOnly = True
        Me.txtWartung.Size = New System.Drawing.Size(141, 20)
        Me.txtWartung.EvrovanDataBoundProzentBox = False
        Me.txtWartung.EvrovanFormatEnabled = True
        Me.txtWartung.EvrovanFormatString = "#,##0.00"
        Me.txtWartung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtWartung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtWartung.EvrovanOnFocusTextSelected = False
        Me.txtWartung.EvrovanProzentAusgabeAktivieren = False
        Me.txtWartung.EvrovanProzentText = "0,00000"
        Me.txtWartung.EvrovanSetDefaultValue = True
        Me.txtWartung.EvrovanWinContextMenuEnabled = True
        Me.txtWartung.TabIndex = 25
        Me.txtWartung.TabStop = False
        Me.txtWartung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(15, 76)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 17)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "Wartung"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLohn
        '
        Me.txtLohn.Location = New System.Drawing.Point(82, 47)
        Me.txtLohn.Name = "txtLohn"
        Me.txtLohn.ReadOnly = True
        Me.txtLohn.Size = New System.Drawing.Size(141, 20)
        Me.txtLohn.EvrovanDataBoundProzentBox = False
        Me.txtLohn.EvrovanFormatEnabled = True
        Me.txtLohn.EvrovanFormatString = "#,##0.00"
        Me.txtLohn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLohn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLohn.EvrovanOnFocusTextSelected = False
        Me.txtLohn.EvrovanProzentAusgabeAktivieren = False
        Me.txtLohn.EvrovanProzentText = "0,00000"
        Me.txtLohn.EvrovanSetDefaultValue = True
        Me.txtLohn.EvrovanWinContextMenuEnabled = True
        Me.txtLohn.TabIndex = 23
        Me.txtLohn.TabStop = False
        Me.txtLohn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(24, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 13)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "Lohn"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMaterial
        '
        Me.txtMaterial.Location = New System.Drawing.Point(82, 21)
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.ReadOnly = True
        Me.txtMaterial.Size = New System.Drawing.Size(141, 20)
        Me.txtMaterial.EvrovanDataBoundProzentBox = False
        Me.txtMaterial.EvrovanFormatEnabled = True
        Me.txtMaterial.EvrovanFormatString = "#,##0.00"
        Me.txtMaterial.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMaterial.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMaterial.EvrovanOnFocusTextSelected = False
        Me.txtMaterial.EvrovanProzentAusgabeAktivieren = False
        Me.txtMaterial.EvrovanProzentText = "0,00000"
        Me.txtMaterial.EvrovanSetDefaultValue = True
        Me.txtMaterial.EvrovanWinContextMenuEnabled = True
        Me.txtMaterial.TabIndex = 21
        Me.txtMaterial.TabStop = False
        Me.txtMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(15, 24)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 13)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "Material"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.grdBuchungen)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 167)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(690, 235)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Buchungen"
        '
        'grdBuchungen
        '
        Me.grdBuchungen.AllowUserToAddRows = False
        Me.grdBuchungen.AllowUserToDeleteRows = False
        Me.grdBuchungen.AllowUserToOrderColumns = True
        Me.grdBuchungen.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdBuchungen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdBuchungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBuchungen.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBuchungen.Location = New System.Drawing.Point(7, 19)
        Me.grdBuchungen.Name = "grdBuchungen"
        Me.grdBuchungen.RowHeadersVisible = False
        Me.grdBuchungen.RowTemplate.Height = 18
        Me.grdBuchungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBuchungen.ShowCellToolTips = False
        Me.grdBuchungen.Size = New System.Drawing.Size(677, 210)
        Me.grdBuchungen.EvrovanDGVColsNotInvisible = New String() {"ID"}
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn8.Width = 70
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn9.Width = 70
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn10.Width = 70
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Datum"
        EvrovanDataGridViewDefaultColumn11.Width = 69
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "S/H"
        EvrovanDataGridViewDefaultColumn12.Width = 33
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Betrag"
        EvrovanDataGridViewDefaultColumn13.Width = 74
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "FiBu Konto"
        EvrovanDataGridViewDefaultColumn14.Width = 99
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Konto intern"
        EvrovanDataGridViewDefaultColumn15.Width = 102
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn16.Width = 188
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "FiBuGebucht"
        EvrovanDataGridViewDefaultColumn17.Width = 75
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "KST"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn18.Width = 69
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdBuchungen.EvrovanDGVEditColumns = Nothing
        Me.grdBuchungen.EvrovanDGVRegistryKey = "Debiuebersicht_grdBuchungen"
        Me.grdBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdBuchungen.EvrovanEnableSystemContextMenu = False
        Me.grdBuchungen.TabIndex = 0
        '
        'grpBetraege
        '
        Me.grpBetraege.Controls.Add(Me.lblGoBD)
        Me.grpBetraege.Controls.Add(Me.txtRechBetragNetto)
        Me.grpBetraege.Controls.Add(Me.Label46)
        Me.grpBetraege.Controls.Add(Me.txtGewährleist)
        Me.grpBetraege.Controls.Add(Me.Label19)
        Me.grpBetraege.Controls.Add(Me.txtSicherheit)
        Me.grpBetraege.Controls.Add(Me.Label20)
        Me.grpBetraege.Controls.Add(Me.txtMahngebühr)
        Me.grpBetraege.Controls.Add(Me.Label15)
        Me.grpBetraege.Controls.Add(Me.Label31)
        Me.grpBetraege.Controls.Add(Me.Label30)
        Me.grpBetraege.Controls.Add(Me.txtOPBetrag)
        Me.grpBetraege.Controls.Add(Me.Label29)
        Me.grpBetraege.Controls.Add(Me.txtZahlbetrag)
        Me.grpBetraege.Controls.Add(Me.Label28)
        Me.grpBetraege.Controls.Add(Me.txtGutschrift)
        Me.grpBetraege.Controls.Add(Me.Label27)
        Me.grpBetraege.Controls.Add(Me.txtMinderung)
        Me.grpBetraege.Controls.Add(Me.Label26)
        Me.grpBetraege.Controls.Add(Me.txtSkonto)
        Me.grpBetraege.Controls.Add(Me.Label25)
        Me.grpBetraege.Controls.Add(Me.txtRechBetrag)
        Me.grpBetraege.Controls.Add(Me.Label24)
        Me.grpBetraege.Location = New System.Drawing.Point(502, 12)
        Me.grpBetraege.Name = "grpBetraege"
        Me.grpBetraege.Size = New System.Drawing.Size(199, 290)
        Me.grpBetraege.TabIndex = 2
        Me.grpBetraege.TabStop = False
        Me.grpBetraege.Text = "Beträge"
        '
        'txtRechBetragNetto
        '
        Me.txtRechBetragNetto.Location = New System.Drawing.Point(91, 19)
        Me.txtRechBetragNetto.Name = "txtRechBetragNetto"
        Me.txtRechBetragNetto.ReadOnly = True
        Me.txtRechBetragNetto.Size = New System.Drawing.Size(100, 20)
        Me.txtRechBetragNetto.EvrovanDataBoundProzentBox = False
        Me.txtRechBetragNetto.EvrovanFormatEnabled = True
        Me.txtRechBetragNetto.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetragNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechBetragNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetragNetto.EvrovanOnFocusTextSelected = False
        Me.txtRechBetragNetto.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetragNetto.EvrovanProzentText = "0,00000"
        Me.txtRechBetragNetto.EvrovanSetDefaultValue = True
        Me.txtRechBetragNetto.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetragNetto.TabIndex = 21
        Me.txtRechBetragNetto.TabStop = False
        Me.txtRechBetragNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(15, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 18)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Nettobetrag"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGewährleist
        '
        Me.txtGewährleist.Location = New System.Drawing.Point(91, 202)
        Me.txtGewährleist.Name = "txtGewährleist"
        Me.txtGewährleist.ReadOnly = True
        Me.txtGewährleist.Size = New System.Drawing.Size(100, 20)
        Me.txtGewährleist.EvrovanDataBoundProzentBox = False
        Me.txtGewährleist.EvrovanFormatEnabled = True
        Me.txtGewährleist.EvrovanFormatString = "#,##0.00"
        Me.txtGewährleist.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGewährleist.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGewährleist.EvrovanOnFocusTextSelected = False
        Me.txtGewährleist.EvrovanProzentAusgabeAktivieren = False
        Me.txtGewährleist.EvrovanProzentText = "0,00000"
        Me.txtGewährleist.EvrovanSetDefaultValue = True
        Me.txtGewährleist.EvrovanWinContextMenuEnabled = True
        Me.txtGewährleist.TabIndex = 19
        Me.txtGewährleist.TabStop = False
        Me.txtGewährleist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(9, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "- Gewährlst."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSicherheit
        '
        Me.txtSicherheit.Location = New System.Drawing.Point(91, 176)
        Me.txtSicherheit.Name = "txtSicherheit"
        Me.txtSicherheit.ReadOnly = True
        Me.txtSicherheit.Size = New System.Drawing.Size(100, 20)
        Me.txtSicherheit.EvrovanDataBoundProzentBox = False
        Me.txtSicherheit.EvrovanFormatEnabled = True
        Me.txtSicherheit.EvrovanFormatString = "#,##0.00"
        Me.txtSicherheit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSicherheit.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSicherheit.EvrovanOnFocusTextSelected = False
        Me.txtSicherheit.EvrovanProzentAusgabeAktivieren = False
        Me.txtSicherheit.EvrovanProzentText = "0,00000"
        Me.txtSicherheit.EvrovanSetDefaultValue = True
        Me.txtSicherheit.EvrovanWinContextMenuEnabled = True
        Me.txtSicherheit.TabIndex = 17
        Me.txtSicherheit.TabStop = False
        Me.txtSicherheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 179)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 17)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "- Sicherheit"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMahngebühr
        '
        Me.txtMahngebühr.Location = New System.Drawing.Point(91, 74)
        Me.txtMahngebühr.Name = "txtMahngebühr"
        Me.txtMahngebühr.ReadOnly = True
        Me.txtMahngebühr.Size = New System.Drawing.Size(100, 20)
        Me.txtMahngebühr.EvrovanDataBoundProzentBox = False
        Me.txtMahngebühr.EvrovanFormatEnabled = True
        Me.txtMahngebühr.EvrovanFormatString = "#,##0.00"
        Me.txtMahngebühr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMahngebühr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMahngebühr.EvrovanOnFocusTextSelected = False
        Me.txtMahngebühr.EvrovanProzentAusgabeAktivieren = False
        Me.txtMahngebühr.EvrovanProzentText = "0,00000"
        Me.txtMahngebühr.EvrovanSetDefaultValue = True
        Me.txtMahngebühr.EvrovanWinContextMenuEnabled = True
        Me.txtMahngebühr.TabIndex = 15
        Me.txtMahngebühr.TabStop = False
        Me.txtMahngebühr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 17)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "+ Mahngebühr"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label31.Location = New System.Drawing.Point(9, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(183, 1)
        Me.Label31.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(9, 250)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(183, 1)
        Me.Label30.TabIndex = 12
        '
        'txtOPBetrag
        '
        Me.txtOPBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPBetrag.Location = New System.Drawing.Point(91, 254)
        Me.txtOPBetrag.Name = "txtOPBetrag"
        Me.txtOPBetrag.ReadOnly = True
        Me.txtOPBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtOPBetrag.EvrovanDataBoundProzentBox = False
        Me.txtOPBetrag.EvrovanFormatEnabled = True
        Me.txtOPBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtOPBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOPBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOPBetrag.EvrovanOnFocusTextSelected = False
        Me.txtOPBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtOPBetrag.EvrovanProzentText = "0,00000"
        Me.txtOPBetrag.EvrovanSetDefaultValue = True
        Me.txtOPBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtOPBetrag.TabIndex = 11
        Me.txtOPBetrag.TabStop = False
        Me.txtOPBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(18, 257)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "OP-Betrag"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlbetrag
        '
        Me.txtZahlbetrag.Location = New System.Drawing.Point(91, 228)
        Me.txtZahlbetrag.Name = "txtZahlbetrag"
        Me.txtZahlbetrag.ReadOnly = True
        Me.txtZahlbetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtZahlbetrag.EvrovanDataBoundProzentBox = False
        Me.txtZahlbetrag.EvrovanFormatEnabled = True
        Me.txtZahlbetrag.EvrovanFormatString = "#,##0.00"
        Me.txtZahlbetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlbetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlbetrag.EvrovanOnFocusTextSelected = False
        Me.txtZahlbetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlbetrag.EvrovanProzentText = "0,00000"
        Me.txtZahlbetrag.EvrovanSetDefaultValue = True
        Me.txtZahlbetrag.EvrovanWinContextMenuEnabled = True
        Me.txtZahlbetrag.TabIndex = 9
        Me.txtZahlbetrag.TabStop = False
        Me.txtZahlbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(9, 231)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "- Zahlbetrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(91, 150)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(100, 20)
        Me.txtGutschrift.EvrovanDataBoundProzentBox = False
        Me.txtGutschrift.EvrovanFormatEnabled = True
        Me.txtGutschrift.EvrovanFormatString = "#,##0.00"
        Me.txtGutschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGutschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGutschrift.EvrovanOnFocusTextSelected = False
        Me.txtGutschrift.EvrovanProzentAusgabeAktivieren = False
        Me.txtGutschrift.EvrovanProzentText = "0,00000"
        Me.txtGutschrift.EvrovanSetDefaultValue = True
        Me.txtGutschrift.EvrovanWinContextMenuEnabled = True
        Me.txtGutschrift.TabIndex = 7
        Me.txtGutschrift.TabStop = False
        Me.txtGutschrift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 153)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "- Gutschrift"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMinderung
        '
        Me.txtMinderung.Location = New System.Drawing.Point(91, 124)
        Me.txtMinderung.Name = "txtMinderung"
        Me.txtMinderung.ReadOnly = True
        Me.txtMinderung.Size = New System.Drawing.Size(100, 20)
        Me.txtMinderung.EvrovanDataBoundProzentBox = False
        Me.txtMinderung.EvrovanFormatEnabled = True
        Me.txtMinderung.EvrovanFormatString = "#,##0.00"
        Me.txtMinderung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMinderung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinderung.EvrovanOnFocusTextSelected = False
        Me.txtMinderung.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinderung.EvrovanProzentText = "0,00000"
        Me.txtMinderung.EvrovanSetDefaultValue = True
        Me.txtMinderung.EvrovanWinContextMenuEnabled = True
        Me.txtMinderung.TabIndex = 5
        Me.txtMinderung.TabStop = False
        Me.txtMinderung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 127)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "- Minderung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(91, 98)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.ReadOnly = True
        Me.txtSkonto.Size = New System.Drawing.Size(100, 20)
        Me.txtSkonto.EvrovanDataBoundProzentBox = False
        Me.txtSkonto.EvrovanFormatEnabled = True
        Me.txtSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkonto.EvrovanOnFocusTextSelected = False
        Me.txtSkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkonto.EvrovanProzentText = "0,00000"
        Me.txtSkonto.EvrovanSetDefaultValue = True
        Me.txtSkonto.EvrovanWinContextMenuEnabled = True
        Me.txtSkonto.TabIndex = 3
        Me.txtSkonto.TabStop = False
        Me.txtSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(9, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "- Skonto"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRechBetrag
        '
        Me.txtRechBetrag.Location = New System.Drawing.Point(91, 51)
        Me.txtRechBetrag.Name = "txtRechBetrag"
        Me.txtRechBetrag.ReadOnly = True
        Me.txtRechBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtRechBetrag.EvrovanDataBoundProzentBox = False
        Me.txtRechBetrag.EvrovanFormatEnabled = True
        Me.txtRechBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetrag.EvrovanOnFocusTextSelected = False
        Me.txtRechBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetrag.EvrovanProzentText = "0,00000"
        Me.txtRechBetrag.EvrovanSetDefaultValue = True
        Me.txtRechBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetrag.TabIndex = 1
        Me.txtRechBetrag.TabStop = False
        Me.txtRechBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(15, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Bruttobetrag"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtMahnstufe)
        Me.GroupBox2.Controls.Add(Me.lblMS)
        Me.GroupBox2.Controls.Add(Me.txtFälligAm)
        Me.GroupBox2.Controls.Add(Me.cmbDruckWährung)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cmbSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.cmbMwStSatz)
        Me.GroupBox2.Controls.Add(Me.cmbKST)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtSkontozielDatum)
        Me.GroupBox2.Controls.Add(Me.txtSkontoziel)
        Me.GroupBox2.Controls.Add(Me.txtZahlzielDatum)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtZahlziel)
        Me.GroupBox2.Controls.Add(Me.txtRechDatum)
        Me.GroupBox2.Controls.Add(Me.txtVorgNr)
        Me.GroupBox2.Controls.Add(Me.txtRechNr)
        Me.GroupBox2.Location = New System.Drawing.Point(255, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(241, 290)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daten"
        '
        'lblMS
        '
        Me.lblMS.Location = New System.Drawing.Point(168, 257)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(27, 18)
        Me.lblMS.TabIndex = 32
        Me.lblMS.Text = "MS"
        Me.lblMS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFälligAm
        '
        Me.txtFälligAm.Location = New System.Drawing.Point(100, 149)
        Me.txtFälligAm.Name = "txtFälligAm"
        Me.txtFälligAm.Size = New System.Drawing.Size(135, 20)
        Me.txtFälligAm.EvrovanDatumEingabe = True
        Me.txtFälligAm.EvrovanUhrzeitEingabe = True
        Me.txtFälligAm.TabIndex = 29
        '
        'cmbDruckWährung
        '
        Me.cmbDruckWährung.FormattingEnabled = True
        Me.cmbDruckWährung.Location = New System.Drawing.Point(100, 254)
        Me.cmbDruckWährung.MaxLength = 10
        Me.cmbDruckWährung.Name = "cmbDruckWährung"
        Me.cmbDruckWährung.Size = New System.Drawing.Size(61, 21)
        Me.cmbDruckWährung.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(24, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Fällig am"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(9, 257)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 18)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "Druckwährung"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(167, 230)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "%"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 178)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Sachbearbeiter"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(44, 230)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "MwSt."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(100, 175)
        Me.cmbSachbearbeiter.MaxLength = 50
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(135, 21)
        Me.cmbSachbearbeiter.TabIndex = 10
        '
        'cmbMwStSatz
        '
        Me.cmbMwStSatz.FormattingEnabled = True
        Me.cmbMwStSatz.Location = New System.Drawing.Point(100, 227)
        Me.cmbMwStSatz.Name = "cmbMwStSatz"
        Me.cmbMwStSatz.Size = New System.Drawing.Size(61, 21)
        Me.cmbMwStSatz.TabIndex = 12
        '
        'cmbKST
        '
        Me.cmbKST.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbKST.ArrowColor = System.Drawing.Color.Black
        Me.cmbKST.BindedControl = Nothing
        Me.cmbKST.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.NormalBorder
        Me.cmbKST.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbKST.ColumnNum = 4
        Me.cmbKST.ColumnWidth = "120; 40;100;120"
        Me.cmbKST.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbKST.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbKST.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbKST.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbKST.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbKST.DisplayMember = "Text"
        Me.cmbKST.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbKST.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbKST.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbKST.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.MatchCaseInsensitive
        Me.cmbKST.DropDownWidth = 400
        Me.cmbKST.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbKST.GridLineHorizontal = True
        Me.cmbKST.GridLineVertical = True
        Me.cmbKST.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.StaticoInformation
        Me.cmbKST.Location = New System.Drawing.Point(100, 200)
        Me.cmbKST.ManagingFastMouseMoving = True
        Me.cmbKST.ManagingFastMouseMovingInterval = 30
        Me.cmbKST.MaxLength = 50
        Me.cmbKST.Name = "cmbKST"
        Me.cmbKST.SelectedItem = Nothing
        Me.cmbKST.SelectedValue = Nothing
        Me.cmbKST.Size = New System.Drawing.Size(100, 21)
        Me.cmbKST.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(41, 204)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 17)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "KST"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontozielDatum
        '
        Me.txtSkontozielDatum.Location = New System.Drawing.Point(146, 123)
        Me.txtSkontozielDatum.Name = "txtSkontozielDatum"
        Me.txtSkontozielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtSkontozielDatum.EvrovanDatumEingabe = True
        Me.txtSkontozielDatum.EvrovanUhrzeitEingabe = True
        Me.txtSkontozielDatum.TabIndex = 51
        '
        'txtSkontoziel
        '
        Me.txtSkontoziel.Location = New System.Drawing.Point(100, 123)
        Me.txtSkontoziel.Name = "txtSkontoziel"
        Me.txtSkontoziel.Size = New System.Drawing.Size(40, 20)
        Me.txtSkontoziel.EvrovanDataBoundProzentBox = False
        Me.txtSkontoziel.EvrovanFormatEnabled = False
        Me.txtSkontoziel.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoziel.EvrovanOnFocusTextSelected = False
        Me.txtSkontoziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoziel.EvrovanProzentText = "0,00000"
        Me.txtSkontoziel.EvrovanSetDefaultValue = True
        Me.txtSkontoziel.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoziel.TabIndex = 7
        Me.txtSkontoziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZahlzielDatum
        '
        Me.txtZahlzielDatum.Location = New System.Drawing.Point(146, 97)
        Me.txtZahlzielDatum.Name = "txtZahlzielDatum"
        Me.txtZahlzielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtZahlzielDatum.EvrovanDatumEingabe = True
        Me.txtZahlzielDatum.EvrovanUhrzeitEingabe = True
        Me.txtZahlzielDatum.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(22, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Skontoziel"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(19, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Zahlungsziel"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(22, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "RechDatum"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(27, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "VorgNr"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(30, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "RechNr"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlziel
        '
        Me.txtZahlziel.Location = New System.Drawing.Point(100, 97)
        Me.txtZahlziel.Name = "txtZahlziel"
        Me.txtZahlziel.Size = New System.Drawing.Size(40, 20)
        Me.txtZahlziel.EvrovanDataBoundProzentBox = False
        Me.txtZahlziel.EvrovanFormatEnabled = False
        Me.txtZahlziel.EvrovanFormatString = "#,##0.00"
        Me.txtZahlziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlziel.EvrovanOnFocusTextSelected = False
        Me.txtZahlziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlziel.EvrovanProzentText = "0,00000"
        Me.txtZahlziel.EvrovanSetDefaultValue = True
        Me.txtZahlziel.EvrovanWinContextMenuEnabled = True
        Me.txtZahlziel.TabIndex = 6
        Me.txtZahlziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRechDatum
        '
        Me.txtRechDatum.Location = New System.Drawing.Point(100, 71)
        Me.txtRechDatum.Name = "txtRechDatum"
        Me.txtRechDatum.Size = New System.Drawing.Size(135, 20)
        Me.txtRechDatum.EvrovanDatumEingabe = True
        Me.txtRechDatum.EvrovanUhrzeitEingabe = True
        Me.txtRechDatum.TabIndex = 4
        '
        'txtVorgNr
        '
        Me.txtVorgNr.Location = New System.Drawing.Point(100, 45)
        Me.txtVorgNr.MaxLength = 10
        Me.txtVorgNr.Name = "txtVorgNr"
        Me.txtVorgNr.Size = New System.Drawing.Size(100, 20)
        Me.txtVorgNr.EvrovanDataBoundProzentBox = False
        Me.txtVorgNr.EvrovanFormatEnabled = False
        Me.txtVorgNr.EvrovanFormatString = "#,##0.00"
        Me.txtVorgNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorgNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgNr.EvrovanOnFocusTextSelected = False
        Me.txtVorgNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgNr.EvrovanProzentText = "0,00000"
        Me.txtVorgNr.EvrovanSetDefaultValue = True
        Me.txtVorgNr.EvrovanWinContextMenuEnabled = True
        Me.txtVorgNr.TabIndex = 3
        '
        'txtRechNr
        '
        Me.txtRechNr.Location = New System.Drawing.Point(100, 19)
        Me.txtRechNr.MaxLength = 10
        Me.txtRechNr.Name = "txtRechNr"
        Me.txtRechNr.Size = New System.Drawing.Size(100, 20)
        Me.txtRechNr.EvrovanDataBoundProzentBox = False
        Me.txtRechNr.EvrovanFormatEnabled = False
        Me.txtRechNr.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr.EvrovanOnFocusTextSelected = False
        Me.txtRechNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr.EvrovanProzentText = "0,00000"
        Me.txtRechNr.EvrovanSetDefaultValue = True
        Me.txtRechNr.EvrovanWinContextMenuEnabled = True
        Me.txtRechNr.TabIndex = 2
        '
        'GroupBoxKunde
        '
        Me.GroupBoxKunde.Controls.Add(Me.Label44)
        Me.GroupBoxKunde.Controls.Add(Me.Label45)
        Me.GroupBoxKunde.Controls.Add(Me.txtBIC)
        Me.GroupBoxKunde.Controls.Add(Me.txtIBAN)
        Me.GroupBoxKunde.Controls.Add(Me.chkMahnen)
        Me.GroupBoxKunde.Controls.Add(Me.Label42)
        Me.GroupBoxKunde.Controls.Add(Me.btnKunde)
        Me.GroupBoxKunde.Controls.Add(Me.txtFiBuKonto)
        Me.GroupBoxKunde.Controls.Add(Me.chkBankeinzug)
        Me.GroupBoxKunde.Controls.Add(Me.Label17)
        Me.GroupBoxKunde.Controls.Add(Me.Label8)
        Me.GroupBoxKunde.Controls.Add(Me.Label7)
        Me.GroupBoxKunde.Controls.Add(Me.Label16)
        Me.GroupBoxKunde.Controls.Add(Me.Label6)
        Me.GroupBoxKunde.Controls.Add(Me.Label5)
        Me.GroupBoxKunde.Controls.Add(Me.Label4)
        Me.GroupBoxKunde.Controls.Add(Me.Label3)
        Me.GroupBoxKunde.Controls.Add(Me.Label2)
        Me.GroupBoxKunde.Controls.Add(Me.Label1)
        Me.GroupBoxKunde.Controls.Add(Me.txtBankKontoNr)
        Me.GroupBoxKunde.Controls.Add(Me.txtBLZ)
        Me.GroupBoxKunde.Controls.Add(Me.txtBank)
        Me.GroupBoxKunde.Controls.Add(Me.txtOrt)
        Me.GroupBoxKunde.Controls.Add(Me.txtStraße)
        Me.GroupBoxKunde.Controls.Add(Me.txtName2)
        Me.GroupBoxKunde.Controls.Add(Me.txtName1)
        Me.GroupBoxKunde.Controls.Add(Me.txtKdNr)
        Me.GroupBoxKunde.Location = New System.Drawing.Point(13, 12)
        Me.GroupBoxKunde.Name = "GroupBoxKunde"
        Me.GroupBoxKunde.Size = New System.Drawing.Size(236, 290)
        Me.GroupBoxKunde.TabIndex = 0
        Me.GroupBoxKunde.TabStop = False
        Me.GroupBoxKunde.Text = "Kunde"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(24, 204)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(43, 17)
        Me.Label44.TabIndex = 24
        Me.Label44.Tag = "KundeBankSEPA"
        Me.Label44.Text = "BIC"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label44.Visible = False
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(18, 178)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(49, 13)
        Me.Label45.TabIndex = 23
        Me.Label45.Tag = "KundeBankSEPA"
        Me.Label45.Text = "IBAN"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label45.Visible = False
        '
        'txtBIC
        '
        Me.txtBIC.Location = New System.Drawing.Point(73, 201)
        Me.txtBIC.Name = "txtBIC"
        Me.txtBIC.ReadOnly = True
        Me.txtBIC.Size = New System.Drawing.Size(150, 20)
        Me.txtBIC.EvrovanDataBoundProzentBox = False
        Me.txtBIC.EvrovanFormatEnabled = False
        Me.txtBIC.EvrovanFormatString = "#,##0.00"
        Me.txtBIC.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBIC.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBIC.EvrovanOnFocusTextSelected = False
        Me.txtBIC.EvrovanProzentAusgabeAktivieren = False
        Me.txtBIC.EvrovanProzentText = "0,00000"
        Me.txtBIC.EvrovanSetDefaultValue = True
        Me.txtBIC.EvrovanWinContextMenuEnabled = True
        Me.txtBIC.TabIndex = 22
        Me.txtBIC.TabStop = False
        Me.txtBIC.Tag = "KundeBankSEPA"
        Me.txtBIC.Visible = False
        '
        'txtIBAN
        '
        Me.txtIBAN.Location = New System.Drawing.Point(73, 175)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.ReadOnly = True
        Me.txtIBAN.Size = New System.Drawing.Size(150, 20)
        Me.txtIBAN.EvrovanDataBoundProzentBox = False
        Me.txtIBAN.EvrovanFormatEnabled = False
        Me.txtIBAN.EvrovanFormatString = "#,##0.00"
        Me.txtIBAN.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtIBAN.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIBAN.EvrovanOnFocusTextSelected = False
        Me.txtIBAN.EvrovanProzentAusgabeAktivieren = False
        Me.txtIBAN.EvrovanProzentText = "0,00000"
        Me.txtIBAN.EvrovanSetDefaultValue = True
        Me.txtIBAN.EvrovanWinContextMenuEnabled = True
        Me.txtIBAN.TabIndex = 21
        Me.txtIBAN.TabStop = False
        Me.txtIBAN.Tag = "KundeBankSEPA"
        Me.txtIBAN.Visible = False
        '
        'chkMahnen
        '
        Me.chkMahnen.AutoSize = True
        Me.chkMahnen.Location = New System.Drawing.Point(73, 248)
        Me.chkMahnen.Name = "chkMahnen"
        Me.chkMahnen.Size = New System.Drawing.Size(15, 14)
        Me.chkMahnen.TabIndex = 20
        Me.chkMahnen.TabStop = False
        Me.chkMahnen.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(7, 248)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 14)
        Me.Label42.TabIndex = 19
        Me.Label42.Text = "Mahnen"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFiBuKonto
        '
        Me.txtFiBuKonto.Location = New System.Drawing.Point(73, 266)
        Me.txtFiBuKonto.MaxLength = 12
        Me.txtFiBuKonto.Name = "txtFiBuKonto"
        Me.txtFiBuKonto.Size = New System.Drawing.Size(81, 20)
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
        Me.txtFiBuKonto.TabIndex = 1
        '
        'chkBankeinzug
        '
        Me.chkBankeinzug.AutoSize = True
        Me.chkBankeinzug.Location = New System.Drawing.Point(73, 228)
        Me.chkBankeinzug.Name = "chkBankeinzug"
        Me.chkBankeinzug.Size = New System.Drawing.Size(15, 14)
        Me.chkBankeinzug.TabIndex = 17
        Me.chkBankeinzug.TabStop = False
        Me.chkBankeinzug.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(2, 269)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 17)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "FiBu-Konto"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Tag = "KundeBank"
        Me.Label8.Text = "KontoNr"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Tag = "KundeBank"
        Me.Label7.Text = "BLZ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 228)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Bankeinzug"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Tag = ""
        Me.Label6.Text = "Bank"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "PLZ/Ort"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Straße"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Name2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Name1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "KdNr"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBankKontoNr
        '
        Me.txtBankKontoNr.Location = New System.Drawing.Point(73, 201)
        Me.txtBankKontoNr.Name = "txtBankKontoNr"
        Me.txtBankKontoNr.ReadOnly = True
        Me.txtBankKontoNr.Size = New System.Drawing.Size(150, 20)
        Me.txtBankKontoNr.EvrovanDataBoundProzentBox = False
        Me.txtBankKontoNr.EvrovanFormatEnabled = False
        Me.txtBankKontoNr.EvrovanFormatString = "#,##0.00"
        Me.txtBankKontoNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankKontoNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankKontoNr.EvrovanOnFocusTextSelected = False
        Me.txtBankKontoNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankKontoNr.EvrovanProzentText = "0,00000"
        Me.txtBankKontoNr.EvrovanSetDefaultValue = True
        Me.txtBankKontoNr.EvrovanWinContextMenuEnabled = True
        Me.txtBankKontoNr.TabIndex = 8
        Me.txtBankKontoNr.TabStop = False
        Me.txtBankKontoNr.Tag = "KundeBank"
        '
        'txtBLZ
        '
        Me.txtBLZ.Location = New System.Drawing.Point(73, 175)
        Me.txtBLZ.Name = "txtBLZ"
        Me.txtBLZ.ReadOnly = True
        Me.txtBLZ.Size = New System.Drawing.Size(150, 20)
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
        Me.txtBLZ.TabIndex = 7
        Me.txtBLZ.TabStop = False
        Me.txtBLZ.Tag = "KundeBank"
        '
        'txtBank
        '
        Me.txtBank.Location = New System.Drawing.Point(73, 149)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.ReadOnly = True
        Me.txtBank.Size = New System.Drawing.Size(150, 20)
        Me.txtBank.EvrovanDataBoundProzentBox = False
        Me.txtBank.EvrovanFormatEnabled = False
        Me.txtBank.EvrovanFormatString = "#,##0.00"
        Me.txtBank.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBank.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBank.EvrovanOnFocusTextSelected = False
        Me.txtBank.EvrovanProzentAusgabeAktivieren = False
        Me.txtBank.EvrovanProzentText = "0,00000"
        Me.txtBank.EvrovanSetDefaultValue = True
        Me.txtBank.EvrovanWinContextMenuEnabled = True
        Me.txtBank.TabIndex = 6
        Me.txtBank.TabStop = False
        Me.txtBank.Tag = ""
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(73, 123)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.ReadOnly = True
        Me.txtOrt.Size = New System.Drawing.Size(150, 20)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanSetDefaultValue = True
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        Me.txtOrt.TabIndex = 5
        Me.txtOrt.TabStop = False
        '
        'txtStraße
        '
        Me.txtStraße.Location = New System.Drawing.Point(73, 97)
        Me.txtStraße.Name = "txtStraße"
        Me.txtStraße.ReadOnly = True
        Me.txtStraße.Size = New System.Drawing.Size(150, 20)
        Me.txtStraße.EvrovanDataBoundProzentBox = False
        Me.txtStraße.EvrovanFormatEnabled = False
        Me.txtStraße.EvrovanFormatString = "#,##0.00"
        Me.txtStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStraße.EvrovanOnFocusTextSelected = False
        Me.txtStraße.EvrovanProzentAusgabeAktivieren = False
        Me.txtStraße.EvrovanProzentText = "0,00000"
        Me.txtStraße.EvrovanSetDefaultValue = True
        Me.txtStraße.EvrovanWinContextMenuEnabled = True
        Me.txtStraße.TabIndex = 4
        Me.txtStraße.TabStop = False
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(73, 71)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.ReadOnly = True
        Me.txtName2.Size = New System.Drawing.Size(150, 20)
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = True
        Me.txtName2.TabIndex = 3
        Me.txtName2.TabStop = False
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(73, 45)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.ReadOnly = True
        Me.txtName1.Size = New System.Drawing.Size(150, 20)
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        Me.txtName1.TabIndex = 2
        Me.txtName1.TabStop = False
        '
        'txtKdNr
        '
        Me.txtKdNr.Location = New System.Drawing.Point(73, 19)
        Me.txtKdNr.Name = "txtKdNr"
        Me.txtKdNr.Size = New System.Drawing.Size(81, 20)
        Me.txtKdNr.EvrovanDataBoundProzentBox = False
        Me.txtKdNr.EvrovanFormatEnabled = False
        Me.txtKdNr.EvrovanFormatString = "#,##0.00"
        Me.txtKdNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKdNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKdNr.EvrovanOnFocusTextSelected = False
        Me.txtKdNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtKdNr.EvrovanProzentText = "0,00000"
        Me.txtKdNr.EvrovanSetDefaultValue = True
        Me.txtKdNr.EvrovanWinContextMenuEnabled = True
        Me.txtKdNr.TabIndex = 0
        '
        'FormHolderBuchen
        '
        Me.FormHolderBuchen.Location = New System.Drawing.Point(10, 308)
        Me.FormHolderBuchen.Name = "FormHolderBuchen"
        Me.FormHolderBuchen.Size = New System.Drawing.Size(683, 398)
        Me.FormHolderBuchen.SubForm = Nothing
        Me.FormHolderBuchen.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderBuchen.SubFormOhneClose = Nothing
        Me.FormHolderBuchen.TabIndex = 15
        Me.FormHolderBuchen.Visible = False
        '
        'lblGoBD
        '
        Me.lblGoBD.AutoSize = True
        Me.lblGoBD.BackColor = System.Drawing.Color.Khaki
        Me.lblGoBD.Location = New System.Drawing.Point(77, 0)
        Me.lblGoBD.Name = "lblGoBD"
        Me.lblGoBD.Size = New System.Drawing.Size(114, 13)
        Me.lblGoBD.TabIndex = 22
        Me.lblGoBD.Text = "GoBD festgeschrieben"
        Me.lblGoBD.Visible = False
        '
        'Debiuebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(996, 746)
        Me.Controls.Add(Me.SplitContainer1)
        Me.KeyPreview = True
        Me.Name = "Debiuebersicht"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormTabWithEnterEnabled = True
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsRech, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdOPs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavGrdOPs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavGrdOPs.ResumeLayout(False)
        Me.bNavGrdOPs.PerformLayout()
        Me.PanelDebitorDetails.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grpSicherheiten.ResumeLayout(False)
        Me.grpSicherheiten.PerformLayout()
        Me.grpStatistik.ResumeLayout(False)
        Me.grpStatistik.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBetraege.ResumeLayout(False)
        Me.grpBetraege.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxKunde.ResumeLayout(False)
        Me.GroupBoxKunde.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
