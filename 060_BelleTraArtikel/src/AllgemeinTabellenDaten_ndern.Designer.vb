Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AllgemeinTabellenDatenÄndern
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AllgemeinTabellenDatenÄndern))
        Me.grdVerlage = New System.Windows.Forms.DataGridView()
        Me.bNavEAN = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BelletraSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        CType(Me.grdVerlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavEAN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavEAN.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdVerlage
        '
        Me.grdVerlage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVerlage.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdVerlage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVerlage.Location = New System.Drawing.Point(12, 12)
        Me.grdVerlage.Name = "grdVerlage"
        Me.grdVerlage.Size = New System.Drawing.Size(483, 377)
        Me.grdVerlage.TabIndex = 0
        '
        'bNavEAN
        '
        Me.bNavEAN.AddNewItem = Nothing
        Me.bNavEAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavEAN.AutoSize = False
        Me.bNavEAN.CountItem = Me.BindingNavigatorCountItem
        Me.bNavEAN.CountItemFormat = "{0} Sätze"
        Me.bNavEAN.DeleteItem = Nothing
        Me.bNavEAN.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavEAN.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavEAN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem, Me.BelletraSmallToolStripButton1})
        Me.bNavEAN.Location = New System.Drawing.Point(12, 392)
        Me.bNavEAN.MoveFirstItem = Nothing
        Me.bNavEAN.MoveLastItem = Nothing
        Me.bNavEAN.MoveNextItem = Nothing
        Me.bNavEAN.MovePreviousItem = Nothing
        Me.bNavEAN.Name = "bNavEAN"
        Me.bNavEAN.PositionItem = Nothing
        Me.bNavEAN.Size = New System.Drawing.Size(483, 25)
        Me.bNavEAN.TabIndex = 19
        Me.bNavEAN.Text = "Terminarten"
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
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "BelletraSmallToolStripButton1"
        '
        'BelletraSmallToolStripButton1
        '
        Me.BelletraSmallToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BelletraSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BelletraSmallToolStripButton1.Image = CType(resources.GetObject("BelletraSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.BelletraSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BelletraSmallToolStripButton1.Name = "BelletraSmallToolStripButton1"
        Me.BelletraSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.BelletraSmallToolStripButton1.EvrovanImageKey = "Speichern"
        Me.BelletraSmallToolStripButton1.Text = "BelletraSmallToolStripButton1"
        '
        'AllgemeinTabellenDatenÄndern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 426)
        Me.Controls.Add(Me.bNavEAN)
        Me.Controls.Add(Me.grdVerlage)
        Me.Name = "ArtikelDetailsVerlagHistory"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ArtikelDetailsVerlagHistory"
        CType(Me.grdVerlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavEAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavEAN.ResumeLayout(False)
        Me.bNavEAN.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdVerlage As DataGridView
    Friend WithEvents bNavEAN As EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As EvrovanSmallToolStripButton
    Friend WithEvents BelletraSmallToolStripButton1 As EvrovanSmallToolStripButton
End Class
