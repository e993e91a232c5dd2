<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsBonitaetsgruppen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsBonitaetsgruppen))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bNavHyperlinks = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdBonitaetsAmpel = New Quatero.Controls.EvrovanDataGridView()
        Me.Stufe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ampelfarbe = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Sperren = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsHyperlinks = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.BelletraButton1 = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.bNavHyperlinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavHyperlinks.SuspendLayout()
        CType(Me.grdBonitaetsAmpel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsHyperlinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.bNavHyperlinks)
        Me.GroupBox1.Controls.Add(Me.grdBonitaetsAmpel)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(551, 250)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bonitätsampel"
        '
        'bNavHyperlinks
        '
        Me.bNavHyperlinks.AddNewItem = Nothing
        Me.bNavHyperlinks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavHyperlinks.AutoSize = False
        Me.bNavHyperlinks.CountItem = Me.BindingNavigatorCountItem
        Me.bNavHyperlinks.CountItemFormat = "{0} Sätze"
        Me.bNavHyperlinks.DeleteItem = Nothing
        Me.bNavHyperlinks.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavHyperlinks.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavHyperlinks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem})
        Me.bNavHyperlinks.Location = New System.Drawing.Point(8, 219)
        Me.bNavHyperlinks.MoveFirstItem = Nothing
        Me.bNavHyperlinks.MoveLastItem = Nothing
        Me.bNavHyperlinks.MoveNextItem = Nothing
        Me.bNavHyperlinks.MovePreviousItem = Nothing
        Me.bNavHyperlinks.Name = "bNavHyperlinks"
        Me.bNavHyperlinks.PositionItem = Nothing
        Me.bNavHyperlinks.Size = New System.Drawing.Size(537, 25)
        Me.bNavHyperlinks.TabIndex = 3
        Me.bNavHyperlinks.Text = "Terminarten"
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
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        '
        'grdBonitaetsAmpel
        '
        Me.grdBonitaetsAmpel.AllowUserToDeleteRows = False
        Me.grdBonitaetsAmpel.AllowUserToResizeColumns = False
        Me.grdBonitaetsAmpel.AllowUserToResizeRows = False
        Me.grdBonitaetsAmpel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdBonitaetsAmpel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBonitaetsAmpel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Stufe, Me.Bezeichnung, Me.Ampelfarbe, Me.Sperren})
        Me.grdBonitaetsAmpel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBonitaetsAmpel.Location = New System.Drawing.Point(8, 20)
        Me.grdBonitaetsAmpel.Name = "grdBonitaetsAmpel"
        Me.grdBonitaetsAmpel.RowHeadersWidth = 25
        Me.grdBonitaetsAmpel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBonitaetsAmpel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBonitaetsAmpel.Size = New System.Drawing.Size(537, 201)
        Me.grdBonitaetsAmpel.TabIndex = 0
        Me.grdBonitaetsAmpel.EvrovanDGVColsNotInvisible = Nothing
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
        Me.grdBonitaetsAmpel.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdBonitaetsAmpel.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdBonitaetsAmpel.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdBonitaetsAmpel.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdBonitaetsAmpel.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdBonitaetsAmpel.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdBonitaetsAmpel.EvrovanDGVEditColumns = Nothing
        Me.grdBonitaetsAmpel.EvrovanDGVRegistryKey = "AdrDetailsHyperlinks_grdHyperlinks"
        Me.grdBonitaetsAmpel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdBonitaetsAmpel.EvrovanDGVShowColumnsMenue = False
        Me.grdBonitaetsAmpel.EvrovanEnableSystemContextMenu = False
        '
        'Stufe
        '
        Me.Stufe.DataPropertyName = "Stufe"
        Me.Stufe.HeaderText = "Stufe"
        Me.Stufe.MinimumWidth = 30
        Me.Stufe.Name = "Stufe"
        Me.Stufe.Width = 57
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.MinimumWidth = 200
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 300
        '
        'Ampelfarbe
        '
        Me.Ampelfarbe.DataPropertyName = "Ampelfarbe"
        Me.Ampelfarbe.HeaderText = "Ampelfarbe"
        Me.Ampelfarbe.Items.AddRange(New Object() {"1", "2", "3"})
        Me.Ampelfarbe.MinimumWidth = 100
        Me.Ampelfarbe.Name = "Ampelfarbe"
        '
        'Sperren
        '
        Me.Sperren.DataPropertyName = "Sperren"
        Me.Sperren.HeaderText = "Sperren"
        Me.Sperren.MinimumWidth = 50
        Me.Sperren.Name = "Sperren"
        Me.Sperren.Width = 50
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(5, 256)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 4
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.BackColor = System.Drawing.Color.White
        Me.btnSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpeichern.ForeColor = System.Drawing.Color.Black
        Me.btnSpeichern.Image = CType(resources.GetObject("btnSpeichern.Image"), System.Drawing.Image)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(447, 255)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(109, 24)
        Me.btnSpeichern.TabIndex = 6
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnSpeichern, "Änderungen am Profil speichern")
        Me.btnSpeichern.UseVisualStyleBackColor = False
        Me.btnSpeichern.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnSpeichern.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnSpeichern.Belletra_BorderRadius = 0
        Me.btnSpeichern.Belletra_BorderSize = 1
        Me.btnSpeichern.Belletra_UseCustomFlatDesign = False
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = "Speichern"
        '
        'BelletraButton1
        '
        Me.BelletraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraButton1.BackColor = System.Drawing.Color.White
        Me.BelletraButton1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BelletraButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.BelletraButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BelletraButton1.ForeColor = System.Drawing.Color.Black
        Me.BelletraButton1.Image = CType(resources.GetObject("BelletraButton1.Image"), System.Drawing.Image)
        Me.BelletraButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BelletraButton1.Location = New System.Drawing.Point(332, 255)
        Me.BelletraButton1.Name = "BelletraButton1"
        Me.BelletraButton1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.BelletraButton1.Size = New System.Drawing.Size(109, 24)
        Me.BelletraButton1.TabIndex = 7
        Me.BelletraButton1.Text = "&Abbrechen"
        Me.BelletraButton1.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.BelletraButton1, "Änderungen am Profil speichern")
        Me.BelletraButton1.UseVisualStyleBackColor = False
        Me.BelletraButton1.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.BelletraButton1.Belletra_BorderColor = System.Drawing.Color.Black
        Me.BelletraButton1.Belletra_BorderRadius = 0
        Me.BelletraButton1.Belletra_BorderSize = 1
        Me.BelletraButton1.Belletra_UseCustomFlatDesign = False
        Me.BelletraButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BelletraButton1.EvrovanClickOnEnter = False
        Me.BelletraButton1.EvrovanImageKey = "Abbrechen"
        '
        'AdrDetailsBonitaetsgruppen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(568, 291)
        Me.Controls.Add(Me.BelletraButton1)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsBonitaetsgruppen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.bNavHyperlinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavHyperlinks.ResumeLayout(False)
        Me.bNavHyperlinks.PerformLayout()
        CType(Me.grdBonitaetsAmpel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsHyperlinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdBonitaetsAmpel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavHyperlinks As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsHyperlinks As System.Windows.Forms.BindingSource
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents Stufe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ampelfarbe As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Sperren As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BelletraButton1 As Quatero.Controls.EvrovanButton
End Class
