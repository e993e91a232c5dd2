<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrSelektionen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrSelektionen))
        Me.lblGruppe = New System.Windows.Forms.Label()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.CBGruppe = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.GridSelektion = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAnlegenTS = New System.Windows.Forms.ToolStripButton()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSelektion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblGruppe
        '
        Me.lblGruppe.AutoSize = True
        Me.lblGruppe.Location = New System.Drawing.Point(160, 9)
        Me.lblGruppe.Name = "lblGruppe"
        Me.lblGruppe.Size = New System.Drawing.Size(0, 13)
        Me.lblGruppe.TabIndex = 13
        '
        'CBGruppe
        '
        Me.CBGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBGruppe.FormattingEnabled = True
        Me.CBGruppe.Location = New System.Drawing.Point(12, 1)
        Me.CBGruppe.Name = "CBGruppe"
        Me.CBGruppe.Size = New System.Drawing.Size(142, 21)
        Me.CBGruppe.TabIndex = 16
        Me.CBGruppe.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.CBGruppe.VorgabeDefaultValue = Nothing
        Me.CBGruppe.VorgabeInfoText = Nothing
        Me.CBGruppe.VorgabeKey = Nothing
        Me.CBGruppe.VorgabeRegistrySection = Nothing
        Me.CBGruppe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GridSelektion
        '
        Me.GridSelektion.AllowUserToAddRows = False
        Me.GridSelektion.AllowUserToDeleteRows = False
        Me.GridSelektion.AllowUserToResizeRows = False
        Me.GridSelektion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridSelektion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridSelektion.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridSelektion.Location = New System.Drawing.Point(0, 28)
        Me.GridSelektion.MultiSelect = False
        Me.GridSelektion.Name = "GridSelektion"
        Me.GridSelektion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSelektion.ShowCellToolTips = False
        Me.GridSelektion.Size = New System.Drawing.Size(399, 382)
        Me.GridSelektion.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn2.Width = 200
        Me.GridSelektion.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridSelektion.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridSelektion.EvrovanDGVEditColumns = Nothing
        Me.GridSelektion.EvrovanDGVRegistryKey = "EvrovanForm_GridSelektion"
        Me.GridSelektion.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridSelektion.EvrovanDGVStyle = True
        Me.GridSelektion.TabIndex = 18
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.BindingSource = Me.bs
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.cmdAnlegenTS})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(0, 413)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(399, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 20
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAnlegenTS
        '
        Me.cmdAnlegenTS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAnlegenTS.Image = CType(resources.GetObject("cmdAnlegenTS.Image"), System.Drawing.Image)
        Me.cmdAnlegenTS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAnlegenTS.Name = "cmdAnlegenTS"
        Me.cmdAnlegenTS.Size = New System.Drawing.Size(23, 22)
        Me.cmdAnlegenTS.Text = "ToolStripButton1"
        '
        'AdrSelektionen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(399, 438)
        Me.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.Controls.Add(Me.GridSelektion)
        Me.Controls.Add(Me.CBGruppe)
        Me.Controls.Add(Me.lblGruppe)
        Me.Name = "AdrSelektionen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSelektion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGruppe As System.Windows.Forms.Label
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents CBGruppe As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents GridSelektion As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents cmdAnlegenTS As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
