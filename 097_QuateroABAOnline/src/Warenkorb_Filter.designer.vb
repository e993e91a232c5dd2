<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_Filter
    Inherits Basis.Forms.EvrovanForm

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
        Me.BisDatum = New System.Windows.Forms.DateTimePicker()
        Me.VonDatum = New System.Windows.Forms.DateTimePicker()
        Me.cbxMitarbeiter = New Quatero.Controls.EvrovanComboBox()
        Me.lblMonteur = New System.Windows.Forms.Label()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.cbxOrt = New Quatero.Controls.EvrovanComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpBox = New Quatero.Controls.EvrovanGroupBox()
        Me.chk_AlleDatum = New System.Windows.Forms.CheckBox()
        Me.chk_AlleOrt = New System.Windows.Forms.CheckBox()
        Me.chk_AlleMonteur = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Zeitraum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cbxStatus = New Quatero.Controls.EvrovanComboBox()
        Me.btnFilterAnwenden = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.grpErgebnis = New Quatero.Controls.EvrovanGroupBox()
        Me.lblAnzahlAufträge = New System.Windows.Forms.Label()
        Me.grpBox.SuspendLayout()
        Me.grpErgebnis.SuspendLayout()
        Me.SuspendLayout()
        '
        'BisDatum
        '
        Me.BisDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.BisDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BisDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BisDatum.Location = New System.Drawing.Point(272, 50)
        Me.BisDatum.Name = "BisDatum"
        Me.BisDatum.Size = New System.Drawing.Size(115, 22)
        Me.BisDatum.TabIndex = 2
        Me.BisDatum.Value = New Date(2012, 12, 14, 0, 0, 0, 0)
        '
        'VonDatum
        '
        Me.VonDatum.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VonDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.VonDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VonDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.VonDatum.Location = New System.Drawing.Point(106, 50)
        Me.VonDatum.Name = "VonDatum"
        Me.VonDatum.Size = New System.Drawing.Size(138, 22)
        Me.VonDatum.TabIndex = 1
        Me.VonDatum.Value = New Date(2012, 12, 14, 0, 0, 0, 0)
        '
        'cbxMitarbeiter
        '
        Me.cbxMitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxMitarbeiter.FormattingEnabled = True
        Me.cbxMitarbeiter.Location = New System.Drawing.Point(106, 78)
        Me.cbxMitarbeiter.Name = "cbxMitarbeiter"
        Me.cbxMitarbeiter.Size = New System.Drawing.Size(138, 24)
        Me.cbxMitarbeiter.TabIndex = 3
        '
        'lblMonteur
        '
        Me.lblMonteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonteur.Location = New System.Drawing.Point(19, 84)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(81, 18)
        Me.lblMonteur.TabIndex = 71
        Me.lblMonteur.Text = "Mitarbeiter"
        Me.lblMonteur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrt
        '
        Me.lblOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrt.Location = New System.Drawing.Point(6, 114)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(94, 18)
        Me.lblOrt.TabIndex = 73
        Me.lblOrt.Text = "Ort"
        Me.lblOrt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxOrt
        '
        Me.cbxOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrt.FormattingEnabled = True
        Me.cbxOrt.Location = New System.Drawing.Point(106, 108)
        Me.cbxOrt.Name = "cbxOrt"
        Me.cbxOrt.Size = New System.Drawing.Size(138, 24)
        Me.cbxOrt.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 18)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Termin"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpBox
        '
        Me.grpBox.Controls.Add(Me.chk_AlleDatum)
        Me.grpBox.Controls.Add(Me.chk_AlleOrt)
        Me.grpBox.Controls.Add(Me.chk_AlleMonteur)
        Me.grpBox.Controls.Add(Me.Label3)
        Me.grpBox.Controls.Add(Me.Zeitraum)
        Me.grpBox.Controls.Add(Me.lblStatus)
        Me.grpBox.Controls.Add(Me.cbxStatus)
        Me.grpBox.Controls.Add(Me.cbxMitarbeiter)
        Me.grpBox.Controls.Add(Me.Label2)
        Me.grpBox.Controls.Add(Me.lblOrt)
        Me.grpBox.Controls.Add(Me.VonDatum)
        Me.grpBox.Controls.Add(Me.cbxOrt)
        Me.grpBox.Controls.Add(Me.BisDatum)
        Me.grpBox.Controls.Add(Me.lblMonteur)
        Me.grpBox.Location = New System.Drawing.Point(12, 24)
        Me.grpBox.Name = "grpBox"
        Me.grpBox.Size = New System.Drawing.Size(433, 174)
        Me.grpBox.TabIndex = 75
        Me.grpBox.TabStop = False
        Me.grpBox.Text = "Filtern nach ..."
        '
        'chk_AlleDatum
        '
        Me.chk_AlleDatum.Location = New System.Drawing.Point(272, 19)
        Me.chk_AlleDatum.Name = "chk_AlleDatum"
        Me.chk_AlleDatum.Size = New System.Drawing.Size(104, 24)
        Me.chk_AlleDatum.TabIndex = 81
        Me.chk_AlleDatum.Text = "Alle"
        Me.chk_AlleDatum.UseVisualStyleBackColor = True
        '
        'chk_AlleOrt
        '
        Me.chk_AlleOrt.Location = New System.Drawing.Point(272, 114)
        Me.chk_AlleOrt.Name = "chk_AlleOrt"
        Me.chk_AlleOrt.Size = New System.Drawing.Size(104, 24)
        Me.chk_AlleOrt.TabIndex = 80
        Me.chk_AlleOrt.Text = "Alle"
        Me.chk_AlleOrt.UseVisualStyleBackColor = True
        '
        'chk_AlleMonteur
        '
        Me.chk_AlleMonteur.Location = New System.Drawing.Point(272, 78)
        Me.chk_AlleMonteur.Name = "chk_AlleMonteur"
        Me.chk_AlleMonteur.Size = New System.Drawing.Size(104, 24)
        Me.chk_AlleMonteur.TabIndex = 79
        Me.chk_AlleMonteur.Text = "Alle"
        Me.chk_AlleMonteur.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 18)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Zeitraum"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Zeitraum
        '
        Me.Zeitraum.CtlEingrenzDtpBis = Me.BisDatum
        Me.Zeitraum.CtlEingrenzDtpVon = Me.VonDatum
        Me.Zeitraum.FormattingEnabled = True
        Me.Zeitraum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.Zeitraum.Location = New System.Drawing.Point(106, 23)
        Me.Zeitraum.Name = "Zeitraum"
        Me.Zeitraum.Size = New System.Drawing.Size(138, 21)
        Me.Zeitraum.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(6, 144)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(94, 18)
        Me.lblStatus.TabIndex = 76
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxStatus
        '
        Me.cbxStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxStatus.FormattingEnabled = True
        Me.cbxStatus.Location = New System.Drawing.Point(106, 138)
        Me.cbxStatus.Name = "cbxStatus"
        Me.cbxStatus.Size = New System.Drawing.Size(138, 24)
        Me.cbxStatus.TabIndex = 5
        '
        'btnFilterAnwenden
        '
        Me.btnFilterAnwenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFilterAnwenden.Location = New System.Drawing.Point(229, 246)
        Me.btnFilterAnwenden.Name = "btnFilterAnwenden"
        Me.btnFilterAnwenden.Size = New System.Drawing.Size(105, 32)
        Me.btnFilterAnwenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFilterAnwenden.EvrovanClickOnEnter = False
        Me.btnFilterAnwenden.EvrovanImageKey = Nothing
        Me.btnFilterAnwenden.TabIndex = 0
        Me.btnFilterAnwenden.Text = "Filter anwenden"
        Me.btnFilterAnwenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFilterAnwenden.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(340, 246)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 1
        Me.btnAbbrechen.Text = "Zurück"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'grpErgebnis
        '
        Me.grpErgebnis.Controls.Add(Me.lblAnzahlAufträge)
        Me.grpErgebnis.Location = New System.Drawing.Point(12, 217)
        Me.grpErgebnis.Name = "grpErgebnis"
        Me.grpErgebnis.Size = New System.Drawing.Size(191, 61)
        Me.grpErgebnis.TabIndex = 76
        Me.grpErgebnis.TabStop = False
        Me.grpErgebnis.Text = "Gefundene Aufträge"
        '
        'lblAnzahlAufträge
        '
        Me.lblAnzahlAufträge.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahlAufträge.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAnzahlAufträge.Location = New System.Drawing.Point(28, 16)
        Me.lblAnzahlAufträge.Name = "lblAnzahlAufträge"
        Me.lblAnzahlAufträge.Size = New System.Drawing.Size(144, 42)
        Me.lblAnzahlAufträge.TabIndex = 77
        Me.lblAnzahlAufträge.Text = "0"
        Me.lblAnzahlAufträge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Warenkorb_Filter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(473, 289)
        Me.Controls.Add(Me.grpErgebnis)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnFilterAnwenden)
        Me.Controls.Add(Me.grpBox)
        Me.Name = "Warenkorb_Filter"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Aufträge filtern"
        Me.grpBox.ResumeLayout(False)
        Me.grpErgebnis.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BisDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents VonDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbxMitarbeiter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents cbxOrt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpBox As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnFilterAnwenden As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cbxStatus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Zeitraum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents chk_AlleOrt As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AlleMonteur As System.Windows.Forms.CheckBox
    Friend WithEvents grpErgebnis As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblAnzahlAufträge As System.Windows.Forms.Label
    Friend WithEvents chk_AlleDatum As System.Windows.Forms.CheckBox
End Class
