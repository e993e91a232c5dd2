<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_TextBausteine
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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_TextBausteine))
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdGeräte = New Quatero.Controls.EvrovanDataGridView()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Monteur = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GeräteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.splitGeräteContainer = New Quatero.Controls.EvrovanSplitContainer()
        Me.bNavTextbausteine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.grdPDA_Textbausteine = New Quatero.Controls.EvrovanDataGridView()
        Me.col_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Kuerzel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Text = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnBearbeiten = New System.Windows.Forms.Button()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.BSTextbausteine = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitGeräteContainer, System.Windows.Forms.SplitContainer).Panel1.SuspendLayout()
        CType(Me.splitGeräteContainer, System.Windows.Forms.SplitContainer).Panel2.SuspendLayout()
        CType(Me.splitGeräteContainer, System.Windows.Forms.SplitContainer).SuspendLayout()
        CType(Me.bNavTextbausteine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTextbausteine.SuspendLayout()
        CType(Me.grdPDA_Textbausteine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSTextbausteine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'grdGeräte
        '
        Me.grdGeräte.AllowUserToAddRows = False
        Me.grdGeräte.AllowUserToDeleteRows = False
        Me.grdGeräte.AllowUserToResizeRows = False
        Me.grdGeräte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdGeräte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdGeräte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nummer, Me.Bezeichnung, Me.Monteur, Me.GeräteID, Me.ID})
        Me.grdGeräte.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.grdGeräte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdGeräte.Location = New System.Drawing.Point(6, 3)
        Me.grdGeräte.Name = "grdGeräte"
        Me.grdGeräte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdGeräte.ShowCellToolTips = False
        Me.grdGeräte.Size = New System.Drawing.Size(403, 387)
        Me.grdGeräte.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn1.Width = 50
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn2.Width = 200
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Monteur"
        Me.grdGeräte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdGeräte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdGeräte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdGeräte.EvrovanDGVEditColumns = Nothing
        Me.grdGeräte.EvrovanDGVRegistryKey = "KT_ABA_GeräteManager"
        Me.grdGeräte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdGeräte.EvrovanDGVStyle = True
        Me.grdGeräte.TabIndex = 1
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        '
        'Monteur
        '
        Me.Monteur.DataPropertyName = "MonteurNummer"
        Me.Monteur.HeaderText = "Monteur"
        Me.Monteur.Name = "Monteur"
        Me.Monteur.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Monteur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'GeräteID
        '
        Me.GeräteID.DataPropertyName = "GeräteID"
        Me.GeräteID.HeaderText = "GeräteID"
        Me.GeräteID.Name = "GeräteID"
        Me.GeräteID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GeräteID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GeräteID.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'splitGeräteContainer
        '
        Me.splitGeräteContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitGeräteContainer.Location = New System.Drawing.Point(4, 12)
        Me.splitGeräteContainer.Name = "splitGeräteContainer"
        '
        'splitGeräteContainer.Panel1
        '
        Me.splitGeräteContainer.Panel1.Controls.Add(Me.grdGeräte)
        '
        'splitGeräteContainer.Panel2
        '
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.bNavTextbausteine)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.grdPDA_Textbausteine)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnBearbeiten)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnLöschen)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnAnlegen)
        Me.splitGeräteContainer.Size = New System.Drawing.Size(812, 405)
        Me.splitGeräteContainer.SplitterDistance = 412
        Me.splitGeräteContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitGeräteContainer.EvrovanSCPanel2MinSize = 25
        Me.splitGeräteContainer.EvrovanSCSplitterRegistryKey = "split_Mobile_grdAdr"
        Me.splitGeräteContainer.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.splitGeräteContainer.TabIndex = 70
        '
        'bNavTextbausteine
        '
        Me.bNavTextbausteine.AddNewItem = Nothing
        Me.bNavTextbausteine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavTextbausteine.AutoSize = False
        Me.bNavTextbausteine.CountItem = Me.ToolStripLabel2
        Me.bNavTextbausteine.CountItemFormat = "{0} Sätze"
        Me.bNavTextbausteine.DeleteItem = Nothing
        Me.bNavTextbausteine.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavTextbausteine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTextbausteine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.ToolStripLabel2})
        Me.bNavTextbausteine.Location = New System.Drawing.Point(3, 336)
        Me.bNavTextbausteine.MoveFirstItem = Nothing
        Me.bNavTextbausteine.MoveLastItem = Nothing
        Me.bNavTextbausteine.MoveNextItem = Nothing
        Me.bNavTextbausteine.MovePreviousItem = Nothing
        Me.bNavTextbausteine.Name = "bNavTextbausteine"
        Me.bNavTextbausteine.PositionItem = Nothing
        Me.bNavTextbausteine.Size = New System.Drawing.Size(390, 26)
        Me.bNavTextbausteine.TabIndex = 70
        Me.bNavTextbausteine.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 23)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'grdPDA_Textbausteine
        '
        Me.grdPDA_Textbausteine.AllowUserToAddRows = False
        Me.grdPDA_Textbausteine.AllowUserToDeleteRows = False
        Me.grdPDA_Textbausteine.AllowUserToResizeRows = False
        Me.grdPDA_Textbausteine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPDA_Textbausteine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPDA_Textbausteine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Nummer, Me.col_Kuerzel, Me.col_Bezeichnung, Me.col_Text})
        Me.grdPDA_Textbausteine.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdPDA_Textbausteine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPDA_Textbausteine.Location = New System.Drawing.Point(2, 3)
        Me.grdPDA_Textbausteine.Name = "grdPDA_Textbausteine"
        Me.grdPDA_Textbausteine.RowHeadersVisible = False
        Me.grdPDA_Textbausteine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPDA_Textbausteine.ShowCellToolTips = False
        Me.grdPDA_Textbausteine.Size = New System.Drawing.Size(391, 330)
        Me.grdPDA_Textbausteine.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPDA_Textbausteine.EvrovanDGVEditColumns = Nothing
        Me.grdPDA_Textbausteine.EvrovanDGVRegistryKey = "grdABA_Mobile_Textbausteine"
        Me.grdPDA_Textbausteine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPDA_Textbausteine.EvrovanDGVStyle = True
        Me.grdPDA_Textbausteine.TabIndex = 0
        '
        'col_Nummer
        '
        Me.col_Nummer.DataPropertyName = "Nummer"
        Me.col_Nummer.HeaderText = "Nummer"
        Me.col_Nummer.Name = "col_Nummer"
        Me.col_Nummer.Width = 50
        '
        'col_Kuerzel
        '
        Me.col_Kuerzel.DataPropertyName = "Kuerzel"
        Me.col_Kuerzel.HeaderText = "Kürzel"
        Me.col_Kuerzel.Name = "col_Kuerzel"
        Me.col_Kuerzel.Width = 50
        '
        'col_Bezeichnung
        '
        Me.col_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.col_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_Bezeichnung.Name = "col_Bezeichnung"
        '
        'col_Text
        '
        Me.col_Text.DataPropertyName = "Text"
        Me.col_Text.HeaderText = "Baustein"
        Me.col_Text.Name = "col_Text"
        Me.col_Text.Width = 300
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeiten.Location = New System.Drawing.Point(305, 368)
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.btnBearbeiten.TabIndex = 68
        Me.btnBearbeiten.Text = "&Bearbeiten"
        Me.btnBearbeiten.UseVisualStyleBackColor = True
        Me.btnBearbeiten.Visible = False
        '
        'btnLöschen
        '
        Me.btnLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLöschen.Image = CType(ComponentResourceManager.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.Location = New System.Drawing.Point(40, 367)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = "Minus"
        Me.btnLöschen.TabIndex = 67
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen.Image = CType(ComponentResourceManager.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.Location = New System.Drawing.Point(8, 367)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 66
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'Warenkorb_TextBausteine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(828, 429)
        Me.Controls.Add(Me.splitGeräteContainer)
        Me.Name = "Warenkorb_TextBausteine"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitGeräteContainer, System.Windows.Forms.SplitContainer).Panel1.ResumeLayout(False)
        CType(Me.splitGeräteContainer, System.Windows.Forms.SplitContainer).Panel2.ResumeLayout(False)
        CType(Me.splitGeräteContainer, System.Windows.Forms.SplitContainer).ResumeLayout(False)
        CType(Me.bNavTextbausteine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTextbausteine.ResumeLayout(False)
        Me.bNavTextbausteine.PerformLayout()
        CType(Me.grdPDA_Textbausteine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSTextbausteine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdGeräte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Monteur As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents GeräteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents splitGeräteContainer As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents bNavTextbausteine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grdPDA_Textbausteine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnBearbeiten As System.Windows.Forms.Button
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents BSTextbausteine As System.Windows.Forms.BindingSource
    Friend WithEvents col_Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Kuerzel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Text As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
