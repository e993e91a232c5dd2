<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDWord
    Inherits VorgabeForm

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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDWord))
        Me.GridKDWord = New Quatero.Controls.EvrovanDataGridView()
        Me.BS = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.EvrovanSmallToolStripButton2 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZeilenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WordVorlage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmd = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.GridKDWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridKDWord
        '
        Me.GridKDWord.AllowUserToAddRows = False
        Me.GridKDWord.AllowUserToDeleteRows = False
        Me.GridKDWord.AllowUserToResizeRows = False
        Me.GridKDWord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridKDWord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridKDWord.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ZeilenNr, Me.Bezeichnung, Me.WordVorlage, Me.cmd})
        Me.GridKDWord.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridKDWord.Location = New System.Drawing.Point(0, 0)
        Me.GridKDWord.Name = "GridKDWord"
        Me.GridKDWord.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridKDWord.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridKDWord.ShowCellToolTips = False
        Me.GridKDWord.Size = New System.Drawing.Size(501, 459)
        Me.GridKDWord.EvrovanAllowUsersToSortColumns = False
        Me.GridKDWord.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "ZeilenNr"
        EvrovanDataGridViewDefaultColumn1.Width = 50
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn2.Width = 200
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "WordVorlage"
        EvrovanDataGridViewDefaultColumn3.Width = 200
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "cmd"
        EvrovanDataGridViewDefaultColumn4.Width = 30
        Me.GridKDWord.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridKDWord.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridKDWord.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridKDWord.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridKDWord.EvrovanDGVEditColumns = Nothing
        Me.GridKDWord.EvrovanDGVRegistryKey = "EvrovanForm_GridKDWord"
        Me.GridKDWord.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridKDWord.EvrovanDGVStyle = True
        Me.GridKDWord.TabIndex = 0
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.EvrovanBindingNavigator1.BindingSource = Me.BS
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Me.EvrovanSmallToolStripButton2
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.EvrovanSmallToolStripButton1, Me.EvrovanSmallToolStripButton2})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(0, 462)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(501, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 1
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Plus"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'EvrovanSmallToolStripButton2
        '
        Me.EvrovanSmallToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton2.Image = CType(resources.GetObject("EvrovanSmallToolStripButton2.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton2.Name = "EvrovanSmallToolStripButton2"
        Me.EvrovanSmallToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton2.EvrovanImageKey = "Minus"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ZeilenNr
        '
        Me.ZeilenNr.DataPropertyName = "ZeilenNr"
        Me.ZeilenNr.HeaderText = "Nr."
        Me.ZeilenNr.Name = "ZeilenNr"
        Me.ZeilenNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZeilenNr.Width = 50
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bezeichnung.Width = 200
        '
        'WordVorlage
        '
        Me.WordVorlage.DataPropertyName = "WordVorlage"
        Me.WordVorlage.HeaderText = "Word-Datei"
        Me.WordVorlage.MaxInputLength = 256
        Me.WordVorlage.Name = "WordVorlage"
        Me.WordVorlage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WordVorlage.Width = 200
        '
        'cmd
        '
        Me.cmd.HeaderText = ""
        Me.cmd.Name = "cmd"
        Me.cmd.Text = "..."
        Me.cmd.UseColumnTextForButtonValue = True
        Me.cmd.Width = 30
        '
        'KDWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(501, 487)
        Me.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.Controls.Add(Me.GridKDWord)
        Me.Name = "KDWord"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.GridKDWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BS As System.Windows.Forms.BindingSource
    Friend WithEvents GridKDWord As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents EvrovanSmallToolStripButton2 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ZeilenNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WordVorlage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmd As System.Windows.Forms.DataGridViewButtonColumn
End Class
