<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDDetailBilder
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDDetailBilder))
        Me.bsVertrag = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdHeaderLabel1 = New KDHeaderLabel
        Me.btnEbeneNachOben = New Quatero.Controls.EvrovanButton
        Me.Navigatior = New Quatero.Controls.EvrovanToolStrip
        Me.btnAnsicht = New System.Windows.Forms.ToolStripDropDownButton
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LargeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SmallIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDateiHinzufügen = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.btnAktualisieren = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.lvFiles = New Quatero.Controls.EvrovanDirectoryListView
        Me.btnOrdner = New Quatero.Controls.EvrovanButton
        Me.txtPfad = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        CType(Me.bsVertrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navigatior.SuspendLayout()
        Me.SuspendLayout()
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Heizkörper_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(728, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Dokumente"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEbeneNachOben
        '
        Me.btnEbeneNachOben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEbeneNachOben.Enabled = False
        Me.btnEbeneNachOben.Image = CType(resources.GetObject("btnEbeneNachOben.Image"), System.Drawing.Image)
        Me.btnEbeneNachOben.Location = New System.Drawing.Point(663, 435)
        Me.btnEbeneNachOben.Name = "btnEbeneNachOben"
        Me.btnEbeneNachOben.Size = New System.Drawing.Size(26, 24)
        Me.btnEbeneNachOben.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEbeneNachOben.EvrovanClickOnEnter = False
        Me.btnEbeneNachOben.EvrovanImageKey = "OrdnerNachOben"
        Me.btnEbeneNachOben.TabIndex = 13
        Me.btnEbeneNachOben.TabStop = False
        Me.btnEbeneNachOben.UseVisualStyleBackColor = True
        '
        'Navigatior
        '
        Me.Navigatior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Navigatior.AutoSize = False
        Me.Navigatior.Dock = System.Windows.Forms.DockStyle.None
        Me.Navigatior.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navigatior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAnsicht, Me.btnDateiHinzufügen, Me.btnAktualisieren})
        Me.Navigatior.Location = New System.Drawing.Point(4, 37)
        Me.Navigatior.Name = "Navigatior"
        Me.Navigatior.Size = New System.Drawing.Size(713, 25)
        Me.Navigatior.TabIndex = 12
        Me.Navigatior.Text = "EvrovanToolStrip1"
        '
        'btnAnsicht
        '
        Me.btnAnsicht.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAnsicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListToolStripMenuItem, Me.DetailsToolStripMenuItem, Me.LargeIconsToolStripMenuItem, Me.SmallIconsToolStripMenuItem, Me.TileToolStripMenuItem})
        Me.btnAnsicht.Image = CType(resources.GetObject("btnAnsicht.Image"), System.Drawing.Image)
        Me.btnAnsicht.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnAnsicht.Name = "btnAnsicht"
        Me.btnAnsicht.Size = New System.Drawing.Size(89, 22)
        Me.btnAnsicht.Text = "Ansichten"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ListToolStripMenuItem.Text = "Liste"
        '
        'DetailsToolStripMenuItem
        '
        Me.DetailsToolStripMenuItem.Checked = True
        Me.DetailsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DetailsToolStripMenuItem.Name = "DetailsToolStripMenuItem"
        Me.DetailsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DetailsToolStripMenuItem.Text = "Details"
        '
        'LargeIconsToolStripMenuItem
        '
        Me.LargeIconsToolStripMenuItem.Name = "LargeIconsToolStripMenuItem"
        Me.LargeIconsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LargeIconsToolStripMenuItem.Text = "Große Symbole"
        '
        'SmallIconsToolStripMenuItem
        '
        Me.SmallIconsToolStripMenuItem.Name = "SmallIconsToolStripMenuItem"
        Me.SmallIconsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SmallIconsToolStripMenuItem.Text = "Kleine Symbole"
        '
        'TileToolStripMenuItem
        '
        Me.TileToolStripMenuItem.Name = "TileToolStripMenuItem"
        Me.TileToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.TileToolStripMenuItem.Text = "Nebeneinander"
        '
        'btnDateiHinzufügen
        '
        Me.btnDateiHinzufügen.Image = CType(resources.GetObject("btnDateiHinzufügen.Image"), System.Drawing.Image)
        Me.btnDateiHinzufügen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDateiHinzufügen.Name = "btnDateiHinzufügen"
        Me.btnDateiHinzufügen.Size = New System.Drawing.Size(117, 22)
        Me.btnDateiHinzufügen.EvrovanImageKey = "Plus"
        Me.btnDateiHinzufügen.Text = "Datei hinzufügen"
        Me.btnDateiHinzufügen.ToolTipText = "Datei hinzufügen"
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAktualisieren.Image = CType(resources.GetObject("btnAktualisieren.Image"), System.Drawing.Image)
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(95, 22)
        Me.btnAktualisieren.EvrovanImageKey = "Refresh"
        Me.btnAktualisieren.Text = "Aktualisieren"
        '
        'lvFiles
        '
        Me.lvFiles.AllowDrop = True
        Me.lvFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiles.CurrentDirectory = Nothing
        Me.lvFiles.FullRowSelect = True
        Me.lvFiles.Location = New System.Drawing.Point(4, 63)
        Me.lvFiles.MultiSelect = False
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.Size = New System.Drawing.Size(713, 366)
        Me.lvFiles.EvrovanAllowUsersToSortColumns = True
        Me.lvFiles.EvrovanCallbackAnsichtAktualisieren = Nothing
        Me.lvFiles.EvrovanDirectory = Nothing
        Me.lvFiles.EvrovanRegistryKey = "KDDetialBilder_Files"
        Me.lvFiles.EvrovanRightClickMenueVisible = True
        Me.lvFiles.EvrovanSaveColumnSort = True
        Me.lvFiles.TabIndex = 11
        Me.lvFiles.UseCompatibleStateImageBehavior = False
        '
        'btnOrdner
        '
        Me.btnOrdner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOrdner.Image = CType(resources.GetObject("btnOrdner.Image"), System.Drawing.Image)
        Me.btnOrdner.Location = New System.Drawing.Point(690, 435)
        Me.btnOrdner.Name = "btnOrdner"
        Me.btnOrdner.Size = New System.Drawing.Size(26, 24)
        Me.btnOrdner.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnOrdner.EvrovanClickOnEnter = False
        Me.btnOrdner.EvrovanImageKey = "Ordner"
        Me.btnOrdner.TabIndex = 10
        Me.btnOrdner.TabStop = False
        Me.btnOrdner.UseVisualStyleBackColor = True
        '
        'txtPfad
        '
        Me.txtPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPfad.Location = New System.Drawing.Point(46, 438)
        Me.txtPfad.Name = "txtPfad"
        Me.txtPfad.ReadOnly = True
        Me.txtPfad.Size = New System.Drawing.Size(611, 20)
        Me.txtPfad.EvrovanDataBoundProzentBox = False
        Me.txtPfad.EvrovanFormatEnabled = False
        Me.txtPfad.EvrovanFormatString = "#,##0.00"
        Me.txtPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPfad.EvrovanOnFocusTextSelected = False
        Me.txtPfad.EvrovanProzentAusgabeAktivieren = False
        Me.txtPfad.EvrovanProzentText = "0,00000"
        Me.txtPfad.EvrovanWinContextMenuEnabled = True
        Me.txtPfad.TabIndex = 9
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(4, 441)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(36, 20)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 8
        Me.EvrovanLabel1.Text = "Pfad"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KDDetailBilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 470)
        Me.Controls.Add(Me.btnEbeneNachOben)
        Me.Controls.Add(Me.Navigatior)
        Me.Controls.Add(Me.lvFiles)
        Me.Controls.Add(Me.btnOrdner)
        Me.Controls.Add(Me.txtPfad)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KDDetailBilder"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Bilder"
        CType(Me.bsVertrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navigatior.ResumeLayout(False)
        Me.Navigatior.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KdHeaderLabel1 As KDHeaderLabel
    Friend WithEvents bsVertrag As System.Windows.Forms.BindingSource
    Friend WithEvents btnEbeneNachOben As Quatero.Controls.EvrovanButton
    Friend WithEvents Navigatior As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnAnsicht As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LargeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDateiHinzufügen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnAktualisieren As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents lvFiles As Quatero.Controls.EvrovanDirectoryListView
    Friend WithEvents btnOrdner As Quatero.Controls.EvrovanButton
    Friend WithEvents txtPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
End Class
