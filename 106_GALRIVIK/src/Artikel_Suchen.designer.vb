Partial Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grpSuchen = New System.Windows.Forms.GroupBox
        Me.picture_LoadWait = New System.Windows.Forms.PictureBox
        Me.cmd_ISBNStapel3 = New System.Windows.Forms.Button
        Me.check_Volltext = New System.Windows.Forms.CheckBox
        Me.cmd_ShowSearchHistory = New System.Windows.Forms.Button
        Me.btn_SucheAnhalten = New System.Windows.Forms.Button
        Me.cmd_ClearSuchbegriff = New System.Windows.Forms.Button
        Me.picture_Logo = New System.Windows.Forms.PictureBox
        Me.Suchbegriff = New Quatero.Controls.EvrovanTextBox
        Me.btnSuchen = New Quatero.Controls.EvrovanButton
        Me.grpAnsicht = New Quatero.Controls.EvrovanGroupBox
        Me.btnAnsicht_SlideShow = New System.Windows.Forms.Button
        Me.Einstellungen = New System.Windows.Forms.Button
        Me.btnAnsicht_Liste = New Quatero.Controls.EvrovanButton
        Me.btnAnsicht_Spalten = New Quatero.Controls.EvrovanButton
        Me.btnFilter_Aus = New System.Windows.Forms.Button
        Me.btnAnsicht_Einzel = New Quatero.Controls.EvrovanButton
        Me.btnFilter_Ein = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Fernwartung = New System.Windows.Forms.Button
        Me.btnNotizClear = New System.Windows.Forms.Button
        Me.btnNewNotiz = New System.Windows.Forms.Button
        Me.btnNotizWeg = New System.Windows.Forms.Button
        Me.btnWarenkorbClear = New System.Windows.Forms.Button
        Me.btnWarenkorbPosWeg = New System.Windows.Forms.Button
        Me.cmd_SupportTicket = New System.Windows.Forms.Button
        Me.cmd_Bestellen = New System.Windows.Forms.Button
        Me.cmd_ISBNStapel = New System.Windows.Forms.Button
        Me.cmd_ISBNStapel2 = New System.Windows.Forms.Button
        Me.cmd_BestellmodulAnzeigen = New System.Windows.Forms.Button
        Me.cmd_Export = New System.Windows.Forms.Button
        Me.cmd_GlobaleNotizzettelLaden = New System.Windows.Forms.Button
        Me.cmd_LokaleNotizzettelLaden = New System.Windows.Forms.Button
        Me.cmd_BestInfoBearbeiten = New System.Windows.Forms.Button
        Me.btn_benutzergruppenwahl = New System.Windows.Forms.Button
        Me.sfhSuchErgebnis = New Quatero.Controls.SubFormHolder
        Me.list_SearchHistory = New System.Windows.Forms.ListBox
        Me.ContainerHorizontal = New Quatero.Controls.EvrovanSplitContainer
        Me.cmd_NotizEinblenden = New System.Windows.Forms.Button
        Me.cmd_NotizAusblenden = New System.Windows.Forms.Button
        Me.ContainerVertikal = New Quatero.Controls.EvrovanSplitContainer
        Me.combo_Notizzettel = New System.Windows.Forms.ComboBox
        Me.bNavNotizzettel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.NotizzettelSaetze = New System.Windows.Forms.ToolStripLabel
        Me.Notizzettel_Gesamtbetrag = New System.Windows.Forms.ToolStripLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.grdNotizZettel = New Quatero.Controls.EvrovanDataGridView
        Me.cmd_EinparkenAusparken = New System.Windows.Forms.Button
        Me.bNavArtikelÜbernahme = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.Warenkorb_Saetze = New System.Windows.Forms.ToolStripLabel
        Me.Warenkorb_Gesamtbetrag = New System.Windows.Forms.ToolStripLabel
        Me.cmd_ShowWarenkorbSlideShow = New System.Windows.Forms.ToolStripButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.grdWarenkorb = New Quatero.Controls.EvrovanDataGridView
        Me.LfdIntern = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LfdNr2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.markiert1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Titel2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ISBN2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Preis2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bestellzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Autor_WK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Verlag_WK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.EvrovanDataGridView1 = New Quatero.Controls.EvrovanDataGridView
        Me.InfoLeiste = New Quatero.Controls.evrovanLabel
        Me.ThreadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.sfh_ArtikelFilter = New Quatero.Controls.SubFormHolder
        Me.SuchAnbieter = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.cmd_HOME = New System.Windows.Forms.ToolStripDropDownButton
        Me.FunktionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StapelverarbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.MeineAngeboteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AngebotEinstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.MeineGesucheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GesuchEinstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi_Erweiterungen = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi_Kundenverwaltung = New System.Windows.Forms.ToolStripMenuItem
        Me.AppStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FensterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BestellbuchÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EbookVerkaufshistorieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WechselnZuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetaillansichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ListenansichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpaltenansichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CoveransichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoimportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoimportStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoimportBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuicklinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KönemannWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KönemannConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.BratavanWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BratavanConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.UmbreitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UbitWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.KNVWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PCBISToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.VLBWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.EdelweissWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi_Einstellungen = New System.Windows.Forms.ToolStripMenuItem
        Me.BenutzerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InKundenmodusWechselnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InKundenmodusWechselnToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportticketAuslösenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FernwartungStartenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GefälltMirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÜberGALRIVIKToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LOGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GALRIVIKBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmd_Alle = New System.Windows.Forms.ToolStripButton
        Me.cmd_Bratavan = New System.Windows.Forms.ToolStripButton
        Me.cmd_KOE = New System.Windows.Forms.ToolStripButton
        Me.cmd_VLB = New System.Windows.Forms.ToolStripButton
        Me.cmd_VLB_Schulbuch = New System.Windows.Forms.ToolStripButton
        Me.cmd_KNV = New System.Windows.Forms.ToolStripButton
        Me.cmd_KNVBG = New System.Windows.Forms.ToolStripButton
        Me.cmd_Umbreit = New System.Windows.Forms.ToolStripButton
        Me.cmd_AbeBooks = New System.Windows.Forms.ToolStripButton
        Me.cmd_Libras = New System.Windows.Forms.ToolStripButton
        Me.cmd_Amazon = New System.Windows.Forms.ToolStripButton
        Me.cmd_Booklooker = New System.Windows.Forms.ToolStripButton
        Me.cmd_Buchfreund = New System.Windows.Forms.ToolStripButton
        Me.cmd_BelletraWebserviceBelletra = New System.Windows.Forms.ToolStripButton
        Me.cmd_BelletraWebserviceAngebote = New System.Windows.Forms.ToolStripButton
        Me.cmd_BelletraWebserviceGesuche = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.cmd_bla = New System.Windows.Forms.ToolStripButton
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuTrayIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÖfnnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.timer_Gesuche = New System.Windows.Forms.Timer(Me.components)
        Me.LfdNrIntern = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.markiert = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Menge1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Verlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpSuchen.SuspendLayout()
        CType(Me.picture_LoadWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picture_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnsicht.SuspendLayout()
        Me.sfhSuchErgebnis.SuspendLayout()
        Me.ContainerHorizontal.Panel1.SuspendLayout()
        Me.ContainerHorizontal.Panel2.SuspendLayout()
        Me.ContainerHorizontal.SuspendLayout()
        Me.ContainerVertikal.Panel1.SuspendLayout()
        Me.ContainerVertikal.Panel2.SuspendLayout()
        Me.ContainerVertikal.SuspendLayout()
        CType(Me.bNavNotizzettel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavNotizzettel.SuspendLayout()
        CType(Me.grdNotizZettel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikelÜbernahme.SuspendLayout()
        CType(Me.grdWarenkorb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuchAnbieter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuchAnbieter.SuspendLayout()
        Me.ContextMenuTrayIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSuchen
        '
        Me.grpSuchen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grpSuchen.Controls.Add(Me.picture_LoadWait)
        Me.grpSuchen.Controls.Add(Me.cmd_ISBNStapel3)
        Me.grpSuchen.Controls.Add(Me.check_Volltext)
        Me.grpSuchen.Controls.Add(Me.cmd_ShowSearchHistory)
        Me.grpSuchen.Controls.Add(Me.btn_SucheAnhalten)
        Me.grpSuchen.Controls.Add(Me.cmd_ClearSuchbegriff)
        Me.grpSuchen.Controls.Add(Me.picture_Logo)
        Me.grpSuchen.Controls.Add(Me.Suchbegriff)
        Me.grpSuchen.Controls.Add(Me.btnSuchen)
        Me.grpSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.grpSuchen.Location = New System.Drawing.Point(12, 44)
        Me.grpSuchen.Name = "grpSuchen"
        Me.grpSuchen.Size = New System.Drawing.Size(781, 43)
        Me.grpSuchen.TabIndex = 27
        Me.grpSuchen.TabStop = False
        Me.grpSuchen.Text = "Finden"
        '
        'picture_LoadWait
        '
        Me.picture_LoadWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picture_LoadWait.BackColor = System.Drawing.Color.Transparent
        Me.picture_LoadWait.Image = My.Resources.Resources.loading
        Me.picture_LoadWait.InitialImage = Nothing
        Me.picture_LoadWait.Location = New System.Drawing.Point(395, 17)
        Me.picture_LoadWait.Name = "picture_LoadWait"
        Me.picture_LoadWait.Size = New System.Drawing.Size(24, 24)
        Me.picture_LoadWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picture_LoadWait.TabIndex = 131
        Me.picture_LoadWait.TabStop = False
        Me.picture_LoadWait.Visible = False
        '
        'cmd_ISBNStapel3
        '
        Me.cmd_ISBNStapel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ISBNStapel3.Image = My.Resources.Resources.ArtikelDetails
        Me.cmd_ISBNStapel3.Location = New System.Drawing.Point(642, 14)
        Me.cmd_ISBNStapel3.Name = "cmd_ISBNStapel3"
        Me.cmd_ISBNStapel3.Size = New System.Drawing.Size(26, 24)
        Me.cmd_ISBNStapel3.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmd_ISBNStapel3, "Stapelverarbeitung aufrufen")
        Me.cmd_ISBNStapel3.UseVisualStyleBackColor = True
        '
        'check_Volltext
        '
        Me.check_Volltext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.check_Volltext.AutoSize = True
        Me.check_Volltext.Location = New System.Drawing.Point(447, 17)
        Me.check_Volltext.Name = "check_Volltext"
        Me.check_Volltext.Size = New System.Drawing.Size(72, 21)
        Me.check_Volltext.TabIndex = 130
        Me.check_Volltext.Text = "Volltext"
        Me.check_Volltext.UseVisualStyleBackColor = True
        '
        'cmd_ShowSearchHistory
        '
        Me.cmd_ShowSearchHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ShowSearchHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ShowSearchHistory.ForeColor = System.Drawing.Color.Silver
        Me.cmd_ShowSearchHistory.Image = My.Resources.Resources.pfeilrunter
        Me.cmd_ShowSearchHistory.Location = New System.Drawing.Point(420, 16)
        Me.cmd_ShowSearchHistory.Name = "cmd_ShowSearchHistory"
        Me.cmd_ShowSearchHistory.Size = New System.Drawing.Size(24, 25)
        Me.cmd_ShowSearchHistory.TabIndex = 129
        Me.cmd_ShowSearchHistory.UseVisualStyleBackColor = True
        '
        'btn_SucheAnhalten
        '
        Me.btn_SucheAnhalten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SucheAnhalten.Image = My.Resources.Resources._stop
        Me.btn_SucheAnhalten.Location = New System.Drawing.Point(586, 14)
        Me.btn_SucheAnhalten.Name = "btn_SucheAnhalten"
        Me.btn_SucheAnhalten.Size = New System.Drawing.Size(26, 24)
        Me.btn_SucheAnhalten.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.btn_SucheAnhalten, "Aktuelle Suche anhalten")
        Me.btn_SucheAnhalten.UseVisualStyleBackColor = True
        '
        'cmd_ClearSuchbegriff
        '
        Me.cmd_ClearSuchbegriff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ClearSuchbegriff.Image = My.Resources.Resources.Loeschen
        Me.cmd_ClearSuchbegriff.Location = New System.Drawing.Point(614, 14)
        Me.cmd_ClearSuchbegriff.Name = "cmd_ClearSuchbegriff"
        Me.cmd_ClearSuchbegriff.Size = New System.Drawing.Size(26, 24)
        Me.cmd_ClearSuchbegriff.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.cmd_ClearSuchbegriff, "Suchbegriff löschen")
        Me.cmd_ClearSuchbegriff.UseVisualStyleBackColor = True
        '
        'picture_Logo
        '
        Me.picture_Logo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picture_Logo.ErrorImage = Nothing
        Me.picture_Logo.Image = My.Resources.Resources.logo
        Me.picture_Logo.InitialImage = Nothing
        Me.picture_Logo.Location = New System.Drawing.Point(674, 11)
        Me.picture_Logo.Name = "picture_Logo"
        Me.picture_Logo.Size = New System.Drawing.Size(102, 29)
        Me.picture_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picture_Logo.TabIndex = 127
        Me.picture_Logo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picture_Logo, "Informationen über GALRIVIK - zum abrufen anklicken")
        '
        'Suchbegriff
        '
        Me.Suchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Suchbegriff.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Suchbegriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suchbegriff.Location = New System.Drawing.Point(6, 16)
        Me.Suchbegriff.Name = "Suchbegriff"
        Me.Suchbegriff.Size = New System.Drawing.Size(413, 26)
        Me.Suchbegriff.EvrovanDataBoundProzentBox = False
        Me.Suchbegriff.EvrovanFormatEnabled = False
        Me.Suchbegriff.EvrovanFormatString = "#,##0.00"
        Me.Suchbegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Suchbegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.Suchbegriff.EvrovanOnFocusTextSelected = False
        Me.Suchbegriff.EvrovanProzentAusgabeAktivieren = False
        Me.Suchbegriff.EvrovanProzentText = "0,00000"
        Me.Suchbegriff.EvrovanWinContextMenuEnabled = True
        Me.Suchbegriff.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Suchbegriff, "Bitte geben Sie hier einen Suchbegriff ein")
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.BackgroundImage = My.Resources.Resources.finden
        Me.btnSuchen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSuchen.Location = New System.Drawing.Point(518, 14)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(66, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSuchen.EvrovanClickOnEnter = True
        Me.btnSuchen.EvrovanImageKey = ""
        Me.btnSuchen.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnSuchen, "Suche starten")
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'grpAnsicht
        '
        Me.grpAnsicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnsicht.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_SlideShow)
        Me.grpAnsicht.Controls.Add(Me.Einstellungen)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Liste)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Spalten)
        Me.grpAnsicht.Controls.Add(Me.btnFilter_Aus)
        Me.grpAnsicht.Controls.Add(Me.btnAnsicht_Einzel)
        Me.grpAnsicht.Controls.Add(Me.btnFilter_Ein)
        Me.grpAnsicht.Location = New System.Drawing.Point(800, 44)
        Me.grpAnsicht.Name = "grpAnsicht"
        Me.grpAnsicht.Size = New System.Drawing.Size(175, 43)
        Me.grpAnsicht.EvrovanScalingEnabled = True
        Me.grpAnsicht.TabIndex = 4
        Me.grpAnsicht.TabStop = False
        Me.grpAnsicht.Text = "Ansicht / Einstellungen"
        '
        'btnAnsicht_SlideShow
        '
        Me.btnAnsicht_SlideShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnsicht_SlideShow.Image = My.Resources.Resources.SlideShow
        Me.btnAnsicht_SlideShow.Location = New System.Drawing.Point(89, 15)
        Me.btnAnsicht_SlideShow.Name = "btnAnsicht_SlideShow"
        Me.btnAnsicht_SlideShow.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_SlideShow.TabIndex = 124
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_SlideShow, "Zur Coveransicht wechseln")
        Me.btnAnsicht_SlideShow.UseVisualStyleBackColor = True
        '
        'Einstellungen
        '
        Me.Einstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Einstellungen.Image = My.Resources.Resources.Settings
        Me.Einstellungen.Location = New System.Drawing.Point(116, 14)
        Me.Einstellungen.Name = "Einstellungen"
        Me.Einstellungen.Size = New System.Drawing.Size(26, 25)
        Me.Einstellungen.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Einstellungen, "Zu den Einstellungen wechseln")
        Me.Einstellungen.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Liste
        '
        Me.btnAnsicht_Liste.Image = CType(resources.GetObject("btnAnsicht_Liste.Image"), System.Drawing.Image)
        Me.btnAnsicht_Liste.Location = New System.Drawing.Point(37, 15)
        Me.btnAnsicht_Liste.Name = "btnAnsicht_Liste"
        Me.btnAnsicht_Liste.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Liste.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Liste.EvrovanClickOnEnter = False
        Me.btnAnsicht_Liste.EvrovanImageKey = "Listenansicht"
        Me.btnAnsicht_Liste.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Liste, "Zur Listenansicht wechseln")
        Me.btnAnsicht_Liste.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Spalten
        '
        Me.btnAnsicht_Spalten.Image = CType(resources.GetObject("btnAnsicht_Spalten.Image"), System.Drawing.Image)
        Me.btnAnsicht_Spalten.Location = New System.Drawing.Point(11, 15)
        Me.btnAnsicht_Spalten.Name = "btnAnsicht_Spalten"
        Me.btnAnsicht_Spalten.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Spalten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Spalten.EvrovanClickOnEnter = False
        Me.btnAnsicht_Spalten.EvrovanImageKey = "Spaltenansicht"
        Me.btnAnsicht_Spalten.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Spalten, "Zur Spaltenansicht wechseln")
        Me.btnAnsicht_Spalten.UseVisualStyleBackColor = True
        '
        'btnFilter_Aus
        '
        Me.btnFilter_Aus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter_Aus.Image = My.Resources.Resources.ausblenden
        Me.btnFilter_Aus.Location = New System.Drawing.Point(143, 14)
        Me.btnFilter_Aus.Name = "btnFilter_Aus"
        Me.btnFilter_Aus.Size = New System.Drawing.Size(26, 25)
        Me.btnFilter_Aus.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.btnFilter_Aus, "Filterleiste ausblenden")
        Me.btnFilter_Aus.UseVisualStyleBackColor = True
        '
        'btnAnsicht_Einzel
        '
        Me.btnAnsicht_Einzel.Image = CType(resources.GetObject("btnAnsicht_Einzel.Image"), System.Drawing.Image)
        Me.btnAnsicht_Einzel.Location = New System.Drawing.Point(63, 15)
        Me.btnAnsicht_Einzel.Name = "btnAnsicht_Einzel"
        Me.btnAnsicht_Einzel.Size = New System.Drawing.Size(26, 24)
        Me.btnAnsicht_Einzel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnsicht_Einzel.EvrovanClickOnEnter = False
        Me.btnAnsicht_Einzel.EvrovanImageKey = "Einzelansicht"
        Me.btnAnsicht_Einzel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnAnsicht_Einzel, "Zur Detaillansicht wechseln")
        Me.btnAnsicht_Einzel.UseVisualStyleBackColor = True
        '
        'btnFilter_Ein
        '
        Me.btnFilter_Ein.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter_Ein.Image = My.Resources.Resources.einblenden
        Me.btnFilter_Ein.Location = New System.Drawing.Point(143, 14)
        Me.btnFilter_Ein.Name = "btnFilter_Ein"
        Me.btnFilter_Ein.Size = New System.Drawing.Size(26, 26)
        Me.btnFilter_Ein.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.btnFilter_Ein, "Filterleiste einblenden")
        Me.btnFilter_Ein.UseVisualStyleBackColor = True
        Me.btnFilter_Ein.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'cmd_Fernwartung
        '
        Me.cmd_Fernwartung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Fernwartung.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmd_Fernwartung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Fernwartung.Image = My.Resources.Resources.teamviewer
        Me.cmd_Fernwartung.Location = New System.Drawing.Point(800, 684)
        Me.cmd_Fernwartung.Name = "cmd_Fernwartung"
        Me.cmd_Fernwartung.Size = New System.Drawing.Size(97, 25)
        Me.cmd_Fernwartung.TabIndex = 125
        Me.cmd_Fernwartung.TabStop = False
        Me.cmd_Fernwartung.Text = "Fernwartung"
        Me.cmd_Fernwartung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.cmd_Fernwartung, "Fernwartung starten")
        Me.cmd_Fernwartung.UseVisualStyleBackColor = False
        '
        'btnNotizClear
        '
        Me.btnNotizClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotizClear.Image = My.Resources.Resources.trash
        Me.btnNotizClear.Location = New System.Drawing.Point(362, 4)
        Me.btnNotizClear.Name = "btnNotizClear"
        Me.btnNotizClear.Size = New System.Drawing.Size(26, 24)
        Me.btnNotizClear.TabIndex = 63
        Me.btnNotizClear.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnNotizClear, "Aktuellen Notizzettel löschen")
        Me.btnNotizClear.UseVisualStyleBackColor = True
        '
        'btnNewNotiz
        '
        Me.btnNewNotiz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewNotiz.Image = My.Resources.Resources.neuesDokument
        Me.btnNewNotiz.Location = New System.Drawing.Point(337, 4)
        Me.btnNewNotiz.Name = "btnNewNotiz"
        Me.btnNewNotiz.Size = New System.Drawing.Size(26, 24)
        Me.btnNewNotiz.TabIndex = 62
        Me.btnNewNotiz.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnNewNotiz, "Neuen Notizzettel anlegen")
        Me.btnNewNotiz.UseVisualStyleBackColor = True
        '
        'btnNotizWeg
        '
        Me.btnNotizWeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotizWeg.Image = My.Resources.Resources.Loeschen
        Me.btnNotizWeg.Location = New System.Drawing.Point(310, 4)
        Me.btnNotizWeg.Name = "btnNotizWeg"
        Me.btnNotizWeg.Size = New System.Drawing.Size(26, 24)
        Me.btnNotizWeg.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.btnNotizWeg, "Aktuell ausgewählte Position löschen")
        Me.btnNotizWeg.UseVisualStyleBackColor = True
        '
        'btnWarenkorbClear
        '
        Me.btnWarenkorbClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWarenkorbClear.Image = My.Resources.Resources.trash
        Me.btnWarenkorbClear.Location = New System.Drawing.Point(357, 4)
        Me.btnWarenkorbClear.Name = "btnWarenkorbClear"
        Me.btnWarenkorbClear.Size = New System.Drawing.Size(26, 24)
        Me.btnWarenkorbClear.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.btnWarenkorbClear, "Den gesamten Warenkorb löschen")
        Me.btnWarenkorbClear.UseVisualStyleBackColor = True
        '
        'btnWarenkorbPosWeg
        '
        Me.btnWarenkorbPosWeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWarenkorbPosWeg.Image = My.Resources.Resources.Loeschen
        Me.btnWarenkorbPosWeg.Location = New System.Drawing.Point(329, 4)
        Me.btnWarenkorbPosWeg.Name = "btnWarenkorbPosWeg"
        Me.btnWarenkorbPosWeg.Size = New System.Drawing.Size(26, 24)
        Me.btnWarenkorbPosWeg.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.btnWarenkorbPosWeg, "Aktuell ausgewählte Position löschen")
        Me.btnWarenkorbPosWeg.UseVisualStyleBackColor = True
        '
        'cmd_SupportTicket
        '
        Me.cmd_SupportTicket.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_SupportTicket.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmd_SupportTicket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_SupportTicket.Image = My.Resources.Resources.support
        Me.cmd_SupportTicket.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_SupportTicket.Location = New System.Drawing.Point(901, 684)
        Me.cmd_SupportTicket.Name = "cmd_SupportTicket"
        Me.cmd_SupportTicket.Size = New System.Drawing.Size(75, 25)
        Me.cmd_SupportTicket.TabIndex = 125
        Me.cmd_SupportTicket.TabStop = False
        Me.cmd_SupportTicket.Text = "Support"
        Me.cmd_SupportTicket.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_SupportTicket.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.cmd_SupportTicket, "Supportticket auslösen")
        Me.cmd_SupportTicket.UseVisualStyleBackColor = False
        '
        'cmd_Bestellen
        '
        Me.cmd_Bestellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Bestellen.Image = My.Resources.Resources.bestellen
        Me.cmd_Bestellen.Location = New System.Drawing.Point(216, 4)
        Me.cmd_Bestellen.Name = "cmd_Bestellen"
        Me.cmd_Bestellen.Size = New System.Drawing.Size(26, 24)
        Me.cmd_Bestellen.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmd_Bestellen, "Artikel in Bestellmodul übertragen")
        Me.cmd_Bestellen.UseVisualStyleBackColor = True
        '
        'cmd_ISBNStapel
        '
        Me.cmd_ISBNStapel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ISBNStapel.Image = My.Resources.Resources.ArtikelDetails
        Me.cmd_ISBNStapel.Location = New System.Drawing.Point(301, 4)
        Me.cmd_ISBNStapel.Name = "cmd_ISBNStapel"
        Me.cmd_ISBNStapel.Size = New System.Drawing.Size(26, 24)
        Me.cmd_ISBNStapel.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmd_ISBNStapel, "Stapelverarbeitung aufrufen")
        Me.cmd_ISBNStapel.UseVisualStyleBackColor = True
        '
        'cmd_ISBNStapel2
        '
        Me.cmd_ISBNStapel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ISBNStapel2.Image = My.Resources.Resources.ArtikelDetails
        Me.cmd_ISBNStapel2.Location = New System.Drawing.Point(284, 4)
        Me.cmd_ISBNStapel2.Name = "cmd_ISBNStapel2"
        Me.cmd_ISBNStapel2.Size = New System.Drawing.Size(26, 24)
        Me.cmd_ISBNStapel2.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmd_ISBNStapel2, "Stapelverarbeitung aufrufen")
        Me.cmd_ISBNStapel2.UseVisualStyleBackColor = True
        '
        'cmd_BestellmodulAnzeigen
        '
        Me.cmd_BestellmodulAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_BestellmodulAnzeigen.Image = My.Resources.Resources.Bestellbuch
        Me.cmd_BestellmodulAnzeigen.Location = New System.Drawing.Point(188, 4)
        Me.cmd_BestellmodulAnzeigen.Name = "cmd_BestellmodulAnzeigen"
        Me.cmd_BestellmodulAnzeigen.Size = New System.Drawing.Size(26, 24)
        Me.cmd_BestellmodulAnzeigen.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmd_BestellmodulAnzeigen, "Bestellbuch öffnen")
        Me.cmd_BestellmodulAnzeigen.UseVisualStyleBackColor = True
        '
        'cmd_Export
        '
        Me.cmd_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Export.Image = My.Resources.Resources.wareneingang
        Me.cmd_Export.Location = New System.Drawing.Point(273, 4)
        Me.cmd_Export.Name = "cmd_Export"
        Me.cmd_Export.Size = New System.Drawing.Size(26, 24)
        Me.cmd_Export.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmd_Export, "Artikel im Standardformat exportieren")
        Me.cmd_Export.UseVisualStyleBackColor = True
        '
        'cmd_GlobaleNotizzettelLaden
        '
        Me.cmd_GlobaleNotizzettelLaden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_GlobaleNotizzettelLaden.Location = New System.Drawing.Point(258, 4)
        Me.cmd_GlobaleNotizzettelLaden.Name = "cmd_GlobaleNotizzettelLaden"
        Me.cmd_GlobaleNotizzettelLaden.Size = New System.Drawing.Size(26, 24)
        Me.cmd_GlobaleNotizzettelLaden.TabIndex = 64
        Me.cmd_GlobaleNotizzettelLaden.Text = "L"
        Me.ToolTip1.SetToolTip(Me.cmd_GlobaleNotizzettelLaden, "Lokale Notizzettelliste ist geladen (zum Wechsel zur lokalen Liste bitte hier kli" & _
                "cken)")
        Me.cmd_GlobaleNotizzettelLaden.UseVisualStyleBackColor = True
        Me.cmd_GlobaleNotizzettelLaden.Visible = False
        '
        'cmd_LokaleNotizzettelLaden
        '
        Me.cmd_LokaleNotizzettelLaden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_LokaleNotizzettelLaden.Location = New System.Drawing.Point(258, 4)
        Me.cmd_LokaleNotizzettelLaden.Name = "cmd_LokaleNotizzettelLaden"
        Me.cmd_LokaleNotizzettelLaden.Size = New System.Drawing.Size(26, 24)
        Me.cmd_LokaleNotizzettelLaden.TabIndex = 64
        Me.cmd_LokaleNotizzettelLaden.Text = "G"
        Me.ToolTip1.SetToolTip(Me.cmd_LokaleNotizzettelLaden, "Globale Notizzettelliste ist geladen (zum Wechsel zur lokalen Liste bitte hier kl" & _
                "icken)")
        Me.cmd_LokaleNotizzettelLaden.UseVisualStyleBackColor = True
        Me.cmd_LokaleNotizzettelLaden.Visible = False
        '
        'cmd_BestInfoBearbeiten
        '
        Me.cmd_BestInfoBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_BestInfoBearbeiten.Image = My.Resources.Resources.edit
        Me.cmd_BestInfoBearbeiten.Location = New System.Drawing.Point(160, 4)
        Me.cmd_BestInfoBearbeiten.Name = "cmd_BestInfoBearbeiten"
        Me.cmd_BestInfoBearbeiten.Size = New System.Drawing.Size(26, 24)
        Me.cmd_BestInfoBearbeiten.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmd_BestInfoBearbeiten, "Bestellinformationen ändern")
        Me.cmd_BestInfoBearbeiten.UseVisualStyleBackColor = True
        Me.cmd_BestInfoBearbeiten.Visible = False
        '
        'btn_benutzergruppenwahl
        '
        Me.btn_benutzergruppenwahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_benutzergruppenwahl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_benutzergruppenwahl.Image = My.Resources.Resources.user
        Me.btn_benutzergruppenwahl.Location = New System.Drawing.Point(5, 684)
        Me.btn_benutzergruppenwahl.Name = "btn_benutzergruppenwahl"
        Me.btn_benutzergruppenwahl.Size = New System.Drawing.Size(25, 25)
        Me.btn_benutzergruppenwahl.TabIndex = 127
        Me.ToolTip1.SetToolTip(Me.btn_benutzergruppenwahl, "Benutzer wechseln")
        Me.btn_benutzergruppenwahl.UseVisualStyleBackColor = True
        '
        'sfhSuchErgebnis
        '
        Me.sfhSuchErgebnis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sfhSuchErgebnis.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.sfhSuchErgebnis.Controls.Add(Me.list_SearchHistory)
        Me.sfhSuchErgebnis.Location = New System.Drawing.Point(3, 3)
        Me.sfhSuchErgebnis.Name = "sfhSuchErgebnis"
        Me.sfhSuchErgebnis.Size = New System.Drawing.Size(786, 404)
        Me.sfhSuchErgebnis.SubForm = Nothing
        Me.sfhSuchErgebnis.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfhSuchErgebnis.SubFormOhneClose = Nothing
        Me.sfhSuchErgebnis.TabIndex = 63
        '
        'list_SearchHistory
        '
        Me.list_SearchHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list_SearchHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.list_SearchHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.list_SearchHistory.FormattingEnabled = True
        Me.list_SearchHistory.ItemHeight = 16
        Me.list_SearchHistory.Location = New System.Drawing.Point(10, 0)
        Me.list_SearchHistory.Name = "list_SearchHistory"
        Me.list_SearchHistory.Size = New System.Drawing.Size(437, 132)
        Me.list_SearchHistory.TabIndex = 126
        Me.list_SearchHistory.Visible = False
        '
        'ContainerHorizontal
        '
        Me.ContainerHorizontal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContainerHorizontal.Location = New System.Drawing.Point(5, 90)
        Me.ContainerHorizontal.Name = "ContainerHorizontal"
        Me.ContainerHorizontal.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'ContainerHorizontal.Panel1
        '
        Me.ContainerHorizontal.Panel1.Controls.Add(Me.sfhSuchErgebnis)
        '
        'ContainerHorizontal.Panel2
        '
        Me.ContainerHorizontal.Panel2.Controls.Add(Me.cmd_NotizEinblenden)
        Me.ContainerHorizontal.Panel2.Controls.Add(Me.cmd_NotizAusblenden)
        Me.ContainerHorizontal.Panel2.Controls.Add(Me.ContainerVertikal)
        Me.ContainerHorizontal.Size = New System.Drawing.Size(789, 588)
        Me.ContainerHorizontal.SplitterDistance = 419
        Me.ContainerHorizontal.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerHorizontal.EvrovanSCPanel2MinSize = 25
        Me.ContainerHorizontal.EvrovanSCSplitterRegistryKey = "ArtikelSuche_HrizontalSplitter"
        Me.ContainerHorizontal.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.ContainerHorizontal.EvrovanSplitterLineEnabled = True
        Me.ContainerHorizontal.TabIndex = 64
        '
        'cmd_NotizEinblenden
        '
        Me.cmd_NotizEinblenden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_NotizEinblenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_NotizEinblenden.Location = New System.Drawing.Point(0, 0)
        Me.cmd_NotizEinblenden.Name = "cmd_NotizEinblenden"
        Me.cmd_NotizEinblenden.Size = New System.Drawing.Size(789, 18)
        Me.cmd_NotizEinblenden.TabIndex = 66
        Me.cmd_NotizEinblenden.Text = "Notizzettel und Warenkorb einblenden"
        Me.cmd_NotizEinblenden.UseVisualStyleBackColor = True
        Me.cmd_NotizEinblenden.Visible = False
        '
        'cmd_NotizAusblenden
        '
        Me.cmd_NotizAusblenden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_NotizAusblenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_NotizAusblenden.Location = New System.Drawing.Point(6, 0)
        Me.cmd_NotizAusblenden.Name = "cmd_NotizAusblenden"
        Me.cmd_NotizAusblenden.Size = New System.Drawing.Size(776, 18)
        Me.cmd_NotizAusblenden.TabIndex = 66
        Me.cmd_NotizAusblenden.Text = "Notizzettel und Warenkorb ausblenden"
        Me.cmd_NotizAusblenden.UseVisualStyleBackColor = True
        '
        'ContainerVertikal
        '
        Me.ContainerVertikal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContainerVertikal.Location = New System.Drawing.Point(3, 19)
        Me.ContainerVertikal.Name = "ContainerVertikal"
        '
        'ContainerVertikal.Panel1
        '
        Me.ContainerVertikal.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.ContainerVertikal.Panel1.Controls.Add(Me.cmd_LokaleNotizzettelLaden)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.cmd_GlobaleNotizzettelLaden)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.cmd_ISBNStapel2)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.combo_Notizzettel)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.btnNotizClear)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.btnNewNotiz)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.btnNotizWeg)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.bNavNotizzettel)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.Label7)
        Me.ContainerVertikal.Panel1.Controls.Add(Me.grdNotizZettel)
        '
        'ContainerVertikal.Panel2
        '
        Me.ContainerVertikal.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cmd_EinparkenAusparken)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cmd_BestInfoBearbeiten)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cmd_ISBNStapel)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cmd_Export)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cmd_BestellmodulAnzeigen)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.cmd_Bestellen)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.btnWarenkorbClear)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.btnWarenkorbPosWeg)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.bNavArtikelÜbernahme)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.Label6)
        Me.ContainerVertikal.Panel2.Controls.Add(Me.grdWarenkorb)
        Me.ContainerVertikal.Size = New System.Drawing.Size(785, 141)
        Me.ContainerVertikal.SplitterDistance = 394
        Me.ContainerVertikal.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerVertikal.EvrovanSCPanel2MinSize = 25
        Me.ContainerVertikal.EvrovanSCSplitterRegistryKey = "ArtikelSucher_VertikalSplitter"
        Me.ContainerVertikal.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.ContainerVertikal.EvrovanSplitterLineEnabled = True
        Me.ContainerVertikal.TabIndex = 65
        '
        'combo_Notizzettel
        '
        Me.combo_Notizzettel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.combo_Notizzettel.FormattingEnabled = True
        Me.combo_Notizzettel.Location = New System.Drawing.Point(62, 5)
        Me.combo_Notizzettel.Name = "combo_Notizzettel"
        Me.combo_Notizzettel.Size = New System.Drawing.Size(195, 21)
        Me.combo_Notizzettel.Sorted = True
        Me.combo_Notizzettel.TabIndex = 63
        '
        'bNavNotizzettel
        '
        Me.bNavNotizzettel.AddNewItem = Nothing
        Me.bNavNotizzettel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavNotizzettel.AutoSize = False
        Me.bNavNotizzettel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavNotizzettel.CountItem = Me.NotizzettelSaetze
        Me.bNavNotizzettel.CountItemFormat = "{0} Sätze"
        Me.bNavNotizzettel.DeleteItem = Nothing
        Me.bNavNotizzettel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavNotizzettel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavNotizzettel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Notizzettel_Gesamtbetrag})
        Me.bNavNotizzettel.Location = New System.Drawing.Point(3, 106)
        Me.bNavNotizzettel.MoveFirstItem = Nothing
        Me.bNavNotizzettel.MoveLastItem = Nothing
        Me.bNavNotizzettel.MoveNextItem = Nothing
        Me.bNavNotizzettel.MovePreviousItem = Nothing
        Me.bNavNotizzettel.Name = "bNavNotizzettel"
        Me.bNavNotizzettel.PositionItem = Nothing
        Me.bNavNotizzettel.Size = New System.Drawing.Size(385, 30)
        Me.bNavNotizzettel.TabIndex = 61
        Me.bNavNotizzettel.Text = "Terminarten"
        '
        'NotizzettelSaetze
        '
        Me.NotizzettelSaetze.Name = "NotizzettelSaetze"
        Me.NotizzettelSaetze.Size = New System.Drawing.Size(51, 27)
        Me.NotizzettelSaetze.Text = "{0} Sätze"
        Me.NotizzettelSaetze.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'Notizzettel_Gesamtbetrag
        '
        Me.Notizzettel_Gesamtbetrag.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Notizzettel_Gesamtbetrag.Name = "Notizzettel_Gesamtbetrag"
        Me.Notizzettel_Gesamtbetrag.Size = New System.Drawing.Size(87, 27)
        Me.Notizzettel_Gesamtbetrag.Text = "Gesamtbetrag: "
        Me.Notizzettel_Gesamtbetrag.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Notizzettel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdNotizZettel
        '
        Me.grdNotizZettel.AllowDrop = True
        Me.grdNotizZettel.AllowUserToAddRows = False
        Me.grdNotizZettel.AllowUserToDeleteRows = False
        Me.grdNotizZettel.AllowUserToOrderColumns = True
        Me.grdNotizZettel.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.grdNotizZettel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdNotizZettel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdNotizZettel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdNotizZettel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdNotizZettel.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNotizZettel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdNotizZettel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdNotizZettel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdNrIntern, Me.LfdNr, Me.markiert, Me.Menge1, Me.Titel, Me.ISBN, Me.Preis, Me.Autor, Me.Verlag, Me.DB})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdNotizZettel.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdNotizZettel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdNotizZettel.Location = New System.Drawing.Point(3, 30)
        Me.grdNotizZettel.MultiSelect = False
        Me.grdNotizZettel.Name = "grdNotizZettel"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNotizZettel.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdNotizZettel.RowHeadersVisible = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.grdNotizZettel.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdNotizZettel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNotizZettel.ShowCellToolTips = False
        Me.grdNotizZettel.Size = New System.Drawing.Size(385, 73)
        Me.grdNotizZettel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 20
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Menge"
        EvrovanDataGridViewDefaultColumn13.Width = 25
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Titel"
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn19.Width = 50
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Preis"
        EvrovanDataGridViewDefaultColumn21.Width = 35
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "markiert"
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdNotizZettel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdNotizZettel.EvrovanDGVEditColumns = Nothing
        Me.grdNotizZettel.EvrovanDGVRegistryKey = "EvrovanForm_grdNotizZettel"
        Me.grdNotizZettel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdNotizZettel.EvrovanDGVStyle = True
        Me.grdNotizZettel.TabIndex = 59
        '
        'cmd_EinparkenAusparken
        '
        Me.cmd_EinparkenAusparken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_EinparkenAusparken.Image = My.Resources.Resources.parking
        Me.cmd_EinparkenAusparken.Location = New System.Drawing.Point(245, 4)
        Me.cmd_EinparkenAusparken.Name = "cmd_EinparkenAusparken"
        Me.cmd_EinparkenAusparken.Size = New System.Drawing.Size(26, 24)
        Me.cmd_EinparkenAusparken.TabIndex = 64
        Me.cmd_EinparkenAusparken.UseVisualStyleBackColor = True
        '
        'bNavArtikelÜbernahme
        '
        Me.bNavArtikelÜbernahme.AddNewItem = Nothing
        Me.bNavArtikelÜbernahme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikelÜbernahme.AutoSize = False
        Me.bNavArtikelÜbernahme.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavArtikelÜbernahme.CountItem = Me.Warenkorb_Saetze
        Me.bNavArtikelÜbernahme.CountItemFormat = "{0} Sätze"
        Me.bNavArtikelÜbernahme.DeleteItem = Nothing
        Me.bNavArtikelÜbernahme.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikelÜbernahme.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikelÜbernahme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Warenkorb_Gesamtbetrag, Me.cmd_ShowWarenkorbSlideShow})
        Me.bNavArtikelÜbernahme.Location = New System.Drawing.Point(3, 106)
        Me.bNavArtikelÜbernahme.MoveFirstItem = Nothing
        Me.bNavArtikelÜbernahme.MoveLastItem = Nothing
        Me.bNavArtikelÜbernahme.MoveNextItem = Nothing
        Me.bNavArtikelÜbernahme.MovePreviousItem = Nothing
        Me.bNavArtikelÜbernahme.Name = "bNavArtikelÜbernahme"
        Me.bNavArtikelÜbernahme.PositionItem = Nothing
        Me.bNavArtikelÜbernahme.Size = New System.Drawing.Size(380, 30)
        Me.bNavArtikelÜbernahme.TabIndex = 60
        Me.bNavArtikelÜbernahme.Text = "Terminarten"
        '
        'Warenkorb_Saetze
        '
        Me.Warenkorb_Saetze.Name = "Warenkorb_Saetze"
        Me.Warenkorb_Saetze.Size = New System.Drawing.Size(51, 27)
        Me.Warenkorb_Saetze.Text = "{0} Sätze"
        Me.Warenkorb_Saetze.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'Warenkorb_Gesamtbetrag
        '
        Me.Warenkorb_Gesamtbetrag.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Warenkorb_Gesamtbetrag.Name = "Warenkorb_Gesamtbetrag"
        Me.Warenkorb_Gesamtbetrag.Size = New System.Drawing.Size(87, 27)
        Me.Warenkorb_Gesamtbetrag.Text = "Gesamtbetrag: "
        Me.Warenkorb_Gesamtbetrag.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'cmd_ShowWarenkorbSlideShow
        '
        Me.cmd_ShowWarenkorbSlideShow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_ShowWarenkorbSlideShow.Image = My.Resources.Resources.SlideShow
        Me.cmd_ShowWarenkorbSlideShow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_ShowWarenkorbSlideShow.Name = "cmd_ShowWarenkorbSlideShow"
        Me.cmd_ShowWarenkorbSlideShow.Size = New System.Drawing.Size(23, 27)
        Me.cmd_ShowWarenkorbSlideShow.Text = "ToolStripButton1"
        Me.cmd_ShowWarenkorbSlideShow.ToolTipText = "Warenkorb im Covermodus anzeigen"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Warenkorb"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdWarenkorb
        '
        Me.grdWarenkorb.AllowDrop = True
        Me.grdWarenkorb.AllowUserToAddRows = False
        Me.grdWarenkorb.AllowUserToDeleteRows = False
        Me.grdWarenkorb.AllowUserToOrderColumns = True
        Me.grdWarenkorb.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdWarenkorb.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdWarenkorb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWarenkorb.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdWarenkorb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdWarenkorb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdWarenkorb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdWarenkorb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdIntern, Me.LfdNr2, Me.markiert1, Me.Menge, Me.Titel2, Me.ISBN2, Me.Preis2, Me.Bestellzeichen, Me.Autor_WK, Me.Verlag_WK})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdWarenkorb.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdWarenkorb.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdWarenkorb.Location = New System.Drawing.Point(3, 30)
        Me.grdWarenkorb.MultiSelect = False
        Me.grdWarenkorb.Name = "grdWarenkorb"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdWarenkorb.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdWarenkorb.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdWarenkorb.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdWarenkorb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWarenkorb.ShowCellToolTips = False
        Me.grdWarenkorb.Size = New System.Drawing.Size(379, 73)
        Me.grdWarenkorb.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "lfdNr"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn1.Width = 25
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Menge"
        EvrovanDataGridViewDefaultColumn3.Width = 25
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Titel"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn14.Width = 50
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Preis"
        EvrovanDataGridViewDefaultColumn16.Width = 35
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "markiert"
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdWarenkorb.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdWarenkorb.EvrovanDGVEditColumns = Nothing
        Me.grdWarenkorb.EvrovanDGVRegistryKey = "EvrovanForm_grdWarenkorb"
        Me.grdWarenkorb.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdWarenkorb.EvrovanDGVStyle = True
        Me.grdWarenkorb.TabIndex = 58
        '
        'LfdIntern
        '
        Me.LfdIntern.HeaderText = "LfdNrIntern"
        Me.LfdIntern.Name = "LfdIntern"
        Me.LfdIntern.ReadOnly = True
        Me.LfdIntern.Visible = False
        '
        'LfdNr2
        '
        Me.LfdNr2.FillWeight = 24.32896!
        Me.LfdNr2.HeaderText = "LfdNr"
        Me.LfdNr2.MinimumWidth = 42
        Me.LfdNr2.Name = "LfdNr2"
        Me.LfdNr2.ReadOnly = True
        Me.LfdNr2.Visible = False
        '
        'markiert1
        '
        Me.markiert1.FillWeight = 35.0!
        Me.markiert1.HeaderText = "mark."
        Me.markiert1.MinimumWidth = 35
        Me.markiert1.Name = "markiert1"
        Me.markiert1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.markiert1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.markiert1.Visible = False
        '
        'Menge
        '
        Me.Menge.FillWeight = 22.53807!
        Me.Menge.HeaderText = "Menge"
        Me.Menge.MinimumWidth = 50
        Me.Menge.Name = "Menge"
        '
        'Titel2
        '
        Me.Titel2.FillWeight = 76.2803!
        Me.Titel2.HeaderText = "Titel"
        Me.Titel2.MinimumWidth = 150
        Me.Titel2.Name = "Titel2"
        Me.Titel2.ReadOnly = True
        '
        'ISBN2
        '
        Me.ISBN2.FillWeight = 58.2373!
        Me.ISBN2.HeaderText = "ISBN"
        Me.ISBN2.MinimumWidth = 100
        Me.ISBN2.Name = "ISBN2"
        Me.ISBN2.ReadOnly = True
        '
        'Preis2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Preis2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Preis2.FillWeight = 27.94433!
        Me.Preis2.HeaderText = "Preis"
        Me.Preis2.MinimumWidth = 70
        Me.Preis2.Name = "Preis2"
        Me.Preis2.ReadOnly = True
        '
        'Bestellzeichen
        '
        Me.Bestellzeichen.HeaderText = "Bestellzeichen"
        Me.Bestellzeichen.MinimumWidth = 70
        Me.Bestellzeichen.Name = "Bestellzeichen"
        Me.Bestellzeichen.ReadOnly = True
        Me.Bestellzeichen.Visible = False
        '
        'Autor_WK
        '
        Me.Autor_WK.HeaderText = "Autor"
        Me.Autor_WK.Name = "Autor_WK"
        Me.Autor_WK.Visible = False
        '
        'Verlag_WK
        '
        Me.Verlag_WK.HeaderText = "Verlag"
        Me.Verlag_WK.Name = "Verlag_WK"
        Me.Verlag_WK.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'EvrovanDataGridView1
        '
        Me.EvrovanDataGridView1.AllowDrop = True
        Me.EvrovanDataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EvrovanDataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EvrovanDataGridView1.DefaultCellStyle = DataGridViewCellStyle15
        Me.EvrovanDataGridView1.Location = New System.Drawing.Point(3, 30)
        Me.EvrovanDataGridView1.MultiSelect = False
        Me.EvrovanDataGridView1.Name = "EvrovanDataGridView1"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EvrovanDataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.EvrovanDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EvrovanDataGridView1.Size = New System.Drawing.Size(382, 120)
        Me.EvrovanDataGridView1.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "OK"
        EvrovanDataGridViewDefaultColumn8.Width = 20
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Menge"
        EvrovanDataGridViewDefaultColumn9.Width = 50
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn12.Width = 50
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Bestellnr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Kurztext"
        EvrovanDataGridViewDefaultColumn2.Width = 250
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "ListenVK"
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Lagerbestand"
        EvrovanDataGridViewDefaultColumn17.Width = 30
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Ek"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Matchcode"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "EuroArtikelNr"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "AlternativeArtikelNr"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "HertstellerNr"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Lager"
        EvrovanDataGridViewDefaultColumn26.Visible = False
        EvrovanDataGridViewDefaultColumn26.Width = 30
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.EvrovanDataGridView1.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.EvrovanDataGridView1.EvrovanDGVEditColumns = Nothing
        Me.EvrovanDataGridView1.EvrovanDGVRegistryKey = "grdArtikelNotizGrosseSuche"
        Me.EvrovanDataGridView1.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.EvrovanDataGridView1.TabIndex = 59
        '
        'InfoLeiste
        '
        Me.InfoLeiste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLeiste.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.InfoLeiste.Location = New System.Drawing.Point(34, 688)
        Me.InfoLeiste.Name = "InfoLeiste"
        Me.InfoLeiste.Size = New System.Drawing.Size(658, 18)
        Me.InfoLeiste.EvrovanWährungAnzeigen = False
        Me.InfoLeiste.TabIndex = 66
        Me.InfoLeiste.Text = "Bitte geben Sie den Suchbegriff ein"
        Me.InfoLeiste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ThreadTimer
        '
        Me.ThreadTimer.Interval = 3000
        '
        'sfh_ArtikelFilter
        '
        Me.sfh_ArtikelFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sfh_ArtikelFilter.AutoScroll = True
        Me.sfh_ArtikelFilter.AutoSize = True
        Me.sfh_ArtikelFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.sfh_ArtikelFilter.Location = New System.Drawing.Point(800, 90)
        Me.sfh_ArtikelFilter.Name = "sfh_ArtikelFilter"
        Me.sfh_ArtikelFilter.Size = New System.Drawing.Size(175, 588)
        Me.sfh_ArtikelFilter.SubForm = Nothing
        Me.sfh_ArtikelFilter.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfh_ArtikelFilter.SubFormOhneClose = Nothing
        Me.sfh_ArtikelFilter.TabIndex = 69
        '
        'SuchAnbieter
        '
        Me.SuchAnbieter.AddNewItem = Nothing
        Me.SuchAnbieter.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SuchAnbieter.CountItem = Nothing
        Me.SuchAnbieter.DeleteItem = Nothing
        Me.SuchAnbieter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_HOME, Me.cmd_Alle, Me.cmd_Bratavan, Me.cmd_KOE, Me.cmd_VLB, Me.cmd_VLB_Schulbuch, Me.cmd_KNV, Me.cmd_KNVBG, Me.cmd_Umbreit, Me.cmd_AbeBooks, Me.cmd_Libras, Me.cmd_Amazon, Me.cmd_Booklooker, Me.cmd_Buchfreund, Me.cmd_BelletraWebserviceBelletra, Me.cmd_BelletraWebserviceAngebote, Me.cmd_BelletraWebserviceGesuche})
        Me.SuchAnbieter.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.SuchAnbieter.Location = New System.Drawing.Point(0, 0)
        Me.SuchAnbieter.MoveFirstItem = Nothing
        Me.SuchAnbieter.MoveLastItem = Nothing
        Me.SuchAnbieter.MoveNextItem = Nothing
        Me.SuchAnbieter.MovePreviousItem = Nothing
        Me.SuchAnbieter.Name = "SuchAnbieter"
        Me.SuchAnbieter.PositionItem = Nothing
        Me.SuchAnbieter.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.SuchAnbieter.Size = New System.Drawing.Size(984, 46)
        Me.SuchAnbieter.TabIndex = 124
        Me.SuchAnbieter.Text = "BindingNavigator1"
        '
        'cmd_HOME
        '
        Me.cmd_HOME.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_HOME.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FunktionenToolStripMenuItem, Me.tsmi_Erweiterungen, Me.FensterToolStripMenuItem, Me.AutoimportToolStripMenuItem, Me.QuicklinksToolStripMenuItem, Me.tsmi_Einstellungen, Me.BenutzerToolStripMenuItem, Me.HilfeToolStripMenuItem, Me.GALRIVIKBeendenToolStripMenuItem})
        Me.cmd_HOME.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_HOME.Image = My.Resources.Resources.menu
        Me.cmd_HOME.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_HOME.Name = "cmd_HOME"
        Me.cmd_HOME.Size = New System.Drawing.Size(29, 20)
        Me.cmd_HOME.Text = "ToolStripDropDownButton1"
        Me.cmd_HOME.ToolTipText = "Hauptmenü"
        '
        'FunktionenToolStripMenuItem
        '
        Me.FunktionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StapelverarbeitungToolStripMenuItem, Me.ToolStripSeparator15, Me.MeineAngeboteToolStripMenuItem, Me.AngebotEinstellenToolStripMenuItem, Me.ToolStripSeparator14, Me.MeineGesucheToolStripMenuItem, Me.GesuchEinstellenToolStripMenuItem})
        Me.FunktionenToolStripMenuItem.Image = My.Resources.Resources.GALRIVIK_LOGO_SMALL
        Me.FunktionenToolStripMenuItem.Name = "FunktionenToolStripMenuItem"
        Me.FunktionenToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.FunktionenToolStripMenuItem.Text = "Programmfunktionen"
        '
        'StapelverarbeitungToolStripMenuItem
        '
        Me.StapelverarbeitungToolStripMenuItem.Image = My.Resources.Resources.ArtikelDetails
        Me.StapelverarbeitungToolStripMenuItem.Name = "StapelverarbeitungToolStripMenuItem"
        Me.StapelverarbeitungToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.StapelverarbeitungToolStripMenuItem.Text = "Stapelverarbeitung"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(198, 6)
        '
        'MeineAngeboteToolStripMenuItem
        '
        Me.MeineAngeboteToolStripMenuItem.Image = My.Resources.Resources.world
        Me.MeineAngeboteToolStripMenuItem.Name = "MeineAngeboteToolStripMenuItem"
        Me.MeineAngeboteToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.MeineAngeboteToolStripMenuItem.Text = "Meine Angebote"
        '
        'AngebotEinstellenToolStripMenuItem
        '
        Me.AngebotEinstellenToolStripMenuItem.Image = My.Resources.Resources.plus
        Me.AngebotEinstellenToolStripMenuItem.Name = "AngebotEinstellenToolStripMenuItem"
        Me.AngebotEinstellenToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AngebotEinstellenToolStripMenuItem.Text = "Angebot einstellen"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(198, 6)
        '
        'MeineGesucheToolStripMenuItem
        '
        Me.MeineGesucheToolStripMenuItem.Image = My.Resources.Resources.world
        Me.MeineGesucheToolStripMenuItem.Name = "MeineGesucheToolStripMenuItem"
        Me.MeineGesucheToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.MeineGesucheToolStripMenuItem.Text = "Meine Gesuche"
        '
        'GesuchEinstellenToolStripMenuItem
        '
        Me.GesuchEinstellenToolStripMenuItem.Image = My.Resources.Resources.plus
        Me.GesuchEinstellenToolStripMenuItem.Name = "GesuchEinstellenToolStripMenuItem"
        Me.GesuchEinstellenToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.GesuchEinstellenToolStripMenuItem.Text = "Gesuch einstellen"
        '
        'tsmi_Erweiterungen
        '
        Me.tsmi_Erweiterungen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Kundenverwaltung, Me.AppStoreToolStripMenuItem})
        Me.tsmi_Erweiterungen.Image = My.Resources.Resources.plus
        Me.tsmi_Erweiterungen.Name = "tsmi_Erweiterungen"
        Me.tsmi_Erweiterungen.Size = New System.Drawing.Size(209, 22)
        Me.tsmi_Erweiterungen.Text = "Erweiterungen"
        '
        'tsmi_Kundenverwaltung
        '
        Me.tsmi_Kundenverwaltung.Image = My.Resources.Resources.Kunden
        Me.tsmi_Kundenverwaltung.Name = "tsmi_Kundenverwaltung"
        Me.tsmi_Kundenverwaltung.Size = New System.Drawing.Size(197, 22)
        Me.tsmi_Kundenverwaltung.Text = "Kundenverwaltung"
        '
        'AppStoreToolStripMenuItem
        '
        Me.AppStoreToolStripMenuItem.Image = My.Resources.Resources.bestellen
        Me.AppStoreToolStripMenuItem.Name = "AppStoreToolStripMenuItem"
        Me.AppStoreToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.AppStoreToolStripMenuItem.Text = "Apps"
        '
        'FensterToolStripMenuItem
        '
        Me.FensterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BestellbuchÖffnenToolStripMenuItem, Me.EbookVerkaufshistorieToolStripMenuItem, Me.WechselnZuToolStripMenuItem})
        Me.FensterToolStripMenuItem.Image = My.Resources.Resources.window
        Me.FensterToolStripMenuItem.Name = "FensterToolStripMenuItem"
        Me.FensterToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.FensterToolStripMenuItem.Text = "Fenster"
        '
        'BestellbuchÖffnenToolStripMenuItem
        '
        Me.BestellbuchÖffnenToolStripMenuItem.Image = My.Resources.Resources.Bestellbuch
        Me.BestellbuchÖffnenToolStripMenuItem.Name = "BestellbuchÖffnenToolStripMenuItem"
        Me.BestellbuchÖffnenToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.BestellbuchÖffnenToolStripMenuItem.Text = "Bestellbuch öffnen"
        '
        'EbookVerkaufshistorieToolStripMenuItem
        '
        Me.EbookVerkaufshistorieToolStripMenuItem.Image = My.Resources.Resources.ebook
        Me.EbookVerkaufshistorieToolStripMenuItem.Name = "EbookVerkaufshistorieToolStripMenuItem"
        Me.EbookVerkaufshistorieToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.EbookVerkaufshistorieToolStripMenuItem.Text = "Ebook Kaufhistorie"
        '
        'WechselnZuToolStripMenuItem
        '
        Me.WechselnZuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetaillansichtToolStripMenuItem1, Me.ListenansichtToolStripMenuItem1, Me.SpaltenansichtToolStripMenuItem1, Me.CoveransichtToolStripMenuItem1})
        Me.WechselnZuToolStripMenuItem.Image = My.Resources.Resources.ausblenden
        Me.WechselnZuToolStripMenuItem.Name = "WechselnZuToolStripMenuItem"
        Me.WechselnZuToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.WechselnZuToolStripMenuItem.Text = "Wechseln zu"
        '
        'DetaillansichtToolStripMenuItem1
        '
        Me.DetaillansichtToolStripMenuItem1.Image = My.Resources.Resources.ArtikelDetails
        Me.DetaillansichtToolStripMenuItem1.Name = "DetaillansichtToolStripMenuItem1"
        Me.DetaillansichtToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.DetaillansichtToolStripMenuItem1.Text = "Detaillansicht"
        '
        'ListenansichtToolStripMenuItem1
        '
        Me.ListenansichtToolStripMenuItem1.Image = My.Resources.Resources.ArtikelDetails
        Me.ListenansichtToolStripMenuItem1.Name = "ListenansichtToolStripMenuItem1"
        Me.ListenansichtToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.ListenansichtToolStripMenuItem1.Text = "Listenansicht"
        '
        'SpaltenansichtToolStripMenuItem1
        '
        Me.SpaltenansichtToolStripMenuItem1.Image = My.Resources.Resources.ArtikelDetails
        Me.SpaltenansichtToolStripMenuItem1.Name = "SpaltenansichtToolStripMenuItem1"
        Me.SpaltenansichtToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.SpaltenansichtToolStripMenuItem1.Text = "Spaltenansicht"
        '
        'CoveransichtToolStripMenuItem1
        '
        Me.CoveransichtToolStripMenuItem1.Image = My.Resources.Resources.SlideShow
        Me.CoveransichtToolStripMenuItem1.Name = "CoveransichtToolStripMenuItem1"
        Me.CoveransichtToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.CoveransichtToolStripMenuItem1.Text = "Coveransicht"
        '
        'AutoimportToolStripMenuItem
        '
        Me.AutoimportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoimportStartenToolStripMenuItem, Me.AutoimportBeendenToolStripMenuItem})
        Me.AutoimportToolStripMenuItem.Image = My.Resources.Resources.import
        Me.AutoimportToolStripMenuItem.Name = "AutoimportToolStripMenuItem"
        Me.AutoimportToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AutoimportToolStripMenuItem.Text = "Autoimport"
        '
        'AutoimportStartenToolStripMenuItem
        '
        Me.AutoimportStartenToolStripMenuItem.Name = "AutoimportStartenToolStripMenuItem"
        Me.AutoimportStartenToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AutoimportStartenToolStripMenuItem.Text = "Autoimport starten"
        '
        'AutoimportBeendenToolStripMenuItem
        '
        Me.AutoimportBeendenToolStripMenuItem.Name = "AutoimportBeendenToolStripMenuItem"
        Me.AutoimportBeendenToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AutoimportBeendenToolStripMenuItem.Text = "Autoimport beenden"
        '
        'QuicklinksToolStripMenuItem
        '
        Me.QuicklinksToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KönemannWebsiteToolStripMenuItem, Me.KönemannConnectToolStripMenuItem, Me.ToolStripSeparator11, Me.BratavanWebsiteToolStripMenuItem, Me.BratavanConnectToolStripMenuItem, Me.ToolStripSeparator10, Me.UmbreitWebsiteToolStripMenuItem, Me.UbitWebToolStripMenuItem, Me.ToolStripSeparator12, Me.KNVWebsiteToolStripMenuItem, Me.PCBISToolStripMenuItem, Me.ToolStripSeparator13, Me.VLBWebsiteToolStripMenuItem, Me.ToolStripSeparator16, Me.EdelweissWebsiteToolStripMenuItem})
        Me.QuicklinksToolStripMenuItem.Image = My.Resources.Resources.world
        Me.QuicklinksToolStripMenuItem.Name = "QuicklinksToolStripMenuItem"
        Me.QuicklinksToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.QuicklinksToolStripMenuItem.Text = "Internet"
        Me.QuicklinksToolStripMenuItem.ToolTipText = "Schnellzugriff auf alle Internetseiten der Barsortimente"
        '
        'KönemannWebsiteToolStripMenuItem
        '
        Me.KönemannWebsiteToolStripMenuItem.Image = My.Resources.Resources.KOE
        Me.KönemannWebsiteToolStripMenuItem.Name = "KönemannWebsiteToolStripMenuItem"
        Me.KönemannWebsiteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.KönemannWebsiteToolStripMenuItem.Text = "Könemann Website"
        '
        'KönemannConnectToolStripMenuItem
        '
        Me.KönemannConnectToolStripMenuItem.Image = My.Resources.Resources.KOE
        Me.KönemannConnectToolStripMenuItem.Name = "KönemannConnectToolStripMenuItem"
        Me.KönemannConnectToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.KönemannConnectToolStripMenuItem.Text = "Könemann Connect"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(200, 6)
        '
        'BratavanWebsiteToolStripMenuItem
        '
        Me.BratavanWebsiteToolStripMenuItem.Image = My.Resources.Resources.bratavan
        Me.BratavanWebsiteToolStripMenuItem.Name = "BratavanWebsiteToolStripMenuItem"
        Me.BratavanWebsiteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.BratavanWebsiteToolStripMenuItem.Text = "Bratavan Website"
        '
        'BratavanConnectToolStripMenuItem
        '
        Me.BratavanConnectToolStripMenuItem.Image = My.Resources.Resources.bratavan
        Me.BratavanConnectToolStripMenuItem.Name = "BratavanConnectToolStripMenuItem"
        Me.BratavanConnectToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.BratavanConnectToolStripMenuItem.Text = "Bratavan Connect"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        '
        'UmbreitWebsiteToolStripMenuItem
        '
        Me.UmbreitWebsiteToolStripMenuItem.Image = My.Resources.Resources.umbreit
        Me.UmbreitWebsiteToolStripMenuItem.Name = "UmbreitWebsiteToolStripMenuItem"
        Me.UmbreitWebsiteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.UmbreitWebsiteToolStripMenuItem.Text = "Umbreit Website"
        '
        'UbitWebToolStripMenuItem
        '
        Me.UbitWebToolStripMenuItem.Image = My.Resources.Resources.umbreit
        Me.UbitWebToolStripMenuItem.Name = "UbitWebToolStripMenuItem"
        Me.UbitWebToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.UbitWebToolStripMenuItem.Text = "UbitWeb"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        '
        'KNVWebsiteToolStripMenuItem
        '
        Me.KNVWebsiteToolStripMenuItem.Image = My.Resources.Resources.KNV
        Me.KNVWebsiteToolStripMenuItem.Name = "KNVWebsiteToolStripMenuItem"
        Me.KNVWebsiteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.KNVWebsiteToolStripMenuItem.Text = "KNV Website"
        '
        'PCBISToolStripMenuItem
        '
        Me.PCBISToolStripMenuItem.Image = My.Resources.Resources.KNV
        Me.PCBISToolStripMenuItem.Name = "PCBISToolStripMenuItem"
        Me.PCBISToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.PCBISToolStripMenuItem.Text = "PCBIS"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        '
        'VLBWebsiteToolStripMenuItem
        '
        Me.VLBWebsiteToolStripMenuItem.Image = My.Resources.Resources.vlb
        Me.VLBWebsiteToolStripMenuItem.Name = "VLBWebsiteToolStripMenuItem"
        Me.VLBWebsiteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.VLBWebsiteToolStripMenuItem.Text = "VLB Website"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(200, 6)
        '
        'EdelweissWebsiteToolStripMenuItem
        '
        Me.EdelweissWebsiteToolStripMenuItem.Image = My.Resources.Resources.edelweiss
        Me.EdelweissWebsiteToolStripMenuItem.Name = "EdelweissWebsiteToolStripMenuItem"
        Me.EdelweissWebsiteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.EdelweissWebsiteToolStripMenuItem.Text = "Edelweiss Website"
        '
        'tsmi_Einstellungen
        '
        Me.tsmi_Einstellungen.Image = My.Resources.Resources.Settings
        Me.tsmi_Einstellungen.Name = "tsmi_Einstellungen"
        Me.tsmi_Einstellungen.Size = New System.Drawing.Size(209, 22)
        Me.tsmi_Einstellungen.Text = "Einstellungen"
        '
        'BenutzerToolStripMenuItem
        '
        Me.BenutzerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InKundenmodusWechselnToolStripMenuItem, Me.InKundenmodusWechselnToolStripMenuItem1})
        Me.BenutzerToolStripMenuItem.Image = My.Resources.Resources.user
        Me.BenutzerToolStripMenuItem.Name = "BenutzerToolStripMenuItem"
        Me.BenutzerToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.BenutzerToolStripMenuItem.Text = "Benutzergruppen"
        '
        'InKundenmodusWechselnToolStripMenuItem
        '
        Me.InKundenmodusWechselnToolStripMenuItem.Image = My.Resources.Resources.user
        Me.InKundenmodusWechselnToolStripMenuItem.Name = "InKundenmodusWechselnToolStripMenuItem"
        Me.InKundenmodusWechselnToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InKundenmodusWechselnToolStripMenuItem.Text = "Benutzer wechseln"
        '
        'InKundenmodusWechselnToolStripMenuItem1
        '
        Me.InKundenmodusWechselnToolStripMenuItem1.Image = My.Resources.Resources.user
        Me.InKundenmodusWechselnToolStripMenuItem1.Name = "InKundenmodusWechselnToolStripMenuItem1"
        Me.InKundenmodusWechselnToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
        Me.InKundenmodusWechselnToolStripMenuItem1.Text = "in Kundenmodus wechseln"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupportticketAuslösenToolStripMenuItem1, Me.FernwartungStartenToolStripMenuItem1, Me.ShortcutsToolStripMenuItem, Me.GefälltMirToolStripMenuItem, Me.ÜberGALRIVIKToolStripMenuItem1, Me.LOGToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Image = My.Resources.Resources.hilfestellung
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'SupportticketAuslösenToolStripMenuItem1
        '
        Me.SupportticketAuslösenToolStripMenuItem1.Image = My.Resources.Resources.support
        Me.SupportticketAuslösenToolStripMenuItem1.Name = "SupportticketAuslösenToolStripMenuItem1"
        Me.SupportticketAuslösenToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.SupportticketAuslösenToolStripMenuItem1.Text = "Supportticket auslösen"
        '
        'FernwartungStartenToolStripMenuItem1
        '
        Me.FernwartungStartenToolStripMenuItem1.Image = My.Resources.Resources.teamviewer
        Me.FernwartungStartenToolStripMenuItem1.Name = "FernwartungStartenToolStripMenuItem1"
        Me.FernwartungStartenToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.FernwartungStartenToolStripMenuItem1.Text = "Fernwartung starten"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.Image = My.Resources.Resources.info
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ShortcutsToolStripMenuItem.Text = "Shortcuts"
        '
        'GefälltMirToolStripMenuItem
        '
        Me.GefälltMirToolStripMenuItem.Image = My.Resources.Resources.facebook
        Me.GefälltMirToolStripMenuItem.Name = "GefälltMirToolStripMenuItem"
        Me.GefälltMirToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.GefälltMirToolStripMenuItem.Text = "GALRIVIK bei Facebook"
        '
        'ÜberGALRIVIKToolStripMenuItem1
        '
        Me.ÜberGALRIVIKToolStripMenuItem1.Image = My.Resources.Resources.GALRIVIK_LOGO_SMALL
        Me.ÜberGALRIVIKToolStripMenuItem1.Name = "ÜberGALRIVIKToolStripMenuItem1"
        Me.ÜberGALRIVIKToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.ÜberGALRIVIKToolStripMenuItem1.Text = "Info über GALRIVIK"
        '
        'LOGToolStripMenuItem
        '
        Me.LOGToolStripMenuItem.Image = My.Resources.Resources.window
        Me.LOGToolStripMenuItem.Name = "LOGToolStripMenuItem"
        Me.LOGToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.LOGToolStripMenuItem.Text = "LOG"
        '
        'GALRIVIKBeendenToolStripMenuItem
        '
        Me.GALRIVIKBeendenToolStripMenuItem.Image = My.Resources.Resources.close
        Me.GALRIVIKBeendenToolStripMenuItem.Name = "GALRIVIKBeendenToolStripMenuItem"
        Me.GALRIVIKBeendenToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.GALRIVIKBeendenToolStripMenuItem.Text = "GALRIVIK beenden"
        '
        'cmd_Alle
        '
        Me.cmd_Alle.CheckOnClick = True
        Me.cmd_Alle.Image = My.Resources.Resources.refresh
        Me.cmd_Alle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Alle.Name = "cmd_Alle"
        Me.cmd_Alle.Size = New System.Drawing.Size(47, 20)
        Me.cmd_Alle.Text = "Alle"
        '
        'cmd_Bratavan
        '
        Me.cmd_Bratavan.CheckOnClick = True
        Me.cmd_Bratavan.Image = My.Resources.Resources.bratavan
        Me.cmd_Bratavan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Bratavan.Name = "cmd_Bratavan"
        Me.cmd_Bratavan.Size = New System.Drawing.Size(50, 20)
        Me.cmd_Bratavan.Text = "Bratavan"
        '
        'cmd_KOE
        '
        Me.cmd_KOE.CheckOnClick = True
        Me.cmd_KOE.Image = My.Resources.Resources.KOE
        Me.cmd_KOE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_KOE.Name = "cmd_KOE"
        Me.cmd_KOE.Size = New System.Drawing.Size(85, 20)
        Me.cmd_KOE.Text = "Könemann"
        '
        'cmd_VLB
        '
        Me.cmd_VLB.CheckOnClick = True
        Me.cmd_VLB.Image = My.Resources.Resources.vlb
        Me.cmd_VLB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_VLB.Name = "cmd_VLB"
        Me.cmd_VLB.Size = New System.Drawing.Size(47, 20)
        Me.cmd_VLB.Text = "VLB"
        '
        'cmd_VLB_Schulbuch
        '
        Me.cmd_VLB_Schulbuch.Image = My.Resources.Resources.vlb
        Me.cmd_VLB_Schulbuch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_VLB_Schulbuch.Name = "cmd_VLB_Schulbuch"
        Me.cmd_VLB_Schulbuch.Size = New System.Drawing.Size(49, 20)
        Me.cmd_VLB_Schulbuch.Text = "OSB"
        '
        'cmd_KNV
        '
        Me.cmd_KNV.CheckOnClick = True
        Me.cmd_KNV.Image = My.Resources.Resources.KNV
        Me.cmd_KNV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_KNV.Name = "cmd_KNV"
        Me.cmd_KNV.Size = New System.Drawing.Size(50, 20)
        Me.cmd_KNV.Text = "KNV"
        '
        'cmd_KNVBG
        '
        Me.cmd_KNVBG.Image = My.Resources.Resources.KNV
        Me.cmd_KNVBG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_KNVBG.Name = "cmd_KNVBG"
        Me.cmd_KNVBG.Size = New System.Drawing.Size(65, 20)
        Me.cmd_KNVBG.Text = "KNVBG"
        '
        'cmd_Umbreit
        '
        Me.cmd_Umbreit.CheckOnClick = True
        Me.cmd_Umbreit.Image = My.Resources.Resources.umbreit
        Me.cmd_Umbreit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Umbreit.Name = "cmd_Umbreit"
        Me.cmd_Umbreit.Size = New System.Drawing.Size(70, 20)
        Me.cmd_Umbreit.Text = "Umbreit"
        '
        'cmd_AbeBooks
        '
        Me.cmd_AbeBooks.Image = My.Resources.Resources.AbeBooks
        Me.cmd_AbeBooks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_AbeBooks.Name = "cmd_AbeBooks"
        Me.cmd_AbeBooks.Size = New System.Drawing.Size(80, 20)
        Me.cmd_AbeBooks.Text = "AbeBooks"
        '
        'cmd_Libras
        '
        Me.cmd_Libras.Image = My.Resources.Resources.LiBraS
        Me.cmd_Libras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Libras.Name = "cmd_Libras"
        Me.cmd_Libras.Size = New System.Drawing.Size(59, 20)
        Me.cmd_Libras.Text = "LiBraS"
        '
        'cmd_Amazon
        '
        Me.cmd_Amazon.Image = My.Resources.Resources.amazon
        Me.cmd_Amazon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Amazon.Name = "cmd_Amazon"
        Me.cmd_Amazon.Size = New System.Drawing.Size(71, 20)
        Me.cmd_Amazon.Text = "Amazon"
        '
        'cmd_Booklooker
        '
        Me.cmd_Booklooker.Image = My.Resources.Resources.booklooker
        Me.cmd_Booklooker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Booklooker.Name = "cmd_Booklooker"
        Me.cmd_Booklooker.Size = New System.Drawing.Size(87, 20)
        Me.cmd_Booklooker.Text = "Booklooker"
        '
        'cmd_Buchfreund
        '
        Me.cmd_Buchfreund.CheckOnClick = True
        Me.cmd_Buchfreund.Image = My.Resources.Resources.buchfreund
        Me.cmd_Buchfreund.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Buchfreund.Name = "cmd_Buchfreund"
        Me.cmd_Buchfreund.Size = New System.Drawing.Size(89, 20)
        Me.cmd_Buchfreund.Text = "Buchfreund"
        Me.cmd_Buchfreund.ToolTipText = "Buchfreund.de"
        '
        'cmd_BelletraWebserviceBelletra
        '
        Me.cmd_BelletraWebserviceBelletra.Image = My.Resources.Resources.LiBraS
        Me.cmd_BelletraWebserviceBelletra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_BelletraWebserviceBelletra.Name = "cmd_BelletraWebserviceBelletra"
        Me.cmd_BelletraWebserviceBelletra.Size = New System.Drawing.Size(50, 20)
        Me.cmd_BelletraWebserviceBelletra.Text = "DORDEREL"
        '
        'cmd_BelletraWebserviceAngebote
        '
        Me.cmd_BelletraWebserviceAngebote.Image = CType(resources.GetObject("cmd_BelletraWebserviceAngebote.Image"), System.Drawing.Image)
        Me.cmd_BelletraWebserviceAngebote.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_BelletraWebserviceAngebote.Name = "cmd_BelletraWebserviceAngebote"
        Me.cmd_BelletraWebserviceAngebote.Size = New System.Drawing.Size(79, 20)
        Me.cmd_BelletraWebserviceAngebote.Text = "Angebote"
        '
        'cmd_BelletraWebserviceGesuche
        '
        Me.cmd_BelletraWebserviceGesuche.Image = CType(resources.GetObject("cmd_BelletraWebserviceGesuche.Image"), System.Drawing.Image)
        Me.cmd_BelletraWebserviceGesuche.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_BelletraWebserviceGesuche.Name = "cmd_BelletraWebserviceGesuche"
        Me.cmd_BelletraWebserviceGesuche.Size = New System.Drawing.Size(72, 20)
        Me.cmd_BelletraWebserviceGesuche.Text = "Gesuche"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 23)
        '
        'cmd_bla
        '
        Me.cmd_bla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_bla.Image = CType(resources.GetObject("cmd_bla.Image"), System.Drawing.Image)
        Me.cmd_bla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_bla.Name = "cmd_bla"
        Me.cmd_bla.Size = New System.Drawing.Size(23, 20)
        Me.cmd_bla.Text = "ToolStripButton1"
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.ContextMenuTrayIcon
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "GALRIVIK"
        '
        'ContextMenuTrayIcon
        '
        Me.ContextMenuTrayIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖfnnenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.ContextMenuTrayIcon.Name = "ContextMenuTrayIcon"
        Me.ContextMenuTrayIcon.Size = New System.Drawing.Size(121, 48)
        '
        'ÖfnnenToolStripMenuItem
        '
        Me.ÖfnnenToolStripMenuItem.Name = "ÖfnnenToolStripMenuItem"
        Me.ÖfnnenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ÖfnnenToolStripMenuItem.Text = "Öffnen"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'timer_Gesuche
        '
        Me.timer_Gesuche.Interval = 10000
        '
        'LfdNrIntern
        '
        Me.LfdNrIntern.HeaderText = "LfdNrIntern"
        Me.LfdNrIntern.Name = "LfdNrIntern"
        Me.LfdNrIntern.ReadOnly = True
        Me.LfdNrIntern.Visible = False
        '
        'LfdNr
        '
        Me.LfdNr.FillWeight = 20.0!
        Me.LfdNr.HeaderText = "LfdNr"
        Me.LfdNr.MinimumWidth = 40
        Me.LfdNr.Name = "LfdNr"
        Me.LfdNr.ReadOnly = True
        Me.LfdNr.Visible = False
        '
        'markiert
        '
        Me.markiert.FillWeight = 35.0!
        Me.markiert.HeaderText = "mark."
        Me.markiert.MinimumWidth = 35
        Me.markiert.Name = "markiert"
        Me.markiert.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.markiert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Menge1
        '
        Me.Menge1.FillWeight = 37.49419!
        Me.Menge1.HeaderText = "Menge"
        Me.Menge1.MinimumWidth = 50
        Me.Menge1.Name = "Menge1"
        '
        'Titel
        '
        Me.Titel.FillWeight = 72.33272!
        Me.Titel.HeaderText = "Titel"
        Me.Titel.MinimumWidth = 150
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        '
        'ISBN
        '
        Me.ISBN.FillWeight = 49.37856!
        Me.ISBN.HeaderText = "ISBN"
        Me.ISBN.MinimumWidth = 100
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = True
        '
        'Preis
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Preis.DefaultCellStyle = DataGridViewCellStyle13
        Me.Preis.FillWeight = 25.45341!
        Me.Preis.HeaderText = "Preis"
        Me.Preis.MinimumWidth = 50
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        '
        'Autor
        '
        Me.Autor.FillWeight = 50.0!
        Me.Autor.HeaderText = "Autor"
        Me.Autor.MinimumWidth = 50
        Me.Autor.Name = "Autor"
        Me.Autor.Visible = False
        '
        'Verlag
        '
        Me.Verlag.FillWeight = 50.0!
        Me.Verlag.HeaderText = "Verlag"
        Me.Verlag.MinimumWidth = 50
        Me.Verlag.Name = "Verlag"
        Me.Verlag.Visible = False
        '
        'DB
        '
        Me.DB.FillWeight = 50.0!
        Me.DB.HeaderText = "DB"
        Me.DB.MinimumWidth = 50
        Me.DB.Name = "DB"
        Me.DB.Visible = False
        '
        'Artikel_Suchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 712)
        Me.Controls.Add(Me.sfh_ArtikelFilter)
        Me.Controls.Add(Me.btn_benutzergruppenwahl)
        Me.Controls.Add(Me.ContainerHorizontal)
        Me.Controls.Add(Me.SuchAnbieter)
        Me.Controls.Add(Me.cmd_Fernwartung)
        Me.Controls.Add(Me.cmd_SupportTicket)
        Me.Controls.Add(Me.grpSuchen)
        Me.Controls.Add(Me.grpAnsicht)
        Me.Controls.Add(Me.InfoLeiste)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Artikel_Suchen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -173
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveNone
        Me.Text = "GALRIVIK"
        Me.grpSuchen.ResumeLayout(False)
        Me.grpSuchen.PerformLayout()
        CType(Me.picture_LoadWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picture_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnsicht.ResumeLayout(False)
        Me.sfhSuchErgebnis.ResumeLayout(False)
        Me.ContainerHorizontal.Panel1.ResumeLayout(False)
        Me.ContainerHorizontal.Panel2.ResumeLayout(False)
        Me.ContainerHorizontal.ResumeLayout(False)
        Me.ContainerVertikal.Panel1.ResumeLayout(False)
        Me.ContainerVertikal.Panel1.PerformLayout()
        Me.ContainerVertikal.Panel2.ResumeLayout(False)
        Me.ContainerVertikal.Panel2.PerformLayout()
        Me.ContainerVertikal.ResumeLayout(False)
        CType(Me.bNavNotizzettel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavNotizzettel.ResumeLayout(False)
        Me.bNavNotizzettel.PerformLayout()
        CType(Me.grdNotizZettel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikelÜbernahme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikelÜbernahme.ResumeLayout(False)
        Me.bNavArtikelÜbernahme.PerformLayout()
        CType(Me.grdWarenkorb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuchAnbieter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuchAnbieter.ResumeLayout(False)
        Me.SuchAnbieter.PerformLayout()
        Me.ContextMenuTrayIcon.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
