<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsStaffelrabatt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsStaffelrabatt))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbStaffelrabatte = New System.Windows.Forms.GroupBox()
        Me.bNavRabattstaffel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmd_AddEntry = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdRabattStaffel = New Quatero.Controls.EvrovanDataGridView()
        Me.Artikelident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AbMenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RundungAuf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsRabattstaffel = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbStaffelrabatte.SuspendLayout()
        CType(Me.bNavRabattstaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavRabattstaffel.SuspendLayout()
        CType(Me.grdRabattStaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsRabattstaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnPrev.Location = New System.Drawing.Point(833, 409)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 50
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = True
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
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
        Me.btnNext.Location = New System.Drawing.Point(863, 409)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 51
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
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
        Me.gbStaffelrabatte.Text = "Preisgruppen festlegen"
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
        Me.bNavRabattstaffel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem, Me.cmd_AddEntry})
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
        Me.BindingNavigatorDeleteItem.Text = "BelletraSmallToolStripButton1"
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        '
        'cmd_AddEntry
        '
        Me.cmd_AddEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_AddEntry.Image = CType(resources.GetObject("cmd_AddEntry.Image"), System.Drawing.Image)
        Me.cmd_AddEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_AddEntry.Name = "cmd_AddEntry"
        Me.cmd_AddEntry.Size = New System.Drawing.Size(23, 22)
        Me.cmd_AddEntry.Text = "BelletraSmallToolStripButton1"
        Me.cmd_AddEntry.EvrovanImageKey = "Plus"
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRabattStaffel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdRabattStaffel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRabattStaffel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Artikelident, Me.AbMenge, Me.Rabatt, Me.RundungAuf})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRabattStaffel.DefaultCellStyle = DataGridViewCellStyle12
        Me.grdRabattStaffel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRabattStaffel.Location = New System.Drawing.Point(6, 19)
        Me.grdRabattStaffel.Name = "grdRabattStaffel"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRabattStaffel.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdRabattStaffel.RowHeadersWidth = 15
        Me.grdRabattStaffel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdRabattStaffel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRabattStaffel.Size = New System.Drawing.Size(863, 330)
        Me.grdRabattStaffel.TabIndex = 52
        Me.grdRabattStaffel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdRabattStaffel.EvrovanDGVEditColumns = Nothing
        Me.grdRabattStaffel.EvrovanDGVRegistryKey = "ArtikelDetailsPreisgruppen_grdStaffelrabatte"
        Me.grdRabattStaffel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdRabattStaffel.EvrovanDGVShowColumnsMenue = False
        Me.grdRabattStaffel.EvrovanEnableSystemContextMenu = False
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
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.AbMenge.DefaultCellStyle = DataGridViewCellStyle14
        Me.AbMenge.HeaderText = "Ab Menge"
        Me.AbMenge.MinimumWidth = 120
        Me.AbMenge.Name = "AbMenge"
        '
        'Rabatt
        '
        Me.Rabatt.DataPropertyName = "Rabatt"
        DataGridViewCellStyle15.Format = "p0"
        Me.Rabatt.DefaultCellStyle = DataGridViewCellStyle15
        Me.Rabatt.HeaderText = "Rabatt"
        Me.Rabatt.MinimumWidth = 120
        Me.Rabatt.Name = "Rabatt"
        '
        'RundungAuf
        '
        Me.RundungAuf.DataPropertyName = "RundungAuf"
        DataGridViewCellStyle16.Format = "C2"
        Me.RundungAuf.DefaultCellStyle = DataGridViewCellStyle16
        Me.RundungAuf.HeaderText = "Rundung auf "
        Me.RundungAuf.MinimumWidth = 120
        Me.RundungAuf.Name = "RundungAuf"
        Me.RundungAuf.Visible = False
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(743, 409)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 54
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'ArtikelDetailsStaffelrabatt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 445)
        Me.Controls.Add(Me.gbStaffelrabatte)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsStaffelrabatt"
        Me.Text = "ArtikelDetailsStaffelrabatt"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.gbStaffelrabatte.ResumeLayout(False)
        CType(Me.bNavRabattstaffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavRabattstaffel.ResumeLayout(False)
        Me.bNavRabattstaffel.PerformLayout()
        CType(Me.grdRabattStaffel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsRabattstaffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbStaffelrabatte As System.Windows.Forms.GroupBox
    Friend WithEvents grdRabattStaffel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavRabattstaffel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsRabattstaffel As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmd_AddEntry As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Artikelident As DataGridViewTextBoxColumn
    Friend WithEvents AbMenge As DataGridViewTextBoxColumn
    Friend WithEvents Rabatt As DataGridViewTextBoxColumn
    Friend WithEvents RundungAuf As DataGridViewTextBoxColumn
End Class
