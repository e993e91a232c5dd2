<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_Liste
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt Dispose, um die Komponentenliste zu bereinigen.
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen_Liste))
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.LfdIntern = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LfdNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ampel = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LagerBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MeldeNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einband = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sprache = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Erscheinungsjahr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bdnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorCountAllitems = New System.Windows.Forms.ToolStripLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToOrderColumns = True
        Me.grdArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdIntern, Me.LfdNummer, Me.Ampel, Me.Autor, Me.Titel, Me.Preis, Me.Verlag, Me.ISBN, Me.LagerBestand, Me.MeldeNr, Me.DB, Me.Einband, Me.Sprache, Me.Erscheinungsjahr, Me.Bdnr})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikel.DefaultCellStyle = DataGridViewCellStyle10
        Me.grdArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArtikel.Location = New System.Drawing.Point(1, 1)
        Me.grdArtikel.Margin = New System.Windows.Forms.Padding(4)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdArtikel.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.ShowCellToolTips = False
        Me.grdArtikel.Size = New System.Drawing.Size(1128, 479)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Ampel"
        EvrovanDataGridViewDefaultColumn2.Width = 20
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Autor"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Titel"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Preis"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Verlag"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Lager"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "MeldeNr"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "DB"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Einband"
        EvrovanDataGridViewDefaultColumn11.Width = 50
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Sprache"
        EvrovanDataGridViewDefaultColumn12.Width = 45
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "grdArtikelGrosseSuche_Liste"
        Me.grdArtikel.EvrovanDGVSaveOption = CType(4, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdArtikel.EvrovanDGVStyle = True
        Me.grdArtikel.TabIndex = 57
        '
        'LfdIntern
        '
        Me.LfdIntern.HeaderText = "LfdIntern"
        Me.LfdIntern.Name = "LfdIntern"
        Me.LfdIntern.ReadOnly = True
        Me.LfdIntern.Visible = False
        '
        'LfdNummer
        '
        Me.LfdNummer.FillWeight = 25.0!
        Me.LfdNummer.HeaderText = "Lfd"
        Me.LfdNummer.MinimumWidth = 40
        Me.LfdNummer.Name = "LfdNummer"
        Me.LfdNummer.ReadOnly = True
        Me.LfdNummer.Width = 40
        '
        'Ampel
        '
        Me.Ampel.HeaderText = ""
        Me.Ampel.Image = My.Resources.Resources.dot_grey
        Me.Ampel.MinimumWidth = 20
        Me.Ampel.Name = "Ampel"
        Me.Ampel.ReadOnly = True
        Me.Ampel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ampel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Ampel.Width = 20
        '
        'Autor
        '
        Me.Autor.HeaderText = "Autor"
        Me.Autor.MinimumWidth = 100
        Me.Autor.Name = "Autor"
        Me.Autor.ReadOnly = True
        Me.Autor.Width = 200
        '
        'Titel
        '
        Me.Titel.HeaderText = "Titel"
        Me.Titel.MinimumWidth = 120
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Width = 145
        '
        'Preis
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.Format = "C2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Preis.DefaultCellStyle = DataGridViewCellStyle11
        Me.Preis.FillWeight = 40.0!
        Me.Preis.HeaderText = "Preis"
        Me.Preis.MinimumWidth = 60
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        Me.Preis.Width = 60
        '
        'Verlag
        '
        Me.Verlag.FillWeight = 80.0!
        Me.Verlag.HeaderText = "Verlag"
        Me.Verlag.MinimumWidth = 110
        Me.Verlag.Name = "Verlag"
        Me.Verlag.ReadOnly = True
        Me.Verlag.Width = 165
        '
        'ISBN
        '
        Me.ISBN.FillWeight = 60.0!
        Me.ISBN.HeaderText = "ISBN / EAN"
        Me.ISBN.MinimumWidth = 90
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = True
        Me.ISBN.Width = 150
        '
        'LagerBestand
        '
        Me.LagerBestand.HeaderText = "WWS"
        Me.LagerBestand.MinimumWidth = 50
        Me.LagerBestand.Name = "LagerBestand"
        Me.LagerBestand.ReadOnly = True
        Me.LagerBestand.Width = 50
        '
        'MeldeNr
        '
        Me.MeldeNr.HeaderText = "MeldeNr"
        Me.MeldeNr.MinimumWidth = 55
        Me.MeldeNr.Name = "MeldeNr"
        Me.MeldeNr.ReadOnly = True
        Me.MeldeNr.Width = 55
        '
        'DB
        '
        Me.DB.HeaderText = "DB"
        Me.DB.MinimumWidth = 45
        Me.DB.Name = "DB"
        Me.DB.ReadOnly = True
        Me.DB.Width = 45
        '
        'Einband
        '
        Me.Einband.HeaderText = "Einband"
        Me.Einband.MinimumWidth = 50
        Me.Einband.Name = "Einband"
        Me.Einband.ReadOnly = True
        Me.Einband.Width = 50
        '
        'Sprache
        '
        Me.Sprache.HeaderText = "Sprache"
        Me.Sprache.MinimumWidth = 55
        Me.Sprache.Name = "Sprache"
        Me.Sprache.ReadOnly = True
        Me.Sprache.Width = 55
        '
        'Erscheinungsjahr
        '
        Me.Erscheinungsjahr.FillWeight = 50.0!
        Me.Erscheinungsjahr.HeaderText = "EJ"
        Me.Erscheinungsjahr.MinimumWidth = 50
        Me.Erscheinungsjahr.Name = "Erscheinungsjahr"
        Me.Erscheinungsjahr.ReadOnly = True
        Me.Erscheinungsjahr.Width = 50
        '
        'Bdnr
        '
        Me.Bdnr.FillWeight = 35.0!
        Me.Bdnr.HeaderText = "Bdnr"
        Me.Bdnr.MinimumWidth = 35
        Me.Bdnr.Name = "Bdnr"
        Me.Bdnr.ReadOnly = True
        Me.Bdnr.Width = 35
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "0 Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorCountAllitems})
        Me.bNavArtikel.Location = New System.Drawing.Point(1, 484)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(1128, 37)
        Me.bNavArtikel.TabIndex = 56
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(43, 34)
        Me.BindingNavigatorCountItem.Text = "0 Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der fertig geladenen Artikel"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 37)
        '
        'BindingNavigatorCountAllitems
        '
        Me.BindingNavigatorCountAllitems.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorCountAllitems.ForeColor = System.Drawing.Color.Black
        Me.BindingNavigatorCountAllitems.Name = "BindingNavigatorCountAllitems"
        Me.BindingNavigatorCountAllitems.Size = New System.Drawing.Size(43, 34)
        Me.BindingNavigatorCountAllitems.Text = "0 Sätze"
        Me.BindingNavigatorCountAllitems.ToolTipText = "Die Gesamtanzahl der gefundenen Artikel"
        Me.BindingNavigatorCountAllitems.Visible = False
        '
        'BS_Artikel
        '
        '
        'BS_Warengruppen
        '
        '
        'Artikel_Suchen_Liste
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1128, 519)
        Me.Controls.Add(Me.bNavArtikel)
        Me.Controls.Add(Me.grdArtikel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Artikel_Suchen_Liste"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Listenansicht"
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Warengruppen As System.Windows.Forms.BindingSource
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BindingNavigatorCountAllitems As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LfdIntern As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ampel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LagerBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MeldeNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einband As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sprache As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Erscheinungsjahr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bdnr As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
