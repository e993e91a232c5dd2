<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailPreisspiegelVorgänge
    Inherits Basis.Forms.EvrovanForm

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
        Dim СтолбецDataGridViewTextBoxColumn As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim СтолбецDataGridViewTextBoxColumn1 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim СтолбецDataGridViewTextBoxColumn2 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim СтолбецDataGridViewTextBoxColumn3 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim СтолбецDataGridViewTextBoxColumn4 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Dim СтолбецDataGridViewTextBoxColumn5 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn()
        Me.grdVorgänge = New Controls.EvrovanDataGridView()
        Me.bNavVorgänge = New Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsVorgänge = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.grdVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorgänge.SuspendLayout()
        CType(Me.bsVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdVorgänge
        '
        Me.grdVorgänge.AllowUserToAddRows = False
        Me.grdVorgänge.AllowUserToDeleteRows = False
        Me.grdVorgänge.AllowUserToOrderColumns = True
        Me.grdVorgänge.AllowUserToResizeRows = False
        Me.grdVorgänge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorgänge.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVorgänge.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVorgänge.Location = New System.Drawing.Point(4, 36)
        Me.grdVorgänge.MultiSelect = False
        Me.grdVorgänge.Name = "grdVorgänge"
        Me.grdVorgänge.RowHeadersVisible = False
        Me.grdVorgänge.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVorgänge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVorgänge.ShowCellToolTips = False
        Me.grdVorgänge.Size = New System.Drawing.Size(714, 472)
        Me.grdVorgänge.EvrovanDGVColsNotInvisible = Nothing
        СтолбецDataGridViewTextBoxColumn.DisplayIndex = 0
        СтолбецDataGridViewTextBoxColumn.Name = "Nummer"
        СтолбецDataGridViewTextBoxColumn1.DisplayIndex = 0
        СтолбецDataGridViewTextBoxColumn1.Name = "Datum"
        СтолбецDataGridViewTextBoxColumn1.Width = 90
        СтолбецDataGridViewTextBoxColumn2.DisplayIndex = 0
        СтолбецDataGridViewTextBoxColumn2.Name = "Bezeichnung"
        СтолбецDataGridViewTextBoxColumn2.Width = 110
        СтолбецDataGridViewTextBoxColumn3.DisplayIndex = 0
        СтолбецDataGridViewTextBoxColumn3.Name = "KommissionsNr"
        СтолбецDataGridViewTextBoxColumn4.DisplayIndex = 0
        СтолбецDataGridViewTextBoxColumn4.Name = "Beschreibung"
        СтолбецDataGridViewTextBoxColumn5.DisplayIndex = 0
        СтолбецDataGridViewTextBoxColumn5.Name = "Sachbearbeiter"
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(СтолбецDataGridViewTextBoxColumn)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(СтолбецDataGridViewTextBoxColumn1)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(СтолбецDataGridViewTextBoxColumn2)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(СтолбецDataGridViewTextBoxColumn3)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(СтолбецDataGridViewTextBoxColumn4)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(СтолбецDataGridViewTextBoxColumn5)
        Me.grdVorgänge.EvrovanDGVEditColumns = Nothing
        Me.grdVorgänge.EvrovanDGVEnableFilter = True
        Me.grdVorgänge.EvrovanDGVRegistryKey = "KISDetailPreisspiegelVorgänge_grdVorgänge"
        Me.grdVorgänge.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdVorgänge.EvrovanDGVStyle = True
        Me.grdVorgänge.TabIndex = 2
        '
        'bNavVorgänge
        '
        Me.bNavVorgänge.AddNewItem = Nothing
        Me.bNavVorgänge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorgänge.AutoSize = False
        Me.bNavVorgänge.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVorgänge.CountItemFormat = "{0} Sätze"
        Me.bNavVorgänge.DeleteItem = Nothing
        Me.bNavVorgänge.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorgänge.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorgänge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavVorgänge.Location = New System.Drawing.Point(4, 508)
        Me.bNavVorgänge.MoveFirstItem = Nothing
        Me.bNavVorgänge.MoveLastItem = Nothing
        Me.bNavVorgänge.MoveNextItem = Nothing
        Me.bNavVorgänge.MovePreviousItem = Nothing
        Me.bNavVorgänge.Name = "bNavVorgänge"
        Me.bNavVorgänge.PositionItem = Nothing
        Me.bNavVorgänge.Size = New System.Drawing.Size(714, 25)
        Me.bNavVorgänge.TabIndex = 5
        Me.bNavVorgänge.Text = "Terminarten"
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
        'bsVorgänge
        '
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = Global.Quatero.KundenInfoSystem.My.Resources.Resources.Maennle_MitEi_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(729, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Preisspiegel Vorgänge"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailPreisspiegelVorgänge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 535)
        Me.Controls.Add(Me.bNavVorgänge)
        Me.Controls.Add(Me.grdVorgänge)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailPreisspiegelVorgänge"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Preisspiegel Vorgänge"
        CType(Me.grdVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorgänge.ResumeLayout(False)
        Me.bNavVorgänge.PerformLayout()
        CType(Me.bsVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As KISHeaderLabel
    Friend WithEvents grdVorgänge As Controls.EvrovanDataGridView
    Friend WithEvents bNavVorgänge As Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents bsVorgänge As System.Windows.Forms.BindingSource

End Class
