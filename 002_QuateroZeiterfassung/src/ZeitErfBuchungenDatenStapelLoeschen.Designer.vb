<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ZeitErfBuchungenDatenStapelLoeschen
    Inherits Global.Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfBuchungenDatenStapelLoeschen))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSDaten = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GridBuchungen = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtMKName = New System.Windows.Forms.TextBox()
        Me.cmbMitarbeiter = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ctlEingAnlageDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpAnlageDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpAnlageDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdLoeschen = New Quatero.Controls.EvrovanButton()
        Me.cmdSchliessen = New Quatero.Controls.EvrovanButton()
        Me.BWLoadBuchungen = New System.ComponentModel.BackgroundWorker()
        Me.pbLoeschen = New System.Windows.Forms.ProgressBar()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanGroupBox1.Controls.Add(Me.GridBuchungen)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 109)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(1078, 473)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Anzeige:"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSDaten
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 445)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(1066, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 1
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'GridBuchungen
        '
        Me.GridBuchungen.AllowUserToAddRows = False
        Me.GridBuchungen.AllowUserToDeleteRows = False
        Me.GridBuchungen.AllowUserToOrderColumns = True
        Me.GridBuchungen.AllowUserToResizeRows = False
        DataGridViewCellStyle1.NullValue = Nothing
        Me.GridBuchungen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridBuchungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.NullValue = "0.00"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridBuchungen.DefaultCellStyle = DataGridViewCellStyle4
        Me.GridBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridBuchungen.Location = New System.Drawing.Point(6, 19)
        Me.GridBuchungen.Name = "GridBuchungen"
        Me.GridBuchungen.RowHeadersVisible = False
        Me.GridBuchungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBuchungen.ShowCellToolTips = False
        Me.GridBuchungen.Size = New System.Drawing.Size(1066, 423)
        Me.GridBuchungen.EvrovanDGVColsNotInvisible = New String() {"SatzID", "AusloeseID", "Überstunden"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "SatzID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Art"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "AdrNummer"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Name1"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Mitarbeiter"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Datum"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Zeit Von"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Zeit bis"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Pausen"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Stunde"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Multi"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Lohnkosten"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Kostenstelle"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Lohnart"
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "ZA"
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "K"
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "U"
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "bez"
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Überstunden"
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "ÜKat"
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Tag"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Arbeitswerte"
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.GridBuchungen.EvrovanDGVEditColumns = Nothing
        Me.GridBuchungen.EvrovanDGVEnableFilter = True
        Me.GridBuchungen.EvrovanDGVFlackerfreiZeichnen = True
        Me.GridBuchungen.EvrovanDGVRegistryKey = "EvrovanForm_GridBuchungen"
        Me.GridBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridBuchungen.EvrovanDGVStyle = True
        Me.GridBuchungen.TabIndex = 0
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtMKName)
        Me.EvrovanGroupBox2.Controls.Add(Me.cmbMitarbeiter)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox2.Controls.Add(Me.ctlEingAnlageDatum)
        Me.EvrovanGroupBox2.Controls.Add(Me.dtpAnlageDatumVon)
        Me.EvrovanGroupBox2.Controls.Add(Me.dtpAnlageDatumBis)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label14)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(1078, 91)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 2
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Eingrenzung:"
        '
        'txtMKName
        '
        Me.txtMKName.Location = New System.Drawing.Point(506, 23)
        Me.txtMKName.Name = "txtMKName"
        Me.txtMKName.ReadOnly = True
        Me.txtMKName.Size = New System.Drawing.Size(127, 20)
        Me.txtMKName.TabIndex = 61
        Me.txtMKName.TabStop = False
        '
        'cmbMitarbeiter
        '
        Me.cmbMitarbeiter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbMitarbeiter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMitarbeiter.DropDownHeight = 200
        Me.cmbMitarbeiter.DropDownWidth = 300
        Me.cmbMitarbeiter.FormattingEnabled = True
        Me.cmbMitarbeiter.IntegralHeight = False
        Me.cmbMitarbeiter.Location = New System.Drawing.Point(431, 23)
        Me.cmbMitarbeiter.Name = "cmbMitarbeiter"
        Me.cmbMitarbeiter.Size = New System.Drawing.Size(69, 21)
        Me.cmbMitarbeiter.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbMitarbeiter.EvrovanJITDataTable = Nothing
        Me.cmbMitarbeiter.EvrovanJITOneClickClose = True
        Me.cmbMitarbeiter.EvrovanJITSelectedText = ""
        Me.cmbMitarbeiter.EvrovanJITSelectedValue = Nothing
        Me.cmbMitarbeiter.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(354, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Mitarbeiter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlEingAnlageDatum
        '
        Me.ctlEingAnlageDatum.CtlEingrenzDtpBis = Me.dtpAnlageDatumBis
        Me.ctlEingAnlageDatum.CtlEingrenzDtpVon = Me.dtpAnlageDatumVon
        Me.ctlEingAnlageDatum.FormattingEnabled = True
        Me.ctlEingAnlageDatum.Items.AddRange(New Object() {"Eingrenzung", "Bis Heute", "Heute", "Aktuelle Woche", "Letzte Woche", "Aktueller Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingAnlageDatum.Location = New System.Drawing.Point(84, 23)
        Me.ctlEingAnlageDatum.Name = "ctlEingAnlageDatum"
        Me.ctlEingAnlageDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingAnlageDatum.TabIndex = 54
        '
        'dtpAnlageDatumBis
        '
        Me.dtpAnlageDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAnlageDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnlageDatumBis.Location = New System.Drawing.Point(227, 50)
        Me.dtpAnlageDatumBis.Name = "dtpAnlageDatumBis"
        Me.dtpAnlageDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpAnlageDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpAnlageDatumBis.TabIndex = 56
        Me.dtpAnlageDatumBis.Value = New Date(2019, 8, 29, 0, 0, 0, 0)
        Me.dtpAnlageDatumBis.ValueChangedCallback = Nothing
        '
        'dtpAnlageDatumVon
        '
        Me.dtpAnlageDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAnlageDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnlageDatumVon.Location = New System.Drawing.Point(84, 50)
        Me.dtpAnlageDatumVon.Name = "dtpAnlageDatumVon"
        Me.dtpAnlageDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpAnlageDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpAnlageDatumVon.TabIndex = 55
        Me.dtpAnlageDatumVon.Value = New Date(2019, 8, 29, 0, 0, 0, 0)
        Me.dtpAnlageDatumVon.ValueChangedCallback = Nothing
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "Datum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdLoeschen
        '
        Me.cmdLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLoeschen.Image = CType(resources.GetObject("cmdLoeschen.Image"), System.Drawing.Image)
        Me.cmdLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLoeschen.Location = New System.Drawing.Point(12, 588)
        Me.cmdLoeschen.Name = "cmdLoeschen"
        Me.cmdLoeschen.Size = New System.Drawing.Size(105, 32)
        Me.cmdLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdLoeschen.EvrovanClickOnEnter = False
        Me.cmdLoeschen.EvrovanImageKey = "Minus"
        Me.cmdLoeschen.TabIndex = 16
        Me.cmdLoeschen.Text = "Löschen"
        Me.cmdLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLoeschen.UseVisualStyleBackColor = True
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSchliessen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSchliessen.Location = New System.Drawing.Point(985, 588)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(105, 32)
        Me.cmdSchliessen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdSchliessen.EvrovanClickOnEnter = False
        Me.cmdSchliessen.EvrovanImageKey = ""
        Me.cmdSchliessen.TabIndex = 17
        Me.cmdSchliessen.Text = "Schließen"
        Me.cmdSchliessen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'BWLoadBuchungen
        '
        Me.BWLoadBuchungen.WorkerSupportsCancellation = True
        '
        'pbLoeschen
        '
        Me.pbLoeschen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoeschen.Location = New System.Drawing.Point(123, 604)
        Me.pbLoeschen.Name = "pbLoeschen"
        Me.pbLoeschen.Size = New System.Drawing.Size(856, 16)
        Me.pbLoeschen.TabIndex = 18
        Me.pbLoeschen.Visible = False
        '
        'ZeitErfBuchungenDatenStapelLoeschen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1102, 632)
        Me.Controls.Add(Me.pbLoeschen)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.cmdLoeschen)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "ZeitErfBuchungenDatenStapelLoeschen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GridBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents cmdLoeschen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdSchliessen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctlEingAnlageDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpAnlageDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpAnlageDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMKName As System.Windows.Forms.TextBox
    Friend WithEvents cmbMitarbeiter As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents BSDaten As System.Windows.Forms.BindingSource
    Friend WithEvents BWLoadBuchungen As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbLoeschen As ProgressBar
End Class
