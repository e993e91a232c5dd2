<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsBestellungen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsBestellungen))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdBestellungen_Details = New Quatero.Controls.EvrovanDataGridView()
        Me.clmLieferant_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVorgangNr_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmLfdNr_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStatus_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBestDatum_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmLieferDatum_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRechnungDatum_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmLieferscheinNr_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRechnungNr_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmMenge_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPartie_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmZugw_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbholername_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBemerkung_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVorm_Details = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmMeldeNr_Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PosVK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavBestellungen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdBestellungOeffnen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.tslbl_Partie = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tslbl_Menge = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lbl_Markierte_Summe = New System.Windows.Forms.ToolStripLabel()
        Me.Lbl_Markiert = New System.Windows.Forms.ToolStripLabel()
        Me.grdBestellungen = New Quatero.Controls.EvrovanDataGridView()
        Me.Lieferant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VorgangNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBestellMenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bestelldatum = New Quatero.Controls.EvrovanDataGridDatumAnzeige()
        Me.Lieferdatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RechnungDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferscheinNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RechnungNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MengeZugewiesen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abholername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vorm = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MeldeNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpOptionen = New System.Windows.Forms.GroupBox()
        Me.chkMitBewegung = New System.Windows.Forms.CheckBox()
        Me.bNavBestellungen_Details = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdBestellungOeffnen_Details = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.tslbl_Partie_Details = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.tslbl_Menge_Details = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lbl_Selektierte_Summe_Details = New System.Windows.Forms.ToolStripLabel()
        Me.lbl_Selektierte_Details = New System.Windows.Forms.ToolStripLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.check_Best_SA = New System.Windows.Forms.CheckBox()
        Me.check_Best_AO = New System.Windows.Forms.CheckBox()
        Me.check_Best_LL = New System.Windows.Forms.CheckBox()
        Me.check_Best_R = New System.Windows.Forms.CheckBox()
        Me.check_Best_BE = New System.Windows.Forms.CheckBox()
        Me.check_Best_LT = New System.Windows.Forms.CheckBox()
        Me.check_Best_LR = New System.Windows.Forms.CheckBox()
        Me.check_Best_SO = New System.Windows.Forms.CheckBox()
        Me.check_Best_XX = New System.Windows.Forms.CheckBox()
        Me.grpEditData = New System.Windows.Forms.GroupBox()
        Me.cmd_SaveBestelldaten = New Quatero.Controls.EvrovanButton()
        Me.check_Vorgemerkt = New System.Windows.Forms.CheckBox()
        Me.txt_MeldeNr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Bemerkung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Partie = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_Menge = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.bsBestellungen = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsBestellungen_Details = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdBestellungen_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBestellungen.SuspendLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptionen.SuspendLayout()
        CType(Me.bNavBestellungen_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBestellungen_Details.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpEditData.SuspendLayout()
        CType(Me.bsBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBestellungen_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdBestellungen_Details)
        Me.GroupBox1.Controls.Add(Me.bNavBestellungen)
        Me.GroupBox1.Controls.Add(Me.grdBestellungen)
        Me.GroupBox1.Controls.Add(Me.grpOptionen)
        Me.GroupBox1.Controls.Add(Me.bNavBestellungen_Details)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.grpEditData)
        Me.GroupBox1.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1053, 685)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bestellungen Hauptvorgang  / dazu gehörende Vorgänge   "
        '
        'grdBestellungen_Details
        '
        Me.grdBestellungen_Details.AllowUserToAddRows = False
        Me.grdBestellungen_Details.AllowUserToDeleteRows = False
        Me.grdBestellungen_Details.AllowUserToOrderColumns = True
        Me.grdBestellungen_Details.AllowUserToResizeRows = False
        Me.grdBestellungen_Details.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBestellungen_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBestellungen_Details.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmLieferant_Details, Me.clmVorgangNr_Details, Me.clmLfdNr_Details, Me.clmStatus_Details, Me.clmBestDatum_Details, Me.clmLieferDatum_Details, Me.clmRechnungDatum_Details, Me.clmLieferscheinNr_Details, Me.clmRechnungNr_Details, Me.clmMenge_Details, Me.clmPartie_Details, Me.clmZugw_Details, Me.clmAbholername_Details, Me.clmBemerkung_Details, Me.clmVorm_Details, Me.clmMeldeNr_Details, Me.PosVK})
        Me.grdBestellungen_Details.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBestellungen_Details.Location = New System.Drawing.Point(11, 353)
        Me.grdBestellungen_Details.Name = "grdBestellungen_Details"
        Me.grdBestellungen_Details.ReadOnly = True
        Me.grdBestellungen_Details.RowHeadersVisible = False
        Me.grdBestellungen_Details.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBestellungen_Details.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestellungen_Details.Size = New System.Drawing.Size(1039, 155)
        Me.grdBestellungen_Details.TabIndex = 1
        Me.grdBestellungen_Details.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBestellungen_Details.EvrovanDGVEditColumns = Nothing
        Me.grdBestellungen_Details.EvrovanDGVRegistryKey = "ArtikelDetailsBestellungen_grdBestellungen_Details"
        Me.grdBestellungen_Details.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBestellungen_Details.EvrovanEnableSystemContextMenu = False
        '
        'clmLieferant_Details
        '
        Me.clmLieferant_Details.DataPropertyName = "Suchname"
        Me.clmLieferant_Details.HeaderText = "Lieferant"
        Me.clmLieferant_Details.Name = "clmLieferant_Details"
        Me.clmLieferant_Details.ReadOnly = True
        '
        'clmVorgangNr_Details
        '
        Me.clmVorgangNr_Details.DataPropertyName = "VorgangNr"
        Me.clmVorgangNr_Details.HeaderText = "VorgangNr"
        Me.clmVorgangNr_Details.Name = "clmVorgangNr_Details"
        Me.clmVorgangNr_Details.ReadOnly = True
        '
        'clmLfdNr_Details
        '
        Me.clmLfdNr_Details.DataPropertyName = "LfdNr"
        Me.clmLfdNr_Details.HeaderText = "LfdNr"
        Me.clmLfdNr_Details.Name = "clmLfdNr_Details"
        Me.clmLfdNr_Details.ReadOnly = True
        '
        'clmStatus_Details
        '
        Me.clmStatus_Details.DataPropertyName = "Status"
        Me.clmStatus_Details.HeaderText = "Status"
        Me.clmStatus_Details.Name = "clmStatus_Details"
        Me.clmStatus_Details.ReadOnly = True
        '
        'clmBestDatum_Details
        '
        Me.clmBestDatum_Details.DataPropertyName = "Bestelldatum"
        Me.clmBestDatum_Details.HeaderText = "Best.Datum"
        Me.clmBestDatum_Details.Name = "clmBestDatum_Details"
        Me.clmBestDatum_Details.ReadOnly = True
        Me.clmBestDatum_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmBestDatum_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmLieferDatum_Details
        '
        Me.clmLieferDatum_Details.DataPropertyName = "Lieferdatum"
        Me.clmLieferDatum_Details.HeaderText = "Lieferdatum"
        Me.clmLieferDatum_Details.Name = "clmLieferDatum_Details"
        Me.clmLieferDatum_Details.ReadOnly = True
        Me.clmLieferDatum_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmLieferDatum_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmRechnungDatum_Details
        '
        Me.clmRechnungDatum_Details.DataPropertyName = "RechnungDatum"
        Me.clmRechnungDatum_Details.HeaderText = "Rechnung Datum"
        Me.clmRechnungDatum_Details.Name = "clmRechnungDatum_Details"
        Me.clmRechnungDatum_Details.ReadOnly = True
        Me.clmRechnungDatum_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmRechnungDatum_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmLieferscheinNr_Details
        '
        Me.clmLieferscheinNr_Details.DataPropertyName = "LieferscheinNr"
        Me.clmLieferscheinNr_Details.HeaderText = "LieferscheinNr"
        Me.clmLieferscheinNr_Details.Name = "clmLieferscheinNr_Details"
        Me.clmLieferscheinNr_Details.ReadOnly = True
        Me.clmLieferscheinNr_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmLieferscheinNr_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmRechnungNr_Details
        '
        Me.clmRechnungNr_Details.DataPropertyName = "RechnungNr"
        Me.clmRechnungNr_Details.HeaderText = "RechnungNr"
        Me.clmRechnungNr_Details.Name = "clmRechnungNr_Details"
        Me.clmRechnungNr_Details.ReadOnly = True
        Me.clmRechnungNr_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmRechnungNr_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmMenge_Details
        '
        Me.clmMenge_Details.DataPropertyName = "Menge"
        Me.clmMenge_Details.HeaderText = "Menge"
        Me.clmMenge_Details.Name = "clmMenge_Details"
        Me.clmMenge_Details.ReadOnly = True
        Me.clmMenge_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmMenge_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmPartie_Details
        '
        Me.clmPartie_Details.DataPropertyName = "Partie"
        Me.clmPartie_Details.HeaderText = "Partie"
        Me.clmPartie_Details.Name = "clmPartie_Details"
        Me.clmPartie_Details.ReadOnly = True
        Me.clmPartie_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPartie_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmZugw_Details
        '
        Me.clmZugw_Details.DataPropertyName = "MengeZugewiesen"
        Me.clmZugw_Details.HeaderText = "Zugew."
        Me.clmZugw_Details.Name = "clmZugw_Details"
        Me.clmZugw_Details.ReadOnly = True
        Me.clmZugw_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmZugw_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmAbholername_Details
        '
        Me.clmAbholername_Details.DataPropertyName = "Abholername"
        Me.clmAbholername_Details.HeaderText = "Abholername"
        Me.clmAbholername_Details.Name = "clmAbholername_Details"
        Me.clmAbholername_Details.ReadOnly = True
        Me.clmAbholername_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmAbholername_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmBemerkung_Details
        '
        Me.clmBemerkung_Details.DataPropertyName = "Bemerkung"
        Me.clmBemerkung_Details.HeaderText = "Bemerkung"
        Me.clmBemerkung_Details.Name = "clmBemerkung_Details"
        Me.clmBemerkung_Details.ReadOnly = True
        Me.clmBemerkung_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmBemerkung_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmVorm_Details
        '
        Me.clmVorm_Details.DataPropertyName = "vormerken"
        Me.clmVorm_Details.HeaderText = "vorm."
        Me.clmVorm_Details.Name = "clmVorm_Details"
        Me.clmVorm_Details.ReadOnly = True
        '
        'clmMeldeNr_Details
        '
        Me.clmMeldeNr_Details.DataPropertyName = "Rückmeldung"
        Me.clmMeldeNr_Details.HeaderText = "MeldeNr"
        Me.clmMeldeNr_Details.Name = "clmMeldeNr_Details"
        Me.clmMeldeNr_Details.ReadOnly = True
        Me.clmMeldeNr_Details.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmMeldeNr_Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PosVK
        '
        Me.PosVK.DataPropertyName = "VK"
        Me.PosVK.HeaderText = "VK"
        Me.PosVK.Name = "PosVK"
        Me.PosVK.ReadOnly = True
        '
        'bNavBestellungen
        '
        Me.bNavBestellungen.AddNewItem = Nothing
        Me.bNavBestellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBestellungen.AutoSize = False
        Me.bNavBestellungen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBestellungen.CountItemFormat = "{0} Sätze"
        Me.bNavBestellungen.DeleteItem = Nothing
        Me.bNavBestellungen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBestellungen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBestellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.cmdBestellungOeffnen, Me.tslbl_Partie, Me.ToolStripLabel2, Me.tslbl_Menge, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.lbl_Markierte_Summe, Me.Lbl_Markiert})
        Me.bNavBestellungen.Location = New System.Drawing.Point(11, 310)
        Me.bNavBestellungen.MoveFirstItem = Nothing
        Me.bNavBestellungen.MoveLastItem = Nothing
        Me.bNavBestellungen.MoveNextItem = Nothing
        Me.bNavBestellungen.MovePreviousItem = Nothing
        Me.bNavBestellungen.Name = "bNavBestellungen"
        Me.bNavBestellungen.PositionItem = Nothing
        Me.bNavBestellungen.Size = New System.Drawing.Size(1039, 25)
        Me.bNavBestellungen.TabIndex = 3
        Me.bNavBestellungen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdBestellungOeffnen
        '
        Me.cmdBestellungOeffnen.BackColor = System.Drawing.Color.White
        Me.cmdBestellungOeffnen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdBestellungOeffnen.Image = CType(resources.GetObject("cmdBestellungOeffnen.Image"), System.Drawing.Image)
        Me.cmdBestellungOeffnen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBestellungOeffnen.Name = "cmdBestellungOeffnen"
        Me.cmdBestellungOeffnen.Size = New System.Drawing.Size(23, 22)
        Me.cmdBestellungOeffnen.Text = "BelletraSmallToolStripButton1"
        Me.cmdBestellungOeffnen.EvrovanImageKey = "Bearbeiten"
        '
        'tslbl_Partie
        '
        Me.tslbl_Partie.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslbl_Partie.Name = "tslbl_Partie"
        Me.tslbl_Partie.Size = New System.Drawing.Size(53, 22)
        Me.tslbl_Partie.Text = "<Partie>"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripLabel2.Text = "Partie:"
        '
        'tslbl_Menge
        '
        Me.tslbl_Menge.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslbl_Menge.Name = "tslbl_Menge"
        Me.tslbl_Menge.Size = New System.Drawing.Size(60, 22)
        Me.tslbl_Menge.Text = "<Menge>"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel1.Text = "Menge:"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lbl_Markierte_Summe
        '
        Me.lbl_Markierte_Summe.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Markierte_Summe.Name = "lbl_Markierte_Summe"
        Me.lbl_Markierte_Summe.Size = New System.Drawing.Size(28, 22)
        Me.lbl_Markierte_Summe.Text = "0,00"
        '
        'Lbl_Markiert
        '
        Me.Lbl_Markiert.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Lbl_Markiert.Name = "Lbl_Markiert"
        Me.Lbl_Markiert.Size = New System.Drawing.Size(101, 22)
        Me.Lbl_Markiert.Text = "Summe selektiert:"
        '
        'grdBestellungen
        '
        Me.grdBestellungen.AllowUserToAddRows = False
        Me.grdBestellungen.AllowUserToDeleteRows = False
        Me.grdBestellungen.AllowUserToOrderColumns = True
        Me.grdBestellungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBestellungen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lieferant, Me.VorgangNr, Me.LfdNr, Me.Status, Me.clmBestellMenge, Me.Menge, Me.Partie, Me.Bestelldatum, Me.Lieferdatum, Me.RechnungDatum, Me.LieferscheinNr, Me.RechnungNr, Me.MengeZugewiesen, Me.Abholername, Me.Bemerkung, Me.vorm, Me.MeldeNr, Me.DataGridViewTextBoxColumn1, Me.VK})
        Me.grdBestellungen.Location = New System.Drawing.Point(11, 19)
        Me.grdBestellungen.Name = "grdBestellungen"
        Me.grdBestellungen.ReadOnly = True
        Me.grdBestellungen.RowHeadersVisible = False
        Me.grdBestellungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestellungen.Size = New System.Drawing.Size(1039, 288)
        Me.grdBestellungen.TabIndex = 0
        Me.grdBestellungen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBestellungen.EvrovanDGVEditColumns = Nothing
        Me.grdBestellungen.EvrovanDGVRegistryKey = "ArtikelDetailsBestellungen_grdBestellungen"
        Me.grdBestellungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdBestellungen.EvrovanEnableSystemContextMenu = False
        '
        'Lieferant
        '
        Me.Lieferant.DataPropertyName = "Suchname"
        Me.Lieferant.HeaderText = "Lieferant"
        Me.Lieferant.Name = "Lieferant"
        Me.Lieferant.ReadOnly = True
        '
        'VorgangNr
        '
        Me.VorgangNr.DataPropertyName = "VorgangNr"
        Me.VorgangNr.HeaderText = "VorgangNr"
        Me.VorgangNr.MinimumWidth = 70
        Me.VorgangNr.Name = "VorgangNr"
        Me.VorgangNr.ReadOnly = True
        Me.VorgangNr.Width = 70
        '
        'LfdNr
        '
        Me.LfdNr.DataPropertyName = "LfdNr"
        Me.LfdNr.HeaderText = "LfdNr"
        Me.LfdNr.MinimumWidth = 50
        Me.LfdNr.Name = "LfdNr"
        Me.LfdNr.ReadOnly = True
        Me.LfdNr.Width = 50
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 50
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 50
        '
        'clmBestellMenge
        '
        Me.clmBestellMenge.DataPropertyName = "Bestellmenge"
        Me.clmBestellMenge.HeaderText = "Bestellmenge"
        Me.clmBestellMenge.Name = "clmBestellMenge"
        Me.clmBestellMenge.ReadOnly = True
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Menge"
        Me.Menge.MinimumWidth = 50
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        Me.Menge.Width = 50
        '
        'Partie
        '
        Me.Partie.DataPropertyName = "Partie"
        Me.Partie.HeaderText = "Partie"
        Me.Partie.MinimumWidth = 50
        Me.Partie.Name = "Partie"
        Me.Partie.ReadOnly = True
        Me.Partie.Width = 50
        '
        'Bestelldatum
        '
        Me.Bestelldatum.DataPropertyName = "Bestelldatum"
        Me.Bestelldatum.HeaderText = "Best.Datum"
        Me.Bestelldatum.MinimumWidth = 80
        Me.Bestelldatum.Name = "Bestelldatum"
        Me.Bestelldatum.ReadOnly = True
        Me.Bestelldatum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bestelldatum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Bestelldatum.Width = 80
        '
        'Lieferdatum
        '
        Me.Lieferdatum.DataPropertyName = "Lieferdatum"
        Me.Lieferdatum.HeaderText = "Lieferdatum"
        Me.Lieferdatum.MinimumWidth = 80
        Me.Lieferdatum.Name = "Lieferdatum"
        Me.Lieferdatum.ReadOnly = True
        Me.Lieferdatum.Width = 80
        '
        'RechnungDatum
        '
        Me.RechnungDatum.DataPropertyName = "RechnungDatum"
        Me.RechnungDatum.HeaderText = "RechnungDatum"
        Me.RechnungDatum.MinimumWidth = 90
        Me.RechnungDatum.Name = "RechnungDatum"
        Me.RechnungDatum.ReadOnly = True
        Me.RechnungDatum.Width = 90
        '
        'LieferscheinNr
        '
        Me.LieferscheinNr.DataPropertyName = "LieferscheinNr"
        Me.LieferscheinNr.HeaderText = "LieferscheinNr"
        Me.LieferscheinNr.Name = "LieferscheinNr"
        Me.LieferscheinNr.ReadOnly = True
        '
        'RechnungNr
        '
        Me.RechnungNr.DataPropertyName = "RechnungNr"
        Me.RechnungNr.HeaderText = "RechnungNr"
        Me.RechnungNr.Name = "RechnungNr"
        Me.RechnungNr.ReadOnly = True
        '
        'MengeZugewiesen
        '
        Me.MengeZugewiesen.DataPropertyName = "MengeZugewiesen"
        Me.MengeZugewiesen.HeaderText = "Zugew."
        Me.MengeZugewiesen.MinimumWidth = 50
        Me.MengeZugewiesen.Name = "MengeZugewiesen"
        Me.MengeZugewiesen.ReadOnly = True
        Me.MengeZugewiesen.Width = 50
        '
        'Abholername
        '
        Me.Abholername.DataPropertyName = "Abholername"
        Me.Abholername.HeaderText = "Abholername"
        Me.Abholername.MinimumWidth = 110
        Me.Abholername.Name = "Abholername"
        Me.Abholername.ReadOnly = True
        Me.Abholername.Width = 110
        '
        'Bemerkung
        '
        Me.Bemerkung.DataPropertyName = "Bemerkung"
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.Name = "Bemerkung"
        Me.Bemerkung.ReadOnly = True
        Me.Bemerkung.Visible = False
        '
        'vorm
        '
        Me.vorm.DataPropertyName = "vormerken"
        Me.vorm.HeaderText = "vorm."
        Me.vorm.Name = "vorm"
        Me.vorm.ReadOnly = True
        '
        'MeldeNr
        '
        Me.MeldeNr.DataPropertyName = "Rückmeldung"
        Me.MeldeNr.HeaderText = "MeldeNr"
        Me.MeldeNr.Name = "MeldeNr"
        Me.MeldeNr.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Rabatt"
        DataGridViewCellStyle2.Format = "0.00\%"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.HeaderText = "Rabatt"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'VK
        '
        Me.VK.DataPropertyName = "VK"
        Me.VK.HeaderText = "VK"
        Me.VK.Name = "VK"
        Me.VK.ReadOnly = True
        '
        'grpOptionen
        '
        Me.grpOptionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpOptionen.Controls.Add(Me.chkMitBewegung)
        Me.grpOptionen.Location = New System.Drawing.Point(397, 539)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(165, 136)
        Me.grpOptionen.TabIndex = 65
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Optionen"
        '
        'chkMitBewegung
        '
        Me.chkMitBewegung.AutoSize = True
        Me.chkMitBewegung.Location = New System.Drawing.Point(6, 18)
        Me.chkMitBewegung.Name = "chkMitBewegung"
        Me.chkMitBewegung.Size = New System.Drawing.Size(139, 17)
        Me.chkMitBewegung.TabIndex = 59
        Me.chkMitBewegung.Text = "Menge zugewiesen. > 0"
        Me.ToolTip1.SetToolTip(Me.chkMitBewegung, "Zeigt nur die Vorgänge, bei denen auch eine Menge verbucht wurde")
        Me.chkMitBewegung.UseVisualStyleBackColor = True
        '
        'bNavBestellungen_Details
        '
        Me.bNavBestellungen_Details.AddNewItem = Nothing
        Me.bNavBestellungen_Details.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBestellungen_Details.AutoSize = False
        Me.bNavBestellungen_Details.CountItem = Me.ToolStripLabel3
        Me.bNavBestellungen_Details.CountItemFormat = "{0} Sätze"
        Me.bNavBestellungen_Details.DeleteItem = Nothing
        Me.bNavBestellungen_Details.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBestellungen_Details.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBestellungen_Details.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator1, Me.cmdBestellungOeffnen_Details, Me.tslbl_Partie_Details, Me.ToolStripLabel5, Me.tslbl_Menge_Details, Me.ToolStripLabel7, Me.ToolStripSeparator3, Me.lbl_Selektierte_Summe_Details, Me.lbl_Selektierte_Details})
        Me.bNavBestellungen_Details.Location = New System.Drawing.Point(11, 511)
        Me.bNavBestellungen_Details.MoveFirstItem = Nothing
        Me.bNavBestellungen_Details.MoveLastItem = Nothing
        Me.bNavBestellungen_Details.MoveNextItem = Nothing
        Me.bNavBestellungen_Details.MovePreviousItem = Nothing
        Me.bNavBestellungen_Details.Name = "bNavBestellungen_Details"
        Me.bNavBestellungen_Details.PositionItem = Nothing
        Me.bNavBestellungen_Details.Size = New System.Drawing.Size(1039, 25)
        Me.bNavBestellungen_Details.TabIndex = 64
        Me.bNavBestellungen_Details.Text = "Terminarten"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel3.Text = "{0} Sätze"
        Me.ToolStripLabel3.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdBestellungOeffnen_Details
        '
        Me.cmdBestellungOeffnen_Details.BackColor = System.Drawing.Color.White
        Me.cmdBestellungOeffnen_Details.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdBestellungOeffnen_Details.Image = CType(resources.GetObject("cmdBestellungOeffnen_Details.Image"), System.Drawing.Image)
        Me.cmdBestellungOeffnen_Details.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdBestellungOeffnen_Details.Name = "cmdBestellungOeffnen_Details"
        Me.cmdBestellungOeffnen_Details.Size = New System.Drawing.Size(23, 22)
        Me.cmdBestellungOeffnen_Details.Text = "BelletraSmallToolStripButton1"
        Me.cmdBestellungOeffnen_Details.EvrovanImageKey = "Bearbeiten"
        '
        'tslbl_Partie_Details
        '
        Me.tslbl_Partie_Details.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslbl_Partie_Details.Name = "tslbl_Partie_Details"
        Me.tslbl_Partie_Details.Size = New System.Drawing.Size(53, 22)
        Me.tslbl_Partie_Details.Text = "<Partie>"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripLabel5.Text = "Partie:"
        '
        'tslbl_Menge_Details
        '
        Me.tslbl_Menge_Details.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslbl_Menge_Details.Name = "tslbl_Menge_Details"
        Me.tslbl_Menge_Details.Size = New System.Drawing.Size(60, 22)
        Me.tslbl_Menge_Details.Text = "<Menge>"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripLabel7.Text = "Menge:"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'lbl_Selektierte_Summe_Details
        '
        Me.lbl_Selektierte_Summe_Details.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Selektierte_Summe_Details.Name = "lbl_Selektierte_Summe_Details"
        Me.lbl_Selektierte_Summe_Details.Size = New System.Drawing.Size(28, 22)
        Me.lbl_Selektierte_Summe_Details.Text = "0,00"
        '
        'lbl_Selektierte_Details
        '
        Me.lbl_Selektierte_Details.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Selektierte_Details.Name = "lbl_Selektierte_Details"
        Me.lbl_Selektierte_Details.Size = New System.Drawing.Size(101, 22)
        Me.lbl_Selektierte_Details.Text = "Summe selektiert:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.check_Best_SA)
        Me.GroupBox3.Controls.Add(Me.check_Best_AO)
        Me.GroupBox3.Controls.Add(Me.check_Best_LL)
        Me.GroupBox3.Controls.Add(Me.check_Best_R)
        Me.GroupBox3.Controls.Add(Me.check_Best_BE)
        Me.GroupBox3.Controls.Add(Me.check_Best_LT)
        Me.GroupBox3.Controls.Add(Me.check_Best_LR)
        Me.GroupBox3.Controls.Add(Me.check_Best_SO)
        Me.GroupBox3.Controls.Add(Me.check_Best_XX)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 539)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(383, 140)
        Me.GroupBox3.TabIndex = 62
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Zeige"
        '
        'check_Best_SA
        '
        Me.check_Best_SA.AutoSize = True
        Me.check_Best_SA.Location = New System.Drawing.Point(208, 87)
        Me.check_Best_SA.Name = "check_Best_SA"
        Me.check_Best_SA.Size = New System.Drawing.Size(187, 17)
        Me.check_Best_SA.TabIndex = 58
        Me.check_Best_SA.Text = "SA - Sofortabfrage abgeschlossen"
        Me.check_Best_SA.UseVisualStyleBackColor = True
        '
        'check_Best_AO
        '
        Me.check_Best_AO.AutoSize = True
        Me.check_Best_AO.Location = New System.Drawing.Point(10, 18)
        Me.check_Best_AO.Name = "check_Best_AO"
        Me.check_Best_AO.Size = New System.Drawing.Size(80, 17)
        Me.check_Best_AO.TabIndex = 55
        Me.check_Best_AO.Text = "AO - offene"
        Me.check_Best_AO.UseVisualStyleBackColor = True
        '
        'check_Best_LL
        '
        Me.check_Best_LL.AutoSize = True
        Me.check_Best_LL.Location = New System.Drawing.Point(10, 64)
        Me.check_Best_LL.Name = "check_Best_LL"
        Me.check_Best_LL.Size = New System.Drawing.Size(169, 17)
        Me.check_Best_LL.TabIndex = 56
        Me.check_Best_LL.Text = "LL - Lieferung per Lieferschein"
        Me.check_Best_LL.UseVisualStyleBackColor = True
        '
        'check_Best_R
        '
        Me.check_Best_R.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_Best_R.AutoSize = True
        Me.check_Best_R.Location = New System.Drawing.Point(208, 110)
        Me.check_Best_R.Name = "check_Best_R"
        Me.check_Best_R.Size = New System.Drawing.Size(95, 17)
        Me.check_Best_R.TabIndex = 58
        Me.check_Best_R.Text = "R* - Remission"
        Me.check_Best_R.UseVisualStyleBackColor = True
        '
        'check_Best_BE
        '
        Me.check_Best_BE.AutoSize = True
        Me.check_Best_BE.Location = New System.Drawing.Point(10, 41)
        Me.check_Best_BE.Name = "check_Best_BE"
        Me.check_Best_BE.Size = New System.Drawing.Size(83, 17)
        Me.check_Best_BE.TabIndex = 59
        Me.check_Best_BE.Text = "BE - Bestellt"
        Me.check_Best_BE.UseVisualStyleBackColor = True
        '
        'check_Best_LT
        '
        Me.check_Best_LT.AutoSize = True
        Me.check_Best_LT.Location = New System.Drawing.Point(10, 87)
        Me.check_Best_LT.Name = "check_Best_LT"
        Me.check_Best_LT.Size = New System.Drawing.Size(105, 17)
        Me.check_Best_LT.TabIndex = 58
        Me.check_Best_LT.Text = "LT - Teillieferung"
        Me.check_Best_LT.UseVisualStyleBackColor = True
        '
        'check_Best_LR
        '
        Me.check_Best_LR.AutoSize = True
        Me.check_Best_LR.Location = New System.Drawing.Point(208, 18)
        Me.check_Best_LR.Name = "check_Best_LR"
        Me.check_Best_LR.Size = New System.Drawing.Size(164, 17)
        Me.check_Best_LR.TabIndex = 58
        Me.check_Best_LR.Text = "LR - Lieferung per Rechnung"
        Me.check_Best_LR.UseVisualStyleBackColor = True
        '
        'check_Best_SO
        '
        Me.check_Best_SO.AutoSize = True
        Me.check_Best_SO.Location = New System.Drawing.Point(208, 64)
        Me.check_Best_SO.Name = "check_Best_SO"
        Me.check_Best_SO.Size = New System.Drawing.Size(141, 17)
        Me.check_Best_SO.TabIndex = 58
        Me.check_Best_SO.Text = "SO - Sofortabfrage offen"
        Me.check_Best_SO.UseVisualStyleBackColor = True
        '
        'check_Best_XX
        '
        Me.check_Best_XX.AutoSize = True
        Me.check_Best_XX.Location = New System.Drawing.Point(208, 41)
        Me.check_Best_XX.Name = "check_Best_XX"
        Me.check_Best_XX.Size = New System.Drawing.Size(99, 17)
        Me.check_Best_XX.TabIndex = 58
        Me.check_Best_XX.Text = "XX - Archivierte"
        Me.check_Best_XX.UseVisualStyleBackColor = True
        '
        'grpEditData
        '
        Me.grpEditData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpEditData.Controls.Add(Me.cmd_SaveBestelldaten)
        Me.grpEditData.Controls.Add(Me.check_Vorgemerkt)
        Me.grpEditData.Controls.Add(Me.txt_MeldeNr)
        Me.grpEditData.Controls.Add(Me.Label5)
        Me.grpEditData.Controls.Add(Me.txt_Bemerkung)
        Me.grpEditData.Controls.Add(Me.Label4)
        Me.grpEditData.Controls.Add(Me.txt_Partie)
        Me.grpEditData.Controls.Add(Me.Label3)
        Me.grpEditData.Controls.Add(Me.txt_Menge)
        Me.grpEditData.Controls.Add(Me.Label1)
        Me.grpEditData.Location = New System.Drawing.Point(568, 539)
        Me.grpEditData.Name = "grpEditData"
        Me.grpEditData.Size = New System.Drawing.Size(273, 140)
        Me.grpEditData.TabIndex = 61
        Me.grpEditData.TabStop = False
        Me.grpEditData.Text = "Daten editieren"
        '
        'cmd_SaveBestelldaten
        '
        Me.cmd_SaveBestelldaten.BackColor = System.Drawing.Color.White
        Me.cmd_SaveBestelldaten.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_SaveBestelldaten.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_SaveBestelldaten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_SaveBestelldaten.ForeColor = System.Drawing.Color.Black
        Me.cmd_SaveBestelldaten.Image = CType(resources.GetObject("cmd_SaveBestelldaten.Image"), System.Drawing.Image)
        Me.cmd_SaveBestelldaten.Location = New System.Drawing.Point(234, 75)
        Me.cmd_SaveBestelldaten.Name = "cmd_SaveBestelldaten"
        Me.cmd_SaveBestelldaten.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmd_SaveBestelldaten.Size = New System.Drawing.Size(26, 24)
        Me.cmd_SaveBestelldaten.TabIndex = 34
        Me.cmd_SaveBestelldaten.TextColor = System.Drawing.Color.Black
        Me.cmd_SaveBestelldaten.UseVisualStyleBackColor = False
        Me.cmd_SaveBestelldaten.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_SaveBestelldaten.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_SaveBestelldaten.Belletra_BorderRadius = 3
        Me.cmd_SaveBestelldaten.Belletra_BorderSize = 1
        Me.cmd_SaveBestelldaten.Belletra_UseCustomFlatDesign = False
        Me.cmd_SaveBestelldaten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_SaveBestelldaten.EvrovanClickOnEnter = False
        Me.cmd_SaveBestelldaten.EvrovanImageKey = "Speichern"
        '
        'check_Vorgemerkt
        '
        Me.check_Vorgemerkt.AutoSize = True
        Me.check_Vorgemerkt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.check_Vorgemerkt.Location = New System.Drawing.Point(148, 77)
        Me.check_Vorgemerkt.Name = "check_Vorgemerkt"
        Me.check_Vorgemerkt.Size = New System.Drawing.Size(80, 17)
        Me.check_Vorgemerkt.TabIndex = 9
        Me.check_Vorgemerkt.Text = "Vorgemerkt"
        Me.check_Vorgemerkt.UseVisualStyleBackColor = True
        '
        'txt_MeldeNr
        '
        Me.txt_MeldeNr.Location = New System.Drawing.Point(73, 75)
        Me.txt_MeldeNr.Name = "txt_MeldeNr"
        Me.txt_MeldeNr.Size = New System.Drawing.Size(45, 20)
        Me.txt_MeldeNr.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "MeldeNr........."
        '
        'txt_Bemerkung
        '
        Me.txt_Bemerkung.Location = New System.Drawing.Point(73, 49)
        Me.txt_Bemerkung.Name = "txt_Bemerkung"
        Me.txt_Bemerkung.Size = New System.Drawing.Size(156, 20)
        Me.txt_Bemerkung.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Bemerkung......."
        '
        'txt_Partie
        '
        Me.txt_Partie.Location = New System.Drawing.Point(184, 25)
        Me.txt_Partie.Name = "txt_Partie"
        Me.txt_Partie.Size = New System.Drawing.Size(45, 20)
        Me.txt_Partie.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(139, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Partie........."
        '
        'txt_Menge
        '
        Me.txt_Menge.Location = New System.Drawing.Point(73, 25)
        Me.txt_Menge.Name = "txt_Menge"
        Me.txt_Menge.Size = New System.Drawing.Size(45, 20)
        Me.txt_Menge.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Menge..........."
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(867, 659)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 4
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(1011, 703)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 33
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(1041, 703)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 34
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'bsBestellungen
        '
        '
        'ToolTip1
        '
        '
        'bsBestellungen_Details
        '
        '
        'ArtikelDetailsBestellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1077, 739)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsBestellungen"
        Me.Text = "ArtikelDetailsBestellungen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdBestellungen_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBestellungen.ResumeLayout(False)
        Me.bNavBestellungen.PerformLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptionen.ResumeLayout(False)
        Me.grpOptionen.PerformLayout()
        CType(Me.bNavBestellungen_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBestellungen_Details.ResumeLayout(False)
        Me.bNavBestellungen_Details.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpEditData.ResumeLayout(False)
        Me.grpEditData.PerformLayout()
        CType(Me.bsBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBestellungen_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents bNavBestellungen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdBestellungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsBestellungen As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents check_Best_SA As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_SO As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_XX As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_R As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_LR As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_LT As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_LL As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_AO As System.Windows.Forms.CheckBox
    Friend WithEvents check_Best_BE As System.Windows.Forms.CheckBox
    Friend WithEvents grpEditData As System.Windows.Forms.GroupBox
    Friend WithEvents check_Vorgemerkt As System.Windows.Forms.CheckBox
    Friend WithEvents txt_MeldeNr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Partie As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Menge As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_SaveBestelldaten As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdBestellungOeffnen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents tslbl_Partie As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslbl_Menge As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bNavBestellungen_Details As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdBestellungOeffnen_Details As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents tslbl_Partie_Details As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslbl_Menge_Details As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bsBestellungen_Details As System.Windows.Forms.BindingSource
    Friend WithEvents grdBestellungen_Details As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grpOptionen As System.Windows.Forms.GroupBox
    Friend WithEvents chkMitBewegung As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lbl_Markierte_Summe As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Lbl_Markiert As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Lieferant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VorgangNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBestellMenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestelldatum As Quatero.Controls.EvrovanDataGridDatumAnzeige
    Friend WithEvents Lieferdatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RechnungDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferscheinNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RechnungNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MengeZugewiesen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Abholername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vorm As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MeldeNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLieferant_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVorgangNr_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLfdNr_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStatus_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBestDatum_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLieferDatum_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRechnungDatum_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmLieferscheinNr_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRechnungNr_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMenge_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPartie_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmZugw_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbholername_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBemerkung_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVorm_Details As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmMeldeNr_Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PosVK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lbl_Selektierte_Summe_Details As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lbl_Selektierte_Details As System.Windows.Forms.ToolStripLabel
End Class
