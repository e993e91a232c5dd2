<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrVorgabeKalkulationGruppen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrVorgabeKalkulationGruppen))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.bsGruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpGruppen = New System.Windows.Forms.GroupBox()
        Me.bNavGruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.btnDeleteBrennstoff = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdGruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Faktor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.bsGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGruppen.SuspendLayout()
        CType(Me.bNavGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavGruppen.SuspendLayout()
        CType(Me.grdGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpGruppen
        '
        Me.grpGruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpGruppen.Controls.Add(Me.bNavGruppen)
        Me.grpGruppen.Controls.Add(Me.grdGruppen)
        Me.grpGruppen.Location = New System.Drawing.Point(12, 12)
        Me.grpGruppen.Name = "grpGruppen"
        Me.grpGruppen.Size = New System.Drawing.Size(685, 483)
        Me.grpGruppen.TabIndex = 3
        Me.grpGruppen.TabStop = False
        Me.grpGruppen.Text = "Kalkulationsgruppen"
        '
        'bNavGruppen
        '
        Me.bNavGruppen.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.bNavGruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavGruppen.AutoSize = False
        Me.bNavGruppen.BindingSource = Me.bsGruppen
        Me.bNavGruppen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavGruppen.CountItemFormat = "{0} Sätze"
        Me.bNavGruppen.DeleteItem = Me.btnDeleteBrennstoff
        Me.bNavGruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavGruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavGruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.EvrovanSmallToolStripButton1, Me.btnDeleteBrennstoff})
        Me.bNavGruppen.Location = New System.Drawing.Point(6, 448)
        Me.bNavGruppen.MoveFirstItem = Nothing
        Me.bNavGruppen.MoveLastItem = Nothing
        Me.bNavGruppen.MoveNextItem = Nothing
        Me.bNavGruppen.MovePreviousItem = Nothing
        Me.bNavGruppen.Name = "bNavGruppen"
        Me.bNavGruppen.PositionItem = Nothing
        Me.bNavGruppen.Size = New System.Drawing.Size(673, 25)
        Me.bNavGruppen.TabIndex = 9
        Me.bNavGruppen.Text = "EvrovanBindingNavigator1"
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Plus"
        Me.EvrovanSmallToolStripButton1.Text = "Zeile anlegen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'btnDeleteBrennstoff
        '
        Me.btnDeleteBrennstoff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteBrennstoff.Image = CType(resources.GetObject("btnDeleteBrennstoff.Image"), System.Drawing.Image)
        Me.btnDeleteBrennstoff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDeleteBrennstoff.Name = "btnDeleteBrennstoff"
        Me.btnDeleteBrennstoff.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteBrennstoff.EvrovanImageKey = "Minus"
        Me.btnDeleteBrennstoff.Text = "Zeile löschen"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'grdGruppen
        '
        Me.grdGruppen.AllowUserToAddRows = False
        Me.grdGruppen.AllowUserToDeleteRows = False
        Me.grdGruppen.AllowUserToResizeRows = False
        Me.grdGruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdGruppen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdGruppen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Bezeichnung, Me.Faktor, Me.Art})
        Me.grdGruppen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdGruppen.Location = New System.Drawing.Point(6, 19)
        Me.grdGruppen.Name = "grdGruppen"
        Me.grdGruppen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdGruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdGruppen.ShowCellToolTips = False
        Me.grdGruppen.Size = New System.Drawing.Size(673, 426)
        Me.grdGruppen.EvrovanAllowUsersToSortColumns = False
        Me.grdGruppen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "ID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn2.Width = 125
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Faktor"
        EvrovanDataGridViewDefaultColumn3.Width = 80
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Art"
        EvrovanDataGridViewDefaultColumn4.Width = 120
        Me.grdGruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdGruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdGruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdGruppen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdGruppen.EvrovanDGVEditColumns = Nothing
        Me.grdGruppen.EvrovanDGVRegistryKey = "AdrVorgabeKalkGruppen_grdGruppen"
        Me.grdGruppen.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdGruppen.EvrovanDGVShowColumnsMenue = False
        Me.grdGruppen.EvrovanDGVStyle = True
        Me.grdGruppen.TabIndex = 3
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Faktor
        '
        Me.Faktor.DataPropertyName = "Faktor"
        Me.Faktor.HeaderText = "Faktor"
        Me.Faktor.Name = "Faktor"
        Me.Faktor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Art
        '
        Me.Art.DataPropertyName = "Art"
        Me.Art.HeaderText = "Art"
        Me.Art.Name = "Art"
        '
        'AdrVorgabeKalkulationGruppen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(709, 507)
        Me.Controls.Add(Me.grpGruppen)
        Me.Name = "AdrVorgabeKalkulationGruppen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.bsGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGruppen.ResumeLayout(False)
        CType(Me.bNavGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavGruppen.ResumeLayout(False)
        Me.bNavGruppen.PerformLayout()
        CType(Me.grdGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bsGruppen As System.Windows.Forms.BindingSource
    Friend WithEvents grpGruppen As System.Windows.Forms.GroupBox
    Friend WithEvents grdGruppen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavGruppen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnDeleteBrennstoff As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Faktor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Art As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
