Imports Quatero.Controls
Imports Quatero.Basis.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwMahnungDrucken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerwMahnungDrucken))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CSDGVC As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim CSDGVC23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbSachbearbeiter = New System.Windows.Forms.ComboBox()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdMahnung = New Quatero.Controls.EvrovanDataGridView()
        Me.btnEinstellungen = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLetzteFrist = New Quatero.Controls.ctlDatumEingabe()
        Me.txtZahlungBerücksichtigt = New Quatero.Controls.ctlDatumEingabe()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdMahnung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(115, 322)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "Sachbearbeiter"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(207, 319)
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(135, 21)
        Me.cmbSachbearbeiter.TabIndex = 39
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(694, 310)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 38
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(583, 310)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 37
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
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
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(12, 265)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(786, 25)
        Me.bNavAuswahl.TabIndex = 21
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
        'grdMahnung
        '
        Me.grdMahnung.AllowUserToAddRows = False
        Me.grdMahnung.AllowUserToDeleteRows = False
        Me.grdMahnung.AllowUserToOrderColumns = True
        Me.grdMahnung.AllowUserToResizeRows = False
        Me.grdMahnung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMahnung.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMahnung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMahnung.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdMahnung.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdMahnung.Location = New System.Drawing.Point(12, 12)
        Me.grdMahnung.Name = "grdMahnung"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMahnung.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdMahnung.RowHeadersVisible = False
        Me.grdMahnung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMahnung.Size = New System.Drawing.Size(783, 250)
        Me.grdMahnung.EvrovanDGVColsNotInvisible = New String() {"ID", "RechnerId"}
        CSDGVC.DisplayIndex = 0
        CSDGVC.Name = "ID"
        CSDGVC.Visible = False
        CSDGVC1.DisplayIndex = 0
        CSDGVC1.Name = "RechnerId"
        CSDGVC1.Visible = False
        CSDGVC2.DisplayIndex = 0
        CSDGVC2.Name = "RechNr"
        CSDGVC2.Width = 65
        CSDGVC3.DisplayIndex = 0
        CSDGVC3.Name = "KdNr"
        CSDGVC3.Width = 65
        CSDGVC4.DisplayIndex = 0
        CSDGVC4.Name = "KdName"
        CSDGVC4.Width = 113
        CSDGVC5.DisplayIndex = 0
        CSDGVC5.Name = "VorgNr"
        CSDGVC5.Visible = False
        CSDGVC5.Width = 58
        CSDGVC6.DisplayIndex = 0
        CSDGVC6.Name = "RechDatum"
        CSDGVC6.Visible = False
        CSDGVC6.Width = 68
        CSDGVC7.DisplayIndex = 0
        CSDGVC7.Name = "RechBetrag"
        CSDGVC7.Visible = False
        CSDGVC7.Width = 76
        CSDGVC8.DisplayIndex = 0
        CSDGVC8.Name = "Mahnstufe"
        CSDGVC8.Width = 61
        CSDGVC9.DisplayIndex = 0
        CSDGVC9.Name = "Mahndatum"
        CSDGVC9.Width = 69
        CSDGVC10.DisplayIndex = 0
        CSDGVC10.Name = "Mahngebühren"
        CSDGVC10.Width = 85
        CSDGVC11.DisplayIndex = 0
        CSDGVC11.Name = "ZahlungBisher"
        CSDGVC11.Width = 78
        CSDGVC12.DisplayIndex = 0
        CSDGVC12.Name = "ZahlDatum"
        CSDGVC12.Visible = False
        CSDGVC12.Width = 66
        CSDGVC13.DisplayIndex = 0
        CSDGVC13.Name = "OPBetrag"
        CSDGVC13.Width = 70
        CSDGVC14.DisplayIndex = 0
        CSDGVC14.Name = "FälligAm"
        CSDGVC14.Width = 62
        CSDGVC15.DisplayIndex = 0
        CSDGVC15.Name = "Sachbearbeiter"
        CSDGVC15.Width = 86
        CSDGVC16.DisplayIndex = 0
        CSDGVC16.Name = "ZahlZiel"
        CSDGVC16.Visible = False
        CSDGVC16.Width = 63
        CSDGVC17.DisplayIndex = 0
        CSDGVC17.Name = "ExtBemerkung"
        CSDGVC17.Width = 102
        CSDGVC18.DisplayIndex = 0
        CSDGVC18.Name = "Abzüge"
        CSDGVC18.Visible = False
        CSDGVC18.Width = 70
        CSDGVC19.DisplayIndex = 0
        CSDGVC19.Name = "Druckwährung"
        CSDGVC19.Visible = False
        CSDGVC19.Width = 81
        CSDGVC20.DisplayIndex = 0
        CSDGVC20.Name = "Hauswährung"
        CSDGVC20.Visible = False
        CSDGVC20.Width = 78
        CSDGVC21.DisplayIndex = 0
        CSDGVC21.Name = "Mahnkosten_Gebührbetrag"
        CSDGVC21.Visible = False
        CSDGVC21.Width = 75
        CSDGVC22.DisplayIndex = 0
        CSDGVC22.Name = "Mahnkosten_Verzugszinsbetrag"
        CSDGVC22.Visible = False
        CSDGVC22.Width = 97
        CSDGVC23.DisplayIndex = 0
        CSDGVC23.Name = "DrkWährungFaktor"
        CSDGVC23.Visible = False
        CSDGVC23.Width = 70
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC1)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC2)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC3)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC4)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC5)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC6)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC7)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC8)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC9)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC10)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC11)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC12)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC13)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC14)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC15)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC16)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC17)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC18)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC19)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC20)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC21)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC22)
        Me.grdMahnung.EvrovanDGVDefaultColumns.Add(CSDGVC23)
        Me.grdMahnung.EvrovanDGVEditColumns = Nothing
        Me.grdMahnung.EvrovanDGVRegistryKey = "DebiVerwMahnungDrucken_grdMahnung"
        Me.grdMahnung.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdMahnung.EvrovanDGVStyle = True
        Me.grdMahnung.TabIndex = 0
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEinstellungen.Location = New System.Drawing.Point(11, 310)
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(105, 32)
        Me.btnEinstellungen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnEinstellungen.EvrovanClickOnEnter = False
        Me.btnEinstellungen.EvrovanImageKey = "Einstellungen"
        Me.btnEinstellungen.TabIndex = 41
        Me.btnEinstellungen.Text = "&Einstellungen"
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEinstellungen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(263, 297)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Zahlungseingang berücksichtigt"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(348, 323)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Letzte Frist bei 3. Mahnung"
        '
        'txtLetzteFrist
        '
        Me.txtLetzteFrist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLetzteFrist.Location = New System.Drawing.Point(498, 320)
        Me.txtLetzteFrist.Name = "txtLetzteFrist"
        Me.txtLetzteFrist.Size = New System.Drawing.Size(75, 20)
        Me.txtLetzteFrist.EvrovanDatumEingabe = True
        Me.txtLetzteFrist.EvrovanUhrzeitEingabe = True
        Me.txtLetzteFrist.TabIndex = 44
        Me.txtLetzteFrist.Text = "06.12.2010"
        '
        'txtZahlungBerücksichtigt
        '
        Me.txtZahlungBerücksichtigt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtZahlungBerücksichtigt.Location = New System.Drawing.Point(498, 294)
        Me.txtZahlungBerücksichtigt.Name = "txtZahlungBerücksichtigt"
        Me.txtZahlungBerücksichtigt.Size = New System.Drawing.Size(75, 20)
        Me.txtZahlungBerücksichtigt.EvrovanDatumEingabe = True
        Me.txtZahlungBerücksichtigt.EvrovanUhrzeitEingabe = True
        Me.txtZahlungBerücksichtigt.TabIndex = 45
        Me.txtZahlungBerücksichtigt.Text = "06.12.2010"
        '
        'DebiVerwMahnungDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(807, 354)
        Me.Controls.Add(Me.txtZahlungBerücksichtigt)
        Me.Controls.Add(Me.txtLetzteFrist)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnEinstellungen)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbSachbearbeiter)
        Me.Controls.Add(Me.btnDrucken)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Controls.Add(Me.grdMahnung)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(823, 392)
        Me.Name = "DebiVerwMahnungDrucken"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Mahnung Drucken"
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdMahnung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdMahnung As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbSachbearbeiter As System.Windows.Forms.ComboBox
    Friend WithEvents btnEinstellungen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLetzteFrist As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtZahlungBerücksichtigt As Quatero.Controls.ctlDatumEingabe
End Class
