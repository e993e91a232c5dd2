<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AuAnStatus
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AuAnStatus))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.EvrovanBindingNavigator = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.cmdAddStatus = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BSStatus = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdDeleteStatus = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdvStatus = New Quatero.Controls.EvrovanDataGridView()
        Me.StatusID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbStatus.SuspendLayout()
        CType(Me.EvrovanBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator.SuspendLayout()
        CType(Me.BSStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbStatus
        '
        Me.gbStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbStatus.Controls.Add(Me.EvrovanBindingNavigator)
        Me.gbStatus.Controls.Add(Me.grdvStatus)
        Me.gbStatus.Location = New System.Drawing.Point(12, 12)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(711, 489)
        Me.gbStatus.TabIndex = 0
        Me.gbStatus.TabStop = False
        Me.gbStatus.Text = "Status"
        '
        'EvrovanBindingNavigator
        '
        Me.EvrovanBindingNavigator.AddNewItem = Me.cmdAddStatus
        Me.EvrovanBindingNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator.AutoSize = False
        Me.EvrovanBindingNavigator.BindingSource = Me.BSStatus
        Me.EvrovanBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator.DeleteItem = Me.cmdDeleteStatus
        Me.EvrovanBindingNavigator.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.cmdAddStatus, Me.cmdDeleteStatus})
        Me.EvrovanBindingNavigator.Location = New System.Drawing.Point(3, 461)
        Me.EvrovanBindingNavigator.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator.Name = "EvrovanBindingNavigator"
        Me.EvrovanBindingNavigator.PositionItem = Nothing
        Me.EvrovanBindingNavigator.Size = New System.Drawing.Size(705, 25)
        Me.EvrovanBindingNavigator.TabIndex = 1
        '
        'cmdAddStatus
        '
        Me.cmdAddStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddStatus.Image = CType(resources.GetObject("cmdAddStatus.Image"), System.Drawing.Image)
        Me.cmdAddStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddStatus.Name = "cmdAddStatus"
        Me.cmdAddStatus.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddStatus.EvrovanImageKey = "Plus"
        Me.cmdAddStatus.Text = "EvrovanSmallToolStripButton1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        '
        'cmdDeleteStatus
        '
        Me.cmdDeleteStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDeleteStatus.Image = CType(resources.GetObject("cmdDeleteStatus.Image"), System.Drawing.Image)
        Me.cmdDeleteStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteStatus.Name = "cmdDeleteStatus"
        Me.cmdDeleteStatus.Size = New System.Drawing.Size(23, 22)
        Me.cmdDeleteStatus.EvrovanImageKey = "Minus"
        Me.cmdDeleteStatus.Text = "EvrovanSmallToolStripButton2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'grdvStatus
        '
        Me.grdvStatus.AllowUserToAddRows = False
        Me.grdvStatus.AllowUserToDeleteRows = False
        Me.grdvStatus.AllowUserToResizeRows = False
        Me.grdvStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusID, Me.Nummer, Me.Bezeichnung})
        Me.grdvStatus.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdvStatus.Location = New System.Drawing.Point(6, 19)
        Me.grdvStatus.Name = "grdvStatus"
        Me.grdvStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvStatus.ShowCellToolTips = False
        Me.grdvStatus.Size = New System.Drawing.Size(699, 439)
        Me.grdvStatus.EvrovanAllowUsersToSortColumns = False
        Me.grdvStatus.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn1.Width = 50
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung"
        Me.grdvStatus.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdvStatus.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdvStatus.EvrovanDGVEditColumns = Nothing
        Me.grdvStatus.EvrovanDGVRegistryKey = "AuAnVorgabeStatusDGV"
        Me.grdvStatus.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdvStatus.TabIndex = 2
        '
        'StatusID
        '
        Me.StatusID.DataPropertyName = "StatusID"
        Me.StatusID.HeaderText = "StatusID"
        Me.StatusID.Name = "StatusID"
        Me.StatusID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StatusID.Visible = False
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Status"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AuAnStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 513)
        Me.Controls.Add(Me.gbStatus)
        Me.Name = "AuAnStatus"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 4
        Me.Text = "Status"
        Me.gbStatus.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator.ResumeLayout(False)
        Me.EvrovanBindingNavigator.PerformLayout()
        CType(Me.BSStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbStatus As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanBindingNavigator As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BSStatus As System.Windows.Forms.BindingSource
    Friend WithEvents grdvStatus As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAddStatus As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdDeleteStatus As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents StatusID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
