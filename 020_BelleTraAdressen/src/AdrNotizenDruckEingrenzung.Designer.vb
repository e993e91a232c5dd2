<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrNotizenDruckEingrenzung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrNotizenDruckEingrenzung))
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.BelletraGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxBearbeiter = New Quatero.Controls.EvrovanTextBox()
        Me.ctlWiedervorlageDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpWiedervorlageBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpWiedervorlageVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ctlErfassungsDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpErfassungsDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpErfassungsDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BelletraLabel4 = New Quatero.Controls.EvrovanLabel()
        Me.BelletraLabel3 = New Quatero.Controls.EvrovanLabel()
        Me.BelletraLabel2 = New Quatero.Controls.EvrovanLabel()
        Me.BelletraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.BackColor = System.Drawing.Color.White
        Me.btnDrucken.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDrucken.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnDrucken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDrucken.ForeColor = System.Drawing.Color.Black
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(123, 242)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.TabIndex = 0
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextColor = System.Drawing.Color.Black
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = False
        Me.btnDrucken.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnDrucken.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnDrucken.Belletra_BorderRadius = 0
        Me.btnDrucken.Belletra_BorderSize = 1
        Me.btnDrucken.Belletra_UseCustomFlatDesign = False
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.BackColor = System.Drawing.Color.White
        Me.btnVorschau.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnVorschau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnVorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVorschau.ForeColor = System.Drawing.Color.Black
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(12, 242)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.TabIndex = 1
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextColor = System.Drawing.Color.Black
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = False
        Me.btnVorschau.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnVorschau.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnVorschau.Belletra_BorderRadius = 0
        Me.btnVorschau.Belletra_BorderSize = 1
        Me.btnVorschau.Belletra_UseCustomFlatDesign = False
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAbbrechen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(303, 242)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 30)
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextColor = System.Drawing.Color.Black
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        Me.btnAbbrechen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAbbrechen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Belletra_BorderRadius = 0
        Me.btnAbbrechen.Belletra_BorderSize = 1
        Me.btnAbbrechen.Belletra_UseCustomFlatDesign = False
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = "Drucken"
        '
        'BelletraGroupBox1
        '
        Me.BelletraGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraGroupBox1.Controls.Add(Me.tbxBearbeiter)
        Me.BelletraGroupBox1.Controls.Add(Me.ctlWiedervorlageDatum)
        Me.BelletraGroupBox1.Controls.Add(Me.dtpWiedervorlageVon)
        Me.BelletraGroupBox1.Controls.Add(Me.dtpWiedervorlageBis)
        Me.BelletraGroupBox1.Controls.Add(Me.Label1)
        Me.BelletraGroupBox1.Controls.Add(Me.ctlErfassungsDatum)
        Me.BelletraGroupBox1.Controls.Add(Me.dtpErfassungsDatumVon)
        Me.BelletraGroupBox1.Controls.Add(Me.dtpErfassungsDatumBis)
        Me.BelletraGroupBox1.Controls.Add(Me.Label13)
        Me.BelletraGroupBox1.Controls.Add(Me.BelletraLabel4)
        Me.BelletraGroupBox1.Controls.Add(Me.BelletraLabel3)
        Me.BelletraGroupBox1.Controls.Add(Me.BelletraLabel2)
        Me.BelletraGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.BelletraGroupBox1.Name = "BelletraGroupBox1"
        Me.BelletraGroupBox1.Size = New System.Drawing.Size(396, 224)
        Me.BelletraGroupBox1.TabIndex = 3
        Me.BelletraGroupBox1.TabStop = False
        Me.BelletraGroupBox1.Text = "Eingrenzung"
        Me.BelletraGroupBox1.EvrovanScalingEnabled = True
        '
        'tbxBearbeiter
        '
        Me.tbxBearbeiter.Location = New System.Drawing.Point(110, 141)
        Me.tbxBearbeiter.Name = "tbxBearbeiter"
        Me.tbxBearbeiter.Size = New System.Drawing.Size(121, 20)
        Me.tbxBearbeiter.TabIndex = 65
        Me.tbxBearbeiter.EvrovanDataBoundProzentBox = False
        Me.tbxBearbeiter.EvrovanFormatEnabled = False
        Me.tbxBearbeiter.EvrovanFormatString = "#,##0.00"
        Me.tbxBearbeiter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxBearbeiter.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBearbeiter.EvrovanOnFocusTextSelected = False
        Me.tbxBearbeiter.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBearbeiter.EvrovanProzentText = "0,00000"
        Me.tbxBearbeiter.EvrovanSetDefaultValue = True
        Me.tbxBearbeiter.EvrovanWinContextMenuEnabled = True
        '
        'ctlWiedervorlageDatum
        '
        Me.ctlWiedervorlageDatum.CtlEingrenzDtpBis = Me.dtpWiedervorlageBis
        Me.ctlWiedervorlageDatum.CtlEingrenzDtpVon = Me.dtpWiedervorlageVon
        Me.ctlWiedervorlageDatum.FormattingEnabled = True
        Me.ctlWiedervorlageDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlWiedervorlageDatum.Location = New System.Drawing.Point(110, 88)
        Me.ctlWiedervorlageDatum.Name = "ctlWiedervorlageDatum"
        Me.ctlWiedervorlageDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlWiedervorlageDatum.TabIndex = 64
        '
        'dtpWiedervorlageBis
        '
        Me.dtpWiedervorlageBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpWiedervorlageBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWiedervorlageBis.Location = New System.Drawing.Point(253, 115)
        Me.dtpWiedervorlageBis.Name = "dtpWiedervorlageBis"
        Me.dtpWiedervorlageBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpWiedervorlageBis.TabIndex = 62
        Me.dtpWiedervorlageBis.Value = New Date(2022, 11, 21, 0, 0, 0, 0)
        Me.dtpWiedervorlageBis.ValueChangedCallback = Nothing
        Me.dtpWiedervorlageBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        '
        'dtpWiedervorlageVon
        '
        Me.dtpWiedervorlageVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpWiedervorlageVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWiedervorlageVon.Location = New System.Drawing.Point(110, 115)
        Me.dtpWiedervorlageVon.Name = "dtpWiedervorlageVon"
        Me.dtpWiedervorlageVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpWiedervorlageVon.TabIndex = 61
        Me.dtpWiedervorlageVon.Value = New Date(2022, 11, 21, 0, 0, 0, 0)
        Me.dtpWiedervorlageVon.ValueChangedCallback = Nothing
        Me.dtpWiedervorlageVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(237, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "-"
        '
        'ctlErfassungsDatum
        '
        Me.ctlErfassungsDatum.CtlEingrenzDtpBis = Me.dtpErfassungsDatumBis
        Me.ctlErfassungsDatum.CtlEingrenzDtpVon = Me.dtpErfassungsDatumVon
        Me.ctlErfassungsDatum.FormattingEnabled = True
        Me.ctlErfassungsDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlErfassungsDatum.Location = New System.Drawing.Point(110, 26)
        Me.ctlErfassungsDatum.Name = "ctlErfassungsDatum"
        Me.ctlErfassungsDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlErfassungsDatum.TabIndex = 60
        '
        'dtpErfassungsDatumBis
        '
        Me.dtpErfassungsDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpErfassungsDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpErfassungsDatumBis.Location = New System.Drawing.Point(253, 53)
        Me.dtpErfassungsDatumBis.Name = "dtpErfassungsDatumBis"
        Me.dtpErfassungsDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpErfassungsDatumBis.TabIndex = 57
        Me.dtpErfassungsDatumBis.Value = New Date(2022, 11, 21, 0, 0, 0, 0)
        Me.dtpErfassungsDatumBis.ValueChangedCallback = Nothing
        Me.dtpErfassungsDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        '
        'dtpErfassungsDatumVon
        '
        Me.dtpErfassungsDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpErfassungsDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpErfassungsDatumVon.Location = New System.Drawing.Point(110, 53)
        Me.dtpErfassungsDatumVon.Name = "dtpErfassungsDatumVon"
        Me.dtpErfassungsDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpErfassungsDatumVon.TabIndex = 56
        Me.dtpErfassungsDatumVon.Value = New Date(2022, 11, 21, 0, 0, 0, 0)
        Me.dtpErfassungsDatumVon.ValueChangedCallback = Nothing
        Me.dtpErfassungsDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(237, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "-"
        '
        'BelletraLabel4
        '
        Me.BelletraLabel4.AutoSize = True
        Me.BelletraLabel4.Location = New System.Drawing.Point(28, 91)
        Me.BelletraLabel4.Name = "BelletraLabel4"
        Me.BelletraLabel4.Size = New System.Drawing.Size(76, 13)
        Me.BelletraLabel4.TabIndex = 3
        Me.BelletraLabel4.Text = "Wiedervorlage"
        Me.BelletraLabel4.EvrovanWährungAnzeigen = False
        '
        'BelletraLabel3
        '
        Me.BelletraLabel3.AutoSize = True
        Me.BelletraLabel3.Location = New System.Drawing.Point(17, 29)
        Me.BelletraLabel3.Name = "BelletraLabel3"
        Me.BelletraLabel3.Size = New System.Drawing.Size(88, 13)
        Me.BelletraLabel3.TabIndex = 2
        Me.BelletraLabel3.Text = "Erfassungsdatum"
        Me.BelletraLabel3.EvrovanWährungAnzeigen = False
        '
        'BelletraLabel2
        '
        Me.BelletraLabel2.AutoSize = True
        Me.BelletraLabel2.Location = New System.Drawing.Point(49, 141)
        Me.BelletraLabel2.Name = "BelletraLabel2"
        Me.BelletraLabel2.Size = New System.Drawing.Size(55, 13)
        Me.BelletraLabel2.TabIndex = 1
        Me.BelletraLabel2.Text = "Bearbeiter"
        Me.BelletraLabel2.EvrovanWährungAnzeigen = False
        '
        'AdrNotizenDruckEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 283)
        Me.Controls.Add(Me.BelletraGroupBox1)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.btnDrucken)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrNotizenDruckEingrenzung"
        Me.Text = "Tagesliste drucken"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.BelletraGroupBox1.ResumeLayout(False)
        Me.BelletraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents BelletraGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents BelletraLabel4 As Quatero.Controls.EvrovanLabel
    Friend WithEvents BelletraLabel3 As Quatero.Controls.EvrovanLabel
    Friend WithEvents BelletraLabel2 As Quatero.Controls.EvrovanLabel
    Friend WithEvents ctlErfassungsDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpErfassungsDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpErfassungsDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As Label
    Friend WithEvents ctlWiedervorlageDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpWiedervorlageBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpWiedervorlageVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents tbxBearbeiter As Quatero.Controls.EvrovanTextBox
End Class
