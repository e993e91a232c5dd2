<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsBestellen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsBestellen))
        Me.LabelISBNAnz = New System.Windows.Forms.Label()
        Me.LabelLieferant = New System.Windows.Forms.Label()
        Me.LabelBestellmenge = New System.Windows.Forms.Label()
        Me.cmbLieferant = New System.Windows.Forms.ComboBox()
        Me.txtBestellmenge = New System.Windows.Forms.TextBox()
        Me.txtPartie = New System.Windows.Forms.TextBox()
        Me.LabelPartie = New System.Windows.Forms.Label()
        Me.LabelZeichen = New System.Windows.Forms.Label()
        Me.txtUnserZeichen = New System.Windows.Forms.TextBox()
        Me.LabelBezeichnung = New System.Windows.Forms.Label()
        Me.LabelISBN = New System.Windows.Forms.Label()
        Me.LabelAdressat = New System.Windows.Forms.Label()
        Me.LabelVersandweg = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnAlle = New System.Windows.Forms.Button()
        Me.LabelAnzBezeichnung = New System.Windows.Forms.Label()
        Me.cmbAdressat = New System.Windows.Forms.ComboBox()
        Me.cmbVersandweg = New System.Windows.Forms.ComboBox()
        Me.cmbBedingung = New System.Windows.Forms.ComboBox()
        Me.cmbVerlagsauslieferung = New System.Windows.Forms.ComboBox()
        Me.txtRabatt = New System.Windows.Forms.TextBox()
        Me.txtEinzelpreis = New System.Windows.Forms.TextBox()
        Me.txtRemitierbar = New System.Windows.Forms.TextBox()
        Me.txtBisZum = New System.Windows.Forms.TextBox()
        Me.LabelBedingungen = New System.Windows.Forms.Label()
        Me.LabelVerlagsauslieferung = New System.Windows.Forms.Label()
        Me.cmbVormerken = New System.Windows.Forms.ComboBox()
        Me.LabelEinzelpreis = New System.Windows.Forms.Label()
        Me.LabelRabatt = New System.Windows.Forms.Label()
        Me.LabelRemitierbar = New System.Windows.Forms.Label()
        Me.LabelBisZum = New System.Windows.Forms.Label()
        Me.LabelVormerken = New System.Windows.Forms.Label()
        Me.txtAbholername = New System.Windows.Forms.TextBox()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.LabelAbholername = New System.Windows.Forms.Label()
        Me.LabelBemerkung = New System.Windows.Forms.Label()
        Me.LabelBestellt = New System.Windows.Forms.Label()
        Me.LabelBestelltAnz = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelReserviertAnz = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnArtikelDetails = New System.Windows.Forms.Button()
        Me.btnZurueck = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbUnterF10Bestellung = New System.Windows.Forms.CheckBox()
        Me.gbBestellen = New System.Windows.Forms.GroupBox()
        Me.gbBestellen.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelISBNAnz
        '
        Me.LabelISBNAnz.Location = New System.Drawing.Point(130, 173)
        Me.LabelISBNAnz.Name = "LabelISBNAnz"
        Me.LabelISBNAnz.Size = New System.Drawing.Size(116, 13)
        Me.LabelISBNAnz.TabIndex = 32
        '
        'LabelLieferant
        '
        Me.LabelLieferant.Location = New System.Drawing.Point(7, 40)
        Me.LabelLieferant.Name = "LabelLieferant"
        Me.LabelLieferant.Size = New System.Drawing.Size(116, 13)
        Me.LabelLieferant.TabIndex = 0
        Me.LabelLieferant.Text = "&Lieferant"
        Me.LabelLieferant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelBestellmenge
        '
        Me.LabelBestellmenge.Location = New System.Drawing.Point(8, 67)
        Me.LabelBestellmenge.Name = "LabelBestellmenge"
        Me.LabelBestellmenge.Size = New System.Drawing.Size(115, 13)
        Me.LabelBestellmenge.TabIndex = 5
        Me.LabelBestellmenge.Text = "Bestellmenge"
        Me.LabelBestellmenge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLieferant
        '
        Me.cmbLieferant.FormattingEnabled = True
        Me.cmbLieferant.Location = New System.Drawing.Point(129, 36)
        Me.cmbLieferant.Name = "cmbLieferant"
        Me.cmbLieferant.Size = New System.Drawing.Size(193, 21)
        Me.cmbLieferant.TabIndex = 6
        '
        'txtBestellmenge
        '
        Me.txtBestellmenge.Location = New System.Drawing.Point(129, 63)
        Me.txtBestellmenge.Name = "txtBestellmenge"
        Me.txtBestellmenge.Size = New System.Drawing.Size(71, 20)
        Me.txtBestellmenge.TabIndex = 7
        '
        'txtPartie
        '
        Me.txtPartie.Location = New System.Drawing.Point(129, 89)
        Me.txtPartie.Name = "txtPartie"
        Me.txtPartie.Size = New System.Drawing.Size(71, 20)
        Me.txtPartie.TabIndex = 8
        '
        'LabelPartie
        '
        Me.LabelPartie.Location = New System.Drawing.Point(8, 93)
        Me.LabelPartie.Name = "LabelPartie"
        Me.LabelPartie.Size = New System.Drawing.Size(115, 13)
        Me.LabelPartie.TabIndex = 9
        Me.LabelPartie.Text = "Partie"
        Me.LabelPartie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelZeichen
        '
        Me.LabelZeichen.Location = New System.Drawing.Point(8, 120)
        Me.LabelZeichen.Name = "LabelZeichen"
        Me.LabelZeichen.Size = New System.Drawing.Size(115, 13)
        Me.LabelZeichen.TabIndex = 10
        Me.LabelZeichen.Text = "Unser Zeichen"
        Me.LabelZeichen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnserZeichen
        '
        Me.txtUnserZeichen.Location = New System.Drawing.Point(129, 116)
        Me.txtUnserZeichen.Name = "txtUnserZeichen"
        Me.txtUnserZeichen.Size = New System.Drawing.Size(71, 20)
        Me.txtUnserZeichen.TabIndex = 11
        '
        'LabelBezeichnung
        '
        Me.LabelBezeichnung.Location = New System.Drawing.Point(8, 146)
        Me.LabelBezeichnung.Name = "LabelBezeichnung"
        Me.LabelBezeichnung.Size = New System.Drawing.Size(116, 13)
        Me.LabelBezeichnung.TabIndex = 12
        Me.LabelBezeichnung.Text = "Bezeichnung:"
        Me.LabelBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelISBN
        '
        Me.LabelISBN.Location = New System.Drawing.Point(9, 173)
        Me.LabelISBN.Name = "LabelISBN"
        Me.LabelISBN.Size = New System.Drawing.Size(115, 13)
        Me.LabelISBN.TabIndex = 13
        Me.LabelISBN.Text = "ISBN:"
        Me.LabelISBN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelAdressat
        '
        Me.LabelAdressat.Location = New System.Drawing.Point(9, 200)
        Me.LabelAdressat.Name = "LabelAdressat"
        Me.LabelAdressat.Size = New System.Drawing.Size(115, 13)
        Me.LabelAdressat.TabIndex = 14
        Me.LabelAdressat.Text = "&Adressat"
        Me.LabelAdressat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelVersandweg
        '
        Me.LabelVersandweg.Location = New System.Drawing.Point(9, 227)
        Me.LabelVersandweg.Name = "LabelVersandweg"
        Me.LabelVersandweg.Size = New System.Drawing.Size(115, 13)
        Me.LabelVersandweg.TabIndex = 15
        Me.LabelVersandweg.Text = "&Versandweg"
        Me.LabelVersandweg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(207, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 20)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Lagerbestand vorhanden!"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAlle
        '
        Me.btnAlle.BackColor = System.Drawing.Color.White
        Me.btnAlle.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAlle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAlle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlle.Location = New System.Drawing.Point(328, 35)
        Me.btnAlle.Name = "btnAlle"
        Me.btnAlle.Size = New System.Drawing.Size(69, 22)
        Me.btnAlle.TabIndex = 17
        Me.btnAlle.Text = "alle (F5)"
        Me.btnAlle.UseVisualStyleBackColor = False
        '
        'LabelAnzBezeichnung
        '
        Me.LabelAnzBezeichnung.Location = New System.Drawing.Point(130, 146)
        Me.LabelAnzBezeichnung.Name = "LabelAnzBezeichnung"
        Me.LabelAnzBezeichnung.Size = New System.Drawing.Size(116, 13)
        Me.LabelAnzBezeichnung.TabIndex = 18
        '
        'cmbAdressat
        '
        Me.cmbAdressat.FormattingEnabled = True
        Me.cmbAdressat.Location = New System.Drawing.Point(129, 196)
        Me.cmbAdressat.Name = "cmbAdressat"
        Me.cmbAdressat.Size = New System.Drawing.Size(71, 21)
        Me.cmbAdressat.TabIndex = 19
        '
        'cmbVersandweg
        '
        Me.cmbVersandweg.FormattingEnabled = True
        Me.cmbVersandweg.Location = New System.Drawing.Point(129, 223)
        Me.cmbVersandweg.Name = "cmbVersandweg"
        Me.cmbVersandweg.Size = New System.Drawing.Size(71, 21)
        Me.cmbVersandweg.TabIndex = 20
        '
        'cmbBedingung
        '
        Me.cmbBedingung.FormattingEnabled = True
        Me.cmbBedingung.Location = New System.Drawing.Point(129, 250)
        Me.cmbBedingung.Name = "cmbBedingung"
        Me.cmbBedingung.Size = New System.Drawing.Size(71, 21)
        Me.cmbBedingung.TabIndex = 21
        '
        'cmbVerlagsauslieferung
        '
        Me.cmbVerlagsauslieferung.FormattingEnabled = True
        Me.cmbVerlagsauslieferung.Location = New System.Drawing.Point(129, 277)
        Me.cmbVerlagsauslieferung.Name = "cmbVerlagsauslieferung"
        Me.cmbVerlagsauslieferung.Size = New System.Drawing.Size(71, 21)
        Me.cmbVerlagsauslieferung.TabIndex = 22
        '
        'txtRabatt
        '
        Me.txtRabatt.Location = New System.Drawing.Point(326, 196)
        Me.txtRabatt.Name = "txtRabatt"
        Me.txtRabatt.Size = New System.Drawing.Size(71, 20)
        Me.txtRabatt.TabIndex = 23
        '
        'txtEinzelpreis
        '
        Me.txtEinzelpreis.Location = New System.Drawing.Point(326, 223)
        Me.txtEinzelpreis.Name = "txtEinzelpreis"
        Me.txtEinzelpreis.Size = New System.Drawing.Size(71, 20)
        Me.txtEinzelpreis.TabIndex = 24
        '
        'txtRemitierbar
        '
        Me.txtRemitierbar.Location = New System.Drawing.Point(326, 250)
        Me.txtRemitierbar.Name = "txtRemitierbar"
        Me.txtRemitierbar.Size = New System.Drawing.Size(71, 20)
        Me.txtRemitierbar.TabIndex = 25
        '
        'txtBisZum
        '
        Me.txtBisZum.Location = New System.Drawing.Point(326, 277)
        Me.txtBisZum.Name = "txtBisZum"
        Me.txtBisZum.Size = New System.Drawing.Size(71, 20)
        Me.txtBisZum.TabIndex = 26
        '
        'LabelBedingungen
        '
        Me.LabelBedingungen.Location = New System.Drawing.Point(9, 254)
        Me.LabelBedingungen.Name = "LabelBedingungen"
        Me.LabelBedingungen.Size = New System.Drawing.Size(115, 13)
        Me.LabelBedingungen.TabIndex = 27
        Me.LabelBedingungen.Text = "Be&dingungen"
        Me.LabelBedingungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelVerlagsauslieferung
        '
        Me.LabelVerlagsauslieferung.Location = New System.Drawing.Point(9, 281)
        Me.LabelVerlagsauslieferung.Name = "LabelVerlagsauslieferung"
        Me.LabelVerlagsauslieferung.Size = New System.Drawing.Size(115, 13)
        Me.LabelVerlagsauslieferung.TabIndex = 28
        Me.LabelVerlagsauslieferung.Text = "Verlagsauslieferung"
        Me.LabelVerlagsauslieferung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbVormerken
        '
        Me.cmbVormerken.FormattingEnabled = True
        Me.cmbVormerken.Items.AddRange(New Object() {"Nein", "Ja"})
        Me.cmbVormerken.Location = New System.Drawing.Point(326, 304)
        Me.cmbVormerken.Name = "cmbVormerken"
        Me.cmbVormerken.Size = New System.Drawing.Size(71, 21)
        Me.cmbVormerken.TabIndex = 29
        '
        'LabelEinzelpreis
        '
        Me.LabelEinzelpreis.Location = New System.Drawing.Point(207, 227)
        Me.LabelEinzelpreis.Name = "LabelEinzelpreis"
        Me.LabelEinzelpreis.Size = New System.Drawing.Size(115, 13)
        Me.LabelEinzelpreis.TabIndex = 30
        Me.LabelEinzelpreis.Text = "&Einzelpreis"
        Me.LabelEinzelpreis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRabatt
        '
        Me.LabelRabatt.Location = New System.Drawing.Point(207, 200)
        Me.LabelRabatt.Name = "LabelRabatt"
        Me.LabelRabatt.Size = New System.Drawing.Size(115, 13)
        Me.LabelRabatt.TabIndex = 31
        Me.LabelRabatt.Text = "&Rabatt"
        Me.LabelRabatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRemitierbar
        '
        Me.LabelRemitierbar.Location = New System.Drawing.Point(205, 254)
        Me.LabelRemitierbar.Name = "LabelRemitierbar"
        Me.LabelRemitierbar.Size = New System.Drawing.Size(115, 13)
        Me.LabelRemitierbar.TabIndex = 33
        Me.LabelRemitierbar.Text = "Remitierbar"
        Me.LabelRemitierbar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelBisZum
        '
        Me.LabelBisZum.Location = New System.Drawing.Point(207, 281)
        Me.LabelBisZum.Name = "LabelBisZum"
        Me.LabelBisZum.Size = New System.Drawing.Size(115, 13)
        Me.LabelBisZum.TabIndex = 34
        Me.LabelBisZum.Text = "bis zum"
        Me.LabelBisZum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelVormerken
        '
        Me.LabelVormerken.Location = New System.Drawing.Point(207, 308)
        Me.LabelVormerken.Name = "LabelVormerken"
        Me.LabelVormerken.Size = New System.Drawing.Size(115, 13)
        Me.LabelVormerken.TabIndex = 35
        Me.LabelVormerken.Text = "Vormerken"
        Me.LabelVormerken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAbholername
        '
        Me.txtAbholername.Location = New System.Drawing.Point(129, 331)
        Me.txtAbholername.Name = "txtAbholername"
        Me.txtAbholername.Size = New System.Drawing.Size(268, 20)
        Me.txtAbholername.TabIndex = 36
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(129, 357)
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(268, 20)
        Me.txtBemerkung.TabIndex = 37
        '
        'LabelAbholername
        '
        Me.LabelAbholername.Location = New System.Drawing.Point(7, 335)
        Me.LabelAbholername.Name = "LabelAbholername"
        Me.LabelAbholername.Size = New System.Drawing.Size(115, 13)
        Me.LabelAbholername.TabIndex = 38
        Me.LabelAbholername.Text = "Abholername"
        Me.LabelAbholername.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelBemerkung
        '
        Me.LabelBemerkung.Location = New System.Drawing.Point(9, 361)
        Me.LabelBemerkung.Name = "LabelBemerkung"
        Me.LabelBemerkung.Size = New System.Drawing.Size(115, 13)
        Me.LabelBemerkung.TabIndex = 39
        Me.LabelBemerkung.Text = "Bemerkung"
        Me.LabelBemerkung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelBestellt
        '
        Me.LabelBestellt.Location = New System.Drawing.Point(9, 392)
        Me.LabelBestellt.Name = "LabelBestellt"
        Me.LabelBestellt.Size = New System.Drawing.Size(115, 13)
        Me.LabelBestellt.TabIndex = 40
        Me.LabelBestellt.Text = "Bestellt"
        Me.LabelBestellt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelBestelltAnz
        '
        Me.LabelBestelltAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBestelltAnz.Location = New System.Drawing.Point(126, 392)
        Me.LabelBestelltAnz.Name = "LabelBestelltAnz"
        Me.LabelBestelltAnz.Size = New System.Drawing.Size(74, 13)
        Me.LabelBestelltAnz.TabIndex = 41
        Me.LabelBestelltAnz.Text = "5"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 419)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "reserviert"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelReserviertAnz
        '
        Me.LabelReserviertAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReserviertAnz.Location = New System.Drawing.Point(126, 419)
        Me.LabelReserviertAnz.Name = "LabelReserviertAnz"
        Me.LabelReserviertAnz.Size = New System.Drawing.Size(72, 13)
        Me.LabelReserviertAnz.TabIndex = 43
        Me.LabelReserviertAnz.Text = "0"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.White
        Me.btnOk.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(310, 459)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(87, 33)
        Me.btnOk.TabIndex = 46
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnArtikelDetails
        '
        Me.btnArtikelDetails.BackColor = System.Drawing.Color.White
        Me.btnArtikelDetails.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnArtikelDetails.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnArtikelDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArtikelDetails.Location = New System.Drawing.Point(124, 459)
        Me.btnArtikelDetails.Name = "btnArtikelDetails"
        Me.btnArtikelDetails.Size = New System.Drawing.Size(87, 33)
        Me.btnArtikelDetails.TabIndex = 47
        Me.btnArtikelDetails.Text = "Artikel Details"
        Me.btnArtikelDetails.UseVisualStyleBackColor = False
        '
        'btnZurueck
        '
        Me.btnZurueck.BackColor = System.Drawing.Color.White
        Me.btnZurueck.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnZurueck.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnZurueck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZurueck.Location = New System.Drawing.Point(217, 459)
        Me.btnZurueck.Name = "btnZurueck"
        Me.btnZurueck.Size = New System.Drawing.Size(87, 33)
        Me.btnZurueck.TabIndex = 48
        Me.btnZurueck.Text = "&Zurück"
        Me.btnZurueck.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(277, 392)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "F10->Bestellung OK"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbUnterF10Bestellung
        '
        Me.cbUnterF10Bestellung.AutoSize = True
        Me.cbUnterF10Bestellung.Location = New System.Drawing.Point(246, 392)
        Me.cbUnterF10Bestellung.Name = "cbUnterF10Bestellung"
        Me.cbUnterF10Bestellung.Size = New System.Drawing.Size(15, 14)
        Me.cbUnterF10Bestellung.TabIndex = 50
        Me.cbUnterF10Bestellung.UseVisualStyleBackColor = True
        '
        'gbBestellen
        '
        Me.gbBestellen.Controls.Add(Me.cbUnterF10Bestellung)
        Me.gbBestellen.Controls.Add(Me.Label3)
        Me.gbBestellen.Controls.Add(Me.btnZurueck)
        Me.gbBestellen.Controls.Add(Me.btnArtikelDetails)
        Me.gbBestellen.Controls.Add(Me.btnOk)
        Me.gbBestellen.Controls.Add(Me.LabelReserviertAnz)
        Me.gbBestellen.Controls.Add(Me.Label1)
        Me.gbBestellen.Controls.Add(Me.LabelBestelltAnz)
        Me.gbBestellen.Controls.Add(Me.LabelBestellt)
        Me.gbBestellen.Controls.Add(Me.LabelBemerkung)
        Me.gbBestellen.Controls.Add(Me.LabelAbholername)
        Me.gbBestellen.Controls.Add(Me.txtBemerkung)
        Me.gbBestellen.Controls.Add(Me.txtAbholername)
        Me.gbBestellen.Controls.Add(Me.LabelVormerken)
        Me.gbBestellen.Controls.Add(Me.LabelBisZum)
        Me.gbBestellen.Controls.Add(Me.LabelRemitierbar)
        Me.gbBestellen.Controls.Add(Me.LabelISBNAnz)
        Me.gbBestellen.Controls.Add(Me.LabelRabatt)
        Me.gbBestellen.Controls.Add(Me.LabelEinzelpreis)
        Me.gbBestellen.Controls.Add(Me.cmbVormerken)
        Me.gbBestellen.Controls.Add(Me.LabelVerlagsauslieferung)
        Me.gbBestellen.Controls.Add(Me.LabelBedingungen)
        Me.gbBestellen.Controls.Add(Me.txtBisZum)
        Me.gbBestellen.Controls.Add(Me.txtRemitierbar)
        Me.gbBestellen.Controls.Add(Me.txtEinzelpreis)
        Me.gbBestellen.Controls.Add(Me.txtRabatt)
        Me.gbBestellen.Controls.Add(Me.cmbVerlagsauslieferung)
        Me.gbBestellen.Controls.Add(Me.cmbBedingung)
        Me.gbBestellen.Controls.Add(Me.cmbVersandweg)
        Me.gbBestellen.Controls.Add(Me.cmbAdressat)
        Me.gbBestellen.Controls.Add(Me.LabelAnzBezeichnung)
        Me.gbBestellen.Controls.Add(Me.btnAlle)
        Me.gbBestellen.Controls.Add(Me.Label2)
        Me.gbBestellen.Controls.Add(Me.LabelVersandweg)
        Me.gbBestellen.Controls.Add(Me.LabelAdressat)
        Me.gbBestellen.Controls.Add(Me.LabelISBN)
        Me.gbBestellen.Controls.Add(Me.LabelBezeichnung)
        Me.gbBestellen.Controls.Add(Me.txtUnserZeichen)
        Me.gbBestellen.Controls.Add(Me.LabelZeichen)
        Me.gbBestellen.Controls.Add(Me.LabelPartie)
        Me.gbBestellen.Controls.Add(Me.txtPartie)
        Me.gbBestellen.Controls.Add(Me.txtBestellmenge)
        Me.gbBestellen.Controls.Add(Me.cmbLieferant)
        Me.gbBestellen.Controls.Add(Me.LabelBestellmenge)
        Me.gbBestellen.Controls.Add(Me.LabelLieferant)
        Me.gbBestellen.Location = New System.Drawing.Point(12, 12)
        Me.gbBestellen.Name = "gbBestellen"
        Me.gbBestellen.Size = New System.Drawing.Size(450, 509)
        Me.gbBestellen.TabIndex = 53
        Me.gbBestellen.TabStop = False
        Me.gbBestellen.Text = "Bestellen"
        '
        'ArtikelDetailsBestellen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(480, 536)
        Me.Controls.Add(Me.gbBestellen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ArtikelDetailsBestellen"
        Me.Text = "ArtikelDetailsBestellen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -20
        Me.gbBestellen.ResumeLayout(False)
        Me.gbBestellen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelISBNAnz As System.Windows.Forms.Label
    Friend WithEvents LabelLieferant As System.Windows.Forms.Label
    Friend WithEvents LabelBestellmenge As System.Windows.Forms.Label
    Friend WithEvents cmbLieferant As System.Windows.Forms.ComboBox
    Friend WithEvents txtBestellmenge As System.Windows.Forms.TextBox
    Friend WithEvents txtPartie As System.Windows.Forms.TextBox
    Friend WithEvents LabelPartie As System.Windows.Forms.Label
    Friend WithEvents LabelZeichen As System.Windows.Forms.Label
    Friend WithEvents txtUnserZeichen As System.Windows.Forms.TextBox
    Friend WithEvents LabelBezeichnung As System.Windows.Forms.Label
    Friend WithEvents LabelISBN As System.Windows.Forms.Label
    Friend WithEvents LabelAdressat As System.Windows.Forms.Label
    Friend WithEvents LabelVersandweg As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAlle As System.Windows.Forms.Button
    Friend WithEvents LabelAnzBezeichnung As System.Windows.Forms.Label
    Friend WithEvents cmbAdressat As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVersandweg As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBedingung As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVerlagsauslieferung As System.Windows.Forms.ComboBox
    Friend WithEvents txtRabatt As System.Windows.Forms.TextBox
    Friend WithEvents txtEinzelpreis As System.Windows.Forms.TextBox
    Friend WithEvents txtRemitierbar As System.Windows.Forms.TextBox
    Friend WithEvents txtBisZum As System.Windows.Forms.TextBox
    Friend WithEvents LabelBedingungen As System.Windows.Forms.Label
    Friend WithEvents LabelVerlagsauslieferung As System.Windows.Forms.Label
    Friend WithEvents cmbVormerken As ComboBox
    Friend WithEvents LabelEinzelpreis As Label
    Friend WithEvents LabelRabatt As Label
    Friend WithEvents LabelRemitierbar As Label
    Friend WithEvents LabelBisZum As Label
    Friend WithEvents LabelVormerken As Label
    Friend WithEvents txtAbholername As TextBox
    Friend WithEvents txtBemerkung As TextBox
    Friend WithEvents LabelAbholername As Label
    Friend WithEvents LabelBemerkung As Label
    Friend WithEvents LabelBestellt As Label
    Friend WithEvents LabelBestelltAnz As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelReserviertAnz As Label
    Friend WithEvents btnOk As Button
    Friend WithEvents btnArtikelDetails As Button
    Friend WithEvents btnZurueck As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents cbUnterF10Bestellung As CheckBox
    Friend WithEvents gbBestellen As GroupBox
End Class
