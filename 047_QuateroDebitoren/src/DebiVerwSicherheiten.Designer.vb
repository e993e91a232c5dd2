<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwSicherheiten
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
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("alle")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("fällige")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("laufende")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("bezahlte")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gewährleistungseinbehalte", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("alle")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("fällige")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("laufende")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("abgeschlossen")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bürgschaften", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode7, TreeNode8, TreeNode9})
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdSicherheitenFooter = New Quatero.Controls.DataGridViewFooter()
        Me.grdSicherheiten = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavSicherheiten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSicherheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavSicherheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavSicherheiten.SuspendLayout()
        Me.SuspendLayout()
        '
        'trvNavigation
        '
        Me.trvNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvNavigation.HideSelection = False
        Me.trvNavigation.Location = New System.Drawing.Point(12, 12)
        Me.trvNavigation.Name = "trvNavigation"
        TreeNode1.Name = "NodeGewAlle"
        TreeNode1.Text = "alle"
        TreeNode2.Name = "NodeGewFällige"
        TreeNode2.Text = "fällige"
        TreeNode3.Name = "NodeGewOffene"
        TreeNode3.Text = "laufende"
        TreeNode4.Name = "NodeGewBezahlte"
        TreeNode4.Text = "bezahlte"
        TreeNode5.Checked = True
        TreeNode5.Name = "NodeGewährleistung"
        TreeNode5.Text = "Gewährleistungseinbehalte"
        TreeNode6.Name = "NodeBürgAlle"
        TreeNode6.Text = "alle"
        TreeNode7.Name = "NodeBürgFällige"
        TreeNode7.Text = "fällige"
        TreeNode8.Name = "NodeBürgOffene"
        TreeNode8.Text = "laufende"
        TreeNode9.Name = "NodeBürgBezahlte"
        TreeNode9.Text = "abgeschlossen"
        TreeNode10.Name = "NodeBürgschaft"
        TreeNode10.Text = "Bürgschaften"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode10})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 435)
        Me.trvNavigation.TabIndex = 5
        '
        'grdSicherheitenFooter
        '
        Me.grdSicherheitenFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSicherheitenFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdSicherheitenFooter.Location = New System.Drawing.Point(236, 394)
        Me.grdSicherheitenFooter.Name = "grdSicherheitenFooter"
        Me.grdSicherheitenFooter.ReferedDataGridView = Me.grdSicherheiten
        Me.grdSicherheitenFooter.Size = New System.Drawing.Size(577, 25)
        Me.grdSicherheitenFooter.SummenLabelText = "Summe"
        Me.grdSicherheitenFooter.SummenLabelVisible = True
        Me.grdSicherheitenFooter.SummenLabelWidht = 55
        Me.grdSicherheitenFooter.TabIndex = 14
        '
        'grdSicherheiten
        '
        Me.grdSicherheiten.AllowUserToAddRows = False
        Me.grdSicherheiten.AllowUserToDeleteRows = False
        Me.grdSicherheiten.AllowUserToOrderColumns = True
        Me.grdSicherheiten.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdSicherheiten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSicherheiten.Anchor = CType(((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grdSicherheiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSicherheiten.Location = New System.Drawing.Point(236, 14)
        Me.grdSicherheiten.MultiSelect = False
        Me.grdSicherheiten.Name = "grdSicherheiten"
        Me.grdSicherheiten.RowHeadersWidth = 55
        Me.grdSicherheiten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSicherheiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSicherheiten.ShowCellToolTips = False
        Me.grdSicherheiten.Size = New System.Drawing.Size(577, 381)
        Me.grdSicherheiten.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn1.Width = 63
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn2.Width = 56
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "KdName"
        EvrovanDataGridViewDefaultColumn3.Width = 117
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn4.Width = 69
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Betrag"
        EvrovanDataGridViewDefaultColumn5.Width = 75
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "BeginnDatum"
        EvrovanDataGridViewDefaultColumn6.Width = 76
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "EndeDatum"
        EvrovanDataGridViewDefaultColumn7.Width = 70
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdSicherheiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdSicherheiten.EvrovanDGVEditColumns = Nothing
        Me.grdSicherheiten.EvrovanDGVRegistryKey = "DebiVerwSicherheiten_grdSicherheiten"
        Me.grdSicherheiten.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdSicherheiten.EvrovanDGVStyle = True
        Me.grdSicherheiten.TabIndex = 6
        '
        'bNavSicherheiten
        '
        Me.bNavSicherheiten.AddNewItem = Nothing
        Me.bNavSicherheiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavSicherheiten.AutoSize = False
        Me.bNavSicherheiten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavSicherheiten.CountItemFormat = "{0} Sätze"
        Me.bNavSicherheiten.DeleteItem = Nothing
        Me.bNavSicherheiten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavSicherheiten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavSicherheiten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavSicherheiten.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavSicherheiten.Location = New System.Drawing.Point(236, 421)
        Me.bNavSicherheiten.MoveFirstItem = Nothing
        Me.bNavSicherheiten.MoveLastItem = Nothing
        Me.bNavSicherheiten.MoveNextItem = Nothing
        Me.bNavSicherheiten.MovePreviousItem = Nothing
        Me.bNavSicherheiten.Name = "bNavSicherheiten"
        Me.bNavSicherheiten.PositionItem = Nothing
        Me.bNavSicherheiten.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavSicherheiten.Size = New System.Drawing.Size(577, 25)
        Me.bNavSicherheiten.TabIndex = 13
        Me.bNavSicherheiten.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'DebiVerwSicherheiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(822, 459)
        Me.Controls.Add(Me.grdSicherheitenFooter)
        Me.Controls.Add(Me.bNavSicherheiten)
        Me.Controls.Add(Me.grdSicherheiten)
        Me.Controls.Add(Me.trvNavigation)
        Me.Name = "DebiVerwSicherheiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSicherheiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavSicherheiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavSicherheiten.ResumeLayout(False)
        Me.bNavSicherheiten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents grdSicherheiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdSicherheitenFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents bNavSicherheiten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
End Class
