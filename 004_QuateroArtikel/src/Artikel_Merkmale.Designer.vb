<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Artikel_Merkmale
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Merkmale))
        Me.grpMerkmale = New Quatero.Controls.EvrovanGroupBox()
        Me.bNavMerkmale = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdMerkmale = New Quatero.Controls.EvrovanDataGridView()
        Me.BSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DatenMinus = New Quatero.Controls.EvrovanButton()
        Me.DatenPlus = New Quatero.Controls.EvrovanButton()
        Me.grpMerkmale.SuspendLayout()
        CType(Me.bNavMerkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavMerkmale.SuspendLayout()
        CType(Me.grdMerkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpMerkmale
        '
        Me.grpMerkmale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpMerkmale.Controls.Add(Me.bNavMerkmale)
        Me.grpMerkmale.Controls.Add(Me.grdMerkmale)
        Me.grpMerkmale.Location = New System.Drawing.Point(10, 11)
        Me.grpMerkmale.Name = "grpMerkmale"
        Me.grpMerkmale.Size = New System.Drawing.Size(627, 368)
        Me.grpMerkmale.EvrovanScalingEnabled = True
        Me.grpMerkmale.TabIndex = 20
        Me.grpMerkmale.TabStop = False
        Me.grpMerkmale.Text = "Merkmale"
        '
        'bNavMerkmale
        '
        Me.bNavMerkmale.AddNewItem = Nothing
        Me.bNavMerkmale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavMerkmale.AutoSize = False
        Me.bNavMerkmale.CountItem = Me.BindingNavigatorCountItem
        Me.bNavMerkmale.CountItemFormat = "{0} Sätze"
        Me.bNavMerkmale.DeleteItem = Nothing
        Me.bNavMerkmale.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavMerkmale.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavMerkmale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavMerkmale.Location = New System.Drawing.Point(2, 344)
        Me.bNavMerkmale.MoveFirstItem = Nothing
        Me.bNavMerkmale.MoveLastItem = Nothing
        Me.bNavMerkmale.MoveNextItem = Nothing
        Me.bNavMerkmale.MovePreviousItem = Nothing
        Me.bNavMerkmale.Name = "bNavMerkmale"
        Me.bNavMerkmale.PositionItem = Nothing
        Me.bNavMerkmale.Size = New System.Drawing.Size(620, 20)
        Me.bNavMerkmale.TabIndex = 24
        Me.bNavMerkmale.Text = "Merkmale"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 17)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'grdMerkmale
        '
        Me.grdMerkmale.AllowUserToDeleteRows = False
        Me.grdMerkmale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMerkmale.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMerkmale.Location = New System.Drawing.Point(4, 19)
        Me.grdMerkmale.MultiSelect = False
        Me.grdMerkmale.Name = "grdMerkmale"
        Me.grdMerkmale.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMerkmale.Size = New System.Drawing.Size(617, 323)
        Me.grdMerkmale.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewCellStyle8.DisplayIndex = 0
        DataGridViewCellStyle8.Name = "ID"
        DataGridViewCellStyle8.Visible = False
        DataGridViewCellStyle8.Width = 50
        DataGridViewCellStyle9.DisplayIndex = 0
        DataGridViewCellStyle9.Name = "Bezeichnung"
        DataGridViewCellStyle9.Width = 300
        Me.grdMerkmale.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle8)
        Me.grdMerkmale.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle9)
        Me.grdMerkmale.EvrovanDGVEditColumns = Nothing
        Me.grdMerkmale.EvrovanDGVRegistryKey = "VorgabenForm_Merkmale"
        Me.grdMerkmale.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdMerkmale.TabIndex = 15
        '
        'BSource
        '
        '
        'DatenMinus
        '
        Me.DatenMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatenMinus.Image = CType(Resources.GetObject("DatenMinus.Image"), System.Drawing.Image)
        Me.DatenMinus.Location = New System.Drawing.Point(35, 385)
        Me.DatenMinus.Name = "DatenMinus"
        Me.DatenMinus.Size = New System.Drawing.Size(26, 24)
        Me.DatenMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.DatenMinus.EvrovanClickOnEnter = False
        Me.DatenMinus.EvrovanImageKey = "Minus"
        Me.DatenMinus.TabIndex = 22
        Me.DatenMinus.UseVisualStyleBackColor = True
        '
        'DatenPlus
        '
        Me.DatenPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatenPlus.Image = CType(Resources.GetObject("DatenPlus.Image"), System.Drawing.Image)
        Me.DatenPlus.Location = New System.Drawing.Point(10, 385)
        Me.DatenPlus.Name = "DatenPlus"
        Me.DatenPlus.Size = New System.Drawing.Size(26, 24)
        Me.DatenPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.DatenPlus.EvrovanClickOnEnter = False
        Me.DatenPlus.EvrovanImageKey = "Plus"
        Me.DatenPlus.TabIndex = 21
        Me.DatenPlus.UseVisualStyleBackColor = True
        '
        'Artikel_Merkmale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(640, 415)
        Me.Controls.Add(Me.DatenMinus)
        Me.Controls.Add(Me.DatenPlus)
        Me.Controls.Add(Me.grpMerkmale)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Artikel_Merkmale"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grpMerkmale.ResumeLayout(False)
        CType(Me.bNavMerkmale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavMerkmale.ResumeLayout(False)
        Me.bNavMerkmale.PerformLayout()
        CType(Me.grdMerkmale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMerkmale As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdMerkmale As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavMerkmale As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSource As System.Windows.Forms.BindingSource
    Friend WithEvents DatenMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents DatenPlus As Quatero.Controls.EvrovanButton
End Class
