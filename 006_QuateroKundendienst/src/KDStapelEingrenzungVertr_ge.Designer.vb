<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelEingrenzungVerträge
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ctlEingAbschlussDatum = New Quatero.Controls.ctlEingrenzDatumVonBis
        Me.dtpAbschlussDatumBis = New Quatero.Controls.EvrovanDateTimePicker
        Me.dtpAbschlussDatumVon = New Quatero.Controls.EvrovanDateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ctlEingEndeDatum = New Quatero.Controls.ctlEingrenzDatumVonBis
        Me.dtpEndeDatumBis = New Quatero.Controls.EvrovanDateTimePicker
        Me.dtpEndeDatumVon = New Quatero.Controls.EvrovanDateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbVertragsBezeichnung = New Quatero.Controls.EvrovanComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 29)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Vertrags- bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlEingAbschlussDatum
        '
        Me.ctlEingAbschlussDatum.CtlEingrenzDtpBis = Me.dtpAbschlussDatumBis
        Me.ctlEingAbschlussDatum.CtlEingrenzDtpVon = Me.dtpAbschlussDatumVon
        Me.ctlEingAbschlussDatum.FormattingEnabled = True
        Me.ctlEingAbschlussDatum.Items.AddRange(New Object() {"Eingrenzung", "Bis Heute", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Letzte Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingAbschlussDatum.Location = New System.Drawing.Point(103, 54)
        Me.ctlEingAbschlussDatum.Name = "ctlEingAbschlussDatum"
        Me.ctlEingAbschlussDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingAbschlussDatum.TabIndex = 51
        '
        'dtpAbschlussDatumBis
        '
        Me.dtpAbschlussDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAbschlussDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAbschlussDatumBis.Location = New System.Drawing.Point(246, 81)
        Me.dtpAbschlussDatumBis.Name = "dtpAbschlussDatumBis"
        Me.dtpAbschlussDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpAbschlussDatumBis.TabIndex = 53
        Me.dtpAbschlussDatumBis.Value = New Date(2013, 8, 8, 0, 0, 0, 0)
        Me.dtpAbschlussDatumBis.ValueChangedCallback = Nothing
        '
        'dtpAbschlussDatumVon
        '
        Me.dtpAbschlussDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAbschlussDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAbschlussDatumVon.Location = New System.Drawing.Point(103, 81)
        Me.dtpAbschlussDatumVon.Name = "dtpAbschlussDatumVon"
        Me.dtpAbschlussDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpAbschlussDatumVon.TabIndex = 52
        Me.dtpAbschlussDatumVon.Value = New Date(2013, 8, 8, 0, 0, 0, 0)
        Me.dtpAbschlussDatumVon.ValueChangedCallback = Nothing
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(230, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "-"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Abschlussdatum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlEingEndeDatum
        '
        Me.ctlEingEndeDatum.CtlEingrenzDtpBis = Me.dtpEndeDatumBis
        Me.ctlEingEndeDatum.CtlEingrenzDtpVon = Me.dtpEndeDatumVon
        Me.ctlEingEndeDatum.FormattingEnabled = True
        Me.ctlEingEndeDatum.Items.AddRange(New Object() {"Eingrenzung", "Bis Heute", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Letzte Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingEndeDatum.Location = New System.Drawing.Point(103, 118)
        Me.ctlEingEndeDatum.Name = "ctlEingEndeDatum"
        Me.ctlEingEndeDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingEndeDatum.TabIndex = 56
        '
        'dtpEndeDatumBis
        '
        Me.dtpEndeDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpEndeDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndeDatumBis.Location = New System.Drawing.Point(246, 145)
        Me.dtpEndeDatumBis.Name = "dtpEndeDatumBis"
        Me.dtpEndeDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpEndeDatumBis.TabIndex = 58
        Me.dtpEndeDatumBis.Value = New Date(2013, 8, 8, 0, 0, 0, 0)
        Me.dtpEndeDatumBis.ValueChangedCallback = Nothing
        '
        'dtpEndeDatumVon
        '
        Me.dtpEndeDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpEndeDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndeDatumVon.Location = New System.Drawing.Point(103, 145)
        Me.dtpEndeDatumVon.Name = "dtpEndeDatumVon"
        Me.dtpEndeDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpEndeDatumVon.TabIndex = 57
        Me.dtpEndeDatumVon.Value = New Date(2013, 8, 8, 0, 0, 0, 0)
        Me.dtpEndeDatumVon.ValueChangedCallback = Nothing
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(230, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "-"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Endedatum"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbVertragsBezeichnung
        '
        Me.cmbVertragsBezeichnung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVertragsBezeichnung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVertragsBezeichnung.FormattingEnabled = True
        Me.cmbVertragsBezeichnung.Location = New System.Drawing.Point(103, 12)
        Me.cmbVertragsBezeichnung.Name = "cmbVertragsBezeichnung"
        Me.cmbVertragsBezeichnung.Size = New System.Drawing.Size(264, 21)
        Me.cmbVertragsBezeichnung.TabIndex = 65
        '
        'KDStapelEingrenzungVerträge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(385, 286)
        Me.Controls.Add(Me.cmbVertragsBezeichnung)
        Me.Controls.Add(Me.ctlEingEndeDatum)
        Me.Controls.Add(Me.dtpEndeDatumVon)
        Me.Controls.Add(Me.dtpEndeDatumBis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ctlEingAbschlussDatum)
        Me.Controls.Add(Me.dtpAbschlussDatumVon)
        Me.Controls.Add(Me.dtpAbschlussDatumBis)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label1)
        Me.Name = "KDStapelEingrenzungVerträge"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctlEingAbschlussDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpAbschlussDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpAbschlussDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ctlEingEndeDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpEndeDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpEndeDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbVertragsBezeichnung As Quatero.Controls.EvrovanComboBox
End Class
