<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeTypen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpVorgabeTypen))
        Me.bNavTerminarten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdTypen = New System.Windows.Forms.DataGridView()
        Me.TypId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        CType(Me.bNavTerminarten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTerminarten.SuspendLayout()
        CType(Me.grdTypen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bNavTerminarten
        '
        Me.bNavTerminarten.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavTerminarten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavTerminarten.CountItemFormat = "{0} Sätze"
        Me.bNavTerminarten.DeleteItem = Nothing
        Me.bNavTerminarten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavTerminarten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTerminarten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavTerminarten.Location = New System.Drawing.Point(0, 449)
        Me.bNavTerminarten.MoveFirstItem = Nothing
        Me.bNavTerminarten.MoveLastItem = Nothing
        Me.bNavTerminarten.MoveNextItem = Nothing
        Me.bNavTerminarten.MovePreviousItem = Nothing
        Me.bNavTerminarten.Name = "bNavTerminarten"
        Me.bNavTerminarten.PositionItem = Nothing
        Me.bNavTerminarten.Size = New System.Drawing.Size(617, 25)
        Me.bNavTerminarten.TabIndex = 3
        Me.bNavTerminarten.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(53, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'grdTypen
        '
        Me.grdTypen.AllowUserToResizeRows = False
        Me.grdTypen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTypen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTypen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TypId, Me.Bezeichnung})
        Me.grdTypen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdTypen.Location = New System.Drawing.Point(12, 22)
        Me.grdTypen.Name = "grdTypen"
        Me.grdTypen.Size = New System.Drawing.Size(593, 412)
        Me.grdTypen.TabIndex = 2
        '
        'TypId
        '
        Me.TypId.DataPropertyName = "TypId"
        Me.TypId.HeaderText = "TypId"
        Me.TypId.Name = "TypId"
        Me.TypId.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 280
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'tpVorgabeTypen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(617, 474)
        Me.Controls.Add(Me.bNavTerminarten)
        Me.Controls.Add(Me.grdTypen)
        Me.Name = "tpVorgabeTypen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.bNavTerminarten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTerminarten.ResumeLayout(False)
        Me.bNavTerminarten.PerformLayout()
        CType(Me.grdTypen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bNavTerminarten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdTypen As System.Windows.Forms.DataGridView
    Friend WithEvents TypId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
End Class
