<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AZModellAdd
    Inherits Basis.Forms.EvrovanForm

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
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.GridAZModelle = New Quatero.Controls.EvrovanDataGridView()
        Me.bnAZMErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.bsAZMErgebnis = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        CType(Me.GridAZModelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bnAZMErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnAZMErgebnis.SuspendLayout()
        CType(Me.bsAZMErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnOK.TabIndex = 8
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
        Me.btnAbbrechen.TabIndex = 7
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'GridAZModelle
        '
        Me.GridAZModelle.AllowUserToAddRows = False
        Me.GridAZModelle.AllowUserToDeleteRows = False
        Me.GridAZModelle.AllowUserToResizeRows = False
        Me.GridAZModelle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridAZModelle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridAZModelle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridAZModelle.Location = New System.Drawing.Point(0, 12)
        Me.GridAZModelle.Name = "GridAZModelle"
        Me.GridAZModelle.RowHeadersVisible = False
        Me.GridAZModelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridAZModelle.ShowCellToolTips = False
        Me.GridAZModelle.Size = New System.Drawing.Size(661, 306)
        Me.GridAZModelle.EvrovanDGVColsNotInvisible = Nothing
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
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.GridAZModelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.GridAZModelle.EvrovanDGVEditColumns = Nothing
        Me.GridAZModelle.EvrovanDGVEnableFilter = True
        Me.GridAZModelle.EvrovanDGVRegistryKey = "VelbefenBaustellen"
        Me.GridAZModelle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridAZModelle.EvrovanDGVStyle = True
        Me.GridAZModelle.TabIndex = 5
        '
        'bnAZMErgebnis
        '
        Me.bnAZMErgebnis.AddNewItem = Nothing
        Me.bnAZMErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnAZMErgebnis.AutoSize = False
        Me.bnAZMErgebnis.BindingSource = Me.bsAZMErgebnis
        Me.bnAZMErgebnis.CountItem = Me.BindingNavigatorCountItem
        Me.bnAZMErgebnis.CountItemFormat = "{0} Sätze"
        Me.bnAZMErgebnis.DeleteItem = Nothing
        Me.bnAZMErgebnis.Dock = System.Windows.Forms.DockStyle.None
        Me.bnAZMErgebnis.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnAZMErgebnis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bnAZMErgebnis.Location = New System.Drawing.Point(0, 321)
        Me.bnAZMErgebnis.MoveFirstItem = Nothing
        Me.bnAZMErgebnis.MoveLastItem = Nothing
        Me.bnAZMErgebnis.MoveNextItem = Nothing
        Me.bnAZMErgebnis.MovePreviousItem = Nothing
        Me.bnAZMErgebnis.Name = "bnAZMErgebnis"
        Me.bnAZMErgebnis.PositionItem = Nothing
        Me.bnAZMErgebnis.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bnAZMErgebnis.Size = New System.Drawing.Size(661, 25)
        Me.bnAZMErgebnis.TabIndex = 13
        Me.bnAZMErgebnis.Text = "Terminarten"
        '
        'bsAZMErgebnis
        '
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'AZModellAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 385)
        Me.Controls.Add(Me.bnAZMErgebnis)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.GridAZModelle)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AZModellAdd"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Arbeitszeitmodell finden"
        CType(Me.GridAZModelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bnAZMErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnAZMErgebnis.ResumeLayout(False)
        Me.bnAZMErgebnis.PerformLayout()
        CType(Me.bsAZMErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridAZModelle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents bnAZMErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bsAZMErgebnis As System.Windows.Forms.BindingSource
End Class
