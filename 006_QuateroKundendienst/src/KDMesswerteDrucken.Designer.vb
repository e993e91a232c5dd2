<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDMesswerteDrucken
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDMesswerteDrucken))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ctlEingDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkGrafikDrucken = New System.Windows.Forms.CheckBox()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.ctlVorlage = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ctlEingDatum)
        Me.GroupBox1.Controls.Add(Me.dtpDatumVon)
        Me.GroupBox1.Controls.Add(Me.dtpDatumBis)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(367, 108)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung"
        '
        'ctlEingDatum
        '
        Me.ctlEingDatum.CtlEingrenzDtpBis = Me.dtpDatumBis
        Me.ctlEingDatum.CtlEingrenzDtpVon = Me.dtpDatumVon
        Me.ctlEingDatum.FormattingEnabled = True
        Me.ctlEingDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingDatum.Location = New System.Drawing.Point(85, 31)
        Me.ctlEingDatum.Name = "ctlEingDatum"
        Me.ctlEingDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingDatum.TabIndex = 51
        '
        'dtpDatumBis
        '
        Me.dtpDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumBis.Location = New System.Drawing.Point(228, 58)
        Me.dtpDatumBis.Name = "dtpDatumBis"
        Me.dtpDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpDatumBis.TabIndex = 53
        Me.dtpDatumBis.Value = New Date(2014, 5, 2, 0, 0, 0, 0)
        Me.dtpDatumBis.ValueChangedCallback = Nothing
        '
        'dtpDatumVon
        '
        Me.dtpDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumVon.Location = New System.Drawing.Point(85, 58)
        Me.dtpDatumVon.Name = "dtpDatumVon"
        Me.dtpDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpDatumVon.TabIndex = 52
        Me.dtpDatumVon.Value = New Date(2014, 5, 2, 0, 0, 0, 0)
        Me.dtpDatumVon.ValueChangedCallback = Nothing
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(212, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "-"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(26, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Datum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkGrafikDrucken
        '
        Me.chkGrafikDrucken.AutoSize = True
        Me.chkGrafikDrucken.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGrafikDrucken.Location = New System.Drawing.Point(12, 136)
        Me.chkGrafikDrucken.Name = "chkGrafikDrucken"
        Me.chkGrafikDrucken.Size = New System.Drawing.Size(96, 17)
        Me.chkGrafikDrucken.TabIndex = 16
        Me.chkGrafikDrucken.Text = "Grafik drucken"
        Me.chkGrafikDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(167, 162)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 20
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(274, 162)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 19
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'ctlVorlage
        '
        Me.ctlVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlVorlage.BackColor = System.Drawing.Color.Transparent
        Me.ctlVorlage.Location = New System.Drawing.Point(169, 131)
        Me.ctlVorlage.Name = "ctlVorlage"
        Me.ctlVorlage.Size = New System.Drawing.Size(210, 22)
        Me.ctlVorlage.evrovanDatenpfad = Nothing
        Me.ctlVorlage.evrovanFormNummer = 6440
        Me.ctlVorlage.evrovanLokalerPfad = Nothing
        Me.ctlVorlage.evrovanNurVorlagenDerFormNummer = False
        Me.ctlVorlage.evrovanVorlageNr = 1
        Me.ctlVorlage.TabIndex = 25
        '
        'KDMesswerteDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 206)
        Me.Controls.Add(Me.ctlVorlage)
        Me.Controls.Add(Me.btnVorschau)
        Me.Controls.Add(Me.btnDrucken)
        Me.Controls.Add(Me.chkGrafikDrucken)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(407, 211)
        Me.Name = "KDMesswerteDrucken"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Messwerte drucken"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ctlEingDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkGrafikDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents ctlVorlage As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
End Class
