<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfBuchungenDaten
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfBuchungenDaten))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.GridBuchungen = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSDaten = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDelete = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdAktuallisieren = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslFilterAnz = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnZeitenStapelweiseLoeschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BWLoadBuchungen = New System.ComponentModel.BackgroundWorker()
        Me.BWExcelExport = New System.ComponentModel.BackgroundWorker()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.GridBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.GridBuchungen)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(918, 536)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Anzeige:"
        '
        'GridBuchungen
        '
        Me.GridBuchungen.AllowUserToAddRows = False
        Me.GridBuchungen.AllowUserToDeleteRows = False
        Me.GridBuchungen.AllowUserToOrderColumns = True
        Me.GridBuchungen.AllowUserToResizeRows = False
        DataGridViewCellStyle5.NullValue = Nothing
        Me.GridBuchungen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GridBuchungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.NullValue = "0.00"
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridBuchungen.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridBuchungen.Location = New System.Drawing.Point(6, 19)
        Me.GridBuchungen.Name = "GridBuchungen"
        Me.GridBuchungen.RowHeadersVisible = False
        Me.GridBuchungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBuchungen.ShowCellToolTips = False
        Me.GridBuchungen.Size = New System.Drawing.Size(906, 486)
        Me.GridBuchungen.EvrovanDGVColsNotInvisible = New String() {"SatzID", "AusloeseID", "Überstunden", "PosLng", "PosLat"}
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "SatzID"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Art"
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "AdrNummer"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Name1"
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Mitarbeiter"
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Datum"
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "Zeit Von"
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "Zeit bis"
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "Pausen"
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "Stunde"
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "Multi"
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "Lohnkosten"
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "Kostenstelle"
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "Lohnart"
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "ZA"
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "K"
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "U"
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "bez"
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "Überstunden"
        EvrovanDataGridViewDefaultColumn41.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn41.Name = "ÜKat"
        EvrovanDataGridViewDefaultColumn42.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn42.Name = "Tag"
        EvrovanDataGridViewDefaultColumn43.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn43.Name = "Arbeitswerte"
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn33)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn34)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn41)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn42)
        Me.GridBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn43)
        Me.GridBuchungen.EvrovanDGVEditColumns = Nothing
        Me.GridBuchungen.EvrovanDGVEnableFilter = True
        Me.GridBuchungen.EvrovanDGVFlackerfreiZeichnen = True
        Me.GridBuchungen.EvrovanDGVRegistryKey = "EvrovanForm_GridBuchungen"
        Me.GridBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridBuchungen.EvrovanDGVStyle = True
        Me.GridBuchungen.TabIndex = 0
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
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.cmdDelete, Me.cmdAktuallisieren, Me.ToolStripSeparator1, Me.tslFilterAnz, Me.ToolStripSeparator2, Me.btnExcel, Me.btnZeitenStapelweiseLoeschen})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 508)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(906, 25)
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
        'cmdDelete
        '
        Me.cmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelete.Image = CType(ComponentResourceManager.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(23, 22)
        Me.cmdDelete.EvrovanImageKey = "Minus"
        Me.cmdDelete.Text = "Löschen"
        '
        'cmdAktuallisieren
        '
        Me.cmdAktuallisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAktuallisieren.Image = CType(ComponentResourceManager.GetObject("cmdAktuallisieren.Image"), System.Drawing.Image)
        Me.cmdAktuallisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAktuallisieren.Name = "cmdAktuallisieren"
        Me.cmdAktuallisieren.Size = New System.Drawing.Size(23, 22)
        Me.cmdAktuallisieren.EvrovanImageKey = "Abgleich"
        Me.cmdAktuallisieren.Text = "Buchungen neu laden"
        Me.cmdAktuallisieren.ToolTipText = "Buchungen neu laden (F5)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tslFilterAnz
        '
        Me.tslFilterAnz.Name = "tslFilterAnz"
        Me.tslFilterAnz.Size = New System.Drawing.Size(100, 22)
        Me.tslFilterAnz.Text = "Filter: -kein Filter-"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = CType(ComponentResourceManager.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.Text = "Aktuelle Auswahl speichern"
        '
        'btnZeitenStapelweiseLoeschen
        '
        Me.btnZeitenStapelweiseLoeschen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnZeitenStapelweiseLoeschen.Image = CType(ComponentResourceManager.GetObject("btnZeitenStapelweiseLoeschen.Image"), System.Drawing.Image)
        Me.btnZeitenStapelweiseLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZeitenStapelweiseLoeschen.Name = "btnZeitenStapelweiseLoeschen"
        Me.btnZeitenStapelweiseLoeschen.Size = New System.Drawing.Size(168, 22)
        Me.btnZeitenStapelweiseLoeschen.EvrovanImageKey = "loeschen"
        Me.btnZeitenStapelweiseLoeschen.Text = "Zeiten Stapelweise löschen"
        Me.btnZeitenStapelweiseLoeschen.Visible = False
        '
        'BWLoadBuchungen
        '
        Me.BWLoadBuchungen.WorkerSupportsCancellation = True
        '
        'BWExcelExport
        '
        Me.BWExcelExport.WorkerSupportsCancellation = True
        '
        'ZeitErfBuchungenDaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(942, 553)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "ZeitErfBuchungenDaten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.GridBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GridBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSDaten As System.Windows.Forms.BindingSource
    Friend WithEvents cmdDelete As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdAktuallisieren As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslFilterAnz As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BWLoadBuchungen As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BWExcelExport As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnZeitenStapelweiseLoeschen As Quatero.Controls.EvrovanSmallToolStripButton

End Class
