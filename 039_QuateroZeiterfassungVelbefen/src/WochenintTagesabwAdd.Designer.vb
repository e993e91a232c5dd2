<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WochenintTagesabwAdd
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.bnErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.GridWoinTagabModelle = New Quatero.Controls.EvrovanDataGridView()
        Me.cmbMitarbeiter = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblMitarbeiter = New System.Windows.Forms.Label()
        Me.bsErgebnis = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bnErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnErgebnis.SuspendLayout()
        CType(Me.GridWoinTagabModelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bnErgebnis
        '
        Me.bnErgebnis.AddNewItem = Nothing
        Me.bnErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnErgebnis.AutoSize = False
        Me.bnErgebnis.CountItem = Me.BindingNavigatorCountItem
        Me.bnErgebnis.CountItemFormat = "{0} Sätze"
        Me.bnErgebnis.DeleteItem = Nothing
        Me.bnErgebnis.Dock = System.Windows.Forms.DockStyle.None
        Me.bnErgebnis.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnErgebnis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bnErgebnis.Location = New System.Drawing.Point(1, 321)
        Me.bnErgebnis.MoveFirstItem = Nothing
        Me.bnErgebnis.MoveLastItem = Nothing
        Me.bnErgebnis.MoveNextItem = Nothing
        Me.bnErgebnis.MovePreviousItem = Nothing
        Me.bnErgebnis.Name = "bnErgebnis"
        Me.bnErgebnis.PositionItem = Nothing
        Me.bnErgebnis.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bnErgebnis.Size = New System.Drawing.Size(659, 25)
        Me.bnErgebnis.TabIndex = 17
        Me.bnErgebnis.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(471, 349)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 24)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(563, 349)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(86, 24)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 15
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'GridWoinTagabModelle
        '
        Me.GridWoinTagabModelle.AllowUserToAddRows = False
        Me.GridWoinTagabModelle.AllowUserToDeleteRows = False
        Me.GridWoinTagabModelle.AllowUserToResizeRows = False
        Me.GridWoinTagabModelle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridWoinTagabModelle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridWoinTagabModelle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridWoinTagabModelle.Location = New System.Drawing.Point(1, 39)
        Me.GridWoinTagabModelle.Name = "GridWoinTagabModelle"
        Me.GridWoinTagabModelle.RowHeadersVisible = False
        Me.GridWoinTagabModelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridWoinTagabModelle.ShowCellToolTips = False
        Me.GridWoinTagabModelle.Size = New System.Drawing.Size(659, 279)
        Me.GridWoinTagabModelle.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Art"
        EvrovanDataGridViewDefaultColumn1.Width = 30
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Name1"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Straße"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Ort"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Datum"
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.GridWoinTagabModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.GridWoinTagabModelle.EvrovanDGVEditColumns = Nothing
        Me.GridWoinTagabModelle.EvrovanDGVEnableFilter = True
        Me.GridWoinTagabModelle.EvrovanDGVRegistryKey = "VelbefenBaustellen"
        Me.GridWoinTagabModelle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridWoinTagabModelle.EvrovanDGVStyle = True
        Me.GridWoinTagabModelle.TabIndex = 14
        '
        'cmbMitarbeiter
        '
        Me.cmbMitarbeiter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbMitarbeiter.ArrowColor = System.Drawing.Color.Black
        Me.cmbMitarbeiter.BindedControl = Nothing
        Me.cmbMitarbeiter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.cmbMitarbeiter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbMitarbeiter.ColumnNum = 1
        Me.cmbMitarbeiter.ColumnWidth = "120"
        Me.cmbMitarbeiter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbMitarbeiter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbMitarbeiter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbMitarbeiter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbMitarbeiter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbMitarbeiter.DisplayMember = "Text"
        Me.cmbMitarbeiter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMitarbeiter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbMitarbeiter.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbMitarbeiter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbMitarbeiter.DropDownWidth = 141
        Me.cmbMitarbeiter.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbMitarbeiter.GridLineHorizontal = False
        Me.cmbMitarbeiter.GridLineVertical = False
        Me.cmbMitarbeiter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbMitarbeiter.Location = New System.Drawing.Point(96, 10)
        Me.cmbMitarbeiter.ManagingFastMouseMoving = True
        Me.cmbMitarbeiter.ManagingFastMouseMovingInterval = 30
        Me.cmbMitarbeiter.Name = "cmbMitarbeiter"
        Me.cmbMitarbeiter.SelectedItem = Nothing
        Me.cmbMitarbeiter.SelectedValue = Nothing
        Me.cmbMitarbeiter.Size = New System.Drawing.Size(174, 21)
        Me.cmbMitarbeiter.TabIndex = 18
        '
        'lblMitarbeiter
        '
        Me.lblMitarbeiter.Location = New System.Drawing.Point(12, 15)
        Me.lblMitarbeiter.Name = "lblMitarbeiter"
        Me.lblMitarbeiter.Size = New System.Drawing.Size(78, 14)
        Me.lblMitarbeiter.TabIndex = 19
        Me.lblMitarbeiter.Text = "Mitarbeiter"
        Me.lblMitarbeiter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'WochenintTagesabwAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 385)
        Me.Controls.Add(Me.lblMitarbeiter)
        Me.Controls.Add(Me.cmbMitarbeiter)
        Me.Controls.Add(Me.bnErgebnis)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.GridWoinTagabModelle)
        Me.Name = "WochenintTagesabwAdd"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "WochenintTagesabwAdd"
        CType(Me.bnErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnErgebnis.ResumeLayout(False)
        Me.bnErgebnis.PerformLayout()
        CType(Me.GridWoinTagabModelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bnErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents GridWoinTagabModelle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cmbMitarbeiter As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents lblMitarbeiter As System.Windows.Forms.Label
    Friend WithEvents bsErgebnis As System.Windows.Forms.BindingSource
End Class
