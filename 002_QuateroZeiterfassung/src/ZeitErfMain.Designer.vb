<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfMain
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfMain))
    Me.Menue = New Quatero.Controls.EvrovanToolStrip()
    Me.btnBuchung = New System.Windows.Forms.ToolStripButton()
    Me.btnMobilezeiten = New System.Windows.Forms.ToolStripButton()
    Me.btnMobileZE = New System.Windows.Forms.ToolStripButton()
    Me.btnEvrovanCloud = New System.Windows.Forms.ToolStripButton()
    Me.btnExport = New System.Windows.Forms.ToolStripButton()
    Me.btnImport = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnSollIstAnsicht = New System.Windows.Forms.ToolStripButton()
    Me.btnMonatsabschluss = New System.Windows.Forms.ToolStripButton()
    Me.btnListenDrucken = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnArbeitszeitmodell = New System.Windows.Forms.ToolStripButton()
    Me.btnPersonal = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
    Me.SubMain = New Quatero.Controls.SubFormHolder()
    Me.Menue.SuspendLayout()
    Me.SuspendLayout()
    '
    'Menue
    '
    Me.Menue.AllowDrop = True
    Me.Menue.AutoSize = False
    Me.Menue.BackColor = System.Drawing.SystemColors.Control
    Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBuchung, Me.btnMobilezeiten, Me.btnMobileZE, Me.btnEvrovanCloud, Me.btnExport, Me.btnImport, Me.ToolStripSeparator1, Me.btnSollIstAnsicht, Me.btnMonatsabschluss, Me.btnListenDrucken, Me.ToolStripSeparator2, Me.btnArbeitszeitmodell, Me.btnPersonal, Me.ToolStripSeparator3, Me.btnEinstellungen})
    Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
    Me.Menue.Location = New System.Drawing.Point(0, 0)
    Me.Menue.Name = "Menue"
    Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
    Me.Menue.Size = New System.Drawing.Size(1338, 54)
    Me.Menue.TabIndex = 11
    '
    'btnBuchung
    '
    Me.btnBuchung.AutoToolTip = False
    Me.btnBuchung.Checked = True
    Me.btnBuchung.CheckState = System.Windows.Forms.CheckState.Checked
    Me.btnBuchung.Image = My.Resources.Resources.Buchen_32
    Me.btnBuchung.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnBuchung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnBuchung.Name = "btnBuchung"
    Me.btnBuchung.Size = New System.Drawing.Size(72, 51)
    Me.btnBuchung.Text = "Buchungen"
    Me.btnBuchung.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnBuchung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnBuchung.ToolTipText = "Buchungen öffnen"
    '
    'btnMobilezeiten
    '
    Me.btnMobilezeiten.Image = My.Resources.Resources.MobileZeiten
    Me.btnMobilezeiten.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnMobilezeiten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnMobilezeiten.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnMobilezeiten.Name = "btnMobilezeiten"
    Me.btnMobilezeiten.Size = New System.Drawing.Size(84, 51)
    Me.btnMobilezeiten.Text = "Mobile Zeiten"
    Me.btnMobilezeiten.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnMobilezeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnMobilezeiten.ToolTipText = "Mobile Zeiten öffnen"
    '
    'btnMobileZE
    '
    Me.btnMobileZE.Image = My.Resources.Resources.quatero_Zeiterfassung32
    Me.btnMobileZE.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnMobileZE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnMobileZE.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnMobileZE.Name = "btnMobileZE"
    Me.btnMobileZE.Size = New System.Drawing.Size(122, 51)
    Me.btnMobileZE.Text = "Mobile Zeiterfassung"
    Me.btnMobileZE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnMobileZE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnMobileZE.ToolTipText = "Mobile Zeiterfassung öffnen"
    Me.btnMobileZE.Visible = False
    '
    'btnEvrovanCloud
    '
    Me.btnEvrovanCloud.Image = My.Resources.Resources.EvrovanCloud
    Me.btnEvrovanCloud.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnEvrovanCloud.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnEvrovanCloud.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnEvrovanCloud.Name = "btnEvrovanCloud"
    Me.btnEvrovanCloud.Size = New System.Drawing.Size(90, 51)
    Me.btnEvrovanCloud.Text = "Quatero Cloud"
    Me.btnEvrovanCloud.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnEvrovanCloud.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnEvrovanCloud.ToolTipText = "Quatero Cloud öffnen"
    '
    'btnExport
    '
    Me.btnExport.Image = My.Resources.Resources.symbol91_32x32
    Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnExport.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnExport.Name = "btnExport"
    Me.btnExport.Size = New System.Drawing.Size(44, 51)
    Me.btnExport.Text = "Export"
    Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnExport.ToolTipText = "Export öffnen"
    '
    'btnImport
    '
    Me.btnImport.Image = My.Resources.Resources.symbol92_32x32
    Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnImport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnImport.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnImport.Name = "btnImport"
    Me.btnImport.Size = New System.Drawing.Size(47, 51)
    Me.btnImport.Text = "Import"
    Me.btnImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnImport.ToolTipText = "Import öffnen"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
    '
    'btnSollIstAnsicht
    '
    Me.btnSollIstAnsicht.Image = My.Resources.Resources.ZweiMänchen_32
    Me.btnSollIstAnsicht.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnSollIstAnsicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnSollIstAnsicht.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnSollIstAnsicht.Name = "btnSollIstAnsicht"
    Me.btnSollIstAnsicht.Size = New System.Drawing.Size(108, 51)
    Me.btnSollIstAnsicht.Text = "Übersicht (Soll-Ist)"
    Me.btnSollIstAnsicht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnSollIstAnsicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnSollIstAnsicht.ToolTipText = "Übersicht (Soll-Ist) öffnen"
    '
    'btnMonatsabschluss
    '
    Me.btnMonatsabschluss.Image = CType(resources.GetObject("btnMonatsabschluss.Image"), System.Drawing.Image)
    Me.btnMonatsabschluss.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnMonatsabschluss.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnMonatsabschluss.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnMonatsabschluss.Name = "btnMonatsabschluss"
    Me.btnMonatsabschluss.Size = New System.Drawing.Size(102, 51)
    Me.btnMonatsabschluss.Text = "Monatsabschluss"
    Me.btnMonatsabschluss.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnMonatsabschluss.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnMonatsabschluss.ToolTipText = "Monatsabschluss öffnen"
    '
    'btnListenDrucken
    '
    Me.btnListenDrucken.Image = My.Resources.Resources.Drucken_32
    Me.btnListenDrucken.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnListenDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnListenDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnListenDrucken.Name = "btnListenDrucken"
    Me.btnListenDrucken.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnListenDrucken.Size = New System.Drawing.Size(88, 51)
    Me.btnListenDrucken.Text = "Listen drucken"
    Me.btnListenDrucken.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnListenDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnListenDrucken.ToolTipText = "Listen drucken öffnen"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
    '
    'btnArbeitszeitmodell
    '
    Me.btnArbeitszeitmodell.Image = My.Resources.Resources.Arbeitszeiten
    Me.btnArbeitszeitmodell.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnArbeitszeitmodell.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnArbeitszeitmodell.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnArbeitszeitmodell.Name = "btnArbeitszeitmodell"
    Me.btnArbeitszeitmodell.Size = New System.Drawing.Size(79, 51)
    Me.btnArbeitszeitmodell.Text = "Arbeitszeiten"
    Me.btnArbeitszeitmodell.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnArbeitszeitmodell.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnArbeitszeitmodell.ToolTipText = "Arbeitszeiten öffnen"
    '
    'btnPersonal
    '
    Me.btnPersonal.Image = My.Resources.Resources.Personal
    Me.btnPersonal.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnPersonal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnPersonal.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnPersonal.Name = "btnPersonal"
    Me.btnPersonal.Size = New System.Drawing.Size(56, 51)
    Me.btnPersonal.Text = "Personal"
    Me.btnPersonal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnPersonal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnPersonal.ToolTipText = "Personalmanagement öffnen"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
    '
    'btnEinstellungen
    '
    Me.btnEinstellungen.Image = My.Resources.Resources.VerwaltungMn
    Me.btnEinstellungen.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnEinstellungen.Name = "btnEinstellungen"
    Me.btnEinstellungen.Size = New System.Drawing.Size(82, 51)
    Me.btnEinstellungen.Text = "Einstellungen"
    Me.btnEinstellungen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnEinstellungen.ToolTipText = "Programmeinstellungen öffnen"
    '
    'SubMain
    '
    Me.SubMain.BackColor = System.Drawing.Color.Transparent
    Me.SubMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SubMain.Location = New System.Drawing.Point(0, 54)
    Me.SubMain.Name = "SubMain"
    Me.SubMain.Size = New System.Drawing.Size(1338, 671)
    Me.SubMain.SubForm = Nothing
    Me.SubMain.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
    Me.SubMain.SubFormOhneClose = Nothing
    Me.SubMain.TabIndex = 12
    '
    'ZeitErfMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.BackColor = System.Drawing.Color.Transparent
    Me.ClientSize = New System.Drawing.Size(1338, 725)
    Me.Controls.Add(Me.SubMain)
    Me.Controls.Add(Me.Menue)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "ZeitErfMain"
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = 15
    Me.EvrovanFormHilfeAktiviert = True
    Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Zeiterfassung
    Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
    Me.Text = "Zeiterfassung"
    Me.Menue.ResumeLayout(False)
    Me.Menue.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
  Friend WithEvents btnBuchung As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
  Friend WithEvents SubMain As Quatero.Controls.SubFormHolder
  Friend WithEvents btnArbeitszeitmodell As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnImport As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnMonatsabschluss As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnEvrovanCloud As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnMobilezeiten As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents btnExport As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnListenDrucken As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnSollIstAnsicht As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnPersonal As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents btnMobileZE As System.Windows.Forms.ToolStripButton
End Class
