<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelStapelBearbeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelStapelBearbeiten))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn45 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn46 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bNavData = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.LblGesamtCount = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.btnSpeichern = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdTabelle = New Quatero.Controls.EvrovanDataGridView()
        Me.grpSelektion = New System.Windows.Forms.GroupBox()
        Me.cmbVerknüpf1 = New Quatero.Controls.EvrovanComboBox()
        Me.chkMarkiert2 = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert1 = New System.Windows.Forms.CheckBox()
        Me.lblVergleichStrich2 = New System.Windows.Forms.Label()
        Me.txtVergleichBis2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon2 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVerknüpf2 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit2 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich2 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld2 = New Quatero.Controls.EvrovanComboBox()
        Me.lblVergleichStrich1 = New System.Windows.Forms.Label()
        Me.txtVergleichBis1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon1 = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbVergleich1 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld1 = New Quatero.Controls.EvrovanComboBox()
        Me.btnAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVergleichMit1 = New Quatero.Controls.EvrovanTextBox()
        Me.bsData = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.bNavData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavData.SuspendLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSelektion.SuspendLayout()
        CType(Me.bsData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.bNavData)
        Me.GroupBox1.Controls.Add(Me.grdTabelle)
        Me.GroupBox1.Controls.Add(Me.grpSelektion)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(703, 543)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Stapelbearbeitung"
        '
        'bNavData
        '
        Me.bNavData.AddNewItem = Nothing
        Me.bNavData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavData.AutoSize = False
        Me.bNavData.CountItem = Me.BindingNavigatorCountItem
        Me.bNavData.CountItemFormat = "von {0} Sätze"
        Me.bNavData.DeleteItem = Nothing
        Me.bNavData.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavData.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavData.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.bNavData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren, Me.LblGesamtCount, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.btnSpeichern})
        Me.bNavData.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavData.Location = New System.Drawing.Point(15, 515)
        Me.bNavData.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bNavData.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bNavData.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bNavData.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bNavData.Name = "bNavData"
        Me.bNavData.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.bNavData.PositionItem = Me.BindingNavigatorPositionItem
        Me.bNavData.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavData.Size = New System.Drawing.Size(677, 25)
        Me.bNavData.TabIndex = 14
        Me.bNavData.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(74, 22)
        Me.BindingNavigatorCountItem.Text = "von {0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(28, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Vorherige verschieben"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(28, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Erste verschieben"
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Aktuelle Position"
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
        'LblGesamtCount
        '
        Me.LblGesamtCount.Name = "LblGesamtCount"
        Me.LblGesamtCount.Size = New System.Drawing.Size(96, 22)
        Me.LblGesamtCount.Text = "LblGesamtCount"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(28, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Nächste verschieben"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(28, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Letzte verschieben"
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Image = CType(resources.GetObject("btnSpeichern.Image"), System.Drawing.Image)
        Me.btnSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(87, 22)
        Me.btnSpeichern.Text = "Speichern"
        Me.btnSpeichern.EvrovanImageKey = "Speichern"
        '
        'grdTabelle
        '
        Me.grdTabelle.AllowUserToAddRows = False
        Me.grdTabelle.AllowUserToDeleteRows = False
        Me.grdTabelle.AllowUserToOrderColumns = True
        Me.grdTabelle.AllowUserToResizeRows = False
        Me.grdTabelle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTabelle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTabelle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdTabelle.Location = New System.Drawing.Point(15, 142)
        Me.grdTabelle.Name = "grdTabelle"
        Me.grdTabelle.RowHeadersVisible = False
        Me.grdTabelle.RowHeadersWidth = 44
        Me.grdTabelle.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdTabelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTabelle.ShowCellToolTips = False
        Me.grdTabelle.Size = New System.Drawing.Size(677, 370)
        Me.grdTabelle.TabIndex = 13
        Me.grdTabelle.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "ID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        BelletraDataGridViewDefaultColumn1.Width = 60
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "Auswahl"
        BelletraDataGridViewDefaultColumn2.Width = 55
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "Markiert"
        BelletraDataGridViewDefaultColumn3.Width = 52
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "Gruppe"
        BelletraDataGridViewDefaultColumn4.Visible = False
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "Nummer"
        BelletraDataGridViewDefaultColumn5.Width = 73
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "SuchName"
        BelletraDataGridViewDefaultColumn6.Width = 133
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "Anrede"
        BelletraDataGridViewDefaultColumn7.Visible = False
        BelletraDataGridViewDefaultColumn7.Width = 50
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "Name1"
        BelletraDataGridViewDefaultColumn8.Width = 160
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "Name2"
        BelletraDataGridViewDefaultColumn9.Visible = False
        BelletraDataGridViewDefaultColumn9.Width = 170
        BelletraDataGridViewDefaultColumn10.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn10.Name = "Straße"
        BelletraDataGridViewDefaultColumn10.Visible = False
        BelletraDataGridViewDefaultColumn10.Width = 147
        BelletraDataGridViewDefaultColumn11.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn11.Name = "Land"
        BelletraDataGridViewDefaultColumn11.Visible = False
        BelletraDataGridViewDefaultColumn11.Width = 36
        BelletraDataGridViewDefaultColumn12.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn12.Name = "PLZ"
        BelletraDataGridViewDefaultColumn12.Width = 44
        BelletraDataGridViewDefaultColumn13.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn13.Name = "Ort"
        BelletraDataGridViewDefaultColumn13.Width = 135
        BelletraDataGridViewDefaultColumn14.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn14.Name = "Telefon"
        BelletraDataGridViewDefaultColumn14.Visible = False
        BelletraDataGridViewDefaultColumn14.Width = 98
        BelletraDataGridViewDefaultColumn15.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn15.Name = "Fax"
        BelletraDataGridViewDefaultColumn15.Visible = False
        BelletraDataGridViewDefaultColumn15.Width = 97
        BelletraDataGridViewDefaultColumn16.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn16.Name = "eMail"
        BelletraDataGridViewDefaultColumn16.Visible = False
        BelletraDataGridViewDefaultColumn16.Width = 155
        BelletraDataGridViewDefaultColumn17.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn17.Name = "Handy"
        BelletraDataGridViewDefaultColumn17.Visible = False
        BelletraDataGridViewDefaultColumn17.Width = 104
        BelletraDataGridViewDefaultColumn18.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn18.Name = "Anlagedatum"
        BelletraDataGridViewDefaultColumn18.Visible = False
        BelletraDataGridViewDefaultColumn18.Width = 85
        BelletraDataGridViewDefaultColumn19.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn19.Name = "BankName"
        BelletraDataGridViewDefaultColumn19.Visible = False
        BelletraDataGridViewDefaultColumn19.Width = 154
        BelletraDataGridViewDefaultColumn20.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn20.Name = "BLZ"
        BelletraDataGridViewDefaultColumn20.Visible = False
        BelletraDataGridViewDefaultColumn20.Width = 69
        BelletraDataGridViewDefaultColumn21.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn21.Name = "BankKontoNummer"
        BelletraDataGridViewDefaultColumn21.Visible = False
        BelletraDataGridViewDefaultColumn21.Width = 106
        BelletraDataGridViewDefaultColumn22.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn22.Name = "KontoInhaber"
        BelletraDataGridViewDefaultColumn22.Visible = False
        BelletraDataGridViewDefaultColumn22.Width = 96
        BelletraDataGridViewDefaultColumn23.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn23.Name = "Bankeinzug"
        BelletraDataGridViewDefaultColumn23.Visible = False
        BelletraDataGridViewDefaultColumn23.Width = 72
        BelletraDataGridViewDefaultColumn24.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn24.Name = "Zahlungsfrist"
        BelletraDataGridViewDefaultColumn24.Visible = False
        BelletraDataGridViewDefaultColumn24.Width = 134
        BelletraDataGridViewDefaultColumn25.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn25.Name = "Skontofrist"
        BelletraDataGridViewDefaultColumn25.Visible = False
        BelletraDataGridViewDefaultColumn25.Width = 114
        BelletraDataGridViewDefaultColumn26.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn26.Name = "Skonto"
        BelletraDataGridViewDefaultColumn26.Visible = False
        BelletraDataGridViewDefaultColumn26.Width = 122
        BelletraDataGridViewDefaultColumn27.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn27.Name = "Rabatt"
        BelletraDataGridViewDefaultColumn27.Visible = False
        BelletraDataGridViewDefaultColumn27.Width = 96
        BelletraDataGridViewDefaultColumn28.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn28.Name = "Briefanrede"
        BelletraDataGridViewDefaultColumn28.Visible = False
        BelletraDataGridViewDefaultColumn28.Width = 181
        BelletraDataGridViewDefaultColumn29.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn29.Name = "zuHänden"
        BelletraDataGridViewDefaultColumn29.Visible = False
        BelletraDataGridViewDefaultColumn29.Width = 132
        BelletraDataGridViewDefaultColumn30.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn30.Name = "Bonität"
        BelletraDataGridViewDefaultColumn30.Visible = False
        BelletraDataGridViewDefaultColumn30.Width = 74
        BelletraDataGridViewDefaultColumn31.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn31.Name = "FiBuKontonummer"
        BelletraDataGridViewDefaultColumn31.Visible = False
        BelletraDataGridViewDefaultColumn31.Width = 103
        BelletraDataGridViewDefaultColumn32.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn32.Name = "Bemerkung"
        BelletraDataGridViewDefaultColumn32.Visible = False
        BelletraDataGridViewDefaultColumn33.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn33.Name = "UserDef1"
        BelletraDataGridViewDefaultColumn33.Visible = False
        BelletraDataGridViewDefaultColumn34.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn34.Name = "UserDef2"
        BelletraDataGridViewDefaultColumn34.Visible = False
        BelletraDataGridViewDefaultColumn35.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn35.Name = "UserDef3"
        BelletraDataGridViewDefaultColumn35.Visible = False
        BelletraDataGridViewDefaultColumn36.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn36.Name = "UserDef4"
        BelletraDataGridViewDefaultColumn36.Visible = False
        BelletraDataGridViewDefaultColumn37.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn37.Name = "UserDef5"
        BelletraDataGridViewDefaultColumn37.Visible = False
        BelletraDataGridViewDefaultColumn38.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn38.Name = "UserDef6"
        BelletraDataGridViewDefaultColumn38.Visible = False
        BelletraDataGridViewDefaultColumn39.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn39.Name = "UserDef7"
        BelletraDataGridViewDefaultColumn39.Visible = False
        BelletraDataGridViewDefaultColumn40.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn40.Name = "UserDef8"
        BelletraDataGridViewDefaultColumn40.Visible = False
        BelletraDataGridViewDefaultColumn41.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn41.Name = "UserDef9"
        BelletraDataGridViewDefaultColumn41.Visible = False
        BelletraDataGridViewDefaultColumn42.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn42.Name = "UserDef10"
        BelletraDataGridViewDefaultColumn42.Visible = False
        BelletraDataGridViewDefaultColumn43.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn43.Name = "UserDef11"
        BelletraDataGridViewDefaultColumn43.Visible = False
        BelletraDataGridViewDefaultColumn44.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn44.Name = "UserDef12"
        BelletraDataGridViewDefaultColumn44.Visible = False
        BelletraDataGridViewDefaultColumn45.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn45.Name = "SumUmsatzNetto"
        BelletraDataGridViewDefaultColumn45.Visible = False
        BelletraDataGridViewDefaultColumn46.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn46.Name = "AnzahlDebitoren"
        BelletraDataGridViewDefaultColumn46.Visible = False
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn12)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn13)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn14)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn15)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn16)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn17)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn18)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn19)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn20)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn21)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn22)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn23)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn24)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn25)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn26)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn27)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn28)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn29)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn30)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn31)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn32)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn33)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn34)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn35)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn36)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn37)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn38)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn39)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn40)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn41)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn42)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn43)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn44)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn45)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn46)
        Me.grdTabelle.EvrovanDGVEditColumns = Nothing
        Me.grdTabelle.EvrovanDGVRegistryKey = "ArtikelLibrasStapelverarbeitung_grdAuswahl"
        Me.grdTabelle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndVisible
        Me.grdTabelle.EvrovanDGVStyle = True
        '
        'grpSelektion
        '
        Me.grpSelektion.Controls.Add(Me.cmbVerknüpf1)
        Me.grpSelektion.Controls.Add(Me.chkMarkiert2)
        Me.grpSelektion.Controls.Add(Me.chkMarkiert1)
        Me.grpSelektion.Controls.Add(Me.lblVergleichStrich2)
        Me.grpSelektion.Controls.Add(Me.txtVergleichBis2)
        Me.grpSelektion.Controls.Add(Me.txtVergleichVon2)
        Me.grpSelektion.Controls.Add(Me.cmbVerknüpf2)
        Me.grpSelektion.Controls.Add(Me.txtVergleichMit2)
        Me.grpSelektion.Controls.Add(Me.cmbVergleich2)
        Me.grpSelektion.Controls.Add(Me.cmbFeld2)
        Me.grpSelektion.Controls.Add(Me.lblVergleichStrich1)
        Me.grpSelektion.Controls.Add(Me.txtVergleichBis1)
        Me.grpSelektion.Controls.Add(Me.txtVergleichVon1)
        Me.grpSelektion.Controls.Add(Me.Label3)
        Me.grpSelektion.Controls.Add(Me.cmbVergleich1)
        Me.grpSelektion.Controls.Add(Me.cmbFeld1)
        Me.grpSelektion.Controls.Add(Me.btnAnzeigen)
        Me.grpSelektion.Controls.Add(Me.Label1)
        Me.grpSelektion.Controls.Add(Me.txtVergleichMit1)
        Me.grpSelektion.Location = New System.Drawing.Point(15, 19)
        Me.grpSelektion.Name = "grpSelektion"
        Me.grpSelektion.Size = New System.Drawing.Size(677, 117)
        Me.grpSelektion.TabIndex = 7
        Me.grpSelektion.TabStop = False
        Me.grpSelektion.Text = "Selektion der Daten"
        '
        'cmbVerknüpf1
        '
        Me.cmbVerknüpf1.BackColor = System.Drawing.Color.Red
        Me.cmbVerknüpf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf1.FormattingEnabled = True
        Me.cmbVerknüpf1.Location = New System.Drawing.Point(6, 42)
        Me.cmbVerknüpf1.Name = "cmbVerknüpf1"
        Me.cmbVerknüpf1.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf1.TabIndex = 51
        Me.cmbVerknüpf1.Visible = False
        '
        'chkMarkiert2
        '
        Me.chkMarkiert2.Checked = True
        Me.chkMarkiert2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert2.Location = New System.Drawing.Point(410, 70)
        Me.chkMarkiert2.Name = "chkMarkiert2"
        Me.chkMarkiert2.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert2.TabIndex = 50
        Me.chkMarkiert2.Tag = "Markiert"
        Me.chkMarkiert2.UseVisualStyleBackColor = True
        Me.chkMarkiert2.Visible = False
        '
        'chkMarkiert1
        '
        Me.chkMarkiert1.Checked = True
        Me.chkMarkiert1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert1.Location = New System.Drawing.Point(410, 42)
        Me.chkMarkiert1.Name = "chkMarkiert1"
        Me.chkMarkiert1.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert1.TabIndex = 49
        Me.chkMarkiert1.Tag = "Markiert"
        Me.chkMarkiert1.UseVisualStyleBackColor = True
        Me.chkMarkiert1.Visible = False
        '
        'lblVergleichStrich2
        '
        Me.lblVergleichStrich2.Location = New System.Drawing.Point(486, 75)
        Me.lblVergleichStrich2.Name = "lblVergleichStrich2"
        Me.lblVergleichStrich2.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich2.TabIndex = 40
        Me.lblVergleichStrich2.Tag = "VergleichVonBis"
        Me.lblVergleichStrich2.Text = "-"
        Me.lblVergleichStrich2.Visible = False
        '
        'txtVergleichBis2
        '
        Me.txtVergleichBis2.Location = New System.Drawing.Point(495, 72)
        Me.txtVergleichBis2.Name = "txtVergleichBis2"
        Me.txtVergleichBis2.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis2.TabIndex = 38
        Me.txtVergleichBis2.Tag = "VergleichVonBis"
        Me.txtVergleichBis2.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis2.EvrovanFormatEnabled = False
        Me.txtVergleichBis2.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVergleichBis2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis2.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis2.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis2.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis2.EvrovanSetDefaultValue = True
        Me.txtVergleichBis2.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis2.Visible = False
        '
        'txtVergleichVon2
        '
        Me.txtVergleichVon2.Location = New System.Drawing.Point(422, 71)
        Me.txtVergleichVon2.Name = "txtVergleichVon2"
        Me.txtVergleichVon2.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon2.TabIndex = 37
        Me.txtVergleichVon2.Tag = "VergleichVonBis"
        Me.txtVergleichVon2.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon2.EvrovanFormatEnabled = False
        Me.txtVergleichVon2.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVergleichVon2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon2.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon2.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon2.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon2.EvrovanSetDefaultValue = True
        Me.txtVergleichVon2.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon2.Visible = False
        '
        'cmbVerknüpf2
        '
        Me.cmbVerknüpf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf2.FormattingEnabled = True
        Me.cmbVerknüpf2.Location = New System.Drawing.Point(6, 71)
        Me.cmbVerknüpf2.Name = "cmbVerknüpf2"
        Me.cmbVerknüpf2.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf2.TabIndex = 36
        '
        'txtVergleichMit2
        '
        Me.txtVergleichMit2.Location = New System.Drawing.Point(422, 72)
        Me.txtVergleichMit2.Name = "txtVergleichMit2"
        Me.txtVergleichMit2.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit2.TabIndex = 35
        Me.txtVergleichMit2.Tag = "VergleichStandard"
        Me.txtVergleichMit2.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit2.EvrovanFormatEnabled = False
        Me.txtVergleichMit2.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVergleichMit2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit2.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit2.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit2.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit2.EvrovanSetDefaultValue = True
        Me.txtVergleichMit2.EvrovanWinContextMenuEnabled = True
        '
        'cmbVergleich2
        '
        Me.cmbVergleich2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich2.FormattingEnabled = True
        Me.cmbVergleich2.Location = New System.Drawing.Point(245, 71)
        Me.cmbVergleich2.Name = "cmbVergleich2"
        Me.cmbVergleich2.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich2.TabIndex = 34
        '
        'cmbFeld2
        '
        Me.cmbFeld2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld2.FormattingEnabled = True
        Me.cmbFeld2.Location = New System.Drawing.Point(82, 71)
        Me.cmbFeld2.Name = "cmbFeld2"
        Me.cmbFeld2.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld2.TabIndex = 33
        '
        'lblVergleichStrich1
        '
        Me.lblVergleichStrich1.Location = New System.Drawing.Point(486, 48)
        Me.lblVergleichStrich1.Name = "lblVergleichStrich1"
        Me.lblVergleichStrich1.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich1.TabIndex = 32
        Me.lblVergleichStrich1.Tag = "VergleichVonBis"
        Me.lblVergleichStrich1.Text = "-"
        Me.lblVergleichStrich1.Visible = False
        '
        'txtVergleichBis1
        '
        Me.txtVergleichBis1.Location = New System.Drawing.Point(495, 45)
        Me.txtVergleichBis1.Name = "txtVergleichBis1"
        Me.txtVergleichBis1.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis1.TabIndex = 31
        Me.txtVergleichBis1.Tag = "VergleichVonBis"
        Me.txtVergleichBis1.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis1.EvrovanFormatEnabled = False
        Me.txtVergleichBis1.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVergleichBis1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis1.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis1.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis1.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis1.EvrovanSetDefaultValue = True
        Me.txtVergleichBis1.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis1.Visible = False
        '
        'txtVergleichVon1
        '
        Me.txtVergleichVon1.Location = New System.Drawing.Point(423, 45)
        Me.txtVergleichVon1.Name = "txtVergleichVon1"
        Me.txtVergleichVon1.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon1.TabIndex = 30
        Me.txtVergleichVon1.Tag = "VergleichVonBis"
        Me.txtVergleichVon1.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon1.EvrovanFormatEnabled = False
        Me.txtVergleichVon1.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVergleichVon1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon1.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon1.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon1.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon1.EvrovanSetDefaultValue = True
        Me.txtVergleichVon1.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(242, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Vergleich"
        '
        'cmbVergleich1
        '
        Me.cmbVergleich1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich1.FormattingEnabled = True
        Me.cmbVergleich1.Location = New System.Drawing.Point(245, 44)
        Me.cmbVergleich1.Name = "cmbVergleich1"
        Me.cmbVergleich1.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich1.TabIndex = 7
        '
        'cmbFeld1
        '
        Me.cmbFeld1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld1.FormattingEnabled = True
        Me.cmbFeld1.Location = New System.Drawing.Point(82, 44)
        Me.cmbFeld1.Name = "cmbFeld1"
        Me.cmbFeld1.Size = New System.Drawing.Size(146, 21)
        Me.cmbFeld1.TabIndex = 6
        '
        'btnAnzeigen
        '
        Me.btnAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnzeigen.BackColor = System.Drawing.Color.White
        Me.btnAnzeigen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAnzeigen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAnzeigen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnzeigen.ForeColor = System.Drawing.Color.Black
        Me.btnAnzeigen.Image = CType(resources.GetObject("btnAnzeigen.Image"), System.Drawing.Image)
        Me.btnAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnzeigen.Location = New System.Drawing.Point(572, 44)
        Me.btnAnzeigen.Name = "btnAnzeigen"
        Me.btnAnzeigen.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.btnAnzeigen.Size = New System.Drawing.Size(96, 47)
        Me.btnAnzeigen.TabIndex = 3
        Me.btnAnzeigen.Text = "Anzeigen"
        Me.btnAnzeigen.TextColor = System.Drawing.Color.Black
        Me.btnAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnzeigen.UseVisualStyleBackColor = False
        Me.btnAnzeigen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAnzeigen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAnzeigen.Belletra_BorderRadius = 0
        Me.btnAnzeigen.Belletra_BorderSize = 1
        Me.btnAnzeigen.Belletra_UseCustomFlatDesign = False
        Me.btnAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnzeigen.EvrovanClickOnEnter = False
        Me.btnAnzeigen.EvrovanImageKey = "Zuweisen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Feld"
        '
        'txtVergleichMit1
        '
        Me.txtVergleichMit1.Location = New System.Drawing.Point(423, 44)
        Me.txtVergleichMit1.Name = "txtVergleichMit1"
        Me.txtVergleichMit1.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit1.TabIndex = 39
        Me.txtVergleichMit1.Tag = "VergleichStandard"
        Me.txtVergleichMit1.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit1.EvrovanFormatEnabled = False
        Me.txtVergleichMit1.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVergleichMit1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit1.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit1.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit1.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit1.EvrovanSetDefaultValue = True
        Me.txtVergleichMit1.EvrovanWinContextMenuEnabled = True
        '
        'ArtikelStapelBearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(727, 554)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "ArtikelStapelBearbeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -67
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.bNavData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavData.ResumeLayout(False)
        Me.bNavData.PerformLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelektion.ResumeLayout(False)
        Me.grpSelektion.PerformLayout()
        CType(Me.bsData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFeld1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpSelektion As System.Windows.Forms.GroupBox
    Friend WithEvents lblVergleichStrich2 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbVerknüpf2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtVergleichMit2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbVergleich2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbFeld2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblVergleichStrich1 As System.Windows.Forms.Label
    Friend WithEvents txtVergleichBis1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVergleichVon1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbVergleich1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtVergleichMit1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkMarkiert2 As Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert1 As Windows.Forms.CheckBox
    Friend WithEvents grdTabelle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavData As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As Windows.Forms.ToolStripButton
    Friend WithEvents cmbVerknüpf1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents bsData As Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorMovePreviousItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorPositionItem As Windows.Forms.ToolStripTextBox
    Friend WithEvents LblGesamtCount As Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveNextItem As Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As Windows.Forms.ToolStripButton
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanSmallToolStripButton
End Class
