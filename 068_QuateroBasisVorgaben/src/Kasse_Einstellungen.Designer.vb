Partial Class Kasse_Einstellungen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kasse_Einstellungen))
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabEinstellungen = New System.Windows.Forms.TabControl()
        Me.tabTerminals = New System.Windows.Forms.TabPage()
        Me.bnavKasse = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdKassen = New Quatero.Controls.EvrovanDataGridView()
        Me.tabBedienung = New System.Windows.Forms.TabPage()
        Me.VorgabeCheckBox37 = New VorgabeCheckBox()
        Me.VorgabeCheckBox28 = New VorgabeCheckBox()
        Me.VorgabeCheckBox25 = New VorgabeCheckBox()
        Me.VorgabeCheckBox24 = New VorgabeCheckBox()
        Me.VorgabeCheckBox23 = New VorgabeCheckBox()
        Me.VorgabeCheckBox22 = New VorgabeCheckBox()
        Me.VorgabeCheckBox21 = New VorgabeCheckBox()
        Me.VorgabeCheckBox20 = New VorgabeCheckBox()
        Me.VorgabeCheckBox19 = New VorgabeCheckBox()
        Me.VorgabeCheckBox18 = New VorgabeCheckBox()
        Me.VorgabeCheckBox17 = New VorgabeCheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox9 = New VorgabeTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox8 = New VorgabeTextBox()
        Me.VorgabeCheckBox16 = New VorgabeCheckBox()
        Me.VorgabeCheckBox12 = New VorgabeCheckBox()
        Me.VorgabeCheckBox10 = New VorgabeCheckBox()
        Me.tabOptionen = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.VorgabeCheckBox35 = New VorgabeCheckBox()
        Me.VorgabeCheckBox34 = New VorgabeCheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox7 = New VorgabeTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox6 = New VorgabeTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox5 = New VorgabeTextBox()
        Me.VorgabeCheckBox15 = New VorgabeCheckBox()
        Me.VorgabeCheckBox14 = New VorgabeCheckBox()
        Me.VorgabeCheckBox13 = New VorgabeCheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.VorgabeCheckBox11 = New VorgabeCheckBox()
        Me.VorgabeCheckBox5 = New VorgabeCheckBox()
        Me.VorgabeCheckBox9 = New VorgabeCheckBox()
        Me.VorgabeCheckBox8 = New VorgabeCheckBox()
        Me.VorgabeCheckBox6 = New VorgabeCheckBox()
        Me.VorgabeCheckBox7 = New VorgabeCheckBox()
        Me.VorgabeCheckBox4 = New VorgabeCheckBox()
        Me.tabOptionen2 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox12 = New VorgabeTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cbxLehrmittelGutscheinMWST = New VorgabeComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbxKasse_MwstGutschein = New VorgabeComboBox()
        Me.VorgabeCheckBox39 = New VorgabeCheckBox()
        Me.VorgabeCheckBox38 = New VorgabeCheckBox()
        Me.VorgabeCheckBox36 = New VorgabeCheckBox()
        Me.VorgabeCheckBox33 = New VorgabeCheckBox()
        Me.VorgabeCheckBox32 = New VorgabeCheckBox()
        Me.VorgabeTextBox11 = New VorgabeTextBox()
        Me.VorgabeCheckBox31 = New VorgabeCheckBox()
        Me.chkKasse_AnfangGetrennt = New VorgabeCheckBox()
        Me.VorgabeCheckBox30 = New VorgabeCheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbxBankdateiVerwendungszweck = New VorgabeTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox10 = New VorgabeTextBox()
        Me.VorgabeCheckBox29 = New VorgabeCheckBox()
        Me.VorgabeCheckBox27 = New VorgabeCheckBox()
        Me.VorgabeCheckBox26 = New VorgabeCheckBox()
        Me.tabBon = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VorgabeStandardTextBox3 = New VorgabeStandardTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox3 = New VorgabeTextBox()
        Me.VorgabeStandardTextBox1 = New VorgabeStandardTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VorgabeStandardTextBox2 = New VorgabeStandardTextBox()
        Me.grpQuittungsVorgabe = New VorgabeRadGroup()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.tabBontechnik = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox2 = New VorgabeTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbxDisplayTyp = New VorgabeComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox4 = New VorgabeTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbxDisplayAn = New VorgabeComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox1 = New VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxKasseAuf1 = New VorgabeTextBox()
        Me.tbxKasseAuf2 = New VorgabeTextBox()
        Me.cbxSchubladeAn = New VorgabeComboBox()
        Me.VorgabeCheckBox3 = New VorgabeCheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbxQuittungsArt = New VorgabeComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxDruckerAnSchnittstelle = New VorgabeComboBox()
        Me.chkKopfImmerGleichDrucken = New VorgabeCheckBox()
        Me.cbxDirektDruckenZeichen = New VorgabeComboBox()
        Me.chkDirektDrucken = New VorgabeCheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox13 = New VorgabeTextBox()
        Me.VorgabeCheckBox1 = New VorgabeCheckBox()
        Me.tabEinstellungen.SuspendLayout()
        Me.tabTerminals.SuspendLayout()
        CType(Me.bnavKasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnavKasse.SuspendLayout()
        CType(Me.grdKassen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBedienung.SuspendLayout()
        Me.tabOptionen.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabOptionen2.SuspendLayout()
        Me.tabBon.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpQuittungsVorgabe.SuspendLayout()
        Me.tabBontechnik.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabEinstellungen
        '
        Me.tabEinstellungen.Controls.Add(Me.tabTerminals)
        Me.tabEinstellungen.Controls.Add(Me.tabBedienung)
        Me.tabEinstellungen.Controls.Add(Me.tabOptionen)
        Me.tabEinstellungen.Controls.Add(Me.tabOptionen2)
        Me.tabEinstellungen.Controls.Add(Me.tabBon)
        Me.tabEinstellungen.Controls.Add(Me.tabBontechnik)
        Me.tabEinstellungen.Location = New System.Drawing.Point(2, 12)
        Me.tabEinstellungen.Name = "tabEinstellungen"
        Me.tabEinstellungen.SelectedIndex = 0
        Me.tabEinstellungen.Size = New System.Drawing.Size(565, 473)
        Me.tabEinstellungen.TabIndex = 34
        '
        'tabTerminals
        '
        Me.tabTerminals.Controls.Add(Me.bnavKasse)
        Me.tabTerminals.Controls.Add(Me.grdKassen)
        Me.tabTerminals.Location = New System.Drawing.Point(4, 22)
        Me.tabTerminals.Name = "tabTerminals"
        Me.tabTerminals.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTerminals.Size = New System.Drawing.Size(557, 447)
        Me.tabTerminals.TabIndex = 2
        Me.tabTerminals.Text = "Terminals"
        Me.tabTerminals.UseVisualStyleBackColor = True
        '
        'bnavKasse
        '
        Me.bnavKasse.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bnavKasse.CountItem = Me.BindingNavigatorCountItem
        Me.bnavKasse.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.bnavKasse.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bnavKasse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bnavKasse.Location = New System.Drawing.Point(3, 419)
        Me.bnavKasse.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bnavKasse.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bnavKasse.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bnavKasse.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bnavKasse.Name = "bnavKasse"
        Me.bnavKasse.PositionItem = Me.BindingNavigatorPositionItem
        Me.bnavKasse.Size = New System.Drawing.Size(551, 25)
        Me.bnavKasse.TabIndex = 36
        Me.bnavKasse.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(44, 22)
        Me.BindingNavigatorCountItem.Text = "von {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Erste verschieben"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Vorherige verschieben"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Aktuelle Position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Nächste verschieben"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Letzte verschieben"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'grdKassen
        '
        Me.grdKassen.AllowUserToAddRows = False
        Me.grdKassen.AllowUserToDeleteRows = False
        Me.grdKassen.AllowUserToResizeRows = False
        Me.grdKassen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKassen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdKassen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdKassen.Location = New System.Drawing.Point(3, 3)
        Me.grdKassen.Name = "grdKassen"
        Me.grdKassen.RowHeadersVisible = False
        Me.grdKassen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKassen.ShowCellToolTips = False
        Me.grdKassen.Size = New System.Drawing.Size(548, 408)
        Me.grdKassen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdKassen.EvrovanDGVEditColumns = Nothing
        Me.grdKassen.EvrovanDGVRegistryKey = "Vorgaben_Kasse_Terminals"
        Me.grdKassen.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdKassen.EvrovanDGVStyle = True
        Me.grdKassen.TabIndex = 0
        '
        'tabBedienung
        '
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox1)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox37)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox28)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox25)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox24)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox23)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox22)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox21)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox20)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox19)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox18)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox17)
        Me.tabBedienung.Controls.Add(Me.Label15)
        Me.tabBedienung.Controls.Add(Me.VorgabeTextBox9)
        Me.tabBedienung.Controls.Add(Me.Label14)
        Me.tabBedienung.Controls.Add(Me.VorgabeTextBox8)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox16)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox12)
        Me.tabBedienung.Controls.Add(Me.VorgabeCheckBox10)
        Me.tabBedienung.Location = New System.Drawing.Point(4, 22)
        Me.tabBedienung.Name = "tabBedienung"
        Me.tabBedienung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBedienung.Size = New System.Drawing.Size(557, 447)
        Me.tabBedienung.TabIndex = 1
        Me.tabBedienung.Text = "Bedienung"
        Me.tabBedienung.UseVisualStyleBackColor = True
        '
        'VorgabeCheckBox37
        '
        Me.VorgabeCheckBox37.Location = New System.Drawing.Point(55, 394)
        Me.VorgabeCheckBox37.Name = "VorgabeCheckBox37"
        Me.VorgabeCheckBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox37.Size = New System.Drawing.Size(272, 17)
        Me.VorgabeCheckBox37.TabIndex = 72
        Me.VorgabeCheckBox37.Text = "Kassenanfangsbestand jeden Tag abfragen"
        Me.VorgabeCheckBox37.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox37.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox37.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox37.VorgabeKey = "Kasse_AnfangsbestandImmerFragen"
        Me.VorgabeCheckBox37.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox37.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox28
        '
        Me.VorgabeCheckBox28.Location = New System.Drawing.Point(79, 371)
        Me.VorgabeCheckBox28.Name = "VorgabeCheckBox28"
        Me.VorgabeCheckBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox28.Size = New System.Drawing.Size(248, 17)
        Me.VorgabeCheckBox28.TabIndex = 71
        Me.VorgabeCheckBox28.Text = "Netto Beleg in Kasse mit F12 erzeugen"
        Me.VorgabeCheckBox28.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox28.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox28.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox28.VorgabeKey = "Kasse_NettoBelegMitF12"
        Me.VorgabeCheckBox28.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox28.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox25
        '
        Me.VorgabeCheckBox25.Location = New System.Drawing.Point(31, 348)
        Me.VorgabeCheckBox25.Name = "VorgabeCheckBox25"
        Me.VorgabeCheckBox25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox25.Size = New System.Drawing.Size(296, 17)
        Me.VorgabeCheckBox25.TabIndex = 70
        Me.VorgabeCheckBox25.Text = "Der Abschluss darf nur einmal ausgeführt werden"
        Me.VorgabeCheckBox25.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox25.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox25.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox25.VorgabeKey = "Kasse_AbschlussNurEinmal"
        Me.VorgabeCheckBox25.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox25.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox24
        '
        Me.VorgabeCheckBox24.Location = New System.Drawing.Point(58, 325)
        Me.VorgabeCheckBox24.Name = "VorgabeCheckBox24"
        Me.VorgabeCheckBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox24.Size = New System.Drawing.Size(269, 17)
        Me.VorgabeCheckBox24.TabIndex = 69
        Me.VorgabeCheckBox24.Text = "Den Betrag beim Abschluss nicht vorgeben"
        Me.VorgabeCheckBox24.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox24.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox24.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox24.VorgabeKey = "Kasse_AbschlussOhneAbschöpfung"
        Me.VorgabeCheckBox24.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox24.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox23
        '
        Me.VorgabeCheckBox23.Location = New System.Drawing.Point(112, 302)
        Me.VorgabeCheckBox23.Name = "VorgabeCheckBox23"
        Me.VorgabeCheckBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox23.Size = New System.Drawing.Size(215, 17)
        Me.VorgabeCheckBox23.TabIndex = 68
        Me.VorgabeCheckBox23.Text = "Nur angelegte Artikel kassieren "
        Me.VorgabeCheckBox23.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox23.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox23.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox23.VorgabeKey = "Kasse_NurAngelegteArtikel"
        Me.VorgabeCheckBox23.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox23.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox22
        '
        Me.VorgabeCheckBox22.Location = New System.Drawing.Point(87, 279)
        Me.VorgabeCheckBox22.Name = "VorgabeCheckBox22"
        Me.VorgabeCheckBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox22.Size = New System.Drawing.Size(240, 17)
        Me.VorgabeCheckBox22.TabIndex = 67
        Me.VorgabeCheckBox22.Text = "Bei Zahlung mit Karte Quittungskopie"
        Me.VorgabeCheckBox22.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox22.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox22.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox22.VorgabeKey = "Kasse_QuittungKopieBeiTele"
        Me.VorgabeCheckBox22.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox22.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox21
        '
        Me.VorgabeCheckBox21.Location = New System.Drawing.Point(41, 256)
        Me.VorgabeCheckBox21.Name = "VorgabeCheckBox21"
        Me.VorgabeCheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox21.Size = New System.Drawing.Size(286, 17)
        Me.VorgabeCheckBox21.TabIndex = 66
        Me.VorgabeCheckBox21.Text = "Schublade bei Äderung der Zahlungsart öffnen"
        Me.VorgabeCheckBox21.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox21.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox21.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox21.VorgabeKey = "Kasse_ÖffnenBeiZahlungsartÄndern"
        Me.VorgabeCheckBox21.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox21.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox20
        '
        Me.VorgabeCheckBox20.Location = New System.Drawing.Point(86, 233)
        Me.VorgabeCheckBox20.Name = "VorgabeCheckBox20"
        Me.VorgabeCheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox20.Size = New System.Drawing.Size(241, 17)
        Me.VorgabeCheckBox20.TabIndex = 65
        Me.VorgabeCheckBox20.Text = "Matchcode statt Nr. bei Anzahlungen"
        Me.VorgabeCheckBox20.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox20.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox20.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox20.VorgabeKey = "KasseAnzahlungMatchcode"
        Me.VorgabeCheckBox20.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox20.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox19
        '
        Me.VorgabeCheckBox19.Location = New System.Drawing.Point(151, 210)
        Me.VorgabeCheckBox19.Name = "VorgabeCheckBox19"
        Me.VorgabeCheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox19.Size = New System.Drawing.Size(176, 17)
        Me.VorgabeCheckBox19.TabIndex = 64
        Me.VorgabeCheckBox19.Text = "Lagerbestand anzeigen"
        Me.VorgabeCheckBox19.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox19.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox19.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox19.VorgabeKey = "KasseLagerbestandZeigen"
        Me.VorgabeCheckBox19.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox19.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox18
        '
        Me.VorgabeCheckBox18.Location = New System.Drawing.Point(164, 187)
        Me.VorgabeCheckBox18.Name = "VorgabeCheckBox18"
        Me.VorgabeCheckBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox18.Size = New System.Drawing.Size(163, 17)
        Me.VorgabeCheckBox18.TabIndex = 63
        Me.VorgabeCheckBox18.Text = "Eingabe der Initialien"
        Me.VorgabeCheckBox18.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox18.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox18.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox18.VorgabeKey = "KasseMitInitialien"
        Me.VorgabeCheckBox18.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox18.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox17
        '
        Me.VorgabeCheckBox17.Location = New System.Drawing.Point(97, 164)
        Me.VorgabeCheckBox17.Name = "VorgabeCheckBox17"
        Me.VorgabeCheckBox17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox17.Size = New System.Drawing.Size(230, 17)
        Me.VorgabeCheckBox17.TabIndex = 62
        Me.VorgabeCheckBox17.Text = "Artikel-Schnellzugriffleiste anzeigen"
        Me.VorgabeCheckBox17.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox17.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox17.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox17.VorgabeKey = "Kasse_ArtikelSchnellAnzeigen"
        Me.VorgabeCheckBox17.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox17.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label15
        '
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(105, 139)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(203, 17)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "Warnen bei Preis >="
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox9
        '
        Me.VorgabeTextBox9.Location = New System.Drawing.Point(314, 138)
        Me.VorgabeTextBox9.Name = "VorgabeTextBox9"
        Me.VorgabeTextBox9.Size = New System.Drawing.Size(94, 20)
        Me.VorgabeTextBox9.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox9.TabIndex = 60
        Me.VorgabeTextBox9.VorgabeDefaultValue = "9999"
        Me.VorgabeTextBox9.VorgabeInfoText = Nothing
        Me.VorgabeTextBox9.VorgabeKey = "Warnpreis"
        Me.VorgabeTextBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox9.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label14
        '
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(105, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(203, 17)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Warnen bei Menge >="
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox8
        '
        Me.VorgabeTextBox8.Location = New System.Drawing.Point(314, 112)
        Me.VorgabeTextBox8.Name = "VorgabeTextBox8"
        Me.VorgabeTextBox8.Size = New System.Drawing.Size(94, 20)
        Me.VorgabeTextBox8.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox8.TabIndex = 58
        Me.VorgabeTextBox8.VorgabeDefaultValue = "99999"
        Me.VorgabeTextBox8.VorgabeInfoText = Nothing
        Me.VorgabeTextBox8.VorgabeKey = "Warnmenge"
        Me.VorgabeTextBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox8.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox16
        '
        Me.VorgabeCheckBox16.Location = New System.Drawing.Point(121, 89)
        Me.VorgabeCheckBox16.Name = "VorgabeCheckBox16"
        Me.VorgabeCheckBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox16.Size = New System.Drawing.Size(206, 17)
        Me.VorgabeCheckBox16.TabIndex = 54
        Me.VorgabeCheckBox16.Text = "Kasse erst bei Zahlung öffnen"
        Me.VorgabeCheckBox16.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox16.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox16.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox16.VorgabeKey = "Kasse_BeiZahlungAuf"
        Me.VorgabeCheckBox16.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox16.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox12
        '
        Me.VorgabeCheckBox12.Location = New System.Drawing.Point(174, 66)
        Me.VorgabeCheckBox12.Name = "VorgabeCheckBox12"
        Me.VorgabeCheckBox12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox12.Size = New System.Drawing.Size(153, 17)
        Me.VorgabeCheckBox12.TabIndex = 53
        Me.VorgabeCheckBox12.Text = "Sofort neuer Beleg"
        Me.VorgabeCheckBox12.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox12.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox12.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox12.VorgabeKey = "Kasse_SofortNeuerBeleg"
        Me.VorgabeCheckBox12.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox12.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox10
        '
        Me.VorgabeCheckBox10.Location = New System.Drawing.Point(187, 43)
        Me.VorgabeCheckBox10.Name = "VorgabeCheckBox10"
        Me.VorgabeCheckBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox10.Size = New System.Drawing.Size(140, 17)
        Me.VorgabeCheckBox10.TabIndex = 52
        Me.VorgabeCheckBox10.Text = "Preis bestätigen"
        Me.VorgabeCheckBox10.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox10.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox10.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox10.VorgabeKey = "Kasse_PreisBestätigen"
        Me.VorgabeCheckBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox10.VorgabeTyp = VorgabeType.GlobalValue
        '
        'tabOptionen
        '
        Me.tabOptionen.Controls.Add(Me.GroupBox6)
        Me.tabOptionen.Controls.Add(Me.GroupBox5)
        Me.tabOptionen.Location = New System.Drawing.Point(4, 22)
        Me.tabOptionen.Name = "tabOptionen"
        Me.tabOptionen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptionen.Size = New System.Drawing.Size(557, 447)
        Me.tabOptionen.TabIndex = 3
        Me.tabOptionen.Text = "Optionen"
        Me.tabOptionen.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.VorgabeCheckBox35)
        Me.GroupBox6.Controls.Add(Me.VorgabeCheckBox34)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.VorgabeTextBox7)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.VorgabeTextBox6)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.VorgabeTextBox5)
        Me.GroupBox6.Controls.Add(Me.VorgabeCheckBox15)
        Me.GroupBox6.Controls.Add(Me.VorgabeCheckBox14)
        Me.GroupBox6.Controls.Add(Me.VorgabeCheckBox13)
        Me.GroupBox6.Location = New System.Drawing.Point(68, 211)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(383, 230)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Verarbeitung"
        '
        'VorgabeCheckBox35
        '
        Me.VorgabeCheckBox35.Location = New System.Drawing.Point(101, 191)
        Me.VorgabeCheckBox35.Name = "VorgabeCheckBox35"
        Me.VorgabeCheckBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox35.Size = New System.Drawing.Size(170, 17)
        Me.VorgabeCheckBox35.TabIndex = 59
        Me.VorgabeCheckBox35.Text = "Erstellen einer Lastschriftdiskette"
        Me.VorgabeCheckBox35.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox35.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox35.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox35.VorgabeKey = "Kasse_Lastschrift"
        Me.VorgabeCheckBox35.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox35.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox34
        '
        Me.VorgabeCheckBox34.Location = New System.Drawing.Point(60, 168)
        Me.VorgabeCheckBox34.Name = "VorgabeCheckBox34"
        Me.VorgabeCheckBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox34.Size = New System.Drawing.Size(211, 17)
        Me.VorgabeCheckBox34.TabIndex = 58
        Me.VorgabeCheckBox34.Text = "Kundenname bei Reservierung speichern"
        Me.VorgabeCheckBox34.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox34.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox34.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox34.VorgabeKey = "Kasse_ResNameSpeichern"
        Me.VorgabeCheckBox34.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox34.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label13
        '
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(58, 143)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(193, 17)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Adresse abfragen ab EUR"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox7
        '
        Me.VorgabeTextBox7.Location = New System.Drawing.Point(257, 142)
        Me.VorgabeTextBox7.Name = "VorgabeTextBox7"
        Me.VorgabeTextBox7.Size = New System.Drawing.Size(94, 20)
        Me.VorgabeTextBox7.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox7.TabIndex = 56
        Me.VorgabeTextBox7.VorgabeDefaultValue = "5"
        Me.VorgabeTextBox7.VorgabeInfoText = Nothing
        Me.VorgabeTextBox7.VorgabeKey = "Kasse_AdrGrenzBetrag"
        Me.VorgabeTextBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox7.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(58, 117)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(193, 17)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Rückgabe: Gutschein erstellen ab EUR"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox6
        '
        Me.VorgabeTextBox6.Location = New System.Drawing.Point(257, 116)
        Me.VorgabeTextBox6.Name = "VorgabeTextBox6"
        Me.VorgabeTextBox6.Size = New System.Drawing.Size(94, 20)
        Me.VorgabeTextBox6.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox6.TabIndex = 54
        Me.VorgabeTextBox6.VorgabeDefaultValue = "5"
        Me.VorgabeTextBox6.VorgabeInfoText = Nothing
        Me.VorgabeTextBox6.VorgabeKey = "Kasse_GutscheinErstellenGrenze"
        Me.VorgabeTextBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox6.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(92, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 17)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Gutschein ab EUR auszahlen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox5
        '
        Me.VorgabeTextBox5.Location = New System.Drawing.Point(257, 90)
        Me.VorgabeTextBox5.Name = "VorgabeTextBox5"
        Me.VorgabeTextBox5.Size = New System.Drawing.Size(94, 20)
        Me.VorgabeTextBox5.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox5.TabIndex = 52
        Me.VorgabeTextBox5.VorgabeDefaultValue = "5"
        Me.VorgabeTextBox5.VorgabeInfoText = Nothing
        Me.VorgabeTextBox5.VorgabeKey = "Kasse_GutscheinAuszahlungsGrenze"
        Me.VorgabeTextBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox5.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox15
        '
        Me.VorgabeCheckBox15.Location = New System.Drawing.Point(118, 67)
        Me.VorgabeCheckBox15.Name = "VorgabeCheckBox15"
        Me.VorgabeCheckBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox15.Size = New System.Drawing.Size(154, 17)
        Me.VorgabeCheckBox15.TabIndex = 50
        Me.VorgabeCheckBox15.Text = "Verprobung der Kassendaten"
        Me.VorgabeCheckBox15.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox15.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox15.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox15.VorgabeKey = "Kasse_Pruefen"
        Me.VorgabeCheckBox15.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox15.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox14
        '
        Me.VorgabeCheckBox14.Location = New System.Drawing.Point(126, 44)
        Me.VorgabeCheckBox14.Name = "VorgabeCheckBox14"
        Me.VorgabeCheckBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox14.Size = New System.Drawing.Size(146, 17)
        Me.VorgabeCheckBox14.TabIndex = 49
        Me.VorgabeCheckBox14.Text = "VK - Änderungen speichern"
        Me.VorgabeCheckBox14.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox14.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox14.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox14.VorgabeKey = "Kasse_VK_Anpassen"
        Me.VorgabeCheckBox14.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox14.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox13
        '
        Me.VorgabeCheckBox13.Location = New System.Drawing.Point(94, 21)
        Me.VorgabeCheckBox13.Name = "VorgabeCheckBox13"
        Me.VorgabeCheckBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox13.Size = New System.Drawing.Size(178, 17)
        Me.VorgabeCheckBox13.TabIndex = 48
        Me.VorgabeCheckBox13.Text = "Artikel beim Scannen aktualisieren"
        Me.VorgabeCheckBox13.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox13.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox13.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox13.VorgabeKey = "Kasse_ArtikelVKakt"
        Me.VorgabeCheckBox13.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox13.VorgabeTyp = VorgabeType.GlobalValue
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox11)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox9)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox8)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox7)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox5.Location = New System.Drawing.Point(68, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(383, 199)
        Me.GroupBox5.TabIndex = 46
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Optionen Bon"
        '
        'VorgabeCheckBox11
        '
        Me.VorgabeCheckBox11.Location = New System.Drawing.Point(108, 172)
        Me.VorgabeCheckBox11.Name = "VorgabeCheckBox11"
        Me.VorgabeCheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox11.Size = New System.Drawing.Size(163, 17)
        Me.VorgabeCheckBox11.TabIndex = 47
        Me.VorgabeCheckBox11.Text = "Adresse drucken"
        Me.VorgabeCheckBox11.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox11.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox11.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox11.VorgabeKey = "Kasse_Quittung_Adresse"
        Me.VorgabeCheckBox11.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox11.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(123, 88)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(148, 17)
        Me.VorgabeCheckBox5.TabIndex = 46
        Me.VorgabeCheckBox5.Text = "Bon mit Kopie"
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox5.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox5.VorgabeKey = "Kasse_Kopie"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox5.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox9
        '
        Me.VorgabeCheckBox9.Location = New System.Drawing.Point(28, 149)
        Me.VorgabeCheckBox9.Name = "VorgabeCheckBox9"
        Me.VorgabeCheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox9.Size = New System.Drawing.Size(243, 17)
        Me.VorgabeCheckBox9.TabIndex = 45
        Me.VorgabeCheckBox9.Text = "Quittung nach Gutschein drucken"
        Me.VorgabeCheckBox9.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox9.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox9.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox9.VorgabeKey = "Kasse_Gut_Quittung"
        Me.VorgabeCheckBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox9.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(49, 65)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(222, 17)
        Me.VorgabeCheckBox8.TabIndex = 44
        Me.VorgabeCheckBox8.Text = "Bon nach Gutschein drucken"
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox8.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox8.VorgabeKey = "Kasse_Gut_Quittung"
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox8.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(94, 42)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(177, 17)
        Me.VorgabeCheckBox6.TabIndex = 42
        Me.VorgabeCheckBox6.Text = "Parkbeleg anzeigen"
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox6.VorgabeInfoText = "False"
        Me.VorgabeCheckBox6.VorgabeKey = "Kasse_ParkBelegAnzeigen"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox6.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(79, 126)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(192, 17)
        Me.VorgabeCheckBox7.TabIndex = 43
        Me.VorgabeCheckBox7.Text = "PLZ Statistik aktivieren"
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox7.VorgabeInfoText = "False"
        Me.VorgabeCheckBox7.VorgabeKey = "Kasse_PLZ_Statistik"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox7.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(96, 19)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(175, 17)
        Me.VorgabeCheckBox4.TabIndex = 40
        Me.VorgabeCheckBox4.Text = "Immer Bon drucken"
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox4.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox4.VorgabeKey = "Kasse_ImmerQuittungSchreiben"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox4.VorgabeTyp = VorgabeType.LocalValue
        '
        'tabOptionen2
        '
        Me.tabOptionen2.Controls.Add(Me.VorgabeTextBox13)
        Me.tabOptionen2.Controls.Add(Me.Label22)
        Me.tabOptionen2.Controls.Add(Me.Label21)
        Me.tabOptionen2.Controls.Add(Me.VorgabeTextBox12)
        Me.tabOptionen2.Controls.Add(Me.Label20)
        Me.tabOptionen2.Controls.Add(Me.cbxLehrmittelGutscheinMWST)
        Me.tabOptionen2.Controls.Add(Me.Label19)
        Me.tabOptionen2.Controls.Add(Me.cbxKasse_MwstGutschein)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox39)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox38)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox36)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox33)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox32)
        Me.tabOptionen2.Controls.Add(Me.VorgabeTextBox11)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox31)
        Me.tabOptionen2.Controls.Add(Me.chkKasse_AnfangGetrennt)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox30)
        Me.tabOptionen2.Controls.Add(Me.Label18)
        Me.tabOptionen2.Controls.Add(Me.tbxBankdateiVerwendungszweck)
        Me.tabOptionen2.Controls.Add(Me.Label17)
        Me.tabOptionen2.Controls.Add(Me.VorgabeTextBox10)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox29)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox27)
        Me.tabOptionen2.Controls.Add(Me.VorgabeCheckBox26)
        Me.tabOptionen2.Location = New System.Drawing.Point(4, 22)
        Me.tabOptionen2.Name = "tabOptionen2"
        Me.tabOptionen2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOptionen2.Size = New System.Drawing.Size(557, 447)
        Me.tabOptionen2.TabIndex = 6
        Me.tabOptionen2.Text = "Optionen 2"
        Me.tabOptionen2.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Location = New System.Drawing.Point(126, 403)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(187, 17)
        Me.Label21.TabIndex = 94
        Me.Label21.Text = "Kassenanfangsbild"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox12
        '
        Me.VorgabeTextBox12.Location = New System.Drawing.Point(319, 403)
        Me.VorgabeTextBox12.Name = "VorgabeTextBox12"
        Me.VorgabeTextBox12.Size = New System.Drawing.Size(232, 20)
        Me.VorgabeTextBox12.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox12.TabIndex = 93
        Me.VorgabeTextBox12.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox12.VorgabeInfoText = Nothing
        Me.VorgabeTextBox12.VorgabeKey = "Kasse_AnfangsBild"
        Me.VorgabeTextBox12.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox12.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label20
        '
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Location = New System.Drawing.Point(90, 377)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(223, 17)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "Lehrmittelgutscheine ausstellen mit Mwst"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxLehrmittelGutscheinMWST
        '
        Me.cbxLehrmittelGutscheinMWST.FormattingEnabled = True
        Me.cbxLehrmittelGutscheinMWST.Location = New System.Drawing.Point(319, 376)
        Me.cbxLehrmittelGutscheinMWST.Name = "cbxLehrmittelGutscheinMWST"
        Me.cbxLehrmittelGutscheinMWST.Size = New System.Drawing.Size(99, 21)
        Me.cbxLehrmittelGutscheinMWST.TabIndex = 91
        Me.cbxLehrmittelGutscheinMWST.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxLehrmittelGutscheinMWST.VorgabeDefaultValue = Nothing
        Me.cbxLehrmittelGutscheinMWST.VorgabeInfoText = ""
        Me.cbxLehrmittelGutscheinMWST.VorgabeKey = "LehrmittelGutscheinMWST"
        Me.cbxLehrmittelGutscheinMWST.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxLehrmittelGutscheinMWST.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label19
        '
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Location = New System.Drawing.Point(90, 321)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(223, 17)
        Me.Label19.TabIndex = 90
        Me.Label19.Text = "Gutscheine ausstellen mit Mwst"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxKasse_MwstGutschein
        '
        Me.cbxKasse_MwstGutschein.FormattingEnabled = True
        Me.cbxKasse_MwstGutschein.Location = New System.Drawing.Point(319, 320)
        Me.cbxKasse_MwstGutschein.Name = "cbxKasse_MwstGutschein"
        Me.cbxKasse_MwstGutschein.Size = New System.Drawing.Size(99, 21)
        Me.cbxKasse_MwstGutschein.TabIndex = 89
        Me.cbxKasse_MwstGutschein.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxKasse_MwstGutschein.VorgabeDefaultValue = Nothing
        Me.cbxKasse_MwstGutschein.VorgabeInfoText = ""
        Me.cbxKasse_MwstGutschein.VorgabeKey = "Kasse_MwstGutschein"
        Me.cbxKasse_MwstGutschein.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxKasse_MwstGutschein.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox39
        '
        Me.VorgabeCheckBox39.Location = New System.Drawing.Point(105, 297)
        Me.VorgabeCheckBox39.Name = "VorgabeCheckBox39"
        Me.VorgabeCheckBox39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox39.Size = New System.Drawing.Size(231, 17)
        Me.VorgabeCheckBox39.TabIndex = 88
        Me.VorgabeCheckBox39.Text = "Bei Restgutschein neuen GS ausstellen"
        Me.VorgabeCheckBox39.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox39.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox39.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox39.VorgabeKey = "Kasse_NeuerGSBeiRes"
        Me.VorgabeCheckBox39.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox39.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox38
        '
        Me.VorgabeCheckBox38.Location = New System.Drawing.Point(68, 228)
        Me.VorgabeCheckBox38.Name = "VorgabeCheckBox38"
        Me.VorgabeCheckBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox38.Size = New System.Drawing.Size(268, 17)
        Me.VorgabeCheckBox38.TabIndex = 87
        Me.VorgabeCheckBox38.Text = "Lagerbuchungen beim Kassenabschluss prüfen"
        Me.VorgabeCheckBox38.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox38.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox38.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox38.VorgabeKey = "Kasse_BuchungenChecken"
        Me.VorgabeCheckBox38.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox38.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox36
        '
        Me.VorgabeCheckBox36.Location = New System.Drawing.Point(180, 205)
        Me.VorgabeCheckBox36.Name = "VorgabeCheckBox36"
        Me.VorgabeCheckBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox36.Size = New System.Drawing.Size(156, 17)
        Me.VorgabeCheckBox36.TabIndex = 86
        Me.VorgabeCheckBox36.Text = "Kassenstatistik drucken"
        Me.VorgabeCheckBox36.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox36.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox36.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox36.VorgabeKey = "Kasse_StatistikDrucken"
        Me.VorgabeCheckBox36.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox36.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox33
        '
        Me.VorgabeCheckBox33.Location = New System.Drawing.Point(162, 274)
        Me.VorgabeCheckBox33.Name = "VorgabeCheckBox33"
        Me.VorgabeCheckBox33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox33.Size = New System.Drawing.Size(174, 17)
        Me.VorgabeCheckBox33.TabIndex = 85
        Me.VorgabeCheckBox33.Text = "Fachbuchquittung mit ISBN"
        Me.VorgabeCheckBox33.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox33.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox33.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox33.VorgabeKey = "Kasse_FachQuittungMitISBN"
        Me.VorgabeCheckBox33.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox33.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox32
        '
        Me.VorgabeCheckBox32.Location = New System.Drawing.Point(86, 182)
        Me.VorgabeCheckBox32.Name = "VorgabeCheckBox32"
        Me.VorgabeCheckBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox32.Size = New System.Drawing.Size(250, 17)
        Me.VorgabeCheckBox32.TabIndex = 84
        Me.VorgabeCheckBox32.Text = "Kassenanfangsbestand getrennt ausweisen"
        Me.VorgabeCheckBox32.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox32.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox32.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox32.VorgabeKey = "Kasse_AnfangGetrennt"
        Me.VorgabeCheckBox32.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox32.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeTextBox11
        '
        Me.VorgabeTextBox11.Location = New System.Drawing.Point(340, 156)
        Me.VorgabeTextBox11.Name = "VorgabeTextBox11"
        Me.VorgabeTextBox11.Size = New System.Drawing.Size(78, 20)
        Me.VorgabeTextBox11.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox11.TabIndex = 83
        Me.VorgabeTextBox11.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox11.VorgabeInfoText = Nothing
        Me.VorgabeTextBox11.VorgabeKey = "Kasse_AbschlussDatenNummer"
        Me.VorgabeTextBox11.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox11.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox31
        '
        Me.VorgabeCheckBox31.Location = New System.Drawing.Point(90, 159)
        Me.VorgabeCheckBox31.Name = "VorgabeCheckBox31"
        Me.VorgabeCheckBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox31.Size = New System.Drawing.Size(246, 17)
        Me.VorgabeCheckBox31.TabIndex = 82
        Me.VorgabeCheckBox31.Text = "Kassenabschluss speichern / akt. Nummer"
        Me.VorgabeCheckBox31.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox31.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox31.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox31.VorgabeKey = "Kasse_AnfangGetrennt"
        Me.VorgabeCheckBox31.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox31.VorgabeTyp = VorgabeType.GlobalValue
        '
        'chkKasse_AnfangGetrennt
        '
        Me.chkKasse_AnfangGetrennt.Location = New System.Drawing.Point(86, 136)
        Me.chkKasse_AnfangGetrennt.Name = "chkKasse_AnfangGetrennt"
        Me.chkKasse_AnfangGetrennt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkKasse_AnfangGetrennt.Size = New System.Drawing.Size(250, 17)
        Me.chkKasse_AnfangGetrennt.TabIndex = 81
        Me.chkKasse_AnfangGetrennt.Text = "Kassenanfangsbestand getrennt ausweisen"
        Me.chkKasse_AnfangGetrennt.UseVisualStyleBackColor = True
        Me.chkKasse_AnfangGetrennt.VorgabeDefaultValue = "False"
        Me.chkKasse_AnfangGetrennt.VorgabeInfoText = Nothing
        Me.chkKasse_AnfangGetrennt.VorgabeKey = "Kasse_AnfangGetrennt"
        Me.chkKasse_AnfangGetrennt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.chkKasse_AnfangGetrennt.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox30
        '
        Me.VorgabeCheckBox30.Location = New System.Drawing.Point(96, 113)
        Me.VorgabeCheckBox30.Name = "VorgabeCheckBox30"
        Me.VorgabeCheckBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox30.Size = New System.Drawing.Size(240, 17)
        Me.VorgabeCheckBox30.TabIndex = 80
        Me.VorgabeCheckBox30.Text = "Tagesstatistik: Vergleich Tag letztes Jahr "
        Me.VorgabeCheckBox30.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox30.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox30.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox30.VorgabeKey = "Kasse_Statistik_Vergleich_Jahr"
        Me.VorgabeCheckBox30.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox30.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label18
        '
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Location = New System.Drawing.Point(126, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(187, 17)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Verwendungszweck DTAUS"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxBankdateiVerwendungszweck
        '
        Me.tbxBankdateiVerwendungszweck.Location = New System.Drawing.Point(319, 87)
        Me.tbxBankdateiVerwendungszweck.Name = "tbxBankdateiVerwendungszweck"
        Me.tbxBankdateiVerwendungszweck.Size = New System.Drawing.Size(232, 20)
        Me.tbxBankdateiVerwendungszweck.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxBankdateiVerwendungszweck.TabIndex = 78
        Me.tbxBankdateiVerwendungszweck.VorgabeDefaultValue = Nothing
        Me.tbxBankdateiVerwendungszweck.VorgabeInfoText = Nothing
        Me.tbxBankdateiVerwendungszweck.VorgabeKey = "BankdateiVerwendungszweck"
        Me.tbxBankdateiVerwendungszweck.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.tbxBankdateiVerwendungszweck.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label17
        '
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Location = New System.Drawing.Point(383, 248)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(56, 17)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "Tage"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox10
        '
        Me.VorgabeTextBox10.Location = New System.Drawing.Point(340, 247)
        Me.VorgabeTextBox10.Name = "VorgabeTextBox10"
        Me.VorgabeTextBox10.Size = New System.Drawing.Size(37, 20)
        Me.VorgabeTextBox10.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox10.TabIndex = 76
        Me.VorgabeTextBox10.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox10.VorgabeInfoText = Nothing
        Me.VorgabeTextBox10.VorgabeKey = "Adressen_AbholfachÜberfälligTage"
        Me.VorgabeTextBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox10.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox29
        '
        Me.VorgabeCheckBox29.Location = New System.Drawing.Point(66, 251)
        Me.VorgabeCheckBox29.Name = "VorgabeCheckBox29"
        Me.VorgabeCheckBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox29.Size = New System.Drawing.Size(270, 17)
        Me.VorgabeCheckBox29.TabIndex = 75
        Me.VorgabeCheckBox29.Text = "Nach Abschluss Abholfach checken / überfällig"
        Me.VorgabeCheckBox29.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox29.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox29.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox29.VorgabeKey = "Kasse_NachAbschlussAbholfachChecken"
        Me.VorgabeCheckBox29.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox29.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox27
        '
        Me.VorgabeCheckBox27.Location = New System.Drawing.Point(22, 64)
        Me.VorgabeCheckBox27.Name = "VorgabeCheckBox27"
        Me.VorgabeCheckBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox27.Size = New System.Drawing.Size(314, 17)
        Me.VorgabeCheckBox27.TabIndex = 74
        Me.VorgabeCheckBox27.Text = "Pfeil für Kassenumsatz im Vergleich zum Vorjahr anzeigen"
        Me.VorgabeCheckBox27.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox27.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox27.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox27.VorgabeKey = "Kasse_UmsatzPfeilAnzeigen"
        Me.VorgabeCheckBox27.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox27.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox26
        '
        Me.VorgabeCheckBox26.Location = New System.Drawing.Point(89, 41)
        Me.VorgabeCheckBox26.Name = "VorgabeCheckBox26"
        Me.VorgabeCheckBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox26.Size = New System.Drawing.Size(247, 17)
        Me.VorgabeCheckBox26.TabIndex = 73
        Me.VorgabeCheckBox26.Text = "Hinweis Kassenvortrag <> Anfangsbestand"
        Me.VorgabeCheckBox26.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox26.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox26.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox26.VorgabeKey = "VorTag_Kassenvortrag"
        Me.VorgabeCheckBox26.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox26.VorgabeTyp = VorgabeType.GlobalValue
        '
        'tabBon
        '
        Me.tabBon.Controls.Add(Me.GroupBox3)
        Me.tabBon.Controls.Add(Me.grpQuittungsVorgabe)
        Me.tabBon.Location = New System.Drawing.Point(4, 22)
        Me.tabBon.Name = "tabBon"
        Me.tabBon.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBon.Size = New System.Drawing.Size(557, 447)
        Me.tabBon.TabIndex = 4
        Me.tabBon.Text = "Bon"
        Me.tabBon.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.VorgabeStandardTextBox3)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.VorgabeTextBox3)
        Me.GroupBox3.Controls.Add(Me.VorgabeStandardTextBox1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.VorgabeStandardTextBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(109, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(339, 356)
        Me.GroupBox3.TabIndex = 44
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bild / Texte / Kopf"
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(38, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "Bon Kopf"
        '
        'VorgabeStandardTextBox3
        '
        Me.VorgabeStandardTextBox3.Location = New System.Drawing.Point(41, 276)
        Me.VorgabeStandardTextBox3.Multiline = True
        Me.VorgabeStandardTextBox3.Name = "VorgabeStandardTextBox3"
        Me.VorgabeStandardTextBox3.Size = New System.Drawing.Size(264, 74)
        Me.VorgabeStandardTextBox3.EvrovanDataBoundProzentBox = False
        Me.VorgabeStandardTextBox3.EvrovanFormatEnabled = False
        Me.VorgabeStandardTextBox3.EvrovanFormatString = "#,##0.00"
        Me.VorgabeStandardTextBox3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VorgabeStandardTextBox3.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorgabeStandardTextBox3.EvrovanOnFocusTextSelected = False
        Me.VorgabeStandardTextBox3.EvrovanProzentAusgabeAktivieren = False
        Me.VorgabeStandardTextBox3.EvrovanProzentText = "0,00000"
        Me.VorgabeStandardTextBox3.EvrovanWinContextMenuEnabled = True
        Me.VorgabeStandardTextBox3.TabIndex = 53
        Me.VorgabeStandardTextBox3.VorgabeDefaultValue = Nothing
        Me.VorgabeStandardTextBox3.VorgabeInfoText = Nothing
        Me.VorgabeStandardTextBox3.VorgabeKey = "Kasse_Lastschrifttext"
        Me.VorgabeStandardTextBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.VorgabeStandardTextBox3.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(38, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(169, 17)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Speicherort Bild (*.wmf, *.bmp)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox3
        '
        Me.VorgabeTextBox3.Location = New System.Drawing.Point(41, 36)
        Me.VorgabeTextBox3.Name = "VorgabeTextBox3"
        Me.VorgabeTextBox3.Size = New System.Drawing.Size(264, 20)
        Me.VorgabeTextBox3.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox3.TabIndex = 51
        Me.VorgabeTextBox3.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox3.VorgabeInfoText = Nothing
        Me.VorgabeTextBox3.VorgabeKey = "BerichtKasseKopfDatei"
        Me.VorgabeTextBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox3.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeStandardTextBox1
        '
        Me.VorgabeStandardTextBox1.Location = New System.Drawing.Point(41, 95)
        Me.VorgabeStandardTextBox1.Multiline = True
        Me.VorgabeStandardTextBox1.Name = "VorgabeStandardTextBox1"
        Me.VorgabeStandardTextBox1.Size = New System.Drawing.Size(264, 69)
        Me.VorgabeStandardTextBox1.EvrovanDataBoundProzentBox = False
        Me.VorgabeStandardTextBox1.EvrovanFormatEnabled = False
        Me.VorgabeStandardTextBox1.EvrovanFormatString = "#,##0.00"
        Me.VorgabeStandardTextBox1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VorgabeStandardTextBox1.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorgabeStandardTextBox1.EvrovanOnFocusTextSelected = False
        Me.VorgabeStandardTextBox1.EvrovanProzentAusgabeAktivieren = False
        Me.VorgabeStandardTextBox1.EvrovanProzentText = "0,00000"
        Me.VorgabeStandardTextBox1.EvrovanWinContextMenuEnabled = True
        Me.VorgabeStandardTextBox1.TabIndex = 30
        Me.VorgabeStandardTextBox1.VorgabeDefaultValue = Nothing
        Me.VorgabeStandardTextBox1.VorgabeInfoText = Nothing
        Me.VorgabeStandardTextBox1.VorgabeKey = "Kasse_Quittungstext"
        Me.VorgabeStandardTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.VorgabeStandardTextBox1.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(38, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Quittung"
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(38, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Lastschrift"
        '
        'VorgabeStandardTextBox2
        '
        Me.VorgabeStandardTextBox2.Location = New System.Drawing.Point(41, 192)
        Me.VorgabeStandardTextBox2.Multiline = True
        Me.VorgabeStandardTextBox2.Name = "VorgabeStandardTextBox2"
        Me.VorgabeStandardTextBox2.Size = New System.Drawing.Size(264, 52)
        Me.VorgabeStandardTextBox2.EvrovanDataBoundProzentBox = False
        Me.VorgabeStandardTextBox2.EvrovanFormatEnabled = False
        Me.VorgabeStandardTextBox2.EvrovanFormatString = "#,##0.00"
        Me.VorgabeStandardTextBox2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VorgabeStandardTextBox2.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorgabeStandardTextBox2.EvrovanOnFocusTextSelected = False
        Me.VorgabeStandardTextBox2.EvrovanProzentAusgabeAktivieren = False
        Me.VorgabeStandardTextBox2.EvrovanProzentText = "0,00000"
        Me.VorgabeStandardTextBox2.EvrovanWinContextMenuEnabled = True
        Me.VorgabeStandardTextBox2.TabIndex = 32
        Me.VorgabeStandardTextBox2.VorgabeDefaultValue = Nothing
        Me.VorgabeStandardTextBox2.VorgabeInfoText = Nothing
        Me.VorgabeStandardTextBox2.VorgabeKey = "Kasse_Lastschrifttext"
        Me.VorgabeStandardTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.VorgabeStandardTextBox2.VorgabeTyp = VorgabeType.GlobalValue
        '
        'grpQuittungsVorgabe
        '
        Me.grpQuittungsVorgabe.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpQuittungsVorgabe.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpQuittungsVorgabe.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpQuittungsVorgabe.Location = New System.Drawing.Point(109, 16)
        Me.grpQuittungsVorgabe.Name = "grpQuittungsVorgabe"
        Me.grpQuittungsVorgabe.Size = New System.Drawing.Size(339, 47)
        Me.grpQuittungsVorgabe.TabIndex = 35
        Me.grpQuittungsVorgabe.TabStop = False
        Me.grpQuittungsVorgabe.Text = "Standard Quittung"
        Me.grpQuittungsVorgabe.VorgabeDefaultValue = "1"
        Me.grpQuittungsVorgabe.VorgabeInfoText = Nothing
        Me.grpQuittungsVorgabe.VorgabeKey = "Kasse_DefaultBeleg"
        Me.grpQuittungsVorgabe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.grpQuittungsVorgabe.VorgabeSelectedValue = -1
        Me.grpQuittungsVorgabe.VorgabeTyp = VorgabeType.GlobalValue
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(254, 19)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(52, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 5
        Me.EvrovanRadioButton3.TabIndex = 5
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "Keine"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(123, 19)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(81, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton2.TabIndex = 4
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "A4 Quittung"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(41, 19)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(65, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton1.TabIndex = 3
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "Quittung"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'tabBontechnik
        '
        Me.tabBontechnik.Controls.Add(Me.Label6)
        Me.tabBontechnik.Controls.Add(Me.VorgabeTextBox2)
        Me.tabBontechnik.Controls.Add(Me.GroupBox4)
        Me.tabBontechnik.Controls.Add(Me.GroupBox2)
        Me.tabBontechnik.Controls.Add(Me.GroupBox1)
        Me.tabBontechnik.Location = New System.Drawing.Point(4, 22)
        Me.tabBontechnik.Name = "tabBontechnik"
        Me.tabBontechnik.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBontechnik.Size = New System.Drawing.Size(557, 447)
        Me.tabBontechnik.TabIndex = 5
        Me.tabBontechnik.Text = "Externe Hardware (Anschluß / Technik)"
        Me.tabBontechnik.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(152, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 17)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Terminalnummer"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(264, 17)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(46, 20)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox2.TabIndex = 49
        Me.VorgabeTextBox2.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox2.VorgabeInfoText = Nothing
        Me.VorgabeTextBox2.VorgabeKey = "TerminalNummer"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox2.VorgabeTyp = VorgabeType.LocalValue
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.cbxDisplayTyp)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.VorgabeTextBox4)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.cbxDisplayAn)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.tbxKasseAuf1)
        Me.GroupBox4.Controls.Add(Me.tbxKasseAuf2)
        Me.GroupBox4.Controls.Add(Me.cbxSchubladeAn)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox4.Location = New System.Drawing.Point(74, 198)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(374, 243)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Optionen / Schublade / Display"
        '
        'Label16
        '
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(34, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(123, 17)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Display -Typ"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxDisplayTyp
        '
        Me.cbxDisplayTyp.FormattingEnabled = True
        Me.cbxDisplayTyp.Location = New System.Drawing.Point(163, 163)
        Me.cbxDisplayTyp.Name = "cbxDisplayTyp"
        Me.cbxDisplayTyp.Size = New System.Drawing.Size(178, 21)
        Me.cbxDisplayTyp.TabIndex = 53
        Me.cbxDisplayTyp.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxDisplayTyp.VorgabeDefaultValue = Nothing
        Me.cbxDisplayTyp.VorgabeInfoText = ""
        Me.cbxDisplayTyp.VorgabeKey = "Kasse_DisplayTyp"
        Me.cbxDisplayTyp.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxDisplayTyp.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(-3, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 17)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Display Text"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox4
        '
        Me.VorgabeTextBox4.Location = New System.Drawing.Point(163, 217)
        Me.VorgabeTextBox4.Name = "VorgabeTextBox4"
        Me.VorgabeTextBox4.Size = New System.Drawing.Size(178, 20)
        Me.VorgabeTextBox4.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox4.TabIndex = 51
        Me.VorgabeTextBox4.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox4.VorgabeInfoText = Nothing
        Me.VorgabeTextBox4.VorgabeKey = "Kasse_DisplayText"
        Me.VorgabeTextBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeTextBox4.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(34, 191)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 17)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Display an"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxDisplayAn
        '
        Me.cbxDisplayAn.FormattingEnabled = True
        Me.cbxDisplayAn.Location = New System.Drawing.Point(163, 190)
        Me.cbxDisplayAn.Name = "cbxDisplayAn"
        Me.cbxDisplayAn.Size = New System.Drawing.Size(98, 21)
        Me.cbxDisplayAn.TabIndex = 49
        Me.cbxDisplayAn.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxDisplayAn.VorgabeDefaultValue = Nothing
        Me.cbxDisplayAn.VorgabeInfoText = ""
        Me.cbxDisplayAn.VorgabeKey = "Kasse_DisplayAn"
        Me.cbxDisplayAn.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxDisplayAn.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(-3, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 17)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Schublade per Batch öffnen"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(163, 120)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(178, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 47
        Me.VorgabeTextBox1.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox1.VorgabeInfoText = Nothing
        Me.VorgabeTextBox1.VorgabeKey = "KasseÖffnenAufruf"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.VorgabeTextBox1.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(34, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 17)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Schublade an"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(34, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 17)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Schublade auf (ASC)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxKasseAuf1
        '
        Me.tbxKasseAuf1.Location = New System.Drawing.Point(163, 93)
        Me.tbxKasseAuf1.Name = "tbxKasseAuf1"
        Me.tbxKasseAuf1.Size = New System.Drawing.Size(46, 20)
        Me.tbxKasseAuf1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxKasseAuf1.TabIndex = 44
        Me.tbxKasseAuf1.VorgabeDefaultValue = Nothing
        Me.tbxKasseAuf1.VorgabeInfoText = Nothing
        Me.tbxKasseAuf1.VorgabeKey = "KasseAuf1"
        Me.tbxKasseAuf1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.tbxKasseAuf1.VorgabeTyp = VorgabeType.LocalValue
        '
        'tbxKasseAuf2
        '
        Me.tbxKasseAuf2.Location = New System.Drawing.Point(215, 93)
        Me.tbxKasseAuf2.Name = "tbxKasseAuf2"
        Me.tbxKasseAuf2.Size = New System.Drawing.Size(46, 20)
        Me.tbxKasseAuf2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxKasseAuf2.TabIndex = 43
        Me.tbxKasseAuf2.VorgabeDefaultValue = Nothing
        Me.tbxKasseAuf2.VorgabeInfoText = Nothing
        Me.tbxKasseAuf2.VorgabeKey = "KasseAuf2"
        Me.tbxKasseAuf2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.tbxKasseAuf2.VorgabeTyp = VorgabeType.LocalValue
        '
        'cbxSchubladeAn
        '
        Me.cbxSchubladeAn.FormattingEnabled = True
        Me.cbxSchubladeAn.Location = New System.Drawing.Point(163, 66)
        Me.cbxSchubladeAn.Name = "cbxSchubladeAn"
        Me.cbxSchubladeAn.Size = New System.Drawing.Size(98, 21)
        Me.cbxSchubladeAn.TabIndex = 42
        Me.cbxSchubladeAn.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxSchubladeAn.VorgabeDefaultValue = Nothing
        Me.cbxSchubladeAn.VorgabeInfoText = ""
        Me.cbxSchubladeAn.VorgabeKey = "Kasse_SchubladeAn"
        Me.cbxSchubladeAn.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxSchubladeAn.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(17, 19)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(159, 17)
        Me.VorgabeCheckBox3.TabIndex = 0
        Me.VorgabeCheckBox3.Text = "Bon-Drucker schneidet"
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "Kasse_DruckerSchneidet"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.VorgabeCheckBox3.VorgabeTyp = VorgabeType.LocalValue
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbxQuittungsArt)
        Me.GroupBox2.Location = New System.Drawing.Point(74, 142)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(374, 50)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Drucken über installierten Treiber"
        '
        'cbxQuittungsArt
        '
        Me.cbxQuittungsArt.FormattingEnabled = True
        Me.cbxQuittungsArt.Location = New System.Drawing.Point(41, 19)
        Me.cbxQuittungsArt.Name = "cbxQuittungsArt"
        Me.cbxQuittungsArt.Size = New System.Drawing.Size(300, 21)
        Me.cbxQuittungsArt.TabIndex = 38
        Me.cbxQuittungsArt.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxQuittungsArt.VorgabeDefaultValue = Nothing
        Me.cbxQuittungsArt.VorgabeInfoText = "Bon (40 Zeichen)"
        Me.cbxQuittungsArt.VorgabeKey = "Kasse_QuittungsArt"
        Me.cbxQuittungsArt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.cbxQuittungsArt.VorgabeTyp = VorgabeType.GlobalValue
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxDruckerAnSchnittstelle)
        Me.GroupBox1.Controls.Add(Me.chkKopfImmerGleichDrucken)
        Me.GroupBox1.Controls.Add(Me.cbxDirektDruckenZeichen)
        Me.GroupBox1.Controls.Add(Me.chkDirektDrucken)
        Me.GroupBox1.Location = New System.Drawing.Point(74, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(374, 72)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Direktdruck über Schnittstelle"
        '
        'cbxDruckerAnSchnittstelle
        '
        Me.cbxDruckerAnSchnittstelle.FormattingEnabled = True
        Me.cbxDruckerAnSchnittstelle.Location = New System.Drawing.Point(34, 45)
        Me.cbxDruckerAnSchnittstelle.Name = "cbxDruckerAnSchnittstelle"
        Me.cbxDruckerAnSchnittstelle.Size = New System.Drawing.Size(98, 21)
        Me.cbxDruckerAnSchnittstelle.TabIndex = 55
        Me.cbxDruckerAnSchnittstelle.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxDruckerAnSchnittstelle.VorgabeDefaultValue = Nothing
        Me.cbxDruckerAnSchnittstelle.VorgabeInfoText = ""
        Me.cbxDruckerAnSchnittstelle.VorgabeKey = "Kasse_DruckerAnSchnittstelle"
        Me.cbxDruckerAnSchnittstelle.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxDruckerAnSchnittstelle.VorgabeTyp = VorgabeType.LocalValue
        '
        'chkKopfImmerGleichDrucken
        '
        Me.chkKopfImmerGleichDrucken.Location = New System.Drawing.Point(163, 22)
        Me.chkKopfImmerGleichDrucken.Name = "chkKopfImmerGleichDrucken"
        Me.chkKopfImmerGleichDrucken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkKopfImmerGleichDrucken.Size = New System.Drawing.Size(178, 17)
        Me.chkKopfImmerGleichDrucken.TabIndex = 40
        Me.chkKopfImmerGleichDrucken.Text = "Kopf immer gleich drucken"
        Me.chkKopfImmerGleichDrucken.UseVisualStyleBackColor = True
        Me.chkKopfImmerGleichDrucken.VorgabeDefaultValue = "False"
        Me.chkKopfImmerGleichDrucken.VorgabeInfoText = Nothing
        Me.chkKopfImmerGleichDrucken.VorgabeKey = "Kasse_direktDruckenTeil"
        Me.chkKopfImmerGleichDrucken.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.chkKopfImmerGleichDrucken.VorgabeTyp = VorgabeType.LocalValue
        '
        'cbxDirektDruckenZeichen
        '
        Me.cbxDirektDruckenZeichen.FormattingEnabled = True
        Me.cbxDirektDruckenZeichen.Location = New System.Drawing.Point(190, 45)
        Me.cbxDirektDruckenZeichen.Name = "cbxDirektDruckenZeichen"
        Me.cbxDirektDruckenZeichen.Size = New System.Drawing.Size(151, 21)
        Me.cbxDirektDruckenZeichen.TabIndex = 41
        Me.cbxDirektDruckenZeichen.VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
        Me.cbxDirektDruckenZeichen.VorgabeDefaultValue = Nothing
        Me.cbxDirektDruckenZeichen.VorgabeInfoText = ""
        Me.cbxDirektDruckenZeichen.VorgabeKey = "DirektBon39Zeichen"
        Me.cbxDirektDruckenZeichen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.cbxDirektDruckenZeichen.VorgabeTyp = VorgabeType.LocalValue
        '
        'chkDirektDrucken
        '
        Me.chkDirektDrucken.Location = New System.Drawing.Point(17, 22)
        Me.chkDirektDrucken.Name = "chkDirektDrucken"
        Me.chkDirektDrucken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDirektDrucken.Size = New System.Drawing.Size(115, 17)
        Me.chkDirektDrucken.TabIndex = 39
        Me.chkDirektDrucken.Text = "Direkt drucken"
        Me.chkDirektDrucken.UseVisualStyleBackColor = True
        Me.chkDirektDrucken.VorgabeDefaultValue = "False"
        Me.chkDirektDrucken.VorgabeInfoText = Nothing
        Me.chkDirektDrucken.VorgabeKey = "Kasse_direktDrucken"
        Me.chkDirektDrucken.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.MandantenEinstellungen
        Me.chkDirektDrucken.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label22
        '
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Location = New System.Drawing.Point(41, 350)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(272, 17)
        Me.Label22.TabIndex = 96
        Me.Label22.Text = "Standard Gutscheinbetrag für neuen Gutschein"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label22, "Wenn an der Kasse ein Gutschein erstellt wird, wird der hier eingestellte Betrag " & _
                "vorgegeben")
        '
        'VorgabeTextBox13
        '
        Me.VorgabeTextBox13.Location = New System.Drawing.Point(319, 350)
        Me.VorgabeTextBox13.Name = "VorgabeTextBox13"
        Me.VorgabeTextBox13.Size = New System.Drawing.Size(99, 20)
        Me.VorgabeTextBox13.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox13.TabIndex = 97
        Me.VorgabeTextBox13.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox13.VorgabeInfoText = Nothing
        Me.VorgabeTextBox13.VorgabeKey = "Kasse_Gutschein_StandardBetrag"
        Me.VorgabeTextBox13.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.VorgabeTextBox13.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(121, 20)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(206, 17)
        Me.VorgabeCheckBox1.TabIndex = 73
        Me.VorgabeCheckBox1.Text = "Artikelvorschau (Suche) anzeigen"
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "Kasse_ArtikelVorschau_Anzeigen"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Default
        Me.VorgabeCheckBox1.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Kasse_Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(579, 507)
        Me.Controls.Add(Me.tabEinstellungen)
        Me.Name = "Kasse_Einstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 1
        Me.Text = "Kasse (Laden)"
        Me.tabEinstellungen.ResumeLayout(False)
        Me.tabTerminals.ResumeLayout(False)
        Me.tabTerminals.PerformLayout()
        CType(Me.bnavKasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnavKasse.ResumeLayout(False)
        Me.bnavKasse.PerformLayout()
        CType(Me.grdKassen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBedienung.ResumeLayout(False)
        Me.tabBedienung.PerformLayout()
        Me.tabOptionen.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.tabOptionen2.ResumeLayout(False)
        Me.tabOptionen2.PerformLayout()
        Me.tabBon.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpQuittungsVorgabe.ResumeLayout(False)
        Me.grpQuittungsVorgabe.PerformLayout()
        Me.tabBontechnik.ResumeLayout(False)
        Me.tabBontechnik.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
