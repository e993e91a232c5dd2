<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lager_ImportExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lager_ImportExport))
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabDaten = New System.Windows.Forms.TabControl()
        Me.tabEingrenzen = New System.Windows.Forms.TabPage()
        Me.grpOptionen = New Quatero.Controls.EvrovanGroupBox()
        Me.chkAlleLagerDaten = New System.Windows.Forms.CheckBox()
        Me.cbx_BisLager = New Quatero.Controls.EvrovanComboBox()
        Me.cbx_VonLager = New Quatero.Controls.EvrovanComboBox()
        Me.lblLager = New System.Windows.Forms.Label()
        Me.cbx_VonHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblAufLager = New System.Windows.Forms.Label()
        Me.lblUGS_VonHKZ = New System.Windows.Forms.Label()
        Me.cbx_BisHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblVonLager = New System.Windows.Forms.Label()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.grpDateiName = New System.Windows.Forms.GroupBox()
        Me.Dateiname = New Quatero.Controls.EvrovanTextBox()
        Me.DateiSuchen = New Quatero.Controls.EvrovanButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grpArt = New Quatero.Controls.EvrovanGroupBox()
        Me.Art_Import = New Quatero.Controls.EvrovanRadioButton()
        Me.Art_Export = New Quatero.Controls.EvrovanRadioButton()
        Me.tabDatenVorschau = New System.Windows.Forms.TabPage()
        Me.bNavDruckDaten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdExportDaten = New Quatero.Controls.EvrovanDataGridView()
        Me.tabDaten.SuspendLayout()
        Me.tabEingrenzen.SuspendLayout()
        Me.grpOptionen.SuspendLayout()
        Me.grpDateiName.SuspendLayout()
        Me.grpArt.SuspendLayout()
        Me.tabDatenVorschau.SuspendLayout()
        CType(Me.bNavDruckDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavDruckDaten.SuspendLayout()
        CType(Me.grdExportDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabDaten
        '
        Me.tabDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabDaten.Controls.Add(Me.tabEingrenzen)
        Me.tabDaten.Controls.Add(Me.tabDatenVorschau)
        Me.tabDaten.Location = New System.Drawing.Point(12, 12)
        Me.tabDaten.Name = "tabDaten"
        Me.tabDaten.SelectedIndex = 0
        Me.tabDaten.Size = New System.Drawing.Size(694, 397)
        Me.tabDaten.TabIndex = 292
        '
        'tabEingrenzen
        '
        Me.tabEingrenzen.Controls.Add(Me.grpOptionen)
        Me.tabEingrenzen.Controls.Add(Me.btnVorschau)
        Me.tabEingrenzen.Controls.Add(Me.grpDateiName)
        Me.tabEingrenzen.Controls.Add(Me.grpArt)
        Me.tabEingrenzen.Location = New System.Drawing.Point(4, 22)
        Me.tabEingrenzen.Name = "tabEingrenzen"
        Me.tabEingrenzen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEingrenzen.Size = New System.Drawing.Size(686, 371)
        Me.tabEingrenzen.TabIndex = 0
        Me.tabEingrenzen.Text = "Export / Import"
        Me.tabEingrenzen.UseVisualStyleBackColor = True
        '
        'grpOptionen
        '
        Me.grpOptionen.Controls.Add(Me.chkAlleLagerDaten)
        Me.grpOptionen.Controls.Add(Me.cbx_BisLager)
        Me.grpOptionen.Controls.Add(Me.cbx_VonLager)
        Me.grpOptionen.Controls.Add(Me.lblLager)
        Me.grpOptionen.Controls.Add(Me.cbx_VonHKZ)
        Me.grpOptionen.Controls.Add(Me.lblAufLager)
        Me.grpOptionen.Controls.Add(Me.lblUGS_VonHKZ)
        Me.grpOptionen.Controls.Add(Me.cbx_BisHKZ)
        Me.grpOptionen.Controls.Add(Me.lblVonLager)
        Me.grpOptionen.Location = New System.Drawing.Point(23, 21)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(623, 128)
        Me.grpOptionen.EvrovanScalingEnabled = True
        Me.grpOptionen.TabIndex = 135
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Eingrenzung"
        '
        'chkAlleLagerDaten
        '
        Me.chkAlleLagerDaten.AutoSize = True
        Me.chkAlleLagerDaten.Location = New System.Drawing.Point(170, 105)
        Me.chkAlleLagerDaten.Name = "chkAlleLagerDaten"
        Me.chkAlleLagerDaten.Size = New System.Drawing.Size(100, 17)
        Me.chkAlleLagerDaten.TabIndex = 212
        Me.chkAlleLagerDaten.Text = "Alle Lagerdaten"
        Me.chkAlleLagerDaten.UseVisualStyleBackColor = True
        '
        'cbx_BisLager
        '
        Me.cbx_BisLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx_BisLager.FormattingEnabled = True
        Me.cbx_BisLager.Location = New System.Drawing.Point(368, 43)
        Me.cbx_BisLager.Name = "cbx_BisLager"
        Me.cbx_BisLager.Size = New System.Drawing.Size(184, 24)
        Me.cbx_BisLager.TabIndex = 211
        Me.cbx_BisLager.TabStop = False
        Me.cbx_BisLager.Tag = "Eingrenzen;"
        '
        'cbx_VonLager
        '
        Me.cbx_VonLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx_VonLager.FormattingEnabled = True
        Me.cbx_VonLager.Location = New System.Drawing.Point(170, 43)
        Me.cbx_VonLager.Name = "cbx_VonLager"
        Me.cbx_VonLager.Size = New System.Drawing.Size(159, 24)
        Me.cbx_VonLager.TabIndex = 210
        Me.cbx_VonLager.TabStop = False
        Me.cbx_VonLager.Tag = "Eingrenzen;"
        '
        'lblLager
        '
        Me.lblLager.BackColor = System.Drawing.Color.Transparent
        Me.lblLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLager.Location = New System.Drawing.Point(84, 48)
        Me.lblLager.Name = "lblLager"
        Me.lblLager.Size = New System.Drawing.Size(80, 13)
        Me.lblLager.TabIndex = 145
        Me.lblLager.Text = "Lager"
        Me.lblLager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_VonHKZ
        '
        Me.cbx_VonHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbx_VonHKZ.BackColor = System.Drawing.Color.White
        Me.cbx_VonHKZ.BindedControl = Nothing
        Me.cbx_VonHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Normale
        Me.cbx_VonHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_VonHKZ.ColumnNum = 4
        Me.cbx_VonHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbx_VonHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_VonHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_VonHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_VonHKZ.DisplayMember = "Text"
        Me.cbx_VonHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_VonHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbx_VonHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_VonHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Gridded
        Me.cbx_VonHKZ.DropDownWidth = 400
        Me.cbx_VonHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_VonHKZ.GridLineHorizontal = False
        Me.cbx_VonHKZ.GridLineVertical = False
        Me.cbx_VonHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cbx_VonHKZ.Location = New System.Drawing.Point(170, 72)
        Me.cbx_VonHKZ.ManagingFastMouseMoving = True
        Me.cbx_VonHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbx_VonHKZ.Name = "cbx_VonHKZ"
        Me.cbx_VonHKZ.SelectedItem = Nothing
        Me.cbx_VonHKZ.SelectedValue = Nothing
        Me.cbx_VonHKZ.Size = New System.Drawing.Size(159, 21)
        Me.cbx_VonHKZ.TabIndex = 30
        Me.cbx_VonHKZ.Tag = "Eingrenzen;"
        '
        'lblAufLager
        '
        Me.lblAufLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAufLager.Location = New System.Drawing.Point(424, 20)
        Me.lblAufLager.Name = "lblAufLager"
        Me.lblAufLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAufLager.Size = New System.Drawing.Size(75, 16)
        Me.lblAufLager.TabIndex = 143
        Me.lblAufLager.Text = "Bis"
        Me.lblAufLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUGS_VonHKZ
        '
        Me.lblUGS_VonHKZ.BackColor = System.Drawing.Color.Transparent
        Me.lblUGS_VonHKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUGS_VonHKZ.Location = New System.Drawing.Point(84, 76)
        Me.lblUGS_VonHKZ.Name = "lblUGS_VonHKZ"
        Me.lblUGS_VonHKZ.Size = New System.Drawing.Size(80, 13)
        Me.lblUGS_VonHKZ.TabIndex = 137
        Me.lblUGS_VonHKZ.Text = "Händler"
        Me.lblUGS_VonHKZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_BisHKZ
        '
        Me.cbx_BisHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbx_BisHKZ.BackColor = System.Drawing.Color.White
        Me.cbx_BisHKZ.BindedControl = Nothing
        Me.cbx_BisHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Normale
        Me.cbx_BisHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_BisHKZ.ColumnNum = 4
        Me.cbx_BisHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbx_BisHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_BisHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_BisHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_BisHKZ.DisplayMember = "Text"
        Me.cbx_BisHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_BisHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbx_BisHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_BisHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Gridded
        Me.cbx_BisHKZ.DropDownWidth = 400
        Me.cbx_BisHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_BisHKZ.GridLineHorizontal = False
        Me.cbx_BisHKZ.GridLineVertical = False
        Me.cbx_BisHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Sincrono
        Me.cbx_BisHKZ.Location = New System.Drawing.Point(368, 72)
        Me.cbx_BisHKZ.ManagingFastMouseMoving = True
        Me.cbx_BisHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbx_BisHKZ.Name = "cbx_BisHKZ"
        Me.cbx_BisHKZ.SelectedItem = Nothing
        Me.cbx_BisHKZ.SelectedValue = Nothing
        Me.cbx_BisHKZ.Size = New System.Drawing.Size(184, 21)
        Me.cbx_BisHKZ.TabIndex = 40
        Me.cbx_BisHKZ.Tag = "Eingrenzen;"
        '
        'lblVonLager
        '
        Me.lblVonLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVonLager.Location = New System.Drawing.Point(204, 18)
        Me.lblVonLager.Name = "lblVonLager"
        Me.lblVonLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVonLager.Size = New System.Drawing.Size(75, 16)
        Me.lblVonLager.TabIndex = 142
        Me.lblVonLager.Text = "Von"
        Me.lblVonLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnVorschau
        '
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(544, 313)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Excel"
        Me.btnVorschau.TabIndex = 293
        Me.btnVorschau.Text = "&Start"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'grpDateiName
        '
        Me.grpDateiName.Controls.Add(Me.Dateiname)
        Me.grpDateiName.Controls.Add(Me.DateiSuchen)
        Me.grpDateiName.Controls.Add(Me.Label19)
        Me.grpDateiName.Location = New System.Drawing.Point(23, 214)
        Me.grpDateiName.Name = "grpDateiName"
        Me.grpDateiName.Size = New System.Drawing.Size(623, 76)
        Me.grpDateiName.TabIndex = 17
        Me.grpDateiName.TabStop = False
        Me.grpDateiName.Text = "Datendatei"
        '
        'Dateiname
        '
        Me.Dateiname.Location = New System.Drawing.Point(170, 26)
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.ReadOnly = True
        Me.Dateiname.Size = New System.Drawing.Size(382, 20)
        Me.Dateiname.EvrovanDataBoundProzentBox = False
        Me.Dateiname.EvrovanFormatEnabled = False
        Me.Dateiname.EvrovanFormatString = "#,##0.00"
        Me.Dateiname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Dateiname.EvrovanOnFocusCursorOnTextEnd = False
        Me.Dateiname.EvrovanOnFocusTextSelected = False
        Me.Dateiname.EvrovanProzentAusgabeAktivieren = False
        Me.Dateiname.EvrovanProzentText = "0,00000"
        Me.Dateiname.EvrovanSetDefaultValue = True
        Me.Dateiname.EvrovanWinContextMenuEnabled = True
        Me.Dateiname.TabIndex = 64
        '
        'DateiSuchen
        '
        Me.DateiSuchen.Image = CType(resources.GetObject("DateiSuchen.Image"), System.Drawing.Image)
        Me.DateiSuchen.Location = New System.Drawing.Point(558, 26)
        Me.DateiSuchen.Name = "DateiSuchen"
        Me.DateiSuchen.Size = New System.Drawing.Size(26, 24)
        Me.DateiSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.DateiSuchen.EvrovanClickOnEnter = False
        Me.DateiSuchen.EvrovanImageKey = "OpenFolder"
        Me.DateiSuchen.TabIndex = 66
        Me.DateiSuchen.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(79, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 13)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "Sicherungsdatei"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpArt
        '
        Me.grpArt.Controls.Add(Me.Art_Import)
        Me.grpArt.Controls.Add(Me.Art_Export)
        Me.grpArt.Location = New System.Drawing.Point(23, 149)
        Me.grpArt.Name = "grpArt"
        Me.grpArt.Size = New System.Drawing.Size(623, 59)
        Me.grpArt.EvrovanScalingEnabled = True
        Me.grpArt.TabIndex = 16
        Me.grpArt.TabStop = False
        Me.grpArt.Text = "Art"
        '
        'Art_Import
        '
        Me.Art_Import.Location = New System.Drawing.Point(240, 19)
        Me.Art_Import.Name = "Art_Import"
        Me.Art_Import.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Art_Import.Size = New System.Drawing.Size(89, 17)
        Me.Art_Import.EvrovanRadionButtonValue = 1
        Me.Art_Import.TabIndex = 1
        Me.Art_Import.Text = "Importieren"
        Me.Art_Import.UseVisualStyleBackColor = True
        '
        'Art_Export
        '
        Me.Art_Export.Checked = True
        Me.Art_Export.Location = New System.Drawing.Point(74, 19)
        Me.Art_Export.Name = "Art_Export"
        Me.Art_Export.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Art_Export.Size = New System.Drawing.Size(106, 17)
        Me.Art_Export.EvrovanRadionButtonValue = 0
        Me.Art_Export.TabIndex = 0
        Me.Art_Export.TabStop = True
        Me.Art_Export.Text = "Exportieren"
        Me.Art_Export.UseVisualStyleBackColor = True
        '
        'tabDatenVorschau
        '
        Me.tabDatenVorschau.Controls.Add(Me.bNavDruckDaten)
        Me.tabDatenVorschau.Controls.Add(Me.grdExportDaten)
        Me.tabDatenVorschau.Location = New System.Drawing.Point(4, 22)
        Me.tabDatenVorschau.Name = "tabDatenVorschau"
        Me.tabDatenVorschau.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDatenVorschau.Size = New System.Drawing.Size(686, 371)
        Me.tabDatenVorschau.TabIndex = 1
        Me.tabDatenVorschau.Text = "Datenvorschau"
        Me.tabDatenVorschau.UseVisualStyleBackColor = True
        '
        'bNavDruckDaten
        '
        Me.bNavDruckDaten.AddNewItem = Nothing
        Me.bNavDruckDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavDruckDaten.AutoSize = False
        Me.bNavDruckDaten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavDruckDaten.CountItemFormat = "{0} Sätze"
        Me.bNavDruckDaten.DeleteItem = Nothing
        Me.bNavDruckDaten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavDruckDaten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavDruckDaten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavDruckDaten.Location = New System.Drawing.Point(3, 530)
        Me.bNavDruckDaten.MoveFirstItem = Nothing
        Me.bNavDruckDaten.MoveLastItem = Nothing
        Me.bNavDruckDaten.MoveNextItem = Nothing
        Me.bNavDruckDaten.MovePreviousItem = Nothing
        Me.bNavDruckDaten.Name = "bNavDruckDaten"
        Me.bNavDruckDaten.PositionItem = Nothing
        Me.bNavDruckDaten.Size = New System.Drawing.Size(674, 17)
        Me.bNavDruckDaten.TabIndex = 25
        Me.bNavDruckDaten.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 14)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 17)
        '
        'grdExportDaten
        '
        Me.grdExportDaten.AllowUserToAddRows = False
        Me.grdExportDaten.AllowUserToDeleteRows = False
        Me.grdExportDaten.AllowUserToResizeRows = False
        Me.grdExportDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdExportDaten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdExportDaten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdExportDaten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdExportDaten.Location = New System.Drawing.Point(3, 6)
        Me.grdExportDaten.Name = "grdExportDaten"
        Me.grdExportDaten.RowHeadersVisible = False
        Me.grdExportDaten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExportDaten.ShowCellToolTips = False
        Me.grdExportDaten.Size = New System.Drawing.Size(674, 521)
        Me.grdExportDaten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdExportDaten.EvrovanDGVEditColumns = Nothing
        Me.grdExportDaten.EvrovanDGVRegistryKey = "EvrovanForm_EvrovanDataGridView1"
        Me.grdExportDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdExportDaten.EvrovanDGVStyle = True
        Me.grdExportDaten.TabIndex = 24
        '
        'Lager_ImportExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(718, 421)
        Me.Controls.Add(Me.tabDaten)
        Me.Name = "Lager_ImportExport"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Import / Export"
        Me.tabDaten.ResumeLayout(False)
        Me.tabEingrenzen.ResumeLayout(False)
        Me.grpOptionen.ResumeLayout(False)
        Me.grpOptionen.PerformLayout()
        Me.grpDateiName.ResumeLayout(False)
        Me.grpDateiName.PerformLayout()
        Me.grpArt.ResumeLayout(False)
        Me.tabDatenVorschau.ResumeLayout(False)
        CType(Me.bNavDruckDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavDruckDaten.ResumeLayout(False)
        Me.bNavDruckDaten.PerformLayout()
        CType(Me.grdExportDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tabDaten As System.Windows.Forms.TabControl
    Friend WithEvents tabEingrenzen As System.Windows.Forms.TabPage
    Friend WithEvents grpOptionen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkAlleLagerDaten As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_BisLager As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbx_VonLager As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblLager As System.Windows.Forms.Label
    Friend WithEvents cbx_VonHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents lblAufLager As System.Windows.Forms.Label
    Friend WithEvents lblUGS_VonHKZ As System.Windows.Forms.Label
    Friend WithEvents cbx_BisHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents lblVonLager As System.Windows.Forms.Label
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents grpDateiName As System.Windows.Forms.GroupBox
    Friend WithEvents Dateiname As Quatero.Controls.EvrovanTextBox
    Friend WithEvents DateiSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents grpArt As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Art_Import As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Art_Export As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents tabDatenVorschau As System.Windows.Forms.TabPage
    Friend WithEvents bNavDruckDaten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdExportDaten As Quatero.Controls.EvrovanDataGridView
End Class
