<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeBrennstoffe
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDVorgabeBrennstoffe))
        Me.bsBrennstoffe = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpBrennstoffe = New System.Windows.Forms.GroupBox()
        Me.bNavBrennstoffe = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.btnDeleteBrennstoff = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdBrennstoffe = New Quatero.Controls.EvrovanDataGridView()
        CType(Me.bsBrennstoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBrennstoffe.SuspendLayout()
        CType(Me.bNavBrennstoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBrennstoffe.SuspendLayout()
        CType(Me.grdBrennstoffe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpBrennstoffe
        '
        Me.grpBrennstoffe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpBrennstoffe.Controls.Add(Me.bNavBrennstoffe)
        Me.grpBrennstoffe.Controls.Add(Me.grdBrennstoffe)
        Me.grpBrennstoffe.Location = New System.Drawing.Point(12, 12)
        Me.grpBrennstoffe.Name = "grpBrennstoffe"
        Me.grpBrennstoffe.Size = New System.Drawing.Size(685, 483)
        Me.grpBrennstoffe.TabIndex = 3
        Me.grpBrennstoffe.TabStop = False
        Me.grpBrennstoffe.Text = "Brennstoffe"
        '
        'bNavBrennstoffe
        '
        Me.bNavBrennstoffe.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.bNavBrennstoffe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBrennstoffe.AutoSize = False
        Me.bNavBrennstoffe.BindingSource = Me.bsBrennstoffe
        Me.bNavBrennstoffe.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBrennstoffe.CountItemFormat = "{0} Sätze"
        Me.bNavBrennstoffe.DeleteItem = Me.btnDeleteBrennstoff
        Me.bNavBrennstoffe.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBrennstoffe.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBrennstoffe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.EvrovanSmallToolStripButton1, Me.btnDeleteBrennstoff})
        Me.bNavBrennstoffe.Location = New System.Drawing.Point(6, 448)
        Me.bNavBrennstoffe.MoveFirstItem = Nothing
        Me.bNavBrennstoffe.MoveLastItem = Nothing
        Me.bNavBrennstoffe.MoveNextItem = Nothing
        Me.bNavBrennstoffe.MovePreviousItem = Nothing
        Me.bNavBrennstoffe.Name = "bNavBrennstoffe"
        Me.bNavBrennstoffe.PositionItem = Nothing
        Me.bNavBrennstoffe.Size = New System.Drawing.Size(673, 25)
        Me.bNavBrennstoffe.TabIndex = 9
        Me.bNavBrennstoffe.Text = "EvrovanBindingNavigator1"
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Plus"
        Me.EvrovanSmallToolStripButton1.Text = "Zeile anlegen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'btnDeleteBrennstoff
        '
        Me.btnDeleteBrennstoff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDeleteBrennstoff.Image = CType(resources.GetObject("btnDeleteBrennstoff.Image"), System.Drawing.Image)
        Me.btnDeleteBrennstoff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDeleteBrennstoff.Name = "btnDeleteBrennstoff"
        Me.btnDeleteBrennstoff.Size = New System.Drawing.Size(23, 22)
        Me.btnDeleteBrennstoff.EvrovanImageKey = "Minus"
        Me.btnDeleteBrennstoff.Text = "Zeile löschen"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'grdBrennstoffe
        '
        Me.grdBrennstoffe.AllowUserToAddRows = False
        Me.grdBrennstoffe.AllowUserToDeleteRows = False
        Me.grdBrennstoffe.AllowUserToResizeRows = False
        Me.grdBrennstoffe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdBrennstoffe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBrennstoffe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBrennstoffe.Location = New System.Drawing.Point(6, 19)
        Me.grdBrennstoffe.Name = "grdBrennstoffe"
        Me.grdBrennstoffe.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBrennstoffe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBrennstoffe.ShowCellToolTips = False
        Me.grdBrennstoffe.Size = New System.Drawing.Size(673, 426)
        Me.grdBrennstoffe.EvrovanAllowUsersToSortColumns = False
        Me.grdBrennstoffe.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBrennstoffe.EvrovanDGVEditColumns = Nothing
        Me.grdBrennstoffe.EvrovanDGVRegistryKey = "KDVorgabeBrennstoffe_grdBrennstoffe"
        Me.grdBrennstoffe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBrennstoffe.EvrovanDGVStyle = True
        Me.grdBrennstoffe.TabIndex = 3
        '
        'KDVorgabeBrennstoffe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(709, 507)
        Me.Controls.Add(Me.grpBrennstoffe)
        Me.Name = "KDVorgabeBrennstoffe"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.bsBrennstoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBrennstoffe.ResumeLayout(False)
        CType(Me.bNavBrennstoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBrennstoffe.ResumeLayout(False)
        Me.bNavBrennstoffe.PerformLayout()
        CType(Me.grdBrennstoffe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bsBrennstoffe As System.Windows.Forms.BindingSource
    Friend WithEvents grpBrennstoffe As System.Windows.Forms.GroupBox
    Friend WithEvents grdBrennstoffe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavBrennstoffe As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnDeleteBrennstoff As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
