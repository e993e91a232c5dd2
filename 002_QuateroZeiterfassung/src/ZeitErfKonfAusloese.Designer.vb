<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfAusloese
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfKonfAusloese))
        Me.grpBoxAusloese = New System.Windows.Forms.GroupBox()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.cmdAddAusloese = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BSAusloese = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdDelAusloese = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdvAusloese = New Quatero.Controls.EvrovanDataGridView()
        Me.grpBoxAusloese.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSAusloese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvAusloese, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpBoxAusloese
        '
        Me.grpBoxAusloese.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpBoxAusloese.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.grpBoxAusloese.Controls.Add(Me.grdvAusloese)
        Me.grpBoxAusloese.Location = New System.Drawing.Point(12, 12)
        Me.grpBoxAusloese.Name = "grpBoxAusloese"
        Me.grpBoxAusloese.Size = New System.Drawing.Size(714, 533)
        Me.grpBoxAusloese.TabIndex = 1
        Me.grpBoxAusloese.TabStop = False
        Me.grpBoxAusloese.Tag = "ZeitErfKonfAusloese"
        Me.grpBoxAusloese.Text = "Auslöse"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Me.cmdAddAusloese
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSAusloese
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Me.cmdDelAusloese
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.cmdAddAusloese, Me.cmdDelAusloese, Me.ToolStripSeparator1})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 508)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(702, 22)
        Me.EvrovanBindingNavigator1.TabIndex = 5
        Me.EvrovanBindingNavigator1.Tag = "ZeitErfKonfAusloese"
        '
        'cmdAddAusloese
        '
        Me.cmdAddAusloese.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddAusloese.Image = CType(resources.GetObject("cmdAddAusloese.Image"), System.Drawing.Image)
        Me.cmdAddAusloese.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddAusloese.Name = "cmdAddAusloese"
        Me.cmdAddAusloese.Size = New System.Drawing.Size(23, 19)
        Me.cmdAddAusloese.EvrovanImageKey = "Plus"
        Me.cmdAddAusloese.Tag = "ZeitErfKonfAusloese"
        Me.cmdAddAusloese.Text = "EvrovanSmallToolStripButton1"
        '
        'BSAusloese
        '
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 19)
        Me.BindingNavigatorCountItem.Tag = "ZeitErfKonfAusloese"
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'cmdDelAusloese
        '
        Me.cmdDelAusloese.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelAusloese.Image = CType(resources.GetObject("cmdDelAusloese.Image"), System.Drawing.Image)
        Me.cmdDelAusloese.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelAusloese.Name = "cmdDelAusloese"
        Me.cmdDelAusloese.Size = New System.Drawing.Size(23, 19)
        Me.cmdDelAusloese.EvrovanImageKey = "minus"
        Me.cmdDelAusloese.Tag = "ZeitErfKonfAusloese"
        Me.cmdDelAusloese.Text = "löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 22)
        Me.ToolStripSeparator1.Tag = "ZeitErfKonfAusloese"
        '
        'grdvAusloese
        '
        Me.grdvAusloese.AllowUserToAddRows = False
        Me.grdvAusloese.AllowUserToDeleteRows = False
        Me.grdvAusloese.AllowUserToResizeRows = False
        Me.grdvAusloese.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvAusloese.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdvAusloese.Location = New System.Drawing.Point(6, 19)
        Me.grdvAusloese.Name = "grdvAusloese"
        Me.grdvAusloese.RowHeadersVisible = False
        Me.grdvAusloese.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvAusloese.Size = New System.Drawing.Size(702, 486)
        Me.grdvAusloese.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvAusloese.EvrovanDGVEditColumns = Nothing
        Me.grdvAusloese.EvrovanDGVRegistryKey = ""
        Me.grdvAusloese.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdvAusloese.TabIndex = 4
        Me.grdvAusloese.Tag = "ZeitErfKonfAusloese"
        '
        'ZeitErfKonfAusloese
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(738, 557)
        Me.Controls.Add(Me.grpBoxAusloese)
        Me.Name = "ZeitErfKonfAusloese"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Text = "ZeitErfKonfAusloese"
        Me.grpBoxAusloese.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSAusloese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvAusloese, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpBoxAusloese As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents cmdAddAusloese As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents cmdDelAusloese As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents grdvAusloese As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSAusloese As System.Windows.Forms.BindingSource
End Class
