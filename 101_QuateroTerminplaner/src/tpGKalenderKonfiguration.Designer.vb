Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Terminplaner.Allgemein

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpGKalenderKonfiguration
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabAllgemein = New System.Windows.Forms.TabPage
        Me.btnGoogleKontoEntfernen = New Quatero.Controls.EvrovanButton
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbKalGoogleIntervall = New Quatero.Basis.Vorgaben.VorgabeComboBox
        Me.chkKalenderAkt = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.cmbKalenderAktInterval = New Quatero.Basis.Vorgaben.VorgabeComboBox
        Me.lblIntervallInfo2 = New System.Windows.Forms.Label
        Me.lblIntervallInfo1 = New System.Windows.Forms.Label
        Me.chkAutoSyncAktivierbar = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbHistorieTage = New Quatero.Controls.EvrovanComboBox
        Me.cmbStandardTerminart = New Quatero.Controls.EvrovanComboBox
        Me.chkTerminartInTitel = New System.Windows.Forms.CheckBox
        Me.chkErinnerungAktiv = New System.Windows.Forms.CheckBox
        Me.grpGelöschteTermine = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanRadioButton7 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton5 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton6 = New Quatero.Controls.EvrovanRadioButton
        Me.grpGleichZeitTerminänderung = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton
        Me.TabIndividuellerText = New System.Windows.Forms.TabPage
        Me.SubFormTermintext = New Quatero.Controls.SubFormHolder
        Me.TabControl1.SuspendLayout()
        Me.TabAllgemein.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.grpGelöschteTermine.SuspendLayout()
        Me.grpGleichZeitTerminänderung.SuspendLayout()
        Me.TabIndividuellerText.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabAllgemein)
        Me.TabControl1.Controls.Add(Me.TabIndividuellerText)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(640, 457)
        Me.TabControl1.TabIndex = 16
        '
        'TabAllgemein
        '
        Me.TabAllgemein.Controls.Add(Me.btnGoogleKontoEntfernen)
        Me.TabAllgemein.Controls.Add(Me.EvrovanGroupBox3)
        Me.TabAllgemein.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabAllgemein.Controls.Add(Me.grpGelöschteTermine)
        Me.TabAllgemein.Controls.Add(Me.grpGleichZeitTerminänderung)
        Me.TabAllgemein.Location = New System.Drawing.Point(4, 22)
        Me.TabAllgemein.Name = "TabAllgemein"
        Me.TabAllgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAllgemein.Size = New System.Drawing.Size(632, 431)
        Me.TabAllgemein.TabIndex = 0
        Me.TabAllgemein.Text = "Allgemein"
        Me.TabAllgemein.UseVisualStyleBackColor = True
        '
        'btnGoogleKontoEntfernen
        '
        Me.btnGoogleKontoEntfernen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGoogleKontoEntfernen.Location = New System.Drawing.Point(6, 371)
        Me.btnGoogleKontoEntfernen.Name = "btnGoogleKontoEntfernen"
        Me.btnGoogleKontoEntfernen.Size = New System.Drawing.Size(265, 42)
        Me.btnGoogleKontoEntfernen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGoogleKontoEntfernen.EvrovanClickOnEnter = False
        Me.btnGoogleKontoEntfernen.EvrovanImageKey = Nothing
        Me.btnGoogleKontoEntfernen.TabIndex = 19
        Me.btnGoogleKontoEntfernen.Text = "Google Konto Verknüpfung entfernen"
        Me.btnGoogleKontoEntfernen.UseVisualStyleBackColor = True
        Me.btnGoogleKontoEntfernen.Visible = False
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox3.Controls.Add(Me.cmbKalGoogleIntervall)
        Me.EvrovanGroupBox3.Controls.Add(Me.chkKalenderAkt)
        Me.EvrovanGroupBox3.Controls.Add(Me.cmbKalenderAktInterval)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblIntervallInfo2)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblIntervallInfo1)
        Me.EvrovanGroupBox3.Controls.Add(Me.chkAutoSyncAktivierbar)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 182)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(265, 183)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 18
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Automatische Synchronisierung"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 18)
        Me.Label3.TabIndex = 86
        Me.Label3.Tag = "LokalAutoSync"
        Me.Label3.Text = "Google Abgleich alle"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbKalGoogleIntervall
        '
        Me.cmbKalGoogleIntervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKalGoogleIntervall.FormattingEnabled = True
        Me.cmbKalGoogleIntervall.Location = New System.Drawing.Point(128, 107)
        Me.cmbKalGoogleIntervall.Name = "cmbKalGoogleIntervall"
        Me.cmbKalGoogleIntervall.Size = New System.Drawing.Size(116, 21)
        Me.cmbKalGoogleIntervall.TabIndex = 85
        Me.cmbKalGoogleIntervall.Tag = "LokalAutoSync"
        Me.cmbKalGoogleIntervall.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbKalGoogleIntervall.VorgabeDefaultValue = "30"
        Me.cmbKalGoogleIntervall.VorgabeInfoText = "Zeitinterval in dem Termine mit Google synchronisiert werden."
        Me.cmbKalGoogleIntervall.VorgabeKey = "tpGKal_AutoSyncIntervallSec"
        Me.cmbKalGoogleIntervall.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.TerminPlaner
        Me.cmbKalGoogleIntervall.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkKalenderAkt
        '
        Me.chkKalenderAkt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKalenderAkt.Location = New System.Drawing.Point(31, 49)
        Me.chkKalenderAkt.Name = "chkKalenderAkt"
        Me.chkKalenderAkt.Size = New System.Drawing.Size(178, 24)
        Me.chkKalenderAkt.TabIndex = 84
        Me.chkKalenderAkt.Tag = "LokalAutoSync"
        Me.chkKalenderAkt.Text = "Kalender Ansicht aktualisieren"
        Me.chkKalenderAkt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKalenderAkt.UseVisualStyleBackColor = True
        Me.chkKalenderAkt.VorgabeDefaultValue = "False"
        Me.chkKalenderAkt.VorgabeInfoText = "Der Kalender wird in dem angegebenen Zeitinterval aktualisiert."
        Me.chkKalenderAkt.VorgabeKey = "RefreshTimerAktiv"
        Me.chkKalenderAkt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.TerminPlaner
        Me.chkKalenderAkt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cmbKalenderAktInterval
        '
        Me.cmbKalenderAktInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKalenderAktInterval.FormattingEnabled = True
        Me.cmbKalenderAktInterval.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "40", "50", "60", "90", "120", "180", "240", "300", "600", "900"})
        Me.cmbKalenderAktInterval.Location = New System.Drawing.Point(128, 78)
        Me.cmbKalenderAktInterval.Name = "cmbKalenderAktInterval"
        Me.cmbKalenderAktInterval.Size = New System.Drawing.Size(60, 21)
        Me.cmbKalenderAktInterval.TabIndex = 83
        Me.cmbKalenderAktInterval.Tag = "LokalAutoSync"
        Me.cmbKalenderAktInterval.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbKalenderAktInterval.VorgabeDefaultValue = "10"
        Me.cmbKalenderAktInterval.VorgabeInfoText = "Zeitinterval der Kalenderaktualisierung."
        Me.cmbKalenderAktInterval.VorgabeKey = "RefreshTimerInterval"
        Me.cmbKalenderAktInterval.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.TerminPlaner
        Me.cmbKalenderAktInterval.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'lblIntervallInfo2
        '
        Me.lblIntervallInfo2.Location = New System.Drawing.Point(190, 81)
        Me.lblIntervallInfo2.Name = "lblIntervallInfo2"
        Me.lblIntervallInfo2.Size = New System.Drawing.Size(69, 13)
        Me.lblIntervallInfo2.TabIndex = 82
        Me.lblIntervallInfo2.Tag = "LokalAutoSync"
        Me.lblIntervallInfo2.Text = "Sekunden"
        '
        'lblIntervallInfo1
        '
        Me.lblIntervallInfo1.Location = New System.Drawing.Point(96, 81)
        Me.lblIntervallInfo1.Name = "lblIntervallInfo1"
        Me.lblIntervallInfo1.Size = New System.Drawing.Size(26, 14)
        Me.lblIntervallInfo1.TabIndex = 81
        Me.lblIntervallInfo1.Tag = "LokalAutoSync"
        Me.lblIntervallInfo1.Text = "alle"
        Me.lblIntervallInfo1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAutoSyncAktivierbar
        '
        Me.chkAutoSyncAktivierbar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoSyncAktivierbar.Location = New System.Drawing.Point(16, 19)
        Me.chkAutoSyncAktivierbar.Name = "chkAutoSyncAktivierbar"
        Me.chkAutoSyncAktivierbar.Size = New System.Drawing.Size(193, 21)
        Me.chkAutoSyncAktivierbar.TabIndex = 12
        Me.chkAutoSyncAktivierbar.Text = "Aktivierbar für alle Arbeitsplätze"
        Me.chkAutoSyncAktivierbar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoSyncAktivierbar.UseVisualStyleBackColor = True
        Me.chkAutoSyncAktivierbar.VorgabeDefaultValue = "0"
        Me.chkAutoSyncAktivierbar.VorgabeInfoText = "Bei Aktivierung können alle Mitarbeiter im Terminplaner die automatische Synchron" & _
            "isierung aktiveren."
        Me.chkAutoSyncAktivierbar.VorgabeKey = "tpGKal_AutoSyncAktivierbar"
        Me.chkAutoSyncAktivierbar.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein
        Me.chkAutoSyncAktivierbar.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox2.Controls.Add(Me.cmbHistorieTage)
        Me.EvrovanGroupBox2.Controls.Add(Me.cmbStandardTerminart)
        Me.EvrovanGroupBox2.Controls.Add(Me.chkTerminartInTitel)
        Me.EvrovanGroupBox2.Controls.Add(Me.chkErinnerungAktiv)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(277, 182)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(335, 183)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 17
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Vorgaben"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(23, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Historie speichern"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 18)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Standard Terminart"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbHistorieTage
        '
        Me.cmbHistorieTage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHistorieTage.FormattingEnabled = True
        Me.cmbHistorieTage.Location = New System.Drawing.Point(150, 19)
        Me.cmbHistorieTage.Name = "cmbHistorieTage"
        Me.cmbHistorieTage.Size = New System.Drawing.Size(170, 21)
        Me.cmbHistorieTage.TabIndex = 12
        '
        'cmbStandardTerminart
        '
        Me.cmbStandardTerminart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStandardTerminart.FormattingEnabled = True
        Me.cmbStandardTerminart.Location = New System.Drawing.Point(150, 46)
        Me.cmbStandardTerminart.Name = "cmbStandardTerminart"
        Me.cmbStandardTerminart.Size = New System.Drawing.Size(170, 21)
        Me.cmbStandardTerminart.TabIndex = 8
        '
        'chkTerminartInTitel
        '
        Me.chkTerminartInTitel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTerminartInTitel.Location = New System.Drawing.Point(6, 75)
        Me.chkTerminartInTitel.Name = "chkTerminartInTitel"
        Me.chkTerminartInTitel.Size = New System.Drawing.Size(156, 24)
        Me.chkTerminartInTitel.TabIndex = 9
        Me.chkTerminartInTitel.Text = "Terminart in Termin Titel"
        Me.chkTerminartInTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTerminartInTitel.UseVisualStyleBackColor = True
        '
        'chkErinnerungAktiv
        '
        Me.chkErinnerungAktiv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkErinnerungAktiv.Location = New System.Drawing.Point(6, 105)
        Me.chkErinnerungAktiv.Name = "chkErinnerungAktiv"
        Me.chkErinnerungAktiv.Size = New System.Drawing.Size(156, 24)
        Me.chkErinnerungAktiv.TabIndex = 10
        Me.chkErinnerungAktiv.Text = "Erinnerungen übertragen"
        Me.chkErinnerungAktiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkErinnerungAktiv.UseVisualStyleBackColor = True
        '
        'grpGelöschteTermine
        '
        Me.grpGelöschteTermine.Controls.Add(Me.EvrovanRadioButton7)
        Me.grpGelöschteTermine.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpGelöschteTermine.Controls.Add(Me.EvrovanRadioButton5)
        Me.grpGelöschteTermine.Controls.Add(Me.EvrovanRadioButton6)
        Me.grpGelöschteTermine.Location = New System.Drawing.Point(277, 19)
        Me.grpGelöschteTermine.Name = "grpGelöschteTermine"
        Me.grpGelöschteTermine.Size = New System.Drawing.Size(335, 157)
        Me.grpGelöschteTermine.EvrovanScalingEnabled = True
        Me.grpGelöschteTermine.TabIndex = 16
        Me.grpGelöschteTermine.TabStop = False
        Me.grpGelöschteTermine.Text = "Gelöschte Termine"
        '
        'EvrovanRadioButton7
        '
        Me.EvrovanRadioButton7.Location = New System.Drawing.Point(16, 109)
        Me.EvrovanRadioButton7.Name = "EvrovanRadioButton7"
        Me.EvrovanRadioButton7.Size = New System.Drawing.Size(289, 24)
        Me.EvrovanRadioButton7.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton7.TabIndex = 3
        Me.EvrovanRadioButton7.Text = "von Google und Terminplaner auflisten"
        Me.EvrovanRadioButton7.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(16, 79)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(207, 24)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton4.TabIndex = 2
        Me.EvrovanRadioButton4.Text = "vom Terminplaner auflisten"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton5
        '
        Me.EvrovanRadioButton5.Location = New System.Drawing.Point(16, 49)
        Me.EvrovanRadioButton5.Name = "EvrovanRadioButton5"
        Me.EvrovanRadioButton5.Size = New System.Drawing.Size(207, 24)
        Me.EvrovanRadioButton5.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton5.TabIndex = 1
        Me.EvrovanRadioButton5.Text = "von Google auflisten"
        Me.EvrovanRadioButton5.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton6
        '
        Me.EvrovanRadioButton6.Checked = True
        Me.EvrovanRadioButton6.Location = New System.Drawing.Point(16, 19)
        Me.EvrovanRadioButton6.Name = "EvrovanRadioButton6"
        Me.EvrovanRadioButton6.Size = New System.Drawing.Size(207, 24)
        Me.EvrovanRadioButton6.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton6.TabIndex = 0
        Me.EvrovanRadioButton6.TabStop = True
        Me.EvrovanRadioButton6.Text = "nicht auflisten"
        Me.EvrovanRadioButton6.UseVisualStyleBackColor = True
        '
        'grpGleichZeitTerminänderung
        '
        Me.grpGleichZeitTerminänderung.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpGleichZeitTerminänderung.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpGleichZeitTerminänderung.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpGleichZeitTerminänderung.Location = New System.Drawing.Point(6, 19)
        Me.grpGleichZeitTerminänderung.Name = "grpGleichZeitTerminänderung"
        Me.grpGleichZeitTerminänderung.Size = New System.Drawing.Size(265, 157)
        Me.grpGleichZeitTerminänderung.EvrovanScalingEnabled = True
        Me.grpGleichZeitTerminänderung.TabIndex = 15
        Me.grpGleichZeitTerminänderung.TabStop = False
        Me.grpGleichZeitTerminänderung.Text = "Bei gleichzeitiger Terminänderung"
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(16, 79)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(212, 24)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton3.TabIndex = 2
        Me.EvrovanRadioButton3.Text = "Google Kalender  bevorzugen"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(16, 49)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(212, 24)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 1
        Me.EvrovanRadioButton2.Text = "Terminplaner bevorzugen"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.Checked = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(16, 19)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(212, 24)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton1.TabIndex = 0
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "Unterschiede auflisten"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'TabIndividuellerText
        '
        Me.TabIndividuellerText.Controls.Add(Me.SubFormTermintext)
        Me.TabIndividuellerText.Location = New System.Drawing.Point(4, 22)
        Me.TabIndividuellerText.Name = "TabIndividuellerText"
        Me.TabIndividuellerText.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIndividuellerText.Size = New System.Drawing.Size(632, 431)
        Me.TabIndividuellerText.TabIndex = 1
        Me.TabIndividuellerText.Text = "Individueller Termintext"
        Me.TabIndividuellerText.UseVisualStyleBackColor = True
        '
        'SubFormTermintext
        '
        Me.SubFormTermintext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormTermintext.Location = New System.Drawing.Point(3, 3)
        Me.SubFormTermintext.Name = "SubFormTermintext"
        Me.SubFormTermintext.Size = New System.Drawing.Size(626, 425)
        Me.SubFormTermintext.SubForm = Nothing
        Me.SubFormTermintext.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormTermintext.SubFormOhneClose = Nothing
        Me.SubFormTermintext.TabIndex = 0
        '
        'tpGKalenderKonfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 481)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "tpGKalenderKonfiguration"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpGKalenderHistorie"
        Me.TabControl1.ResumeLayout(False)
        Me.TabAllgemein.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.grpGelöschteTermine.ResumeLayout(False)
        Me.grpGleichZeitTerminänderung.ResumeLayout(False)
        Me.TabIndividuellerText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAllgemein As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKalGoogleIntervall As VorgabeComboBox
    Friend WithEvents chkKalenderAkt As VorgabeCheckBox
    Friend WithEvents cmbKalenderAktInterval As VorgabeComboBox
    Friend WithEvents lblIntervallInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblIntervallInfo1 As System.Windows.Forms.Label
    Friend WithEvents chkAutoSyncAktivierbar As VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbHistorieTage As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbStandardTerminart As Quatero.Controls.EvrovanComboBox
    Friend WithEvents chkTerminartInTitel As System.Windows.Forms.CheckBox
    Friend WithEvents chkErinnerungAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents grpGelöschteTermine As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton7 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton5 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton6 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpGleichZeitTerminänderung As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents TabIndividuellerText As System.Windows.Forms.TabPage
    Friend WithEvents SubFormTermintext As Quatero.Controls.SubFormHolder
    Friend WithEvents btnGoogleKontoEntfernen As Quatero.Controls.EvrovanButton
End Class
