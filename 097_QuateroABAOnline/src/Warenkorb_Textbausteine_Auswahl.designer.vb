<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_Textbausteine_Auswahl
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_Textbausteine_Auswahl))
        Me.grdTextbausteine = New Quatero.Controls.EvrovanDataGridView()
        Me.col_Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Kuerzel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Text = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnÜbernehmen = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.BSTextbausteine = New System.Windows.Forms.BindingSource(Me.components)
        Me.bNavTextBausteine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.grdTextbausteine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSTextbausteine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavTextBausteine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTextBausteine.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdTextbausteine
        '
        Me.grdTextbausteine.AllowUserToAddRows = False
        Me.grdTextbausteine.AllowUserToDeleteRows = False
        Me.grdTextbausteine.AllowUserToResizeRows = False
        Me.grdTextbausteine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdTextbausteine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdTextbausteine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Nummer, Me.col_Kuerzel, Me.col_Bezeichnung, Me.col_Text})
        Me.grdTextbausteine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdTextbausteine.Location = New System.Drawing.Point(2, 2)
        Me.grdTextbausteine.Name = "grdTextbausteine"
        Me.grdTextbausteine.RowHeadersVisible = False
        Me.grdTextbausteine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTextbausteine.ShowCellToolTips = False
        Me.grdTextbausteine.Size = New System.Drawing.Size(578, 288)
        Me.grdTextbausteine.EvrovanDGVColsNotInvisible = Nothing
        Me.grdTextbausteine.EvrovanDGVEditColumns = Nothing
        Me.grdTextbausteine.EvrovanDGVRegistryKey = ""
        Me.grdTextbausteine.EvrovanDGVSaveOption = CType(4, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdTextbausteine.EvrovanDGVStyle = True
        Me.grdTextbausteine.TabIndex = 0
        '
        'col_Nummer
        '
        Me.col_Nummer.DataPropertyName = "Nummer"
        Me.col_Nummer.HeaderText = "Nummer"
        Me.col_Nummer.Name = "col_Nummer"
        '
        'col_Kuerzel
        '
        Me.col_Kuerzel.DataPropertyName = "Kuerzel"
        Me.col_Kuerzel.HeaderText = "Kürzel"
        Me.col_Kuerzel.Name = "col_Kuerzel"
        '
        'col_Bezeichnung
        '
        Me.col_Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.col_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_Bezeichnung.Name = "col_Bezeichnung"
        Me.col_Bezeichnung.Width = 200
        '
        'col_Text
        '
        Me.col_Text.DataPropertyName = "Text"
        Me.col_Text.HeaderText = "Text"
        Me.col_Text.Name = "col_Text"
        Me.col_Text.Width = 600
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnÜbernehmen.Location = New System.Drawing.Point(367, 322)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(105, 32)
        Me.btnÜbernehmen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnÜbernehmen.EvrovanClickOnEnter = False
        Me.btnÜbernehmen.EvrovanImageKey = "OK"
        Me.btnÜbernehmen.TabIndex = 76
        Me.btnÜbernehmen.Text = "Übernehmen"
        Me.btnÜbernehmen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnÜbernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(478, 322)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = ""
        Me.btnAbbrechen.TabIndex = 75
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'bNavTextBausteine
        '
        Me.bNavTextBausteine.AddNewItem = Nothing
        Me.bNavTextBausteine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavTextBausteine.AutoSize = False
        Me.bNavTextBausteine.CountItem = Me.ToolStripLabel2
        Me.bNavTextBausteine.CountItemFormat = "{0} Sätze"
        Me.bNavTextBausteine.DeleteItem = Nothing
        Me.bNavTextBausteine.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavTextBausteine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTextBausteine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.ToolStripLabel2})
        Me.bNavTextBausteine.Location = New System.Drawing.Point(5, 293)
        Me.bNavTextBausteine.MoveFirstItem = Nothing
        Me.bNavTextBausteine.MoveLastItem = Nothing
        Me.bNavTextBausteine.MoveNextItem = Nothing
        Me.bNavTextBausteine.MovePreviousItem = Nothing
        Me.bNavTextBausteine.Name = "bNavTextBausteine"
        Me.bNavTextBausteine.PositionItem = Nothing
        Me.bNavTextBausteine.Size = New System.Drawing.Size(578, 26)
        Me.bNavTextBausteine.TabIndex = 77
        Me.bNavTextBausteine.Text = "Terminarten"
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
        'Warenkorb_Textbausteine_Auswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 361)
        Me.Controls.Add(Me.bNavTextBausteine)
        Me.Controls.Add(Me.btnÜbernehmen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.grdTextbausteine)
        Me.Name = "Warenkorb_Textbausteine_Auswahl"
        Me.Text = "Warenkorb_Textbausteine_Auswahl"
        CType(Me.grdTextbausteine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSTextbausteine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavTextBausteine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTextBausteine.ResumeLayout(False)
        Me.bNavTextBausteine.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdTextbausteine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnÜbernehmen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents col_Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Kuerzel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Text As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BSTextbausteine As System.Windows.Forms.BindingSource
    Friend WithEvents bNavTextBausteine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
