<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeIntervalle
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bNavIntervalle = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdIntervalle = New Quatero.Controls.EvrovanDataGridView()
        Me.bsIntervalle = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.bNavIntervalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavIntervalle.SuspendLayout()
        CType(Me.grdIntervalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsIntervalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.bNavIntervalle)
        Me.GroupBox1.Controls.Add(Me.grdIntervalle)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(537, 332)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fälligkeiten Intervalle"
        '
        'bNavIntervalle
        '
        Me.bNavIntervalle.AddNewItem = Nothing
        Me.bNavIntervalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavIntervalle.AutoSize = False
        Me.bNavIntervalle.CountItem = Me.BindingNavigatorCountItem
        Me.bNavIntervalle.CountItemFormat = "{0} Sätze"
        Me.bNavIntervalle.DeleteItem = Nothing
        Me.bNavIntervalle.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavIntervalle.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavIntervalle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1})
        Me.bNavIntervalle.Location = New System.Drawing.Point(7, 298)
        Me.bNavIntervalle.MoveFirstItem = Nothing
        Me.bNavIntervalle.MoveLastItem = Nothing
        Me.bNavIntervalle.MoveNextItem = Nothing
        Me.bNavIntervalle.MovePreviousItem = Nothing
        Me.bNavIntervalle.Name = "bNavIntervalle"
        Me.bNavIntervalle.PositionItem = Nothing
        Me.bNavIntervalle.Size = New System.Drawing.Size(524, 25)
        Me.bNavIntervalle.TabIndex = 13
        Me.bNavIntervalle.Text = "EvrovanBindingNavigator1"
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
        'grdIntervalle
        '
        Me.grdIntervalle.AllowUserToAddRows = False
        Me.grdIntervalle.AllowUserToDeleteRows = False
        Me.grdIntervalle.AllowUserToResizeRows = False
        Me.grdIntervalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdIntervalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIntervalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdIntervalle.Location = New System.Drawing.Point(7, 19)
        Me.grdIntervalle.MultiSelect = False
        Me.grdIntervalle.Name = "grdIntervalle"
        Me.grdIntervalle.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdIntervalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdIntervalle.ShowCellToolTips = False
        Me.grdIntervalle.Size = New System.Drawing.Size(524, 277)
        Me.grdIntervalle.EvrovanAllowUsersToSortColumns = False
        Me.grdIntervalle.EvrovanDGVColsNotInvisible = New String() {"ID", "AnlageID"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Sichtbar"
        EvrovanDataGridViewDefaultColumn2.Width = 80
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Intervall"
        EvrovanDataGridViewDefaultColumn3.Width = 160
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "SortID"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        Me.grdIntervalle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdIntervalle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdIntervalle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdIntervalle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdIntervalle.EvrovanDGVEditColumns = Nothing
        Me.grdIntervalle.EvrovanDGVRegistryKey = "KDVorgabeIntervalle_grdIntervalle"
        Me.grdIntervalle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdIntervalle.EvrovanDGVStyle = True
        Me.grdIntervalle.TabIndex = 12
        '
        'KDVorgabeIntervalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 356)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDVorgabeIntervalle"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "KDVorgabeIntervalle"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.bNavIntervalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavIntervalle.ResumeLayout(False)
        Me.bNavIntervalle.PerformLayout()
        CType(Me.grdIntervalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsIntervalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bNavIntervalle As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdIntervalle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsIntervalle As System.Windows.Forms.BindingSource
End Class
