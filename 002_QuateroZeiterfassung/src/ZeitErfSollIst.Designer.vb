<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfSollIst
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.grdSollIstFooter = New Quatero.Controls.DataGridViewFooter()
        Me.GridSollIst = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSSollIst = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BWLoadSollIst = New System.ComponentModel.BackgroundWorker()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.GridSollIst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSSollIst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.grdSollIstFooter)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanGroupBox1.Controls.Add(Me.GridSollIst)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(247, 540)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Soll / Ist Vergleich"
        '
        'grdSollIstFooter
        '
        Me.grdSollIstFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSollIstFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdSollIstFooter.Location = New System.Drawing.Point(6, 482)
        Me.grdSollIstFooter.Name = "grdSollIstFooter"
        Me.grdSollIstFooter.ReferedDataGridView = Me.GridSollIst
        Me.grdSollIstFooter.Size = New System.Drawing.Size(235, 25)
        Me.grdSollIstFooter.SummenLabelText = "Summe"
        Me.grdSollIstFooter.SummenLabelVisible = False
        Me.grdSollIstFooter.SummenLabelWidht = 44
        Me.grdSollIstFooter.TabIndex = 2
        '
        'GridSollIst
        '
        Me.GridSollIst.AllowUserToAddRows = False
        Me.GridSollIst.AllowUserToDeleteRows = False
        Me.GridSollIst.AllowUserToResizeRows = False
        Me.GridSollIst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridSollIst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridSollIst.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridSollIst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridSollIst.Location = New System.Drawing.Point(6, 19)
        Me.GridSollIst.Name = "GridSollIst"
        Me.GridSollIst.RowHeadersVisible = False
        Me.GridSollIst.RowHeadersWidth = 44
        Me.GridSollIst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSollIst.ShowCellToolTips = False
        Me.GridSollIst.Size = New System.Drawing.Size(235, 457)
        Me.GridSollIst.EvrovanAllowUsersToSortColumns = False
        Me.GridSollIst.EvrovanDGVColsNotInvisible = New String() {"Urlaub", "Krank", "NormalStd"}
        Me.GridSollIst.EvrovanDGVEditColumns = Nothing
        Me.GridSollIst.EvrovanDGVFlackerfreiZeichnen = True
        Me.GridSollIst.EvrovanDGVRegistryKey = "EvrovanForm_GridSollIst"
        Me.GridSollIst.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.GridSollIst.EvrovanDGVStyle = True
        Me.GridSollIst.TabIndex = 0
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSSollIst
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 512)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(235, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 1
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BWLoadSollIst
        '
        Me.BWLoadSollIst.WorkerReportsProgress = True
        Me.BWLoadSollIst.WorkerSupportsCancellation = True
        '
        'ZeitErfSollIst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(271, 564)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "ZeitErfSollIst"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -42
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.GridSollIst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSSollIst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GridSollIst As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSSollIst As System.Windows.Forms.BindingSource
    Friend WithEvents grdSollIstFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents BWLoadSollIst As System.ComponentModel.BackgroundWorker
End Class
