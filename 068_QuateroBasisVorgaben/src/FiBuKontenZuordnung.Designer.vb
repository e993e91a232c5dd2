<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiBuKontenZuordnung
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiBuKontenZuordnung))
        Me.TabCtl = New System.Windows.Forms.TabControl()
        Me.TabFiBuKonten_Zuordnen = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grdKrediKonten = New Quatero.Controls.EvrovanDataGridView()
        Me.ColKrediID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColKrediBeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColKrediKonto = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.ColUst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdDebiKonten = New Quatero.Controls.EvrovanDataGridView()
        Me.ColDebiID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebiBeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebiKonto = New Quatero.Controls.DataGridViewMultiColumnComboColumn()
        Me.TabFiBuKonten_Anlegen = New System.Windows.Forms.TabPage()
        Me.bNavFibuKonten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdFiBuKonten = New Quatero.Controls.EvrovanDataGridView()
        Me.TabDebitorenFiBuKonten = New System.Windows.Forms.TabPage()
        Me.bNavFibuKontenDebi = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItemDebi = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdFiBuKontenDebi = New Quatero.Controls.EvrovanDataGridView()
        Me.TabKreditorenFiBuKonten = New System.Windows.Forms.TabPage()
        Me.bNavFiBuKontenKredi = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton3 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItemKredi = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdFiBuKontenKredi = New Quatero.Controls.EvrovanDataGridView()
        Me.bsFiBuKonten = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsFiBuKontenDebi = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsFiBuKontenKredi = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabCtl.SuspendLayout()
        Me.TabFiBuKonten_Zuordnen.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdKrediKonten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdDebiKonten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFiBuKonten_Anlegen.SuspendLayout()
        CType(Me.bNavFibuKonten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavFibuKonten.SuspendLayout()
        CType(Me.grdFiBuKonten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDebitorenFiBuKonten.SuspendLayout()
        CType(Me.bNavFibuKontenDebi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavFibuKontenDebi.SuspendLayout()
        CType(Me.grdFiBuKontenDebi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKreditorenFiBuKonten.SuspendLayout()
        CType(Me.bNavFiBuKontenKredi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavFiBuKontenKredi.SuspendLayout()
        CType(Me.grdFiBuKontenKredi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsFiBuKonten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsFiBuKontenDebi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsFiBuKontenKredi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabCtl
        '
        Me.TabCtl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCtl.Controls.Add(Me.TabFiBuKonten_Zuordnen)
        Me.TabCtl.Controls.Add(Me.TabFiBuKonten_Anlegen)
        Me.TabCtl.Controls.Add(Me.TabDebitorenFiBuKonten)
        Me.TabCtl.Controls.Add(Me.TabKreditorenFiBuKonten)
        Me.TabCtl.Location = New System.Drawing.Point(13, 12)
        Me.TabCtl.Name = "TabCtl"
        Me.TabCtl.SelectedIndex = 0
        Me.TabCtl.Size = New System.Drawing.Size(666, 436)
        Me.TabCtl.TabIndex = 0
        '
        'TabFiBuKonten_Zuordnen
        '
        Me.TabFiBuKonten_Zuordnen.Controls.Add(Me.GroupBox2)
        Me.TabFiBuKonten_Zuordnen.Controls.Add(Me.GroupBox1)
        Me.TabFiBuKonten_Zuordnen.Location = New System.Drawing.Point(4, 22)
        Me.TabFiBuKonten_Zuordnen.Name = "TabFiBuKonten_Zuordnen"
        Me.TabFiBuKonten_Zuordnen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiBuKonten_Zuordnen.Size = New System.Drawing.Size(658, 410)
        Me.TabFiBuKonten_Zuordnen.TabIndex = 0
        Me.TabFiBuKonten_Zuordnen.Text = "FiBu-Konten zuordnen"
        Me.TabFiBuKonten_Zuordnen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.grdKrediKonten)
        Me.GroupBox2.Location = New System.Drawing.Point(313, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 385)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kreditoren Konten"
        '
        'grdKrediKonten
        '
        Me.grdKrediKonten.AllowUserToAddRows = False
        Me.grdKrediKonten.AllowUserToDeleteRows = False
        Me.grdKrediKonten.AllowUserToResizeRows = False
        Me.grdKrediKonten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdKrediKonten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdKrediKonten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdKrediKonten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColKrediID, Me.ColKrediBeschreibung, Me.ColKrediKonto, Me.ColUst})
        Me.grdKrediKonten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdKrediKonten.Location = New System.Drawing.Point(6, 19)
        Me.grdKrediKonten.Name = "grdKrediKonten"
        Me.grdKrediKonten.RowHeadersVisible = False
        Me.grdKrediKonten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKrediKonten.ShowCellToolTips = False
        Me.grdKrediKonten.Size = New System.Drawing.Size(288, 360)
        Me.grdKrediKonten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdKrediKonten.EvrovanDGVEditColumns = Nothing
        Me.grdKrediKonten.EvrovanDGVRegistryKey = ""
        Me.grdKrediKonten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdKrediKonten.TabIndex = 1
        '
        'ColKrediID
        '
        Me.ColKrediID.DataPropertyName = "ID"
        Me.ColKrediID.HeaderText = "ID"
        Me.ColKrediID.Name = "ColKrediID"
        Me.ColKrediID.Visible = False
        Me.ColKrediID.Width = 24
        '
        'ColKrediBeschreibung
        '
        Me.ColKrediBeschreibung.DataPropertyName = "Beschreibung"
        Me.ColKrediBeschreibung.HeaderText = "Beschreibung"
        Me.ColKrediBeschreibung.Name = "ColKrediBeschreibung"
        Me.ColKrediBeschreibung.Width = 97
        '
        'ColKrediKonto
        '
        Me.ColKrediKonto.DataPropertyName = "Konto"
        Me.ColKrediKonto.DropDownColumnsWidth = Nothing
        Me.ColKrediKonto.HeaderText = "Konto"
        Me.ColKrediKonto.Name = "ColKrediKonto"
        Me.ColKrediKonto.EvrovanMouseWheelEnabled = True
        Me.ColKrediKonto.Width = 41
        '
        'ColUst
        '
        Me.ColUst.DataPropertyName = "MwSt"
        Me.ColUst.HeaderText = "USt"
        Me.ColUst.Name = "ColUst"
        Me.ColUst.ReadOnly = True
        Me.ColUst.Width = 50
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdDebiKonten)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 385)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Debitoren Konten"
        '
        'grdDebiKonten
        '
        Me.grdDebiKonten.AllowUserToAddRows = False
        Me.grdDebiKonten.AllowUserToDeleteRows = False
        Me.grdDebiKonten.AllowUserToResizeRows = False
        Me.grdDebiKonten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdDebiKonten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdDebiKonten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDebiKonten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColDebiID, Me.ColDebiBeschreibung, Me.ColDebiKonto})
        Me.grdDebiKonten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdDebiKonten.Location = New System.Drawing.Point(6, 19)
        Me.grdDebiKonten.Name = "grdDebiKonten"
        Me.grdDebiKonten.RowHeadersVisible = False
        Me.grdDebiKonten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDebiKonten.ShowCellToolTips = False
        Me.grdDebiKonten.Size = New System.Drawing.Size(288, 360)
        Me.grdDebiKonten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdDebiKonten.EvrovanDGVEditColumns = Nothing
        Me.grdDebiKonten.EvrovanDGVRegistryKey = ""
        Me.grdDebiKonten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdDebiKonten.TabIndex = 1
        '
        'ColDebiID
        '
        Me.ColDebiID.DataPropertyName = "ID"
        Me.ColDebiID.HeaderText = "ID"
        Me.ColDebiID.Name = "ColDebiID"
        Me.ColDebiID.Visible = False
        Me.ColDebiID.Width = 43
        '
        'ColDebiBeschreibung
        '
        Me.ColDebiBeschreibung.DataPropertyName = "Beschreibung"
        Me.ColDebiBeschreibung.HeaderText = "Beschreibung"
        Me.ColDebiBeschreibung.Name = "ColDebiBeschreibung"
        Me.ColDebiBeschreibung.Width = 97
        '
        'ColDebiKonto
        '
        Me.ColDebiKonto.DataPropertyName = "Konto"
        Me.ColDebiKonto.DropDownColumnsWidth = Nothing
        Me.ColDebiKonto.HeaderText = "Konto"
        Me.ColDebiKonto.Name = "ColDebiKonto"
        Me.ColDebiKonto.EvrovanMouseWheelEnabled = True
        Me.ColDebiKonto.Width = 41
        '
        'TabFiBuKonten_Anlegen
        '
        Me.TabFiBuKonten_Anlegen.Controls.Add(Me.bNavFibuKonten)
        Me.TabFiBuKonten_Anlegen.Controls.Add(Me.grdFiBuKonten)
        Me.TabFiBuKonten_Anlegen.Location = New System.Drawing.Point(4, 22)
        Me.TabFiBuKonten_Anlegen.Name = "TabFiBuKonten_Anlegen"
        Me.TabFiBuKonten_Anlegen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiBuKonten_Anlegen.Size = New System.Drawing.Size(658, 410)
        Me.TabFiBuKonten_Anlegen.TabIndex = 1
        Me.TabFiBuKonten_Anlegen.Text = "Allgemeine FiBu-Konten"
        Me.TabFiBuKonten_Anlegen.UseVisualStyleBackColor = True
        '
        'bNavFibuKonten
        '
        Me.bNavFibuKonten.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavFibuKonten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNavFibuKonten.AutoSize = False
        Me.bNavFibuKonten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavFibuKonten.CountItemFormat = "{0} Sätze"
        Me.bNavFibuKonten.DeleteItem = Nothing
        Me.bNavFibuKonten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavFibuKonten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavFibuKonten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavFibuKonten.Location = New System.Drawing.Point(20, 379)
        Me.bNavFibuKonten.MoveFirstItem = Nothing
        Me.bNavFibuKonten.MoveLastItem = Nothing
        Me.bNavFibuKonten.MoveNextItem = Nothing
        Me.bNavFibuKonten.MovePreviousItem = Nothing
        Me.bNavFibuKonten.Name = "bNavFibuKonten"
        Me.bNavFibuKonten.PositionItem = Nothing
        Me.bNavFibuKonten.Size = New System.Drawing.Size(410, 25)
        Me.bNavFibuKonten.TabIndex = 3
        Me.bNavFibuKonten.Text = "Terminarten"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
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
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'grdFiBuKonten
        '
        Me.grdFiBuKonten.AllowUserToResizeRows = False
        Me.grdFiBuKonten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdFiBuKonten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdFiBuKonten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFiBuKonten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFiBuKonten.Location = New System.Drawing.Point(20, 18)
        Me.grdFiBuKonten.Name = "grdFiBuKonten"
        Me.grdFiBuKonten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFiBuKonten.ShowCellToolTips = False
        Me.grdFiBuKonten.Size = New System.Drawing.Size(410, 358)
        Me.grdFiBuKonten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFiBuKonten.EvrovanDGVEditColumns = Nothing
        Me.grdFiBuKonten.EvrovanDGVRegistryKey = ""
        Me.grdFiBuKonten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFiBuKonten.TabIndex = 2
        '
        'TabDebitorenFiBuKonten
        '
        Me.TabDebitorenFiBuKonten.Controls.Add(Me.bNavFibuKontenDebi)
        Me.TabDebitorenFiBuKonten.Controls.Add(Me.grdFiBuKontenDebi)
        Me.TabDebitorenFiBuKonten.Location = New System.Drawing.Point(4, 22)
        Me.TabDebitorenFiBuKonten.Name = "TabDebitorenFiBuKonten"
        Me.TabDebitorenFiBuKonten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDebitorenFiBuKonten.Size = New System.Drawing.Size(658, 410)
        Me.TabDebitorenFiBuKonten.TabIndex = 2
        Me.TabDebitorenFiBuKonten.Text = "Debitoren FiBu-Konten"
        Me.TabDebitorenFiBuKonten.UseVisualStyleBackColor = True
        '
        'bNavFibuKontenDebi
        '
        Me.bNavFibuKontenDebi.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.bNavFibuKontenDebi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNavFibuKontenDebi.AutoSize = False
        Me.bNavFibuKontenDebi.CountItem = Me.ToolStripLabel1
        Me.bNavFibuKontenDebi.CountItemFormat = "{0} Sätze"
        Me.bNavFibuKontenDebi.DeleteItem = Nothing
        Me.bNavFibuKontenDebi.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavFibuKontenDebi.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavFibuKontenDebi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.EvrovanSmallToolStripButton1, Me.BindingNavigatorDeleteItemDebi})
        Me.bNavFibuKontenDebi.Location = New System.Drawing.Point(20, 379)
        Me.bNavFibuKontenDebi.MoveFirstItem = Nothing
        Me.bNavFibuKontenDebi.MoveLastItem = Nothing
        Me.bNavFibuKontenDebi.MoveNextItem = Nothing
        Me.bNavFibuKontenDebi.MovePreviousItem = Nothing
        Me.bNavFibuKontenDebi.Name = "bNavFibuKontenDebi"
        Me.bNavFibuKontenDebi.PositionItem = Nothing
        Me.bNavFibuKontenDebi.Size = New System.Drawing.Size(410, 25)
        Me.bNavFibuKontenDebi.TabIndex = 3
        Me.bNavFibuKontenDebi.Text = "Terminarten"
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Plus"
        Me.EvrovanSmallToolStripButton1.Text = "Neu hinzufügen"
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
        'BindingNavigatorDeleteItemDebi
        '
        Me.BindingNavigatorDeleteItemDebi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItemDebi.Image = CType(resources.GetObject("BindingNavigatorDeleteItemDebi.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItemDebi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItemDebi.Name = "BindingNavigatorDeleteItemDebi"
        Me.BindingNavigatorDeleteItemDebi.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItemDebi.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItemDebi.Text = "Löschen"
        '
        'grdFiBuKontenDebi
        '
        Me.grdFiBuKontenDebi.AllowUserToResizeRows = False
        Me.grdFiBuKontenDebi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdFiBuKontenDebi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdFiBuKontenDebi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFiBuKontenDebi.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFiBuKontenDebi.Location = New System.Drawing.Point(20, 18)
        Me.grdFiBuKontenDebi.Name = "grdFiBuKontenDebi"
        Me.grdFiBuKontenDebi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFiBuKontenDebi.ShowCellToolTips = False
        Me.grdFiBuKontenDebi.Size = New System.Drawing.Size(410, 358)
        Me.grdFiBuKontenDebi.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFiBuKontenDebi.EvrovanDGVEditColumns = Nothing
        Me.grdFiBuKontenDebi.EvrovanDGVRegistryKey = ""
        Me.grdFiBuKontenDebi.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFiBuKontenDebi.TabIndex = 2
        '
        'TabKreditorenFiBuKonten
        '
        Me.TabKreditorenFiBuKonten.Controls.Add(Me.bNavFiBuKontenKredi)
        Me.TabKreditorenFiBuKonten.Controls.Add(Me.grdFiBuKontenKredi)
        Me.TabKreditorenFiBuKonten.Location = New System.Drawing.Point(4, 22)
        Me.TabKreditorenFiBuKonten.Name = "TabKreditorenFiBuKonten"
        Me.TabKreditorenFiBuKonten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabKreditorenFiBuKonten.Size = New System.Drawing.Size(658, 410)
        Me.TabKreditorenFiBuKonten.TabIndex = 3
        Me.TabKreditorenFiBuKonten.Text = "Kreditoren FiBu-Konten"
        Me.TabKreditorenFiBuKonten.UseVisualStyleBackColor = True
        '
        'bNavFiBuKontenKredi
        '
        Me.bNavFiBuKontenKredi.AddNewItem = Me.EvrovanSmallToolStripButton3
        Me.bNavFiBuKontenKredi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNavFiBuKontenKredi.AutoSize = False
        Me.bNavFiBuKontenKredi.CountItem = Me.ToolStripLabel2
        Me.bNavFiBuKontenKredi.CountItemFormat = "{0} Sätze"
        Me.bNavFiBuKontenKredi.DeleteItem = Nothing
        Me.bNavFiBuKontenKredi.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavFiBuKontenKredi.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavFiBuKontenKredi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2, Me.EvrovanSmallToolStripButton3, Me.BindingNavigatorDeleteItemKredi})
        Me.bNavFiBuKontenKredi.Location = New System.Drawing.Point(20, 379)
        Me.bNavFiBuKontenKredi.MoveFirstItem = Nothing
        Me.bNavFiBuKontenKredi.MoveLastItem = Nothing
        Me.bNavFiBuKontenKredi.MoveNextItem = Nothing
        Me.bNavFiBuKontenKredi.MovePreviousItem = Nothing
        Me.bNavFiBuKontenKredi.Name = "bNavFiBuKontenKredi"
        Me.bNavFiBuKontenKredi.PositionItem = Nothing
        Me.bNavFiBuKontenKredi.Size = New System.Drawing.Size(410, 25)
        Me.bNavFiBuKontenKredi.TabIndex = 3
        Me.bNavFiBuKontenKredi.Text = "Terminarten"
        '
        'EvrovanSmallToolStripButton3
        '
        Me.EvrovanSmallToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton3.Image = CType(resources.GetObject("EvrovanSmallToolStripButton3.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton3.Name = "EvrovanSmallToolStripButton3"
        Me.EvrovanSmallToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton3.EvrovanImageKey = "Plus"
        Me.EvrovanSmallToolStripButton3.Text = "Neu hinzufügen"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItemKredi
        '
        Me.BindingNavigatorDeleteItemKredi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItemKredi.Image = CType(resources.GetObject("BindingNavigatorDeleteItemKredi.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItemKredi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItemKredi.Name = "BindingNavigatorDeleteItemKredi"
        Me.BindingNavigatorDeleteItemKredi.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItemKredi.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItemKredi.Text = "Löschen"
        '
        'grdFiBuKontenKredi
        '
        Me.grdFiBuKontenKredi.AllowUserToResizeRows = False
        Me.grdFiBuKontenKredi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdFiBuKontenKredi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdFiBuKontenKredi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFiBuKontenKredi.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFiBuKontenKredi.Location = New System.Drawing.Point(20, 18)
        Me.grdFiBuKontenKredi.Name = "grdFiBuKontenKredi"
        Me.grdFiBuKontenKredi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFiBuKontenKredi.ShowCellToolTips = False
        Me.grdFiBuKontenKredi.Size = New System.Drawing.Size(410, 358)
        Me.grdFiBuKontenKredi.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFiBuKontenKredi.EvrovanDGVEditColumns = Nothing
        Me.grdFiBuKontenKredi.EvrovanDGVRegistryKey = ""
        Me.grdFiBuKontenKredi.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFiBuKontenKredi.TabIndex = 2
        '
        'FiBuKontenZuordnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(691, 461)
        Me.Controls.Add(Me.TabCtl)
        Me.Name = "FiBuKontenZuordnung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TabCtl.ResumeLayout(False)
        Me.TabFiBuKonten_Zuordnen.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdKrediKonten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdDebiKonten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFiBuKonten_Anlegen.ResumeLayout(False)
        CType(Me.bNavFibuKonten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavFibuKonten.ResumeLayout(False)
        Me.bNavFibuKonten.PerformLayout()
        CType(Me.grdFiBuKonten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDebitorenFiBuKonten.ResumeLayout(False)
        CType(Me.bNavFibuKontenDebi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavFibuKontenDebi.ResumeLayout(False)
        Me.bNavFibuKontenDebi.PerformLayout()
        CType(Me.grdFiBuKontenDebi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKreditorenFiBuKonten.ResumeLayout(False)
        CType(Me.bNavFiBuKontenKredi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavFiBuKontenKredi.ResumeLayout(False)
        Me.bNavFiBuKontenKredi.PerformLayout()
        CType(Me.grdFiBuKontenKredi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsFiBuKonten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsFiBuKontenDebi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsFiBuKontenKredi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabFiBuKonten_Zuordnen As System.Windows.Forms.TabPage
    Friend WithEvents TabFiBuKonten_Anlegen As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdKrediKonten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdDebiKonten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdFiBuKonten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavFibuKonten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsFiBuKonten As System.Windows.Forms.BindingSource
    Friend WithEvents ColDebiID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebiBeschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebiKonto As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents TabDebitorenFiBuKonten As System.Windows.Forms.TabPage
    Friend WithEvents bNavFibuKontenDebi As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItemDebi As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grdFiBuKontenDebi As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents TabKreditorenFiBuKonten As System.Windows.Forms.TabPage
    Friend WithEvents bNavFiBuKontenKredi As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanSmallToolStripButton3 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItemKredi As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grdFiBuKontenKredi As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsFiBuKontenDebi As System.Windows.Forms.BindingSource
    Friend WithEvents bsFiBuKontenKredi As System.Windows.Forms.BindingSource
    Friend WithEvents ColKrediID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColKrediBeschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColKrediKonto As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents ColUst As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
