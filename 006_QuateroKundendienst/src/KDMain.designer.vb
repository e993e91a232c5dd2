<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDMain))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.btnSuchMenue = New Quatero.Controls.EvrovanButton()
        Me.bNavKD = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.lblAnzahl = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.btnRefreshData = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnSucheAbbrechen = New System.Windows.Forms.ToolStripButton()
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.btnAnlegenKey = New Quatero.Controls.EvrovanButton()
        Me.btnSuche = New Quatero.Controls.EvrovanButton()
        Me.txtSucheBegriff = New Quatero.Controls.EvrovanTextBox()
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.SubFormHolderMain = New Quatero.Controls.SubFormHolder()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsKD = New System.Windows.Forms.BindingSource(Me.components)
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnKDübersicht = New System.Windows.Forms.ToolStripButton()
        Me.btnStapelverarbeitung = New System.Windows.Forms.ToolStripButton()
        Me.btnStapelMenue = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mItem_StapelverarbeitungNeuesFenster = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_Stapelverarbeitung = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mItem_StapelAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mItem_OffeneFälligkeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSuchenGroß = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.SubFormHolderAnsicht = New Quatero.Controls.SubFormHolder()
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.bNavKD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavKD.SuspendLayout()
        CType(Me.bsKD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menue.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 55)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnSuchMenue)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.bNavKD)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnAnlegen)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnAnlegenKey)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnSuche)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.txtSucheBegriff)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.trvNavigation)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.SubFormHolderMain)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1132, 669)
        Me.EvrovanSplitContainer1.SplitterDistance = 296
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "KDVerwSplitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'btnSuchMenue
        '
        Me.btnSuchMenue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchMenue.Image = CType(resources.GetObject("btnSuchMenue.Image"), System.Drawing.Image)
        Me.btnSuchMenue.Location = New System.Drawing.Point(266, 5)
        Me.btnSuchMenue.Name = "btnSuchMenue"
        Me.btnSuchMenue.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchMenue.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchMenue.EvrovanClickOnEnter = False
        Me.btnSuchMenue.EvrovanImageKey = "DropDown"
        Me.btnSuchMenue.TabIndex = 34
        Me.btnSuchMenue.UseVisualStyleBackColor = True
        '
        'bNavKD
        '
        Me.bNavKD.AddNewItem = Nothing
        Me.bNavKD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavKD.AutoSize = False
        Me.bNavKD.CountItem = Nothing
        Me.bNavKD.CountItemFormat = "{0} Sätze"
        Me.bNavKD.DeleteItem = Nothing
        Me.bNavKD.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavKD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavKD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAnzahl, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorMoveNextItem, Me.btnRefreshData, Me.btnSucheAbbrechen})
        Me.bNavKD.Location = New System.Drawing.Point(4, 612)
        Me.bNavKD.MoveFirstItem = Nothing
        Me.bNavKD.MoveLastItem = Nothing
        Me.bNavKD.MoveNextItem = Nothing
        Me.bNavKD.MovePreviousItem = Nothing
        Me.bNavKD.Name = "bNavKD"
        Me.bNavKD.PositionItem = Nothing
        Me.bNavKD.Size = New System.Drawing.Size(288, 25)
        Me.bNavKD.TabIndex = 24
        '
        'lblAnzahl
        '
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Size = New System.Drawing.Size(43, 22)
        Me.lblAnzahl.Tag = ""
        Me.lblAnzahl.Text = "0 Sätze"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Vorgänger Adressen anzeigen"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Nächste Adresse anzeigen"
        '
        'btnRefreshData
        '
        Me.btnRefreshData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshData.Image = CType(resources.GetObject("btnRefreshData.Image"), System.Drawing.Image)
        Me.btnRefreshData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshData.Name = "btnRefreshData"
        Me.btnRefreshData.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshData.EvrovanImageKey = "Refresh"
        Me.btnRefreshData.Text = "Liste aktualisieren"
        '
        'btnSucheAbbrechen
        '
        Me.btnSucheAbbrechen.AutoToolTip = False
        Me.btnSucheAbbrechen.Checked = True
        Me.btnSucheAbbrechen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnSucheAbbrechen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSucheAbbrechen.Image = CType(resources.GetObject("btnSucheAbbrechen.Image"), System.Drawing.Image)
        Me.btnSucheAbbrechen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSucheAbbrechen.Name = "btnSucheAbbrechen"
        Me.btnSucheAbbrechen.Size = New System.Drawing.Size(92, 22)
        Me.btnSucheAbbrechen.Text = "Suche beenden"
        Me.btnSucheAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen.BackColor = System.Drawing.Color.Transparent
        Me.btnAnlegen.Image = CType(resources.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.Location = New System.Drawing.Point(5, 640)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.btnAnlegen, "Adresse hinzufügen")
        Me.btnAnlegen.UseVisualStyleBackColor = False
        '
        'btnAnlegenKey
        '
        Me.btnAnlegenKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegenKey.Location = New System.Drawing.Point(5, 640)
        Me.btnAnlegenKey.Name = "btnAnlegenKey"
        Me.btnAnlegenKey.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegenKey.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegenKey.EvrovanClickOnEnter = False
        Me.btnAnlegenKey.EvrovanImageKey = Nothing
        Me.btnAnlegenKey.TabIndex = 32
        Me.btnAnlegenKey.Text = "&A"
        Me.btnAnlegenKey.UseVisualStyleBackColor = True
        '
        'btnSuche
        '
        Me.btnSuche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuche.Image = CType(resources.GetObject("btnSuche.Image"), System.Drawing.Image)
        Me.btnSuche.Location = New System.Drawing.Point(239, 5)
        Me.btnSuche.Name = "btnSuche"
        Me.btnSuche.Size = New System.Drawing.Size(26, 24)
        Me.btnSuche.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuche.EvrovanClickOnEnter = False
        Me.btnSuche.EvrovanImageKey = "Suchen"
        Me.btnSuche.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.btnSuche, "Suchen Dialog öffnen")
        Me.btnSuche.UseVisualStyleBackColor = True
        '
        'txtSucheBegriff
        '
        Me.txtSucheBegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSucheBegriff.Location = New System.Drawing.Point(3, 7)
        Me.txtSucheBegriff.Name = "txtSucheBegriff"
        Me.txtSucheBegriff.Size = New System.Drawing.Size(231, 20)
        Me.txtSucheBegriff.EvrovanDataBoundProzentBox = False
        Me.txtSucheBegriff.EvrovanFormatEnabled = False
        Me.txtSucheBegriff.EvrovanFormatString = "#,##0.00"
        Me.txtSucheBegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSucheBegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSucheBegriff.EvrovanOnFocusTextSelected = False
        Me.txtSucheBegriff.EvrovanProzentAusgabeAktivieren = False
        Me.txtSucheBegriff.EvrovanProzentText = "0,00000"
        Me.txtSucheBegriff.EvrovanSetDefaultValue = True
        Me.txtSucheBegriff.EvrovanWinContextMenuEnabled = True
        Me.txtSucheBegriff.TabIndex = 21
        '
        'trvNavigation
        '
        Me.trvNavigation.AllowDrop = True
        Me.trvNavigation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvNavigation.HideSelection = False
        Me.trvNavigation.ImageKey = "leer.png"
        Me.trvNavigation.Location = New System.Drawing.Point(3, 33)
        Me.trvNavigation.Name = "trvNavigation"
        Me.trvNavigation.ShowNodeToolTips = True
        Me.trvNavigation.Size = New System.Drawing.Size(290, 578)
        Me.trvNavigation.TabIndex = 20
        '
        'SubFormHolderMain
        '
        Me.SubFormHolderMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolderMain.Location = New System.Drawing.Point(3, 2)
        Me.SubFormHolderMain.Name = "SubFormHolderMain"
        Me.SubFormHolderMain.Size = New System.Drawing.Size(826, 635)
        Me.SubFormHolderMain.SubForm = Nothing
        Me.SubFormHolderMain.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderMain.SubFormOhneClose = Nothing
        Me.SubFormHolderMain.TabIndex = 0
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnKDübersicht, Me.btnStapelverarbeitung, Me.btnStapelMenue, Me.ToolStripSeparator2, Me.btnSuchenGroß, Me.ToolStripSeparator3, Me.btnEinstellungen})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(1132, 54)
        Me.Menue.TabIndex = 10
        '
        'btnKDübersicht
        '
        Me.btnKDübersicht.AutoToolTip = False
        Me.btnKDübersicht.Checked = True
        Me.btnKDübersicht.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnKDübersicht.Image = CType(resources.GetObject("btnKDübersicht.Image"), System.Drawing.Image)
        Me.btnKDübersicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnKDübersicht.Name = "btnKDübersicht"
        Me.btnKDübersicht.Size = New System.Drawing.Size(83, 51)
        Me.btnKDübersicht.Text = "Kundenbaum"
        Me.btnKDübersicht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKDübersicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnKDübersicht.ToolTipText = "Kundenbaum anzeigen"
        '
        'btnStapelverarbeitung
        '
        Me.btnStapelverarbeitung.Image = CType(resources.GetObject("btnStapelverarbeitung.Image"), System.Drawing.Image)
        Me.btnStapelverarbeitung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnStapelverarbeitung.Name = "btnStapelverarbeitung"
        Me.btnStapelverarbeitung.Size = New System.Drawing.Size(110, 51)
        Me.btnStapelverarbeitung.Text = "Stapelverarbeitung"
        Me.btnStapelverarbeitung.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStapelverarbeitung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnStapelverarbeitung.ToolTipText = "Stapelverarbeitung öffnen"
        '
        'btnStapelMenue
        '
        Me.btnStapelMenue.AutoSize = False
        Me.btnStapelMenue.AutoToolTip = False
        Me.btnStapelMenue.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.btnStapelMenue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mItem_StapelverarbeitungNeuesFenster, Me.mItem_Stapelverarbeitung, Me.ToolStripSeparator1, Me.mItem_StapelAnzeigenToolStripMenuItem, Me.mItem_OffeneFälligkeitenToolStripMenuItem})
        Me.btnStapelMenue.Name = "btnStapelMenue"
        Me.btnStapelMenue.Size = New System.Drawing.Size(20, 51)
        Me.btnStapelMenue.Text = "ToolStripDropDownButton1"
        Me.btnStapelMenue.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'mItem_StapelverarbeitungNeuesFenster
        '
        Me.mItem_StapelverarbeitungNeuesFenster.Name = "mItem_StapelverarbeitungNeuesFenster"
        Me.mItem_StapelverarbeitungNeuesFenster.Size = New System.Drawing.Size(248, 22)
        Me.mItem_StapelverarbeitungNeuesFenster.Text = "Stapelverarbeitung neues Fenster"
        '
        'mItem_Stapelverarbeitung
        '
        Me.mItem_Stapelverarbeitung.Name = "mItem_Stapelverarbeitung"
        Me.mItem_Stapelverarbeitung.Size = New System.Drawing.Size(248, 22)
        Me.mItem_Stapelverarbeitung.Text = "Stapelverarbeitung"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(245, 6)
        '
        'mItem_StapelAnzeigenToolStripMenuItem
        '
        Me.mItem_StapelAnzeigenToolStripMenuItem.Name = "mItem_StapelAnzeigenToolStripMenuItem"
        Me.mItem_StapelAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.mItem_StapelAnzeigenToolStripMenuItem.Text = "Stapel anzeigen"
        '
        'mItem_OffeneFälligkeitenToolStripMenuItem
        '
        Me.mItem_OffeneFälligkeitenToolStripMenuItem.Image = My.Resources.Resources.Glocke
        Me.mItem_OffeneFälligkeitenToolStripMenuItem.Name = "mItem_OffeneFälligkeitenToolStripMenuItem"
        Me.mItem_OffeneFälligkeitenToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.mItem_OffeneFälligkeitenToolStripMenuItem.Text = "Offene Fälligkeiten"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btnSuchenGroß
        '
        Me.btnSuchenGroß.Image = CType(resources.GetObject("btnSuchenGroß.Image"), System.Drawing.Image)
        Me.btnSuchenGroß.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSuchenGroß.Name = "btnSuchenGroß"
        Me.btnSuchenGroß.Size = New System.Drawing.Size(68, 51)
        Me.btnSuchenGroß.Text = "   Suchen   "
        Me.btnSuchenGroß.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSuchenGroß.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSuchenGroß.ToolTipText = "Suche öffnen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 51)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEinstellungen.ToolTipText = "Programmeinstellungen öffnen"
        '
        'SubFormHolderAnsicht
        '
        Me.SubFormHolderAnsicht.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolderAnsicht.Location = New System.Drawing.Point(0, 55)
        Me.SubFormHolderAnsicht.Name = "SubFormHolderAnsicht"
        Me.SubFormHolderAnsicht.Size = New System.Drawing.Size(1132, 669)
        Me.SubFormHolderAnsicht.SubForm = Nothing
        Me.SubFormHolderAnsicht.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderAnsicht.SubFormOhneClose = Nothing
        Me.SubFormHolderAnsicht.TabIndex = 0
        Me.SubFormHolderAnsicht.Visible = False
        '
        'KDMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1132, 724)
        Me.Controls.Add(Me.Menue)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Controls.Add(Me.SubFormHolderAnsicht)
        Me.MinimumSize = New System.Drawing.Size(1000, 631)
        Me.Name = "KDMain"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -70
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Kundendienst
        Me.EvrovanFormWindowSaveOption = CType(0, Quatero.Basis.FormsCore.UtilFormWindowSaveOption)
        Me.Text = "Kundendienst"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel1.PerformLayout()
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.bNavKD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavKD.ResumeLayout(False)
        Me.bNavKD.PerformLayout()
        CType(Me.bsKD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents txtSucheBegriff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents btnSuche As Quatero.Controls.EvrovanButton
    Friend WithEvents SubFormHolderMain As Quatero.Controls.SubFormHolder
    Friend WithEvents bNavKD As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents lblAnzahl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegenKey As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSucheAbbrechen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshData As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsKD As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnKDübersicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStapelverarbeitung As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStapelMenue As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mItem_StapelverarbeitungNeuesFenster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Stapelverarbeitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents SubFormHolderAnsicht As Quatero.Controls.SubFormHolder
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSuchMenue As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mItem_StapelAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_OffeneFälligkeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSuchenGroß As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
