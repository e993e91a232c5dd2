<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeFavoriten
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDVorgabeFavoriten))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bNavFavoriten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnZeileLöschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdFavoriten = New Quatero.Controls.EvrovanDataGridView()
        Me.cmbAnlage = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbZeile = New Quatero.Controls.EvrovanComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bsFavoriten = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.bNavFavoriten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavFavoriten.SuspendLayout()
        CType(Me.grdFavoriten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsFavoriten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.bNavFavoriten)
        Me.GroupBox1.Controls.Add(Me.grdFavoriten)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(537, 262)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Favoriten"
        '
        'bNavFavoriten
        '
        Me.bNavFavoriten.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.bNavFavoriten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavFavoriten.AutoSize = False
        Me.bNavFavoriten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavFavoriten.CountItemFormat = "{0} Sätze"
        Me.bNavFavoriten.DeleteItem = Nothing
        Me.bNavFavoriten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavFavoriten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavFavoriten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.EvrovanSmallToolStripButton1, Me.btnZeileLöschen})
        Me.bNavFavoriten.Location = New System.Drawing.Point(7, 228)
        Me.bNavFavoriten.MoveFirstItem = Nothing
        Me.bNavFavoriten.MoveLastItem = Nothing
        Me.bNavFavoriten.MoveNextItem = Nothing
        Me.bNavFavoriten.MovePreviousItem = Nothing
        Me.bNavFavoriten.Name = "bNavFavoriten"
        Me.bNavFavoriten.PositionItem = Nothing
        Me.bNavFavoriten.Size = New System.Drawing.Size(524, 25)
        Me.bNavFavoriten.TabIndex = 13
        Me.bNavFavoriten.Text = "EvrovanBindingNavigator1"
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
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnZeileLöschen
        '
        Me.btnZeileLöschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZeileLöschen.Image = CType(resources.GetObject("btnZeileLöschen.Image"), System.Drawing.Image)
        Me.btnZeileLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZeileLöschen.Name = "btnZeileLöschen"
        Me.btnZeileLöschen.Size = New System.Drawing.Size(23, 22)
        Me.btnZeileLöschen.EvrovanImageKey = "Minus"
        Me.btnZeileLöschen.Text = "Zeile löschen"
        '
        'grdFavoriten
        '
        Me.grdFavoriten.AllowUserToAddRows = False
        Me.grdFavoriten.AllowUserToDeleteRows = False
        Me.grdFavoriten.AllowUserToResizeRows = False
        Me.grdFavoriten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFavoriten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFavoriten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFavoriten.Location = New System.Drawing.Point(7, 19)
        Me.grdFavoriten.MultiSelect = False
        Me.grdFavoriten.Name = "grdFavoriten"
        Me.grdFavoriten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdFavoriten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFavoriten.ShowCellToolTips = False
        Me.grdFavoriten.Size = New System.Drawing.Size(524, 207)
        Me.grdFavoriten.EvrovanAllowUsersToSortColumns = False
        Me.grdFavoriten.EvrovanDGVColsNotInvisible = New String() {"ID", "AnlageID"}
        Me.grdFavoriten.EvrovanDGVEditColumns = Nothing
        Me.grdFavoriten.EvrovanDGVRegistryKey = ""
        Me.grdFavoriten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdFavoriten.EvrovanDGVStyle = True
        Me.grdFavoriten.TabIndex = 12
        '
        'cmbAnlage
        '
        Me.cmbAnlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnlage.FormattingEnabled = True
        Me.cmbAnlage.Location = New System.Drawing.Point(72, 12)
        Me.cmbAnlage.Name = "cmbAnlage"
        Me.cmbAnlage.Size = New System.Drawing.Size(190, 21)
        Me.cmbAnlage.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 23)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Anlage"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbZeile
        '
        Me.cmbZeile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZeile.FormattingEnabled = True
        Me.cmbZeile.Location = New System.Drawing.Point(72, 42)
        Me.cmbZeile.Name = "cmbZeile"
        Me.cmbZeile.Size = New System.Drawing.Size(190, 21)
        Me.cmbZeile.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Zeile"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KDVorgabeFavoriten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 356)
        Me.Controls.Add(Me.cmbZeile)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAnlage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDVorgabeFavoriten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "KDVorgabeFavoriten"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.bNavFavoriten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavFavoriten.ResumeLayout(False)
        Me.bNavFavoriten.PerformLayout()
        CType(Me.grdFavoriten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsFavoriten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbAnlage As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbZeile As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bNavFavoriten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnZeileLöschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grdFavoriten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsFavoriten As System.Windows.Forms.BindingSource
End Class
