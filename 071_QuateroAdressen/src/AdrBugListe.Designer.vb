<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrBugListe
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrBugListe))
        Me.Menue = New Quatero.Controls.EvrovanToolStrip()
        Me.btnMeineBugs = New System.Windows.Forms.ToolStripButton()
        Me.btnAlleBugs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnErledigt = New System.Windows.Forms.ToolStripButton()
        Me.btnErneut = New System.Windows.Forms.ToolStripSplitButton()
        Me.In1MinuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In5MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In10MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In15MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In30MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InEinerStundeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In2StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In4StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In6StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In12StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In1TagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In2TageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In3TageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In4TageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.In1WocheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNotizAnzeigen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDrucken = New System.Windows.Forms.ToolStripSplitButton()
        Me.VorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTagesListe = New System.Windows.Forms.ToolStripButton()
        Me.grdBugs = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavBugs = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAnlegen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnLoeschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.bsBugs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Erfasser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New Quatero.Controls.evrovanDataGridDatumAnzeige()
        Me.Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kunde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KundenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnKdNrSuchen = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zustaendiger = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.btnNotizenAufrufen = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Erledigt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menue.SuspendLayout()
        CType(Me.grdBugs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavBugs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBugs.SuspendLayout()
        CType(Me.bsBugs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMeineBugs, Me.btnAlleBugs, Me.ToolStripSeparator2, Me.btnErledigt, Me.btnErneut, Me.btnNotizAnzeigen, Me.ToolStripSeparator1, Me.btnDrucken, Me.btnTagesListe})
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(800, 56)
        Me.Menue.TabIndex = 17
        '
        'btnMeineBugs
        '
        Me.btnMeineBugs.Image = Global.Quatero.Adressen.My.Resources.Resources.symbol218_32x32
        Me.btnMeineBugs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMeineBugs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMeineBugs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMeineBugs.Name = "btnMeineBugs"
        Me.btnMeineBugs.Size = New System.Drawing.Size(73, 53)
        Me.btnMeineBugs.Text = "Meine Bugs"
        Me.btnMeineBugs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMeineBugs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnAlleBugs
        '
        Me.btnAlleBugs.Image = Global.Quatero.Adressen.My.Resources.Resources.symbol156_32x32
        Me.btnAlleBugs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAlleBugs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAlleBugs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAlleBugs.Name = "btnAlleBugs"
        Me.btnAlleBugs.Size = New System.Drawing.Size(60, 53)
        Me.btnAlleBugs.Text = "Alle Bugs"
        Me.btnAlleBugs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAlleBugs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 56)
        '
        'btnErledigt
        '
        Me.btnErledigt.Image = Global.Quatero.Adressen.My.Resources.Resources.OK
        Me.btnErledigt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnErledigt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnErledigt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnErledigt.Name = "btnErledigt"
        Me.btnErledigt.Size = New System.Drawing.Size(51, 53)
        Me.btnErledigt.Text = "Erledigt"
        Me.btnErledigt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnErledigt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnErneut
        '
        Me.btnErneut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.In1MinuteToolStripMenuItem, Me.In5MinutenToolStripMenuItem, Me.In10MinutenToolStripMenuItem, Me.In15MinutenToolStripMenuItem, Me.In30MinutenToolStripMenuItem, Me.InEinerStundeToolStripMenuItem, Me.In2StundenToolStripMenuItem, Me.In4StundenToolStripMenuItem, Me.In6StundenToolStripMenuItem, Me.In12StundenToolStripMenuItem, Me.In1TagToolStripMenuItem, Me.In2TageToolStripMenuItem, Me.In3TageToolStripMenuItem, Me.In4TageToolStripMenuItem, Me.In1WocheToolStripMenuItem})
        Me.btnErneut.Image = CType(resources.GetObject("btnErneut.Image"), System.Drawing.Image)
        Me.btnErneut.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnErneut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnErneut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnErneut.Name = "btnErneut"
        Me.btnErneut.Size = New System.Drawing.Size(104, 53)
        Me.btnErneut.Text = "Erneut erinnern"
        Me.btnErneut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnErneut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnErneut.Visible = False
        '
        'In1MinuteToolStripMenuItem
        '
        Me.In1MinuteToolStripMenuItem.Name = "In1MinuteToolStripMenuItem"
        Me.In1MinuteToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In1MinuteToolStripMenuItem.Text = "In 1 Minute"
        '
        'In5MinutenToolStripMenuItem
        '
        Me.In5MinutenToolStripMenuItem.Name = "In5MinutenToolStripMenuItem"
        Me.In5MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In5MinutenToolStripMenuItem.Text = "In 5 Minuten"
        '
        'In10MinutenToolStripMenuItem
        '
        Me.In10MinutenToolStripMenuItem.Name = "In10MinutenToolStripMenuItem"
        Me.In10MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In10MinutenToolStripMenuItem.Text = "In 10 Minuten"
        '
        'In15MinutenToolStripMenuItem
        '
        Me.In15MinutenToolStripMenuItem.Name = "In15MinutenToolStripMenuItem"
        Me.In15MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In15MinutenToolStripMenuItem.Text = "In 15 Minuten"
        '
        'In30MinutenToolStripMenuItem
        '
        Me.In30MinutenToolStripMenuItem.Name = "In30MinutenToolStripMenuItem"
        Me.In30MinutenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In30MinutenToolStripMenuItem.Text = "In halber Stunde"
        '
        'InEinerStundeToolStripMenuItem
        '
        Me.InEinerStundeToolStripMenuItem.Name = "InEinerStundeToolStripMenuItem"
        Me.InEinerStundeToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InEinerStundeToolStripMenuItem.Text = "In einer Stunde"
        '
        'In2StundenToolStripMenuItem
        '
        Me.In2StundenToolStripMenuItem.Name = "In2StundenToolStripMenuItem"
        Me.In2StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In2StundenToolStripMenuItem.Text = "In 2 Stunden"
        '
        'In4StundenToolStripMenuItem
        '
        Me.In4StundenToolStripMenuItem.Name = "In4StundenToolStripMenuItem"
        Me.In4StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In4StundenToolStripMenuItem.Text = "In 4 Stunden"
        '
        'In6StundenToolStripMenuItem
        '
        Me.In6StundenToolStripMenuItem.Name = "In6StundenToolStripMenuItem"
        Me.In6StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In6StundenToolStripMenuItem.Text = "In 6 Stunden"
        '
        'In12StundenToolStripMenuItem
        '
        Me.In12StundenToolStripMenuItem.Name = "In12StundenToolStripMenuItem"
        Me.In12StundenToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In12StundenToolStripMenuItem.Text = "In 12 Stunden"
        '
        'In1TagToolStripMenuItem
        '
        Me.In1TagToolStripMenuItem.Name = "In1TagToolStripMenuItem"
        Me.In1TagToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In1TagToolStripMenuItem.Text = "In 1 Tag"
        '
        'In2TageToolStripMenuItem
        '
        Me.In2TageToolStripMenuItem.Name = "In2TageToolStripMenuItem"
        Me.In2TageToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In2TageToolStripMenuItem.Text = "In 2 Tage"
        '
        'In3TageToolStripMenuItem
        '
        Me.In3TageToolStripMenuItem.Name = "In3TageToolStripMenuItem"
        Me.In3TageToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In3TageToolStripMenuItem.Text = "In 3 Tage"
        '
        'In4TageToolStripMenuItem
        '
        Me.In4TageToolStripMenuItem.Name = "In4TageToolStripMenuItem"
        Me.In4TageToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In4TageToolStripMenuItem.Text = "In 4 Tage"
        '
        'In1WocheToolStripMenuItem
        '
        Me.In1WocheToolStripMenuItem.Name = "In1WocheToolStripMenuItem"
        Me.In1WocheToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.In1WocheToolStripMenuItem.Text = "In 1 Woche"
        '
        'btnNotizAnzeigen
        '
        Me.btnNotizAnzeigen.Image = Global.Quatero.Adressen.My.Resources.Resources.symbol44_32x32
        Me.btnNotizAnzeigen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNotizAnzeigen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNotizAnzeigen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNotizAnzeigen.Name = "btnNotizAnzeigen"
        Me.btnNotizAnzeigen.Size = New System.Drawing.Size(102, 53)
        Me.btnNotizAnzeigen.Text = "Notizen anzeigen"
        Me.btnNotizAnzeigen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNotizAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 56)
        Me.ToolStripSeparator1.Visible = False
        '
        'btnDrucken
        '
        Me.btnDrucken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschauToolStripMenuItem, Me.DruckenToolStripMenuItem})
        Me.btnDrucken.Image = Global.Quatero.Adressen.My.Resources.Resources.Drucken_32
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(67, 53)
        Me.btnDrucken.Text = "Drucken"
        Me.btnDrucken.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDrucken.Visible = False
        '
        'VorschauToolStripMenuItem
        '
        Me.VorschauToolStripMenuItem.Image = Global.Quatero.Adressen.My.Resources.Resources.Vorschau
        Me.VorschauToolStripMenuItem.Name = "VorschauToolStripMenuItem"
        Me.VorschauToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.VorschauToolStripMenuItem.Text = "Vorschau"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Image = Global.Quatero.Adressen.My.Resources.Resources.Drucker
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'btnTagesListe
        '
        Me.btnTagesListe.Image = Global.Quatero.Adressen.My.Resources.Resources.ListenDrucken_32
        Me.btnTagesListe.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTagesListe.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTagesListe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTagesListe.Name = "btnTagesListe"
        Me.btnTagesListe.Size = New System.Drawing.Size(61, 53)
        Me.btnTagesListe.Text = "Tagesliste"
        Me.btnTagesListe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTagesListe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTagesListe.Visible = False
        '
        'grdBugs
        '
        Me.grdBugs.AllowUserToAddRows = False
        Me.grdBugs.AllowUserToDeleteRows = False
        Me.grdBugs.AllowUserToOrderColumns = True
        Me.grdBugs.AllowUserToResizeRows = False
        Me.grdBugs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBugs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBugs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Erfasser, Me.Datum, Me.Telefon, Me.Kunde, Me.KundenNr, Me.btnKdNrSuchen, Me.Bemerkung, Me.Zustaendiger, Me.btnNotizenAufrufen, Me.Erledigt})
        Me.grdBugs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBugs.Location = New System.Drawing.Point(0, 59)
        Me.grdBugs.MultiSelect = False
        Me.grdBugs.Name = "grdBugs"
        Me.grdBugs.RowHeadersWidth = 20
        Me.grdBugs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdBugs.ShowCellToolTips = False
        Me.grdBugs.Size = New System.Drawing.Size(800, 362)
        Me.grdBugs.EvrovanDGVColsNotInvisible = New String() {"ID", "Erledigt"}
        Me.grdBugs.EvrovanDGVEditColumns = Nothing
        Me.grdBugs.EvrovanDGVRegistryKey = "AdrBugListe_grdBugs"
        Me.grdBugs.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdBugs.EvrovanDGVStyle = True
        Me.grdBugs.TabIndex = 18
        '
        'bNavBugs
        '
        Me.bNavBugs.AddNewItem = Nothing
        Me.bNavBugs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBugs.AutoSize = False
        Me.bNavBugs.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBugs.CountItemFormat = "{0} Sätze"
        Me.bNavBugs.DeleteItem = Nothing
        Me.bNavBugs.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBugs.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBugs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator3, Me.btnRefresh, Me.BindingNavigatorSeparator2, Me.btnAnlegen, Me.btnLoeschen})
        Me.bNavBugs.Location = New System.Drawing.Point(0, 424)
        Me.bNavBugs.MoveFirstItem = Nothing
        Me.bNavBugs.MoveLastItem = Nothing
        Me.bNavBugs.MoveNextItem = Nothing
        Me.bNavBugs.MovePreviousItem = Nothing
        Me.bNavBugs.Name = "bNavBugs"
        Me.bNavBugs.PositionItem = Nothing
        Me.bNavBugs.Size = New System.Drawing.Size(800, 25)
        Me.bNavBugs.TabIndex = 31
        Me.bNavBugs.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.EvrovanImageKey = "Refresh"
        Me.btnRefresh.Text = "Refresh"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnAnlegen
        '
        Me.btnAnlegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAnlegen.Image = CType(resources.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(23, 22)
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.Text = "Neu hinzufügen"
        '
        'btnLoeschen
        '
        Me.btnLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLoeschen.Image = CType(resources.GetObject("btnLoeschen.Image"), System.Drawing.Image)
        Me.btnLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.Size = New System.Drawing.Size(23, 22)
        Me.btnLoeschen.EvrovanImageKey = "Minus"
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Erfasser
        '
        Me.Erfasser.DataPropertyName = "Erfasser"
        Me.Erfasser.HeaderText = "Erfasser"
        Me.Erfasser.Name = "Erfasser"
        Me.Erfasser.ReadOnly = True
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        '
        'Telefon
        '
        Me.Telefon.DataPropertyName = "Telefon"
        Me.Telefon.HeaderText = "Telefon"
        Me.Telefon.Name = "Telefon"
        '
        'Kunde
        '
        Me.Kunde.DataPropertyName = "Kunde"
        Me.Kunde.HeaderText = "Kunde"
        Me.Kunde.Name = "Kunde"
        Me.Kunde.ReadOnly = True
        '
        'KundenNr
        '
        Me.KundenNr.DataPropertyName = "KundenNr"
        Me.KundenNr.HeaderText = "KundenNr"
        Me.KundenNr.Name = "KundenNr"
        '
        'btnKdNrSuchen
        '
        Me.btnKdNrSuchen.HeaderText = ""
        Me.btnKdNrSuchen.Name = "btnKdNrSuchen"
        Me.btnKdNrSuchen.Width = 50
        '
        'Bemerkung
        '
        Me.Bemerkung.DataPropertyName = "Bemerkung"
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.Name = "Bemerkung"
        '
        'Zustaendiger
        '
        Me.Zustaendiger.DataPropertyName = "Zustaendiger"
        Me.Zustaendiger.HeaderText = "Zuständiger"
        Me.Zustaendiger.Name = "Zustaendiger"
        '
        'btnNotizenAufrufen
        '
        Me.btnNotizenAufrufen.HeaderText = "Aufrufen"
        Me.btnNotizenAufrufen.Name = "btnNotizenAufrufen"
        '
        'Erledigt
        '
        Me.Erledigt.DataPropertyName = "Erledigt"
        Me.Erledigt.HeaderText = "Erledigt"
        Me.Erledigt.Name = "Erledigt"
        Me.Erledigt.ReadOnly = True
        Me.Erledigt.Visible = False
        '
        'AdrBugListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.bNavBugs)
        Me.Controls.Add(Me.grdBugs)
        Me.Controls.Add(Me.Menue)
        Me.Name = "AdrBugListe"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Bugliste"
        Me.Menue.ResumeLayout(False)
        Me.Menue.PerformLayout()
        CType(Me.grdBugs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavBugs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBugs.ResumeLayout(False)
        Me.bNavBugs.PerformLayout()
        CType(Me.bsBugs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Menue As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnMeineBugs As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAlleBugs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnErledigt As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnErneut As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents In1MinuteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In5MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In10MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In15MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In30MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InEinerStundeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In2StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In4StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In6StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In12StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In1TagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In2TageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In3TageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In4TageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents In1WocheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNotizAnzeigen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDrucken As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents VorschauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTagesListe As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdBugs As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavBugs As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnLoeschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsBugs As System.Windows.Forms.BindingSource
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Erfasser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum As Quatero.Controls.evrovanDataGridDatumAnzeige
    Friend WithEvents Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kunde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KundenNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnKdNrSuchen As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Bemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zustaendiger As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents btnNotizenAufrufen As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Erledigt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
