Partial Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GALRIVIK_OrderV2))
        Me.grdOrders = New Quatero.Controls.EvrovanDataGridView()
        Me.Vorgang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LSNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rechnungsnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Umbestellt = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.geschlossen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VorgangMenue = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.cmd_HOME = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AktuellerVorgangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_BestandsabfrageVorgang = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_BestelllisteDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_CopyVorgang = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_BestelldetailsCurPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_EditCurPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_DetailsCurPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_BestandsabfrageCurPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_DeleteCurPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankfunktionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_DatenbankBereinigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenbankSichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestelldateiImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckfunktionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Druck_Verlagsbestellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Druck_Vormerkungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Druck_Lagerbestellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_Druck_Kundenreservierungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestellmodulSchließenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmd_Bestellen = New System.Windows.Forms.ToolStripButton()
        Me.cmd_NeuBestellen = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Wareneingang = New System.Windows.Forms.ToolStripButton()
        Me.cmd_AbholscheinDrucken = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Archivieren = New System.Windows.Forms.ToolStripButton()
        Me.tsb_schnellerfassung = New System.Windows.Forms.ToolStripButton()
        Me.cmd_BestellungLöschen = New System.Windows.Forms.ToolStripButton()
        Me.cmd_KOECONNECT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmb_StatusFilter = New System.Windows.Forms.ToolStripComboBox()
        Me.cmd_Exit = New System.Windows.Forms.ToolStripButton()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.LfdNrIntern = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zugewiesen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vormerken = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Lagerbestellung = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Verlagsbestellung = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mwst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einzelpreis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abholername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bestellzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PositionenMenue = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.cmd_Position_ShowInfo = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Position_Bearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Position_DetaillsAnzeigen = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Position_BestandabfrageStarten = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Position_Loeschen = New System.Windows.Forms.ToolStripButton()
        Me.cmd_FilterErweitert = New System.Windows.Forms.ToolStripButton()
        Me.cmd_ClearFilter = New System.Windows.Forms.ToolStripButton()
        Me.cmd_SearchForOrders = New System.Windows.Forms.ToolStripButton()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.lbl_Gesamtpreis = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VorgangMenue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VorgangMenue.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PositionenMenue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PositionenMenue.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdOrders
        '
        Me.grdOrders.AllowUserToAddRows = False
        Me.grdOrders.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdOrders.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOrders.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdOrders.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdOrders.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Vorgang, Me.Status, Me.BS, Me.Preis, Me.Datum, Me.LSNr, Me.Rechnungsnummer, Me.Umbestellt, Me.geschlossen})
        Me.grdOrders.Location = New System.Drawing.Point(3, 3)
        Me.grdOrders.MultiSelect = False
        Me.grdOrders.Name = "grdOrders"
        Me.grdOrders.ReadOnly = True
        Me.grdOrders.RowHeadersVisible = False
        Me.grdOrders.RowHeadersWidth = 10
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdOrders.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrders.Size = New System.Drawing.Size(894, 144)
        Me.grdOrders.EvrovanDGVColsNotInvisible = Nothing
        Me.grdOrders.EvrovanDGVEditColumns = Nothing
        Me.grdOrders.EvrovanDGVRegistryKey = "grdOrders_GALRIVIK"
        Me.grdOrders.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdOrders.TabIndex = 0
        '
        'Vorgang
        '
        Me.Vorgang.FillWeight = 60.0!
        Me.Vorgang.HeaderText = "Vorgang"
        Me.Vorgang.MinimumWidth = 60
        Me.Vorgang.Name = "Vorgang"
        Me.Vorgang.ReadOnly = True
        '
        'Status
        '
        Me.Status.FillWeight = 30.0!
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 30
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'BS
        '
        Me.BS.FillWeight = 45.0!
        Me.BS.HeaderText = "Barsortiment"
        Me.BS.MinimumWidth = 45
        Me.BS.Name = "BS"
        Me.BS.ReadOnly = True
        Me.BS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Preis
        '
        Me.Preis.FillWeight = 50.0!
        Me.Preis.HeaderText = "Gesamtpreis"
        Me.Preis.MinimumWidth = 50
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        '
        'Datum
        '
        DataGridViewCellStyle5.Format = "G"
        Me.Datum.DefaultCellStyle = DataGridViewCellStyle5
        Me.Datum.FillWeight = 70.0!
        Me.Datum.HeaderText = "Bestelldatum"
        Me.Datum.MinimumWidth = 70
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        Me.Datum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'LSNr
        '
        Me.LSNr.HeaderText = "Lieferscheinnummer"
        Me.LSNr.MinimumWidth = 100
        Me.LSNr.Name = "LSNr"
        Me.LSNr.ReadOnly = True
        '
        'Rechnungsnummer
        '
        Me.Rechnungsnummer.HeaderText = "Rechnungsnummer"
        Me.Rechnungsnummer.MinimumWidth = 100
        Me.Rechnungsnummer.Name = "Rechnungsnummer"
        Me.Rechnungsnummer.ReadOnly = True
        '
        'Umbestellt
        '
        Me.Umbestellt.FillWeight = 50.0!
        Me.Umbestellt.HeaderText = "Umbestellt"
        Me.Umbestellt.MinimumWidth = 50
        Me.Umbestellt.Name = "Umbestellt"
        Me.Umbestellt.ReadOnly = True
        '
        'geschlossen
        '
        Me.geschlossen.FillWeight = 50.0!
        Me.geschlossen.HeaderText = "geschlossen"
        Me.geschlossen.MinimumWidth = 50
        Me.geschlossen.Name = "geschlossen"
        Me.geschlossen.ReadOnly = True
        '
        'VorgangMenue
        '
        Me.VorgangMenue.AddNewItem = Nothing
        Me.VorgangMenue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgangMenue.AutoSize = False
        Me.VorgangMenue.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.VorgangMenue.CountItem = Nothing
        Me.VorgangMenue.DeleteItem = Nothing
        Me.VorgangMenue.Dock = System.Windows.Forms.DockStyle.None
        Me.VorgangMenue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_HOME, Me.ToolStripSeparator1, Me.cmd_Bestellen, Me.cmd_NeuBestellen, Me.cmd_Wareneingang, Me.cmd_AbholscheinDrucken, Me.cmd_Archivieren, Me.tsb_schnellerfassung, Me.cmd_BestellungLöschen, Me.cmd_KOECONNECT, Me.ToolStripLabel2, Me.cmb_StatusFilter, Me.cmd_Exit})
        Me.VorgangMenue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.VorgangMenue.Location = New System.Drawing.Point(1, 0)
        Me.VorgangMenue.MoveFirstItem = Nothing
        Me.VorgangMenue.MoveLastItem = Nothing
        Me.VorgangMenue.MoveNextItem = Nothing
        Me.VorgangMenue.MovePreviousItem = Nothing
        Me.VorgangMenue.Name = "VorgangMenue"
        Me.VorgangMenue.PositionItem = Nothing
        Me.VorgangMenue.Size = New System.Drawing.Size(897, 46)
        Me.VorgangMenue.TabIndex = 1
        Me.VorgangMenue.Text = "BindingNavigator1"
        '
        'cmd_HOME
        '
        Me.cmd_HOME.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_HOME.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AktuellerVorgangToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.DatenbankfunktionenToolStripMenuItem, Me.DruckfunktionenToolStripMenuItem, Me.BestellmodulSchließenToolStripMenuItem})
        Me.cmd_HOME.Image = My.Resources.Resources.menu
        Me.cmd_HOME.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_HOME.Name = "cmd_HOME"
        Me.cmd_HOME.Size = New System.Drawing.Size(29, 20)
        Me.cmd_HOME.Text = "HOME"
        '
        'AktuellerVorgangToolStripMenuItem
        '
        Me.AktuellerVorgangToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_BestandsabfrageVorgang, Me.tsb_BestelllisteDrucken, Me.tsb_CopyVorgang})
        Me.AktuellerVorgangToolStripMenuItem.Image = My.Resources.Resources.Bestellbuch
        Me.AktuellerVorgangToolStripMenuItem.Name = "AktuellerVorgangToolStripMenuItem"
        Me.AktuellerVorgangToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AktuellerVorgangToolStripMenuItem.Text = "Aktueller Vorgang"
        '
        'tsb_BestandsabfrageVorgang
        '
        Me.tsb_BestandsabfrageVorgang.Image = My.Resources.Resources.refresh
        Me.tsb_BestandsabfrageVorgang.Name = "tsb_BestandsabfrageVorgang"
        Me.tsb_BestandsabfrageVorgang.Size = New System.Drawing.Size(261, 22)
        Me.tsb_BestandsabfrageVorgang.Text = "Bestandsabfrage aller Positionen"
        '
        'tsb_BestelllisteDrucken
        '
        Me.tsb_BestelllisteDrucken.Image = My.Resources.Resources.print
        Me.tsb_BestelllisteDrucken.Name = "tsb_BestelllisteDrucken"
        Me.tsb_BestelllisteDrucken.Size = New System.Drawing.Size(261, 22)
        Me.tsb_BestelllisteDrucken.Text = "Bestelliste drucken"
        '
        'tsb_CopyVorgang
        '
        Me.tsb_CopyVorgang.Name = "tsb_CopyVorgang"
        Me.tsb_CopyVorgang.Size = New System.Drawing.Size(261, 22)
        Me.tsb_CopyVorgang.Text = "In neuen offenen Vorgang kopieren"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_BestelldetailsCurPos, Me.tsb_EditCurPos, Me.tsb_DetailsCurPos, Me.tsb_BestandsabfrageCurPos, Me.tsb_DeleteCurPos})
        Me.BearbeitenToolStripMenuItem.Image = My.Resources.Resources.SlideShow
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.BearbeitenToolStripMenuItem.Text = "aktuelle Position"
        '
        'tsb_BestelldetailsCurPos
        '
        Me.tsb_BestelldetailsCurPos.Image = My.Resources.Resources.register
        Me.tsb_BestelldetailsCurPos.Name = "tsb_BestelldetailsCurPos"
        Me.tsb_BestelldetailsCurPos.Size = New System.Drawing.Size(192, 22)
        Me.tsb_BestelldetailsCurPos.Text = "Bestelldetails anzeigen"
        '
        'tsb_EditCurPos
        '
        Me.tsb_EditCurPos.Image = My.Resources.Resources.edit
        Me.tsb_EditCurPos.Name = "tsb_EditCurPos"
        Me.tsb_EditCurPos.Size = New System.Drawing.Size(192, 22)
        Me.tsb_EditCurPos.Text = "Bearbeiten"
        '
        'tsb_DetailsCurPos
        '
        Me.tsb_DetailsCurPos.Image = My.Resources.Resources.ArtikelDetails
        Me.tsb_DetailsCurPos.Name = "tsb_DetailsCurPos"
        Me.tsb_DetailsCurPos.Size = New System.Drawing.Size(192, 22)
        Me.tsb_DetailsCurPos.Text = "Artikeldetails öffnen"
        '
        'tsb_BestandsabfrageCurPos
        '
        Me.tsb_BestandsabfrageCurPos.Image = My.Resources.Resources.refresh
        Me.tsb_BestandsabfrageCurPos.Name = "tsb_BestandsabfrageCurPos"
        Me.tsb_BestandsabfrageCurPos.Size = New System.Drawing.Size(192, 22)
        Me.tsb_BestandsabfrageCurPos.Text = "Bestandsabfrage "
        '
        'tsb_DeleteCurPos
        '
        Me.tsb_DeleteCurPos.Image = My.Resources.Resources.Loeschen
        Me.tsb_DeleteCurPos.Name = "tsb_DeleteCurPos"
        Me.tsb_DeleteCurPos.Size = New System.Drawing.Size(192, 22)
        Me.tsb_DeleteCurPos.Text = "Löschen"
        '
        'DatenbankfunktionenToolStripMenuItem
        '
        Me.DatenbankfunktionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_DatenbankBereinigen, Me.DatenbankSichernToolStripMenuItem, Me.BestelldateiImportierenToolStripMenuItem})
        Me.DatenbankfunktionenToolStripMenuItem.Image = My.Resources.Resources.database
        Me.DatenbankfunktionenToolStripMenuItem.Name = "DatenbankfunktionenToolStripMenuItem"
        Me.DatenbankfunktionenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DatenbankfunktionenToolStripMenuItem.Text = "Datenbank"
        '
        'tsb_DatenbankBereinigen
        '
        Me.tsb_DatenbankBereinigen.Image = My.Resources.Resources.database
        Me.tsb_DatenbankBereinigen.Name = "tsb_DatenbankBereinigen"
        Me.tsb_DatenbankBereinigen.Size = New System.Drawing.Size(199, 22)
        Me.tsb_DatenbankBereinigen.Text = "Datenbank bereinigen"
        '
        'DatenbankSichernToolStripMenuItem
        '
        Me.DatenbankSichernToolStripMenuItem.Image = My.Resources.Resources.wareneingang
        Me.DatenbankSichernToolStripMenuItem.Name = "DatenbankSichernToolStripMenuItem"
        Me.DatenbankSichernToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.DatenbankSichernToolStripMenuItem.Text = "Datenbank sichern"
        '
        'BestelldateiImportierenToolStripMenuItem
        '
        Me.BestelldateiImportierenToolStripMenuItem.Image = My.Resources.Resources.import
        Me.BestelldateiImportierenToolStripMenuItem.Name = "BestelldateiImportierenToolStripMenuItem"
        Me.BestelldateiImportierenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.BestelldateiImportierenToolStripMenuItem.Text = "Bestelldatei importieren"
        '
        'DruckfunktionenToolStripMenuItem
        '
        Me.DruckfunktionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_Druck_Verlagsbestellungen, Me.tsb_Druck_Vormerkungen, Me.tsb_Druck_Lagerbestellungen, Me.tsb_Druck_Kundenreservierungen})
        Me.DruckfunktionenToolStripMenuItem.Image = My.Resources.Resources.print
        Me.DruckfunktionenToolStripMenuItem.Name = "DruckfunktionenToolStripMenuItem"
        Me.DruckfunktionenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DruckfunktionenToolStripMenuItem.Text = "Druckfunktionen"
        '
        'tsb_Druck_Verlagsbestellungen
        '
        Me.tsb_Druck_Verlagsbestellungen.Image = My.Resources.Resources.print
        Me.tsb_Druck_Verlagsbestellungen.Name = "tsb_Druck_Verlagsbestellungen"
        Me.tsb_Druck_Verlagsbestellungen.Size = New System.Drawing.Size(291, 22)
        Me.tsb_Druck_Verlagsbestellungen.Text = "Liste aller Verlagsbestellungen drucken"
        '
        'tsb_Druck_Vormerkungen
        '
        Me.tsb_Druck_Vormerkungen.Image = My.Resources.Resources.print
        Me.tsb_Druck_Vormerkungen.Name = "tsb_Druck_Vormerkungen"
        Me.tsb_Druck_Vormerkungen.Size = New System.Drawing.Size(291, 22)
        Me.tsb_Druck_Vormerkungen.Text = "Liste aller Vormerkungen drucken"
        '
        'tsb_Druck_Lagerbestellungen
        '
        Me.tsb_Druck_Lagerbestellungen.Image = My.Resources.Resources.print
        Me.tsb_Druck_Lagerbestellungen.Name = "tsb_Druck_Lagerbestellungen"
        Me.tsb_Druck_Lagerbestellungen.Size = New System.Drawing.Size(291, 22)
        Me.tsb_Druck_Lagerbestellungen.Text = "Liste aller Lagerbestellungen drucken"
        '
        'tsb_Druck_Kundenreservierungen
        '
        Me.tsb_Druck_Kundenreservierungen.Image = My.Resources.Resources.print
        Me.tsb_Druck_Kundenreservierungen.Name = "tsb_Druck_Kundenreservierungen"
        Me.tsb_Druck_Kundenreservierungen.Size = New System.Drawing.Size(291, 22)
        Me.tsb_Druck_Kundenreservierungen.Text = "Liste aller Kundenreservierungen drucken"
        '
        'BestellmodulSchließenToolStripMenuItem
        '
        Me.BestellmodulSchließenToolStripMenuItem.Image = My.Resources.Resources.close
        Me.BestellmodulSchließenToolStripMenuItem.Name = "BestellmodulSchließenToolStripMenuItem"
        Me.BestellmodulSchließenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.BestellmodulSchließenToolStripMenuItem.Text = "Bestellmodul schließen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'cmd_Bestellen
        '
        Me.cmd_Bestellen.Image = My.Resources.Resources.bestellen
        Me.cmd_Bestellen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Bestellen.Name = "cmd_Bestellen"
        Me.cmd_Bestellen.Size = New System.Drawing.Size(74, 20)
        Me.cmd_Bestellen.Text = "Bestellen"
        Me.cmd_Bestellen.ToolTipText = "Aktuell ausgewählten Vorgang Bestellen"
        '
        'cmd_NeuBestellen
        '
        Me.cmd_NeuBestellen.Image = My.Resources.Resources.bestellen
        Me.cmd_NeuBestellen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_NeuBestellen.Name = "cmd_NeuBestellen"
        Me.cmd_NeuBestellen.Size = New System.Drawing.Size(93, 20)
        Me.cmd_NeuBestellen.Text = "Umbestellen"
        '
        'cmd_Wareneingang
        '
        Me.cmd_Wareneingang.Image = My.Resources.Resources.wareneingang
        Me.cmd_Wareneingang.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Wareneingang.Name = "cmd_Wareneingang"
        Me.cmd_Wareneingang.Size = New System.Drawing.Size(104, 20)
        Me.cmd_Wareneingang.Text = "Wareneingang"
        Me.cmd_Wareneingang.ToolTipText = "Wareneingang tätigen"
        '
        'cmd_AbholscheinDrucken
        '
        Me.cmd_AbholscheinDrucken.Image = My.Resources.Resources.SlideShow
        Me.cmd_AbholscheinDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_AbholscheinDrucken.Name = "cmd_AbholscheinDrucken"
        Me.cmd_AbholscheinDrucken.Size = New System.Drawing.Size(128, 20)
        Me.cmd_AbholscheinDrucken.Text = "Bestellliste drucken"
        '
        'cmd_Archivieren
        '
        Me.cmd_Archivieren.Image = My.Resources.Resources.register
        Me.cmd_Archivieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Archivieren.Name = "cmd_Archivieren"
        Me.cmd_Archivieren.Size = New System.Drawing.Size(87, 20)
        Me.cmd_Archivieren.Text = "Archivieren"
        '
        'tsb_schnellerfassung
        '
        Me.tsb_schnellerfassung.Image = My.Resources.Resources.link
        Me.tsb_schnellerfassung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_schnellerfassung.Name = "tsb_schnellerfassung"
        Me.tsb_schnellerfassung.Size = New System.Drawing.Size(116, 20)
        Me.tsb_schnellerfassung.Text = "Schnellerfassung"
        '
        'cmd_BestellungLöschen
        '
        Me.cmd_BestellungLöschen.Image = My.Resources.Resources.trash
        Me.cmd_BestellungLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_BestellungLöschen.Name = "cmd_BestellungLöschen"
        Me.cmd_BestellungLöschen.Size = New System.Drawing.Size(71, 20)
        Me.cmd_BestellungLöschen.Text = "Löschen"
        Me.cmd_BestellungLöschen.ToolTipText = "löscht den ausgewählten Vorgang"
        '
        'cmd_KOECONNECT
        '
        Me.cmd_KOECONNECT.Image = My.Resources.Resources.connect
        Me.cmd_KOECONNECT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_KOECONNECT.Name = "cmd_KOECONNECT"
        Me.cmd_KOECONNECT.Size = New System.Drawing.Size(133, 20)
        Me.cmd_KOECONNECT.Text = "Könemann Connect"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 20)
        Me.ToolStripLabel2.Text = "Zeige nur"
        '
        'cmb_StatusFilter
        '
        Me.cmb_StatusFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmb_StatusFilter.DropDownWidth = 250
        Me.cmb_StatusFilter.ForeColor = System.Drawing.Color.Black
        Me.cmb_StatusFilter.Items.AddRange(New Object() {"", "AO - Nicht bestellt", "BE - Bestellte", "LL - Komplettlieferungen", "LT - Teillieferungen", "XX - Archivierte", "VO - Vormerkungen ohne Archivierte", "VM - Vormerkungen mit Archivierte", "LO - Lagerbestellungen ohne Archivierte", "LM - Lagerbestellungen mit Archivierte"})
        Me.cmb_StatusFilter.Name = "cmb_StatusFilter"
        Me.cmb_StatusFilter.Size = New System.Drawing.Size(120, 23)
        '
        'cmd_Exit
        '
        Me.cmd_Exit.Image = My.Resources.Resources.close
        Me.cmd_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Exit.Name = "cmd_Exit"
        Me.cmd_Exit.Size = New System.Drawing.Size(53, 20)
        Me.cmd_Exit.Text = "Ende"
        Me.cmd_Exit.ToolTipText = "Schließt das Bestellfenster"
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowUserToAddRows = False
        Me.grdPositionen.AllowUserToDeleteRows = False
        Me.grdPositionen.AllowUserToOrderColumns = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdPositionen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdPositionen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdNrIntern, Me.LfdNr, Me.Menge, Me.Zugewiesen, Me.Vormerken, Me.Lagerbestellung, Me.Verlagsbestellung, Me.ISBN, Me.Bezeichnung, Me.Mwst, Me.Rabatt, Me.Einzelpreis, Me.Abholername, Me.MS, Me.Bestellzeichen, Me.Cover})
        Me.grdPositionen.Location = New System.Drawing.Point(3, 28)
        Me.grdPositionen.MultiSelect = False
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.ReadOnly = True
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.RowHeadersWidth = 10
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPositionen.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.Size = New System.Drawing.Size(894, 219)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "grdOrdersPositions_GALRIVIK"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdPositionen.TabIndex = 0
        '
        'LfdNrIntern
        '
        Me.LfdNrIntern.FillWeight = 45.0!
        Me.LfdNrIntern.HeaderText = "NrIntern"
        Me.LfdNrIntern.Name = "LfdNrIntern"
        Me.LfdNrIntern.ReadOnly = True
        Me.LfdNrIntern.Visible = False
        '
        'LfdNr
        '
        Me.LfdNr.FillWeight = 30.0!
        Me.LfdNr.HeaderText = "LfdNr"
        Me.LfdNr.MinimumWidth = 30
        Me.LfdNr.Name = "LfdNr"
        Me.LfdNr.ReadOnly = True
        Me.LfdNr.Width = 34
        '
        'Menge
        '
        Me.Menge.FillWeight = 40.0!
        Me.Menge.HeaderText = "Menge"
        Me.Menge.MinimumWidth = 40
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        Me.Menge.Width = 44
        '
        'Zugewiesen
        '
        Me.Zugewiesen.FillWeight = 35.0!
        Me.Zugewiesen.HeaderText = "zugew."
        Me.Zugewiesen.MinimumWidth = 35
        Me.Zugewiesen.Name = "Zugewiesen"
        Me.Zugewiesen.ReadOnly = True
        Me.Zugewiesen.Width = 40
        '
        'Vormerken
        '
        Me.Vormerken.FillWeight = 30.0!
        Me.Vormerken.HeaderText = "vorm."
        Me.Vormerken.MinimumWidth = 30
        Me.Vormerken.Name = "Vormerken"
        Me.Vormerken.ReadOnly = True
        Me.Vormerken.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Vormerken.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Vormerken.Width = 33
        '
        'Lagerbestellung
        '
        Me.Lagerbestellung.FillWeight = 60.0!
        Me.Lagerbestellung.HeaderText = "Lagerbest."
        Me.Lagerbestellung.MinimumWidth = 60
        Me.Lagerbestellung.Name = "Lagerbestellung"
        Me.Lagerbestellung.ReadOnly = True
        Me.Lagerbestellung.Width = 60
        '
        'Verlagsbestellung
        '
        Me.Verlagsbestellung.HeaderText = "Verlagsbest."
        Me.Verlagsbestellung.Name = "Verlagsbestellung"
        Me.Verlagsbestellung.ReadOnly = True
        Me.Verlagsbestellung.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Verlagsbestellung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ISBN
        '
        Me.ISBN.FillWeight = 70.0!
        Me.ISBN.HeaderText = "ISBN / EAN"
        Me.ISBN.MinimumWidth = 70
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = True
        Me.ISBN.Width = 79
        '
        'Bezeichnung
        '
        Me.Bezeichnung.FillWeight = 150.0!
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.MinimumWidth = 150
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 168
        '
        'Mwst
        '
        Me.Mwst.FillWeight = 30.0!
        Me.Mwst.HeaderText = "Mwst"
        Me.Mwst.MinimumWidth = 30
        Me.Mwst.Name = "Mwst"
        Me.Mwst.ReadOnly = True
        Me.Mwst.Width = 33
        '
        'Rabatt
        '
        Me.Rabatt.FillWeight = 40.0!
        Me.Rabatt.HeaderText = "Rabatt"
        Me.Rabatt.MinimumWidth = 40
        Me.Rabatt.Name = "Rabatt"
        Me.Rabatt.ReadOnly = True
        Me.Rabatt.Width = 45
        '
        'Einzelpreis
        '
        Me.Einzelpreis.FillWeight = 60.0!
        Me.Einzelpreis.HeaderText = "Einzelpreis"
        Me.Einzelpreis.MinimumWidth = 60
        Me.Einzelpreis.Name = "Einzelpreis"
        Me.Einzelpreis.ReadOnly = True
        Me.Einzelpreis.Width = 67
        '
        'Abholername
        '
        Me.Abholername.HeaderText = "Kunde"
        Me.Abholername.MinimumWidth = 100
        Me.Abholername.Name = "Abholername"
        Me.Abholername.ReadOnly = True
        Me.Abholername.Width = 112
        '
        'MS
        '
        Me.MS.FillWeight = 30.0!
        Me.MS.HeaderText = "MS"
        Me.MS.MinimumWidth = 30
        Me.MS.Name = "MS"
        Me.MS.ReadOnly = True
        Me.MS.Width = 34
        '
        'Bestellzeichen
        '
        Me.Bestellzeichen.HeaderText = "Bestellzeichen"
        Me.Bestellzeichen.MinimumWidth = 100
        Me.Bestellzeichen.Name = "Bestellzeichen"
        Me.Bestellzeichen.ReadOnly = True
        Me.Bestellzeichen.Width = 112
        '
        'Cover
        '
        Me.Cover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Cover.FillWeight = 90.0!
        Me.Cover.HeaderText = "Cover"
        Me.Cover.Image = My.Resources.Resources.Buch
        Me.Cover.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Cover.MinimumWidth = 90
        Me.Cover.Name = "Cover"
        Me.Cover.ReadOnly = True
        Me.Cover.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cover.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Cover.Width = 90
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(1, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdOrders)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.SplitContainer1.Panel2.Controls.Add(Me.PositionenMenue)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbl_Gesamtpreis)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdPositionen)
        Me.SplitContainer1.Size = New System.Drawing.Size(902, 430)
        Me.SplitContainer1.SplitterDistance = 151
        Me.SplitContainer1.TabIndex = 2
        '
        'PositionenMenue
        '
        Me.PositionenMenue.AddNewItem = Nothing
        Me.PositionenMenue.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PositionenMenue.CountItem = Nothing
        Me.PositionenMenue.DeleteItem = Nothing
        Me.PositionenMenue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PositionenMenue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_Position_ShowInfo, Me.cmd_Position_Bearbeiten, Me.cmd_Position_DetaillsAnzeigen, Me.cmd_Position_BestandabfrageStarten, Me.cmd_Position_Loeschen, Me.cmd_FilterErweitert, Me.cmd_ClearFilter, Me.cmd_SearchForOrders, Me.txtSearch, Me.ToolStripLabel1})
        Me.PositionenMenue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.PositionenMenue.Location = New System.Drawing.Point(0, 0)
        Me.PositionenMenue.MoveFirstItem = Nothing
        Me.PositionenMenue.MoveLastItem = Nothing
        Me.PositionenMenue.MoveNextItem = Nothing
        Me.PositionenMenue.MovePreviousItem = Nothing
        Me.PositionenMenue.Name = "PositionenMenue"
        Me.PositionenMenue.PositionItem = Nothing
        Me.PositionenMenue.Size = New System.Drawing.Size(902, 25)
        Me.PositionenMenue.TabIndex = 3
        Me.PositionenMenue.Text = "BindingNavigator2"
        '
        'cmd_Position_ShowInfo
        '
        Me.cmd_Position_ShowInfo.Image = My.Resources.Resources.register
        Me.cmd_Position_ShowInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Position_ShowInfo.Name = "cmd_Position_ShowInfo"
        Me.cmd_Position_ShowInfo.Size = New System.Drawing.Size(153, 22)
        Me.cmd_Position_ShowInfo.Text = "Informationen anzeigen"
        '
        'cmd_Position_Bearbeiten
        '
        Me.cmd_Position_Bearbeiten.Image = My.Resources.Resources.edit
        Me.cmd_Position_Bearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Position_Bearbeiten.Name = "cmd_Position_Bearbeiten"
        Me.cmd_Position_Bearbeiten.Size = New System.Drawing.Size(83, 22)
        Me.cmd_Position_Bearbeiten.Text = "Bearbeiten"
        '
        'cmd_Position_DetaillsAnzeigen
        '
        Me.cmd_Position_DetaillsAnzeigen.Image = My.Resources.Resources.ArtikelDetails
        Me.cmd_Position_DetaillsAnzeigen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Position_DetaillsAnzeigen.Name = "cmd_Position_DetaillsAnzeigen"
        Me.cmd_Position_DetaillsAnzeigen.Size = New System.Drawing.Size(114, 22)
        Me.cmd_Position_DetaillsAnzeigen.Text = "Details Anzeigen"
        '
        'cmd_Position_BestandabfrageStarten
        '
        Me.cmd_Position_BestandabfrageStarten.Image = My.Resources.Resources.refresh
        Me.cmd_Position_BestandabfrageStarten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Position_BestandabfrageStarten.Name = "cmd_Position_BestandabfrageStarten"
        Me.cmd_Position_BestandabfrageStarten.Size = New System.Drawing.Size(148, 22)
        Me.cmd_Position_BestandabfrageStarten.Text = "Bestandabfrage starten"
        '
        'cmd_Position_Loeschen
        '
        Me.cmd_Position_Loeschen.Image = My.Resources.Resources.Loeschen
        Me.cmd_Position_Loeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Position_Loeschen.Name = "cmd_Position_Loeschen"
        Me.cmd_Position_Loeschen.Size = New System.Drawing.Size(114, 22)
        Me.cmd_Position_Loeschen.Text = "Position löschen"
        '
        'cmd_FilterErweitert
        '
        Me.cmd_FilterErweitert.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmd_FilterErweitert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_FilterErweitert.Image = My.Resources.Resources.einblenden
        Me.cmd_FilterErweitert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_FilterErweitert.Name = "cmd_FilterErweitert"
        Me.cmd_FilterErweitert.Size = New System.Drawing.Size(23, 22)
        Me.cmd_FilterErweitert.ToolTipText = "Erweiterten Filter ein-/ausblenden"
        '
        'cmd_ClearFilter
        '
        Me.cmd_ClearFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmd_ClearFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_ClearFilter.Image = My.Resources.Resources.close
        Me.cmd_ClearFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_ClearFilter.Name = "cmd_ClearFilter"
        Me.cmd_ClearFilter.Size = New System.Drawing.Size(23, 22)
        Me.cmd_ClearFilter.Text = "ToolStripButton1"
        Me.cmd_ClearFilter.ToolTipText = "Filter löschen"
        '
        'cmd_SearchForOrders
        '
        Me.cmd_SearchForOrders.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmd_SearchForOrders.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmd_SearchForOrders.Image = My.Resources.Resources.Search
        Me.cmd_SearchForOrders.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_SearchForOrders.Name = "cmd_SearchForOrders"
        Me.cmd_SearchForOrders.Size = New System.Drawing.Size(23, 22)
        Me.cmd_SearchForOrders.Text = "Vorgänge jetzt filtern"
        '
        'txtSearch
        '
        Me.txtSearch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(170, 25)
        Me.txtSearch.ToolTipText = "Sucht innerhalb aller Vorgänge nach Positionen mit dem eingegebenen Suchbegriff. "
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(33, 15)
        Me.ToolStripLabel1.Text = "Filter"
        '
        'lbl_Gesamtpreis
        '
        Me.lbl_Gesamtpreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Gesamtpreis.AutoSize = True
        Me.lbl_Gesamtpreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Gesamtpreis.Location = New System.Drawing.Point(844, 254)
        Me.lbl_Gesamtpreis.Name = "lbl_Gesamtpreis"
        Me.lbl_Gesamtpreis.Size = New System.Drawing.Size(0, 16)
        Me.lbl_Gesamtpreis.TabIndex = 2
        Me.lbl_Gesamtpreis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(698, 254)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Gesamtpreis:"
        '
        'GALRIVIK_OrderV2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(906, 480)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.VorgangMenue)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "GALRIVIK_OrderV2"
        Me.Text = "Könemann Bestellungen"
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VorgangMenue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VorgangMenue.ResumeLayout(False)
        Me.VorgangMenue.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PositionenMenue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PositionenMenue.ResumeLayout(False)
        Me.PositionenMenue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
