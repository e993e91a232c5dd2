Partial Class Artikel_Finder
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Finder))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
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
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.SplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.LagerSummen = New Quatero.Controls.DataGridViewFooter
        Me.grdLager = New Quatero.Controls.EvrovanDataGridView
        Me.bNavLager = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ctlHändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl
        Me.WiederHKZ = New Quatero.Controls.EvrovanRadioButton
        Me.lbl_WiederHKZ = New System.Windows.Forms.Label
        Me.AnzeigeArt = New Quatero.Controls.EvrovanGroupBox
        Me.btnNurLagerArtikel = New Quatero.Controls.EvrovanRadioButton
        Me.lblNurLagerartikel = New System.Windows.Forms.Label
        Me.OhneAnz = New Quatero.Controls.EvrovanRadioButton
        Me.MakroAnz = New Quatero.Controls.EvrovanRadioButton
        Me.HändlerAnz = New Quatero.Controls.EvrovanRadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HändlerDazu = New Quatero.Controls.EvrovanButton
        Me.spltSuchen = New Quatero.Controls.EvrovanSplitContainer
        Me.chkTextSuche = New System.Windows.Forms.CheckBox
        Me.VollTextSuchbegriff = New Quatero.Controls.EvrovanTextBoxMitBeschreibung
        Me.btnFilter = New Quatero.Controls.EvrovanButton
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
        Me.Ausrichtung = New System.Windows.Forms.Button
        Me.Abbrechen = New Quatero.Controls.EvrovanButton
        Me.SuchBegriff = New Quatero.Controls.EvrovanTextBoxMitBeschreibung
        Me.ArtikelDazu = New Quatero.Controls.EvrovanButton
        Me.btnSuchenZurück = New Quatero.Controls.EvrovanButton
        Me.Einklappen = New System.Windows.Forms.Button
        Me.btnSuchen = New Quatero.Controls.EvrovanButton
        Me.OK = New Quatero.Controls.EvrovanButton
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ArtikelDazu_a = New Quatero.Controls.EvrovanButton
        Me.grpFilter = New Quatero.Controls.EvrovanGroupBox
        Me.chkNurLagerArtikel = New System.Windows.Forms.CheckBox
        Me.btnFilterLöschen = New Quatero.Controls.EvrovanButton
        Me.chkNurBestand = New System.Windows.Forms.CheckBox
        Me.Lager = New Quatero.Controls.EvrovanComboBox
        Me.lblLager = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.EkBis_Filter = New Quatero.Controls.EvrovanTextBox
        Me.EKVon_Filter = New Quatero.Controls.EvrovanTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblArtikelnummer = New System.Windows.Forms.Label
        Me.ArtikelNummer_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblMatchcode = New System.Windows.Forms.Label
        Me.Matchcode_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblBestellnr = New System.Windows.Forms.Label
        Me.Bestellnummer_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblKurztext = New System.Windows.Forms.Label
        Me.Kurztext_Filter = New Quatero.Controls.EvrovanTextBox
        Me.lblPreis = New System.Windows.Forms.Label
        Me.PreisBis_Filter = New Quatero.Controls.EvrovanTextBox
        Me.PreisVon_Filter = New Quatero.Controls.EvrovanTextBox
        Me.RabattGr_Filter = New Quatero.Controls.EvrovanMCComboBox
        Me.WarenGruppe_Filter = New Quatero.Controls.EvrovanMCComboBox
        Me.lblWarengruppe = New System.Windows.Forms.Label
        Me.lblRabattgruppe = New System.Windows.Forms.Label
        Me.sfhLagerBearbeitung = New Quatero.Controls.SubFormHolder
        Me.HauptContainer = New Quatero.Controls.EvrovanSplitContainer
        Me.ArtikelBearbeitung = New Quatero.Controls.SubFormHolder
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Menue = New Quatero.Controls.EvrovanToolStrip
        Me.btnArtikel = New System.Windows.Forms.ToolStripButton
        Me.btnDatanorm = New System.Windows.Forms.ToolStripButton
        Me.btnLager = New System.Windows.Forms.ToolStripButton
        Me.btnMakro = New System.Windows.Forms.ToolStripButton
        Me.btnWarengruppen = New System.Windows.Forms.ToolStripButton
        Me.btnStapel = New System.Windows.Forms.ToolStripButton
        Me.btnImport = New System.Windows.Forms.ToolStripButton
        Me.btnExport = New System.Windows.Forms.ToolStripButton
        Me.btnAuswertung = New System.Windows.Forms.ToolStripButton
        Me.btnDrucken = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SubFormArtikel = New Quatero.Controls.SubFormHolder
        Me.StatusZeile = New Quatero.Controls.EvrovanTextBox
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdLager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavLager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavLager.SuspendLayout()
        Me.AnzeigeArt.SuspendLayout()
        CType(Me.spltSuchen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spltSuchen.Panel1.SuspendLayout()
        Me.spltSuchen.Panel2.SuspendLayout()
        Me.spltSuchen.SuspendLayout()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HauptContainer.Panel1.SuspendLayout()
        Me.HauptContainer.Panel2.SuspendLayout()
        Me.HauptContainer.SuspendLayout()
        Me.Menue.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(7, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LagerSummen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.bNavLager)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdLager)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ctlHändlerGrid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.WiederHKZ)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbl_WiederHKZ)
        Me.SplitContainer1.Panel1.Controls.Add(Me.AnzeigeArt)
        Me.SplitContainer1.Panel1.Controls.Add(Me.HändlerDazu)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.spltSuchen)
        Me.SplitContainer1.Size = New System.Drawing.Size(1059, 696)
        Me.SplitContainer1.SplitterDistance = 217
        Me.SplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.SplitContainer1.EvrovanSCSplitterRegistryKey = "ArtikelFinderGrid"
        Me.SplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.SplitContainer1.EvrovanSplitterLineEnabled = True
        Me.SplitContainer1.TabIndex = 14
        '
        'LagerSummen
        '
        Me.LagerSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LagerSummen.BackColor = System.Drawing.Color.Transparent
        Me.LagerSummen.Location = New System.Drawing.Point(9, 596)
        Me.LagerSummen.Margin = New System.Windows.Forms.Padding(4)
        Me.LagerSummen.Name = "LagerSummen"
        Me.LagerSummen.ReferedDataGridView = Me.grdLager
        Me.LagerSummen.Size = New System.Drawing.Size(200, 25)
        Me.LagerSummen.SummenLabelText = "Summe"
        Me.LagerSummen.SummenLabelVisible = False
        Me.LagerSummen.SummenLabelWidht = 44
        Me.LagerSummen.TabIndex = 29
        '
        'grdLager
        '
        Me.grdLager.AllowUserToAddRows = False
        Me.grdLager.AllowUserToDeleteRows = False
        Me.grdLager.AllowUserToOrderColumns = True
        Me.grdLager.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdLager.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLager.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLager.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdLager.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdLager.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdLager.Location = New System.Drawing.Point(9, 60)
        Me.grdLager.MultiSelect = False
        Me.grdLager.Name = "grdLager"
        Me.grdLager.RowHeadersVisible = False
        Me.grdLager.RowHeadersWidth = 44
        Me.grdLager.RowTemplate.Height = 24
        Me.grdLager.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLager.ShowCellToolTips = False
        Me.grdLager.Size = New System.Drawing.Size(200, 534)
        Me.grdLager.EvrovanAllowUsersToSortColumns = False
        Me.grdLager.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Wert"
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        Me.grdLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdLager.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdLager.EvrovanDGVEditColumns = Nothing
        Me.grdLager.EvrovanDGVRegistryKey = "Artikel_Finder_LagerGrid"
        Me.grdLager.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdLager.EvrovanDGVStyle = True
        Me.grdLager.TabIndex = 26
        Me.grdLager.Visible = False
        '
        'bNavLager
        '
        Me.bNavLager.AddNewItem = Nothing
        Me.bNavLager.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavLager.AutoSize = False
        Me.bNavLager.CountItem = Me.ToolStripLabel1
        Me.bNavLager.CountItemFormat = "{0} Sätze"
        Me.bNavLager.DeleteItem = Nothing
        Me.bNavLager.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavLager.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavLager.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bNavLager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2})
        Me.bNavLager.Location = New System.Drawing.Point(10, 624)
        Me.bNavLager.MoveFirstItem = Nothing
        Me.bNavLager.MoveLastItem = Nothing
        Me.bNavLager.MoveNextItem = Nothing
        Me.bNavLager.MovePreviousItem = Nothing
        Me.bNavLager.Name = "bNavLager"
        Me.bNavLager.PositionItem = Nothing
        Me.bNavLager.Size = New System.Drawing.Size(200, 28)
        Me.bNavLager.TabIndex = 27
        Me.bNavLager.Text = "Terminarten"
        Me.bNavLager.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'ctlHändlerGrid
        '
        Me.ctlHändlerGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlHändlerGrid.Location = New System.Drawing.Point(5, 55)
        Me.ctlHändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlHändlerGrid.Name = "ctlHändlerGrid"
        Me.ctlHändlerGrid.Size = New System.Drawing.Size(209, 601)
        Me.ctlHändlerGrid.TabIndex = 25
        '
        'WiederHKZ
        '
        Me.WiederHKZ.AutoSize = True
        Me.WiederHKZ.Location = New System.Drawing.Point(17, 29)
        Me.WiederHKZ.Name = "WiederHKZ"
        Me.WiederHKZ.Size = New System.Drawing.Size(14, 13)
        Me.WiederHKZ.EvrovanRadionButtonValue = 1
        Me.WiederHKZ.TabIndex = 24
        Me.WiederHKZ.TabStop = True
        Me.WiederHKZ.UseVisualStyleBackColor = True
        Me.WiederHKZ.Visible = False
        '
        'lbl_WiederHKZ
        '
        Me.lbl_WiederHKZ.AutoSize = True
        Me.lbl_WiederHKZ.Location = New System.Drawing.Point(8, 13)
        Me.lbl_WiederHKZ.Name = "lbl_WiederHKZ"
        Me.lbl_WiederHKZ.Size = New System.Drawing.Size(44, 13)
        Me.lbl_WiederHKZ.TabIndex = 23
        Me.lbl_WiederHKZ.Text = "Händler"
        Me.lbl_WiederHKZ.Visible = False
        '
        'AnzeigeArt
        '
        Me.AnzeigeArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnzeigeArt.Controls.Add(Me.btnNurLagerArtikel)
        Me.AnzeigeArt.Controls.Add(Me.lblNurLagerartikel)
        Me.AnzeigeArt.Controls.Add(Me.OhneAnz)
        Me.AnzeigeArt.Controls.Add(Me.MakroAnz)
        Me.AnzeigeArt.Controls.Add(Me.HändlerAnz)
        Me.AnzeigeArt.Controls.Add(Me.Label2)
        Me.AnzeigeArt.Controls.Add(Me.Label3)
        Me.AnzeigeArt.Controls.Add(Me.Label1)
        Me.AnzeigeArt.Location = New System.Drawing.Point(5, 4)
        Me.AnzeigeArt.Name = "AnzeigeArt"
        Me.AnzeigeArt.Size = New System.Drawing.Size(204, 44)
        Me.AnzeigeArt.EvrovanScalingEnabled = True
        Me.AnzeigeArt.TabIndex = 20
        Me.AnzeigeArt.TabStop = False
        Me.ToolTip1.SetToolTip(Me.AnzeigeArt, "Anzeige wählen")
        '
        'btnNurLagerArtikel
        '
        Me.btnNurLagerArtikel.AutoSize = True
        Me.btnNurLagerArtikel.Location = New System.Drawing.Point(125, 24)
        Me.btnNurLagerArtikel.Name = "btnNurLagerArtikel"
        Me.btnNurLagerArtikel.Size = New System.Drawing.Size(14, 13)
        Me.btnNurLagerArtikel.EvrovanRadionButtonValue = 2
        Me.btnNurLagerArtikel.TabIndex = 24
        Me.btnNurLagerArtikel.TabStop = True
        Me.btnNurLagerArtikel.UseVisualStyleBackColor = True
        Me.btnNurLagerArtikel.Visible = False
        '
        'lblNurLagerartikel
        '
        Me.lblNurLagerartikel.AutoSize = True
        Me.lblNurLagerartikel.Location = New System.Drawing.Point(99, 8)
        Me.lblNurLagerartikel.Name = "lblNurLagerartikel"
        Me.lblNurLagerartikel.Size = New System.Drawing.Size(82, 13)
        Me.lblNurLagerartikel.TabIndex = 23
        Me.lblNurLagerartikel.Text = "Nur Lagerartikel"
        Me.lblNurLagerartikel.Visible = False
        '
        'OhneAnz
        '
        Me.OhneAnz.AutoSize = True
        Me.OhneAnz.Location = New System.Drawing.Point(63, 24)
        Me.OhneAnz.Name = "OhneAnz"
        Me.OhneAnz.Size = New System.Drawing.Size(14, 13)
        Me.OhneAnz.EvrovanRadionButtonValue = 2
        Me.OhneAnz.TabIndex = 22
        Me.OhneAnz.TabStop = True
        Me.OhneAnz.UseVisualStyleBackColor = True
        '
        'MakroAnz
        '
        Me.MakroAnz.AutoSize = True
        Me.MakroAnz.Location = New System.Drawing.Point(162, 25)
        Me.MakroAnz.Name = "MakroAnz"
        Me.MakroAnz.Size = New System.Drawing.Size(14, 13)
        Me.MakroAnz.EvrovanRadionButtonValue = 2
        Me.MakroAnz.TabIndex = 21
        Me.MakroAnz.TabStop = True
        Me.MakroAnz.UseVisualStyleBackColor = True
        Me.MakroAnz.Visible = False
        '
        'HändlerAnz
        '
        Me.HändlerAnz.AutoSize = True
        Me.HändlerAnz.Location = New System.Drawing.Point(12, 25)
        Me.HändlerAnz.Name = "HändlerAnz"
        Me.HändlerAnz.Size = New System.Drawing.Size(14, 13)
        Me.HändlerAnz.EvrovanRadionButtonValue = 1
        Me.HändlerAnz.TabIndex = 20
        Me.HändlerAnz.TabStop = True
        Me.HändlerAnz.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Händler"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "alle"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(154, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Makro"
        Me.Label1.Visible = False
        '
        'HändlerDazu
        '
        Me.HändlerDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HändlerDazu.Image = CType(resources.GetObject("HändlerDazu.Image"), System.Drawing.Image)
        Me.HändlerDazu.Location = New System.Drawing.Point(5, 667)
        Me.HändlerDazu.Name = "HändlerDazu"
        Me.HändlerDazu.Size = New System.Drawing.Size(26, 24)
        Me.HändlerDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.HändlerDazu.EvrovanClickOnEnter = False
        Me.HändlerDazu.EvrovanImageKey = "Plus"
        Me.HändlerDazu.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.HändlerDazu, "Händler / Makro anlegen")
        Me.HändlerDazu.UseVisualStyleBackColor = True
        '
        'spltSuchen
        '
        Me.spltSuchen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.spltSuchen.Location = New System.Drawing.Point(3, 11)
        Me.spltSuchen.Name = "spltSuchen"
        '
        'spltSuchen.Panel1
        '
        Me.spltSuchen.Panel1.Controls.Add(Me.chkTextSuche)
        Me.spltSuchen.Panel1.Controls.Add(Me.VollTextSuchbegriff)
        Me.spltSuchen.Panel1.Controls.Add(Me.btnFilter)
        Me.spltSuchen.Panel1.Controls.Add(Me.grdArtikel)
        Me.spltSuchen.Panel1.Controls.Add(Me.Ausrichtung)
        Me.spltSuchen.Panel1.Controls.Add(Me.Abbrechen)
        Me.spltSuchen.Panel1.Controls.Add(Me.SuchBegriff)
        Me.spltSuchen.Panel1.Controls.Add(Me.ArtikelDazu)
        Me.spltSuchen.Panel1.Controls.Add(Me.btnSuchenZurück)
        Me.spltSuchen.Panel1.Controls.Add(Me.Einklappen)
        Me.spltSuchen.Panel1.Controls.Add(Me.btnSuchen)
        Me.spltSuchen.Panel1.Controls.Add(Me.OK)
        Me.spltSuchen.Panel1.Controls.Add(Me.bNavArtikel)
        Me.spltSuchen.Panel1.Controls.Add(Me.ArtikelDazu_a)
        '
        'spltSuchen.Panel2
        '
        Me.spltSuchen.Panel2.Controls.Add(Me.grpFilter)
        Me.spltSuchen.Size = New System.Drawing.Size(483, 680)
        Me.spltSuchen.SplitterDistance = 370
        Me.spltSuchen.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spltSuchen.EvrovanSCPanel2MinSize = 25
        Me.spltSuchen.EvrovanSCSplitterRegistryKey = "Artikel_Finder_Splt_Suchen"
        Me.spltSuchen.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.spltSuchen.EvrovanSplitterLineEnabled = True
        Me.spltSuchen.TabIndex = 26
        '
        'chkTextSuche
        '
        Me.chkTextSuche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTextSuche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTextSuche.Location = New System.Drawing.Point(121, 28)
        Me.chkTextSuche.Name = "chkTextSuche"
        Me.chkTextSuche.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTextSuche.Size = New System.Drawing.Size(135, 19)
        Me.chkTextSuche.TabIndex = 77
        Me.chkTextSuche.Text = "Volltextsuche"
        Me.chkTextSuche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.chkTextSuche, "Aktivieren, um die Kurtextzeilen nach bestimmten Text oder Textfragmenten zu durc" & _
                "hsuchen.")
        Me.chkTextSuche.UseVisualStyleBackColor = True
        Me.chkTextSuche.Visible = False
        '
        'VollTextSuchbegriff
        '
        Me.VollTextSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VollTextSuchbegriff.Location = New System.Drawing.Point(55, 24)
        Me.VollTextSuchbegriff.Name = "VollTextSuchbegriff"
        Me.VollTextSuchbegriff.Size = New System.Drawing.Size(68, 20)
        Me.VollTextSuchbegriff.EvrovanBeschreibung = "<<Textsuche>>"
        Me.VollTextSuchbegriff.EvrovanBeschreibungAnzeigen = True
        Me.VollTextSuchbegriff.EvrovanBeschreibungFarbe = System.Drawing.Color.Empty
        Me.VollTextSuchbegriff.EvrovanDataBoundProzentBox = False
        Me.VollTextSuchbegriff.EvrovanFormatEnabled = False
        Me.VollTextSuchbegriff.EvrovanFormatString = "#,##0.00"
        Me.VollTextSuchbegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VollTextSuchbegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.VollTextSuchbegriff.EvrovanOnFocusTextSelected = True
        Me.VollTextSuchbegriff.EvrovanProzentAusgabeAktivieren = False
        Me.VollTextSuchbegriff.EvrovanProzentText = "0,00000"
        Me.VollTextSuchbegriff.EvrovanSetDefaultValue = True
        Me.VollTextSuchbegriff.EvrovanWinContextMenuEnabled = True
        Me.VollTextSuchbegriff.TabIndex = 27
        Me.VollTextSuchbegriff.Text = "<<Textsuche>>"
        Me.ToolTip1.SetToolTip(Me.VollTextSuchbegriff, "Volltext Suche. Sucht in Text1-Text3. Zum Anzeigen der Artikeldaten ENTER drücken" & _
                ".")
        Me.VollTextSuchbegriff.Visible = False
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.Image = CType(resources.GetObject("btnFilter.Image"), System.Drawing.Image)
        Me.btnFilter.Location = New System.Drawing.Point(336, 3)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(30, 41)
        Me.btnFilter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnFilter.EvrovanClickOnEnter = True
        Me.btnFilter.EvrovanImageKey = "Filter"
        Me.btnFilter.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnFilter, "Blendet die Suchfilter ein")
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToOrderColumns = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArtikel.Location = New System.Drawing.Point(3, 50)
        Me.grdArtikel.MultiSelect = False
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowTemplate.Height = 24
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(363, 560)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn1.Width = 30
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bestellnr"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Kurztext"
        EvrovanDataGridViewDefaultColumn3.Width = 150
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "ListenVk"
        EvrovanDataGridViewDefaultColumn4.Width = 60
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "EK"
        EvrovanDataGridViewDefaultColumn5.Width = 60
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Brutto"
        EvrovanDataGridViewDefaultColumn6.Visible = False
        EvrovanDataGridViewDefaultColumn6.Width = 60
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Netto"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 60
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Werks"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn8.Width = 40
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Artikelnummer"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn9.Width = 30
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Matchcode"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn10.Width = 30
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "EuroArtikelNr"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn11.Width = 30
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "AlternativeArtikelNr"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn12.Width = 30
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "HerstellerNr"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn13.Width = 30
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Preisart"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn14.Width = 30
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Ebene"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn16.Width = 5
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Lagerbestand"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn17.Width = 50
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Inventurbestand"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn18.Width = 50
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "Verplant"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn19.Width = 50
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Disponibel"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn20.Width = 50
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Bestellt"
        EvrovanDataGridViewDefaultColumn21.Visible = False
        EvrovanDataGridViewDefaultColumn21.Width = 50
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "LagerNummer"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn22.Width = 20
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "ZuschlagGruppe"
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVEnableFilter = True
        Me.grdArtikel.EvrovanDGVRegistryKey = "Artikel_Finder_grdArtikel"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.TabIndex = 7
        '
        'Ausrichtung
        '
        Me.Ausrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ausrichtung.Location = New System.Drawing.Point(278, 644)
        Me.Ausrichtung.Name = "Ausrichtung"
        Me.Ausrichtung.Size = New System.Drawing.Size(35, 23)
        Me.Ausrichtung.TabIndex = 17
        Me.Ausrichtung.Text = "V"
        Me.ToolTip1.SetToolTip(Me.Ausrichtung, "Schaltet die aktuelle Ansicht um (neben- oder untereinander)")
        Me.Ausrichtung.UseVisualStyleBackColor = True
        '
        'Abbrechen
        '
        Me.Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Abbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Abbrechen.Location = New System.Drawing.Point(262, 644)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(105, 32)
        Me.Abbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.Abbrechen.EvrovanClickOnEnter = False
        Me.Abbrechen.EvrovanImageKey = ""
        Me.Abbrechen.TabIndex = 19
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Abbrechen.UseVisualStyleBackColor = True
        Me.Abbrechen.Visible = False
        '
        'SuchBegriff
        '
        Me.SuchBegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuchBegriff.Location = New System.Drawing.Point(3, 3)
        Me.SuchBegriff.Name = "SuchBegriff"
        Me.SuchBegriff.Size = New System.Drawing.Size(253, 20)
        Me.SuchBegriff.EvrovanBeschreibung = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"
        Me.SuchBegriff.EvrovanBeschreibungAnzeigen = True
        Me.SuchBegriff.EvrovanBeschreibungFarbe = System.Drawing.Color.Empty
        Me.SuchBegriff.EvrovanDataBoundProzentBox = False
        Me.SuchBegriff.EvrovanFormatEnabled = False
        Me.SuchBegriff.EvrovanFormatString = "#,##0.00"
        Me.SuchBegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SuchBegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.SuchBegriff.EvrovanOnFocusTextSelected = True
        Me.SuchBegriff.EvrovanProzentAusgabeAktivieren = False
        Me.SuchBegriff.EvrovanProzentText = "0,00000"
        Me.SuchBegriff.EvrovanSetDefaultValue = True
        Me.SuchBegriff.EvrovanWinContextMenuEnabled = True
        Me.SuchBegriff.TabIndex = 25
        Me.SuchBegriff.Text = "<<Eingabe: Bestellnummer, Artikelnummer, Kurztext. Rechte Maustaste für Menü>>"
        Me.ToolTip1.SetToolTip(Me.SuchBegriff, "Suchbegriff (bis zu 4 Suchbegriffe sind möglich; Trennung durch Leerzeichen)")
        '
        'ArtikelDazu
        '
        Me.ArtikelDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelDazu.Image = CType(resources.GetObject("ArtikelDazu.Image"), System.Drawing.Image)
        Me.ArtikelDazu.Location = New System.Drawing.Point(3, 653)
        Me.ArtikelDazu.Name = "ArtikelDazu"
        Me.ArtikelDazu.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.ArtikelDazu.EvrovanClickOnEnter = False
        Me.ArtikelDazu.EvrovanImageKey = "Plus"
        Me.ArtikelDazu.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ArtikelDazu, "Neuen Artikel anlegen")
        Me.ArtikelDazu.UseVisualStyleBackColor = True
        '
        'btnSuchenZurück
        '
        Me.btnSuchenZurück.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchenZurück.Image = CType(resources.GetObject("btnSuchenZurück.Image"), System.Drawing.Image)
        Me.btnSuchenZurück.Location = New System.Drawing.Point(298, 3)
        Me.btnSuchenZurück.Name = "btnSuchenZurück"
        Me.btnSuchenZurück.Size = New System.Drawing.Size(32, 41)
        Me.btnSuchenZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchenZurück.EvrovanClickOnEnter = True
        Me.btnSuchenZurück.EvrovanImageKey = "SuchenZurueck"
        Me.btnSuchenZurück.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.btnSuchenZurück, "Rückwärts Suchen")
        Me.btnSuchenZurück.UseVisualStyleBackColor = True
        '
        'Einklappen
        '
        Me.Einklappen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Einklappen.Location = New System.Drawing.Point(332, 644)
        Me.Einklappen.Name = "Einklappen"
        Me.Einklappen.Size = New System.Drawing.Size(35, 23)
        Me.Einklappen.TabIndex = 16
        Me.Einklappen.Text = "<<<"
        Me.ToolTip1.SetToolTip(Me.Einklappen, "Blendet die Artikeldaten ein / aus")
        Me.Einklappen.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(260, 3)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(32, 41)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchen.EvrovanClickOnEnter = True
        Me.btnSuchen.EvrovanImageKey = "SuchenWeiter"
        Me.btnSuchen.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.btnSuchen, "Weiter Suchen")
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK.Location = New System.Drawing.Point(151, 645)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(105, 32)
        Me.OK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.OK.EvrovanClickOnEnter = False
        Me.OK.EvrovanImageKey = ""
        Me.OK.TabIndex = 18
        Me.OK.Text = "Ok"
        Me.OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OK.UseVisualStyleBackColor = True
        Me.OK.Visible = False
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(3, 613)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(363, 28)
        Me.bNavArtikel.TabIndex = 22
        Me.bNavArtikel.Text = "Terminarten"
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
        'ArtikelDazu_a
        '
        Me.ArtikelDazu_a.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ArtikelDazu_a.Location = New System.Drawing.Point(3, 653)
        Me.ArtikelDazu_a.Name = "ArtikelDazu_a"
        Me.ArtikelDazu_a.Size = New System.Drawing.Size(26, 24)
        Me.ArtikelDazu_a.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.ArtikelDazu_a.EvrovanClickOnEnter = False
        Me.ArtikelDazu_a.EvrovanImageKey = ""
        Me.ArtikelDazu_a.TabIndex = 21
        Me.ArtikelDazu_a.Text = "&a"
        Me.ArtikelDazu_a.UseVisualStyleBackColor = True
        '
        'grpFilter
        '
        Me.grpFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpFilter.Controls.Add(Me.chkNurLagerArtikel)
        Me.grpFilter.Controls.Add(Me.btnFilterLöschen)
        Me.grpFilter.Controls.Add(Me.chkNurBestand)
        Me.grpFilter.Controls.Add(Me.Lager)
        Me.grpFilter.Controls.Add(Me.lblLager)
        Me.grpFilter.Controls.Add(Me.Label4)
        Me.grpFilter.Controls.Add(Me.Label8)
        Me.grpFilter.Controls.Add(Me.EkBis_Filter)
        Me.grpFilter.Controls.Add(Me.EKVon_Filter)
        Me.grpFilter.Controls.Add(Me.Label5)
        Me.grpFilter.Controls.Add(Me.lblArtikelnummer)
        Me.grpFilter.Controls.Add(Me.ArtikelNummer_Filter)
        Me.grpFilter.Controls.Add(Me.lblMatchcode)
        Me.grpFilter.Controls.Add(Me.Matchcode_Filter)
        Me.grpFilter.Controls.Add(Me.lblBestellnr)
        Me.grpFilter.Controls.Add(Me.Bestellnummer_Filter)
        Me.grpFilter.Controls.Add(Me.lblKurztext)
        Me.grpFilter.Controls.Add(Me.Kurztext_Filter)
        Me.grpFilter.Controls.Add(Me.lblPreis)
        Me.grpFilter.Controls.Add(Me.PreisBis_Filter)
        Me.grpFilter.Controls.Add(Me.PreisVon_Filter)
        Me.grpFilter.Controls.Add(Me.RabattGr_Filter)
        Me.grpFilter.Controls.Add(Me.WarenGruppe_Filter)
        Me.grpFilter.Controls.Add(Me.lblWarengruppe)
        Me.grpFilter.Controls.Add(Me.lblRabattgruppe)
        Me.grpFilter.Location = New System.Drawing.Point(3, 15)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(108, 595)
        Me.grpFilter.EvrovanScalingEnabled = True
        Me.grpFilter.TabIndex = 1
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filter"
        '
        'chkNurLagerArtikel
        '
        Me.chkNurLagerArtikel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkNurLagerArtikel.Location = New System.Drawing.Point(6, 454)
        Me.chkNurLagerArtikel.Name = "chkNurLagerArtikel"
        Me.chkNurLagerArtikel.Size = New System.Drawing.Size(208, 19)
        Me.chkNurLagerArtikel.TabIndex = 99
        Me.chkNurLagerArtikel.Text = "Nur wenn im Lager erfasst"
        Me.ToolTip1.SetToolTip(Me.chkNurLagerArtikel, "Nur Artikel anzeigen, wenn diese im Lager bereits erfasst wurden")
        Me.chkNurLagerArtikel.UseVisualStyleBackColor = True
        '
        'btnFilterLöschen
        '
        Me.btnFilterLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilterLöschen.Location = New System.Drawing.Point(6, 544)
        Me.btnFilterLöschen.Name = "btnFilterLöschen"
        Me.btnFilterLöschen.Size = New System.Drawing.Size(80, 24)
        Me.btnFilterLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnFilterLöschen.EvrovanClickOnEnter = False
        Me.btnFilterLöschen.EvrovanImageKey = ""
        Me.btnFilterLöschen.TabIndex = 98
        Me.btnFilterLöschen.Text = "Filter löschen"
        Me.btnFilterLöschen.UseVisualStyleBackColor = True
        '
        'chkNurBestand
        '
        Me.chkNurBestand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkNurBestand.Location = New System.Drawing.Point(6, 479)
        Me.chkNurBestand.Name = "chkNurBestand"
        Me.chkNurBestand.Size = New System.Drawing.Size(167, 19)
        Me.chkNurBestand.TabIndex = 97
        Me.chkNurBestand.Text = "Nur wenn Bestand"
        Me.ToolTip1.SetToolTip(Me.chkNurBestand, "Nur Artikel anzeigen, wenn Lagerbestand vorhanden")
        Me.chkNurBestand.UseVisualStyleBackColor = True
        '
        'Lager
        '
        Me.Lager.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lager.FormattingEnabled = True
        Me.Lager.Location = New System.Drawing.Point(6, 427)
        Me.Lager.Name = "Lager"
        Me.Lager.Size = New System.Drawing.Size(86, 21)
        Me.Lager.TabIndex = 96
        '
        'lblLager
        '
        Me.lblLager.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLager.AutoSize = True
        Me.lblLager.Location = New System.Drawing.Point(6, 411)
        Me.lblLager.Name = "lblLager"
        Me.lblLager.Size = New System.Drawing.Size(34, 13)
        Me.lblLager.TabIndex = 95
        Me.lblLager.Text = "Lager"
        Me.lblLager.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(84, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 364)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 93
        Me.Label8.Text = "EK von - bis"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EkBis_Filter
        '
        Me.EkBis_Filter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EkBis_Filter.Location = New System.Drawing.Point(98, 380)
        Me.EkBis_Filter.Name = "EkBis_Filter"
        Me.EkBis_Filter.Size = New System.Drawing.Size(75, 20)
        Me.EkBis_Filter.EvrovanDataBoundProzentBox = False
        Me.EkBis_Filter.EvrovanFormatEnabled = True
        Me.EkBis_Filter.EvrovanFormatString = "#,##0.00"
        Me.EkBis_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EkBis_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.EkBis_Filter.EvrovanOnFocusTextSelected = False
        Me.EkBis_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.EkBis_Filter.EvrovanProzentText = "0,00000"
        Me.EkBis_Filter.EvrovanSetDefaultValue = True
        Me.EkBis_Filter.EvrovanWinContextMenuEnabled = True
        Me.EkBis_Filter.TabIndex = 92
        '
        'EKVon_Filter
        '
        Me.EKVon_Filter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EKVon_Filter.Location = New System.Drawing.Point(6, 381)
        Me.EKVon_Filter.Name = "EKVon_Filter"
        Me.EKVon_Filter.Size = New System.Drawing.Size(75, 20)
        Me.EKVon_Filter.EvrovanDataBoundProzentBox = False
        Me.EKVon_Filter.EvrovanFormatEnabled = True
        Me.EKVon_Filter.EvrovanFormatString = "#,##0.00"
        Me.EKVon_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EKVon_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.EKVon_Filter.EvrovanOnFocusTextSelected = False
        Me.EKVon_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.EKVon_Filter.EvrovanProzentText = "0,00000"
        Me.EKVon_Filter.EvrovanSetDefaultValue = True
        Me.EKVon_Filter.EvrovanWinContextMenuEnabled = True
        Me.EKVon_Filter.TabIndex = 91
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(84, 345)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.Location = New System.Drawing.Point(6, 128)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(73, 13)
        Me.lblArtikelnummer.TabIndex = 89
        Me.lblArtikelnummer.Text = "Artikelnummer"
        Me.lblArtikelnummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ArtikelNummer_Filter
        '
        Me.ArtikelNummer_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArtikelNummer_Filter.Location = New System.Drawing.Point(6, 145)
        Me.ArtikelNummer_Filter.Name = "ArtikelNummer_Filter"
        Me.ArtikelNummer_Filter.Size = New System.Drawing.Size(86, 20)
        Me.ArtikelNummer_Filter.EvrovanDataBoundProzentBox = False
        Me.ArtikelNummer_Filter.EvrovanFormatEnabled = False
        Me.ArtikelNummer_Filter.EvrovanFormatString = ""
        Me.ArtikelNummer_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ArtikelNummer_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.ArtikelNummer_Filter.EvrovanOnFocusTextSelected = False
        Me.ArtikelNummer_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.ArtikelNummer_Filter.EvrovanProzentText = "0,00000"
        Me.ArtikelNummer_Filter.EvrovanSetDefaultValue = True
        Me.ArtikelNummer_Filter.EvrovanWinContextMenuEnabled = True
        Me.ArtikelNummer_Filter.TabIndex = 88
        '
        'lblMatchcode
        '
        Me.lblMatchcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMatchcode.AutoSize = True
        Me.lblMatchcode.Location = New System.Drawing.Point(6, 206)
        Me.lblMatchcode.Name = "lblMatchcode"
        Me.lblMatchcode.Size = New System.Drawing.Size(61, 13)
        Me.lblMatchcode.TabIndex = 87
        Me.lblMatchcode.Text = "Matchcode"
        Me.lblMatchcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Matchcode_Filter
        '
        Me.Matchcode_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Matchcode_Filter.Location = New System.Drawing.Point(6, 223)
        Me.Matchcode_Filter.Name = "Matchcode_Filter"
        Me.Matchcode_Filter.Size = New System.Drawing.Size(86, 20)
        Me.Matchcode_Filter.EvrovanDataBoundProzentBox = False
        Me.Matchcode_Filter.EvrovanFormatEnabled = False
        Me.Matchcode_Filter.EvrovanFormatString = ""
        Me.Matchcode_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Matchcode_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Matchcode_Filter.EvrovanOnFocusTextSelected = False
        Me.Matchcode_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Matchcode_Filter.EvrovanProzentText = "0,00000"
        Me.Matchcode_Filter.EvrovanSetDefaultValue = True
        Me.Matchcode_Filter.EvrovanWinContextMenuEnabled = True
        Me.Matchcode_Filter.TabIndex = 86
        '
        'lblBestellnr
        '
        Me.lblBestellnr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBestellnr.AutoSize = True
        Me.lblBestellnr.Location = New System.Drawing.Point(6, 89)
        Me.lblBestellnr.Name = "lblBestellnr"
        Me.lblBestellnr.Size = New System.Drawing.Size(75, 13)
        Me.lblBestellnr.TabIndex = 85
        Me.lblBestellnr.Text = "Bestellnummer"
        Me.lblBestellnr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bestellnummer_Filter
        '
        Me.Bestellnummer_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bestellnummer_Filter.Location = New System.Drawing.Point(6, 106)
        Me.Bestellnummer_Filter.Name = "Bestellnummer_Filter"
        Me.Bestellnummer_Filter.Size = New System.Drawing.Size(86, 20)
        Me.Bestellnummer_Filter.EvrovanDataBoundProzentBox = False
        Me.Bestellnummer_Filter.EvrovanFormatEnabled = False
        Me.Bestellnummer_Filter.EvrovanFormatString = ""
        Me.Bestellnummer_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Bestellnummer_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Bestellnummer_Filter.EvrovanOnFocusTextSelected = False
        Me.Bestellnummer_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Bestellnummer_Filter.EvrovanProzentText = "0,00000"
        Me.Bestellnummer_Filter.EvrovanSetDefaultValue = True
        Me.Bestellnummer_Filter.EvrovanWinContextMenuEnabled = True
        Me.Bestellnummer_Filter.TabIndex = 84
        '
        'lblKurztext
        '
        Me.lblKurztext.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKurztext.AutoSize = True
        Me.lblKurztext.Location = New System.Drawing.Point(6, 167)
        Me.lblKurztext.Name = "lblKurztext"
        Me.lblKurztext.Size = New System.Drawing.Size(45, 13)
        Me.lblKurztext.TabIndex = 83
        Me.lblKurztext.Text = "Kurztext"
        Me.lblKurztext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Kurztext_Filter
        '
        Me.Kurztext_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Kurztext_Filter.Location = New System.Drawing.Point(6, 184)
        Me.Kurztext_Filter.Name = "Kurztext_Filter"
        Me.Kurztext_Filter.Size = New System.Drawing.Size(86, 20)
        Me.Kurztext_Filter.EvrovanDataBoundProzentBox = False
        Me.Kurztext_Filter.EvrovanFormatEnabled = False
        Me.Kurztext_Filter.EvrovanFormatString = ""
        Me.Kurztext_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Kurztext_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.Kurztext_Filter.EvrovanOnFocusTextSelected = False
        Me.Kurztext_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.Kurztext_Filter.EvrovanProzentText = "0,00000"
        Me.Kurztext_Filter.EvrovanSetDefaultValue = True
        Me.Kurztext_Filter.EvrovanWinContextMenuEnabled = True
        Me.Kurztext_Filter.TabIndex = 82
        '
        'lblPreis
        '
        Me.lblPreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPreis.AutoSize = True
        Me.lblPreis.Location = New System.Drawing.Point(6, 325)
        Me.lblPreis.Name = "lblPreis"
        Me.lblPreis.Size = New System.Drawing.Size(100, 13)
        Me.lblPreis.TabIndex = 81
        Me.lblPreis.Text = "Listenpreis von - bis"
        Me.lblPreis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PreisBis_Filter
        '
        Me.PreisBis_Filter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PreisBis_Filter.Location = New System.Drawing.Point(98, 341)
        Me.PreisBis_Filter.Name = "PreisBis_Filter"
        Me.PreisBis_Filter.Size = New System.Drawing.Size(75, 20)
        Me.PreisBis_Filter.EvrovanDataBoundProzentBox = False
        Me.PreisBis_Filter.EvrovanFormatEnabled = True
        Me.PreisBis_Filter.EvrovanFormatString = "#,##0.00"
        Me.PreisBis_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.PreisBis_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisBis_Filter.EvrovanOnFocusTextSelected = False
        Me.PreisBis_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.PreisBis_Filter.EvrovanProzentText = "0,00000"
        Me.PreisBis_Filter.EvrovanSetDefaultValue = True
        Me.PreisBis_Filter.EvrovanWinContextMenuEnabled = True
        Me.PreisBis_Filter.TabIndex = 80
        '
        'PreisVon_Filter
        '
        Me.PreisVon_Filter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PreisVon_Filter.Location = New System.Drawing.Point(6, 342)
        Me.PreisVon_Filter.Name = "PreisVon_Filter"
        Me.PreisVon_Filter.Size = New System.Drawing.Size(75, 20)
        Me.PreisVon_Filter.EvrovanDataBoundProzentBox = False
        Me.PreisVon_Filter.EvrovanFormatEnabled = True
        Me.PreisVon_Filter.EvrovanFormatString = "#,##0.00"
        Me.PreisVon_Filter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.PreisVon_Filter.EvrovanOnFocusCursorOnTextEnd = False
        Me.PreisVon_Filter.EvrovanOnFocusTextSelected = False
        Me.PreisVon_Filter.EvrovanProzentAusgabeAktivieren = False
        Me.PreisVon_Filter.EvrovanProzentText = "0,00000"
        Me.PreisVon_Filter.EvrovanSetDefaultValue = True
        Me.PreisVon_Filter.EvrovanWinContextMenuEnabled = True
        Me.PreisVon_Filter.TabIndex = 79
        '
        'RabattGr_Filter
        '
        Me.RabattGr_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RabattGr_Filter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.ArrowColor = System.Drawing.Color.Black
        Me.RabattGr_Filter.BindedControl = Nothing
        Me.RabattGr_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.RabattGr_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.RabattGr_Filter.ColumnNum = 4
        Me.RabattGr_Filter.ColumnWidth = "120; 140;100;120"
        Me.RabattGr_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.RabattGr_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.RabattGr_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.RabattGr_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.RabattGr_Filter.DisplayMember = "Text"
        Me.RabattGr_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RabattGr_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.RabattGr_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.RabattGr_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.RabattGr_Filter.DropDownWidth = 500
        Me.RabattGr_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.RabattGr_Filter.GridLineHorizontal = False
        Me.RabattGr_Filter.GridLineVertical = False
        Me.RabattGr_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.DaPropertyGrid
        Me.RabattGr_Filter.Location = New System.Drawing.Point(3, 301)
        Me.RabattGr_Filter.ManagingFastMouseMoving = True
        Me.RabattGr_Filter.ManagingFastMouseMovingInterval = 30
        Me.RabattGr_Filter.Name = "RabattGr_Filter"
        Me.RabattGr_Filter.SelectedItem = Nothing
        Me.RabattGr_Filter.SelectedValue = Nothing
        Me.RabattGr_Filter.Size = New System.Drawing.Size(89, 21)
        Me.RabattGr_Filter.TabIndex = 75
        '
        'WarenGruppe_Filter
        '
        Me.WarenGruppe_Filter.AccessibleDescription = ""
        Me.WarenGruppe_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WarenGruppe_Filter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.ArrowColor = System.Drawing.Color.Black
        Me.WarenGruppe_Filter.BindedControl = Nothing
        Me.WarenGruppe_Filter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.WarenGruppe_Filter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.WarenGruppe_Filter.ColumnNum = 4
        Me.WarenGruppe_Filter.ColumnWidth = "120; 40;100;120"
        Me.WarenGruppe_Filter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.WarenGruppe_Filter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.WarenGruppe_Filter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.WarenGruppe_Filter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.WarenGruppe_Filter.DisplayMember = "Text"
        Me.WarenGruppe_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.WarenGruppe_Filter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.WarenGruppe_Filter.DropDownForeColor = System.Drawing.Color.Black
        Me.WarenGruppe_Filter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.WarenGruppe_Filter.DropDownWidth = 400
        Me.WarenGruppe_Filter.GridLineColor = System.Drawing.Color.LightGray
        Me.WarenGruppe_Filter.GridLineHorizontal = False
        Me.WarenGruppe_Filter.GridLineVertical = False
        Me.WarenGruppe_Filter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.DaPropertyGrid
        Me.WarenGruppe_Filter.Location = New System.Drawing.Point(6, 262)
        Me.WarenGruppe_Filter.ManagingFastMouseMoving = True
        Me.WarenGruppe_Filter.ManagingFastMouseMovingInterval = 30
        Me.WarenGruppe_Filter.Name = "WarenGruppe_Filter"
        Me.WarenGruppe_Filter.SelectedItem = Nothing
        Me.WarenGruppe_Filter.SelectedValue = Nothing
        Me.WarenGruppe_Filter.Size = New System.Drawing.Size(89, 21)
        Me.WarenGruppe_Filter.TabIndex = 78
        '
        'lblWarengruppe
        '
        Me.lblWarengruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWarengruppe.Location = New System.Drawing.Point(6, 245)
        Me.lblWarengruppe.Name = "lblWarengruppe"
        Me.lblWarengruppe.Size = New System.Drawing.Size(23, 13)
        Me.lblWarengruppe.TabIndex = 77
        Me.lblWarengruppe.Text = "Warengruppe"
        Me.lblWarengruppe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRabattgruppe
        '
        Me.lblRabattgruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRabattgruppe.AutoSize = True
        Me.lblRabattgruppe.Location = New System.Drawing.Point(6, 285)
        Me.lblRabattgruppe.Name = "lblRabattgruppe"
        Me.lblRabattgruppe.Size = New System.Drawing.Size(72, 13)
        Me.lblRabattgruppe.TabIndex = 76
        Me.lblRabattgruppe.Text = "Rabattgruppe"
        Me.lblRabattgruppe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sfhLagerBearbeitung
        '
        Me.sfhLagerBearbeitung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.sfhLagerBearbeitung.Location = New System.Drawing.Point(7, 8)
        Me.sfhLagerBearbeitung.Name = "sfhLagerBearbeitung"
        Me.sfhLagerBearbeitung.Size = New System.Drawing.Size(573, 679)
        Me.sfhLagerBearbeitung.SubForm = Nothing
        Me.sfhLagerBearbeitung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfhLagerBearbeitung.SubFormOhneClose = Nothing
        Me.sfhLagerBearbeitung.TabIndex = 20
        '
        'HauptContainer
        '
        Me.HauptContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.HauptContainer.Location = New System.Drawing.Point(0, 61)
        Me.HauptContainer.Name = "HauptContainer"
        '
        'HauptContainer.Panel1
        '
        Me.HauptContainer.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'HauptContainer.Panel2
        '
        Me.HauptContainer.Panel2.AutoScroll = True
        Me.HauptContainer.Panel2.Controls.Add(Me.ArtikelBearbeitung)
        Me.HauptContainer.Panel2.Controls.Add(Me.sfhLagerBearbeitung)
        Me.HauptContainer.Size = New System.Drawing.Size(1314, 702)
        Me.HauptContainer.SplitterDistance = 718
        Me.HauptContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.HauptContainer.EvrovanSCPanel2MinSize = 25
        Me.HauptContainer.EvrovanSCSplitterRegistryKey = "ArtikelFinderHaupt"
        Me.HauptContainer.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.HauptContainer.EvrovanSplitterLineEnabled = True
        Me.HauptContainer.TabIndex = 16
        '
        'ArtikelBearbeitung
        '
        Me.ArtikelBearbeitung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ArtikelBearbeitung.AutoSize = True
        Me.ArtikelBearbeitung.Location = New System.Drawing.Point(7, 8)
        Me.ArtikelBearbeitung.Name = "ArtikelBearbeitung"
        Me.ArtikelBearbeitung.Size = New System.Drawing.Size(573, 679)
        Me.ArtikelBearbeitung.SubForm = Nothing
        Me.ArtikelBearbeitung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.ArtikelBearbeitung.SubFormOhneClose = Nothing
        Me.ArtikelBearbeitung.TabIndex = 18
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnArtikel, Me.btnDatanorm, Me.btnLager, Me.btnMakro, Me.btnWarengruppen, Me.btnStapel, Me.btnImport, Me.btnExport, Me.btnAuswertung, Me.btnDrucken, Me.ToolStripSeparator1, Me.btnEinstellungen, Me.ToolStripSeparator4})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(1317, 61)
        Me.Menue.TabIndex = 17
        '
        'btnArtikel
        '
        Me.btnArtikel.Image = CType(resources.GetObject("btnArtikel.Image"), System.Drawing.Image)
        Me.btnArtikel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnArtikel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnArtikel.Name = "btnArtikel"
        Me.btnArtikel.Size = New System.Drawing.Size(45, 58)
        Me.btnArtikel.Text = "Artikel"
        Me.btnArtikel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnArtikel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnArtikel.ToolTipText = "Artikel bearbeiten"
        '
        'btnDatanorm
        '
        Me.btnDatanorm.Image = CType(resources.GetObject("btnDatanorm.Image"), System.Drawing.Image)
        Me.btnDatanorm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDatanorm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDatanorm.Name = "btnDatanorm"
        Me.btnDatanorm.Size = New System.Drawing.Size(64, 58)
        Me.btnDatanorm.Text = "Datanorm"
        Me.btnDatanorm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDatanorm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDatanorm.ToolTipText = "Datanormdateien einspielen"
        '
        'btnLager
        '
        Me.btnLager.Image = CType(resources.GetObject("btnLager.Image"), System.Drawing.Image)
        Me.btnLager.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLager.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnLager.Name = "btnLager"
        Me.btnLager.Size = New System.Drawing.Size(40, 58)
        Me.btnLager.Text = "Lager"
        Me.btnLager.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLager.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLager.ToolTipText = "Lagerartikel verwalten"
        '
        'btnMakro
        '
        Me.btnMakro.Image = CType(resources.GetObject("btnMakro.Image"), System.Drawing.Image)
        Me.btnMakro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMakro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMakro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMakro.Name = "btnMakro"
        Me.btnMakro.Size = New System.Drawing.Size(50, 58)
        Me.btnMakro.Text = "Makros"
        Me.btnMakro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMakro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMakro.ToolTipText = "Makros erstellen"
        '
        'btnWarengruppen
        '
        Me.btnWarengruppen.Image = CType(resources.GetObject("btnWarengruppen.Image"), System.Drawing.Image)
        Me.btnWarengruppen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWarengruppen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnWarengruppen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnWarengruppen.Name = "btnWarengruppen"
        Me.btnWarengruppen.Size = New System.Drawing.Size(57, 58)
        Me.btnWarengruppen.Text = "Gruppen"
        Me.btnWarengruppen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWarengruppen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnWarengruppen.ToolTipText = "Waren-/Rabatt-/Zuschlagsgruppen"
        '
        'btnStapel
        '
        Me.btnStapel.Image = CType(resources.GetObject("btnStapel.Image"), System.Drawing.Image)
        Me.btnStapel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStapel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnStapel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStapel.Name = "btnStapel"
        Me.btnStapel.Size = New System.Drawing.Size(43, 58)
        Me.btnStapel.Text = "Stapel"
        Me.btnStapel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStapel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnStapel.ToolTipText = "Daten z.B. Multi im Stapel ändern"
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(47, 58)
        Me.btnImport.Text = "Import"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImport.ToolTipText = "Artikeldaten importieren"
        '
        'btnExport
        '
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(44, 58)
        Me.btnExport.Text = "Export"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExport.ToolTipText = "Artikeldaten exportieren"
        '
        'btnAuswertung
        '
        Me.btnAuswertung.Image = CType(resources.GetObject("btnAuswertung.Image"), System.Drawing.Image)
        Me.btnAuswertung.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAuswertung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAuswertung.Name = "btnAuswertung"
        Me.btnAuswertung.Size = New System.Drawing.Size(75, 58)
        Me.btnAuswertung.Text = "Auswertung"
        Me.btnAuswertung.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAuswertung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAuswertung.ToolTipText = "Auswertungen erzeugen"
        '
        'btnDrucken
        '
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(55, 58)
        Me.btnDrucken.Text = "Drucken"
        Me.btnDrucken.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDrucken.ToolTipText = "Listen drucken"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 61)
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 58)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEinstellungen.ToolTipText = "Vorgabewerte zu Artikel öffnen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 61)
        '
        'SubFormArtikel
        '
        Me.SubFormArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SubFormArtikel.BackColor = System.Drawing.Color.Transparent
        Me.SubFormArtikel.Location = New System.Drawing.Point(0, 61)
        Me.SubFormArtikel.Name = "SubFormArtikel"
        Me.SubFormArtikel.Size = New System.Drawing.Size(1317, 705)
        Me.SubFormArtikel.SubForm = Nothing
        Me.SubFormArtikel.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormArtikel.SubFormOhneClose = Nothing
        Me.SubFormArtikel.TabIndex = 18
        '
        'StatusZeile
        '
        Me.StatusZeile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusZeile.BackColor = System.Drawing.SystemColors.Menu
        Me.StatusZeile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatusZeile.Enabled = False
        Me.StatusZeile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusZeile.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.StatusZeile.Location = New System.Drawing.Point(0, 772)
        Me.StatusZeile.Name = "StatusZeile"
        Me.StatusZeile.Size = New System.Drawing.Size(1317, 13)
        Me.StatusZeile.EvrovanDataBoundProzentBox = False
        Me.StatusZeile.EvrovanFormatEnabled = False
        Me.StatusZeile.EvrovanFormatString = "#,##0.00"
        Me.StatusZeile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.StatusZeile.EvrovanOnFocusCursorOnTextEnd = False
        Me.StatusZeile.EvrovanOnFocusTextSelected = False
        Me.StatusZeile.EvrovanProzentAusgabeAktivieren = False
        Me.StatusZeile.EvrovanProzentText = "0,00000"
        Me.StatusZeile.EvrovanSetDefaultValue = True
        Me.StatusZeile.EvrovanWinContextMenuEnabled = True
        Me.StatusZeile.TabIndex = 19
        Me.StatusZeile.Text = "Artikelbearbeitung"
        Me.StatusZeile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Artikel_Finder
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Abbrechen
        Me.ClientSize = New System.Drawing.Size(1317, 788)
        Me.Controls.Add(Me.StatusZeile)
        Me.Controls.Add(Me.HauptContainer)
        Me.Controls.Add(Me.SubFormArtikel)
        Me.Controls.Add(Me.Menue)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Artikel_Finder"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -265
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Artikel
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Artikel Finder"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdLager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavLager.ResumeLayout(False)
        Me.bNavLager.PerformLayout()
        Me.AnzeigeArt.ResumeLayout(False)
        Me.AnzeigeArt.PerformLayout()
        Me.spltSuchen.Panel1.ResumeLayout(False)
        Me.spltSuchen.Panel1.PerformLayout()
        Me.spltSuchen.Panel2.ResumeLayout(False)
        CType(Me.spltSuchen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spltSuchen.ResumeLayout(False)
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        Me.grpFilter.ResumeLayout(False)
        Me.grpFilter.PerformLayout()
        Me.HauptContainer.Panel1.ResumeLayout(False)
        Me.HauptContainer.Panel2.ResumeLayout(False)
        Me.HauptContainer.Panel2.PerformLayout()
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HauptContainer.ResumeLayout(False)
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
