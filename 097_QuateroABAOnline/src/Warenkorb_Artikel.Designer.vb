<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_Artikel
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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_Artikel))
        Me.grdPDA_Artikel = New Quatero.Controls.EvrovanDataGridView
        Me.col_HKZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_Bestellnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_Text1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_Text2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_Text3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_Brutto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_PDA_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_DatenAufGerät = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.intKey = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Kennung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnBearbeiten = New System.Windows.Forms.Button
        Me.splitGeräteContainer = New Quatero.Controls.EvrovanSplitContainer
        Me.grdGeräte = New Quatero.Controls.EvrovanDataGridView
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Monteur = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.GeräteID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLöschen = New Quatero.Controls.EvrovanButton
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton
        Me.BSArtikel = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdPDA_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitGeräteContainer.Panel1.SuspendLayout()
        Me.splitGeräteContainer.Panel2.SuspendLayout()
        Me.splitGeräteContainer.SuspendLayout()
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BSArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPDA_Artikel
        '
        Me.grdPDA_Artikel.AllowUserToAddRows = False
        Me.grdPDA_Artikel.AllowUserToDeleteRows = False
        Me.grdPDA_Artikel.AllowUserToResizeRows = False
        Me.grdPDA_Artikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPDA_Artikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPDA_Artikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_HKZ, Me.col_Bestellnr, Me.col_Text1, Me.col_Text2, Me.col_Text3, Me.col_Brutto, Me.col_PDA_Nummer, Me.col_DatenAufGerät, Me.colArtikelNummer, Me.intKey, Me.Kennung})
        Me.grdPDA_Artikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPDA_Artikel.Location = New System.Drawing.Point(3, 3)
        Me.grdPDA_Artikel.Name = "grdPDA_Artikel"
        Me.grdPDA_Artikel.RowHeadersVisible = False
        Me.grdPDA_Artikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPDA_Artikel.ShowCellToolTips = False
        Me.grdPDA_Artikel.Size = New System.Drawing.Size(458, 569)
        Me.grdPDA_Artikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "OK"
        EvrovanDataGridViewDefaultColumn1.Width = 30
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn2.Width = 50
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bestellnummer"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Text1"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Text2"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Brutto"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Gerät"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Ident"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Kennung"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Artikelnummer"
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdPDA_Artikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdPDA_Artikel.EvrovanDGVEditColumns = Nothing
        Me.grdPDA_Artikel.EvrovanDGVRegistryKey = "Warenkorb_Stammdaten_Artikel"
        Me.grdPDA_Artikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPDA_Artikel.EvrovanDGVStyle = True
        Me.grdPDA_Artikel.TabIndex = 0
        '
        'col_HKZ
        '
        Me.col_HKZ.DataPropertyName = "HKZ"
        Me.col_HKZ.HeaderText = "HKZ"
        Me.col_HKZ.Name = "col_HKZ"
        '
        'col_Bestellnr
        '
        Me.col_Bestellnr.DataPropertyName = "BestellNr"
        Me.col_Bestellnr.HeaderText = "Bestellnummer"
        Me.col_Bestellnr.Name = "col_Bestellnr"
        Me.col_Bestellnr.Visible = False
        '
        'col_Text1
        '
        Me.col_Text1.DataPropertyName = "Text1"
        Me.col_Text1.HeaderText = "Text1"
        Me.col_Text1.Name = "col_Text1"
        '
        'col_Text2
        '
        Me.col_Text2.DataPropertyName = "Text2"
        Me.col_Text2.HeaderText = "Text2"
        Me.col_Text2.Name = "col_Text2"
        '
        'col_Text3
        '
        Me.col_Text3.DataPropertyName = "Text3"
        Me.col_Text3.HeaderText = "Text3"
        Me.col_Text3.Name = "col_Text3"
        '
        'col_Brutto
        '
        Me.col_Brutto.DataPropertyName = "Brutto"
        Me.col_Brutto.HeaderText = "Brutto"
        Me.col_Brutto.Name = "col_Brutto"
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
        'colArtikelNummer
        '
        Me.colArtikelNummer.DataPropertyName = "Artikelnummer"
        Me.colArtikelNummer.HeaderText = "Artikelnummer"
        Me.colArtikelNummer.Name = "colArtikelNummer"
        '
        'intKey
        '
        Me.intKey.DataPropertyName = "intKey"
        Me.intKey.HeaderText = "Ident"
        Me.intKey.Name = "intKey"
        Me.intKey.Visible = False
        '
        'Kennung
        '
        Me.Kennung.DataPropertyName = "Kennung"
        Me.Kennung.HeaderText = "Kennung"
        Me.Kennung.Name = "Kennung"
        Me.Kennung.Visible = False
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeiten.Location = New System.Drawing.Point(373, 605)
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.btnBearbeiten.TabIndex = 68
        Me.btnBearbeiten.Text = "&Bearbeiten"
        Me.btnBearbeiten.UseVisualStyleBackColor = True
        Me.btnBearbeiten.Visible = False
        '
        'splitGeräteContainer
        '
        Me.splitGeräteContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitGeräteContainer.Location = New System.Drawing.Point(12, 12)
        Me.splitGeräteContainer.Name = "splitGeräteContainer"
        '
        'splitGeräteContainer.Panel1
        '
        Me.splitGeräteContainer.Panel1.Controls.Add(Me.grdGeräte)
        '
        'splitGeräteContainer.Panel2
        '
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.bNavArtikel)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.grdPDA_Artikel)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnBearbeiten)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnLöschen)
        Me.splitGeräteContainer.Panel2.Controls.Add(Me.btnAnlegen)
        Me.splitGeräteContainer.Size = New System.Drawing.Size(960, 631)
        Me.splitGeräteContainer.SplitterDistance = 492
        Me.splitGeräteContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitGeräteContainer.EvrovanSCPanel2MinSize = 25
        Me.splitGeräteContainer.EvrovanSCSplitterRegistryKey = Nothing
        Me.splitGeräteContainer.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.splitGeräteContainer.TabIndex = 69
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
        Me.grdGeräte.Size = New System.Drawing.Size(483, 625)
        Me.grdGeräte.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn6.Width = 50
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn12.Width = 200
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Monteur"
        Me.grdGeräte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdGeräte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdGeräte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdGeräte.EvrovanDGVEditColumns = Nothing
        Me.grdGeräte.EvrovanDGVRegistryKey = "KT_ABA_GeräteManager"
        Me.grdGeräte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdGeräte.EvrovanDGVStyle = True
        Me.grdGeräte.TabIndex = 1
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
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
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.ToolStripLabel2
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(3, 574)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(458, 26)
        Me.bNavArtikel.TabIndex = 70
        Me.bNavArtikel.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 23)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'btnLöschen
        '
        Me.btnLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLöschen.Image = CType(ComponentResourceManager.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.Location = New System.Drawing.Point(34, 604)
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
        Me.btnAnlegen.Location = New System.Drawing.Point(2, 604)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 66
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'Warenkorb_Artikel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(981, 650)
        Me.Controls.Add(Me.splitGeräteContainer)
        Me.Name = "Warenkorb_Artikel"
        Me.EvrovanFormBackupLeft = -142
        Me.EvrovanFormBackupTop = -306
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        CType(Me.grdPDA_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitGeräteContainer.Panel1.ResumeLayout(False)
        Me.splitGeräteContainer.Panel2.ResumeLayout(False)
        Me.splitGeräteContainer.ResumeLayout(False)
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.BSArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPDA_Artikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnBearbeiten As System.Windows.Forms.Button
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents splitGeräteContainer As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdGeräte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSArtikel As System.Windows.Forms.BindingSource
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Monteur As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents GeräteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_HKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Bestellnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Text1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Text2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Text3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Brutto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PDA_Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_DatenAufGerät As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents intKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kennung As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
