Partial Class ISBNStapel2
    Inherits LightForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ISBNStapel2))
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtISBN = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdEintragen = New System.Windows.Forms.Button
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
        Me.cmd_InWarenkorb = New System.Windows.Forms.Button
        Me.cmd_InNotizzettel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmb_Datenbank = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_RowCountGefunden = New System.Windows.Forms.Label
        Me.lbl_Info = New System.Windows.Forms.Label
        Me.lbl_RowCountNichtGefunden = New System.Windows.Forms.Label
        Me.cmd_StapelLoeschen = New System.Windows.Forms.Button
        Me.lbl_Bestellzeichen = New System.Windows.Forms.Label
        Me.lbl_Notiz = New System.Windows.Forms.Label
        Me.lbl_Kunde = New System.Windows.Forms.Label
        Me.lbl_Abteilungskennzeichen = New System.Windows.Forms.Label
        Me.txt_Bestellzeichen = New System.Windows.Forms.TextBox
        Me.txt_Notiz = New System.Windows.Forms.TextBox
        Me.txt_Kunde = New System.Windows.Forms.TextBox
        Me.txt_Abteilungskennzeichen = New System.Windows.Forms.TextBox
        Me.lbl_menge = New System.Windows.Forms.Label
        Me.txt_Menge = New System.Windows.Forms.TextBox
        Me.grp_Bestelldaten = New System.Windows.Forms.GroupBox
        Me.txt_KundenID = New System.Windows.Forms.TextBox
        Me.check_Lagerbestellung = New System.Windows.Forms.CheckBox
        Me.cmd_KundeWeg = New System.Windows.Forms.Button
        Me.check_Vormerken = New System.Windows.Forms.CheckBox
        Me.cmd_KundeSuchen = New System.Windows.Forms.Button
        Me.check_Verlagsbest = New System.Windows.Forms.CheckBox
        Me.cmd_SaveFromList = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.grp_CheckAll = New System.Windows.Forms.GroupBox
        Me.cbVorm = New System.Windows.Forms.CheckBox
        Me.cbVerl = New System.Windows.Forms.CheckBox
        Me.cbLager = New System.Windows.Forms.CheckBox
        Me.cmd_InWWS = New System.Windows.Forms.Button
        Me.cmd_TextDatei = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.check_VerlagStehenLassen = New System.Windows.Forms.CheckBox
        Me.cmb_EinheitsVerlag = New System.Windows.Forms.ComboBox
        Me.cbEinheitsverlag = New System.Windows.Forms.CheckBox
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bestellzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Meldenummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vormerken = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Lagerbestellung = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.VerlagsBestellung = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Info = New System.Windows.Forms.DataGridViewImageColumn
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Bestelldaten.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grp_CheckAll.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtISBN
        '
        Me.txtISBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISBN.Location = New System.Drawing.Point(68, 19)
        Me.txtISBN.MaxLength = 20
        Me.txtISBN.Multiline = True
        Me.txtISBN.Name = "txtISBN"
        Me.txtISBN.Size = New System.Drawing.Size(172, 26)
        Me.txtISBN.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "ISBN.........."
        '
        'cmdEintragen
        '
        Me.cmdEintragen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEintragen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEintragen.Image = My.Resources.Resources.pfeilrunter
        Me.cmdEintragen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdEintragen.Location = New System.Drawing.Point(246, 19)
        Me.cmdEintragen.Name = "cmdEintragen"
        Me.cmdEintragen.Size = New System.Drawing.Size(134, 26)
        Me.cmdEintragen.TabIndex = 7
        Me.cmdEintragen.TabStop = False
        Me.cmdEintragen.Text = " ISBN eintragen"
        Me.cmdEintragen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEintragen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdEintragen.UseVisualStyleBackColor = True
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToOrderColumns = True
        Me.grdArtikel.AllowUserToResizeRows = False
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdArtikel.BackgroundColor = System.Drawing.Color.White
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Menge, Me.ISBN, Me.Autor, Me.Titel, Me.Preis, Me.Bestellzeichen, Me.Status, Me.Meldenummer, Me.Vormerken, Me.Lagerbestellung, Me.VerlagsBestellung, Me.Info})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikel.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdArtikel.Location = New System.Drawing.Point(0, 65)
        Me.grdArtikel.MultiSelect = False
        Me.grdArtikel.Name = "grdArtikel"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidth = 20
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(986, 243)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Menge"
        EvrovanDataGridViewDefaultColumn14.Width = 45
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Autor"
        EvrovanDataGridViewDefaultColumn16.Width = 115
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Titel"
        EvrovanDataGridViewDefaultColumn17.Width = 211
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Preis"
        EvrovanDataGridViewDefaultColumn18.Width = 60
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "Bestellzeichen"
        EvrovanDataGridViewDefaultColumn19.Width = 111
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Status"
        EvrovanDataGridViewDefaultColumn20.Width = 116
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Meldenummer"
        EvrovanDataGridViewDefaultColumn21.Width = 40
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Vormerken"
        EvrovanDataGridViewDefaultColumn22.Width = 43
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Lagerbestellung"
        EvrovanDataGridViewDefaultColumn23.Width = 44
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "VerlagsBestellung"
        EvrovanDataGridViewDefaultColumn24.Width = 43
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Info"
        EvrovanDataGridViewDefaultColumn25.Width = 31
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "Galrivik_ISBNStapel2"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdArtikel.TabIndex = 16
        Me.grdArtikel.TabStop = False
        '
        'cmd_InWarenkorb
        '
        Me.cmd_InWarenkorb.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmd_InWarenkorb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InWarenkorb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_InWarenkorb.Image = My.Resources.Resources.bestellen
        Me.cmd_InWarenkorb.Location = New System.Drawing.Point(528, 337)
        Me.cmd_InWarenkorb.Name = "cmd_InWarenkorb"
        Me.cmd_InWarenkorb.Size = New System.Drawing.Size(185, 27)
        Me.cmd_InWarenkorb.TabIndex = 10
        Me.cmd_InWarenkorb.TabStop = False
        Me.cmd_InWarenkorb.Text = "In Warenkorb eintragen"
        Me.cmd_InWarenkorb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_InWarenkorb.UseVisualStyleBackColor = True
        '
        'cmd_InNotizzettel
        '
        Me.cmd_InNotizzettel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmd_InNotizzettel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InNotizzettel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_InNotizzettel.Image = My.Resources.Resources.neuesDokument
        Me.cmd_InNotizzettel.Location = New System.Drawing.Point(340, 337)
        Me.cmd_InNotizzettel.Name = "cmd_InNotizzettel"
        Me.cmd_InNotizzettel.Size = New System.Drawing.Size(182, 27)
        Me.cmd_InNotizzettel.TabIndex = 9
        Me.cmd_InNotizzettel.TabStop = False
        Me.cmd_InNotizzettel.Text = "In Notizzettel eintragen"
        Me.cmd_InNotizzettel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_InNotizzettel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "GALRIVIK Stapelverarbeitung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_Datenbank
        '
        Me.cmb_Datenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Datenbank.FormattingEnabled = True
        Me.cmb_Datenbank.Location = New System.Drawing.Point(83, 35)
        Me.cmb_Datenbank.Name = "cmb_Datenbank"
        Me.cmb_Datenbank.Size = New System.Drawing.Size(300, 26)
        Me.cmb_Datenbank.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 18)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Katalog......"
        '
        'lbl_RowCountGefunden
        '
        Me.lbl_RowCountGefunden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_RowCountGefunden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RowCountGefunden.ForeColor = System.Drawing.Color.Black
        Me.lbl_RowCountGefunden.Image = My.Resources.Resources.info
        Me.lbl_RowCountGefunden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_RowCountGefunden.Location = New System.Drawing.Point(913, 308)
        Me.lbl_RowCountGefunden.Name = "lbl_RowCountGefunden"
        Me.lbl_RowCountGefunden.Size = New System.Drawing.Size(73, 18)
        Me.lbl_RowCountGefunden.TabIndex = 19
        Me.lbl_RowCountGefunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Info
        '
        Me.lbl_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Info.ForeColor = System.Drawing.Color.Black
        Me.lbl_Info.Location = New System.Drawing.Point(0, 308)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(844, 18)
        Me.lbl_Info.TabIndex = 19
        Me.lbl_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RowCountNichtGefunden
        '
        Me.lbl_RowCountNichtGefunden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_RowCountNichtGefunden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RowCountNichtGefunden.ForeColor = System.Drawing.Color.Black
        Me.lbl_RowCountNichtGefunden.Image = My.Resources.Resources.Loeschen
        Me.lbl_RowCountNichtGefunden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_RowCountNichtGefunden.Location = New System.Drawing.Point(843, 308)
        Me.lbl_RowCountNichtGefunden.Name = "lbl_RowCountNichtGefunden"
        Me.lbl_RowCountNichtGefunden.Size = New System.Drawing.Size(72, 18)
        Me.lbl_RowCountNichtGefunden.TabIndex = 19
        Me.lbl_RowCountNichtGefunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_StapelLoeschen
        '
        Me.cmd_StapelLoeschen.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmd_StapelLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_StapelLoeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StapelLoeschen.Image = My.Resources.Resources.Loeschen
        Me.cmd_StapelLoeschen.Location = New System.Drawing.Point(181, 337)
        Me.cmd_StapelLoeschen.Name = "cmd_StapelLoeschen"
        Me.cmd_StapelLoeschen.Size = New System.Drawing.Size(153, 27)
        Me.cmd_StapelLoeschen.TabIndex = 8
        Me.cmd_StapelLoeschen.TabStop = False
        Me.cmd_StapelLoeschen.Text = "ISBN Stapel leeren"
        Me.cmd_StapelLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_StapelLoeschen.UseVisualStyleBackColor = True
        '
        'lbl_Bestellzeichen
        '
        Me.lbl_Bestellzeichen.AutoSize = True
        Me.lbl_Bestellzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bestellzeichen.Location = New System.Drawing.Point(134, 25)
        Me.lbl_Bestellzeichen.Name = "lbl_Bestellzeichen"
        Me.lbl_Bestellzeichen.Size = New System.Drawing.Size(123, 18)
        Me.lbl_Bestellzeichen.TabIndex = 22
        Me.lbl_Bestellzeichen.Text = "Bestellzeichen....."
        '
        'lbl_Notiz
        '
        Me.lbl_Notiz.AutoSize = True
        Me.lbl_Notiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Notiz.Location = New System.Drawing.Point(3, 67)
        Me.lbl_Notiz.Name = "lbl_Notiz"
        Me.lbl_Notiz.Size = New System.Drawing.Size(71, 18)
        Me.lbl_Notiz.TabIndex = 22
        Me.lbl_Notiz.Text = "Notiz......."
        '
        'lbl_Kunde
        '
        Me.lbl_Kunde.AutoSize = True
        Me.lbl_Kunde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kunde.Location = New System.Drawing.Point(391, 25)
        Me.lbl_Kunde.Name = "lbl_Kunde"
        Me.lbl_Kunde.Size = New System.Drawing.Size(78, 18)
        Me.lbl_Kunde.TabIndex = 22
        Me.lbl_Kunde.Text = "Kunde......."
        '
        'lbl_Abteilungskennzeichen
        '
        Me.lbl_Abteilungskennzeichen.AutoSize = True
        Me.lbl_Abteilungskennzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Abteilungskennzeichen.Location = New System.Drawing.Point(391, 68)
        Me.lbl_Abteilungskennzeichen.Name = "lbl_Abteilungskennzeichen"
        Me.lbl_Abteilungskennzeichen.Size = New System.Drawing.Size(79, 18)
        Me.lbl_Abteilungskennzeichen.TabIndex = 22
        Me.lbl_Abteilungskennzeichen.Text = "Abteil. ......."
        '
        'txt_Bestellzeichen
        '
        Me.txt_Bestellzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Bestellzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bestellzeichen.Location = New System.Drawing.Point(246, 23)
        Me.txt_Bestellzeichen.Name = "txt_Bestellzeichen"
        Me.txt_Bestellzeichen.Size = New System.Drawing.Size(134, 24)
        Me.txt_Bestellzeichen.TabIndex = 3
        '
        'txt_Notiz
        '
        Me.txt_Notiz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Notiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Notiz.Location = New System.Drawing.Point(70, 65)
        Me.txt_Notiz.Name = "txt_Notiz"
        Me.txt_Notiz.Size = New System.Drawing.Size(310, 24)
        Me.txt_Notiz.TabIndex = 4
        '
        'txt_Kunde
        '
        Me.txt_Kunde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Kunde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Kunde.Location = New System.Drawing.Point(458, 23)
        Me.txt_Kunde.Name = "txt_Kunde"
        Me.txt_Kunde.Size = New System.Drawing.Size(147, 24)
        Me.txt_Kunde.TabIndex = 5
        '
        'txt_Abteilungskennzeichen
        '
        Me.txt_Abteilungskennzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Abteilungskennzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Abteilungskennzeichen.Location = New System.Drawing.Point(458, 65)
        Me.txt_Abteilungskennzeichen.Name = "txt_Abteilungskennzeichen"
        Me.txt_Abteilungskennzeichen.Size = New System.Drawing.Size(147, 24)
        Me.txt_Abteilungskennzeichen.TabIndex = 6
        '
        'lbl_menge
        '
        Me.lbl_menge.AutoSize = True
        Me.lbl_menge.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_menge.Location = New System.Drawing.Point(3, 25)
        Me.lbl_menge.Name = "lbl_menge"
        Me.lbl_menge.Size = New System.Drawing.Size(73, 18)
        Me.lbl_menge.TabIndex = 22
        Me.lbl_menge.Text = "Menge....."
        '
        'txt_Menge
        '
        Me.txt_Menge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Menge.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Menge.Location = New System.Drawing.Point(70, 23)
        Me.txt_Menge.Name = "txt_Menge"
        Me.txt_Menge.Size = New System.Drawing.Size(50, 24)
        Me.txt_Menge.TabIndex = 2
        Me.txt_Menge.Text = "1"
        '
        'grp_Bestelldaten
        '
        Me.grp_Bestelldaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_KundenID)
        Me.grp_Bestelldaten.Controls.Add(Me.check_Lagerbestellung)
        Me.grp_Bestelldaten.Controls.Add(Me.cmd_KundeWeg)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Abteilungskennzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.check_Vormerken)
        Me.grp_Bestelldaten.Controls.Add(Me.cmd_KundeSuchen)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Menge)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Notiz)
        Me.grp_Bestelldaten.Controls.Add(Me.check_Verlagsbest)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Bestellzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_menge)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Bestellzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Abteilungskennzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Notiz)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Kunde)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Kunde)
        Me.grp_Bestelldaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Bestelldaten.Location = New System.Drawing.Point(11, 91)
        Me.grp_Bestelldaten.Name = "grp_Bestelldaten"
        Me.grp_Bestelldaten.Size = New System.Drawing.Size(992, 99)
        Me.grp_Bestelldaten.TabIndex = 24
        Me.grp_Bestelldaten.TabStop = False
        Me.grp_Bestelldaten.Text = "Einheitliche Bestelldaten für einen Kunden"
        '
        'txt_KundenID
        '
        Me.txt_KundenID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_KundenID.Location = New System.Drawing.Point(581, 23)
        Me.txt_KundenID.Name = "txt_KundenID"
        Me.txt_KundenID.Size = New System.Drawing.Size(24, 24)
        Me.txt_KundenID.TabIndex = 30
        Me.txt_KundenID.Visible = False
        '
        'check_Lagerbestellung
        '
        Me.check_Lagerbestellung.AutoSize = True
        Me.check_Lagerbestellung.Location = New System.Drawing.Point(793, 25)
        Me.check_Lagerbestellung.Name = "check_Lagerbestellung"
        Me.check_Lagerbestellung.Size = New System.Drawing.Size(96, 22)
        Me.check_Lagerbestellung.TabIndex = 27
        Me.check_Lagerbestellung.Text = "Lagerbest."
        Me.check_Lagerbestellung.UseVisualStyleBackColor = True
        '
        'cmd_KundeWeg
        '
        Me.cmd_KundeWeg.Image = My.Resources.Resources.Loeschen
        Me.cmd_KundeWeg.Location = New System.Drawing.Point(630, 22)
        Me.cmd_KundeWeg.Name = "cmd_KundeWeg"
        Me.cmd_KundeWeg.Size = New System.Drawing.Size(25, 26)
        Me.cmd_KundeWeg.TabIndex = 29
        Me.cmd_KundeWeg.UseVisualStyleBackColor = True
        '
        'check_Vormerken
        '
        Me.check_Vormerken.AutoSize = True
        Me.check_Vormerken.Location = New System.Drawing.Point(687, 24)
        Me.check_Vormerken.Name = "check_Vormerken"
        Me.check_Vormerken.Size = New System.Drawing.Size(100, 22)
        Me.check_Vormerken.TabIndex = 26
        Me.check_Vormerken.Text = "Vormerken"
        Me.check_Vormerken.UseVisualStyleBackColor = True
        '
        'cmd_KundeSuchen
        '
        Me.cmd_KundeSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_KundeSuchen.Location = New System.Drawing.Point(605, 22)
        Me.cmd_KundeSuchen.Name = "cmd_KundeSuchen"
        Me.cmd_KundeSuchen.Size = New System.Drawing.Size(26, 26)
        Me.cmd_KundeSuchen.TabIndex = 29
        Me.cmd_KundeSuchen.Text = "..."
        Me.cmd_KundeSuchen.UseVisualStyleBackColor = True
        '
        'check_Verlagsbest
        '
        Me.check_Verlagsbest.AutoSize = True
        Me.check_Verlagsbest.Location = New System.Drawing.Point(687, 66)
        Me.check_Verlagsbest.Name = "check_Verlagsbest"
        Me.check_Verlagsbest.Size = New System.Drawing.Size(94, 22)
        Me.check_Verlagsbest.TabIndex = 28
        Me.check_Verlagsbest.Text = "Verl. Best."
        Me.check_Verlagsbest.UseVisualStyleBackColor = True
        '
        'cmd_SaveFromList
        '
        Me.cmd_SaveFromList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_SaveFromList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SaveFromList.Location = New System.Drawing.Point(386, 19)
        Me.cmd_SaveFromList.Name = "cmd_SaveFromList"
        Me.cmd_SaveFromList.Size = New System.Drawing.Size(183, 26)
        Me.cmd_SaveFromList.TabIndex = 21
        Me.cmd_SaveFromList.Text = "Liste übernehmen"
        Me.cmd_SaveFromList.UseVisualStyleBackColor = True
        Me.cmd_SaveFromList.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmd_SaveFromList)
        Me.GroupBox2.Controls.Add(Me.grp_CheckAll)
        Me.GroupBox2.Controls.Add(Me.cmd_InWWS)
        Me.GroupBox2.Controls.Add(Me.cmd_TextDatei)
        Me.GroupBox2.Controls.Add(Me.cmd_StapelLoeschen)
        Me.GroupBox2.Controls.Add(Me.lbl_Info)
        Me.GroupBox2.Controls.Add(Me.lbl_RowCountNichtGefunden)
        Me.GroupBox2.Controls.Add(Me.lbl_RowCountGefunden)
        Me.GroupBox2.Controls.Add(Me.cmd_InNotizzettel)
        Me.GroupBox2.Controls.Add(Me.cmd_InWarenkorb)
        Me.GroupBox2.Controls.Add(Me.grdArtikel)
        Me.GroupBox2.Controls.Add(Me.txtISBN)
        Me.GroupBox2.Controls.Add(Me.cmdEintragen)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(992, 374)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'grp_CheckAll
        '
        Me.grp_CheckAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_CheckAll.Controls.Add(Me.cbVorm)
        Me.grp_CheckAll.Controls.Add(Me.cbVerl)
        Me.grp_CheckAll.Controls.Add(Me.cbLager)
        Me.grp_CheckAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.grp_CheckAll.Location = New System.Drawing.Point(575, 10)
        Me.grp_CheckAll.Name = "grp_CheckAll"
        Me.grp_CheckAll.Size = New System.Drawing.Size(411, 49)
        Me.grp_CheckAll.TabIndex = 30
        Me.grp_CheckAll.TabStop = False
        Me.grp_CheckAll.Text = "Alle Markieren"
        '
        'cbVorm
        '
        Me.cbVorm.AutoSize = True
        Me.cbVorm.Location = New System.Drawing.Point(8, 19)
        Me.cbVorm.Name = "cbVorm"
        Me.cbVorm.Size = New System.Drawing.Size(100, 22)
        Me.cbVorm.TabIndex = 27
        Me.cbVorm.Text = "Vormerken"
        Me.cbVorm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbVorm.UseVisualStyleBackColor = True
        '
        'cbVerl
        '
        Me.cbVerl.AutoSize = True
        Me.cbVerl.Location = New System.Drawing.Point(250, 19)
        Me.cbVerl.Name = "cbVerl"
        Me.cbVerl.Size = New System.Drawing.Size(142, 22)
        Me.cbVerl.TabIndex = 29
        Me.cbVerl.Text = "Verlagsbestellung"
        Me.cbVerl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbVerl.UseVisualStyleBackColor = True
        '
        'cbLager
        '
        Me.cbLager.AutoSize = True
        Me.cbLager.Location = New System.Drawing.Point(114, 19)
        Me.cbLager.Name = "cbLager"
        Me.cbLager.Size = New System.Drawing.Size(130, 22)
        Me.cbLager.TabIndex = 28
        Me.cbLager.Text = "Lagerbestellung"
        Me.cbLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbLager.UseVisualStyleBackColor = True
        '
        'cmd_InWWS
        '
        Me.cmd_InWWS.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmd_InWWS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InWWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_InWWS.Image = My.Resources.Resources.link
        Me.cmd_InWWS.Location = New System.Drawing.Point(719, 337)
        Me.cmd_InWWS.Name = "cmd_InWWS"
        Me.cmd_InWWS.Size = New System.Drawing.Size(257, 27)
        Me.cmd_InWWS.TabIndex = 22
        Me.cmd_InWWS.Text = "In die Warenwirtschaft exportieren"
        Me.cmd_InWWS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_InWWS.UseVisualStyleBackColor = True
        '
        'cmd_TextDatei
        '
        Me.cmd_TextDatei.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmd_TextDatei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_TextDatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_TextDatei.Image = My.Resources.Resources.import
        Me.cmd_TextDatei.Location = New System.Drawing.Point(11, 337)
        Me.cmd_TextDatei.Name = "cmd_TextDatei"
        Me.cmd_TextDatei.Size = New System.Drawing.Size(165, 27)
        Me.cmd_TextDatei.TabIndex = 20
        Me.cmd_TextDatei.TabStop = False
        Me.cmd_TextDatei.Text = "Aus Datei einlesen"
        Me.cmd_TextDatei.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_TextDatei.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'check_VerlagStehenLassen
        '
        Me.check_VerlagStehenLassen.AutoSize = True
        Me.check_VerlagStehenLassen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_VerlagStehenLassen.Location = New System.Drawing.Point(19, 63)
        Me.check_VerlagStehenLassen.Name = "check_VerlagStehenLassen"
        Me.check_VerlagStehenLassen.Size = New System.Drawing.Size(316, 22)
        Me.check_VerlagStehenLassen.TabIndex = 27
        Me.check_VerlagStehenLassen.Text = "Verlagspräfix nach Eintragung stehen lassen"
        Me.check_VerlagStehenLassen.UseVisualStyleBackColor = True
        '
        'cmb_EinheitsVerlag
        '
        Me.cmb_EinheitsVerlag.Enabled = False
        Me.cmb_EinheitsVerlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_EinheitsVerlag.FormattingEnabled = True
        Me.cmb_EinheitsVerlag.Location = New System.Drawing.Point(599, 35)
        Me.cmb_EinheitsVerlag.Name = "cmb_EinheitsVerlag"
        Me.cmb_EinheitsVerlag.Size = New System.Drawing.Size(300, 26)
        Me.cmb_EinheitsVerlag.TabIndex = 28
        '
        'cbEinheitsverlag
        '
        Me.cbEinheitsverlag.AutoSize = True
        Me.cbEinheitsverlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEinheitsverlag.Location = New System.Drawing.Point(405, 37)
        Me.cbEinheitsverlag.Name = "cbEinheitsverlag"
        Me.cbEinheitsverlag.Size = New System.Drawing.Size(210, 22)
        Me.cbEinheitsverlag.TabIndex = 30
        Me.cbEinheitsverlag.Text = "Einheitlich bestellen bei ......."
        Me.cbEinheitsverlag.UseVisualStyleBackColor = True
        '
        'Menge
        '
        Me.Menge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Menge.DefaultCellStyle = DataGridViewCellStyle8
        Me.Menge.FillWeight = 181.5434!
        Me.Menge.HeaderText = "Menge"
        Me.Menge.MinimumWidth = 45
        Me.Menge.Name = "Menge"
        Me.Menge.Width = 45
        '
        'ISBN
        '
        Me.ISBN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ISBN.DefaultCellStyle = DataGridViewCellStyle2
        Me.ISBN.HeaderText = "ISBN/EAN"
        Me.ISBN.MinimumWidth = 100
        Me.ISBN.Name = "ISBN"
        '
        'Autor
        '
        Me.Autor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Autor.DefaultCellStyle = DataGridViewCellStyle3
        Me.Autor.FillWeight = 58.90142!
        Me.Autor.HeaderText = "Autor"
        Me.Autor.MinimumWidth = 115
        Me.Autor.Name = "Autor"
        Me.Autor.ReadOnly = True
        Me.Autor.Width = 115
        '
        'Titel
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Titel.DefaultCellStyle = DataGridViewCellStyle4
        Me.Titel.HeaderText = "Titel"
        Me.Titel.MinimumWidth = 210
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        '
        'Preis
        '
        Me.Preis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Preis.DefaultCellStyle = DataGridViewCellStyle5
        Me.Preis.FillWeight = 91.61877!
        Me.Preis.HeaderText = "Preis"
        Me.Preis.MinimumWidth = 60
        Me.Preis.Name = "Preis"
        Me.Preis.ReadOnly = True
        Me.Preis.Width = 60
        '
        'Bestellzeichen
        '
        Me.Bestellzeichen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bestellzeichen.DefaultCellStyle = DataGridViewCellStyle6
        Me.Bestellzeichen.HeaderText = "Bestellzeichen"
        Me.Bestellzeichen.MinimumWidth = 110
        Me.Bestellzeichen.Name = "Bestellzeichen"
        Me.Bestellzeichen.Width = 111
        '
        'Status
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Status.DefaultCellStyle = DataGridViewCellStyle7
        Me.Status.FillWeight = 131.3014!
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 115
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'Meldenummer
        '
        Me.Meldenummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Meldenummer.DefaultCellStyle = DataGridViewCellStyle9
        Me.Meldenummer.FillWeight = 22.90469!
        Me.Meldenummer.HeaderText = "MNr"
        Me.Meldenummer.MinimumWidth = 40
        Me.Meldenummer.Name = "Meldenummer"
        Me.Meldenummer.ReadOnly = True
        Me.Meldenummer.Width = 40
        '
        'Vormerken
        '
        Me.Vormerken.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Vormerken.FillWeight = 91.61877!
        Me.Vormerken.HeaderText = "Vorm."
        Me.Vormerken.MinimumWidth = 40
        Me.Vormerken.Name = "Vormerken"
        Me.Vormerken.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Vormerken.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Vormerken.Width = 43
        '
        'Lagerbestellung
        '
        Me.Lagerbestellung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Lagerbestellung.HeaderText = "Lager"
        Me.Lagerbestellung.MinimumWidth = 40
        Me.Lagerbestellung.Name = "Lagerbestellung"
        Me.Lagerbestellung.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lagerbestellung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Lagerbestellung.Width = 44
        '
        'VerlagsBestellung
        '
        Me.VerlagsBestellung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VerlagsBestellung.HeaderText = "Verl."
        Me.VerlagsBestellung.MinimumWidth = 40
        Me.VerlagsBestellung.Name = "VerlagsBestellung"
        Me.VerlagsBestellung.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VerlagsBestellung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VerlagsBestellung.Width = 43
        '
        'Info
        '
        Me.Info.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Info.FillWeight = 23.957!
        Me.Info.HeaderText = "Info"
        Me.Info.MinimumWidth = 30
        Me.Info.Name = "Info"
        Me.Info.ReadOnly = True
        Me.Info.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Info.Width = 31
        '
        'ISBNStapel2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1015, 582)
        Me.Controls.Add(Me.check_VerlagStehenLassen)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grp_Bestelldaten)
        Me.Controls.Add(Me.cmb_Datenbank)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_EinheitsVerlag)
        Me.Controls.Add(Me.cbEinheitsverlag)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ISBNStapel2"
        Me.Text = "ISBNStapel"
        Me.Controls.SetChildIndex(Me.cbEinheitsverlag, 0)
        Me.Controls.SetChildIndex(Me.cmb_EinheitsVerlag, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cmb_Datenbank, 0)
        Me.Controls.SetChildIndex(Me.grp_Bestelldaten, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.check_VerlagStehenLassen, 0)
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Bestelldaten.ResumeLayout(False)
        Me.grp_Bestelldaten.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grp_CheckAll.ResumeLayout(False)
        Me.grp_CheckAll.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
