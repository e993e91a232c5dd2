<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsSonstWaehrung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsSonstWaehrung))
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbSonstWaehrg = New System.Windows.Forms.GroupBox()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.grdWährung = New Quatero.Controls.EvrovanDataGridView()
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WKZ = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Blockieren = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bNavWaehrung = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.bsWaehrung = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbSonstWaehrg.SuspendLayout()
        CType(Me.grdWährung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavWaehrung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWaehrung.SuspendLayout()
        CType(Me.bsWaehrung, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnPrev.Location = New System.Drawing.Point(543, 473)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 51
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = True
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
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
        Me.btnNext.Location = New System.Drawing.Point(573, 473)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 52
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'gbSonstWaehrg
        '
        Me.gbSonstWaehrg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSonstWaehrg.Controls.Add(Me.btnEnabledStatus)
        Me.gbSonstWaehrg.Controls.Add(Me.grdWährung)
        Me.gbSonstWaehrg.Controls.Add(Me.bNavWaehrung)
        Me.gbSonstWaehrg.Location = New System.Drawing.Point(12, 12)
        Me.gbSonstWaehrg.Name = "gbSonstWaehrg"
        Me.gbSonstWaehrg.Size = New System.Drawing.Size(585, 455)
        Me.gbSonstWaehrg.TabIndex = 53
        Me.gbSonstWaehrg.TabStop = False
        Me.gbSonstWaehrg.Text = "Sonst. Währg."
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(443, 452)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 55
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'grdWährung
        '
        Me.grdWährung.AllowUserToDeleteRows = False
        Me.grdWährung.AllowUserToResizeRows = False
        Me.grdWährung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWährung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdWährung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Preis, Me.WKZ, Me.Blockieren})
        Me.grdWährung.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.grdWährung.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdWährung.Location = New System.Drawing.Point(6, 19)
        Me.grdWährung.Name = "grdWährung"
        Me.grdWährung.ReadOnly = True
        Me.grdWährung.RowHeadersWidth = 15
        Me.grdWährung.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdWährung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWährung.Size = New System.Drawing.Size(573, 400)
        Me.grdWährung.TabIndex = 53
        Me.grdWährung.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "colLinkID"
        BelletraDataGridViewDefaultColumn6.Visible = False
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "colBezeichnung"
        BelletraDataGridViewDefaultColumn7.Width = 125
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "colHyperlink"
        BelletraDataGridViewDefaultColumn8.Width = 300
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "colBtnAufruf"
        BelletraDataGridViewDefaultColumn9.Width = 46
        BelletraDataGridViewDefaultColumn10.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn10.Name = "colButtonAuswahl"
        BelletraDataGridViewDefaultColumn10.Width = 28
        BelletraDataGridViewDefaultColumn11.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn11.Name = "colButtonAuswahlFolder"
        BelletraDataGridViewDefaultColumn11.Width = 28
        Me.grdWährung.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdWährung.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.grdWährung.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.grdWährung.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.grdWährung.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.grdWährung.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.grdWährung.EvrovanDGVEditColumns = Nothing
        Me.grdWährung.EvrovanDGVRegistryKey = "ArtikelDetailsSonstWaehrung_grdWaehrung"
        Me.grdWährung.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdWährung.EvrovanDGVShowColumnsMenue = False
        Me.grdWährung.EvrovanEnableSystemContextMenu = False
        '
        'Preis
        '
        Me.Preis.DataPropertyName = "Preis"
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Preis.DefaultCellStyle = DataGridViewCellStyle3
        Me.Preis.HeaderText = "Preis"
        Me.Preis.MinimumWidth = 50
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        Me.Preis.Width = 70
        '
        'WKZ
        '
        Me.WKZ.DataPropertyName = "WKZ"
        Me.WKZ.HeaderText = "WKZ"
        Me.WKZ.MinimumWidth = 80
        Me.WKZ.Name = "WKZ"
        Me.WKZ.ReadOnly = True
        Me.WKZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WKZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.WKZ.Width = 80
        '
        'Blockieren
        '
        Me.Blockieren.DataPropertyName = "NichtÜberschreiben"
        Me.Blockieren.HeaderText = "Blockieren"
        Me.Blockieren.MinimumWidth = 70
        Me.Blockieren.Name = "Blockieren"
        Me.Blockieren.ReadOnly = True
        Me.Blockieren.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Blockieren.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Blockieren.Width = 70
        '
        'bNavWaehrung
        '
        Me.bNavWaehrung.AddNewItem = Nothing
        Me.bNavWaehrung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWaehrung.AutoSize = False
        Me.bNavWaehrung.CountItem = Me.BindingNavigatorCountItem
        Me.bNavWaehrung.CountItemFormat = "{0} Sätze"
        Me.bNavWaehrung.DeleteItem = Nothing
        Me.bNavWaehrung.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWaehrung.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWaehrung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem})
        Me.bNavWaehrung.Location = New System.Drawing.Point(6, 420)
        Me.bNavWaehrung.MoveFirstItem = Nothing
        Me.bNavWaehrung.MoveLastItem = Nothing
        Me.bNavWaehrung.MoveNextItem = Nothing
        Me.bNavWaehrung.MovePreviousItem = Nothing
        Me.bNavWaehrung.Name = "bNavWaehrung"
        Me.bNavWaehrung.PositionItem = Nothing
        Me.bNavWaehrung.Size = New System.Drawing.Size(573, 25)
        Me.bNavWaehrung.TabIndex = 54
        Me.bNavWaehrung.Text = "Terminarten"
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
        'ToolTip1
        '
        '
        'ArtikelDetailsSonstWaehrung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 509)
        Me.Controls.Add(Me.gbSonstWaehrg)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsSonstWaehrung"
        Me.Text = "ArtikelDetailsSonstWaehrung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.gbSonstWaehrg.ResumeLayout(False)
        CType(Me.grdWährung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavWaehrung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWaehrung.ResumeLayout(False)
        Me.bNavWaehrung.PerformLayout()
        CType(Me.bsWaehrung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbSonstWaehrg As System.Windows.Forms.GroupBox
    Friend WithEvents grdWährung As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavWaehrung As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsWaehrung As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WKZ As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Blockieren As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
