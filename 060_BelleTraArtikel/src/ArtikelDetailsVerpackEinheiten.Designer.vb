<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsVerpackEinheiten
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsVerpackEinheiten))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbEAN = New System.Windows.Forms.GroupBox()
        Me.bNavVerpackEinheiten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdVerpackEinheiten = New Quatero.Controls.EvrovanDataGridView()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsVerpackEinheiten = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Artikelident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantNr = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.EAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verpackungseinheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbEAN.SuspendLayout()
        CType(Me.bNavVerpackEinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVerpackEinheiten.SuspendLayout()
        CType(Me.grdVerpackEinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVerpackEinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(975, 469)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 15
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(1005, 469)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 16
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'gbEAN
        '
        Me.gbEAN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEAN.Controls.Add(Me.bNavVerpackEinheiten)
        Me.gbEAN.Controls.Add(Me.grdVerpackEinheiten)
        Me.gbEAN.Location = New System.Drawing.Point(12, 12)
        Me.gbEAN.Name = "gbEAN"
        Me.gbEAN.Size = New System.Drawing.Size(1017, 451)
        Me.gbEAN.TabIndex = 17
        Me.gbEAN.TabStop = False
        Me.gbEAN.Text = "Verpackungseinheiten"
        '
        'bNavVerpackEinheiten
        '
        Me.bNavVerpackEinheiten.AddNewItem = Nothing
        Me.bNavVerpackEinheiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVerpackEinheiten.AutoSize = False
        Me.bNavVerpackEinheiten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVerpackEinheiten.CountItemFormat = "{0} Sätze"
        Me.bNavVerpackEinheiten.DeleteItem = Nothing
        Me.bNavVerpackEinheiten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVerpackEinheiten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVerpackEinheiten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem})
        Me.bNavVerpackEinheiten.Location = New System.Drawing.Point(6, 416)
        Me.bNavVerpackEinheiten.MoveFirstItem = Nothing
        Me.bNavVerpackEinheiten.MoveLastItem = Nothing
        Me.bNavVerpackEinheiten.MoveNextItem = Nothing
        Me.bNavVerpackEinheiten.MovePreviousItem = Nothing
        Me.bNavVerpackEinheiten.Name = "bNavVerpackEinheiten"
        Me.bNavVerpackEinheiten.PositionItem = Nothing
        Me.bNavVerpackEinheiten.Size = New System.Drawing.Size(1005, 25)
        Me.bNavVerpackEinheiten.TabIndex = 18
        Me.bNavVerpackEinheiten.Text = "Terminarten"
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
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "BelletraSmallToolStripButton1"
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        '
        'grdVerpackEinheiten
        '
        Me.grdVerpackEinheiten.AllowUserToDeleteRows = False
        Me.grdVerpackEinheiten.AllowUserToResizeRows = False
        Me.grdVerpackEinheiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVerpackEinheiten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdVerpackEinheiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVerpackEinheiten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Artikelident, Me.LieferantNr, Me.EAN, Me.Verpackungseinheit, Me.Einheit})
        Me.grdVerpackEinheiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdVerpackEinheiten.Location = New System.Drawing.Point(6, 19)
        Me.grdVerpackEinheiten.Name = "grdVerpackEinheiten"
        Me.grdVerpackEinheiten.RowHeadersWidth = 25
        Me.grdVerpackEinheiten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVerpackEinheiten.Size = New System.Drawing.Size(1005, 394)
        Me.grdVerpackEinheiten.TabIndex = 17
        '
        'grdVerpackEinheiten.BelletraDGVColsNotInvisible
        '
        Me.grdVerpackEinheiten.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "colLinkID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "colBezeichnung"
        BelletraDataGridViewDefaultColumn2.Width = 125
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "colHyperlink"
        BelletraDataGridViewDefaultColumn3.Width = 300
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "colBtnAufruf"
        BelletraDataGridViewDefaultColumn4.Width = 46
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "colButtonAuswahl"
        BelletraDataGridViewDefaultColumn5.Width = 28
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "colButtonAuswahlFolder"
        BelletraDataGridViewDefaultColumn6.Width = 28
        Me.grdVerpackEinheiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdVerpackEinheiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdVerpackEinheiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdVerpackEinheiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdVerpackEinheiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdVerpackEinheiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        '
        'grdVerpackEinheiten.BelletraDGVEditColumns
        '
        Me.grdVerpackEinheiten.EvrovanDGVEditColumns = Nothing
        Me.grdVerpackEinheiten.EvrovanDGVRegistryKey = "ArtikelDetailsEAN_grdEAN"
        Me.grdVerpackEinheiten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdVerpackEinheiten.EvrovanDGVShowColumnsMenue = False
        Me.grdVerpackEinheiten.EvrovanEnableSystemContextMenu = False
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(885, 469)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 18
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'Artikelident
        '
        Me.Artikelident.DataPropertyName = "Artikelident"
        Me.Artikelident.HeaderText = "Artikelident"
        Me.Artikelident.Name = "Artikelident"
        Me.Artikelident.Visible = False
        '
        'LieferantNr
        '
        Me.LieferantNr.DataPropertyName = "LieferantNr"
        Me.LieferantNr.HeaderText = "Lieferrant"
        Me.LieferantNr.MinimumWidth = 170
        Me.LieferantNr.Name = "LieferantNr"
        Me.LieferantNr.ReadOnly = True
        Me.LieferantNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'EAN
        '
        Me.EAN.DataPropertyName = "ISBN"
        Me.EAN.FillWeight = 208.8531!
        Me.EAN.HeaderText = "EAN"
        Me.EAN.MinimumWidth = 100
        Me.EAN.Name = "EAN"
        '
        'Verpackungseinheit
        '
        Me.Verpackungseinheit.DataPropertyName = "VerpackEinh"
        Me.Verpackungseinheit.FillWeight = 79.01829!
        Me.Verpackungseinheit.HeaderText = "Verpackungseinheit"
        Me.Verpackungseinheit.MinimumWidth = 40
        Me.Verpackungseinheit.Name = "Verpackungseinheit"
        '
        'Einheit
        '
        Me.Einheit.DataPropertyName = "EinheitText"
        Me.Einheit.FillWeight = 97.91544!
        Me.Einheit.HeaderText = "Einheit"
        Me.Einheit.MinimumWidth = 50
        Me.Einheit.Name = "Einheit"
        '
        'ArtikelDetailsVerpackEinheiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 505)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Controls.Add(Me.gbEAN)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsVerpackEinheiten"
        Me.Text = "ArtikelDetailsEAN"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.gbEAN.ResumeLayout(False)
        CType(Me.bNavVerpackEinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVerpackEinheiten.ResumeLayout(False)
        Me.bNavVerpackEinheiten.PerformLayout()
        CType(Me.grdVerpackEinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsVerpackEinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbEAN As System.Windows.Forms.GroupBox
    Friend WithEvents grdVerpackEinheiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavVerpackEinheiten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsVerpackEinheiten As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Artikelident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LieferantNr As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents EAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verpackungseinheit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einheit As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
