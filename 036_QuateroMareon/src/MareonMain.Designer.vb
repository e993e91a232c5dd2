<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonMain
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonMain))
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnAuftragseingang = New System.Windows.Forms.ToolStripButton()
        Me.btnRechnungsausgang = New System.Windows.Forms.ToolStripButton()
        Me.btnFestpreisverwaltung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPortal = New System.Windows.Forms.ToolStripButton()
        Me.btnUnternehmen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.panelFormHolder = New Quatero.Controls.SubFormHolder()
        Me.Menue.SuspendLayout()
        Me.SuspendLayout()
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAuftragseingang, Me.btnRechnungsausgang, Me.btnFestpreisverwaltung, Me.ToolStripSeparator2, Me.btnPortal, Me.btnUnternehmen, Me.ToolStripSeparator1, Me.btnEinstellungen})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(766, 61)
        Me.Menue.TabIndex = 10
        '
        'btnAuftragseingang
        '
        Me.btnAuftragseingang.AutoToolTip = False
        Me.btnAuftragseingang.Checked = True
        Me.btnAuftragseingang.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnAuftragseingang.Image = My.Resources.Resources.Auftrageingang
        Me.btnAuftragseingang.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAuftragseingang.Name = "btnAuftragseingang"
        Me.btnAuftragseingang.Size = New System.Drawing.Size(99, 58)
        Me.btnAuftragseingang.Text = "Auftragseingang"
        Me.btnAuftragseingang.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnRechnungsausgang
        '
        Me.btnRechnungsausgang.Image = My.Resources.Resources.RechnungSenden
        Me.btnRechnungsausgang.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRechnungsausgang.Name = "btnRechnungsausgang"
        Me.btnRechnungsausgang.Size = New System.Drawing.Size(115, 58)
        Me.btnRechnungsausgang.Text = "Rechnungsausgang"
        Me.btnRechnungsausgang.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnFestpreisverwaltung
        '
        Me.btnFestpreisverwaltung.Image = My.Resources.Resources.Festpreis
        Me.btnFestpreisverwaltung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFestpreisverwaltung.Name = "btnFestpreisverwaltung"
        Me.btnFestpreisverwaltung.Size = New System.Drawing.Size(116, 58)
        Me.btnFestpreisverwaltung.Text = "Festpreisverwaltung"
        Me.btnFestpreisverwaltung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 61)
        '
        'btnPortal
        '
        Me.btnPortal.Image = My.Resources.Resources.Link
        Me.btnPortal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPortal.Name = "btnPortal"
        Me.btnPortal.Size = New System.Drawing.Size(42, 58)
        Me.btnPortal.Text = "Portal"
        Me.btnPortal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnUnternehmen
        '
        Me.btnUnternehmen.Image = CType(resources.GetObject("btnUnternehmen.Image"), System.Drawing.Image)
        Me.btnUnternehmen.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUnternehmen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUnternehmen.Name = "btnUnternehmen"
        Me.btnUnternehmen.Size = New System.Drawing.Size(84, 58)
        Me.btnUnternehmen.Text = "Unternehmen"
        Me.btnUnternehmen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 61)
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 58)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'panelFormHolder
        '
        Me.panelFormHolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelFormHolder.Location = New System.Drawing.Point(0, 59)
        Me.panelFormHolder.Name = "panelFormHolder"
        Me.panelFormHolder.Size = New System.Drawing.Size(766, 524)
        Me.panelFormHolder.SubForm = Nothing
        Me.panelFormHolder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.panelFormHolder.SubFormOhneClose = Nothing
        Me.panelFormHolder.TabIndex = 12
        '
        'MareonMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(766, 582)
        Me.Controls.Add(Me.panelFormHolder)
        Me.Controls.Add(Me.Menue)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(782, 620)
        Me.Name = "MareonMain"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = CType(9700, Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs)
        Me.EvrovanFormWindowSaveOption = CType(0, Quatero.Basis.FormsCore.UtilFormWindowSaveOption)
        Me.Text = "Mareon"
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnAuftragseingang As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRechnungsausgang As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPortal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelFormHolder As Quatero.Controls.SubFormHolder
    Friend WithEvents btnFestpreisverwaltung As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUnternehmen As System.Windows.Forms.ToolStripButton
End Class
