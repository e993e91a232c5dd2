<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsPreisgruppen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsPreisgruppen))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbPreisgruppen = New System.Windows.Forms.GroupBox()
        Me.bNavPreisgruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmd_AddEntry = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdPreisgruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.Artikelident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK_Gruppe1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK_Gruppe2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK_Gruppe3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK_Gruppe4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK_Gruppe5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsPreisgruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbPreisgruppen.SuspendLayout()
        CType(Me.bNavPreisgruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPreisgruppen.SuspendLayout()
        CType(Me.grdPreisgruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsPreisgruppen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'gbPreisgruppen
        '
        Me.gbPreisgruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPreisgruppen.Controls.Add(Me.bNavPreisgruppen)
        Me.gbPreisgruppen.Controls.Add(Me.grdPreisgruppen)
        Me.gbPreisgruppen.Location = New System.Drawing.Point(12, 12)
        Me.gbPreisgruppen.Name = "gbPreisgruppen"
        Me.gbPreisgruppen.Size = New System.Drawing.Size(875, 391)
        Me.gbPreisgruppen.TabIndex = 52
        Me.gbPreisgruppen.TabStop = False
        Me.gbPreisgruppen.Text = "Preisgruppen festlegen"
        '
        'bNavPreisgruppen
        '
        Me.bNavPreisgruppen.AddNewItem = Nothing
        Me.bNavPreisgruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPreisgruppen.AutoSize = False
        Me.bNavPreisgruppen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavPreisgruppen.CountItemFormat = "{0} Sätze"
        Me.bNavPreisgruppen.DeleteItem = Nothing
        Me.bNavPreisgruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPreisgruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPreisgruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem, Me.cmd_AddEntry})
        Me.bNavPreisgruppen.Location = New System.Drawing.Point(6, 352)
        Me.bNavPreisgruppen.MoveFirstItem = Nothing
        Me.bNavPreisgruppen.MoveLastItem = Nothing
        Me.bNavPreisgruppen.MoveNextItem = Nothing
        Me.bNavPreisgruppen.MovePreviousItem = Nothing
        Me.bNavPreisgruppen.Name = "bNavPreisgruppen"
        Me.bNavPreisgruppen.PositionItem = Nothing
        Me.bNavPreisgruppen.Size = New System.Drawing.Size(863, 25)
        Me.bNavPreisgruppen.TabIndex = 53
        Me.bNavPreisgruppen.Text = "Terminarten"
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
        'grdPreisgruppen
        '
        Me.grdPreisgruppen.AllowUserToAddRows = False
        Me.grdPreisgruppen.AllowUserToDeleteRows = False
        Me.grdPreisgruppen.AllowUserToResizeRows = False
        Me.grdPreisgruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPreisgruppen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdPreisgruppen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPreisgruppen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Artikelident, Me.VK_Gruppe1, Me.VK_Gruppe2, Me.VK_Gruppe3, Me.VK_Gruppe4, Me.VK_Gruppe5})
        Me.grdPreisgruppen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdPreisgruppen.Location = New System.Drawing.Point(6, 19)
        Me.grdPreisgruppen.Name = "grdPreisgruppen"
        Me.grdPreisgruppen.RowHeadersWidth = 15
        Me.grdPreisgruppen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdPreisgruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPreisgruppen.Size = New System.Drawing.Size(863, 330)
        Me.grdPreisgruppen.TabIndex = 52
        Me.grdPreisgruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPreisgruppen.EvrovanDGVEditColumns = Nothing
        Me.grdPreisgruppen.EvrovanDGVRegistryKey = "ArtikelDetailsPreisgruppen_grdPreisgruppen"
        Me.grdPreisgruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdPreisgruppen.EvrovanDGVShowColumnsMenue = False
        Me.grdPreisgruppen.EvrovanEnableSystemContextMenu = False
        '
        'Artikelident
        '
        Me.Artikelident.DataPropertyName = "Artikelident"
        Me.Artikelident.HeaderText = "Artikelident"
        Me.Artikelident.Name = "Artikelident"
        Me.Artikelident.Visible = False
        '
        'VK_Gruppe1
        '
        Me.VK_Gruppe1.DataPropertyName = "VK_Gruppe1"
        DataGridViewCellStyle1.Format = "C2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.VK_Gruppe1.DefaultCellStyle = DataGridViewCellStyle1
        Me.VK_Gruppe1.HeaderText = "Preisgruppe 1 VK"
        Me.VK_Gruppe1.MinimumWidth = 120
        Me.VK_Gruppe1.Name = "VK_Gruppe1"
        '
        'VK_Gruppe2
        '
        Me.VK_Gruppe2.DataPropertyName = "VK_Gruppe2"
        DataGridViewCellStyle2.Format = "C2"
        Me.VK_Gruppe2.DefaultCellStyle = DataGridViewCellStyle2
        Me.VK_Gruppe2.HeaderText = "Preisgruppe 2 VK"
        Me.VK_Gruppe2.MinimumWidth = 120
        Me.VK_Gruppe2.Name = "VK_Gruppe2"
        '
        'VK_Gruppe3
        '
        Me.VK_Gruppe3.DataPropertyName = "VK_Gruppe3"
        DataGridViewCellStyle3.Format = "C2"
        Me.VK_Gruppe3.DefaultCellStyle = DataGridViewCellStyle3
        Me.VK_Gruppe3.HeaderText = "Preisgruppe 3 VK"
        Me.VK_Gruppe3.MinimumWidth = 120
        Me.VK_Gruppe3.Name = "VK_Gruppe3"
        '
        'VK_Gruppe4
        '
        Me.VK_Gruppe4.DataPropertyName = "VK_Gruppe4"
        DataGridViewCellStyle4.Format = "C2"
        Me.VK_Gruppe4.DefaultCellStyle = DataGridViewCellStyle4
        Me.VK_Gruppe4.HeaderText = "Preisgruppe 4 VK"
        Me.VK_Gruppe4.MinimumWidth = 120
        Me.VK_Gruppe4.Name = "VK_Gruppe4"
        '
        'VK_Gruppe5
        '
        Me.VK_Gruppe5.DataPropertyName = "VK_Gruppe5"
        DataGridViewCellStyle5.Format = "C2"
        Me.VK_Gruppe5.DefaultCellStyle = DataGridViewCellStyle5
        Me.VK_Gruppe5.HeaderText = "Preisgruppe 5 VK"
        Me.VK_Gruppe5.MinimumWidth = 120
        Me.VK_Gruppe5.Name = "VK_Gruppe5"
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
        'ArtikelDetailsPreisgruppen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 445)
        Me.Controls.Add(Me.gbPreisgruppen)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsPreisgruppen"
        Me.Text = "ArtikelDetailsPreisgruppen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.gbPreisgruppen.ResumeLayout(False)
        CType(Me.bNavPreisgruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPreisgruppen.ResumeLayout(False)
        Me.bNavPreisgruppen.PerformLayout()
        CType(Me.grdPreisgruppen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsPreisgruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbPreisgruppen As GroupBox
    Friend WithEvents grdPreisgruppen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPreisgruppen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents bsPreisgruppen As BindingSource
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnEnabledStatus As Button
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmd_AddEntry As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Artikelident As DataGridViewTextBoxColumn
    Friend WithEvents VK_Gruppe1 As DataGridViewTextBoxColumn
    Friend WithEvents VK_Gruppe2 As DataGridViewTextBoxColumn
    Friend WithEvents VK_Gruppe3 As DataGridViewTextBoxColumn
    Friend WithEvents VK_Gruppe4 As DataGridViewTextBoxColumn
    Friend WithEvents VK_Gruppe5 As DataGridViewTextBoxColumn
End Class
