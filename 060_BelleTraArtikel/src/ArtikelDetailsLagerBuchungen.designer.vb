<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsLagerBuchungen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    
    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsLagerBuchungen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bNavLagerBuchungen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdLagerBuchungen = New Quatero.Controls.EvrovanDataGridView()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BestandAlt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BestandNeu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mitarbeiter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.bsLagerBuchungen = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbMitarbeiter = New System.Windows.Forms.ComboBox()
        Me.cmbKorekturgrund = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_Bestand_auf_0 = New Quatero.Controls.EvrovanButton()
        Me.cmd_Buchen = New Quatero.Controls.EvrovanButton()
        Me.txt_Bemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.txt_BuchungsMenge = New Quatero.Controls.EvrovanTextBox()
        Me.btnBuchungsgrundHinzufügen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.bNavLagerBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavLagerBuchungen.SuspendLayout()
        CType(Me.grdLagerBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsLagerBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox1.Controls.Add(Me.bNavLagerBuchungen)
        Me.GroupBox1.Controls.Add(Me.grdLagerBuchungen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 378)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bestands-Buchungen"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Location = New System.Drawing.Point(548, 459)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 4
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = True
        Me.btnEnabledStatus.Visible = False
        '
        'bNavLagerBuchungen
        '
        Me.bNavLagerBuchungen.AddNewItem = Nothing
        Me.bNavLagerBuchungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavLagerBuchungen.AutoSize = False
        Me.bNavLagerBuchungen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavLagerBuchungen.CountItemFormat = "{0} Sätze"
        Me.bNavLagerBuchungen.DeleteItem = Nothing
        Me.bNavLagerBuchungen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavLagerBuchungen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavLagerBuchungen.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.bNavLagerBuchungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavLagerBuchungen.Location = New System.Drawing.Point(8, 348)
        Me.bNavLagerBuchungen.MoveFirstItem = Nothing
        Me.bNavLagerBuchungen.MoveLastItem = Nothing
        Me.bNavLagerBuchungen.MoveNextItem = Nothing
        Me.bNavLagerBuchungen.MovePreviousItem = Nothing
        Me.bNavLagerBuchungen.Name = "bNavLagerBuchungen"
        Me.bNavLagerBuchungen.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.bNavLagerBuchungen.PositionItem = Nothing
        Me.bNavLagerBuchungen.Size = New System.Drawing.Size(761, 32)
        Me.bNavLagerBuchungen.TabIndex = 3
        Me.bNavLagerBuchungen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 29)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 32)
        '
        'grdLagerBuchungen
        '
        Me.grdLagerBuchungen.AllowUserToAddRows = False
        Me.grdLagerBuchungen.AllowUserToDeleteRows = False
        Me.grdLagerBuchungen.AllowUserToResizeRows = False
        Me.grdLagerBuchungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdLagerBuchungen.ColumnHeadersHeight = 34
        Me.grdLagerBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdLagerBuchungen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Datum, Me.BestandAlt, Me.BestandNeu, Me.Menge, Me.Bemerkung, Me.Mitarbeiter})
        Me.grdLagerBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdLagerBuchungen.Location = New System.Drawing.Point(8, 22)
        Me.grdLagerBuchungen.Name = "grdLagerBuchungen"
        Me.grdLagerBuchungen.ReadOnly = True
        Me.grdLagerBuchungen.RowHeadersVisible = False
        Me.grdLagerBuchungen.RowHeadersWidth = 62
        Me.grdLagerBuchungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdLagerBuchungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLagerBuchungen.Size = New System.Drawing.Size(761, 323)
        Me.grdLagerBuchungen.TabIndex = 6
        Me.grdLagerBuchungen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdLagerBuchungen.EvrovanDGVEditColumns = Nothing
        Me.grdLagerBuchungen.EvrovanDGVRegistryKey = "ArtikelDetailsLagerBuchungen"
        Me.grdLagerBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdLagerBuchungen.EvrovanEnableSystemContextMenu = False
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        DataGridViewCellStyle3.Format = "G"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Datum.DefaultCellStyle = DataGridViewCellStyle3
        Me.Datum.HeaderText = "Datum"
        Me.Datum.MinimumWidth = 70
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        Me.Datum.Width = 140
        '
        'BestandAlt
        '
        Me.BestandAlt.DataPropertyName = "BestandAlt"
        Me.BestandAlt.HeaderText = "Bestand vor Buchung"
        Me.BestandAlt.MinimumWidth = 100
        Me.BestandAlt.Name = "BestandAlt"
        Me.BestandAlt.ReadOnly = True
        Me.BestandAlt.Width = 150
        '
        'BestandNeu
        '
        Me.BestandNeu.DataPropertyName = "BestandNeu"
        Me.BestandNeu.HeaderText = "Bestand Neu"
        Me.BestandNeu.MinimumWidth = 80
        Me.BestandNeu.Name = "BestandNeu"
        Me.BestandNeu.ReadOnly = True
        Me.BestandNeu.Width = 150
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Buchungsmenge"
        Me.Menge.MinimumWidth = 50
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        Me.Menge.Width = 150
        '
        'Bemerkung
        '
        Me.Bemerkung.DataPropertyName = "Bemerkung"
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.MinimumWidth = 120
        Me.Bemerkung.Name = "Bemerkung"
        Me.Bemerkung.ReadOnly = True
        Me.Bemerkung.Width = 200
        '
        'Mitarbeiter
        '
        Me.Mitarbeiter.DataPropertyName = "Mitarbeiter"
        Me.Mitarbeiter.HeaderText = "Mitarbeiter"
        Me.Mitarbeiter.MinimumWidth = 8
        Me.Mitarbeiter.Name = "Mitarbeiter"
        Me.Mitarbeiter.ReadOnly = True
        Me.Mitarbeiter.Width = 150
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(735, 476)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 33
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(765, 476)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(22, 22)
        Me.btnNext.TabIndex = 34
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbMitarbeiter)
        Me.GroupBox2.Controls.Add(Me.cmbKorekturgrund)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmd_Bestand_auf_0)
        Me.GroupBox2.Controls.Add(Me.cmd_Buchen)
        Me.GroupBox2.Controls.Add(Me.txt_Bemerkung)
        Me.GroupBox2.Controls.Add(Me.txt_BuchungsMenge)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(774, 73)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(417, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Tag = "cvC:\vb.net\BelletraArtikel\BelleTra.Artikel\ArtikelDetailsBestellungen.vb"
        Me.Label3.Text = "Mitarbeiter"
        '
        'cmbMitarbeiter
        '
        Me.cmbMitarbeiter.FormattingEnabled = True
        Me.cmbMitarbeiter.Location = New System.Drawing.Point(419, 36)
        Me.cmbMitarbeiter.Name = "cmbMitarbeiter"
        Me.cmbMitarbeiter.Size = New System.Drawing.Size(156, 21)
        Me.cmbMitarbeiter.TabIndex = 3
        '
        'cmbKorekturgrund
        '
        Me.cmbKorekturgrund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKorekturgrund.FormattingEnabled = True
        Me.cmbKorekturgrund.Items.AddRange(New Object() {"", "Fehlbestand", "Wareneingang", "Korrektur"})
        Me.cmbKorekturgrund.Location = New System.Drawing.Point(105, 36)
        Me.cmbKorekturgrund.Name = "cmbKorekturgrund"
        Me.cmbKorekturgrund.Size = New System.Drawing.Size(121, 21)
        Me.cmbKorekturgrund.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(103, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Tag = "cvC:\vb.net\BelletraArtikel\BelleTra.Artikel\ArtikelDetailsBestellungen.vb"
        Me.Label2.Text = "Bemerkung"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Tag = "cvC:\vb.net\BelletraArtikel\BelleTra.Artikel\ArtikelDetailsBestellungen.vb"
        Me.Label1.Text = "Buchungs Menge"
        '
        'cmd_Bestand_auf_0
        '
        Me.cmd_Bestand_auf_0.BackColor = System.Drawing.Color.White
        Me.cmd_Bestand_auf_0.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_Bestand_auf_0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_Bestand_auf_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Bestand_auf_0.ForeColor = System.Drawing.Color.Black
        Me.cmd_Bestand_auf_0.Location = New System.Drawing.Point(662, 36)
        Me.cmd_Bestand_auf_0.Name = "cmd_Bestand_auf_0"
        Me.cmd_Bestand_auf_0.Size = New System.Drawing.Size(94, 21)
        Me.cmd_Bestand_auf_0.TabIndex = 5
        Me.cmd_Bestand_auf_0.Text = "Bestand auf 0"
        Me.cmd_Bestand_auf_0.TextColor = System.Drawing.Color.Black
        Me.cmd_Bestand_auf_0.UseVisualStyleBackColor = False
        Me.cmd_Bestand_auf_0.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_Bestand_auf_0.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_Bestand_auf_0.Belletra_BorderRadius = 0
        Me.cmd_Bestand_auf_0.Belletra_BorderSize = 1
        Me.cmd_Bestand_auf_0.Belletra_UseCustomFlatDesign = False
        Me.cmd_Bestand_auf_0.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_Bestand_auf_0.EvrovanClickOnEnter = False
        Me.cmd_Bestand_auf_0.EvrovanImageKey = Nothing
        '
        'cmd_Buchen
        '
        Me.cmd_Buchen.BackColor = System.Drawing.Color.White
        Me.cmd_Buchen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_Buchen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_Buchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Buchen.ForeColor = System.Drawing.Color.Black
        Me.cmd_Buchen.Location = New System.Drawing.Point(581, 36)
        Me.cmd_Buchen.Name = "cmd_Buchen"
        Me.cmd_Buchen.Size = New System.Drawing.Size(75, 21)
        Me.cmd_Buchen.TabIndex = 4
        Me.cmd_Buchen.Text = "Buchen"
        Me.cmd_Buchen.TextColor = System.Drawing.Color.Black
        Me.cmd_Buchen.UseVisualStyleBackColor = False
        Me.cmd_Buchen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_Buchen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_Buchen.Belletra_BorderRadius = 0
        Me.cmd_Buchen.Belletra_BorderSize = 1
        Me.cmd_Buchen.Belletra_UseCustomFlatDesign = False
        Me.cmd_Buchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_Buchen.EvrovanClickOnEnter = False
        Me.cmd_Buchen.EvrovanImageKey = Nothing
        '
        'txt_Bemerkung
        '
        Me.txt_Bemerkung.Location = New System.Drawing.Point(232, 36)
        Me.txt_Bemerkung.Multiline = True
        Me.txt_Bemerkung.Name = "txt_Bemerkung"
        Me.txt_Bemerkung.Size = New System.Drawing.Size(181, 21)
        Me.txt_Bemerkung.TabIndex = 2
        Me.txt_Bemerkung.EvrovanDataBoundProzentBox = False
        Me.txt_Bemerkung.EvrovanFormatEnabled = False
        Me.txt_Bemerkung.EvrovanFormatString = "#,##0.00"
        Me.txt_Bemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_Bemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Bemerkung.EvrovanOnFocusTextSelected = False
        Me.txt_Bemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Bemerkung.EvrovanProzentText = "0,00000"
        Me.txt_Bemerkung.EvrovanSetDefaultValue = True
        Me.txt_Bemerkung.EvrovanWinContextMenuEnabled = True
        '
        'txt_BuchungsMenge
        '
        Me.txt_BuchungsMenge.Location = New System.Drawing.Point(7, 36)
        Me.txt_BuchungsMenge.Multiline = True
        Me.txt_BuchungsMenge.Name = "txt_BuchungsMenge"
        Me.txt_BuchungsMenge.Size = New System.Drawing.Size(94, 21)
        Me.txt_BuchungsMenge.TabIndex = 0
        Me.txt_BuchungsMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_BuchungsMenge.EvrovanDataBoundProzentBox = False
        Me.txt_BuchungsMenge.EvrovanFormatEnabled = False
        Me.txt_BuchungsMenge.EvrovanFormatString = "#,##0.00"
        Me.txt_BuchungsMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txt_BuchungsMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_BuchungsMenge.EvrovanOnFocusTextSelected = False
        Me.txt_BuchungsMenge.EvrovanProzentAusgabeAktivieren = False
        Me.txt_BuchungsMenge.EvrovanProzentText = "0,00000"
        Me.txt_BuchungsMenge.EvrovanSetDefaultValue = True
        Me.txt_BuchungsMenge.EvrovanWinContextMenuEnabled = True
        '
        'btnBuchungsgrundHinzufügen
        '
        Me.btnBuchungsgrundHinzufügen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBuchungsgrundHinzufügen.BackColor = System.Drawing.Color.White
        Me.btnBuchungsgrundHinzufügen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnBuchungsgrundHinzufügen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnBuchungsgrundHinzufügen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuchungsgrundHinzufügen.ForeColor = System.Drawing.Color.Black
        Me.btnBuchungsgrundHinzufügen.Location = New System.Drawing.Point(13, 475)
        Me.btnBuchungsgrundHinzufügen.Name = "btnBuchungsgrundHinzufügen"
        Me.btnBuchungsgrundHinzufügen.Size = New System.Drawing.Size(164, 23)
        Me.btnBuchungsgrundHinzufügen.TabIndex = 9
        Me.btnBuchungsgrundHinzufügen.Text = "Buchungsgrund hinzufügen"
        Me.btnBuchungsgrundHinzufügen.TextColor = System.Drawing.Color.Black
        Me.btnBuchungsgrundHinzufügen.UseVisualStyleBackColor = False
        Me.btnBuchungsgrundHinzufügen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnBuchungsgrundHinzufügen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnBuchungsgrundHinzufügen.Belletra_BorderRadius = 0
        Me.btnBuchungsgrundHinzufügen.Belletra_BorderSize = 1
        Me.btnBuchungsgrundHinzufügen.Belletra_UseCustomFlatDesign = False
        Me.btnBuchungsgrundHinzufügen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBuchungsgrundHinzufügen.EvrovanClickOnEnter = False
        Me.btnBuchungsgrundHinzufügen.EvrovanImageKey = Nothing
        '
        'ArtikelDetailsLagerBuchungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 512)
        Me.Controls.Add(Me.btnBuchungsgrundHinzufügen)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "ArtikelDetailsLagerBuchungen"
        Me.Text = "ArtikelDetailsBestellungen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.bNavLagerBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavLagerBuchungen.ResumeLayout(False)
        Me.bNavLagerBuchungen.PerformLayout()
        CType(Me.grdLagerBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsLagerBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents bNavLagerBuchungen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdLagerBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsLagerBuchungen As System.Windows.Forms.BindingSource
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_Bestand_auf_0 As Quatero.Controls.EvrovanButton
    Friend WithEvents cmd_Buchen As Quatero.Controls.EvrovanButton
    Friend WithEvents txt_Bemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_BuchungsMenge As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKorekturgrund As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbMitarbeiter As ComboBox
    Friend WithEvents Datum As DataGridViewTextBoxColumn
    Friend WithEvents BestandAlt As DataGridViewTextBoxColumn
    Friend WithEvents BestandNeu As DataGridViewTextBoxColumn
    Friend WithEvents Menge As DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung As DataGridViewTextBoxColumn
    Friend WithEvents Mitarbeiter As DataGridViewTextBoxColumn
    Friend WithEvents btnBuchungsgrundHinzufügen As Quatero.Controls.EvrovanButton
End Class
