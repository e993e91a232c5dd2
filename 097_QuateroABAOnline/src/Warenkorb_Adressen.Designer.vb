<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_Adressen
    Inherits Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_Adressen))
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdGeräte = New Quatero.Controls.EvrovanDataGridView()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Monteur = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GeräteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.splitGeräteContainer = New Quatero.Controls.EvrovanSplitContainer()
        Me.bNavAdressen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.grdPDA_Adressen = New Quatero.Controls.EvrovanDataGridView()
        Me.btnBearbeiten = New System.Windows.Forms.Button()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.BSAdressen = New System.Windows.Forms.BindingSource(Me.components)
        Me.col_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_zuHänden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Plz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PDA_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_DatenAufGerät = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.intKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Gruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Ampelfarbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitGeräteContainer.Panel1.SuspendLayout()
        Me.splitGeräteContainer.Panel2.SuspendLayout()
        Me.splitGeräteContainer.SuspendLayout()
        CType(Me.bNavAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAdressen.SuspendLayout()
        CType(Me.grdPDA_Adressen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.bNavAdressen)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.grdPDA_Adressen)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnBearbeiten)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnLöschen)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnAnlegen)
        Me.splitGeräteContainer.Size = New System.Drawing.Size(812, 405)
        Me.splitGeräteContainer.SplitterDistance = 412
        Me.splitGeräteContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitGeräteContainer.EvrovanSCPanel2MinSize = 25
        Me.splitGeräteContainer.EvrovanSCSplitterRegistryKey = "split_Mobile_grdAdr"
        Me.splitGeräteContainer.EvrovanSCSplitterSaveOption = CType(1, Quatero.Controls.EvrovanSplitContainerSaveOption)
        Me.splitGeräteContainer.TabIndex = 70
        '
        'bNavAdressen
        '
        Me.bNavAdressen.AddNewItem = Nothing
        Me.bNavAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAdressen.AutoSize = False
        Me.bNavAdressen.CountItem = Me.ToolStripLabel2
        Me.bNavAdressen.CountItemFormat = "{0} Sätze"
        Me.bNavAdressen.DeleteItem = Nothing
        Me.bNavAdressen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAdressen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAdressen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.ToolStripLabel2})
        Me.bNavAdressen.Location = New System.Drawing.Point(3, 336)
        Me.bNavAdressen.MoveFirstItem = Nothing
        Me.bNavAdressen.MoveLastItem = Nothing
        Me.bNavAdressen.MoveNextItem = Nothing
        Me.bNavAdressen.MovePreviousItem = Nothing
        Me.bNavAdressen.Name = "bNavAdressen"
        Me.bNavAdressen.PositionItem = Nothing
        Me.bNavAdressen.Size = New System.Drawing.Size(390, 26)
        Me.bNavAdressen.TabIndex = 70
        Me.bNavAdressen.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 23)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'grdPDA_Adressen
        '
        Me.grdPDA_Adressen.AllowUserToAddRows = False
        Me.grdPDA_Adressen.AllowUserToDeleteRows = False
        Me.grdPDA_Adressen.AllowUserToResizeRows = False
        Me.grdPDA_Adressen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPDA_Adressen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPDA_Adressen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Nummer, Me.col_Name1, Me.col_Name2, Me.col_zuHänden, Me.col_Strasse, Me.col_Plz, Me.col_Ort, Me.col_PDA_Nummer, Me.col_DatenAufGerät, Me.intKey, Me.Col_Gruppe, Me.col_Ampelfarbe})
        Me.grdPDA_Adressen.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdPDA_Adressen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPDA_Adressen.Location = New System.Drawing.Point(2, 3)
        Me.grdPDA_Adressen.Name = "grdPDA_Adressen"
        Me.grdPDA_Adressen.RowHeadersVisible = False
        Me.grdPDA_Adressen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPDA_Adressen.ShowCellToolTips = False
        Me.grdPDA_Adressen.Size = New System.Drawing.Size(391, 330)
        Me.grdPDA_Adressen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPDA_Adressen.EvrovanDGVEditColumns = Nothing
        Me.grdPDA_Adressen.EvrovanDGVRegistryKey = "grdABA_Mobile_Adressen"
        Me.grdPDA_Adressen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPDA_Adressen.EvrovanDGVStyle = True
        Me.grdPDA_Adressen.TabIndex = 0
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
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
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
        Me.btnAnlegen.Image = CType(resources.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.Location = New System.Drawing.Point(8, 367)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 66
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'col_Nummer
        '
        Me.col_Nummer.DataPropertyName = "Nummer"
        Me.col_Nummer.HeaderText = "Nummer"
        Me.col_Nummer.Name = "col_Nummer"
        '
        'col_Name1
        '
        Me.col_Name1.DataPropertyName = "Name1"
        Me.col_Name1.HeaderText = "Name1"
        Me.col_Name1.Name = "col_Name1"
        '
        'col_Name2
        '
        Me.col_Name2.DataPropertyName = "Name2"
        Me.col_Name2.HeaderText = "Name2"
        Me.col_Name2.Name = "col_Name2"
        '
        'col_zuHänden
        '
        Me.col_zuHänden.DataPropertyName = "zuHänden"
        Me.col_zuHänden.HeaderText = "zu Händen"
        Me.col_zuHänden.Name = "col_zuHänden"
        '
        'col_Strasse
        '
        Me.col_Strasse.DataPropertyName = "Straße"
        Me.col_Strasse.HeaderText = "Straße"
        Me.col_Strasse.Name = "col_Strasse"
        '
        'col_Plz
        '
        Me.col_Plz.DataPropertyName = "PLZ"
        Me.col_Plz.HeaderText = "PLZ"
        Me.col_Plz.Name = "col_Plz"
        '
        'col_Ort
        '
        Me.col_Ort.DataPropertyName = "Ort"
        Me.col_Ort.HeaderText = "Ort"
        Me.col_Ort.Name = "col_Ort"
        '
        'col_PDA_Nummer
        '
        Me.col_PDA_Nummer.DataPropertyName = "PDA_Nummer"
        Me.col_PDA_Nummer.HeaderText = "Gerät"
        Me.col_PDA_Nummer.Name = "col_PDA_Nummer"
        Me.col_PDA_Nummer.Visible = False
        '
        'col_DatenAufGerät
        '
        Me.col_DatenAufGerät.DataPropertyName = "DatenAufPDA"
        Me.col_DatenAufGerät.HeaderText = "OK"
        Me.col_DatenAufGerät.Name = "col_DatenAufGerät"
        Me.col_DatenAufGerät.Visible = False
        '
        'intKey
        '
        Me.intKey.DataPropertyName = "intKey"
        Me.intKey.HeaderText = "Ident"
        Me.intKey.Name = "intKey"
        Me.intKey.Visible = False
        '
        'Col_Gruppe
        '
        Me.Col_Gruppe.DataPropertyName = "Gruppe"
        Me.Col_Gruppe.HeaderText = "Gruppe"
        Me.Col_Gruppe.Name = "Col_Gruppe"
        Me.Col_Gruppe.Visible = False
        '
        'col_Ampelfarbe
        '
        Me.col_Ampelfarbe.DataPropertyName = "Ampelfarbe"
        Me.col_Ampelfarbe.HeaderText = "Bonität"
        Me.col_Ampelfarbe.Name = "col_Ampelfarbe"
        Me.col_Ampelfarbe.Visible = False
        '
        'Warenkorb_Adressen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(828, 429)
        Me.Controls.Add(Me.splitGeräteContainer)
        Me.Name = "Warenkorb_Adressen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitGeräteContainer.Panel1.ResumeLayout(False)
        Me.splitGeräteContainer.Panel2.ResumeLayout(False)
        Me.splitGeräteContainer.ResumeLayout(False)
        CType(Me.bNavAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAdressen.ResumeLayout(False)
        Me.bNavAdressen.PerformLayout()
        CType(Me.grdPDA_Adressen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSAdressen, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents bNavAdressen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grdPDA_Adressen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnBearbeiten As System.Windows.Forms.Button
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents BSAdressen As System.Windows.Forms.BindingSource
    Friend WithEvents col_Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zuHänden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Strasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Plz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PDA_Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_DatenAufGerät As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents intKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Gruppe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Ampelfarbe As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
