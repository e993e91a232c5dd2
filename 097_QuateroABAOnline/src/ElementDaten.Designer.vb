<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElementDaten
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
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElementDaten))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grpArtikelFinden = New System.Windows.Forms.GroupBox()
        Me.CtrlArtikelMakros1 = New Quatero.Artikel.ctrlArtikelMakros()
        Me.grpArtikel = New System.Windows.Forms.GroupBox()
        Me.drpHKz = New Quatero.Artikel.Evrovan_HändlerDropDown()
        Me.Suchbegriff = New Quatero.Controls.EvrovanTextBox()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lsbAnfangsBuchstabe = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnArtikelSuche = New System.Windows.Forms.Button()
        Me.grpPositionenVerrechnen = New System.Windows.Forms.GroupBox()
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.cntPositionen = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.grpArtikelFinden.SuspendLayout()
        Me.grpArtikel.SuspendLayout()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        Me.grpPositionenVerrechnen.SuspendLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntPositionen.Panel1.SuspendLayout()
        Me.cntPositionen.Panel2.SuspendLayout()
        Me.cntPositionen.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpArtikelFinden
        '
        Me.grpArtikelFinden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArtikelFinden.BackColor = System.Drawing.Color.Transparent
        Me.grpArtikelFinden.Controls.Add(Me.CtrlArtikelMakros1)
        Me.grpArtikelFinden.Controls.Add(Me.grpArtikel)
        Me.grpArtikelFinden.Controls.Add(Me.Button1)
        Me.grpArtikelFinden.Controls.Add(Me.btnArtikelSuche)
        Me.grpArtikelFinden.Location = New System.Drawing.Point(3, 3)
        Me.grpArtikelFinden.Name = "grpArtikelFinden"
        Me.grpArtikelFinden.Size = New System.Drawing.Size(548, 342)
        Me.grpArtikelFinden.TabIndex = 8
        Me.grpArtikelFinden.TabStop = False
        Me.grpArtikelFinden.Text = "Finden"
        '
        'CtrlArtikelMakros1
        '
        Me.CtrlArtikelMakros1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlArtikelMakros1.DoppelteZeilenHöhe = False
        Me.CtrlArtikelMakros1.Location = New System.Drawing.Point(-2, -3)
        Me.CtrlArtikelMakros1.MakroHKZ = Nothing
        Me.CtrlArtikelMakros1.MakroNummer = Nothing
        Me.CtrlArtikelMakros1.MonteurNummer = Nothing
        Me.CtrlArtikelMakros1.Name = "CtrlArtikelMakros1"
        Me.CtrlArtikelMakros1.NurEigeneMakros = False
        Me.CtrlArtikelMakros1.Size = New System.Drawing.Size(548, 345)
        Me.CtrlArtikelMakros1.TabIndex = 24
        Me.CtrlArtikelMakros1.Visible = False
        '
        'grpArtikel
        '
        Me.grpArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArtikel.Controls.Add(Me.drpHKz)
        Me.grpArtikel.Controls.Add(Me.Suchbegriff)
        Me.grpArtikel.Controls.Add(Me.btnSuchen)
        Me.grpArtikel.Controls.Add(Me.grdArtikel)
        Me.grpArtikel.Controls.Add(Me.bNavArtikel)
        Me.grpArtikel.Controls.Add(Me.lsbAnfangsBuchstabe)
        Me.grpArtikel.Location = New System.Drawing.Point(6, 55)
        Me.grpArtikel.Name = "grpArtikel"
        Me.grpArtikel.Size = New System.Drawing.Size(536, 281)
        Me.grpArtikel.TabIndex = 26
        Me.grpArtikel.TabStop = False
        Me.grpArtikel.Text = "Artikel"
        '
        'drpHKz
        '
        Me.drpHKz.AlleHändler = False
        Me.drpHKz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drpHKz.Cursor = System.Windows.Forms.Cursors.Default
        Me.drpHKz.FormattingEnabled = True
        Me.drpHKz.HKZ = ""
        Me.drpHKz.ID = 0
        Me.drpHKz.Location = New System.Drawing.Point(297, 18)
        Me.drpHKz.Name = "drpHKz"
        Me.drpHKz.Size = New System.Drawing.Size(161, 21)
        Me.drpHKz.StandartHKZ_AusVorgaben = True
        Me.drpHKz.TabIndex = 24
        '
        'Suchbegriff
        '
        Me.Suchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Suchbegriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suchbegriff.Location = New System.Drawing.Point(6, 17)
        Me.Suchbegriff.Name = "Suchbegriff"
        Me.Suchbegriff.Size = New System.Drawing.Size(285, 22)
        Me.Suchbegriff.EvrovanDataBoundProzentBox = False
        Me.Suchbegriff.EvrovanFormatEnabled = False
        Me.Suchbegriff.EvrovanFormatString = "#,##0.00"
        Me.Suchbegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Suchbegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.Suchbegriff.EvrovanProzentAusgabeAktivieren = False
        Me.Suchbegriff.EvrovanProzentText = "0,00000"
        Me.Suchbegriff.TabIndex = 12
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Image = CType(ComponentResourceManager.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(464, 15)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 13
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'grdArtikel
        '
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Location = New System.Drawing.Point(6, 47)
        Me.grdArtikel.MultiSelect = False
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.ReadOnly = True
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(484, 200)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "ABA_Online_Artikel"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdArtikel.TabIndex = 10
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(7, 250)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(483, 28)
        Me.bNavArtikel.TabIndex = 23
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 25)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'lsbAnfangsBuchstabe
        '
        Me.lsbAnfangsBuchstabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsbAnfangsBuchstabe.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsbAnfangsBuchstabe.FormattingEnabled = True
        Me.lsbAnfangsBuchstabe.ItemHeight = 20
        Me.lsbAnfangsBuchstabe.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.lsbAnfangsBuchstabe.Location = New System.Drawing.Point(496, 47)
        Me.lsbAnfangsBuchstabe.Name = "lsbAnfangsBuchstabe"
        Me.lsbAnfangsBuchstabe.Size = New System.Drawing.Size(34, 184)
        Me.lsbAnfangsBuchstabe.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(345, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(197, 30)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Makros"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnArtikelSuche
        '
        Me.btnArtikelSuche.Location = New System.Drawing.Point(7, 19)
        Me.btnArtikelSuche.Name = "btnArtikelSuche"
        Me.btnArtikelSuche.Size = New System.Drawing.Size(197, 30)
        Me.btnArtikelSuche.TabIndex = 24
        Me.btnArtikelSuche.Text = "Artikel"
        Me.btnArtikelSuche.UseVisualStyleBackColor = True
        '
        'grpPositionenVerrechnen
        '
        Me.grpPositionenVerrechnen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPositionenVerrechnen.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpPositionenVerrechnen.Controls.Add(Me.bNavPositionen)
        Me.grpPositionenVerrechnen.Controls.Add(Me.grdPositionen)
        Me.grpPositionenVerrechnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPositionenVerrechnen.Location = New System.Drawing.Point(3, 3)
        Me.grpPositionenVerrechnen.Name = "grpPositionenVerrechnen"
        Me.grpPositionenVerrechnen.Size = New System.Drawing.Size(548, 174)
        Me.grpPositionenVerrechnen.TabIndex = 9
        Me.grpPositionenVerrechnen.TabStop = False
        Me.grpPositionenVerrechnen.Text = "Benötigte Artikel"
        '
        'bNavPositionen
        '
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.ToolStripLabel1
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavPositionen.Location = New System.Drawing.Point(7, 143)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(535, 28)
        Me.bNavPositionen.TabIndex = 24
        Me.bNavPositionen.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 25)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowDrop = True
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdPositionen.Location = New System.Drawing.Point(7, 19)
        Me.grdPositionen.MultiSelect = False
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.ReadOnly = True
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.Size = New System.Drawing.Size(537, 121)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "PositionsNummer"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Stueck"
        EvrovanDataGridViewDefaultColumn2.Width = 50
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bestellnummer"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Text1"
        EvrovanDataGridViewDefaultColumn4.Width = 150
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Text2"
        EvrovanDataGridViewDefaultColumn5.Width = 150
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "ListenVK"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "ID"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 5
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "LaufendeNummer"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn8.Width = 5
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "ABA_Online_Positionen"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPositionen.TabIndex = 11
        '
        'cntPositionen
        '
        Me.cntPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cntPositionen.Location = New System.Drawing.Point(2, 3)
        Me.cntPositionen.Name = "cntPositionen"
        Me.cntPositionen.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'cntPositionen.Panel1
        '
        Me.cntPositionen.Panel1.Controls.Add(Me.grpArtikelFinden)
        '
        'cntPositionen.Panel2
        '
        Me.cntPositionen.Panel2.Controls.Add(Me.grpPositionenVerrechnen)
        Me.cntPositionen.Size = New System.Drawing.Size(554, 542)
        Me.cntPositionen.SplitterDistance = 354
        Me.cntPositionen.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.cntPositionen.EvrovanSCPanel2MinSize = 25
        Me.cntPositionen.EvrovanSCSplitterRegistryKey = "ABA_Online_Positionen_Splitter"
        Me.cntPositionen.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.cntPositionen.EvrovanSplitterLineEnabled = True
        Me.cntPositionen.TabIndex = 10
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Location = New System.Drawing.Point(61, 19)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(40, 33)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = Nothing
        Me.EvrovanButton1.TabIndex = 1
        Me.EvrovanButton1.Text = "02"
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        '
        'ElementDaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(559, 550)
        Me.Controls.Add(Me.cntPositionen)
        Me.Name = "ElementDaten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 10
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.grpArtikelFinden.ResumeLayout(False)
        Me.grpArtikel.ResumeLayout(False)
        Me.grpArtikel.PerformLayout()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        Me.grpPositionenVerrechnen.ResumeLayout(False)
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntPositionen.Panel1.ResumeLayout(False)
        Me.cntPositionen.Panel2.ResumeLayout(False)
        Me.cntPositionen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpArtikelFinden As System.Windows.Forms.GroupBox
    Friend WithEvents grpPositionenVerrechnen As System.Windows.Forms.GroupBox
    Friend WithEvents cntPositionen As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Suchbegriff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lsbAnfangsBuchstabe As System.Windows.Forms.ListBox
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EvrovanButton1 As Quatero.Controls.EvrovanButton
    Friend WithEvents grpArtikel As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnArtikelSuche As System.Windows.Forms.Button
    Friend WithEvents CtrlArtikelMakros1 As Quatero.Artikel.ctrlArtikelMakros
    Friend WithEvents drpHKz As Quatero.Artikel.Evrovan_HändlerDropDown

End Class
