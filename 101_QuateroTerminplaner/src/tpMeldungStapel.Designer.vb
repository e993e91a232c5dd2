<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpMeldungStapel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpMeldungStapel))
        Me.grdTermine = New Quatero.Controls.EvrovanDataGridView()
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnGelesen = New System.Windows.Forms.ToolStripButton()
        Me.btnAlleGelesen = New System.Windows.Forms.ToolStripButton()
        Me.btnErneut = New System.Windows.Forms.ToolStripSplitButton()
        Me.In5MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In10MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In15MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In30MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InEinerStundeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In2StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In4StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In6StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In12StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In24StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.btnKalender = New System.Windows.Forms.ToolStripButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblEnde = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.lblBeginn = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblKundenName = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.lblKundenNr = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        CType(Me.grdTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menue.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdTermine
        '
        Me.grdTermine.AllowUserToAddRows = False
        Me.grdTermine.AllowUserToDeleteRows = False
        Me.grdTermine.AllowUserToResizeRows = False
        Me.grdTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTermine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdTermine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdTermine.Location = New System.Drawing.Point(12, 70)
        Me.grdTermine.MultiSelect = False
        Me.grdTermine.Name = "grdTermine"
        Me.grdTermine.RowHeadersVisible = False
        Me.grdTermine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTermine.ShowCellToolTips = False
        Me.grdTermine.Size = New System.Drawing.Size(596, 183)
        Me.grdTermine.EvrovanDGVColsNotInvisible = Nothing
        Me.grdTermine.EvrovanDGVEditColumns = Nothing
        Me.grdTermine.EvrovanDGVRegistryKey = ""
        Me.grdTermine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdTermine.EvrovanDGVStyle = True
        Me.grdTermine.TabIndex = 0
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnGelesen, Me.btnAlleGelesen, Me.btnErneut, Me.ToolStripSeparator1, Me.btnBearbeiten, Me.btnKalender})
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(620, 56)
        Me.Menue.TabIndex = 15
        '
        'btnGelesen
        '
        Me.btnGelesen.Image = My.Resources.Resources.OK
        Me.btnGelesen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGelesen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGelesen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGelesen.Name = "btnGelesen"
        Me.btnGelesen.Size = New System.Drawing.Size(121, 53)
        Me.btnGelesen.Text = "Nicht mehr anzeigen"
        Me.btnGelesen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGelesen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnAlleGelesen
        '
        Me.btnAlleGelesen.Image = My.Resources.Resources.OKs
        Me.btnAlleGelesen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAlleGelesen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlleGelesen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAlleGelesen.Name = "btnAlleGelesen"
        Me.btnAlleGelesen.Size = New System.Drawing.Size(142, 53)
        Me.btnAlleGelesen.Text = "Alle nicht mehr anzeigen"
        Me.btnAlleGelesen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAlleGelesen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnErneut
        '
        Me.btnErneut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.In5MinutenToolStripMenuItem, Me.In10MinutenToolStripMenuItem, Me.In15MinutenToolStripMenuItem, Me.In30MinutenToolStripMenuItem, Me.InEinerStundeToolStripMenuItem, Me.In2StundenToolStripMenuItem, Me.In4StundenToolStripMenuItem, Me.In6StundenToolStripMenuItem, Me.In12StundenToolStripMenuItem, Me.In24StundenToolStripMenuItem})
        Me.btnErneut.Image = CType(resources.GetObject("btnErneut.Image"), System.Drawing.Image)
        Me.btnErneut.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnErneut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnErneut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnErneut.Name = "btnErneut"
        Me.btnErneut.Size = New System.Drawing.Size(104, 53)
        Me.btnErneut.Text = "Erneut erinnern"
        Me.btnErneut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnErneut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'In5MinutenToolStripMenuItem
        '
        Me.In5MinutenToolStripMenuItem.Name = "In5MinutenToolStripMenuItem"
        Me.In5MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In5MinutenToolStripMenuItem.Text = "In 5 Minuten"
        '
        'In10MinutenToolStripMenuItem
        '
        Me.In10MinutenToolStripMenuItem.Name = "In10MinutenToolStripMenuItem"
        Me.In10MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In10MinutenToolStripMenuItem.Text = "In 10 Minuten"
        '
        'In15MinutenToolStripMenuItem
        '
        Me.In15MinutenToolStripMenuItem.Name = "In15MinutenToolStripMenuItem"
        Me.In15MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In15MinutenToolStripMenuItem.Text = "In 15 Minuten"
        '
        'In30MinutenToolStripMenuItem
        '
        Me.In30MinutenToolStripMenuItem.Name = "In30MinutenToolStripMenuItem"
        Me.In30MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In30MinutenToolStripMenuItem.Text = "In halber Stunde"
        '
        'InEinerStundeToolStripMenuItem
        '
        Me.InEinerStundeToolStripMenuItem.Name = "InEinerStundeToolStripMenuItem"
        Me.InEinerStundeToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InEinerStundeToolStripMenuItem.Text = "In einer Stunde"
        '
        'In2StundenToolStripMenuItem
        '
        Me.In2StundenToolStripMenuItem.Name = "In2StundenToolStripMenuItem"
        Me.In2StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In2StundenToolStripMenuItem.Text = "In 2 Stunden"
        '
        'In4StundenToolStripMenuItem
        '
        Me.In4StundenToolStripMenuItem.Name = "In4StundenToolStripMenuItem"
        Me.In4StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In4StundenToolStripMenuItem.Text = "In 4 Stunden"
        '
        'In6StundenToolStripMenuItem
        '
        Me.In6StundenToolStripMenuItem.Name = "In6StundenToolStripMenuItem"
        Me.In6StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In6StundenToolStripMenuItem.Text = "In 6 Stunden"
        '
        'In12StundenToolStripMenuItem
        '
        Me.In12StundenToolStripMenuItem.Name = "In12StundenToolStripMenuItem"
        Me.In12StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In12StundenToolStripMenuItem.Text = "In 12 Stunden"
        '
        'In24StundenToolStripMenuItem
        '
        Me.In24StundenToolStripMenuItem.Name = "In24StundenToolStripMenuItem"
        Me.In24StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In24StundenToolStripMenuItem.Text = "In 24 Stunden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 56)
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Image = My.Resources.Resources.Bearbeiten
        Me.btnBearbeiten.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBearbeiten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(108, 53)
        Me.btnBearbeiten.Text = "Termin Bearbeiten"
        Me.btnBearbeiten.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnKalender
        '
        Me.btnKalender.Image = My.Resources.Resources.Kalender
        Me.btnKalender.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnKalender.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnKalender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnKalender.Name = "btnKalender"
        Me.btnKalender.Size = New System.Drawing.Size(107, 53)
        Me.btnKalender.Text = "Kalender anzeigen"
        Me.btnKalender.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKalender.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblEnde)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblBeginn)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 259)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(338, 88)
        Me.EvrovanGroupBox1.TabIndex = 16
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Termininfo"
        '
        'lblEnde
        '
        Me.lblEnde.AutoSize = True
        Me.lblEnde.Location = New System.Drawing.Point(81, 48)
        Me.lblEnde.Name = "lblEnde"
        Me.lblEnde.Size = New System.Drawing.Size(42, 13)
        Me.lblEnde.EvrovanWährungAnzeigen = False
        Me.lblEnde.TabIndex = 3
        Me.lblEnde.Text = "lblEnde"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanLabel5.Location = New System.Drawing.Point(40, 48)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(35, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 2
        Me.EvrovanLabel5.Text = "Ende:"
        '
        'lblBeginn
        '
        Me.lblBeginn.AutoSize = True
        Me.lblBeginn.Location = New System.Drawing.Point(81, 26)
        Me.lblBeginn.Name = "lblBeginn"
        Me.lblBeginn.Size = New System.Drawing.Size(50, 13)
        Me.lblBeginn.EvrovanWährungAnzeigen = False
        Me.lblBeginn.TabIndex = 1
        Me.lblBeginn.Text = "lblBeginn"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanLabel1.Location = New System.Drawing.Point(32, 26)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(43, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Beginn:"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblKundenName)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblKundenNr)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(356, 259)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(252, 88)
        Me.EvrovanGroupBox2.TabIndex = 17
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Termin Kunde"
        '
        'lblKundenName
        '
        Me.lblKundenName.AutoSize = True
        Me.lblKundenName.Location = New System.Drawing.Point(85, 48)
        Me.lblKundenName.Name = "lblKundenName"
        Me.lblKundenName.Size = New System.Drawing.Size(82, 13)
        Me.lblKundenName.EvrovanWährungAnzeigen = False
        Me.lblKundenName.TabIndex = 5
        Me.lblKundenName.Text = "lblKundenName"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanLabel4.Location = New System.Drawing.Point(41, 48)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 4
        Me.EvrovanLabel4.Text = "Name:"
        '
        'lblKundenNr
        '
        Me.lblKundenNr.AutoSize = True
        Me.lblKundenNr.Location = New System.Drawing.Point(85, 26)
        Me.lblKundenNr.Name = "lblKundenNr"
        Me.lblKundenNr.Size = New System.Drawing.Size(65, 13)
        Me.lblKundenNr.EvrovanWährungAnzeigen = False
        Me.lblKundenNr.TabIndex = 3
        Me.lblKundenNr.Text = "lblKundenNr"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanLabel3.Location = New System.Drawing.Point(30, 26)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(49, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 2
        Me.EvrovanLabel3.Text = "Nummer:"
        '
        'tpMeldungStapel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 359)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.Menue)
        Me.Controls.Add(Me.grdTermine)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "tpMeldungStapel"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Text = "Termin Erinnerung"
        Me.TopMost = True
        CType(Me.grdTermine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdTermine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnAlleGelesen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnErneut As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents In5MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In10MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In15MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In30MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InEinerStundeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In2StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In4StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In6StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In12StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In24StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnKalender As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGelesen As System.Windows.Forms.ToolStripButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblBeginn As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblKundenName As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblKundenNr As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblEnde As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
End Class
