<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_ImportAusDB
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_ImportAusDB))
        Me.cbxDatenbank = New Quatero.Controls.EvrovanComboBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.chkAlleHKZ = New System.Windows.Forms.CheckBox
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.tbxAufschlag = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.btnStart = New Quatero.Controls.EvrovanButton
        Me.tbxFortschritt = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel
        Me.cbxSqlServer = New Quatero.Controls.EvrovanComboBox
        Me.cbxInstanz = New Quatero.Controls.EvrovanComboBox
        Me.btnDbEinlesen = New Quatero.Controls.EvrovanButton
        Me.chkTrusted = New System.Windows.Forms.CheckBox
        Me.tbxBenutzer = New Quatero.Controls.EvrovanTextBox
        Me.tbxPasswort = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.chkTCPIP = New System.Windows.Forms.CheckBox
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.cbxHKZ = New Quatero.Controls.EvrovanMCComboBox
        Me.cbxHKZAusnahme = New Quatero.Controls.EvrovanMCComboBox
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.chkMitLager = New System.Windows.Forms.CheckBox
        Me.chkGleicherServer = New System.Windows.Forms.CheckBox
        Me.chkOhneMeldung = New System.Windows.Forms.CheckBox
        Me.tbxConnectString = New Quatero.Controls.EvrovanTextBox
        Me.chkAllesLöschen = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxDatenbank
        '
        Me.cbxDatenbank.FormattingEnabled = True
        Me.cbxDatenbank.Location = New System.Drawing.Point(253, 67)
        Me.cbxDatenbank.Name = "cbxDatenbank"
        Me.cbxDatenbank.Size = New System.Drawing.Size(121, 21)
        Me.cbxDatenbank.TabIndex = 0
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(119, 70)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(128, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "2. Datenbank wählen"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(56, 97)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(191, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "3. Händler aus Datenbank wählen "
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAlleHKZ
        '
        Me.chkAlleHKZ.Location = New System.Drawing.Point(380, 97)
        Me.chkAlleHKZ.Name = "chkAlleHKZ"
        Me.chkAlleHKZ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAlleHKZ.Size = New System.Drawing.Size(132, 17)
        Me.chkAlleHKZ.TabIndex = 4
        Me.chkAlleHKZ.Text = "Alle Händler"
        Me.ToolTip1.SetToolTip(Me.chkAlleHKZ, "Es werden alle Händler der anderen Datenbank übernommen. Die vorhandenen Händler " & _
                "werden zuvor in der aktuellen Datenbank gelöscht")
        Me.chkAlleHKZ.UseVisualStyleBackColor = True
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(6, 121)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(244, 21)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 6
        Me.EvrovanLabel3.Text = "4. Optional:  Händler nicht aktualisieren"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxAufschlag
        '
        Me.tbxAufschlag.Location = New System.Drawing.Point(251, 19)
        Me.tbxAufschlag.Name = "tbxAufschlag"
        Me.tbxAufschlag.Size = New System.Drawing.Size(121, 20)
        Me.tbxAufschlag.EvrovanDataBoundProzentBox = False
        Me.tbxAufschlag.EvrovanFormatEnabled = True
        Me.tbxAufschlag.EvrovanFormatString = "#,##0.00"
        Me.tbxAufschlag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAufschlag.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAufschlag.EvrovanOnFocusTextSelected = False
        Me.tbxAufschlag.EvrovanProzentAusgabeAktivieren = True
        Me.tbxAufschlag.EvrovanProzentText = "0,00000"
        Me.tbxAufschlag.EvrovanSetDefaultValue = True
        Me.tbxAufschlag.EvrovanWinContextMenuEnabled = True
        Me.tbxAufschlag.TabIndex = 7
        Me.tbxAufschlag.Text = "0,00"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(1, 18)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(244, 21)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 8
        Me.EvrovanLabel4.Text = "5. Optional:  Aufschlag auf EK in %"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnStart
        '
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.Location = New System.Drawing.Point(402, 406)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(145, 32)
        Me.btnStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnStart.EvrovanClickOnEnter = False
        Me.btnStart.EvrovanImageKey = "Abgleich"
        Me.btnStart.TabIndex = 9
        Me.btnStart.Text = "Importieren starten"
        Me.btnStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'tbxFortschritt
        '
        Me.tbxFortschritt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxFortschritt.Location = New System.Drawing.Point(4, 462)
        Me.tbxFortschritt.Name = "tbxFortschritt"
        Me.tbxFortschritt.Size = New System.Drawing.Size(556, 21)
        Me.tbxFortschritt.EvrovanWährungAnzeigen = False
        Me.tbxFortschritt.TabIndex = 10
        Me.tbxFortschritt.Text = "Fortschritt anzeigen"
        Me.tbxFortschritt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(62, 27)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(188, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 12
        Me.EvrovanLabel5.Text = "1. SQL Server und Instanz wählen"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxSqlServer
        '
        Me.cbxSqlServer.FormattingEnabled = True
        Me.cbxSqlServer.Location = New System.Drawing.Point(253, 24)
        Me.cbxSqlServer.Name = "cbxSqlServer"
        Me.cbxSqlServer.Size = New System.Drawing.Size(121, 21)
        Me.cbxSqlServer.TabIndex = 11
        '
        'cbxInstanz
        '
        Me.cbxInstanz.FormattingEnabled = True
        Me.cbxInstanz.Location = New System.Drawing.Point(391, 24)
        Me.cbxInstanz.Name = "cbxInstanz"
        Me.cbxInstanz.Size = New System.Drawing.Size(121, 21)
        Me.cbxInstanz.TabIndex = 13
        '
        'btnDbEinlesen
        '
        Me.btnDbEinlesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDbEinlesen.Location = New System.Drawing.Point(251, 19)
        Me.btnDbEinlesen.Name = "btnDbEinlesen"
        Me.btnDbEinlesen.Size = New System.Drawing.Size(123, 32)
        Me.btnDbEinlesen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDbEinlesen.EvrovanClickOnEnter = False
        Me.btnDbEinlesen.EvrovanImageKey = Nothing
        Me.btnDbEinlesen.TabIndex = 14
        Me.btnDbEinlesen.Text = "Datenbanken einlesen"
        Me.btnDbEinlesen.UseVisualStyleBackColor = True
        '
        'chkTrusted
        '
        Me.chkTrusted.Location = New System.Drawing.Point(231, 51)
        Me.chkTrusted.Name = "chkTrusted"
        Me.chkTrusted.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTrusted.Size = New System.Drawing.Size(143, 17)
        Me.chkTrusted.TabIndex = 15
        Me.chkTrusted.Text = "Trusted Connection"
        Me.chkTrusted.UseVisualStyleBackColor = True
        '
        'tbxBenutzer
        '
        Me.tbxBenutzer.Location = New System.Drawing.Point(253, 74)
        Me.tbxBenutzer.Name = "tbxBenutzer"
        Me.tbxBenutzer.Size = New System.Drawing.Size(259, 20)
        Me.tbxBenutzer.EvrovanDataBoundProzentBox = False
        Me.tbxBenutzer.EvrovanFormatEnabled = False
        Me.tbxBenutzer.EvrovanFormatString = "#,##0.00"
        Me.tbxBenutzer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxBenutzer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBenutzer.EvrovanOnFocusTextSelected = False
        Me.tbxBenutzer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBenutzer.EvrovanProzentText = "0,00000"
        Me.tbxBenutzer.EvrovanSetDefaultValue = True
        Me.tbxBenutzer.EvrovanWinContextMenuEnabled = True
        Me.tbxBenutzer.TabIndex = 16
        '
        'tbxPasswort
        '
        Me.tbxPasswort.Location = New System.Drawing.Point(253, 100)
        Me.tbxPasswort.Name = "tbxPasswort"
        Me.tbxPasswort.Size = New System.Drawing.Size(259, 20)
        Me.tbxPasswort.EvrovanDataBoundProzentBox = False
        Me.tbxPasswort.EvrovanFormatEnabled = False
        Me.tbxPasswort.EvrovanFormatString = "#,##0.00"
        Me.tbxPasswort.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPasswort.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPasswort.EvrovanOnFocusTextSelected = False
        Me.tbxPasswort.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPasswort.EvrovanProzentText = "0,00000"
        Me.tbxPasswort.EvrovanSetDefaultValue = True
        Me.tbxPasswort.EvrovanWinContextMenuEnabled = True
        Me.tbxPasswort.TabIndex = 17
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(179, 77)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(68, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 18
        Me.EvrovanLabel6.Text = "Benutzer"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(179, 103)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(69, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 19
        Me.EvrovanLabel7.Text = "Passwort"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkTCPIP)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxSqlServer)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxInstanz)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPasswort)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkTrusted)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxBenutzer)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(531, 133)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 20
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "SQL Server wählen"
        '
        'chkTCPIP
        '
        Me.chkTCPIP.Location = New System.Drawing.Point(380, 51)
        Me.chkTCPIP.Name = "chkTCPIP"
        Me.chkTCPIP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTCPIP.Size = New System.Drawing.Size(132, 17)
        Me.chkTCPIP.TabIndex = 20
        Me.chkTCPIP.Text = "TCP/IP Protokoll"
        Me.chkTCPIP.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.chkAllesLöschen)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxHKZ)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxHKZAusnahme)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxDatenbank)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox2.Controls.Add(Me.btnDbEinlesen)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox2.Controls.Add(Me.chkAlleHKZ)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 151)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(531, 155)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 21
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Datenbank und Händler wählen"
        '
        'cbxHKZ
        '
        Me.cbxHKZ.AccessibleDescription = "cbxHKZAusnahme"
        Me.cbxHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ.BindedControl = Nothing
        Me.cbxHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Normale
        Me.cbxHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ.ColumnNum = 4
        Me.cbxHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbxHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ.DisplayMember = "Text"
        Me.cbxHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxHKZ.DropDownWidth = 400
        Me.cbxHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ.GridLineHorizontal = False
        Me.cbxHKZ.GridLineVertical = False
        Me.cbxHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cbxHKZ.Location = New System.Drawing.Point(253, 94)
        Me.cbxHKZ.ManagingFastMouseMoving = True
        Me.cbxHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ.Name = "cbxHKZ"
        Me.cbxHKZ.SelectedItem = Nothing
        Me.cbxHKZ.SelectedValue = Nothing
        Me.cbxHKZ.Size = New System.Drawing.Size(121, 21)
        Me.cbxHKZ.TabIndex = 16
        '
        'cbxHKZAusnahme
        '
        Me.cbxHKZAusnahme.AccessibleDescription = "cbxHKZAusnahme"
        Me.cbxHKZAusnahme.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZAusnahme.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZAusnahme.BindedControl = Nothing
        Me.cbxHKZAusnahme.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Normale
        Me.cbxHKZAusnahme.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZAusnahme.ColumnNum = 4
        Me.cbxHKZAusnahme.ColumnWidth = "120; 40;100;120"
        Me.cbxHKZAusnahme.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZAusnahme.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZAusnahme.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZAusnahme.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZAusnahme.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZAusnahme.DisplayMember = "Text"
        Me.cbxHKZAusnahme.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZAusnahme.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZAusnahme.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZAusnahme.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbxHKZAusnahme.DropDownWidth = 400
        Me.cbxHKZAusnahme.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZAusnahme.GridLineHorizontal = False
        Me.cbxHKZAusnahme.GridLineVertical = False
        Me.cbxHKZAusnahme.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.cbxHKZAusnahme.Location = New System.Drawing.Point(253, 121)
        Me.cbxHKZAusnahme.ManagingFastMouseMoving = True
        Me.cbxHKZAusnahme.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZAusnahme.Name = "cbxHKZAusnahme"
        Me.cbxHKZAusnahme.SelectedItem = Nothing
        Me.cbxHKZAusnahme.SelectedValue = Nothing
        Me.cbxHKZAusnahme.Size = New System.Drawing.Size(121, 21)
        Me.cbxHKZAusnahme.TabIndex = 15
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox3.Controls.Add(Me.chkMitLager)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxAufschlag)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(12, 313)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(535, 79)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 22
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Preisgestaltung / Optionen"
        '
        'chkMitLager
        '
        Me.chkMitLager.Location = New System.Drawing.Point(134, 42)
        Me.chkMitLager.Name = "chkMitLager"
        Me.chkMitLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMitLager.Size = New System.Drawing.Size(236, 17)
        Me.chkMitLager.TabIndex = 10
        Me.chkMitLager.Text = "Lagerdaten auch importieren"
        Me.chkMitLager.UseVisualStyleBackColor = True
        '
        'chkGleicherServer
        '
        Me.chkGleicherServer.AutoSize = True
        Me.chkGleicherServer.Location = New System.Drawing.Point(146, 401)
        Me.chkGleicherServer.Name = "chkGleicherServer"
        Me.chkGleicherServer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGleicherServer.Size = New System.Drawing.Size(240, 17)
        Me.chkGleicherServer.TabIndex = 9
        Me.chkGleicherServer.Text = "Datenbanken liegen auf dem gleichen Server"
        Me.chkGleicherServer.UseVisualStyleBackColor = True
        '
        'chkOhneMeldung
        '
        Me.chkOhneMeldung.AutoSize = True
        Me.chkOhneMeldung.Location = New System.Drawing.Point(241, 423)
        Me.chkOhneMeldung.Name = "chkOhneMeldung"
        Me.chkOhneMeldung.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkOhneMeldung.Size = New System.Drawing.Size(145, 17)
        Me.chkOhneMeldung.TabIndex = 23
        Me.chkOhneMeldung.Text = "Meldungen unterdrücken"
        Me.chkOhneMeldung.UseVisualStyleBackColor = True
        '
        'tbxConnectString
        '
        Me.tbxConnectString.BackColor = System.Drawing.Color.Red
        Me.tbxConnectString.Location = New System.Drawing.Point(265, 136)
        Me.tbxConnectString.Name = "tbxConnectString"
        Me.tbxConnectString.Size = New System.Drawing.Size(259, 20)
        Me.tbxConnectString.EvrovanDataBoundProzentBox = False
        Me.tbxConnectString.EvrovanFormatEnabled = False
        Me.tbxConnectString.EvrovanFormatString = "#,##0.00"
        Me.tbxConnectString.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxConnectString.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxConnectString.EvrovanOnFocusTextSelected = False
        Me.tbxConnectString.EvrovanProzentAusgabeAktivieren = False
        Me.tbxConnectString.EvrovanProzentText = "0,00000"
        Me.tbxConnectString.EvrovanSetDefaultValue = True
        Me.tbxConnectString.EvrovanWinContextMenuEnabled = True
        Me.tbxConnectString.TabIndex = 21
        Me.tbxConnectString.Visible = False
        '
        'chkAllesLöschen
        '
        Me.chkAllesLöschen.Location = New System.Drawing.Point(391, 124)
        Me.chkAllesLöschen.Name = "chkAllesLöschen"
        Me.chkAllesLöschen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAllesLöschen.Size = New System.Drawing.Size(121, 17)
        Me.chkAllesLöschen.TabIndex = 17
        Me.chkAllesLöschen.Text = "Komplett löschen"
        Me.ToolTip1.SetToolTip(Me.chkAllesLöschen, "Setzen Sie diese Option, um alle lokalen Händler / Artikel zu löschen. Nur der Hä" & _
                "ndler, den Sie unter Punkt 4 angeben haben wird nicht gelöscht.")
        Me.chkAllesLöschen.UseVisualStyleBackColor = True
        Me.chkAllesLöschen.Visible = False
        '
        'Artikel_ImportAusDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(564, 486)
        Me.Controls.Add(Me.tbxConnectString)
        Me.Controls.Add(Me.chkOhneMeldung)
        Me.Controls.Add(Me.chkGleicherServer)
        Me.Controls.Add(Me.EvrovanGroupBox3)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.tbxFortschritt)
        Me.Controls.Add(Me.btnStart)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Artikel_ImportAusDB"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -44
        Me.Text = "Datenimport aus SQL Datenbank"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbxDatenbank As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkAlleHKZ As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxAufschlag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnStart As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxFortschritt As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents cbxSqlServer As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbxInstanz As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnDbEinlesen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkTrusted As System.Windows.Forms.CheckBox
    Friend WithEvents tbxBenutzer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPasswort As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents cbxHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbxHKZAusnahme As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents chkGleicherServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkTCPIP As System.Windows.Forms.CheckBox
    Friend WithEvents chkOhneMeldung As System.Windows.Forms.CheckBox
    Friend WithEvents tbxConnectString As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkMitLager As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllesLöschen As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
