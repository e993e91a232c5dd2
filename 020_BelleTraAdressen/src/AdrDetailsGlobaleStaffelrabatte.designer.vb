<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsGlobaleStaffelrabatte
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
    Private components As ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsGlobaleStaffelrabatte))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.gbStaffelrabatte = New System.Windows.Forms.GroupBox
        Me.bNavRabattstaffel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.cmd_AddEntry = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.cmdSave = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.grdRabattStaffel = New Quatero.Controls.EvrovanDataGridView
        Me.Artikelident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AbMenge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RundungAuf = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bsRabattstaffel = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbStaffelrabatte.SuspendLayout()
        CType(Me.bNavRabattstaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavRabattstaffel.SuspendLayout()
        CType(Me.grdRabattStaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsRabattstaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbStaffelrabatte
        '
        Me.gbStaffelrabatte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbStaffelrabatte.Controls.Add(Me.bNavRabattstaffel)
        Me.gbStaffelrabatte.Controls.Add(Me.grdRabattStaffel)
        Me.gbStaffelrabatte.Location = New System.Drawing.Point(12, 12)
        Me.gbStaffelrabatte.Name = "gbStaffelrabatte"
        Me.gbStaffelrabatte.Size = New System.Drawing.Size(875, 391)
        Me.gbStaffelrabatte.TabIndex = 52
        Me.gbStaffelrabatte.TabStop = False
        Me.gbStaffelrabatte.Text = "Globale Rabattstaffeln festlegen"
        '
        'bNavRabattstaffel
        '
        Me.bNavRabattstaffel.AddNewItem = Nothing
        Me.bNavRabattstaffel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavRabattstaffel.AutoSize = False
        Me.bNavRabattstaffel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavRabattstaffel.CountItemFormat = "{0} Sätze"
        Me.bNavRabattstaffel.DeleteItem = Nothing
        Me.bNavRabattstaffel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavRabattstaffel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavRabattstaffel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem, Me.cmd_AddEntry, Me.cmdSave})
        Me.bNavRabattstaffel.Location = New System.Drawing.Point(6, 352)
        Me.bNavRabattstaffel.MoveFirstItem = Nothing
        Me.bNavRabattstaffel.MoveLastItem = Nothing
        Me.bNavRabattstaffel.MoveNextItem = Nothing
        Me.bNavRabattstaffel.MovePreviousItem = Nothing
        Me.bNavRabattstaffel.Name = "bNavRabattstaffel"
        Me.bNavRabattstaffel.PositionItem = Nothing
        Me.bNavRabattstaffel.Size = New System.Drawing.Size(863, 25)
        Me.bNavRabattstaffel.TabIndex = 53
        Me.bNavRabattstaffel.Text = "Terminarten"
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
        Me.BindingNavigatorDeleteItem.Text = "BelletraSmallToolStripButton1"
        '
        'cmd_AddEntry
        '
        Me.cmd_AddEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_AddEntry.Image = CType(resources.GetObject("cmd_AddEntry.Image"), System.Drawing.Image)
        Me.cmd_AddEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_AddEntry.Name = "cmd_AddEntry"
        Me.cmd_AddEntry.Size = New System.Drawing.Size(23, 22)
        Me.cmd_AddEntry.EvrovanImageKey = "Plus"
        Me.cmd_AddEntry.Text = "BelletraSmallToolStripButton1"
        '
        'cmdSave
        '
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 22)
        Me.cmdSave.EvrovanImageKey = "Speichern"
        Me.cmdSave.Text = "BelletraSmallToolStripButton1"
        '
        'grdRabattStaffel
        '
        Me.grdRabattStaffel.AllowUserToAddRows = False
        Me.grdRabattStaffel.AllowUserToDeleteRows = False
        Me.grdRabattStaffel.AllowUserToResizeRows = False
        Me.grdRabattStaffel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRabattStaffel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdRabattStaffel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRabattStaffel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Artikelident, Me.AbMenge, Me.Rabatt, Me.RundungAuf})
        Me.grdRabattStaffel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRabattStaffel.Location = New System.Drawing.Point(6, 19)
        Me.grdRabattStaffel.Name = "grdRabattStaffel"
        Me.grdRabattStaffel.RowHeadersWidth = 15
        Me.grdRabattStaffel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdRabattStaffel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRabattStaffel.Size = New System.Drawing.Size(863, 330)
        Me.grdRabattStaffel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdRabattStaffel.EvrovanDGVEditColumns = Nothing
        Me.grdRabattStaffel.EvrovanDGVRegistryKey = "ArtikelDetailsPreisgruppen_grdStaffelrabatte"
        Me.grdRabattStaffel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdRabattStaffel.EvrovanDGVShowColumnsMenue = False
        Me.grdRabattStaffel.EvrovanEnableSystemContextMenu = False
        Me.grdRabattStaffel.TabIndex = 52
        '
        'Artikelident
        '
        Me.Artikelident.DataPropertyName = "Artikelident"
        Me.Artikelident.HeaderText = "Artikelident"
        Me.Artikelident.Name = "Artikelident"
        Me.Artikelident.Visible = False
        '
        'AbMenge
        '
        Me.AbMenge.DataPropertyName = "AbMenge"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.AbMenge.DefaultCellStyle = DataGridViewCellStyle4
        Me.AbMenge.HeaderText = "Ab Menge"
        Me.AbMenge.MinimumWidth = 120
        Me.AbMenge.Name = "AbMenge"
        '
        'Rabatt
        '
        Me.Rabatt.DataPropertyName = "Rabatt"
        DataGridViewCellStyle5.Format = "p0"
        Me.Rabatt.DefaultCellStyle = DataGridViewCellStyle5
        Me.Rabatt.HeaderText = "Rabatt"
        Me.Rabatt.MinimumWidth = 120
        Me.Rabatt.Name = "Rabatt"
        '
        'RundungAuf
        '
        Me.RundungAuf.DataPropertyName = "RundungAuf"
        DataGridViewCellStyle6.Format = "C2"
        Me.RundungAuf.DefaultCellStyle = DataGridViewCellStyle6
        Me.RundungAuf.HeaderText = "Rundung auf "
        Me.RundungAuf.MinimumWidth = 120
        Me.RundungAuf.Name = "RundungAuf"
        Me.RundungAuf.Visible = False
        '
        'AdrDetailsGlobaleStaffelrabatte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 445)
        Me.Controls.Add(Me.gbStaffelrabatte)
        Me.Name = "AdrDetailsGlobaleStaffelrabatte"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ArtikelDetailsStaffelrabatt"
        Me.gbStaffelrabatte.ResumeLayout(False)
        CType(Me.bNavRabattstaffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavRabattstaffel.ResumeLayout(False)
        Me.bNavRabattstaffel.PerformLayout()
        CType(Me.grdRabattStaffel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsRabattstaffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbStaffelrabatte As System.Windows.Forms.GroupBox
    Friend WithEvents grdRabattStaffel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavRabattstaffel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsRabattstaffel As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmd_AddEntry As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Artikelident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AbMenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rabatt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RundungAuf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdSave As Quatero.Controls.EvrovanSmallToolStripButton
End Class
