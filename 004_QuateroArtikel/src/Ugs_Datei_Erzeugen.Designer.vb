<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ugs_Datei_Erzeugen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ugs_Datei_Erzeugen))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblUhrzeit = New Quatero.Controls.evrovanLabel()
        Me.tbxUhrzeit = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.lblPauschalpreis = New Quatero.Controls.evrovanLabel()
        Me.tbxPauschalpreis = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.lblLohnminuten = New Quatero.Controls.evrovanLabel()
        Me.tbxLohnminuten = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.chkErweiterteUGS = New System.Windows.Forms.CheckBox()
        Me.lblDatum = New Quatero.Controls.evrovanLabel()
        Me.tbxDatum = New Quatero.Controls.EvrovanDateTimePicker()
        Me.tbxKommentar2 = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.lblKommentar1 = New Quatero.Controls.evrovanLabel()
        Me.tbxKommentar1 = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.lblPfad = New Quatero.Controls.evrovanLabel()
        Me.tbxPfad = New Quatero.Controls.EvrovanTextBox()
        Me.lblDatei = New Quatero.Controls.evrovanLabel()
        Me.tbxDateiName = New Quatero.Controls.EvrovanTextBox()
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnUgsErstellen = New Quatero.Controls.EvrovanButton()
        Me.UgsFortschritt = New System.Windows.Forms.ProgressBar()
        Me.tbxAnzahlSätze = New Quatero.Controls.EvrovanTextBox()
        Me.chkMitHKZ = New System.Windows.Forms.CheckBox()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.chkMitHKZ)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblUhrzeit)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxUhrzeit)
        Me.EvrovanGroupBox1.Controls.Add(Me.Quell_Pfad_Suchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblPauschalpreis)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPauschalpreis)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblLohnminuten)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxLohnminuten)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkErweiterteUGS)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxKommentar2)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblKommentar1)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxKommentar1)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblPfad)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPfad)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblDatei)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxDateiName)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(572, 316)
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Optionen"
        '
        'lblUhrzeit
        '
        Me.lblUhrzeit.AutoSize = True
        Me.lblUhrzeit.Location = New System.Drawing.Point(134, 273)
        Me.lblUhrzeit.Name = "lblUhrzeit"
        Me.lblUhrzeit.Size = New System.Drawing.Size(40, 13)
        Me.lblUhrzeit.TabIndex = 66
        Me.lblUhrzeit.Text = "Uhrzeit"
        Me.lblUhrzeit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUhrzeit.Visible = False
        '
        'tbxUhrzeit
        '
        Me.tbxUhrzeit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxUhrzeit.Location = New System.Drawing.Point(180, 270)
        Me.tbxUhrzeit.Name = "tbxUhrzeit"
        Me.tbxUhrzeit.Size = New System.Drawing.Size(69, 20)
        Me.tbxUhrzeit.EvrovanBeschreibung = ""
        Me.tbxUhrzeit.EvrovanBeschreibungAnzeigen = False
        Me.tbxUhrzeit.EvrovanBeschreibungFarbe = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxUhrzeit.EvrovanDataBoundProzentBox = False
        Me.tbxUhrzeit.EvrovanFormatEnabled = False
        Me.tbxUhrzeit.EvrovanFormatString = "00:00"
        Me.tbxUhrzeit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.tbxUhrzeit.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxUhrzeit.TabIndex = 65
        Me.tbxUhrzeit.Visible = False
        '
        'Quell_Pfad_Suchen
        '
        Me.Quell_Pfad_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(484, 15)
        Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
        Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Quell_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Quell_Pfad_Suchen.TabIndex = 64
        Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'lblPauschalpreis
        '
        Me.lblPauschalpreis.AutoSize = True
        Me.lblPauschalpreis.Location = New System.Drawing.Point(101, 247)
        Me.lblPauschalpreis.Name = "lblPauschalpreis"
        Me.lblPauschalpreis.Size = New System.Drawing.Size(73, 13)
        Me.lblPauschalpreis.TabIndex = 13
        Me.lblPauschalpreis.Text = "Pauschalpreis"
        Me.lblPauschalpreis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPauschalpreis.Visible = False
        '
        'tbxPauschalpreis
        '
        Me.tbxPauschalpreis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxPauschalpreis.Location = New System.Drawing.Point(180, 244)
        Me.tbxPauschalpreis.Name = "tbxPauschalpreis"
        Me.tbxPauschalpreis.Size = New System.Drawing.Size(69, 20)
        Me.tbxPauschalpreis.EvrovanBeschreibung = ""
        Me.tbxPauschalpreis.EvrovanBeschreibungAnzeigen = False
        Me.tbxPauschalpreis.EvrovanBeschreibungFarbe = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxPauschalpreis.EvrovanDataBoundProzentBox = False
        Me.tbxPauschalpreis.EvrovanFormatEnabled = True
        Me.tbxPauschalpreis.EvrovanFormatString = "#,##0.00"
        Me.tbxPauschalpreis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPauschalpreis.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPauschalpreis.TabIndex = 12
        Me.tbxPauschalpreis.Visible = False
        '
        'lblLohnminuten
        '
        Me.lblLohnminuten.AutoSize = True
        Me.lblLohnminuten.Location = New System.Drawing.Point(106, 221)
        Me.lblLohnminuten.Name = "lblLohnminuten"
        Me.lblLohnminuten.Size = New System.Drawing.Size(68, 13)
        Me.lblLohnminuten.TabIndex = 11
        Me.lblLohnminuten.Text = "Lohnminuten"
        Me.lblLohnminuten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLohnminuten.Visible = False
        '
        'tbxLohnminuten
        '
        Me.tbxLohnminuten.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxLohnminuten.Location = New System.Drawing.Point(180, 218)
        Me.tbxLohnminuten.Name = "tbxLohnminuten"
        Me.tbxLohnminuten.Size = New System.Drawing.Size(69, 20)
        Me.tbxLohnminuten.EvrovanBeschreibung = ""
        Me.tbxLohnminuten.EvrovanBeschreibungAnzeigen = False
        Me.tbxLohnminuten.EvrovanBeschreibungFarbe = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxLohnminuten.EvrovanDataBoundProzentBox = False
        Me.tbxLohnminuten.EvrovanFormatEnabled = True
        Me.tbxLohnminuten.EvrovanFormatString = "##0.000"
        Me.tbxLohnminuten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLohnminuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLohnminuten.TabIndex = 10
        Me.tbxLohnminuten.Visible = False
        '
        'chkErweiterteUGS
        '
        Me.chkErweiterteUGS.AutoSize = True
        Me.chkErweiterteUGS.Location = New System.Drawing.Point(81, 195)
        Me.chkErweiterteUGS.Name = "chkErweiterteUGS"
        Me.chkErweiterteUGS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkErweiterteUGS.Size = New System.Drawing.Size(113, 17)
        Me.chkErweiterteUGS.TabIndex = 9
        Me.chkErweiterteUGS.Text = "Erweitertes Format"
        Me.chkErweiterteUGS.UseVisualStyleBackColor = True
        '
        'lblDatum
        '
        Me.lblDatum.AutoSize = True
        Me.lblDatum.Location = New System.Drawing.Point(136, 137)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(38, 13)
        Me.lblDatum.TabIndex = 8
        Me.lblDatum.Text = "Datum"
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxDatum
        '
        Me.tbxDatum.Location = New System.Drawing.Point(180, 135)
        Me.tbxDatum.Name = "tbxDatum"
        Me.tbxDatum.Size = New System.Drawing.Size(179, 20)
        Me.tbxDatum.TabIndex = 7
        Me.tbxDatum.ValueChangedCallback = Nothing
        '
        'tbxKommentar2
        '
        Me.tbxKommentar2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxKommentar2.Location = New System.Drawing.Point(180, 109)
        Me.tbxKommentar2.Name = "tbxKommentar2"
        Me.tbxKommentar2.Size = New System.Drawing.Size(298, 20)
        Me.tbxKommentar2.EvrovanBeschreibung = "<<Kommentarfeld 2>>"
        Me.tbxKommentar2.EvrovanBeschreibungAnzeigen = True
        Me.tbxKommentar2.EvrovanBeschreibungFarbe = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxKommentar2.EvrovanDataBoundProzentBox = False
        Me.tbxKommentar2.EvrovanFormatEnabled = False
        Me.tbxKommentar2.EvrovanFormatString = "#,##0.00"
        Me.tbxKommentar2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKommentar2.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKommentar2.TabIndex = 6
        Me.tbxKommentar2.Text = "<<Kommentarfeld 2>>"
        '
        'lblKommentar1
        '
        Me.lblKommentar1.AutoSize = True
        Me.lblKommentar1.Location = New System.Drawing.Point(114, 86)
        Me.lblKommentar1.Name = "lblKommentar1"
        Me.lblKommentar1.Size = New System.Drawing.Size(60, 13)
        Me.lblKommentar1.TabIndex = 5
        Me.lblKommentar1.Text = "Kommentar"
        Me.lblKommentar1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxKommentar1
        '
        Me.tbxKommentar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxKommentar1.Location = New System.Drawing.Point(180, 83)
        Me.tbxKommentar1.Name = "tbxKommentar1"
        Me.tbxKommentar1.Size = New System.Drawing.Size(298, 20)
        Me.tbxKommentar1.EvrovanBeschreibung = "<<z. B. Meine Lagerartikel>>"
        Me.tbxKommentar1.EvrovanBeschreibungAnzeigen = True
        Me.tbxKommentar1.EvrovanBeschreibungFarbe = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxKommentar1.EvrovanDataBoundProzentBox = False
        Me.tbxKommentar1.EvrovanFormatEnabled = False
        Me.tbxKommentar1.EvrovanFormatString = "#,##0.00"
        Me.tbxKommentar1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKommentar1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKommentar1.TabIndex = 4
        Me.tbxKommentar1.Text = "<<z. B. Meine Lagerartikel>>"
        '
        'lblPfad
        '
        Me.lblPfad.AutoSize = True
        Me.lblPfad.Location = New System.Drawing.Point(90, 22)
        Me.lblPfad.Name = "lblPfad"
        Me.lblPfad.Size = New System.Drawing.Size(84, 13)
        Me.lblPfad.TabIndex = 3
        Me.lblPfad.Text = "Laufwerk / Pfad"
        Me.lblPfad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxPfad
        '
        Me.tbxPfad.ForeColor = System.Drawing.Color.Black
        Me.tbxPfad.Location = New System.Drawing.Point(180, 19)
        Me.tbxPfad.Name = "tbxPfad"
        Me.tbxPfad.Size = New System.Drawing.Size(298, 20)
        Me.tbxPfad.EvrovanDataBoundProzentBox = False
        Me.tbxPfad.EvrovanFormatEnabled = False
        Me.tbxPfad.EvrovanFormatString = "#,##0.00"
        Me.tbxPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPfad.TabIndex = 2
        '
        'lblDatei
        '
        Me.lblDatei.AutoSize = True
        Me.lblDatei.Location = New System.Drawing.Point(142, 48)
        Me.lblDatei.Name = "lblDatei"
        Me.lblDatei.Size = New System.Drawing.Size(32, 13)
        Me.lblDatei.TabIndex = 1
        Me.lblDatei.Text = "Datei"
        Me.lblDatei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxDateiName
        '
        Me.tbxDateiName.ForeColor = System.Drawing.Color.Black
        Me.tbxDateiName.Location = New System.Drawing.Point(180, 45)
        Me.tbxDateiName.Name = "tbxDateiName"
        Me.tbxDateiName.Size = New System.Drawing.Size(298, 20)
        Me.tbxDateiName.EvrovanDataBoundProzentBox = False
        Me.tbxDateiName.EvrovanFormatEnabled = False
        Me.tbxDateiName.EvrovanFormatString = "#,##0.00"
        Me.tbxDateiName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDateiName.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDateiName.TabIndex = 0
        '
        'btnUgsErstellen
        '
        Me.btnUgsErstellen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnUgsErstellen.Image = CType(resources.GetObject("btnUgsErstellen.Image"), System.Drawing.Image)
        Me.btnUgsErstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUgsErstellen.Location = New System.Drawing.Point(486, 334)
        Me.btnUgsErstellen.Name = "btnUgsErstellen"
        Me.btnUgsErstellen.Size = New System.Drawing.Size(105, 32)
        Me.btnUgsErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnUgsErstellen.EvrovanClickOnEnter = False
        Me.btnUgsErstellen.EvrovanImageKey = "Datentransfer"
        Me.btnUgsErstellen.TabIndex = 20
        Me.btnUgsErstellen.Text = "&UGS erstellen"
        Me.btnUgsErstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUgsErstellen.UseVisualStyleBackColor = True
        '
        'UgsFortschritt
        '
        Me.UgsFortschritt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UgsFortschritt.Location = New System.Drawing.Point(2, 371)
        Me.UgsFortschritt.Name = "UgsFortschritt"
        Me.UgsFortschritt.Size = New System.Drawing.Size(622, 20)
        Me.UgsFortschritt.TabIndex = 21
        '
        'tbxAnzahlSätze
        '
        Me.tbxAnzahlSätze.Location = New System.Drawing.Point(12, 345)
        Me.tbxAnzahlSätze.Name = "tbxAnzahlSätze"
        Me.tbxAnzahlSätze.Size = New System.Drawing.Size(461, 20)
        Me.tbxAnzahlSätze.EvrovanDataBoundProzentBox = False
        Me.tbxAnzahlSätze.EvrovanFormatEnabled = False
        Me.tbxAnzahlSätze.EvrovanFormatString = "#,##0.00"
        Me.tbxAnzahlSätze.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAnzahlSätze.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAnzahlSätze.TabIndex = 65
        '
        'chkMitHKZ
        '
        Me.chkMitHKZ.AutoSize = True
        Me.chkMitHKZ.Location = New System.Drawing.Point(35, 161)
        Me.chkMitHKZ.Name = "chkMitHKZ"
        Me.chkMitHKZ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMitHKZ.Size = New System.Drawing.Size(159, 17)
        Me.chkMitHKZ.TabIndex = 67
        Me.chkMitHKZ.Text = "Händlerkennziffer ausgeben"
        Me.chkMitHKZ.UseVisualStyleBackColor = True
        '
        'Ugs_Datei_Erzeugen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(626, 391)
        Me.Controls.Add(Me.tbxAnzahlSätze)
        Me.Controls.Add(Me.UgsFortschritt)
        Me.Controls.Add(Me.btnUgsErstellen)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "Ugs_Datei_Erzeugen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "UGS Datei erzeugen"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents tbxDateiName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblPfad As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblDatei As Quatero.Controls.evrovanLabel
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblKommentar1 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxKommentar1 As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents tbxKommentar2 As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents lblPauschalpreis As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxPauschalpreis As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents lblLohnminuten As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxLohnminuten As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents chkErweiterteUGS As System.Windows.Forms.CheckBox
    Friend WithEvents lblDatum As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxDatum As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnUgsErstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents UgsFortschritt As System.Windows.Forms.ProgressBar
    Friend WithEvents tbxAnzahlSätze As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblUhrzeit As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxUhrzeit As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents chkMitHKZ As System.Windows.Forms.CheckBox

End Class
