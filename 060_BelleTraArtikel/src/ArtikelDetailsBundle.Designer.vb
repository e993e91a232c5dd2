<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsBundle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsBundle))
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbBundle = New System.Windows.Forms.GroupBox()
        Me.bNavBundle = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmd_AddEntry = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdBundle = New Quatero.Controls.EvrovanDataGridView()
        Me.KopfArtikelident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mwst = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.VKAnteil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Leistungsart = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Internalident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsBundle = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbBundle.SuspendLayout()
        CType(Me.bNavBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBundle.SuspendLayout()
        CType(Me.grdBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBundle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnPrev.Location = New System.Drawing.Point(833, 409)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 50
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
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
        Me.btnNext.Location = New System.Drawing.Point(863, 409)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 51
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'gbBundle
        '
        Me.gbBundle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBundle.Controls.Add(Me.bNavBundle)
        Me.gbBundle.Controls.Add(Me.grdBundle)
        Me.gbBundle.Location = New System.Drawing.Point(12, 12)
        Me.gbBundle.Name = "gbBundle"
        Me.gbBundle.Size = New System.Drawing.Size(875, 391)
        Me.gbBundle.TabIndex = 52
        Me.gbBundle.TabStop = False
        Me.gbBundle.Text = "Bundle"
        '
        'bNavBundle
        '
        Me.bNavBundle.AddNewItem = Nothing
        Me.bNavBundle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBundle.AutoSize = False
        Me.bNavBundle.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBundle.CountItemFormat = "{0} Sätze"
        Me.bNavBundle.DeleteItem = Nothing
        Me.bNavBundle.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBundle.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBundle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem, Me.cmd_AddEntry})
        Me.bNavBundle.Location = New System.Drawing.Point(6, 352)
        Me.bNavBundle.MoveFirstItem = Nothing
        Me.bNavBundle.MoveLastItem = Nothing
        Me.bNavBundle.MoveNextItem = Nothing
        Me.bNavBundle.MovePreviousItem = Nothing
        Me.bNavBundle.Name = "bNavBundle"
        Me.bNavBundle.PositionItem = Nothing
        Me.bNavBundle.Size = New System.Drawing.Size(863, 25)
        Me.bNavBundle.TabIndex = 53
        Me.bNavBundle.Text = "Terminarten"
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
        'cmd_AddEntry
        '
        Me.cmd_AddEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_AddEntry.Image = CType(resources.GetObject("cmd_AddEntry.Image"), System.Drawing.Image)
        Me.cmd_AddEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_AddEntry.Name = "cmd_AddEntry"
        Me.cmd_AddEntry.Size = New System.Drawing.Size(23, 22)
        Me.cmd_AddEntry.Text = "BelletraSmallToolStripButton1"
        Me.cmd_AddEntry.EvrovanImageKey = "Plus"
        '
        'grdBundle
        '
        Me.grdBundle.AllowUserToDeleteRows = False
        Me.grdBundle.AllowUserToResizeRows = False
        Me.grdBundle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBundle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdBundle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBundle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KopfArtikelident, Me.Anzahl, Me.EAN, Me.Mwst, Me.VKAnteil, Me.Bezeichnung, Me.Leistungsart, Me.Internalident})
        Me.grdBundle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBundle.Location = New System.Drawing.Point(6, 19)
        Me.grdBundle.Name = "grdBundle"
        Me.grdBundle.RowHeadersWidth = 15
        Me.grdBundle.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBundle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBundle.Size = New System.Drawing.Size(863, 330)
        Me.grdBundle.TabIndex = 52
        Me.grdBundle.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBundle.EvrovanDGVEditColumns = Nothing
        Me.grdBundle.EvrovanDGVRegistryKey = "ArtikelDetailsBundle_grdBundle"
        Me.grdBundle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdBundle.EvrovanDGVShowColumnsMenue = False
        Me.grdBundle.EvrovanEnableSystemContextMenu = False
        '
        'KopfArtikelident
        '
        Me.KopfArtikelident.DataPropertyName = "KopfArtikelident"
        Me.KopfArtikelident.HeaderText = "KopfArtikelident"
        Me.KopfArtikelident.Name = "KopfArtikelident"
        Me.KopfArtikelident.Visible = False
        '
        'Anzahl
        '
        Me.Anzahl.DataPropertyName = "Anzahl"
        Me.Anzahl.FillWeight = 10.0!
        Me.Anzahl.HeaderText = "Anzahl"
        Me.Anzahl.Name = "Anzahl"
        '
        'EAN
        '
        Me.EAN.DataPropertyName = "EAN"
        Me.EAN.FillWeight = 20.0!
        Me.EAN.HeaderText = "EAN"
        Me.EAN.Name = "EAN"
        '
        'Mwst
        '
        Me.Mwst.DataPropertyName = "Mwst"
        Me.Mwst.FillWeight = 10.0!
        Me.Mwst.HeaderText = "Mwst"
        Me.Mwst.Name = "Mwst"
        Me.Mwst.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mwst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'VKAnteil
        '
        Me.VKAnteil.DataPropertyName = "VK"
        Me.VKAnteil.FillWeight = 20.0!
        Me.VKAnteil.HeaderText = "VKAnteil"
        Me.VKAnteil.Name = "VKAnteil"
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.FillWeight = 30.0!
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        '
        'Leistungsart
        '
        Me.Leistungsart.AutoComplete = False
        Me.Leistungsart.DataPropertyName = "Leistungsart"
        Me.Leistungsart.FillWeight = 10.0!
        Me.Leistungsart.HeaderText = "Leistungsart"
        Me.Leistungsart.Name = "Leistungsart"
        Me.Leistungsart.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Leistungsart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Internalident
        '
        Me.Internalident.DataPropertyName = "Internalident"
        Me.Internalident.HeaderText = "InternalIdent"
        Me.Internalident.Name = "Internalident"
        Me.Internalident.Visible = False
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(743, 409)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 54
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'ArtikelDetailsBundle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 445)
        Me.Controls.Add(Me.gbBundle)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsBundle"
        Me.Text = "ArtikelDetailsBundle"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.gbBundle.ResumeLayout(False)
        CType(Me.bNavBundle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBundle.ResumeLayout(False)
        Me.bNavBundle.PerformLayout()
        CType(Me.grdBundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBundle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbBundle As GroupBox
    Friend WithEvents grdBundle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavBundle As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents bsBundle As BindingSource
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnEnabledStatus As Button
    Friend WithEvents cmd_AddEntry As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents KopfArtikelident As DataGridViewTextBoxColumn
    Friend WithEvents Anzahl As DataGridViewTextBoxColumn
    Friend WithEvents EAN As DataGridViewTextBoxColumn
    Friend WithEvents Mwst As DataGridViewComboBoxColumn
    Friend WithEvents VKAnteil As DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Leistungsart As DataGridViewComboBoxColumn
    Friend WithEvents Internalident As DataGridViewTextBoxColumn
End Class
