<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ISBNStapel
    Inherits GALRIVIK.LightForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ISBNStapel))
        Me.txtISBN = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdEintragen = New System.Windows.Forms.Button()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Meldenummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Info = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cmd_InWarenkorb = New System.Windows.Forms.Button()
        Me.cmd_InNotizzettel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_Datenbank = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_RowCountGefunden = New System.Windows.Forms.Label()
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.lbl_RowCountNichtGefunden = New System.Windows.Forms.Label()
        Me.cmd_StapelLoeschen = New System.Windows.Forms.Button()
        Me.lbl_Bestellzeichen = New System.Windows.Forms.Label()
        Me.lbl_Notiz = New System.Windows.Forms.Label()
        Me.lbl_Kunde = New System.Windows.Forms.Label()
        Me.lbl_Abteilungskennzeichen = New System.Windows.Forms.Label()
        Me.txt_Bestellzeichen = New System.Windows.Forms.TextBox()
        Me.txt_Notiz = New System.Windows.Forms.TextBox()
        Me.txt_Kunde = New System.Windows.Forms.TextBox()
        Me.txt_Abteilungskennzeichen = New System.Windows.Forms.TextBox()
        Me.lbl_menge = New System.Windows.Forms.Label()
        Me.txt_Menge = New System.Windows.Forms.TextBox()
        Me.grp_Bestelldaten = New System.Windows.Forms.GroupBox()
        Me.txt_KundenID = New System.Windows.Forms.TextBox()
        Me.check_Lagerbestellung = New System.Windows.Forms.CheckBox()
        Me.check_Vormerken = New System.Windows.Forms.CheckBox()
        Me.cmd_KundeWeg = New System.Windows.Forms.Button()
        Me.cmd_Bestelldaten = New System.Windows.Forms.Button()
        Me.cmd_KundeSuchen = New System.Windows.Forms.Button()
        Me.check_Verlagsbest = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmd_InWWS = New System.Windows.Forms.Button()
        Me.cmd_SaveFromList = New System.Windows.Forms.Button()
        Me.cmd_TextDatei = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.check_VerlagStehenLassen = New System.Windows.Forms.CheckBox()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Bestelldaten.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtISBN
        '
        Me.txtISBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISBN.Location = New System.Drawing.Point(68, 10)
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
        Me.Label2.Location = New System.Drawing.Point(6, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "ISBN.........."
        '
        'cmdEintragen
        '
        Me.cmdEintragen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEintragen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEintragen.Image = Global.GALRIVIK.My.Resources.Resources.pfeilrunter
        Me.cmdEintragen.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdEintragen.Location = New System.Drawing.Point(246, 10)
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
        Me.grdArtikel.AllowUserToResizeRows = False
        Me.grdArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdArtikel.BackgroundColor = System.Drawing.Color.White
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ISBN, Me.Status, Me.Meldenummer, Me.Info})
        Me.grdArtikel.Location = New System.Drawing.Point(1, 40)
        Me.grdArtikel.MultiSelect = False
        Me.grdArtikel.Name = "grdArtikel"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidth = 8
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(379, 220)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "Galrivik_ISBNStapel"
        Me.grdArtikel.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdArtikel.TabIndex = 16
        Me.grdArtikel.TabStop = False
        '
        'ISBN
        '
        Me.ISBN.FillWeight = 95.0!
        Me.ISBN.HeaderText = "ISBN/EAN"
        Me.ISBN.MinimumWidth = 95
        Me.ISBN.Name = "ISBN"
        '
        'Status
        '
        Me.Status.FillWeight = 143.3128!
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'Meldenummer
        '
        Me.Meldenummer.FillWeight = 25.0!
        Me.Meldenummer.HeaderText = "MNr"
        Me.Meldenummer.MinimumWidth = 25
        Me.Meldenummer.Name = "Meldenummer"
        Me.Meldenummer.ReadOnly = True
        '
        'Info
        '
        Me.Info.FillWeight = 26.14858!
        Me.Info.HeaderText = "Info"
        Me.Info.MinimumWidth = 20
        Me.Info.Name = "Info"
        Me.Info.ReadOnly = True
        Me.Info.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'cmd_InWarenkorb
        '
        Me.cmd_InWarenkorb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InWarenkorb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_InWarenkorb.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_InWarenkorb.Location = New System.Drawing.Point(193, 313)
        Me.cmd_InWarenkorb.Name = "cmd_InWarenkorb"
        Me.cmd_InWarenkorb.Size = New System.Drawing.Size(187, 27)
        Me.cmd_InWarenkorb.TabIndex = 10
        Me.cmd_InWarenkorb.TabStop = False
        Me.cmd_InWarenkorb.Text = "In Warenkorb eintragen"
        Me.cmd_InWarenkorb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_InWarenkorb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_InWarenkorb.UseVisualStyleBackColor = True
        '
        'cmd_InNotizzettel
        '
        Me.cmd_InNotizzettel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InNotizzettel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_InNotizzettel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_InNotizzettel.Location = New System.Drawing.Point(1, 313)
        Me.cmd_InNotizzettel.Name = "cmd_InNotizzettel"
        Me.cmd_InNotizzettel.Size = New System.Drawing.Size(186, 27)
        Me.cmd_InNotizzettel.TabIndex = 9
        Me.cmd_InNotizzettel.TabStop = False
        Me.cmd_InNotizzettel.Text = "In Notizzettel eintragen"
        Me.cmd_InNotizzettel.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lbl_RowCountGefunden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RowCountGefunden.ForeColor = System.Drawing.Color.Black
        Me.lbl_RowCountGefunden.Image = Global.GALRIVIK.My.Resources.Resources.info
        Me.lbl_RowCountGefunden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_RowCountGefunden.Location = New System.Drawing.Point(308, 259)
        Me.lbl_RowCountGefunden.Name = "lbl_RowCountGefunden"
        Me.lbl_RowCountGefunden.Size = New System.Drawing.Size(72, 18)
        Me.lbl_RowCountGefunden.TabIndex = 19
        Me.lbl_RowCountGefunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Info
        '
        Me.lbl_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Info.ForeColor = System.Drawing.Color.Black
        Me.lbl_Info.Location = New System.Drawing.Point(1, 259)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(238, 18)
        Me.lbl_Info.TabIndex = 19
        Me.lbl_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RowCountNichtGefunden
        '
        Me.lbl_RowCountNichtGefunden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RowCountNichtGefunden.ForeColor = System.Drawing.Color.Black
        Me.lbl_RowCountNichtGefunden.Image = Global.GALRIVIK.My.Resources.Resources.Loeschen
        Me.lbl_RowCountNichtGefunden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_RowCountNichtGefunden.Location = New System.Drawing.Point(238, 259)
        Me.lbl_RowCountNichtGefunden.Name = "lbl_RowCountNichtGefunden"
        Me.lbl_RowCountNichtGefunden.Size = New System.Drawing.Size(71, 18)
        Me.lbl_RowCountNichtGefunden.TabIndex = 19
        Me.lbl_RowCountNichtGefunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_StapelLoeschen
        '
        Me.cmd_StapelLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_StapelLoeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StapelLoeschen.Location = New System.Drawing.Point(193, 281)
        Me.cmd_StapelLoeschen.Name = "cmd_StapelLoeschen"
        Me.cmd_StapelLoeschen.Size = New System.Drawing.Size(186, 27)
        Me.cmd_StapelLoeschen.TabIndex = 8
        Me.cmd_StapelLoeschen.TabStop = False
        Me.cmd_StapelLoeschen.Text = "ISBN Stapel leeren"
        Me.cmd_StapelLoeschen.UseVisualStyleBackColor = True
        '
        'lbl_Bestellzeichen
        '
        Me.lbl_Bestellzeichen.AutoSize = True
        Me.lbl_Bestellzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bestellzeichen.Location = New System.Drawing.Point(124, 25)
        Me.lbl_Bestellzeichen.Name = "lbl_Bestellzeichen"
        Me.lbl_Bestellzeichen.Size = New System.Drawing.Size(123, 18)
        Me.lbl_Bestellzeichen.TabIndex = 22
        Me.lbl_Bestellzeichen.Text = "Bestellzeichen....."
        '
        'lbl_Notiz
        '
        Me.lbl_Notiz.AutoSize = True
        Me.lbl_Notiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Notiz.Location = New System.Drawing.Point(3, 85)
        Me.lbl_Notiz.Name = "lbl_Notiz"
        Me.lbl_Notiz.Size = New System.Drawing.Size(71, 18)
        Me.lbl_Notiz.TabIndex = 22
        Me.lbl_Notiz.Text = "Notiz......."
        '
        'lbl_Kunde
        '
        Me.lbl_Kunde.AutoSize = True
        Me.lbl_Kunde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kunde.Location = New System.Drawing.Point(3, 55)
        Me.lbl_Kunde.Name = "lbl_Kunde"
        Me.lbl_Kunde.Size = New System.Drawing.Size(78, 18)
        Me.lbl_Kunde.TabIndex = 22
        Me.lbl_Kunde.Text = "Kunde......."
        '
        'lbl_Abteilungskennzeichen
        '
        Me.lbl_Abteilungskennzeichen.AutoSize = True
        Me.lbl_Abteilungskennzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Abteilungskennzeichen.Location = New System.Drawing.Point(3, 116)
        Me.lbl_Abteilungskennzeichen.Name = "lbl_Abteilungskennzeichen"
        Me.lbl_Abteilungskennzeichen.Size = New System.Drawing.Size(79, 18)
        Me.lbl_Abteilungskennzeichen.TabIndex = 22
        Me.lbl_Abteilungskennzeichen.Text = "Abteil. ......."
        '
        'txt_Bestellzeichen
        '
        Me.txt_Bestellzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Bestellzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bestellzeichen.Location = New System.Drawing.Point(236, 23)
        Me.txt_Bestellzeichen.Name = "txt_Bestellzeichen"
        Me.txt_Bestellzeichen.Size = New System.Drawing.Size(134, 24)
        Me.txt_Bestellzeichen.TabIndex = 3
        '
        'txt_Notiz
        '
        Me.txt_Notiz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Notiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Notiz.Location = New System.Drawing.Point(70, 83)
        Me.txt_Notiz.Name = "txt_Notiz"
        Me.txt_Notiz.Size = New System.Drawing.Size(196, 24)
        Me.txt_Notiz.TabIndex = 4
        '
        'txt_Kunde
        '
        Me.txt_Kunde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Kunde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Kunde.Location = New System.Drawing.Point(70, 53)
        Me.txt_Kunde.Name = "txt_Kunde"
        Me.txt_Kunde.Size = New System.Drawing.Size(147, 24)
        Me.txt_Kunde.TabIndex = 5
        '
        'txt_Abteilungskennzeichen
        '
        Me.txt_Abteilungskennzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Abteilungskennzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Abteilungskennzeichen.Location = New System.Drawing.Point(70, 113)
        Me.txt_Abteilungskennzeichen.Name = "txt_Abteilungskennzeichen"
        Me.txt_Abteilungskennzeichen.Size = New System.Drawing.Size(196, 24)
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
        Me.grp_Bestelldaten.Controls.Add(Me.txt_KundenID)
        Me.grp_Bestelldaten.Controls.Add(Me.check_Lagerbestellung)
        Me.grp_Bestelldaten.Controls.Add(Me.check_Vormerken)
        Me.grp_Bestelldaten.Controls.Add(Me.cmd_KundeWeg)
        Me.grp_Bestelldaten.Controls.Add(Me.cmd_Bestelldaten)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Abteilungskennzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.cmd_KundeSuchen)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Menge)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Notiz)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Bestellzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_menge)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Bestellzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Abteilungskennzeichen)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Notiz)
        Me.grp_Bestelldaten.Controls.Add(Me.txt_Kunde)
        Me.grp_Bestelldaten.Controls.Add(Me.lbl_Kunde)
        Me.grp_Bestelldaten.Controls.Add(Me.check_Verlagsbest)
        Me.grp_Bestelldaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Bestelldaten.Location = New System.Drawing.Point(13, 86)
        Me.grp_Bestelldaten.Name = "grp_Bestelldaten"
        Me.grp_Bestelldaten.Size = New System.Drawing.Size(378, 140)
        Me.grp_Bestelldaten.TabIndex = 24
        Me.grp_Bestelldaten.TabStop = False
        Me.grp_Bestelldaten.Text = "Einheitliche Bestelldaten für einen Kunden"
        '
        'txt_KundenID
        '
        Me.txt_KundenID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_KundenID.Location = New System.Drawing.Point(193, 53)
        Me.txt_KundenID.Name = "txt_KundenID"
        Me.txt_KundenID.Size = New System.Drawing.Size(24, 24)
        Me.txt_KundenID.TabIndex = 30
        Me.txt_KundenID.Visible = False
        '
        'check_Lagerbestellung
        '
        Me.check_Lagerbestellung.AutoSize = True
        Me.check_Lagerbestellung.Location = New System.Drawing.Point(272, 114)
        Me.check_Lagerbestellung.Name = "check_Lagerbestellung"
        Me.check_Lagerbestellung.Size = New System.Drawing.Size(96, 22)
        Me.check_Lagerbestellung.TabIndex = 27
        Me.check_Lagerbestellung.Text = "Lagerbest."
        Me.check_Lagerbestellung.UseVisualStyleBackColor = True
        '
        'check_Vormerken
        '
        Me.check_Vormerken.AutoSize = True
        Me.check_Vormerken.Location = New System.Drawing.Point(272, 84)
        Me.check_Vormerken.Name = "check_Vormerken"
        Me.check_Vormerken.Size = New System.Drawing.Size(100, 22)
        Me.check_Vormerken.TabIndex = 26
        Me.check_Vormerken.Text = "Vormerken"
        Me.check_Vormerken.UseVisualStyleBackColor = True
        '
        'cmd_KundeWeg
        '
        Me.cmd_KundeWeg.Image = Global.GALRIVIK.My.Resources.Resources.Loeschen
        Me.cmd_KundeWeg.Location = New System.Drawing.Point(242, 52)
        Me.cmd_KundeWeg.Name = "cmd_KundeWeg"
        Me.cmd_KundeWeg.Size = New System.Drawing.Size(25, 26)
        Me.cmd_KundeWeg.TabIndex = 29
        Me.cmd_KundeWeg.UseVisualStyleBackColor = True
        '
        'cmd_Bestelldaten
        '
        Me.cmd_Bestelldaten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Bestelldaten.ForeColor = System.Drawing.Color.White
        Me.cmd_Bestelldaten.Image = Global.GALRIVIK.My.Resources.Resources.plus
        Me.cmd_Bestelldaten.Location = New System.Drawing.Point(359, 5)
        Me.cmd_Bestelldaten.Name = "cmd_Bestelldaten"
        Me.cmd_Bestelldaten.Size = New System.Drawing.Size(19, 16)
        Me.cmd_Bestelldaten.TabIndex = 25
        Me.cmd_Bestelldaten.TabStop = False
        Me.cmd_Bestelldaten.Tag = "1"
        Me.cmd_Bestelldaten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Bestelldaten.UseVisualStyleBackColor = True
        '
        'cmd_KundeSuchen
        '
        Me.cmd_KundeSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_KundeSuchen.Location = New System.Drawing.Point(217, 52)
        Me.cmd_KundeSuchen.Name = "cmd_KundeSuchen"
        Me.cmd_KundeSuchen.Size = New System.Drawing.Size(26, 26)
        Me.cmd_KundeSuchen.TabIndex = 29
        Me.cmd_KundeSuchen.Text = "..."
        Me.cmd_KundeSuchen.UseVisualStyleBackColor = True
        '
        'check_Verlagsbest
        '
        Me.check_Verlagsbest.AutoSize = True
        Me.check_Verlagsbest.Location = New System.Drawing.Point(272, 54)
        Me.check_Verlagsbest.Name = "check_Verlagsbest"
        Me.check_Verlagsbest.Size = New System.Drawing.Size(94, 22)
        Me.check_Verlagsbest.TabIndex = 28
        Me.check_Verlagsbest.Text = "Verl. Best."
        Me.check_Verlagsbest.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmd_InWWS)
        Me.GroupBox2.Controls.Add(Me.cmd_SaveFromList)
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
        Me.GroupBox2.Location = New System.Drawing.Point(11, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 372)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'cmd_InWWS
        '
        Me.cmd_InWWS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InWWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_InWWS.Location = New System.Drawing.Point(1, 344)
        Me.cmd_InWWS.Name = "cmd_InWWS"
        Me.cmd_InWWS.Size = New System.Drawing.Size(379, 27)
        Me.cmd_InWWS.TabIndex = 22
        Me.cmd_InWWS.Text = "In die Warenwirtschaft exportieren"
        Me.cmd_InWWS.UseVisualStyleBackColor = True
        '
        'cmd_SaveFromList
        '
        Me.cmd_SaveFromList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_SaveFromList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SaveFromList.Location = New System.Drawing.Point(0, 9)
        Me.cmd_SaveFromList.Name = "cmd_SaveFromList"
        Me.cmd_SaveFromList.Size = New System.Drawing.Size(380, 27)
        Me.cmd_SaveFromList.TabIndex = 21
        Me.cmd_SaveFromList.Text = "Liste übernehmen"
        Me.cmd_SaveFromList.UseVisualStyleBackColor = True
        Me.cmd_SaveFromList.Visible = False
        '
        'cmd_TextDatei
        '
        Me.cmd_TextDatei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_TextDatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_TextDatei.Location = New System.Drawing.Point(1, 281)
        Me.cmd_TextDatei.Name = "cmd_TextDatei"
        Me.cmd_TextDatei.Size = New System.Drawing.Size(186, 27)
        Me.cmd_TextDatei.TabIndex = 20
        Me.cmd_TextDatei.TabStop = False
        Me.cmd_TextDatei.Text = "Aus Datei einlesen"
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
        'ISBNStapel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(402, 601)
        Me.Controls.Add(Me.check_VerlagStehenLassen)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grp_Bestelldaten)
        Me.Controls.Add(Me.cmb_Datenbank)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ISBNStapel"
        Me.Text = "ISBNStapel"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.BELLETRA_OnPaintRefresh = False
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtISBN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdEintragen As System.Windows.Forms.Button
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cmd_InWarenkorb As System.Windows.Forms.Button
    Friend WithEvents cmd_InNotizzettel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Datenbank As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_RowCountGefunden As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_RowCountNichtGefunden As System.Windows.Forms.Label
    Friend WithEvents cmd_StapelLoeschen As System.Windows.Forms.Button
    Friend WithEvents lbl_Bestellzeichen As System.Windows.Forms.Label
    Friend WithEvents lbl_Notiz As System.Windows.Forms.Label
    Friend WithEvents lbl_Kunde As System.Windows.Forms.Label
    Friend WithEvents lbl_Abteilungskennzeichen As System.Windows.Forms.Label
    Friend WithEvents txt_Bestellzeichen As System.Windows.Forms.TextBox
    Friend WithEvents txt_Notiz As System.Windows.Forms.TextBox
    Friend WithEvents txt_Kunde As System.Windows.Forms.TextBox
    Friend WithEvents txt_Abteilungskennzeichen As System.Windows.Forms.TextBox
    Friend WithEvents lbl_menge As System.Windows.Forms.Label
    Friend WithEvents txt_Menge As System.Windows.Forms.TextBox
    Friend WithEvents grp_Bestelldaten As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_Bestelldaten As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_TextDatei As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents check_Vormerken As System.Windows.Forms.CheckBox
    Friend WithEvents check_Lagerbestellung As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_SaveFromList As System.Windows.Forms.Button
    Friend WithEvents cmd_InWWS As System.Windows.Forms.Button
    Friend WithEvents check_VerlagStehenLassen As System.Windows.Forms.CheckBox
    Friend WithEvents check_Verlagsbest As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_KundeWeg As System.Windows.Forms.Button
    Friend WithEvents cmd_KundeSuchen As System.Windows.Forms.Button
    Friend WithEvents txt_KundenID As System.Windows.Forms.TextBox
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Meldenummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Info As System.Windows.Forms.DataGridViewImageColumn
End Class
