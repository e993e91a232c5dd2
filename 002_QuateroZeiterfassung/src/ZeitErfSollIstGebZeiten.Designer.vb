<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfSollIstGebZeiten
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
        Me.gbGebZeiten = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSDaten = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.dgvGebZeiten = New Quatero.Controls.EvrovanDataGridView()
        Me.gbGebZeiten.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvGebZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbGebZeiten
        '
        Me.gbGebZeiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGebZeiten.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.gbGebZeiten.Controls.Add(Me.dgvGebZeiten)
        Me.gbGebZeiten.Location = New System.Drawing.Point(1, 12)
        Me.gbGebZeiten.Name = "gbGebZeiten"
        Me.gbGebZeiten.Size = New System.Drawing.Size(963, 493)
        Me.gbGebZeiten.EvrovanScalingEnabled = True
        Me.gbGebZeiten.TabIndex = 2
        Me.gbGebZeiten.TabStop = False
        Me.gbGebZeiten.Text = "gebuchte Zeiten:"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSDaten
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 465)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(951, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 2
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BSDaten
        '
        Me.BSDaten.AllowNew = False
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'dgvGebZeiten
        '
        Me.dgvGebZeiten.AllowUserToAddRows = False
        Me.dgvGebZeiten.AllowUserToDeleteRows = False
        Me.dgvGebZeiten.AllowUserToOrderColumns = True
        Me.dgvGebZeiten.AllowUserToResizeRows = False
        Me.dgvGebZeiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvGebZeiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvGebZeiten.DataSource = Me.BSDaten
        Me.dgvGebZeiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvGebZeiten.Location = New System.Drawing.Point(6, 19)
        Me.dgvGebZeiten.Name = "dgvGebZeiten"
        Me.dgvGebZeiten.RowHeadersVisible = False
        Me.dgvGebZeiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGebZeiten.ShowCellToolTips = False
        Me.dgvGebZeiten.Size = New System.Drawing.Size(951, 443)
        Me.dgvGebZeiten.EvrovanDGVColsNotInvisible = Nothing
        Me.dgvGebZeiten.EvrovanDGVEditColumns = Nothing
        Me.dgvGebZeiten.EvrovanDGVRegistryKey = "EvrovanForm_GridSollIstGebZeiten"
        Me.dgvGebZeiten.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.dgvGebZeiten.EvrovanDGVStyle = True
        Me.dgvGebZeiten.TabIndex = 0
        '
        'ZeitErfSollIstGebZeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(976, 517)
        Me.Controls.Add(Me.gbGebZeiten)
        Me.Name = "ZeitErfSollIstGebZeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 9
        Me.Text = "ZeitErfSollIstGebZeiten"
        Me.gbGebZeiten.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvGebZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbGebZeiten As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents dgvGebZeiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSDaten As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
End Class
