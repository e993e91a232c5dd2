<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsAbos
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
        components = New ComponentModel.Container
        Dim EDITABOS_5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsAbos))
        Dim EDITABOS_POSITIONEN_14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EDITABOS_POSITIONEN_21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        GroupBox2 = New GroupBox
        splitRechnungen = New Quatero.Controls.EvrovanSplitContainer
        btnEnabledStatus = New Button
        grdAbos = New Quatero.Controls.EvrovanDataGridView
        bNavAbo = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        BindingNavigatorCountItem = New ToolStripLabel
        BindingNavigatorSeparator2 = New ToolStripSeparator
        btnNext = New Quatero.Controls.EvrovanButton
        cmd_OpenRechnung = New Quatero.Controls.EvrovanButton
        btnPrev = New Quatero.Controls.EvrovanButton
        grdPositionen = New Quatero.Controls.EvrovanDataGridView
        bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        ToolStripLabel1 = New ToolStripLabel
        ToolStripSeparator1 = New ToolStripSeparator
        bsAboKopf = New BindingSource(Me.components)
        bsAboPos = New BindingSource(Me.components)
        ToolTip1 = New ToolTip(Me.components)
        lbl_Markierte_Summe = New ToolStripLabel
        lbl_Markiert = New ToolStripLabel
        lbl_Gesamt_Summe = New ToolStripLabel
        lbl_Gesamt = New ToolStripLabel
        ToolStripSeparator2 = New ToolStripSeparator
        GroupBox2.SuspendLayout()
        CType(Me.splitRechnungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitRechnungen.Panel1.SuspendLayout()
        Me.splitRechnungen.Panel2.SuspendLayout()
        Me.splitRechnungen.SuspendLayout()
        CType(Me.grdAbos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAbo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAbo.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.bsAboKopf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAboPos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.splitRechnungen)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(789, 533)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Abos/Fortsetzungen des Kunden"
        '
        'splitRechnungen
        '
        Me.splitRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.splitRechnungen.Location = New System.Drawing.Point(7, 19)
        Me.splitRechnungen.Name = "splitRechnungen"
        Me.splitRechnungen.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitRechnungen.Panel1
        '
        Me.splitRechnungen.Panel1.Controls.Add(Me.btnEnabledStatus)
        Me.splitRechnungen.Panel1.Controls.Add(Me.grdAbos)
        Me.splitRechnungen.Panel1.Controls.Add(Me.bNavAbo)
        '
        'splitRechnungen.Panel2
        '
        Me.splitRechnungen.Panel2.Controls.Add(Me.btnNext)
        Me.splitRechnungen.Panel2.Controls.Add(Me.cmd_OpenRechnung)
        Me.splitRechnungen.Panel2.Controls.Add(Me.btnPrev)
        Me.splitRechnungen.Panel2.Controls.Add(Me.grdPositionen)
        Me.splitRechnungen.Panel2.Controls.Add(Me.bNavPositionen)
        Me.splitRechnungen.Size = New System.Drawing.Size(776, 508)
        Me.splitRechnungen.SplitterDistance = 229
        Me.splitRechnungen.TabIndex = 31
        Me.splitRechnungen.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitRechnungen.EvrovanSCPanel2MinSize = 25
        Me.splitRechnungen.EvrovanSCSplitterRegistryKey = "ADR_Details_Abo_Splitter"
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
        'grdAbos
        '
        Me.grdAbos.AllowUserToAddRows = False
        Me.grdAbos.AllowUserToDeleteRows = False
        Me.grdAbos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAbos.Location = New System.Drawing.Point(3, 3)
        Me.grdAbos.MultiSelect = False
        Me.grdAbos.Name = "grdAbos"
        Me.grdAbos.RowHeadersVisible = False
        Me.grdAbos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAbos.Size = New System.Drawing.Size(770, 197)
        Me.grdAbos.TabIndex = 0
        Me.grdAbos.EvrovanDGVColsNotInvisible = Nothing
        EDITABOS_5.DisplayIndex = 0
        EDITABOS_5.Name = "Vorgang"

        EDITABOS_6.DisplayIndex = 0
        EDITABOS_6.Name = "Vorgangsart"

        EDITABOS_7.DisplayIndex = 0
        EDITABOS_7.Name = "Rechnung"

        EDITABOS_8.DisplayIndex = 0
        EDITABOS_8.Name = "Erfasst"

        EDITABOS_9.DisplayIndex = 0
        EDITABOS_9.Name = "Bearbeitet"

        EDITABOS_10.DisplayIndex = 0
        EDITABOS_10.Name = "Gesamtbetrag"

        EDITABOS_11.DisplayIndex = 0
        EDITABOS_11.Name = "LS_Betrag"

        EDITABOS_12.DisplayIndex = 0
        EDITABOS_12.Name = "Bezahlt"
        EDITABOS_12.Width = 50

        EDITABOS_13.DisplayIndex = 0
        EDITABOS_13.Name = "öffnen"
        EDITABOS_13.Width = 30

        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_5)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_6)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_7)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_8)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_9)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_10)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_11)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_12)
        Me.grdAbos.EvrovanDGVDefaultColumns.Add(EDITABOS_13)
        Me.grdAbos.EvrovanDGVEditColumns = Nothing
        Me.grdAbos.EvrovanDGVRegistryKey = "ADR_Details_Abo_KopfDaten1"
        Me.grdAbos.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        '
        'bNavAbo
        '
        Me.bNavAbo.AddNewItem = Nothing
        Me.bNavAbo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAbo.AutoSize = False
        Me.bNavAbo.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAbo.CountItemFormat = "{0} Sätze"
        Me.bNavAbo.DeleteItem = Nothing
        Me.bNavAbo.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAbo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAbo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.lbl_Gesamt_Summe, Me.lbl_Gesamt, Me.ToolStripSeparator2, Me.lbl_Markierte_Summe, Me.lbl_Markiert})
        Me.bNavAbo.Location = New System.Drawing.Point(1, 203)
        Me.bNavAbo.MoveFirstItem = Nothing
        Me.bNavAbo.MoveLastItem = Nothing
        Me.bNavAbo.MoveNextItem = Nothing
        Me.bNavAbo.MovePreviousItem = Nothing
        Me.bNavAbo.Name = "bNavAbo"
        Me.bNavAbo.PositionItem = Nothing
        Me.bNavAbo.Size = New System.Drawing.Size(770, 26)
        Me.bNavAbo.TabIndex = 30
        Me.bNavAbo.Text = "Terminarten"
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
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(747, 251)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(26, 24)
        Me.btnNext.TabIndex = 30
        Me.btnNext.TextColor = System.Drawing.Color.Black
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
        'cmd_OpenRechnung
        '
        Me.cmd_OpenRechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_OpenRechnung.BackColor = System.Drawing.Color.White
        Me.cmd_OpenRechnung.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_OpenRechnung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_OpenRechnung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_OpenRechnung.ForeColor = System.Drawing.Color.Black
        Me.cmd_OpenRechnung.Image = CType(resources.GetObject("cmd_OpenRechnung.Image"), System.Drawing.Image)
        Me.cmd_OpenRechnung.Location = New System.Drawing.Point(3, 251)
        Me.cmd_OpenRechnung.Name = "cmd_OpenRechnung"
        Me.cmd_OpenRechnung.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmd_OpenRechnung.Size = New System.Drawing.Size(26, 24)
        Me.cmd_OpenRechnung.TabIndex = 39
        Me.cmd_OpenRechnung.TextColor = System.Drawing.Color.Black
        Me.cmd_OpenRechnung.UseVisualStyleBackColor = False
        Me.cmd_OpenRechnung.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_OpenRechnung.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_OpenRechnung.Belletra_BorderRadius = 0
        Me.cmd_OpenRechnung.Belletra_BorderSize = 1
        Me.cmd_OpenRechnung.Belletra_UseCustomFlatDesign = False
        Me.cmd_OpenRechnung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_OpenRechnung.EvrovanClickOnEnter = False
        Me.cmd_OpenRechnung.EvrovanImageKey = "Bearbeiten"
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
        Me.btnPrev.Location = New System.Drawing.Point(715, 251)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(26, 24)
        Me.btnPrev.TabIndex = 29
        Me.btnPrev.TextColor = System.Drawing.Color.Black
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
        Me.grdPositionen.AllowUserToDeleteRows = False
        Me.grdPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.Location = New System.Drawing.Point(1, 3)
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.Size = New System.Drawing.Size(772, 216)
        Me.grdPositionen.TabIndex = 32
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        EDITABOS_POSITIONEN_14.DisplayIndex = 0
        EDITABOS_POSITIONEN_14.Name = "Position"
        EDITABOS_POSITIONEN_14.Width = 35

        EDITABOS_POSITIONEN_15.DisplayIndex = 0
        EDITABOS_POSITIONEN_15.Name = "ISBN"

        EDITABOS_POSITIONEN_16.DisplayIndex = 0
        EDITABOS_POSITIONEN_16.Name = "Matchcode"

        EDITABOS_POSITIONEN_17.DisplayIndex = 0
        EDITABOS_POSITIONEN_17.Name = "Stück"
        EDITABOS_POSITIONEN_17.Width = 40

        EDITABOS_POSITIONEN_18.DisplayIndex = 0
        EDITABOS_POSITIONEN_18.Name = "Preis"
        EDITABOS_POSITIONEN_18.Width = 40

        EDITABOS_POSITIONEN_19.DisplayIndex = 0
        EDITABOS_POSITIONEN_19.Name = "Gesamt"
        EDITABOS_POSITIONEN_19.Width = 50

        EDITABOS_POSITIONEN_20.DisplayIndex = 0
        EDITABOS_POSITIONEN_20.Name = "LaufendeNummer"
        EDITABOS_POSITIONEN_20.Visible = False
        EDITABOS_POSITIONEN_20.Width = 40

        EDITABOS_POSITIONEN_21.DisplayIndex = 0
        EDITABOS_POSITIONEN_21.Name = "Kopfnummer"
        EDITABOS_POSITIONEN_21.Visible = False
        EDITABOS_POSITIONEN_21.Width = 40

        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_14)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_15)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_16)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_17)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_18)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_19)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_20)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EDITABOS_POSITIONEN_21)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "ADR_Details_Abo_PosDaten1"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        '
        'bNavPositionen
        '
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.ToolStripLabel1
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavPositionen.Location = New System.Drawing.Point(1, 222)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(772, 25)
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
        'lbl_Markierte_Summe
        '
        Me.lbl_Markierte_Summe.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Markierte_Summe.Name = "lbl_Markierte_Summe"
        Me.lbl_Markierte_Summe.Size = New System.Drawing.Size(28, 23)
        Me.lbl_Markierte_Summe.Text = "0,00"
        '
        'lbl_Markiert
        '
        Me.lbl_Markiert.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Markiert.Name = "lbl_Markiert"
        Me.lbl_Markiert.Size = New System.Drawing.Size(107, 23)
        Me.lbl_Markiert.Text = "Summe selektierte:"
        '
        'lbl_Gesamt_Summe
        '
        Me.lbl_Gesamt_Summe.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Gesamt_Summe.Name = "lbl_Gesamt_Summe"
        Me.lbl_Gesamt_Summe.Size = New System.Drawing.Size(28, 23)
        Me.lbl_Gesamt_Summe.Text = "0,00"
        '
        'lbl_Gesamt
        '
        Me.lbl_Gesamt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Gesamt.Name = "lbl_Gesamt"
        Me.lbl_Gesamt.Size = New System.Drawing.Size(50, 23)
        Me.lbl_Gesamt.Text = "Gesamt:"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'ArtikelDetailsAbos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 557)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "ArtikelDetailsAbos"
        Me.Text = "ArtikelDetailsAbos"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.splitRechnungen.Panel1.ResumeLayout(False)
        Me.splitRechnungen.Panel2.ResumeLayout(False)
        CType(Me.splitRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitRechnungen.ResumeLayout(False)
        CType(Me.grdAbos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAbo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAbo.ResumeLayout(False)
        Me.bNavAbo.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.bsAboKopf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAboPos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents splitRechnungen As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents grdAbos As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAbo As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents cmd_OpenRechnung As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsAboKopf As System.Windows.Forms.BindingSource
    Friend WithEvents bsAboPos As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Gesamt_Summe As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lbl_Gesamt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lbl_Markierte_Summe As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lbl_Markiert As System.Windows.Forms.ToolStripLabel
End Class
