<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsReservieren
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsReservieren))
        Me.gbReservieren = New System.Windows.Forms.GroupBox()
        Me.btnWeitereR = New System.Windows.Forms.Button()
        Me.btnZurueck = New System.Windows.Forms.Button()
        Me.gbAbschliessen = New System.Windows.Forms.GroupBox()
        Me.btnOhneAusdr = New System.Windows.Forms.Button()
        Me.btnMitAusdr = New System.Windows.Forms.Button()
        Me.labelAbschlissen = New System.Windows.Forms.Label()
        Me.cbInfos = New System.Windows.Forms.GroupBox()
        Me.labelFehlerm = New System.Windows.Forms.Label()
        Me.labelAbholfach = New System.Windows.Forms.Label()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.txtImAbholf = New Quatero.Controls.EvrovanTextBox()
        Me.txtFehlermeldung = New Quatero.Controls.EvrovanTextBox()
        Me.txtOffen = New Quatero.Controls.EvrovanTextBox()
        Me.labelOffen = New System.Windows.Forms.Label()
        Me.gbBenachrichtigungEinm = New System.Windows.Forms.GroupBox()
        Me.cbBeiWareingangAnrufen = New System.Windows.Forms.CheckBox()
        Me.txtEMailEinmalig = New Quatero.Controls.EvrovanTextBox()
        Me.labelEMailEinmal = New System.Windows.Forms.Label()
        Me.cbWareneingangEinmalig = New System.Windows.Forms.CheckBox()
        Me.cbFehlermeldungEinmalig = New System.Windows.Forms.CheckBox()
        Me.cmbEinmaligB2 = New Quatero.Controls.EvrovanComboBox()
        Me.cbBestelleingangEinmalig = New System.Windows.Forms.CheckBox()
        Me.labelEinmal3 = New System.Windows.Forms.Label()
        Me.labelEinmal1 = New System.Windows.Forms.Label()
        Me.gbReservDat = New System.Windows.Forms.GroupBox()
        Me.labelVerarbhinweis = New System.Windows.Forms.Label()
        Me.BelletraComboBox2 = New Quatero.Controls.EvrovanComboBox()
        Me.labelIhrZ = New System.Windows.Forms.Label()
        Me.labelUnserZ = New System.Windows.Forms.Label()
        Me.cmbBermerkung = New Quatero.Controls.EvrovanComboBox()
        Me.txtIhrZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtUnserZ = New Quatero.Controls.EvrovanTextBox()
        Me.labelBemerkung = New System.Windows.Forms.Label()
        Me.cmbAbholscheinAusg = New Quatero.Controls.EvrovanComboBox()
        Me.labelAbholschAusg = New System.Windows.Forms.Label()
        Me.BelletraTextBox1 = New Quatero.Controls.EvrovanTextBox()
        Me.labelMenge = New System.Windows.Forms.Label()
        Me.gbKundendaten = New System.Windows.Forms.GroupBox()
        Me.btnKndSuchen = New System.Windows.Forms.Button()
        Me.labelMobEmail = New System.Windows.Forms.Label()
        Me.labelTelFax = New System.Windows.Forms.Label()
        Me.labelPlzOrt = New System.Windows.Forms.Label()
        Me.labelStrasse = New System.Windows.Forms.Label()
        Me.labelName2 = New System.Windows.Forms.Label()
        Me.labelName1 = New System.Windows.Forms.Label()
        Me.labelSuchn = New System.Windows.Forms.Label()
        Me.gbBenachrichtigung = New System.Windows.Forms.GroupBox()
        Me.cbWareneingang = New System.Windows.Forms.CheckBox()
        Me.cbFehlermeldung = New System.Windows.Forms.CheckBox()
        Me.cbBestelleingang = New System.Windows.Forms.CheckBox()
        Me.BelletraComboBox1 = New Quatero.Controls.EvrovanComboBox()
        Me.labelT3 = New System.Windows.Forms.Label()
        Me.labeT2 = New System.Windows.Forms.Label()
        Me.txtMobil = New Quatero.Controls.EvrovanTextBox()
        Me.txtEMail = New Quatero.Controls.EvrovanTextBox()
        Me.txtTel = New Quatero.Controls.EvrovanTextBox()
        Me.txtFax = New Quatero.Controls.EvrovanTextBox()
        Me.txtPlz = New Quatero.Controls.EvrovanTextBox()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.txtStrasse = New Quatero.Controls.EvrovanTextBox()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtSuchname = New Quatero.Controls.EvrovanTextBox()
        Me.btnKundeSuchen = New System.Windows.Forms.Button()
        Me.labelAnrede = New System.Windows.Forms.Label()
        Me.cmbErscheinungsweise = New Quatero.Controls.EvrovanComboBox()
        Me.labelKundenNrAnz = New System.Windows.Forms.Label()
        Me.labelKundennr = New System.Windows.Forms.Label()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbReservieren.SuspendLayout()
        Me.gbAbschliessen.SuspendLayout()
        Me.cbInfos.SuspendLayout()
        Me.gbBenachrichtigungEinm.SuspendLayout()
        Me.gbReservDat.SuspendLayout()
        Me.gbKundendaten.SuspendLayout()
        Me.gbBenachrichtigung.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbReservieren
        '
        Me.gbReservieren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbReservieren.Controls.Add(Me.btnWeitereR)
        Me.gbReservieren.Controls.Add(Me.btnZurueck)
        Me.gbReservieren.Controls.Add(Me.gbAbschliessen)
        Me.gbReservieren.Controls.Add(Me.cbInfos)
        Me.gbReservieren.Controls.Add(Me.gbBenachrichtigungEinm)
        Me.gbReservieren.Controls.Add(Me.gbReservDat)
        Me.gbReservieren.Controls.Add(Me.gbKundendaten)
        Me.gbReservieren.Location = New System.Drawing.Point(9, 7)
        Me.gbReservieren.Name = "gbReservieren"
        Me.gbReservieren.Size = New System.Drawing.Size(811, 506)
        Me.gbReservieren.TabIndex = 0
        Me.gbReservieren.TabStop = False
        Me.gbReservieren.Text = "Reservieren"
        '
        'btnWeitereR
        '
        Me.btnWeitereR.BackColor = System.Drawing.Color.White
        Me.btnWeitereR.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnWeitereR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnWeitereR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWeitereR.Location = New System.Drawing.Point(686, 443)
        Me.btnWeitereR.Name = "btnWeitereR"
        Me.btnWeitereR.Size = New System.Drawing.Size(86, 39)
        Me.btnWeitereR.TabIndex = 58
        Me.btnWeitereR.Text = "weitere" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&reservieren"
        Me.btnWeitereR.UseVisualStyleBackColor = False
        '
        'btnZurueck
        '
        Me.btnZurueck.BackColor = System.Drawing.Color.White
        Me.btnZurueck.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnZurueck.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnZurueck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZurueck.Location = New System.Drawing.Point(590, 443)
        Me.btnZurueck.Name = "btnZurueck"
        Me.btnZurueck.Size = New System.Drawing.Size(86, 39)
        Me.btnZurueck.TabIndex = 59
        Me.btnZurueck.Text = "Zurück"
        Me.btnZurueck.UseVisualStyleBackColor = False
        '
        'gbAbschliessen
        '
        Me.gbAbschliessen.BackColor = System.Drawing.SystemColors.Control
        Me.gbAbschliessen.Controls.Add(Me.btnOhneAusdr)
        Me.gbAbschliessen.Controls.Add(Me.btnMitAusdr)
        Me.gbAbschliessen.Controls.Add(Me.labelAbschlissen)
        Me.gbAbschliessen.Location = New System.Drawing.Point(584, 360)
        Me.gbAbschliessen.Name = "gbAbschliessen"
        Me.gbAbschliessen.Size = New System.Drawing.Size(194, 80)
        Me.gbAbschliessen.TabIndex = 57
        Me.gbAbschliessen.TabStop = False
        '
        'btnOhneAusdr
        '
        Me.btnOhneAusdr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOhneAusdr.BackColor = System.Drawing.Color.White
        Me.btnOhneAusdr.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOhneAusdr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnOhneAusdr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOhneAusdr.Location = New System.Drawing.Point(102, 34)
        Me.btnOhneAusdr.Name = "btnOhneAusdr"
        Me.btnOhneAusdr.Size = New System.Drawing.Size(86, 39)
        Me.btnOhneAusdr.TabIndex = 39
        Me.btnOhneAusdr.Text = "(F9) ohne " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ausdruck"
        Me.btnOhneAusdr.UseVisualStyleBackColor = False
        '
        'btnMitAusdr
        '
        Me.btnMitAusdr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMitAusdr.BackColor = System.Drawing.Color.White
        Me.btnMitAusdr.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnMitAusdr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnMitAusdr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMitAusdr.Location = New System.Drawing.Point(6, 34)
        Me.btnMitAusdr.Name = "btnMitAusdr"
        Me.btnMitAusdr.Size = New System.Drawing.Size(86, 39)
        Me.btnMitAusdr.TabIndex = 35
        Me.btnMitAusdr.Text = "(F10) mit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ausdruck"
        Me.btnMitAusdr.UseVisualStyleBackColor = False
        '
        'labelAbschlissen
        '
        Me.labelAbschlissen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelAbschlissen.Location = New System.Drawing.Point(6, 13)
        Me.labelAbschlissen.Name = "labelAbschlissen"
        Me.labelAbschlissen.Size = New System.Drawing.Size(159, 13)
        Me.labelAbschlissen.TabIndex = 38
        Me.labelAbschlissen.Text = "Reservierung abschließen ..."
        '
        'cbInfos
        '
        Me.cbInfos.Controls.Add(Me.labelFehlerm)
        Me.cbInfos.Controls.Add(Me.labelAbholfach)
        Me.cbInfos.Controls.Add(Me.btnDetails)
        Me.cbInfos.Controls.Add(Me.txtImAbholf)
        Me.cbInfos.Controls.Add(Me.txtFehlermeldung)
        Me.cbInfos.Controls.Add(Me.txtOffen)
        Me.cbInfos.Controls.Add(Me.labelOffen)
        Me.cbInfos.Location = New System.Drawing.Point(584, 233)
        Me.cbInfos.Name = "cbInfos"
        Me.cbInfos.Size = New System.Drawing.Size(194, 126)
        Me.cbInfos.TabIndex = 56
        Me.cbInfos.TabStop = False
        Me.cbInfos.Text = "Reservierungsinformationen ..."
        '
        'labelFehlerm
        '
        Me.labelFehlerm.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelFehlerm.Location = New System.Drawing.Point(6, 78)
        Me.labelFehlerm.Name = "labelFehlerm"
        Me.labelFehlerm.Size = New System.Drawing.Size(76, 13)
        Me.labelFehlerm.TabIndex = 37
        Me.labelFehlerm.Text = "Fehlermeldung"
        '
        'labelAbholfach
        '
        Me.labelAbholfach.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelAbholfach.Location = New System.Drawing.Point(6, 52)
        Me.labelAbholfach.Name = "labelAbholfach"
        Me.labelAbholfach.Size = New System.Drawing.Size(70, 13)
        Me.labelAbholfach.TabIndex = 36
        Me.labelAbholfach.Text = "im Abholfach"
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.BackColor = System.Drawing.Color.White
        Me.btnDetails.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDetails.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetails.Location = New System.Drawing.Point(92, 101)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(74, 21)
        Me.btnDetails.TabIndex = 33
        Me.btnDetails.Text = "Details"
        Me.btnDetails.UseVisualStyleBackColor = False
        '
        'txtImAbholf
        '
        Me.txtImAbholf.Location = New System.Drawing.Point(82, 49)
        Me.txtImAbholf.Name = "txtImAbholf"
        Me.txtImAbholf.Size = New System.Drawing.Size(74, 20)
        Me.txtImAbholf.TabIndex = 35
        Me.txtImAbholf.EvrovanDataBoundProzentBox = False
        Me.txtImAbholf.EvrovanFormatEnabled = False
        Me.txtImAbholf.EvrovanFormatString = "#,##0.00"
        Me.txtImAbholf.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtImAbholf.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtImAbholf.EvrovanOnFocusTextSelected = False
        Me.txtImAbholf.EvrovanProzentAusgabeAktivieren = False
        Me.txtImAbholf.EvrovanProzentText = "0,00000"
        Me.txtImAbholf.EvrovanSetDefaultValue = True
        Me.txtImAbholf.EvrovanWinContextMenuEnabled = False
        '
        'txtFehlermeldung
        '
        Me.txtFehlermeldung.Location = New System.Drawing.Point(82, 75)
        Me.txtFehlermeldung.Name = "txtFehlermeldung"
        Me.txtFehlermeldung.Size = New System.Drawing.Size(74, 20)
        Me.txtFehlermeldung.TabIndex = 34
        Me.txtFehlermeldung.EvrovanDataBoundProzentBox = False
        Me.txtFehlermeldung.EvrovanFormatEnabled = False
        Me.txtFehlermeldung.EvrovanFormatString = "#,##0.00"
        Me.txtFehlermeldung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFehlermeldung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFehlermeldung.EvrovanOnFocusTextSelected = False
        Me.txtFehlermeldung.EvrovanProzentAusgabeAktivieren = False
        Me.txtFehlermeldung.EvrovanProzentText = "0,00000"
        Me.txtFehlermeldung.EvrovanSetDefaultValue = True
        Me.txtFehlermeldung.EvrovanWinContextMenuEnabled = False
        '
        'txtOffen
        '
        Me.txtOffen.Location = New System.Drawing.Point(82, 23)
        Me.txtOffen.Name = "txtOffen"
        Me.txtOffen.Size = New System.Drawing.Size(74, 20)
        Me.txtOffen.TabIndex = 33
        Me.txtOffen.EvrovanDataBoundProzentBox = False
        Me.txtOffen.EvrovanFormatEnabled = False
        Me.txtOffen.EvrovanFormatString = "#,##0.00"
        Me.txtOffen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOffen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOffen.EvrovanOnFocusTextSelected = False
        Me.txtOffen.EvrovanProzentAusgabeAktivieren = False
        Me.txtOffen.EvrovanProzentText = "0,00000"
        Me.txtOffen.EvrovanSetDefaultValue = True
        Me.txtOffen.EvrovanWinContextMenuEnabled = False
        '
        'labelOffen
        '
        Me.labelOffen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelOffen.Location = New System.Drawing.Point(6, 26)
        Me.labelOffen.Name = "labelOffen"
        Me.labelOffen.Size = New System.Drawing.Size(70, 13)
        Me.labelOffen.TabIndex = 33
        Me.labelOffen.Text = "offen"
        '
        'gbBenachrichtigungEinm
        '
        Me.gbBenachrichtigungEinm.Controls.Add(Me.cbBeiWareingangAnrufen)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.txtEMailEinmalig)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.labelEMailEinmal)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.cbWareneingangEinmalig)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.cbFehlermeldungEinmalig)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.cmbEinmaligB2)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.cbBestelleingangEinmalig)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.labelEinmal3)
        Me.gbBenachrichtigungEinm.Controls.Add(Me.labelEinmal1)
        Me.gbBenachrichtigungEinm.Location = New System.Drawing.Point(584, 23)
        Me.gbBenachrichtigungEinm.Name = "gbBenachrichtigungEinm"
        Me.gbBenachrichtigungEinm.Size = New System.Drawing.Size(194, 204)
        Me.gbBenachrichtigungEinm.TabIndex = 55
        Me.gbBenachrichtigungEinm.TabStop = False
        Me.gbBenachrichtigungEinm.Text = "Benachrichtigung einmalig ..."
        '
        'cbBeiWareingangAnrufen
        '
        Me.cbBeiWareingangAnrufen.AutoSize = True
        Me.cbBeiWareingangAnrufen.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbBeiWareingangAnrufen.Location = New System.Drawing.Point(30, 156)
        Me.cbBeiWareingangAnrufen.Name = "cbBeiWareingangAnrufen"
        Me.cbBeiWareingangAnrufen.Size = New System.Drawing.Size(135, 30)
        Me.cbBeiWareingangAnrufen.TabIndex = 36
        Me.cbBeiWareingangAnrufen.Text = "Kunde bei " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wareneingang anrufen"
        Me.cbBeiWareingangAnrufen.UseVisualStyleBackColor = True
        '
        'txtEMailEinmalig
        '
        Me.txtEMailEinmalig.Location = New System.Drawing.Point(70, 130)
        Me.txtEMailEinmalig.Name = "txtEMailEinmalig"
        Me.txtEMailEinmalig.Size = New System.Drawing.Size(108, 20)
        Me.txtEMailEinmalig.TabIndex = 33
        Me.txtEMailEinmalig.EvrovanDataBoundProzentBox = False
        Me.txtEMailEinmalig.EvrovanFormatEnabled = False
        Me.txtEMailEinmalig.EvrovanFormatString = "#,##0.00"
        Me.txtEMailEinmalig.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEMailEinmalig.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEMailEinmalig.EvrovanOnFocusTextSelected = False
        Me.txtEMailEinmalig.EvrovanProzentAusgabeAktivieren = False
        Me.txtEMailEinmalig.EvrovanProzentText = "0,00000"
        Me.txtEMailEinmalig.EvrovanSetDefaultValue = True
        Me.txtEMailEinmalig.EvrovanWinContextMenuEnabled = False
        '
        'labelEMailEinmal
        '
        Me.labelEMailEinmal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelEMailEinmal.Location = New System.Drawing.Point(6, 133)
        Me.labelEMailEinmal.Name = "labelEMailEinmal"
        Me.labelEMailEinmal.Size = New System.Drawing.Size(70, 13)
        Me.labelEMailEinmal.TabIndex = 35
        Me.labelEMailEinmal.Text = "eMail - Abw."
        '
        'cbWareneingangEinmalig
        '
        Me.cbWareneingangEinmalig.AutoSize = True
        Me.cbWareneingangEinmalig.Location = New System.Drawing.Point(30, 76)
        Me.cbWareneingangEinmalig.Name = "cbWareneingangEinmalig"
        Me.cbWareneingangEinmalig.Size = New System.Drawing.Size(96, 17)
        Me.cbWareneingangEinmalig.TabIndex = 34
        Me.cbWareneingangEinmalig.Text = "Wareneingang"
        Me.cbWareneingangEinmalig.UseVisualStyleBackColor = True
        '
        'cbFehlermeldungEinmalig
        '
        Me.cbFehlermeldungEinmalig.AutoSize = True
        Me.cbFehlermeldungEinmalig.Location = New System.Drawing.Point(30, 99)
        Me.cbFehlermeldungEinmalig.Name = "cbFehlermeldungEinmalig"
        Me.cbFehlermeldungEinmalig.Size = New System.Drawing.Size(95, 17)
        Me.cbFehlermeldungEinmalig.TabIndex = 33
        Me.cbFehlermeldungEinmalig.Text = "Fehlermeldung"
        Me.cbFehlermeldungEinmalig.UseVisualStyleBackColor = True
        '
        'cmbEinmaligB2
        '
        Me.cmbEinmaligB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEinmaligB2.FormattingEnabled = True
        Me.cmbEinmaligB2.Items.AddRange(New Object() {"eMail", "SMS", "Anruf"})
        Me.cmbEinmaligB2.Location = New System.Drawing.Point(61, 23)
        Me.cmbEinmaligB2.Name = "cmbEinmaligB2"
        Me.cmbEinmaligB2.Size = New System.Drawing.Size(65, 21)
        Me.cmbEinmaligB2.TabIndex = 32
        Me.cmbEinmaligB2.TabStop = False
        '
        'cbBestelleingangEinmalig
        '
        Me.cbBestelleingangEinmalig.AutoSize = True
        Me.cbBestelleingangEinmalig.Location = New System.Drawing.Point(30, 53)
        Me.cbBestelleingangEinmalig.Name = "cbBestelleingangEinmalig"
        Me.cbBestelleingangEinmalig.Size = New System.Drawing.Size(95, 17)
        Me.cbBestelleingangEinmalig.TabIndex = 32
        Me.cbBestelleingangEinmalig.Text = "Bestelleingang"
        Me.cbBestelleingangEinmalig.UseVisualStyleBackColor = True
        '
        'labelEinmal3
        '
        Me.labelEinmal3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelEinmal3.Location = New System.Drawing.Point(130, 26)
        Me.labelEinmal3.Name = "labelEinmal3"
        Me.labelEinmal3.Size = New System.Drawing.Size(22, 13)
        Me.labelEinmal3.TabIndex = 34
        Me.labelEinmal3.Text = "bei"
        '
        'labelEinmal1
        '
        Me.labelEinmal1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelEinmal1.Location = New System.Drawing.Point(27, 26)
        Me.labelEinmal1.Name = "labelEinmal1"
        Me.labelEinmal1.Size = New System.Drawing.Size(34, 13)
        Me.labelEinmal1.TabIndex = 33
        Me.labelEinmal1.Text = "durch"
        '
        'gbReservDat
        '
        Me.gbReservDat.Controls.Add(Me.labelVerarbhinweis)
        Me.gbReservDat.Controls.Add(Me.BelletraComboBox2)
        Me.gbReservDat.Controls.Add(Me.labelIhrZ)
        Me.gbReservDat.Controls.Add(Me.labelUnserZ)
        Me.gbReservDat.Controls.Add(Me.cmbBermerkung)
        Me.gbReservDat.Controls.Add(Me.txtIhrZ)
        Me.gbReservDat.Controls.Add(Me.txtUnserZ)
        Me.gbReservDat.Controls.Add(Me.labelBemerkung)
        Me.gbReservDat.Controls.Add(Me.cmbAbholscheinAusg)
        Me.gbReservDat.Controls.Add(Me.labelAbholschAusg)
        Me.gbReservDat.Controls.Add(Me.BelletraTextBox1)
        Me.gbReservDat.Controls.Add(Me.labelMenge)
        Me.gbReservDat.Location = New System.Drawing.Point(12, 289)
        Me.gbReservDat.Name = "gbReservDat"
        Me.gbReservDat.Size = New System.Drawing.Size(566, 196)
        Me.gbReservDat.TabIndex = 54
        Me.gbReservDat.TabStop = False
        Me.gbReservDat.Text = "Reservierungsdaten ..."
        '
        'labelVerarbhinweis
        '
        Me.labelVerarbhinweis.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelVerarbhinweis.Location = New System.Drawing.Point(6, 157)
        Me.labelVerarbhinweis.Name = "labelVerarbhinweis"
        Me.labelVerarbhinweis.Size = New System.Drawing.Size(91, 13)
        Me.labelVerarbhinweis.TabIndex = 42
        Me.labelVerarbhinweis.Text = "Verarb. Hinweis"
        '
        'BelletraComboBox2
        '
        Me.BelletraComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BelletraComboBox2.FormattingEnabled = True
        Me.BelletraComboBox2.Items.AddRange(New Object() {"gemäß Programmeinstellung (= nur ein Abholschein)", "immer nur ein Abholschein", "für jedes Stück ein Abholschein", "keine Abholscheinausgabe"})
        Me.BelletraComboBox2.Location = New System.Drawing.Point(103, 154)
        Me.BelletraComboBox2.Name = "BelletraComboBox2"
        Me.BelletraComboBox2.Size = New System.Drawing.Size(375, 21)
        Me.BelletraComboBox2.TabIndex = 41
        Me.BelletraComboBox2.TabStop = False
        '
        'labelIhrZ
        '
        Me.labelIhrZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelIhrZ.Location = New System.Drawing.Point(6, 131)
        Me.labelIhrZ.Name = "labelIhrZ"
        Me.labelIhrZ.Size = New System.Drawing.Size(99, 13)
        Me.labelIhrZ.TabIndex = 40
        Me.labelIhrZ.Text = "&Ihr Zeichen"
        '
        'labelUnserZ
        '
        Me.labelUnserZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelUnserZ.Location = New System.Drawing.Point(6, 105)
        Me.labelUnserZ.Name = "labelUnserZ"
        Me.labelUnserZ.Size = New System.Drawing.Size(99, 13)
        Me.labelUnserZ.TabIndex = 39
        Me.labelUnserZ.Text = "&Unser Zeichen"
        '
        'cmbBermerkung
        '
        Me.cmbBermerkung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBermerkung.FormattingEnabled = True
        Me.cmbBermerkung.Location = New System.Drawing.Point(103, 76)
        Me.cmbBermerkung.Name = "cmbBermerkung"
        Me.cmbBermerkung.Size = New System.Drawing.Size(177, 21)
        Me.cmbBermerkung.TabIndex = 33
        Me.cmbBermerkung.TabStop = False
        '
        'txtIhrZ
        '
        Me.txtIhrZ.Location = New System.Drawing.Point(103, 128)
        Me.txtIhrZ.Name = "txtIhrZ"
        Me.txtIhrZ.Size = New System.Drawing.Size(97, 20)
        Me.txtIhrZ.TabIndex = 38
        Me.txtIhrZ.EvrovanDataBoundProzentBox = False
        Me.txtIhrZ.EvrovanFormatEnabled = False
        Me.txtIhrZ.EvrovanFormatString = "#,##0.00"
        Me.txtIhrZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtIhrZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIhrZ.EvrovanOnFocusTextSelected = False
        Me.txtIhrZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtIhrZ.EvrovanProzentText = "0,00000"
        Me.txtIhrZ.EvrovanSetDefaultValue = True
        Me.txtIhrZ.EvrovanWinContextMenuEnabled = False
        '
        'txtUnserZ
        '
        Me.txtUnserZ.Location = New System.Drawing.Point(103, 102)
        Me.txtUnserZ.Name = "txtUnserZ"
        Me.txtUnserZ.Size = New System.Drawing.Size(97, 20)
        Me.txtUnserZ.TabIndex = 37
        Me.txtUnserZ.EvrovanDataBoundProzentBox = False
        Me.txtUnserZ.EvrovanFormatEnabled = False
        Me.txtUnserZ.EvrovanFormatString = "#,##0.00"
        Me.txtUnserZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUnserZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUnserZ.EvrovanOnFocusTextSelected = False
        Me.txtUnserZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtUnserZ.EvrovanProzentText = "0,00000"
        Me.txtUnserZ.EvrovanSetDefaultValue = True
        Me.txtUnserZ.EvrovanWinContextMenuEnabled = False
        '
        'labelBemerkung
        '
        Me.labelBemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelBemerkung.Location = New System.Drawing.Point(6, 79)
        Me.labelBemerkung.Name = "labelBemerkung"
        Me.labelBemerkung.Size = New System.Drawing.Size(99, 13)
        Me.labelBemerkung.TabIndex = 35
        Me.labelBemerkung.Text = "&Bemerkungstext"
        '
        'cmbAbholscheinAusg
        '
        Me.cmbAbholscheinAusg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAbholscheinAusg.FormattingEnabled = True
        Me.cmbAbholscheinAusg.Items.AddRange(New Object() {"gemäß Programmeinstellung (= nur ein Abholschein)", "immer nur ein Abholschein", "für jedes Stück ein Abholschein", "keine Abholscheinausgabe"})
        Me.cmbAbholscheinAusg.Location = New System.Drawing.Point(103, 49)
        Me.cmbAbholscheinAusg.Name = "cmbAbholscheinAusg"
        Me.cmbAbholscheinAusg.Size = New System.Drawing.Size(375, 21)
        Me.cmbAbholscheinAusg.TabIndex = 33
        Me.cmbAbholscheinAusg.TabStop = False
        '
        'labelAbholschAusg
        '
        Me.labelAbholschAusg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelAbholschAusg.Location = New System.Drawing.Point(6, 52)
        Me.labelAbholschAusg.Name = "labelAbholschAusg"
        Me.labelAbholschAusg.Size = New System.Drawing.Size(99, 13)
        Me.labelAbholschAusg.TabIndex = 34
        Me.labelAbholschAusg.Text = "Abholsch. ausgabe"
        '
        'BelletraTextBox1
        '
        Me.BelletraTextBox1.Location = New System.Drawing.Point(103, 23)
        Me.BelletraTextBox1.Name = "BelletraTextBox1"
        Me.BelletraTextBox1.Size = New System.Drawing.Size(97, 20)
        Me.BelletraTextBox1.TabIndex = 33
        Me.BelletraTextBox1.EvrovanDataBoundProzentBox = False
        Me.BelletraTextBox1.EvrovanFormatEnabled = False
        Me.BelletraTextBox1.EvrovanFormatString = "#,##0.00"
        Me.BelletraTextBox1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.BelletraTextBox1.EvrovanOnFocusCursorOnTextEnd = False
        Me.BelletraTextBox1.EvrovanOnFocusTextSelected = False
        Me.BelletraTextBox1.EvrovanProzentAusgabeAktivieren = False
        Me.BelletraTextBox1.EvrovanProzentText = "0,00000"
        Me.BelletraTextBox1.EvrovanSetDefaultValue = True
        Me.BelletraTextBox1.EvrovanWinContextMenuEnabled = False
        '
        'labelMenge
        '
        Me.labelMenge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelMenge.Location = New System.Drawing.Point(6, 26)
        Me.labelMenge.Name = "labelMenge"
        Me.labelMenge.Size = New System.Drawing.Size(91, 13)
        Me.labelMenge.TabIndex = 33
        Me.labelMenge.Text = "&Menge"
        '
        'gbKundendaten
        '
        Me.gbKundendaten.Controls.Add(Me.btnKndSuchen)
        Me.gbKundendaten.Controls.Add(Me.labelMobEmail)
        Me.gbKundendaten.Controls.Add(Me.labelTelFax)
        Me.gbKundendaten.Controls.Add(Me.labelPlzOrt)
        Me.gbKundendaten.Controls.Add(Me.labelStrasse)
        Me.gbKundendaten.Controls.Add(Me.labelName2)
        Me.gbKundendaten.Controls.Add(Me.labelName1)
        Me.gbKundendaten.Controls.Add(Me.labelSuchn)
        Me.gbKundendaten.Controls.Add(Me.gbBenachrichtigung)
        Me.gbKundendaten.Controls.Add(Me.txtMobil)
        Me.gbKundendaten.Controls.Add(Me.txtEMail)
        Me.gbKundendaten.Controls.Add(Me.txtTel)
        Me.gbKundendaten.Controls.Add(Me.txtFax)
        Me.gbKundendaten.Controls.Add(Me.txtPlz)
        Me.gbKundendaten.Controls.Add(Me.txtOrt)
        Me.gbKundendaten.Controls.Add(Me.txtStrasse)
        Me.gbKundendaten.Controls.Add(Me.txtName2)
        Me.gbKundendaten.Controls.Add(Me.txtName1)
        Me.gbKundendaten.Controls.Add(Me.txtSuchname)
        Me.gbKundendaten.Controls.Add(Me.btnKundeSuchen)
        Me.gbKundendaten.Controls.Add(Me.labelAnrede)
        Me.gbKundendaten.Controls.Add(Me.cmbErscheinungsweise)
        Me.gbKundendaten.Controls.Add(Me.labelKundenNrAnz)
        Me.gbKundendaten.Controls.Add(Me.labelKundennr)
        Me.gbKundendaten.Location = New System.Drawing.Point(12, 23)
        Me.gbKundendaten.Name = "gbKundendaten"
        Me.gbKundendaten.Size = New System.Drawing.Size(566, 260)
        Me.gbKundendaten.TabIndex = 53
        Me.gbKundendaten.TabStop = False
        Me.gbKundendaten.Text = "Kundendaten ..."
        '
        'btnKndSuchen
        '
        Me.btnKndSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKndSuchen.BackColor = System.Drawing.Color.White
        Me.btnKndSuchen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnKndSuchen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnKndSuchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKndSuchen.Location = New System.Drawing.Point(289, 38)
        Me.btnKndSuchen.Name = "btnKndSuchen"
        Me.btnKndSuchen.Size = New System.Drawing.Size(86, 28)
        Me.btnKndSuchen.TabIndex = 7
        Me.btnKndSuchen.Text = "Kunde &suchen"
        Me.btnKndSuchen.UseVisualStyleBackColor = False
        '
        'labelMobEmail
        '
        Me.labelMobEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelMobEmail.Location = New System.Drawing.Point(6, 236)
        Me.labelMobEmail.Name = "labelMobEmail"
        Me.labelMobEmail.Size = New System.Drawing.Size(91, 13)
        Me.labelMobEmail.TabIndex = 32
        Me.labelMobEmail.Text = "mobil / email"
        '
        'labelTelFax
        '
        Me.labelTelFax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelTelFax.Location = New System.Drawing.Point(6, 210)
        Me.labelTelFax.Name = "labelTelFax"
        Me.labelTelFax.Size = New System.Drawing.Size(91, 13)
        Me.labelTelFax.TabIndex = 31
        Me.labelTelFax.Text = "Telefon / Fax"
        '
        'labelPlzOrt
        '
        Me.labelPlzOrt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelPlzOrt.Location = New System.Drawing.Point(6, 184)
        Me.labelPlzOrt.Name = "labelPlzOrt"
        Me.labelPlzOrt.Size = New System.Drawing.Size(91, 13)
        Me.labelPlzOrt.TabIndex = 30
        Me.labelPlzOrt.Text = "PLZ Ort"
        '
        'labelStrasse
        '
        Me.labelStrasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelStrasse.Location = New System.Drawing.Point(6, 158)
        Me.labelStrasse.Name = "labelStrasse"
        Me.labelStrasse.Size = New System.Drawing.Size(91, 13)
        Me.labelStrasse.TabIndex = 29
        Me.labelStrasse.Text = "Straße"
        '
        'labelName2
        '
        Me.labelName2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelName2.Location = New System.Drawing.Point(6, 132)
        Me.labelName2.Name = "labelName2"
        Me.labelName2.Size = New System.Drawing.Size(91, 13)
        Me.labelName2.TabIndex = 28
        Me.labelName2.Text = "Name 2"
        '
        'labelName1
        '
        Me.labelName1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelName1.Location = New System.Drawing.Point(6, 106)
        Me.labelName1.Name = "labelName1"
        Me.labelName1.Size = New System.Drawing.Size(91, 13)
        Me.labelName1.TabIndex = 27
        Me.labelName1.Text = "Name 1"
        '
        'labelSuchn
        '
        Me.labelSuchn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelSuchn.Location = New System.Drawing.Point(6, 80)
        Me.labelSuchn.Name = "labelSuchn"
        Me.labelSuchn.Size = New System.Drawing.Size(91, 13)
        Me.labelSuchn.TabIndex = 26
        Me.labelSuchn.Text = "Suchname"
        '
        'gbBenachrichtigung
        '
        Me.gbBenachrichtigung.Controls.Add(Me.cbWareneingang)
        Me.gbBenachrichtigung.Controls.Add(Me.cbFehlermeldung)
        Me.gbBenachrichtigung.Controls.Add(Me.cbBestelleingang)
        Me.gbBenachrichtigung.Controls.Add(Me.BelletraComboBox1)
        Me.gbBenachrichtigung.Controls.Add(Me.labelT3)
        Me.gbBenachrichtigung.Controls.Add(Me.labeT2)
        Me.gbBenachrichtigung.Location = New System.Drawing.Point(393, 53)
        Me.gbBenachrichtigung.Name = "gbBenachrichtigung"
        Me.gbBenachrichtigung.Size = New System.Drawing.Size(163, 141)
        Me.gbBenachrichtigung.TabIndex = 25
        Me.gbBenachrichtigung.TabStop = False
        Me.gbBenachrichtigung.Text = "Benachrichtigung immer ..."
        '
        'cbWareneingang
        '
        Me.cbWareneingang.AutoSize = True
        Me.cbWareneingang.Location = New System.Drawing.Point(17, 78)
        Me.cbWareneingang.Name = "cbWareneingang"
        Me.cbWareneingang.Size = New System.Drawing.Size(96, 17)
        Me.cbWareneingang.TabIndex = 31
        Me.cbWareneingang.Text = "Wareneingang"
        Me.cbWareneingang.UseVisualStyleBackColor = True
        '
        'cbFehlermeldung
        '
        Me.cbFehlermeldung.AutoSize = True
        Me.cbFehlermeldung.Location = New System.Drawing.Point(17, 101)
        Me.cbFehlermeldung.Name = "cbFehlermeldung"
        Me.cbFehlermeldung.Size = New System.Drawing.Size(95, 17)
        Me.cbFehlermeldung.TabIndex = 30
        Me.cbFehlermeldung.Text = "Fehlermeldung"
        Me.cbFehlermeldung.UseVisualStyleBackColor = True
        '
        'cbBestelleingang
        '
        Me.cbBestelleingang.AutoSize = True
        Me.cbBestelleingang.Location = New System.Drawing.Point(17, 55)
        Me.cbBestelleingang.Name = "cbBestelleingang"
        Me.cbBestelleingang.Size = New System.Drawing.Size(95, 17)
        Me.cbBestelleingang.TabIndex = 29
        Me.cbBestelleingang.Text = "Bestelleingang"
        Me.cbBestelleingang.UseVisualStyleBackColor = True
        '
        'BelletraComboBox1
        '
        Me.BelletraComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BelletraComboBox1.FormattingEnabled = True
        Me.BelletraComboBox1.Items.AddRange(New Object() {"eMail", "SMS", "Anruf"})
        Me.BelletraComboBox1.Location = New System.Drawing.Point(53, 24)
        Me.BelletraComboBox1.Name = "BelletraComboBox1"
        Me.BelletraComboBox1.Size = New System.Drawing.Size(65, 21)
        Me.BelletraComboBox1.TabIndex = 26
        Me.BelletraComboBox1.TabStop = False
        '
        'labelT3
        '
        Me.labelT3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelT3.Location = New System.Drawing.Point(122, 27)
        Me.labelT3.Name = "labelT3"
        Me.labelT3.Size = New System.Drawing.Size(22, 13)
        Me.labelT3.TabIndex = 28
        Me.labelT3.Text = "bei"
        '
        'labeT2
        '
        Me.labeT2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labeT2.Location = New System.Drawing.Point(19, 27)
        Me.labeT2.Name = "labeT2"
        Me.labeT2.Size = New System.Drawing.Size(34, 13)
        Me.labeT2.TabIndex = 27
        Me.labeT2.Text = "durch"
        '
        'txtMobil
        '
        Me.txtMobil.Location = New System.Drawing.Point(103, 233)
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.Size = New System.Drawing.Size(133, 20)
        Me.txtMobil.TabIndex = 24
        Me.txtMobil.EvrovanDataBoundProzentBox = False
        Me.txtMobil.EvrovanFormatEnabled = False
        Me.txtMobil.EvrovanFormatString = "#,##0.00"
        Me.txtMobil.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMobil.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMobil.EvrovanOnFocusTextSelected = False
        Me.txtMobil.EvrovanProzentAusgabeAktivieren = False
        Me.txtMobil.EvrovanProzentText = "0,00000"
        Me.txtMobil.EvrovanSetDefaultValue = True
        Me.txtMobil.EvrovanWinContextMenuEnabled = False
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(240, 233)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(296, 20)
        Me.txtEMail.TabIndex = 23
        Me.txtEMail.EvrovanDataBoundProzentBox = False
        Me.txtEMail.EvrovanFormatEnabled = False
        Me.txtEMail.EvrovanFormatString = "#,##0.00"
        Me.txtEMail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEMail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEMail.EvrovanOnFocusTextSelected = False
        Me.txtEMail.EvrovanProzentAusgabeAktivieren = False
        Me.txtEMail.EvrovanProzentText = "0,00000"
        Me.txtEMail.EvrovanSetDefaultValue = True
        Me.txtEMail.EvrovanWinContextMenuEnabled = False
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(103, 207)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(133, 20)
        Me.txtTel.TabIndex = 22
        Me.txtTel.EvrovanDataBoundProzentBox = False
        Me.txtTel.EvrovanFormatEnabled = False
        Me.txtTel.EvrovanFormatString = "#,##0.00"
        Me.txtTel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTel.EvrovanOnFocusTextSelected = False
        Me.txtTel.EvrovanProzentAusgabeAktivieren = False
        Me.txtTel.EvrovanProzentText = "0,00000"
        Me.txtTel.EvrovanSetDefaultValue = True
        Me.txtTel.EvrovanWinContextMenuEnabled = False
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(240, 207)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(133, 20)
        Me.txtFax.TabIndex = 21
        Me.txtFax.EvrovanDataBoundProzentBox = False
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFax.EvrovanOnFocusTextSelected = False
        Me.txtFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFax.EvrovanProzentText = "0,00000"
        Me.txtFax.EvrovanSetDefaultValue = True
        Me.txtFax.EvrovanWinContextMenuEnabled = False
        '
        'txtPlz
        '
        Me.txtPlz.Location = New System.Drawing.Point(103, 181)
        Me.txtPlz.Name = "txtPlz"
        Me.txtPlz.Size = New System.Drawing.Size(74, 20)
        Me.txtPlz.TabIndex = 20
        Me.txtPlz.EvrovanDataBoundProzentBox = False
        Me.txtPlz.EvrovanFormatEnabled = False
        Me.txtPlz.EvrovanFormatString = "#,##0.00"
        Me.txtPlz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPlz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPlz.EvrovanOnFocusTextSelected = False
        Me.txtPlz.EvrovanProzentAusgabeAktivieren = False
        Me.txtPlz.EvrovanProzentText = "0,00000"
        Me.txtPlz.EvrovanSetDefaultValue = True
        Me.txtPlz.EvrovanWinContextMenuEnabled = False
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(183, 181)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(190, 20)
        Me.txtOrt.TabIndex = 19
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanSetDefaultValue = True
        Me.txtOrt.EvrovanWinContextMenuEnabled = False
        '
        'txtStrasse
        '
        Me.txtStrasse.Location = New System.Drawing.Point(103, 155)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(270, 20)
        Me.txtStrasse.TabIndex = 18
        Me.txtStrasse.EvrovanDataBoundProzentBox = False
        Me.txtStrasse.EvrovanFormatEnabled = False
        Me.txtStrasse.EvrovanFormatString = "#,##0.00"
        Me.txtStrasse.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStrasse.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStrasse.EvrovanOnFocusTextSelected = False
        Me.txtStrasse.EvrovanProzentAusgabeAktivieren = False
        Me.txtStrasse.EvrovanProzentText = "0,00000"
        Me.txtStrasse.EvrovanSetDefaultValue = True
        Me.txtStrasse.EvrovanWinContextMenuEnabled = False
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(103, 129)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(270, 20)
        Me.txtName2.TabIndex = 17
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = False
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(103, 103)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(270, 20)
        Me.txtName1.TabIndex = 16
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = False
        '
        'txtSuchname
        '
        Me.txtSuchname.Location = New System.Drawing.Point(103, 77)
        Me.txtSuchname.Name = "txtSuchname"
        Me.txtSuchname.Size = New System.Drawing.Size(270, 20)
        Me.txtSuchname.TabIndex = 12
        Me.txtSuchname.EvrovanDataBoundProzentBox = False
        Me.txtSuchname.EvrovanFormatEnabled = False
        Me.txtSuchname.EvrovanFormatString = "#,##0.00"
        Me.txtSuchname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSuchname.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchname.EvrovanOnFocusTextSelected = False
        Me.txtSuchname.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchname.EvrovanProzentText = "0,00000"
        Me.txtSuchname.EvrovanSetDefaultValue = True
        Me.txtSuchname.EvrovanWinContextMenuEnabled = False
        '
        'btnKundeSuchen
        '
        Me.btnKundeSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKundeSuchen.Location = New System.Drawing.Point(132, -41)
        Me.btnKundeSuchen.Name = "btnKundeSuchen"
        Me.btnKundeSuchen.Size = New System.Drawing.Size(86, 34)
        Me.btnKundeSuchen.TabIndex = 10
        Me.btnKundeSuchen.Text = "Kunde &suchen"
        Me.btnKundeSuchen.UseVisualStyleBackColor = True
        '
        'labelAnrede
        '
        Me.labelAnrede.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelAnrede.Location = New System.Drawing.Point(6, 53)
        Me.labelAnrede.Name = "labelAnrede"
        Me.labelAnrede.Size = New System.Drawing.Size(91, 13)
        Me.labelAnrede.TabIndex = 15
        Me.labelAnrede.Text = "Anrede"
        '
        'cmbErscheinungsweise
        '
        Me.cmbErscheinungsweise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErscheinungsweise.FormattingEnabled = True
        Me.cmbErscheinungsweise.Location = New System.Drawing.Point(103, 50)
        Me.cmbErscheinungsweise.Name = "cmbErscheinungsweise"
        Me.cmbErscheinungsweise.Size = New System.Drawing.Size(97, 21)
        Me.cmbErscheinungsweise.TabIndex = 11
        Me.cmbErscheinungsweise.TabStop = False
        '
        'labelKundenNrAnz
        '
        Me.labelKundenNrAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelKundenNrAnz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelKundenNrAnz.Location = New System.Drawing.Point(100, 26)
        Me.labelKundenNrAnz.Name = "labelKundenNrAnz"
        Me.labelKundenNrAnz.Size = New System.Drawing.Size(91, 13)
        Me.labelKundenNrAnz.TabIndex = 14
        '
        'labelKundennr
        '
        Me.labelKundennr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelKundennr.Location = New System.Drawing.Point(6, 26)
        Me.labelKundennr.Name = "labelKundennr"
        Me.labelKundennr.Size = New System.Drawing.Size(91, 13)
        Me.labelKundennr.TabIndex = 13
        Me.labelKundennr.Text = "&Kundennummer"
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
        Me.btnPrev.Location = New System.Drawing.Point(766, 519)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 60
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = True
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
        Me.btnNext.Location = New System.Drawing.Point(796, 519)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 61
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'ArtikelDetailsReservieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(832, 555)
        Me.Controls.Add(Me.gbReservieren)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsReservieren"
        Me.EvrovanFormBackupLeft = -41
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.gbReservieren.ResumeLayout(False)
        Me.gbAbschliessen.ResumeLayout(False)
        Me.cbInfos.ResumeLayout(False)
        Me.cbInfos.PerformLayout()
        Me.gbBenachrichtigungEinm.ResumeLayout(False)
        Me.gbBenachrichtigungEinm.PerformLayout()
        Me.gbReservDat.ResumeLayout(False)
        Me.gbReservDat.PerformLayout()
        Me.gbKundendaten.ResumeLayout(False)
        Me.gbKundendaten.PerformLayout()
        Me.gbBenachrichtigung.ResumeLayout(False)
        Me.gbBenachrichtigung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbReservieren As Global.System.Windows.Forms.GroupBox
    Friend WithEvents btnWeitereR As Global.System.Windows.Forms.Button
    Friend WithEvents btnZurueck As Global.System.Windows.Forms.Button
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbAbschliessen As Global.System.Windows.Forms.GroupBox
    Friend WithEvents btnOhneAusdr As Global.System.Windows.Forms.Button
    Friend WithEvents btnMitAusdr As Global.System.Windows.Forms.Button
    Friend WithEvents labelAbschlissen As Global.System.Windows.Forms.Label
    Friend WithEvents cbInfos As Global.System.Windows.Forms.GroupBox
    Friend WithEvents labelFehlerm As Global.System.Windows.Forms.Label
    Friend WithEvents labelAbholfach As Global.System.Windows.Forms.Label
    Friend WithEvents btnDetails As Global.System.Windows.Forms.Button
    Friend WithEvents txtImAbholf As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtFehlermeldung As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtOffen As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelOffen As Global.System.Windows.Forms.Label
    Friend WithEvents gbBenachrichtigungEinm As Global.System.Windows.Forms.GroupBox
    Friend WithEvents cbBeiWareingangAnrufen As Global.System.Windows.Forms.CheckBox
    Friend WithEvents txtEMailEinmalig As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelEMailEinmal As Global.System.Windows.Forms.Label
    Friend WithEvents cbWareneingangEinmalig As Global.System.Windows.Forms.CheckBox
    Friend WithEvents cbFehlermeldungEinmalig As Global.System.Windows.Forms.CheckBox
    Friend WithEvents cmbEinmaligB2 As Global.Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbBestelleingangEinmalig As Global.System.Windows.Forms.CheckBox
    Friend WithEvents labelEinmal3 As Global.System.Windows.Forms.Label
    Friend WithEvents labelEinmal1 As Global.System.Windows.Forms.Label
    Friend WithEvents gbReservDat As Global.System.Windows.Forms.GroupBox
    Friend WithEvents labelVerarbhinweis As Global.System.Windows.Forms.Label
    Friend WithEvents BelletraComboBox2 As Global.Quatero.Controls.EvrovanComboBox
    Friend WithEvents labelIhrZ As Global.System.Windows.Forms.Label
    Friend WithEvents labelUnserZ As Global.System.Windows.Forms.Label
    Friend WithEvents cmbBermerkung As Global.Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtIhrZ As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUnserZ As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelBemerkung As Global.System.Windows.Forms.Label
    Friend WithEvents cmbAbholscheinAusg As Global.Quatero.Controls.EvrovanComboBox
    Friend WithEvents labelAbholschAusg As Global.System.Windows.Forms.Label
    Friend WithEvents BelletraTextBox1 As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelMenge As Global.System.Windows.Forms.Label
    Friend WithEvents gbKundendaten As Global.System.Windows.Forms.GroupBox
    Friend WithEvents btnKndSuchen As Global.System.Windows.Forms.Button
    Friend WithEvents labelMobEmail As Global.System.Windows.Forms.Label
    Friend WithEvents labelTelFax As Global.System.Windows.Forms.Label
    Friend WithEvents labelPlzOrt As Global.System.Windows.Forms.Label
    Friend WithEvents labelStrasse As Global.System.Windows.Forms.Label
    Friend WithEvents labelName2 As Global.System.Windows.Forms.Label
    Friend WithEvents labelName1 As Global.System.Windows.Forms.Label
    Friend WithEvents labelSuchn As Global.System.Windows.Forms.Label
    Friend WithEvents gbBenachrichtigung As Global.System.Windows.Forms.GroupBox
    Friend WithEvents cbWareneingang As Global.System.Windows.Forms.CheckBox
    Friend WithEvents cbFehlermeldung As Global.System.Windows.Forms.CheckBox
    Friend WithEvents cbBestelleingang As Global.System.Windows.Forms.CheckBox
    Friend WithEvents BelletraComboBox1 As Global.Quatero.Controls.EvrovanComboBox
    Friend WithEvents labelT3 As Global.System.Windows.Forms.Label
    Friend WithEvents labeT2 As Global.System.Windows.Forms.Label
    Friend WithEvents txtMobil As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtEMail As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtTel As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtFax As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtPlz As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtOrt As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtStrasse As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName2 As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName1 As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSuchname As Global.Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnKundeSuchen As Global.System.Windows.Forms.Button
    Friend WithEvents labelAnrede As Global.System.Windows.Forms.Label
    Friend WithEvents cmbErscheinungsweise As Global.Quatero.Controls.EvrovanComboBox
    Friend WithEvents labelKundenNrAnz As Global.System.Windows.Forms.Label
    Friend WithEvents labelKundennr As Global.System.Windows.Forms.Label
End Class
