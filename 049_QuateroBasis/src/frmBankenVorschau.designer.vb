<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankenVorschau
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bNavBanken = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.grdBanken = New Quatero.Controls.EvrovanDataGridView()
        Me.bsBanken = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        CType(Me.bNavBanken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBanken.SuspendLayout()
        CType(Me.grdBanken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBanken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.bNavBanken)
        Me.GroupBox2.Controls.Add(Me.grdBanken)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(721, 392)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Importierte Banken"
        '
        'bNavBanken
        '
        Me.bNavBanken.AddNewItem = Nothing
        Me.bNavBanken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBanken.AutoSize = False
        Me.bNavBanken.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBanken.CountItemFormat = "{0} Sätze"
        Me.bNavBanken.DeleteItem = Nothing
        Me.bNavBanken.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBanken.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBanken.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavBanken.Location = New System.Drawing.Point(6, 358)
        Me.bNavBanken.MoveFirstItem = Nothing
        Me.bNavBanken.MoveLastItem = Nothing
        Me.bNavBanken.MoveNextItem = Nothing
        Me.bNavBanken.MovePreviousItem = Nothing
        Me.bNavBanken.Name = "bNavBanken"
        Me.bNavBanken.PositionItem = Nothing
        Me.bNavBanken.Size = New System.Drawing.Size(709, 25)
        Me.bNavBanken.TabIndex = 15
        Me.bNavBanken.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'grdBanken
        '
        Me.grdBanken.AllowUserToAddRows = False
        Me.grdBanken.AllowUserToDeleteRows = False
        Me.grdBanken.AllowUserToResizeRows = False
        Me.grdBanken.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBanken.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBanken.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBanken.Location = New System.Drawing.Point(6, 19)
        Me.grdBanken.Name = "grdBanken"
        Me.grdBanken.RowHeadersVisible = False
        Me.grdBanken.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBanken.ShowCellToolTips = False
        Me.grdBanken.Size = New System.Drawing.Size(709, 338)
        Me.grdBanken.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBanken.EvrovanDGVEditColumns = Nothing
        Me.grdBanken.EvrovanDGVRegistryKey = ""
        Me.grdBanken.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBanken.EvrovanDGVStyle = True
        Me.grdBanken.TabIndex = 0
        '
        'bsBanken
        '
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(647, 410)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(86, 23)
        Me.btnAbbrechen.TabIndex = 9
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        Me.btnAbbrechen.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(555, 410)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'frmBankenVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 437)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankenVorschau"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Banken Vorschau"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.bNavBanken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBanken.ResumeLayout(False)
        Me.bNavBanken.PerformLayout()
        CType(Me.grdBanken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBanken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bNavBanken As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grdBanken As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsBanken As System.Windows.Forms.BindingSource
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
