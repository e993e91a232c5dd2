<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelFälligkeitenHochsetzen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelFälligkeitenHochsetzen))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnFälligkeitAlleSetzen = New Quatero.Controls.EvrovanButton()
        Me.btnFälligNeuDatumAuswählen = New Quatero.Controls.EvrovanButton()
        Me.txtFälligNeuDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.btnNichtHochsetzen = New Quatero.Controls.EvrovanButton()
        Me.btnHochsetzen = New Quatero.Controls.EvrovanButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ausstattung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FälligkeitsBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fälligkeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Intervall = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neue_Fälligkeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FälligkeitAuswahl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Suchname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rech_AdrNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rech_Suchname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rech_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rech_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Post_AdrNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Post_Suchname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Post_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Post_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WoBau_AdrNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WoBau_Suchname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WoBau_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WoBau_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxNeueFälligkeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnFälligkeitAlleSetzen)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnFälligNeuDatumAuswählen)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtFälligNeuDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label17)
        Me.EvrovanGroupBox1.Controls.Add(Me.bNavAuswahl)
        Me.EvrovanGroupBox1.Controls.Add(Me.grdAuswahl)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(695, 301)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Stapel"
        '
        'btnFälligkeitAlleSetzen
        '
        Me.btnFälligkeitAlleSetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFälligkeitAlleSetzen.Location = New System.Drawing.Point(276, 264)
        Me.btnFälligkeitAlleSetzen.Name = "btnFälligkeitAlleSetzen"
        Me.btnFälligkeitAlleSetzen.Size = New System.Drawing.Size(194, 24)
        Me.btnFälligkeitAlleSetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFälligkeitAlleSetzen.EvrovanClickOnEnter = False
        Me.btnFälligkeitAlleSetzen.EvrovanImageKey = Nothing
        Me.btnFälligkeitAlleSetzen.TabIndex = 59
        Me.btnFälligkeitAlleSetzen.TabStop = False
        Me.btnFälligkeitAlleSetzen.Text = "Fälligkeitsdatum für Alle eintragen"
        Me.btnFälligkeitAlleSetzen.UseVisualStyleBackColor = True
        '
        'btnFälligNeuDatumAuswählen
        '
        Me.btnFälligNeuDatumAuswählen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFälligNeuDatumAuswählen.Image = CType(resources.GetObject("btnFälligNeuDatumAuswählen.Image"), System.Drawing.Image)
        Me.btnFälligNeuDatumAuswählen.Location = New System.Drawing.Point(244, 264)
        Me.btnFälligNeuDatumAuswählen.Name = "btnFälligNeuDatumAuswählen"
        Me.btnFälligNeuDatumAuswählen.Size = New System.Drawing.Size(26, 24)
        Me.btnFälligNeuDatumAuswählen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnFälligNeuDatumAuswählen.EvrovanClickOnEnter = False
        Me.btnFälligNeuDatumAuswählen.EvrovanImageKey = "Kalender"
        Me.btnFälligNeuDatumAuswählen.TabIndex = 58
        Me.btnFälligNeuDatumAuswählen.TabStop = False
        Me.btnFälligNeuDatumAuswählen.UseVisualStyleBackColor = True
        '
        'txtFälligNeuDatum
        '
        Me.txtFälligNeuDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFälligNeuDatum.Location = New System.Drawing.Point(143, 266)
        Me.txtFälligNeuDatum.Name = "txtFälligNeuDatum"
        Me.txtFälligNeuDatum.Size = New System.Drawing.Size(97, 20)
        Me.txtFälligNeuDatum.EvrovanDatumEingabe = True
        Me.txtFälligNeuDatum.EvrovanUhrzeitEingabe = True
        Me.txtFälligNeuDatum.TabIndex = 57
        Me.txtFälligNeuDatum.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(8, 269)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 13)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "Neues Fälligkeitsdatum"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 231)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(683, 25)
        Me.bNavAuswahl.TabIndex = 13
        Me.bNavAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.KdNr, Me.Name1, Me.Ausstattung, Me.FälligkeitsBezeichnung, Me.Fälligkeit, Me.Intervall, Me.Neue_Fälligkeit, Me.FälligkeitAuswahl, Me.Suchname, Me.Name2, Me.Ort, Me.Rech_AdrNummer, Me.Rech_Suchname, Me.Rech_Name1, Me.Rech_Ort, Me.Post_AdrNummer, Me.Post_Suchname, Me.Post_Name1, Me.Post_Ort, Me.WoBau_AdrNummer, Me.WoBau_Suchname, Me.WoBau_Name1, Me.WoBau_Ort, Me.MaxNeueFälligkeit})
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 19)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(683, 211)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "ID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn2.Width = 80
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Name1"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Ausstattung"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "FälligkeitsBezeichnung"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Fälligkeit"
        EvrovanDataGridViewDefaultColumn6.Width = 78
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Intervall"
        EvrovanDataGridViewDefaultColumn7.Width = 80
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Neue_Fälligkeit"
        EvrovanDataGridViewDefaultColumn8.Width = 98
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "FälligkeitAuswahl"
        EvrovanDataGridViewDefaultColumn9.Width = 26
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Suchname"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Name2"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Ort"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn12.Width = 109
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Rech_AdrNummer"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Rech_Suchname"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Rech_Name1"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Rech_Ort"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Post_AdrNummer"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Post_Suchname"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "Post_Name1"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Post_Ort"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "WoBau_AdrNummer"
        EvrovanDataGridViewDefaultColumn21.Visible = False
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "WoBau_Suchname"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "WoBau_Name1"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "WoBau_Ort"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "MaxNeueFälligkeit"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "KDStapelFälligkeitenHochsetzen_grdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAuswahl.EvrovanDGVStyle = True
        Me.grdAuswahl.TabIndex = 12
        Me.grdAuswahl.TabStop = False
        '
        'btnNichtHochsetzen
        '
        Me.btnNichtHochsetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNichtHochsetzen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNichtHochsetzen.Location = New System.Drawing.Point(602, 319)
        Me.btnNichtHochsetzen.Name = "btnNichtHochsetzen"
        Me.btnNichtHochsetzen.Size = New System.Drawing.Size(105, 32)
        Me.btnNichtHochsetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNichtHochsetzen.EvrovanClickOnEnter = False
        Me.btnNichtHochsetzen.EvrovanImageKey = Nothing
        Me.btnNichtHochsetzen.TabIndex = 0
        Me.btnNichtHochsetzen.Text = "Nicht hochsetzen"
        Me.btnNichtHochsetzen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNichtHochsetzen.UseVisualStyleBackColor = True
        '
        'btnHochsetzen
        '
        Me.btnHochsetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHochsetzen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHochsetzen.Location = New System.Drawing.Point(482, 319)
        Me.btnHochsetzen.Name = "btnHochsetzen"
        Me.btnHochsetzen.Size = New System.Drawing.Size(105, 32)
        Me.btnHochsetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnHochsetzen.EvrovanClickOnEnter = False
        Me.btnHochsetzen.EvrovanImageKey = Nothing
        Me.btnHochsetzen.TabIndex = 6
        Me.btnHochsetzen.Text = "Hochsetzen"
        Me.btnHochsetzen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHochsetzen.UseVisualStyleBackColor = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'KdNr
        '
        Me.KdNr.DataPropertyName = "KdNr"
        Me.KdNr.HeaderText = "KdNr"
        Me.KdNr.Name = "KdNr"
        '
        'Name1
        '
        Me.Name1.DataPropertyName = "Name1"
        Me.Name1.HeaderText = "Name1"
        Me.Name1.Name = "Name1"
        '
        'Ausstattung
        '
        Me.Ausstattung.DataPropertyName = "Ausstattung"
        Me.Ausstattung.HeaderText = "Ausstattung"
        Me.Ausstattung.Name = "Ausstattung"
        '
        'FälligkeitsBezeichnung
        '
        Me.FälligkeitsBezeichnung.DataPropertyName = "FälligkeitsBezeichnung"
        Me.FälligkeitsBezeichnung.HeaderText = "FälligkeitsBezeichnung"
        Me.FälligkeitsBezeichnung.Name = "FälligkeitsBezeichnung"
        '
        'Fälligkeit
        '
        Me.Fälligkeit.DataPropertyName = "Fälligkeit"
        Me.Fälligkeit.HeaderText = "Fälligkeit"
        Me.Fälligkeit.Name = "Fälligkeit"
        '
        'Intervall
        '
        Me.Intervall.DataPropertyName = "Intervall"
        Me.Intervall.HeaderText = "Intervall"
        Me.Intervall.Name = "Intervall"
        '
        'Neue_Fälligkeit
        '
        Me.Neue_Fälligkeit.DataPropertyName = "Neue_Fälligkeit"
        Me.Neue_Fälligkeit.HeaderText = "Neue_Fälligkeit"
        Me.Neue_Fälligkeit.Name = "Neue_Fälligkeit"
        '
        'FälligkeitAuswahl
        '
        Me.FälligkeitAuswahl.HeaderText = ""
        Me.FälligkeitAuswahl.MinimumWidth = 26
        Me.FälligkeitAuswahl.Name = "FälligkeitAuswahl"
        Me.FälligkeitAuswahl.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FälligkeitAuswahl.Width = 26
        '
        'Suchname
        '
        Me.Suchname.DataPropertyName = "Suchname"
        Me.Suchname.HeaderText = "Suchname"
        Me.Suchname.Name = "Suchname"
        Me.Suchname.Visible = False
        '
        'Name2
        '
        Me.Name2.DataPropertyName = "Name2"
        Me.Name2.HeaderText = "Name2"
        Me.Name2.Name = "Name2"
        Me.Name2.Visible = False
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Ort"
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.Visible = False
        '
        'Rech_AdrNummer
        '
        Me.Rech_AdrNummer.DataPropertyName = "Rech_AdrNummer"
        Me.Rech_AdrNummer.HeaderText = "Rech_AdrNummer"
        Me.Rech_AdrNummer.Name = "Rech_AdrNummer"
        Me.Rech_AdrNummer.Visible = False
        '
        'Rech_Suchname
        '
        Me.Rech_Suchname.DataPropertyName = "Rech_Suchname"
        Me.Rech_Suchname.HeaderText = "Rech_Suchname"
        Me.Rech_Suchname.Name = "Rech_Suchname"
        Me.Rech_Suchname.Visible = False
        '
        'Rech_Name1
        '
        Me.Rech_Name1.DataPropertyName = "Rech_Name1"
        Me.Rech_Name1.HeaderText = "Rech_Name1"
        Me.Rech_Name1.Name = "Rech_Name1"
        Me.Rech_Name1.Visible = False
        '
        'Rech_Ort
        '
        Me.Rech_Ort.DataPropertyName = "Rech_Ort"
        Me.Rech_Ort.HeaderText = "Rech_Ort"
        Me.Rech_Ort.Name = "Rech_Ort"
        Me.Rech_Ort.Visible = False
        '
        'Post_AdrNummer
        '
        Me.Post_AdrNummer.DataPropertyName = "Post_AdrNummer"
        Me.Post_AdrNummer.HeaderText = "Post_AdrNummer"
        Me.Post_AdrNummer.Name = "Post_AdrNummer"
        Me.Post_AdrNummer.Visible = False
        '
        'Post_Suchname
        '
        Me.Post_Suchname.DataPropertyName = "Post_Suchname"
        Me.Post_Suchname.HeaderText = "Post_Suchname"
        Me.Post_Suchname.Name = "Post_Suchname"
        Me.Post_Suchname.Visible = False
        '
        'Post_Name1
        '
        Me.Post_Name1.DataPropertyName = "Post_Name1"
        Me.Post_Name1.HeaderText = "Post_Name1"
        Me.Post_Name1.Name = "Post_Name1"
        Me.Post_Name1.Visible = False
        '
        'Post_Ort
        '
        Me.Post_Ort.DataPropertyName = "Post_Ort"
        Me.Post_Ort.HeaderText = "Post_Ort"
        Me.Post_Ort.Name = "Post_Ort"
        Me.Post_Ort.Visible = False
        '
        'WoBau_AdrNummer
        '
        Me.WoBau_AdrNummer.DataPropertyName = "WoBau_AdrNummer"
        Me.WoBau_AdrNummer.HeaderText = "WoBau_AdrNummer"
        Me.WoBau_AdrNummer.Name = "WoBau_AdrNummer"
        Me.WoBau_AdrNummer.Visible = False
        '
        'WoBau_Suchname
        '
        Me.WoBau_Suchname.DataPropertyName = "WoBau_Suchname"
        Me.WoBau_Suchname.HeaderText = "WoBau_Suchname"
        Me.WoBau_Suchname.Name = "WoBau_Suchname"
        Me.WoBau_Suchname.Visible = False
        '
        'WoBau_Name1
        '
        Me.WoBau_Name1.DataPropertyName = "WoBau_Name1"
        Me.WoBau_Name1.HeaderText = "WoBau_Name1"
        Me.WoBau_Name1.Name = "WoBau_Name1"
        Me.WoBau_Name1.Visible = False
        '
        'WoBau_Ort
        '
        Me.WoBau_Ort.DataPropertyName = "WoBau_Ort"
        Me.WoBau_Ort.HeaderText = "WoBau_Ort"
        Me.WoBau_Ort.Name = "WoBau_Ort"
        Me.WoBau_Ort.Visible = False
        '
        'MaxNeueFälligkeit
        '
        Me.MaxNeueFälligkeit.DataPropertyName = "MaxNeueFälligkeit"
        Me.MaxNeueFälligkeit.HeaderText = "MaxNeueFälligkeit"
        Me.MaxNeueFälligkeit.Name = "MaxNeueFälligkeit"
        Me.MaxNeueFälligkeit.Visible = False
        '
        'KDStapelFälligkeitenHochsetzen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 363)
        Me.Controls.Add(Me.btnNichtHochsetzen)
        Me.Controls.Add(Me.btnHochsetzen)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(735, 401)
        Me.Name = "KDStapelFälligkeitenHochsetzen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Text = "Kundendienst Fälligkeiten hochsetzen?"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnNichtHochsetzen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnHochsetzen As Quatero.Controls.EvrovanButton
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnFälligkeitAlleSetzen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnFälligNeuDatumAuswählen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtFälligNeuDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ausstattung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FälligkeitsBezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fälligkeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neue_Fälligkeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FälligkeitAuswahl As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Suchname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rech_AdrNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rech_Suchname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rech_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rech_Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Post_AdrNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Post_Suchname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Post_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Post_Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WoBau_AdrNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WoBau_Suchname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WoBau_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WoBau_Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxNeueFälligkeit As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
