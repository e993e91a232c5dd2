<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDRegieÜbergabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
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
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDRegieÜbergabe))
        Me.grpAnlangeAnschrift = New Quatero.Controls.EvrovanGroupBox()
        Me.lblLandPLZOrtAnzeige = New System.Windows.Forms.Label()
        Me.lblPLZOrt = New System.Windows.Forms.Label()
        Me.lblStrasseAnzeige = New System.Windows.Forms.Label()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.lblName2Anzeige = New System.Windows.Forms.Label()
        Me.lblName1Anzeige = New System.Windows.Forms.Label()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.lblNummerAnzeige = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpRechnungsAnschrift = New Quatero.Controls.EvrovanGroupBox()
        Me.lblRechLandPLZOrtAnzeige = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRechStrasseAnzeige = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblRechName2Anzeige = New System.Windows.Forms.Label()
        Me.lblRechName1Anzeige = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblRechNummerAnzeige = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grpArt = New Quatero.Controls.EvrovanGroupBox()
        Me.radWartungsrechnung = New Quatero.Controls.EvrovanRadioButton()
        Me.radWartungsauftrag = New Quatero.Controls.EvrovanRadioButton()
        Me.grpFälligkeiten = New Quatero.Controls.EvrovanGroupBox()
        Me.btnFälligNeuDatumAuswählen = New Quatero.Controls.EvrovanButton()
        Me.txtFälligNeuDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.chkFälligkeitHochsetzen = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblFälligDatumAlt = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.grpVK_KalkulationsArt = New Quatero.Controls.EvrovanGroupBox()
        Me.radZuschlagspreis = New Quatero.Controls.EvrovanRadioButton()
        Me.radListenpreis = New Quatero.Controls.EvrovanRadioButton()
        Me.grpAnlangeAnschrift.SuspendLayout()
        Me.grpRechnungsAnschrift.SuspendLayout()
        Me.grpArt.SuspendLayout()
        Me.grpFälligkeiten.SuspendLayout()
        Me.grpVK_KalkulationsArt.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAnlangeAnschrift
        '
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblLandPLZOrtAnzeige)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblPLZOrt)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblStrasseAnzeige)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblStraße)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblName2Anzeige)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblName1Anzeige)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblName2)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblName1)
        Me.grpAnlangeAnschrift.Controls.Add(Me.lblNummerAnzeige)
        Me.grpAnlangeAnschrift.Controls.Add(Me.Label2)
        Me.grpAnlangeAnschrift.Location = New System.Drawing.Point(12, 12)
        Me.grpAnlangeAnschrift.Name = "grpAnlangeAnschrift"
        Me.grpAnlangeAnschrift.Size = New System.Drawing.Size(331, 147)
        Me.grpAnlangeAnschrift.EvrovanScalingEnabled = True
        Me.grpAnlangeAnschrift.TabIndex = 0
        Me.grpAnlangeAnschrift.TabStop = False
        Me.grpAnlangeAnschrift.Text = "Anlageanschrift"
        '
        'lblLandPLZOrtAnzeige
        '
        Me.lblLandPLZOrtAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLandPLZOrtAnzeige.Location = New System.Drawing.Point(87, 114)
        Me.lblLandPLZOrtAnzeige.Name = "lblLandPLZOrtAnzeige"
        Me.lblLandPLZOrtAnzeige.Size = New System.Drawing.Size(240, 13)
        Me.lblLandPLZOrtAnzeige.TabIndex = 49
        Me.lblLandPLZOrtAnzeige.Text = "[Land PLZ Ort]"
        '
        'lblPLZOrt
        '
        Me.lblPLZOrt.Location = New System.Drawing.Point(9, 114)
        Me.lblPLZOrt.Name = "lblPLZOrt"
        Me.lblPLZOrt.Size = New System.Drawing.Size(69, 13)
        Me.lblPLZOrt.TabIndex = 48
        Me.lblPLZOrt.Text = "PLZ Ort"
        Me.lblPLZOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStrasseAnzeige
        '
        Me.lblStrasseAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStrasseAnzeige.Location = New System.Drawing.Point(87, 91)
        Me.lblStrasseAnzeige.Name = "lblStrasseAnzeige"
        Me.lblStrasseAnzeige.Size = New System.Drawing.Size(240, 13)
        Me.lblStrasseAnzeige.TabIndex = 47
        Me.lblStrasseAnzeige.Text = "[Strasse]"
        '
        'lblStraße
        '
        Me.lblStraße.Location = New System.Drawing.Point(15, 91)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(63, 13)
        Me.lblStraße.TabIndex = 46
        Me.lblStraße.Text = "Straße"
        Me.lblStraße.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName2Anzeige
        '
        Me.lblName2Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName2Anzeige.Location = New System.Drawing.Point(87, 66)
        Me.lblName2Anzeige.Name = "lblName2Anzeige"
        Me.lblName2Anzeige.Size = New System.Drawing.Size(240, 13)
        Me.lblName2Anzeige.TabIndex = 43
        Me.lblName2Anzeige.Text = "[Name2]"
        '
        'lblName1Anzeige
        '
        Me.lblName1Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName1Anzeige.Location = New System.Drawing.Point(87, 43)
        Me.lblName1Anzeige.Name = "lblName1Anzeige"
        Me.lblName1Anzeige.Size = New System.Drawing.Size(240, 13)
        Me.lblName1Anzeige.TabIndex = 42
        Me.lblName1Anzeige.Text = "[Name1]"
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(9, 66)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(69, 13)
        Me.lblName2.TabIndex = 41
        Me.lblName2.Text = "Name 2"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(9, 43)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(69, 13)
        Me.lblName1.TabIndex = 40
        Me.lblName1.Text = "Name 1"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNummerAnzeige
        '
        Me.lblNummerAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNummerAnzeige.Location = New System.Drawing.Point(87, 20)
        Me.lblNummerAnzeige.Name = "lblNummerAnzeige"
        Me.lblNummerAnzeige.Size = New System.Drawing.Size(238, 13)
        Me.lblNummerAnzeige.TabIndex = 36
        Me.lblNummerAnzeige.Text = "[Nummer]"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Nummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpRechnungsAnschrift
        '
        Me.grpRechnungsAnschrift.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRechnungsAnschrift.Controls.Add(Me.lblRechLandPLZOrtAnzeige)
        Me.grpRechnungsAnschrift.Controls.Add(Me.Label3)
        Me.grpRechnungsAnschrift.Controls.Add(Me.lblRechStrasseAnzeige)
        Me.grpRechnungsAnschrift.Controls.Add(Me.Label5)
        Me.grpRechnungsAnschrift.Controls.Add(Me.lblRechName2Anzeige)
        Me.grpRechnungsAnschrift.Controls.Add(Me.lblRechName1Anzeige)
        Me.grpRechnungsAnschrift.Controls.Add(Me.Label10)
        Me.grpRechnungsAnschrift.Controls.Add(Me.Label11)
        Me.grpRechnungsAnschrift.Controls.Add(Me.lblRechNummerAnzeige)
        Me.grpRechnungsAnschrift.Controls.Add(Me.Label13)
        Me.grpRechnungsAnschrift.Location = New System.Drawing.Point(349, 12)
        Me.grpRechnungsAnschrift.Name = "grpRechnungsAnschrift"
        Me.grpRechnungsAnschrift.Size = New System.Drawing.Size(327, 147)
        Me.grpRechnungsAnschrift.EvrovanScalingEnabled = True
        Me.grpRechnungsAnschrift.TabIndex = 1
        Me.grpRechnungsAnschrift.TabStop = False
        Me.grpRechnungsAnschrift.Text = "Rechnungsanschrift"
        '
        'lblRechLandPLZOrtAnzeige
        '
        Me.lblRechLandPLZOrtAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRechLandPLZOrtAnzeige.Location = New System.Drawing.Point(85, 114)
        Me.lblRechLandPLZOrtAnzeige.Name = "lblRechLandPLZOrtAnzeige"
        Me.lblRechLandPLZOrtAnzeige.Size = New System.Drawing.Size(211, 13)
        Me.lblRechLandPLZOrtAnzeige.TabIndex = 61
        Me.lblRechLandPLZOrtAnzeige.Text = "[Land PLZ Ort]"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "PLZ Ort"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRechStrasseAnzeige
        '
        Me.lblRechStrasseAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRechStrasseAnzeige.Location = New System.Drawing.Point(85, 91)
        Me.lblRechStrasseAnzeige.Name = "lblRechStrasseAnzeige"
        Me.lblRechStrasseAnzeige.Size = New System.Drawing.Size(211, 13)
        Me.lblRechStrasseAnzeige.TabIndex = 59
        Me.lblRechStrasseAnzeige.Text = "[Strasse]"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Straße"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRechName2Anzeige
        '
        Me.lblRechName2Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRechName2Anzeige.Location = New System.Drawing.Point(85, 66)
        Me.lblRechName2Anzeige.Name = "lblRechName2Anzeige"
        Me.lblRechName2Anzeige.Size = New System.Drawing.Size(211, 13)
        Me.lblRechName2Anzeige.TabIndex = 55
        Me.lblRechName2Anzeige.Text = "[Name2]"
        '
        'lblRechName1Anzeige
        '
        Me.lblRechName1Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRechName1Anzeige.Location = New System.Drawing.Point(85, 43)
        Me.lblRechName1Anzeige.Name = "lblRechName1Anzeige"
        Me.lblRechName1Anzeige.Size = New System.Drawing.Size(211, 13)
        Me.lblRechName1Anzeige.TabIndex = 54
        Me.lblRechName1Anzeige.Text = "[Name1]"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Name 2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Name 1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRechNummerAnzeige
        '
        Me.lblRechNummerAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRechNummerAnzeige.Location = New System.Drawing.Point(85, 20)
        Me.lblRechNummerAnzeige.Name = "lblRechNummerAnzeige"
        Me.lblRechNummerAnzeige.Size = New System.Drawing.Size(209, 13)
        Me.lblRechNummerAnzeige.TabIndex = 51
        Me.lblRechNummerAnzeige.Text = "[Nummer]"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Nummer"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpArt
        '
        Me.grpArt.Controls.Add(Me.radWartungsrechnung)
        Me.grpArt.Controls.Add(Me.radWartungsauftrag)
        Me.grpArt.Location = New System.Drawing.Point(12, 165)
        Me.grpArt.Name = "grpArt"
        Me.grpArt.Size = New System.Drawing.Size(143, 104)
        Me.grpArt.EvrovanScalingEnabled = True
        Me.grpArt.TabIndex = 2
        Me.grpArt.TabStop = False
        Me.grpArt.Text = "Art"
        '
        'radWartungsrechnung
        '
        Me.radWartungsrechnung.AutoSize = True
        Me.radWartungsrechnung.Location = New System.Drawing.Point(23, 59)
        Me.radWartungsrechnung.Name = "radWartungsrechnung"
        Me.radWartungsrechnung.Size = New System.Drawing.Size(116, 17)
        Me.radWartungsrechnung.EvrovanRadionButtonValue = 2
        Me.radWartungsrechnung.TabIndex = 3
        Me.radWartungsrechnung.TabStop = True
        Me.radWartungsrechnung.Text = "Wartungsrechnung"
        Me.radWartungsrechnung.UseVisualStyleBackColor = True
        '
        'radWartungsauftrag
        '
        Me.radWartungsauftrag.AutoSize = True
        Me.radWartungsauftrag.Location = New System.Drawing.Point(23, 29)
        Me.radWartungsauftrag.Name = "radWartungsauftrag"
        Me.radWartungsauftrag.Size = New System.Drawing.Size(104, 17)
        Me.radWartungsauftrag.EvrovanRadionButtonValue = 1
        Me.radWartungsauftrag.TabIndex = 2
        Me.radWartungsauftrag.TabStop = True
        Me.radWartungsauftrag.Text = "Wartungsauftrag"
        Me.radWartungsauftrag.UseVisualStyleBackColor = True
        '
        'grpFälligkeiten
        '
        Me.grpFälligkeiten.Controls.Add(Me.btnFälligNeuDatumAuswählen)
        Me.grpFälligkeiten.Controls.Add(Me.txtFälligNeuDatum)
        Me.grpFälligkeiten.Controls.Add(Me.chkFälligkeitHochsetzen)
        Me.grpFälligkeiten.Controls.Add(Me.Label17)
        Me.grpFälligkeiten.Controls.Add(Me.lblFälligDatumAlt)
        Me.grpFälligkeiten.Controls.Add(Me.Label14)
        Me.grpFälligkeiten.Location = New System.Drawing.Point(161, 165)
        Me.grpFälligkeiten.Name = "grpFälligkeiten"
        Me.grpFälligkeiten.Size = New System.Drawing.Size(182, 104)
        Me.grpFälligkeiten.EvrovanScalingEnabled = True
        Me.grpFälligkeiten.TabIndex = 3
        Me.grpFälligkeiten.TabStop = False
        Me.grpFälligkeiten.Text = "Fälligkeiten"
        '
        'btnFälligNeuDatumAuswählen
        '
        Me.btnFälligNeuDatumAuswählen.Image = CType(resources.GetObject("btnFälligNeuDatumAuswählen.Image"), System.Drawing.Image)
        Me.btnFälligNeuDatumAuswählen.Location = New System.Drawing.Point(147, 44)
        Me.btnFälligNeuDatumAuswählen.Name = "btnFälligNeuDatumAuswählen"
        Me.btnFälligNeuDatumAuswählen.Size = New System.Drawing.Size(26, 24)
        Me.btnFälligNeuDatumAuswählen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnFälligNeuDatumAuswählen.EvrovanClickOnEnter = False
        Me.btnFälligNeuDatumAuswählen.EvrovanImageKey = "Kalender"
        Me.btnFälligNeuDatumAuswählen.TabIndex = 55
        Me.btnFälligNeuDatumAuswählen.UseVisualStyleBackColor = True
        '
        'txtFälligNeuDatum
        '
        Me.txtFälligNeuDatum.Location = New System.Drawing.Point(46, 46)
        Me.txtFälligNeuDatum.Name = "txtFälligNeuDatum"
        Me.txtFälligNeuDatum.Size = New System.Drawing.Size(97, 20)
        Me.txtFälligNeuDatum.EvrovanDatumEingabe = True
        Me.txtFälligNeuDatum.EvrovanUhrzeitEingabe = True
        Me.txtFälligNeuDatum.TabIndex = 54
        '
        'chkFälligkeitHochsetzen
        '
        Me.chkFälligkeitHochsetzen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFälligkeitHochsetzen.Location = New System.Drawing.Point(9, 74)
        Me.chkFälligkeitHochsetzen.Name = "chkFälligkeitHochsetzen"
        Me.chkFälligkeitHochsetzen.Size = New System.Drawing.Size(99, 24)
        Me.chkFälligkeitHochsetzen.TabIndex = 53
        Me.chkFälligkeitHochsetzen.Text = "hochsetzen"
        Me.chkFälligkeitHochsetzen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFälligkeitHochsetzen.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Neu"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFälligDatumAlt
        '
        Me.lblFälligDatumAlt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFälligDatumAlt.Location = New System.Drawing.Point(46, 24)
        Me.lblFälligDatumAlt.Name = "lblFälligDatumAlt"
        Me.lblFälligDatumAlt.Size = New System.Drawing.Size(130, 13)
        Me.lblFälligDatumAlt.TabIndex = 50
        Me.lblFälligDatumAlt.Text = "[FälligDatumAlt]"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Alt"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(488, 281)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(91, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(585, 281)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(91, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 5
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'grpVK_KalkulationsArt
        '
        Me.grpVK_KalkulationsArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpVK_KalkulationsArt.Controls.Add(Me.radZuschlagspreis)
        Me.grpVK_KalkulationsArt.Controls.Add(Me.radListenpreis)
        Me.grpVK_KalkulationsArt.Location = New System.Drawing.Point(349, 165)
        Me.grpVK_KalkulationsArt.Name = "grpVK_KalkulationsArt"
        Me.grpVK_KalkulationsArt.Size = New System.Drawing.Size(327, 104)
        Me.grpVK_KalkulationsArt.EvrovanScalingEnabled = True
        Me.grpVK_KalkulationsArt.TabIndex = 6
        Me.grpVK_KalkulationsArt.TabStop = False
        Me.grpVK_KalkulationsArt.Text = "Verkaufspreise"
        '
        'radZuschlagspreis
        '
        Me.radZuschlagspreis.AutoSize = True
        Me.radZuschlagspreis.Location = New System.Drawing.Point(29, 52)
        Me.radZuschlagspreis.Name = "radZuschlagspreis"
        Me.radZuschlagspreis.Size = New System.Drawing.Size(96, 17)
        Me.radZuschlagspreis.EvrovanRadionButtonValue = 2
        Me.radZuschlagspreis.TabIndex = 1
        Me.radZuschlagspreis.TabStop = True
        Me.radZuschlagspreis.Text = "Zuschlagspreis"
        Me.radZuschlagspreis.UseVisualStyleBackColor = True
        '
        'radListenpreis
        '
        Me.radListenpreis.AutoSize = True
        Me.radListenpreis.Location = New System.Drawing.Point(29, 22)
        Me.radListenpreis.Name = "radListenpreis"
        Me.radListenpreis.Size = New System.Drawing.Size(75, 17)
        Me.radListenpreis.EvrovanRadionButtonValue = 1
        Me.radListenpreis.TabIndex = 0
        Me.radListenpreis.TabStop = True
        Me.radListenpreis.Text = "Listenpreis"
        Me.radListenpreis.UseVisualStyleBackColor = True
        '
        'KDRegieÜbergabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 316)
        Me.Controls.Add(Me.grpVK_KalkulationsArt)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpFälligkeiten)
        Me.Controls.Add(Me.grpArt)
        Me.Controls.Add(Me.grpRechnungsAnschrift)
        Me.Controls.Add(Me.grpAnlangeAnschrift)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KDRegieÜbergabe"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Wartungsauftrag/Rechnung an Regie übergeben"
        Me.grpAnlangeAnschrift.ResumeLayout(False)
        Me.grpRechnungsAnschrift.ResumeLayout(False)
        Me.grpArt.ResumeLayout(False)
        Me.grpArt.PerformLayout()
        Me.grpFälligkeiten.ResumeLayout(False)
        Me.grpFälligkeiten.PerformLayout()
        Me.grpVK_KalkulationsArt.ResumeLayout(False)
        Me.grpVK_KalkulationsArt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAnlangeAnschrift As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpRechnungsAnschrift As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblNummerAnzeige As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblName2Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblName1Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblStrasseAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblStraße As System.Windows.Forms.Label
    Friend WithEvents lblLandPLZOrtAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblPLZOrt As System.Windows.Forms.Label
    Friend WithEvents lblRechLandPLZOrtAnzeige As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRechStrasseAnzeige As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblRechName2Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblRechName1Anzeige As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblRechNummerAnzeige As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpArt As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpFälligkeiten As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblFälligDatumAlt As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkFälligkeitHochsetzen As System.Windows.Forms.CheckBox
    Friend WithEvents grpVK_KalkulationsArt As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents radZuschlagspreis As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radListenpreis As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radWartungsrechnung As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radWartungsauftrag As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents btnFälligNeuDatumAuswählen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtFälligNeuDatum As Quatero.Controls.ctlDatumEingabe
End Class
