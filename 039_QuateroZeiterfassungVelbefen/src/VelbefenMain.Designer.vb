Partial Class VelbefenMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn45 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn46 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VelbefenMain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ProjektRegiedatTab = New System.Windows.Forms.TabPage
        Me.CBÜbertragAnzeigen = New System.Windows.Forms.CheckBox
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox
        Me.BN_Baustellen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdAddBaustellendaten = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.BaustellenDatenLoeschen = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAktualisierenBSDaten = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDatensätzeAkt = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.GridBaustelle = New Quatero.Controls.EvrovanDataGridView
        Me.PersonalTab = New System.Windows.Forms.TabPage
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.BN_Personal = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AddPersonal = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.PersonalLoeschen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ExpPersonal = New System.Windows.Forms.ToolStripButton
        Me.GridPersonal = New Quatero.Controls.EvrovanDataGridView
        Me.KostenstellenTab = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.BN_KstAlle = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BS_KST = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AddKst = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.GridKst = New Quatero.Controls.EvrovanDataGridView
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.BN_KSTAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.DelKST = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExpKostenstelle = New System.Windows.Forms.ToolStripButton
        Me.GridKstAuswahl = New Quatero.Controls.EvrovanDataGridView
        Me.ArbeitszeitModellTab = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.gbTagesAbw = New System.Windows.Forms.GroupBox
        Me.BN_Tagesabw = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BS_Tagesabw = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TagesabwAdd = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.TagesabwRefresh = New System.Windows.Forms.ToolStripButton
        Me.GridTagesabw = New Quatero.Controls.EvrovanDataGridView
        Me.gbWochenabw = New System.Windows.Forms.GroupBox
        Me.BN_Wochenint = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BS_Wochenint = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.WochenintAdd = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.WochenintRefresh = New System.Windows.Forms.ToolStripButton
        Me.GridWochenint = New Quatero.Controls.EvrovanDataGridView
        Me.gbAZModell = New System.Windows.Forms.GroupBox
        Me.GridAZModell = New Quatero.Controls.EvrovanDataGridView
        Me.BN_AZModelle = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BS_AZModell = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AZModellAdd = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.AZModellDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.AZModellRefresh = New System.Windows.Forms.ToolStripButton
        Me.lblKeineZugangsdaten = New Quatero.Controls.evrovanLabel
        Me.cmdEinstellungen = New Quatero.Controls.EvrovanButton
        Me.cmdImport = New Quatero.Controls.EvrovanButton
        Me.Export = New Quatero.Controls.EvrovanButton
        Me.RegieProjektdatenContextMenue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RegieMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjektMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BS_Personal = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Baustellendaten = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_KSTAlle = New System.Windows.Forms.BindingSource(Me.components)
        Me.BWExportRegie = New System.ComponentModel.BackgroundWorker
        Me.BWExportProjekt = New System.ComponentModel.BackgroundWorker
        Me.BWImport = New System.ComponentModel.BackgroundWorker
        Me.BWExportClick = New System.ComponentModel.BackgroundWorker
        Me.BWImportClick = New System.ComponentModel.BackgroundWorker
        Me.BWGetBaustellendaten = New System.ComponentModel.BackgroundWorker
        Me.BWGetPersonal = New System.ComponentModel.BackgroundWorker
        Me.BWGetKST = New System.ComponentModel.BackgroundWorker
        Me.BWKSTAlle = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.BWGetAZModelle = New System.ComponentModel.BackgroundWorker
        Me.BWGetWochenint = New System.ComponentModel.BackgroundWorker
        Me.BWGetTagesint = New System.ComponentModel.BackgroundWorker
        Me.TabControl1.SuspendLayout()
        Me.ProjektRegiedatTab.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        CType(Me.BN_Baustellen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_Baustellen.SuspendLayout()
        CType(Me.GridBaustelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PersonalTab.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        CType(Me.BN_Personal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_Personal.SuspendLayout()
        CType(Me.GridPersonal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KostenstellenTab.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.BN_KstAlle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_KstAlle.SuspendLayout()
        CType(Me.BS_KST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridKst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.BN_KSTAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_KSTAuswahl.SuspendLayout()
        CType(Me.GridKstAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ArbeitszeitModellTab.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.gbTagesAbw.SuspendLayout()
        CType(Me.BN_Tagesabw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_Tagesabw.SuspendLayout()
        CType(Me.BS_Tagesabw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTagesabw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbWochenabw.SuspendLayout()
        CType(Me.BN_Wochenint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_Wochenint.SuspendLayout()
        CType(Me.BS_Wochenint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridWochenint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAZModell.SuspendLayout()
        CType(Me.GridAZModell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BN_AZModelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BN_AZModelle.SuspendLayout()
        CType(Me.BS_AZModell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RegieProjektdatenContextMenue.SuspendLayout()
        CType(Me.BS_Personal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Baustellendaten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_KSTAlle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.TabControl1, 4)
        Me.TabControl1.Controls.Add(Me.ProjektRegiedatTab)
        Me.TabControl1.Controls.Add(Me.PersonalTab)
        Me.TabControl1.Controls.Add(Me.KostenstellenTab)
        Me.TabControl1.Controls.Add(Me.ArbeitszeitModellTab)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1051, 488)
        Me.TabControl1.TabIndex = 6
        '
        'ProjektRegiedatTab
        '
        Me.ProjektRegiedatTab.Controls.Add(Me.CBÜbertragAnzeigen)
        Me.ProjektRegiedatTab.Controls.Add(Me.EvrovanGroupBox4)
        Me.ProjektRegiedatTab.Location = New System.Drawing.Point(4, 22)
        Me.ProjektRegiedatTab.Name = "ProjektRegiedatTab"
        Me.ProjektRegiedatTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ProjektRegiedatTab.Size = New System.Drawing.Size(1043, 462)
        Me.ProjektRegiedatTab.TabIndex = 1
        Me.ProjektRegiedatTab.Text = "Projekt- & Regiedaten"
        Me.ProjektRegiedatTab.UseVisualStyleBackColor = True
        '
        'CBÜbertragAnzeigen
        '
        Me.CBÜbertragAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBÜbertragAnzeigen.AutoSize = True
        Me.CBÜbertragAnzeigen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBÜbertragAnzeigen.Checked = True
        Me.CBÜbertragAnzeigen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBÜbertragAnzeigen.Location = New System.Drawing.Point(897, 4)
        Me.CBÜbertragAnzeigen.Name = "CBÜbertragAnzeigen"
        Me.CBÜbertragAnzeigen.Size = New System.Drawing.Size(132, 17)
        Me.CBÜbertragAnzeigen.TabIndex = 9
        Me.CBÜbertragAnzeigen.Text = "Übertragene Anzeigen"
        Me.CBÜbertragAnzeigen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox4.Controls.Add(Me.BN_Baustellen)
        Me.EvrovanGroupBox4.Controls.Add(Me.GridBaustelle)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(6, 27)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(1031, 429)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 0
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Projekt- && Regiedaten"
        '
        'BN_Baustellen
        '
        Me.BN_Baustellen.AddNewItem = Nothing
        Me.BN_Baustellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_Baustellen.AutoSize = False
        Me.BN_Baustellen.CountItem = Me.ToolStripLabel2
        Me.BN_Baustellen.CountItemFormat = "{0} Sätze"
        Me.BN_Baustellen.DeleteItem = Nothing
        Me.BN_Baustellen.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_Baustellen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_Baustellen.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_Baustellen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2, Me.cmdAddBaustellendaten, Me.BaustellenDatenLoeschen, Me.ToolStripSeparator6, Me.btnAktualisierenBSDaten, Me.ToolStripSeparator7, Me.btnDatensätzeAkt})
        Me.BN_Baustellen.Location = New System.Drawing.Point(6, 396)
        Me.BN_Baustellen.MoveFirstItem = Nothing
        Me.BN_Baustellen.MoveLastItem = Nothing
        Me.BN_Baustellen.MoveNextItem = Nothing
        Me.BN_Baustellen.MovePreviousItem = Nothing
        Me.BN_Baustellen.Name = "BN_Baustellen"
        Me.BN_Baustellen.PositionItem = Nothing
        Me.BN_Baustellen.Size = New System.Drawing.Size(1019, 25)
        Me.BN_Baustellen.TabIndex = 5
        Me.BN_Baustellen.Text = "EvrovanBindingNavigator3"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAddBaustellendaten
        '
        Me.cmdAddBaustellendaten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddBaustellendaten.Image = CType(resources.GetObject("cmdAddBaustellendaten.Image"), System.Drawing.Image)
        Me.cmdAddBaustellendaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddBaustellendaten.Name = "cmdAddBaustellendaten"
        Me.cmdAddBaustellendaten.Size = New System.Drawing.Size(24, 22)
        Me.cmdAddBaustellendaten.EvrovanImageKey = "Plus"
        Me.cmdAddBaustellendaten.Text = "Baustellendaten Hinzufügen"
        '
        'BaustellenDatenLoeschen
        '
        Me.BaustellenDatenLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BaustellenDatenLoeschen.Image = CType(resources.GetObject("BaustellenDatenLoeschen.Image"), System.Drawing.Image)
        Me.BaustellenDatenLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BaustellenDatenLoeschen.Name = "BaustellenDatenLoeschen"
        Me.BaustellenDatenLoeschen.Size = New System.Drawing.Size(24, 22)
        Me.BaustellenDatenLoeschen.EvrovanImageKey = "Minus"
        Me.BaustellenDatenLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisierenBSDaten
        '
        Me.btnAktualisierenBSDaten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisierenBSDaten.Image = CType(resources.GetObject("btnAktualisierenBSDaten.Image"), System.Drawing.Image)
        Me.btnAktualisierenBSDaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisierenBSDaten.Name = "btnAktualisierenBSDaten"
        Me.btnAktualisierenBSDaten.Size = New System.Drawing.Size(24, 22)
        Me.btnAktualisierenBSDaten.EvrovanImageKey = "Abgleich"
        Me.btnAktualisierenBSDaten.ToolTipText = "Baustellendaten neu anzeigen"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnDatensätzeAkt
        '
        Me.btnDatensätzeAkt.Image = CType(resources.GetObject("btnDatensätzeAkt.Image"), System.Drawing.Image)
        Me.btnDatensätzeAkt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDatensätzeAkt.Name = "btnDatensätzeAkt"
        Me.btnDatensätzeAkt.Size = New System.Drawing.Size(157, 22)
        Me.btnDatensätzeAkt.EvrovanImageKey = "EvrovanCloudAbgleich"
        Me.btnDatensätzeAkt.Text = "Datensätze aktualisieren"
        '
        'GridBaustelle
        '
        Me.GridBaustelle.AllowUserToAddRows = False
        Me.GridBaustelle.AllowUserToDeleteRows = False
        Me.GridBaustelle.AllowUserToOrderColumns = True
        Me.GridBaustelle.AllowUserToResizeRows = False
        Me.GridBaustelle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridBaustelle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridBaustelle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridBaustelle.Location = New System.Drawing.Point(6, 19)
        Me.GridBaustelle.Name = "GridBaustelle"
        Me.GridBaustelle.RowHeadersVisible = False
        Me.GridBaustelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBaustelle.ShowCellToolTips = False
        Me.GridBaustelle.Size = New System.Drawing.Size(1019, 376)
        Me.GridBaustelle.EvrovanDGVColsNotInvisible = New String(-1) {}
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Art"
        EvrovanDataGridViewDefaultColumn22.Width = 65
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Name1"
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Straße"
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Ort"
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "Datum"
        EvrovanDataGridViewDefaultColumn28.Width = 85
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "RechAdr"
        EvrovanDataGridViewDefaultColumn29.Width = 150
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "Baustelle"
        EvrovanDataGridViewDefaultColumn30.Width = 150
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "Übertragen"
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.GridBaustelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
        Me.GridBaustelle.EvrovanDGVEditColumns = Nothing
        Me.GridBaustelle.EvrovanDGVEnableFilter = True
        Me.GridBaustelle.EvrovanDGVRegistryKey = "VelbefenBaustellen"
        Me.GridBaustelle.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridBaustelle.EvrovanDGVStyle = True
        Me.GridBaustelle.TabIndex = 4
        '
        'PersonalTab
        '
        Me.PersonalTab.Controls.Add(Me.EvrovanGroupBox3)
        Me.PersonalTab.Location = New System.Drawing.Point(4, 22)
        Me.PersonalTab.Name = "PersonalTab"
        Me.PersonalTab.Size = New System.Drawing.Size(1043, 462)
        Me.PersonalTab.TabIndex = 2
        Me.PersonalTab.Text = "Personal"
        Me.PersonalTab.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.BN_Personal)
        Me.EvrovanGroupBox3.Controls.Add(Me.GridPersonal)
        Me.EvrovanGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(1043, 462)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 0
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Personal"
        '
        'BN_Personal
        '
        Me.BN_Personal.AddNewItem = Nothing
        Me.BN_Personal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_Personal.AutoSize = False
        Me.BN_Personal.CountItem = Me.ToolStripLabel1
        Me.BN_Personal.CountItemFormat = "{0} Sätze"
        Me.BN_Personal.DeleteItem = Nothing
        Me.BN_Personal.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_Personal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_Personal.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_Personal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.AddPersonal, Me.PersonalLoeschen, Me.ToolStripSeparator5, Me.ExpPersonal})
        Me.BN_Personal.Location = New System.Drawing.Point(4, 431)
        Me.BN_Personal.MoveFirstItem = Nothing
        Me.BN_Personal.MoveLastItem = Nothing
        Me.BN_Personal.MoveNextItem = Nothing
        Me.BN_Personal.MovePreviousItem = Nothing
        Me.BN_Personal.Name = "BN_Personal"
        Me.BN_Personal.PositionItem = Nothing
        Me.BN_Personal.Size = New System.Drawing.Size(1027, 25)
        Me.BN_Personal.TabIndex = 5
        Me.BN_Personal.Text = "EvrovanBindingNavigator2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'AddPersonal
        '
        Me.AddPersonal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddPersonal.Image = CType(resources.GetObject("AddPersonal.Image"), System.Drawing.Image)
        Me.AddPersonal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddPersonal.Name = "AddPersonal"
        Me.AddPersonal.Size = New System.Drawing.Size(24, 22)
        Me.AddPersonal.EvrovanImageKey = "Plus"
        Me.AddPersonal.Text = "Personal Hinzufügen"
        '
        'PersonalLoeschen
        '
        Me.PersonalLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PersonalLoeschen.Image = CType(resources.GetObject("PersonalLoeschen.Image"), System.Drawing.Image)
        Me.PersonalLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PersonalLoeschen.Name = "PersonalLoeschen"
        Me.PersonalLoeschen.Size = New System.Drawing.Size(24, 22)
        Me.PersonalLoeschen.Text = "Personal entfernen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ExpPersonal
        '
        Me.ExpPersonal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExpPersonal.Image = CType(resources.GetObject("ExpPersonal.Image"), System.Drawing.Image)
        Me.ExpPersonal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExpPersonal.Name = "ExpPersonal"
        Me.ExpPersonal.Size = New System.Drawing.Size(24, 22)
        Me.ExpPersonal.Text = "Export"
        Me.ExpPersonal.ToolTipText = "Personal exportieren & aktualisieren"
        '
        'GridPersonal
        '
        Me.GridPersonal.AllowUserToAddRows = False
        Me.GridPersonal.AllowUserToDeleteRows = False
        Me.GridPersonal.AllowUserToResizeRows = False
        Me.GridPersonal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPersonal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridPersonal.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridPersonal.Location = New System.Drawing.Point(4, 19)
        Me.GridPersonal.MultiSelect = False
        Me.GridPersonal.Name = "GridPersonal"
        Me.GridPersonal.RowHeadersVisible = False
        Me.GridPersonal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPersonal.ShowCellToolTips = False
        Me.GridPersonal.Size = New System.Drawing.Size(1033, 409)
        Me.GridPersonal.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn32.Width = 60
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "Anrede"
        EvrovanDataGridViewDefaultColumn33.Width = 70
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "Name1"
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "Name2"
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "Straße"
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn37.Width = 80
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "Ort"
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "Fax"
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "Tel"
        EvrovanDataGridViewDefaultColumn41.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn41.Name = "Mobil"
        EvrovanDataGridViewDefaultColumn42.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn42.Name = "eMail"
        EvrovanDataGridViewDefaultColumn43.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn43.Name = "Passwort"
        EvrovanDataGridViewDefaultColumn43.Visible = False
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn33)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn34)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn41)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn42)
        Me.GridPersonal.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn43)
        Me.GridPersonal.EvrovanDGVEditColumns = Nothing
        Me.GridPersonal.EvrovanDGVEnableFilter = True
        Me.GridPersonal.EvrovanDGVRegistryKey = "velbefenperson"
        Me.GridPersonal.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridPersonal.EvrovanDGVStyle = True
        Me.GridPersonal.TabIndex = 4
        '
        'KostenstellenTab
        '
        Me.KostenstellenTab.Controls.Add(Me.TableLayoutPanel1)
        Me.KostenstellenTab.Location = New System.Drawing.Point(4, 22)
        Me.KostenstellenTab.Name = "KostenstellenTab"
        Me.KostenstellenTab.Size = New System.Drawing.Size(1043, 462)
        Me.KostenstellenTab.TabIndex = 3
        Me.KostenstellenTab.Text = "Kostenstellen"
        Me.KostenstellenTab.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox1, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1043, 462)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.BN_KstAlle)
        Me.EvrovanGroupBox2.Controls.Add(Me.GridKst)
        Me.EvrovanGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(515, 456)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 0
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Vorhandene Kostenstellen Quatero"
        '
        'BN_KstAlle
        '
        Me.BN_KstAlle.AddNewItem = Nothing
        Me.BN_KstAlle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_KstAlle.AutoSize = False
        Me.BN_KstAlle.BindingSource = Me.BS_KST
        Me.BN_KstAlle.CountItem = Me.BindingNavigatorCountItem
        Me.BN_KstAlle.CountItemFormat = "{0} Sätze"
        Me.BN_KstAlle.DeleteItem = Nothing
        Me.BN_KstAlle.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_KstAlle.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_KstAlle.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_KstAlle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.AddKst})
        Me.BN_KstAlle.Location = New System.Drawing.Point(6, 429)
        Me.BN_KstAlle.MoveFirstItem = Nothing
        Me.BN_KstAlle.MoveLastItem = Nothing
        Me.BN_KstAlle.MoveNextItem = Nothing
        Me.BN_KstAlle.MovePreviousItem = Nothing
        Me.BN_KstAlle.Name = "BN_KstAlle"
        Me.BN_KstAlle.PositionItem = Nothing
        Me.BN_KstAlle.Size = New System.Drawing.Size(503, 26)
        Me.BN_KstAlle.TabIndex = 6
        Me.BN_KstAlle.Text = "EvrovanBindingNavigator1"
        '
        'BS_KST
        '
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 23)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'AddKst
        '
        Me.AddKst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddKst.Image = CType(resources.GetObject("AddKst.Image"), System.Drawing.Image)
        Me.AddKst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddKst.Name = "AddKst"
        Me.AddKst.Size = New System.Drawing.Size(24, 23)
        Me.AddKst.EvrovanImageKey = "Plus"
        Me.AddKst.Text = "EvrovanSmallToolStripButton1"
        Me.AddKst.ToolTipText = "Kostenstelle hinzufügen"
        '
        'GridKst
        '
        Me.GridKst.AllowUserToAddRows = False
        Me.GridKst.AllowUserToDeleteRows = False
        Me.GridKst.AllowUserToResizeRows = False
        Me.GridKst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridKst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridKst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridKst.Location = New System.Drawing.Point(6, 19)
        Me.GridKst.Name = "GridKst"
        Me.GridKst.RowHeadersVisible = False
        Me.GridKst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridKst.ShowCellToolTips = False
        Me.GridKst.Size = New System.Drawing.Size(503, 405)
        Me.GridKst.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn44.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn44.Name = "KostenStelle"
        EvrovanDataGridViewDefaultColumn45.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn45.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn46.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn46.Name = "Kostenart"
        Me.GridKst.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn44)
        Me.GridKst.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn45)
        Me.GridKst.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn46)
        Me.GridKst.EvrovanDGVEditColumns = Nothing
        Me.GridKst.EvrovanDGVEnableFilter = True
        Me.GridKst.EvrovanDGVRegistryKey = "velbefenkst"
        Me.GridKst.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridKst.EvrovanDGVStyle = True
        Me.GridKst.TabIndex = 5
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.BN_KSTAuswahl)
        Me.EvrovanGroupBox1.Controls.Add(Me.GridKstAuswahl)
        Me.EvrovanGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(524, 3)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(516, 456)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Kostenstellen Cloud"
        '
        'BN_KSTAuswahl
        '
        Me.BN_KSTAuswahl.AddNewItem = Nothing
        Me.BN_KSTAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_KSTAuswahl.AutoSize = False
        Me.BN_KSTAuswahl.BindingSource = Me.BS_KST
        Me.BN_KSTAuswahl.CountItem = Me.ToolStripLabel3
        Me.BN_KSTAuswahl.CountItemFormat = "{0} Sätze"
        Me.BN_KSTAuswahl.DeleteItem = Nothing
        Me.BN_KSTAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_KSTAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_KSTAuswahl.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_KSTAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator3, Me.DelKST, Me.ToolStripSeparator4, Me.ExpKostenstelle})
        Me.BN_KSTAuswahl.Location = New System.Drawing.Point(3, 428)
        Me.BN_KSTAuswahl.MoveFirstItem = Nothing
        Me.BN_KSTAuswahl.MoveLastItem = Nothing
        Me.BN_KSTAuswahl.MoveNextItem = Nothing
        Me.BN_KSTAuswahl.MovePreviousItem = Nothing
        Me.BN_KSTAuswahl.Name = "BN_KSTAuswahl"
        Me.BN_KSTAuswahl.PositionItem = Nothing
        Me.BN_KSTAuswahl.Size = New System.Drawing.Size(507, 25)
        Me.BN_KSTAuswahl.TabIndex = 8
        Me.BN_KSTAuswahl.Text = "EvrovanBindingNavigator2"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel3.Text = "{0} Sätze"
        Me.ToolStripLabel3.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'DelKST
        '
        Me.DelKST.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DelKST.Image = CType(resources.GetObject("DelKST.Image"), System.Drawing.Image)
        Me.DelKST.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DelKST.Name = "DelKST"
        Me.DelKST.Size = New System.Drawing.Size(24, 22)
        Me.DelKST.EvrovanImageKey = "Minus"
        Me.DelKST.Text = "Lösche noch nicht übertragene KST aus der Auswahl"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ExpKostenstelle
        '
        Me.ExpKostenstelle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExpKostenstelle.Image = CType(resources.GetObject("ExpKostenstelle.Image"), System.Drawing.Image)
        Me.ExpKostenstelle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExpKostenstelle.Name = "ExpKostenstelle"
        Me.ExpKostenstelle.Size = New System.Drawing.Size(24, 22)
        Me.ExpKostenstelle.Text = "Export"
        Me.ExpKostenstelle.ToolTipText = "Kostenstellen exportieren & aktualisieren"
        '
        'GridKstAuswahl
        '
        Me.GridKstAuswahl.AllowUserToAddRows = False
        Me.GridKstAuswahl.AllowUserToDeleteRows = False
        Me.GridKstAuswahl.AllowUserToResizeRows = False
        Me.GridKstAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridKstAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridKstAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridKstAuswahl.Location = New System.Drawing.Point(6, 19)
        Me.GridKstAuswahl.MultiSelect = False
        Me.GridKstAuswahl.Name = "GridKstAuswahl"
        Me.GridKstAuswahl.RowHeadersVisible = False
        Me.GridKstAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridKstAuswahl.ShowCellToolTips = False
        Me.GridKstAuswahl.Size = New System.Drawing.Size(504, 403)
        Me.GridKstAuswahl.EvrovanDGVColsNotInvisible = Nothing
        Me.GridKstAuswahl.EvrovanDGVEditColumns = Nothing
        Me.GridKstAuswahl.EvrovanDGVEnableFilter = True
        Me.GridKstAuswahl.EvrovanDGVRegistryKey = "velbefenauswkst"
        Me.GridKstAuswahl.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridKstAuswahl.EvrovanDGVStyle = True
        Me.GridKstAuswahl.TabIndex = 7
        '
        'ArbeitszeitModellTab
        '
        Me.ArbeitszeitModellTab.Controls.Add(Me.TableLayoutPanel3)
        Me.ArbeitszeitModellTab.Location = New System.Drawing.Point(4, 22)
        Me.ArbeitszeitModellTab.Name = "ArbeitszeitModellTab"
        Me.ArbeitszeitModellTab.Size = New System.Drawing.Size(1043, 462)
        Me.ArbeitszeitModellTab.TabIndex = 4
        Me.ArbeitszeitModellTab.Text = "Arbeitszeiten"
        Me.ArbeitszeitModellTab.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.gbTagesAbw, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.gbWochenabw, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.gbAZModell, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1043, 462)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'gbTagesAbw
        '
        Me.gbTagesAbw.Controls.Add(Me.BN_Tagesabw)
        Me.gbTagesAbw.Controls.Add(Me.GridTagesabw)
        Me.gbTagesAbw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbTagesAbw.Location = New System.Drawing.Point(628, 3)
        Me.gbTagesAbw.Name = "gbTagesAbw"
        Me.gbTagesAbw.Size = New System.Drawing.Size(412, 456)
        Me.gbTagesAbw.TabIndex = 1
        Me.gbTagesAbw.TabStop = False
        Me.gbTagesAbw.Text = "Tagesabweichungen"
        '
        'BN_Tagesabw
        '
        Me.BN_Tagesabw.AddNewItem = Nothing
        Me.BN_Tagesabw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_Tagesabw.AutoSize = False
        Me.BN_Tagesabw.BindingSource = Me.BS_Tagesabw
        Me.BN_Tagesabw.CountItem = Me.ToolStripLabel6
        Me.BN_Tagesabw.CountItemFormat = "{0} Sätze"
        Me.BN_Tagesabw.DeleteItem = Nothing
        Me.BN_Tagesabw.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_Tagesabw.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_Tagesabw.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_Tagesabw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel6, Me.ToolStripSeparator12, Me.TagesabwAdd, Me.ToolStripButton3, Me.ToolStripSeparator13, Me.TagesabwRefresh})
        Me.BN_Tagesabw.Location = New System.Drawing.Point(8, 429)
        Me.BN_Tagesabw.MoveFirstItem = Nothing
        Me.BN_Tagesabw.MoveLastItem = Nothing
        Me.BN_Tagesabw.MoveNextItem = Nothing
        Me.BN_Tagesabw.MovePreviousItem = Nothing
        Me.BN_Tagesabw.Name = "BN_Tagesabw"
        Me.BN_Tagesabw.PositionItem = Nothing
        Me.BN_Tagesabw.Size = New System.Drawing.Size(404, 25)
        Me.BN_Tagesabw.TabIndex = 10
        Me.BN_Tagesabw.Text = "EvrovanBindingNavigator2"
        '
        'BS_Tagesabw
        '
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel6.Text = "{0} Sätze"
        Me.ToolStripLabel6.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TagesabwAdd
        '
        Me.TagesabwAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TagesabwAdd.Image = CType(resources.GetObject("TagesabwAdd.Image"), System.Drawing.Image)
        Me.TagesabwAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TagesabwAdd.Name = "TagesabwAdd"
        Me.TagesabwAdd.Size = New System.Drawing.Size(24, 22)
        Me.TagesabwAdd.EvrovanImageKey = "Plus"
        Me.TagesabwAdd.Text = "Personal Hinzufügen"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 22)
        Me.ToolStripButton3.Text = "Personal entfernen"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'TagesabwRefresh
        '
        Me.TagesabwRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TagesabwRefresh.Image = CType(resources.GetObject("TagesabwRefresh.Image"), System.Drawing.Image)
        Me.TagesabwRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TagesabwRefresh.Name = "TagesabwRefresh"
        Me.TagesabwRefresh.Size = New System.Drawing.Size(24, 22)
        Me.TagesabwRefresh.Text = "Export"
        Me.TagesabwRefresh.ToolTipText = "Personal exportieren & aktualisieren"
        '
        'GridTagesabw
        '
        Me.GridTagesabw.AllowUserToAddRows = False
        Me.GridTagesabw.AllowUserToDeleteRows = False
        Me.GridTagesabw.AllowUserToResizeRows = False
        Me.GridTagesabw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridTagesabw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridTagesabw.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridTagesabw.Location = New System.Drawing.Point(8, 19)
        Me.GridTagesabw.MultiSelect = False
        Me.GridTagesabw.Name = "GridTagesabw"
        Me.GridTagesabw.RowHeadersVisible = False
        Me.GridTagesabw.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagesabw.ShowCellToolTips = False
        Me.GridTagesabw.Size = New System.Drawing.Size(398, 406)
        Me.GridTagesabw.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "MitarbNr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "MitarbName"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Datum"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Beginn"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Ende"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Pause"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Übertragen"
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.GridTagesabw.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.GridTagesabw.EvrovanDGVEditColumns = Nothing
        Me.GridTagesabw.EvrovanDGVEnableFilter = True
        Me.GridTagesabw.EvrovanDGVRegistryKey = "velbefenTagesabw"
        Me.GridTagesabw.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridTagesabw.EvrovanDGVStyle = True
        Me.GridTagesabw.TabIndex = 10
        '
        'gbWochenabw
        '
        Me.gbWochenabw.Controls.Add(Me.BN_Wochenint)
        Me.gbWochenabw.Controls.Add(Me.GridWochenint)
        Me.gbWochenabw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbWochenabw.Location = New System.Drawing.Point(211, 3)
        Me.gbWochenabw.Name = "gbWochenabw"
        Me.gbWochenabw.Size = New System.Drawing.Size(411, 456)
        Me.gbWochenabw.TabIndex = 1
        Me.gbWochenabw.TabStop = False
        Me.gbWochenabw.Text = "Wochenintervalle"
        '
        'BN_Wochenint
        '
        Me.BN_Wochenint.AddNewItem = Nothing
        Me.BN_Wochenint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_Wochenint.AutoSize = False
        Me.BN_Wochenint.BindingSource = Me.BS_Wochenint
        Me.BN_Wochenint.CountItem = Me.ToolStripLabel5
        Me.BN_Wochenint.CountItemFormat = "{0} Sätze"
        Me.BN_Wochenint.DeleteItem = Nothing
        Me.BN_Wochenint.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_Wochenint.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_Wochenint.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_Wochenint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel5, Me.ToolStripSeparator10, Me.WochenintAdd, Me.ToolStripButton1, Me.ToolStripSeparator11, Me.WochenintRefresh})
        Me.BN_Wochenint.Location = New System.Drawing.Point(6, 429)
        Me.BN_Wochenint.MoveFirstItem = Nothing
        Me.BN_Wochenint.MoveLastItem = Nothing
        Me.BN_Wochenint.MoveNextItem = Nothing
        Me.BN_Wochenint.MovePreviousItem = Nothing
        Me.BN_Wochenint.Name = "BN_Wochenint"
        Me.BN_Wochenint.PositionItem = Nothing
        Me.BN_Wochenint.Size = New System.Drawing.Size(405, 25)
        Me.BN_Wochenint.TabIndex = 9
        Me.BN_Wochenint.Text = "EvrovanBindingNavigator2"
        '
        'BS_Wochenint
        '
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel5.Text = "{0} Sätze"
        Me.ToolStripLabel5.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'WochenintAdd
        '
        Me.WochenintAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WochenintAdd.Image = CType(resources.GetObject("WochenintAdd.Image"), System.Drawing.Image)
        Me.WochenintAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WochenintAdd.Name = "WochenintAdd"
        Me.WochenintAdd.Size = New System.Drawing.Size(24, 22)
        Me.WochenintAdd.EvrovanImageKey = "Plus"
        Me.WochenintAdd.Text = "Personal Hinzufügen"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 22)
        Me.ToolStripButton1.Text = "Personal entfernen"
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'WochenintRefresh
        '
        Me.WochenintRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WochenintRefresh.Image = CType(resources.GetObject("WochenintRefresh.Image"), System.Drawing.Image)
        Me.WochenintRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WochenintRefresh.Name = "WochenintRefresh"
        Me.WochenintRefresh.Size = New System.Drawing.Size(24, 22)
        Me.WochenintRefresh.Text = "Export"
        Me.WochenintRefresh.ToolTipText = "Personal exportieren & aktualisieren"
        '
        'GridWochenint
        '
        Me.GridWochenint.AllowUserToAddRows = False
        Me.GridWochenint.AllowUserToDeleteRows = False
        Me.GridWochenint.AllowUserToResizeRows = False
        Me.GridWochenint.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridWochenint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridWochenint.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridWochenint.Location = New System.Drawing.Point(6, 19)
        Me.GridWochenint.MultiSelect = False
        Me.GridWochenint.Name = "GridWochenint"
        Me.GridWochenint.RowHeadersVisible = False
        Me.GridWochenint.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridWochenint.ShowCellToolTips = False
        Me.GridWochenint.Size = New System.Drawing.Size(399, 406)
        Me.GridWochenint.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "MitarbNr"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "MitarbName"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "VonKW"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "BisKW"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Jaehrlich"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "AzModellNr"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "AzModellName"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Übertragen"
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.GridWochenint.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.GridWochenint.EvrovanDGVEditColumns = Nothing
        Me.GridWochenint.EvrovanDGVEnableFilter = True
        Me.GridWochenint.EvrovanDGVRegistryKey = "velbefenWochenint"
        Me.GridWochenint.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridWochenint.EvrovanDGVStyle = True
        Me.GridWochenint.TabIndex = 8
        '
        'gbAZModell
        '
        Me.gbAZModell.Controls.Add(Me.GridAZModell)
        Me.gbAZModell.Controls.Add(Me.BN_AZModelle)
        Me.gbAZModell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAZModell.Location = New System.Drawing.Point(3, 3)
        Me.gbAZModell.Name = "gbAZModell"
        Me.gbAZModell.Size = New System.Drawing.Size(202, 456)
        Me.gbAZModell.TabIndex = 0
        Me.gbAZModell.TabStop = False
        Me.gbAZModell.Text = "Arbeitszeitmodelle"
        '
        'GridAZModell
        '
        Me.GridAZModell.AllowUserToAddRows = False
        Me.GridAZModell.AllowUserToDeleteRows = False
        Me.GridAZModell.AllowUserToResizeRows = False
        Me.GridAZModell.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridAZModell.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridAZModell.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridAZModell.Location = New System.Drawing.Point(6, 19)
        Me.GridAZModell.MultiSelect = False
        Me.GridAZModell.Name = "GridAZModell"
        Me.GridAZModell.RowHeadersVisible = False
        Me.GridAZModell.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridAZModell.ShowCellToolTips = False
        Me.GridAZModell.Size = New System.Drawing.Size(190, 406)
        Me.GridAZModell.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "AZNummer"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Name"
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Übertragen"
        Me.GridAZModell.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.GridAZModell.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.GridAZModell.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.GridAZModell.EvrovanDGVEditColumns = Nothing
        Me.GridAZModell.EvrovanDGVEnableFilter = True
        Me.GridAZModell.EvrovanDGVRegistryKey = "velbefenAZModell"
        Me.GridAZModell.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.GridAZModell.EvrovanDGVStyle = True
        Me.GridAZModell.TabIndex = 7
        '
        'BN_AZModelle
        '
        Me.BN_AZModelle.AddNewItem = Nothing
        Me.BN_AZModelle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BN_AZModelle.AutoSize = False
        Me.BN_AZModelle.BindingSource = Me.BS_AZModell
        Me.BN_AZModelle.CountItem = Me.ToolStripLabel4
        Me.BN_AZModelle.CountItemFormat = "{0} Sätze"
        Me.BN_AZModelle.DeleteItem = Nothing
        Me.BN_AZModelle.Dock = System.Windows.Forms.DockStyle.None
        Me.BN_AZModelle.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BN_AZModelle.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BN_AZModelle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.ToolStripSeparator8, Me.AZModellAdd, Me.AZModellDelete, Me.ToolStripSeparator9, Me.AZModellRefresh})
        Me.BN_AZModelle.Location = New System.Drawing.Point(3, 429)
        Me.BN_AZModelle.MoveFirstItem = Nothing
        Me.BN_AZModelle.MoveLastItem = Nothing
        Me.BN_AZModelle.MoveNextItem = Nothing
        Me.BN_AZModelle.MovePreviousItem = Nothing
        Me.BN_AZModelle.Name = "BN_AZModelle"
        Me.BN_AZModelle.PositionItem = Nothing
        Me.BN_AZModelle.Size = New System.Drawing.Size(196, 25)
        Me.BN_AZModelle.TabIndex = 6
        Me.BN_AZModelle.Text = "EvrovanBindingNavigator2"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel4.Text = "{0} Sätze"
        Me.ToolStripLabel4.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'AZModellAdd
        '
        Me.AZModellAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AZModellAdd.Image = CType(resources.GetObject("AZModellAdd.Image"), System.Drawing.Image)
        Me.AZModellAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AZModellAdd.Name = "AZModellAdd"
        Me.AZModellAdd.Size = New System.Drawing.Size(24, 22)
        Me.AZModellAdd.EvrovanImageKey = "Plus"
        Me.AZModellAdd.Text = "Personal Hinzufügen"
        '
        'AZModellDelete
        '
        Me.AZModellDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AZModellDelete.Image = CType(resources.GetObject("AZModellDelete.Image"), System.Drawing.Image)
        Me.AZModellDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AZModellDelete.Name = "AZModellDelete"
        Me.AZModellDelete.Size = New System.Drawing.Size(24, 22)
        Me.AZModellDelete.Text = "Personal entfernen"
        Me.AZModellDelete.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'AZModellRefresh
        '
        Me.AZModellRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AZModellRefresh.Image = CType(resources.GetObject("AZModellRefresh.Image"), System.Drawing.Image)
        Me.AZModellRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AZModellRefresh.Name = "AZModellRefresh"
        Me.AZModellRefresh.Size = New System.Drawing.Size(24, 22)
        Me.AZModellRefresh.Text = "Export"
        Me.AZModellRefresh.ToolTipText = "Personal exportieren & aktualisieren"
        '
        'lblKeineZugangsdaten
        '
        Me.lblKeineZugangsdaten.AutoSize = True
        Me.lblKeineZugangsdaten.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblKeineZugangsdaten.Location = New System.Drawing.Point(443, 494)
        Me.lblKeineZugangsdaten.Name = "lblKeineZugangsdaten"
        Me.lblKeineZugangsdaten.Size = New System.Drawing.Size(357, 38)
        Me.lblKeineZugangsdaten.EvrovanWährungAnzeigen = False
        Me.lblKeineZugangsdaten.TabIndex = 8
        Me.lblKeineZugangsdaten.Text = "Bitte geben Sie in den Einstellungen Ihre Zugangsdaten für Velbefen ein. ->"
        Me.lblKeineZugangsdaten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKeineZugangsdaten.Visible = False
        '
        'cmdEinstellungen
        '
        Me.cmdEinstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEinstellungen.Image = CType(resources.GetObject("cmdEinstellungen.Image"), System.Drawing.Image)
        Me.cmdEinstellungen.Location = New System.Drawing.Point(806, 505)
        Me.cmdEinstellungen.Name = "cmdEinstellungen"
        Me.cmdEinstellungen.Size = New System.Drawing.Size(26, 24)
        Me.cmdEinstellungen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdEinstellungen.EvrovanClickOnEnter = False
        Me.cmdEinstellungen.EvrovanImageKey = "Einstellungen"
        Me.cmdEinstellungen.TabIndex = 7
        Me.cmdEinstellungen.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImport.Location = New System.Drawing.Point(838, 497)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(105, 32)
        Me.cmdImport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdImport.EvrovanClickOnEnter = False
        Me.cmdImport.EvrovanImageKey = Nothing
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "Import"
        Me.cmdImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'Export
        '
        Me.Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Export.Location = New System.Drawing.Point(949, 497)
        Me.Export.Name = "Export"
        Me.Export.Size = New System.Drawing.Size(105, 32)
        Me.Export.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.Export.EvrovanClickOnEnter = False
        Me.Export.EvrovanImageKey = Nothing
        Me.Export.TabIndex = 5
        Me.Export.Text = "Export"
        Me.Export.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Export.UseVisualStyleBackColor = True
        '
        'RegieProjektdatenContextMenue
        '
        Me.RegieProjektdatenContextMenue.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.RegieProjektdatenContextMenue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegieMenuItem, Me.ProjektMenuItem})
        Me.RegieProjektdatenContextMenue.Name = "RegieProjektdatenContextMenue"
        Me.RegieProjektdatenContextMenue.Size = New System.Drawing.Size(167, 56)
        '
        'RegieMenuItem
        '
        Me.RegieMenuItem.Image = CType(resources.GetObject("RegieMenuItem.Image"), System.Drawing.Image)
        Me.RegieMenuItem.Name = "RegieMenuItem"
        Me.RegieMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.RegieMenuItem.Text = "in Regie öffnen"
        Me.RegieMenuItem.Visible = False
        '
        'ProjektMenuItem
        '
        Me.ProjektMenuItem.Image = CType(resources.GetObject("ProjektMenuItem.Image"), System.Drawing.Image)
        Me.ProjektMenuItem.Name = "ProjektMenuItem"
        Me.ProjektMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ProjektMenuItem.Text = "in Projekt öffnen"
        Me.ProjektMenuItem.Visible = False
        '
        'BS_Personal
        '
        '
        'BS_Baustellendaten
        '
        '
        'BS_KSTAlle
        '
        '
        'BWExportRegie
        '
        '
        'BWExportProjekt
        '
        '
        'BWImport
        '
        '
        'BWExportClick
        '
        '
        'BWImportClick
        '
        '
        'BWGetBaustellendaten
        '
        '
        'BWGetPersonal
        '
        '
        'BWGetKST
        '
        '
        'BWKSTAlle
        '
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Export, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdEinstellungen, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdImport, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblKeineZugangsdaten, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1057, 532)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'BWGetAZModelle
        '
        '
        'BWGetWochenint
        '
        '
        'BWGetTagesint
        '
        '
        'VelbefenMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1057, 532)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "VelbefenMain"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -109
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Zeiterfassung
        Me.EvrovanFormWindowSaveOption = CType(0, Quatero.Basis.FormsCore.UtilFormWindowSaveOption)
        Me.Text = "Quatero Cloud"
        Me.TabControl1.ResumeLayout(False)
        Me.ProjektRegiedatTab.ResumeLayout(False)
        Me.ProjektRegiedatTab.PerformLayout()
        Me.EvrovanGroupBox4.ResumeLayout(False)
        CType(Me.BN_Baustellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_Baustellen.ResumeLayout(False)
        Me.BN_Baustellen.PerformLayout()
        CType(Me.GridBaustelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PersonalTab.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        CType(Me.BN_Personal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_Personal.ResumeLayout(False)
        Me.BN_Personal.PerformLayout()
        CType(Me.GridPersonal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KostenstellenTab.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.BN_KstAlle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_KstAlle.ResumeLayout(False)
        Me.BN_KstAlle.PerformLayout()
        CType(Me.BS_KST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridKst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.BN_KSTAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_KSTAuswahl.ResumeLayout(False)
        Me.BN_KSTAuswahl.PerformLayout()
        CType(Me.GridKstAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ArbeitszeitModellTab.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.gbTagesAbw.ResumeLayout(False)
        CType(Me.BN_Tagesabw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_Tagesabw.ResumeLayout(False)
        Me.BN_Tagesabw.PerformLayout()
        CType(Me.BS_Tagesabw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagesabw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbWochenabw.ResumeLayout(False)
        CType(Me.BN_Wochenint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_Wochenint.ResumeLayout(False)
        Me.BN_Wochenint.PerformLayout()
        CType(Me.BS_Wochenint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridWochenint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAZModell.ResumeLayout(False)
        CType(Me.GridAZModell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BN_AZModelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BN_AZModelle.ResumeLayout(False)
        Me.BN_AZModelle.PerformLayout()
        CType(Me.BS_AZModell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RegieProjektdatenContextMenue.ResumeLayout(False)
        CType(Me.BS_Personal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Baustellendaten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_KSTAlle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
