<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpGKalenderHistorie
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
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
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
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.grdSyncsKopf = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavSyncsKopf = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.grdSyncDetailsTermine = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavSyncDetailTermine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.bsKopf = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsDetailTermine = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout
        Me.EvrovanSplitContainer1.SuspendLayout
        CType(Me.grdSyncsKopf,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.bNavSyncsKopf,System.ComponentModel.ISupportInitialize).BeginInit
        Me.bNavSyncsKopf.SuspendLayout
        CType(Me.grdSyncDetailsTermine,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.bNavSyncDetailTermine,System.ComponentModel.ISupportInitialize).BeginInit
        Me.bNavSyncDetailTermine.SuspendLayout
        CType(Me.bsKopf,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.bsDetailTermine,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanSplitContainer1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(683, 394)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = true
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = false
        Me.EvrovanGroupBox1.Text = "Historie"
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.grdSyncsKopf)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.bNavSyncsKopf)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.grdSyncDetailsTermine)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.bNavSyncDetailTermine)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(677, 375)
        Me.EvrovanSplitContainer1.SplitterDistance = 260
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "tpGKal_HistorieSplitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = true
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(3, 0)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(197, 20)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel1.TabIndex = 29
        Me.EvrovanLabel1.Text = "Abgleiche"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'grdSyncsKopf
        '
        Me.grdSyncsKopf.AllowUserToAddRows = false
        Me.grdSyncsKopf.AllowUserToDeleteRows = false
        Me.grdSyncsKopf.AllowUserToResizeRows = false
        Me.grdSyncsKopf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.grdSyncsKopf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSyncsKopf.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSyncsKopf.Location = New System.Drawing.Point(3, 23)
        Me.grdSyncsKopf.MultiSelect = false
        Me.grdSyncsKopf.Name = "grdSyncsKopf"
        Me.grdSyncsKopf.RowHeadersVisible = false
        Me.grdSyncsKopf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSyncsKopf.ShowCellToolTips = false
        Me.grdSyncsKopf.Size = New System.Drawing.Size(254, 320)
        Me.grdSyncsKopf.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "ID"
        EvrovanDataGridViewDefaultColumn21.Visible = false
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn22.Width = 140
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Datum"
        EvrovanDataGridViewDefaultColumn23.Width = 120
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Anzahl"
        EvrovanDataGridViewDefaultColumn24.Width = 80
        Me.grdSyncsKopf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdSyncsKopf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdSyncsKopf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdSyncsKopf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdSyncsKopf.EvrovanDGVEditColumns = Nothing
        Me.grdSyncsKopf.EvrovanDGVRegistryKey = "tpGKalHistorie_grdSyncsKopf"
        Me.grdSyncsKopf.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSyncsKopf.EvrovanDGVStyle = true
        Me.grdSyncsKopf.TabIndex = 28
        '
        'bNavSyncsKopf
        '
        Me.bNavSyncsKopf.AddNewItem = Nothing
        Me.bNavSyncsKopf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bNavSyncsKopf.AutoSize = false
        Me.bNavSyncsKopf.CountItem = Me.ToolStripLabel1
        Me.bNavSyncsKopf.CountItemFormat = "{0} Sätze"
        Me.bNavSyncsKopf.DeleteItem = Nothing
        Me.bNavSyncsKopf.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavSyncsKopf.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavSyncsKopf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1})
        Me.bNavSyncsKopf.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavSyncsKopf.Location = New System.Drawing.Point(3, 345)
        Me.bNavSyncsKopf.MoveFirstItem = Nothing
        Me.bNavSyncsKopf.MoveLastItem = Nothing
        Me.bNavSyncsKopf.MoveNextItem = Nothing
        Me.bNavSyncsKopf.MovePreviousItem = Nothing
        Me.bNavSyncsKopf.Name = "bNavSyncsKopf"
        Me.bNavSyncsKopf.PositionItem = Nothing
        Me.bNavSyncsKopf.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavSyncsKopf.Size = New System.Drawing.Size(254, 25)
        Me.bNavSyncsKopf.TabIndex = 27
        Me.bNavSyncsKopf.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(3, 0)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(420, 20)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = false
        Me.EvrovanLabel2.TabIndex = 32
        Me.EvrovanLabel2.Text = "Termine"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'grdSyncDetailsTermine
        '
        Me.grdSyncDetailsTermine.AllowUserToAddRows = false
        Me.grdSyncDetailsTermine.AllowUserToDeleteRows = false
        Me.grdSyncDetailsTermine.AllowUserToOrderColumns = true
        Me.grdSyncDetailsTermine.AllowUserToResizeRows = false
        Me.grdSyncDetailsTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.grdSyncDetailsTermine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSyncDetailsTermine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSyncDetailsTermine.Location = New System.Drawing.Point(3, 23)
        Me.grdSyncDetailsTermine.MultiSelect = false
        Me.grdSyncDetailsTermine.Name = "grdSyncDetailsTermine"
        Me.grdSyncDetailsTermine.RowHeadersVisible = false
        Me.grdSyncDetailsTermine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSyncDetailsTermine.ShowCellToolTips = false
        Me.grdSyncDetailsTermine.Size = New System.Drawing.Size(407, 320)
        Me.grdSyncDetailsTermine.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "ID"
        EvrovanDataGridViewDefaultColumn1.Visible = false
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "EventID"
        EvrovanDataGridViewDefaultColumn2.Visible = false
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "KalenderID"
        EvrovanDataGridViewDefaultColumn3.Visible = false
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "KalenderName"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn5.Visible = false
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "ProjektID"
        EvrovanDataGridViewDefaultColumn6.Visible = false
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "RessourceID"
        EvrovanDataGridViewDefaultColumn7.Visible = false
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Personal_Arbeitsmittel"
        EvrovanDataGridViewDefaultColumn8.Width = 135
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Name"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Anfang"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Ende"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Ort"
        EvrovanDataGridViewDefaultColumn13.Visible = false
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Geändert"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "AbgleichStatus"
        EvrovanDataGridViewDefaultColumn15.Visible = false
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "AbgleichStatusText"
        EvrovanDataGridViewDefaultColumn16.Width = 124
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "AbgleichArt"
        EvrovanDataGridViewDefaultColumn17.Visible = false
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "AbgleichArtText"
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "ErinnerungAktiv"
        EvrovanDataGridViewDefaultColumn19.Visible = false
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "ErinnerungMinutenVorher"
        EvrovanDataGridViewDefaultColumn20.Visible = false
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "ExecutedRechnerID"
        EvrovanDataGridViewDefaultColumn28.Visible = false
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "ExecutedUserID"
        EvrovanDataGridViewDefaultColumn25.Visible = false
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "ExecutedUserName"
        EvrovanDataGridViewDefaultColumn26.Visible = false
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn27.Visible = false
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdSyncDetailsTermine.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdSyncDetailsTermine.EvrovanDGVEditColumns = Nothing
        Me.grdSyncDetailsTermine.EvrovanDGVRegistryKey = "tpGKalHistorie_grdSyncDetailsTermine"
        Me.grdSyncDetailsTermine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSyncDetailsTermine.EvrovanDGVStyle = true
        Me.grdSyncDetailsTermine.TabIndex = 31
        '
        'bNavSyncDetailTermine
        '
        Me.bNavSyncDetailTermine.AddNewItem = Nothing
        Me.bNavSyncDetailTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bNavSyncDetailTermine.AutoSize = false
        Me.bNavSyncDetailTermine.CountItem = Me.ToolStripLabel2
        Me.bNavSyncDetailTermine.CountItemFormat = "{0} Sätze"
        Me.bNavSyncDetailTermine.DeleteItem = Nothing
        Me.bNavSyncDetailTermine.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavSyncDetailTermine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavSyncDetailTermine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2})
        Me.bNavSyncDetailTermine.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavSyncDetailTermine.Location = New System.Drawing.Point(3, 345)
        Me.bNavSyncDetailTermine.MoveFirstItem = Nothing
        Me.bNavSyncDetailTermine.MoveLastItem = Nothing
        Me.bNavSyncDetailTermine.MoveNextItem = Nothing
        Me.bNavSyncDetailTermine.MovePreviousItem = Nothing
        Me.bNavSyncDetailTermine.Name = "bNavSyncDetailTermine"
        Me.bNavSyncDetailTermine.PositionItem = Nothing
        Me.bNavSyncDetailTermine.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavSyncDetailTermine.Size = New System.Drawing.Size(407, 25)
        Me.bNavSyncDetailTermine.TabIndex = 30
        Me.bNavSyncDetailTermine.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'tpGKalenderHistorie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 403)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "tpGKalenderHistorie"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpGKalenderHistorie"
        Me.EvrovanGroupBox1.ResumeLayout(false)
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(false)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(false)
        Me.EvrovanSplitContainer1.ResumeLayout(false)
        CType(Me.grdSyncsKopf,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.bNavSyncsKopf,System.ComponentModel.ISupportInitialize).EndInit
        Me.bNavSyncsKopf.ResumeLayout(false)
        Me.bNavSyncsKopf.PerformLayout
        CType(Me.grdSyncDetailsTermine,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.bNavSyncDetailTermine,System.ComponentModel.ISupportInitialize).EndInit
        Me.bNavSyncDetailTermine.ResumeLayout(false)
        Me.bNavSyncDetailTermine.PerformLayout
        CType(Me.bsKopf,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.bsDetailTermine,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdSyncsKopf As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavSyncsKopf As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents grdSyncDetailsTermine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavSyncDetailTermine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bsKopf As System.Windows.Forms.BindingSource
    Friend WithEvents bsDetailTermine As System.Windows.Forms.BindingSource
End Class
