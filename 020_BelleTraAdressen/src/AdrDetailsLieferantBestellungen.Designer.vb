<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsLieferantBestellungen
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsLieferantBestellungen))
        Dim BelletraDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.splitRechnungen = New Quatero.Controls.EvrovanSplitContainer()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.grdBestellungen = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavBestellungen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.Lfdnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zugewiesen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MengeRemittiert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Matchcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EinzelPreis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abholername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsBestellungenKopf = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsBestellungenPos = New System.Windows.Forms.BindingSource(Me.components)
        Me.Vorgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bestelldatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferscheinNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RechnungsNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lieferdatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezahlt = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MA_Bestellt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MA_Wareneingang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        CType(Me.splitRechnungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitRechnungen.Panel1.SuspendLayout()
        Me.splitRechnungen.Panel2.SuspendLayout()
        Me.splitRechnungen.SuspendLayout()
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavBestellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBestellungen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.bsBestellungenKopf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBestellungenPos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox2.Controls.Add(Me.splitRechnungen)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(763, 483)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bestellvorgänge des Lieferanten"
        '
        'splitRechnungen
        '
        Me.splitRechnungen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.splitRechnungen.Location = New System.Drawing.Point(7, 19)
        Me.splitRechnungen.Name = "splitRechnungen"
        Me.splitRechnungen.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitRechnungen.Panel1
        '
        Me.splitRechnungen.Panel1.Controls.Add(Me.btnEnabledStatus)
        Me.splitRechnungen.Panel1.Controls.Add(Me.grdBestellungen)
        Me.splitRechnungen.Panel1.Controls.Add(Me.bNavBestellungen)
        '
        'splitRechnungen.Panel2
        '
        Me.splitRechnungen.Panel2.Controls.Add(Me.btnNext)
        Me.splitRechnungen.Panel2.Controls.Add(Me.btnPrev)
        Me.splitRechnungen.Panel2.Controls.Add(Me.grdPositionen)
        Me.splitRechnungen.Panel2.Controls.Add(Me.bNavPositionen)
        Me.splitRechnungen.Size = New System.Drawing.Size(750, 458)
        Me.splitRechnungen.SplitterDistance = 186
        Me.splitRechnungen.TabIndex = 31
        Me.splitRechnungen.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitRechnungen.EvrovanSCPanel2MinSize = 25
        Me.splitRechnungen.EvrovanSCSplitterRegistryKey = "ADR_Details_RG_Splitter1"
        Me.splitRechnungen.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.splitRechnungen.EvrovanSplitterLineEnabled = True
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Location = New System.Drawing.Point(80, 434)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 37
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = True
        Me.btnEnabledStatus.Visible = False
        '
        'grdBestellungen
        '
        Me.grdBestellungen.AllowUserToAddRows = False
        Me.grdBestellungen.AllowUserToDeleteRows = False
        Me.grdBestellungen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grdBestellungen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Vorgang, Me.Bestelldatum, Me.Status, Me.LieferscheinNr, Me.RechnungsNr, Me.Lieferdatum, Me.Bezahlt, Me.MA_Bestellt, Me.MA_Wareneingang})
        Me.grdBestellungen.Location = New System.Drawing.Point(3, 3)
        Me.grdBestellungen.MultiSelect = False
        Me.grdBestellungen.Name = "grdBestellungen"
        Me.grdBestellungen.RowHeadersVisible = False
        Me.grdBestellungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBestellungen.Size = New System.Drawing.Size(744, 154)
        Me.grdBestellungen.TabIndex = 0
        Me.grdBestellungen.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "Vorgang"
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "Vorgangsart"
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "Rechnung"
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "Erfasst"
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "Bearbeitet"
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "Gesamtbetrag"
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "LS_Betrag"
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "Bezahlt"
        BelletraDataGridViewDefaultColumn8.Width = 50
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "öffnen"
        BelletraDataGridViewDefaultColumn9.Width = 30
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.grdBestellungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.grdBestellungen.EvrovanDGVEditColumns = Nothing
        Me.grdBestellungen.EvrovanDGVRegistryKey = "ADR_Details_Rg_KopfDaten"
        Me.grdBestellungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        '
        'bNavBestellungen
        '
        Me.bNavBestellungen.AddNewItem = Nothing
        Me.bNavBestellungen.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.bNavBestellungen.AutoSize = False
        Me.bNavBestellungen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBestellungen.CountItemFormat = "{0} Sätze"
        Me.bNavBestellungen.DeleteItem = Nothing
        Me.bNavBestellungen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBestellungen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBestellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavBestellungen.Location = New System.Drawing.Point(4, 159)
        Me.bNavBestellungen.MoveFirstItem = Nothing
        Me.bNavBestellungen.MoveLastItem = Nothing
        Me.bNavBestellungen.MoveNextItem = Nothing
        Me.bNavBestellungen.MovePreviousItem = Nothing
        Me.bNavBestellungen.Name = "bNavBestellungen"
        Me.bNavBestellungen.PositionItem = Nothing
        Me.bNavBestellungen.Size = New System.Drawing.Size(744, 26)
        Me.bNavBestellungen.TabIndex = 30
        Me.bNavBestellungen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 23)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(190, 230, 253)
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(724, 243)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 30
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNext, "Weiter")
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(190, 230, 253)
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(694, 243)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 29
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Zurück")
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowUserToAddRows = False
        Me.grdPositionen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grdPositionen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdPositionen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lfdnr, Me.Menge, Me.Zugewiesen, Me.MengeRemittiert, Me.ISBN, Me.Matchcode, Me.EinzelPreis, Me.Abholername, Me.Rabatt})
        Me.grdPositionen.Location = New System.Drawing.Point(3, 3)
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.Size = New System.Drawing.Size(744, 209)
        Me.grdPositionen.TabIndex = 32
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn10.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn10.Name = "Position"
        BelletraDataGridViewDefaultColumn10.Width = 35
        BelletraDataGridViewDefaultColumn11.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn11.Name = "ISBN"
        BelletraDataGridViewDefaultColumn12.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn12.Name = "Matchcode"
        BelletraDataGridViewDefaultColumn13.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn13.Name = "Stück"
        BelletraDataGridViewDefaultColumn13.Width = 40
        BelletraDataGridViewDefaultColumn14.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn14.Name = "Preis"
        BelletraDataGridViewDefaultColumn14.Width = 40
        BelletraDataGridViewDefaultColumn15.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn15.Name = "Gesamt"
        BelletraDataGridViewDefaultColumn15.Width = 50
        BelletraDataGridViewDefaultColumn16.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn16.Name = "LaufendeNummer"
        BelletraDataGridViewDefaultColumn16.Visible = False
        BelletraDataGridViewDefaultColumn16.Width = 40
        BelletraDataGridViewDefaultColumn17.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn17.Name = "Kopfnummer"
        BelletraDataGridViewDefaultColumn17.Visible = False
        BelletraDataGridViewDefaultColumn17.Width = 40
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn12)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn13)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn14)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn15)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn16)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn17)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "ADR_Details_Rg_PosDaten"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        '
        'Lfdnr
        '
        Me.Lfdnr.DataPropertyName = "Lfdnr"
        Me.Lfdnr.FillWeight = 5.0!
        Me.Lfdnr.HeaderText = "Lfdnr"
        Me.Lfdnr.MinimumWidth = 20
        Me.Lfdnr.Name = "Lfdnr"
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "BestellMenge"
        Me.Menge.FillWeight = 6.0!
        Me.Menge.HeaderText = "Menge"
        Me.Menge.MinimumWidth = 20
        Me.Menge.Name = "Menge"
        '
        'Zugewiesen
        '
        Me.Zugewiesen.DataPropertyName = "MengeZugewiesen"
        Me.Zugewiesen.FillWeight = 7.0!
        Me.Zugewiesen.HeaderText = "zugew."
        Me.Zugewiesen.MinimumWidth = 20
        Me.Zugewiesen.Name = "Zugewiesen"
        '
        'MengeRemittiert
        '
        Me.MengeRemittiert.DataPropertyName = "MengeRemittiert"
        Me.MengeRemittiert.FillWeight = 7.0!
        Me.MengeRemittiert.HeaderText = "remit."
        Me.MengeRemittiert.MinimumWidth = 20
        Me.MengeRemittiert.Name = "MengeRemittiert"
        '
        'ISBN
        '
        Me.ISBN.DataPropertyName = "ISBN"
        Me.ISBN.FillWeight = 20.0!
        Me.ISBN.HeaderText = "ISBN"
        Me.ISBN.MinimumWidth = 70
        Me.ISBN.Name = "ISBN"
        '
        'Matchcode
        '
        Me.Matchcode.DataPropertyName = "Matchcode"
        Me.Matchcode.FillWeight = 20.0!
        Me.Matchcode.HeaderText = "Matchcode"
        Me.Matchcode.MinimumWidth = 45
        Me.Matchcode.Name = "Matchcode"
        '
        'EinzelPreis
        '
        Me.EinzelPreis.DataPropertyName = "EinzelPreis"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.NullValue = Nothing
        Me.EinzelPreis.DefaultCellStyle = DataGridViewCellStyle1
        Me.EinzelPreis.FillWeight = 10.0!
        Me.EinzelPreis.HeaderText = "VK"
        Me.EinzelPreis.MinimumWidth = 50
        Me.EinzelPreis.Name = "EinzelPreis"
        '
        'Abholername
        '
        Me.Abholername.DataPropertyName = "Abholername"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Abholername.DefaultCellStyle = DataGridViewCellStyle2
        Me.Abholername.FillWeight = 25.0!
        Me.Abholername.HeaderText = "Abholer"
        Me.Abholername.MinimumWidth = 50
        Me.Abholername.Name = "Abholername"
        '
        'Rabatt
        '
        Me.Rabatt.DataPropertyName = "Rabatt"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Rabatt.DefaultCellStyle = DataGridViewCellStyle3
        Me.Rabatt.HeaderText = "Rabatt"
        Me.Rabatt.Name = "Rabatt"
        '
        'bNavPositionen
        '
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.ToolStripLabel1
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavPositionen.Location = New System.Drawing.Point(1, 215)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(746, 25)
        Me.bNavPositionen.TabIndex = 31
        Me.bNavPositionen.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Vorgang
        '
        Me.Vorgang.DataPropertyName = "VorgangNr"
        Me.Vorgang.FillWeight = 70.0!
        Me.Vorgang.HeaderText = "Vorgang"
        Me.Vorgang.MinimumWidth = 50
        Me.Vorgang.Name = "Vorgang"
        Me.Vorgang.Width = 70
        '
        'Bestelldatum
        '
        Me.Bestelldatum.DataPropertyName = "Bestelldatum"
        Me.Bestelldatum.HeaderText = "Bestelldatum"
        Me.Bestelldatum.Name = "Bestelldatum"
        Me.Bestelldatum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bestelldatum.Width = 107
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.FillWeight = 40.0!
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 40
        Me.Status.Name = "Status"
        Me.Status.Width = 40
        '
        'LieferscheinNr
        '
        Me.LieferscheinNr.DataPropertyName = "LieferscheinNr"
        Me.LieferscheinNr.HeaderText = "LieferscheinNr"
        Me.LieferscheinNr.Name = "LieferscheinNr"
        Me.LieferscheinNr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LieferscheinNr.Width = 107
        '
        'RechnungsNr
        '
        Me.RechnungsNr.DataPropertyName = "RechnungNr"
        Me.RechnungsNr.HeaderText = "RechnungsNr"
        Me.RechnungsNr.Name = "RechnungsNr"
        Me.RechnungsNr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RechnungsNr.Width = 106
        '
        'Lieferdatum
        '
        Me.Lieferdatum.DataPropertyName = "Lieferdatum"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Lieferdatum.DefaultCellStyle = DataGridViewCellStyle4
        Me.Lieferdatum.FillWeight = 80.0!
        Me.Lieferdatum.HeaderText = "Lieferdatum"
        Me.Lieferdatum.MinimumWidth = 50
        Me.Lieferdatum.Name = "Lieferdatum"
        Me.Lieferdatum.Width = 86
        '
        'Bezahlt
        '
        Me.Bezahlt.DataPropertyName = "Bezahlt"
        Me.Bezahlt.HeaderText = "Bezahlt"
        Me.Bezahlt.Name = "Bezahlt"
        '
        'MA_Bestellt
        '
        Me.MA_Bestellt.DataPropertyName = "MA_Bestellt"
        Me.MA_Bestellt.HeaderText = "MA Bestellung"
        Me.MA_Bestellt.Name = "MA_Bestellt"
        '
        'MA_Wareneingang
        '
        Me.MA_Wareneingang.DataPropertyName = "MA_Wareneingang"
        Me.MA_Wareneingang.HeaderText = "MA WE"
        Me.MA_Wareneingang.Name = "MA_Wareneingang"
        '
        'AdrDetailsLieferantBestellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 507)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "AdrDetailsLieferantBestellungen"
        Me.Text = "AdrDetailsLieferantBestellungen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.splitRechnungen.Panel1.ResumeLayout(False)
        Me.splitRechnungen.Panel2.ResumeLayout(False)
        CType(Me.splitRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitRechnungen.ResumeLayout(False)
        CType(Me.grdBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBestellungen.ResumeLayout(False)
        Me.bNavBestellungen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.bsBestellungenKopf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBestellungenPos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents splitRechnungen As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents grdBestellungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavBestellungen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsBestellungenKopf As System.Windows.Forms.BindingSource
    Friend WithEvents bsBestellungenPos As System.Windows.Forms.BindingSource
    Friend WithEvents Lfdnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zugewiesen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MengeRemittiert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Matchcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EinzelPreis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Abholername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rabatt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vorgang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestelldatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferscheinNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RechnungsNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lieferdatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezahlt As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MA_Bestellt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MA_Wareneingang As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
