<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeAnlagen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDVorgabeAnlagen))
        Dim DataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.grpGlobal = New Quatero.Basis.Vorgaben.VorgabeRadGroup
        Me.bNavSpalten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSpalteAnlegen = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.btnSpalteLöschen = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.btnSpalteBearbeiten = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.grdSpalten = New Quatero.Controls.EvrovanDataGridView
        Me.grpAnlage = New Quatero.Basis.Vorgaben.VorgabeRadGroup
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnOpenIconFolder = New Quatero.Controls.EvrovanButton
        Me.picBoxIconVorschau = New System.Windows.Forms.PictureBox
        Me.cmbIcon = New Quatero.Controls.EvrovanComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAnlagenbezeichnung = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup
        Me.bNavZeilen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnZeileLöschen = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.grdZeilen = New Quatero.Controls.EvrovanDataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbAuswahl = New Quatero.Controls.EvrovanComboBox
        Me.btnPlus = New Quatero.Controls.EvrovanButton
        Me.btnMinus = New Quatero.Controls.EvrovanButton
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsZeilen = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsSpalten = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnAnlageVorschau = New Quatero.Controls.EvrovanButton
        Me.lblStatusInfo = New System.Windows.Forms.Label
        Me.grpGlobal.SuspendLayout()
        CType(Me.bNavSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavSpalten.SuspendLayout()
        CType(Me.grdSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnlage.SuspendLayout()
        CType(Me.picBoxIconVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VorgabeRadGroup1.SuspendLayout()
        CType(Me.bNavZeilen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavZeilen.SuspendLayout()
        CType(Me.grdZeilen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsZeilen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpGlobal
        '
        Me.grpGlobal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGlobal.Controls.Add(Me.bNavSpalten)
        Me.grpGlobal.Controls.Add(Me.grdSpalten)
        Me.grpGlobal.Location = New System.Drawing.Point(360, 84)
        Me.grpGlobal.Name = "grpGlobal"
        Me.grpGlobal.Size = New System.Drawing.Size(285, 344)
        Me.grpGlobal.TabIndex = 1
        Me.grpGlobal.TabStop = False
        Me.grpGlobal.Text = "Spalten"
        Me.grpGlobal.VorgabeDefaultValue = Nothing
        Me.grpGlobal.VorgabeInfoText = Nothing
        Me.grpGlobal.VorgabeKey = ""
        Me.grpGlobal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.grpGlobal.VorgabeSelectedValue = -1
        Me.grpGlobal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'bNavSpalten
        '
        Me.bNavSpalten.AddNewItem = Nothing
        Me.bNavSpalten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavSpalten.AutoSize = False
        Me.bNavSpalten.CountItem = Me.ToolStripLabel1
        Me.bNavSpalten.CountItemFormat = "{0} Sätze"
        Me.bNavSpalten.DeleteItem = Nothing
        Me.bNavSpalten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavSpalten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavSpalten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.btnSpalteAnlegen, Me.btnSpalteLöschen, Me.btnSpalteBearbeiten})
        Me.bNavSpalten.Location = New System.Drawing.Point(6, 311)
        Me.bNavSpalten.MoveFirstItem = Nothing
        Me.bNavSpalten.MoveLastItem = Nothing
        Me.bNavSpalten.MoveNextItem = Nothing
        Me.bNavSpalten.MovePreviousItem = Nothing
        Me.bNavSpalten.Name = "bNavSpalten"
        Me.bNavSpalten.PositionItem = Nothing
        Me.bNavSpalten.Size = New System.Drawing.Size(273, 25)
        Me.bNavSpalten.TabIndex = 13
        Me.bNavSpalten.Text = "EvrovanBindingNavigator1"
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
        'btnSpalteAnlegen
        '
        Me.btnSpalteAnlegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpalteAnlegen.Image = CType(resources.GetObject("btnSpalteAnlegen.Image"), System.Drawing.Image)
        Me.btnSpalteAnlegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpalteAnlegen.Name = "btnSpalteAnlegen"
        Me.btnSpalteAnlegen.Size = New System.Drawing.Size(23, 22)
        Me.btnSpalteAnlegen.EvrovanImageKey = "Plus"
        Me.btnSpalteAnlegen.Text = "Spalte anlegen"
        '
        'btnSpalteLöschen
        '
        Me.btnSpalteLöschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpalteLöschen.Image = CType(resources.GetObject("btnSpalteLöschen.Image"), System.Drawing.Image)
        Me.btnSpalteLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpalteLöschen.Name = "btnSpalteLöschen"
        Me.btnSpalteLöschen.Size = New System.Drawing.Size(23, 22)
        Me.btnSpalteLöschen.EvrovanImageKey = "Minus"
        Me.btnSpalteLöschen.Text = "Spalte löschen"
        '
        'btnSpalteBearbeiten
        '
        Me.btnSpalteBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpalteBearbeiten.Image = CType(resources.GetObject("btnSpalteBearbeiten.Image"), System.Drawing.Image)
        Me.btnSpalteBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpalteBearbeiten.Name = "btnSpalteBearbeiten"
        Me.btnSpalteBearbeiten.Size = New System.Drawing.Size(23, 22)
        Me.btnSpalteBearbeiten.EvrovanImageKey = "Bearbeiten"
        Me.btnSpalteBearbeiten.Text = "Spalte bearbeiten"
        '
        'grdSpalten
        '
        Me.grdSpalten.AllowUserToAddRows = False
        Me.grdSpalten.AllowUserToDeleteRows = False
        Me.grdSpalten.AllowUserToResizeRows = False
        Me.grdSpalten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSpalten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSpalten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdSpalten.Location = New System.Drawing.Point(6, 19)
        Me.grdSpalten.MultiSelect = False
        Me.grdSpalten.Name = "grdSpalten"
        Me.grdSpalten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSpalten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSpalten.ShowCellToolTips = False
        Me.grdSpalten.Size = New System.Drawing.Size(273, 290)
        Me.grdSpalten.EvrovanAllowUsersToSortColumns = False
        Me.grdSpalten.EvrovanDGVColsNotInvisible = New String() {"MakroID"}
        DataGridViewDefaultColumn1.DisplayIndex = 0
        DataGridViewDefaultColumn1.Name = "SpaltenNr"
        DataGridViewDefaultColumn1.Width = 60
        DataGridViewDefaultColumn2.DisplayIndex = 0
        DataGridViewDefaultColumn2.Name = "Überschrift"
        DataGridViewDefaultColumn2.Width = 187
        DataGridViewDefaultColumn3.DisplayIndex = 0
        DataGridViewDefaultColumn3.Name = "Breite"
        DataGridViewDefaultColumn3.Visible = False
        DataGridViewDefaultColumn3.Width = 52
        Me.grdSpalten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn1)
        Me.grdSpalten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn2)
        Me.grdSpalten.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn3)
        Me.grdSpalten.EvrovanDGVEditColumns = Nothing
        Me.grdSpalten.EvrovanDGVRegistryKey = "EvrovanForm_KDAnlagenSpalten"
        Me.grdSpalten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdSpalten.EvrovanDGVStyle = True
        Me.grdSpalten.TabIndex = 12
        '
        'grpAnlage
        '
        Me.grpAnlage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnlage.Controls.Add(Me.txtNummer)
        Me.grpAnlage.Controls.Add(Me.Label4)
        Me.grpAnlage.Controls.Add(Me.btnOpenIconFolder)
        Me.grpAnlage.Controls.Add(Me.picBoxIconVorschau)
        Me.grpAnlage.Controls.Add(Me.cmbIcon)
        Me.grpAnlage.Controls.Add(Me.Label2)
        Me.grpAnlage.Controls.Add(Me.txtAnlagenbezeichnung)
        Me.grpAnlage.Controls.Add(Me.Label1)
        Me.grpAnlage.Controls.Add(Me.VorgabeRadGroup1)
        Me.grpAnlage.Controls.Add(Me.grpGlobal)
        Me.grpAnlage.Location = New System.Drawing.Point(12, 46)
        Me.grpAnlage.Name = "grpAnlage"
        Me.grpAnlage.Size = New System.Drawing.Size(651, 434)
        Me.grpAnlage.TabIndex = 2
        Me.grpAnlage.TabStop = False
        Me.grpAnlage.Text = "Anlagenbeschreibung"
        Me.grpAnlage.VorgabeDefaultValue = Nothing
        Me.grpAnlage.VorgabeInfoText = Nothing
        Me.grpAnlage.VorgabeKey = Nothing
        Me.grpAnlage.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.grpAnlage.VorgabeSelectedValue = -1
        Me.grpAnlage.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtNummer
        '
        Me.txtNummer.Location = New System.Drawing.Point(56, 28)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.ReadOnly = True
        Me.txtNummer.Size = New System.Drawing.Size(57, 20)
        Me.txtNummer.EvrovanDataBoundProzentBox = False
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNummer.EvrovanOnFocusTextSelected = False
        Me.txtNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtNummer.EvrovanProzentText = "0,00000"
        Me.txtNummer.EvrovanWinContextMenuEnabled = True
        Me.txtNummer.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 23)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Nummer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOpenIconFolder
        '
        Me.btnOpenIconFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenIconFolder.Image = CType(resources.GetObject("btnOpenIconFolder.Image"), System.Drawing.Image)
        Me.btnOpenIconFolder.Location = New System.Drawing.Point(575, 52)
        Me.btnOpenIconFolder.Name = "btnOpenIconFolder"
        Me.btnOpenIconFolder.Size = New System.Drawing.Size(26, 24)
        Me.btnOpenIconFolder.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnOpenIconFolder.EvrovanClickOnEnter = False
        Me.btnOpenIconFolder.EvrovanImageKey = "Ordner"
        Me.btnOpenIconFolder.TabIndex = 31
        Me.btnOpenIconFolder.TabStop = False
        Me.btnOpenIconFolder.UseVisualStyleBackColor = True
        '
        'picBoxIconVorschau
        '
        Me.picBoxIconVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBoxIconVorschau.Location = New System.Drawing.Point(607, 54)
        Me.picBoxIconVorschau.Name = "picBoxIconVorschau"
        Me.picBoxIconVorschau.Size = New System.Drawing.Size(20, 20)
        Me.picBoxIconVorschau.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBoxIconVorschau.TabIndex = 27
        Me.picBoxIconVorschau.TabStop = False
        '
        'cmbIcon
        '
        Me.cmbIcon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIcon.FormattingEnabled = True
        Me.cmbIcon.Location = New System.Drawing.Point(413, 54)
        Me.cmbIcon.Name = "cmbIcon"
        Me.cmbIcon.Size = New System.Drawing.Size(160, 21)
        Me.cmbIcon.TabIndex = 26
        Me.cmbIcon.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(363, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Icon"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnlagenbezeichnung
        '
        Me.txtAnlagenbezeichnung.Location = New System.Drawing.Point(56, 55)
        Me.txtAnlagenbezeichnung.Name = "txtAnlagenbezeichnung"
        Me.txtAnlagenbezeichnung.Size = New System.Drawing.Size(292, 20)
        Me.txtAnlagenbezeichnung.EvrovanDataBoundProzentBox = False
        Me.txtAnlagenbezeichnung.EvrovanFormatEnabled = False
        Me.txtAnlagenbezeichnung.EvrovanFormatString = "#,##0.00"
        Me.txtAnlagenbezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAnlagenbezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnlagenbezeichnung.EvrovanOnFocusTextSelected = False
        Me.txtAnlagenbezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnlagenbezeichnung.EvrovanProzentText = "0,00000"
        Me.txtAnlagenbezeichnung.EvrovanWinContextMenuEnabled = True
        Me.txtAnlagenbezeichnung.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Anlage"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup1.Controls.Add(Me.bNavZeilen)
        Me.VorgabeRadGroup1.Controls.Add(Me.grdZeilen)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(6, 84)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(348, 344)
        Me.VorgabeRadGroup1.TabIndex = 2
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Text = "Zeilen"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = Nothing
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = ""
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'bNavZeilen
        '
        Me.bNavZeilen.AddNewItem = Me.EvrovanSmallToolStripButton1
        Me.bNavZeilen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNavZeilen.AutoSize = False
        Me.bNavZeilen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavZeilen.CountItemFormat = "{0} Sätze"
        Me.bNavZeilen.DeleteItem = Nothing
        Me.bNavZeilen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavZeilen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavZeilen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.EvrovanSmallToolStripButton1, Me.btnZeileLöschen})
        Me.bNavZeilen.Location = New System.Drawing.Point(7, 311)
        Me.bNavZeilen.MoveFirstItem = Nothing
        Me.bNavZeilen.MoveLastItem = Nothing
        Me.bNavZeilen.MoveNextItem = Nothing
        Me.bNavZeilen.MovePreviousItem = Nothing
        Me.bNavZeilen.Name = "bNavZeilen"
        Me.bNavZeilen.PositionItem = Nothing
        Me.bNavZeilen.Size = New System.Drawing.Size(335, 25)
        Me.bNavZeilen.TabIndex = 11
        Me.bNavZeilen.Text = "EvrovanBindingNavigator1"
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Plus"
        Me.EvrovanSmallToolStripButton1.Text = "Zeile anlegen"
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
        'btnZeileLöschen
        '
        Me.btnZeileLöschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZeileLöschen.Image = CType(resources.GetObject("btnZeileLöschen.Image"), System.Drawing.Image)
        Me.btnZeileLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZeileLöschen.Name = "btnZeileLöschen"
        Me.btnZeileLöschen.Size = New System.Drawing.Size(23, 22)
        Me.btnZeileLöschen.EvrovanImageKey = "Minus"
        Me.btnZeileLöschen.Text = "Zeile löschen"
        '
        'grdZeilen
        '
        Me.grdZeilen.AllowUserToAddRows = False
        Me.grdZeilen.AllowUserToDeleteRows = False
        Me.grdZeilen.AllowUserToResizeRows = False
        Me.grdZeilen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdZeilen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdZeilen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdZeilen.Location = New System.Drawing.Point(7, 19)
        Me.grdZeilen.MultiSelect = False
        Me.grdZeilen.Name = "grdZeilen"
        Me.grdZeilen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdZeilen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZeilen.ShowCellToolTips = False
        Me.grdZeilen.Size = New System.Drawing.Size(335, 290)
        Me.grdZeilen.EvrovanAllowUsersToSortColumns = False
        Me.grdZeilen.EvrovanDGVColsNotInvisible = New String() {"MakroID"}
        DataGridViewDefaultColumn4.DisplayIndex = 0
        DataGridViewDefaultColumn4.Name = "ZeilenNr"
        DataGridViewDefaultColumn4.Width = 71
        DataGridViewDefaultColumn5.DisplayIndex = 0
        DataGridViewDefaultColumn5.Name = "Bezeichnung"
        DataGridViewDefaultColumn5.Width = 108
        DataGridViewDefaultColumn6.DisplayIndex = 0
        DataGridViewDefaultColumn6.Name = "Feld1"
        DataGridViewDefaultColumn6.Width = 81
        Me.grdZeilen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn4)
        Me.grdZeilen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn5)
        Me.grdZeilen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn6)
        Me.grdZeilen.EvrovanDGVEditColumns = Nothing
        Me.grdZeilen.EvrovanDGVRegistryKey = "EvrovanForm_KDAnlagenZeilen"
        Me.grdZeilen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdZeilen.EvrovanDGVStyle = True
        Me.grdZeilen.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Auswahl"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAuswahl
        '
        Me.cmbAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuswahl.FormattingEnabled = True
        Me.cmbAuswahl.Location = New System.Drawing.Point(68, 11)
        Me.cmbAuswahl.Name = "cmbAuswahl"
        Me.cmbAuswahl.Size = New System.Drawing.Size(190, 21)
        Me.cmbAuswahl.TabIndex = 0
        '
        'btnPlus
        '
        Me.btnPlus.Image = CType(resources.GetObject("btnPlus.Image"), System.Drawing.Image)
        Me.btnPlus.Location = New System.Drawing.Point(259, 10)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(26, 24)
        Me.btnPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPlus.EvrovanClickOnEnter = False
        Me.btnPlus.EvrovanImageKey = "Plus"
        Me.btnPlus.TabIndex = 32
        Me.btnPlus.TabStop = False
        Me.btnPlus.UseVisualStyleBackColor = True
        '
        'btnMinus
        '
        Me.btnMinus.Image = CType(resources.GetObject("btnMinus.Image"), System.Drawing.Image)
        Me.btnMinus.Location = New System.Drawing.Point(285, 10)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(26, 24)
        Me.btnMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnMinus.EvrovanClickOnEnter = False
        Me.btnMinus.EvrovanImageKey = "Minus"
        Me.btnMinus.TabIndex = 33
        Me.btnMinus.TabStop = False
        Me.btnMinus.UseVisualStyleBackColor = True
        '
        'btnAnlageVorschau
        '
        Me.btnAnlageVorschau.Image = CType(resources.GetObject("btnAnlageVorschau.Image"), System.Drawing.Image)
        Me.btnAnlageVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnlageVorschau.Location = New System.Drawing.Point(311, 10)
        Me.btnAnlageVorschau.Name = "btnAnlageVorschau"
        Me.btnAnlageVorschau.Size = New System.Drawing.Size(108, 24)
        Me.btnAnlageVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnlageVorschau.EvrovanClickOnEnter = False
        Me.btnAnlageVorschau.EvrovanImageKey = "TabellenGrid"
        Me.btnAnlageVorschau.TabIndex = 36
        Me.btnAnlageVorschau.TabStop = False
        Me.btnAnlageVorschau.Text = "Vorschau"
        Me.btnAnlageVorschau.UseVisualStyleBackColor = True
        '
        'lblStatusInfo
        '
        Me.lblStatusInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatusInfo.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblStatusInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatusInfo.Location = New System.Drawing.Point(425, 11)
        Me.lblStatusInfo.Name = "lblStatusInfo"
        Me.lblStatusInfo.Size = New System.Drawing.Size(238, 83)
        Me.lblStatusInfo.TabIndex = 37
        Me.lblStatusInfo.Text = "[InfoText]"
        Me.lblStatusInfo.Visible = False
        '
        'KDVorgabeAnlagen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(675, 492)
        Me.Controls.Add(Me.lblStatusInfo)
        Me.Controls.Add(Me.btnAnlageVorschau)
        Me.Controls.Add(Me.btnMinus)
        Me.Controls.Add(Me.btnPlus)
        Me.Controls.Add(Me.cmbAuswahl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpAnlage)
        Me.Name = "KDVorgabeAnlagen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grpGlobal.ResumeLayout(False)
        CType(Me.bNavSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavSpalten.ResumeLayout(False)
        Me.bNavSpalten.PerformLayout()
        CType(Me.grdSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnlage.ResumeLayout(False)
        Me.grpAnlage.PerformLayout()
        CType(Me.picBoxIconVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VorgabeRadGroup1.ResumeLayout(False)
        CType(Me.bNavZeilen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavZeilen.ResumeLayout(False)
        Me.bNavZeilen.PerformLayout()
        CType(Me.grdZeilen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsZeilen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGlobal As Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents grpAnlage As Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents VorgabeRadGroup1 As Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAnlagenbezeichnung As Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbIcon As Controls.EvrovanComboBox
    Friend WithEvents picBoxIconVorschau As System.Windows.Forms.PictureBox
    Friend WithEvents btnOpenIconFolder As Controls.EvrovanButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbAuswahl As Controls.EvrovanComboBox
    Friend WithEvents btnPlus As Controls.EvrovanButton
    Friend WithEvents btnMinus As Controls.EvrovanButton
    Friend WithEvents bNavZeilen As Controls.EvrovanBindingNavigator
    Friend WithEvents EvrovanSmallToolStripButton1 As Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnZeileLöschen As Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdZeilen As Controls.EvrovanDataGridView
    Friend WithEvents bNavSpalten As Controls.EvrovanBindingNavigator
    Friend WithEvents btnSpalteAnlegen As Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSpalteLöschen As Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdSpalten As Controls.EvrovanDataGridView
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents bsZeilen As System.Windows.Forms.BindingSource
    Friend WithEvents bsSpalten As System.Windows.Forms.BindingSource
    Friend WithEvents txtNummer As Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSpalteBearbeiten As Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnAnlageVorschau As Controls.EvrovanButton
    Friend WithEvents lblStatusInfo As System.Windows.Forms.Label

End Class
