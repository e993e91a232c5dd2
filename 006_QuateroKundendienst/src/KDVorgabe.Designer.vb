<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDVorgabe))
        Me.grpGlobal = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.lblVorFälligkeitMelden = New System.Windows.Forms.Label()
        Me.cmbFälligVorherMeldenTage = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkFälligkeitenMelden = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkDurchzuInABA = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cmbKDBaumAnlageSortierung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbKDBaumAdrSortierung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEinsätze = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnKonsistenzPrüfen = New Quatero.Controls.EvrovanButton()
        Me.grpLokal = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnStandardFarbe = New System.Windows.Forms.Button()
        Me.txtHintergrundFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnHintergrundFarbe = New System.Windows.Forms.Button()
        Me.txtHintergrundFarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.cmbRegieStandardauswahl = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpGlobal.SuspendLayout()
        Me.grpLokal.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpGlobal
        '
        Me.grpGlobal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGlobal.Controls.Add(Me.cmbRegieStandardauswahl)
        Me.grpGlobal.Controls.Add(Me.Label8)
        Me.grpGlobal.Controls.Add(Me.lblVorFälligkeitMelden)
        Me.grpGlobal.Controls.Add(Me.cmbFälligVorherMeldenTage)
        Me.grpGlobal.Controls.Add(Me.Label6)
        Me.grpGlobal.Controls.Add(Me.chkFälligkeitenMelden)
        Me.grpGlobal.Controls.Add(Me.Label3)
        Me.grpGlobal.Controls.Add(Me.chkDurchzuInABA)
        Me.grpGlobal.Controls.Add(Me.cmbKDBaumAnlageSortierung)
        Me.grpGlobal.Controls.Add(Me.Label2)
        Me.grpGlobal.Controls.Add(Me.cmbKDBaumAdrSortierung)
        Me.grpGlobal.Controls.Add(Me.Label1)
        Me.grpGlobal.Controls.Add(Me.Label5)
        Me.grpGlobal.Controls.Add(Me.txtEinsätze)
        Me.grpGlobal.Location = New System.Drawing.Point(13, 144)
        Me.grpGlobal.Name = "grpGlobal"
        Me.grpGlobal.Size = New System.Drawing.Size(556, 274)
        Me.grpGlobal.TabIndex = 1
        Me.grpGlobal.TabStop = False
        Me.grpGlobal.Text = "Globale Einstellungen"
        Me.grpGlobal.VorgabeDefaultValue = Nothing
        Me.grpGlobal.VorgabeInfoText = Nothing
        Me.grpGlobal.VorgabeKey = ""
        Me.grpGlobal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.grpGlobal.VorgabeSelectedValue = -1
        Me.grpGlobal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblVorFälligkeitMelden
        '
        Me.lblVorFälligkeitMelden.Location = New System.Drawing.Point(325, 208)
        Me.lblVorFälligkeitMelden.Name = "lblVorFälligkeitMelden"
        Me.lblVorFälligkeitMelden.Size = New System.Drawing.Size(201, 26)
        Me.lblVorFälligkeitMelden.TabIndex = 68
        Me.lblVorFälligkeitMelden.Text = "vor Fälligkeit."
        '
        'cmbFälligVorherMeldenTage
        '
        Me.cmbFälligVorherMeldenTage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFälligVorherMeldenTage.FormattingEnabled = True
        Me.cmbFälligVorherMeldenTage.Location = New System.Drawing.Point(192, 205)
        Me.cmbFälligVorherMeldenTage.Name = "cmbFälligVorherMeldenTage"
        Me.cmbFälligVorherMeldenTage.Size = New System.Drawing.Size(127, 21)
        Me.cmbFälligVorherMeldenTage.TabIndex = 67
        Me.cmbFälligVorherMeldenTage.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbFälligVorherMeldenTage.VorgabeDefaultValue = "7"
        Me.cmbFälligVorherMeldenTage.VorgabeInfoText = "In welchem Zeitraum vor der Fälligkeit die Fälligkeitsmeldung schon angezeigt wer" & _
            "den soll."
        Me.cmbFälligVorherMeldenTage.VorgabeKey = "KDAbTageVorherFällig"
        Me.cmbFälligVorherMeldenTage.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.cmbFälligVorherMeldenTage.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 43)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Fälligkeiten im Kundenbaum melden"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFälligkeitenMelden
        '
        Me.chkFälligkeitenMelden.AutoSize = True
        Me.chkFälligkeitenMelden.Location = New System.Drawing.Point(171, 208)
        Me.chkFälligkeitenMelden.Name = "chkFälligkeitenMelden"
        Me.chkFälligkeitenMelden.Size = New System.Drawing.Size(15, 14)
        Me.chkFälligkeitenMelden.TabIndex = 65
        Me.chkFälligkeitenMelden.UseVisualStyleBackColor = True
        Me.chkFälligkeitenMelden.VorgabeDefaultValue = "0"
        Me.chkFälligkeitenMelden.VorgabeInfoText = "Bei Aktivierung wird im Kundenbaum ein roter Infotext für fällige Wartungen angeze" & _
            "igt."
        Me.chkFälligkeitenMelden.VorgabeKey = "KDFälligkeitenMelden"
        Me.chkFälligkeitenMelden.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.chkFälligkeitenMelden.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 43)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "'Durchzuführende Arbeiten' in Arbeitsauftrag übernehmen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkDurchzuInABA
        '
        Me.chkDurchzuInABA.AutoSize = True
        Me.chkDurchzuInABA.Location = New System.Drawing.Point(171, 172)
        Me.chkDurchzuInABA.Name = "chkDurchzuInABA"
        Me.chkDurchzuInABA.Size = New System.Drawing.Size(15, 14)
        Me.chkDurchzuInABA.TabIndex = 63
        Me.chkDurchzuInABA.UseVisualStyleBackColor = True
        Me.chkDurchzuInABA.VorgabeDefaultValue = "0"
        Me.chkDurchzuInABA.VorgabeInfoText = ""
        Me.chkDurchzuInABA.VorgabeKey = "KDBemerkungInArbeitsauftragÜbernehmen"
        Me.chkDurchzuInABA.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.chkDurchzuInABA.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbKDBaumAnlageSortierung
        '
        Me.cmbKDBaumAnlageSortierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKDBaumAnlageSortierung.FormattingEnabled = True
        Me.cmbKDBaumAnlageSortierung.Location = New System.Drawing.Point(170, 94)
        Me.cmbKDBaumAnlageSortierung.Name = "cmbKDBaumAnlageSortierung"
        Me.cmbKDBaumAnlageSortierung.Size = New System.Drawing.Size(149, 21)
        Me.cmbKDBaumAnlageSortierung.TabIndex = 35
        Me.cmbKDBaumAnlageSortierung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbKDBaumAnlageSortierung.VorgabeDefaultValue = "0"
        Me.cmbKDBaumAnlageSortierung.VorgabeInfoText = "Sortierung der Anlagen im Kundenbaum."
        Me.cmbKDBaumAnlageSortierung.VorgabeKey = "KDBaumAnlageSortierung"
        Me.cmbKDBaumAnlageSortierung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.cmbKDBaumAnlageSortierung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 35)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Kundenbaum Anlagen sortiert nach"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbKDBaumAdrSortierung
        '
        Me.cmbKDBaumAdrSortierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKDBaumAdrSortierung.FormattingEnabled = True
        Me.cmbKDBaumAdrSortierung.Location = New System.Drawing.Point(170, 56)
        Me.cmbKDBaumAdrSortierung.Name = "cmbKDBaumAdrSortierung"
        Me.cmbKDBaumAdrSortierung.Size = New System.Drawing.Size(149, 21)
        Me.cmbKDBaumAdrSortierung.TabIndex = 33
        Me.cmbKDBaumAdrSortierung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbKDBaumAdrSortierung.VorgabeDefaultValue = "Nummer"
        Me.cmbKDBaumAdrSortierung.VorgabeInfoText = "Sortierung der Adressen im Kundenbaum."
        Me.cmbKDBaumAdrSortierung.VorgabeKey = "KDBaumAdrSortierung"
        Me.cmbKDBaumAdrSortierung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.cmbKDBaumAdrSortierung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 36)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Kundenbaum Adressen sortiert nach"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Einsätze / Zeiten ab Datum"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEinsätze
        '
        Me.txtEinsätze.Location = New System.Drawing.Point(170, 30)
        Me.txtEinsätze.Name = "txtEinsätze"
        Me.txtEinsätze.Size = New System.Drawing.Size(101, 20)
        Me.txtEinsätze.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtEinsätze.TabIndex = 30
        Me.txtEinsätze.VorgabeDefaultValue = ""
        Me.txtEinsätze.VorgabeInfoText = Nothing
        Me.txtEinsätze.VorgabeKey = "KD_EinsätzeZeitenAbDatum"
        Me.txtEinsätze.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.txtEinsätze.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnKonsistenzPrüfen
        '
        Me.btnKonsistenzPrüfen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKonsistenzPrüfen.Image = CType(resources.GetObject("btnKonsistenzPrüfen.Image"), System.Drawing.Image)
        Me.btnKonsistenzPrüfen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKonsistenzPrüfen.Location = New System.Drawing.Point(13, 424)
        Me.btnKonsistenzPrüfen.Name = "btnKonsistenzPrüfen"
        Me.btnKonsistenzPrüfen.Size = New System.Drawing.Size(201, 31)
        Me.btnKonsistenzPrüfen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnKonsistenzPrüfen.EvrovanClickOnEnter = False
        Me.btnKonsistenzPrüfen.EvrovanImageKey = "Konfiguration"
        Me.btnKonsistenzPrüfen.TabIndex = 36
        Me.btnKonsistenzPrüfen.Text = "Baum auf Konsistenz prüfen..."
        Me.btnKonsistenzPrüfen.UseVisualStyleBackColor = True
        '
        'grpLokal
        '
        Me.grpLokal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLokal.Controls.Add(Me.Label7)
        Me.grpLokal.Controls.Add(Me.VorgabeCheckBox2)
        Me.grpLokal.Controls.Add(Me.btnStandardFarbe)
        Me.grpLokal.Controls.Add(Me.txtHintergrundFarbe)
        Me.grpLokal.Controls.Add(Me.Label4)
        Me.grpLokal.Controls.Add(Me.btnHintergrundFarbe)
        Me.grpLokal.Controls.Add(Me.txtHintergrundFarbeAuswahl)
        Me.grpLokal.Location = New System.Drawing.Point(12, 12)
        Me.grpLokal.Name = "grpLokal"
        Me.grpLokal.Size = New System.Drawing.Size(557, 126)
        Me.grpLokal.TabIndex = 2
        Me.grpLokal.TabStop = False
        Me.grpLokal.Text = "Lokale Einstellungen"
        Me.grpLokal.VorgabeDefaultValue = Nothing
        Me.grpLokal.VorgabeInfoText = Nothing
        Me.grpLokal.VorgabeKey = Nothing
        Me.grpLokal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.grpLokal.VorgabeSelectedValue = -1
        Me.grpLokal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(45, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 37)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Anlage Kontextmenü anzeigen"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(172, 65)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 61
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Soll bei der Eingabe von Anlagetexten ein kleines Menü angezeigt werden, welches " & _
            "Texte vorschlägt."
        Me.VorgabeCheckBox2.VorgabeKey = "AnlageEingabeMenüAnzeigen"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnStandardFarbe
        '
        Me.btnStandardFarbe.Location = New System.Drawing.Point(262, 29)
        Me.btnStandardFarbe.Name = "btnStandardFarbe"
        Me.btnStandardFarbe.Size = New System.Drawing.Size(110, 23)
        Me.btnStandardFarbe.TabIndex = 60
        Me.btnStandardFarbe.Text = "Standard Farbe"
        Me.btnStandardFarbe.UseVisualStyleBackColor = True
        '
        'txtHintergrundFarbe
        '
        Me.txtHintergrundFarbe.BackColor = System.Drawing.Color.Red
        Me.txtHintergrundFarbe.Location = New System.Drawing.Point(262, 29)
        Me.txtHintergrundFarbe.Name = "txtHintergrundFarbe"
        Me.txtHintergrundFarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtHintergrundFarbe.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtHintergrundFarbe.TabIndex = 59
        Me.txtHintergrundFarbe.Tag = ""
        Me.txtHintergrundFarbe.Visible = False
        Me.txtHintergrundFarbe.VorgabeDefaultValue = "16041896"
        Me.txtHintergrundFarbe.VorgabeInfoText = Nothing
        Me.txtHintergrundFarbe.VorgabeKey = "KDHintergrundFarbe"
        Me.txtHintergrundFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtHintergrundFarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 18)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Überschrift Hintergrundfarbe"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnHintergrundFarbe
        '
        Me.btnHintergrundFarbe.Location = New System.Drawing.Point(227, 29)
        Me.btnHintergrundFarbe.Name = "btnHintergrundFarbe"
        Me.btnHintergrundFarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnHintergrundFarbe.TabIndex = 57
        Me.btnHintergrundFarbe.Text = "..."
        Me.btnHintergrundFarbe.UseVisualStyleBackColor = True
        '
        'txtHintergrundFarbeAuswahl
        '
        Me.txtHintergrundFarbeAuswahl.Location = New System.Drawing.Point(171, 31)
        Me.txtHintergrundFarbeAuswahl.Name = "txtHintergrundFarbeAuswahl"
        Me.txtHintergrundFarbeAuswahl.ReadOnly = True
        Me.txtHintergrundFarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtHintergrundFarbeAuswahl.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtHintergrundFarbeAuswahl.TabIndex = 56
        Me.txtHintergrundFarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtHintergrundFarbeAuswahl.VorgabeInfoText = ""
        Me.txtHintergrundFarbeAuswahl.VorgabeKey = Nothing
        Me.txtHintergrundFarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.txtHintergrundFarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbRegieStandardauswahl
        '
        Me.cmbRegieStandardauswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegieStandardauswahl.FormattingEnabled = True
        Me.cmbRegieStandardauswahl.Location = New System.Drawing.Point(170, 131)
        Me.cmbRegieStandardauswahl.Name = "cmbRegieStandardauswahl"
        Me.cmbRegieStandardauswahl.Size = New System.Drawing.Size(149, 21)
        Me.cmbRegieStandardauswahl.TabIndex = 70
        Me.cmbRegieStandardauswahl.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbRegieStandardauswahl.VorgabeDefaultValue = "2"
        Me.cmbRegieStandardauswahl.VorgabeInfoText = "Voreingestellte Auswahl beim 'Drucken in die Auswahl' von Regie aus. "
        Me.cmbRegieStandardauswahl.VorgabeKey = "KDStapelStandardAuswahlRegie"
        Me.cmbRegieStandardauswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Global
        Me.cmbRegieStandardauswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(26, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 36)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Standardauswahl bei Drucken aus Regie"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KDVorgabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(581, 467)
        Me.Controls.Add(Me.grpLokal)
        Me.Controls.Add(Me.grpGlobal)
        Me.Controls.Add(Me.btnKonsistenzPrüfen)
        Me.Name = "KDVorgabe"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grpGlobal.ResumeLayout(False)
        Me.grpGlobal.PerformLayout()
        Me.grpLokal.ResumeLayout(False)
        Me.grpLokal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGlobal As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents grpLokal As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEinsätze As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKDBaumAdrSortierung As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents cmbKDBaumAnlageSortierung As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHintergrundFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnHintergrundFarbe As System.Windows.Forms.Button
    Friend WithEvents txtHintergrundFarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnStandardFarbe As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents btnKonsistenzPrüfen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkDurchzuInABA As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents cmbFälligVorherMeldenTage As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkFälligkeitenMelden As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents lblVorFälligkeitMelden As System.Windows.Forms.Label
    Friend WithEvents cmbRegieStandardauswahl As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
