Partial Class Lager_Auswertung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lager_Auswertung))
        Me.grpOptionen = New Quatero.Controls.EvrovanGroupBox()
        Me.chkOhneDetails = New System.Windows.Forms.CheckBox()
        Me.chkZusammenfassenNachKommission = New System.Windows.Forms.CheckBox()
        Me.cbxKommission = New Quatero.Controls.EvrovanComboBox()
        Me.lblKommissionDruck = New System.Windows.Forms.Label()
        Me.cbx_BisLager = New Quatero.Controls.EvrovanMCComboBox()
        Me.cbx_VonLager = New Quatero.Controls.EvrovanMCComboBox()
        Me.tbxBestand = New Quatero.Controls.EvrovanTextBox()
        Me.cbx_BestandBool = New Quatero.Controls.EvrovanComboBox()
        Me.lblVonBestand = New System.Windows.Forms.Label()
        Me.Zeitraum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.BisDatum = New System.Windows.Forms.DateTimePicker()
        Me.VonDatum = New System.Windows.Forms.DateTimePicker()
        Me.lableDatum = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bez_BisHauptWarenText = New System.Windows.Forms.Label()
        Me.cbx_BisWarenGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.cbx_VonWarenGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.bez_VonHauptWarenText = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbx_VonBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.cbx_VonLagerFach = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbx_BisLagerFach = New Quatero.Controls.EvrovanComboBox()
        Me.btn_BisMatchcode = New Quatero.Controls.EvrovanButton()
        Me.btn_VonMatchcode = New Quatero.Controls.EvrovanButton()
        Me.tbx_VonMatchcode = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbx_BisMatchcode = New Quatero.Controls.EvrovanTextBox()
        Me.btn_BisArtikelNr = New Quatero.Controls.EvrovanButton()
        Me.btn_VonArtikelNr = New Quatero.Controls.EvrovanButton()
        Me.tbx_VonArtikelNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbx_BisArtikelNr = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.btn_VonBestellnr = New Quatero.Controls.EvrovanButton()
        Me.lblLager = New System.Windows.Forms.Label()
        Me.cbx_VonHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblAufLager = New System.Windows.Forms.Label()
        Me.tbx_BisBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.lblUGS_VonHKZ = New System.Windows.Forms.Label()
        Me.cbx_BisHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblVonLager = New System.Windows.Forms.Label()
        Me.lblUGS_VonBestellNr = New System.Windows.Forms.Label()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.tabListen = New System.Windows.Forms.TabPage()
        Me.grpEkWahl = New Quatero.Controls.EvrovanGroupBox()
        Me.tbx_Buchungsdatum = New Quatero.Controls.EvrovanTextBox()
        Me.chkBestandZuDatum = New System.Windows.Forms.CheckBox()
        Me.radioEkArt_abgewertet = New Quatero.Controls.EvrovanRadioButton()
        Me.radioEkArt_günstig = New Quatero.Controls.EvrovanRadioButton()
        Me.radioEkArt_Artikel = New Quatero.Controls.EvrovanRadioButton()
        Me.Reihenfolge = New Quatero.Controls.EvrovanGroupBox()
        Me.FormVorlage = New Quatero.Controls.evrovanDruckVorlageComboBox(Me.components)
        Me.SortierenNach = New Quatero.Controls.EvrovanComboBox()
        Me.Reihe_Aufsteigen = New Quatero.Controls.EvrovanRadioButton()
        Me.Reihe_Absteigend = New Quatero.Controls.EvrovanRadioButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.grpListenArt = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton7 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton6 = New Quatero.Controls.EvrovanRadioButton()
        Me.radioWareneigang = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.radioListeBestand = New Quatero.Controls.EvrovanRadioButton()
        Me.tabInventur = New System.Windows.Forms.TabPage()
        Me.grpBestand = New Quatero.Controls.EvrovanGroupBox()
        Me.btnBestandErfassen = New Quatero.Controls.EvrovanButton()
        Me.btn_Inventur_Drucken = New Quatero.Controls.EvrovanButton()
        Me.btn_Inventur_Vorschau = New Quatero.Controls.EvrovanButton()
        Me.grpDatenquelle = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton10 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton11 = New Quatero.Controls.EvrovanRadioButton()
        Me.grpListenauswahl = New Quatero.Controls.EvrovanGroupBox()
        Me.chkOhneBestand = New System.Windows.Forms.CheckBox()
        Me.EvrovanRadioButton8 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton9 = New Quatero.Controls.EvrovanRadioButton()
        Me.tabSonstiges = New System.Windows.Forms.TabPage()
        Me.EvrovanButton4 = New Quatero.Controls.EvrovanButton()
        Me.tabDrucken = New System.Windows.Forms.TabControl()
        Me.tabEingrenzung = New System.Windows.Forms.TabPage()
        Me.tabDatenVorschau = New System.Windows.Forms.TabPage()
        Me.btnExcel = New Quatero.Controls.EvrovanButton()
        Me.grdDruckDaten = New Quatero.Controls.EvrovanDataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpOptionen.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.tabListen.SuspendLayout()
        Me.grpEkWahl.SuspendLayout()
        Me.Reihenfolge.SuspendLayout()
        Me.grpListenArt.SuspendLayout()
        Me.tabInventur.SuspendLayout()
        Me.grpBestand.SuspendLayout()
        Me.grpDatenquelle.SuspendLayout()
        Me.grpListenauswahl.SuspendLayout()
        Me.tabSonstiges.SuspendLayout()
        Me.tabDrucken.SuspendLayout()
        Me.tabEingrenzung.SuspendLayout()
        Me.tabDatenVorschau.SuspendLayout()
        CType(Me.grdDruckDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOptionen
        '
        Me.grpOptionen.Controls.Add(Me.chkOhneDetails)
        Me.grpOptionen.Controls.Add(Me.chkZusammenfassenNachKommission)
        Me.grpOptionen.Controls.Add(Me.cbxKommission)
        Me.grpOptionen.Controls.Add(Me.lblKommissionDruck)
        Me.grpOptionen.Controls.Add(Me.cbx_BisLager)
        Me.grpOptionen.Controls.Add(Me.cbx_VonLager)
        Me.grpOptionen.Controls.Add(Me.tbxBestand)
        Me.grpOptionen.Controls.Add(Me.cbx_BestandBool)
        Me.grpOptionen.Controls.Add(Me.lblVonBestand)
        Me.grpOptionen.Controls.Add(Me.Zeitraum)
        Me.grpOptionen.Controls.Add(Me.lableDatum)
        Me.grpOptionen.Controls.Add(Me.BisDatum)
        Me.grpOptionen.Controls.Add(Me.VonDatum)
        Me.grpOptionen.Controls.Add(Me.Label4)
        Me.grpOptionen.Controls.Add(Me.bez_BisHauptWarenText)
        Me.grpOptionen.Controls.Add(Me.cbx_BisWarenGruppe)
        Me.grpOptionen.Controls.Add(Me.cbx_VonWarenGruppe)
        Me.grpOptionen.Controls.Add(Me.bez_VonHauptWarenText)
        Me.grpOptionen.Controls.Add(Me.Label18)
        Me.grpOptionen.Controls.Add(Me.tbx_VonBestellNr)
        Me.grpOptionen.Controls.Add(Me.cbx_VonLagerFach)
        Me.grpOptionen.Controls.Add(Me.Label3)
        Me.grpOptionen.Controls.Add(Me.cbx_BisLagerFach)
        Me.grpOptionen.Controls.Add(Me.btn_BisMatchcode)
        Me.grpOptionen.Controls.Add(Me.btn_VonMatchcode)
        Me.grpOptionen.Controls.Add(Me.tbx_VonMatchcode)
        Me.grpOptionen.Controls.Add(Me.Label2)
        Me.grpOptionen.Controls.Add(Me.tbx_BisMatchcode)
        Me.grpOptionen.Controls.Add(Me.btn_BisArtikelNr)
        Me.grpOptionen.Controls.Add(Me.btn_VonArtikelNr)
        Me.grpOptionen.Controls.Add(Me.tbx_VonArtikelNr)
        Me.grpOptionen.Controls.Add(Me.Label1)
        Me.grpOptionen.Controls.Add(Me.tbx_BisArtikelNr)
        Me.grpOptionen.Controls.Add(Me.EvrovanButton1)
        Me.grpOptionen.Controls.Add(Me.btn_VonBestellnr)
        Me.grpOptionen.Controls.Add(Me.lblLager)
        Me.grpOptionen.Controls.Add(Me.cbx_VonHKZ)
        Me.grpOptionen.Controls.Add(Me.lblAufLager)
        Me.grpOptionen.Controls.Add(Me.tbx_BisBestellNr)
        Me.grpOptionen.Controls.Add(Me.lblUGS_VonHKZ)
        Me.grpOptionen.Controls.Add(Me.cbx_BisHKZ)
        Me.grpOptionen.Controls.Add(Me.lblVonLager)
        Me.grpOptionen.Location = New System.Drawing.Point(53, 12)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(623, 318)
        Me.grpOptionen.EvrovanScalingEnabled = True
        Me.grpOptionen.TabIndex = 135
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Eingrenzung"
        '
        'chkOhneDetails
        '
        Me.chkOhneDetails.Location = New System.Drawing.Point(421, 263)
        Me.chkOhneDetails.Name = "chkOhneDetails"
        Me.chkOhneDetails.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkOhneDetails.Size = New System.Drawing.Size(130, 17)
        Me.chkOhneDetails.TabIndex = 226
        Me.chkOhneDetails.Tag = "Lagerbewegung:"
        Me.chkOhneDetails.Text = "Ohne Details"
        Me.chkOhneDetails.UseVisualStyleBackColor = True
        Me.chkOhneDetails.Visible = False
        '
        'chkZusammenfassenNachKommission
        '
        Me.chkZusammenfassenNachKommission.AutoSize = True
        Me.chkZusammenfassenNachKommission.Location = New System.Drawing.Point(443, 240)
        Me.chkZusammenfassenNachKommission.Name = "chkZusammenfassenNachKommission"
        Me.chkZusammenfassenNachKommission.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkZusammenfassenNachKommission.Size = New System.Drawing.Size(15, 14)
        Me.chkZusammenfassenNachKommission.TabIndex = 225
        Me.chkZusammenfassenNachKommission.Tag = "Lagerbewegung:"
        Me.ToolTip1.SetToolTip(Me.chkZusammenfassenNachKommission, "Aktiviern Sie dieses Option, um die Lagerbewegungsliste nach Kommission zusammenzufassen")
        Me.chkZusammenfassenNachKommission.UseVisualStyleBackColor = True
        Me.chkZusammenfassenNachKommission.Visible = False
        '
        'cbxKommission
        '
        Me.cbxKommission.FormattingEnabled = True
        Me.cbxKommission.Location = New System.Drawing.Point(463, 234)
        Me.cbxKommission.Name = "cbxKommission"
        Me.cbxKommission.Size = New System.Drawing.Size(90, 21)
        Me.cbxKommission.TabIndex = 210
        Me.cbxKommission.Tag = "Lagerbewegung:"
        Me.cbxKommission.Visible = False
        '
        'lblKommissionDruck
        '
        Me.lblKommissionDruck.BackColor = System.Drawing.Color.Transparent
        Me.lblKommissionDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblKommissionDruck.Location = New System.Drawing.Point(361, 240)
        Me.lblKommissionDruck.Name = "lblKommissionDruck"
        Me.lblKommissionDruck.Size = New System.Drawing.Size(76, 13)
        Me.lblKommissionDruck.TabIndex = 209
        Me.lblKommissionDruck.Tag = "Lagerbewegung:"
        Me.lblKommissionDruck.Text = "Kommission"
        Me.lblKommissionDruck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKommissionDruck.Visible = False
        '
        'cbx_BisLager
        '
        Me.cbx_BisLager.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisLager.ArrowColor = System.Drawing.Color.Black
        Me.cbx_BisLager.BindedControl = Nothing
        Me.cbx_BisLager.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SingleBorder
        Me.cbx_BisLager.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_BisLager.ColumnNum = 1
        Me.cbx_BisLager.ColumnWidth = "121"
        Me.cbx_BisLager.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisLager.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_BisLager.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_BisLager.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_BisLager.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_BisLager.DisplayMember = "Text"
        Me.cbx_BisLager.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_BisLager.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbx_BisLager.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbx_BisLager.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_BisLager.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownOnClick
        Me.cbx_BisLager.DropDownWidth = 141
        Me.cbx_BisLager.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_BisLager.GridLineHorizontal = False
        Me.cbx_BisLager.GridLineVertical = False
        Me.cbx_BisLager.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbx_BisLager.HighlightBorderOnMouseEvents = True
        Me.cbx_BisLager.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.AutomaticoSincrono
        Me.cbx_BisLager.Location = New System.Drawing.Point(368, 46)
        Me.cbx_BisLager.ManagingFastMouseMoving = True
        Me.cbx_BisLager.ManagingFastMouseMovingInterval = 30
        Me.cbx_BisLager.Name = "cbx_BisLager"
        Me.cbx_BisLager.NormalBorderColor = System.Drawing.Color.Black
        Me.cbx_BisLager.SelectedItem = Nothing
        Me.cbx_BisLager.SelectedValue = Nothing
        Me.cbx_BisLager.Size = New System.Drawing.Size(184, 21)
        Me.cbx_BisLager.TabIndex = 208
        '
        'cbx_VonLager
        '
        Me.cbx_VonLager.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonLager.ArrowColor = System.Drawing.Color.Black
        Me.cbx_VonLager.BindedControl = Nothing
        Me.cbx_VonLager.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SingleBorder
        Me.cbx_VonLager.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_VonLager.ColumnNum = 1
        Me.cbx_VonLager.ColumnWidth = "121"
        Me.cbx_VonLager.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonLager.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_VonLager.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_VonLager.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_VonLager.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_VonLager.DisplayMember = "Text"
        Me.cbx_VonLager.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_VonLager.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbx_VonLager.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbx_VonLager.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_VonLager.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownOnClick
        Me.cbx_VonLager.DropDownWidth = 141
        Me.cbx_VonLager.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_VonLager.GridLineHorizontal = False
        Me.cbx_VonLager.GridLineVertical = False
        Me.cbx_VonLager.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbx_VonLager.HighlightBorderOnMouseEvents = True
        Me.cbx_VonLager.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.AutomaticoSincrono
        Me.cbx_VonLager.Location = New System.Drawing.Point(170, 46)
        Me.cbx_VonLager.ManagingFastMouseMoving = True
        Me.cbx_VonLager.ManagingFastMouseMovingInterval = 30
        Me.cbx_VonLager.Name = "cbx_VonLager"
        Me.cbx_VonLager.NormalBorderColor = System.Drawing.Color.Black
        Me.cbx_VonLager.SelectedItem = Nothing
        Me.cbx_VonLager.SelectedValue = Nothing
        Me.cbx_VonLager.Size = New System.Drawing.Size(159, 21)
        Me.cbx_VonLager.TabIndex = 207
        '
        'tbxBestand
        '
        Me.tbxBestand.BackColor = System.Drawing.Color.White
        Me.tbxBestand.Location = New System.Drawing.Point(224, 235)
        Me.tbxBestand.MaxLength = 15
        Me.tbxBestand.Name = "tbxBestand"
        Me.tbxBestand.ReadOnly = True
        Me.tbxBestand.Size = New System.Drawing.Size(105, 20)
        Me.tbxBestand.EvrovanDataBoundProzentBox = False
        Me.tbxBestand.EvrovanFormatEnabled = False
        Me.tbxBestand.EvrovanFormatString = "#,##0.000"
        Me.tbxBestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBestand.EvrovanOnFocusTextSelected = True
        Me.tbxBestand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBestand.EvrovanProzentText = "0,00000"
        Me.tbxBestand.EvrovanSetDefaultValue = True
        Me.tbxBestand.EvrovanWinContextMenuEnabled = True
        Me.tbxBestand.TabIndex = 196
        Me.tbxBestand.Text = "-9999.000"
        '
        'cbx_BestandBool
        '
        Me.cbx_BestandBool.FormattingEnabled = True
        Me.cbx_BestandBool.Items.AddRange(New Object() {">", "<", ">=", "<=", "="})
        Me.cbx_BestandBool.Location = New System.Drawing.Point(170, 235)
        Me.cbx_BestandBool.Name = "cbx_BestandBool"
        Me.cbx_BestandBool.Size = New System.Drawing.Size(48, 21)
        Me.cbx_BestandBool.TabIndex = 194
        Me.cbx_BestandBool.Text = ">="
        '
        'lblVonBestand
        '
        Me.lblVonBestand.Location = New System.Drawing.Point(45, 236)
        Me.lblVonBestand.Name = "lblVonBestand"
        Me.lblVonBestand.Size = New System.Drawing.Size(119, 13)
        Me.lblVonBestand.TabIndex = 206
        Me.lblVonBestand.Text = "Bestand"
        Me.lblVonBestand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Zeitraum
        '
        Me.Zeitraum.CtlEingrenzDtpBis = Me.BisDatum
        Me.Zeitraum.CtlEingrenzDtpVon = Me.VonDatum
        Me.Zeitraum.FormattingEnabled = True
        Me.Zeitraum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.Zeitraum.Location = New System.Drawing.Point(170, 262)
        Me.Zeitraum.Name = "Zeitraum"
        Me.Zeitraum.Size = New System.Drawing.Size(159, 21)
        Me.Zeitraum.TabIndex = 205
        Me.Zeitraum.Visible = False
        '
        'BisDatum
        '
        Me.BisDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.BisDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BisDatum.Location = New System.Drawing.Point(368, 288)
        Me.BisDatum.Name = "BisDatum"
        Me.BisDatum.Size = New System.Drawing.Size(184, 20)
        Me.BisDatum.TabIndex = 203
        Me.BisDatum.Value = New Date(2020, 2, 24, 0, 0, 0, 0)
        Me.BisDatum.Visible = False
        '
        'VonDatum
        '
        Me.VonDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.VonDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.VonDatum.Location = New System.Drawing.Point(170, 288)
        Me.VonDatum.Name = "VonDatum"
        Me.VonDatum.Size = New System.Drawing.Size(159, 20)
        Me.VonDatum.TabIndex = 202
        Me.VonDatum.Value = New Date(2020, 2, 24, 0, 0, 0, 0)
        Me.VonDatum.Visible = False
        '
        'lableDatum
        '
        Me.lableDatum.BackColor = System.Drawing.Color.Transparent
        Me.lableDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lableDatum.Location = New System.Drawing.Point(59, 263)
        Me.lableDatum.Name = "lableDatum"
        Me.lableDatum.Size = New System.Drawing.Size(105, 19)
        Me.lableDatum.TabIndex = 204
        Me.lableDatum.Text = "Zeitraum"
        Me.lableDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lableDatum.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(82, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 201
        Me.Label4.Text = "Bestellnummer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bez_BisHauptWarenText
        '
        Me.bez_BisHauptWarenText.Location = New System.Drawing.Point(460, 180)
        Me.bez_BisHauptWarenText.Name = "bez_BisHauptWarenText"
        Me.bez_BisHauptWarenText.Size = New System.Drawing.Size(91, 13)
        Me.bez_BisHauptWarenText.TabIndex = 165
        Me.bez_BisHauptWarenText.Text = "HauptWarenText"
        Me.bez_BisHauptWarenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbx_BisWarenGruppe
        '
        Me.cbx_BisWarenGruppe.FormattingEnabled = True
        Me.cbx_BisWarenGruppe.Location = New System.Drawing.Point(368, 178)
        Me.cbx_BisWarenGruppe.Name = "cbx_BisWarenGruppe"
        Me.cbx_BisWarenGruppe.Size = New System.Drawing.Size(86, 21)
        Me.cbx_BisWarenGruppe.TabIndex = 180
        '
        'cbx_VonWarenGruppe
        '
        Me.cbx_VonWarenGruppe.FormattingEnabled = True
        Me.cbx_VonWarenGruppe.Location = New System.Drawing.Point(170, 178)
        Me.cbx_VonWarenGruppe.Name = "cbx_VonWarenGruppe"
        Me.cbx_VonWarenGruppe.Size = New System.Drawing.Size(62, 21)
        Me.cbx_VonWarenGruppe.TabIndex = 170
        '
        'bez_VonHauptWarenText
        '
        Me.bez_VonHauptWarenText.Location = New System.Drawing.Point(238, 180)
        Me.bez_VonHauptWarenText.Name = "bez_VonHauptWarenText"
        Me.bez_VonHauptWarenText.Size = New System.Drawing.Size(91, 13)
        Me.bez_VonHauptWarenText.TabIndex = 162
        Me.bez_VonHauptWarenText.Text = "HauptWarenText"
        Me.bez_VonHauptWarenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(45, 180)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 13)
        Me.Label18.TabIndex = 161
        Me.Label18.Text = "Hauptwarengruppe"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbx_VonBestellNr
        '
        Me.tbx_VonBestellNr.BackColor = System.Drawing.Color.White
        Me.tbx_VonBestellNr.Location = New System.Drawing.Point(170, 100)
        Me.tbx_VonBestellNr.MaxLength = 15
        Me.tbx_VonBestellNr.Name = "tbx_VonBestellNr"
        Me.tbx_VonBestellNr.ReadOnly = True
        Me.tbx_VonBestellNr.Size = New System.Drawing.Size(127, 20)
        Me.tbx_VonBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbx_VonBestellNr.EvrovanFormatEnabled = False
        Me.tbx_VonBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_VonBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbx_VonBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_VonBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbx_VonBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_VonBestellNr.EvrovanProzentText = "0,00000"
        Me.tbx_VonBestellNr.EvrovanSetDefaultValue = True
        Me.tbx_VonBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_VonBestellNr.TabIndex = 50
        '
        'cbx_VonLagerFach
        '
        Me.cbx_VonLagerFach.FormattingEnabled = True
        Me.cbx_VonLagerFach.Location = New System.Drawing.Point(170, 208)
        Me.cbx_VonLagerFach.Name = "cbx_VonLagerFach"
        Me.cbx_VonLagerFach.Size = New System.Drawing.Size(159, 21)
        Me.cbx_VonLagerFach.TabIndex = 190
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(84, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Lagerfach"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_BisLagerFach
        '
        Me.cbx_BisLagerFach.FormattingEnabled = True
        Me.cbx_BisLagerFach.Location = New System.Drawing.Point(368, 208)
        Me.cbx_BisLagerFach.Name = "cbx_BisLagerFach"
        Me.cbx_BisLagerFach.Size = New System.Drawing.Size(184, 21)
        Me.cbx_BisLagerFach.TabIndex = 200
        '
        'btn_BisMatchcode
        '
        Me.btn_BisMatchcode.Image = CType(resources.GetObject("btn_BisMatchcode.Image"), System.Drawing.Image)
        Me.btn_BisMatchcode.Location = New System.Drawing.Point(525, 152)
        Me.btn_BisMatchcode.Name = "btn_BisMatchcode"
        Me.btn_BisMatchcode.Size = New System.Drawing.Size(26, 24)
        Me.btn_BisMatchcode.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btn_BisMatchcode.EvrovanClickOnEnter = False
        Me.btn_BisMatchcode.EvrovanImageKey = "Suchen"
        Me.btn_BisMatchcode.TabIndex = 160
        Me.btn_BisMatchcode.UseVisualStyleBackColor = True
        '
        'btn_VonMatchcode
        '
        Me.btn_VonMatchcode.Image = CType(resources.GetObject("btn_VonMatchcode.Image"), System.Drawing.Image)
        Me.btn_VonMatchcode.Location = New System.Drawing.Point(303, 148)
        Me.btn_VonMatchcode.Name = "btn_VonMatchcode"
        Me.btn_VonMatchcode.Size = New System.Drawing.Size(26, 24)
        Me.btn_VonMatchcode.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btn_VonMatchcode.EvrovanClickOnEnter = False
        Me.btn_VonMatchcode.EvrovanImageKey = "Suchen"
        Me.btn_VonMatchcode.TabIndex = 140
        Me.btn_VonMatchcode.UseVisualStyleBackColor = True
        '
        'tbx_VonMatchcode
        '
        Me.tbx_VonMatchcode.BackColor = System.Drawing.Color.White
        Me.tbx_VonMatchcode.Location = New System.Drawing.Point(170, 152)
        Me.tbx_VonMatchcode.MaxLength = 15
        Me.tbx_VonMatchcode.Name = "tbx_VonMatchcode"
        Me.tbx_VonMatchcode.ReadOnly = True
        Me.tbx_VonMatchcode.Size = New System.Drawing.Size(127, 20)
        Me.tbx_VonMatchcode.EvrovanDataBoundProzentBox = False
        Me.tbx_VonMatchcode.EvrovanFormatEnabled = False
        Me.tbx_VonMatchcode.EvrovanFormatString = "#,##0.000"
        Me.tbx_VonMatchcode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbx_VonMatchcode.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_VonMatchcode.EvrovanOnFocusTextSelected = False
        Me.tbx_VonMatchcode.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_VonMatchcode.EvrovanProzentText = "0,00000"
        Me.tbx_VonMatchcode.EvrovanSetDefaultValue = True
        Me.tbx_VonMatchcode.EvrovanWinContextMenuEnabled = True
        Me.tbx_VonMatchcode.TabIndex = 130
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(82, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Matchcode"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbx_BisMatchcode
        '
        Me.tbx_BisMatchcode.BackColor = System.Drawing.Color.White
        Me.tbx_BisMatchcode.Location = New System.Drawing.Point(368, 152)
        Me.tbx_BisMatchcode.MaxLength = 15
        Me.tbx_BisMatchcode.Name = "tbx_BisMatchcode"
        Me.tbx_BisMatchcode.ReadOnly = True
        Me.tbx_BisMatchcode.Size = New System.Drawing.Size(152, 20)
        Me.tbx_BisMatchcode.EvrovanDataBoundProzentBox = False
        Me.tbx_BisMatchcode.EvrovanFormatEnabled = False
        Me.tbx_BisMatchcode.EvrovanFormatString = "#,##0.000"
        Me.tbx_BisMatchcode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbx_BisMatchcode.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_BisMatchcode.EvrovanOnFocusTextSelected = False
        Me.tbx_BisMatchcode.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_BisMatchcode.EvrovanProzentText = "0,00000"
        Me.tbx_BisMatchcode.EvrovanSetDefaultValue = True
        Me.tbx_BisMatchcode.EvrovanWinContextMenuEnabled = True
        Me.tbx_BisMatchcode.TabIndex = 150
        '
        'btn_BisArtikelNr
        '
        Me.btn_BisArtikelNr.Image = CType(resources.GetObject("btn_BisArtikelNr.Image"), System.Drawing.Image)
        Me.btn_BisArtikelNr.Location = New System.Drawing.Point(525, 126)
        Me.btn_BisArtikelNr.Name = "btn_BisArtikelNr"
        Me.btn_BisArtikelNr.Size = New System.Drawing.Size(26, 24)
        Me.btn_BisArtikelNr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btn_BisArtikelNr.EvrovanClickOnEnter = False
        Me.btn_BisArtikelNr.EvrovanImageKey = "Suchen"
        Me.btn_BisArtikelNr.TabIndex = 120
        Me.btn_BisArtikelNr.UseVisualStyleBackColor = True
        '
        'btn_VonArtikelNr
        '
        Me.btn_VonArtikelNr.Image = CType(resources.GetObject("btn_VonArtikelNr.Image"), System.Drawing.Image)
        Me.btn_VonArtikelNr.Location = New System.Drawing.Point(303, 122)
        Me.btn_VonArtikelNr.Name = "btn_VonArtikelNr"
        Me.btn_VonArtikelNr.Size = New System.Drawing.Size(26, 24)
        Me.btn_VonArtikelNr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btn_VonArtikelNr.EvrovanClickOnEnter = False
        Me.btn_VonArtikelNr.EvrovanImageKey = "Suchen"
        Me.btn_VonArtikelNr.TabIndex = 100
        Me.btn_VonArtikelNr.UseVisualStyleBackColor = True
        '
        'tbx_VonArtikelNr
        '
        Me.tbx_VonArtikelNr.BackColor = System.Drawing.Color.White
        Me.tbx_VonArtikelNr.Location = New System.Drawing.Point(170, 126)
        Me.tbx_VonArtikelNr.MaxLength = 15
        Me.tbx_VonArtikelNr.Name = "tbx_VonArtikelNr"
        Me.tbx_VonArtikelNr.ReadOnly = True
        Me.tbx_VonArtikelNr.Size = New System.Drawing.Size(127, 20)
        Me.tbx_VonArtikelNr.EvrovanDataBoundProzentBox = False
        Me.tbx_VonArtikelNr.EvrovanFormatEnabled = False
        Me.tbx_VonArtikelNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_VonArtikelNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbx_VonArtikelNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_VonArtikelNr.EvrovanOnFocusTextSelected = False
        Me.tbx_VonArtikelNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_VonArtikelNr.EvrovanProzentText = "0,00000"
        Me.tbx_VonArtikelNr.EvrovanSetDefaultValue = True
        Me.tbx_VonArtikelNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_VonArtikelNr.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(82, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "Artikelnummer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbx_BisArtikelNr
        '
        Me.tbx_BisArtikelNr.BackColor = System.Drawing.Color.White
        Me.tbx_BisArtikelNr.Location = New System.Drawing.Point(368, 126)
        Me.tbx_BisArtikelNr.MaxLength = 15
        Me.tbx_BisArtikelNr.Name = "tbx_BisArtikelNr"
        Me.tbx_BisArtikelNr.ReadOnly = True
        Me.tbx_BisArtikelNr.Size = New System.Drawing.Size(152, 20)
        Me.tbx_BisArtikelNr.EvrovanDataBoundProzentBox = False
        Me.tbx_BisArtikelNr.EvrovanFormatEnabled = False
        Me.tbx_BisArtikelNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_BisArtikelNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbx_BisArtikelNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_BisArtikelNr.EvrovanOnFocusTextSelected = False
        Me.tbx_BisArtikelNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_BisArtikelNr.EvrovanProzentText = "0,00000"
        Me.tbx_BisArtikelNr.EvrovanSetDefaultValue = True
        Me.tbx_BisArtikelNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_BisArtikelNr.TabIndex = 110
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Image = CType(resources.GetObject("EvrovanButton1.Image"), System.Drawing.Image)
        Me.EvrovanButton1.Location = New System.Drawing.Point(525, 100)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(26, 24)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = "Suchen"
        Me.EvrovanButton1.TabIndex = 80
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        '
        'btn_VonBestellnr
        '
        Me.btn_VonBestellnr.Image = CType(resources.GetObject("btn_VonBestellnr.Image"), System.Drawing.Image)
        Me.btn_VonBestellnr.Location = New System.Drawing.Point(303, 96)
        Me.btn_VonBestellnr.Name = "btn_VonBestellnr"
        Me.btn_VonBestellnr.Size = New System.Drawing.Size(26, 24)
        Me.btn_VonBestellnr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btn_VonBestellnr.EvrovanClickOnEnter = False
        Me.btn_VonBestellnr.EvrovanImageKey = "Suchen"
        Me.btn_VonBestellnr.TabIndex = 60
        Me.btn_VonBestellnr.UseVisualStyleBackColor = True
        '
        'lblLager
        '
        Me.lblLager.BackColor = System.Drawing.Color.Transparent
        Me.lblLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLager.Location = New System.Drawing.Point(84, 48)
        Me.lblLager.Name = "lblLager"
        Me.lblLager.Size = New System.Drawing.Size(80, 13)
        Me.lblLager.TabIndex = 145
        Me.lblLager.Text = "Lager"
        Me.lblLager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_VonHKZ
        '
        Me.cbx_VonHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbx_VonHKZ.BackColor = System.Drawing.Color.White
        Me.cbx_VonHKZ.BindedControl = Nothing
        Me.cbx_VonHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Fixed3D
        Me.cbx_VonHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_VonHKZ.ColumnNum = 4
        Me.cbx_VonHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbx_VonHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_VonHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_VonHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_VonHKZ.DisplayMember = "Text"
        Me.cbx_VonHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_VonHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbx_VonHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_VonHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownOnClick
        Me.cbx_VonHKZ.DropDownWidth = 400
        Me.cbx_VonHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_VonHKZ.GridLineHorizontal = False
        Me.cbx_VonHKZ.GridLineVertical = False
        Me.cbx_VonHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.AutomaticoSincrono
        Me.cbx_VonHKZ.Location = New System.Drawing.Point(170, 72)
        Me.cbx_VonHKZ.ManagingFastMouseMoving = True
        Me.cbx_VonHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbx_VonHKZ.Name = "cbx_VonHKZ"
        Me.cbx_VonHKZ.SelectedItem = Nothing
        Me.cbx_VonHKZ.SelectedValue = Nothing
        Me.cbx_VonHKZ.Size = New System.Drawing.Size(159, 21)
        Me.cbx_VonHKZ.TabIndex = 30
        '
        'lblAufLager
        '
        Me.lblAufLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAufLager.Location = New System.Drawing.Point(424, 20)
        Me.lblAufLager.Name = "lblAufLager"
        Me.lblAufLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAufLager.Size = New System.Drawing.Size(75, 16)
        Me.lblAufLager.TabIndex = 143
        Me.lblAufLager.Text = "Bis"
        Me.lblAufLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbx_BisBestellNr
        '
        Me.tbx_BisBestellNr.BackColor = System.Drawing.Color.White
        Me.tbx_BisBestellNr.Location = New System.Drawing.Point(368, 100)
        Me.tbx_BisBestellNr.MaxLength = 15
        Me.tbx_BisBestellNr.Name = "tbx_BisBestellNr"
        Me.tbx_BisBestellNr.ReadOnly = True
        Me.tbx_BisBestellNr.Size = New System.Drawing.Size(152, 20)
        Me.tbx_BisBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbx_BisBestellNr.EvrovanFormatEnabled = False
        Me.tbx_BisBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_BisBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbx_BisBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_BisBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbx_BisBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_BisBestellNr.EvrovanProzentText = "0,00000"
        Me.tbx_BisBestellNr.EvrovanSetDefaultValue = True
        Me.tbx_BisBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_BisBestellNr.TabIndex = 70
        '
        'lblUGS_VonHKZ
        '
        Me.lblUGS_VonHKZ.BackColor = System.Drawing.Color.Transparent
        Me.lblUGS_VonHKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUGS_VonHKZ.Location = New System.Drawing.Point(84, 76)
        Me.lblUGS_VonHKZ.Name = "lblUGS_VonHKZ"
        Me.lblUGS_VonHKZ.Size = New System.Drawing.Size(80, 13)
        Me.lblUGS_VonHKZ.TabIndex = 137
        Me.lblUGS_VonHKZ.Text = "Händler"
        Me.lblUGS_VonHKZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbx_BisHKZ
        '
        Me.cbx_BisHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbx_BisHKZ.BackColor = System.Drawing.Color.White
        Me.cbx_BisHKZ.BindedControl = Nothing
        Me.cbx_BisHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Fixed3D
        Me.cbx_BisHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_BisHKZ.ColumnNum = 4
        Me.cbx_BisHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbx_BisHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_BisHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_BisHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_BisHKZ.DisplayMember = "Text"
        Me.cbx_BisHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_BisHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbx_BisHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_BisHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownOnClick
        Me.cbx_BisHKZ.DropDownWidth = 400
        Me.cbx_BisHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_BisHKZ.GridLineHorizontal = False
        Me.cbx_BisHKZ.GridLineVertical = False
        Me.cbx_BisHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.AutomaticoSincrono
        Me.cbx_BisHKZ.Location = New System.Drawing.Point(368, 72)
        Me.cbx_BisHKZ.ManagingFastMouseMoving = True
        Me.cbx_BisHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbx_BisHKZ.Name = "cbx_BisHKZ"
        Me.cbx_BisHKZ.SelectedItem = Nothing
        Me.cbx_BisHKZ.SelectedValue = Nothing
        Me.cbx_BisHKZ.Size = New System.Drawing.Size(184, 21)
        Me.cbx_BisHKZ.TabIndex = 40
        '
        'lblVonLager
        '
        Me.lblVonLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVonLager.Location = New System.Drawing.Point(204, 18)
        Me.lblVonLager.Name = "lblVonLager"
        Me.lblVonLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVonLager.Size = New System.Drawing.Size(75, 16)
        Me.lblVonLager.TabIndex = 142
        Me.lblVonLager.Text = "Von"
        Me.lblVonLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUGS_VonBestellNr
        '
        Me.lblUGS_VonBestellNr.Location = New System.Drawing.Point(2, 132)
        Me.lblUGS_VonBestellNr.Name = "lblUGS_VonBestellNr"
        Me.lblUGS_VonBestellNr.Size = New System.Drawing.Size(57, 17)
        Me.lblUGS_VonBestellNr.TabIndex = 140
        Me.lblUGS_VonBestellNr.Text = "Buchung"
        Me.lblUGS_VonBestellNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tabs
        '
        Me.Tabs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tabs.Controls.Add(Me.tabListen)
        Me.Tabs.Controls.Add(Me.tabInventur)
        Me.Tabs.Controls.Add(Me.tabSonstiges)
        Me.Tabs.Location = New System.Drawing.Point(12, 374)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(738, 277)
        Me.Tabs.TabIndex = 210
        '
        'tabListen
        '
        Me.tabListen.Controls.Add(Me.grpEkWahl)
        Me.tabListen.Controls.Add(Me.Reihenfolge)
        Me.tabListen.Controls.Add(Me.btnDrucken)
        Me.tabListen.Controls.Add(Me.btnVorschau)
        Me.tabListen.Controls.Add(Me.grpListenArt)
        Me.tabListen.Location = New System.Drawing.Point(4, 22)
        Me.tabListen.Name = "tabListen"
        Me.tabListen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListen.Size = New System.Drawing.Size(730, 251)
        Me.tabListen.TabIndex = 0
        Me.tabListen.Text = "Listen"
        Me.tabListen.UseVisualStyleBackColor = True
        '
        'grpEkWahl
        '
        Me.grpEkWahl.Controls.Add(Me.tbx_Buchungsdatum)
        Me.grpEkWahl.Controls.Add(Me.chkBestandZuDatum)
        Me.grpEkWahl.Controls.Add(Me.radioEkArt_abgewertet)
        Me.grpEkWahl.Controls.Add(Me.radioEkArt_günstig)
        Me.grpEkWahl.Controls.Add(Me.radioEkArt_Artikel)
        Me.grpEkWahl.Controls.Add(Me.lblUGS_VonBestellNr)
        Me.grpEkWahl.Location = New System.Drawing.Point(112, 84)
        Me.grpEkWahl.Name = "grpEkWahl"
        Me.grpEkWahl.Size = New System.Drawing.Size(224, 158)
        Me.grpEkWahl.EvrovanScalingEnabled = True
        Me.grpEkWahl.TabIndex = 305
        Me.grpEkWahl.TabStop = False
        Me.grpEkWahl.Text = "Einkaufs- / Bestandsanzeige"
        '
        'tbx_Buchungsdatum
        '
        Me.tbx_Buchungsdatum.BackColor = System.Drawing.Color.White
        Me.tbx_Buchungsdatum.Location = New System.Drawing.Point(63, 129)
        Me.tbx_Buchungsdatum.MaxLength = 15
        Me.tbx_Buchungsdatum.Name = "tbx_Buchungsdatum"
        Me.tbx_Buchungsdatum.ReadOnly = True
        Me.tbx_Buchungsdatum.Size = New System.Drawing.Size(99, 20)
        Me.tbx_Buchungsdatum.EvrovanDataBoundProzentBox = False
        Me.tbx_Buchungsdatum.EvrovanFormatEnabled = False
        Me.tbx_Buchungsdatum.EvrovanFormatString = "#,##0.000"
        Me.tbx_Buchungsdatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.tbx_Buchungsdatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_Buchungsdatum.EvrovanOnFocusTextSelected = False
        Me.tbx_Buchungsdatum.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_Buchungsdatum.EvrovanProzentText = "0,00000"
        Me.tbx_Buchungsdatum.EvrovanSetDefaultValue = True
        Me.tbx_Buchungsdatum.EvrovanWinContextMenuEnabled = True
        Me.tbx_Buchungsdatum.TabIndex = 225
        '
        'chkBestandZuDatum
        '
        Me.chkBestandZuDatum.AutoSize = True
        Me.chkBestandZuDatum.Location = New System.Drawing.Point(51, 106)
        Me.chkBestandZuDatum.Name = "chkBestandZuDatum"
        Me.chkBestandZuDatum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBestandZuDatum.Size = New System.Drawing.Size(113, 17)
        Me.chkBestandZuDatum.TabIndex = 224
        Me.chkBestandZuDatum.Text = "Bestand zu Datum"
        Me.chkBestandZuDatum.UseVisualStyleBackColor = True
        '
        'radioEkArt_abgewertet
        '
        Me.radioEkArt_abgewertet.AutoSize = True
        Me.radioEkArt_abgewertet.Location = New System.Drawing.Point(67, 66)
        Me.radioEkArt_abgewertet.Name = "radioEkArt_abgewertet"
        Me.radioEkArt_abgewertet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radioEkArt_abgewertet.Size = New System.Drawing.Size(95, 17)
        Me.radioEkArt_abgewertet.EvrovanRadionButtonValue = 3
        Me.radioEkArt_abgewertet.TabIndex = 223
        Me.radioEkArt_abgewertet.TabStop = True
        Me.radioEkArt_abgewertet.Text = "EK abgewertet"
        Me.radioEkArt_abgewertet.UseVisualStyleBackColor = True
        '
        'radioEkArt_günstig
        '
        Me.radioEkArt_günstig.AutoSize = True
        Me.radioEkArt_günstig.Location = New System.Drawing.Point(30, 43)
        Me.radioEkArt_günstig.Name = "radioEkArt_günstig"
        Me.radioEkArt_günstig.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radioEkArt_günstig.Size = New System.Drawing.Size(132, 17)
        Me.radioEkArt_günstig.EvrovanRadionButtonValue = 2
        Me.radioEkArt_günstig.TabIndex = 222
        Me.radioEkArt_günstig.TabStop = True
        Me.radioEkArt_günstig.Text = "EK günstigster Einkauf"
        Me.radioEkArt_günstig.UseVisualStyleBackColor = True
        '
        'radioEkArt_Artikel
        '
        Me.radioEkArt_Artikel.AutoSize = True
        Me.radioEkArt_Artikel.Location = New System.Drawing.Point(91, 20)
        Me.radioEkArt_Artikel.Name = "radioEkArt_Artikel"
        Me.radioEkArt_Artikel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radioEkArt_Artikel.Size = New System.Drawing.Size(71, 17)
        Me.radioEkArt_Artikel.EvrovanRadionButtonValue = 1
        Me.radioEkArt_Artikel.TabIndex = 221
        Me.radioEkArt_Artikel.TabStop = True
        Me.radioEkArt_Artikel.Text = "Artikel EK"
        Me.radioEkArt_Artikel.UseVisualStyleBackColor = True
        '
        'Reihenfolge
        '
        Me.Reihenfolge.Controls.Add(Me.FormVorlage)
        Me.Reihenfolge.Controls.Add(Me.SortierenNach)
        Me.Reihenfolge.Controls.Add(Me.Reihe_Aufsteigen)
        Me.Reihenfolge.Controls.Add(Me.Reihe_Absteigend)
        Me.Reihenfolge.Location = New System.Drawing.Point(360, 84)
        Me.Reihenfolge.Name = "Reihenfolge"
        Me.Reihenfolge.Size = New System.Drawing.Size(279, 94)
        Me.Reihenfolge.EvrovanScalingEnabled = True
        Me.Reihenfolge.TabIndex = 304
        Me.Reihenfolge.TabStop = False
        Me.Reihenfolge.Text = "Vorlage / Sortierung"
        '
        'FormVorlage
        '
        Me.FormVorlage.FormattingEnabled = True
        Me.FormVorlage.Location = New System.Drawing.Point(8, 19)
        Me.FormVorlage.Name = "FormVorlage"
        Me.FormVorlage.Size = New System.Drawing.Size(232, 21)
        Me.FormVorlage.evrovanDatenpfad = Nothing
        Me.FormVorlage.evrovanFormNummer = 0
        Me.FormVorlage.evrovanLokalerPfad = Nothing
        Me.FormVorlage.evrovanVorlageNr = 1
        Me.FormVorlage.TabIndex = 302
        '
        'SortierenNach
        '
        Me.SortierenNach.FormattingEnabled = True
        Me.SortierenNach.Location = New System.Drawing.Point(8, 46)
        Me.SortierenNach.Name = "SortierenNach"
        Me.SortierenNach.Size = New System.Drawing.Size(232, 21)
        Me.SortierenNach.TabIndex = 303
        '
        'Reihe_Aufsteigen
        '
        Me.Reihe_Aufsteigen.Location = New System.Drawing.Point(6, 73)
        Me.Reihe_Aufsteigen.Name = "Reihe_Aufsteigen"
        Me.Reihe_Aufsteigen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Reihe_Aufsteigen.Size = New System.Drawing.Size(99, 17)
        Me.Reihe_Aufsteigen.EvrovanRadionButtonValue = 1
        Me.Reihe_Aufsteigen.TabIndex = 0
        Me.Reihe_Aufsteigen.TabStop = True
        Me.Reihe_Aufsteigen.Text = "aufsteigend"
        Me.Reihe_Aufsteigen.UseVisualStyleBackColor = True
        '
        'Reihe_Absteigend
        '
        Me.Reihe_Absteigend.Location = New System.Drawing.Point(135, 73)
        Me.Reihe_Absteigend.Name = "Reihe_Absteigend"
        Me.Reihe_Absteigend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Reihe_Absteigend.Size = New System.Drawing.Size(88, 17)
        Me.Reihe_Absteigend.EvrovanRadionButtonValue = 2
        Me.Reihe_Absteigend.TabIndex = 1
        Me.Reihe_Absteigend.TabStop = True
        Me.Reihe_Absteigend.Text = "absteigend"
        Me.Reihe_Absteigend.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(495, 210)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 300
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(360, 210)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 290
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'grpListenArt
        '
        Me.grpListenArt.Controls.Add(Me.EvrovanRadioButton7)
        Me.grpListenArt.Controls.Add(Me.EvrovanRadioButton6)
        Me.grpListenArt.Controls.Add(Me.radioWareneigang)
        Me.grpListenArt.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpListenArt.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpListenArt.Controls.Add(Me.radioListeBestand)
        Me.grpListenArt.Location = New System.Drawing.Point(112, 6)
        Me.grpListenArt.Name = "grpListenArt"
        Me.grpListenArt.Size = New System.Drawing.Size(527, 72)
        Me.grpListenArt.EvrovanScalingEnabled = True
        Me.grpListenArt.TabIndex = 0
        Me.grpListenArt.TabStop = False
        Me.grpListenArt.Text = "Listenauswahl"
        '
        'EvrovanRadioButton7
        '
        Me.EvrovanRadioButton7.Location = New System.Drawing.Point(23, 46)
        Me.EvrovanRadioButton7.Name = "EvrovanRadioButton7"
        Me.EvrovanRadioButton7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton7.Size = New System.Drawing.Size(139, 17)
        Me.EvrovanRadioButton7.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton7.TabIndex = 240
        Me.EvrovanRadioButton7.TabStop = True
        Me.EvrovanRadioButton7.Text = "Mindestbestand"
        Me.EvrovanRadioButton7.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton6
        '
        Me.EvrovanRadioButton6.Location = New System.Drawing.Point(227, 23)
        Me.EvrovanRadioButton6.Name = "EvrovanRadioButton6"
        Me.EvrovanRadioButton6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton6.Size = New System.Drawing.Size(104, 17)
        Me.EvrovanRadioButton6.EvrovanRadionButtonValue = 5
        Me.EvrovanRadioButton6.TabIndex = 260
        Me.EvrovanRadioButton6.TabStop = True
        Me.EvrovanRadioButton6.Text = "Barcode"
        Me.EvrovanRadioButton6.UseVisualStyleBackColor = True
        '
        'radioWareneigang
        '
        Me.radioWareneigang.Location = New System.Drawing.Point(190, 46)
        Me.radioWareneigang.Name = "radioWareneigang"
        Me.radioWareneigang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radioWareneigang.Size = New System.Drawing.Size(141, 17)
        Me.radioWareneigang.EvrovanRadionButtonValue = 4
        Me.radioWareneigang.TabIndex = 250
        Me.radioWareneigang.TabStop = True
        Me.radioWareneigang.Text = "Lagerbewegung"
        Me.radioWareneigang.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(331, 46)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(118, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 7
        Me.EvrovanRadioButton4.TabIndex = 280
        Me.EvrovanRadioButton4.TabStop = True
        Me.EvrovanRadioButton4.Text = "Ladenhüter"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(334, 23)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(115, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 6
        Me.EvrovanRadioButton3.TabIndex = 270
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "Top Artikel"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'radioListeBestand
        '
        Me.radioListeBestand.Location = New System.Drawing.Point(33, 23)
        Me.radioListeBestand.Name = "radioListeBestand"
        Me.radioListeBestand.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radioListeBestand.Size = New System.Drawing.Size(129, 17)
        Me.radioListeBestand.EvrovanRadionButtonValue = 1
        Me.radioListeBestand.TabIndex = 220
        Me.radioListeBestand.TabStop = True
        Me.radioListeBestand.Text = "Lagerbestand"
        Me.radioListeBestand.UseVisualStyleBackColor = True
        '
        'tabInventur
        '
        Me.tabInventur.Controls.Add(Me.grpBestand)
        Me.tabInventur.Controls.Add(Me.btn_Inventur_Drucken)
        Me.tabInventur.Controls.Add(Me.btn_Inventur_Vorschau)
        Me.tabInventur.Controls.Add(Me.grpDatenquelle)
        Me.tabInventur.Controls.Add(Me.grpListenauswahl)
        Me.tabInventur.Location = New System.Drawing.Point(4, 22)
        Me.tabInventur.Name = "tabInventur"
        Me.tabInventur.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInventur.Size = New System.Drawing.Size(730, 251)
        Me.tabInventur.TabIndex = 2
        Me.tabInventur.Text = "Inventur"
        Me.tabInventur.UseVisualStyleBackColor = True
        '
        'grpBestand
        '
        Me.grpBestand.Controls.Add(Me.btnBestandErfassen)
        Me.grpBestand.Location = New System.Drawing.Point(441, 24)
        Me.grpBestand.Name = "grpBestand"
        Me.grpBestand.Size = New System.Drawing.Size(200, 160)
        Me.grpBestand.EvrovanScalingEnabled = True
        Me.grpBestand.TabIndex = 380
        Me.grpBestand.TabStop = False
        Me.grpBestand.Text = "Lagerbestand"
        '
        'btnBestandErfassen
        '
        Me.btnBestandErfassen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBestandErfassen.Location = New System.Drawing.Point(54, 71)
        Me.btnBestandErfassen.Name = "btnBestandErfassen"
        Me.btnBestandErfassen.Size = New System.Drawing.Size(105, 32)
        Me.btnBestandErfassen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnBestandErfassen.EvrovanClickOnEnter = False
        Me.btnBestandErfassen.EvrovanImageKey = Nothing
        Me.btnBestandErfassen.TabIndex = 390
        Me.btnBestandErfassen.Text = "Erfassen"
        Me.btnBestandErfassen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBestandErfassen.UseVisualStyleBackColor = True
        '
        'btn_Inventur_Drucken
        '
        Me.btn_Inventur_Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Inventur_Drucken.Image = CType(resources.GetObject("btn_Inventur_Drucken.Image"), System.Drawing.Image)
        Me.btn_Inventur_Drucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Inventur_Drucken.Location = New System.Drawing.Point(224, 193)
        Me.btn_Inventur_Drucken.Name = "btn_Inventur_Drucken"
        Me.btn_Inventur_Drucken.Size = New System.Drawing.Size(105, 32)
        Me.btn_Inventur_Drucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btn_Inventur_Drucken.EvrovanClickOnEnter = False
        Me.btn_Inventur_Drucken.EvrovanImageKey = "Drucken"
        Me.btn_Inventur_Drucken.TabIndex = 370
        Me.btn_Inventur_Drucken.Text = "&Drucken"
        Me.btn_Inventur_Drucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Inventur_Drucken.UseVisualStyleBackColor = True
        '
        'btn_Inventur_Vorschau
        '
        Me.btn_Inventur_Vorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Inventur_Vorschau.Image = CType(resources.GetObject("btn_Inventur_Vorschau.Image"), System.Drawing.Image)
        Me.btn_Inventur_Vorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Inventur_Vorschau.Location = New System.Drawing.Point(39, 193)
        Me.btn_Inventur_Vorschau.Name = "btn_Inventur_Vorschau"
        Me.btn_Inventur_Vorschau.Size = New System.Drawing.Size(105, 32)
        Me.btn_Inventur_Vorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btn_Inventur_Vorschau.EvrovanClickOnEnter = False
        Me.btn_Inventur_Vorschau.EvrovanImageKey = "Vorschau"
        Me.btn_Inventur_Vorschau.TabIndex = 360
        Me.btn_Inventur_Vorschau.Text = "&Vorschau"
        Me.btn_Inventur_Vorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Inventur_Vorschau.UseVisualStyleBackColor = True
        '
        'grpDatenquelle
        '
        Me.grpDatenquelle.Controls.Add(Me.EvrovanRadioButton10)
        Me.grpDatenquelle.Controls.Add(Me.EvrovanRadioButton11)
        Me.grpDatenquelle.Location = New System.Drawing.Point(39, 24)
        Me.grpDatenquelle.Name = "grpDatenquelle"
        Me.grpDatenquelle.Size = New System.Drawing.Size(377, 74)
        Me.grpDatenquelle.EvrovanScalingEnabled = True
        Me.grpDatenquelle.TabIndex = 309
        Me.grpDatenquelle.TabStop = False
        Me.grpDatenquelle.Text = "Datenquelle wählen"
        '
        'EvrovanRadioButton10
        '
        Me.EvrovanRadioButton10.AutoSize = True
        Me.EvrovanRadioButton10.Location = New System.Drawing.Point(40, 42)
        Me.EvrovanRadioButton10.Name = "EvrovanRadioButton10"
        Me.EvrovanRadioButton10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton10.Size = New System.Drawing.Size(145, 17)
        Me.EvrovanRadioButton10.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton10.TabIndex = 320
        Me.EvrovanRadioButton10.TabStop = True
        Me.EvrovanRadioButton10.Text = "nur Artikel aus dem Lager"
        Me.EvrovanRadioButton10.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton11
        '
        Me.EvrovanRadioButton11.AutoSize = True
        Me.EvrovanRadioButton11.Location = New System.Drawing.Point(30, 19)
        Me.EvrovanRadioButton11.Name = "EvrovanRadioButton11"
        Me.EvrovanRadioButton11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton11.Size = New System.Drawing.Size(155, 17)
        Me.EvrovanRadioButton11.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton11.TabIndex = 310
        Me.EvrovanRadioButton11.TabStop = True
        Me.EvrovanRadioButton11.Text = "alle Artikel aus Artikelstamm"
        Me.EvrovanRadioButton11.UseVisualStyleBackColor = True
        '
        'grpListenauswahl
        '
        Me.grpListenauswahl.Controls.Add(Me.chkOhneBestand)
        Me.grpListenauswahl.Controls.Add(Me.EvrovanRadioButton8)
        Me.grpListenauswahl.Controls.Add(Me.EvrovanRadioButton9)
        Me.grpListenauswahl.Location = New System.Drawing.Point(39, 113)
        Me.grpListenauswahl.Name = "grpListenauswahl"
        Me.grpListenauswahl.Size = New System.Drawing.Size(377, 74)
        Me.grpListenauswahl.EvrovanScalingEnabled = True
        Me.grpListenauswahl.TabIndex = 330
        Me.grpListenauswahl.TabStop = False
        Me.grpListenauswahl.Text = "Listenauswahl"
        '
        'chkOhneBestand
        '
        Me.chkOhneBestand.Location = New System.Drawing.Point(213, 20)
        Me.chkOhneBestand.Name = "chkOhneBestand"
        Me.chkOhneBestand.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkOhneBestand.Size = New System.Drawing.Size(130, 17)
        Me.chkOhneBestand.TabIndex = 351
        Me.chkOhneBestand.Tag = ""
        Me.chkOhneBestand.Text = "Ohne Bestand"
        Me.ToolTip1.SetToolTip(Me.chkOhneBestand, "Auf der Erfassungliste werden keine aktuellen Bestände gedruckt")
        Me.chkOhneBestand.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton8
        '
        Me.EvrovanRadioButton8.AutoSize = True
        Me.EvrovanRadioButton8.Location = New System.Drawing.Point(100, 42)
        Me.EvrovanRadioButton8.Name = "EvrovanRadioButton8"
        Me.EvrovanRadioButton8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton8.Size = New System.Drawing.Size(85, 17)
        Me.EvrovanRadioButton8.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton8.TabIndex = 350
        Me.EvrovanRadioButton8.TabStop = True
        Me.EvrovanRadioButton8.Text = "Differenzliste"
        Me.EvrovanRadioButton8.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton9
        '
        Me.EvrovanRadioButton9.AutoSize = True
        Me.EvrovanRadioButton9.Location = New System.Drawing.Point(90, 19)
        Me.EvrovanRadioButton9.Name = "EvrovanRadioButton9"
        Me.EvrovanRadioButton9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton9.Size = New System.Drawing.Size(95, 17)
        Me.EvrovanRadioButton9.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton9.TabIndex = 340
        Me.EvrovanRadioButton9.TabStop = True
        Me.EvrovanRadioButton9.Text = "Erfassungsliste"
        Me.EvrovanRadioButton9.UseVisualStyleBackColor = True
        '
        'tabSonstiges
        '
        Me.tabSonstiges.Controls.Add(Me.EvrovanButton4)
        Me.tabSonstiges.Location = New System.Drawing.Point(4, 22)
        Me.tabSonstiges.Name = "tabSonstiges"
        Me.tabSonstiges.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSonstiges.Size = New System.Drawing.Size(730, 251)
        Me.tabSonstiges.TabIndex = 3
        Me.tabSonstiges.Text = "Sonstiges"
        Me.tabSonstiges.UseVisualStyleBackColor = True
        '
        'EvrovanButton4
        '
        Me.EvrovanButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EvrovanButton4.Location = New System.Drawing.Point(233, 44)
        Me.EvrovanButton4.Name = "EvrovanButton4"
        Me.EvrovanButton4.Size = New System.Drawing.Size(169, 32)
        Me.EvrovanButton4.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.EvrovanButton4.EvrovanClickOnEnter = False
        Me.EvrovanButton4.EvrovanImageKey = Nothing
        Me.EvrovanButton4.TabIndex = 391
        Me.EvrovanButton4.Text = "Verkauft zurücksetzen"
        Me.EvrovanButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EvrovanButton4.UseVisualStyleBackColor = True
        '
        'tabDrucken
        '
        Me.tabDrucken.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDrucken.Controls.Add(Me.tabEingrenzung)
        Me.tabDrucken.Controls.Add(Me.tabDatenVorschau)
        Me.tabDrucken.Location = New System.Drawing.Point(12, 4)
        Me.tabDrucken.Name = "tabDrucken"
        Me.tabDrucken.SelectedIndex = 0
        Me.tabDrucken.Size = New System.Drawing.Size(742, 364)
        Me.tabDrucken.TabIndex = 211
        '
        'tabEingrenzung
        '
        Me.tabEingrenzung.Controls.Add(Me.grpOptionen)
        Me.tabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.tabEingrenzung.Name = "tabEingrenzung"
        Me.tabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEingrenzung.Size = New System.Drawing.Size(734, 338)
        Me.tabEingrenzung.TabIndex = 0
        Me.tabEingrenzung.Text = "Drucken"
        Me.tabEingrenzung.UseVisualStyleBackColor = True
        '
        'tabDatenVorschau
        '
        Me.tabDatenVorschau.Controls.Add(Me.btnExcel)
        Me.tabDatenVorschau.Controls.Add(Me.grdDruckDaten)
        Me.tabDatenVorschau.Location = New System.Drawing.Point(4, 22)
        Me.tabDatenVorschau.Name = "tabDatenVorschau"
        Me.tabDatenVorschau.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDatenVorschau.Size = New System.Drawing.Size(734, 338)
        Me.tabDatenVorschau.TabIndex = 1
        Me.tabDatenVorschau.Text = "Datenvorschau"
        Me.tabDatenVorschau.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(623, 300)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 32)
        Me.btnExcel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnExcel.EvrovanClickOnEnter = False
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.TabIndex = 21
        Me.btnExcel.Text = "Export"
        Me.btnExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'grdDruckDaten
        '
        Me.grdDruckDaten.AllowUserToAddRows = False
        Me.grdDruckDaten.AllowUserToDeleteRows = False
        Me.grdDruckDaten.AllowUserToResizeRows = False
        Me.grdDruckDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDruckDaten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDruckDaten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdDruckDaten.Location = New System.Drawing.Point(6, 6)
        Me.grdDruckDaten.Name = "grdDruckDaten"
        Me.grdDruckDaten.RowHeadersVisible = False
        Me.grdDruckDaten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDruckDaten.ShowCellToolTips = False
        Me.grdDruckDaten.Size = New System.Drawing.Size(722, 288)
        Me.grdDruckDaten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdDruckDaten.EvrovanDGVEditColumns = Nothing
        Me.grdDruckDaten.EvrovanDGVRegistryKey = ""
        Me.grdDruckDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdDruckDaten.EvrovanDGVStyle = True
        Me.grdDruckDaten.TabIndex = 0
        '
        'Lager_Auswertung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(766, 666)
        Me.Controls.Add(Me.tabDrucken)
        Me.Controls.Add(Me.Tabs)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Lager_Auswertung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.grpOptionen.ResumeLayout(False)
        Me.grpOptionen.PerformLayout()
        Me.Tabs.ResumeLayout(False)
        Me.tabListen.ResumeLayout(False)
        Me.grpEkWahl.ResumeLayout(False)
        Me.grpEkWahl.PerformLayout()
        Me.Reihenfolge.ResumeLayout(False)
        Me.grpListenArt.ResumeLayout(False)
        Me.tabInventur.ResumeLayout(False)
        Me.grpBestand.ResumeLayout(False)
        Me.grpDatenquelle.ResumeLayout(False)
        Me.grpDatenquelle.PerformLayout()
        Me.grpListenauswahl.ResumeLayout(False)
        Me.grpListenauswahl.PerformLayout()
        Me.tabSonstiges.ResumeLayout(False)
        Me.tabDrucken.ResumeLayout(False)
        Me.tabEingrenzung.ResumeLayout(False)
        Me.tabDatenVorschau.ResumeLayout(False)
        CType(Me.grdDruckDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
