Imports BelleTra.WebService.SOAP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddAngebot
    Inherits LightForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddAngebot))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_Verlag = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_Autor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb_Anzeigedauer = New System.Windows.Forms.ComboBox()
        Me.txt_Menge = New System.Windows.Forms.TextBox()
        Me.txt_Preis = New System.Windows.Forms.TextBox()
        Me.txt_ISBN = New System.Windows.Forms.TextBox()
        Me.txt_Titel = New System.Windows.Forms.TextBox()
        Me.cmd_AngebotAbsenden = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Zusatztext = New System.Windows.Forms.TextBox()
        Me.pic_Image = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Einband = New System.Windows.Forms.TextBox()
        Me.txt_EAN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_Erscheinungsjahr = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_Ausgabe = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmb_MWST = New System.Windows.Forms.ComboBox()
        Me.txt_WKZ = New System.Windows.Forms.TextBox()
        Me.txt_KdNummer = New System.Windows.Forms.TextBox()
        Me.lbl_KDNummer = New System.Windows.Forms.Label()
        Me.lbl_KdGruppe = New System.Windows.Forms.Label()
        Me.txt_KDGruppe = New System.Windows.Forms.TextBox()
        Me.check_Preisbindung = New System.Windows.Forms.CheckBox()
        Me.txt_Besonderheiten = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_VersandkostenInland = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_Lieferzeit = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_VersandkostenAusland = New System.Windows.Forms.TextBox()
        Me.lbl_VersandAusland = New System.Windows.Forms.Label()
        Me.check_NurInlandVersand = New System.Windows.Forms.CheckBox()
        Me.cmd_ChosePicture = New System.Windows.Forms.Button()
        Me.ofd_pic = New System.Windows.Forms.OpenFileDialog()
        CType(Me.pic_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 290)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 16)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "Zusatztext"
        '
        'txt_Verlag
        '
        Me.txt_Verlag.Enabled = False
        Me.txt_Verlag.Location = New System.Drawing.Point(278, 80)
        Me.txt_Verlag.Name = "txt_Verlag"
        Me.txt_Verlag.Size = New System.Drawing.Size(227, 20)
        Me.txt_Verlag.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(173, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 16)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "Verlag (*)"
        '
        'txt_Autor
        '
        Me.txt_Autor.Enabled = False
        Me.txt_Autor.Location = New System.Drawing.Point(278, 54)
        Me.txt_Autor.Name = "txt_Autor"
        Me.txt_Autor.Size = New System.Drawing.Size(227, 20)
        Me.txt_Autor.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(173, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 16)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Autor/Künstler (*)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(173, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(251, 16)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Grundinformationen des gesuchten Titels"
        '
        'cmb_Anzeigedauer
        '
        Me.cmb_Anzeigedauer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Anzeigedauer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_Anzeigedauer.FormattingEnabled = True
        Me.cmb_Anzeigedauer.Items.AddRange(New Object() {"3 Tage", "7 Tage", "14 Tage"})
        Me.cmb_Anzeigedauer.Location = New System.Drawing.Point(108, 535)
        Me.cmb_Anzeigedauer.Name = "cmb_Anzeigedauer"
        Me.cmb_Anzeigedauer.Size = New System.Drawing.Size(121, 21)
        Me.cmb_Anzeigedauer.TabIndex = 18
        Me.cmb_Anzeigedauer.Visible = False
        '
        'txt_Menge
        '
        Me.txt_Menge.Location = New System.Drawing.Point(278, 236)
        Me.txt_Menge.Name = "txt_Menge"
        Me.txt_Menge.Size = New System.Drawing.Size(80, 20)
        Me.txt_Menge.TabIndex = 11
        '
        'txt_Preis
        '
        Me.txt_Preis.Enabled = False
        Me.txt_Preis.Location = New System.Drawing.Point(278, 210)
        Me.txt_Preis.Name = "txt_Preis"
        Me.txt_Preis.Size = New System.Drawing.Size(80, 20)
        Me.txt_Preis.TabIndex = 8
        '
        'txt_ISBN
        '
        Me.txt_ISBN.Enabled = False
        Me.txt_ISBN.Location = New System.Drawing.Point(278, 106)
        Me.txt_ISBN.Name = "txt_ISBN"
        Me.txt_ISBN.Size = New System.Drawing.Size(80, 20)
        Me.txt_ISBN.TabIndex = 3
        '
        'txt_Titel
        '
        Me.txt_Titel.Enabled = False
        Me.txt_Titel.Location = New System.Drawing.Point(278, 28)
        Me.txt_Titel.Name = "txt_Titel"
        Me.txt_Titel.Size = New System.Drawing.Size(343, 20)
        Me.txt_Titel.TabIndex = 0
        '
        'cmd_AngebotAbsenden
        '
        Me.cmd_AngebotAbsenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AngebotAbsenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_AngebotAbsenden.Image = My.Resources.Resources.Search
        Me.cmd_AngebotAbsenden.Location = New System.Drawing.Point(235, 535)
        Me.cmd_AngebotAbsenden.Name = "cmd_AngebotAbsenden"
        Me.cmd_AngebotAbsenden.Size = New System.Drawing.Size(386, 29)
        Me.cmd_AngebotAbsenden.TabIndex = 19
        Me.cmd_AngebotAbsenden.Text = "Angebot einstellen"
        Me.cmd_AngebotAbsenden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_AngebotAbsenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_AngebotAbsenden.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(173, 237)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Menge"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 536)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 16)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Anzeigedauer"
        Me.Label2.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(173, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Preis (*)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(173, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "ISBN / EAN  (*)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(173, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Titel (*)"
        '
        'txt_Zusatztext
        '
        Me.txt_Zusatztext.BackColor = System.Drawing.Color.White
        Me.txt_Zusatztext.Enabled = False
        Me.txt_Zusatztext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Zusatztext.Location = New System.Drawing.Point(12, 309)
        Me.txt_Zusatztext.Multiline = True
        Me.txt_Zusatztext.Name = "txt_Zusatztext"
        Me.txt_Zusatztext.Size = New System.Drawing.Size(609, 104)
        Me.txt_Zusatztext.TabIndex = 13
        '
        'pic_Image
        '
        Me.pic_Image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Image.Location = New System.Drawing.Point(12, 9)
        Me.pic_Image.Name = "pic_Image"
        Me.pic_Image.Size = New System.Drawing.Size(155, 195)
        Me.pic_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Image.TabIndex = 72
        Me.pic_Image.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(173, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "Einband"
        '
        'txt_Einband
        '
        Me.txt_Einband.Enabled = False
        Me.txt_Einband.Location = New System.Drawing.Point(278, 184)
        Me.txt_Einband.Name = "txt_Einband"
        Me.txt_Einband.Size = New System.Drawing.Size(227, 20)
        Me.txt_Einband.TabIndex = 7
        '
        'txt_EAN
        '
        Me.txt_EAN.Enabled = False
        Me.txt_EAN.Location = New System.Drawing.Point(378, 106)
        Me.txt_EAN.Name = "txt_EAN"
        Me.txt_EAN.Size = New System.Drawing.Size(127, 20)
        Me.txt_EAN.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(360, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 16)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "/"
        '
        'txt_Erscheinungsjahr
        '
        Me.txt_Erscheinungsjahr.Enabled = False
        Me.txt_Erscheinungsjahr.Location = New System.Drawing.Point(278, 158)
        Me.txt_Erscheinungsjahr.Name = "txt_Erscheinungsjahr"
        Me.txt_Erscheinungsjahr.Size = New System.Drawing.Size(227, 20)
        Me.txt_Erscheinungsjahr.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(173, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 16)
        Me.Label15.TabIndex = 81
        Me.Label15.Text = "Ersch. Jahr"
        '
        'txt_Ausgabe
        '
        Me.txt_Ausgabe.Enabled = False
        Me.txt_Ausgabe.Location = New System.Drawing.Point(278, 132)
        Me.txt_Ausgabe.Name = "txt_Ausgabe"
        Me.txt_Ausgabe.Size = New System.Drawing.Size(227, 20)
        Me.txt_Ausgabe.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(173, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 16)
        Me.Label16.TabIndex = 83
        Me.Label16.Text = "Ausgabe"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(403, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 16)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "Mwst"
        '
        'cmb_MWST
        '
        Me.cmb_MWST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_MWST.Enabled = False
        Me.cmb_MWST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_MWST.FormattingEnabled = True
        Me.cmb_MWST.Items.AddRange(New Object() {"nicht definiert", "7%", "19%", "0%"})
        Me.cmb_MWST.Location = New System.Drawing.Point(447, 209)
        Me.cmb_MWST.Name = "cmb_MWST"
        Me.cmb_MWST.Size = New System.Drawing.Size(58, 21)
        Me.cmb_MWST.TabIndex = 10
        '
        'txt_WKZ
        '
        Me.txt_WKZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_WKZ.Enabled = False
        Me.txt_WKZ.Location = New System.Drawing.Point(361, 210)
        Me.txt_WKZ.Name = "txt_WKZ"
        Me.txt_WKZ.Size = New System.Drawing.Size(33, 20)
        Me.txt_WKZ.TabIndex = 9
        Me.txt_WKZ.Text = "€"
        Me.txt_WKZ.Visible = False
        '
        'txt_KdNummer
        '
        Me.txt_KdNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_KdNummer.Enabled = False
        Me.txt_KdNummer.Location = New System.Drawing.Point(87, 238)
        Me.txt_KdNummer.Name = "txt_KdNummer"
        Me.txt_KdNummer.Size = New System.Drawing.Size(52, 20)
        Me.txt_KdNummer.TabIndex = 88
        Me.txt_KdNummer.Visible = False
        '
        'lbl_KDNummer
        '
        Me.lbl_KDNummer.AutoSize = True
        Me.lbl_KDNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_KDNummer.Enabled = False
        Me.lbl_KDNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KDNummer.Location = New System.Drawing.Point(12, 240)
        Me.lbl_KDNummer.Name = "lbl_KDNummer"
        Me.lbl_KDNummer.Size = New System.Drawing.Size(75, 16)
        Me.lbl_KDNummer.TabIndex = 89
        Me.lbl_KDNummer.Text = "KdNummer"
        Me.lbl_KDNummer.Visible = False
        '
        'lbl_KdGruppe
        '
        Me.lbl_KdGruppe.AutoSize = True
        Me.lbl_KdGruppe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_KdGruppe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KdGruppe.Location = New System.Drawing.Point(12, 262)
        Me.lbl_KdGruppe.Name = "lbl_KdGruppe"
        Me.lbl_KdGruppe.Size = New System.Drawing.Size(69, 16)
        Me.lbl_KdGruppe.TabIndex = 89
        Me.lbl_KdGruppe.Text = "KdGruppe"
        Me.lbl_KdGruppe.Visible = False
        '
        'txt_KDGruppe
        '
        Me.txt_KDGruppe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_KDGruppe.Enabled = False
        Me.txt_KDGruppe.Location = New System.Drawing.Point(87, 261)
        Me.txt_KDGruppe.Name = "txt_KDGruppe"
        Me.txt_KDGruppe.Size = New System.Drawing.Size(52, 20)
        Me.txt_KDGruppe.TabIndex = 88
        Me.txt_KDGruppe.Visible = False
        '
        'check_Preisbindung
        '
        Me.check_Preisbindung.AutoSize = True
        Me.check_Preisbindung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.check_Preisbindung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_Preisbindung.Location = New System.Drawing.Point(520, 211)
        Me.check_Preisbindung.Name = "check_Preisbindung"
        Me.check_Preisbindung.Size = New System.Drawing.Size(103, 20)
        Me.check_Preisbindung.TabIndex = 90
        Me.check_Preisbindung.Text = "Preisbindung"
        Me.check_Preisbindung.UseVisualStyleBackColor = True
        '
        'txt_Besonderheiten
        '
        Me.txt_Besonderheiten.BackColor = System.Drawing.Color.White
        Me.txt_Besonderheiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Besonderheiten.Location = New System.Drawing.Point(12, 435)
        Me.txt_Besonderheiten.Multiline = True
        Me.txt_Besonderheiten.Name = "txt_Besonderheiten"
        Me.txt_Besonderheiten.Size = New System.Drawing.Size(609, 50)
        Me.txt_Besonderheiten.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 416)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(164, 16)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "Besonderheiten (Optional)"
        '
        'txt_VersandkostenInland
        '
        Me.txt_VersandkostenInland.Location = New System.Drawing.Point(156, 491)
        Me.txt_VersandkostenInland.Name = "txt_VersandkostenInland"
        Me.txt_VersandkostenInland.Size = New System.Drawing.Size(73, 20)
        Me.txt_VersandkostenInland.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 492)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(138, 16)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "Versandkosten Inland"
        '
        'txt_Lieferzeit
        '
        Me.txt_Lieferzeit.Location = New System.Drawing.Point(278, 262)
        Me.txt_Lieferzeit.Name = "txt_Lieferzeit"
        Me.txt_Lieferzeit.Size = New System.Drawing.Size(80, 20)
        Me.txt_Lieferzeit.TabIndex = 12
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(173, 263)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 16)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = "Lieferzeit"
        '
        'txt_VersandkostenAusland
        '
        Me.txt_VersandkostenAusland.Location = New System.Drawing.Point(546, 491)
        Me.txt_VersandkostenAusland.Name = "txt_VersandkostenAusland"
        Me.txt_VersandkostenAusland.Size = New System.Drawing.Size(75, 20)
        Me.txt_VersandkostenAusland.TabIndex = 17
        Me.txt_VersandkostenAusland.Visible = False
        '
        'lbl_VersandAusland
        '
        Me.lbl_VersandAusland.AutoSize = True
        Me.lbl_VersandAusland.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VersandAusland.Location = New System.Drawing.Point(384, 492)
        Me.lbl_VersandAusland.Name = "lbl_VersandAusland"
        Me.lbl_VersandAusland.Size = New System.Drawing.Size(151, 16)
        Me.lbl_VersandAusland.TabIndex = 96
        Me.lbl_VersandAusland.Text = "Versandkosten Ausland"
        Me.lbl_VersandAusland.Visible = False
        '
        'check_NurInlandVersand
        '
        Me.check_NurInlandVersand.AutoSize = True
        Me.check_NurInlandVersand.Checked = True
        Me.check_NurInlandVersand.CheckState = System.Windows.Forms.CheckState.Checked
        Me.check_NurInlandVersand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.check_NurInlandVersand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_NurInlandVersand.Location = New System.Drawing.Point(235, 491)
        Me.check_NurInlandVersand.Name = "check_NurInlandVersand"
        Me.check_NurInlandVersand.Size = New System.Drawing.Size(140, 20)
        Me.check_NurInlandVersand.TabIndex = 16
        Me.check_NurInlandVersand.Text = "Nur Inlandsversand"
        Me.check_NurInlandVersand.UseVisualStyleBackColor = True
        '
        'cmd_ChosePicture
        '
        Me.cmd_ChosePicture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ChosePicture.Location = New System.Drawing.Point(12, 207)
        Me.cmd_ChosePicture.Name = "cmd_ChosePicture"
        Me.cmd_ChosePicture.Size = New System.Drawing.Size(155, 23)
        Me.cmd_ChosePicture.TabIndex = 97
        Me.cmd_ChosePicture.Text = "Bild auswählen"
        Me.cmd_ChosePicture.UseVisualStyleBackColor = True
        '
        'ofd_pic
        '
        Me.ofd_pic.FileName = "OpenFileDialog1"
        '
        'frmAddAngebot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(634, 576)
        Me.Controls.Add(Me.cmd_ChosePicture)
        Me.Controls.Add(Me.check_NurInlandVersand)
        Me.Controls.Add(Me.txt_VersandkostenAusland)
        Me.Controls.Add(Me.lbl_VersandAusland)
        Me.Controls.Add(Me.txt_Lieferzeit)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_VersandkostenInland)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.check_Preisbindung)
        Me.Controls.Add(Me.txt_KDGruppe)
        Me.Controls.Add(Me.lbl_KdGruppe)
        Me.Controls.Add(Me.txt_KdNummer)
        Me.Controls.Add(Me.lbl_KDNummer)
        Me.Controls.Add(Me.txt_WKZ)
        Me.Controls.Add(Me.cmb_MWST)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txt_Ausgabe)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt_Erscheinungsjahr)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pic_Image)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_Verlag)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_Autor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_Anzeigedauer)
        Me.Controls.Add(Me.txt_Menge)
        Me.Controls.Add(Me.txt_Preis)
        Me.Controls.Add(Me.txt_Einband)
        Me.Controls.Add(Me.txt_EAN)
        Me.Controls.Add(Me.txt_ISBN)
        Me.Controls.Add(Me.txt_Titel)
        Me.Controls.Add(Me.cmd_AngebotAbsenden)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Besonderheiten)
        Me.Controls.Add(Me.txt_Zusatztext)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddAngebot"
        Me.Text = "Angebot eintragen"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.txt_Zusatztext, 0)
        Me.Controls.SetChildIndex(Me.txt_Besonderheiten, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.cmd_AngebotAbsenden, 0)
        Me.Controls.SetChildIndex(Me.txt_Titel, 0)
        Me.Controls.SetChildIndex(Me.txt_ISBN, 0)
        Me.Controls.SetChildIndex(Me.txt_EAN, 0)
        Me.Controls.SetChildIndex(Me.txt_Einband, 0)
        Me.Controls.SetChildIndex(Me.txt_Preis, 0)
        Me.Controls.SetChildIndex(Me.txt_Menge, 0)
        Me.Controls.SetChildIndex(Me.cmb_Anzeigedauer, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.txt_Autor, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.txt_Verlag, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label13, 0)
        Me.Controls.SetChildIndex(Me.pic_Image, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.txt_Erscheinungsjahr, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        Me.Controls.SetChildIndex(Me.txt_Ausgabe, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.cmb_MWST, 0)
        Me.Controls.SetChildIndex(Me.txt_WKZ, 0)
        Me.Controls.SetChildIndex(Me.lbl_KDNummer, 0)
        Me.Controls.SetChildIndex(Me.txt_KdNummer, 0)
        Me.Controls.SetChildIndex(Me.lbl_KdGruppe, 0)
        Me.Controls.SetChildIndex(Me.txt_KDGruppe, 0)
        Me.Controls.SetChildIndex(Me.check_Preisbindung, 0)
        Me.Controls.SetChildIndex(Me.Label14, 0)
        Me.Controls.SetChildIndex(Me.txt_VersandkostenInland, 0)
        Me.Controls.SetChildIndex(Me.Label17, 0)
        Me.Controls.SetChildIndex(Me.txt_Lieferzeit, 0)
        Me.Controls.SetChildIndex(Me.lbl_VersandAusland, 0)
        Me.Controls.SetChildIndex(Me.txt_VersandkostenAusland, 0)
        Me.Controls.SetChildIndex(Me.check_NurInlandVersand, 0)
        Me.Controls.SetChildIndex(Me.cmd_ChosePicture, 0)
        CType(Me.pic_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Verlag As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_Autor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_Anzeigedauer As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Menge As System.Windows.Forms.TextBox
    Friend WithEvents txt_Preis As System.Windows.Forms.TextBox
    Friend WithEvents txt_ISBN As System.Windows.Forms.TextBox
    Friend WithEvents txt_Titel As System.Windows.Forms.TextBox
    Friend WithEvents cmd_AngebotAbsenden As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Zusatztext As System.Windows.Forms.TextBox
    Friend WithEvents pic_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Einband As System.Windows.Forms.TextBox
    Friend WithEvents txt_EAN As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Erscheinungsjahr As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_Ausgabe As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb_MWST As System.Windows.Forms.ComboBox
    Friend WithEvents txt_WKZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_KdNummer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_KDNummer As System.Windows.Forms.Label
    Friend WithEvents lbl_KdGruppe As System.Windows.Forms.Label
    Friend WithEvents txt_KDGruppe As System.Windows.Forms.TextBox
    Friend WithEvents check_Preisbindung As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Besonderheiten As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_VersandkostenInland As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_Lieferzeit As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_VersandkostenAusland As System.Windows.Forms.TextBox
    Friend WithEvents lbl_VersandAusland As System.Windows.Forms.Label
    Friend WithEvents check_NurInlandVersand As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_ChosePicture As System.Windows.Forms.Button
    Friend WithEvents ofd_pic As System.Windows.Forms.OpenFileDialog
End Class
