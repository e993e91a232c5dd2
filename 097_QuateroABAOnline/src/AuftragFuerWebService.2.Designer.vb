Partial Class AuftragFuerWebService
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AuftragFuerWebService))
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
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnArbeitenDazu.Name = "btnArbeitenDazu"
        Me.btnArbeitenDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnArbeitenDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnArbeitenDazu.EvrovanClickOnEnter = False
        Me.btnArbeitenDazu.EvrovanImageKey = ""
        Me.btnArbeitenDazu.TabIndex = 1
        Me.btnArbeitenDazu.Tag = "AuftragsDaten"
        Me.btnArbeitenDazu.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnArbeitenDazu, "Texte bearbeiten")
        Me.btnArbeitenDazu.UseVisualStyleBackColor = True
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(81, 68)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(122, 24)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = "Plus"
        Me.btnSpeichern.TabIndex = 53
        Me.btnSpeichern.Tag = "PositionsDaten"
        Me.btnSpeichern.Text = "Artikel speichern"
        Me.btnSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSpeichern, "Der eingebene Artikel wird dem aktuellen Auftrag zugeordnet und mit auf den Webse" &
        "rvice übertragen")
        Me.btnSpeichern.UseVisualStyleBackColor = True
        Me.btnSpeichern.Visible = False
        '
        'tbxBestellNr
        '
        Me.tbxBestellNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxBestellNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxBestellNr.Location = New System.Drawing.Point(81, 39)
        Me.tbxBestellNr.Name = "tbxBestellNr"
        Me.tbxBestellNr.Size = New System.Drawing.Size(123, 22)
        Me.tbxBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbxBestellNr.EvrovanFormatEnabled = False
        Me.tbxBestellNr.EvrovanFormatString = "#,##0.00"
        Me.tbxBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbxBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBestellNr.EvrovanProzentText = "0,00000"
        Me.tbxBestellNr.EvrovanSetDefaultValue = True
        Me.tbxBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbxBestellNr.TabIndex = 1
        Me.tbxBestellNr.Tag = "PositionsDaten"
        Me.tbxBestellNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.tbxBestellNr, "Bestellnummer")
        '
        'tbxText1
        '
        Me.tbxText1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxText1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxText1.Location = New System.Drawing.Point(209, 39)
        Me.tbxText1.Name = "tbxText1"
        Me.tbxText1.Size = New System.Drawing.Size(338, 22)
        Me.tbxText1.EvrovanDataBoundProzentBox = False
        Me.tbxText1.EvrovanFormatEnabled = False
        Me.tbxText1.EvrovanFormatString = "#,##0.00"
        Me.tbxText1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxText1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxText1.EvrovanOnFocusTextSelected = False
        Me.tbxText1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxText1.EvrovanProzentText = "0,00000"
        Me.tbxText1.EvrovanSetDefaultValue = True
        Me.tbxText1.EvrovanWinContextMenuEnabled = True
        Me.tbxText1.TabIndex = 2
        Me.tbxText1.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.tbxText1, "Kurztext 1")
        '
        'btnTerminanfrage
        '
        Me.btnTerminanfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTerminanfrage.Enabled = False
        Me.btnTerminanfrage.Location = New System.Drawing.Point(522, 128)
        Me.btnTerminanfrage.Name = "btnTerminanfrage"
        Me.btnTerminanfrage.Size = New System.Drawing.Size(88, 23)
        Me.btnTerminanfrage.TabIndex = 40
        Me.btnTerminanfrage.Tag = ""
        Me.btnTerminanfrage.Text = "Terminanfrage"
        Me.ToolTip1.SetToolTip(Me.btnTerminanfrage, "Startet den Terminplaner")
        Me.btnTerminanfrage.UseVisualStyleBackColor = True
        '
        'btnFelderLeer
        '
        Me.btnFelderLeer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFelderLeer.Location = New System.Drawing.Point(17, 168)
        Me.btnFelderLeer.Name = "btnFelderLeer"
        Me.btnFelderLeer.Size = New System.Drawing.Size(186, 28)
        Me.btnFelderLeer.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFelderLeer.EvrovanClickOnEnter = False
        Me.btnFelderLeer.EvrovanImageKey = ""
        Me.btnFelderLeer.TabIndex = 58
        Me.btnFelderLeer.Tag = "PositionsDaten"
        Me.btnFelderLeer.Text = "Felder leeren"
        Me.ToolTip1.SetToolTip(Me.btnFelderLeer, "Löscht alle Eingabefelder")
        Me.btnFelderLeer.UseVisualStyleBackColor = True
        '
        'tbxVorgang
        '
        Me.tbxVorgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxVorgang.BackColor = System.Drawing.Color.Red
        Me.tbxVorgang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxVorgang.Location = New System.Drawing.Point(367, 101)
        Me.tbxVorgang.Name = "tbxVorgang"
        Me.tbxVorgang.Size = New System.Drawing.Size(40, 22)
        Me.tbxVorgang.EvrovanDataBoundProzentBox = False
        Me.tbxVorgang.EvrovanFormatEnabled = False
        Me.tbxVorgang.EvrovanFormatString = "#,##0.00"
        Me.tbxVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxVorgang.EvrovanOnFocusTextSelected = False
        Me.tbxVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.tbxVorgang.EvrovanProzentText = "0,00000"
        Me.tbxVorgang.EvrovanSetDefaultValue = True
        Me.tbxVorgang.EvrovanWinContextMenuEnabled = True
        Me.tbxVorgang.TabIndex = 18
        Me.tbxVorgang.Tag = ""
        Me.ToolTip1.SetToolTip(Me.tbxVorgang, "Vorgang")
        Me.tbxVorgang.Visible = False
        '
        'btnAdresseSuchen_B
        '
        Me.btnAdresseSuchen_B.Image = CType(resources.GetObject("btnAdresseSuchen_B.Image"), System.Drawing.Image)
        Me.btnAdresseSuchen_B.Location = New System.Drawing.Point(327, 11)
        Me.btnAdresseSuchen_B.Name = "btnAdresseSuchen_B"
        Me.btnAdresseSuchen_B.Size = New System.Drawing.Size(26, 24)
        Me.btnAdresseSuchen_B.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAdresseSuchen_B.EvrovanClickOnEnter = False
        Me.btnAdresseSuchen_B.EvrovanImageKey = "Suchen"
        Me.btnAdresseSuchen_B.TabIndex = 47
        Me.btnAdresseSuchen_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnAdresseSuchen_B, "Suchen Sie die gewünschte Adresse in Ihrer Adressdatenbank")
        Me.btnAdresseSuchen_B.UseVisualStyleBackColor = True
        '
        'btnAdresseSuchen_R
        '
        Me.btnAdresseSuchen_R.Image = CType(resources.GetObject("btnAdresseSuchen_R.Image"), System.Drawing.Image)
        Me.btnAdresseSuchen_R.Location = New System.Drawing.Point(334, 13)
        Me.btnAdresseSuchen_R.Name = "btnAdresseSuchen_R"
        Me.btnAdresseSuchen_R.Size = New System.Drawing.Size(26, 24)
        Me.btnAdresseSuchen_R.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAdresseSuchen_R.EvrovanClickOnEnter = False
        Me.btnAdresseSuchen_R.EvrovanImageKey = "Suchen"
        Me.btnAdresseSuchen_R.TabIndex = 48
        Me.btnAdresseSuchen_R.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.btnAdresseSuchen_R, "Suchen Sie die gewünschte Adresse in Ihrer Adressdatenbank")
        Me.btnAdresseSuchen_R.UseVisualStyleBackColor = True
        '
        'btnArbeitenDazu2
        '
        Me.btnArbeitenDazu2.Location = New System.Drawing.Point(514, 19)
        Me.btnArbeitenDazu2.Name = "btnArbeitenDazu2"
        Me.btnArbeitenDazu2.Size = New System.Drawing.Size(26, 24)
        Me.btnArbeitenDazu2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnArbeitenDazu2.EvrovanClickOnEnter = False
        Me.btnArbeitenDazu2.EvrovanImageKey = ""
        Me.btnArbeitenDazu2.TabIndex = 29
        Me.btnArbeitenDazu2.Tag = "AuftragsDaten"
        Me.btnArbeitenDazu2.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnArbeitenDazu2, "Texte bearbeiten")
        Me.btnArbeitenDazu2.UseVisualStyleBackColor = True
        '
        'btnArtikelSuchen
        '
        Me.btnArtikelSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnArtikelSuchen.Image = CType(resources.GetObject("btnArtikelSuchen.Image"), System.Drawing.Image)
        Me.btnArtikelSuchen.Location = New System.Drawing.Point(16, 68)
        Me.btnArtikelSuchen.Name = "btnArtikelSuchen"
        Me.btnArtikelSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnArtikelSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnArtikelSuchen.EvrovanClickOnEnter = False
        Me.btnArtikelSuchen.EvrovanImageKey = "Suchen"
        Me.btnArtikelSuchen.TabIndex = 7
        Me.btnArtikelSuchen.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.btnArtikelSuchen, "Ruft die Artikelsuche auf")
        Me.btnArtikelSuchen.UseVisualStyleBackColor = True
        '
        'tbxSuchBegriff
        '
        Me.tbxSuchBegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxSuchBegriff.ForeColor = System.Drawing.Color.Gray
        Me.tbxSuchBegriff.Location = New System.Drawing.Point(5, 14)
        Me.tbxSuchBegriff.Name = "tbxSuchBegriff"
        Me.tbxSuchBegriff.Size = New System.Drawing.Size(188, 20)
        Me.tbxSuchBegriff.EvrovanBeschreibung = "<<Bitte Suchbegriff eingeben>>"
        Me.tbxSuchBegriff.EvrovanBeschreibungAnzeigen = True
        Me.tbxSuchBegriff.EvrovanBeschreibungFarbe = System.Drawing.Color.Gray
        Me.tbxSuchBegriff.EvrovanDataBoundProzentBox = False
        Me.tbxSuchBegriff.EvrovanFormatEnabled = False
        Me.tbxSuchBegriff.EvrovanFormatString = "#,##0.00"
        Me.tbxSuchBegriff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxSuchBegriff.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxSuchBegriff.EvrovanOnFocusTextSelected = False
        Me.tbxSuchBegriff.EvrovanProzentAusgabeAktivieren = False
        Me.tbxSuchBegriff.EvrovanProzentText = "0,00000"
        Me.tbxSuchBegriff.EvrovanSetDefaultValue = True
        Me.tbxSuchBegriff.EvrovanWinContextMenuEnabled = True
        Me.tbxSuchBegriff.TabIndex = 73
        Me.tbxSuchBegriff.Text = "<<Bitte Suchbegriff eingeben>>"
        Me.ToolTip1.SetToolTip(Me.tbxSuchBegriff, "Zum Suchen bitte gewünschten Suchbegriff eingeben und mit ENTER bestätigen")
        '
        'cmbArtikelArt
        '
        Me.cmbArtikelArt.FormattingEnabled = True
        Me.cmbArtikelArt.Items.AddRange(New Object() {"AP", "LP"})
        Me.cmbArtikelArt.Location = New System.Drawing.Point(550, 67)
        Me.cmbArtikelArt.Name = "cmbArtikelArt"
        Me.cmbArtikelArt.Size = New System.Drawing.Size(49, 21)
        Me.cmbArtikelArt.TabIndex = 59
        Me.cmbArtikelArt.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.cmbArtikelArt, "Artikelart (Lohn / Material)")
        '
        'cbxMengeneinheit
        '
        Me.cbxMengeneinheit.FormattingEnabled = True
        Me.cbxMengeneinheit.Location = New System.Drawing.Point(550, 39)
        Me.cbxMengeneinheit.Name = "cbxMengeneinheit"
        Me.cbxMengeneinheit.Size = New System.Drawing.Size(49, 21)
        Me.cbxMengeneinheit.TabIndex = 4
        Me.cbxMengeneinheit.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.cbxMengeneinheit, "Mengeneinheit z. B. Stück")
        '
        'btnUGLDateiAuswählen
        '
        Me.btnUGLDateiAuswählen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUGLDateiAuswählen.Location = New System.Drawing.Point(16, 96)
        Me.btnUGLDateiAuswählen.Name = "btnUGLDateiAuswählen"
        Me.btnUGLDateiAuswählen.Size = New System.Drawing.Size(186, 24)
        Me.btnUGLDateiAuswählen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnUGLDateiAuswählen.EvrovanClickOnEnter = False
        Me.btnUGLDateiAuswählen.EvrovanImageKey = ""
        Me.btnUGLDateiAuswählen.TabIndex = 66
        Me.btnUGLDateiAuswählen.Tag = "PositionsDaten"
        Me.btnUGLDateiAuswählen.Text = "UGL Datei einlesen"
        Me.ToolTip1.SetToolTip(Me.btnUGLDateiAuswählen, "Wählen Sie eine UGL Datei um diese in den Auftrag zu übernehmen")
        Me.btnUGLDateiAuswählen.UseVisualStyleBackColor = True
        '
        'btnAusstattungPlus
        '
        Me.btnAusstattungPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAusstattungPlus.Image = CType(resources.GetObject("btnAusstattungPlus.Image"), System.Drawing.Image)
        Me.btnAusstattungPlus.Location = New System.Drawing.Point(6, 447)
        Me.btnAusstattungPlus.Name = "btnAusstattungPlus"
        Me.btnAusstattungPlus.Size = New System.Drawing.Size(26, 24)
        Me.btnAusstattungPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAusstattungPlus.EvrovanClickOnEnter = False
        Me.btnAusstattungPlus.EvrovanImageKey = "Plus"
        Me.btnAusstattungPlus.TabIndex = 28
        Me.btnAusstattungPlus.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnAusstattungPlus, "Fügt eine neue Zeile an die aktuelle Ausstattung an")
        Me.btnAusstattungPlus.UseVisualStyleBackColor = True
        '
        'btnAusstattungMinus
        '
        Me.btnAusstattungMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAusstattungMinus.Image = CType(resources.GetObject("btnAusstattungMinus.Image"), System.Drawing.Image)
        Me.btnAusstattungMinus.Location = New System.Drawing.Point(38, 447)
        Me.btnAusstattungMinus.Name = "btnAusstattungMinus"
        Me.btnAusstattungMinus.Size = New System.Drawing.Size(26, 24)
        Me.btnAusstattungMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAusstattungMinus.EvrovanClickOnEnter = False
        Me.btnAusstattungMinus.EvrovanImageKey = "Minus"
        Me.btnAusstattungMinus.TabIndex = 29
        Me.btnAusstattungMinus.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnAusstattungMinus, "Löscht die markierte Zeile der Ausstattung")
        Me.btnAusstattungMinus.UseVisualStyleBackColor = True
        '
        'btnMesswerteDazu
        '
        Me.btnMesswerteDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMesswerteDazu.Image = CType(resources.GetObject("btnMesswerteDazu.Image"), System.Drawing.Image)
        Me.btnMesswerteDazu.Location = New System.Drawing.Point(3, 448)
        Me.btnMesswerteDazu.Name = "btnMesswerteDazu"
        Me.btnMesswerteDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnMesswerteDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnMesswerteDazu.EvrovanClickOnEnter = False
        Me.btnMesswerteDazu.EvrovanImageKey = "Plus"
        Me.btnMesswerteDazu.TabIndex = 29
        Me.btnMesswerteDazu.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnMesswerteDazu, "Fügt einen neuen Messwerwert dazu")
        Me.btnMesswerteDazu.UseVisualStyleBackColor = True
        '
        'btnRückgängigAusstattung
        '
        Me.btnRückgängigAusstattung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRückgängigAusstattung.Image = CType(resources.GetObject("btnRückgängigAusstattung.Image"), System.Drawing.Image)
        Me.btnRückgängigAusstattung.Location = New System.Drawing.Point(93, 448)
        Me.btnRückgängigAusstattung.Name = "btnRückgängigAusstattung"
        Me.btnRückgängigAusstattung.Size = New System.Drawing.Size(26, 24)
        Me.btnRückgängigAusstattung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnRückgängigAusstattung.EvrovanClickOnEnter = False
        Me.btnRückgängigAusstattung.EvrovanImageKey = "PfeilBogen"
        Me.btnRückgängigAusstattung.TabIndex = 30
        Me.btnRückgängigAusstattung.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnRückgängigAusstattung, "Macht Änderungen an der aktuellen Zeile rückgängig")
        Me.btnRückgängigAusstattung.UseVisualStyleBackColor = True
        '
        'btnRückgängigMesswerte
        '
        Me.btnRückgängigMesswerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRückgängigMesswerte.Image = CType(resources.GetObject("btnRückgängigMesswerte.Image"), System.Drawing.Image)
        Me.btnRückgängigMesswerte.Location = New System.Drawing.Point(64, 447)
        Me.btnRückgängigMesswerte.Name = "btnRückgängigMesswerte"
        Me.btnRückgängigMesswerte.Size = New System.Drawing.Size(26, 24)
        Me.btnRückgängigMesswerte.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnRückgängigMesswerte.EvrovanClickOnEnter = False
        Me.btnRückgängigMesswerte.EvrovanImageKey = "PfeilBogen"
        Me.btnRückgängigMesswerte.TabIndex = 31
        Me.btnRückgängigMesswerte.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnRückgängigMesswerte, "Macht Änderungen an der aktuellen Zeile rückgängig")
        Me.btnRückgängigMesswerte.UseVisualStyleBackColor = True
        '
        'tbxText3
        '
        Me.tbxText3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxText3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxText3.Location = New System.Drawing.Point(209, 96)
        Me.tbxText3.Name = "tbxText3"
        Me.tbxText3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbxText3.Size = New System.Drawing.Size(338, 22)
        Me.tbxText3.EvrovanDataBoundProzentBox = False
        Me.tbxText3.EvrovanFormatEnabled = False
        Me.tbxText3.EvrovanFormatString = "#,##0.00"
        Me.tbxText3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxText3.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxText3.EvrovanOnFocusTextSelected = False
        Me.tbxText3.EvrovanProzentAusgabeAktivieren = False
        Me.tbxText3.EvrovanProzentText = "0,00000"
        Me.tbxText3.EvrovanSetDefaultValue = True
        Me.tbxText3.EvrovanWinContextMenuEnabled = True
        Me.tbxText3.TabIndex = 67
        Me.tbxText3.Tag = "PositionsDaten"
        Me.ToolTip1.SetToolTip(Me.tbxText3, "Kurztext 3")
        '
        'Menue
        '
        Me.Menue.AutoSize = False
        Me.Menue.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Menue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAufträgeEinblenden, Me.btnDirektEmpfangen, Me.ToolStripSeparator2, Me.btnDirektSenden, Me.btnSendenTeil, Me.btnSendenDokumente, Me.strSepAbgelehnt, Me.btnAblehnen, Me.ToolStripSeparator4, Me.btnPostAusgang, Me.btnAufträgeAbgleich, Me.ToolStripSeparator3, Me.btnDrucken, Me.btnExport, Me.btnAgbs, Me.ToolStripSeparator1, Me.btnEinstellungen, Me.drpAbgleichRichtung, Me.ToolStripLabel2})
        Me.Menue.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Menue.Location = New System.Drawing.Point(0, 0)
        Me.Menue.Name = "Menue"
        Me.Menue.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menue.Size = New System.Drawing.Size(1061, 58)
        Me.Menue.TabIndex = 11
        '
        'btnAufträgeEinblenden
        '
        Me.btnAufträgeEinblenden.Image = CType(resources.GetObject("btnAufträgeEinblenden.Image"), System.Drawing.Image)
        Me.btnAufträgeEinblenden.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAufträgeEinblenden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAufträgeEinblenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAufträgeEinblenden.Name = "btnAufträgeEinblenden"
        Me.btnAufträgeEinblenden.Size = New System.Drawing.Size(57, 55)
        Me.btnAufträgeEinblenden.Text = "Aufträge"
        Me.btnAufträgeEinblenden.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAufträgeEinblenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAufträgeEinblenden.ToolTipText = "Auswahl Arbeitsaufträge  anzeigen"
        '
        'btnDirektEmpfangen
        '
        Me.btnDirektEmpfangen.Image = CType(resources.GetObject("btnDirektEmpfangen.Image"), System.Drawing.Image)
        Me.btnDirektEmpfangen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDirektEmpfangen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDirektEmpfangen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDirektEmpfangen.Name = "btnDirektEmpfangen"
        Me.btnDirektEmpfangen.Size = New System.Drawing.Size(72, 55)
        Me.btnDirektEmpfangen.Text = "Empfangen"
        Me.btnDirektEmpfangen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDirektEmpfangen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDirektEmpfangen.ToolTipText = "QUATERO Webservice"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 58)
        '
        'btnDirektSenden
        '
        Me.btnDirektSenden.Image = CType(resources.GetObject("btnDirektSenden.Image"), System.Drawing.Image)
        Me.btnDirektSenden.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDirektSenden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDirektSenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDirektSenden.Name = "btnDirektSenden"
        Me.btnDirektSenden.Size = New System.Drawing.Size(148, 55)
        Me.btnDirektSenden.Text = "Senden: Leistung erbracht"
        Me.btnDirektSenden.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDirektSenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDirektSenden.ToolTipText = "Sendet den aktuellen Auftrag als erledigt an den Webservice"
        '
        'btnSendenTeil
        '
        Me.btnSendenTeil.Image = CType(resources.GetObject("btnSendenTeil.Image"), System.Drawing.Image)
        Me.btnSendenTeil.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSendenTeil.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSendenTeil.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSendenTeil.Name = "btnSendenTeil"
        Me.btnSendenTeil.Size = New System.Drawing.Size(67, 55)
        Me.btnSendenTeil.Text = "teilerledigt"
        Me.btnSendenTeil.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSendenTeil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSendenTeil.ToolTipText = "Sendet den aktuellen Auftrag als teilerledigt"
        '
        'btnSendenDokumente
        '
        Me.btnSendenDokumente.Image = CType(resources.GetObject("btnSendenDokumente.Image"), System.Drawing.Image)
        Me.btnSendenDokumente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSendenDokumente.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSendenDokumente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSendenDokumente.Name = "btnSendenDokumente"
        Me.btnSendenDokumente.Size = New System.Drawing.Size(73, 55)
        Me.btnSendenDokumente.Text = "Dokumente"
        Me.btnSendenDokumente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSendenDokumente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSendenDokumente.ToolTipText = "Sendet alle Dokumente an den Webservice"
        '
        'strSepAbgelehnt
        '
        Me.strSepAbgelehnt.Name = "strSepAbgelehnt"
        Me.strSepAbgelehnt.Size = New System.Drawing.Size(6, 58)
        '
        'btnAblehnen
        '
        Me.btnAblehnen.Image = CType(resources.GetObject("btnAblehnen.Image"), System.Drawing.Image)
        Me.btnAblehnen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAblehnen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAblehnen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAblehnen.Name = "btnAblehnen"
        Me.btnAblehnen.Size = New System.Drawing.Size(60, 55)
        Me.btnAblehnen.Text = "ablehnen"
        Me.btnAblehnen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAblehnen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAblehnen.ToolTipText = "Lehnt den aktuellen Auftrag ab"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 58)
        '
        'btnPostAusgang
        '
        Me.btnPostAusgang.Image = CType(resources.GetObject("btnPostAusgang.Image"), System.Drawing.Image)
        Me.btnPostAusgang.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPostAusgang.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPostAusgang.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPostAusgang.Name = "btnPostAusgang"
        Me.btnPostAusgang.Size = New System.Drawing.Size(79, 55)
        Me.btnPostAusgang.Text = "Postausgang"
        Me.btnPostAusgang.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPostAusgang.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPostAusgang.ToolTipText = "QUATERO Webservice"
        '
        'btnAufträgeAbgleich
        '
        Me.btnAufträgeAbgleich.Image = CType(resources.GetObject("btnAufträgeAbgleich.Image"), System.Drawing.Image)
        Me.btnAufträgeAbgleich.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAufträgeAbgleich.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAufträgeAbgleich.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAufträgeAbgleich.Name = "btnAufträgeAbgleich"
        Me.btnAufträgeAbgleich.Size = New System.Drawing.Size(75, 55)
        Me.btnAufträgeAbgleich.Text = "WEB Service"
        Me.btnAufträgeAbgleich.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAufträgeAbgleich.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAufträgeAbgleich.ToolTipText = "QUATERO Webservice"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 58)
        '
        'btnDrucken
        '
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(55, 55)
        Me.btnDrucken.Text = "Drucken"
        Me.btnDrucken.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDrucken.ToolTipText = "QUATERO Webservice"
        '
        'btnExport
        '
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(45, 55)
        Me.btnExport.Text = "Export"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExport.ToolTipText = "QUATERO Webservice"
        '
        'btnAgbs
        '
        Me.btnAgbs.Image = CType(resources.GetObject("btnAgbs.Image"), System.Drawing.Image)
        Me.btnAgbs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgbs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAgbs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAgbs.Name = "btnAgbs"
        Me.btnAgbs.Size = New System.Drawing.Size(39, 55)
        Me.btnAgbs.Text = "AGBs"
        Me.btnAgbs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgbs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAgbs.ToolTipText = "QUATERO Webservice"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 58)
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(82, 55)
        Me.btnEinstellungen.Text = "Einstellungen"
        Me.btnEinstellungen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEinstellungen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEinstellungen.ToolTipText = "Einstellungen"
        '
        'drpAbgleichRichtung
        '
        Me.drpAbgleichRichtung.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.drpAbgleichRichtung.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drpAbgleichRichtung.Items.AddRange(New Object() {"Buero", "Notebook", "iPAD"})
        Me.drpAbgleichRichtung.Name = "drpAbgleichRichtung"
        Me.drpAbgleichRichtung.Size = New System.Drawing.Size(121, 58)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.Enabled = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(105, 15)
        Me.ToolStripLabel2.Text = "Aktueller Standort:"
        Me.ToolStripLabel2.Visible = False
        Me.ToolStripLabel2.VisitedLinkColor = System.Drawing.Color.White
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanButton1.Image = CType(resources.GetObject("EvrovanButton1.Image"), System.Drawing.Image)
        Me.EvrovanButton1.Location = New System.Drawing.Point(15, 286)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(26, 24)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = "Plus"
        Me.EvrovanButton1.TabIndex = 45
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 61)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnSucheLöschen)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.tbxSuchBegriff)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnDokumente)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnBearbeiten)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.bNavAufträge)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.btnAuftragDazu)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.grdAufträge)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.tbxAdressInfoZeile)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.tabs)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1061, 543)
        Me.EvrovanSplitContainer1.SplitterDistance = 235
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "ABA_AuftragFuerWeb_Splitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 15
        '
        'btnSucheLöschen
        '
        Me.btnSucheLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSucheLöschen.Image = CType(resources.GetObject("btnSucheLöschen.Image"), System.Drawing.Image)
        Me.btnSucheLöschen.Location = New System.Drawing.Point(199, 10)
        Me.btnSucheLöschen.Name = "btnSucheLöschen"
        Me.btnSucheLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnSucheLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSucheLöschen.EvrovanClickOnEnter = False
        Me.btnSucheLöschen.EvrovanImageKey = "Loeschen"
        Me.btnSucheLöschen.TabIndex = 74
        Me.btnSucheLöschen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(67, 510)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(68, 23)
        Me.btnAbbrechen.TabIndex = 29
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        Me.btnAbbrechen.Visible = False
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeiten.Location = New System.Drawing.Point(141, 510)
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.btnBearbeiten.TabIndex = 27
        Me.btnBearbeiten.Text = "Bearbeiten"
        Me.btnBearbeiten.UseVisualStyleBackColor = True
        '
        'bNavAufträge
        '
        Me.bNavAufträge.AddNewItem = Nothing
        Me.bNavAufträge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAufträge.AutoSize = False
        Me.bNavAufträge.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAufträge.CountItemFormat = "{0} Sätze"
        Me.bNavAufträge.DeleteItem = Nothing
        Me.bNavAufträge.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAufträge.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAufträge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavAufträge.Location = New System.Drawing.Point(5, 479)
        Me.bNavAufträge.MoveFirstItem = Nothing
        Me.bNavAufträge.MoveLastItem = Nothing
        Me.bNavAufträge.MoveNextItem = Nothing
        Me.bNavAufträge.MovePreviousItem = Nothing
        Me.bNavAufträge.Name = "bNavAufträge"
        Me.bNavAufträge.PositionItem = Nothing
        Me.bNavAufträge.Size = New System.Drawing.Size(226, 28)
        Me.bNavAufträge.TabIndex = 26
        Me.bNavAufträge.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 25)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'btnAuftragDazu
        '
        Me.btnAuftragDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAuftragDazu.Image = CType(resources.GetObject("btnAuftragDazu.Image"), System.Drawing.Image)
        Me.btnAuftragDazu.Location = New System.Drawing.Point(3, 509)
        Me.btnAuftragDazu.Name = "btnAuftragDazu"
        Me.btnAuftragDazu.Size = New System.Drawing.Size(26, 24)
        Me.btnAuftragDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAuftragDazu.EvrovanClickOnEnter = False
        Me.btnAuftragDazu.EvrovanImageKey = "Plus"
        Me.btnAuftragDazu.TabIndex = 25
        Me.btnAuftragDazu.UseVisualStyleBackColor = True
        '
        'grdAufträge
        '
        Me.grdAufträge.AllowUserToDeleteRows = False
        Me.grdAufträge.AllowUserToOrderColumns = True
        Me.grdAufträge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAufträge.Location = New System.Drawing.Point(3, 40)
        Me.grdAufträge.MultiSelect = False
        Me.grdAufträge.Name = "grdAufträge"
        Me.grdAufträge.ReadOnly = True
        Me.grdAufträge.RowHeadersVisible = False
        Me.grdAufträge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAufträge.Size = New System.Drawing.Size(228, 436)
        Me.grdAufträge.EvrovanDGVColsNotInvisible = New String() {"ProgID"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Vorgang"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Termin"
        EvrovanDataGridViewDefaultColumn2.Width = 70
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Zeit"
        EvrovanDataGridViewDefaultColumn3.Width = 50
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Suchname"
        EvrovanDataGridViewDefaultColumn4.Width = 120
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Arbeit_Straße"
        EvrovanDataGridViewDefaultColumn5.Width = 140
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Arbeit_Ort"
        EvrovanDataGridViewDefaultColumn6.Width = 130
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "ArbeitsauftragBemerkung"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Arbeit_Telefon"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Arbeit_Handy"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Arbeit_Name"
        EvrovanDataGridViewDefaultColumn11.Width = 130
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "ABA_Status"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "AusstattungsNummer"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn13.Width = 20
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Monteur"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "AngestelltenNr"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn15.Width = 10
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Abgleichen"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn16.Width = 10
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "ZurVerrechnungFreigegeben"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn17.Width = 10
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "GeräteNummer"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn18.Width = 10
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "AuftragGUID"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn19.Width = 50
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdAufträge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdAufträge.EvrovanDGVEditColumns = Nothing
        Me.grdAufträge.EvrovanDGVRegistryKey = "WebService_Aufträge_grdAufträge"
        Me.grdAufträge.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAufträge.TabIndex = 1
        '
        'tbxAdressInfoZeile
        '
        Me.tbxAdressInfoZeile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAdressInfoZeile.Enabled = False
        Me.tbxAdressInfoZeile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAdressInfoZeile.Location = New System.Drawing.Point(3, 3)
        Me.tbxAdressInfoZeile.Multiline = True
        Me.tbxAdressInfoZeile.Name = "tbxAdressInfoZeile"
        Me.tbxAdressInfoZeile.Size = New System.Drawing.Size(812, 31)
        Me.tbxAdressInfoZeile.EvrovanDataBoundProzentBox = False
        Me.tbxAdressInfoZeile.EvrovanFormatEnabled = False
        Me.tbxAdressInfoZeile.EvrovanFormatString = "#,##0.00"
        Me.tbxAdressInfoZeile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxAdressInfoZeile.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAdressInfoZeile.EvrovanOnFocusTextSelected = False
        Me.tbxAdressInfoZeile.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAdressInfoZeile.EvrovanProzentText = "0,00000"
        Me.tbxAdressInfoZeile.EvrovanSetDefaultValue = True
        Me.tbxAdressInfoZeile.EvrovanWinContextMenuEnabled = True
        Me.tbxAdressInfoZeile.TabIndex = 21
        Me.tbxAdressInfoZeile.Tag = ""
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabAuftrag)
        Me.tabs.Controls.Add(Me.tabReport)
        Me.tabs.Controls.Add(Me.TabPositionen)
        Me.tabs.Controls.Add(Me.tabStunden)
        Me.tabs.Controls.Add(Me.tabInfos)
        Me.tabs.Controls.Add(Me.tabBemerkung)
        Me.tabs.Controls.Add(Me.TabAusstattung)
        Me.tabs.Controls.Add(Me.TabMesswerte)
        Me.tabs.HotTrack = True
        Me.tabs.ItemSize = New System.Drawing.Size(40, 18)
        Me.tabs.Location = New System.Drawing.Point(-1, 40)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(816, 500)
        Me.tabs.TabIndex = 20
        Me.tabs.TabStop = False
        Me.tabs.Tag = ""
        '
        'tabAuftrag
        '
        Me.tabAuftrag.Controls.Add(Me.grpBaustellenAdresse)
        Me.tabAuftrag.Controls.Add(Me.btnBaustelleGleichRgAdr)
        Me.tabAuftrag.Controls.Add(Me.grpRechnungsAdresse)
        Me.tabAuftrag.Controls.Add(Me.EvrovanGroupBox3)
        Me.tabAuftrag.Location = New System.Drawing.Point(4, 22)
        Me.tabAuftrag.Name = "tabAuftrag"
    End Sub

End Class
