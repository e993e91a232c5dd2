Partial Class Chef_dashboard_Vorgaben
    Inherits VorgabeForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Chef_dashboard_Vorgaben))
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.CheckBox8 = New VorgabeCheckBox()
        Me.CheckBox7 = New VorgabeCheckBox()
        Me.CheckBox6 = New VorgabeCheckBox()
        Me.CheckBox5 = New VorgabeCheckBox()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox17 = New VorgabeCheckBox()
        Me.drpAuswertung01 = New VorgabeComboBox()
        Me.VorgabeCheckBox59 = New VorgabeCheckBox()
        Me.VorgabeCheckBox58 = New VorgabeCheckBox()
        Me.CheckBox4 = New VorgabeCheckBox()
        Me.CheckBox3 = New VorgabeCheckBox()
        Me.CheckBox2 = New VorgabeCheckBox()
        Me.Regie01 = New VorgabeCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox9 = New VorgabeCheckBox()
        Me.VorgabeCheckBox10 = New VorgabeCheckBox()
        Me.VorgabeCheckBox11 = New VorgabeCheckBox()
        Me.VorgabeCheckBox13 = New VorgabeCheckBox()
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox33 = New VorgabeCheckBox()
        Me.drpAuswertung02 = New VorgabeComboBox()
        Me.VorgabeCheckBox60 = New VorgabeCheckBox()
        Me.VorgabeCheckBox61 = New VorgabeCheckBox()
        Me.VorgabeCheckBox14 = New VorgabeCheckBox()
        Me.VorgabeCheckBox15 = New VorgabeCheckBox()
        Me.VorgabeCheckBox16 = New VorgabeCheckBox()
        Me.Regie02 = New VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox26 = New VorgabeCheckBox()
        Me.VorgabeCheckBox27 = New VorgabeCheckBox()
        Me.VorgabeCheckBox28 = New VorgabeCheckBox()
        Me.VorgabeCheckBox29 = New VorgabeCheckBox()
        Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox41 = New VorgabeCheckBox()
        Me.drpAuswertung03 = New VorgabeComboBox()
        Me.VorgabeCheckBox62 = New VorgabeCheckBox()
        Me.VorgabeCheckBox63 = New VorgabeCheckBox()
        Me.VorgabeCheckBox30 = New VorgabeCheckBox()
        Me.VorgabeCheckBox31 = New VorgabeCheckBox()
        Me.VorgabeCheckBox32 = New VorgabeCheckBox()
        Me.Regie03 = New VorgabeCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox7 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox34 = New VorgabeCheckBox()
        Me.VorgabeCheckBox35 = New VorgabeCheckBox()
        Me.VorgabeCheckBox36 = New VorgabeCheckBox()
        Me.VorgabeCheckBox37 = New VorgabeCheckBox()
        Me.EvrovanGroupBox8 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox49 = New VorgabeCheckBox()
        Me.drpAuswertung04 = New VorgabeComboBox()
        Me.VorgabeCheckBox64 = New VorgabeCheckBox()
        Me.VorgabeCheckBox65 = New VorgabeCheckBox()
        Me.VorgabeCheckBox38 = New VorgabeCheckBox()
        Me.VorgabeCheckBox39 = New VorgabeCheckBox()
        Me.VorgabeCheckBox40 = New VorgabeCheckBox()
        Me.Regie04 = New VorgabeCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox9 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox42 = New VorgabeCheckBox()
        Me.VorgabeCheckBox43 = New VorgabeCheckBox()
        Me.VorgabeCheckBox44 = New VorgabeCheckBox()
        Me.VorgabeCheckBox45 = New VorgabeCheckBox()
        Me.EvrovanGroupBox10 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox57 = New VorgabeCheckBox()
        Me.drpAuswertung05 = New VorgabeComboBox()
        Me.VorgabeCheckBox66 = New VorgabeCheckBox()
        Me.VorgabeCheckBox67 = New VorgabeCheckBox()
        Me.VorgabeCheckBox46 = New VorgabeCheckBox()
        Me.VorgabeCheckBox47 = New VorgabeCheckBox()
        Me.VorgabeCheckBox48 = New VorgabeCheckBox()
        Me.Regie05 = New VorgabeCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox11 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox50 = New VorgabeCheckBox()
        Me.VorgabeCheckBox51 = New VorgabeCheckBox()
        Me.VorgabeCheckBox52 = New VorgabeCheckBox()
        Me.VorgabeCheckBox53 = New VorgabeCheckBox()
        Me.EvrovanGroupBox12 = New Quatero.Controls.EvrovanGroupBox()
        Me.VorgabeCheckBox70 = New VorgabeCheckBox()
        Me.drpAuswertung06 = New VorgabeComboBox()
        Me.VorgabeCheckBox68 = New VorgabeCheckBox()
        Me.VorgabeCheckBox69 = New VorgabeCheckBox()
        Me.VorgabeCheckBox54 = New VorgabeCheckBox()
        Me.VorgabeCheckBox55 = New VorgabeCheckBox()
        Me.VorgabeCheckBox56 = New VorgabeCheckBox()
        Me.Regie06 = New VorgabeCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StatistID = New Quatero.Controls.EvrovanTextBox()
        Me.UeberID = New Quatero.Controls.EvrovanTextBox()
        Me.ImportStart = New Quatero.Controls.EvrovanButton()
        Me.SQL_Script = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Drucken = New System.Windows.Forms.GroupBox()
        Me.Formvorlage = New VorgabeComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox12 = New VorgabeCheckBox()
        Me.VorgabeComboBox1 = New VorgabeComboBox()
        Me.VorgabeCheckBox1 = New VorgabeCheckBox()
        Me.VorgabeCheckBox2 = New VorgabeCheckBox()
        Me.VorgabeCheckBox3 = New VorgabeCheckBox()
        Me.VorgabeCheckBox4 = New VorgabeCheckBox()
        Me.VorgabeCheckBox5 = New VorgabeCheckBox()
        Me.VorgabeCheckBox6 = New VorgabeCheckBox()
        Me.VorgabeCheckBox7 = New VorgabeCheckBox()
        Me.VorgabeCheckBox8 = New VorgabeCheckBox()
        Me.VorgabeMCComboBox1 = New VorgabeMCComboBox()
        Me.VorgabeCheckBox18 = New VorgabeCheckBox()
        Me.VorgabeCheckBox19 = New VorgabeCheckBox()
        Me.VorgabeCheckBox20 = New VorgabeCheckBox()
        Me.VorgabeCheckBox21 = New VorgabeCheckBox()
        Me.VorgabeCheckBox22 = New VorgabeCheckBox()
        Me.VorgabeCheckBox23 = New VorgabeCheckBox()
        Me.VorgabeCheckBox24 = New VorgabeCheckBox()
        Me.VorgabeCheckBox25 = New VorgabeCheckBox()
        Me.VorgabeMCComboBox3 = New VorgabeMCComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.EvrovanGroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.EvrovanGroupBox7.SuspendLayout()
        Me.EvrovanGroupBox8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.EvrovanGroupBox9.SuspendLayout()
        Me.EvrovanGroupBox10.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.EvrovanGroupBox11.SuspendLayout()
        Me.EvrovanGroupBox12.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Drucken.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(89, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Aktueller Händler"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(87, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Standard Händler"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(490, 353)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabPage1.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(482, 327)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Auswertung 01"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.CheckBox8)
        Me.EvrovanGroupBox2.Controls.Add(Me.CheckBox7)
        Me.EvrovanGroupBox2.Controls.Add(Me.CheckBox6)
        Me.EvrovanGroupBox2.Controls.Add(Me.CheckBox5)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(27, 193)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(402, 119)
        Me.EvrovanGroupBox2.TabIndex = 6
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Zeitraum"
        '
        'CheckBox8
        '
        Me.CheckBox8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox8.Location = New System.Drawing.Point(86, 88)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox8.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox8.TabIndex = 26
        Me.CheckBox8.Text = "Jahr"
        Me.CheckBox8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox8.UseMnemonic = False
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.CheckBox8.VorgabeDefaultValue = "False"
        Me.CheckBox8.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.CheckBox8.VorgabeKey = "Chef_Desk01_Zeit_aktuellesJahr"
        Me.CheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox8.VorgabeTyp = VorgabeType.LocalValue
        '
        'CheckBox7
        '
        Me.CheckBox7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox7.Location = New System.Drawing.Point(86, 65)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox7.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox7.TabIndex = 25
        Me.CheckBox7.Text = "Monat"
        Me.CheckBox7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox7.UseMnemonic = False
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.CheckBox7.VorgabeDefaultValue = "False"
        Me.CheckBox7.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.CheckBox7.VorgabeKey = "Chef_Desk01_Zeit_aktuellerMonat"
        Me.CheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox7.VorgabeTyp = VorgabeType.LocalValue
        '
        'CheckBox6
        '
        Me.CheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox6.Location = New System.Drawing.Point(86, 42)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox6.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox6.TabIndex = 24
        Me.CheckBox6.Text = "Woche"
        Me.CheckBox6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox6.UseMnemonic = False
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.CheckBox6.VorgabeDefaultValue = "False"
        Me.CheckBox6.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.CheckBox6.VorgabeKey = "Chef_Desk01_Zeit_aktuelleWoche"
        Me.CheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox6.VorgabeTyp = VorgabeType.LocalValue
        '
        'CheckBox5
        '
        Me.CheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox5.Location = New System.Drawing.Point(86, 19)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox5.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox5.TabIndex = 23
        Me.CheckBox5.Text = "Alles"
        Me.CheckBox5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox5.UseMnemonic = False
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.VorgabeDefaultValue = "True"
        Me.CheckBox5.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.CheckBox5.VorgabeKey = "Chef_Desk01_Zeit_Alles"
        Me.CheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox5.VorgabeTyp = VorgabeType.LocalValue
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox17)
        Me.EvrovanGroupBox1.Controls.Add(Me.drpAuswertung01)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox59)
        Me.EvrovanGroupBox1.Controls.Add(Me.VorgabeCheckBox58)
        Me.EvrovanGroupBox1.Controls.Add(Me.CheckBox4)
        Me.EvrovanGroupBox1.Controls.Add(Me.CheckBox3)
        Me.EvrovanGroupBox1.Controls.Add(Me.CheckBox2)
        Me.EvrovanGroupBox1.Controls.Add(Me.Regie01)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(27, 19)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(402, 157)
        Me.EvrovanGroupBox1.TabIndex = 5
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Statistikauswahl mit"
        '
        'VorgabeCheckBox17
        '
        Me.VorgabeCheckBox17.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox17.Location = New System.Drawing.Point(17, 97)
        Me.VorgabeCheckBox17.Name = "VorgabeCheckBox17"
        Me.VorgabeCheckBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox17.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox17.TabIndex = 29
        Me.VorgabeCheckBox17.Text = "Individual"
        Me.VorgabeCheckBox17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox17.UseMnemonic = False
        Me.VorgabeCheckBox17.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox17.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox17.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox17.VorgabeKey = "Chef_Desk01_MitIndividual"
        Me.VorgabeCheckBox17.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox17.VorgabeTyp = VorgabeType.LocalValue
        '
        'drpAuswertung01
        '
        Me.drpAuswertung01.FormattingEnabled = True
        Me.drpAuswertung01.Location = New System.Drawing.Point(148, 125)
        Me.drpAuswertung01.Name = "drpAuswertung01"
        Me.drpAuswertung01.Size = New System.Drawing.Size(230, 21)
        Me.drpAuswertung01.TabIndex = 28
        Me.drpAuswertung01.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.drpAuswertung01.VorgabeDefaultValue = "1001"
        Me.drpAuswertung01.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.drpAuswertung01.VorgabeKey = "Chef_Desk01_StandardAuswertung"
        Me.drpAuswertung01.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.drpAuswertung01.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox59
        '
        Me.VorgabeCheckBox59.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox59.Location = New System.Drawing.Point(276, 51)
        Me.VorgabeCheckBox59.Name = "VorgabeCheckBox59"
        Me.VorgabeCheckBox59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox59.Size = New System.Drawing.Size(102, 17)
        Me.VorgabeCheckBox59.TabIndex = 27
        Me.VorgabeCheckBox59.Tag = "EVROVAN"
        Me.VorgabeCheckBox59.Text = "Kredioren"
        Me.VorgabeCheckBox59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox59.UseMnemonic = False
        Me.VorgabeCheckBox59.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox59.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox59.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox59.VorgabeKey = "Chef_Desk01_MitKreditoren"
        Me.VorgabeCheckBox59.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox59.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox58
        '
        Me.VorgabeCheckBox58.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox58.Location = New System.Drawing.Point(289, 74)
        Me.VorgabeCheckBox58.Name = "VorgabeCheckBox58"
        Me.VorgabeCheckBox58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox58.Size = New System.Drawing.Size(89, 17)
        Me.VorgabeCheckBox58.TabIndex = 26
        Me.VorgabeCheckBox58.Tag = "EVROVAN"
        Me.VorgabeCheckBox58.Text = "Debitoren"
        Me.VorgabeCheckBox58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox58.UseMnemonic = False
        Me.VorgabeCheckBox58.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox58.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox58.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox58.VorgabeKey = "Chef_Desk01_MitDebitoren"
        Me.VorgabeCheckBox58.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox58.VorgabeTyp = VorgabeType.LocalValue
        '
        'CheckBox4
        '
        Me.CheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox4.Location = New System.Drawing.Point(17, 74)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox4.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox4.TabIndex = 25
        Me.CheckBox4.Text = "Artikel"
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox4.UseMnemonic = False
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.VorgabeDefaultValue = "True"
        Me.CheckBox4.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.CheckBox4.VorgabeKey = "Chef_Desk01_MitArtikel"
        Me.CheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox4.VorgabeTyp = VorgabeType.LocalValue
        '
        'CheckBox3
        '
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.Location = New System.Drawing.Point(17, 51)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox3.TabIndex = 24
        Me.CheckBox3.Text = "Kasse"
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.UseMnemonic = False
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.VorgabeDefaultValue = "True"
        Me.CheckBox3.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.CheckBox3.VorgabeKey = "Chef_Desk01_MitKasse"
        Me.CheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox3.VorgabeTyp = VorgabeType.LocalValue
        '
        'CheckBox2
        '
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Location = New System.Drawing.Point(265, 28)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox2.TabIndex = 23
        Me.CheckBox2.Tag = "EVROVAN"
        Me.CheckBox2.Text = "Projektauftrag"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.UseMnemonic = False
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.VorgabeDefaultValue = "True"
        Me.CheckBox2.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.CheckBox2.VorgabeKey = "Chef_Desk01_MitProjekt"
        Me.CheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.CheckBox2.VorgabeTyp = VorgabeType.LocalValue
        '
        'Regie01
        '
        Me.Regie01.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Regie01.Location = New System.Drawing.Point(17, 28)
        Me.Regie01.Name = "Regie01"
        Me.Regie01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Regie01.Size = New System.Drawing.Size(147, 17)
        Me.Regie01.TabIndex = 22
        Me.Regie01.Text = "Regieauftrag"
        Me.Regie01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Regie01.UseVisualStyleBackColor = True
        Me.Regie01.VorgabeDefaultValue = "True"
        Me.Regie01.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.Regie01.VorgabeKey = "Chef_Desk01_MitRegie"
        Me.Regie01.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Regie01.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 18)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Standard Auswertung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.EvrovanGroupBox3)
        Me.TabPage2.Controls.Add(Me.EvrovanGroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(482, 327)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Auswertung 02"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.VorgabeCheckBox9)
        Me.EvrovanGroupBox3.Controls.Add(Me.VorgabeCheckBox10)
        Me.EvrovanGroupBox3.Controls.Add(Me.VorgabeCheckBox11)
        Me.EvrovanGroupBox3.Controls.Add(Me.VorgabeCheckBox13)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(27, 193)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(402, 119)
        Me.EvrovanGroupBox3.TabIndex = 6
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Zeitraum"
        '
        'VorgabeCheckBox9
        '
        Me.VorgabeCheckBox9.Location = New System.Drawing.Point(49, 88)
        Me.VorgabeCheckBox9.Name = "VorgabeCheckBox9"
        Me.VorgabeCheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox9.Size = New System.Drawing.Size(115, 16)
        Me.VorgabeCheckBox9.TabIndex = 26
        Me.VorgabeCheckBox9.Text = "Jahr"
        Me.VorgabeCheckBox9.UseMnemonic = False
        Me.VorgabeCheckBox9.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox9.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox9.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox9.VorgabeKey = "Chef_Desk02_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox9.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox10
        '
        Me.VorgabeCheckBox10.Location = New System.Drawing.Point(49, 65)
        Me.VorgabeCheckBox10.Name = "VorgabeCheckBox10"
        Me.VorgabeCheckBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox10.Size = New System.Drawing.Size(115, 17)
        Me.VorgabeCheckBox10.TabIndex = 25
        Me.VorgabeCheckBox10.Text = "Monat"
        Me.VorgabeCheckBox10.UseMnemonic = False
        Me.VorgabeCheckBox10.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox10.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox10.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox10.VorgabeKey = "Chef_Desk02_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox10.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox11
        '
        Me.VorgabeCheckBox11.Location = New System.Drawing.Point(49, 42)
        Me.VorgabeCheckBox11.Name = "VorgabeCheckBox11"
        Me.VorgabeCheckBox11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox11.Size = New System.Drawing.Size(115, 17)
        Me.VorgabeCheckBox11.TabIndex = 24
        Me.VorgabeCheckBox11.Text = "Woche"
        Me.VorgabeCheckBox11.UseMnemonic = False
        Me.VorgabeCheckBox11.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox11.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox11.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox11.VorgabeKey = "Chef_Desk02_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox11.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox11.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox13
        '
        Me.VorgabeCheckBox13.Location = New System.Drawing.Point(76, 19)
        Me.VorgabeCheckBox13.Name = "VorgabeCheckBox13"
        Me.VorgabeCheckBox13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox13.Size = New System.Drawing.Size(88, 17)
        Me.VorgabeCheckBox13.TabIndex = 23
        Me.VorgabeCheckBox13.Text = "Alles"
        Me.VorgabeCheckBox13.UseMnemonic = False
        Me.VorgabeCheckBox13.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox13.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox13.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox13.VorgabeKey = "Chef_Desk02_Zeit_Alles"
        Me.VorgabeCheckBox13.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox13.VorgabeTyp = VorgabeType.LocalValue
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Controls.Add(Me.VorgabeCheckBox33)
        Me.EvrovanGroupBox4.Controls.Add(Me.drpAuswertung02)
        Me.EvrovanGroupBox4.Controls.Add(Me.VorgabeCheckBox60)
        Me.EvrovanGroupBox4.Controls.Add(Me.VorgabeCheckBox61)
        Me.EvrovanGroupBox4.Controls.Add(Me.VorgabeCheckBox14)
        Me.EvrovanGroupBox4.Controls.Add(Me.VorgabeCheckBox15)
        Me.EvrovanGroupBox4.Controls.Add(Me.VorgabeCheckBox16)
        Me.EvrovanGroupBox4.Controls.Add(Me.Regie02)
        Me.EvrovanGroupBox4.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(27, 19)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(402, 157)
        Me.EvrovanGroupBox4.TabIndex = 5
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Statistikauswahl mit"
        '
        'VorgabeCheckBox33
        '
        Me.VorgabeCheckBox33.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox33.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox33.Location = New System.Drawing.Point(17, 97)
        Me.VorgabeCheckBox33.Name = "VorgabeCheckBox33"
        Me.VorgabeCheckBox33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox33.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox33.TabIndex = 31
        Me.VorgabeCheckBox33.Text = "Individual"
        Me.VorgabeCheckBox33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox33.UseMnemonic = False
        Me.VorgabeCheckBox33.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox33.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox33.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox33.VorgabeKey = "Chef_Desk02_MitIndividual"
        Me.VorgabeCheckBox33.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox33.VorgabeTyp = VorgabeType.LocalValue
        '
        'drpAuswertung02
        '
        Me.drpAuswertung02.FormattingEnabled = True
        Me.drpAuswertung02.Location = New System.Drawing.Point(148, 125)
        Me.drpAuswertung02.Name = "drpAuswertung02"
        Me.drpAuswertung02.Size = New System.Drawing.Size(230, 21)
        Me.drpAuswertung02.TabIndex = 30
        Me.drpAuswertung02.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.drpAuswertung02.VorgabeDefaultValue = "1001"
        Me.drpAuswertung02.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.drpAuswertung02.VorgabeKey = "Chef_Desk02_StandardAuswertung"
        Me.drpAuswertung02.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.drpAuswertung02.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox60
        '
        Me.VorgabeCheckBox60.Location = New System.Drawing.Point(226, 51)
        Me.VorgabeCheckBox60.Name = "VorgabeCheckBox60"
        Me.VorgabeCheckBox60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox60.Size = New System.Drawing.Size(152, 17)
        Me.VorgabeCheckBox60.TabIndex = 29
        Me.VorgabeCheckBox60.Tag = "EVROVAN"
        Me.VorgabeCheckBox60.Text = "Kredioren"
        Me.VorgabeCheckBox60.UseMnemonic = False
        Me.VorgabeCheckBox60.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox60.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox60.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox60.VorgabeKey = "Chef_Desk02_MitKreditoren"
        Me.VorgabeCheckBox60.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox60.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox61
        '
        Me.VorgabeCheckBox61.Location = New System.Drawing.Point(226, 74)
        Me.VorgabeCheckBox61.Name = "VorgabeCheckBox61"
        Me.VorgabeCheckBox61.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox61.Size = New System.Drawing.Size(152, 17)
        Me.VorgabeCheckBox61.TabIndex = 28
        Me.VorgabeCheckBox61.Tag = "EVROVAN"
        Me.VorgabeCheckBox61.Text = "Debitoren"
        Me.VorgabeCheckBox61.UseMnemonic = False
        Me.VorgabeCheckBox61.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox61.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox61.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox61.VorgabeKey = "Chef_Desk02_MitDebitoren"
        Me.VorgabeCheckBox61.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox61.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox14
        '
        Me.VorgabeCheckBox14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox14.Location = New System.Drawing.Point(36, 74)
        Me.VorgabeCheckBox14.Name = "VorgabeCheckBox14"
        Me.VorgabeCheckBox14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox14.Size = New System.Drawing.Size(128, 17)
        Me.VorgabeCheckBox14.TabIndex = 25
        Me.VorgabeCheckBox14.Text = "Artikel"
        Me.VorgabeCheckBox14.UseMnemonic = False
        Me.VorgabeCheckBox14.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox14.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox14.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox14.VorgabeKey = "Chef_Desk02_MitArtikel"
        Me.VorgabeCheckBox14.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox14.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox15
        '
        Me.VorgabeCheckBox15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox15.Location = New System.Drawing.Point(36, 51)
        Me.VorgabeCheckBox15.Name = "VorgabeCheckBox15"
        Me.VorgabeCheckBox15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox15.Size = New System.Drawing.Size(128, 17)
        Me.VorgabeCheckBox15.TabIndex = 24
        Me.VorgabeCheckBox15.Text = "Kasse"
        Me.VorgabeCheckBox15.UseMnemonic = False
        Me.VorgabeCheckBox15.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox15.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox15.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox15.VorgabeKey = "Chef_Desk02_MitKasse"
        Me.VorgabeCheckBox15.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox15.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox16
        '
        Me.VorgabeCheckBox16.Location = New System.Drawing.Point(215, 28)
        Me.VorgabeCheckBox16.Name = "VorgabeCheckBox16"
        Me.VorgabeCheckBox16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox16.Size = New System.Drawing.Size(163, 17)
        Me.VorgabeCheckBox16.TabIndex = 23
        Me.VorgabeCheckBox16.Tag = "EVROVAN"
        Me.VorgabeCheckBox16.Text = "Projektauftrag"
        Me.VorgabeCheckBox16.UseMnemonic = False
        Me.VorgabeCheckBox16.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox16.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox16.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox16.VorgabeKey = "Chef_Desk02_MitProjekt"
        Me.VorgabeCheckBox16.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox16.VorgabeTyp = VorgabeType.LocalValue
        '
        'Regie02
        '
        Me.Regie02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Regie02.Location = New System.Drawing.Point(36, 28)
        Me.Regie02.Name = "Regie02"
        Me.Regie02.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Regie02.Size = New System.Drawing.Size(128, 17)
        Me.Regie02.TabIndex = 22
        Me.Regie02.Text = "Regieauftrag"
        Me.Regie02.UseMnemonic = False
        Me.Regie02.UseVisualStyleBackColor = True
        Me.Regie02.VorgabeDefaultValue = "True"
        Me.Regie02.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.Regie02.VorgabeKey = "Chef_Desk02_MitRegie"
        Me.Regie02.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Regie02.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(6, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 18)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Standard Auswertung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.EvrovanGroupBox5)
        Me.TabPage3.Controls.Add(Me.EvrovanGroupBox6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(482, 327)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Auswertung 03"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox5
        '
        Me.EvrovanGroupBox5.Controls.Add(Me.VorgabeCheckBox26)
        Me.EvrovanGroupBox5.Controls.Add(Me.VorgabeCheckBox27)
        Me.EvrovanGroupBox5.Controls.Add(Me.VorgabeCheckBox28)
        Me.EvrovanGroupBox5.Controls.Add(Me.VorgabeCheckBox29)
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(27, 193)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(402, 119)
        Me.EvrovanGroupBox5.TabIndex = 8
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Text = "Zeitraum"
        '
        'VorgabeCheckBox26
        '
        Me.VorgabeCheckBox26.Location = New System.Drawing.Point(91, 85)
        Me.VorgabeCheckBox26.Name = "VorgabeCheckBox26"
        Me.VorgabeCheckBox26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox26.Size = New System.Drawing.Size(73, 25)
        Me.VorgabeCheckBox26.TabIndex = 26
        Me.VorgabeCheckBox26.Text = "Jahr"
        Me.VorgabeCheckBox26.UseMnemonic = False
        Me.VorgabeCheckBox26.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox26.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox26.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox26.VorgabeKey = "Chef_Desk03_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox26.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox26.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox27
        '
        Me.VorgabeCheckBox27.Location = New System.Drawing.Point(61, 65)
        Me.VorgabeCheckBox27.Name = "VorgabeCheckBox27"
        Me.VorgabeCheckBox27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox27.Size = New System.Drawing.Size(103, 17)
        Me.VorgabeCheckBox27.TabIndex = 25
        Me.VorgabeCheckBox27.Text = "Monat"
        Me.VorgabeCheckBox27.UseMnemonic = False
        Me.VorgabeCheckBox27.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox27.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox27.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox27.VorgabeKey = "Chef_Desk03_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox27.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox27.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox28
        '
        Me.VorgabeCheckBox28.Location = New System.Drawing.Point(61, 42)
        Me.VorgabeCheckBox28.Name = "VorgabeCheckBox28"
        Me.VorgabeCheckBox28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox28.Size = New System.Drawing.Size(103, 17)
        Me.VorgabeCheckBox28.TabIndex = 24
        Me.VorgabeCheckBox28.Text = "Woche"
        Me.VorgabeCheckBox28.UseMnemonic = False
        Me.VorgabeCheckBox28.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox28.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox28.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox28.VorgabeKey = "Chef_Desk03_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox28.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox28.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox29
        '
        Me.VorgabeCheckBox29.Location = New System.Drawing.Point(77, 19)
        Me.VorgabeCheckBox29.Name = "VorgabeCheckBox29"
        Me.VorgabeCheckBox29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox29.Size = New System.Drawing.Size(87, 17)
        Me.VorgabeCheckBox29.TabIndex = 23
        Me.VorgabeCheckBox29.Text = "Alles"
        Me.VorgabeCheckBox29.UseMnemonic = False
        Me.VorgabeCheckBox29.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox29.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox29.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox29.VorgabeKey = "Chef_Desk03_Zeit_Alles"
        Me.VorgabeCheckBox29.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox29.VorgabeTyp = VorgabeType.LocalValue
        '
        'EvrovanGroupBox6
        '
        Me.EvrovanGroupBox6.Controls.Add(Me.VorgabeCheckBox41)
        Me.EvrovanGroupBox6.Controls.Add(Me.drpAuswertung03)
        Me.EvrovanGroupBox6.Controls.Add(Me.VorgabeCheckBox62)
        Me.EvrovanGroupBox6.Controls.Add(Me.VorgabeCheckBox63)
        Me.EvrovanGroupBox6.Controls.Add(Me.VorgabeCheckBox30)
        Me.EvrovanGroupBox6.Controls.Add(Me.VorgabeCheckBox31)
        Me.EvrovanGroupBox6.Controls.Add(Me.VorgabeCheckBox32)
        Me.EvrovanGroupBox6.Controls.Add(Me.Regie03)
        Me.EvrovanGroupBox6.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox6.Location = New System.Drawing.Point(27, 19)
        Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
        Me.EvrovanGroupBox6.Size = New System.Drawing.Size(402, 157)
        Me.EvrovanGroupBox6.TabIndex = 7
        Me.EvrovanGroupBox6.TabStop = False
        Me.EvrovanGroupBox6.Text = "Statistikauswahl mit"
        '
        'VorgabeCheckBox41
        '
        Me.VorgabeCheckBox41.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox41.Location = New System.Drawing.Point(17, 97)
        Me.VorgabeCheckBox41.Name = "VorgabeCheckBox41"
        Me.VorgabeCheckBox41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox41.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox41.TabIndex = 31
        Me.VorgabeCheckBox41.Text = "Individual"
        Me.VorgabeCheckBox41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox41.UseMnemonic = False
        Me.VorgabeCheckBox41.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox41.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox41.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox41.VorgabeKey = "Chef_Desk03_MitIndividual"
        Me.VorgabeCheckBox41.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox41.VorgabeTyp = VorgabeType.LocalValue
        '
        'drpAuswertung03
        '
        Me.drpAuswertung03.FormattingEnabled = True
        Me.drpAuswertung03.Location = New System.Drawing.Point(148, 125)
        Me.drpAuswertung03.Name = "drpAuswertung03"
        Me.drpAuswertung03.Size = New System.Drawing.Size(230, 21)
        Me.drpAuswertung03.TabIndex = 30
        Me.drpAuswertung03.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.drpAuswertung03.VorgabeDefaultValue = "1001"
        Me.drpAuswertung03.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.drpAuswertung03.VorgabeKey = "Chef_Desk03_StandardAuswertung"
        Me.drpAuswertung03.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.drpAuswertung03.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox62
        '
        Me.VorgabeCheckBox62.Location = New System.Drawing.Point(227, 51)
        Me.VorgabeCheckBox62.Name = "VorgabeCheckBox62"
        Me.VorgabeCheckBox62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox62.Size = New System.Drawing.Size(151, 17)
        Me.VorgabeCheckBox62.TabIndex = 29
        Me.VorgabeCheckBox62.Tag = "EVROVAN"
        Me.VorgabeCheckBox62.Text = "Kredioren"
        Me.VorgabeCheckBox62.UseMnemonic = False
        Me.VorgabeCheckBox62.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox62.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox62.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox62.VorgabeKey = "Chef_Desk03_MitKreditoren"
        Me.VorgabeCheckBox62.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox62.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox63
        '
        Me.VorgabeCheckBox63.Location = New System.Drawing.Point(243, 74)
        Me.VorgabeCheckBox63.Name = "VorgabeCheckBox63"
        Me.VorgabeCheckBox63.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox63.Size = New System.Drawing.Size(135, 17)
        Me.VorgabeCheckBox63.TabIndex = 28
        Me.VorgabeCheckBox63.Tag = "EVROVAN"
        Me.VorgabeCheckBox63.Text = "Debitoren"
        Me.VorgabeCheckBox63.UseMnemonic = False
        Me.VorgabeCheckBox63.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox63.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox63.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox63.VorgabeKey = "Chef_Desk03_MitDebitoren"
        Me.VorgabeCheckBox63.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox63.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox30
        '
        Me.VorgabeCheckBox30.Location = New System.Drawing.Point(48, 74)
        Me.VorgabeCheckBox30.Name = "VorgabeCheckBox30"
        Me.VorgabeCheckBox30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox30.Size = New System.Drawing.Size(116, 17)
        Me.VorgabeCheckBox30.TabIndex = 25
        Me.VorgabeCheckBox30.Text = "Artikel"
        Me.VorgabeCheckBox30.UseMnemonic = False
        Me.VorgabeCheckBox30.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox30.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox30.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox30.VorgabeKey = "Chef_Desk03_MitArtikel"
        Me.VorgabeCheckBox30.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox30.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox31
        '
        Me.VorgabeCheckBox31.Location = New System.Drawing.Point(48, 51)
        Me.VorgabeCheckBox31.Name = "VorgabeCheckBox31"
        Me.VorgabeCheckBox31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox31.Size = New System.Drawing.Size(116, 17)
        Me.VorgabeCheckBox31.TabIndex = 24
        Me.VorgabeCheckBox31.Text = "Kasse"
        Me.VorgabeCheckBox31.UseMnemonic = False
        Me.VorgabeCheckBox31.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox31.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox31.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox31.VorgabeKey = "Chef_Desk03_MitKasse"
        Me.VorgabeCheckBox31.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox31.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox32
        '
        Me.VorgabeCheckBox32.Location = New System.Drawing.Point(227, 28)
        Me.VorgabeCheckBox32.Name = "VorgabeCheckBox32"
        Me.VorgabeCheckBox32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox32.Size = New System.Drawing.Size(151, 17)
        Me.VorgabeCheckBox32.TabIndex = 23
        Me.VorgabeCheckBox32.Tag = "EVROVAN"
        Me.VorgabeCheckBox32.Text = "Projektauftrag"
        Me.VorgabeCheckBox32.UseMnemonic = False
        Me.VorgabeCheckBox32.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox32.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox32.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox32.VorgabeKey = "Chef_Desk03_MitProjekt"
        Me.VorgabeCheckBox32.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox32.VorgabeTyp = VorgabeType.LocalValue
        '
        'Regie03
        '
        Me.Regie03.Location = New System.Drawing.Point(31, 28)
        Me.Regie03.Name = "Regie03"
        Me.Regie03.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Regie03.Size = New System.Drawing.Size(133, 17)
        Me.Regie03.TabIndex = 22
        Me.Regie03.Text = "Regieauftrag"
        Me.Regie03.UseMnemonic = False
        Me.Regie03.UseVisualStyleBackColor = True
        Me.Regie03.VorgabeDefaultValue = "True"
        Me.Regie03.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.Regie03.VorgabeKey = "Chef_Desk03_MitRegie"
        Me.Regie03.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Regie03.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 18)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Standard Auswertung"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.EvrovanGroupBox7)
        Me.TabPage4.Controls.Add(Me.EvrovanGroupBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(482, 327)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Auswertung 04"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox7
        '
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox34)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox35)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox36)
        Me.EvrovanGroupBox7.Controls.Add(Me.VorgabeCheckBox37)
        Me.EvrovanGroupBox7.Location = New System.Drawing.Point(27, 193)
        Me.EvrovanGroupBox7.Name = "EvrovanGroupBox7"
        Me.EvrovanGroupBox7.Size = New System.Drawing.Size(402, 119)
        Me.EvrovanGroupBox7.TabIndex = 8
        Me.EvrovanGroupBox7.TabStop = False
        Me.EvrovanGroupBox7.Text = "Zeitraum"
        '
        'VorgabeCheckBox34
        '
        Me.VorgabeCheckBox34.Location = New System.Drawing.Point(65, 88)
        Me.VorgabeCheckBox34.Name = "VorgabeCheckBox34"
        Me.VorgabeCheckBox34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox34.Size = New System.Drawing.Size(99, 15)
        Me.VorgabeCheckBox34.TabIndex = 26
        Me.VorgabeCheckBox34.Text = "Jahr"
        Me.VorgabeCheckBox34.UseMnemonic = False
        Me.VorgabeCheckBox34.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox34.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox34.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox34.VorgabeKey = "Chef_Desk04_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox34.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox34.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox35
        '
        Me.VorgabeCheckBox35.Location = New System.Drawing.Point(51, 65)
        Me.VorgabeCheckBox35.Name = "VorgabeCheckBox35"
        Me.VorgabeCheckBox35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox35.Size = New System.Drawing.Size(113, 17)
        Me.VorgabeCheckBox35.TabIndex = 25
        Me.VorgabeCheckBox35.Text = "Monat"
        Me.VorgabeCheckBox35.UseMnemonic = False
        Me.VorgabeCheckBox35.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox35.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox35.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox35.VorgabeKey = "Chef_Desk04_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox35.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox35.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox36
        '
        Me.VorgabeCheckBox36.Location = New System.Drawing.Point(51, 42)
        Me.VorgabeCheckBox36.Name = "VorgabeCheckBox36"
        Me.VorgabeCheckBox36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox36.Size = New System.Drawing.Size(113, 17)
        Me.VorgabeCheckBox36.TabIndex = 24
        Me.VorgabeCheckBox36.Text = "Woche"
        Me.VorgabeCheckBox36.UseMnemonic = False
        Me.VorgabeCheckBox36.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox36.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox36.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox36.VorgabeKey = "Chef_Desk04_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox36.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox36.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox37
        '
        Me.VorgabeCheckBox37.Location = New System.Drawing.Point(65, 19)
        Me.VorgabeCheckBox37.Name = "VorgabeCheckBox37"
        Me.VorgabeCheckBox37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox37.Size = New System.Drawing.Size(99, 17)
        Me.VorgabeCheckBox37.TabIndex = 23
        Me.VorgabeCheckBox37.Text = "Alles"
        Me.VorgabeCheckBox37.UseMnemonic = False
        Me.VorgabeCheckBox37.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox37.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox37.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox37.VorgabeKey = "Chef_Desk04_Zeit_Alles"
        Me.VorgabeCheckBox37.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox37.VorgabeTyp = VorgabeType.LocalValue
        '
        'EvrovanGroupBox8
        '
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox49)
        Me.EvrovanGroupBox8.Controls.Add(Me.drpAuswertung04)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox64)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox65)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox38)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox39)
        Me.EvrovanGroupBox8.Controls.Add(Me.VorgabeCheckBox40)
        Me.EvrovanGroupBox8.Controls.Add(Me.Regie04)
        Me.EvrovanGroupBox8.Controls.Add(Me.Label6)
        Me.EvrovanGroupBox8.Location = New System.Drawing.Point(27, 19)
        Me.EvrovanGroupBox8.Name = "EvrovanGroupBox8"
        Me.EvrovanGroupBox8.Size = New System.Drawing.Size(402, 157)
        Me.EvrovanGroupBox8.TabIndex = 7
        Me.EvrovanGroupBox8.TabStop = False
        Me.EvrovanGroupBox8.Text = "Statistikauswahl mit"
        '
        'VorgabeCheckBox49
        '
        Me.VorgabeCheckBox49.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox49.Location = New System.Drawing.Point(17, 97)
        Me.VorgabeCheckBox49.Name = "VorgabeCheckBox49"
        Me.VorgabeCheckBox49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox49.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox49.TabIndex = 33
        Me.VorgabeCheckBox49.Text = "Individual"
        Me.VorgabeCheckBox49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox49.UseMnemonic = False
        Me.VorgabeCheckBox49.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox49.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox49.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox49.VorgabeKey = "Chef_Desk04_MitIndividual"
        Me.VorgabeCheckBox49.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox49.VorgabeTyp = VorgabeType.LocalValue
        '
        'drpAuswertung04
        '
        Me.drpAuswertung04.FormattingEnabled = True
        Me.drpAuswertung04.Location = New System.Drawing.Point(148, 125)
        Me.drpAuswertung04.Name = "drpAuswertung04"
        Me.drpAuswertung04.Size = New System.Drawing.Size(230, 21)
        Me.drpAuswertung04.TabIndex = 32
        Me.drpAuswertung04.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.drpAuswertung04.VorgabeDefaultValue = "1001"
        Me.drpAuswertung04.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.drpAuswertung04.VorgabeKey = "Chef_Desk04_StandardAuswertung"
        Me.drpAuswertung04.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.drpAuswertung04.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox64
        '
        Me.VorgabeCheckBox64.Location = New System.Drawing.Point(244, 51)
        Me.VorgabeCheckBox64.Name = "VorgabeCheckBox64"
        Me.VorgabeCheckBox64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox64.Size = New System.Drawing.Size(134, 17)
        Me.VorgabeCheckBox64.TabIndex = 31
        Me.VorgabeCheckBox64.Tag = "EVROVAN"
        Me.VorgabeCheckBox64.Text = "Kredioren"
        Me.VorgabeCheckBox64.UseMnemonic = False
        Me.VorgabeCheckBox64.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox64.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox64.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox64.VorgabeKey = "Chef_Desk04_MitKreditoren"
        Me.VorgabeCheckBox64.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox64.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox65
        '
        Me.VorgabeCheckBox65.Location = New System.Drawing.Point(253, 74)
        Me.VorgabeCheckBox65.Name = "VorgabeCheckBox65"
        Me.VorgabeCheckBox65.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox65.Size = New System.Drawing.Size(125, 17)
        Me.VorgabeCheckBox65.TabIndex = 30
        Me.VorgabeCheckBox65.Tag = "EVROVAN"
        Me.VorgabeCheckBox65.Text = "Debitoren"
        Me.VorgabeCheckBox65.UseMnemonic = False
        Me.VorgabeCheckBox65.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox65.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox65.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox65.VorgabeKey = "Chef_Desk04_MitDebitoren"
        Me.VorgabeCheckBox65.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox65.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox38
        '
        Me.VorgabeCheckBox38.Location = New System.Drawing.Point(51, 74)
        Me.VorgabeCheckBox38.Name = "VorgabeCheckBox38"
        Me.VorgabeCheckBox38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox38.Size = New System.Drawing.Size(113, 17)
        Me.VorgabeCheckBox38.TabIndex = 25
        Me.VorgabeCheckBox38.Text = "Artikel"
        Me.VorgabeCheckBox38.UseMnemonic = False
        Me.VorgabeCheckBox38.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox38.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox38.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox38.VorgabeKey = "Chef_Desk04_MitArtikel"
        Me.VorgabeCheckBox38.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox38.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox39
        '
        Me.VorgabeCheckBox39.Location = New System.Drawing.Point(51, 51)
        Me.VorgabeCheckBox39.Name = "VorgabeCheckBox39"
        Me.VorgabeCheckBox39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox39.Size = New System.Drawing.Size(113, 17)
        Me.VorgabeCheckBox39.TabIndex = 24
        Me.VorgabeCheckBox39.Text = "Kasse"
        Me.VorgabeCheckBox39.UseMnemonic = False
        Me.VorgabeCheckBox39.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox39.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox39.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox39.VorgabeKey = "Chef_Desk04_MitKasse"
        Me.VorgabeCheckBox39.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox39.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox40
        '
        Me.VorgabeCheckBox40.Location = New System.Drawing.Point(244, 28)
        Me.VorgabeCheckBox40.Name = "VorgabeCheckBox40"
        Me.VorgabeCheckBox40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox40.Size = New System.Drawing.Size(134, 17)
        Me.VorgabeCheckBox40.TabIndex = 23
        Me.VorgabeCheckBox40.Tag = "EVROVAN"
        Me.VorgabeCheckBox40.Text = "Projektauftrag"
        Me.VorgabeCheckBox40.UseMnemonic = False
        Me.VorgabeCheckBox40.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox40.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox40.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox40.VorgabeKey = "Chef_Desk04_MitProjekt"
        Me.VorgabeCheckBox40.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox40.VorgabeTyp = VorgabeType.LocalValue
        '
        'Regie04
        '
        Me.Regie04.Location = New System.Drawing.Point(40, 28)
        Me.Regie04.Name = "Regie04"
        Me.Regie04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Regie04.Size = New System.Drawing.Size(124, 17)
        Me.Regie04.TabIndex = 22
        Me.Regie04.Text = "Regieauftrag"
        Me.Regie04.UseMnemonic = False
        Me.Regie04.UseVisualStyleBackColor = True
        Me.Regie04.VorgabeDefaultValue = "True"
        Me.Regie04.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.Regie04.VorgabeKey = "Chef_Desk04_MitRegie"
        Me.Regie04.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Regie04.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 18)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Standard Auswertung"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.EvrovanGroupBox9)
        Me.TabPage5.Controls.Add(Me.EvrovanGroupBox10)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(482, 327)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Auswertung 05"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox9
        '
        Me.EvrovanGroupBox9.Controls.Add(Me.VorgabeCheckBox42)
        Me.EvrovanGroupBox9.Controls.Add(Me.VorgabeCheckBox43)
        Me.EvrovanGroupBox9.Controls.Add(Me.VorgabeCheckBox44)
        Me.EvrovanGroupBox9.Controls.Add(Me.VorgabeCheckBox45)
        Me.EvrovanGroupBox9.Location = New System.Drawing.Point(27, 193)
        Me.EvrovanGroupBox9.Name = "EvrovanGroupBox9"
        Me.EvrovanGroupBox9.Size = New System.Drawing.Size(402, 119)
        Me.EvrovanGroupBox9.TabIndex = 8
        Me.EvrovanGroupBox9.TabStop = False
        Me.EvrovanGroupBox9.Text = "Zeitraum"
        '
        'VorgabeCheckBox42
        '
        Me.VorgabeCheckBox42.Location = New System.Drawing.Point(38, 84)
        Me.VorgabeCheckBox42.Name = "VorgabeCheckBox42"
        Me.VorgabeCheckBox42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox42.Size = New System.Drawing.Size(126, 25)
        Me.VorgabeCheckBox42.TabIndex = 26
        Me.VorgabeCheckBox42.Text = "Jahr"
        Me.VorgabeCheckBox42.UseMnemonic = False
        Me.VorgabeCheckBox42.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox42.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox42.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox42.VorgabeKey = "Chef_Desk05_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox42.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox42.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox43
        '
        Me.VorgabeCheckBox43.Location = New System.Drawing.Point(17, 65)
        Me.VorgabeCheckBox43.Name = "VorgabeCheckBox43"
        Me.VorgabeCheckBox43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox43.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox43.TabIndex = 25
        Me.VorgabeCheckBox43.Text = "Monat"
        Me.VorgabeCheckBox43.UseMnemonic = False
        Me.VorgabeCheckBox43.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox43.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox43.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox43.VorgabeKey = "Chef_Desk05_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox43.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox43.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox44
        '
        Me.VorgabeCheckBox44.Location = New System.Drawing.Point(38, 42)
        Me.VorgabeCheckBox44.Name = "VorgabeCheckBox44"
        Me.VorgabeCheckBox44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox44.Size = New System.Drawing.Size(126, 17)
        Me.VorgabeCheckBox44.TabIndex = 24
        Me.VorgabeCheckBox44.Text = "Woche"
        Me.VorgabeCheckBox44.UseMnemonic = False
        Me.VorgabeCheckBox44.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox44.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox44.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox44.VorgabeKey = "Chef_Desk05_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox44.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox44.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox45
        '
        Me.VorgabeCheckBox45.Location = New System.Drawing.Point(48, 19)
        Me.VorgabeCheckBox45.Name = "VorgabeCheckBox45"
        Me.VorgabeCheckBox45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox45.Size = New System.Drawing.Size(116, 17)
        Me.VorgabeCheckBox45.TabIndex = 23
        Me.VorgabeCheckBox45.Text = "Alles"
        Me.VorgabeCheckBox45.UseMnemonic = False
        Me.VorgabeCheckBox45.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox45.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox45.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox45.VorgabeKey = "Chef_Desk05_Zeit_Alles"
        Me.VorgabeCheckBox45.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox45.VorgabeTyp = VorgabeType.LocalValue
        '
        'EvrovanGroupBox10
        '
        Me.EvrovanGroupBox10.Controls.Add(Me.VorgabeCheckBox57)
        Me.EvrovanGroupBox10.Controls.Add(Me.drpAuswertung05)
        Me.EvrovanGroupBox10.Controls.Add(Me.VorgabeCheckBox66)
        Me.EvrovanGroupBox10.Controls.Add(Me.VorgabeCheckBox67)
        Me.EvrovanGroupBox10.Controls.Add(Me.VorgabeCheckBox46)
        Me.EvrovanGroupBox10.Controls.Add(Me.VorgabeCheckBox47)
        Me.EvrovanGroupBox10.Controls.Add(Me.VorgabeCheckBox48)
        Me.EvrovanGroupBox10.Controls.Add(Me.Regie05)
        Me.EvrovanGroupBox10.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox10.Location = New System.Drawing.Point(27, 19)
        Me.EvrovanGroupBox10.Name = "EvrovanGroupBox10"
        Me.EvrovanGroupBox10.Size = New System.Drawing.Size(402, 157)
        Me.EvrovanGroupBox10.TabIndex = 7
        Me.EvrovanGroupBox10.TabStop = False
        Me.EvrovanGroupBox10.Text = "Statistikauswahl mit"
        '
        'VorgabeCheckBox57
        '
        Me.VorgabeCheckBox57.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox57.Location = New System.Drawing.Point(17, 97)
        Me.VorgabeCheckBox57.Name = "VorgabeCheckBox57"
        Me.VorgabeCheckBox57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox57.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox57.TabIndex = 33
        Me.VorgabeCheckBox57.Text = "Individual"
        Me.VorgabeCheckBox57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox57.UseMnemonic = False
        Me.VorgabeCheckBox57.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox57.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox57.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox57.VorgabeKey = "Chef_Desk05_MitIndividual"
        Me.VorgabeCheckBox57.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox57.VorgabeTyp = VorgabeType.LocalValue
        '
        'drpAuswertung05
        '
        Me.drpAuswertung05.FormattingEnabled = True
        Me.drpAuswertung05.Location = New System.Drawing.Point(148, 125)
        Me.drpAuswertung05.Name = "drpAuswertung05"
        Me.drpAuswertung05.Size = New System.Drawing.Size(230, 21)
        Me.drpAuswertung05.TabIndex = 32
        Me.drpAuswertung05.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.drpAuswertung05.VorgabeDefaultValue = "1001"
        Me.drpAuswertung05.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.drpAuswertung05.VorgabeKey = "Chef_Desk05_StandardAuswertung"
        Me.drpAuswertung05.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.drpAuswertung05.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox66
        '
        Me.VorgabeCheckBox66.Location = New System.Drawing.Point(247, 51)
        Me.VorgabeCheckBox66.Name = "VorgabeCheckBox66"
        Me.VorgabeCheckBox66.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox66.Size = New System.Drawing.Size(131, 17)
        Me.VorgabeCheckBox66.TabIndex = 31
        Me.VorgabeCheckBox66.Tag = "EVROVAN"
        Me.VorgabeCheckBox66.Text = "Kredioren"
        Me.VorgabeCheckBox66.UseMnemonic = False
        Me.VorgabeCheckBox66.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox66.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox66.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox66.VorgabeKey = "Chef_Desk05_MitKreditoren"
        Me.VorgabeCheckBox66.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox66.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox67
        '
        Me.VorgabeCheckBox67.Location = New System.Drawing.Point(223, 74)
        Me.VorgabeCheckBox67.Name = "VorgabeCheckBox67"
        Me.VorgabeCheckBox67.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox67.Size = New System.Drawing.Size(155, 17)
        Me.VorgabeCheckBox67.TabIndex = 30
        Me.VorgabeCheckBox67.Tag = "EVROVAN"
        Me.VorgabeCheckBox67.Text = "Debitoren"
        Me.VorgabeCheckBox67.UseMnemonic = False
        Me.VorgabeCheckBox67.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox67.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox67.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox67.VorgabeKey = "Chef_Desk05_MitDebitoren"
        Me.VorgabeCheckBox67.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox67.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox46
        '
        Me.VorgabeCheckBox46.Location = New System.Drawing.Point(38, 74)
        Me.VorgabeCheckBox46.Name = "VorgabeCheckBox46"
        Me.VorgabeCheckBox46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox46.Size = New System.Drawing.Size(126, 17)
        Me.VorgabeCheckBox46.TabIndex = 25
        Me.VorgabeCheckBox46.Text = "Artikel"
        Me.VorgabeCheckBox46.UseMnemonic = False
        Me.VorgabeCheckBox46.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox46.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox46.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox46.VorgabeKey = "Chef_Desk05_MitArtikel"
        Me.VorgabeCheckBox46.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox46.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox47
        '
        Me.VorgabeCheckBox47.Location = New System.Drawing.Point(48, 51)
        Me.VorgabeCheckBox47.Name = "VorgabeCheckBox47"
        Me.VorgabeCheckBox47.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox47.Size = New System.Drawing.Size(116, 17)
        Me.VorgabeCheckBox47.TabIndex = 24
        Me.VorgabeCheckBox47.Text = "Kasse"
        Me.VorgabeCheckBox47.UseMnemonic = False
        Me.VorgabeCheckBox47.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox47.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox47.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox47.VorgabeKey = "Chef_Desk05_MitKasse"
        Me.VorgabeCheckBox47.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox47.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox48
        '
        Me.VorgabeCheckBox48.Location = New System.Drawing.Point(223, 28)
        Me.VorgabeCheckBox48.Name = "VorgabeCheckBox48"
        Me.VorgabeCheckBox48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox48.Size = New System.Drawing.Size(155, 17)
        Me.VorgabeCheckBox48.TabIndex = 23
        Me.VorgabeCheckBox48.Tag = "EVROVAN"
        Me.VorgabeCheckBox48.Text = "Projektauftrag"
        Me.VorgabeCheckBox48.UseMnemonic = False
        Me.VorgabeCheckBox48.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox48.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox48.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox48.VorgabeKey = "Chef_Desk05_MitProjekt"
        Me.VorgabeCheckBox48.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox48.VorgabeTyp = VorgabeType.LocalValue
        '
        'Regie05
        '
        Me.Regie05.Location = New System.Drawing.Point(38, 28)
        Me.Regie05.Name = "Regie05"
        Me.Regie05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Regie05.Size = New System.Drawing.Size(126, 17)
        Me.Regie05.TabIndex = 22
        Me.Regie05.Text = "Regieauftrag"
        Me.Regie05.UseMnemonic = False
        Me.Regie05.UseVisualStyleBackColor = True
        Me.Regie05.VorgabeDefaultValue = "True"
        Me.Regie05.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.Regie05.VorgabeKey = "Chef_Desk05_MitRegie"
        Me.Regie05.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Regie05.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 18)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Standard Auswertung"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.EvrovanGroupBox11)
        Me.TabPage6.Controls.Add(Me.EvrovanGroupBox12)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(482, 327)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Auswertung 06"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox11
        '
        Me.EvrovanGroupBox11.Controls.Add(Me.VorgabeCheckBox50)
        Me.EvrovanGroupBox11.Controls.Add(Me.VorgabeCheckBox51)
        Me.EvrovanGroupBox11.Controls.Add(Me.VorgabeCheckBox52)
        Me.EvrovanGroupBox11.Controls.Add(Me.VorgabeCheckBox53)
        Me.EvrovanGroupBox11.Location = New System.Drawing.Point(27, 193)
        Me.EvrovanGroupBox11.Name = "EvrovanGroupBox11"
        Me.EvrovanGroupBox11.Size = New System.Drawing.Size(402, 119)
        Me.EvrovanGroupBox11.TabIndex = 8
        Me.EvrovanGroupBox11.TabStop = False
        Me.EvrovanGroupBox11.Text = "Zeitraum"
        '
        'VorgabeCheckBox50
        '
        Me.VorgabeCheckBox50.Location = New System.Drawing.Point(64, 85)
        Me.VorgabeCheckBox50.Name = "VorgabeCheckBox50"
        Me.VorgabeCheckBox50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox50.Size = New System.Drawing.Size(100, 25)
        Me.VorgabeCheckBox50.TabIndex = 26
        Me.VorgabeCheckBox50.Text = "Jahr"
        Me.VorgabeCheckBox50.UseMnemonic = False
        Me.VorgabeCheckBox50.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox50.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox50.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox50.VorgabeKey = "Chef_Desk06_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox50.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox50.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox51
        '
        Me.VorgabeCheckBox51.Location = New System.Drawing.Point(64, 65)
        Me.VorgabeCheckBox51.Name = "VorgabeCheckBox51"
        Me.VorgabeCheckBox51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox51.Size = New System.Drawing.Size(100, 17)
        Me.VorgabeCheckBox51.TabIndex = 25
        Me.VorgabeCheckBox51.Text = "Monat"
        Me.VorgabeCheckBox51.UseMnemonic = False
        Me.VorgabeCheckBox51.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox51.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox51.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox51.VorgabeKey = "Chef_Desk06_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox51.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox51.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox52
        '
        Me.VorgabeCheckBox52.Location = New System.Drawing.Point(64, 42)
        Me.VorgabeCheckBox52.Name = "VorgabeCheckBox52"
        Me.VorgabeCheckBox52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox52.Size = New System.Drawing.Size(100, 17)
        Me.VorgabeCheckBox52.TabIndex = 24
        Me.VorgabeCheckBox52.Text = "Woche"
        Me.VorgabeCheckBox52.UseMnemonic = False
        Me.VorgabeCheckBox52.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox52.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox52.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox52.VorgabeKey = "Chef_Desk06_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox52.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox52.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox53
        '
        Me.VorgabeCheckBox53.Location = New System.Drawing.Point(64, 19)
        Me.VorgabeCheckBox53.Name = "VorgabeCheckBox53"
        Me.VorgabeCheckBox53.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox53.Size = New System.Drawing.Size(100, 17)
        Me.VorgabeCheckBox53.TabIndex = 23
        Me.VorgabeCheckBox53.Text = "Alles"
        Me.VorgabeCheckBox53.UseMnemonic = False
        Me.VorgabeCheckBox53.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox53.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox53.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox53.VorgabeKey = "Chef_Desk06_Zeit_Alles"
        Me.VorgabeCheckBox53.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox53.VorgabeTyp = VorgabeType.LocalValue
        '
        'EvrovanGroupBox12
        '
        Me.EvrovanGroupBox12.Controls.Add(Me.VorgabeCheckBox70)
        Me.EvrovanGroupBox12.Controls.Add(Me.drpAuswertung06)
        Me.EvrovanGroupBox12.Controls.Add(Me.VorgabeCheckBox68)
        Me.EvrovanGroupBox12.Controls.Add(Me.VorgabeCheckBox69)
        Me.EvrovanGroupBox12.Controls.Add(Me.VorgabeCheckBox54)
        Me.EvrovanGroupBox12.Controls.Add(Me.VorgabeCheckBox55)
        Me.EvrovanGroupBox12.Controls.Add(Me.VorgabeCheckBox56)
        Me.EvrovanGroupBox12.Controls.Add(Me.Regie06)
        Me.EvrovanGroupBox12.Controls.Add(Me.Label8)
        Me.EvrovanGroupBox12.Location = New System.Drawing.Point(27, 19)
        Me.EvrovanGroupBox12.Name = "EvrovanGroupBox12"
        Me.EvrovanGroupBox12.Size = New System.Drawing.Size(402, 157)
        Me.EvrovanGroupBox12.TabIndex = 7
        Me.EvrovanGroupBox12.TabStop = False
        Me.EvrovanGroupBox12.Text = "Statistikauswahl mit"
        '
        'VorgabeCheckBox70
        '
        Me.VorgabeCheckBox70.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox70.Location = New System.Drawing.Point(17, 97)
        Me.VorgabeCheckBox70.Name = "VorgabeCheckBox70"
        Me.VorgabeCheckBox70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VorgabeCheckBox70.Size = New System.Drawing.Size(147, 17)
        Me.VorgabeCheckBox70.TabIndex = 33
        Me.VorgabeCheckBox70.Text = "Individual"
        Me.VorgabeCheckBox70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox70.UseMnemonic = False
        Me.VorgabeCheckBox70.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox70.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox70.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox70.VorgabeKey = "Chef_Desk06_MitIndividual"
        Me.VorgabeCheckBox70.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox70.VorgabeTyp = VorgabeType.LocalValue
        '
        'drpAuswertung06
        '
        Me.drpAuswertung06.FormattingEnabled = True
        Me.drpAuswertung06.Location = New System.Drawing.Point(148, 125)
        Me.drpAuswertung06.Name = "drpAuswertung06"
        Me.drpAuswertung06.Size = New System.Drawing.Size(230, 21)
        Me.drpAuswertung06.TabIndex = 32
        Me.drpAuswertung06.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.drpAuswertung06.VorgabeDefaultValue = "1001"
        Me.drpAuswertung06.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.drpAuswertung06.VorgabeKey = "Chef_Desk06_StandardAuswertung"
        Me.drpAuswertung06.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.drpAuswertung06.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox68
        '
        Me.VorgabeCheckBox68.Location = New System.Drawing.Point(230, 51)
        Me.VorgabeCheckBox68.Name = "VorgabeCheckBox68"
        Me.VorgabeCheckBox68.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox68.Size = New System.Drawing.Size(148, 17)
        Me.VorgabeCheckBox68.TabIndex = 31
        Me.VorgabeCheckBox68.Text = "Kredioren"
        Me.VorgabeCheckBox68.UseMnemonic = False
        Me.VorgabeCheckBox68.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox68.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox68.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox68.VorgabeKey = "Chef_Desk06_MitKreditoren"
        Me.VorgabeCheckBox68.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox68.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox69
        '
        Me.VorgabeCheckBox69.Location = New System.Drawing.Point(246, 74)
        Me.VorgabeCheckBox69.Name = "VorgabeCheckBox69"
        Me.VorgabeCheckBox69.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox69.Size = New System.Drawing.Size(132, 17)
        Me.VorgabeCheckBox69.TabIndex = 30
        Me.VorgabeCheckBox69.Text = "Debitoren"
        Me.VorgabeCheckBox69.UseMnemonic = False
        Me.VorgabeCheckBox69.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox69.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox69.VorgabeInfoText = "Möchten die Debitorenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox69.VorgabeKey = "Chef_Desk06_MitDebitoren"
        Me.VorgabeCheckBox69.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox69.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox54
        '
        Me.VorgabeCheckBox54.Location = New System.Drawing.Point(37, 74)
        Me.VorgabeCheckBox54.Name = "VorgabeCheckBox54"
        Me.VorgabeCheckBox54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox54.Size = New System.Drawing.Size(127, 17)
        Me.VorgabeCheckBox54.TabIndex = 25
        Me.VorgabeCheckBox54.Text = "Artikel"
        Me.VorgabeCheckBox54.UseMnemonic = False
        Me.VorgabeCheckBox54.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox54.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox54.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox54.VorgabeKey = "Chef_Desk06_MitArtikel"
        Me.VorgabeCheckBox54.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox54.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox55
        '
        Me.VorgabeCheckBox55.Location = New System.Drawing.Point(37, 51)
        Me.VorgabeCheckBox55.Name = "VorgabeCheckBox55"
        Me.VorgabeCheckBox55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox55.Size = New System.Drawing.Size(127, 17)
        Me.VorgabeCheckBox55.TabIndex = 24
        Me.VorgabeCheckBox55.Text = "Kasse"
        Me.VorgabeCheckBox55.UseMnemonic = False
        Me.VorgabeCheckBox55.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox55.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox55.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox55.VorgabeKey = "Chef_Desk06_MitKasse"
        Me.VorgabeCheckBox55.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox55.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox56
        '
        Me.VorgabeCheckBox56.Location = New System.Drawing.Point(216, 28)
        Me.VorgabeCheckBox56.Name = "VorgabeCheckBox56"
        Me.VorgabeCheckBox56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox56.Size = New System.Drawing.Size(162, 17)
        Me.VorgabeCheckBox56.TabIndex = 23
        Me.VorgabeCheckBox56.Text = "Projektauftrag"
        Me.VorgabeCheckBox56.UseMnemonic = False
        Me.VorgabeCheckBox56.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox56.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox56.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox56.VorgabeKey = "Chef_Desk06_MitProjekt"
        Me.VorgabeCheckBox56.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox56.VorgabeTyp = VorgabeType.LocalValue
        '
        'Regie06
        '
        Me.Regie06.Location = New System.Drawing.Point(37, 28)
        Me.Regie06.Name = "Regie06"
        Me.Regie06.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Regie06.Size = New System.Drawing.Size(127, 17)
        Me.Regie06.TabIndex = 22
        Me.Regie06.Text = "Regieauftrag"
        Me.Regie06.UseMnemonic = False
        Me.Regie06.UseVisualStyleBackColor = True
        Me.Regie06.VorgabeDefaultValue = "True"
        Me.Regie06.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.Regie06.VorgabeKey = "Chef_Desk06_MitRegie"
        Me.Regie06.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Regie06.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 18)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Standard Auswertung"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.StatistID)
        Me.TabPage7.Controls.Add(Me.UeberID)
        Me.TabPage7.Controls.Add(Me.ImportStart)
        Me.TabPage7.Controls.Add(Me.SQL_Script)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(482, 327)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Import"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(17, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 17)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Freie StatistikID (****)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 17)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Freie Überschrift ID (++++)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'StatistID
        '
        Me.StatistID.Location = New System.Drawing.Point(175, 292)
        Me.StatistID.Name = "StatistID"
        Me.StatistID.Size = New System.Drawing.Size(100, 20)
        Me.StatistID.EvrovanDataBoundProzentBox = False
        Me.StatistID.EvrovanFormatEnabled = False
        Me.StatistID.EvrovanFormatString = "#,##0.00"
        Me.StatistID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.StatistID.EvrovanOnFocusCursorOnTextEnd = False
        Me.StatistID.EvrovanOnFocusTextSelected = False
        Me.StatistID.EvrovanProzentAusgabeAktivieren = False
        Me.StatistID.EvrovanProzentText = "0,00000"
        Me.StatistID.TabIndex = 30
        '
        'UeberID
        '
        Me.UeberID.Location = New System.Drawing.Point(175, 266)
        Me.UeberID.Name = "UeberID"
        Me.UeberID.Size = New System.Drawing.Size(100, 20)
        Me.UeberID.EvrovanDataBoundProzentBox = False
        Me.UeberID.EvrovanFormatEnabled = False
        Me.UeberID.EvrovanFormatString = "#,##0.00"
        Me.UeberID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.UeberID.EvrovanOnFocusCursorOnTextEnd = False
        Me.UeberID.EvrovanOnFocusTextSelected = False
        Me.UeberID.EvrovanProzentAusgabeAktivieren = False
        Me.UeberID.EvrovanProzentText = "0,00000"
        Me.UeberID.TabIndex = 29
        '
        'ImportStart
        '
        Me.ImportStart.Image = CType(resources.GetObject("ImportStart.Image"), System.Drawing.Image)
        Me.ImportStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportStart.Location = New System.Drawing.Point(364, 280)
        Me.ImportStart.Name = "ImportStart"
        Me.ImportStart.Size = New System.Drawing.Size(105, 32)
        Me.ImportStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.ImportStart.EvrovanClickOnEnter = False
        Me.ImportStart.EvrovanImageKey = "OK"
        Me.ImportStart.TabIndex = 28
        Me.ImportStart.Text = "Import starten"
        Me.ImportStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ImportStart.UseVisualStyleBackColor = True
        '
        'SQL_Script
        '
        Me.SQL_Script.Location = New System.Drawing.Point(3, 3)
        Me.SQL_Script.Multiline = True
        Me.SQL_Script.Name = "SQL_Script"
        Me.SQL_Script.Size = New System.Drawing.Size(476, 257)
        Me.SQL_Script.EvrovanDataBoundProzentBox = False
        Me.SQL_Script.EvrovanFormatEnabled = False
        Me.SQL_Script.EvrovanFormatString = "#,##0.00"
        Me.SQL_Script.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SQL_Script.EvrovanOnFocusCursorOnTextEnd = False
        Me.SQL_Script.EvrovanOnFocusTextSelected = False
        Me.SQL_Script.EvrovanProzentAusgabeAktivieren = False
        Me.SQL_Script.EvrovanProzentText = "0,00000"
        Me.SQL_Script.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Standard Auswertung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(33, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Standard Auswertung"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Drucken
        '
        Me.Drucken.Controls.Add(Me.Formvorlage)
        Me.Drucken.Controls.Add(Me.Label9)
        Me.Drucken.Location = New System.Drawing.Point(12, 371)
        Me.Drucken.Name = "Drucken"
        Me.Drucken.Size = New System.Drawing.Size(490, 100)
        Me.Drucken.TabIndex = 2
        Me.Drucken.TabStop = False
        Me.Drucken.Text = "Drucken"
        '
        'Formvorlage
        '
        Me.Formvorlage.FormattingEnabled = True
        Me.Formvorlage.Location = New System.Drawing.Point(179, 33)
        Me.Formvorlage.Name = "Formvorlage"
        Me.Formvorlage.Size = New System.Drawing.Size(254, 21)
        Me.Formvorlage.TabIndex = 27
        Me.Formvorlage.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.Formvorlage.VorgabeDefaultValue = "1"
        Me.Formvorlage.VorgabeInfoText = "Druckvorlage für Druckengine"
        Me.Formvorlage.VorgabeKey = "Chef_Desk_Formvorlage"
        Me.Formvorlage.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.Formvorlage.VorgabeTyp = VorgabeType.LocalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(40, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 18)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Formularvorlage"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox12
        '
        Me.VorgabeCheckBox12.AutoSize = True
        Me.VorgabeCheckBox12.Location = New System.Drawing.Point(183, 31)
        Me.VorgabeCheckBox12.Name = "VorgabeCheckBox12"
        Me.VorgabeCheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox12.TabIndex = 2
        Me.VorgabeCheckBox12.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox12.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox12.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox12.VorgabeKey = "AktuellerHaendler"
        Me.VorgabeCheckBox12.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EVROVAN_Global
        Me.VorgabeCheckBox12.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeComboBox1
        '
        Me.VorgabeComboBox1.FormattingEnabled = True
        Me.VorgabeComboBox1.Location = New System.Drawing.Point(183, 51)
        Me.VorgabeComboBox1.Name = "VorgabeComboBox1"
        Me.VorgabeComboBox1.Size = New System.Drawing.Size(178, 21)
        Me.VorgabeComboBox1.TabIndex = 1
        Me.VorgabeComboBox1.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInSelectedValue]
        Me.VorgabeComboBox1.VorgabeDefaultValue = "0001"
        Me.VorgabeComboBox1.VorgabeInfoText = Nothing
        Me.VorgabeComboBox1.VorgabeKey = "SuchHaendler"
        Me.VorgabeComboBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EVROVAN_Global
        Me.VorgabeComboBox1.VorgabeTyp = VorgabeType.LocalValue
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(118, 88)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(46, 17)
        Me.VorgabeCheckBox1.TabIndex = 26
        Me.VorgabeCheckBox1.Text = "Jahr"
        Me.VorgabeCheckBox1.UseMnemonic = False
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox1.VorgabeKey = "Chef_Desk01_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox1.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(109, 65)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(56, 17)
        Me.VorgabeCheckBox2.TabIndex = 25
        Me.VorgabeCheckBox2.Text = "Monat"
        Me.VorgabeCheckBox2.UseMnemonic = False
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox2.VorgabeKey = "Chef_Desk01_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox2.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(104, 42)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(61, 17)
        Me.VorgabeCheckBox3.TabIndex = 24
        Me.VorgabeCheckBox3.Text = "Woche"
        Me.VorgabeCheckBox3.UseMnemonic = False
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox3.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox3.VorgabeKey = "Chef_Desk01_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox3.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(117, 19)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(48, 17)
        Me.VorgabeCheckBox4.TabIndex = 23
        Me.VorgabeCheckBox4.Text = "Alles"
        Me.VorgabeCheckBox4.UseMnemonic = False
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox4.VorgabeKey = "Chef_Desk01_Zeit_Alles"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox4.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(110, 97)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(55, 17)
        Me.VorgabeCheckBox5.TabIndex = 25
        Me.VorgabeCheckBox5.Text = "Artikel"
        Me.VorgabeCheckBox5.UseMnemonic = False
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox5.VorgabeKey = "Chef_Desk01_MitArtikel"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox5.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(110, 74)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(55, 17)
        Me.VorgabeCheckBox6.TabIndex = 24
        Me.VorgabeCheckBox6.Text = "Kasse"
        Me.VorgabeCheckBox6.UseMnemonic = False
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox6.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox6.VorgabeKey = "Chef_Desk01_MitKasse"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox6.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.AutoSize = True
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(73, 51)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(92, 17)
        Me.VorgabeCheckBox7.TabIndex = 23
        Me.VorgabeCheckBox7.Text = "Projektauftrag"
        Me.VorgabeCheckBox7.UseMnemonic = False
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox7.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox7.VorgabeKey = "Chef_Desk01_MitProjekt"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox7.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.AutoSize = True
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(78, 28)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(87, 17)
        Me.VorgabeCheckBox8.TabIndex = 22
        Me.VorgabeCheckBox8.Text = "Regieauftrag"
        Me.VorgabeCheckBox8.UseMnemonic = False
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox8.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox8.VorgabeKey = "Chef_Desk01_MitRegie"
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox8.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeMCComboBox1
        '
        Me.VorgabeMCComboBox1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.VorgabeMCComboBox1.ArrowColor = System.Drawing.Color.Black
        Me.VorgabeMCComboBox1.BindedControl = Nothing
        Me.VorgabeMCComboBox1.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.VorgabeMCComboBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.VorgabeMCComboBox1.ColumnNum = 4
        Me.VorgabeMCComboBox1.ColumnWidth = "120; 40;100;120"
        Me.VorgabeMCComboBox1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.VorgabeMCComboBox1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.VorgabeMCComboBox1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.VorgabeMCComboBox1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.VorgabeMCComboBox1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.VorgabeMCComboBox1.DisplayMember = "Text"
        Me.VorgabeMCComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.VorgabeMCComboBox1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.VorgabeMCComboBox1.DropDownForeColor = System.Drawing.Color.Black
        Me.VorgabeMCComboBox1.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.VorgabeMCComboBox1.DropDownWidth = 400
        Me.VorgabeMCComboBox1.GridLineColor = System.Drawing.Color.LightGray
        Me.VorgabeMCComboBox1.GridLineHorizontal = False
        Me.VorgabeMCComboBox1.GridLineVertical = False
        Me.VorgabeMCComboBox1.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.VorgabeMCComboBox1.Location = New System.Drawing.Point(148, 120)
        Me.VorgabeMCComboBox1.ManagingFastMouseMoving = True
        Me.VorgabeMCComboBox1.ManagingFastMouseMovingInterval = 30
        Me.VorgabeMCComboBox1.Name = "VorgabeMCComboBox1"
        Me.VorgabeMCComboBox1.SelectedItem = Nothing
        Me.VorgabeMCComboBox1.SelectedValue = Nothing
        Me.VorgabeMCComboBox1.Size = New System.Drawing.Size(248, 21)
        Me.VorgabeMCComboBox1.TabIndex = 20
        Me.VorgabeMCComboBox1.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInText]
        Me.VorgabeMCComboBox1.VorgabeDefaultValue = "1"
        Me.VorgabeMCComboBox1.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.VorgabeMCComboBox1.VorgabeKey = "Chef_Desk01_StandardAuswertung"
        Me.VorgabeMCComboBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeMCComboBox1.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox18
        '
        Me.VorgabeCheckBox18.AutoSize = True
        Me.VorgabeCheckBox18.Location = New System.Drawing.Point(118, 88)
        Me.VorgabeCheckBox18.Name = "VorgabeCheckBox18"
        Me.VorgabeCheckBox18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox18.Size = New System.Drawing.Size(46, 17)
        Me.VorgabeCheckBox18.TabIndex = 26
        Me.VorgabeCheckBox18.Text = "Jahr"
        Me.VorgabeCheckBox18.UseMnemonic = False
        Me.VorgabeCheckBox18.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox18.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox18.VorgabeInfoText = "Jahresauswertungen sind sichtbar"
        Me.VorgabeCheckBox18.VorgabeKey = "Chef_Desk01_Zeit_aktuellesJahr"
        Me.VorgabeCheckBox18.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox18.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox19
        '
        Me.VorgabeCheckBox19.AutoSize = True
        Me.VorgabeCheckBox19.Location = New System.Drawing.Point(109, 65)
        Me.VorgabeCheckBox19.Name = "VorgabeCheckBox19"
        Me.VorgabeCheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox19.Size = New System.Drawing.Size(56, 17)
        Me.VorgabeCheckBox19.TabIndex = 25
        Me.VorgabeCheckBox19.Text = "Monat"
        Me.VorgabeCheckBox19.UseMnemonic = False
        Me.VorgabeCheckBox19.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox19.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox19.VorgabeInfoText = "Montasauswertungen sind sichtbar"
        Me.VorgabeCheckBox19.VorgabeKey = "Chef_Desk01_Zeit_aktuellerMonat"
        Me.VorgabeCheckBox19.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox19.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox20
        '
        Me.VorgabeCheckBox20.AutoSize = True
        Me.VorgabeCheckBox20.Location = New System.Drawing.Point(104, 42)
        Me.VorgabeCheckBox20.Name = "VorgabeCheckBox20"
        Me.VorgabeCheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox20.Size = New System.Drawing.Size(61, 17)
        Me.VorgabeCheckBox20.TabIndex = 24
        Me.VorgabeCheckBox20.Text = "Woche"
        Me.VorgabeCheckBox20.UseMnemonic = False
        Me.VorgabeCheckBox20.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox20.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox20.VorgabeInfoText = "Wochenauswertungen sind sichtbar"
        Me.VorgabeCheckBox20.VorgabeKey = "Chef_Desk01_Zeit_aktuelleWoche"
        Me.VorgabeCheckBox20.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox20.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox21
        '
        Me.VorgabeCheckBox21.AutoSize = True
        Me.VorgabeCheckBox21.Location = New System.Drawing.Point(117, 19)
        Me.VorgabeCheckBox21.Name = "VorgabeCheckBox21"
        Me.VorgabeCheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox21.Size = New System.Drawing.Size(48, 17)
        Me.VorgabeCheckBox21.TabIndex = 23
        Me.VorgabeCheckBox21.Text = "Alles"
        Me.VorgabeCheckBox21.UseMnemonic = False
        Me.VorgabeCheckBox21.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox21.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox21.VorgabeInfoText = "Alle Zeiträume sind sichtbar"
        Me.VorgabeCheckBox21.VorgabeKey = "Chef_Desk01_Zeit_Alles"
        Me.VorgabeCheckBox21.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox21.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox22
        '
        Me.VorgabeCheckBox22.AutoSize = True
        Me.VorgabeCheckBox22.Location = New System.Drawing.Point(110, 97)
        Me.VorgabeCheckBox22.Name = "VorgabeCheckBox22"
        Me.VorgabeCheckBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox22.Size = New System.Drawing.Size(55, 17)
        Me.VorgabeCheckBox22.TabIndex = 25
        Me.VorgabeCheckBox22.Text = "Artikel"
        Me.VorgabeCheckBox22.UseMnemonic = False
        Me.VorgabeCheckBox22.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox22.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox22.VorgabeInfoText = "Möchten die Artikelauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox22.VorgabeKey = "Chef_Desk01_MitArtikel"
        Me.VorgabeCheckBox22.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox22.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox23
        '
        Me.VorgabeCheckBox23.AutoSize = True
        Me.VorgabeCheckBox23.Location = New System.Drawing.Point(110, 74)
        Me.VorgabeCheckBox23.Name = "VorgabeCheckBox23"
        Me.VorgabeCheckBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox23.Size = New System.Drawing.Size(55, 17)
        Me.VorgabeCheckBox23.TabIndex = 24
        Me.VorgabeCheckBox23.Text = "Kasse"
        Me.VorgabeCheckBox23.UseMnemonic = False
        Me.VorgabeCheckBox23.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox23.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox23.VorgabeInfoText = "Möchten die Kassenauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox23.VorgabeKey = "Chef_Desk01_MitKasse"
        Me.VorgabeCheckBox23.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox23.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox24
        '
        Me.VorgabeCheckBox24.AutoSize = True
        Me.VorgabeCheckBox24.Location = New System.Drawing.Point(73, 51)
        Me.VorgabeCheckBox24.Name = "VorgabeCheckBox24"
        Me.VorgabeCheckBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox24.Size = New System.Drawing.Size(92, 17)
        Me.VorgabeCheckBox24.TabIndex = 23
        Me.VorgabeCheckBox24.Text = "Projektauftrag"
        Me.VorgabeCheckBox24.UseMnemonic = False
        Me.VorgabeCheckBox24.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox24.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox24.VorgabeInfoText = "Möchten die Projektauftragsauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox24.VorgabeKey = "Chef_Desk01_MitProjekt"
        Me.VorgabeCheckBox24.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox24.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeCheckBox25
        '
        Me.VorgabeCheckBox25.AutoSize = True
        Me.VorgabeCheckBox25.Location = New System.Drawing.Point(78, 28)
        Me.VorgabeCheckBox25.Name = "VorgabeCheckBox25"
        Me.VorgabeCheckBox25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox25.Size = New System.Drawing.Size(87, 17)
        Me.VorgabeCheckBox25.TabIndex = 22
        Me.VorgabeCheckBox25.Text = "Regieauftrag"
        Me.VorgabeCheckBox25.UseMnemonic = False
        Me.VorgabeCheckBox25.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox25.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox25.VorgabeInfoText = "Möchten die Regieauswertungen in der Auswahl sehen"
        Me.VorgabeCheckBox25.VorgabeKey = "Chef_Desk01_MitRegie"
        Me.VorgabeCheckBox25.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeCheckBox25.VorgabeTyp = VorgabeType.GlobalValue
        '
        'VorgabeMCComboBox3
        '
        Me.VorgabeMCComboBox3.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.VorgabeMCComboBox3.ArrowColor = System.Drawing.Color.Black
        Me.VorgabeMCComboBox3.BindedControl = Nothing
        Me.VorgabeMCComboBox3.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SenzaBordo
        Me.VorgabeMCComboBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.VorgabeMCComboBox3.ColumnNum = 4
        Me.VorgabeMCComboBox3.ColumnWidth = "120; 40;100;120"
        Me.VorgabeMCComboBox3.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.VorgabeMCComboBox3.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.VorgabeMCComboBox3.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.VorgabeMCComboBox3.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.VorgabeMCComboBox3.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.VorgabeMCComboBox3.DisplayMember = "Text"
        Me.VorgabeMCComboBox3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.VorgabeMCComboBox3.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.VorgabeMCComboBox3.DropDownForeColor = System.Drawing.Color.Black
        Me.VorgabeMCComboBox3.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.VorgabeMCComboBox3.DropDownWidth = 400
        Me.VorgabeMCComboBox3.GridLineColor = System.Drawing.Color.LightGray
        Me.VorgabeMCComboBox3.GridLineHorizontal = False
        Me.VorgabeMCComboBox3.GridLineVertical = False
        Me.VorgabeMCComboBox3.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manuale
        Me.VorgabeMCComboBox3.Location = New System.Drawing.Point(148, 120)
        Me.VorgabeMCComboBox3.ManagingFastMouseMoving = True
        Me.VorgabeMCComboBox3.ManagingFastMouseMovingInterval = 30
        Me.VorgabeMCComboBox3.Name = "VorgabeMCComboBox3"
        Me.VorgabeMCComboBox3.SelectedItem = Nothing
        Me.VorgabeMCComboBox3.SelectedValue = Nothing
        Me.VorgabeMCComboBox3.Size = New System.Drawing.Size(248, 21)
        Me.VorgabeMCComboBox3.TabIndex = 20
        Me.VorgabeMCComboBox3.VorgabeComboBoxValue = VorgabeComboBoxValue.[VorgabeInText]
        Me.VorgabeMCComboBox3.VorgabeDefaultValue = "1"
        Me.VorgabeMCComboBox3.VorgabeInfoText = "Welche Auswertung soll beim Öffnen angezeigt werden"
        Me.VorgabeMCComboBox3.VorgabeKey = "Chef_Desk01_StandardAuswertung"
        Me.VorgabeMCComboBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BenutzerKontext
        Me.VorgabeMCComboBox3.VorgabeTyp = VorgabeType.GlobalValue
        '
        'Chef_dashboard_Vorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(509, 477)
        Me.Controls.Add(Me.Drucken)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Chef_dashboard_Vorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -71
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox6.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.EvrovanGroupBox7.ResumeLayout(False)
        Me.EvrovanGroupBox8.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.EvrovanGroupBox9.ResumeLayout(False)
        Me.EvrovanGroupBox10.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.EvrovanGroupBox11.ResumeLayout(False)
        Me.EvrovanGroupBox12.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.Drucken.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
