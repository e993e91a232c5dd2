<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsDokumente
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsDokumente))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.btnEbeneNachOben = New Quatero.Controls.EvrovanButton()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.Navigatior = New Quatero.Controls.EvrovanToolStrip()
        Me.btnAnsicht = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LargeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmallIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDateiHinzufügen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnAktualisieren = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnDateiLoeschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.lvFiles = New Quatero.Controls.EvrovanDirectoryListView()
        Me.btnOrdner = New Quatero.Controls.EvrovanButton()
        Me.txtPfad = New Quatero.Controls.EvrovanTextBox()
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.bsOutlook = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsZeiten = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.Navigatior.SuspendLayout()
        CType(Me.bsOutlook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnPrev)
        Me.GroupBox1.Controls.Add(Me.btnNext)
        Me.GroupBox1.Controls.Add(Me.btnEbeneNachOben)
        Me.GroupBox1.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox1.Controls.Add(Me.Navigatior)
        Me.GroupBox1.Controls.Add(Me.lvFiles)
        Me.GroupBox1.Controls.Add(Me.btnOrdner)
        Me.GroupBox1.Controls.Add(Me.txtPfad)
        Me.GroupBox1.Controls.Add(Me.BelletraLabel1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 392)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dokumente"
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(558, 365)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(26, 24)
        Me.btnPrev.TabIndex = 33
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(590, 365)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(26, 24)
        Me.btnNext.TabIndex = 34
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'btnEbeneNachOben
        '
        Me.btnEbeneNachOben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEbeneNachOben.BackColor = System.Drawing.Color.White
        Me.btnEbeneNachOben.Enabled = False
        Me.btnEbeneNachOben.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEbeneNachOben.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEbeneNachOben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEbeneNachOben.ForeColor = System.Drawing.Color.Black
        Me.btnEbeneNachOben.Image = CType(resources.GetObject("btnEbeneNachOben.Image"), System.Drawing.Image)
        Me.btnEbeneNachOben.Location = New System.Drawing.Point(475, 365)
        Me.btnEbeneNachOben.Name = "btnEbeneNachOben"
        Me.btnEbeneNachOben.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnEbeneNachOben.Size = New System.Drawing.Size(26, 24)
        Me.btnEbeneNachOben.TabIndex = 7
        Me.btnEbeneNachOben.TabStop = False
        Me.btnEbeneNachOben.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnEbeneNachOben, "Eine Ebene nach oben")
        Me.btnEbeneNachOben.UseVisualStyleBackColor = False
        Me.btnEbeneNachOben.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnEbeneNachOben.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnEbeneNachOben.Belletra_BorderRadius = 3
        Me.btnEbeneNachOben.Belletra_BorderSize = 1
        Me.btnEbeneNachOben.Belletra_UseCustomFlatDesign = False
        Me.btnEbeneNachOben.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEbeneNachOben.EvrovanClickOnEnter = False
        Me.btnEbeneNachOben.EvrovanImageKey = "OrdnerNachOben"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(394, 0)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 6
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'Navigatior
        '
        Me.Navigatior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Navigatior.AutoSize = False
        Me.Navigatior.Dock = System.Windows.Forms.DockStyle.None
        Me.Navigatior.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navigatior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAnsicht, Me.btnDateiHinzufügen, Me.btnAktualisieren, Me.btnDateiLoeschen})
        Me.Navigatior.Location = New System.Drawing.Point(21, 18)
        Me.Navigatior.Name = "Navigatior"
        Me.Navigatior.Size = New System.Drawing.Size(595, 25)
        Me.Navigatior.TabIndex = 4
        Me.Navigatior.Text = "BelletraToolStrip1"
        '
        'btnAnsicht
        '
        Me.btnAnsicht.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAnsicht.BackColor = System.Drawing.Color.Transparent
        Me.btnAnsicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListToolStripMenuItem, Me.DetailsToolStripMenuItem, Me.LargeIconsToolStripMenuItem, Me.SmallIconsToolStripMenuItem, Me.TileToolStripMenuItem})
        Me.btnAnsicht.Image = CType(resources.GetObject("btnAnsicht.Image"), System.Drawing.Image)
        Me.btnAnsicht.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnAnsicht.Name = "btnAnsicht"
        Me.btnAnsicht.Size = New System.Drawing.Size(89, 22)
        Me.btnAnsicht.Text = "Ansichten"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ListToolStripMenuItem.Text = "Liste"
        '
        'DetailsToolStripMenuItem
        '
        Me.DetailsToolStripMenuItem.Checked = True
        Me.DetailsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DetailsToolStripMenuItem.Name = "DetailsToolStripMenuItem"
        Me.DetailsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DetailsToolStripMenuItem.Text = "Details"
        '
        'LargeIconsToolStripMenuItem
        '
        Me.LargeIconsToolStripMenuItem.Name = "LargeIconsToolStripMenuItem"
        Me.LargeIconsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LargeIconsToolStripMenuItem.Text = "Große Symbole"
        '
        'SmallIconsToolStripMenuItem
        '
        Me.SmallIconsToolStripMenuItem.Name = "SmallIconsToolStripMenuItem"
        Me.SmallIconsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SmallIconsToolStripMenuItem.Text = "Kleine Symbole"
        '
        'TileToolStripMenuItem
        '
        Me.TileToolStripMenuItem.Name = "TileToolStripMenuItem"
        Me.TileToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TileToolStripMenuItem.Text = "Nebeneinander"
        '
        'btnDateiHinzufügen
        '
        Me.btnDateiHinzufügen.Image = CType(resources.GetObject("btnDateiHinzufügen.Image"), System.Drawing.Image)
        Me.btnDateiHinzufügen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDateiHinzufügen.Name = "btnDateiHinzufügen"
        Me.btnDateiHinzufügen.Size = New System.Drawing.Size(117, 22)
        Me.btnDateiHinzufügen.Text = "Datei hinzufügen"
        Me.btnDateiHinzufügen.ToolTipText = "Datei hinzufügen"
        Me.btnDateiHinzufügen.EvrovanImageKey = "Plus"
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnAktualisieren.Image = CType(resources.GetObject("btnAktualisieren.Image"), System.Drawing.Image)
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(95, 22)
        Me.btnAktualisieren.Text = "Aktualisieren"
        Me.btnAktualisieren.EvrovanImageKey = "Refresh"
        '
        'btnDateiLoeschen
        '
        Me.btnDateiLoeschen.Image = CType(resources.GetObject("btnDateiLoeschen.Image"), System.Drawing.Image)
        Me.btnDateiLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDateiLoeschen.Name = "btnDateiLoeschen"
        Me.btnDateiLoeschen.Size = New System.Drawing.Size(98, 22)
        Me.btnDateiLoeschen.Text = "Datei löschen"
        Me.btnDateiLoeschen.EvrovanImageKey = "Minus"
        '
        'lvFiles
        '
        Me.lvFiles.AllowDrop = True
        Me.lvFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiles.CurrentDirectory = Nothing
        Me.lvFiles.FullRowSelect = True
        Me.lvFiles.HideSelection = False
        Me.lvFiles.Location = New System.Drawing.Point(21, 44)
        Me.lvFiles.MultiSelect = False
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.Size = New System.Drawing.Size(595, 315)
        Me.lvFiles.TabIndex = 3
        Me.lvFiles.UseCompatibleStateImageBehavior = False
        Me.lvFiles.EvrovanAllowUsersToSortColumns = True
        Me.lvFiles.EvrovanCallbackAnsichtAktualisieren = Nothing
        Me.lvFiles.EvrovanDirectory = Nothing
        Me.lvFiles.EvrovanRegistryKey = ""
        Me.lvFiles.EvrovanRightClickMenueVisible = False
        Me.lvFiles.EvrovanSaveColumnSort = True
        '
        'btnOrdner
        '
        Me.btnOrdner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOrdner.BackColor = System.Drawing.Color.White
        Me.btnOrdner.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOrdner.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnOrdner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrdner.ForeColor = System.Drawing.Color.Black
        Me.btnOrdner.Image = CType(resources.GetObject("btnOrdner.Image"), System.Drawing.Image)
        Me.btnOrdner.Location = New System.Drawing.Point(507, 365)
        Me.btnOrdner.Name = "btnOrdner"
        Me.btnOrdner.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnOrdner.Size = New System.Drawing.Size(26, 24)
        Me.btnOrdner.TabIndex = 2
        Me.btnOrdner.TabStop = False
        Me.btnOrdner.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnOrdner, "Verzeichnis im Explorer öffnen.")
        Me.btnOrdner.UseVisualStyleBackColor = False
        Me.btnOrdner.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnOrdner.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnOrdner.Belletra_BorderRadius = 0
        Me.btnOrdner.Belletra_BorderSize = 1
        Me.btnOrdner.Belletra_UseCustomFlatDesign = False
        Me.btnOrdner.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOrdner.EvrovanClickOnEnter = False
        Me.btnOrdner.EvrovanImageKey = "Ordner"
        '
        'txtPfad
        '
        Me.txtPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPfad.Location = New System.Drawing.Point(53, 365)
        Me.txtPfad.Name = "txtPfad"
        Me.txtPfad.ReadOnly = True
        Me.txtPfad.Size = New System.Drawing.Size(416, 20)
        Me.txtPfad.TabIndex = 1
        Me.txtPfad.EvrovanDataBoundProzentBox = False
        Me.txtPfad.EvrovanFormatEnabled = False
        Me.txtPfad.EvrovanFormatString = "#,##0.00"
        Me.txtPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPfad.EvrovanOnFocusTextSelected = False
        Me.txtPfad.EvrovanProzentAusgabeAktivieren = False
        Me.txtPfad.EvrovanProzentText = "0,00000"
        Me.txtPfad.EvrovanSetDefaultValue = True
        Me.txtPfad.EvrovanWinContextMenuEnabled = True
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BelletraLabel1.AutoSize = True
        Me.BelletraLabel1.Location = New System.Drawing.Point(18, 368)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(29, 13)
        Me.BelletraLabel1.TabIndex = 0
        Me.BelletraLabel1.Text = "Pfad"
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'bsOutlook
        '
        '
        'bsZeiten
        '
        '
        'AdrDetailsDokumente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(639, 404)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsDokumente"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -56
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Navigatior.ResumeLayout(False)
        Me.Navigatior.PerformLayout()
        CType(Me.bsOutlook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bsOutlook As System.Windows.Forms.BindingSource
    Friend WithEvents bsZeiten As System.Windows.Forms.BindingSource
    Friend WithEvents btnOrdner As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents lvFiles As Quatero.Controls.EvrovanDirectoryListView
    Friend WithEvents Navigatior As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnAnsicht As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LargeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDateiHinzufügen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents btnAktualisieren As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnEbeneNachOben As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDateiLoeschen As Quatero.Controls.EvrovanSmallToolStripButton
End Class
