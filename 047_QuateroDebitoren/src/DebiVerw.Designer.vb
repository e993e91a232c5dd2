<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerw
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerw))
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnDebiubersicht = New System.Windows.Forms.ToolStripButton()
        Me.btnStapelverarbeitung = New System.Windows.Forms.ToolStripButton()
        Me.btnStapelMenue = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mItem_StapelDetailAuswahl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelAlleRechnungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelOhneBankeinzug = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelMitBankeinzug = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelMahngebührenOffen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelAlleMahnstufe3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelMahnfähigeRechnungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_StapelLetzteAuswahl = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnGutschriftenverw = New System.Windows.Forms.ToolStripButton()
        Me.btnSicherheitenVerwaltung = New System.Windows.Forms.ToolStripButton()
        Me.btnListenDrucken = New System.Windows.Forms.ToolStripButton()
        Me.btnFiBuExport = New System.Windows.Forms.ToolStripButton()
        Me.btnGoBD = New System.Windows.Forms.ToolStripButton()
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
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDebiubersicht, Me.btnStapelverarbeitung, Me.btnStapelMenue, Me.ToolStripSeparator2, Me.btnGutschriftenverw, Me.btnSicherheitenVerwaltung, Me.btnListenDrucken, Me.btnFiBuExport, Me.btnGoBD, Me.ToolStripSeparator1, Me.btnEinstellungen})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(992, 54)
        Me.Menue.TabIndex = 9
        '
        'btnDebiubersicht
        '
        Me.btnDebiubersicht.AutoToolTip = False
        Me.btnDebiubersicht.Checked = True
        Me.btnDebiubersicht.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnDebiubersicht.Image = My.Resources.Resources.DebiUebersicht
        Me.btnDebiubersicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDebiubersicht.Name = "btnDebiubersicht"
        Me.btnDebiubersicht.Size = New System.Drawing.Size(99, 51)
        Me.btnDebiubersicht.Text = "Debitorübersicht"
        Me.btnDebiubersicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDebiubersicht.ToolTipText = "Debitorenübersicht anzeigen"
        '
        'btnStapelverarbeitung
        '
        Me.btnStapelverarbeitung.Image = My.Resources.Resources.StapelMn
        Me.btnStapelverarbeitung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnStapelverarbeitung.Name = "btnStapelverarbeitung"
        Me.btnStapelverarbeitung.Size = New System.Drawing.Size(110, 51)
        Me.btnStapelverarbeitung.Text = "Stapelverarbeitung"
        Me.btnStapelverarbeitung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnStapelverarbeitung.ToolTipText = "Stapelverarbeitung öffnen"
        '
        'btnStapelMenue
        '
        Me.btnStapelMenue.AutoSize = False
        Me.btnStapelMenue.AutoToolTip = False
        Me.btnStapelMenue.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.btnStapelMenue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mItem_StapelDetailAuswahl, Me.mItem_StapelAlleRechnungen, Me.mItem_StapelOhneBankeinzug, Me.mItem_StapelMitBankeinzug, Me.mItem_StapelMahngebührenOffen, Me.mItem_StapelAlleMahnstufe3, Me.mItem_StapelMahnfähigeRechnungen, Me.mItem_StapelLetzteAuswahl})
        Me.btnStapelMenue.Name = "btnStapelMenue"
        Me.btnStapelMenue.Size = New System.Drawing.Size(20, 51)
        Me.btnStapelMenue.Text = "ToolStripDropDownButton1"
        '
        'mItem_StapelDetailAuswahl
        '
        Me.mItem_StapelDetailAuswahl.Image = My.Resources.Resources.SmallForm
        Me.mItem_StapelDetailAuswahl.Name = "mItem_StapelDetailAuswahl"
        Me.mItem_StapelDetailAuswahl.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelDetailAuswahl.Text = "Detailauswahl"
        '
        'mItem_StapelAlleRechnungen
        '
        Me.mItem_StapelAlleRechnungen.Image = My.Resources.Resources.Dokumente
        Me.mItem_StapelAlleRechnungen.Name = "mItem_StapelAlleRechnungen"
        Me.mItem_StapelAlleRechnungen.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelAlleRechnungen.Text = "Alle offene Rechnungen"
        '
        'mItem_StapelOhneBankeinzug
        '
        Me.mItem_StapelOhneBankeinzug.Name = "mItem_StapelOhneBankeinzug"
        Me.mItem_StapelOhneBankeinzug.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelOhneBankeinzug.Text = "Rechnungen ohne Bankeinzug"
        '
        'mItem_StapelMitBankeinzug
        '
        Me.mItem_StapelMitBankeinzug.Image = My.Resources.Resources.EnvelopeHS
        Me.mItem_StapelMitBankeinzug.Name = "mItem_StapelMitBankeinzug"
        Me.mItem_StapelMitBankeinzug.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelMitBankeinzug.Text = "Rechnungen mit Bankeinzug"
        '
        'mItem_StapelMahngebührenOffen
        '
        Me.mItem_StapelMahngebührenOffen.Name = "mItem_StapelMahngebührenOffen"
        Me.mItem_StapelMahngebührenOffen.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelMahngebührenOffen.Text = "Rechnungen Mahngebühren offen"
        '
        'mItem_StapelAlleMahnstufe3
        '
        Me.mItem_StapelAlleMahnstufe3.Name = "mItem_StapelAlleMahnstufe3"
        Me.mItem_StapelAlleMahnstufe3.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelAlleMahnstufe3.Text = "Alle Mahnstufe 3"
        '
        'mItem_StapelMahnfähigeRechnungen
        '
        Me.mItem_StapelMahnfähigeRechnungen.Image = My.Resources.Resources.Glocke
        Me.mItem_StapelMahnfähigeRechnungen.Name = "mItem_StapelMahnfähigeRechnungen"
        Me.mItem_StapelMahnfähigeRechnungen.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelMahnfähigeRechnungen.Text = "Mahnfähige Rechnungen"
        '
        'mItem_StapelLetzteAuswahl
        '
        Me.mItem_StapelLetzteAuswahl.Enabled = False
        Me.mItem_StapelLetzteAuswahl.Image = My.Resources.Resources.CheckBox
        Me.mItem_StapelLetzteAuswahl.Name = "mItem_StapelLetzteAuswahl"
        Me.mItem_StapelLetzteAuswahl.Size = New System.Drawing.Size(257, 22)
        Me.mItem_StapelLetzteAuswahl.Text = "Letzte Auswahl"
        Me.mItem_StapelLetzteAuswahl.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btnGutschriftenverw
        '
        Me.btnGutschriftenverw.Image = My.Resources.Resources.Gutschrift
        Me.btnGutschriftenverw.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGutschriftenverw.Name = "btnGutschriftenverw"
        Me.btnGutschriftenverw.Size = New System.Drawing.Size(76, 51)
        Me.btnGutschriftenverw.Text = "Gutschriften"
        Me.btnGutschriftenverw.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGutschriftenverw.ToolTipText = "Gutschrfitenverwaltung anzeigen"
        '
        'btnSicherheitenVerwaltung
        '
        Me.btnSicherheitenVerwaltung.Image = My.Resources.Resources.SicherheitMn
        Me.btnSicherheitenVerwaltung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSicherheitenVerwaltung.Name = "btnSicherheitenVerwaltung"
        Me.btnSicherheitenVerwaltung.Size = New System.Drawing.Size(76, 51)
        Me.btnSicherheitenVerwaltung.Text = "Sicherheiten"
        Me.btnSicherheitenVerwaltung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSicherheitenVerwaltung.ToolTipText = "Sicherheitenverwaltung anzeigen"
        '
        'btnListenDrucken
        '
        Me.btnListenDrucken.Image = My.Resources.Resources.ListenDruckenMn
        Me.btnListenDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnListenDrucken.Name = "btnListenDrucken"
        Me.btnListenDrucken.Size = New System.Drawing.Size(88, 51)
        Me.btnListenDrucken.Text = "Listen drucken"
        Me.btnListenDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnListenDrucken.ToolTipText = "Druckübersicht anzeigen"
        '
        'btnFiBuExport
        '
        Me.btnFiBuExport.Image = My.Resources.Resources.FiBuExport
        Me.btnFiBuExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFiBuExport.Name = "btnFiBuExport"
        Me.btnFiBuExport.Size = New System.Drawing.Size(70, 51)
        Me.btnFiBuExport.Text = "FiBu Export"
        Me.btnFiBuExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFiBuExport.ToolTipText = "FiBuExportModul anzeigen"
        '
        'btnGoBD
        '
        Me.btnGoBD.Image = My.Resources.Resources.Schloß_28
        Me.btnGoBD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGoBD.Name = "btnGoBD"
        Me.btnGoBD.Size = New System.Drawing.Size(41, 51)
        Me.btnGoBD.Text = "GoBD"
        Me.btnGoBD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGoBD.ToolTipText = "GoBD festschreiben Fenster anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 51)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEinstellungen.ToolTipText = "Vorgabewerte zu Debitoren öffnen"
        '
        'panelFormHolder
        '
        Me.panelFormHolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelFormHolder.Location = New System.Drawing.Point(0, 57)
        Me.panelFormHolder.Name = "panelFormHolder"
        Me.panelFormHolder.Size = New System.Drawing.Size(992, 670)
        Me.panelFormHolder.SubForm = Nothing
        Me.panelFormHolder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.panelFormHolder.SubFormOhneClose = Nothing
        Me.panelFormHolder.TabIndex = 11
        '
        'DebiVerw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(992, 741)
        Me.Controls.Add(Me.panelFormHolder)
        Me.Controls.Add(Me.Menue)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1000, 775)
        Me.Name = "DebiVerw"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Debitoren
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Debitorenverwaltung"
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnDebiubersicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStapelverarbeitung As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListenDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents panelFormHolder As Quatero.Controls.SubFormHolder
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnStapelMenue As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mItem_StapelOhneBankeinzug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_StapelMitBankeinzug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_StapelAlleRechnungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_StapelMahngebührenOffen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_StapelMahnfähigeRechnungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSicherheitenVerwaltung As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGutschriftenverw As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFiBuExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents mItem_StapelLetzteAuswahl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_StapelDetailAuswahl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_StapelAlleMahnstufe3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGoBD As System.Windows.Forms.ToolStripButton

End Class
