<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kontoüberw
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kontoüberw))
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnEinzelansicht = New System.Windows.Forms.ToolStripButton()
        Me.btnTabellenansicht = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBankkontobew = New System.Windows.Forms.ToolStripButton()
        Me.btnListenDrucken = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLiquidität = New System.Windows.Forms.ToolStripButton()
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.panelFormHolder = New Quatero.Controls.SubFormHolder()
        Me.Menue.SuspendLayout()
        Me.SuspendLayout()
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEinzelansicht, Me.btnTabellenansicht, Me.ToolStripSeparator1, Me.btnBankkontobew, Me.btnListenDrucken, Me.ToolStripSeparator2, Me.btnLiquidität, Me.btnEinstellungen})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(833, 54)
        Me.Menue.TabIndex = 10
        '
        'btnEinzelansicht
        '
        Me.btnEinzelansicht.AutoToolTip = False
        Me.btnEinzelansicht.Image = My.Resources.Resources.Formular
        Me.btnEinzelansicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinzelansicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinzelansicht.Name = "btnEinzelansicht"
        Me.btnEinzelansicht.Size = New System.Drawing.Size(79, 51)
        Me.btnEinzelansicht.Text = "Einzelansicht"
        Me.btnEinzelansicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEinzelansicht.ToolTipText = "Einzelansicht wechseln"
        '
        'btnTabellenansicht
        '
        Me.btnTabellenansicht.AutoToolTip = False
        Me.btnTabellenansicht.Checked = True
        Me.btnTabellenansicht.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnTabellenansicht.Image = My.Resources.Resources.Tabelle
        Me.btnTabellenansicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTabellenansicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTabellenansicht.Name = "btnTabellenansicht"
        Me.btnTabellenansicht.Size = New System.Drawing.Size(94, 51)
        Me.btnTabellenansicht.Text = "Tabellenansicht"
        Me.btnTabellenansicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTabellenansicht.ToolTipText = "Tabellenansicht wechseln"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btnBankkontobew
        '
        Me.btnBankkontobew.AutoToolTip = False
        Me.btnBankkontobew.Image = My.Resources.Resources.TabellePfeil
        Me.btnBankkontobew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBankkontobew.Name = "btnBankkontobew"
        Me.btnBankkontobew.Size = New System.Drawing.Size(112, 51)
        Me.btnBankkontobew.Text = "Kontobewegungen"
        Me.btnBankkontobew.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnBankkontobew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnListenDrucken
        '
        Me.btnListenDrucken.AutoToolTip = False
        Me.btnListenDrucken.Image = My.Resources.Resources.ListenDruckenMn
        Me.btnListenDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnListenDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnListenDrucken.Name = "btnListenDrucken"
        Me.btnListenDrucken.Size = New System.Drawing.Size(93, 51)
        Me.btnListenDrucken.Text = "Drucken/Export"
        Me.btnListenDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btnLiquidität
        '
        Me.btnLiquidität.AutoToolTip = False
        Me.btnLiquidität.Image = My.Resources.Resources.SäulenDiagr
        Me.btnLiquidität.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnLiquidität.Name = "btnLiquidität"
        Me.btnLiquidität.Size = New System.Drawing.Size(61, 51)
        Me.btnLiquidität.Text = "Liquidität"
        Me.btnLiquidität.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.AutoToolTip = False
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 51)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'panelFormHolder
        '
        Me.panelFormHolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelFormHolder.Location = New System.Drawing.Point(1, 54)
        Me.panelFormHolder.Name = "panelFormHolder"
        Me.panelFormHolder.Size = New System.Drawing.Size(832, 533)
        Me.panelFormHolder.SubForm = Nothing
        Me.panelFormHolder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.panelFormHolder.SubFormOhneClose = Nothing
        Me.panelFormHolder.TabIndex = 12
        '
        'Kontoüberw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(833, 586)
        Me.Controls.Add(Me.panelFormHolder)
        Me.Controls.Add(Me.Menue)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(841, 620)
        Me.Name = "Kontoüberw"
        Me.EvrovanFormBackupLeft = CType(15, Short)
        Me.EvrovanFormBackupTop = CType(15, Short)
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Start
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Kontoüberwachung"
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnEinzelansicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTabellenansicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBankkontobew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListenDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLiquidität As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelFormHolder As Quatero.Controls.SubFormHolder
End Class
