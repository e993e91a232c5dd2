<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStatistikDrucken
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStatistikDrucken))
        Me.BelletraGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.ctlEingDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.BelletraLabel2 = New Quatero.Controls.EvrovanLabel()
        Me.ctlVorlage = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.btnFormulartypErstellen = New Quatero.Controls.EvrovanButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BelletraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BelletraGroupBox1
        '
        Me.BelletraGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraGroupBox1.Controls.Add(Me.ctlEingDatum)
        Me.BelletraGroupBox1.Controls.Add(Me.dtpDatumVon)
        Me.BelletraGroupBox1.Controls.Add(Me.dtpDatumBis)
        Me.BelletraGroupBox1.Controls.Add(Me.Label13)
        Me.BelletraGroupBox1.Controls.Add(Me.BelletraLabel1)
        Me.BelletraGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.BelletraGroupBox1.Name = "BelletraGroupBox1"
        Me.BelletraGroupBox1.Size = New System.Drawing.Size(357, 92)
        Me.BelletraGroupBox1.EvrovanScalingEnabled = True
        Me.BelletraGroupBox1.TabIndex = 0
        Me.BelletraGroupBox1.TabStop = False
        Me.BelletraGroupBox1.Text = "Eingrenzung"
        '
        'ctlEingDatum
        '
        Me.ctlEingDatum.CtlEingrenzDtpBis = Me.dtpDatumBis
        Me.ctlEingDatum.CtlEingrenzDtpVon = Me.dtpDatumVon
        Me.ctlEingDatum.FormattingEnabled = True
        Me.ctlEingDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingDatum.Location = New System.Drawing.Point(54, 29)
        Me.ctlEingDatum.Name = "ctlEingDatum"
        Me.ctlEingDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingDatum.TabIndex = 59
        '
        'dtpDatumBis
        '
        Me.dtpDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumBis.Location = New System.Drawing.Point(197, 56)
        Me.dtpDatumBis.Name = "dtpDatumBis"
        Me.dtpDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpDatumBis.TabIndex = 57
        Me.dtpDatumBis.Value = New Date(2014, 2, 24, 0, 0, 0, 0)
        Me.dtpDatumBis.ValueChangedCallback = Nothing
        '
        'dtpDatumVon
        '
        Me.dtpDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumVon.Location = New System.Drawing.Point(54, 56)
        Me.dtpDatumVon.Name = "dtpDatumVon"
        Me.dtpDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpDatumVon.TabIndex = 56
        Me.dtpDatumVon.Value = New Date(2014, 2, 24, 0, 0, 0, 0)
        Me.dtpDatumVon.ValueChangedCallback = Nothing
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(181, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "-"
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.AutoSize = True
        Me.BelletraLabel1.Location = New System.Drawing.Point(10, 32)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(38, 13)
        Me.BelletraLabel1.TabIndex = 0
        Me.BelletraLabel1.Text = "Datum"
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(153, 159)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.TabIndex = 1
        Me.btnVorschau.Text = "Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(264, 159)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.TabIndex = 2
        Me.btnDrucken.Text = "Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(12, 159)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = ""
        '
        'BelletraLabel2
        '
        Me.BelletraLabel2.AutoSize = True
        Me.BelletraLabel2.Location = New System.Drawing.Point(156, 125)
        Me.BelletraLabel2.Name = "BelletraLabel2"
        Me.BelletraLabel2.Size = New System.Drawing.Size(43, 13)
        Me.BelletraLabel2.TabIndex = 7
        Me.BelletraLabel2.Text = "Vorlage"
        Me.BelletraLabel2.EvrovanWährungAnzeigen = False
        '
        'ctlVorlage
        '
        Me.ctlVorlage.BackColor = System.Drawing.Color.Transparent
        Me.ctlVorlage.Location = New System.Drawing.Point(205, 121)
        Me.ctlVorlage.Name = "ctlVorlage"
        Me.ctlVorlage.Size = New System.Drawing.Size(164, 22)
        Me.ctlVorlage.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.ctlVorlage, "Vorlage bearbeiten")
        Me.ctlVorlage.evrovanDatenpfad = Nothing
        Me.ctlVorlage.evrovanFormNummer = 6300
        Me.ctlVorlage.evrovanLokalerPfad = Nothing
        Me.ctlVorlage.evrovanNurVorlagenDerFormNummer = False
        Me.ctlVorlage.evrovanVorlageNr = 1
        '
        'btnFormulartypErstellen
        '
        Me.btnFormulartypErstellen.Location = New System.Drawing.Point(12, 121)
        Me.btnFormulartypErstellen.Name = "btnFormulartypErstellen"
        Me.btnFormulartypErstellen.Size = New System.Drawing.Size(128, 23)
        Me.btnFormulartypErstellen.TabIndex = 9
        Me.btnFormulartypErstellen.Text = "Formulartyp erstellen"
        Me.btnFormulartypErstellen.UseVisualStyleBackColor = True
        Me.btnFormulartypErstellen.Visible = False
        Me.btnFormulartypErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnFormulartypErstellen.EvrovanClickOnEnter = False
        Me.btnFormulartypErstellen.EvrovanImageKey = Nothing
        '
        'AdrStatistikDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(381, 203)
        Me.Controls.Add(Me.btnFormulartypErstellen)
        Me.Controls.Add(Me.ctlVorlage)
        Me.Controls.Add(Me.BelletraLabel2)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnDrucken)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.BelletraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrStatistikDrucken"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Statistik drucken"
        Me.BelletraGroupBox1.ResumeLayout(False)
        Me.BelletraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BelletraGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents ctlEingDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BelletraLabel2 As Quatero.Controls.EvrovanLabel
    Friend WithEvents ctlVorlage As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents btnFormulartypErstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
