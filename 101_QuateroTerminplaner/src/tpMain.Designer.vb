<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpMain))
        Me.lblTitel = New System.Windows.Forms.Label
        Me.cmbObjekttypen = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbTerminarten = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkAlle = New System.Windows.Forms.CheckBox
        Me.chkListObjekte = New System.Windows.Forms.CheckedListBox
        Me.Menue = New Quatero.Controls.EvrovanToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.btnNeu = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnHeute = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTagesansicht = New System.Windows.Forms.ToolStripButton
        Me.btnWochensansicht = New System.Windows.Forms.ToolStripButton
        Me.btnMonatsansicht = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSuchen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnGoogleSync = New System.Windows.Forms.ToolStripButton
        Me.btnGSyncMenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.GSyncMenu_GoogleKalender = New System.Windows.Forms.ToolStripMenuItem
        Me.GSyncMenu_Konfiguration = New System.Windows.Forms.ToolStripMenuItem
        Me.GSyncMenu_Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GSyncMenu_AutomatischAbgleichen = New System.Windows.Forms.ToolStripMenuItem
        Me.SepGMenu = New System.Windows.Forms.ToolStripSeparator
        Me.btnListenDrucken = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnVerwaltung = New System.Windows.Forms.ToolStripButton
        Me.panelFormHolder = New System.Windows.Forms.Panel
        Me.btnPrevDay = New System.Windows.Forms.Button
        Me.btnNextDay = New System.Windows.Forms.Button
        Me.ctlKalender = New Quatero.Controls.EvrovanMonthCalendar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnTerminfehler = New Quatero.Controls.EvrovanButton
        Me.btnAlleAnzeigen = New System.Windows.Forms.Button
        Me.lblLetzterAbgleich = New System.Windows.Forms.Label
        Me.TpSplitContainerMain = New Quatero.Controls.EvrovanSplitContainer
        Me.TabCtlMain = New System.Windows.Forms.TabControl
        Me.TabPageAnsicht = New System.Windows.Forms.TabPage
        Me.TabPageParkplatz = New System.Windows.Forms.TabPage
        Me.SubFormHolderPark = New Quatero.Controls.SubFormHolder
        Me.TabPageKD = New System.Windows.Forms.TabPage
        Me.SubFormHolderKD = New Quatero.Controls.SubFormHolder
        Me.lblDragDropTime = New System.Windows.Forms.Label
        Me.ctlWochentage = New Quatero.Terminplaner.ctlWochenSkala
        Me.grdTermine = New Quatero.Terminplaner.ctlDataGridViewKalender
        Me.ctlMonatWochen = New Quatero.Terminplaner.ctlMonatSkala
        Me.bsKD = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Menue.SuspendLayout()
        CType(Me.TpSplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TpSplitContainerMain.Panel1.SuspendLayout()
        Me.TpSplitContainerMain.Panel2.SuspendLayout()
        Me.TpSplitContainerMain.SuspendLayout()
        Me.TabCtlMain.SuspendLayout()
        Me.TabPageAnsicht.SuspendLayout()
        Me.TabPageParkplatz.SuspendLayout()
        Me.TabPageKD.SuspendLayout()
        CType(Me.grdTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsKD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.Black
        Me.lblTitel.Location = New System.Drawing.Point(7, 2)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(815, 30)
        Me.lblTitel.TabIndex = 5
        Me.lblTitel.Text = "lblTitel"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbObjekttypen
        '
        Me.cmbObjekttypen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbObjekttypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObjekttypen.FormattingEnabled = True
        Me.cmbObjekttypen.Location = New System.Drawing.Point(6, 19)
        Me.cmbObjekttypen.Name = "cmbObjekttypen"
        Me.cmbObjekttypen.Size = New System.Drawing.Size(178, 21)
        Me.cmbObjekttypen.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbObjekttypen)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(191, 57)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Typen"
        '
        'cmbTerminarten
        '
        Me.cmbTerminarten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTerminarten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminarten.Location = New System.Drawing.Point(6, 19)
        Me.cmbTerminarten.Name = "cmbTerminarten"
        Me.cmbTerminarten.Size = New System.Drawing.Size(178, 21)
        Me.cmbTerminarten.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbTerminarten)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(191, 61)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Terminarten"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkAlle)
        Me.GroupBox3.Controls.Add(Me.chkListObjekte)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 137)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(191, 268)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Personal/Arbeitsmittel"
        '
        'chkAlle
        '
        Me.chkAlle.AutoSize = True
        Me.chkAlle.Location = New System.Drawing.Point(9, 24)
        Me.chkAlle.Name = "chkAlle"
        Me.chkAlle.Size = New System.Drawing.Size(43, 17)
        Me.chkAlle.TabIndex = 2
        Me.chkAlle.Text = "Alle"
        Me.chkAlle.UseVisualStyleBackColor = True
        '
        'chkListObjekte
        '
        Me.chkListObjekte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkListObjekte.FormattingEnabled = True
        Me.chkListObjekte.Location = New System.Drawing.Point(6, 49)
        Me.chkListObjekte.Name = "chkListObjekte"
        Me.chkListObjekte.Size = New System.Drawing.Size(178, 214)
        Me.chkListObjekte.TabIndex = 0
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.btnNeu, Me.ToolStripSeparator5, Me.btnHeute, Me.ToolStripSeparator1, Me.btnTagesansicht, Me.btnWochensansicht, Me.btnMonatsansicht, Me.ToolStripSeparator2, Me.btnSuchen, Me.ToolStripSeparator4, Me.btnGoogleSync, Me.btnGSyncMenu, Me.SepGMenu, Me.btnListenDrucken, Me.ToolStripSeparator3, Me.btnVerwaltung})
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(1046, 49)
        Me.Menue.TabIndex = 8
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(200, 46)
        '
        'btnNeu
        '
        Me.btnNeu.Image = My.Resources.Resources.TerminNeuMn
        Me.btnNeu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNeu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNeu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Size = New System.Drawing.Size(84, 46)
        Me.btnNeu.Text = "Neuer Termin"
        Me.btnNeu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNeu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNeu.ToolTipText = "Neuen Termin anlegen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 49)
        '
        'btnHeute
        '
        Me.btnHeute.Image = My.Resources.Resources.WochentagMn
        Me.btnHeute.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHeute.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHeute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHeute.Name = "btnHeute"
        Me.btnHeute.Size = New System.Drawing.Size(43, 46)
        Me.btnHeute.Text = "Heute"
        Me.btnHeute.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHeute.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHeute.ToolTipText = "Heutigen Tag anzeigen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 49)
        '
        'btnTagesansicht
        '
        Me.btnTagesansicht.Checked = True
        Me.btnTagesansicht.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnTagesansicht.Image = My.Resources.Resources.TagesansichtMn
        Me.btnTagesansicht.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTagesansicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTagesansicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTagesansicht.Name = "btnTagesansicht"
        Me.btnTagesansicht.Size = New System.Drawing.Size(80, 46)
        Me.btnTagesansicht.Text = "Tagesansicht"
        Me.btnTagesansicht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTagesansicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTagesansicht.ToolTipText = "Tagesansicht anzeigen"
        '
        'btnWochensansicht
        '
        Me.btnWochensansicht.Image = My.Resources.Resources.WochenansichtNeuMn
        Me.btnWochensansicht.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWochensansicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnWochensansicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnWochensansicht.Name = "btnWochensansicht"
        Me.btnWochensansicht.Size = New System.Drawing.Size(93, 46)
        Me.btnWochensansicht.Text = "Wochenansicht"
        Me.btnWochensansicht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWochensansicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnWochensansicht.ToolTipText = "Wochenansicht anzeigen"
        '
        'btnMonatsansicht
        '
        Me.btnMonatsansicht.Image = My.Resources.Resources.WochenansichtMn
        Me.btnMonatsansicht.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMonatsansicht.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMonatsansicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMonatsansicht.Name = "btnMonatsansicht"
        Me.btnMonatsansicht.Size = New System.Drawing.Size(89, 46)
        Me.btnMonatsansicht.Text = "Monatsansicht"
        Me.btnMonatsansicht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMonatsansicht.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMonatsansicht.ToolTipText = "Monatsansicht anzeigen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 49)
        '
        'btnSuchen
        '
        Me.btnSuchen.Image = My.Resources.Resources.SuchenMn
        Me.btnSuchen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSuchen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSuchen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(97, 46)
        Me.btnSuchen.Text = "Termine Suchen"
        Me.btnSuchen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSuchen.ToolTipText = "Terminsuche anzeigen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 49)
        '
        'btnGoogleSync
        '
        Me.btnGoogleSync.Image = My.Resources.Resources.Abgleich_24
        Me.btnGoogleSync.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGoogleSync.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGoogleSync.Name = "btnGoogleSync"
        Me.btnGoogleSync.Size = New System.Drawing.Size(77, 46)
        Me.btnGoogleSync.Tag = "GoogleMenu"
        Me.btnGoogleSync.Text = "Google Sync"
        Me.btnGoogleSync.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGoogleSync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGoogleSync.ToolTipText = "Mit Google Kalender synchronisieren."
        Me.btnGoogleSync.Visible = False
        '
        'btnGSyncMenu
        '
        Me.btnGSyncMenu.AutoSize = False
        Me.btnGSyncMenu.AutoToolTip = False
        Me.btnGSyncMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.btnGSyncMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GSyncMenu_GoogleKalender, Me.GSyncMenu_Konfiguration, Me.GSyncMenu_Separator1, Me.GSyncMenu_AutomatischAbgleichen})
        Me.btnGSyncMenu.Image = CType(resources.GetObject("btnGSyncMenu.Image"), System.Drawing.Image)
        Me.btnGSyncMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGSyncMenu.Name = "btnGSyncMenu"
        Me.btnGSyncMenu.Size = New System.Drawing.Size(20, 51)
        Me.btnGSyncMenu.Tag = "GoogleMenu"
        Me.btnGSyncMenu.Text = "ToolStripDropDownButton1"
        Me.btnGSyncMenu.Visible = False
        '
        'GSyncMenu_GoogleKalender
        '
        Me.GSyncMenu_GoogleKalender.Image = My.Resources.Resources.Google24
        Me.GSyncMenu_GoogleKalender.Name = "GSyncMenu_GoogleKalender"
        Me.GSyncMenu_GoogleKalender.Size = New System.Drawing.Size(211, 22)
        Me.GSyncMenu_GoogleKalender.Text = "Google Kalender online"
        '
        'GSyncMenu_Konfiguration
        '
        Me.GSyncMenu_Konfiguration.Name = "GSyncMenu_Konfiguration"
        Me.GSyncMenu_Konfiguration.Size = New System.Drawing.Size(211, 22)
        Me.GSyncMenu_Konfiguration.Text = "Google Kalender Manager"
        '
        'GSyncMenu_Separator1
        '
        Me.GSyncMenu_Separator1.Name = "GSyncMenu_Separator1"
        Me.GSyncMenu_Separator1.Size = New System.Drawing.Size(208, 6)
        Me.GSyncMenu_Separator1.Visible = False
        '
        'GSyncMenu_AutomatischAbgleichen
        '
        Me.GSyncMenu_AutomatischAbgleichen.Name = "GSyncMenu_AutomatischAbgleichen"
        Me.GSyncMenu_AutomatischAbgleichen.Size = New System.Drawing.Size(211, 22)
        Me.GSyncMenu_AutomatischAbgleichen.Text = "Automatisch abgleichen"
        Me.GSyncMenu_AutomatischAbgleichen.Visible = False
        '
        'SepGMenu
        '
        Me.SepGMenu.Name = "SepGMenu"
        Me.SepGMenu.Size = New System.Drawing.Size(6, 49)
        Me.SepGMenu.Tag = "GoogleMenu"
        Me.SepGMenu.Visible = False
        '
        'btnListenDrucken
        '
        Me.btnListenDrucken.Image = My.Resources.Resources.ListenDruckenMn
        Me.btnListenDrucken.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnListenDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnListenDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnListenDrucken.Name = "btnListenDrucken"
        Me.btnListenDrucken.Size = New System.Drawing.Size(88, 46)
        Me.btnListenDrucken.Text = "Listen drucken"
        Me.btnListenDrucken.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnListenDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnListenDrucken.ToolTipText = "Druckübersicht anzeigen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 49)
        '
        'btnVerwaltung
        '
        Me.btnVerwaltung.Image = My.Resources.Resources.VerwaltungMn
        Me.btnVerwaltung.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVerwaltung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVerwaltung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVerwaltung.Name = "btnVerwaltung"
        Me.btnVerwaltung.Size = New System.Drawing.Size(82, 46)
        Me.btnVerwaltung.Text = "Einstellungen"
        Me.btnVerwaltung.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVerwaltung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVerwaltung.ToolTipText = "Terminplaner Einstellungen öffnen"
        '
        'panelFormHolder
        '
        Me.panelFormHolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelFormHolder.Location = New System.Drawing.Point(0, 48)
        Me.panelFormHolder.Name = "panelFormHolder"
        Me.panelFormHolder.Size = New System.Drawing.Size(1046, 10)
        Me.panelFormHolder.TabIndex = 10
        Me.panelFormHolder.Visible = False
        '
        'btnPrevDay
        '
        Me.btnPrevDay.Location = New System.Drawing.Point(11, 4)
        Me.btnPrevDay.Name = "btnPrevDay"
        Me.btnPrevDay.Size = New System.Drawing.Size(31, 23)
        Me.btnPrevDay.TabIndex = 11
        Me.btnPrevDay.Text = "<"
        Me.btnPrevDay.UseVisualStyleBackColor = True
        '
        'btnNextDay
        '
        Me.btnNextDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextDay.Location = New System.Drawing.Point(785, 4)
        Me.btnNextDay.Name = "btnNextDay"
        Me.btnNextDay.Size = New System.Drawing.Size(31, 23)
        Me.btnNextDay.TabIndex = 12
        Me.btnNextDay.Text = ">"
        Me.btnNextDay.UseVisualStyleBackColor = True
        '
        'ctlKalender
        '
        Me.ctlKalender.CausesValidation = False
        Me.ctlKalender.DateChangedCallback = Nothing
        Me.ctlKalender.DateSelectedCallback = Nothing
        Me.ctlKalender.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.ctlKalender.Location = New System.Drawing.Point(0, 2)
        Me.ctlKalender.Name = "ctlKalender"
        Me.ctlKalender.TabIndex = 2
        Me.ctlKalender.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ctlKalender.TitleForeColor = System.Drawing.Color.Black
        '
        'btnTerminfehler
        '
        Me.btnTerminfehler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTerminfehler.Image = CType(resources.GetObject("btnTerminfehler.Image"), System.Drawing.Image)
        Me.btnTerminfehler.Location = New System.Drawing.Point(10, 612)
        Me.btnTerminfehler.Name = "btnTerminfehler"
        Me.btnTerminfehler.Size = New System.Drawing.Size(26, 24)
        Me.btnTerminfehler.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnTerminfehler.EvrovanClickOnEnter = False
        Me.btnTerminfehler.EvrovanImageKey = "FlaggeRot"
        Me.btnTerminfehler.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnTerminfehler, "Fehlerhafte Termine")
        Me.btnTerminfehler.UseVisualStyleBackColor = True
        '
        'btnAlleAnzeigen
        '
        Me.btnAlleAnzeigen.Location = New System.Drawing.Point(7, 37)
        Me.btnAlleAnzeigen.Name = "btnAlleAnzeigen"
        Me.btnAlleAnzeigen.Size = New System.Drawing.Size(117, 41)
        Me.btnAlleAnzeigen.TabIndex = 15
        Me.btnAlleAnzeigen.Text = "Alle anzeigen"
        Me.btnAlleAnzeigen.UseVisualStyleBackColor = True
        Me.btnAlleAnzeigen.Visible = False
        '
        'lblLetzterAbgleich
        '
        Me.lblLetzterAbgleich.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLetzterAbgleich.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLetzterAbgleich.Location = New System.Drawing.Point(595, 622)
        Me.lblLetzterAbgleich.Name = "lblLetzterAbgleich"
        Me.lblLetzterAbgleich.Size = New System.Drawing.Size(224, 13)
        Me.lblLetzterAbgleich.TabIndex = 16
        Me.lblLetzterAbgleich.Text = "Letzter Abgleich   "
        Me.lblLetzterAbgleich.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLetzterAbgleich.Visible = False
        '
        'TpSplitContainerMain
        '
        Me.TpSplitContainerMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TpSplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.TpSplitContainerMain.Location = New System.Drawing.Point(0, 48)
        Me.TpSplitContainerMain.Name = "TpSplitContainerMain"
        '
        'TpSplitContainerMain.Panel1
        '
        Me.TpSplitContainerMain.Panel1.Controls.Add(Me.TabCtlMain)
        Me.TpSplitContainerMain.Panel1.Controls.Add(Me.ctlKalender)
        Me.TpSplitContainerMain.Panel1.Controls.Add(Me.btnTerminfehler)
        '
        'TpSplitContainerMain.Panel2
        '
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.lblDragDropTime)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.lblLetzterAbgleich)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.btnAlleAnzeigen)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.ctlWochentage)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.ctlMonatWochen)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.btnPrevDay)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.btnNextDay)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.grdTermine)
        Me.TpSplitContainerMain.Panel2.Controls.Add(Me.lblTitel)
        Me.TpSplitContainerMain.Size = New System.Drawing.Size(1046, 638)
        Me.TpSplitContainerMain.SplitterDistance = 220
        Me.TpSplitContainerMain.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.TpSplitContainerMain.EvrovanSCPanel2MinSize = 25
        Me.TpSplitContainerMain.EvrovanSCSplitterRegistryKey = "TpSplitContainerMain"
        Me.TpSplitContainerMain.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.TpSplitContainerMain.EvrovanSplitterLineEnabled = True
        Me.TpSplitContainerMain.TabIndex = 17
        '
        'TabCtlMain
        '
        Me.TabCtlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCtlMain.Controls.Add(Me.TabPageAnsicht)
        Me.TabCtlMain.Controls.Add(Me.TabPageParkplatz)
        Me.TabCtlMain.Controls.Add(Me.TabPageKD)
        Me.TabCtlMain.Location = New System.Drawing.Point(3, 171)
        Me.TabCtlMain.Name = "TabCtlMain"
        Me.TabCtlMain.SelectedIndex = 0
        Me.TabCtlMain.Size = New System.Drawing.Size(211, 437)
        Me.TabCtlMain.TabIndex = 14
        '
        'TabPageAnsicht
        '
        Me.TabPageAnsicht.Controls.Add(Me.GroupBox2)
        Me.TabPageAnsicht.Controls.Add(Me.GroupBox3)
        Me.TabPageAnsicht.Controls.Add(Me.GroupBox1)
        Me.TabPageAnsicht.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAnsicht.Name = "TabPageAnsicht"
        Me.TabPageAnsicht.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAnsicht.Size = New System.Drawing.Size(203, 411)
        Me.TabPageAnsicht.TabIndex = 0
        Me.TabPageAnsicht.Text = "Ansicht"
        Me.TabPageAnsicht.UseVisualStyleBackColor = True
        '
        'TabPageParkplatz
        '
        Me.TabPageParkplatz.Controls.Add(Me.SubFormHolderPark)
        Me.TabPageParkplatz.Location = New System.Drawing.Point(4, 22)
        Me.TabPageParkplatz.Name = "TabPageParkplatz"
        Me.TabPageParkplatz.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageParkplatz.Size = New System.Drawing.Size(203, 411)
        Me.TabPageParkplatz.TabIndex = 1
        Me.TabPageParkplatz.Text = "Parkplatz"
        Me.TabPageParkplatz.UseVisualStyleBackColor = True
        '
        'SubFormHolderPark
        '
        Me.SubFormHolderPark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderPark.Location = New System.Drawing.Point(3, 3)
        Me.SubFormHolderPark.Name = "SubFormHolderPark"
        Me.SubFormHolderPark.Size = New System.Drawing.Size(197, 405)
        Me.SubFormHolderPark.SubForm = Nothing
        Me.SubFormHolderPark.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderPark.SubFormOhneClose = Nothing
        Me.SubFormHolderPark.TabIndex = 0
        '
        'TabPageKD
        '
        Me.TabPageKD.Controls.Add(Me.SubFormHolderKD)
        Me.TabPageKD.Location = New System.Drawing.Point(4, 22)
        Me.TabPageKD.Name = "TabPageKD"
        Me.TabPageKD.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageKD.Size = New System.Drawing.Size(203, 411)
        Me.TabPageKD.TabIndex = 2
        Me.TabPageKD.Text = "Fälligkeiten"
        Me.TabPageKD.UseVisualStyleBackColor = True
        '
        'SubFormHolderKD
        '
        Me.SubFormHolderKD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderKD.Location = New System.Drawing.Point(3, 3)
        Me.SubFormHolderKD.Name = "SubFormHolderKD"
        Me.SubFormHolderKD.Size = New System.Drawing.Size(197, 405)
        Me.SubFormHolderKD.SubForm = Nothing
        Me.SubFormHolderKD.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderKD.SubFormOhneClose = Nothing
        Me.SubFormHolderKD.TabIndex = 1
        '
        'lblDragDropTime
        '
        Me.lblDragDropTime.AutoSize = True
        Me.lblDragDropTime.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.lblDragDropTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDragDropTime.Location = New System.Drawing.Point(75, 13)
        Me.lblDragDropTime.Name = "lblDragDropTime"
        Me.lblDragDropTime.Size = New System.Drawing.Size(36, 15)
        Me.lblDragDropTime.TabIndex = 17
        Me.lblDragDropTime.Text = "00:00"
        Me.lblDragDropTime.Visible = False
        '
        'ctlWochentage
        '
        Me.ctlWochentage.DayOnClick = Nothing
        Me.ctlWochentage.Location = New System.Drawing.Point(7, 31)
        Me.ctlWochentage.Name = "ctlWochentage"
        Me.ctlWochentage.ReferedDataGridView = Me.grdTermine
        Me.ctlWochentage.Size = New System.Drawing.Size(719, 24)
        Me.ctlWochentage.SkalaTage = Quatero.Terminplaner.ctlWochenSkalaTage.MontagBisFreitrag
        Me.ctlWochentage.TabIndex = 9
        Me.ctlWochentage.TitelFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ctlWochentage.Visible = False
        Me.ctlWochentage.Woche = New Date(CType(0, Long))
        '
        'grdTermine
        '
        Me.grdTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTermine.BackgroundColor = System.Drawing.SystemColors.Control
        Me.grdTermine.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTermine.Location = New System.Drawing.Point(7, 31)
        Me.grdTermine.MultiSelect = False
        Me.grdTermine.Name = "grdTermine"
        Me.grdTermine.Size = New System.Drawing.Size(815, 587)
        Me.grdTermine.TabIndex = 1
        '
        'ctlMonatWochen
        '
        Me.ctlMonatWochen.DayOnClick = Nothing
        Me.ctlMonatWochen.KalenderWochen = Nothing
        Me.ctlMonatWochen.KWOnClick = Nothing
        Me.ctlMonatWochen.Location = New System.Drawing.Point(52, 32)
        Me.ctlMonatWochen.Monat = New Date(2010, 5, 11, 0, 0, 0, 0)
        Me.ctlMonatWochen.Name = "ctlMonatWochen"
        Me.ctlMonatWochen.ReferedDataGridView = Me.grdTermine
        Me.ctlMonatWochen.Size = New System.Drawing.Size(666, 46)
        Me.ctlMonatWochen.SkalaTage = Quatero.Terminplaner.ctlMonatSkalaTage.MontagBisFreitrag
        Me.ctlMonatWochen.TabIndex = 14
        Me.ctlMonatWochen.TitelFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.ctlMonatWochen.Visible = False
        '
        'tpMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1046, 689)
        Me.Controls.Add(Me.panelFormHolder)
        Me.Controls.Add(Me.TpSplitContainerMain)
        Me.Controls.Add(Me.Menue)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "tpMain"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -32
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Terminplaner
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Text = "Terminplaner"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        Me.TpSplitContainerMain.Panel1.ResumeLayout(False)
        Me.TpSplitContainerMain.Panel2.ResumeLayout(False)
        Me.TpSplitContainerMain.Panel2.PerformLayout()
        CType(Me.TpSplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpSplitContainerMain.ResumeLayout(False)
        Me.TabCtlMain.ResumeLayout(False)
        Me.TabPageAnsicht.ResumeLayout(False)
        Me.TabPageParkplatz.ResumeLayout(False)
        Me.TabPageKD.ResumeLayout(False)
        CType(Me.grdTermine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsKD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdTermine As ctlDataGridViewKalender
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents cmbObjekttypen As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTerminarten As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListObjekte As System.Windows.Forms.CheckedListBox
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnNeu As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSuchen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTagesansicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnWochensansicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnListenDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnVerwaltung As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHeute As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctlWochentage As ctlWochenSkala
    Friend WithEvents panelFormHolder As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrevDay As System.Windows.Forms.Button
    Friend WithEvents btnNextDay As System.Windows.Forms.Button
    Friend WithEvents ctlKalender As Quatero.Controls.EvrovanMonthCalendar
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTerminfehler As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctlMonatWochen As ctlMonatSkala
    Friend WithEvents btnMonatsansicht As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAlleAnzeigen As System.Windows.Forms.Button
    Friend WithEvents chkAlle As System.Windows.Forms.CheckBox
    Friend WithEvents btnGoogleSync As System.Windows.Forms.ToolStripButton
    Friend WithEvents SepGMenu As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGSyncMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents GSyncMenu_Konfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSyncMenu_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GSyncMenu_AutomatischAbgleichen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSyncMenu_GoogleKalender As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLetzterAbgleich As System.Windows.Forms.Label
    Friend WithEvents TpSplitContainerMain As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents TabCtlMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageAnsicht As System.Windows.Forms.TabPage
    Friend WithEvents TabPageParkplatz As System.Windows.Forms.TabPage
    Friend WithEvents TabPageKD As System.Windows.Forms.TabPage
    Friend WithEvents bsKD As System.Windows.Forms.BindingSource
    Friend WithEvents lblDragDropTime As System.Windows.Forms.Label
    Friend WithEvents SubFormHolderPark As Quatero.Controls.SubFormHolder
    Friend WithEvents SubFormHolderKD As Quatero.Controls.SubFormHolder
End Class
