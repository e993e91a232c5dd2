<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHaupt
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaupt))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GridGruppe = New Quatero.Controls.EvrovanDataGridView()
        Me.GridMonteur = New Quatero.Controls.EvrovanDataGridView()
        Me.GridProjekt = New Quatero.Controls.EvrovanDataGridView()
        Me.BS_Gruppe = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Monteur = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Projekt = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddProjekt = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        CType(Me.GridGruppe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMonteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridProjekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Gruppe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Monteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.GridGruppe)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer2)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(941, 645)
        Me.EvrovanSplitContainer1.SplitterDistance = 253
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'EvrovanSplitContainer2
        '
        Me.EvrovanSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        '
        'EvrovanSplitContainer2.Panel1
        '
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.GridMonteur)
        '
        'EvrovanSplitContainer2.Panel2
        '
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.GridProjekt)
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(684, 645)
        Me.EvrovanSplitContainer2.SplitterDistance = 275
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer2.TabIndex = 0
        '
        'GridGruppe
        '
        Me.GridGruppe.AllowUserToAddRows = False
        Me.GridGruppe.AllowUserToDeleteRows = False
        Me.GridGruppe.AllowUserToResizeRows = False
        Me.GridGruppe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridGruppe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridGruppe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridGruppe.Location = New System.Drawing.Point(3, 38)
        Me.GridGruppe.Name = "GridGruppe"
        Me.GridGruppe.RowHeadersVisible = False
        Me.GridGruppe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGruppe.ShowCellToolTips = False
        Me.GridGruppe.Size = New System.Drawing.Size(247, 560)
        Me.GridGruppe.EvrovanDGVColsNotInvisible = Nothing
        Me.GridGruppe.EvrovanDGVEditColumns = Nothing
        Me.GridGruppe.EvrovanDGVRegistryKey = "EvrovanForm_EvrovanDataGridView1"
        Me.GridGruppe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.GridGruppe.EvrovanDGVStyle = True
        Me.GridGruppe.TabIndex = 0
        '
        'GridMonteur
        '
        Me.GridMonteur.AllowUserToAddRows = False
        Me.GridMonteur.AllowUserToDeleteRows = False
        Me.GridMonteur.AllowUserToResizeRows = False
        Me.GridMonteur.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridMonteur.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridMonteur.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridMonteur.Location = New System.Drawing.Point(3, 38)
        Me.GridMonteur.Name = "GridMonteur"
        Me.GridMonteur.RowHeadersVisible = False
        Me.GridMonteur.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMonteur.ShowCellToolTips = False
        Me.GridMonteur.Size = New System.Drawing.Size(269, 560)
        Me.GridMonteur.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn1.Width = 60
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Name1"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Name2"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "SuchName"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn5.Width = 50
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Handy"
        Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.GridMonteur.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.GridMonteur.EvrovanDGVEditColumns = Nothing
        Me.GridMonteur.EvrovanDGVRegistryKey = "EvrovanForm_GridMonteur"
        Me.GridMonteur.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.GridMonteur.EvrovanDGVStyle = True
        Me.GridMonteur.TabIndex = 0
        '
        'GridProjekt
        '
        Me.GridProjekt.AllowUserToAddRows = False
        Me.GridProjekt.AllowUserToDeleteRows = False
        Me.GridProjekt.AllowUserToResizeRows = False
        Me.GridProjekt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridProjekt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridProjekt.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridProjekt.Location = New System.Drawing.Point(3, 38)
        Me.GridProjekt.Name = "GridProjekt"
        Me.GridProjekt.RowHeadersVisible = False
        Me.GridProjekt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridProjekt.ShowCellToolTips = False
        Me.GridProjekt.Size = New System.Drawing.Size(399, 560)
        Me.GridProjekt.EvrovanDGVColsNotInvisible = Nothing
        Me.GridProjekt.EvrovanDGVEditColumns = Nothing
        Me.GridProjekt.EvrovanDGVRegistryKey = "EvrovanForm_GridProjekt"
        Me.GridProjekt.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.GridProjekt.EvrovanDGVStyle = True
        Me.GridProjekt.TabIndex = 0
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Me.AddProjekt
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BS_Projekt
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorSeparator, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.AddProjekt, Me.BindingNavigatorDeleteItem})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(3, 601)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(399, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 1
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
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
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'AddProjekt
        '
        Me.AddProjekt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddProjekt.Image = CType(resources.GetObject("AddProjekt.Image"), System.Drawing.Image)
        Me.AddProjekt.Name = "BindingNavigatorAddNewItem"
        Me.AddProjekt.RightToLeftAutoMirrorImage = True
        Me.AddProjekt.Size = New System.Drawing.Size(23, 22)
        Me.AddProjekt.Text = "Neu hinzufügen"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'frmHaupt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(941, 645)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "frmHaupt"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        CType(Me.GridGruppe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMonteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridProjekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Gruppe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Monteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GridGruppe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GridMonteur As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GridProjekt As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BS_Gruppe As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Monteur As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Projekt As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents AddProjekt As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
