<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KTErteiltDurch
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KTErteiltDurch))
        Me.gbErteiltDurch = New System.Windows.Forms.GroupBox()
        Me.BNErteiltDurch = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSErteiltDurch = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdDeleteErteiltDurch = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAddErteiltDurch = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdvErteiltDurch = New Quatero.Controls.EvrovanDataGridView()
        Me.Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbErteiltDurch.SuspendLayout()
        CType(Me.BNErteiltDurch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BNErteiltDurch.SuspendLayout()
        CType(Me.BSErteiltDurch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvErteiltDurch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbErteiltDurch
        '
        Me.gbErteiltDurch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbErteiltDurch.Controls.Add(Me.BNErteiltDurch)
        Me.gbErteiltDurch.Controls.Add(Me.grdvErteiltDurch)
        Me.gbErteiltDurch.Location = New System.Drawing.Point(12, 12)
        Me.gbErteiltDurch.Name = "gbErteiltDurch"
        Me.gbErteiltDurch.Size = New System.Drawing.Size(809, 545)
        Me.gbErteiltDurch.TabIndex = 0
        Me.gbErteiltDurch.TabStop = False
        Me.gbErteiltDurch.Text = "Erteilt durch ..."
        '
        'BNErteiltDurch
        '
        Me.BNErteiltDurch.AddNewItem = Me.cmdAddErteiltDurch
        Me.BNErteiltDurch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNErteiltDurch.AutoSize = False
        Me.BNErteiltDurch.BindingSource = Me.BSErteiltDurch
        Me.BNErteiltDurch.CountItem = Me.BindingNavigatorCountItem
        Me.BNErteiltDurch.CountItemFormat = "{0} Sätze"
        Me.BNErteiltDurch.DeleteItem = Me.cmdDeleteErteiltDurch
        Me.BNErteiltDurch.Dock = System.Windows.Forms.DockStyle.None
        Me.BNErteiltDurch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BNErteiltDurch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.cmdAddErteiltDurch, Me.cmdDeleteErteiltDurch})
        Me.BNErteiltDurch.Location = New System.Drawing.Point(6, 517)
        Me.BNErteiltDurch.MoveFirstItem = Nothing
        Me.BNErteiltDurch.MoveLastItem = Nothing
        Me.BNErteiltDurch.MoveNextItem = Nothing
        Me.BNErteiltDurch.MovePreviousItem = Nothing
        Me.BNErteiltDurch.Name = "BNErteiltDurch"
        Me.BNErteiltDurch.PositionItem = Nothing
        Me.BNErteiltDurch.Size = New System.Drawing.Size(800, 25)
        Me.BNErteiltDurch.TabIndex = 4
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        '
        'cmdDeleteErteiltDurch
        '
        Me.cmdDeleteErteiltDurch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDeleteErteiltDurch.Image = CType(resources.GetObject("cmdDeleteErteiltDurch.Image"), System.Drawing.Image)
        Me.cmdDeleteErteiltDurch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteErteiltDurch.Name = "cmdDeleteErteiltDurch"
        Me.cmdDeleteErteiltDurch.Size = New System.Drawing.Size(23, 22)
        Me.cmdDeleteErteiltDurch.EvrovanImageKey = "Minus"
        Me.cmdDeleteErteiltDurch.Text = "EvrovanSmallToolStripButton2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAddErteiltDurch
        '
        Me.cmdAddErteiltDurch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddErteiltDurch.Image = CType(resources.GetObject("cmdAddErteiltDurch.Image"), System.Drawing.Image)
        Me.cmdAddErteiltDurch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddErteiltDurch.Name = "cmdAddErteiltDurch"
        Me.cmdAddErteiltDurch.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddErteiltDurch.EvrovanImageKey = "Plus"
        Me.cmdAddErteiltDurch.Text = "EvrovanSmallToolStripButton1"
        '
        'grdvErteiltDurch
        '
        Me.grdvErteiltDurch.AllowUserToAddRows = False
        Me.grdvErteiltDurch.AllowUserToDeleteRows = False
        Me.grdvErteiltDurch.AllowUserToResizeRows = False
        Me.grdvErteiltDurch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvErteiltDurch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Name})
        Me.grdvErteiltDurch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdvErteiltDurch.Location = New System.Drawing.Point(6, 19)
        Me.grdvErteiltDurch.Name = "grdvErteiltDurch"
        Me.grdvErteiltDurch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvErteiltDurch.Size = New System.Drawing.Size(797, 495)
        Me.grdvErteiltDurch.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvErteiltDurch.EvrovanDGVEditColumns = Nothing
        Me.grdvErteiltDurch.EvrovanDGVRegistryKey = "AuAnVorgabeStatusDGV"
        Me.grdvErteiltDurch.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdvErteiltDurch.TabIndex = 3
        '
        'Name
        '
        Me.Name.DataPropertyName = "Name"
        Me.Name.HeaderText = "Name"
        Me.Name.Name = "Name"
        '
        'KTErteiltDurch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(833, 569)
        Me.Controls.Add(Me.gbErteiltDurch)
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -6
        Me.Text = "KTErteiltDurch"
        Me.gbErteiltDurch.ResumeLayout(False)
        CType(Me.BNErteiltDurch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BNErteiltDurch.ResumeLayout(False)
        Me.BNErteiltDurch.PerformLayout()
        CType(Me.BSErteiltDurch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvErteiltDurch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbErteiltDurch As System.Windows.Forms.GroupBox
    Friend WithEvents grdvErteiltDurch As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BNErteiltDurch As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents cmdAddErteiltDurch As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdDeleteErteiltDurch As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSErteiltDurch As System.Windows.Forms.BindingSource
    Friend WithEvents Name As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
