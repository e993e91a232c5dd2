Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiBuExportEingrenzung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiBuExportEingrenzung))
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
        Me.tabCtl = New System.Windows.Forms.TabControl()
        Me.TabEingrenzung = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnEinstellungen = New Quatero.Controls.EvrovanButton()
        Me.cmbSortierrichtung = New Quatero.Controls.EvrovanComboBox()
        Me.cmbSortiertNach = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FormHolderEingrenzung = New Quatero.Controls.SubFormHolder()
        Me.TabDetailAuswahl = New System.Windows.Forms.TabPage()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.btnStatusZurück = New Quatero.Controls.EvrovanButton()
        Me.btnExport = New Quatero.Controls.EvrovanButton()
        Me.btnGoBDFestschreiben = New Quatero.Controls.EvrovanButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabCtl.SuspendLayout()
        Me.TabEingrenzung.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabDetailAuswahl.SuspendLayout()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabCtl
        '
        Me.tabCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabCtl.Controls.Add(Me.TabEingrenzung)
        Me.tabCtl.Controls.Add(Me.TabDetailAuswahl)
        Me.tabCtl.Location = New System.Drawing.Point(9, 7)
        Me.tabCtl.Name = "tabCtl"
        Me.tabCtl.SelectedIndex = 0
        Me.tabCtl.Size = New System.Drawing.Size(693, 480)
        Me.tabCtl.TabIndex = 29
        '
        'TabEingrenzung
        '
        Me.TabEingrenzung.Controls.Add(Me.GroupBox2)
        Me.TabEingrenzung.Controls.Add(Me.GroupBox1)
        Me.TabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.TabEingrenzung.Name = "TabEingrenzung"
        Me.TabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEingrenzung.Size = New System.Drawing.Size(685, 454)
        Me.TabEingrenzung.TabIndex = 0
        Me.TabEingrenzung.Text = "Eingrenzung"
        Me.TabEingrenzung.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnEinstellungen)
        Me.GroupBox2.Controls.Add(Me.cmbSortierrichtung)
        Me.GroupBox2.Controls.Add(Me.cmbSortiertNach)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(484, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(164, 168)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "FiBuElemente"
        Me.GroupBox2.Text = "Export Optionen"
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEinstellungen.Location = New System.Drawing.Point(16, 125)
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(131, 32)
        Me.btnEinstellungen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnEinstellungen.EvrovanClickOnEnter = False
        Me.btnEinstellungen.EvrovanImageKey = "Einstellungen"
        Me.btnEinstellungen.TabIndex = 10
        Me.btnEinstellungen.Text = "FiBu Einstellungen"
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEinstellungen.UseVisualStyleBackColor = True
        '
        'cmbSortierrichtung
        '
        Me.cmbSortierrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortierrichtung.FormattingEnabled = True
        Me.cmbSortierrichtung.Location = New System.Drawing.Point(16, 90)
        Me.cmbSortierrichtung.Name = "cmbSortierrichtung"
        Me.cmbSortierrichtung.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortierrichtung.TabIndex = 9
        '
        'cmbSortiertNach
        '
        Me.cmbSortiertNach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortiertNach.FormattingEnabled = True
        Me.cmbSortiertNach.Location = New System.Drawing.Point(16, 39)
        Me.cmbSortiertNach.Name = "cmbSortiertNach"
        Me.cmbSortiertNach.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortiertNach.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Sortiert nach"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Sortierrichtung"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FormHolderEingrenzung)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(469, 432)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung"
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(15, 19)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(438, 396)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 1
        '
        'TabDetailAuswahl
        '
        Me.TabDetailAuswahl.Controls.Add(Me.bNavAuswahl)
        Me.TabDetailAuswahl.Controls.Add(Me.grdAuswahl)
        Me.TabDetailAuswahl.Location = New System.Drawing.Point(4, 22)
        Me.TabDetailAuswahl.Name = "TabDetailAuswahl"
        Me.TabDetailAuswahl.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDetailAuswahl.Size = New System.Drawing.Size(685, 454)
        Me.TabDetailAuswahl.TabIndex = 1
        Me.TabDetailAuswahl.Text = "Datenvorschau"
        Me.TabDetailAuswahl.UseVisualStyleBackColor = True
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
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 417)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(673, 25)
        Me.bNavAuswahl.TabIndex = 11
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
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 6)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(673, 408)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn1.Width = 64
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn2.Width = 59
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "AdrNummer"
        EvrovanDataGridViewDefaultColumn3.Width = 65
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "AdrName"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn5.Width = 52
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "BelegNr"
        EvrovanDataGridViewDefaultColumn6.Visible = False
        EvrovanDataGridViewDefaultColumn6.Width = 52
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Betrag"
        EvrovanDataGridViewDefaultColumn7.Width = 76
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "KontoEvrovan"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Gegenkonto"
        EvrovanDataGridViewDefaultColumn9.Width = 69
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Konto"
        EvrovanDataGridViewDefaultColumn10.Width = 69
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "BuchDatum"
        EvrovanDataGridViewDefaultColumn11.Width = 72
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "ID"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "FiBuGebucht"
        EvrovanDataGridViewDefaultColumn15.Width = 72
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "GoBDGesperrt"
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "UST"
        EvrovanDataGridViewDefaultColumn17.Width = 69
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "FiBu_grdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAuswahl.EvrovanDGVStyle = True
        Me.grdAuswahl.TabIndex = 0
        '
        'btnStatusZurück
        '
        Me.btnStatusZurück.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStatusZurück.Enabled = False
        Me.btnStatusZurück.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatusZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStatusZurück.Location = New System.Drawing.Point(9, 493)
        Me.btnStatusZurück.Name = "btnStatusZurück"
        Me.btnStatusZurück.Size = New System.Drawing.Size(171, 32)
        Me.btnStatusZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStatusZurück.EvrovanClickOnEnter = False
        Me.btnStatusZurück.EvrovanImageKey = Nothing
        Me.btnStatusZurück.TabIndex = 30
        Me.btnStatusZurück.Tag = "FiBuElemente"
        Me.btnStatusZurück.Text = "FiBu-Gebucht zurücksetzen"
        Me.btnStatusZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStatusZurück.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(583, 493)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(105, 32)
        Me.btnExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnExport.EvrovanClickOnEnter = False
        Me.btnExport.EvrovanImageKey = "OK"
        Me.btnExport.TabIndex = 31
        Me.btnExport.Tag = "FiBuElemente"
        Me.btnExport.Text = "&Exportieren"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnGoBDFestschreiben
        '
        Me.btnGoBDFestschreiben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGoBDFestschreiben.Image = CType(resources.GetObject("btnGoBDFestschreiben.Image"), System.Drawing.Image)
        Me.btnGoBDFestschreiben.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoBDFestschreiben.Location = New System.Drawing.Point(547, 493)
        Me.btnGoBDFestschreiben.Name = "btnGoBDFestschreiben"
        Me.btnGoBDFestschreiben.Size = New System.Drawing.Size(141, 32)
        Me.btnGoBDFestschreiben.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGoBDFestschreiben.EvrovanClickOnEnter = False
        Me.btnGoBDFestschreiben.EvrovanImageKey = "Schloss"
        Me.btnGoBDFestschreiben.TabIndex = 32
        Me.btnGoBDFestschreiben.Tag = "GoBDElemente"
        Me.btnGoBDFestschreiben.Text = "&GoBD festschreiben"
        Me.btnGoBDFestschreiben.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGoBDFestschreiben.UseVisualStyleBackColor = True
        '
        'FiBuExportEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(710, 537)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnStatusZurück)
        Me.Controls.Add(Me.tabCtl)
        Me.Controls.Add(Me.btnGoBDFestschreiben)
        Me.Name = "FiBuExportEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "FiBu-Export Eingrenzung"
        Me.tabCtl.ResumeLayout(False)
        Me.TabEingrenzung.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabDetailAuswahl.ResumeLayout(False)
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FormHolderEingrenzung As Quatero.Controls.SubFormHolder
    Friend WithEvents TabDetailAuswahl As System.Windows.Forms.TabPage
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStatusZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents btnExport As Quatero.Controls.EvrovanButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSortierrichtung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbSortiertNach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnEinstellungen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnGoBDFestschreiben As Quatero.Controls.EvrovanButton
End Class
