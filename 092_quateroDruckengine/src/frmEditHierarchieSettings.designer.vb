<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditHierarchieSettings
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditHierarchieSettings))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.cmdGruppierteAnzeige = New Quatero.Controls.EvrovanButton()
        Me.cmdSortierteAnzeige = New Quatero.Controls.EvrovanButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.EditGrid = New System.Windows.Forms.DataGridView()
        Me.Bild = New evrovanDataGridViewPictureColumn()
        Me.Bez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InfoText = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.EvrovanDataGridViewPictureColumn1 = New evrovanDataGridViewPictureColumn()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenMenü = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.EditGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.BearbeitenMenü.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.cmdGruppierteAnzeige)
        Me.SplitContainer.Panel1.Controls.Add(Me.cmdSortierteAnzeige)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer.Size = New System.Drawing.Size(727, 465)
        Me.SplitContainer.SplitterDistance = 27
        Me.SplitContainer.TabIndex = 0
        '
        'cmdGruppierteAnzeige
        '
        Me.cmdGruppierteAnzeige.Image = CType(resources.GetObject("cmdGruppierteAnzeige.Image"), System.Drawing.Image)
        Me.cmdGruppierteAnzeige.Location = New System.Drawing.Point(12, 3)
        Me.cmdGruppierteAnzeige.Name = "cmdGruppierteAnzeige"
        Me.cmdGruppierteAnzeige.Size = New System.Drawing.Size(26, 24)
        Me.cmdGruppierteAnzeige.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdGruppierteAnzeige.EvrovanClickOnEnter = False
        Me.cmdGruppierteAnzeige.EvrovanImageKey = "GruppierteAnsicht"
        Me.cmdGruppierteAnzeige.TabIndex = 1
        Me.cmdGruppierteAnzeige.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdGruppierteAnzeige.UseVisualStyleBackColor = True
        '
        'cmdSortierteAnzeige
        '
        Me.cmdSortierteAnzeige.Image = CType(resources.GetObject("cmdSortierteAnzeige.Image"), System.Drawing.Image)
        Me.cmdSortierteAnzeige.Location = New System.Drawing.Point(44, 3)
        Me.cmdSortierteAnzeige.Name = "cmdSortierteAnzeige"
        Me.cmdSortierteAnzeige.Size = New System.Drawing.Size(26, 24)
        Me.cmdSortierteAnzeige.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdSortierteAnzeige.EvrovanClickOnEnter = False
        Me.cmdSortierteAnzeige.EvrovanImageKey = "SortAufsteigend"
        Me.cmdSortierteAnzeige.TabIndex = 0
        Me.cmdSortierteAnzeige.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSortierteAnzeige.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.EditGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.InfoText)
        Me.SplitContainer1.Size = New System.Drawing.Size(727, 434)
        Me.SplitContainer1.SplitterDistance = 339
        Me.SplitContainer1.TabIndex = 1
        '
        'EditGrid
        '
        Me.EditGrid.AllowUserToAddRows = False
        Me.EditGrid.AllowUserToDeleteRows = False
        Me.EditGrid.BackgroundColor = System.Drawing.Color.White
        Me.EditGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.EditGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EditGrid.ColumnHeadersVisible = False
        Me.EditGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bild, Me.Bez, Me.Wert})
        Me.EditGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditGrid.EnableHeadersVisualStyles = False
        Me.EditGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.EditGrid.Location = New System.Drawing.Point(0, 0)
        Me.EditGrid.MultiSelect = False
        Me.EditGrid.Name = "EditGrid"
        Me.EditGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.EditGrid.RowHeadersVisible = False
        Me.EditGrid.RowTemplate.Height = 20
        Me.EditGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EditGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.EditGrid.Size = New System.Drawing.Size(727, 339)
        Me.EditGrid.StandardTab = True
        Me.EditGrid.TabIndex = 0
        '
        'Bild
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.NullValue = """"""
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bild.DefaultCellStyle = DataGridViewCellStyle1
        Me.Bild.HeaderText = "Bild"
        Me.Bild.MinimumWidth = 16
        Me.Bild.Name = "Bild"
        Me.Bild.ReadOnly = True
        Me.Bild.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bild.Width = 16
        '
        'Bez
        '
        Me.Bez.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Bez.HeaderText = "Bez"
        Me.Bez.Name = "Bez"
        Me.Bez.ReadOnly = True
        '
        'Wert
        '
        Me.Wert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Wert.DefaultCellStyle = DataGridViewCellStyle2
        Me.Wert.HeaderText = "Wert"
        Me.Wert.Name = "Wert"
        '
        'InfoText
        '
        Me.InfoText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoText.Location = New System.Drawing.Point(0, 0)
        Me.InfoText.Multiline = True
        Me.InfoText.Name = "InfoText"
        Me.InfoText.ReadOnly = True
        Me.InfoText.Size = New System.Drawing.Size(727, 91)
        Me.InfoText.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Blatt")
        Me.ImageList1.Images.SetKeyName(1, "Blatt2")
        Me.ImageList1.Images.SetKeyName(2, "HAuf")
        Me.ImageList1.Images.SetKeyName(3, "HZu")
        Me.ImageList1.Images.SetKeyName(4, "HAufK")
        Me.ImageList1.Images.SetKeyName(5, "HZuK")
        Me.ImageList1.Images.SetKeyName(6, "HAufK2")
        Me.ImageList1.Images.SetKeyName(7, "HZuK2")
        '
        'EvrovanDataGridViewPictureColumn1
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.EvrovanDataGridViewPictureColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.EvrovanDataGridViewPictureColumn1.HeaderText = "Bild"
        Me.EvrovanDataGridViewPictureColumn1.MinimumWidth = 16
        Me.EvrovanDataGridViewPictureColumn1.Name = "EvrovanDataGridViewPictureColumn1"
        Me.EvrovanDataGridViewPictureColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EvrovanDataGridViewPictureColumn1.Width = 16
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(727, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenMenü
        '
        Me.BearbeitenMenü.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnlegenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.BearbeitenMenü.Name = "BearbeitenMenü"
        Me.BearbeitenMenü.Size = New System.Drawing.Size(122, 70)
        '
        'AnlegenToolStripMenuItem
        '
        Me.AnlegenToolStripMenuItem.Name = "AnlegenToolStripMenuItem"
        Me.AnlegenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.AnlegenToolStripMenuItem.Text = "Anlegen"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'frmEditHierarchieSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 489)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmEditHierarchieSettings"
        Me.Text = "Form1"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.EditGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.BearbeitenMenü.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents EditGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents EvrovanDataGridViewPictureColumn1 As evrovanDataGridViewPictureColumn
    Friend WithEvents Bild As evrovanDataGridViewPictureColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents InfoText As System.Windows.Forms.TextBox
    Friend WithEvents cmdSortierteAnzeige As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdGruppierteAnzeige As Quatero.Controls.EvrovanButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BearbeitenMenü As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
