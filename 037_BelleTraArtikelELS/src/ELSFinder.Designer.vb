<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ELSFinder
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ELSFinder))
        Me.spcMain = New Quatero.Controls.EvrovanSplitContainer()
        Me.spcClient = New Quatero.Controls.EvrovanSplitContainer()
        Me.chkAlleLieferanten = New System.Windows.Forms.CheckBox()
        Me.bNavLieferanten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdLieferanten = New Quatero.Controls.EvrovanDataGridView()
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.chkAlleLieferscheine = New System.Windows.Forms.CheckBox()
        Me.bNavLieferscheine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdLieferscheine = New Quatero.Controls.EvrovanDataGridView()
        Me.BelletraLabel2 = New Quatero.Controls.EvrovanLabel()
        Me.chkAllePositionen = New System.Windows.Forms.CheckBox()
        Me.bnavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lbl_VerarbeitenSumme = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.lbl_PosBeschreibung = New Quatero.Controls.EvrovanLabel()
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnELSAbholen = New System.Windows.Forms.ToolStripButton()
        Me.btnELSVerarbeiten = New System.Windows.Forms.ToolStripButton()
        Me.tsb_ZusammenfassungEinblenden = New System.Windows.Forms.ToolStripButton()
        Me.tsb_ZusammenfassungAusblenden = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_LieferantZuweisen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cbxZeitraum = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.cbxLieferant = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.cbxDarstellung = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.cbxErgebnisFilter = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbxStatusZeile = New Quatero.Controls.EvrovanTextBox()
        CType(Me.spcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcMain.Panel1.SuspendLayout()
        Me.spcMain.Panel2.SuspendLayout()
        Me.spcMain.SuspendLayout()
        CType(Me.spcClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcClient.Panel1.SuspendLayout()
        Me.spcClient.Panel2.SuspendLayout()
        Me.spcClient.SuspendLayout()
        CType(Me.bNavLieferanten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavLieferanten.SuspendLayout()
        CType(Me.grdLieferanten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavLieferscheine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavLieferscheine.SuspendLayout()
        CType(Me.grdLieferscheine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bnavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menue.SuspendLayout()
        Me.SuspendLayout()
        '
        'spcMain
        '
        Me.spcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spcMain.Location = New System.Drawing.Point(0, 60)
        Me.spcMain.Name = "spcMain"
        '
        'spcMain.Panel1
        '
        Me.spcMain.Panel1.Controls.Add(Me.spcClient)
        '
        'spcMain.Panel2
        '
        Me.spcMain.Panel2.Controls.Add(Me.chkAllePositionen)
        Me.spcMain.Panel2.Controls.Add(Me.bnavPositionen)
        Me.spcMain.Panel2.Controls.Add(Me.grdPositionen)
        Me.spcMain.Panel2.Controls.Add(Me.lbl_PosBeschreibung)
        Me.spcMain.Size = New System.Drawing.Size(1239, 473)
        Me.spcMain.SplitterDistance = 579
        Me.spcMain.TabIndex = 0
        Me.spcMain.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcMain.EvrovanSCPanel2MinSize = 25
        Me.spcMain.EvrovanSCSplitterRegistryKey = "ELSFinderMainSplitter"
        Me.spcMain.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.spcMain.EvrovanSplitterLineEnabled = True
        '
        'spcClient
        '
        Me.spcClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcClient.Location = New System.Drawing.Point(0, 0)
        Me.spcClient.Name = "spcClient"
        '
        'spcClient.Panel1
        '
        Me.spcClient.Panel1.Controls.Add(Me.chkAlleLieferanten)
        Me.spcClient.Panel1.Controls.Add(Me.bNavLieferanten)
        Me.spcClient.Panel1.Controls.Add(Me.grdLieferanten)
        Me.spcClient.Panel1.Controls.Add(Me.BelletraLabel1)
        '
        'spcClient.Panel2
        '
        Me.spcClient.Panel2.Controls.Add(Me.chkAlleLieferscheine)
        Me.spcClient.Panel2.Controls.Add(Me.bNavLieferscheine)
        Me.spcClient.Panel2.Controls.Add(Me.grdLieferscheine)
        Me.spcClient.Panel2.Controls.Add(Me.BelletraLabel2)
        Me.spcClient.Size = New System.Drawing.Size(579, 473)
        Me.spcClient.SplitterDistance = 255
        Me.spcClient.TabIndex = 0
        Me.spcClient.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcClient.EvrovanSCPanel2MinSize = 25
        Me.spcClient.EvrovanSCSplitterRegistryKey = "ElsFinderClientSplitter"
        Me.spcClient.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.spcClient.EvrovanSplitterLineEnabled = True
        '
        'chkAlleLieferanten
        '
        Me.chkAlleLieferanten.AutoSize = True
        Me.chkAlleLieferanten.Location = New System.Drawing.Point(12, 11)
        Me.chkAlleLieferanten.Name = "chkAlleLieferanten"
        Me.chkAlleLieferanten.Size = New System.Drawing.Size(43, 17)
        Me.chkAlleLieferanten.TabIndex = 28
        Me.chkAlleLieferanten.Text = "Alle"
        Me.ToolTip1.SetToolTip(Me.chkAlleLieferanten, "Alle Lieferanten auswählen")
        Me.chkAlleLieferanten.UseVisualStyleBackColor = True
        '
        'bNavLieferanten
        '
        Me.bNavLieferanten.AddNewItem = Nothing
        Me.bNavLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavLieferanten.AutoSize = False
        Me.bNavLieferanten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavLieferanten.CountItemFormat = "{0} Sätze"
        Me.bNavLieferanten.DeleteItem = Nothing
        Me.bNavLieferanten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavLieferanten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavLieferanten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavLieferanten.Location = New System.Drawing.Point(12, 437)
        Me.bNavLieferanten.MoveFirstItem = Nothing
        Me.bNavLieferanten.MoveLastItem = Nothing
        Me.bNavLieferanten.MoveNextItem = Nothing
        Me.bNavLieferanten.MovePreviousItem = Nothing
        Me.bNavLieferanten.Name = "bNavLieferanten"
        Me.bNavLieferanten.PositionItem = Nothing
        Me.bNavLieferanten.Size = New System.Drawing.Size(240, 28)
        Me.bNavLieferanten.TabIndex = 27
        Me.bNavLieferanten.Text = "Lieferanten"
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
        'grdLieferanten
        '
        Me.grdLieferanten.AllowUserToAddRows = False
        Me.grdLieferanten.AllowUserToDeleteRows = False
        Me.grdLieferanten.AllowUserToResizeRows = False
        Me.grdLieferanten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLieferanten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdLieferanten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdLieferanten.Location = New System.Drawing.Point(12, 34)
        Me.grdLieferanten.MultiSelect = False
        Me.grdLieferanten.Name = "grdLieferanten"
        Me.grdLieferanten.RowHeadersVisible = False
        Me.grdLieferanten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLieferanten.ShowCellToolTips = False
        Me.grdLieferanten.Size = New System.Drawing.Size(240, 400)
        Me.grdLieferanten.TabIndex = 1
        Me.grdLieferanten.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewDefaultColumn1.DisplayIndex = 0
        DataGridViewDefaultColumn1.Name = "Verarbeiten"
        DataGridViewDefaultColumn1.Width = 60
        DataGridViewDefaultColumn2.DisplayIndex = 0
        DataGridViewDefaultColumn2.Name = "Lieferant"
        DataGridViewDefaultColumn3.DisplayIndex = 0
        DataGridViewDefaultColumn3.Name = "VerkehrsNr"
        DataGridViewDefaultColumn3.Width = 50
        DataGridViewDefaultColumn4.DisplayIndex = 0
        DataGridViewDefaultColumn4.Name = "Positionen"
        DataGridViewDefaultColumn4.Width = 50
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn1)
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn2)
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn3)
        Me.grdLieferanten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn4)
        Me.grdLieferanten.EvrovanDGVEditColumns = Nothing
        Me.grdLieferanten.EvrovanDGVRegistryKey = "Frm_ElsFinder_Lieferant"
        Me.grdLieferanten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdLieferanten.EvrovanDGVStyle = True
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraLabel1.AutoSize = True
        Me.BelletraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BelletraLabel1.Location = New System.Drawing.Point(162, 11)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(90, 20)
        Me.BelletraLabel1.TabIndex = 0
        Me.BelletraLabel1.Text = "Lieferanten"
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'chkAlleLieferscheine
        '
        Me.chkAlleLieferscheine.AutoSize = True
        Me.chkAlleLieferscheine.Location = New System.Drawing.Point(12, 11)
        Me.chkAlleLieferscheine.Name = "chkAlleLieferscheine"
        Me.chkAlleLieferscheine.Size = New System.Drawing.Size(43, 17)
        Me.chkAlleLieferscheine.TabIndex = 29
        Me.chkAlleLieferscheine.Text = "Alle"
        Me.ToolTip1.SetToolTip(Me.chkAlleLieferscheine, "Alle Lieferscheine auswählen")
        Me.chkAlleLieferscheine.UseVisualStyleBackColor = True
        '
        'bNavLieferscheine
        '
        Me.bNavLieferscheine.AddNewItem = Nothing
        Me.bNavLieferscheine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavLieferscheine.AutoSize = False
        Me.bNavLieferscheine.CountItem = Me.ToolStripLabel3
        Me.bNavLieferscheine.CountItemFormat = "{0} Sätze"
        Me.bNavLieferscheine.DeleteItem = Nothing
        Me.bNavLieferscheine.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavLieferscheine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavLieferscheine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator2})
        Me.bNavLieferscheine.Location = New System.Drawing.Point(3, 437)
        Me.bNavLieferscheine.MoveFirstItem = Nothing
        Me.bNavLieferscheine.MoveLastItem = Nothing
        Me.bNavLieferscheine.MoveNextItem = Nothing
        Me.bNavLieferscheine.MovePreviousItem = Nothing
        Me.bNavLieferscheine.Name = "bNavLieferscheine"
        Me.bNavLieferscheine.PositionItem = Nothing
        Me.bNavLieferscheine.Size = New System.Drawing.Size(314, 28)
        Me.bNavLieferscheine.TabIndex = 28
        Me.bNavLieferscheine.Text = "Terminarten"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel3.Text = "{0} Sätze"
        Me.ToolStripLabel3.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'grdLieferscheine
        '
        Me.grdLieferscheine.AllowUserToAddRows = False
        Me.grdLieferscheine.AllowUserToDeleteRows = False
        Me.grdLieferscheine.AllowUserToResizeRows = False
        Me.grdLieferscheine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLieferscheine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdLieferscheine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdLieferscheine.Location = New System.Drawing.Point(3, 34)
        Me.grdLieferscheine.MultiSelect = False
        Me.grdLieferscheine.Name = "grdLieferscheine"
        Me.grdLieferscheine.RowHeadersVisible = False
        Me.grdLieferscheine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLieferscheine.ShowCellToolTips = False
        Me.grdLieferscheine.Size = New System.Drawing.Size(314, 400)
        Me.grdLieferscheine.TabIndex = 2
        Me.grdLieferscheine.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewDefaultColumn5.DisplayIndex = 0
        DataGridViewDefaultColumn5.Name = "Verarbeiten"
        DataGridViewDefaultColumn5.Width = 60
        DataGridViewDefaultColumn6.DisplayIndex = 0
        DataGridViewDefaultColumn6.Name = "AbholDatum"
        DataGridViewDefaultColumn7.DisplayIndex = 0
        DataGridViewDefaultColumn7.Name = "LieferscheinNr"
        DataGridViewDefaultColumn8.DisplayIndex = 0
        DataGridViewDefaultColumn8.Name = "Lieferant"
        DataGridViewDefaultColumn9.DisplayIndex = 0
        DataGridViewDefaultColumn9.Name = "Dateiname"
        DataGridViewDefaultColumn9.Width = 200
        DataGridViewDefaultColumn10.DisplayIndex = 0
        DataGridViewDefaultColumn10.Name = "ElsID"
        DataGridViewDefaultColumn10.Visible = False
        DataGridViewDefaultColumn10.Width = 10
        DataGridViewDefaultColumn11.DisplayIndex = 0
        DataGridViewDefaultColumn11.Name = "ProgId"
        DataGridViewDefaultColumn11.Visible = False
        DataGridViewDefaultColumn11.Width = 10
        DataGridViewDefaultColumn12.DisplayIndex = 0
        DataGridViewDefaultColumn12.Name = "StatusNr"
        DataGridViewDefaultColumn12.Visible = False
        DataGridViewDefaultColumn12.Width = 20
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn5)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn6)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn7)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn8)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn9)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn10)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn11)
        Me.grdLieferscheine.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn12)
        Me.grdLieferscheine.EvrovanDGVEditColumns = Nothing
        Me.grdLieferscheine.EvrovanDGVRegistryKey = "Frm_ElsFinder_Lieferscheine"
        Me.grdLieferscheine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdLieferscheine.EvrovanDGVStyle = True
        '
        'BelletraLabel2
        '
        Me.BelletraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraLabel2.AutoSize = True
        Me.BelletraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BelletraLabel2.Location = New System.Drawing.Point(213, 11)
        Me.BelletraLabel2.Name = "BelletraLabel2"
        Me.BelletraLabel2.Size = New System.Drawing.Size(104, 20)
        Me.BelletraLabel2.TabIndex = 1
        Me.BelletraLabel2.Text = "Lieferscheine"
        Me.BelletraLabel2.EvrovanWährungAnzeigen = False
        '
        'chkAllePositionen
        '
        Me.chkAllePositionen.AutoSize = True
        Me.chkAllePositionen.Location = New System.Drawing.Point(3, 11)
        Me.chkAllePositionen.Name = "chkAllePositionen"
        Me.chkAllePositionen.Size = New System.Drawing.Size(43, 17)
        Me.chkAllePositionen.TabIndex = 30
        Me.chkAllePositionen.Text = "Alle"
        Me.ToolTip1.SetToolTip(Me.chkAllePositionen, "Alle Lieferscheine auswählen")
        Me.chkAllePositionen.UseVisualStyleBackColor = True
        '
        'bnavPositionen
        '
        Me.bnavPositionen.AddNewItem = Nothing
        Me.bnavPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnavPositionen.AutoSize = False
        Me.bnavPositionen.CountItem = Me.ToolStripLabel4
        Me.bnavPositionen.CountItemFormat = "{0} Sätze"
        Me.bnavPositionen.DeleteItem = Nothing
        Me.bnavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bnavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.ToolStripSeparator3, Me.lbl_VerarbeitenSumme, Me.ToolStripLabel7})
        Me.bnavPositionen.Location = New System.Drawing.Point(3, 437)
        Me.bnavPositionen.MoveFirstItem = Nothing
        Me.bnavPositionen.MoveLastItem = Nothing
        Me.bnavPositionen.MoveNextItem = Nothing
        Me.bnavPositionen.MovePreviousItem = Nothing
        Me.bnavPositionen.Name = "bnavPositionen"
        Me.bnavPositionen.PositionItem = Nothing
        Me.bnavPositionen.Size = New System.Drawing.Size(641, 28)
        Me.bnavPositionen.TabIndex = 30
        Me.bnavPositionen.Text = "Terminarten"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel4.Text = "{0} Sätze"
        Me.ToolStripLabel4.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'lbl_VerarbeitenSumme
        '
        Me.lbl_VerarbeitenSumme.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_VerarbeitenSumme.Name = "lbl_VerarbeitenSumme"
        Me.lbl_VerarbeitenSumme.Size = New System.Drawing.Size(87, 25)
        Me.lbl_VerarbeitenSumme.Text = "ToolStripLabel8"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(113, 25)
        Me.ToolStripLabel7.Text = "Summe verarbeiten:"
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowUserToAddRows = False
        Me.grdPositionen.AllowUserToDeleteRows = False
        Me.grdPositionen.AllowUserToResizeRows = False
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPositionen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPositionen.Location = New System.Drawing.Point(3, 34)
        Me.grdPositionen.MultiSelect = False
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.ShowCellErrors = False
        Me.grdPositionen.ShowCellToolTips = False
        Me.grdPositionen.ShowRowErrors = False
        Me.grdPositionen.Size = New System.Drawing.Size(641, 400)
        Me.grdPositionen.TabIndex = 29
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewDefaultColumn13.DisplayIndex = 0
        DataGridViewDefaultColumn13.Name = "ELSID"
        DataGridViewDefaultColumn13.Visible = False
        DataGridViewDefaultColumn14.DisplayIndex = 0
        DataGridViewDefaultColumn14.Name = "LfdNummer"
        DataGridViewDefaultColumn14.Visible = False
        DataGridViewDefaultColumn15.DisplayIndex = 0
        DataGridViewDefaultColumn15.Name = "Verarbeiten"
        DataGridViewDefaultColumn15.Width = 60
        DataGridViewDefaultColumn16.DisplayIndex = 0
        DataGridViewDefaultColumn16.Name = "EAN"
        DataGridViewDefaultColumn16.Width = 70
        DataGridViewDefaultColumn17.DisplayIndex = 0
        DataGridViewDefaultColumn17.Name = "Menge"
        DataGridViewDefaultColumn17.Width = 30
        DataGridViewDefaultColumn18.DisplayIndex = 0
        DataGridViewDefaultColumn18.Name = "Matchcode"
        DataGridViewDefaultColumn19.DisplayIndex = 0
        DataGridViewDefaultColumn19.Name = "MNr"
        DataGridViewDefaultColumn19.Width = 20
        DataGridViewDefaultColumn20.DisplayIndex = 0
        DataGridViewDefaultColumn20.Name = "Kunde"
        DataGridViewDefaultColumn21.DisplayIndex = 0
        DataGridViewDefaultColumn21.Name = "Status"
        DataGridViewDefaultColumn22.DisplayIndex = 0
        DataGridViewDefaultColumn22.Name = "Bestand"
        DataGridViewDefaultColumn22.Width = 40
        DataGridViewDefaultColumn23.DisplayIndex = 0
        DataGridViewDefaultColumn23.Name = "AnzBestellungen"
        DataGridViewDefaultColumn23.Width = 30
        DataGridViewDefaultColumn24.DisplayIndex = 0
        DataGridViewDefaultColumn24.Name = "StatusNr"
        DataGridViewDefaultColumn24.Visible = False
        DataGridViewDefaultColumn24.Width = 20
        DataGridViewDefaultColumn25.DisplayIndex = 0
        DataGridViewDefaultColumn25.Name = "ELSText"
        DataGridViewDefaultColumn25.Visible = False
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn13)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn14)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn15)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn16)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn17)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn18)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn19)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn20)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn21)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn22)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn23)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn24)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn25)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "Frm_ElsFinder_Positionen"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPositionen.EvrovanDGVStyle = True
        '
        'lbl_PosBeschreibung
        '
        Me.lbl_PosBeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_PosBeschreibung.AutoSize = True
        Me.lbl_PosBeschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PosBeschreibung.Location = New System.Drawing.Point(487, 11)
        Me.lbl_PosBeschreibung.Name = "lbl_PosBeschreibung"
        Me.lbl_PosBeschreibung.Size = New System.Drawing.Size(157, 20)
        Me.lbl_PosBeschreibung.TabIndex = 2
        Me.lbl_PosBeschreibung.Text = "Gelieferte Positionen"
        Me.lbl_PosBeschreibung.EvrovanWährungAnzeigen = False
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator4, Me.btnELSAbholen, Me.btnELSVerarbeiten, Me.tsb_ZusammenfassungEinblenden, Me.tsb_ZusammenfassungAusblenden, Me.ToolStripSeparator5, Me.tsb_LieferantZuweisen, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.cbxZeitraum, Me.ToolStripLabel5, Me.cbxLieferant, Me.ToolStripLabel6, Me.cbxDarstellung, Me.ToolStripButton1, Me.cbxErgebnisFilter, Me.ToolStripLabel1})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(1239, 58)
        Me.Menue.TabIndex = 12
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 58)
        '
        'btnELSAbholen
        '
        Me.btnELSAbholen.Image = CType(resources.GetObject("btnELSAbholen.Image"), System.Drawing.Image)
        Me.btnELSAbholen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnELSAbholen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnELSAbholen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnELSAbholen.Name = "btnELSAbholen"
        Me.btnELSAbholen.Size = New System.Drawing.Size(79, 55)
        Me.btnELSAbholen.Text = "ELSe abrufen"
        Me.btnELSAbholen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnELSAbholen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnELSAbholen.ToolTipText = "QUATERO Webservice"
        '
        'btnELSVerarbeiten
        '
        Me.btnELSVerarbeiten.Image = CType(resources.GetObject("btnELSVerarbeiten.Image"), System.Drawing.Image)
        Me.btnELSVerarbeiten.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnELSVerarbeiten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnELSVerarbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnELSVerarbeiten.Name = "btnELSVerarbeiten"
        Me.btnELSVerarbeiten.Size = New System.Drawing.Size(117, 55)
        Me.btnELSVerarbeiten.Text = "Verarbeitung starten"
        Me.btnELSVerarbeiten.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnELSVerarbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnELSVerarbeiten.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'tsb_ZusammenfassungEinblenden
        '
        Me.tsb_ZusammenfassungEinblenden.Image = CType(resources.GetObject("tsb_ZusammenfassungEinblenden.Image"), System.Drawing.Image)
        Me.tsb_ZusammenfassungEinblenden.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsb_ZusammenfassungEinblenden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsb_ZusammenfassungEinblenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_ZusammenfassungEinblenden.Name = "tsb_ZusammenfassungEinblenden"
        Me.tsb_ZusammenfassungEinblenden.Size = New System.Drawing.Size(169, 55)
        Me.tsb_ZusammenfassungEinblenden.Text = "Zuammenfassung einblenden"
        Me.tsb_ZusammenfassungEinblenden.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsb_ZusammenfassungEinblenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsb_ZusammenfassungEinblenden.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'tsb_ZusammenfassungAusblenden
        '
        Me.tsb_ZusammenfassungAusblenden.Image = CType(resources.GetObject("tsb_ZusammenfassungAusblenden.Image"), System.Drawing.Image)
        Me.tsb_ZusammenfassungAusblenden.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsb_ZusammenfassungAusblenden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsb_ZusammenfassungAusblenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_ZusammenfassungAusblenden.Name = "tsb_ZusammenfassungAusblenden"
        Me.tsb_ZusammenfassungAusblenden.Size = New System.Drawing.Size(171, 55)
        Me.tsb_ZusammenfassungAusblenden.Text = "Zuammenfassung ausblenden"
        Me.tsb_ZusammenfassungAusblenden.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsb_ZusammenfassungAusblenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsb_ZusammenfassungAusblenden.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 58)
        '
        'tsb_LieferantZuweisen
        '
        Me.tsb_LieferantZuweisen.Image = CType(resources.GetObject("tsb_LieferantZuweisen.Image"), System.Drawing.Image)
        Me.tsb_LieferantZuweisen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsb_LieferantZuweisen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsb_LieferantZuweisen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_LieferantZuweisen.Name = "tsb_LieferantZuweisen"
        Me.tsb_LieferantZuweisen.Size = New System.Drawing.Size(110, 55)
        Me.tsb_LieferantZuweisen.Text = "Lieferant Zuweisen"
        Me.tsb_LieferantZuweisen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsb_LieferantZuweisen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsb_LieferantZuweisen.ToolTipText = "Klicken Sie in der linken Tabelle auf den Lieferanten, dessen Verkehrsnummer neu " &
    "zugewiesen werden soll."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 58)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(103, 55)
        Me.ToolStripLabel2.Text = "Anzeige: Zeitraum"
        '
        'cbxZeitraum
        '
        Me.cbxZeitraum.Items.AddRange(New Object() {"Heute", "Aktuelle Woche", "Letzten 2 Wochen", "Aktueller Monat", "Aktuelles Jahr", "Letztes Jahr", "Alle"})
        Me.cbxZeitraum.Name = "cbxZeitraum"
        Me.cbxZeitraum.Size = New System.Drawing.Size(121, 58)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(53, 55)
        Me.ToolStripLabel5.Text = "Lieferant"
        '
        'cbxLieferant
        '
        Me.cbxLieferant.Name = "cbxLieferant"
        Me.cbxLieferant.Size = New System.Drawing.Size(121, 58)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(67, 55)
        Me.ToolStripLabel6.Text = "Darstellung"
        '
        'cbxDarstellung
        '
        Me.cbxDarstellung.Items.AddRange(New Object() {"Alle Daten", "Positionsdaten"})
        Me.cbxDarstellung.Name = "cbxDarstellung"
        Me.cbxDarstellung.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(82, 47)
        Me.ToolStripButton1.Text = "Einstellungen"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1.ToolTipText = "Einstellungen"
        Me.ToolStripButton1.Visible = False
        '
        'cbxErgebnisFilter
        '
        Me.cbxErgebnisFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cbxErgebnisFilter.Name = "cbxErgebnisFilter"
        Me.cbxErgebnisFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxErgebnisFilter.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripLabel1.Size = New System.Drawing.Size(76, 15)
        Me.ToolStripLabel1.Text = "Ergebnisfilter"
        '
        'tbxStatusZeile
        '
        Me.tbxStatusZeile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStatusZeile.BackColor = System.Drawing.SystemColors.Menu
        Me.tbxStatusZeile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxStatusZeile.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStatusZeile.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.tbxStatusZeile.Location = New System.Drawing.Point(1, 539)
        Me.tbxStatusZeile.Name = "tbxStatusZeile"
        Me.tbxStatusZeile.Size = New System.Drawing.Size(1239, 17)
        Me.tbxStatusZeile.TabIndex = 30
        Me.tbxStatusZeile.Text = "ELS Verarbeitung"
        Me.tbxStatusZeile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbxStatusZeile.EvrovanDataBoundProzentBox = False
        Me.tbxStatusZeile.EvrovanFormatEnabled = False
        Me.tbxStatusZeile.EvrovanFormatString = "#,##0.00"
        Me.tbxStatusZeile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxStatusZeile.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStatusZeile.EvrovanOnFocusTextSelected = False
        Me.tbxStatusZeile.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStatusZeile.EvrovanProzentText = "0,00000"
        Me.tbxStatusZeile.EvrovanSetDefaultValue = True
        Me.tbxStatusZeile.EvrovanWinContextMenuEnabled = True
        '
        'ELSFinder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1239, 558)
        Me.Controls.Add(Me.tbxStatusZeile)
        Me.Controls.Add(Me.Menue)
        Me.Controls.Add(Me.spcMain)
        Me.Name = "ELSFinder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ELS Finder"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -9
        Me.spcMain.Panel1.ResumeLayout(False)
        Me.spcMain.Panel2.ResumeLayout(False)
        Me.spcMain.Panel2.PerformLayout()
        CType(Me.spcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcMain.ResumeLayout(False)
        Me.spcClient.Panel1.ResumeLayout(False)
        Me.spcClient.Panel1.PerformLayout()
        Me.spcClient.Panel2.ResumeLayout(False)
        Me.spcClient.Panel2.PerformLayout()
        CType(Me.spcClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcClient.ResumeLayout(False)
        CType(Me.bNavLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavLieferanten.ResumeLayout(False)
        Me.bNavLieferanten.PerformLayout()
        CType(Me.grdLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavLieferscheine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavLieferscheine.ResumeLayout(False)
        Me.bNavLieferscheine.PerformLayout()
        CType(Me.grdLieferscheine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bnavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnavPositionen.ResumeLayout(False)
        Me.bnavPositionen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents spcMain As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents spcClient As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnELSAbholen As ToolStripButton
    Friend WithEvents btnELSVerarbeiten As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents cbxZeitraum As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents BelletraLabel2 As Quatero.Controls.EvrovanLabel
    Friend WithEvents lbl_PosBeschreibung As Quatero.Controls.EvrovanLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbxLieferant As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents chkAlleLieferanten As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents bNavLieferanten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents grdLieferanten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents chkAlleLieferscheine As CheckBox
    Friend WithEvents bNavLieferscheine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents grdLieferscheine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bnavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents cbxDarstellung As ToolStripComboBox
    Friend WithEvents chkAllePositionen As CheckBox
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
    Friend WithEvents cbxErgebnisFilter As ToolStripComboBox
    Friend WithEvents tbxStatusZeile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tsb_LieferantZuweisen As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents lbl_VerarbeitenSumme As ToolStripLabel
    Friend WithEvents ToolStripLabel7 As ToolStripLabel
    Friend WithEvents tsb_ZusammenfassungEinblenden As ToolStripButton
    Friend WithEvents tsb_ZusammenfassungAusblenden As ToolStripButton
End Class
