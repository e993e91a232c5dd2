<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrSerienbrief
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
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrSerienbrief))
        Me.GridSerienbrief = New Quatero.Controls.EvrovanDataGridView()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavSerienbrief = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.EvrovanSmallToolStripButton2 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerienbriefID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WordDatei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmd = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.GridSerienbrief, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavSerienbrief, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavSerienbrief.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridSerienbrief
        '
        Me.GridSerienbrief.AllowUserToAddRows = False
        Me.GridSerienbrief.AllowUserToDeleteRows = False
        Me.GridSerienbrief.AllowUserToResizeRows = False
        Me.GridSerienbrief.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridSerienbrief.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridSerienbrief.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.SerienbriefID, Me.Bezeichnung, Me.WordDatei, Me.cmd})
        Me.GridSerienbrief.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridSerienbrief.Location = New System.Drawing.Point(0, 0)
        Me.GridSerienbrief.Name = "GridSerienbrief"
        Me.GridSerienbrief.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSerienbrief.ShowCellToolTips = False
        Me.GridSerienbrief.Size = New System.Drawing.Size(541, 455)
        Me.GridSerienbrief.EvrovanAllowUsersToSortColumns = False
        Me.GridSerienbrief.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Nr"
        EvrovanDataGridViewDefaultColumn12.Width = 50
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn13.Width = 200
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "WordDatei"
        EvrovanDataGridViewDefaultColumn14.Width = 200
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "cmd"
        EvrovanDataGridViewDefaultColumn15.Width = 30
        Me.GridSerienbrief.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.GridSerienbrief.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.GridSerienbrief.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.GridSerienbrief.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.GridSerienbrief.EvrovanDGVEditColumns = Nothing
        Me.GridSerienbrief.EvrovanDGVRegistryKey = "EvrovanForm_GridSerienbrief"
        Me.GridSerienbrief.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridSerienbrief.EvrovanDGVStyle = True
        Me.GridSerienbrief.TabIndex = 0
        '
        'bs
        '
        '
        'BindingNavSerienbrief
        '
        Me.BindingNavSerienbrief.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.BindingNavSerienbrief.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavSerienbrief.CountItemFormat = "{0} Sätze"
        Me.BindingNavSerienbrief.DeleteItem = Me.EvrovanSmallToolStripButton2
        Me.BindingNavSerienbrief.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BindingNavSerienbrief.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavSerienbrief.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.EvrovanSmallToolStripButton1, Me.EvrovanSmallToolStripButton2})
        Me.BindingNavSerienbrief.Location = New System.Drawing.Point(0, 458)
        Me.BindingNavSerienbrief.MoveFirstItem = Nothing
        Me.BindingNavSerienbrief.MoveLastItem = Nothing
        Me.BindingNavSerienbrief.MoveNextItem = Nothing
        Me.BindingNavSerienbrief.MovePreviousItem = Nothing
        Me.BindingNavSerienbrief.Name = "BindingNavSerienbrief"
        Me.BindingNavSerienbrief.PositionItem = Nothing
        Me.BindingNavSerienbrief.Size = New System.Drawing.Size(541, 25)
        Me.BindingNavSerienbrief.TabIndex = 1
        Me.BindingNavSerienbrief.Text = "EvrovanBindingNavigator1"
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Plus"
        Me.EvrovanSmallToolStripButton1.Text = "Hinzufügen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        '
        'EvrovanSmallToolStripButton2
        '
        Me.EvrovanSmallToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton2.Image = CType(resources.GetObject("EvrovanSmallToolStripButton2.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton2.Name = "EvrovanSmallToolStripButton2"
        Me.EvrovanSmallToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton2.EvrovanImageKey = "Minus"
        Me.EvrovanSmallToolStripButton2.Text = "Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "c:\"
        '
        'Nr
        '
        Me.Nr.DataPropertyName = "ZeilenNr"
        Me.Nr.HeaderText = "Nr."
        Me.Nr.Name = "Nr"
        Me.Nr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Nr.Width = 50
        '
        'SerienbriefID
        '
        Me.SerienbriefID.DataPropertyName = "SerienbriefID"
        Me.SerienbriefID.HeaderText = "SerienbriefID"
        Me.SerienbriefID.Name = "SerienbriefID"
        Me.SerienbriefID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SerienbriefID.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bezeichnung.Width = 200
        '
        'WordDatei
        '
        Me.WordDatei.DataPropertyName = "WordVorlage"
        Me.WordDatei.HeaderText = "Word-Datei"
        Me.WordDatei.MaxInputLength = 256
        Me.WordDatei.Name = "WordDatei"
        Me.WordDatei.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WordDatei.Width = 200
        '
        'cmd
        '
        Me.cmd.HeaderText = ""
        Me.cmd.Name = "cmd"
        Me.cmd.Text = "..."
        Me.cmd.UseColumnTextForButtonValue = True
        Me.cmd.Width = 30
        '
        'AdrSerienbrief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(541, 483)
        Me.Controls.Add(Me.BindingNavSerienbrief)
        Me.Controls.Add(Me.GridSerienbrief)
        Me.Name = "AdrSerienbrief"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.GridSerienbrief, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavSerienbrief, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavSerienbrief.ResumeLayout(False)
        Me.BindingNavSerienbrief.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridSerienbrief As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavSerienbrief As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents EvrovanSmallToolStripButton2 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerienbriefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WordDatei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmd As System.Windows.Forms.DataGridViewButtonColumn
End Class
