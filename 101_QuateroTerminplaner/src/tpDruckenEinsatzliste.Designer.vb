Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Controls


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpDruckenEinsatzliste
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpDruckenEinsatzliste))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkAlle = New System.Windows.Forms.CheckBox
        Me.chkListObjekte = New System.Windows.Forms.CheckedListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbTerminarten = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbObjekttypen = New System.Windows.Forms.ComboBox
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.dtpVon = New Quatero.Controls.EvrovanDateTimePicker
        Me.dtpBis = New Quatero.Controls.EvrovanDateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbDatum = New Quatero.Controls.ctlEingrenzDatum
        Me.radVonBis = New System.Windows.Forms.RadioButton
        Me.radDirekt = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmbFahrtzone = New System.Windows.Forms.ComboBox
        Me.cmbVorlage = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAssistent = New System.Windows.Forms.Button
        Me.btnExcel = New System.Windows.Forms.Button
        Me.btnDrucken = New System.Windows.Forms.Button
        Me.btnVorschau = New System.Windows.Forms.Button
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkNeueSeiteProMonteur = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnAktProj = New Quatero.Controls.EvrovanButton
        Me.btnProjekt = New System.Windows.Forms.Button
        Me.cmbProjekt = New Quatero.Controls.EvrovanMCComboBox
        Me.btnOutlook = New Quatero.Controls.EvrovanButton
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkAlle)
        Me.GroupBox3.Controls.Add(Me.chkListObjekte)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 394)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Personal/Arbeitsmittel"
        '
        'chkAlle
        '
        Me.chkAlle.AutoSize = True
        Me.chkAlle.Location = New System.Drawing.Point(9, 25)
        Me.chkAlle.Name = "chkAlle"
        Me.chkAlle.Size = New System.Drawing.Size(43, 17)
        Me.chkAlle.TabIndex = 1
        Me.chkAlle.Text = "Alle"
        Me.chkAlle.UseVisualStyleBackColor = True
        '
        'chkListObjekte
        '
        Me.chkListObjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkListObjekte.FormattingEnabled = True
        Me.chkListObjekte.Location = New System.Drawing.Point(6, 49)
        Me.chkListObjekte.Name = "chkListObjekte"
        Me.chkListObjekte.Size = New System.Drawing.Size(139, 334)
        Me.chkListObjekte.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTerminarten)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 53)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Terminarten"
        '
        'cmbTerminarten
        '
        Me.cmbTerminarten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminarten.Location = New System.Drawing.Point(6, 19)
        Me.cmbTerminarten.Name = "cmbTerminarten"
        Me.cmbTerminarten.Size = New System.Drawing.Size(139, 21)
        Me.cmbTerminarten.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbObjekttypen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 54)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Typen"
        '
        'cmbObjekttypen
        '
        Me.cmbObjekttypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObjekttypen.FormattingEnabled = True
        Me.cmbObjekttypen.Location = New System.Drawing.Point(6, 19)
        Me.cmbObjekttypen.Name = "cmbObjekttypen"
        Me.cmbObjekttypen.Size = New System.Drawing.Size(139, 21)
        Me.cmbObjekttypen.TabIndex = 0
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdAuswahl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle92
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdAuswahl.Location = New System.Drawing.Point(170, 138)
        Me.grdAuswahl.MultiSelect = False
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.Size = New System.Drawing.Size(700, 359)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"ProjektId", "LfdNr", "RessourceId"}
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "ProjektId"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "RessourceId"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Personal/Arbeitsmittel"
        EvrovanDataGridViewDefaultColumn26.Width = 135
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "Beginn"
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "Ende"
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn29.Width = 115
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "Terminart"
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn31.Width = 73
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "KdSuchName"
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "KdName1"
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "KdName2"
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "KdStraße"
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "KdPLZ"
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "KdOrt"
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "KdTel"
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "KdHandy"
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "KdFahrtzone"
        EvrovanDataGridViewDefaultColumn41.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn41.Name = "RegieVorgNr"
        EvrovanDataGridViewDefaultColumn42.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn42.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn43.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn43.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn44.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn44.Name = "RegieAbANummer"
        EvrovanDataGridViewDefaultColumn44.Visible = False
        EvrovanDataGridViewDefaultColumn45.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn45.Name = "RegieWatNummer"
        EvrovanDataGridViewDefaultColumn45.Visible = False
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn33)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn34)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn41)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn42)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn43)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn44)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn45)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "tpEinsatzliste_GrdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAuswahl.TabIndex = 9
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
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
        Me.bNavAuswahl.Location = New System.Drawing.Point(170, 499)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(703, 25)
        Me.bNavAuswahl.TabIndex = 10
        Me.bNavAuswahl.Text = "Terminarten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.Image = My.Resources.Resources.Refresh
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtpVon)
        Me.GroupBox4.Controls.Add(Me.dtpBis)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cmbDatum)
        Me.GroupBox4.Controls.Add(Me.radVonBis)
        Me.GroupBox4.Controls.Add(Me.radDirekt)
        Me.GroupBox4.Location = New System.Drawing.Point(171, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(461, 112)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Zeitraum"
        '
        'dtpVon
        '
        Me.dtpVon.CustomFormat = "ddd, dd.MM.yyyy HH:mm"
        Me.dtpVon.Enabled = False
        Me.dtpVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVon.Location = New System.Drawing.Point(43, 63)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(154, 20)
        Me.dtpVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpVon.TabIndex = 16
        Me.dtpVon.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpVon.ValueChangedCallback = Nothing
        '
        'dtpBis
        '
        Me.dtpBis.CustomFormat = "ddd, dd.MM.yyyy HH:mm"
        Me.dtpBis.Enabled = False
        Me.dtpBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBis.Location = New System.Drawing.Point(219, 63)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(154, 20)
        Me.dtpBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpBis.TabIndex = 15
        Me.dtpBis.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpBis.ValueChangedCallback = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(203, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "-"
        '
        'cmbDatum
        '
        Me.cmbDatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatum.FormattingEnabled = True
        Me.cmbDatum.Items.AddRange(New Object() {"", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.cmbDatum.Location = New System.Drawing.Point(43, 31)
        Me.cmbDatum.Name = "cmbDatum"
        Me.cmbDatum.Size = New System.Drawing.Size(154, 21)
        Me.cmbDatum.TabIndex = 11
        '
        'radVonBis
        '
        Me.radVonBis.AutoSize = True
        Me.radVonBis.Location = New System.Drawing.Point(23, 67)
        Me.radVonBis.Name = "radVonBis"
        Me.radVonBis.Size = New System.Drawing.Size(14, 13)
        Me.radVonBis.TabIndex = 2
        Me.radVonBis.TabStop = True
        Me.radVonBis.UseVisualStyleBackColor = True
        '
        'radDirekt
        '
        Me.radDirekt.AutoSize = True
        Me.radDirekt.Checked = True
        Me.radDirekt.Location = New System.Drawing.Point(23, 34)
        Me.radDirekt.Name = "radDirekt"
        Me.radDirekt.Size = New System.Drawing.Size(14, 13)
        Me.radDirekt.TabIndex = 1
        Me.radDirekt.TabStop = True
        Me.radDirekt.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.cmbFahrtzone)
        Me.GroupBox5.Location = New System.Drawing.Point(638, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(232, 53)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fahrtzone"
        '
        'cmbFahrtzone
        '
        Me.cmbFahrtzone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFahrtzone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFahrtzone.Location = New System.Drawing.Point(7, 19)
        Me.cmbFahrtzone.MaximumSize = New System.Drawing.Size(180, 0)
        Me.cmbFahrtzone.Name = "cmbFahrtzone"
        Me.cmbFahrtzone.Size = New System.Drawing.Size(180, 21)
        Me.cmbFahrtzone.TabIndex = 1
        '
        'cmbVorlage
        '
        Me.cmbVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVorlage.FormattingEnabled = True
        Me.cmbVorlage.Location = New System.Drawing.Point(485, 542)
        Me.cmbVorlage.Name = "cmbVorlage"
        Me.cmbVorlage.Size = New System.Drawing.Size(137, 21)
        Me.cmbVorlage.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(436, 545)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Vorlage"
        '
        'btnAssistent
        '
        Me.btnAssistent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAssistent.Location = New System.Drawing.Point(621, 541)
        Me.btnAssistent.Name = "btnAssistent"
        Me.btnAssistent.Size = New System.Drawing.Size(24, 22)
        Me.btnAssistent.TabIndex = 19
        Me.btnAssistent.Text = "..."
        Me.btnAssistent.UseVisualStyleBackColor = True
        Me.btnAssistent.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = My.Resources.Resources.Exel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(173, 535)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 32)
        Me.btnExcel.TabIndex = 13
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = My.Resources.Resources.BtnDrucken
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(768, 535)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.TabIndex = 12
        Me.btnDrucken.Text = "Drucken"
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = My.Resources.Resources.VorschauBtn
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(657, 535)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.TabIndex = 11
        Me.btnVorschau.Text = "Vorschau"
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'chkNeueSeiteProMonteur
        '
        Me.chkNeueSeiteProMonteur.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNeueSeiteProMonteur.AutoSize = True
        Me.chkNeueSeiteProMonteur.BackColor = System.Drawing.Color.Transparent
        Me.chkNeueSeiteProMonteur.Location = New System.Drawing.Point(13, 535)
        Me.chkNeueSeiteProMonteur.Name = "chkNeueSeiteProMonteur"
        Me.chkNeueSeiteProMonteur.Size = New System.Drawing.Size(139, 17)
        Me.chkNeueSeiteProMonteur.TabIndex = 20
        Me.chkNeueSeiteProMonteur.Text = "Neue Seite pro Monteur"
        Me.chkNeueSeiteProMonteur.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnAktProj)
        Me.GroupBox6.Controls.Add(Me.btnProjekt)
        Me.GroupBox6.Controls.Add(Me.cmbProjekt)
        Me.GroupBox6.Location = New System.Drawing.Point(638, 71)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(232, 54)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Projekt"
        '
        'btnAktProj
        '
        Me.btnAktProj.Image = CType(resources.GetObject("btnAktProj.Image"), System.Drawing.Image)
        Me.btnAktProj.Location = New System.Drawing.Point(190, 16)
        Me.btnAktProj.Name = "btnAktProj"
        Me.btnAktProj.Size = New System.Drawing.Size(26, 24)
        Me.btnAktProj.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAktProj.EvrovanClickOnEnter = False
        Me.btnAktProj.EvrovanImageKey = "Refresh"
        Me.btnAktProj.TabIndex = 18
        Me.btnAktProj.UseVisualStyleBackColor = True
        '
        'btnProjekt
        '
        Me.btnProjekt.Location = New System.Drawing.Point(161, 16)
        Me.btnProjekt.Name = "btnProjekt"
        Me.btnProjekt.Size = New System.Drawing.Size(26, 24)
        Me.btnProjekt.TabIndex = 17
        Me.btnProjekt.TabStop = False
        Me.btnProjekt.Text = "..."
        Me.btnProjekt.UseVisualStyleBackColor = True
        '
        'cmbProjekt
        '
        Me.cmbProjekt.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbProjekt.ArrowColor = System.Drawing.Color.Black
        Me.cmbProjekt.BindedControl = Nothing
        Me.cmbProjekt.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.HelpAlongOnMouseMove
        Me.cmbProjekt.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbProjekt.ColumnNum = 4
        Me.cmbProjekt.ColumnWidth = "120; 40;100;120"
        Me.cmbProjekt.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbProjekt.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbProjekt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbProjekt.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbProjekt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbProjekt.DisplayMember = "Text"
        Me.cmbProjekt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProjekt.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbProjekt.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbProjekt.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.TextBox_and_List_Table
        Me.cmbProjekt.DropDownWidth = 400
        Me.cmbProjekt.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbProjekt.GridLineHorizontal = True
        Me.cmbProjekt.GridLineVertical = True
        Me.cmbProjekt.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.UsaStringaSql
        Me.cmbProjekt.Location = New System.Drawing.Point(7, 19)
        Me.cmbProjekt.ManagingFastMouseMoving = True
        Me.cmbProjekt.ManagingFastMouseMovingInterval = 30
        Me.cmbProjekt.Name = "cmbProjekt"
        Me.cmbProjekt.SelectedItem = Nothing
        Me.cmbProjekt.SelectedValue = Nothing
        Me.cmbProjekt.Size = New System.Drawing.Size(147, 21)
        Me.cmbProjekt.TabIndex = 16
        '
        'btnOutlook
        '
        Me.btnOutlook.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOutlook.Image = CType(resources.GetObject("btnOutlook.Image"), System.Drawing.Image)
        Me.btnOutlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOutlook.Location = New System.Drawing.Point(284, 535)
        Me.btnOutlook.Name = "btnOutlook"
        Me.btnOutlook.Size = New System.Drawing.Size(105, 32)
        Me.btnOutlook.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOutlook.EvrovanClickOnEnter = False
        Me.btnOutlook.EvrovanImageKey = "Outlook"
        Me.btnOutlook.TabIndex = 22
        Me.btnOutlook.Text = "Outlook"
        Me.btnOutlook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOutlook.UseVisualStyleBackColor = True
        '
        'tpDruckenEinsatzliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(882, 590)
        Me.Controls.Add(Me.btnOutlook)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.chkNeueSeiteProMonteur)
        Me.Controls.Add(Me.btnAssistent)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbVorlage)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btnDrucken)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.grdAuswahl)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(800, 38)
        Me.Name = "tpDruckenEinsatzliste"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListObjekte As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTerminarten As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbObjekttypen As System.Windows.Forms.ComboBox
    Friend WithEvents chkAlle As System.Windows.Forms.CheckBox
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents btnVorschau As System.Windows.Forms.Button
    Friend WithEvents btnDrucken As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents radVonBis As System.Windows.Forms.RadioButton
    Friend WithEvents radDirekt As System.Windows.Forms.RadioButton
    Friend WithEvents cmbFahrtzone As System.Windows.Forms.ComboBox
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents cmbDatum As Quatero.Controls.ctlEingrenzDatum
    Friend WithEvents cmbVorlage As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAssistent As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkNeueSeiteProMonteur As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnProjekt As System.Windows.Forms.Button
    Friend WithEvents cmbProjekt As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnAktProj As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOutlook As Quatero.Controls.EvrovanButton
End Class
