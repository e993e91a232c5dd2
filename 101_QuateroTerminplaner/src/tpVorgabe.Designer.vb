<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabe
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbFälligkeitenTerminart = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkTpBestätigungWord = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cmbTerminAnzeigeText = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkTerminanzeigeKdNr = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkTerminerinnerung = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAnfangszeitGanztägig = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGanztägigTermin = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVorgabeTermindauer = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.cmbStartTerminart = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cmbStandardTerminart = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkFensterSchließenRegie = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cmbErinnerung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbStandardansicht = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkOutlook = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cmbTypen = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbFälligkeitenTerminart)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.chkTpBestätigungWord)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox1.Controls.Add(Me.cmbTerminAnzeigeText)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkTerminanzeigeKdNr)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.chkTerminerinnerung)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtAnfangszeitGanztägig)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtGanztägigTermin)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtVorgabeTermindauer)
        Me.GroupBox1.Controls.Add(Me.cmbStartTerminart)
        Me.GroupBox1.Controls.Add(Me.cmbStandardTerminart)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(462, 339)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Globale Einstellungen"
        '
        'cmbFälligkeitenTerminart
        '
        Me.cmbFälligkeitenTerminart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFälligkeitenTerminart.FormattingEnabled = True
        Me.cmbFälligkeitenTerminart.Location = New System.Drawing.Point(178, 46)
        Me.cmbFälligkeitenTerminart.Name = "cmbFälligkeitenTerminart"
        Me.cmbFälligkeitenTerminart.Size = New System.Drawing.Size(185, 21)
        Me.cmbFälligkeitenTerminart.TabIndex = 37
        Me.cmbFälligkeitenTerminart.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbFälligkeitenTerminart.VorgabeDefaultValue = "1"
        Me.cmbFälligkeitenTerminart.VorgabeInfoText = "Terminart die vorgeschlagen werden soll beim Anlegen eines neuen Fälligkeiten Termins."
        Me.cmbFälligkeitenTerminart.VorgabeKey = "TerminartFälligkeiten"
        Me.cmbFälligkeitenTerminart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.cmbFälligkeitenTerminart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(164, 18)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Fälligkeiten Terminart"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(9, 305)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(161, 26)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Terminbestätigung über Word"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTpBestätigungWord
        '
        Me.chkTpBestätigungWord.AutoSize = True
        Me.chkTpBestätigungWord.Location = New System.Drawing.Point(178, 305)
        Me.chkTpBestätigungWord.Name = "chkTpBestätigungWord"
        Me.chkTpBestätigungWord.Size = New System.Drawing.Size(15, 14)
        Me.chkTpBestätigungWord.TabIndex = 34
        Me.chkTpBestätigungWord.UseVisualStyleBackColor = True
        Me.chkTpBestätigungWord.VorgabeDefaultValue = "0"
        Me.chkTpBestätigungWord.VorgabeInfoText = "Soll die Terminbestätigung über eine Wordvorlage gedruckt werden. Anderfalls wird über eine Druckengine Vorlage gedruckt."
        Me.chkTpBestätigungWord.VorgabeKey = "TpDruckBestätWordAktiv"
        Me.chkTpBestätigungWord.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.chkTpBestätigungWord.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(9, 230)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(161, 14)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Termine Mobil gesperrt"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(178, 230)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 32
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "-1"
        Me.VorgabeCheckBox3.VorgabeInfoText = "Wenn ein Termin auf einem Mobilem Gerät ist, dann kann bei aktiv dieser nicht verändert werden."
        Me.VorgabeCheckBox3.VorgabeKey = "TermineMobilGesperrt"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 273)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 36)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Outlookkalender über Terminarten festlegen"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(178, 274)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 28
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Der Kalender für den Outlook-Terminexport wird über den ausgewählten Kalender der Terminart bestimmt und nicht über den Personalkalender."
        Me.VorgabeCheckBox2.VorgabeKey = "KT_OutlookÜberTerminart"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbTerminAnzeigeText
        '
        Me.cmbTerminAnzeigeText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminAnzeigeText.FormattingEnabled = True
        Me.cmbTerminAnzeigeText.Location = New System.Drawing.Point(178, 201)
        Me.cmbTerminAnzeigeText.Name = "cmbTerminAnzeigeText"
        Me.cmbTerminAnzeigeText.Size = New System.Drawing.Size(185, 21)
        Me.cmbTerminAnzeigeText.TabIndex = 27
        Me.cmbTerminAnzeigeText.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbTerminAnzeigeText.VorgabeDefaultValue = "0"
        Me.cmbTerminAnzeigeText.VorgabeInfoText = "Bestimmt welche Daten am Termin in der Vorschau angezeigt werden sollen."
        Me.cmbTerminAnzeigeText.VorgabeKey = "TerminAnzeigeText"
        Me.cmbTerminAnzeigeText.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.cmbTerminAnzeigeText.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 18)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Terminanzeige"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 251)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(161, 14)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Outlooktermin mitlöschen"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(178, 251)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 24
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Beim löschen eines Termins wird der dazugehörige Outlooktermin gelöscht."
        Me.VorgabeCheckBox1.VorgabeKey = "TerminOutlookMitLoeschen"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(219, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(155, 14)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Terminanzeige ohne KdNr"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label10.Visible = False
        '
        'chkTerminanzeigeKdNr
        '
        Me.chkTerminanzeigeKdNr.AutoSize = True
        Me.chkTerminanzeigeKdNr.Location = New System.Drawing.Point(382, 181)
        Me.chkTerminanzeigeKdNr.Name = "chkTerminanzeigeKdNr"
        Me.chkTerminanzeigeKdNr.Size = New System.Drawing.Size(15, 14)
        Me.chkTerminanzeigeKdNr.TabIndex = 20
        Me.chkTerminanzeigeKdNr.UseVisualStyleBackColor = True
        Me.chkTerminanzeigeKdNr.Visible = False
        Me.chkTerminanzeigeKdNr.VorgabeDefaultValue = "0"
        Me.chkTerminanzeigeKdNr.VorgabeInfoText = "Bei Auswahl wird immer die Bemerkung als Anzeigetext zum Termin genommen und  nicht  die Kundeninformation."
        Me.chkTerminanzeigeKdNr.VorgabeKey = "TerminAnzeigeOhneKundennummer"
        Me.chkTerminanzeigeKdNr.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.chkTerminanzeigeKdNr.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 14)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Terminerinnerung für Alle"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTerminerinnerung
        '
        Me.chkTerminerinnerung.AutoSize = True
        Me.chkTerminerinnerung.Location = New System.Drawing.Point(178, 181)
        Me.chkTerminerinnerung.Name = "chkTerminerinnerung"
        Me.chkTerminerinnerung.Size = New System.Drawing.Size(15, 14)
        Me.chkTerminerinnerung.TabIndex = 16
        Me.chkTerminerinnerung.UseVisualStyleBackColor = True
        Me.chkTerminerinnerung.VorgabeDefaultValue = "0"
        Me.chkTerminerinnerung.VorgabeInfoText = "Bewirkt ob beim anmelden die Terminerinnerung nur für den ausgewählten Mitarbeiter angezeigt wird oder für alle Benutzer."
        Me.chkTerminerinnerung.VorgabeKey = "TerminErinnerungFürAlle"
        Me.chkTerminerinnerung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.chkTerminerinnerung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Anfangszeit ganztägig"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnfangszeitGanztägig
        '
        Me.txtAnfangszeitGanztägig.Location = New System.Drawing.Point(178, 152)
        Me.txtAnfangszeitGanztägig.Mask = "90:00"
        Me.txtAnfangszeitGanztägig.Name = "txtAnfangszeitGanztägig"
        Me.txtAnfangszeitGanztägig.Size = New System.Drawing.Size(47, 20)
        Me.txtAnfangszeitGanztägig.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtAnfangszeitGanztägig.TabIndex = 14
        Me.txtAnfangszeitGanztägig.ValidatingType = GetType(Date)
        Me.txtAnfangszeitGanztägig.VorgabeDefaultValue = "06:00"
        Me.txtAnfangszeitGanztägig.VorgabeInfoText = "Der Anfangszeitpunkt der verwendet werden soll wenn ""Ganztägig"" beim anlegen ausgewählt wurde."
        Me.txtAnfangszeitGanztägig.VorgabeKey = "AnfangGanzerTag"
        Me.txtAnfangszeitGanztägig.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.txtAnfangszeitGanztägig.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(251, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "h"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Ganztägiger Termin"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGanztägigTermin
        '
        Me.txtGanztägigTermin.Location = New System.Drawing.Point(178, 126)
        Me.txtGanztägigTermin.Name = "txtGanztägigTermin"
        Me.txtGanztägigTermin.Size = New System.Drawing.Size(67, 20)
        Me.txtGanztägigTermin.EvrovanDataBoundProzentBox = False
        Me.txtGanztägigTermin.EvrovanFormatEnabled = True
        Me.txtGanztägigTermin.EvrovanFormatString = "#,#0.0"
        Me.txtGanztägigTermin.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGanztägigTermin.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGanztägigTermin.EvrovanOnFocusTextSelected = False
        Me.txtGanztägigTermin.EvrovanProzentAusgabeAktivieren = False
        Me.txtGanztägigTermin.EvrovanProzentText = "0,00000"
        Me.txtGanztägigTermin.EvrovanSetDefaultValue = True
        Me.txtGanztägigTermin.EvrovanWinContextMenuEnabled = True
        Me.txtGanztägigTermin.TabIndex = 11
        Me.txtGanztägigTermin.VorgabeDefaultValue = "10"
        Me.txtGanztägigTermin.VorgabeInfoText = "Die Dauer die verwendet werden soll wenn ""Ganztägig"" beim anlegen ausgewählt wurde."
        Me.txtGanztägigTermin.VorgabeKey = "StundenGanzerTag"
        Me.txtGanztägigTermin.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.txtGanztägigTermin.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(251, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "h"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Vorgabe Termindauer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVorgabeTermindauer
        '
        Me.txtVorgabeTermindauer.Location = New System.Drawing.Point(178, 100)
        Me.txtVorgabeTermindauer.Name = "txtVorgabeTermindauer"
        Me.txtVorgabeTermindauer.Size = New System.Drawing.Size(67, 20)
        Me.txtVorgabeTermindauer.EvrovanDataBoundProzentBox = False
        Me.txtVorgabeTermindauer.EvrovanFormatEnabled = True
        Me.txtVorgabeTermindauer.EvrovanFormatString = "#,#0.0"
        Me.txtVorgabeTermindauer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorgabeTermindauer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgabeTermindauer.EvrovanOnFocusTextSelected = False
        Me.txtVorgabeTermindauer.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgabeTermindauer.EvrovanProzentText = "0,00000"
        Me.txtVorgabeTermindauer.EvrovanSetDefaultValue = True
        Me.txtVorgabeTermindauer.EvrovanWinContextMenuEnabled = True
        Me.txtVorgabeTermindauer.TabIndex = 8
        Me.txtVorgabeTermindauer.VorgabeDefaultValue = "1"
        Me.txtVorgabeTermindauer.VorgabeInfoText = "Die vorgegebene Termindauer beim anlgegen eines Termins."
        Me.txtVorgabeTermindauer.VorgabeKey = "Termindauer"
        Me.txtVorgabeTermindauer.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.txtVorgabeTermindauer.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbStartTerminart
        '
        Me.cmbStartTerminart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStartTerminart.FormattingEnabled = True
        Me.cmbStartTerminart.Location = New System.Drawing.Point(178, 73)
        Me.cmbStartTerminart.Name = "cmbStartTerminart"
        Me.cmbStartTerminart.Size = New System.Drawing.Size(185, 21)
        Me.cmbStartTerminart.TabIndex = 7
        Me.cmbStartTerminart.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbStartTerminart.VorgabeDefaultValue = "5"
        Me.cmbStartTerminart.VorgabeInfoText = "Der eingestellte Terminartfilter in der Tages- und Wochenansicht beim öffnen des Terminplaners."
        Me.cmbStartTerminart.VorgabeKey = "Terminart_Start"
        Me.cmbStartTerminart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.cmbStartTerminart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbStandardTerminart
        '
        Me.cmbStandardTerminart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStandardTerminart.FormattingEnabled = True
        Me.cmbStandardTerminart.Location = New System.Drawing.Point(178, 19)
        Me.cmbStandardTerminart.Name = "cmbStandardTerminart"
        Me.cmbStandardTerminart.Size = New System.Drawing.Size(185, 21)
        Me.cmbStandardTerminart.TabIndex = 6
        Me.cmbStandardTerminart.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbStandardTerminart.VorgabeDefaultValue = "1"
        Me.cmbStandardTerminart.VorgabeInfoText = "Terminart die vorgeschlagen werden soll beim Anlegen eines neuen Termins."
        Me.cmbStandardTerminart.VorgabeKey = "Terminart"
        Me.cmbStandardTerminart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.cmbStandardTerminart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Planer starten mit Terminart"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Standard Terminart"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.chkFensterSchließenRegie)
        Me.GroupBox2.Controls.Add(Me.cmbErinnerung)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cmbStandardansicht)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.chkOutlook)
        Me.GroupBox2.Controls.Add(Me.cmbTypen)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 357)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(462, 169)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lokale Einstellungen"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(9, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(161, 27)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Terminfenster schließen bei Regieaufruf"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFensterSchließenRegie
        '
        Me.chkFensterSchließenRegie.AutoSize = True
        Me.chkFensterSchließenRegie.Location = New System.Drawing.Point(178, 130)
        Me.chkFensterSchließenRegie.Name = "chkFensterSchließenRegie"
        Me.chkFensterSchließenRegie.Size = New System.Drawing.Size(15, 14)
        Me.chkFensterSchließenRegie.TabIndex = 56
        Me.chkFensterSchließenRegie.UseVisualStyleBackColor = True
        Me.chkFensterSchließenRegie.VorgabeDefaultValue = "0"
        Me.chkFensterSchließenRegie.VorgabeInfoText = "Gibt an ob beim Aufruf des Regieauftrags im Termin bearbeiten Fenster dieses geschlossen wird."
        Me.chkFensterSchließenRegie.VorgabeKey = "CloseTerminfensterBeiRegieAufruf"
        Me.chkFensterSchließenRegie.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Terminplaner
        Me.chkFensterSchließenRegie.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cmbErinnerung
        '
        Me.cmbErinnerung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErinnerung.FormattingEnabled = True
        Me.cmbErinnerung.Location = New System.Drawing.Point(178, 74)
        Me.cmbErinnerung.Name = "cmbErinnerung"
        Me.cmbErinnerung.Size = New System.Drawing.Size(185, 21)
        Me.cmbErinnerung.TabIndex = 55
        Me.cmbErinnerung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbErinnerung.VorgabeDefaultValue = "0"
        Me.cmbErinnerung.VorgabeInfoText = "Der Wert der eingetragen sein soll beim öffnen des TerminAnlegen-Dialogs."
        Me.cmbErinnerung.VorgabeKey = "ErinnerungVorgabe"
        Me.cmbErinnerung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Terminplaner
        Me.cmbErinnerung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(21, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(149, 18)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "Errinnerung Vorgabe"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbStandardansicht
        '
        Me.cmbStandardansicht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStandardansicht.FormattingEnabled = True
        Me.cmbStandardansicht.Items.AddRange(New Object() {"Tagesansicht", "Wochenansicht", "Monatsansicht", "Letzte Ansicht"})
        Me.cmbStandardansicht.Location = New System.Drawing.Point(178, 19)
        Me.cmbStandardansicht.Name = "cmbStandardansicht"
        Me.cmbStandardansicht.Size = New System.Drawing.Size(185, 21)
        Me.cmbStandardansicht.TabIndex = 53
        Me.cmbStandardansicht.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbStandardansicht.VorgabeDefaultValue = "Tagesansicht"
        Me.cmbStandardansicht.VorgabeInfoText = "Bestimmt in welcher Ansicht der Terminplaner gestartet werden soll."
        Me.cmbStandardansicht.VorgabeKey = "Standardansicht"
        Me.cmbStandardansicht.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Terminplaner
        Me.cmbStandardansicht.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 18)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Standardansicht"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(15, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(155, 14)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Termin nach Outlook"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkOutlook
        '
        Me.chkOutlook.AutoSize = True
        Me.chkOutlook.Location = New System.Drawing.Point(178, 106)
        Me.chkOutlook.Name = "chkOutlook"
        Me.chkOutlook.Size = New System.Drawing.Size(15, 14)
        Me.chkOutlook.TabIndex = 28
        Me.chkOutlook.UseVisualStyleBackColor = True
        Me.chkOutlook.VorgabeDefaultValue = "0"
        Me.chkOutlook.VorgabeInfoText = "Bestimmt ob beim anlegen eines Termins dieser nach Outlook exportiert wird. Kann auch vom Terminanlegendialog geändert werden."
        Me.chkOutlook.VorgabeKey = "TerminNachOutlook"
        Me.chkOutlook.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Terminplaner
        Me.chkOutlook.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cmbTypen
        '
        Me.cmbTypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypen.FormattingEnabled = True
        Me.cmbTypen.Location = New System.Drawing.Point(178, 46)
        Me.cmbTypen.Name = "cmbTypen"
        Me.cmbTypen.Size = New System.Drawing.Size(185, 21)
        Me.cmbTypen.TabIndex = 27
        Me.cmbTypen.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbTypen.VorgabeDefaultValue = "1"
        Me.cmbTypen.VorgabeInfoText = "Bestimmt mit welchem Typfilter der Terminplaner gestartet werden soll."
        Me.cmbTypen.VorgabeKey = "TerminTyp_Start"
        Me.cmbTypen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Terminplaner
        Me.cmbTypen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(18, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 18)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Planer starten mit Typ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tpVorgabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(485, 538)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabe"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpVorgabe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAnfangszeitGanztägig As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGanztägigTermin As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVorgabeTermindauer As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents cmbStartTerminart As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents cmbStandardTerminart As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents chkTerminerinnerung As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkTerminanzeigeKdNr As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTypen As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkOutlook As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents cmbStandardansicht As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbErinnerung As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkFensterSchließenRegie As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents cmbTerminAnzeigeText As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkTpBestätigungWord As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents cmbFälligkeitenTerminart As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
