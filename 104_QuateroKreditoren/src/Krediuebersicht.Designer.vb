Partial Class Krediuebersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Krediuebersicht))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSuchMakros = New System.Windows.Forms.Button()
        Me.btnFunktionen = New Quatero.Controls.EvrovanButton()
        Me.btnLieferant = New System.Windows.Forms.Button()
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.chkZahlungGesperrt = New System.Windows.Forms.CheckBox()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsRech = New System.Windows.Forms.BindingSource(Me.components)
        Me.SplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.btnAnlegenKey = New Quatero.Controls.EvrovanButton()
        Me.grdOPsFooter = New Quatero.Controls.DataGridViewFooter()
        Me.grdOPs = New Quatero.Controls.EvrovanDataGridView()
        Me.btnMenue = New Quatero.Controls.EvrovanButton()
        Me.bNavGrdOPs = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefreshData = New System.Windows.Forms.ToolStripButton()
        Me.txtSuchBegriff = New Quatero.Controls.EvrovanTextBox()
        Me.btnKostenBuchen = New Quatero.Controls.EvrovanButton()
        Me.btnFunktionen2 = New Quatero.Controls.EvrovanButton()
        Me.SplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.grdBuchungen = New Quatero.Controls.EvrovanDataGridView()
        Me.FormHolderDetails = New Quatero.Controls.SubFormHolder()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmbDruckWährung = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbUstSatz = New System.Windows.Forms.ComboBox()
        Me.grpBetraege = New System.Windows.Forms.GroupBox()
        Me.txtRechBetragNetto = New Quatero.Controls.EvrovanTextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtOPBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtZahlbetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtGutschrift = New Quatero.Controls.EvrovanTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMinderung = New Quatero.Controls.EvrovanTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSkonto = New Quatero.Controls.EvrovanTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRechBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtSkontoVorschlag = New Quatero.Controls.EvrovanTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbSachbearbeiter = New System.Windows.Forms.ComboBox()
        Me.cmbKST = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbKommission = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtSkontozielDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtSkontoziel = New Quatero.Controls.EvrovanTextBox()
        Me.txtZahlzielDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSkontosatz = New Quatero.Controls.EvrovanTextBox()
        Me.txtZahlziel = New Quatero.Controls.EvrovanTextBox()
        Me.txtValutaDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtRechDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtBelegNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtRechNr = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBoxLieferant = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtBIC = New Quatero.Controls.EvrovanTextBox()
        Me.txtIBAN = New Quatero.Controls.EvrovanTextBox()
        Me.txtFiBuKonto = New Quatero.Controls.EvrovanTextBox()
        Me.chkBankeinzug = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBankKontoNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtBLZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtBank = New Quatero.Controls.EvrovanTextBox()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.txtStraße = New Quatero.Controls.EvrovanTextBox()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtLiefNr = New Quatero.Controls.EvrovanTextBox()
        Me.FormHolderBuchen = New Quatero.Controls.SubFormHolder()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsRech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdOPs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavGrdOPs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavGrdOPs.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.grpBetraege.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxLieferant.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSuchMakros
        '
        Me.btnSuchMakros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchMakros.Location = New System.Drawing.Point(245, 9)
        Me.btnSuchMakros.Name = "btnSuchMakros"
        Me.btnSuchMakros.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchMakros.TabIndex = 18
        Me.btnSuchMakros.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnSuchMakros, "Gespeicherte Suchen")
        Me.btnSuchMakros.UseVisualStyleBackColor = True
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
        Me.ToolTip1.SetToolTip(Me.btnFunktionen, "Aktuellen Kreditor bearbeiten")
        Me.btnFunktionen.UseVisualStyleBackColor = True
        '
        'btnLieferant
        '
        Me.btnLieferant.Location = New System.Drawing.Point(157, 17)
        Me.btnLieferant.Name = "btnLieferant"
        Me.btnLieferant.Size = New System.Drawing.Size(27, 23)
        Me.btnLieferant.TabIndex = 18
        Me.btnLieferant.TabStop = False
        Me.btnLieferant.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnLieferant, "Lieferant suchen (F5)")
        Me.btnLieferant.UseVisualStyleBackColor = True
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
        Me.btnAnlegen.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.btnAnlegen, "Kreditor anlegen")
        Me.btnAnlegen.UseVisualStyleBackColor = False
        '
        'chkZahlungGesperrt
        '
        Me.chkZahlungGesperrt.AutoSize = True
        Me.chkZahlungGesperrt.Location = New System.Drawing.Point(100, 282)
        Me.chkZahlungGesperrt.Name = "chkZahlungGesperrt"
        Me.chkZahlungGesperrt.Size = New System.Drawing.Size(15, 14)
        Me.chkZahlungGesperrt.TabIndex = 30
        Me.chkZahlungGesperrt.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkZahlungGesperrt, "Für Zahlungsausgang gesperrt")
        Me.chkZahlungGesperrt.UseVisualStyleBackColor = True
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnKostenBuchen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnFunktionen2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnFunktionen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grpBetraege)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBoxLieferant)
        Me.SplitContainer1.Panel2.Controls.Add(Me.FormHolderBuchen)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(1004, 746)
        Me.SplitContainer1.SplitterDistance = 287
        Me.SplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.EvrovanSCPanel2MinSize = 700
        Me.SplitContainer1.EvrovanSCSplitterRegistryKey = "KrediUeber_SplitContainer1"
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
        Me.btnAnlegenKey.TabIndex = 30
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
        Me.grdOPsFooter.Size = New System.Drawing.Size(274, 25)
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
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdOPs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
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
        Me.grdOPs.Size = New System.Drawing.Size(274, 627)
        Me.grdOPs.EvrovanDGVColsNotInvisible = New String() {"ZuordNr"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn1.Width = 65
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "LiefNr"
        EvrovanDataGridViewDefaultColumn2.Width = 55
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "LiefName"
        EvrovanDataGridViewDefaultColumn3.Width = 83
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "BelegNr"
        EvrovanDataGridViewDefaultColumn4.Width = 49
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "ZuordNr"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn6.Width = 70
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "RechBetrag"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 70
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn8.Width = 61
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdOPs.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdOPs.EvrovanDGVEditColumns = Nothing
        Me.grdOPs.EvrovanDGVRegistryKey = "Krediuebersicht_grdOps"
        Me.grdOPs.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdOPs.EvrovanDGVStyle = True
        Me.grdOPs.TabIndex = 0
        '
        'btnMenue
        '
        Me.btnMenue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenue.Image = CType(resources.GetObject("btnMenue.Image"), System.Drawing.Image)
        Me.btnMenue.Location = New System.Drawing.Point(219, 9)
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
        Me.bNavGrdOPs.Size = New System.Drawing.Size(274, 25)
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
        Me.txtSuchBegriff.Size = New System.Drawing.Size(212, 20)
        Me.txtSuchBegriff.EvrovanDataBoundProzentBox = False
        Me.txtSuchBegriff.EvrovanFormatEnabled = False
        Me.txtSuchBegriff.EvrovanFormatString = "#,##0.00"
        Me.txtSuchBegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSuchBegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchBegriff.EvrovanOnFocusTextSelected = False
        Me.txtSuchBegriff.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchBegriff.EvrovanProzentText = "0,00000"
        Me.txtSuchBegriff.EvrovanSetDefaultValue = True
        Me.txtSuchBegriff.EvrovanWinContextMenuEnabled = True
        Me.txtSuchBegriff.TabIndex = 16
        '
        'btnKostenBuchen
        '
        Me.btnKostenBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKostenBuchen.Image = CType(resources.GetObject("btnKostenBuchen.Image"), System.Drawing.Image)
        Me.btnKostenBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKostenBuchen.Location = New System.Drawing.Point(243, 720)
        Me.btnKostenBuchen.Name = "btnKostenBuchen"
        Me.btnKostenBuchen.Size = New System.Drawing.Size(134, 23)
        Me.btnKostenBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKostenBuchen.EvrovanClickOnEnter = True
        Me.btnKostenBuchen.EvrovanImageKey = "Buecher"
        Me.btnKostenBuchen.TabIndex = 27
        Me.btnKostenBuchen.Text = "&Kosten buchen"
        Me.btnKostenBuchen.UseVisualStyleBackColor = True
        '
        'btnFunktionen2
        '
        Me.btnFunktionen2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFunktionen2.Location = New System.Drawing.Point(119, 720)
        Me.btnFunktionen2.Name = "btnFunktionen2"
        Me.btnFunktionen2.Size = New System.Drawing.Size(118, 23)
        Me.btnFunktionen2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFunktionen2.EvrovanClickOnEnter = True
        Me.btnFunktionen2.EvrovanImageKey = Nothing
        Me.btnFunktionen2.TabIndex = 26
        Me.btnFunktionen2.Text = "Abbrechen"
        Me.btnFunktionen2.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 325)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.FormHolderDetails)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer2.Size = New System.Drawing.Size(712, 388)
        Me.SplitContainer2.SplitterDistance = 116
        Me.SplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.EvrovanSCPanel2MinSize = 125
        Me.SplitContainer2.EvrovanSCSplitterRegistryKey = "KrediUeber_SplitContainer2"
        Me.SplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.SplitContainer2.TabIndex = 14
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.grdBuchungen)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox4.Size = New System.Drawing.Size(702, 116)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Buchungen"
        '
        'grdBuchungen
        '
        Me.grdBuchungen.AllowUserToAddRows = False
        Me.grdBuchungen.AllowUserToDeleteRows = False
        Me.grdBuchungen.AllowUserToOrderColumns = True
        Me.grdBuchungen.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdBuchungen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdBuchungen.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBuchungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBuchungen.Location = New System.Drawing.Point(8, 17)
        Me.grdBuchungen.Name = "grdBuchungen"
        Me.grdBuchungen.RowHeadersVisible = False
        Me.grdBuchungen.RowTemplate.Height = 18
        Me.grdBuchungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBuchungen.ShowCellToolTips = False
        Me.grdBuchungen.Size = New System.Drawing.Size(686, 91)
        Me.grdBuchungen.EvrovanDGVColsNotInvisible = New String() {"ID", "VorgNr"}
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "LiefNr"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn10.Visible = False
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
        EvrovanDataGridViewDefaultColumn18.Name = "Tag"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn18.Width = 70
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "KST"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn19.Width = 65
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
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdBuchungen.EvrovanDGVEditColumns = Nothing
        Me.grdBuchungen.EvrovanDGVRegistryKey = "Krediuebersicht_grdBuchungen"
        Me.grdBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdBuchungen.EvrovanEnableSystemContextMenu = False
        Me.grdBuchungen.TabIndex = 0
        '
        'FormHolderDetails
        '
        Me.FormHolderDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderDetails.Location = New System.Drawing.Point(5, 0)
        Me.FormHolderDetails.Name = "FormHolderDetails"
        Me.FormHolderDetails.Size = New System.Drawing.Size(702, 268)
        Me.FormHolderDetails.SubForm = Nothing
        Me.FormHolderDetails.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderDetails.SubFormOhneClose = Nothing
        Me.FormHolderDetails.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmbDruckWährung)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.cmbUstSatz)
        Me.GroupBox6.Location = New System.Drawing.Point(504, 235)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(198, 84)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Betrag"
        '
        'cmbDruckWährung
        '
        Me.cmbDruckWährung.FormattingEnabled = True
        Me.cmbDruckWährung.Location = New System.Drawing.Point(92, 47)
        Me.cmbDruckWährung.MaxLength = 10
        Me.cmbDruckWährung.Name = "cmbDruckWährung"
        Me.cmbDruckWährung.Size = New System.Drawing.Size(61, 21)
        Me.cmbDruckWährung.TabIndex = 16
        Me.cmbDruckWährung.TabStop = False
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 13)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "Druckwährung"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(159, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "%"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(22, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "UstSatz"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbUstSatz
        '
        Me.cmbUstSatz.FormattingEnabled = True
        Me.cmbUstSatz.Location = New System.Drawing.Point(92, 20)
        Me.cmbUstSatz.Name = "cmbUstSatz"
        Me.cmbUstSatz.Size = New System.Drawing.Size(61, 21)
        Me.cmbUstSatz.TabIndex = 15
        Me.cmbUstSatz.TabStop = False
        '
        'grpBetraege
        '
        Me.grpBetraege.Controls.Add(Me.txtRechBetragNetto)
        Me.grpBetraege.Controls.Add(Me.Label36)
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
        Me.grpBetraege.Location = New System.Drawing.Point(504, 12)
        Me.grpBetraege.Name = "grpBetraege"
        Me.grpBetraege.Size = New System.Drawing.Size(199, 217)
        Me.grpBetraege.TabIndex = 2
        Me.grpBetraege.TabStop = False
        Me.grpBetraege.Text = "Beträge"
        '
        'txtRechBetragNetto
        '
        Me.txtRechBetragNetto.Location = New System.Drawing.Point(82, 19)
        Me.txtRechBetragNetto.Name = "txtRechBetragNetto"
        Me.txtRechBetragNetto.ReadOnly = True
        Me.txtRechBetragNetto.Size = New System.Drawing.Size(100, 20)
        Me.txtRechBetragNetto.EvrovanDataBoundProzentBox = False
        Me.txtRechBetragNetto.EvrovanFormatEnabled = True
        Me.txtRechBetragNetto.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetragNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtRechBetragNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetragNetto.EvrovanOnFocusTextSelected = False
        Me.txtRechBetragNetto.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetragNetto.EvrovanProzentText = "0,00000"
        Me.txtRechBetragNetto.EvrovanSetDefaultValue = True
        Me.txtRechBetragNetto.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetragNetto.TabIndex = 15
        Me.txtRechBetragNetto.TabStop = False
        Me.txtRechBetragNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(6, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(70, 14)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "Nettobetrag"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label31.Location = New System.Drawing.Point(10, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(183, 1)
        Me.Label31.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(10, 176)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(183, 1)
        Me.Label30.TabIndex = 12
        '
        'txtOPBetrag
        '
        Me.txtOPBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPBetrag.Location = New System.Drawing.Point(82, 180)
        Me.txtOPBetrag.Name = "txtOPBetrag"
        Me.txtOPBetrag.ReadOnly = True
        Me.txtOPBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtOPBetrag.EvrovanDataBoundProzentBox = False
        Me.txtOPBetrag.EvrovanFormatEnabled = True
        Me.txtOPBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtOPBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.Label29.Location = New System.Drawing.Point(9, 183)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 14)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "OP-Betrag"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlbetrag
        '
        Me.txtZahlbetrag.Location = New System.Drawing.Point(82, 154)
        Me.txtZahlbetrag.Name = "txtZahlbetrag"
        Me.txtZahlbetrag.ReadOnly = True
        Me.txtZahlbetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtZahlbetrag.EvrovanDataBoundProzentBox = False
        Me.txtZahlbetrag.EvrovanFormatEnabled = True
        Me.txtZahlbetrag.EvrovanFormatString = "#,##0.00"
        Me.txtZahlbetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.Label28.Location = New System.Drawing.Point(9, 157)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "- Zahlbetrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(82, 128)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(100, 20)
        Me.txtGutschrift.EvrovanDataBoundProzentBox = False
        Me.txtGutschrift.EvrovanFormatEnabled = True
        Me.txtGutschrift.EvrovanFormatString = "#,##0.00"
        Me.txtGutschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.Label27.Location = New System.Drawing.Point(9, 131)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(67, 14)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "- Gutschrift"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMinderung
        '
        Me.txtMinderung.Location = New System.Drawing.Point(82, 102)
        Me.txtMinderung.Name = "txtMinderung"
        Me.txtMinderung.ReadOnly = True
        Me.txtMinderung.Size = New System.Drawing.Size(100, 20)
        Me.txtMinderung.EvrovanDataBoundProzentBox = False
        Me.txtMinderung.EvrovanFormatEnabled = True
        Me.txtMinderung.EvrovanFormatString = "#,##0.00"
        Me.txtMinderung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.Label26.Location = New System.Drawing.Point(9, 105)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 14)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "- Minderung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(82, 76)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.ReadOnly = True
        Me.txtSkonto.Size = New System.Drawing.Size(100, 20)
        Me.txtSkonto.EvrovanDataBoundProzentBox = False
        Me.txtSkonto.EvrovanFormatEnabled = True
        Me.txtSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.Label25.Location = New System.Drawing.Point(13, 79)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 17)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "- Skonto"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRechBetrag
        '
        Me.txtRechBetrag.Location = New System.Drawing.Point(82, 50)
        Me.txtRechBetrag.Name = "txtRechBetrag"
        Me.txtRechBetrag.ReadOnly = True
        Me.txtRechBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtRechBetrag.EvrovanDataBoundProzentBox = False
        Me.txtRechBetrag.EvrovanFormatEnabled = True
        Me.txtRechBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.Label24.Location = New System.Drawing.Point(6, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Bruttobetrag"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkZahlungGesperrt)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.txtSkontoVorschlag)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.cmbSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.cmbKST)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.cmbKommission)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtSkontozielDatum)
        Me.GroupBox2.Controls.Add(Me.txtSkontoziel)
        Me.GroupBox2.Controls.Add(Me.txtZahlzielDatum)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtSkontosatz)
        Me.GroupBox2.Controls.Add(Me.txtZahlziel)
        Me.GroupBox2.Controls.Add(Me.txtValutaDatum)
        Me.GroupBox2.Controls.Add(Me.txtRechDatum)
        Me.GroupBox2.Controls.Add(Me.txtBelegNr)
        Me.GroupBox2.Controls.Add(Me.txtRechNr)
        Me.GroupBox2.Location = New System.Drawing.Point(257, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(241, 307)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daten"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(6, 282)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(90, 14)
        Me.Label33.TabIndex = 29
        Me.Label33.Text = "Zahlung gesperrt"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontoVorschlag
        '
        Me.txtSkontoVorschlag.Location = New System.Drawing.Point(167, 175)
        Me.txtSkontoVorschlag.Name = "txtSkontoVorschlag"
        Me.txtSkontoVorschlag.Size = New System.Drawing.Size(68, 20)
        Me.txtSkontoVorschlag.EvrovanDataBoundProzentBox = False
        Me.txtSkontoVorschlag.EvrovanFormatEnabled = True
        Me.txtSkontoVorschlag.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoVorschlag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSkontoVorschlag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoVorschlag.EvrovanOnFocusTextSelected = False
        Me.txtSkontoVorschlag.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoVorschlag.EvrovanProzentText = "0,00000"
        Me.txtSkontoVorschlag.EvrovanSetDefaultValue = True
        Me.txtSkontoVorschlag.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoVorschlag.TabIndex = 11
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 231)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 12)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Sachbearbeiter"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(100, 228)
        Me.cmbSachbearbeiter.MaxLength = 50
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(135, 21)
        Me.cmbSachbearbeiter.TabIndex = 13
        '
        'cmbKST
        '
        Me.cmbKST.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbKST.ArrowColor = System.Drawing.Color.Black
        Me.cmbKST.BindedControl = Nothing
        Me.cmbKST.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.StileFisso3D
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
        Me.cmbKST.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.NoGrid
        Me.cmbKST.DropDownWidth = 400
        Me.cmbKST.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbKST.GridLineHorizontal = True
        Me.cmbKST.GridLineVertical = True
        Me.cmbKST.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbKST.Location = New System.Drawing.Point(100, 255)
        Me.cmbKST.ManagingFastMouseMoving = True
        Me.cmbKST.ManagingFastMouseMovingInterval = 30
        Me.cmbKST.MaxLength = 10
        Me.cmbKST.Name = "cmbKST"
        Me.cmbKST.SelectedItem = Nothing
        Me.cmbKST.SelectedValue = Nothing
        Me.cmbKST.Size = New System.Drawing.Size(100, 21)
        Me.cmbKST.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(145, 178)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "%"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(33, 259)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 11)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "KST"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbKommission
        '
        Me.cmbKommission.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbKommission.ArrowColor = System.Drawing.Color.Black
        Me.cmbKommission.BindedControl = Nothing
        Me.cmbKommission.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.StileFisso3D
        Me.cmbKommission.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbKommission.ColumnNum = 4
        Me.cmbKommission.ColumnWidth = "120; 40;100;120"
        Me.cmbKommission.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbKommission.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbKommission.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbKommission.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbKommission.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbKommission.DisplayMember = "Text"
        Me.cmbKommission.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbKommission.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbKommission.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbKommission.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.NoGrid
        Me.cmbKommission.DropDownWidth = 400
        Me.cmbKommission.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbKommission.GridLineHorizontal = True
        Me.cmbKommission.GridLineVertical = True
        Me.cmbKommission.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbKommission.Location = New System.Drawing.Point(100, 201)
        Me.cmbKommission.ManagingFastMouseMoving = True
        Me.cmbKommission.ManagingFastMouseMovingInterval = 30
        Me.cmbKommission.MaxLength = 30
        Me.cmbKommission.Name = "cmbKommission"
        Me.cmbKommission.SelectedItem = Nothing
        Me.cmbKommission.SelectedValue = Nothing
        Me.cmbKommission.Size = New System.Drawing.Size(135, 21)
        Me.cmbKommission.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12, 204)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Kommission"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontozielDatum
        '
        Me.txtSkontozielDatum.Location = New System.Drawing.Point(146, 149)
        Me.txtSkontozielDatum.Name = "txtSkontozielDatum"
        Me.txtSkontozielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtSkontozielDatum.EvrovanDatumEingabe = True
        Me.txtSkontozielDatum.EvrovanUhrzeitEingabe = True
        Me.txtSkontozielDatum.TabIndex = 9
        '
        'txtSkontoziel
        '
        Me.txtSkontoziel.Location = New System.Drawing.Point(100, 149)
        Me.txtSkontoziel.Name = "txtSkontoziel"
        Me.txtSkontoziel.Size = New System.Drawing.Size(40, 20)
        Me.txtSkontoziel.EvrovanDataBoundProzentBox = False
        Me.txtSkontoziel.EvrovanFormatEnabled = False
        Me.txtSkontoziel.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSkontoziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoziel.EvrovanOnFocusTextSelected = False
        Me.txtSkontoziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoziel.EvrovanProzentText = "0,00000"
        Me.txtSkontoziel.EvrovanSetDefaultValue = True
        Me.txtSkontoziel.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoziel.TabIndex = 8
        Me.txtSkontoziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZahlzielDatum
        '
        Me.txtZahlzielDatum.Location = New System.Drawing.Point(146, 123)
        Me.txtZahlzielDatum.Name = "txtZahlzielDatum"
        Me.txtZahlzielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtZahlzielDatum.EvrovanDatumEingabe = True
        Me.txtZahlzielDatum.EvrovanUhrzeitEingabe = True
        Me.txtZahlzielDatum.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Skontosatz"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 17)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Skontoziel"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Zahlungsziel"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "ValutaDatum"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(17, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "RechDatum"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(28, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "BelegNr"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(30, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "RechNr"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontosatz
        '
        Me.txtSkontosatz.Location = New System.Drawing.Point(100, 175)
        Me.txtSkontosatz.Name = "txtSkontosatz"
        Me.txtSkontosatz.Size = New System.Drawing.Size(40, 20)
        Me.txtSkontosatz.EvrovanDataBoundProzentBox = False
        Me.txtSkontosatz.EvrovanFormatEnabled = False
        Me.txtSkontosatz.EvrovanFormatString = "#,##0.00"
        Me.txtSkontosatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSkontosatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontosatz.EvrovanOnFocusTextSelected = False
        Me.txtSkontosatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontosatz.EvrovanProzentText = "0,00000"
        Me.txtSkontosatz.EvrovanSetDefaultValue = True
        Me.txtSkontosatz.EvrovanWinContextMenuEnabled = True
        Me.txtSkontosatz.TabIndex = 10
        Me.txtSkontosatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZahlziel
        '
        Me.txtZahlziel.Location = New System.Drawing.Point(100, 123)
        Me.txtZahlziel.Name = "txtZahlziel"
        Me.txtZahlziel.Size = New System.Drawing.Size(40, 20)
        Me.txtZahlziel.EvrovanDataBoundProzentBox = False
        Me.txtZahlziel.EvrovanFormatEnabled = False
        Me.txtZahlziel.EvrovanFormatString = "#,##0.00"
        Me.txtZahlziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtZahlziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlziel.EvrovanOnFocusTextSelected = False
        Me.txtZahlziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlziel.EvrovanProzentText = "0,00000"
        Me.txtZahlziel.EvrovanSetDefaultValue = True
        Me.txtZahlziel.EvrovanWinContextMenuEnabled = True
        Me.txtZahlziel.TabIndex = 6
        Me.txtZahlziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValutaDatum
        '
        Me.txtValutaDatum.Location = New System.Drawing.Point(100, 97)
        Me.txtValutaDatum.Name = "txtValutaDatum"
        Me.txtValutaDatum.Size = New System.Drawing.Size(135, 20)
        Me.txtValutaDatum.EvrovanDatumEingabe = True
        Me.txtValutaDatum.EvrovanUhrzeitEingabe = True
        Me.txtValutaDatum.TabIndex = 5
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
        'txtBelegNr
        '
        Me.txtBelegNr.Location = New System.Drawing.Point(100, 45)
        Me.txtBelegNr.MaxLength = 20
        Me.txtBelegNr.Name = "txtBelegNr"
        Me.txtBelegNr.Size = New System.Drawing.Size(100, 20)
        Me.txtBelegNr.EvrovanDataBoundProzentBox = False
        Me.txtBelegNr.EvrovanFormatEnabled = False
        Me.txtBelegNr.EvrovanFormatString = "#,##0.00"
        Me.txtBelegNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBelegNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBelegNr.EvrovanOnFocusTextSelected = False
        Me.txtBelegNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBelegNr.EvrovanProzentText = "0,00000"
        Me.txtBelegNr.EvrovanSetDefaultValue = True
        Me.txtBelegNr.EvrovanWinContextMenuEnabled = True
        Me.txtBelegNr.TabIndex = 3
        '
        'txtRechNr
        '
        Me.txtRechNr.Location = New System.Drawing.Point(100, 19)
        Me.txtRechNr.MaxLength = 20
        Me.txtRechNr.Name = "txtRechNr"
        Me.txtRechNr.Size = New System.Drawing.Size(100, 20)
        Me.txtRechNr.EvrovanDataBoundProzentBox = False
        Me.txtRechNr.EvrovanFormatEnabled = False
        Me.txtRechNr.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtRechNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr.EvrovanOnFocusTextSelected = False
        Me.txtRechNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr.EvrovanProzentText = "0,00000"
        Me.txtRechNr.EvrovanSetDefaultValue = True
        Me.txtRechNr.EvrovanWinContextMenuEnabled = True
        Me.txtRechNr.TabIndex = 2
        '
        'GroupBoxLieferant
        '
        Me.GroupBoxLieferant.Controls.Add(Me.Label34)
        Me.GroupBoxLieferant.Controls.Add(Me.Label35)
        Me.GroupBoxLieferant.Controls.Add(Me.txtBIC)
        Me.GroupBoxLieferant.Controls.Add(Me.txtIBAN)
        Me.GroupBoxLieferant.Controls.Add(Me.btnLieferant)
        Me.GroupBoxLieferant.Controls.Add(Me.txtFiBuKonto)
        Me.GroupBoxLieferant.Controls.Add(Me.chkBankeinzug)
        Me.GroupBoxLieferant.Controls.Add(Me.Label17)
        Me.GroupBoxLieferant.Controls.Add(Me.Label8)
        Me.GroupBoxLieferant.Controls.Add(Me.Label7)
        Me.GroupBoxLieferant.Controls.Add(Me.Label16)
        Me.GroupBoxLieferant.Controls.Add(Me.Label6)
        Me.GroupBoxLieferant.Controls.Add(Me.Label5)
        Me.GroupBoxLieferant.Controls.Add(Me.Label4)
        Me.GroupBoxLieferant.Controls.Add(Me.Label3)
        Me.GroupBoxLieferant.Controls.Add(Me.Label2)
        Me.GroupBoxLieferant.Controls.Add(Me.Label1)
        Me.GroupBoxLieferant.Controls.Add(Me.txtBankKontoNr)
        Me.GroupBoxLieferant.Controls.Add(Me.txtBLZ)
        Me.GroupBoxLieferant.Controls.Add(Me.txtBank)
        Me.GroupBoxLieferant.Controls.Add(Me.txtOrt)
        Me.GroupBoxLieferant.Controls.Add(Me.txtStraße)
        Me.GroupBoxLieferant.Controls.Add(Me.txtName2)
        Me.GroupBoxLieferant.Controls.Add(Me.txtName1)
        Me.GroupBoxLieferant.Controls.Add(Me.txtLiefNr)
        Me.GroupBoxLieferant.Location = New System.Drawing.Point(7, 12)
        Me.GroupBoxLieferant.Name = "GroupBoxLieferant"
        Me.GroupBoxLieferant.Size = New System.Drawing.Size(243, 307)
        Me.GroupBoxLieferant.TabIndex = 0
        Me.GroupBoxLieferant.TabStop = False
        Me.GroupBoxLieferant.Text = "Lieferant"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(9, 204)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 13)
        Me.Label34.TabIndex = 22
        Me.Label34.Tag = "KundeBankSEPA"
        Me.Label34.Text = "BIC"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label34.Visible = False
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(13, 178)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 17)
        Me.Label35.TabIndex = 21
        Me.Label35.Tag = "KundeBankSEPA"
        Me.Label35.Text = "IBAN"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label35.Visible = False
        '
        'txtBIC
        '
        Me.txtBIC.Location = New System.Drawing.Point(73, 201)
        Me.txtBIC.Name = "txtBIC"
        Me.txtBIC.ReadOnly = True
        Me.txtBIC.Size = New System.Drawing.Size(151, 20)
        Me.txtBIC.EvrovanDataBoundProzentBox = False
        Me.txtBIC.EvrovanFormatEnabled = False
        Me.txtBIC.EvrovanFormatString = "#,##0.00"
        Me.txtBIC.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBIC.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBIC.EvrovanOnFocusTextSelected = False
        Me.txtBIC.EvrovanProzentAusgabeAktivieren = False
        Me.txtBIC.EvrovanProzentText = "0,00000"
        Me.txtBIC.EvrovanSetDefaultValue = True
        Me.txtBIC.EvrovanWinContextMenuEnabled = True
        Me.txtBIC.TabIndex = 20
        Me.txtBIC.TabStop = False
        Me.txtBIC.Tag = "KundeBankSEPA"
        Me.txtBIC.Visible = False
        '
        'txtIBAN
        '
        Me.txtIBAN.Location = New System.Drawing.Point(73, 175)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.ReadOnly = True
        Me.txtIBAN.Size = New System.Drawing.Size(151, 20)
        Me.txtIBAN.EvrovanDataBoundProzentBox = False
        Me.txtIBAN.EvrovanFormatEnabled = False
        Me.txtIBAN.EvrovanFormatString = "#,##0.00"
        Me.txtIBAN.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtIBAN.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIBAN.EvrovanOnFocusTextSelected = False
        Me.txtIBAN.EvrovanProzentAusgabeAktivieren = False
        Me.txtIBAN.EvrovanProzentText = "0,00000"
        Me.txtIBAN.EvrovanSetDefaultValue = True
        Me.txtIBAN.EvrovanWinContextMenuEnabled = True
        Me.txtIBAN.TabIndex = 19
        Me.txtIBAN.TabStop = False
        Me.txtIBAN.Tag = "KundeBankSEPA"
        Me.txtIBAN.Visible = False
        '
        'txtFiBuKonto
        '
        Me.txtFiBuKonto.Location = New System.Drawing.Point(73, 250)
        Me.txtFiBuKonto.MaxLength = 12
        Me.txtFiBuKonto.Name = "txtFiBuKonto"
        Me.txtFiBuKonto.Size = New System.Drawing.Size(81, 20)
        Me.txtFiBuKonto.EvrovanDataBoundProzentBox = False
        Me.txtFiBuKonto.EvrovanFormatEnabled = False
        Me.txtFiBuKonto.EvrovanFormatString = "#,##0.00"
        Me.txtFiBuKonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.chkBankeinzug.Location = New System.Drawing.Point(73, 230)
        Me.chkBankeinzug.Name = "chkBankeinzug"
        Me.chkBankeinzug.Size = New System.Drawing.Size(15, 14)
        Me.chkBankeinzug.TabIndex = 17
        Me.chkBankeinzug.TabStop = False
        Me.chkBankeinzug.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 253)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "FiBu-Konto"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Tag = "KundeBank"
        Me.Label8.Text = "KontoNr"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Tag = "KundeBank"
        Me.Label7.Text = "BLZ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 230)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Bankeinzug"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Bank"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "PLZ/Ort"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Straße"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Name2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Name1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "LiefNr"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBankKontoNr
        '
        Me.txtBankKontoNr.Location = New System.Drawing.Point(73, 201)
        Me.txtBankKontoNr.Name = "txtBankKontoNr"
        Me.txtBankKontoNr.ReadOnly = True
        Me.txtBankKontoNr.Size = New System.Drawing.Size(151, 20)
        Me.txtBankKontoNr.EvrovanDataBoundProzentBox = False
        Me.txtBankKontoNr.EvrovanFormatEnabled = False
        Me.txtBankKontoNr.EvrovanFormatString = "#,##0.00"
        Me.txtBankKontoNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtBLZ.Size = New System.Drawing.Size(151, 20)
        Me.txtBLZ.EvrovanDataBoundProzentBox = False
        Me.txtBLZ.EvrovanFormatEnabled = False
        Me.txtBLZ.EvrovanFormatString = "#,##0.00"
        Me.txtBLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtBank.Size = New System.Drawing.Size(151, 20)
        Me.txtBank.EvrovanDataBoundProzentBox = False
        Me.txtBank.EvrovanFormatEnabled = False
        Me.txtBank.EvrovanFormatString = "#,##0.00"
        Me.txtBank.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBank.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBank.EvrovanOnFocusTextSelected = False
        Me.txtBank.EvrovanProzentAusgabeAktivieren = False
        Me.txtBank.EvrovanProzentText = "0,00000"
        Me.txtBank.EvrovanSetDefaultValue = True
        Me.txtBank.EvrovanWinContextMenuEnabled = True
        Me.txtBank.TabIndex = 6
        Me.txtBank.TabStop = False
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(73, 123)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.ReadOnly = True
        Me.txtOrt.Size = New System.Drawing.Size(151, 20)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtStraße.Size = New System.Drawing.Size(151, 20)
        Me.txtStraße.EvrovanDataBoundProzentBox = False
        Me.txtStraße.EvrovanFormatEnabled = False
        Me.txtStraße.EvrovanFormatString = "#,##0.00"
        Me.txtStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtName2.Size = New System.Drawing.Size(151, 20)
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtName1.Size = New System.Drawing.Size(151, 20)
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        Me.txtName1.TabIndex = 2
        Me.txtName1.TabStop = False
        '
        'txtLiefNr
        '
        Me.txtLiefNr.Location = New System.Drawing.Point(73, 19)
        Me.txtLiefNr.Name = "txtLiefNr"
        Me.txtLiefNr.Size = New System.Drawing.Size(81, 20)
        Me.txtLiefNr.EvrovanDataBoundProzentBox = False
        Me.txtLiefNr.EvrovanFormatEnabled = False
        Me.txtLiefNr.EvrovanFormatString = "#,##0.00"
        Me.txtLiefNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtLiefNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLiefNr.EvrovanOnFocusTextSelected = False
        Me.txtLiefNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtLiefNr.EvrovanProzentText = "0,00000"
        Me.txtLiefNr.EvrovanSetDefaultValue = True
        Me.txtLiefNr.EvrovanWinContextMenuEnabled = True
        Me.txtLiefNr.TabIndex = 0
        '
        'FormHolderBuchen
        '
        Me.FormHolderBuchen.Location = New System.Drawing.Point(10, 325)
        Me.FormHolderBuchen.Name = "FormHolderBuchen"
        Me.FormHolderBuchen.Size = New System.Drawing.Size(685, 385)
        Me.FormHolderBuchen.SubForm = Nothing
        Me.FormHolderBuchen.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderBuchen.SubFormOhneClose = Nothing
        Me.FormHolderBuchen.TabIndex = 15
        Me.FormHolderBuchen.Visible = False
        '
        'Krediuebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1004, 746)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "Krediuebersicht"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -45
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormTabWithEnterEnabled = True
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsRech, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdOPs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavGrdOPs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavGrdOPs.ResumeLayout(False)
        Me.bNavGrdOPs.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpBetraege.ResumeLayout(False)
        Me.grpBetraege.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxLieferant.ResumeLayout(False)
        Me.GroupBoxLieferant.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
