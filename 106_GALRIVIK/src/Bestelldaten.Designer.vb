<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bestelldaten
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bestelldaten))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Kunde = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_Notiz = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_Kundenname = New System.Windows.Forms.TextBox()
        Me.cmb_Barsortiment = New System.Windows.Forms.ComboBox()
        Me.txt_Gesamtpreis = New System.Windows.Forms.TextBox()
        Me.txt_Notiz = New System.Windows.Forms.TextBox()
        Me.txt_bestellmenge = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Einzelpreis = New System.Windows.Forms.TextBox()
        Me.lbl_Titel = New System.Windows.Forms.Label()
        Me.txt_Titel = New System.Windows.Forms.TextBox()
        Me.lbl_ISBN = New System.Windows.Forms.Label()
        Me.txt_ISBN = New System.Windows.Forms.TextBox()
        Me.lbl_EAN = New System.Windows.Forms.Label()
        Me.txt_EAN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.cmd_zurück = New System.Windows.Forms.Button()
        Me.lbl_WKZ1 = New System.Windows.Forms.Label()
        Me.lbl_WKZ2 = New System.Windows.Forms.Label()
        Me.check_Vormerken = New System.Windows.Forms.CheckBox()
        Me.lbl_Bestellzeichen = New System.Windows.Forms.Label()
        Me.txt_Bestellzeichen = New System.Windows.Forms.TextBox()
        Me.txt_Abteilung = New System.Windows.Forms.TextBox()
        Me.lbl_Abteilung = New System.Windows.Forms.Label()
        Me.check_Lagerbestellung = New System.Windows.Forms.CheckBox()
        Me.cmd_InfoLagerBestellung = New System.Windows.Forms.Button()
        Me.cmd_ImmerVormerken = New System.Windows.Forms.Button()
        Me.cmd_InfoBestellzeichen = New System.Windows.Forms.Button()
        Me.check_Verlagsbestellung = New System.Windows.Forms.CheckBox()
        Me.cmd_InfoVerlagsbestellung = New System.Windows.Forms.Button()
        Me.check_BestellbuchNichtOeffnen = New System.Windows.Forms.CheckBox()
        Me.lbl_AufLager = New System.Windows.Forms.Label()
        Me.txt_MengeReserviert = New System.Windows.Forms.Label()
        Me.txt_MengeAufLager = New System.Windows.Forms.TextBox()
        Me.txt_mengeBestellt = New System.Windows.Forms.TextBox()
        Me.cmd_infoLagerdaten = New System.Windows.Forms.Button()
        Me.grp_Buchfreund_Rechnungsadresse = New System.Windows.Forms.GroupBox()
        Me.cmd_RechnungsadresseAusVorgaben = New System.Windows.Forms.Button()
        Me.cmd_RechnungsadresseLoeschen = New System.Windows.Forms.Button()
        Me.txt_Buchfreund_RECHNUNG_Land = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_Strasse = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_Ort = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_Hausnummer = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_PLZ = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_Nachname = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_Vorname = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_RECHNUNG_Firmenname = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.grp_Buchfreund_Lieferadresse = New System.Windows.Forms.GroupBox()
        Me.cmd_LieferadresseAusVorgaben = New System.Windows.Forms.Button()
        Me.cmd_LieferadresseLoeschen = New System.Windows.Forms.Button()
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_Ort = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse = New System.Windows.Forms.TextBox()
        Me.txt_Buchfreund_LIEFERADRESSE_Land = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.check_AbweichendeLieferadresse = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_BestellnummerBuchfreund = New System.Windows.Forms.TextBox()
        Me.cmd_AdressIDentfernen = New System.Windows.Forms.Button()
        Me.cmd_LetzterKunde = New System.Windows.Forms.Button()
        Me.lbl_BestellnummerBuchfreund = New System.Windows.Forms.Label()
        Me.cmd_KundeSuchen = New System.Windows.Forms.Button()
        Me.txt_KundenID = New System.Windows.Forms.TextBox()
        Me.lbl_KundenID = New System.Windows.Forms.Label()
        Me.lbl_AnzahlPositionenBetroffen = New System.Windows.Forms.Label()
        Me.check_Partie = New System.Windows.Forms.CheckBox()
        Me.rb_ISBN = New System.Windows.Forms.RadioButton()
        Me.rb_EAN = New System.Windows.Forms.RadioButton()
        Me.grp_Buchfreund_Rechnungsadresse.SuspendLayout()
        Me.grp_Buchfreund_Lieferadresse.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Barsortiment . . . . . . . . . "
        '
        'lbl_Kunde
        '
        Me.lbl_Kunde.AutoSize = True
        Me.lbl_Kunde.Location = New System.Drawing.Point(8, 211)
        Me.lbl_Kunde.Name = "lbl_Kunde"
        Me.lbl_Kunde.Size = New System.Drawing.Size(95, 13)
        Me.lbl_Kunde.TabIndex = 0
        Me.lbl_Kunde.Text = "&Kunde . . . . . . . . . "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Gesamtpreis"
        '
        'lbl_Notiz
        '
        Me.lbl_Notiz.AutoSize = True
        Me.lbl_Notiz.Location = New System.Drawing.Point(8, 237)
        Me.lbl_Notiz.Name = "lbl_Notiz"
        Me.lbl_Notiz.Size = New System.Drawing.Size(88, 13)
        Me.lbl_Notiz.TabIndex = 0
        Me.lbl_Notiz.Text = "&Notiz . . . . . . . . . "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 13)
        Me.Label6.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Bestellmenge . . . . . . . . . "
        '
        'txt_Kundenname
        '
        Me.txt_Kundenname.Location = New System.Drawing.Point(96, 208)
        Me.txt_Kundenname.MaxLength = 40
        Me.txt_Kundenname.Name = "txt_Kundenname"
        Me.txt_Kundenname.Size = New System.Drawing.Size(215, 20)
        Me.txt_Kundenname.TabIndex = 28
        '
        'cmb_Barsortiment
        '
        Me.cmb_Barsortiment.FormattingEnabled = True
        Me.cmb_Barsortiment.Items.AddRange(New Object() {"Könemann", "Bratavan", "Umbreit", "KNV"})
        Me.cmb_Barsortiment.Location = New System.Drawing.Point(97, 12)
        Me.cmb_Barsortiment.Name = "cmb_Barsortiment"
        Me.cmb_Barsortiment.Size = New System.Drawing.Size(215, 21)
        Me.cmb_Barsortiment.TabIndex = 0
        '
        'txt_Gesamtpreis
        '
        Me.txt_Gesamtpreis.Enabled = False
        Me.txt_Gesamtpreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Gesamtpreis.Location = New System.Drawing.Point(97, 94)
        Me.txt_Gesamtpreis.Name = "txt_Gesamtpreis"
        Me.txt_Gesamtpreis.Size = New System.Drawing.Size(83, 20)
        Me.txt_Gesamtpreis.TabIndex = 7
        Me.txt_Gesamtpreis.TabStop = False
        '
        'txt_Notiz
        '
        Me.txt_Notiz.Location = New System.Drawing.Point(96, 234)
        Me.txt_Notiz.Name = "txt_Notiz"
        Me.txt_Notiz.Size = New System.Drawing.Size(399, 20)
        Me.txt_Notiz.TabIndex = 32
        '
        'txt_bestellmenge
        '
        Me.txt_bestellmenge.Location = New System.Drawing.Point(97, 39)
        Me.txt_bestellmenge.Name = "txt_bestellmenge"
        Me.txt_bestellmenge.Size = New System.Drawing.Size(83, 20)
        Me.txt_bestellmenge.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Einzelpreis . . . . . . . . . "
        '
        'txt_Einzelpreis
        '
        Me.txt_Einzelpreis.Enabled = False
        Me.txt_Einzelpreis.Location = New System.Drawing.Point(97, 65)
        Me.txt_Einzelpreis.Name = "txt_Einzelpreis"
        Me.txt_Einzelpreis.Size = New System.Drawing.Size(83, 20)
        Me.txt_Einzelpreis.TabIndex = 5
        Me.txt_Einzelpreis.TabStop = False
        '
        'lbl_Titel
        '
        Me.lbl_Titel.AutoSize = True
        Me.lbl_Titel.Location = New System.Drawing.Point(8, 133)
        Me.lbl_Titel.Name = "lbl_Titel"
        Me.lbl_Titel.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Titel.TabIndex = 0
        Me.lbl_Titel.Text = "Titel . . . . . . . . . "
        '
        'txt_Titel
        '
        Me.txt_Titel.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Titel.Enabled = False
        Me.txt_Titel.Location = New System.Drawing.Point(96, 130)
        Me.txt_Titel.Name = "txt_Titel"
        Me.txt_Titel.Size = New System.Drawing.Size(215, 20)
        Me.txt_Titel.TabIndex = 24
        Me.txt_Titel.TabStop = False
        Me.txt_Titel.Text = "Titel"
        '
        'lbl_ISBN
        '
        Me.lbl_ISBN.AutoSize = True
        Me.lbl_ISBN.Location = New System.Drawing.Point(8, 159)
        Me.lbl_ISBN.Name = "lbl_ISBN"
        Me.lbl_ISBN.Size = New System.Drawing.Size(89, 13)
        Me.lbl_ISBN.TabIndex = 0
        Me.lbl_ISBN.Text = "ISBN . . . . . . . . . "
        '
        'txt_ISBN
        '
        Me.txt_ISBN.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ISBN.Enabled = False
        Me.txt_ISBN.Location = New System.Drawing.Point(96, 156)
        Me.txt_ISBN.Name = "txt_ISBN"
        Me.txt_ISBN.Size = New System.Drawing.Size(215, 20)
        Me.txt_ISBN.TabIndex = 25
        Me.txt_ISBN.TabStop = False
        Me.txt_ISBN.Text = "ISBN"
        '
        'lbl_EAN
        '
        Me.lbl_EAN.AutoSize = True
        Me.lbl_EAN.Location = New System.Drawing.Point(8, 185)
        Me.lbl_EAN.Name = "lbl_EAN"
        Me.lbl_EAN.Size = New System.Drawing.Size(86, 13)
        Me.lbl_EAN.TabIndex = 0
        Me.lbl_EAN.Text = "EAN . . . . . . . . . "
        '
        'txt_EAN
        '
        Me.txt_EAN.BackColor = System.Drawing.SystemColors.Window
        Me.txt_EAN.Enabled = False
        Me.txt_EAN.Location = New System.Drawing.Point(96, 182)
        Me.txt_EAN.Name = "txt_EAN"
        Me.txt_EAN.Size = New System.Drawing.Size(215, 20)
        Me.txt_EAN.TabIndex = 26
        Me.txt_EAN.TabStop = False
        Me.txt_EAN.Text = "EAN"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(-14, 362)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(517, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "_____________________________________________________________________________________"
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(-14, 410)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(517, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "_____________________________________________________________________________________"
        '
        'cmd_OK
        '
        Me.cmd_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_OK.Image = My.Resources.Resources.bestellen
        Me.cmd_OK.Location = New System.Drawing.Point(381, 436)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(83, 37)
        Me.cmd_OK.TabIndex = 39
        Me.cmd_OK.Text = "  OK"
        Me.cmd_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'cmd_zurück
        '
        Me.cmd_zurück.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_zurück.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_zurück.Image = My.Resources.Resources.einblenden
        Me.cmd_zurück.Location = New System.Drawing.Point(264, 436)
        Me.cmd_zurück.Name = "cmd_zurück"
        Me.cmd_zurück.Size = New System.Drawing.Size(83, 37)
        Me.cmd_zurück.TabIndex = 38
        Me.cmd_zurück.Text = "zurück"
        Me.cmd_zurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_zurück.UseVisualStyleBackColor = True
        '
        'lbl_WKZ1
        '
        Me.lbl_WKZ1.AutoSize = True
        Me.lbl_WKZ1.Location = New System.Drawing.Point(182, 68)
        Me.lbl_WKZ1.Name = "lbl_WKZ1"
        Me.lbl_WKZ1.Size = New System.Drawing.Size(29, 13)
        Me.lbl_WKZ1.TabIndex = 7
        Me.lbl_WKZ1.Text = "Euro"
        '
        'lbl_WKZ2
        '
        Me.lbl_WKZ2.AutoSize = True
        Me.lbl_WKZ2.Location = New System.Drawing.Point(182, 97)
        Me.lbl_WKZ2.Name = "lbl_WKZ2"
        Me.lbl_WKZ2.Size = New System.Drawing.Size(29, 13)
        Me.lbl_WKZ2.TabIndex = 7
        Me.lbl_WKZ2.Text = "Euro"
        '
        'check_Vormerken
        '
        Me.check_Vormerken.AutoSize = True
        Me.check_Vormerken.Location = New System.Drawing.Point(325, 14)
        Me.check_Vormerken.Name = "check_Vormerken"
        Me.check_Vormerken.Size = New System.Drawing.Size(77, 17)
        Me.check_Vormerken.TabIndex = 1
        Me.check_Vormerken.Text = "Vormerken"
        Me.check_Vormerken.UseVisualStyleBackColor = True
        '
        'lbl_Bestellzeichen
        '
        Me.lbl_Bestellzeichen.AutoSize = True
        Me.lbl_Bestellzeichen.Location = New System.Drawing.Point(8, 265)
        Me.lbl_Bestellzeichen.Name = "lbl_Bestellzeichen"
        Me.lbl_Bestellzeichen.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Bestellzeichen.TabIndex = 9
        Me.lbl_Bestellzeichen.Text = "&Bestellzeichen. . . "
        '
        'txt_Bestellzeichen
        '
        Me.txt_Bestellzeichen.Location = New System.Drawing.Point(96, 262)
        Me.txt_Bestellzeichen.MaxLength = 15
        Me.txt_Bestellzeichen.Name = "txt_Bestellzeichen"
        Me.txt_Bestellzeichen.Size = New System.Drawing.Size(103, 20)
        Me.txt_Bestellzeichen.TabIndex = 33
        '
        'txt_Abteilung
        '
        Me.txt_Abteilung.Location = New System.Drawing.Point(96, 288)
        Me.txt_Abteilung.MaxLength = 5
        Me.txt_Abteilung.Name = "txt_Abteilung"
        Me.txt_Abteilung.Size = New System.Drawing.Size(103, 20)
        Me.txt_Abteilung.TabIndex = 34
        '
        'lbl_Abteilung
        '
        Me.lbl_Abteilung.AutoSize = True
        Me.lbl_Abteilung.Location = New System.Drawing.Point(8, 291)
        Me.lbl_Abteilung.Name = "lbl_Abteilung"
        Me.lbl_Abteilung.Size = New System.Drawing.Size(90, 13)
        Me.lbl_Abteilung.TabIndex = 9
        Me.lbl_Abteilung.Text = "Abteilung. . . . . . ."
        '
        'check_Lagerbestellung
        '
        Me.check_Lagerbestellung.AutoSize = True
        Me.check_Lagerbestellung.Location = New System.Drawing.Point(325, 41)
        Me.check_Lagerbestellung.Name = "check_Lagerbestellung"
        Me.check_Lagerbestellung.Size = New System.Drawing.Size(101, 17)
        Me.check_Lagerbestellung.TabIndex = 4
        Me.check_Lagerbestellung.Text = "Lagerbestellung"
        Me.check_Lagerbestellung.UseVisualStyleBackColor = True
        '
        'cmd_InfoLagerBestellung
        '
        Me.cmd_InfoLagerBestellung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InfoLagerBestellung.ForeColor = System.Drawing.Color.White
        Me.cmd_InfoLagerBestellung.Image = My.Resources.Resources.Question
        Me.cmd_InfoLagerBestellung.Location = New System.Drawing.Point(435, 37)
        Me.cmd_InfoLagerBestellung.Name = "cmd_InfoLagerBestellung"
        Me.cmd_InfoLagerBestellung.Size = New System.Drawing.Size(23, 23)
        Me.cmd_InfoLagerBestellung.TabIndex = 11
        Me.cmd_InfoLagerBestellung.TabStop = False
        Me.cmd_InfoLagerBestellung.UseVisualStyleBackColor = True
        '
        'cmd_ImmerVormerken
        '
        Me.cmd_ImmerVormerken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ImmerVormerken.ForeColor = System.Drawing.Color.White
        Me.cmd_ImmerVormerken.Image = My.Resources.Resources.Settings
        Me.cmd_ImmerVormerken.Location = New System.Drawing.Point(435, 10)
        Me.cmd_ImmerVormerken.Name = "cmd_ImmerVormerken"
        Me.cmd_ImmerVormerken.Size = New System.Drawing.Size(23, 23)
        Me.cmd_ImmerVormerken.TabIndex = 12
        Me.cmd_ImmerVormerken.TabStop = False
        Me.cmd_ImmerVormerken.UseVisualStyleBackColor = True
        '
        'cmd_InfoBestellzeichen
        '
        Me.cmd_InfoBestellzeichen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InfoBestellzeichen.ForeColor = System.Drawing.Color.White
        Me.cmd_InfoBestellzeichen.Image = My.Resources.Resources.Question
        Me.cmd_InfoBestellzeichen.Location = New System.Drawing.Point(200, 262)
        Me.cmd_InfoBestellzeichen.Name = "cmd_InfoBestellzeichen"
        Me.cmd_InfoBestellzeichen.Size = New System.Drawing.Size(23, 20)
        Me.cmd_InfoBestellzeichen.TabIndex = 13
        Me.cmd_InfoBestellzeichen.TabStop = False
        Me.cmd_InfoBestellzeichen.UseVisualStyleBackColor = True
        '
        'check_Verlagsbestellung
        '
        Me.check_Verlagsbestellung.AutoSize = True
        Me.check_Verlagsbestellung.Location = New System.Drawing.Point(325, 67)
        Me.check_Verlagsbestellung.Name = "check_Verlagsbestellung"
        Me.check_Verlagsbestellung.Size = New System.Drawing.Size(109, 17)
        Me.check_Verlagsbestellung.TabIndex = 6
        Me.check_Verlagsbestellung.Text = "Verlagsbestellung"
        Me.check_Verlagsbestellung.UseVisualStyleBackColor = True
        '
        'cmd_InfoVerlagsbestellung
        '
        Me.cmd_InfoVerlagsbestellung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_InfoVerlagsbestellung.ForeColor = System.Drawing.Color.White
        Me.cmd_InfoVerlagsbestellung.Image = My.Resources.Resources.Question
        Me.cmd_InfoVerlagsbestellung.Location = New System.Drawing.Point(435, 62)
        Me.cmd_InfoVerlagsbestellung.Name = "cmd_InfoVerlagsbestellung"
        Me.cmd_InfoVerlagsbestellung.Size = New System.Drawing.Size(23, 23)
        Me.cmd_InfoVerlagsbestellung.TabIndex = 11
        Me.cmd_InfoVerlagsbestellung.TabStop = False
        Me.cmd_InfoVerlagsbestellung.UseVisualStyleBackColor = True
        '
        'check_BestellbuchNichtOeffnen
        '
        Me.check_BestellbuchNichtOeffnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_BestellbuchNichtOeffnen.AutoSize = True
        Me.check_BestellbuchNichtOeffnen.Location = New System.Drawing.Point(11, 447)
        Me.check_BestellbuchNichtOeffnen.Name = "check_BestellbuchNichtOeffnen"
        Me.check_BestellbuchNichtOeffnen.Size = New System.Drawing.Size(169, 17)
        Me.check_BestellbuchNichtOeffnen.TabIndex = 37
        Me.check_BestellbuchNichtOeffnen.Text = "Bestellbuch nicht direkt öffnen"
        Me.check_BestellbuchNichtOeffnen.UseVisualStyleBackColor = True
        '
        'lbl_AufLager
        '
        Me.lbl_AufLager.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_AufLager.AutoSize = True
        Me.lbl_AufLager.Location = New System.Drawing.Point(8, 392)
        Me.lbl_AufLager.Name = "lbl_AufLager"
        Me.lbl_AufLager.Size = New System.Drawing.Size(101, 13)
        Me.lbl_AufLager.TabIndex = 0
        Me.lbl_AufLager.Text = "Auf Lager . . . . . . . ."
        '
        'txt_MengeReserviert
        '
        Me.txt_MengeReserviert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_MengeReserviert.AutoSize = True
        Me.txt_MengeReserviert.Location = New System.Drawing.Point(182, 392)
        Me.txt_MengeReserviert.Name = "txt_MengeReserviert"
        Me.txt_MengeReserviert.Size = New System.Drawing.Size(89, 13)
        Me.txt_MengeReserviert.TabIndex = 0
        Me.txt_MengeReserviert.Text = "Bestellt . . . . . . . ."
        '
        'txt_MengeAufLager
        '
        Me.txt_MengeAufLager.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_MengeAufLager.Enabled = False
        Me.txt_MengeAufLager.Location = New System.Drawing.Point(90, 389)
        Me.txt_MengeAufLager.Name = "txt_MengeAufLager"
        Me.txt_MengeAufLager.Size = New System.Drawing.Size(83, 20)
        Me.txt_MengeAufLager.TabIndex = 35
        Me.txt_MengeAufLager.TabStop = False
        '
        'txt_mengeBestellt
        '
        Me.txt_mengeBestellt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_mengeBestellt.Enabled = False
        Me.txt_mengeBestellt.Location = New System.Drawing.Point(264, 389)
        Me.txt_mengeBestellt.Name = "txt_mengeBestellt"
        Me.txt_mengeBestellt.Size = New System.Drawing.Size(83, 20)
        Me.txt_mengeBestellt.TabIndex = 36
        Me.txt_mengeBestellt.TabStop = False
        '
        'cmd_infoLagerdaten
        '
        Me.cmd_infoLagerdaten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_infoLagerdaten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_infoLagerdaten.ForeColor = System.Drawing.Color.White
        Me.cmd_infoLagerdaten.Image = My.Resources.Resources.Question
        Me.cmd_infoLagerdaten.Location = New System.Drawing.Point(350, 387)
        Me.cmd_infoLagerdaten.Name = "cmd_infoLagerdaten"
        Me.cmd_infoLagerdaten.Size = New System.Drawing.Size(23, 23)
        Me.cmd_infoLagerdaten.TabIndex = 14
        Me.cmd_infoLagerdaten.TabStop = False
        Me.cmd_infoLagerdaten.UseVisualStyleBackColor = True
        '
        'grp_Buchfreund_Rechnungsadresse
        '
        Me.grp_Buchfreund_Rechnungsadresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.cmd_RechnungsadresseAusVorgaben)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.cmd_RechnungsadresseLoeschen)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Land)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Strasse)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Ort)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Hausnummer)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_PLZ)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Nachname)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Vorname)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Firmenname)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label130)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label129)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label131)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label128)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label127)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label126)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label125)
        Me.grp_Buchfreund_Rechnungsadresse.Location = New System.Drawing.Point(164, 12)
        Me.grp_Buchfreund_Rechnungsadresse.Name = "grp_Buchfreund_Rechnungsadresse"
        Me.grp_Buchfreund_Rechnungsadresse.Size = New System.Drawing.Size(324, 171)
        Me.grp_Buchfreund_Rechnungsadresse.TabIndex = 18
        Me.grp_Buchfreund_Rechnungsadresse.TabStop = False
        Me.grp_Buchfreund_Rechnungsadresse.Text = "Rechnungsanschrift"
        '
        'cmd_RechnungsadresseAusVorgaben
        '
        Me.cmd_RechnungsadresseAusVorgaben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_RechnungsadresseAusVorgaben.ForeColor = System.Drawing.Color.White
        Me.cmd_RechnungsadresseAusVorgaben.Image = My.Resources.Resources.Settings
        Me.cmd_RechnungsadresseAusVorgaben.Location = New System.Drawing.Point(302, 19)
        Me.cmd_RechnungsadresseAusVorgaben.Name = "cmd_RechnungsadresseAusVorgaben"
        Me.cmd_RechnungsadresseAusVorgaben.Size = New System.Drawing.Size(19, 19)
        Me.cmd_RechnungsadresseAusVorgaben.TabIndex = 21
        Me.cmd_RechnungsadresseAusVorgaben.UseVisualStyleBackColor = True
        '
        'cmd_RechnungsadresseLoeschen
        '
        Me.cmd_RechnungsadresseLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_RechnungsadresseLoeschen.ForeColor = System.Drawing.Color.White
        Me.cmd_RechnungsadresseLoeschen.Image = My.Resources.Resources.Loeschen
        Me.cmd_RechnungsadresseLoeschen.Location = New System.Drawing.Point(302, 44)
        Me.cmd_RechnungsadresseLoeschen.Name = "cmd_RechnungsadresseLoeschen"
        Me.cmd_RechnungsadresseLoeschen.Size = New System.Drawing.Size(19, 19)
        Me.cmd_RechnungsadresseLoeschen.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmd_RechnungsadresseLoeschen, "Andere Rechnungsadresse verwenden")
        Me.cmd_RechnungsadresseLoeschen.UseVisualStyleBackColor = True
        '
        'txt_Buchfreund_RECHNUNG_Land
        '
        Me.txt_Buchfreund_RECHNUNG_Land.Location = New System.Drawing.Point(76, 139)
        Me.txt_Buchfreund_RECHNUNG_Land.Name = "txt_Buchfreund_RECHNUNG_Land"
        Me.txt_Buchfreund_RECHNUNG_Land.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Land.TabIndex = 15
        '
        'txt_Buchfreund_RECHNUNG_Strasse
        '
        Me.txt_Buchfreund_RECHNUNG_Strasse.Location = New System.Drawing.Point(76, 91)
        Me.txt_Buchfreund_RECHNUNG_Strasse.Name = "txt_Buchfreund_RECHNUNG_Strasse"
        Me.txt_Buchfreund_RECHNUNG_Strasse.Size = New System.Drawing.Size(184, 20)
        Me.txt_Buchfreund_RECHNUNG_Strasse.TabIndex = 11
        '
        'txt_Buchfreund_RECHNUNG_Ort
        '
        Me.txt_Buchfreund_RECHNUNG_Ort.Location = New System.Drawing.Point(164, 115)
        Me.txt_Buchfreund_RECHNUNG_Ort.Name = "txt_Buchfreund_RECHNUNG_Ort"
        Me.txt_Buchfreund_RECHNUNG_Ort.Size = New System.Drawing.Size(135, 20)
        Me.txt_Buchfreund_RECHNUNG_Ort.TabIndex = 14
        '
        'txt_Buchfreund_RECHNUNG_Hausnummer
        '
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Location = New System.Drawing.Point(266, 91)
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Name = "txt_Buchfreund_RECHNUNG_Hausnummer"
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Size = New System.Drawing.Size(33, 20)
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.TabIndex = 12
        '
        'txt_Buchfreund_RECHNUNG_PLZ
        '
        Me.txt_Buchfreund_RECHNUNG_PLZ.Location = New System.Drawing.Point(76, 115)
        Me.txt_Buchfreund_RECHNUNG_PLZ.Name = "txt_Buchfreund_RECHNUNG_PLZ"
        Me.txt_Buchfreund_RECHNUNG_PLZ.Size = New System.Drawing.Size(55, 20)
        Me.txt_Buchfreund_RECHNUNG_PLZ.TabIndex = 13
        '
        'txt_Buchfreund_RECHNUNG_Nachname
        '
        Me.txt_Buchfreund_RECHNUNG_Nachname.Location = New System.Drawing.Point(76, 67)
        Me.txt_Buchfreund_RECHNUNG_Nachname.Name = "txt_Buchfreund_RECHNUNG_Nachname"
        Me.txt_Buchfreund_RECHNUNG_Nachname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Nachname.TabIndex = 10
        '
        'txt_Buchfreund_RECHNUNG_Vorname
        '
        Me.txt_Buchfreund_RECHNUNG_Vorname.Location = New System.Drawing.Point(76, 43)
        Me.txt_Buchfreund_RECHNUNG_Vorname.Name = "txt_Buchfreund_RECHNUNG_Vorname"
        Me.txt_Buchfreund_RECHNUNG_Vorname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Vorname.TabIndex = 9
        '
        'txt_Buchfreund_RECHNUNG_Firmenname
        '
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Location = New System.Drawing.Point(76, 19)
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Name = "txt_Buchfreund_RECHNUNG_Firmenname"
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Firmenname.TabIndex = 8
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(6, 142)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(85, 13)
        Me.Label130.TabIndex = 1
        Me.Label130.Text = "Land.................."
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(6, 94)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(78, 13)
        Me.Label129.TabIndex = 1
        Me.Label129.Text = "Strasse............"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(137, 118)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(39, 13)
        Me.Label131.TabIndex = 1
        Me.Label131.Text = "Ort......"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(6, 118)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(81, 13)
        Me.Label128.TabIndex = 1
        Me.Label128.Text = "PLZ.................."
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(6, 70)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(80, 13)
        Me.Label127.TabIndex = 1
        Me.Label127.Text = "Nachname......."
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(6, 46)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(73, 13)
        Me.Label126.TabIndex = 1
        Me.Label126.Text = "Vorname........"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(6, 22)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(76, 13)
        Me.Label125.TabIndex = 1
        Me.Label125.Text = "Firmenname...."
        '
        'grp_Buchfreund_Lieferadresse
        '
        Me.grp_Buchfreund_Lieferadresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.cmd_LieferadresseAusVorgaben)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.cmd_LieferadresseLoeschen)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Firmenname)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Vorname)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Nachname)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_PLZ)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Ort)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Strasse)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Land)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label139)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label138)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label137)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label136)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label135)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label134)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label132)
        Me.grp_Buchfreund_Lieferadresse.Location = New System.Drawing.Point(164, 199)
        Me.grp_Buchfreund_Lieferadresse.Name = "grp_Buchfreund_Lieferadresse"
        Me.grp_Buchfreund_Lieferadresse.Size = New System.Drawing.Size(324, 171)
        Me.grp_Buchfreund_Lieferadresse.TabIndex = 19
        Me.grp_Buchfreund_Lieferadresse.TabStop = False
        Me.grp_Buchfreund_Lieferadresse.Text = "Lieferanschrift"
        '
        'cmd_LieferadresseAusVorgaben
        '
        Me.cmd_LieferadresseAusVorgaben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_LieferadresseAusVorgaben.ForeColor = System.Drawing.Color.White
        Me.cmd_LieferadresseAusVorgaben.Image = My.Resources.Resources.Settings
        Me.cmd_LieferadresseAusVorgaben.Location = New System.Drawing.Point(302, 19)
        Me.cmd_LieferadresseAusVorgaben.Name = "cmd_LieferadresseAusVorgaben"
        Me.cmd_LieferadresseAusVorgaben.Size = New System.Drawing.Size(19, 19)
        Me.cmd_LieferadresseAusVorgaben.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmd_LieferadresseAusVorgaben, "Aus den Vorgaben übernehmen")
        Me.cmd_LieferadresseAusVorgaben.UseVisualStyleBackColor = True
        '
        'cmd_LieferadresseLoeschen
        '
        Me.cmd_LieferadresseLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_LieferadresseLoeschen.ForeColor = System.Drawing.Color.White
        Me.cmd_LieferadresseLoeschen.Image = My.Resources.Resources.Loeschen
        Me.cmd_LieferadresseLoeschen.Location = New System.Drawing.Point(302, 44)
        Me.cmd_LieferadresseLoeschen.Name = "cmd_LieferadresseLoeschen"
        Me.cmd_LieferadresseLoeschen.Size = New System.Drawing.Size(19, 19)
        Me.cmd_LieferadresseLoeschen.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmd_LieferadresseLoeschen, "Andere Lieferadresse verwenden")
        Me.cmd_LieferadresseLoeschen.UseVisualStyleBackColor = True
        '
        'txt_Buchfreund_LIEFERADRESSE_Firmenname
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Location = New System.Drawing.Point(78, 19)
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Name = "txt_Buchfreund_LIEFERADRESSE_Firmenname"
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.TabIndex = 17
        '
        'txt_Buchfreund_LIEFERADRESSE_Vorname
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Location = New System.Drawing.Point(78, 43)
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Name = "txt_Buchfreund_LIEFERADRESSE_Vorname"
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.TabIndex = 18
        '
        'txt_Buchfreund_LIEFERADRESSE_Nachname
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Location = New System.Drawing.Point(78, 67)
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Name = "txt_Buchfreund_LIEFERADRESSE_Nachname"
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.TabIndex = 19
        '
        'txt_Buchfreund_LIEFERADRESSE_PLZ
        '
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Location = New System.Drawing.Point(78, 115)
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Name = "txt_Buchfreund_LIEFERADRESSE_PLZ"
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Size = New System.Drawing.Size(55, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.TabIndex = 22
        '
        'txt_Buchfreund_LIEFERADRESSE_Hausnummer
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Location = New System.Drawing.Point(268, 91)
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Name = "txt_Buchfreund_LIEFERADRESSE_Hausnummer"
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Size = New System.Drawing.Size(33, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.TabIndex = 21
        '
        'txt_Buchfreund_LIEFERADRESSE_Ort
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Location = New System.Drawing.Point(166, 115)
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Name = "txt_Buchfreund_LIEFERADRESSE_Ort"
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Size = New System.Drawing.Size(135, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.TabIndex = 23
        '
        'txt_Buchfreund_LIEFERADRESSE_Strasse
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Location = New System.Drawing.Point(78, 91)
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Name = "txt_Buchfreund_LIEFERADRESSE_Strasse"
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Size = New System.Drawing.Size(184, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.TabIndex = 20
        '
        'txt_Buchfreund_LIEFERADRESSE_Land
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Location = New System.Drawing.Point(78, 139)
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Name = "txt_Buchfreund_LIEFERADRESSE_Land"
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Land.TabIndex = 24
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(8, 142)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(85, 13)
        Me.Label139.TabIndex = 1
        Me.Label139.Text = "Land.................."
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(8, 94)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 13)
        Me.Label138.TabIndex = 1
        Me.Label138.Text = "Strasse.................."
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(139, 118)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(36, 13)
        Me.Label137.TabIndex = 1
        Me.Label137.Text = "Ort....."
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(8, 118)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(81, 13)
        Me.Label136.TabIndex = 1
        Me.Label136.Text = "PLZ.................."
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(8, 70)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(113, 13)
        Me.Label135.TabIndex = 1
        Me.Label135.Text = "Nachname.................."
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(8, 46)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(103, 13)
        Me.Label134.TabIndex = 1
        Me.Label134.Text = "Vorname.................."
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(8, 22)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(118, 13)
        Me.Label132.TabIndex = 1
        Me.Label132.Text = "Firmenname.................."
        '
        'check_AbweichendeLieferadresse
        '
        Me.check_AbweichendeLieferadresse.AutoSize = True
        Me.check_AbweichendeLieferadresse.Location = New System.Drawing.Point(11, 236)
        Me.check_AbweichendeLieferadresse.Name = "check_AbweichendeLieferadresse"
        Me.check_AbweichendeLieferadresse.Size = New System.Drawing.Size(156, 17)
        Me.check_AbweichendeLieferadresse.TabIndex = 20
        Me.check_AbweichendeLieferadresse.Text = "abweichende Lieferadresse"
        Me.check_AbweichendeLieferadresse.UseVisualStyleBackColor = True
        '
        'txt_BestellnummerBuchfreund
        '
        Me.txt_BestellnummerBuchfreund.Enabled = False
        Me.txt_BestellnummerBuchfreund.Location = New System.Drawing.Point(96, 208)
        Me.txt_BestellnummerBuchfreund.Name = "txt_BestellnummerBuchfreund"
        Me.txt_BestellnummerBuchfreund.Size = New System.Drawing.Size(78, 20)
        Me.txt_BestellnummerBuchfreund.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txt_BestellnummerBuchfreund, "Bestellnummer für Buchfreund Bestellungen")
        '
        'cmd_AdressIDentfernen
        '
        Me.cmd_AdressIDentfernen.Image = My.Resources.Resources.Loeschen
        Me.cmd_AdressIDentfernen.Location = New System.Drawing.Point(471, 207)
        Me.cmd_AdressIDentfernen.Name = "cmd_AdressIDentfernen"
        Me.cmd_AdressIDentfernen.Size = New System.Drawing.Size(24, 22)
        Me.cmd_AdressIDentfernen.TabIndex = 31
        Me.cmd_AdressIDentfernen.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmd_AdressIDentfernen, "Verknüpfung mit Kundenadresse entfernen")
        Me.cmd_AdressIDentfernen.UseVisualStyleBackColor = True
        '
        'cmd_LetzterKunde
        '
        Me.cmd_LetzterKunde.Image = My.Resources.Resources.link
        Me.cmd_LetzterKunde.Location = New System.Drawing.Point(448, 207)
        Me.cmd_LetzterKunde.Name = "cmd_LetzterKunde"
        Me.cmd_LetzterKunde.Size = New System.Drawing.Size(24, 22)
        Me.cmd_LetzterKunde.TabIndex = 40
        Me.cmd_LetzterKunde.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmd_LetzterKunde, "Letzten Kunden Wählen")
        Me.cmd_LetzterKunde.UseVisualStyleBackColor = True
        '
        'lbl_BestellnummerBuchfreund
        '
        Me.lbl_BestellnummerBuchfreund.AutoSize = True
        Me.lbl_BestellnummerBuchfreund.Location = New System.Drawing.Point(8, 211)
        Me.lbl_BestellnummerBuchfreund.Name = "lbl_BestellnummerBuchfreund"
        Me.lbl_BestellnummerBuchfreund.Size = New System.Drawing.Size(101, 13)
        Me.lbl_BestellnummerBuchfreund.TabIndex = 22
        Me.lbl_BestellnummerBuchfreund.Text = "Bestellnr. . . . . . . . . "
        '
        'cmd_KundeSuchen
        '
        Me.cmd_KundeSuchen.Location = New System.Drawing.Point(425, 207)
        Me.cmd_KundeSuchen.Name = "cmd_KundeSuchen"
        Me.cmd_KundeSuchen.Size = New System.Drawing.Size(24, 22)
        Me.cmd_KundeSuchen.TabIndex = 30
        Me.cmd_KundeSuchen.Text = "..."
        Me.cmd_KundeSuchen.UseVisualStyleBackColor = True
        '
        'txt_KundenID
        '
        Me.txt_KundenID.Enabled = False
        Me.txt_KundenID.Location = New System.Drawing.Point(371, 208)
        Me.txt_KundenID.Name = "txt_KundenID"
        Me.txt_KundenID.Size = New System.Drawing.Size(53, 20)
        Me.txt_KundenID.TabIndex = 29
        '
        'lbl_KundenID
        '
        Me.lbl_KundenID.AutoSize = True
        Me.lbl_KundenID.Location = New System.Drawing.Point(312, 211)
        Me.lbl_KundenID.Name = "lbl_KundenID"
        Me.lbl_KundenID.Size = New System.Drawing.Size(76, 13)
        Me.lbl_KundenID.TabIndex = 25
        Me.lbl_KundenID.Text = "Kunden-ID. . . "
        '
        'lbl_AnzahlPositionenBetroffen
        '
        Me.lbl_AnzahlPositionenBetroffen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_AnzahlPositionenBetroffen.Location = New System.Drawing.Point(11, 338)
        Me.lbl_AnzahlPositionenBetroffen.Name = "lbl_AnzahlPositionenBetroffen"
        Me.lbl_AnzahlPositionenBetroffen.Size = New System.Drawing.Size(468, 20)
        Me.lbl_AnzahlPositionenBetroffen.TabIndex = 27
        Me.lbl_AnzahlPositionenBetroffen.Text = "<<ANZAHLPOSITIONENBETROFFEN>>"
        Me.lbl_AnzahlPositionenBetroffen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_AnzahlPositionenBetroffen.Visible = False
        '
        'check_Partie
        '
        Me.check_Partie.AutoSize = True
        Me.check_Partie.Location = New System.Drawing.Point(186, 41)
        Me.check_Partie.Name = "check_Partie"
        Me.check_Partie.Size = New System.Drawing.Size(113, 17)
        Me.check_Partie.TabIndex = 3
        Me.check_Partie.Text = "Partie ermöglichen"
        Me.check_Partie.UseVisualStyleBackColor = True
        '
        'rb_ISBN
        '
        Me.rb_ISBN.AutoSize = True
        Me.rb_ISBN.Location = New System.Drawing.Point(317, 159)
        Me.rb_ISBN.Name = "rb_ISBN"
        Me.rb_ISBN.Size = New System.Drawing.Size(14, 13)
        Me.rb_ISBN.TabIndex = 29
        Me.rb_ISBN.TabStop = True
        Me.rb_ISBN.UseVisualStyleBackColor = True
        Me.rb_ISBN.Visible = False
        '
        'rb_EAN
        '
        Me.rb_EAN.AutoSize = True
        Me.rb_EAN.Location = New System.Drawing.Point(317, 185)
        Me.rb_EAN.Name = "rb_EAN"
        Me.rb_EAN.Size = New System.Drawing.Size(14, 13)
        Me.rb_EAN.TabIndex = 30
        Me.rb_EAN.TabStop = True
        Me.rb_EAN.UseVisualStyleBackColor = True
        Me.rb_EAN.Visible = False
        '
        'Bestelldaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(500, 485)
        Me.Controls.Add(Me.cmd_LetzterKunde)
        Me.Controls.Add(Me.rb_EAN)
        Me.Controls.Add(Me.rb_ISBN)
        Me.Controls.Add(Me.lbl_AnzahlPositionenBetroffen)
        Me.Controls.Add(Me.cmd_AdressIDentfernen)
        Me.Controls.Add(Me.txt_KundenID)
        Me.Controls.Add(Me.cmd_KundeSuchen)
        Me.Controls.Add(Me.txt_BestellnummerBuchfreund)
        Me.Controls.Add(Me.grp_Buchfreund_Lieferadresse)
        Me.Controls.Add(Me.grp_Buchfreund_Rechnungsadresse)
        Me.Controls.Add(Me.check_BestellbuchNichtOeffnen)
        Me.Controls.Add(Me.check_Verlagsbestellung)
        Me.Controls.Add(Me.cmd_infoLagerdaten)
        Me.Controls.Add(Me.cmd_InfoBestellzeichen)
        Me.Controls.Add(Me.cmd_ImmerVormerken)
        Me.Controls.Add(Me.cmd_InfoVerlagsbestellung)
        Me.Controls.Add(Me.cmd_InfoLagerBestellung)
        Me.Controls.Add(Me.check_Lagerbestellung)
        Me.Controls.Add(Me.txt_Abteilung)
        Me.Controls.Add(Me.txt_Bestellzeichen)
        Me.Controls.Add(Me.lbl_Abteilung)
        Me.Controls.Add(Me.lbl_Bestellzeichen)
        Me.Controls.Add(Me.check_Vormerken)
        Me.Controls.Add(Me.lbl_WKZ2)
        Me.Controls.Add(Me.lbl_WKZ1)
        Me.Controls.Add(Me.cmd_zurück)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmb_Barsortiment)
        Me.Controls.Add(Me.txt_Notiz)
        Me.Controls.Add(Me.txt_bestellmenge)
        Me.Controls.Add(Me.txt_mengeBestellt)
        Me.Controls.Add(Me.txt_MengeAufLager)
        Me.Controls.Add(Me.txt_Einzelpreis)
        Me.Controls.Add(Me.txt_EAN)
        Me.Controls.Add(Me.txt_ISBN)
        Me.Controls.Add(Me.txt_Titel)
        Me.Controls.Add(Me.txt_Gesamtpreis)
        Me.Controls.Add(Me.txt_Kundenname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl_EAN)
        Me.Controls.Add(Me.lbl_Notiz)
        Me.Controls.Add(Me.txt_MengeReserviert)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbl_AufLager)
        Me.Controls.Add(Me.lbl_ISBN)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbl_Titel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Kunde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.check_AbweichendeLieferadresse)
        Me.Controls.Add(Me.lbl_BestellnummerBuchfreund)
        Me.Controls.Add(Me.lbl_KundenID)
        Me.Controls.Add(Me.check_Partie)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Bestelldaten"
        Me.Text = "Bestellung aufnehmen"
        Me.grp_Buchfreund_Rechnungsadresse.ResumeLayout(False)
        Me.grp_Buchfreund_Rechnungsadresse.PerformLayout()
        Me.grp_Buchfreund_Lieferadresse.ResumeLayout(False)
        Me.grp_Buchfreund_Lieferadresse.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Kunde As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Notiz As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Kundenname As System.Windows.Forms.TextBox
    Friend WithEvents cmb_Barsortiment As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Gesamtpreis As System.Windows.Forms.TextBox
    Friend WithEvents txt_Notiz As System.Windows.Forms.TextBox
    Friend WithEvents txt_bestellmenge As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Einzelpreis As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Titel As System.Windows.Forms.Label
    Friend WithEvents txt_Titel As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ISBN As System.Windows.Forms.Label
    Friend WithEvents txt_ISBN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EAN As System.Windows.Forms.Label
    Friend WithEvents txt_EAN As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents cmd_zurück As System.Windows.Forms.Button
    Friend WithEvents lbl_WKZ1 As System.Windows.Forms.Label
    Friend WithEvents lbl_WKZ2 As System.Windows.Forms.Label
    Friend WithEvents check_Vormerken As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Bestellzeichen As System.Windows.Forms.Label
    Friend WithEvents txt_Bestellzeichen As System.Windows.Forms.TextBox
    Friend WithEvents txt_Abteilung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Abteilung As System.Windows.Forms.Label
    Friend WithEvents check_Lagerbestellung As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_InfoLagerBestellung As System.Windows.Forms.Button
    Friend WithEvents cmd_ImmerVormerken As System.Windows.Forms.Button
    Friend WithEvents cmd_InfoBestellzeichen As System.Windows.Forms.Button
    Friend WithEvents check_Verlagsbestellung As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_InfoVerlagsbestellung As System.Windows.Forms.Button
    Friend WithEvents check_BestellbuchNichtOeffnen As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_AufLager As System.Windows.Forms.Label
    Friend WithEvents txt_MengeReserviert As System.Windows.Forms.Label
    Friend WithEvents txt_MengeAufLager As System.Windows.Forms.TextBox
    Friend WithEvents txt_mengeBestellt As System.Windows.Forms.TextBox
    Friend WithEvents cmd_infoLagerdaten As System.Windows.Forms.Button
    Friend WithEvents grp_Buchfreund_Rechnungsadresse As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Land As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Ort As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Hausnummer As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Nachname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_RECHNUNG_Firmenname As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents grp_Buchfreund_Lieferadresse As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Firmenname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Nachname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Hausnummer As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Ort As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents txt_Buchfreund_LIEFERADRESSE_Land As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents check_AbweichendeLieferadresse As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_RechnungsadresseLoeschen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmd_LieferadresseLoeschen As System.Windows.Forms.Button
    Friend WithEvents cmd_RechnungsadresseAusVorgaben As System.Windows.Forms.Button
    Friend WithEvents cmd_LieferadresseAusVorgaben As System.Windows.Forms.Button
    Friend WithEvents txt_BestellnummerBuchfreund As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BestellnummerBuchfreund As System.Windows.Forms.Label
    Friend WithEvents cmd_KundeSuchen As System.Windows.Forms.Button
    Friend WithEvents txt_KundenID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_KundenID As System.Windows.Forms.Label
    Friend WithEvents cmd_AdressIDentfernen As System.Windows.Forms.Button
    Friend WithEvents lbl_AnzahlPositionenBetroffen As System.Windows.Forms.Label
    Friend WithEvents check_Partie As System.Windows.Forms.CheckBox
    Friend WithEvents rb_ISBN As System.Windows.Forms.RadioButton
    Friend WithEvents rb_EAN As System.Windows.Forms.RadioButton
    Friend WithEvents cmd_LetzterKunde As System.Windows.Forms.Button
End Class
