<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfVelbefenEinstellungen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.gbProjektdatenabgleich = New System.Windows.Forms.GroupBox()
        Me.cbVergleichJahr = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.NUDJahreVergleich = New System.Windows.Forms.NumericUpDown()
        Me.slblVergleichL2 = New Quatero.Controls.evrovanLabel()
        Me.slblVergleichL1 = New Quatero.Controls.evrovanLabel()
        Me.btnKDPruefen = New Quatero.Controls.EvrovanButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.AutmExpTageUPDWN = New System.Windows.Forms.NumericUpDown()
        Me.AutomatischerImport = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.gbVelbefenProjekt = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox17 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox16 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox13 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox14 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox15 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox12 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox11 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox10 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.AutomExportProjekt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.gbVelbefenRegie = New Quatero.Controls.EvrovanGroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox7 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox8 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.AutomatischerExport = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.txtRegSchluessel = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtKdN = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.cbVelbefenAktiv = New System.Windows.Forms.CheckBox()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.gbProjektdatenabgleich.SuspendLayout()
        CType(Me.NUDJahreVergleich, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutmExpTageUPDWN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVelbefenProjekt.SuspendLayout()
        Me.gbVelbefenRegie.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbVelbefenAktiv)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.gbProjektdatenabgleich)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnKDPruefen)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label19)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label18)
        Me.EvrovanGroupBox1.Controls.Add(Me.AutmExpTageUPDWN)
        Me.EvrovanGroupBox1.Controls.Add(Me.AutomatischerImport)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label17)
        Me.EvrovanGroupBox1.Controls.Add(Me.gbVelbefenProjekt)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.AutomExportProjekt)
        Me.EvrovanGroupBox1.Controls.Add(Me.gbVelbefenRegie)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.AutomatischerExport)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtRegSchluessel)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtKdN)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(673, 461)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Velbefen"
        '
        'gbProjektdatenabgleich
        '
        Me.gbProjektdatenabgleich.Controls.Add(Me.cbVergleichJahr)
        Me.gbProjektdatenabgleich.Controls.Add(Me.NUDJahreVergleich)
        Me.gbProjektdatenabgleich.Controls.Add(Me.slblVergleichL2)
        Me.gbProjektdatenabgleich.Controls.Add(Me.slblVergleichL1)
        Me.gbProjektdatenabgleich.Location = New System.Drawing.Point(6, 393)
        Me.gbProjektdatenabgleich.Name = "gbProjektdatenabgleich"
        Me.gbProjektdatenabgleich.Size = New System.Drawing.Size(661, 54)
        Me.gbProjektdatenabgleich.TabIndex = 16
        Me.gbProjektdatenabgleich.TabStop = False
        Me.gbProjektdatenabgleich.Text = "Projektabgleich"
        '
        'cbVergleichJahr
        '
        Me.cbVergleichJahr.AutoSize = True
        Me.cbVergleichJahr.Checked = True
        Me.cbVergleichJahr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbVergleichJahr.Location = New System.Drawing.Point(34, 24)
        Me.cbVergleichJahr.Name = "cbVergleichJahr"
        Me.cbVergleichJahr.Size = New System.Drawing.Size(15, 14)
        Me.cbVergleichJahr.TabIndex = 18
        Me.cbVergleichJahr.Tag = "VelbefenEnabled"
        Me.cbVergleichJahr.UseVisualStyleBackColor = True
        Me.cbVergleichJahr.VorgabeDefaultValue = "True"
        Me.cbVergleichJahr.VorgabeInfoText = Nothing
        Me.cbVergleichJahr.VorgabeKey = "AnzVergleichJahrAktiv"
        Me.cbVergleichJahr.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.ZeitErfEXT
        Me.cbVergleichJahr.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'NUDJahreVergleich
        '
        Me.NUDJahreVergleich.Location = New System.Drawing.Point(253, 22)
        Me.NUDJahreVergleich.Name = "NUDJahreVergleich"
        Me.NUDJahreVergleich.Size = New System.Drawing.Size(59, 20)
        Me.NUDJahreVergleich.TabIndex = 17
        Me.NUDJahreVergleich.Tag = "VelbefenEnabled"
        '
        'slblVergleichL2
        '
        Me.slblVergleichL2.Location = New System.Drawing.Point(318, 24)
        Me.slblVergleichL2.Name = "slblVergleichL2"
        Me.slblVergleichL2.Size = New System.Drawing.Size(317, 13)
        Me.slblVergleichL2.EvrovanWährungAnzeigen = False
        Me.slblVergleichL2.TabIndex = 16
        Me.slblVergleichL2.Tag = "ZeitErfVorgabenMain"
        Me.slblVergleichL2.Text = "Jahre laden."
        '
        'slblVergleichL1
        '
        Me.slblVergleichL1.Location = New System.Drawing.Point(55, 24)
        Me.slblVergleichL1.Name = "slblVergleichL1"
        Me.slblVergleichL1.Size = New System.Drawing.Size(192, 13)
        Me.slblVergleichL1.EvrovanWährungAnzeigen = False
        Me.slblVergleichL1.TabIndex = 15
        Me.slblVergleichL1.Tag = "ZeitErfVorgabenMain"
        Me.slblVergleichL1.Text = "Buchungen der letzten"
        Me.slblVergleichL1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnKDPruefen
        '
        Me.btnKDPruefen.Location = New System.Drawing.Point(484, 36)
        Me.btnKDPruefen.Name = "btnKDPruefen"
        Me.btnKDPruefen.Size = New System.Drawing.Size(99, 46)
        Me.btnKDPruefen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKDPruefen.EvrovanClickOnEnter = False
        Me.btnKDPruefen.EvrovanImageKey = Nothing
        Me.btnKDPruefen.TabIndex = 15
        Me.btnKDPruefen.Tag = "VelbefenEnabled"
        Me.btnKDPruefen.Text = "Kundendaten prüfen"
        Me.btnKDPruefen.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(309, 157)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(225, 15)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Tage sind, nicht automatisch exportieren"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(15, 157)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(238, 15)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Regievorgänge oder Projekte die älter als "
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AutmExpTageUPDWN
        '
        Me.AutmExpTageUPDWN.Location = New System.Drawing.Point(259, 155)
        Me.AutmExpTageUPDWN.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.AutmExpTageUPDWN.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutmExpTageUPDWN.Name = "AutmExpTageUPDWN"
        Me.AutmExpTageUPDWN.Size = New System.Drawing.Size(44, 20)
        Me.AutmExpTageUPDWN.TabIndex = 12
        Me.AutmExpTageUPDWN.Tag = "VelbefenEnabled"
        Me.AutmExpTageUPDWN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AutmExpTageUPDWN.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'AutomatischerImport
        '
        Me.AutomatischerImport.AutoSize = True
        Me.AutomatischerImport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AutomatischerImport.Location = New System.Drawing.Point(259, 134)
        Me.AutomatischerImport.Name = "AutomatischerImport"
        Me.AutomatischerImport.Size = New System.Drawing.Size(15, 14)
        Me.AutomatischerImport.TabIndex = 11
        Me.AutomatischerImport.Tag = "VelbefenEnabled"
        Me.AutomatischerImport.UseVisualStyleBackColor = True
        Me.AutomatischerImport.VorgabeDefaultValue = "0"
        Me.AutomatischerImport.VorgabeInfoText = Nothing
        Me.AutomatischerImport.VorgabeKey = "automatischerZFImport"
        Me.AutomatischerImport.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.ZeitErfEXT
        Me.AutomatischerImport.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(247, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Automatischer Import von Zeiterfassungsdaten"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbVelbefenProjekt
        '
        Me.gbVelbefenProjekt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label16)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox17)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label15)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox16)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label12)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox13)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label13)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox14)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label14)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox15)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label11)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox12)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label10)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox11)
        Me.gbVelbefenProjekt.Controls.Add(Me.Label1)
        Me.gbVelbefenProjekt.Controls.Add(Me.VorgabeCheckBox10)
        Me.gbVelbefenProjekt.Location = New System.Drawing.Point(6, 287)
        Me.gbVelbefenProjekt.Name = "gbVelbefenProjekt"
        Me.gbVelbefenProjekt.Size = New System.Drawing.Size(661, 100)
        Me.gbVelbefenProjekt.TabIndex = 9
        Me.gbVelbefenProjekt.TabStop = False
        Me.gbVelbefenProjekt.Text = "Filter für Projektdateien"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(324, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(155, 13)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Gutschrift"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox17
        '
        Me.VorgabeCheckBox17.AutoSize = True
        Me.VorgabeCheckBox17.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox17.Location = New System.Drawing.Point(485, 45)
        Me.VorgabeCheckBox17.Name = "VorgabeCheckBox17"
        Me.VorgabeCheckBox17.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox17.TabIndex = 23
        Me.VorgabeCheckBox17.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox17.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox17.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox17.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox17.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox17.VorgabeKey = "ZeitErfAutmExpProGutschrift"
        Me.VorgabeCheckBox17.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox17.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(324, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(155, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Schlussrechnung"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox16
        '
        Me.VorgabeCheckBox16.AutoSize = True
        Me.VorgabeCheckBox16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox16.Location = New System.Drawing.Point(485, 24)
        Me.VorgabeCheckBox16.Name = "VorgabeCheckBox16"
        Me.VorgabeCheckBox16.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox16.TabIndex = 21
        Me.VorgabeCheckBox16.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox16.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox16.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox16.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox16.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox16.VorgabeKey = "ZeitErfAutmExpProSchlussrech"
        Me.VorgabeCheckBox16.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox16.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(149, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(148, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Abschlags-Rechnung"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox13
        '
        Me.VorgabeCheckBox13.AutoSize = True
        Me.VorgabeCheckBox13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox13.Location = New System.Drawing.Point(303, 66)
        Me.VorgabeCheckBox13.Name = "VorgabeCheckBox13"
        Me.VorgabeCheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox13.TabIndex = 19
        Me.VorgabeCheckBox13.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox13.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox13.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox13.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox13.VorgabeKey = "ZeitErfAutmExpProAbschRech"
        Me.VorgabeCheckBox13.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox13.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(149, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Lieferschein"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox14
        '
        Me.VorgabeCheckBox14.AutoSize = True
        Me.VorgabeCheckBox14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox14.Location = New System.Drawing.Point(303, 45)
        Me.VorgabeCheckBox14.Name = "VorgabeCheckBox14"
        Me.VorgabeCheckBox14.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox14.TabIndex = 17
        Me.VorgabeCheckBox14.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox14.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox14.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox14.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox14.VorgabeKey = "ZeitErfAutmExpProLiefersch"
        Me.VorgabeCheckBox14.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox14.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(149, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(148, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Auftrag"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox15
        '
        Me.VorgabeCheckBox15.AutoSize = True
        Me.VorgabeCheckBox15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox15.Location = New System.Drawing.Point(303, 24)
        Me.VorgabeCheckBox15.Name = "VorgabeCheckBox15"
        Me.VorgabeCheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox15.TabIndex = 15
        Me.VorgabeCheckBox15.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox15.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox15.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox15.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox15.VorgabeKey = "ZeitErfAutmExpProAuftrag"
        Me.VorgabeCheckBox15.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox15.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Materialbedarfsliste"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox12
        '
        Me.VorgabeCheckBox12.AutoSize = True
        Me.VorgabeCheckBox12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox12.Location = New System.Drawing.Point(128, 66)
        Me.VorgabeCheckBox12.Name = "VorgabeCheckBox12"
        Me.VorgabeCheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox12.TabIndex = 13
        Me.VorgabeCheckBox12.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox12.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox12.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox12.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox12.VorgabeKey = "ZeitErfAutmExpProMaterialBedList"
        Me.VorgabeCheckBox12.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox12.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Angebot"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox11
        '
        Me.VorgabeCheckBox11.AutoSize = True
        Me.VorgabeCheckBox11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox11.Location = New System.Drawing.Point(128, 45)
        Me.VorgabeCheckBox11.Name = "VorgabeCheckBox11"
        Me.VorgabeCheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox11.TabIndex = 11
        Me.VorgabeCheckBox11.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox11.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox11.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox11.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox11.VorgabeKey = "ZeitErfAutmExpProAngebot"
        Me.VorgabeCheckBox11.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox11.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Blankett"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox10
        '
        Me.VorgabeCheckBox10.AutoSize = True
        Me.VorgabeCheckBox10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox10.Location = New System.Drawing.Point(128, 24)
        Me.VorgabeCheckBox10.Name = "VorgabeCheckBox10"
        Me.VorgabeCheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox10.TabIndex = 9
        Me.VorgabeCheckBox10.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox10.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox10.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox10.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox10.VorgabeKey = "ZeitErfAutmExpProBlankett"
        Me.VorgabeCheckBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox10.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(15, 88)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(238, 23)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 8
        Me.EvrovanLabel4.Text = "Automatischer Export von Projekten"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AutomExportProjekt
        '
        Me.AutomExportProjekt.AutoSize = True
        Me.AutomExportProjekt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AutomExportProjekt.Location = New System.Drawing.Point(259, 88)
        Me.AutomExportProjekt.Name = "AutomExportProjekt"
        Me.AutomExportProjekt.Size = New System.Drawing.Size(15, 14)
        Me.AutomExportProjekt.TabIndex = 7
        Me.AutomExportProjekt.Tag = "VelbefenEnabled"
        Me.AutomExportProjekt.UseVisualStyleBackColor = True
        Me.AutomExportProjekt.VorgabeDefaultValue = "0"
        Me.AutomExportProjekt.VorgabeInfoText = Nothing
        Me.AutomExportProjekt.VorgabeKey = "automatischerProjektExport"
        Me.AutomExportProjekt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.ZeitErfEXT
        Me.AutomExportProjekt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'gbVelbefenRegie
        '
        Me.gbVelbefenRegie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVelbefenRegie.Controls.Add(Me.Label9)
        Me.gbVelbefenRegie.Controls.Add(Me.Label8)
        Me.gbVelbefenRegie.Controls.Add(Me.Label7)
        Me.gbVelbefenRegie.Controls.Add(Me.Label6)
        Me.gbVelbefenRegie.Controls.Add(Me.Label5)
        Me.gbVelbefenRegie.Controls.Add(Me.Label4)
        Me.gbVelbefenRegie.Controls.Add(Me.Label3)
        Me.gbVelbefenRegie.Controls.Add(Me.Label2)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox7)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox8)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox4)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox5)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox6)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox3)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox2)
        Me.gbVelbefenRegie.Controls.Add(Me.VorgabeCheckBox1)
        Me.gbVelbefenRegie.Location = New System.Drawing.Point(6, 181)
        Me.gbVelbefenRegie.Name = "gbVelbefenRegie"
        Me.gbVelbefenRegie.Size = New System.Drawing.Size(661, 100)
        Me.gbVelbefenRegie.EvrovanScalingEnabled = True
        Me.gbVelbefenRegie.TabIndex = 6
        Me.gbVelbefenRegie.TabStop = False
        Me.gbVelbefenRegie.Text = "Filter für Regiedateien"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(324, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Wartungsrechnung"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(324, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Wartungsauftrag"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(149, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Arbeitsauftrag"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(149, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Gutschrift"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(149, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Sammelrechnung"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Lieferschein"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Regierechnung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Angebot"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.AutoSize = True
        Me.VorgabeCheckBox7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(485, 45)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox7.TabIndex = 7
        Me.VorgabeCheckBox7.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox7.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox7.VorgabeKey = "ZeitErfAutmExp7"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.AutoSize = True
        Me.VorgabeCheckBox8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(485, 24)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox8.TabIndex = 6
        Me.VorgabeCheckBox8.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox8.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox8.VorgabeKey = "ZeitErfAutmExp6"
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(303, 66)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 5
        Me.VorgabeCheckBox4.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox4.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox4.VorgabeKey = "ZeitErfAutmExp5"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(303, 45)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 4
        Me.VorgabeCheckBox5.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox5.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox5.VorgabeKey = "ZeitErfAutmExp4"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(303, 25)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 3
        Me.VorgabeCheckBox6.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox6.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox6.VorgabeKey = "ZeitErfAutmExp3"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(128, 66)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 2
        Me.VorgabeCheckBox3.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "ZeitErfAutmExp2"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(128, 45)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 1
        Me.VorgabeCheckBox2.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "ZeitErfAutmExp1"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(128, 25)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 0
        Me.VorgabeCheckBox1.Tag = "VelbefenEnabled"
        Me.VorgabeCheckBox1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "ZeitErfAutmExp0"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Main
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(15, 111)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(238, 23)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 5
        Me.EvrovanLabel3.Text = "Automatischer Export von Regievorgängen"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AutomatischerExport
        '
        Me.AutomatischerExport.AutoSize = True
        Me.AutomatischerExport.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AutomatischerExport.Location = New System.Drawing.Point(259, 111)
        Me.AutomatischerExport.Name = "AutomatischerExport"
        Me.AutomatischerExport.Size = New System.Drawing.Size(15, 14)
        Me.AutomatischerExport.TabIndex = 4
        Me.AutomatischerExport.Tag = "VelbefenEnabled"
        Me.AutomatischerExport.UseVisualStyleBackColor = True
        Me.AutomatischerExport.VorgabeDefaultValue = "0"
        Me.AutomatischerExport.VorgabeInfoText = Nothing
        Me.AutomatischerExport.VorgabeKey = "automatischerRegieExport"
        Me.AutomatischerExport.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.ZeitErfEXT
        Me.AutomatischerExport.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtRegSchluessel
        '
        Me.txtRegSchluessel.Location = New System.Drawing.Point(259, 62)
        Me.txtRegSchluessel.Name = "txtRegSchluessel"
        Me.txtRegSchluessel.Size = New System.Drawing.Size(219, 20)
        Me.txtRegSchluessel.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtRegSchluessel.TabIndex = 3
        Me.txtRegSchluessel.Tag = "VelbefenEnabled"
        Me.txtRegSchluessel.VorgabeDefaultValue = "0"
        Me.txtRegSchluessel.VorgabeInfoText = Nothing
        Me.txtRegSchluessel.VorgabeKey = "VelbefenRegSchluessel"
        Me.txtRegSchluessel.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.ZeitErfEXT
        Me.txtRegSchluessel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtKdN
        '
        Me.txtKdN.Location = New System.Drawing.Point(259, 36)
        Me.txtKdN.Name = "txtKdN"
        Me.txtKdN.Size = New System.Drawing.Size(219, 20)
        Me.txtKdN.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtKdN.TabIndex = 2
        Me.txtKdN.Tag = "VelbefenEnabled"
        Me.txtKdN.VorgabeDefaultValue = "0"
        Me.txtKdN.VorgabeInfoText = Nothing
        Me.txtKdN.VorgabeKey = "VelbefenKdN"
        Me.txtKdN.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.ZeitErfEXT
        Me.txtKdN.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(66, 65)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(187, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 1
        Me.EvrovanLabel2.Text = "Registrierungsschlüssel"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(81, 40)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(172, 17)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Kundennummer"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(6, 16)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(247, 17)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 17
        Me.EvrovanLabel5.Text = "Velbefen aktiv"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbVelbefenAktiv
        '
        Me.cbVelbefenAktiv.AutoSize = True
        Me.cbVelbefenAktiv.Location = New System.Drawing.Point(259, 16)
        Me.cbVelbefenAktiv.Name = "cbVelbefenAktiv"
        Me.cbVelbefenAktiv.Size = New System.Drawing.Size(15, 14)
        Me.cbVelbefenAktiv.TabIndex = 18
        Me.cbVelbefenAktiv.UseVisualStyleBackColor = True
        '
        'ZeitErfVelbefenEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(697, 485)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "ZeitErfVelbefenEinstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Quatero - Velbefen"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.gbProjektdatenabgleich.ResumeLayout(False)
        Me.gbProjektdatenabgleich.PerformLayout()
        CType(Me.NUDJahreVergleich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutmExpTageUPDWN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVelbefenProjekt.ResumeLayout(False)
        Me.gbVelbefenProjekt.PerformLayout()
        Me.gbVelbefenRegie.ResumeLayout(False)
        Me.gbVelbefenRegie.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtRegSchluessel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtKdN As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents AutomatischerExport As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents gbVelbefenRegie As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox7 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox8 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents AutomExportProjekt As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents gbVelbefenProjekt As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox17 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox16 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox13 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox14 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox15 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox12 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox11 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox10 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents AutomatischerImport As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents AutmExpTageUPDWN As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnKDPruefen As Quatero.Controls.EvrovanButton
    Friend WithEvents gbProjektdatenabgleich As System.Windows.Forms.GroupBox
    Friend WithEvents cbVergleichJahr As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents NUDJahreVergleich As System.Windows.Forms.NumericUpDown
    Friend WithEvents slblVergleichL2 As Quatero.Controls.evrovanLabel
    Friend WithEvents slblVergleichL1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cbVelbefenAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
End Class
