<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelStapelBearbeiten
    '''<summary>
    '''Erforderliche Designervariable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    '''<summary>
    '''Bereinigen aller verwendeten Ressourcen.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '''<summary>
    '''Erforderliche Methode für die Designerunterstützung.
    '''Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelStapelBearbeiten))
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
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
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
        Dim EvrovanDataGridViewDefaultColumn61 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grp = New System.Windows.Forms.GroupBox()
        Me.grpOptionenPreis_EkMulti = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton()
        Me.grpOptionenPreis_VK = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.grpOptionenPreis_EK = New Quatero.Controls.EvrovanGroupBox()
        Me.chkVkAnpassen = New Quatero.Controls.EvrovanRadioButton()
        Me.chkMultiAnpassen = New Quatero.Controls.EvrovanRadioButton()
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
        Me.grp.SuspendLayout()
        Me.grpOptionenPreis_EkMulti.SuspendLayout()
        Me.grpOptionenPreis_VK.SuspendLayout()
        Me.grpOptionenPreis_EK.SuspendLayout()
        CType(Me.bNavData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavData.SuspendLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSelektion.SuspendLayout()
        CType(Me.bsData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp
        '
        Me.grp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp.Controls.Add(Me.grpOptionenPreis_EkMulti)
        Me.grp.Controls.Add(Me.grpOptionenPreis_VK)
        Me.grp.Controls.Add(Me.grpOptionenPreis_EK)
        Me.grp.Controls.Add(Me.bNavData)
        Me.grp.Controls.Add(Me.grdTabelle)
        Me.grp.Controls.Add(Me.grpSelektion)
        Me.grp.Location = New System.Drawing.Point(12, 2)
        Me.grp.Name = "grp"
        Me.grp.Size = New System.Drawing.Size(1234, 543)
        Me.grp.TabIndex = 0
        Me.grp.TabStop = False
        Me.grp.Text = "Stapelbearbeitung"
        '
        'grpOptionenPreis_EkMulti
        '
        Me.grpOptionenPreis_EkMulti.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpOptionenPreis_EkMulti.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpOptionenPreis_EkMulti.Location = New System.Drawing.Point(963, 19)
        Me.grpOptionenPreis_EkMulti.Name = "grpOptionenPreis_EkMulti"
        Me.grpOptionenPreis_EkMulti.Size = New System.Drawing.Size(258, 49)
        Me.grpOptionenPreis_EkMulti.EvrovanScalingEnabled = True
        Me.grpOptionenPreis_EkMulti.TabIndex = 21
        Me.grpOptionenPreis_EkMulti.TabStop = False
        Me.grpOptionenPreis_EkMulti.Text = "Bei Ek-Multi-Änderung ..."
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(129, 21)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(117, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton3.TabIndex = 19
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "VK anpassen"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(6, 21)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(117, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton4.TabIndex = 18
        Me.EvrovanRadioButton4.TabStop = True
        Me.EvrovanRadioButton4.Text = "EK anpassen"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'grpOptionenPreis_VK
        '
        Me.grpOptionenPreis_VK.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpOptionenPreis_VK.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpOptionenPreis_VK.Location = New System.Drawing.Point(698, 74)
        Me.grpOptionenPreis_VK.Name = "grpOptionenPreis_VK"
        Me.grpOptionenPreis_VK.Size = New System.Drawing.Size(259, 61)
        Me.grpOptionenPreis_VK.EvrovanScalingEnabled = True
        Me.grpOptionenPreis_VK.TabIndex = 21
        Me.grpOptionenPreis_VK.TabStop = False
        Me.grpOptionenPreis_VK.Text = "Bei VK-Änderung ..."
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(130, 23)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(117, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton1.TabIndex = 19
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "EK anpassen"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(7, 26)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(117, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 18
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "Multi anpassen"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'grpOptionenPreis_EK
        '
        Me.grpOptionenPreis_EK.Controls.Add(Me.chkVkAnpassen)
        Me.grpOptionenPreis_EK.Controls.Add(Me.chkMultiAnpassen)
        Me.grpOptionenPreis_EK.Location = New System.Drawing.Point(698, 19)
        Me.grpOptionenPreis_EK.Name = "grpOptionenPreis_EK"
        Me.grpOptionenPreis_EK.Size = New System.Drawing.Size(259, 49)
        Me.grpOptionenPreis_EK.EvrovanScalingEnabled = True
        Me.grpOptionenPreis_EK.TabIndex = 20
        Me.grpOptionenPreis_EK.TabStop = False
        Me.grpOptionenPreis_EK.Text = "Bei Ek-Änderung ..."
        '
        'chkVkAnpassen
        '
        Me.chkVkAnpassen.Location = New System.Drawing.Point(129, 21)
        Me.chkVkAnpassen.Name = "chkVkAnpassen"
        Me.chkVkAnpassen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkVkAnpassen.Size = New System.Drawing.Size(117, 17)
        Me.chkVkAnpassen.EvrovanRadionButtonValue = 2
        Me.chkVkAnpassen.TabIndex = 19
        Me.chkVkAnpassen.TabStop = True
        Me.chkVkAnpassen.Text = "VK anpassen"
        Me.chkVkAnpassen.UseVisualStyleBackColor = True
        '
        'chkMultiAnpassen
        '
        Me.chkMultiAnpassen.Location = New System.Drawing.Point(7, 21)
        Me.chkMultiAnpassen.Name = "chkMultiAnpassen"
        Me.chkMultiAnpassen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMultiAnpassen.Size = New System.Drawing.Size(117, 17)
        Me.chkMultiAnpassen.EvrovanRadionButtonValue = 1
        Me.chkMultiAnpassen.TabIndex = 18
        Me.chkMultiAnpassen.TabStop = True
        Me.chkMultiAnpassen.Text = "Multi anpassen"
        Me.chkMultiAnpassen.UseVisualStyleBackColor = True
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
        Me.bNavData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren, Me.LblGesamtCount, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.btnSpeichern})
        Me.bNavData.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavData.Location = New System.Drawing.Point(15, 515)
        Me.bNavData.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bNavData.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bNavData.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bNavData.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bNavData.Name = "bNavData"
        Me.bNavData.PositionItem = Me.BindingNavigatorPositionItem
        Me.bNavData.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavData.Size = New System.Drawing.Size(1208, 25)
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
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Vorherige verschieben"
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
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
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
        'btnSpeichern
        '
        Me.btnSpeichern.Image = CType(resources.GetObject("btnSpeichern.Image"), System.Drawing.Image)
        Me.btnSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(79, 22)
        Me.btnSpeichern.EvrovanImageKey = "Speichern"
        Me.btnSpeichern.Text = "Speichern"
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
        Me.grdTabelle.Location = New System.Drawing.Point(15, 141)
        Me.grdTabelle.Name = "grdTabelle"
        Me.grdTabelle.RowHeadersVisible = False
        Me.grdTabelle.RowHeadersWidth = 44
        Me.grdTabelle.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdTabelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTabelle.ShowCellToolTips = False
        Me.grdTabelle.Size = New System.Drawing.Size(1206, 371)
        Me.grdTabelle.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "ID"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn16.Width = 60
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn17.Width = 55
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Markiert"
        EvrovanDataGridViewDefaultColumn18.Width = 52
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "Gruppe"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn20.Width = 73
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "SuchName"
        EvrovanDataGridViewDefaultColumn21.Width = 133
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Anrede"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn22.Width = 50
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Name1"
        EvrovanDataGridViewDefaultColumn23.Width = 160
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Name2"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn24.Width = 170
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Straße"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn25.Width = 147
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Land"
        EvrovanDataGridViewDefaultColumn26.Visible = False
        EvrovanDataGridViewDefaultColumn26.Width = 36
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn27.Width = 44
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "Ort"
        EvrovanDataGridViewDefaultColumn28.Width = 135
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "Telefon"
        EvrovanDataGridViewDefaultColumn29.Visible = False
        EvrovanDataGridViewDefaultColumn29.Width = 98
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "Fax"
        EvrovanDataGridViewDefaultColumn30.Visible = False
        EvrovanDataGridViewDefaultColumn30.Width = 97
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "eMail"
        EvrovanDataGridViewDefaultColumn31.Visible = False
        EvrovanDataGridViewDefaultColumn31.Width = 155
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "Handy"
        EvrovanDataGridViewDefaultColumn32.Visible = False
        EvrovanDataGridViewDefaultColumn32.Width = 104
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "Anlagedatum"
        EvrovanDataGridViewDefaultColumn33.Visible = False
        EvrovanDataGridViewDefaultColumn33.Width = 85
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "BankName"
        EvrovanDataGridViewDefaultColumn34.Visible = False
        EvrovanDataGridViewDefaultColumn34.Width = 154
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "BLZ"
        EvrovanDataGridViewDefaultColumn35.Visible = False
        EvrovanDataGridViewDefaultColumn35.Width = 69
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "BankKontoNummer"
        EvrovanDataGridViewDefaultColumn36.Visible = False
        EvrovanDataGridViewDefaultColumn36.Width = 106
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "KontoInhaber"
        EvrovanDataGridViewDefaultColumn37.Visible = False
        EvrovanDataGridViewDefaultColumn37.Width = 96
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "Bankeinzug"
        EvrovanDataGridViewDefaultColumn38.Visible = False
        EvrovanDataGridViewDefaultColumn38.Width = 72
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "Zahlungsfrist"
        EvrovanDataGridViewDefaultColumn39.Visible = False
        EvrovanDataGridViewDefaultColumn39.Width = 134
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "Skontofrist"
        EvrovanDataGridViewDefaultColumn40.Visible = False
        EvrovanDataGridViewDefaultColumn40.Width = 114
        EvrovanDataGridViewDefaultColumn41.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn41.Name = "Skonto"
        EvrovanDataGridViewDefaultColumn41.Visible = False
        EvrovanDataGridViewDefaultColumn41.Width = 122
        EvrovanDataGridViewDefaultColumn42.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn42.Name = "Rabatt"
        EvrovanDataGridViewDefaultColumn42.Visible = False
        EvrovanDataGridViewDefaultColumn42.Width = 96
        EvrovanDataGridViewDefaultColumn43.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn43.Name = "Briefanrede"
        EvrovanDataGridViewDefaultColumn43.Visible = False
        EvrovanDataGridViewDefaultColumn43.Width = 181
        EvrovanDataGridViewDefaultColumn44.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn44.Name = "zuHänden"
        EvrovanDataGridViewDefaultColumn44.Visible = False
        EvrovanDataGridViewDefaultColumn44.Width = 132
        EvrovanDataGridViewDefaultColumn45.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn45.Name = "Bonität"
        EvrovanDataGridViewDefaultColumn45.Visible = False
        EvrovanDataGridViewDefaultColumn45.Width = 74
        EvrovanDataGridViewDefaultColumn46.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn46.Name = "FiBuKontonummer"
        EvrovanDataGridViewDefaultColumn46.Visible = False
        EvrovanDataGridViewDefaultColumn46.Width = 103
        EvrovanDataGridViewDefaultColumn47.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn47.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn47.Visible = False
        EvrovanDataGridViewDefaultColumn48.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn48.Name = "UserDef1"
        EvrovanDataGridViewDefaultColumn48.Visible = False
        EvrovanDataGridViewDefaultColumn49.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn49.Name = "UserDef2"
        EvrovanDataGridViewDefaultColumn49.Visible = False
        EvrovanDataGridViewDefaultColumn50.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn50.Name = "UserDef3"
        EvrovanDataGridViewDefaultColumn50.Visible = False
        EvrovanDataGridViewDefaultColumn51.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn51.Name = "UserDef4"
        EvrovanDataGridViewDefaultColumn51.Visible = False
        EvrovanDataGridViewDefaultColumn52.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn52.Name = "UserDef5"
        EvrovanDataGridViewDefaultColumn52.Visible = False
        EvrovanDataGridViewDefaultColumn53.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn53.Name = "UserDef6"
        EvrovanDataGridViewDefaultColumn53.Visible = False
        EvrovanDataGridViewDefaultColumn54.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn54.Name = "UserDef7"
        EvrovanDataGridViewDefaultColumn54.Visible = False
        EvrovanDataGridViewDefaultColumn55.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn55.Name = "UserDef8"
        EvrovanDataGridViewDefaultColumn55.Visible = False
        EvrovanDataGridViewDefaultColumn56.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn56.Name = "UserDef9"
        EvrovanDataGridViewDefaultColumn56.Visible = False
        EvrovanDataGridViewDefaultColumn57.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn57.Name = "UserDef10"
        EvrovanDataGridViewDefaultColumn57.Visible = False
        EvrovanDataGridViewDefaultColumn58.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn58.Name = "UserDef11"
        EvrovanDataGridViewDefaultColumn58.Visible = False
        EvrovanDataGridViewDefaultColumn59.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn59.Name = "UserDef12"
        EvrovanDataGridViewDefaultColumn59.Visible = False
        EvrovanDataGridViewDefaultColumn60.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn60.Name = "SumUmsatzNetto"
        EvrovanDataGridViewDefaultColumn60.Visible = False
        EvrovanDataGridViewDefaultColumn61.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn61.Name = "AnzahlDebitoren"
        EvrovanDataGridViewDefaultColumn61.Visible = False
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn33)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn34)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn41)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn42)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn43)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn44)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn45)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn46)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn47)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn48)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn49)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn50)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn51)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn52)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn53)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn54)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn55)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn56)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn57)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn58)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn59)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn60)
        Me.grdTabelle.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn61)
        Me.grdTabelle.EvrovanDGVEditColumns = Nothing
        Me.grdTabelle.EvrovanDGVRegistryKey = "ArtikelStapelverarbeitung_grdAuswahl"
        Me.grdTabelle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdTabelle.EvrovanDGVStyle = True
        Me.grdTabelle.TabIndex = 13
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
        Me.grpSelektion.Size = New System.Drawing.Size(677, 116)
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
        Me.txtVergleichBis2.TabIndex = 38
        Me.txtVergleichBis2.Tag = "VergleichVonBis"
        Me.txtVergleichBis2.Visible = False
        '
        'txtVergleichVon2
        '
        Me.txtVergleichVon2.Location = New System.Drawing.Point(422, 71)
        Me.txtVergleichVon2.Name = "txtVergleichVon2"
        Me.txtVergleichVon2.Size = New System.Drawing.Size(63, 20)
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
        Me.txtVergleichVon2.TabIndex = 37
        Me.txtVergleichVon2.Tag = "VergleichVonBis"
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
        Me.txtVergleichMit2.TabIndex = 35
        Me.txtVergleichMit2.Tag = "VergleichStandard"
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
        Me.txtVergleichBis1.TabIndex = 31
        Me.txtVergleichBis1.Tag = "VergleichVonBis"
        Me.txtVergleichBis1.Visible = False
        '
        'txtVergleichVon1
        '
        Me.txtVergleichVon1.Location = New System.Drawing.Point(423, 45)
        Me.txtVergleichVon1.Name = "txtVergleichVon1"
        Me.txtVergleichVon1.Size = New System.Drawing.Size(63, 20)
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
        Me.txtVergleichVon1.TabIndex = 30
        Me.txtVergleichVon1.Tag = "VergleichVonBis"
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
        Me.btnAnzeigen.Image = CType(resources.GetObject("btnAnzeigen.Image"), System.Drawing.Image)
        Me.btnAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnzeigen.Location = New System.Drawing.Point(575, 48)
        Me.btnAnzeigen.Name = "btnAnzeigen"
        Me.btnAnzeigen.Size = New System.Drawing.Size(96, 47)
        Me.btnAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnzeigen.EvrovanClickOnEnter = False
        Me.btnAnzeigen.EvrovanImageKey = "Zuweisen"
        Me.btnAnzeigen.TabIndex = 3
        Me.btnAnzeigen.Text = "Anzeigen"
        Me.btnAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnzeigen.UseVisualStyleBackColor = True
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
        Me.txtVergleichMit1.TabIndex = 39
        Me.txtVergleichMit1.Tag = "VergleichStandard"
        '
        'ArtikelStapelBearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(1258, 554)
        Me.Controls.Add(Me.grp)
        Me.Name = "ArtikelStapelBearbeiten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grp.ResumeLayout(False)
        Me.grpOptionenPreis_EkMulti.ResumeLayout(False)
        Me.grpOptionenPreis_VK.ResumeLayout(False)
        Me.grpOptionenPreis_EK.ResumeLayout(False)
        CType(Me.bNavData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavData.ResumeLayout(False)
        Me.bNavData.PerformLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelektion.ResumeLayout(False)
        Me.grpSelektion.PerformLayout()
        CType(Me.bsData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp As System.Windows.Forms.GroupBox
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
    Friend WithEvents chkMarkiert2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkiert1 As System.Windows.Forms.CheckBox
    Friend WithEvents grdTabelle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavData As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbVerknüpf1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents bsData As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents LblGesamtCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grpOptionenPreis_EK As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkVkAnpassen As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents chkMultiAnpassen As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpOptionenPreis_VK As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpOptionenPreis_EkMulti As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
End Class
