<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfListDruck
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfListDruck))
        Me.sgbListenzusstell = New Quatero.Controls.EvrovanGroupBox
        Me.btnDrucken = New Quatero.Controls.EvrovanButton
        Me.btnVorschau = New Quatero.Controls.EvrovanButton
        Me.cbMitarbeiter = New Quatero.Controls.EvrovanMCComboBox
        Me.cbArtMonAbsch = New Quatero.Controls.EvrovanComboBox
        Me.lblArtMonAbsch = New Quatero.Controls.evrovanLabel
        Me.chkStdFuerJedenMa = New System.Windows.Forms.CheckBox
        Me.lblMitarbeiter = New Quatero.Controls.evrovanLabel
        Me.SFHAuswahl = New Quatero.Controls.SubFormHolder
        Me.txtEingrBis = New Quatero.Controls.ctlDatumEingabe
        Me.txtEingrVon = New Quatero.Controls.ctlDatumEingabe
        Me.lblTrennstrich = New System.Windows.Forms.Label
        Me.lbBeispiel = New Quatero.Controls.evrovanLabel
        Me.lblMJ_Zeitr = New Quatero.Controls.evrovanLabel
        Me.cbTageseingr = New System.Windows.Forms.CheckBox
        Me.cbArt = New Quatero.Controls.EvrovanComboBox
        Me.lblArt = New Quatero.Controls.evrovanLabel
        Me.cbListenausw = New Quatero.Controls.EvrovanComboBox
        Me.lblListenausw = New Quatero.Controls.evrovanLabel
        Me.deMonatJahr = New DevExpress.XtraEditors.DateEdit
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.BWStundenListe = New System.ComponentModel.BackgroundWorker
        Me.BWKostenstellenliste = New System.ComponentModel.BackgroundWorker
        Me.BWLohnartliste = New System.ComponentModel.BackgroundWorker
        Me.BWProjektliste = New System.ComponentModel.BackgroundWorker
        Me.BWMonatsabschluss = New System.ComponentModel.BackgroundWorker
        Me.BWAusloeseliste = New System.ComponentModel.BackgroundWorker
        Me.sgbListenzusstell.SuspendLayout()
        CType(Me.deMonatJahr.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deMonatJahr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sgbListenzusstell
        '
        Me.sgbListenzusstell.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.sgbListenzusstell.Controls.Add(Me.btnDrucken)
        Me.sgbListenzusstell.Controls.Add(Me.btnVorschau)
        Me.sgbListenzusstell.Controls.Add(Me.cbMitarbeiter)
        Me.sgbListenzusstell.Controls.Add(Me.cbArtMonAbsch)
        Me.sgbListenzusstell.Controls.Add(Me.lblArtMonAbsch)
        Me.sgbListenzusstell.Controls.Add(Me.chkStdFuerJedenMa)
        Me.sgbListenzusstell.Controls.Add(Me.lblMitarbeiter)
        Me.sgbListenzusstell.Controls.Add(Me.SFHAuswahl)
        Me.sgbListenzusstell.Controls.Add(Me.txtEingrBis)
        Me.sgbListenzusstell.Controls.Add(Me.txtEingrVon)
        Me.sgbListenzusstell.Controls.Add(Me.lblTrennstrich)
        Me.sgbListenzusstell.Controls.Add(Me.lbBeispiel)
        Me.sgbListenzusstell.Controls.Add(Me.lblMJ_Zeitr)
        Me.sgbListenzusstell.Controls.Add(Me.cbTageseingr)
        Me.sgbListenzusstell.Controls.Add(Me.cbArt)
        Me.sgbListenzusstell.Controls.Add(Me.lblArt)
        Me.sgbListenzusstell.Controls.Add(Me.cbListenausw)
        Me.sgbListenzusstell.Controls.Add(Me.lblListenausw)
        Me.sgbListenzusstell.Controls.Add(Me.deMonatJahr)
        Me.sgbListenzusstell.Location = New System.Drawing.Point(12, 12)
        Me.sgbListenzusstell.Name = "sgbListenzusstell"
        Me.sgbListenzusstell.Size = New System.Drawing.Size(893, 642)
        Me.sgbListenzusstell.EvrovanScalingEnabled = True
        Me.sgbListenzusstell.TabIndex = 0
        Me.sgbListenzusstell.TabStop = False
        Me.sgbListenzusstell.Text = "Listenzusammenstellung"
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(117, 604)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 21
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(6, 604)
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
        'cbMitarbeiter
        '
        Me.cbMitarbeiter.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbMitarbeiter.ArrowColor = System.Drawing.Color.Black
        Me.cbMitarbeiter.BindedControl = Nothing
        Me.cbMitarbeiter.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.III
        Me.cbMitarbeiter.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbMitarbeiter.ColumnNum = 1
        Me.cbMitarbeiter.ColumnWidth = "121"
        Me.cbMitarbeiter.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbMitarbeiter.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbMitarbeiter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbMitarbeiter.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbMitarbeiter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbMitarbeiter.DisplayMember = "Text"
        Me.cbMitarbeiter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbMitarbeiter.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbMitarbeiter.DropDownForeColor = System.Drawing.Color.Black
        Me.cbMitarbeiter.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cbMitarbeiter.DropDownWidth = 141
        Me.cbMitarbeiter.GridLineColor = System.Drawing.Color.LightGray
        Me.cbMitarbeiter.GridLineHorizontal = False
        Me.cbMitarbeiter.GridLineVertical = False
        Me.cbMitarbeiter.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.UtilizzaDisplayMember
        Me.cbMitarbeiter.Location = New System.Drawing.Point(510, 66)
        Me.cbMitarbeiter.ManagingFastMouseMoving = True
        Me.cbMitarbeiter.ManagingFastMouseMovingInterval = 30
        Me.cbMitarbeiter.Name = "cbMitarbeiter"
        Me.cbMitarbeiter.SelectedItem = Nothing
        Me.cbMitarbeiter.SelectedValue = Nothing
        Me.cbMitarbeiter.Size = New System.Drawing.Size(178, 21)
        Me.cbMitarbeiter.TabIndex = 19
        Me.cbMitarbeiter.Visible = False
        '
        'cbArtMonAbsch
        '
        Me.cbArtMonAbsch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtMonAbsch.FormattingEnabled = True
        Me.cbArtMonAbsch.Location = New System.Drawing.Point(368, 87)
        Me.cbArtMonAbsch.Name = "cbArtMonAbsch"
        Me.cbArtMonAbsch.Size = New System.Drawing.Size(92, 21)
        Me.cbArtMonAbsch.TabIndex = 18
        '
        'lblArtMonAbsch
        '
        Me.lblArtMonAbsch.AutoSize = True
        Me.lblArtMonAbsch.Location = New System.Drawing.Point(342, 90)
        Me.lblArtMonAbsch.Name = "lblArtMonAbsch"
        Me.lblArtMonAbsch.Size = New System.Drawing.Size(20, 13)
        Me.lblArtMonAbsch.EvrovanWährungAnzeigen = False
        Me.lblArtMonAbsch.TabIndex = 17
        Me.lblArtMonAbsch.Text = "Art"
        '
        'chkStdFuerJedenMa
        '
        Me.chkStdFuerJedenMa.AutoSize = True
        Me.chkStdFuerJedenMa.Location = New System.Drawing.Point(19, 89)
        Me.chkStdFuerJedenMa.Name = "chkStdFuerJedenMa"
        Me.chkStdFuerJedenMa.Size = New System.Drawing.Size(317, 17)
        Me.chkStdFuerJedenMa.TabIndex = 16
        Me.chkStdFuerJedenMa.Text = "Monatsabschlussliste (Detail) für jeden Mitarbeiter ausdrucken"
        Me.chkStdFuerJedenMa.UseVisualStyleBackColor = True
        '
        'lblMitarbeiter
        '
        Me.lblMitarbeiter.AutoSize = True
        Me.lblMitarbeiter.Location = New System.Drawing.Point(430, 69)
        Me.lblMitarbeiter.Name = "lblMitarbeiter"
        Me.lblMitarbeiter.Size = New System.Drawing.Size(56, 13)
        Me.lblMitarbeiter.EvrovanWährungAnzeigen = False
        Me.lblMitarbeiter.TabIndex = 14
        Me.lblMitarbeiter.Text = "Mitarbeiter"
        Me.lblMitarbeiter.Visible = False
        '
        'SFHAuswahl
        '
        Me.SFHAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SFHAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.SFHAuswahl.Location = New System.Drawing.Point(6, 114)
        Me.SFHAuswahl.Name = "SFHAuswahl"
        Me.SFHAuswahl.Size = New System.Drawing.Size(881, 484)
        Me.SFHAuswahl.SubForm = Nothing
        Me.SFHAuswahl.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHAuswahl.SubFormOhneClose = Nothing
        Me.SFHAuswahl.TabIndex = 13
        '
        'txtEingrBis
        '
        Me.txtEingrBis.Location = New System.Drawing.Point(194, 63)
        Me.txtEingrBis.Name = "txtEingrBis"
        Me.txtEingrBis.Size = New System.Drawing.Size(80, 20)
        Me.txtEingrBis.EvrovanDatumEingabe = True
        Me.txtEingrBis.EvrovanUhrzeitEingabe = False
        Me.txtEingrBis.TabIndex = 12
        Me.txtEingrBis.Text = "02.02.2016"
        Me.txtEingrBis.Visible = False
        '
        'txtEingrVon
        '
        Me.txtEingrVon.Location = New System.Drawing.Point(96, 63)
        Me.txtEingrVon.Name = "txtEingrVon"
        Me.txtEingrVon.Size = New System.Drawing.Size(80, 20)
        Me.txtEingrVon.EvrovanDatumEingabe = True
        Me.txtEingrVon.EvrovanUhrzeitEingabe = False
        Me.txtEingrVon.TabIndex = 11
        Me.txtEingrVon.Text = "02.02.2016"
        Me.txtEingrVon.Visible = False
        '
        'lblTrennstrich
        '
        Me.lblTrennstrich.AutoSize = True
        Me.lblTrennstrich.Location = New System.Drawing.Point(182, 66)
        Me.lblTrennstrich.Name = "lblTrennstrich"
        Me.lblTrennstrich.Size = New System.Drawing.Size(10, 13)
        Me.lblTrennstrich.TabIndex = 10
        Me.lblTrennstrich.Text = "-"
        Me.lblTrennstrich.Visible = False
        '
        'lbBeispiel
        '
        Me.lbBeispiel.AutoSize = True
        Me.lbBeispiel.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.lbBeispiel.Location = New System.Drawing.Point(298, 66)
        Me.lbBeispiel.Name = "lbBeispiel"
        Me.lbBeispiel.Size = New System.Drawing.Size(67, 13)
        Me.lbBeispiel.EvrovanWährungAnzeigen = False
        Me.lbBeispiel.TabIndex = 7
        Me.lbBeispiel.Text = "z.B. 02.2016"
        '
        'lblMJ_Zeitr
        '
        Me.lblMJ_Zeitr.AutoSize = True
        Me.lblMJ_Zeitr.Location = New System.Drawing.Point(16, 66)
        Me.lblMJ_Zeitr.Name = "lblMJ_Zeitr"
        Me.lblMJ_Zeitr.Size = New System.Drawing.Size(62, 13)
        Me.lblMJ_Zeitr.EvrovanWährungAnzeigen = False
        Me.lblMJ_Zeitr.TabIndex = 5
        Me.lblMJ_Zeitr.Text = "Monat/Jahr"
        '
        'cbTageseingr
        '
        Me.cbTageseingr.AutoSize = True
        Me.cbTageseingr.Location = New System.Drawing.Point(510, 38)
        Me.cbTageseingr.Name = "cbTageseingr"
        Me.cbTageseingr.Size = New System.Drawing.Size(114, 17)
        Me.cbTageseingr.TabIndex = 4
        Me.cbTageseingr.Text = "Tageseingrenzung"
        Me.cbTageseingr.UseVisualStyleBackColor = True
        '
        'cbArt
        '
        Me.cbArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArt.FormattingEnabled = True
        Me.cbArt.Location = New System.Drawing.Point(368, 36)
        Me.cbArt.Name = "cbArt"
        Me.cbArt.Size = New System.Drawing.Size(92, 21)
        Me.cbArt.TabIndex = 3
        '
        'lblArt
        '
        Me.lblArt.AutoSize = True
        Me.lblArt.Location = New System.Drawing.Point(342, 39)
        Me.lblArt.Name = "lblArt"
        Me.lblArt.Size = New System.Drawing.Size(20, 13)
        Me.lblArt.EvrovanWährungAnzeigen = False
        Me.lblArt.TabIndex = 2
        Me.lblArt.Text = "Art"
        '
        'cbListenausw
        '
        Me.cbListenausw.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbListenausw.FormattingEnabled = True
        Me.cbListenausw.Items.AddRange(New Object() {"Stundenliste", "Kostenstellenliste", "Lohnartliste", "Projektliste", "Monatsabschlussliste", "Auslöseliste"})
        Me.cbListenausw.Location = New System.Drawing.Point(96, 36)
        Me.cbListenausw.Name = "cbListenausw"
        Me.cbListenausw.Size = New System.Drawing.Size(178, 21)
        Me.cbListenausw.TabIndex = 1
        '
        'lblListenausw
        '
        Me.lblListenausw.AutoSize = True
        Me.lblListenausw.Location = New System.Drawing.Point(16, 39)
        Me.lblListenausw.Name = "lblListenausw"
        Me.lblListenausw.Size = New System.Drawing.Size(74, 13)
        Me.lblListenausw.EvrovanWährungAnzeigen = False
        Me.lblListenausw.TabIndex = 0
        Me.lblListenausw.Text = "Listenauswahl"
        '
        'deMonatJahr
        '
        Me.deMonatJahr.EditValue = Nothing
        Me.deMonatJahr.Location = New System.Drawing.Point(96, 63)
        Me.deMonatJahr.Name = "deMonatJahr"
        Me.deMonatJahr.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.deMonatJahr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deMonatJahr.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deMonatJahr.Properties.DisplayFormat.FormatString = "MM/yyyy"
        Me.deMonatJahr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.deMonatJahr.Properties.EditFormat.FormatString = "MM/yyyy"
        Me.deMonatJahr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.deMonatJahr.Properties.Mask.EditMask = "MM/yyyy"
        Me.deMonatJahr.Properties.VistaCalendarInitialViewStyle = DevExpress.XtraEditors.VistaCalendarInitialViewStyle.YearsGroupView
        Me.deMonatJahr.Properties.VistaCalendarViewStyle = DevExpress.XtraEditors.VistaCalendarViewStyle.YearView
        Me.deMonatJahr.Size = New System.Drawing.Size(178, 20)
        Me.deMonatJahr.TabIndex = 6
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(887, 493)
        Me.ShapeContainer1.TabIndex = 13
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 1000
        Me.LineShape1.Y1 = 45
        Me.LineShape1.Y2 = 45
        '
        'ZeitErfListDruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(917, 666)
        Me.Controls.Add(Me.sgbListenzusstell)
        Me.Name = "ZeitErfListDruck"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -146
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfListenDrucken
        Me.Text = "ZeitErfListDruck"
        Me.sgbListenzusstell.ResumeLayout(False)
        Me.sgbListenzusstell.PerformLayout()
        CType(Me.deMonatJahr.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deMonatJahr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sgbListenzusstell As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblListenausw As Quatero.Controls.evrovanLabel
    Friend WithEvents lblMJ_Zeitr As Quatero.Controls.evrovanLabel
    Friend WithEvents cbTageseingr As System.Windows.Forms.CheckBox
    Friend WithEvents cbArt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblArt As Quatero.Controls.evrovanLabel
    Friend WithEvents cbListenausw As Quatero.Controls.EvrovanComboBox
    Friend WithEvents deMonatJahr As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTrennstrich As System.Windows.Forms.Label
    Friend WithEvents lbBeispiel As Quatero.Controls.evrovanLabel
    Friend WithEvents txtEingrBis As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtEingrVon As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents aID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SFHAuswahl As Quatero.Controls.SubFormHolder
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents cbArtMonAbsch As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblArtMonAbsch As Quatero.Controls.evrovanLabel
    Friend WithEvents chkStdFuerJedenMa As System.Windows.Forms.CheckBox
    Friend WithEvents lblMitarbeiter As Quatero.Controls.evrovanLabel
    Friend WithEvents cbMitarbeiter As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents BWStundenListe As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWKostenstellenliste As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWLohnartliste As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWProjektliste As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWMonatsabschluss As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWAusloeseliste As System.ComponentModel.BackgroundWorker
End Class
