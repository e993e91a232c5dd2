<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrSuche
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrSuche))
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn45 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn46 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn47 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn48 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn49 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn50 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn51 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn52 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn53 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn54 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn55 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn56 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn57 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn58 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn59 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn60 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSuchwort = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnAnlegenKey = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.btnAnlegenKlein = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSuchFelder = New Quatero.Controls.EvrovanComboBox()
        Me.btnDeleteFilter = New Quatero.Controls.EvrovanButton()
        Me.btnErweitert = New Quatero.Controls.EvrovanButton()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.bNavErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.grdSuche = New Quatero.Controls.EvrovanDataGridView()
        Me.cmbUnterGruppe = New Quatero.Controls.ctlEingrenzDatum()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnis.SuspendLayout()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(594, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Gruppe"
        '
        'txtSuchwort
        '
        Me.txtSuchwort.Location = New System.Drawing.Point(69, 12)
        Me.txtSuchwort.Name = "txtSuchwort"
        Me.txtSuchwort.Size = New System.Drawing.Size(279, 20)
        Me.txtSuchwort.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Suchwort"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(600, 416)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 24)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(692, 416)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(86, 24)
        Me.btnAbbrechen.TabIndex = 5
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnAnlegenKey
        '
        Me.btnAnlegenKey.Location = New System.Drawing.Point(376, 8)
        Me.btnAnlegenKey.Name = "btnAnlegenKey"
        Me.btnAnlegenKey.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegenKey.TabIndex = 18
        Me.btnAnlegenKey.TabStop = False
        Me.btnAnlegenKey.Text = "&a"
        Me.btnAnlegenKey.UseVisualStyleBackColor = True
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Image = CType(resources.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.Location = New System.Drawing.Point(376, 8)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 15
        Me.btnAnlegen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAnlegen, "Adresse anlegen")
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'btnAnlegenKlein
        '
        Me.btnAnlegenKlein.Image = CType(resources.GetObject("btnAnlegenKlein.Image"), System.Drawing.Image)
        Me.btnAnlegenKlein.Location = New System.Drawing.Point(402, 8)
        Me.btnAnlegenKlein.Name = "btnAnlegenKlein"
        Me.btnAnlegenKlein.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegenKlein.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegenKlein.EvrovanClickOnEnter = False
        Me.btnAnlegenKlein.EvrovanImageKey = "AdresseSchnell"
        Me.btnAnlegenKlein.TabIndex = 23
        Me.btnAnlegenKlein.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAnlegenKlein, "Adresse Schnellanlage öffnen")
        Me.btnAnlegenKlein.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(581, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Suchen in"
        '
        'cmbSuchFelder
        '
        Me.cmbSuchFelder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSuchFelder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSuchFelder.FormattingEnabled = True
        Me.cmbSuchFelder.Location = New System.Drawing.Point(642, 37)
        Me.cmbSuchFelder.Name = "cmbSuchFelder"
        Me.cmbSuchFelder.Size = New System.Drawing.Size(142, 21)
        Me.cmbSuchFelder.TabIndex = 21
        '
        'btnDeleteFilter
        '
        Me.btnDeleteFilter.Image = CType(resources.GetObject("btnDeleteFilter.Image"), System.Drawing.Image)
        Me.btnDeleteFilter.Location = New System.Drawing.Point(527, 8)
        Me.btnDeleteFilter.Name = "btnDeleteFilter"
        Me.btnDeleteFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnDeleteFilter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDeleteFilter.EvrovanClickOnEnter = False
        Me.btnDeleteFilter.EvrovanImageKey = "FilterLoeschen"
        Me.btnDeleteFilter.TabIndex = 20
        Me.btnDeleteFilter.TabStop = False
        Me.btnDeleteFilter.UseVisualStyleBackColor = True
        Me.btnDeleteFilter.Visible = False
        '
        'btnErweitert
        '
        Me.btnErweitert.Location = New System.Drawing.Point(428, 8)
        Me.btnErweitert.Name = "btnErweitert"
        Me.btnErweitert.Size = New System.Drawing.Size(100, 24)
        Me.btnErweitert.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnErweitert.EvrovanClickOnEnter = False
        Me.btnErweitert.EvrovanImageKey = Nothing
        Me.btnErweitert.TabIndex = 19
        Me.btnErweitert.TabStop = False
        Me.btnErweitert.Text = "&Erweitert..."
        Me.btnErweitert.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(350, 8)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 16
        Me.btnSuchen.TabStop = False
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'bNavErgebnis
        '
        Me.bNavErgebnis.AddNewItem = Nothing
        Me.bNavErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavErgebnis.AutoSize = False
        Me.bNavErgebnis.CountItem = Me.BindingNavigatorCountItem
        Me.bNavErgebnis.CountItemFormat = "{0} Sätze"
        Me.bNavErgebnis.DeleteItem = Nothing
        Me.bNavErgebnis.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavErgebnis.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavErgebnis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavErgebnis.Location = New System.Drawing.Point(1, 383)
        Me.bNavErgebnis.MoveFirstItem = Nothing
        Me.bNavErgebnis.MoveLastItem = Nothing
        Me.bNavErgebnis.MoveNextItem = Nothing
        Me.bNavErgebnis.MovePreviousItem = Nothing
        Me.bNavErgebnis.Name = "bNavErgebnis"
        Me.bNavErgebnis.PositionItem = Nothing
        Me.bNavErgebnis.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavErgebnis.Size = New System.Drawing.Size(790, 25)
        Me.bNavErgebnis.TabIndex = 12
        Me.bNavErgebnis.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'grdSuche
        '
        Me.grdSuche.AllowUserToAddRows = False
        Me.grdSuche.AllowUserToDeleteRows = False
        Me.grdSuche.AllowUserToResizeRows = False
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdSuche.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle38
        Me.grdSuche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSuche.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdSuche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSuche.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSuche.Location = New System.Drawing.Point(1, 64)
        Me.grdSuche.MultiSelect = False
        Me.grdSuche.Name = "grdSuche"
        Me.grdSuche.RowHeadersVisible = False
        Me.grdSuche.RowTemplate.Height = 16
        Me.grdSuche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSuche.ShowCellToolTips = False
        Me.grdSuche.Size = New System.Drawing.Size(790, 318)
        Me.grdSuche.EvrovanDGVColsNotInvisible = New String() {"Gruppe"}
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "KD"
        EvrovanDataGridViewDefaultColumn35.Width = 48
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "Gruppe"
        EvrovanDataGridViewDefaultColumn36.Visible = False
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "UnterGruppe"
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "SuchName"
        EvrovanDataGridViewDefaultColumn39.Width = 137
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "Name1"
        EvrovanDataGridViewDefaultColumn40.Width = 162
        EvrovanDataGridViewDefaultColumn41.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn41.Name = "Name2"
        EvrovanDataGridViewDefaultColumn41.Visible = False
        EvrovanDataGridViewDefaultColumn41.Width = 143
        EvrovanDataGridViewDefaultColumn42.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn42.Name = "Straße"
        EvrovanDataGridViewDefaultColumn42.Width = 109
        EvrovanDataGridViewDefaultColumn43.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn43.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn43.Width = 75
        EvrovanDataGridViewDefaultColumn44.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn44.Name = "Ort"
        EvrovanDataGridViewDefaultColumn45.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn45.Name = "Telefon"
        EvrovanDataGridViewDefaultColumn45.Visible = False
        EvrovanDataGridViewDefaultColumn46.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn46.Name = "Mobil"
        EvrovanDataGridViewDefaultColumn46.Visible = False
        EvrovanDataGridViewDefaultColumn47.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn47.Name = "Fax"
        EvrovanDataGridViewDefaultColumn47.Visible = False
        EvrovanDataGridViewDefaultColumn48.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn48.Name = "eMail"
        EvrovanDataGridViewDefaultColumn48.Visible = False
        EvrovanDataGridViewDefaultColumn49.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn49.Name = "UserDef1"
        EvrovanDataGridViewDefaultColumn49.Visible = False
        EvrovanDataGridViewDefaultColumn50.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn50.Name = "UserDef2"
        EvrovanDataGridViewDefaultColumn50.Visible = False
        EvrovanDataGridViewDefaultColumn51.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn51.Name = "UserDef3"
        EvrovanDataGridViewDefaultColumn51.Visible = False
        EvrovanDataGridViewDefaultColumn52.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn52.Name = "UserDef4"
        EvrovanDataGridViewDefaultColumn52.Visible = False
        EvrovanDataGridViewDefaultColumn53.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn53.Name = "UserDef5"
        EvrovanDataGridViewDefaultColumn53.Visible = False
        EvrovanDataGridViewDefaultColumn54.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn54.Name = "UserDef6"
        EvrovanDataGridViewDefaultColumn54.Visible = False
        EvrovanDataGridViewDefaultColumn55.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn55.Name = "UserDef7"
        EvrovanDataGridViewDefaultColumn55.Visible = False
        EvrovanDataGridViewDefaultColumn56.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn56.Name = "UserDef8"
        EvrovanDataGridViewDefaultColumn56.Visible = False
        EvrovanDataGridViewDefaultColumn57.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn57.Name = "UserDef9"
        EvrovanDataGridViewDefaultColumn57.Visible = False
        EvrovanDataGridViewDefaultColumn58.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn58.Name = "UserDef10"
        EvrovanDataGridViewDefaultColumn58.Visible = False
        EvrovanDataGridViewDefaultColumn59.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn59.Name = "UserDef11"
        EvrovanDataGridViewDefaultColumn59.Visible = False
        EvrovanDataGridViewDefaultColumn60.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn60.Name = "UserDef12"
        EvrovanDataGridViewDefaultColumn60.Visible = False
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn41)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn42)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn43)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn44)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn45)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn46)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn47)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn48)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn49)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn50)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn51)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn52)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn53)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn54)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn55)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn56)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn57)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn58)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn59)
        Me.grdSuche.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn60)
        Me.grdSuche.EvrovanDGVEditColumns = Nothing
        Me.grdSuche.EvrovanDGVEnableFilter = True
        Me.grdSuche.EvrovanDGVRegistryKey = "grdAdrSuchenDialog"
        Me.grdSuche.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSuche.TabIndex = 3
        '
        'cmbUnterGruppe
        '
        Me.cmbUnterGruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUnterGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnterGruppe.FormattingEnabled = True
        Me.cmbUnterGruppe.Items.AddRange(New Object() {"", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.cmbUnterGruppe.Location = New System.Drawing.Point(642, 11)
        Me.cmbUnterGruppe.Name = "cmbUnterGruppe"
        Me.cmbUnterGruppe.Size = New System.Drawing.Size(142, 21)
        Me.cmbUnterGruppe.TabIndex = 2
        '
        'AdrSuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(790, 448)
        Me.Controls.Add(Me.btnAnlegenKlein)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbSuchFelder)
        Me.Controls.Add(Me.btnDeleteFilter)
        Me.Controls.Add(Me.btnErweitert)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.btnAnlegen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.bNavErgebnis)
        Me.Controls.Add(Me.grdSuche)
        Me.Controls.Add(Me.cmbUnterGruppe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSuchwort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnlegenKey)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(798, 482)
        Me.Name = "AdrSuche"
        Me.ShowInTaskbar = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.AdressenAdresseFinden
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Adresse finden"
        Me.TopMost = True
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnis.ResumeLayout(False)
        Me.bNavErgebnis.PerformLayout()
        CType(Me.grdSuche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbUnterGruppe As Quatero.Controls.ctlEingrenzDatum
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSuchwort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdSuche As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnlegenKey As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnErweitert As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDeleteFilter As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbSuchFelder As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAnlegenKlein As Quatero.Controls.EvrovanButton
End Class
