<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeKalender
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSkalaGenauigkeit = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cmbWochentage = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbSkalaWochenGenauigkeit = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkZeilenumbruch = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbSkalaBis = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cmbSkalaVon = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkDragDrop = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkTerminInfo = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cmbKalenderAktInterval = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkKalenderAkt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbMonatsansichtAnzahlTermine = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbStundenProSpalte = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAnzahlMonteure = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(237, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 18)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Minuten"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 18)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Tagesskala Genauigkeit"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSkalaGenauigkeit
        '
        Me.cmbSkalaGenauigkeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkalaGenauigkeit.FormattingEnabled = True
        Me.cmbSkalaGenauigkeit.Items.AddRange(New Object() {"5", "10", "15", "30", "60"})
        Me.cmbSkalaGenauigkeit.Location = New System.Drawing.Point(170, 73)
        Me.cmbSkalaGenauigkeit.Name = "cmbSkalaGenauigkeit"
        Me.cmbSkalaGenauigkeit.Size = New System.Drawing.Size(60, 21)
        Me.cmbSkalaGenauigkeit.TabIndex = 50
        Me.cmbSkalaGenauigkeit.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbSkalaGenauigkeit.VorgabeDefaultValue = "30"
        Me.cmbSkalaGenauigkeit.VorgabeInfoText = "DragDrop Schritte in der Tagesansicht. "
        Me.cmbSkalaGenauigkeit.VorgabeKey = "TerminSkalaGenauigkeit"
        Me.cmbSkalaGenauigkeit.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Berechtigungen
        Me.cmbSkalaGenauigkeit.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbWochentage
        '
        Me.cmbWochentage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWochentage.FormattingEnabled = True
        Me.cmbWochentage.Location = New System.Drawing.Point(170, 127)
        Me.cmbWochentage.Name = "cmbWochentage"
        Me.cmbWochentage.Size = New System.Drawing.Size(138, 21)
        Me.cmbWochentage.TabIndex = 59
        Me.cmbWochentage.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbWochentage.VorgabeDefaultValue = "6"
        Me.cmbWochentage.VorgabeInfoText = "Einstellung ob 5, 6 oder 7 Tage Woche im Terminplaner angezeigt werden soll."
        Me.cmbWochentage.VorgabeKey = "TerminWochentage"
        Me.cmbWochentage.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Berechtigungen
        Me.cmbWochentage.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(44, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 18)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Wochentage"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(236, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Minuten"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Wochenskala Genauigkeit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSkalaWochenGenauigkeit
        '
        Me.cmbSkalaWochenGenauigkeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkalaWochenGenauigkeit.FormattingEnabled = True
        Me.cmbSkalaWochenGenauigkeit.Items.AddRange(New Object() {"5", "10", "15", "30", "60"})
        Me.cmbSkalaWochenGenauigkeit.Location = New System.Drawing.Point(170, 100)
        Me.cmbSkalaWochenGenauigkeit.Name = "cmbSkalaWochenGenauigkeit"
        Me.cmbSkalaWochenGenauigkeit.Size = New System.Drawing.Size(60, 21)
        Me.cmbSkalaWochenGenauigkeit.TabIndex = 53
        Me.cmbSkalaWochenGenauigkeit.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbSkalaWochenGenauigkeit.VorgabeDefaultValue = "60"
        Me.cmbSkalaWochenGenauigkeit.VorgabeInfoText = "DragDrop Schritte in der Wochenansicht "
        Me.cmbSkalaWochenGenauigkeit.VorgabeKey = "TerminSkalaWochenGenauigkeit"
        Me.cmbSkalaWochenGenauigkeit.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Berechtigungen
        Me.cmbSkalaWochenGenauigkeit.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.chkZeilenumbruch)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox4.Controls.Add(Me.cmbWochentage)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.cmbSkalaWochenGenauigkeit)
        Me.GroupBox4.Controls.Add(Me.cmbSkalaBis)
        Me.GroupBox4.Controls.Add(Me.cmbSkalaGenauigkeit)
        Me.GroupBox4.Controls.Add(Me.cmbSkalaVon)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(514, 268)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Globale Einstellungen"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(17, 197)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(152, 51)
        Me.Label22.TabIndex = 83
        Me.Label22.Text = "Termin- Outlookverknüpfung Symbol anzeigen"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(170, 197)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 82
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "-1"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Soll in den Terminplaneransichten bei Terminen mit Outlook Verknüpfung ein Outlook" & _
            "symbol angezeigt werden."
        Me.VorgabeCheckBox4.VorgabeKey = "TpOutlookVerknpfAnzeigen"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(1, 154)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 14)
        Me.Label21.TabIndex = 81
        Me.Label21.Text = "Terminanzeige Zeilenumbruch"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkZeilenumbruch
        '
        Me.chkZeilenumbruch.AutoSize = True
        Me.chkZeilenumbruch.Location = New System.Drawing.Point(170, 154)
        Me.chkZeilenumbruch.Name = "chkZeilenumbruch"
        Me.chkZeilenumbruch.Size = New System.Drawing.Size(15, 14)
        Me.chkZeilenumbruch.TabIndex = 80
        Me.chkZeilenumbruch.UseVisualStyleBackColor = True
        Me.chkZeilenumbruch.VorgabeDefaultValue = "1"
        Me.chkZeilenumbruch.VorgabeInfoText = "Bei Auswahl werden Zeilenumbrüche innerhalb der Bemerkung auch angezeigt."
        Me.chkZeilenumbruch.VorgabeKey = "TerminBeschreibungMitZeilenUmbruch"
        Me.chkZeilenumbruch.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Berechtigungen
        Me.chkZeilenumbruch.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(17, 175)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(146, 14)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Monteurfarbe aktiv"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(170, 175)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 78
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Beinflusst ob in allen Ansichten die Monteure in Ihrer zugeordneten Farbe angezei" & _
            "gt werden sollen."
        Me.VorgabeCheckBox2.VorgabeKey = "TpMonteureFarbigAnzeigen"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(47, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 18)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "SkalaBis"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSkalaBis
        '
        Me.cmbSkalaBis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkalaBis.FormattingEnabled = True
        Me.cmbSkalaBis.Items.AddRange(New Object() {"4", "6", "8", "10", "12", "14", "16", "18", "20", "22", "24"})
        Me.cmbSkalaBis.Location = New System.Drawing.Point(170, 46)
        Me.cmbSkalaBis.Name = "cmbSkalaBis"
        Me.cmbSkalaBis.Size = New System.Drawing.Size(60, 21)
        Me.cmbSkalaBis.TabIndex = 52
        Me.cmbSkalaBis.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbSkalaBis.VorgabeDefaultValue = "22"
        Me.cmbSkalaBis.VorgabeInfoText = "Ende der Terminplaner Skala."
        Me.cmbSkalaBis.VorgabeKey = "TerminScalaBis"
        Me.cmbSkalaBis.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Berechtigungen
        Me.cmbSkalaBis.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbSkalaVon
        '
        Me.cmbSkalaVon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSkalaVon.FormattingEnabled = True
        Me.cmbSkalaVon.Items.AddRange(New Object() {"0", "2", "4", "6", "8", "10", "12", "14", "16", "18", "20"})
        Me.cmbSkalaVon.Location = New System.Drawing.Point(170, 19)
        Me.cmbSkalaVon.Name = "cmbSkalaVon"
        Me.cmbSkalaVon.Size = New System.Drawing.Size(60, 21)
        Me.cmbSkalaVon.TabIndex = 51
        Me.cmbSkalaVon.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbSkalaVon.VorgabeDefaultValue = "6"
        Me.cmbSkalaVon.VorgabeInfoText = "Beginn der Terminplanerskala."
        Me.cmbSkalaVon.VorgabeKey = "TerminScalaVon"
        Me.cmbSkalaVon.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Berechtigungen
        Me.cmbSkalaVon.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(47, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 18)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "SkalaVon"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.chkDragDrop)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.chkTerminInfo)
        Me.GroupBox5.Controls.Add(Me.cmbKalenderAktInterval)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.chkKalenderAkt)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.cmbMonatsansichtAnzahlTermine)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.cmbStundenProSpalte)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtAnzahlMonteure)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 286)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(514, 241)
        Me.GroupBox5.TabIndex = 50
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Lokale Einstellungen"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(17, 195)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(146, 28)
        Me.Label20.TabIndex = 79
        Me.Label20.Text = "Heute Knopf Ansicht beibehalten"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(171, 195)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 78
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox3.VorgabeInfoText = "Soll beim drücken des ""Heute"" Knopfes die aktuelle Ansicht beibehalten werden."
        Me.VorgabeCheckBox3.VorgabeKey = "TpHeuteInAktuellerAnsicht"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(17, 174)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(146, 14)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "Termin DragDrop"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkDragDrop
        '
        Me.chkDragDrop.AutoSize = True
        Me.chkDragDrop.Location = New System.Drawing.Point(171, 174)
        Me.chkDragDrop.Name = "chkDragDrop"
        Me.chkDragDrop.Size = New System.Drawing.Size(15, 14)
        Me.chkDragDrop.TabIndex = 76
        Me.chkDragDrop.UseVisualStyleBackColor = True
        Me.chkDragDrop.VorgabeDefaultValue = "1"
        Me.chkDragDrop.VorgabeInfoText = "Ob Termine mittels Maus-DragDrop in den Terminübersichten verschoben werden dürf" & _
            "en."
        Me.chkDragDrop.VorgabeKey = "TerminDragDrop"
        Me.chkDragDrop.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.chkDragDrop.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(5, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(158, 14)
        Me.Label18.TabIndex = 75
        Me.Label18.Text = "Termininfo anzeigen "
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTerminInfo
        '
        Me.chkTerminInfo.AutoSize = True
        Me.chkTerminInfo.Location = New System.Drawing.Point(171, 151)
        Me.chkTerminInfo.Name = "chkTerminInfo"
        Me.chkTerminInfo.Size = New System.Drawing.Size(15, 14)
        Me.chkTerminInfo.TabIndex = 74
        Me.chkTerminInfo.UseVisualStyleBackColor = True
        Me.chkTerminInfo.VorgabeDefaultValue = "0"
        Me.chkTerminInfo.VorgabeInfoText = "Wenn kurze Zeit der Mauszeiger über einen Termin still steht wird bei Auswahl det" & _
            "ails zum Terminangezeigt."
        Me.chkTerminInfo.VorgabeKey = "TermininfoAnzeigen"
        Me.chkTerminInfo.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.chkTerminInfo.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cmbKalenderAktInterval
        '
        Me.cmbKalenderAktInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKalenderAktInterval.FormattingEnabled = True
        Me.cmbKalenderAktInterval.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "40", "50", "60", "90", "120", "180", "240", "300", "600", "900"})
        Me.cmbKalenderAktInterval.Location = New System.Drawing.Point(224, 125)
        Me.cmbKalenderAktInterval.Name = "cmbKalenderAktInterval"
        Me.cmbKalenderAktInterval.Size = New System.Drawing.Size(60, 21)
        Me.cmbKalenderAktInterval.TabIndex = 73
        Me.cmbKalenderAktInterval.Tag = "KalenderAktInterv"
        Me.cmbKalenderAktInterval.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbKalenderAktInterval.VorgabeDefaultValue = "10"
        Me.cmbKalenderAktInterval.VorgabeInfoText = "Zeitinterval der Kalenderaktualisierung."
        Me.cmbKalenderAktInterval.VorgabeKey = "RefreshTimerInterval"
        Me.cmbKalenderAktInterval.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.cmbKalenderAktInterval.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(286, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 72
        Me.Label16.Tag = "KalenderAktInterv"
        Me.Label16.Text = "Sekunden"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(192, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 14)
        Me.Label15.TabIndex = 71
        Me.Label15.Tag = "KalenderAktInterv"
        Me.Label15.Text = "alle"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(26, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(137, 13)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "Kalender aktualisieren"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkKalenderAkt
        '
        Me.chkKalenderAkt.AutoSize = True
        Me.chkKalenderAkt.Location = New System.Drawing.Point(171, 128)
        Me.chkKalenderAkt.Name = "chkKalenderAkt"
        Me.chkKalenderAkt.Size = New System.Drawing.Size(15, 14)
        Me.chkKalenderAkt.TabIndex = 69
        Me.chkKalenderAkt.UseVisualStyleBackColor = True
        Me.chkKalenderAkt.VorgabeDefaultValue = "False"
        Me.chkKalenderAkt.VorgabeInfoText = "Der Kalender wird in dem angegebenen Zeitinterval aktualisiert."
        Me.chkKalenderAkt.VorgabeKey = "RefreshTimerAktiv"
        Me.chkKalenderAkt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.chkKalenderAkt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(237, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Termine anzeigen"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(23, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 13)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Monatsansicht "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbMonatsansichtAnzahlTermine
        '
        Me.cmbMonatsansichtAnzahlTermine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonatsansichtAnzahlTermine.FormattingEnabled = True
        Me.cmbMonatsansichtAnzahlTermine.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbMonatsansichtAnzahlTermine.Location = New System.Drawing.Point(170, 81)
        Me.cmbMonatsansichtAnzahlTermine.Name = "cmbMonatsansichtAnzahlTermine"
        Me.cmbMonatsansichtAnzahlTermine.Size = New System.Drawing.Size(60, 21)
        Me.cmbMonatsansichtAnzahlTermine.TabIndex = 66
        Me.cmbMonatsansichtAnzahlTermine.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbMonatsansichtAnzahlTermine.VorgabeDefaultValue = "2"
        Me.cmbMonatsansichtAnzahlTermine.VorgabeInfoText = "Anzahl der Termine die in der Monatsansicht auf einen Blick für einen Monteur zu " & _
            "sehen sind, wenn mehrere Termine an einem Tag stattfinden."
        Me.cmbMonatsansichtAnzahlTermine.VorgabeKey = "Monatasansicht_TermineProZeile"
        Me.cmbMonatsansichtAnzahlTermine.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.cmbMonatsansichtAnzahlTermine.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "KW anzeigen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(171, 108)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 64
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Bewirkt das im Navigationskalender sowie in der Wochenansichtüberschrift die Kale" & _
            "nderwoche angezeigt wird."
        Me.VorgabeCheckBox1.VorgabeKey = "TerminKWAnsicht"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(237, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Stunden"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Stunden pro Spalte"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbStundenProSpalte
        '
        Me.cmbStundenProSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStundenProSpalte.FormattingEnabled = True
        Me.cmbStundenProSpalte.Location = New System.Drawing.Point(170, 54)
        Me.cmbStundenProSpalte.Name = "cmbStundenProSpalte"
        Me.cmbStundenProSpalte.Size = New System.Drawing.Size(60, 21)
        Me.cmbStundenProSpalte.TabIndex = 61
        Me.cmbStundenProSpalte.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.cmbStundenProSpalte.VorgabeDefaultValue = "4"
        Me.cmbStundenProSpalte.VorgabeInfoText = "Wie viele Stunden pro Spalte in der Wochenansicht angezeigt werden. Abhängig von S" & _
            "kalaVon und SkalaBis."
        Me.cmbStundenProSpalte.VorgabeKey = "TerminStundenProSpalte"
        Me.cmbStundenProSpalte.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.cmbStundenProSpalte.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(157, 17)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Monteure pro Kalenderseite"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnzahlMonteure
        '
        Me.txtAnzahlMonteure.Location = New System.Drawing.Point(170, 28)
        Me.txtAnzahlMonteure.Name = "txtAnzahlMonteure"
        Me.txtAnzahlMonteure.Size = New System.Drawing.Size(60, 20)
        Me.txtAnzahlMonteure.TabIndex = 45
        Me.txtAnzahlMonteure.VorgabeDefaultValue = "8"
        Me.txtAnzahlMonteure.VorgabeInfoText = "Anzahl der Monteure die auf einen Blick in den Terminansichten zu sehen sind."
        Me.txtAnzahlMonteure.VorgabeKey = "TerminAnzahlObjekte"
        Me.txtAnzahlMonteure.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Grundeinstellungen
        Me.txtAnzahlMonteure.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tpVorgabeKalender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(539, 539)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Name = "tpVorgabeKalender"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSkalaGenauigkeit As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbSkalaWochenGenauigkeit As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbSkalaBis As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents cmbSkalaVon As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbWochentage As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbStundenProSpalte As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAnzahlMonteure As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbMonatsansichtAnzahlTermine As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkKalenderAkt As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbKalenderAktInterval As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkDragDrop As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkTerminInfo As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkZeilenumbruch As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox

End Class
