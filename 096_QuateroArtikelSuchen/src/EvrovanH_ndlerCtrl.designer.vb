<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanHändlerCtrl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bNavHändler = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.tbxAnzArtikel = New System.Windows.Forms.ToolStripTextBox()
        Me.HändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerGridView()
        CType(Me.bNavHändler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavHändler.SuspendLayout()
        CType(Me.HändlerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 28)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'bNavHändler
        '
        Me.bNavHändler.AddNewItem = Nothing
        Me.bNavHändler.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavHändler.AutoSize = False
        Me.bNavHändler.CountItem = Me.ToolStripLabel1
        Me.bNavHändler.CountItemFormat = "{0} Sätze"
        Me.bNavHändler.DeleteItem = Nothing
        Me.bNavHändler.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavHändler.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavHändler.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.tbxAnzArtikel})
        Me.bNavHändler.Location = New System.Drawing.Point(4, 366)
        Me.bNavHändler.MoveFirstItem = Nothing
        Me.bNavHändler.MoveLastItem = Nothing
        Me.bNavHändler.MoveNextItem = Nothing
        Me.bNavHändler.MovePreviousItem = Nothing
        Me.bNavHändler.Name = "bNavHändler"
        Me.bNavHändler.PositionItem = Nothing
        Me.bNavHändler.Size = New System.Drawing.Size(279, 31)
        Me.bNavHändler.Stretch = True
        Me.bNavHändler.TabIndex = 26
        Me.bNavHändler.Text = "Händler"
        '
        'tbxAnzArtikel
        '
        Me.tbxAnzArtikel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tbxAnzArtikel.Enabled = False
        Me.tbxAnzArtikel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tbxAnzArtikel.Name = "tbxAnzArtikel"
        Me.tbxAnzArtikel.Size = New System.Drawing.Size(100, 31)
        Me.tbxAnzArtikel.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HändlerGrid
        '
        Me.HändlerGrid.AllowUserToAddRows = False
        Me.HändlerGrid.AllowUserToDeleteRows = False
        Me.HändlerGrid.AllowUserToResizeRows = False
        Me.HändlerGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HändlerGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HändlerGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.HändlerGrid.DatenSourceFestlegen = Quatero.Artikel.Suchen.EvrovanHändlerGridView.SourceFestlegen.Händler
        Me.HändlerGrid.HKZ = ""
        Me.HändlerGrid.LeerStarten = False
        Me.HändlerGrid.Location = New System.Drawing.Point(4, 4)
        Me.HändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.HändlerGrid.MitArtikelAnzahl = True
        Me.HändlerGrid.MultiSelect = False
        Me.HändlerGrid.Name = "HändlerGrid"
        Me.HändlerGrid.NurGelöschteErmitteln = False
        Me.HändlerGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.HändlerGrid.RowTemplate.Height = 24
        Me.HändlerGrid.Size = New System.Drawing.Size(279, 358)
        Me.HändlerGrid.EvrovanDGVColsNotInvisible = New String() {"Sortierung"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn1.Width = 50
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Name"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "KundenNummer"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn3.Width = 40
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Anzahl"
        EvrovanDataGridViewDefaultColumn4.Width = 50
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Sortierung"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn5.Width = 50
        Me.HändlerGrid.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.HändlerGrid.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.HändlerGrid.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.HändlerGrid.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.HändlerGrid.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.HändlerGrid.EvrovanDGVEditColumns = Nothing
        Me.HändlerGrid.EvrovanDGVRegistryKey = ""
        Me.HändlerGrid.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.HändlerGrid.EvrovanDGVStyle = True
        Me.HändlerGrid.TabIndex = 0
        '
        'EvrovanHändlerCtrl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.bNavHändler)
        Me.Controls.Add(Me.HändlerGrid)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "EvrovanHändlerCtrl"
        Me.Size = New System.Drawing.Size(287, 398)
        CType(Me.bNavHändler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavHändler.ResumeLayout(False)
        Me.bNavHändler.PerformLayout()
        CType(Me.HändlerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HändlerGrid As Quatero.Artikel.Suchen.EvrovanHändlerGridView
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bNavHändler As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents tbxAnzArtikel As System.Windows.Forms.ToolStripTextBox

End Class
