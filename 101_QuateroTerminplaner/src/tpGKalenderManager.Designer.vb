<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpGKalenderManager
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpGKalenderManager))
    Me.Menue = New Quatero.Controls.EvrovanToolStrip()
    Me.btnTerminliste = New System.Windows.Forms.ToolStripButton()
    Me.btnKalenderMonteure = New System.Windows.Forms.ToolStripButton()
    Me.btnHistorie = New System.Windows.Forms.ToolStripButton()
    Me.btnKonfiguration = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.SubFormHolder1 = New Quatero.Controls.SubFormHolder()
    Me.Menue.SuspendLayout
    Me.SuspendLayout
    '
    'Menue
    '
    Me.Menue.AutoSize = false
    Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnKalenderMonteure, Me.btnTerminliste, Me.btnHistorie, Me.btnKonfiguration, Me.ToolStripSeparator2})
    Me.Menue.Location = New System.Drawing.Point(0, 0)
    Me.Menue.Name = "Menue"
    Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
    Me.Menue.Size = New System.Drawing.Size(944, 49)
    Me.Menue.TabIndex = 9
    '
    'btnTerminliste
    '
    Me.btnTerminliste.Image = CType(resources.GetObject("btnTerminliste.Image"),System.Drawing.Image)
    Me.btnTerminliste.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnTerminliste.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnTerminliste.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnTerminliste.Name = "btnTerminliste"
    Me.btnTerminliste.Size = New System.Drawing.Size(94, 46)
    Me.btnTerminliste.Text = "Terminabgleich"
    Me.btnTerminliste.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnTerminliste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    '
    'btnKalenderMonteure
    '
    Me.btnKalenderMonteure.Checked = true
    Me.btnKalenderMonteure.CheckState = System.Windows.Forms.CheckState.Checked
    Me.btnKalenderMonteure.Image = Global.Quatero.Terminplaner.My.Resources.Resources.MonteurKalender
    Me.btnKalenderMonteure.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnKalenderMonteure.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnKalenderMonteure.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnKalenderMonteure.Name = "btnKalenderMonteure"
    Me.btnKalenderMonteure.Size = New System.Drawing.Size(125, 46)
    Me.btnKalenderMonteure.Text = "Kalender && Monteure"
    Me.btnKalenderMonteure.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnKalenderMonteure.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnKalenderMonteure.ToolTipText = "Kalender & Monteure"
    '
    'btnHistorie
    '
    Me.btnHistorie.Image = CType(resources.GetObject("btnHistorie.Image"),System.Drawing.Image)
    Me.btnHistorie.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnHistorie.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnHistorie.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnHistorie.Name = "btnHistorie"
    Me.btnHistorie.Size = New System.Drawing.Size(102, 46)
    Me.btnHistorie.Text = "Abgleich Historie"
    Me.btnHistorie.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnHistorie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    '
    'btnKonfiguration
    '
    Me.btnKonfiguration.Image = CType(resources.GetObject("btnKonfiguration.Image"),System.Drawing.Image)
    Me.btnKonfiguration.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnKonfiguration.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.btnKonfiguration.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.btnKonfiguration.Name = "btnKonfiguration"
    Me.btnKonfiguration.Size = New System.Drawing.Size(84, 46)
    Me.btnKonfiguration.Text = "Konfiguration"
    Me.btnKonfiguration.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnKonfiguration.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 49)
    '
    'SubFormHolder1
    '
    Me.SubFormHolder1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SubFormHolder1.Location = New System.Drawing.Point(0, 49)
    Me.SubFormHolder1.Name = "SubFormHolder1"
    Me.SubFormHolder1.Size = New System.Drawing.Size(944, 525)
    Me.SubFormHolder1.SubForm = Nothing
    Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
    Me.SubFormHolder1.SubFormOhneClose = Nothing
    Me.SubFormHolder1.TabIndex = 10
    '
    'tpGKalenderManager
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(944, 574)
    Me.Controls.Add(Me.SubFormHolder1)
    Me.Controls.Add(Me.Menue)
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.Name = "tpGKalenderManager"
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = 15
    Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
    Me.Text = "Google Kalender Manager"
    Me.Menue.ResumeLayout(false)
    Me.Menue.PerformLayout
    Me.ResumeLayout(false)
  End Sub

  Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
  Friend WithEvents btnKalenderMonteure As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnTerminliste As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
  Friend WithEvents btnHistorie As System.Windows.Forms.ToolStripButton
  Friend WithEvents btnKonfiguration As System.Windows.Forms.ToolStripButton
End Class
