<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelEingrenzungFälligkeit
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements Quatero.Kundendienst.IKDStapelEingrForm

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFälligBezeichnungen = New Quatero.Controls.EvrovanComboBox()
        Me.ctlEingFälligDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpFälligDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpFälligDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbAusstattung = New Quatero.Controls.EvrovanComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Ausstattung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(-5, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Fällig. Bezeichnung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbFälligBezeichnungen
        '
        Me.cmbFälligBezeichnungen.FormattingEnabled = True
        Me.cmbFälligBezeichnungen.Location = New System.Drawing.Point(113, 39)
        Me.cmbFälligBezeichnungen.Name = "cmbFälligBezeichnungen"
        Me.cmbFälligBezeichnungen.Size = New System.Drawing.Size(196, 21)
        Me.cmbFälligBezeichnungen.TabIndex = 30
        '
        'ctlEingFälligDatum
        '
        Me.ctlEingFälligDatum.CtlEingrenzDtpBis = Me.dtpFälligDatumBis
        Me.ctlEingFälligDatum.CtlEingrenzDtpVon = Me.dtpFälligDatumVon
        Me.ctlEingFälligDatum.FormattingEnabled = True
        Me.ctlEingFälligDatum.Items.AddRange(New Object() {"Eingrenzung", "Bis Heute", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Letzte Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingFälligDatum.Location = New System.Drawing.Point(113, 84)
        Me.ctlEingFälligDatum.Name = "ctlEingFälligDatum"
        Me.ctlEingFälligDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingFälligDatum.TabIndex = 46
        '
        'dtpFälligDatumBis
        '
        Me.dtpFälligDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpFälligDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFälligDatumBis.Location = New System.Drawing.Point(256, 111)
        Me.dtpFälligDatumBis.Name = "dtpFälligDatumBis"
        Me.dtpFälligDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpFälligDatumBis.TabIndex = 48
        Me.dtpFälligDatumBis.Value = New Date(2013, 8, 8, 0, 0, 0, 0)
        Me.dtpFälligDatumBis.ValueChangedCallback = Nothing
        '
        'dtpFälligDatumVon
        '
        Me.dtpFälligDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpFälligDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFälligDatumVon.Location = New System.Drawing.Point(113, 111)
        Me.dtpFälligDatumVon.Name = "dtpFälligDatumVon"
        Me.dtpFälligDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpFälligDatumVon.TabIndex = 47
        Me.dtpFälligDatumVon.Value = New Date(2013, 8, 8, 0, 0, 0, 0)
        Me.dtpFälligDatumVon.ValueChangedCallback = Nothing
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(240, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "-"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(35, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "Fälligdatum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAusstattung
        '
        Me.cmbAusstattung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAusstattung.FormattingEnabled = True
        Me.cmbAusstattung.Location = New System.Drawing.Point(113, 12)
        Me.cmbAusstattung.Name = "cmbAusstattung"
        Me.cmbAusstattung.Size = New System.Drawing.Size(196, 21)
        Me.cmbAusstattung.TabIndex = 51
        '
        'KDStapelEingrenzungFälligkeit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(388, 243)
        Me.Controls.Add(Me.cmbAusstattung)
        Me.Controls.Add(Me.ctlEingFälligDatum)
        Me.Controls.Add(Me.dtpFälligDatumVon)
        Me.Controls.Add(Me.dtpFälligDatumBis)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbFälligBezeichnungen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "KDStapelEingrenzungFälligkeit"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbFälligBezeichnungen As Quatero.Controls.EvrovanComboBox
    Friend WithEvents ctlEingFälligDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpFälligDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpFälligDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbAusstattung As Quatero.Controls.EvrovanComboBox
End Class
