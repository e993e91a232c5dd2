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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.ctlErfassungsDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpErfassungsDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpErfassungsDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbBearbeiter = New Quatero.Controls.EvrovanComboBox()
        Me.cmbErfasser = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.ctlWiedervorlageDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpWiedervorlageBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpWiedervorlageVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(123, 242)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 0
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(12, 242)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 1
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(303, 242)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = "Drucken"
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.ctlWiedervorlageDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.dtpWiedervorlageVon)
        Me.EvrovanGroupBox1.Controls.Add(Me.dtpWiedervorlageBis)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.ctlErfassungsDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.dtpErfassungsDatumVon)
        Me.EvrovanGroupBox1.Controls.Add(Me.dtpErfassungsDatumBis)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label13)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbBearbeiter)
        Me.EvrovanGroupBox1.Controls.Add(Me.cmbErfasser)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(396, 224)
        Me.EvrovanGroupBox1.TabIndex = 3
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Eingrenzung"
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
        Me.dtpErfassungsDatumBis.Value = New Date(2011, 12, 7, 0, 0, 0, 0)
        Me.dtpErfassungsDatumBis.ValueChangedCallback = Nothing
        '
        'dtpErfassungsDatumVon
        '
        Me.dtpErfassungsDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpErfassungsDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpErfassungsDatumVon.Location = New System.Drawing.Point(110, 53)
        Me.dtpErfassungsDatumVon.Name = "dtpErfassungsDatumVon"
        Me.dtpErfassungsDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpErfassungsDatumVon.TabIndex = 56
        Me.dtpErfassungsDatumVon.Value = New Date(2011, 12, 7, 0, 0, 0, 0)
        Me.dtpErfassungsDatumVon.ValueChangedCallback = Nothing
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
        'cmbBearbeiter
        '
        Me.cmbBearbeiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBearbeiter.FormattingEnabled = True
        Me.cmbBearbeiter.Location = New System.Drawing.Point(110, 182)
        Me.cmbBearbeiter.Name = "cmbBearbeiter"
        Me.cmbBearbeiter.Size = New System.Drawing.Size(264, 21)
        Me.cmbBearbeiter.TabIndex = 5
        '
        'cmbErfasser
        '
        Me.cmbErfasser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErfasser.FormattingEnabled = True
        Me.cmbErfasser.Location = New System.Drawing.Point(111, 151)
        Me.cmbErfasser.Name = "cmbErfasser"
        Me.cmbErfasser.Size = New System.Drawing.Size(263, 21)
        Me.cmbErfasser.TabIndex = 4
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(28, 91)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 3
        Me.EvrovanLabel4.Text = "Wiedervorlage"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(17, 29)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(88, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 2
        Me.EvrovanLabel3.Text = "Erfassungsdatum"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(49, 185)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(55, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 1
        Me.EvrovanLabel2.Text = "Bearbeiter"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(60, 154)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(45, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Erfasser"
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
        Me.dtpWiedervorlageBis.Value = New Date(2011, 12, 7, 0, 0, 0, 0)
        Me.dtpWiedervorlageBis.ValueChangedCallback = Nothing
        '
        'dtpWiedervorlageVon
        '
        Me.dtpWiedervorlageVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpWiedervorlageVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWiedervorlageVon.Location = New System.Drawing.Point(110, 115)
        Me.dtpWiedervorlageVon.Name = "dtpWiedervorlageVon"
        Me.dtpWiedervorlageVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpWiedervorlageVon.TabIndex = 61
        Me.dtpWiedervorlageVon.Value = New Date(2011, 12, 7, 0, 0, 0, 0)
        Me.dtpWiedervorlageVon.ValueChangedCallback = Nothing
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
        'AdrNotizenDruckEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 283)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.btnDrucken)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrNotizenDruckEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Tagesliste drucken"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbBearbeiter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbErfasser As Quatero.Controls.EvrovanComboBox
    Friend WithEvents ctlErfassungsDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpErfassungsDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpErfassungsDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ctlWiedervorlageDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpWiedervorlageBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpWiedervorlageVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
