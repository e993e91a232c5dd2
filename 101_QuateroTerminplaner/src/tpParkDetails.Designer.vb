<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpParkDetails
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
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton
        Me.grpEigenschaften = New System.Windows.Forms.GroupBox
        Me.cmbZuständiger = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSachbearbeiter = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.KundeBonitätPictureBox = New Quatero.Adressen.Allgemein.BonitätPictureBox
        Me.btnProjekt = New System.Windows.Forms.Button
        Me.cmbProjekt = New Quatero.Controls.EvrovanMCComboBox
        Me.txtKundeName = New System.Windows.Forms.TextBox
        Me.lblProjekt = New System.Windows.Forms.Label
        Me.lblKunde = New System.Windows.Forms.Label
        Me.txtKunde = New Quatero.Controls.EvrovanTextBox
        Me.btnKunde = New System.Windows.Forms.Button
        Me.lblTerminart = New System.Windows.Forms.Label
        Me.cmbTerminart = New System.Windows.Forms.ComboBox
        Me.lblMonteur = New System.Windows.Forms.Label
        Me.cmbPersonal = New System.Windows.Forms.ComboBox
        Me.grpZeitraum = New System.Windows.Forms.GroupBox
        Me.chkZeitraum = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkGanztägig = New System.Windows.Forms.CheckBox
        Me.txtDauer = New System.Windows.Forms.TextBox
        Me.lblDauer = New System.Windows.Forms.Label
        Me.cmbZeitBis = New System.Windows.Forms.ComboBox
        Me.dtpBis = New Quatero.Controls.EvrovanDateTimePicker
        Me.lblBis = New System.Windows.Forms.Label
        Me.cmbZeitVon = New System.Windows.Forms.ComboBox
        Me.dtpVon = New Quatero.Controls.EvrovanDateTimePicker
        Me.lblVon = New System.Windows.Forms.Label
        Me.grpBeschreibung = New System.Windows.Forms.GroupBox
        Me.txtBeschreibung = New System.Windows.Forms.TextBox
        Me.btnAbbrechen = New System.Windows.Forms.Button
        Me.grpEigenschaften.SuspendLayout()
        CType(Me.KundeBonitätPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpZeitraum.SuspendLayout()
        Me.grpBeschreibung.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.Location = New System.Drawing.Point(438, 416)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(107, 23)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSpeichern.EvrovanClickOnEnter = True
        Me.btnSpeichern.EvrovanImageKey = Nothing
        Me.btnSpeichern.TabIndex = 14
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'grpEigenschaften
        '
        Me.grpEigenschaften.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEigenschaften.Controls.Add(Me.cmbZuständiger)
        Me.grpEigenschaften.Controls.Add(Me.Label3)
        Me.grpEigenschaften.Controls.Add(Me.cmbSachbearbeiter)
        Me.grpEigenschaften.Controls.Add(Me.Label1)
        Me.grpEigenschaften.Controls.Add(Me.KundeBonitätPictureBox)
        Me.grpEigenschaften.Controls.Add(Me.btnProjekt)
        Me.grpEigenschaften.Controls.Add(Me.cmbProjekt)
        Me.grpEigenschaften.Controls.Add(Me.txtKundeName)
        Me.grpEigenschaften.Controls.Add(Me.lblProjekt)
        Me.grpEigenschaften.Controls.Add(Me.lblKunde)
        Me.grpEigenschaften.Controls.Add(Me.txtKunde)
        Me.grpEigenschaften.Controls.Add(Me.btnKunde)
        Me.grpEigenschaften.Controls.Add(Me.lblTerminart)
        Me.grpEigenschaften.Controls.Add(Me.cmbTerminart)
        Me.grpEigenschaften.Controls.Add(Me.lblMonteur)
        Me.grpEigenschaften.Controls.Add(Me.cmbPersonal)
        Me.grpEigenschaften.Location = New System.Drawing.Point(12, 12)
        Me.grpEigenschaften.Name = "grpEigenschaften"
        Me.grpEigenschaften.Size = New System.Drawing.Size(533, 166)
        Me.grpEigenschaften.TabIndex = 15
        Me.grpEigenschaften.TabStop = False
        Me.grpEigenschaften.Text = "Eigenschaften"
        '
        'cmbZuständiger
        '
        Me.cmbZuständiger.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbZuständiger.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbZuständiger.FormattingEnabled = True
        Me.cmbZuständiger.Location = New System.Drawing.Point(9, 133)
        Me.cmbZuständiger.Name = "cmbZuständiger"
        Me.cmbZuständiger.Size = New System.Drawing.Size(182, 21)
        Me.cmbZuständiger.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Zuständiger"
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(310, 133)
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(182, 21)
        Me.cmbSachbearbeiter.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(307, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Sachbearbeiter"
        '
        'KundeBonitätPictureBox
        '
        Me.KundeBonitätPictureBox.Bonität = CType(0, Byte)
        Me.KundeBonitätPictureBox.Location = New System.Drawing.Point(270, 89)
        Me.KundeBonitätPictureBox.Name = "KundeBonitätPictureBox"
        Me.KundeBonitätPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.KundeBonitätPictureBox.TabIndex = 16
        Me.KundeBonitätPictureBox.TabStop = False
        '
        'btnProjekt
        '
        Me.btnProjekt.Location = New System.Drawing.Point(498, 85)
        Me.btnProjekt.Name = "btnProjekt"
        Me.btnProjekt.Size = New System.Drawing.Size(27, 23)
        Me.btnProjekt.TabIndex = 15
        Me.btnProjekt.TabStop = False
        Me.btnProjekt.Text = "..."
        Me.btnProjekt.UseVisualStyleBackColor = True
        '
        'cmbProjekt
        '
        Me.cmbProjekt.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbProjekt.ArrowColor = System.Drawing.Color.Black
        Me.cmbProjekt.BindedControl = Nothing
        Me.cmbProjekt.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Fissi
        Me.cmbProjekt.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbProjekt.ColumnNum = 4
        Me.cmbProjekt.ColumnWidth = "120; 40;100;120"
        Me.cmbProjekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbProjekt.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbProjekt.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbProjekt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbProjekt.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbProjekt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbProjekt.DisplayMember = "Text"
        Me.cmbProjekt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProjekt.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbProjekt.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbProjekt.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Auto
        Me.cmbProjekt.DropDownWidth = 400
        Me.cmbProjekt.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbProjekt.GridLineHorizontal = True
        Me.cmbProjekt.GridLineVertical = True
        Me.cmbProjekt.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Casuale
        Me.cmbProjekt.Location = New System.Drawing.Point(310, 87)
        Me.cmbProjekt.ManagingFastMouseMoving = True
        Me.cmbProjekt.ManagingFastMouseMovingInterval = 30
        Me.cmbProjekt.Name = "cmbProjekt"
        Me.cmbProjekt.SelectedItem = Nothing
        Me.cmbProjekt.SelectedValue = Nothing
        Me.cmbProjekt.Size = New System.Drawing.Size(182, 21)
        Me.cmbProjekt.TabIndex = 3
        '
        'txtKundeName
        '
        Me.txtKundeName.BackColor = System.Drawing.SystemColors.Control
        Me.txtKundeName.Location = New System.Drawing.Point(97, 87)
        Me.txtKundeName.Name = "txtKundeName"
        Me.txtKundeName.ReadOnly = True
        Me.txtKundeName.Size = New System.Drawing.Size(137, 20)
        Me.txtKundeName.TabIndex = 13
        Me.txtKundeName.TabStop = False
        '
        'lblProjekt
        '
        Me.lblProjekt.AutoSize = True
        Me.lblProjekt.Location = New System.Drawing.Point(307, 69)
        Me.lblProjekt.Name = "lblProjekt"
        Me.lblProjekt.Size = New System.Drawing.Size(40, 13)
        Me.lblProjekt.TabIndex = 9
        Me.lblProjekt.Text = "Projekt"
        '
        'lblKunde
        '
        Me.lblKunde.AutoSize = True
        Me.lblKunde.Location = New System.Drawing.Point(6, 69)
        Me.lblKunde.Name = "lblKunde"
        Me.lblKunde.Size = New System.Drawing.Size(38, 13)
        Me.lblKunde.TabIndex = 7
        Me.lblKunde.Text = "Kunde"
        '
        'txtKunde
        '
        Me.txtKunde.Location = New System.Drawing.Point(9, 87)
        Me.txtKunde.Name = "txtKunde"
        Me.txtKunde.Size = New System.Drawing.Size(82, 20)
        Me.txtKunde.EvrovanDataBoundProzentBox = False
        Me.txtKunde.EvrovanFormatEnabled = False
        Me.txtKunde.EvrovanFormatString = "#,##0.00"
        Me.txtKunde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKunde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKunde.EvrovanOnFocusTextSelected = False
        Me.txtKunde.EvrovanProzentAusgabeAktivieren = False
        Me.txtKunde.EvrovanProzentText = "0,00000"
        Me.txtKunde.EvrovanWinContextMenuEnabled = True
        Me.txtKunde.TabIndex = 2
        '
        'btnKunde
        '
        Me.btnKunde.Location = New System.Drawing.Point(240, 85)
        Me.btnKunde.Name = "btnKunde"
        Me.btnKunde.Size = New System.Drawing.Size(27, 23)
        Me.btnKunde.TabIndex = 4
        Me.btnKunde.TabStop = False
        Me.btnKunde.Text = "..."
        Me.btnKunde.UseVisualStyleBackColor = True
        '
        'lblTerminart
        '
        Me.lblTerminart.AutoSize = True
        Me.lblTerminart.Location = New System.Drawing.Point(307, 23)
        Me.lblTerminart.Name = "lblTerminart"
        Me.lblTerminart.Size = New System.Drawing.Size(51, 13)
        Me.lblTerminart.TabIndex = 3
        Me.lblTerminart.Text = "Terminart"
        '
        'cmbTerminart
        '
        Me.cmbTerminart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminart.FormattingEnabled = True
        Me.cmbTerminart.Location = New System.Drawing.Point(310, 40)
        Me.cmbTerminart.Name = "cmbTerminart"
        Me.cmbTerminart.Size = New System.Drawing.Size(182, 21)
        Me.cmbTerminart.TabIndex = 1
        '
        'lblMonteur
        '
        Me.lblMonteur.AutoSize = True
        Me.lblMonteur.Location = New System.Drawing.Point(6, 23)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(109, 13)
        Me.lblMonteur.TabIndex = 0
        Me.lblMonteur.Text = "Personal/Arbeitsmittel"
        '
        'cmbPersonal
        '
        Me.cmbPersonal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPersonal.FormattingEnabled = True
        Me.cmbPersonal.Location = New System.Drawing.Point(9, 40)
        Me.cmbPersonal.Name = "cmbPersonal"
        Me.cmbPersonal.Size = New System.Drawing.Size(182, 21)
        Me.cmbPersonal.TabIndex = 0
        '
        'grpZeitraum
        '
        Me.grpZeitraum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpZeitraum.Controls.Add(Me.chkZeitraum)
        Me.grpZeitraum.Controls.Add(Me.Label2)
        Me.grpZeitraum.Controls.Add(Me.chkGanztägig)
        Me.grpZeitraum.Controls.Add(Me.txtDauer)
        Me.grpZeitraum.Controls.Add(Me.lblDauer)
        Me.grpZeitraum.Controls.Add(Me.cmbZeitBis)
        Me.grpZeitraum.Controls.Add(Me.dtpBis)
        Me.grpZeitraum.Controls.Add(Me.lblBis)
        Me.grpZeitraum.Controls.Add(Me.cmbZeitVon)
        Me.grpZeitraum.Controls.Add(Me.dtpVon)
        Me.grpZeitraum.Controls.Add(Me.lblVon)
        Me.grpZeitraum.Location = New System.Drawing.Point(12, 184)
        Me.grpZeitraum.Name = "grpZeitraum"
        Me.grpZeitraum.Size = New System.Drawing.Size(533, 80)
        Me.grpZeitraum.TabIndex = 16
        Me.grpZeitraum.TabStop = False
        Me.grpZeitraum.Text = "Zeitraum"
        '
        'chkZeitraum
        '
        Me.chkZeitraum.AutoSize = True
        Me.chkZeitraum.Location = New System.Drawing.Point(58, 0)
        Me.chkZeitraum.Name = "chkZeitraum"
        Me.chkZeitraum.Size = New System.Drawing.Size(15, 14)
        Me.chkZeitraum.TabIndex = 13
        Me.chkZeitraum.TabStop = False
        Me.chkZeitraum.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(316, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 18)
        Me.Label2.TabIndex = 12
        Me.Label2.Tag = "Zeitraum"
        Me.Label2.Text = "Ganztägig"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkGanztägig
        '
        Me.chkGanztägig.AutoSize = True
        Me.chkGanztägig.Location = New System.Drawing.Point(378, 52)
        Me.chkGanztägig.Name = "chkGanztägig"
        Me.chkGanztägig.Size = New System.Drawing.Size(15, 14)
        Me.chkGanztägig.TabIndex = 8
        Me.chkGanztägig.TabStop = False
        Me.chkGanztägig.Tag = "Zeitraum"
        Me.chkGanztägig.UseVisualStyleBackColor = True
        '
        'txtDauer
        '
        Me.txtDauer.Location = New System.Drawing.Point(377, 23)
        Me.txtDauer.Name = "txtDauer"
        Me.txtDauer.Size = New System.Drawing.Size(61, 20)
        Me.txtDauer.TabIndex = 21
        Me.txtDauer.Tag = "Zeitraum"
        Me.txtDauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDauer
        '
        Me.lblDauer.Location = New System.Drawing.Point(316, 27)
        Me.lblDauer.Name = "lblDauer"
        Me.lblDauer.Size = New System.Drawing.Size(55, 18)
        Me.lblDauer.TabIndex = 6
        Me.lblDauer.Tag = "Zeitraum"
        Me.lblDauer.Text = "Dauer"
        Me.lblDauer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbZeitBis
        '
        Me.cmbZeitBis.FormatString = "t"
        Me.cmbZeitBis.FormattingEnabled = True
        Me.cmbZeitBis.Location = New System.Drawing.Point(211, 49)
        Me.cmbZeitBis.Name = "cmbZeitBis"
        Me.cmbZeitBis.Size = New System.Drawing.Size(79, 21)
        Me.cmbZeitBis.TabIndex = 20
        Me.cmbZeitBis.Tag = "Zeitraum"
        '
        'dtpBis
        '
        Me.dtpBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBis.Location = New System.Drawing.Point(58, 49)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(137, 20)
        Me.dtpBis.TabIndex = 19
        Me.dtpBis.Tag = "Zeitraum"
        Me.dtpBis.Value = New Date(2009, 4, 28, 0, 0, 0, 0)
        Me.dtpBis.ValueChangedCallback = Nothing
        '
        'lblBis
        '
        Me.lblBis.Location = New System.Drawing.Point(9, 52)
        Me.lblBis.Name = "lblBis"
        Me.lblBis.Size = New System.Drawing.Size(48, 13)
        Me.lblBis.TabIndex = 3
        Me.lblBis.Tag = "Zeitraum"
        Me.lblBis.Text = "Ende"
        Me.lblBis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbZeitVon
        '
        Me.cmbZeitVon.FormatString = "t"
        Me.cmbZeitVon.FormattingEnabled = True
        Me.cmbZeitVon.Location = New System.Drawing.Point(211, 23)
        Me.cmbZeitVon.Name = "cmbZeitVon"
        Me.cmbZeitVon.Size = New System.Drawing.Size(79, 21)
        Me.cmbZeitVon.TabIndex = 18
        Me.cmbZeitVon.Tag = "Zeitraum"
        '
        'dtpVon
        '
        Me.dtpVon.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtpVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVon.Location = New System.Drawing.Point(58, 23)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(137, 20)
        Me.dtpVon.TabIndex = 17
        Me.dtpVon.Tag = "Zeitraum"
        Me.dtpVon.Value = New Date(2009, 4, 28, 0, 0, 0, 0)
        Me.dtpVon.ValueChangedCallback = Nothing
        '
        'lblVon
        '
        Me.lblVon.Location = New System.Drawing.Point(9, 27)
        Me.lblVon.Name = "lblVon"
        Me.lblVon.Size = New System.Drawing.Size(48, 13)
        Me.lblVon.TabIndex = 0
        Me.lblVon.Tag = "Zeitraum"
        Me.lblVon.Text = "Beginn"
        Me.lblVon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBeschreibung
        '
        Me.grpBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBeschreibung.Controls.Add(Me.txtBeschreibung)
        Me.grpBeschreibung.Location = New System.Drawing.Point(12, 270)
        Me.grpBeschreibung.Name = "grpBeschreibung"
        Me.grpBeschreibung.Size = New System.Drawing.Size(533, 140)
        Me.grpBeschreibung.TabIndex = 17
        Me.grpBeschreibung.TabStop = False
        Me.grpBeschreibung.Text = "Beschreibung"
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBeschreibung.BackColor = System.Drawing.SystemColors.Window
        Me.txtBeschreibung.Location = New System.Drawing.Point(11, 20)
        Me.txtBeschreibung.Multiline = True
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBeschreibung.Size = New System.Drawing.Size(511, 102)
        Me.txtBeschreibung.TabIndex = 12
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(417, 424)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(0, 0)
        Me.btnAbbrechen.TabIndex = 18
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'tpParkDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(557, 451)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.grpBeschreibung)
        Me.Controls.Add(Me.grpZeitraum)
        Me.Controls.Add(Me.grpEigenschaften)
        Me.Controls.Add(Me.btnSpeichern)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(573, 489)
        Me.Name = "tpParkDetails"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Parkplatz Termin"
        Me.grpEigenschaften.ResumeLayout(False)
        Me.grpEigenschaften.PerformLayout()
        CType(Me.KundeBonitätPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpZeitraum.ResumeLayout(False)
        Me.grpZeitraum.PerformLayout()
        Me.grpBeschreibung.ResumeLayout(False)
        Me.grpBeschreibung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents grpEigenschaften As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSachbearbeiter As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KundeBonitätPictureBox As Quatero.Adressen.Allgemein.BonitätPictureBox
    Friend WithEvents btnProjekt As System.Windows.Forms.Button
    Friend WithEvents cmbProjekt As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents txtKundeName As System.Windows.Forms.TextBox
    Friend WithEvents lblProjekt As System.Windows.Forms.Label
    Friend WithEvents lblKunde As System.Windows.Forms.Label
    Friend WithEvents txtKunde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnKunde As System.Windows.Forms.Button
    Friend WithEvents lblTerminart As System.Windows.Forms.Label
    Friend WithEvents cmbTerminart As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents cmbPersonal As System.Windows.Forms.ComboBox
    Friend WithEvents grpZeitraum As System.Windows.Forms.GroupBox
    Friend WithEvents chkGanztägig As System.Windows.Forms.CheckBox
    Friend WithEvents txtDauer As System.Windows.Forms.TextBox
    Friend WithEvents lblDauer As System.Windows.Forms.Label
    Friend WithEvents cmbZeitBis As System.Windows.Forms.ComboBox
    Friend WithEvents dtpBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents lblBis As System.Windows.Forms.Label
    Friend WithEvents cmbZeitVon As System.Windows.Forms.ComboBox
    Friend WithEvents dtpVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents lblVon As System.Windows.Forms.Label
    Friend WithEvents grpBeschreibung As System.Windows.Forms.GroupBox
    Friend WithEvents txtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents chkZeitraum As System.Windows.Forms.CheckBox
    Friend WithEvents cmbZuständiger As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
