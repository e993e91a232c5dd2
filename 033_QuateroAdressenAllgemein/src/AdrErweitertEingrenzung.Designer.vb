Imports Quatero.Basis.Forms

Partial Class AdrErweitertEingrenzung
    Inherits EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrErweitertEingrenzung))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabFiltern = New System.Windows.Forms.TabPage()
        Me.chkMarkiert6 = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert5 = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert4 = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert3 = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert2 = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert1 = New System.Windows.Forms.CheckBox()
        Me.cmbVerknüpf1 = New Quatero.Controls.EvrovanComboBox()
        Me.lblVergleichStrich6 = New System.Windows.Forms.Label()
        Me.txtVergleichBis6 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon6 = New Quatero.Controls.EvrovanTextBox()
        Me.lblVergleichStrich5 = New System.Windows.Forms.Label()
        Me.txtVergleichBis5 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon5 = New Quatero.Controls.EvrovanTextBox()
        Me.lblVergleichStrich4 = New System.Windows.Forms.Label()
        Me.txtVergleichBis4 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon4 = New Quatero.Controls.EvrovanTextBox()
        Me.lblVergleichStrich3 = New System.Windows.Forms.Label()
        Me.txtVergleichBis3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon3 = New Quatero.Controls.EvrovanTextBox()
        Me.lblVergleichStrich2 = New System.Windows.Forms.Label()
        Me.txtVergleichBis2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon2 = New Quatero.Controls.EvrovanTextBox()
        Me.lblVergleichStrich1 = New System.Windows.Forms.Label()
        Me.txtVergleichBis1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtVergleichVon1 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVerknüpf6 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbVerknüpf5 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbVerknüpf4 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbVerknüpf3 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbVerknüpf2 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit6 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich6 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld6 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit5 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich5 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld5 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit4 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich4 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld4 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit3 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich3 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld3 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit2 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich2 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld2 = New Quatero.Controls.EvrovanComboBox()
        Me.txtVergleichMit1 = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVergleich1 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFeld1 = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabSortieren = New System.Windows.Forms.TabPage()
        Me.grpSortierenDannNach = New Quatero.Controls.EvrovanGroupBox()
        Me.radSortDannNachAbsteigend = New Quatero.Controls.EvrovanRadioButton()
        Me.radSortDannNachAufsteigend = New Quatero.Controls.EvrovanRadioButton()
        Me.cmbSortierenDannNach = New Quatero.Controls.EvrovanComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grpSortierenNach = New Quatero.Controls.EvrovanGroupBox()
        Me.radSortNachAbsteigend = New Quatero.Controls.EvrovanRadioButton()
        Me.radSortNachAufsteigend = New Quatero.Controls.EvrovanRadioButton()
        Me.cmbSortierenNachFeld = New Quatero.Controls.EvrovanComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabUmsatz = New System.Windows.Forms.TabPage()
        Me.chkUmsatzInclFremd = New System.Windows.Forms.CheckBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.ctlEingRechDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpRechDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpRechDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtUmsatzNettoVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtUmsatzNettoBis = New Quatero.Controls.EvrovanTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabInteressen = New System.Windows.Forms.TabPage()
        Me.grpInteressen = New Quatero.Controls.EvrovanGroupBox()
        Me.cmbInteresseVerknpf1 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresseVerknpf4 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresse4 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresseVerknpf3 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresseVerknpf2 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresse3 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresse2 = New Quatero.Controls.EvrovanComboBox()
        Me.cmbInteresse1 = New Quatero.Controls.EvrovanComboBox()
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me.btnFunktion = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnZurücksetzen = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnLoeschen = New Quatero.Controls.EvrovanButton()
        Me.btnNeu = New Quatero.Controls.EvrovanButton()
        Me.cmbAuswahl = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabFiltern.SuspendLayout()
        Me.TabSortieren.SuspendLayout()
        Me.grpSortierenDannNach.SuspendLayout()
        Me.grpSortierenNach.SuspendLayout()
        Me.TabUmsatz.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TabInteressen.SuspendLayout()
        Me.grpInteressen.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabFiltern)
        Me.TabControl1.Controls.Add(Me.TabSortieren)
        Me.TabControl1.Controls.Add(Me.TabUmsatz)
        Me.TabControl1.Controls.Add(Me.TabInteressen)
        Me.TabControl1.Location = New System.Drawing.Point(12, 61)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(585, 288)
        Me.TabControl1.TabIndex = 0
        '
        'TabFiltern
        '
        Me.TabFiltern.Controls.Add(Me.chkMarkiert6)
        Me.TabFiltern.Controls.Add(Me.chkMarkiert5)
        Me.TabFiltern.Controls.Add(Me.chkMarkiert4)
        Me.TabFiltern.Controls.Add(Me.chkMarkiert3)
        Me.TabFiltern.Controls.Add(Me.chkMarkiert2)
        Me.TabFiltern.Controls.Add(Me.chkMarkiert1)
        Me.TabFiltern.Controls.Add(Me.cmbVerknüpf1)
        Me.TabFiltern.Controls.Add(Me.lblVergleichStrich6)
        Me.TabFiltern.Controls.Add(Me.txtVergleichBis6)
        Me.TabFiltern.Controls.Add(Me.txtVergleichVon6)
        Me.TabFiltern.Controls.Add(Me.lblVergleichStrich5)
        Me.TabFiltern.Controls.Add(Me.txtVergleichBis5)
        Me.TabFiltern.Controls.Add(Me.txtVergleichVon5)
        Me.TabFiltern.Controls.Add(Me.lblVergleichStrich4)
        Me.TabFiltern.Controls.Add(Me.txtVergleichBis4)
        Me.TabFiltern.Controls.Add(Me.txtVergleichVon4)
        Me.TabFiltern.Controls.Add(Me.lblVergleichStrich3)
        Me.TabFiltern.Controls.Add(Me.txtVergleichBis3)
        Me.TabFiltern.Controls.Add(Me.txtVergleichVon3)
        Me.TabFiltern.Controls.Add(Me.lblVergleichStrich2)
        Me.TabFiltern.Controls.Add(Me.txtVergleichBis2)
        Me.TabFiltern.Controls.Add(Me.txtVergleichVon2)
        Me.TabFiltern.Controls.Add(Me.lblVergleichStrich1)
        Me.TabFiltern.Controls.Add(Me.txtVergleichBis1)
        Me.TabFiltern.Controls.Add(Me.txtVergleichVon1)
        Me.TabFiltern.Controls.Add(Me.cmbVerknüpf6)
        Me.TabFiltern.Controls.Add(Me.cmbVerknüpf5)
        Me.TabFiltern.Controls.Add(Me.cmbVerknüpf4)
        Me.TabFiltern.Controls.Add(Me.cmbVerknüpf3)
        Me.TabFiltern.Controls.Add(Me.cmbVerknüpf2)
        Me.TabFiltern.Controls.Add(Me.txtVergleichMit6)
        Me.TabFiltern.Controls.Add(Me.cmbVergleich6)
        Me.TabFiltern.Controls.Add(Me.cmbFeld6)
        Me.TabFiltern.Controls.Add(Me.txtVergleichMit5)
        Me.TabFiltern.Controls.Add(Me.cmbVergleich5)
        Me.TabFiltern.Controls.Add(Me.cmbFeld5)
        Me.TabFiltern.Controls.Add(Me.txtVergleichMit4)
        Me.TabFiltern.Controls.Add(Me.cmbVergleich4)
        Me.TabFiltern.Controls.Add(Me.cmbFeld4)
        Me.TabFiltern.Controls.Add(Me.txtVergleichMit3)
        Me.TabFiltern.Controls.Add(Me.cmbVergleich3)
        Me.TabFiltern.Controls.Add(Me.cmbFeld3)
        Me.TabFiltern.Controls.Add(Me.txtVergleichMit2)
        Me.TabFiltern.Controls.Add(Me.cmbVergleich2)
        Me.TabFiltern.Controls.Add(Me.cmbFeld2)
        Me.TabFiltern.Controls.Add(Me.txtVergleichMit1)
        Me.TabFiltern.Controls.Add(Me.cmbVergleich1)
        Me.TabFiltern.Controls.Add(Me.cmbFeld1)
        Me.TabFiltern.Controls.Add(Me.Label3)
        Me.TabFiltern.Controls.Add(Me.Label2)
        Me.TabFiltern.Controls.Add(Me.cmbGruppe)
        Me.TabFiltern.Controls.Add(Me.Label1)
        Me.TabFiltern.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltern.Name = "TabFiltern"
        Me.TabFiltern.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltern.Size = New System.Drawing.Size(577, 262)
        Me.TabFiltern.TabIndex = 0
        Me.TabFiltern.Text = "Filter"
        Me.TabFiltern.UseVisualStyleBackColor = True
        '
        'chkMarkiert6
        '
        Me.chkMarkiert6.Checked = True
        Me.chkMarkiert6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert6.Location = New System.Drawing.Point(412, 216)
        Me.chkMarkiert6.Name = "chkMarkiert6"
        Me.chkMarkiert6.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert6.TabIndex = 52
        Me.chkMarkiert6.Tag = "Markiert"
        Me.chkMarkiert6.UseVisualStyleBackColor = True
        Me.chkMarkiert6.Visible = False
        '
        'chkMarkiert5
        '
        Me.chkMarkiert5.Checked = True
        Me.chkMarkiert5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert5.Location = New System.Drawing.Point(412, 189)
        Me.chkMarkiert5.Name = "chkMarkiert5"
        Me.chkMarkiert5.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert5.TabIndex = 51
        Me.chkMarkiert5.Tag = "Markiert"
        Me.chkMarkiert5.UseVisualStyleBackColor = True
        Me.chkMarkiert5.Visible = False
        '
        'chkMarkiert4
        '
        Me.chkMarkiert4.Checked = True
        Me.chkMarkiert4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert4.Location = New System.Drawing.Point(412, 162)
        Me.chkMarkiert4.Name = "chkMarkiert4"
        Me.chkMarkiert4.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert4.TabIndex = 50
        Me.chkMarkiert4.Tag = "Markiert"
        Me.chkMarkiert4.UseVisualStyleBackColor = True
        Me.chkMarkiert4.Visible = False
        '
        'chkMarkiert3
        '
        Me.chkMarkiert3.Checked = True
        Me.chkMarkiert3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert3.Location = New System.Drawing.Point(412, 135)
        Me.chkMarkiert3.Name = "chkMarkiert3"
        Me.chkMarkiert3.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert3.TabIndex = 49
        Me.chkMarkiert3.Tag = "Markiert"
        Me.chkMarkiert3.UseVisualStyleBackColor = True
        Me.chkMarkiert3.Visible = False
        '
        'chkMarkiert2
        '
        Me.chkMarkiert2.Checked = True
        Me.chkMarkiert2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert2.Location = New System.Drawing.Point(412, 108)
        Me.chkMarkiert2.Name = "chkMarkiert2"
        Me.chkMarkiert2.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert2.TabIndex = 48
        Me.chkMarkiert2.Tag = "Markiert"
        Me.chkMarkiert2.UseVisualStyleBackColor = True
        Me.chkMarkiert2.Visible = False
        '
        'chkMarkiert1
        '
        Me.chkMarkiert1.Checked = True
        Me.chkMarkiert1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkiert1.Location = New System.Drawing.Point(412, 80)
        Me.chkMarkiert1.Name = "chkMarkiert1"
        Me.chkMarkiert1.Size = New System.Drawing.Size(28, 24)
        Me.chkMarkiert1.TabIndex = 47
        Me.chkMarkiert1.Tag = "Markiert"
        Me.chkMarkiert1.UseVisualStyleBackColor = True
        Me.chkMarkiert1.Visible = False
        '
        'cmbVerknüpf1
        '
        Me.cmbVerknüpf1.BackColor = System.Drawing.Color.Red
        Me.cmbVerknüpf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf1.FormattingEnabled = True
        Me.cmbVerknüpf1.Location = New System.Drawing.Point(18, 82)
        Me.cmbVerknüpf1.Name = "cmbVerknüpf1"
        Me.cmbVerknüpf1.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf1.TabIndex = 45
        Me.cmbVerknüpf1.Visible = False
        '
        'lblVergleichStrich6
        '
        Me.lblVergleichStrich6.Location = New System.Drawing.Point(475, 221)
        Me.lblVergleichStrich6.Name = "lblVergleichStrich6"
        Me.lblVergleichStrich6.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich6.TabIndex = 44
        Me.lblVergleichStrich6.Tag = "VergleichVonBis"
        Me.lblVergleichStrich6.Text = "-"
        Me.lblVergleichStrich6.Visible = False
        '
        'txtVergleichBis6
        '
        Me.txtVergleichBis6.Location = New System.Drawing.Point(484, 218)
        Me.txtVergleichBis6.Name = "txtVergleichBis6"
        Me.txtVergleichBis6.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis6.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis6.EvrovanFormatEnabled = False
        Me.txtVergleichBis6.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis6.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichBis6.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis6.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis6.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis6.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis6.EvrovanSetDefaultValue = True
        Me.txtVergleichBis6.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis6.TabIndex = 43
        Me.txtVergleichBis6.Tag = "VergleichVonBis"
        Me.txtVergleichBis6.Visible = False
        '
        'txtVergleichVon6
        '
        Me.txtVergleichVon6.Location = New System.Drawing.Point(412, 218)
        Me.txtVergleichVon6.Name = "txtVergleichVon6"
        Me.txtVergleichVon6.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon6.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon6.EvrovanFormatEnabled = False
        Me.txtVergleichVon6.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon6.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichVon6.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon6.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon6.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon6.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon6.EvrovanSetDefaultValue = True
        Me.txtVergleichVon6.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon6.TabIndex = 42
        Me.txtVergleichVon6.Tag = "VergleichVonBis"
        Me.txtVergleichVon6.Visible = False
        '
        'lblVergleichStrich5
        '
        Me.lblVergleichStrich5.Location = New System.Drawing.Point(475, 194)
        Me.lblVergleichStrich5.Name = "lblVergleichStrich5"
        Me.lblVergleichStrich5.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich5.TabIndex = 41
        Me.lblVergleichStrich5.Tag = "VergleichVonBis"
        Me.lblVergleichStrich5.Text = "-"
        Me.lblVergleichStrich5.Visible = False
        '
        'txtVergleichBis5
        '
        Me.txtVergleichBis5.Location = New System.Drawing.Point(484, 191)
        Me.txtVergleichBis5.Name = "txtVergleichBis5"
        Me.txtVergleichBis5.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis5.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis5.EvrovanFormatEnabled = False
        Me.txtVergleichBis5.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichBis5.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis5.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis5.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis5.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis5.EvrovanSetDefaultValue = True
        Me.txtVergleichBis5.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis5.TabIndex = 40
        Me.txtVergleichBis5.Tag = "VergleichVonBis"
        Me.txtVergleichBis5.Visible = False
        '
        'txtVergleichVon5
        '
        Me.txtVergleichVon5.Location = New System.Drawing.Point(412, 191)
        Me.txtVergleichVon5.Name = "txtVergleichVon5"
        Me.txtVergleichVon5.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon5.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon5.EvrovanFormatEnabled = False
        Me.txtVergleichVon5.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichVon5.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon5.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon5.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon5.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon5.EvrovanSetDefaultValue = True
        Me.txtVergleichVon5.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon5.TabIndex = 39
        Me.txtVergleichVon5.Tag = "VergleichVonBis"
        Me.txtVergleichVon5.Visible = False
        '
        'lblVergleichStrich4
        '
        Me.lblVergleichStrich4.Location = New System.Drawing.Point(475, 167)
        Me.lblVergleichStrich4.Name = "lblVergleichStrich4"
        Me.lblVergleichStrich4.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich4.TabIndex = 38
        Me.lblVergleichStrich4.Tag = "VergleichVonBis"
        Me.lblVergleichStrich4.Text = "-"
        Me.lblVergleichStrich4.Visible = False
        '
        'txtVergleichBis4
        '
        Me.txtVergleichBis4.Location = New System.Drawing.Point(484, 164)
        Me.txtVergleichBis4.Name = "txtVergleichBis4"
        Me.txtVergleichBis4.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis4.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis4.EvrovanFormatEnabled = False
        Me.txtVergleichBis4.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichBis4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis4.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis4.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis4.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis4.EvrovanSetDefaultValue = True
        Me.txtVergleichBis4.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis4.TabIndex = 37
        Me.txtVergleichBis4.Tag = "VergleichVonBis"
        Me.txtVergleichBis4.Visible = False
        '
        'txtVergleichVon4
        '
        Me.txtVergleichVon4.Location = New System.Drawing.Point(412, 164)
        Me.txtVergleichVon4.Name = "txtVergleichVon4"
        Me.txtVergleichVon4.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon4.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon4.EvrovanFormatEnabled = False
        Me.txtVergleichVon4.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichVon4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon4.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon4.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon4.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon4.EvrovanSetDefaultValue = True
        Me.txtVergleichVon4.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon4.TabIndex = 36
        Me.txtVergleichVon4.Tag = "VergleichVonBis"
        Me.txtVergleichVon4.Visible = False
        '
        'lblVergleichStrich3
        '
        Me.lblVergleichStrich3.Location = New System.Drawing.Point(475, 140)
        Me.lblVergleichStrich3.Name = "lblVergleichStrich3"
        Me.lblVergleichStrich3.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich3.TabIndex = 35
        Me.lblVergleichStrich3.Tag = "VergleichVonBis"
        Me.lblVergleichStrich3.Text = "-"
        Me.lblVergleichStrich3.Visible = False
        '
        'txtVergleichBis3
        '
        Me.txtVergleichBis3.Location = New System.Drawing.Point(484, 137)
        Me.txtVergleichBis3.Name = "txtVergleichBis3"
        Me.txtVergleichBis3.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis3.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis3.EvrovanFormatEnabled = False
        Me.txtVergleichBis3.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichBis3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis3.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis3.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis3.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis3.EvrovanSetDefaultValue = True
        Me.txtVergleichBis3.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis3.TabIndex = 34
        Me.txtVergleichBis3.Tag = "VergleichVonBis"
        Me.txtVergleichBis3.Visible = False
        '
        'txtVergleichVon3
        '
        Me.txtVergleichVon3.Location = New System.Drawing.Point(412, 137)
        Me.txtVergleichVon3.Name = "txtVergleichVon3"
        Me.txtVergleichVon3.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon3.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon3.EvrovanFormatEnabled = False
        Me.txtVergleichVon3.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichVon3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon3.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon3.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon3.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon3.EvrovanSetDefaultValue = True
        Me.txtVergleichVon3.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon3.TabIndex = 33
        Me.txtVergleichVon3.Tag = "VergleichVonBis"
        Me.txtVergleichVon3.Visible = False
        '
        'lblVergleichStrich2
        '
        Me.lblVergleichStrich2.Location = New System.Drawing.Point(475, 113)
        Me.lblVergleichStrich2.Name = "lblVergleichStrich2"
        Me.lblVergleichStrich2.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich2.TabIndex = 32
        Me.lblVergleichStrich2.Tag = "VergleichVonBis"
        Me.lblVergleichStrich2.Text = "-"
        Me.lblVergleichStrich2.Visible = False
        '
        'txtVergleichBis2
        '
        Me.txtVergleichBis2.Location = New System.Drawing.Point(484, 110)
        Me.txtVergleichBis2.Name = "txtVergleichBis2"
        Me.txtVergleichBis2.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis2.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis2.EvrovanFormatEnabled = False
        Me.txtVergleichBis2.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichBis2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis2.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis2.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis2.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis2.EvrovanSetDefaultValue = True
        Me.txtVergleichBis2.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis2.TabIndex = 31
        Me.txtVergleichBis2.Tag = "VergleichVonBis"
        Me.txtVergleichBis2.Visible = False
        '
        'txtVergleichVon2
        '
        Me.txtVergleichVon2.Location = New System.Drawing.Point(412, 110)
        Me.txtVergleichVon2.Name = "txtVergleichVon2"
        Me.txtVergleichVon2.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon2.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon2.EvrovanFormatEnabled = False
        Me.txtVergleichVon2.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichVon2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon2.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon2.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon2.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon2.EvrovanSetDefaultValue = True
        Me.txtVergleichVon2.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon2.TabIndex = 30
        Me.txtVergleichVon2.Tag = "VergleichVonBis"
        Me.txtVergleichVon2.Visible = False
        '
        'lblVergleichStrich1
        '
        Me.lblVergleichStrich1.Location = New System.Drawing.Point(475, 86)
        Me.lblVergleichStrich1.Name = "lblVergleichStrich1"
        Me.lblVergleichStrich1.Size = New System.Drawing.Size(8, 13)
        Me.lblVergleichStrich1.TabIndex = 29
        Me.lblVergleichStrich1.Tag = "VergleichVonBis"
        Me.lblVergleichStrich1.Text = "-"
        Me.lblVergleichStrich1.Visible = False
        '
        'txtVergleichBis1
        '
        Me.txtVergleichBis1.Location = New System.Drawing.Point(484, 83)
        Me.txtVergleichBis1.Name = "txtVergleichBis1"
        Me.txtVergleichBis1.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichBis1.EvrovanDataBoundProzentBox = False
        Me.txtVergleichBis1.EvrovanFormatEnabled = False
        Me.txtVergleichBis1.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichBis1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichBis1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichBis1.EvrovanOnFocusTextSelected = False
        Me.txtVergleichBis1.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichBis1.EvrovanProzentText = "0,00000"
        Me.txtVergleichBis1.EvrovanSetDefaultValue = True
        Me.txtVergleichBis1.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichBis1.TabIndex = 28
        Me.txtVergleichBis1.Tag = "VergleichVonBis"
        Me.txtVergleichBis1.Visible = False
        '
        'txtVergleichVon1
        '
        Me.txtVergleichVon1.Location = New System.Drawing.Point(412, 83)
        Me.txtVergleichVon1.Name = "txtVergleichVon1"
        Me.txtVergleichVon1.Size = New System.Drawing.Size(63, 20)
        Me.txtVergleichVon1.EvrovanDataBoundProzentBox = False
        Me.txtVergleichVon1.EvrovanFormatEnabled = False
        Me.txtVergleichVon1.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichVon1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichVon1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichVon1.EvrovanOnFocusTextSelected = False
        Me.txtVergleichVon1.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichVon1.EvrovanProzentText = "0,00000"
        Me.txtVergleichVon1.EvrovanSetDefaultValue = True
        Me.txtVergleichVon1.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichVon1.TabIndex = 27
        Me.txtVergleichVon1.Tag = "VergleichVonBis"
        Me.txtVergleichVon1.Visible = False
        '
        'cmbVerknüpf6
        '
        Me.cmbVerknüpf6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf6.FormattingEnabled = True
        Me.cmbVerknüpf6.Location = New System.Drawing.Point(18, 218)
        Me.cmbVerknüpf6.Name = "cmbVerknüpf6"
        Me.cmbVerknüpf6.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf6.TabIndex = 26
        '
        'cmbVerknüpf5
        '
        Me.cmbVerknüpf5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf5.FormattingEnabled = True
        Me.cmbVerknüpf5.Location = New System.Drawing.Point(18, 191)
        Me.cmbVerknüpf5.Name = "cmbVerknüpf5"
        Me.cmbVerknüpf5.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf5.TabIndex = 25
        '
        'cmbVerknüpf4
        '
        Me.cmbVerknüpf4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf4.FormattingEnabled = True
        Me.cmbVerknüpf4.Location = New System.Drawing.Point(18, 164)
        Me.cmbVerknüpf4.Name = "cmbVerknüpf4"
        Me.cmbVerknüpf4.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf4.TabIndex = 24
        '
        'cmbVerknüpf3
        '
        Me.cmbVerknüpf3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf3.FormattingEnabled = True
        Me.cmbVerknüpf3.Location = New System.Drawing.Point(18, 137)
        Me.cmbVerknüpf3.Name = "cmbVerknüpf3"
        Me.cmbVerknüpf3.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf3.TabIndex = 23
        '
        'cmbVerknüpf2
        '
        Me.cmbVerknüpf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerknüpf2.FormattingEnabled = True
        Me.cmbVerknüpf2.Location = New System.Drawing.Point(18, 110)
        Me.cmbVerknüpf2.Name = "cmbVerknüpf2"
        Me.cmbVerknüpf2.Size = New System.Drawing.Size(63, 21)
        Me.cmbVerknüpf2.TabIndex = 22
        '
        'txtVergleichMit6
        '
        Me.txtVergleichMit6.Location = New System.Drawing.Point(412, 219)
        Me.txtVergleichMit6.Name = "txtVergleichMit6"
        Me.txtVergleichMit6.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit6.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit6.EvrovanFormatEnabled = False
        Me.txtVergleichMit6.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit6.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichMit6.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit6.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit6.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit6.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit6.EvrovanSetDefaultValue = True
        Me.txtVergleichMit6.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichMit6.TabIndex = 21
        Me.txtVergleichMit6.Tag = "VergleichStandard"
        '
        'cmbVergleich6
        '
        Me.cmbVergleich6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich6.FormattingEnabled = True
        Me.cmbVergleich6.Location = New System.Drawing.Point(250, 218)
        Me.cmbVergleich6.Name = "cmbVergleich6"
        Me.cmbVergleich6.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich6.TabIndex = 20
        '
        'cmbFeld6
        '
        Me.cmbFeld6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld6.FormattingEnabled = True
        Me.cmbFeld6.Location = New System.Drawing.Point(87, 218)
        Me.cmbFeld6.Name = "cmbFeld6"
        Me.cmbFeld6.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld6.TabIndex = 19
        '
        'txtVergleichMit5
        '
        Me.txtVergleichMit5.Location = New System.Drawing.Point(412, 192)
        Me.txtVergleichMit5.Name = "txtVergleichMit5"
        Me.txtVergleichMit5.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit5.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit5.EvrovanFormatEnabled = False
        Me.txtVergleichMit5.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichMit5.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit5.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit5.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit5.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit5.EvrovanSetDefaultValue = True
        Me.txtVergleichMit5.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichMit5.TabIndex = 18
        Me.txtVergleichMit5.Tag = "VergleichStandard"
        '
        'cmbVergleich5
        '
        Me.cmbVergleich5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich5.FormattingEnabled = True
        Me.cmbVergleich5.Location = New System.Drawing.Point(250, 191)
        Me.cmbVergleich5.Name = "cmbVergleich5"
        Me.cmbVergleich5.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich5.TabIndex = 17
        '
        'cmbFeld5
        '
        Me.cmbFeld5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld5.FormattingEnabled = True
        Me.cmbFeld5.Location = New System.Drawing.Point(87, 191)
        Me.cmbFeld5.Name = "cmbFeld5"
        Me.cmbFeld5.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld5.TabIndex = 16
        '
        'txtVergleichMit4
        '
        Me.txtVergleichMit4.Location = New System.Drawing.Point(412, 165)
        Me.txtVergleichMit4.Name = "txtVergleichMit4"
        Me.txtVergleichMit4.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit4.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit4.EvrovanFormatEnabled = False
        Me.txtVergleichMit4.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichMit4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit4.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit4.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit4.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit4.EvrovanSetDefaultValue = True
        Me.txtVergleichMit4.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichMit4.TabIndex = 15
        Me.txtVergleichMit4.Tag = "VergleichStandard"
        '
        'cmbVergleich4
        '
        Me.cmbVergleich4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich4.FormattingEnabled = True
        Me.cmbVergleich4.Location = New System.Drawing.Point(250, 164)
        Me.cmbVergleich4.Name = "cmbVergleich4"
        Me.cmbVergleich4.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich4.TabIndex = 14
        '
        'cmbFeld4
        '
        Me.cmbFeld4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld4.FormattingEnabled = True
        Me.cmbFeld4.Location = New System.Drawing.Point(87, 164)
        Me.cmbFeld4.Name = "cmbFeld4"
        Me.cmbFeld4.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld4.TabIndex = 13
        '
        'txtVergleichMit3
        '
        Me.txtVergleichMit3.Location = New System.Drawing.Point(412, 138)
        Me.txtVergleichMit3.Name = "txtVergleichMit3"
        Me.txtVergleichMit3.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit3.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit3.EvrovanFormatEnabled = False
        Me.txtVergleichMit3.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichMit3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit3.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit3.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit3.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit3.EvrovanSetDefaultValue = True
        Me.txtVergleichMit3.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichMit3.TabIndex = 12
        Me.txtVergleichMit3.Tag = "VergleichStandard"
        '
        'cmbVergleich3
        '
        Me.cmbVergleich3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich3.FormattingEnabled = True
        Me.cmbVergleich3.Location = New System.Drawing.Point(250, 137)
        Me.cmbVergleich3.Name = "cmbVergleich3"
        Me.cmbVergleich3.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich3.TabIndex = 11
        '
        'cmbFeld3
        '
        Me.cmbFeld3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld3.FormattingEnabled = True
        Me.cmbFeld3.Location = New System.Drawing.Point(87, 137)
        Me.cmbFeld3.Name = "cmbFeld3"
        Me.cmbFeld3.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld3.TabIndex = 10
        '
        'txtVergleichMit2
        '
        Me.txtVergleichMit2.Location = New System.Drawing.Point(412, 111)
        Me.txtVergleichMit2.Name = "txtVergleichMit2"
        Me.txtVergleichMit2.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit2.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit2.EvrovanFormatEnabled = False
        Me.txtVergleichMit2.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichMit2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit2.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit2.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit2.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit2.EvrovanSetDefaultValue = True
        Me.txtVergleichMit2.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichMit2.TabIndex = 9
        Me.txtVergleichMit2.Tag = "VergleichStandard"
        '
        'cmbVergleich2
        '
        Me.cmbVergleich2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich2.FormattingEnabled = True
        Me.cmbVergleich2.Location = New System.Drawing.Point(250, 110)
        Me.cmbVergleich2.Name = "cmbVergleich2"
        Me.cmbVergleich2.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich2.TabIndex = 8
        '
        'cmbFeld2
        '
        Me.cmbFeld2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld2.FormattingEnabled = True
        Me.cmbFeld2.Location = New System.Drawing.Point(87, 110)
        Me.cmbFeld2.Name = "cmbFeld2"
        Me.cmbFeld2.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld2.TabIndex = 7
        '
        'txtVergleichMit1
        '
        Me.txtVergleichMit1.Location = New System.Drawing.Point(412, 84)
        Me.txtVergleichMit1.Name = "txtVergleichMit1"
        Me.txtVergleichMit1.Size = New System.Drawing.Size(135, 20)
        Me.txtVergleichMit1.EvrovanDataBoundProzentBox = False
        Me.txtVergleichMit1.EvrovanFormatEnabled = False
        Me.txtVergleichMit1.EvrovanFormatString = "#,##0.00"
        Me.txtVergleichMit1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVergleichMit1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVergleichMit1.EvrovanOnFocusTextSelected = False
        Me.txtVergleichMit1.EvrovanProzentAusgabeAktivieren = False
        Me.txtVergleichMit1.EvrovanProzentText = "0,00000"
        Me.txtVergleichMit1.EvrovanSetDefaultValue = True
        Me.txtVergleichMit1.EvrovanWinContextMenuEnabled = True
        Me.txtVergleichMit1.TabIndex = 6
        Me.txtVergleichMit1.Tag = "VergleichStandard"
        '
        'cmbVergleich1
        '
        Me.cmbVergleich1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVergleich1.FormattingEnabled = True
        Me.cmbVergleich1.Location = New System.Drawing.Point(250, 83)
        Me.cmbVergleich1.Name = "cmbVergleich1"
        Me.cmbVergleich1.Size = New System.Drawing.Size(147, 21)
        Me.cmbVergleich1.TabIndex = 5
        '
        'cmbFeld1
        '
        Me.cmbFeld1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld1.FormattingEnabled = True
        Me.cmbFeld1.Location = New System.Drawing.Point(87, 83)
        Me.cmbFeld1.Name = "cmbFeld1"
        Me.cmbFeld1.Size = New System.Drawing.Size(147, 21)
        Me.cmbFeld1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(247, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Vergleich"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Feld"
        '
        'cmbGruppe
        '
        Me.cmbGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGruppe.FormattingEnabled = True
        Me.cmbGruppe.Location = New System.Drawing.Point(87, 19)
        Me.cmbGruppe.Name = "cmbGruppe"
        Me.cmbGruppe.Size = New System.Drawing.Size(147, 21)
        Me.cmbGruppe.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gruppe"
        '
        'TabSortieren
        '
        Me.TabSortieren.Controls.Add(Me.grpSortierenDannNach)
        Me.TabSortieren.Controls.Add(Me.grpSortierenNach)
        Me.TabSortieren.Location = New System.Drawing.Point(4, 22)
        Me.TabSortieren.Name = "TabSortieren"
        Me.TabSortieren.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSortieren.Size = New System.Drawing.Size(577, 262)
        Me.TabSortieren.TabIndex = 1
        Me.TabSortieren.Text = "Sortierung"
        Me.TabSortieren.UseVisualStyleBackColor = True
        '
        'grpSortierenDannNach
        '
        Me.grpSortierenDannNach.Controls.Add(Me.radSortDannNachAbsteigend)
        Me.grpSortierenDannNach.Controls.Add(Me.radSortDannNachAufsteigend)
        Me.grpSortierenDannNach.Controls.Add(Me.cmbSortierenDannNach)
        Me.grpSortierenDannNach.Controls.Add(Me.Label5)
        Me.grpSortierenDannNach.Location = New System.Drawing.Point(20, 86)
        Me.grpSortierenDannNach.Name = "grpSortierenDannNach"
        Me.grpSortierenDannNach.Size = New System.Drawing.Size(355, 62)
        Me.grpSortierenDannNach.EvrovanScalingEnabled = True
        Me.grpSortierenDannNach.TabIndex = 5
        Me.grpSortierenDannNach.TabStop = False
        Me.grpSortierenDannNach.Text = "dann nach"
        '
        'radSortDannNachAbsteigend
        '
        Me.radSortDannNachAbsteigend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortDannNachAbsteigend.Location = New System.Drawing.Point(218, 37)
        Me.radSortDannNachAbsteigend.Name = "radSortDannNachAbsteigend"
        Me.radSortDannNachAbsteigend.Size = New System.Drawing.Size(104, 17)
        Me.radSortDannNachAbsteigend.EvrovanRadionButtonValue = 1
        Me.radSortDannNachAbsteigend.TabIndex = 5
        Me.radSortDannNachAbsteigend.TabStop = True
        Me.radSortDannNachAbsteigend.Text = "Absteigend"
        Me.radSortDannNachAbsteigend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortDannNachAbsteigend.UseVisualStyleBackColor = True
        '
        'radSortDannNachAufsteigend
        '
        Me.radSortDannNachAufsteigend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortDannNachAufsteigend.Checked = True
        Me.radSortDannNachAufsteigend.Location = New System.Drawing.Point(218, 14)
        Me.radSortDannNachAufsteigend.Name = "radSortDannNachAufsteigend"
        Me.radSortDannNachAufsteigend.Size = New System.Drawing.Size(104, 17)
        Me.radSortDannNachAufsteigend.EvrovanRadionButtonValue = 0
        Me.radSortDannNachAufsteigend.TabIndex = 4
        Me.radSortDannNachAufsteigend.TabStop = True
        Me.radSortDannNachAufsteigend.Text = "Aufsteigend"
        Me.radSortDannNachAufsteigend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortDannNachAufsteigend.UseVisualStyleBackColor = True
        '
        'cmbSortierenDannNach
        '
        Me.cmbSortierenDannNach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortierenDannNach.FormattingEnabled = True
        Me.cmbSortierenDannNach.Location = New System.Drawing.Point(54, 24)
        Me.cmbSortierenDannNach.Name = "cmbSortierenDannNach"
        Me.cmbSortierenDannNach.Size = New System.Drawing.Size(147, 21)
        Me.cmbSortierenDannNach.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Feld"
        '
        'grpSortierenNach
        '
        Me.grpSortierenNach.Controls.Add(Me.radSortNachAbsteigend)
        Me.grpSortierenNach.Controls.Add(Me.radSortNachAufsteigend)
        Me.grpSortierenNach.Controls.Add(Me.cmbSortierenNachFeld)
        Me.grpSortierenNach.Controls.Add(Me.Label4)
        Me.grpSortierenNach.Location = New System.Drawing.Point(20, 18)
        Me.grpSortierenNach.Name = "grpSortierenNach"
        Me.grpSortierenNach.Size = New System.Drawing.Size(355, 62)
        Me.grpSortierenNach.EvrovanScalingEnabled = True
        Me.grpSortierenNach.TabIndex = 4
        Me.grpSortierenNach.TabStop = False
        Me.grpSortierenNach.Text = "Sortieren nach"
        '
        'radSortNachAbsteigend
        '
        Me.radSortNachAbsteigend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortNachAbsteigend.Location = New System.Drawing.Point(218, 37)
        Me.radSortNachAbsteigend.Name = "radSortNachAbsteigend"
        Me.radSortNachAbsteigend.Size = New System.Drawing.Size(104, 17)
        Me.radSortNachAbsteigend.EvrovanRadionButtonValue = 1
        Me.radSortNachAbsteigend.TabIndex = 5
        Me.radSortNachAbsteigend.TabStop = True
        Me.radSortNachAbsteigend.Text = "Absteigend"
        Me.radSortNachAbsteigend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortNachAbsteigend.UseVisualStyleBackColor = True
        '
        'radSortNachAufsteigend
        '
        Me.radSortNachAufsteigend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortNachAufsteigend.Checked = True
        Me.radSortNachAufsteigend.Location = New System.Drawing.Point(218, 14)
        Me.radSortNachAufsteigend.Name = "radSortNachAufsteigend"
        Me.radSortNachAufsteigend.Size = New System.Drawing.Size(104, 17)
        Me.radSortNachAufsteigend.EvrovanRadionButtonValue = 0
        Me.radSortNachAufsteigend.TabIndex = 4
        Me.radSortNachAufsteigend.TabStop = True
        Me.radSortNachAufsteigend.Text = "Aufsteigend"
        Me.radSortNachAufsteigend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radSortNachAufsteigend.UseVisualStyleBackColor = True
        '
        'cmbSortierenNachFeld
        '
        Me.cmbSortierenNachFeld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortierenNachFeld.FormattingEnabled = True
        Me.cmbSortierenNachFeld.Location = New System.Drawing.Point(54, 24)
        Me.cmbSortierenNachFeld.Name = "cmbSortierenNachFeld"
        Me.cmbSortierenNachFeld.Size = New System.Drawing.Size(147, 21)
        Me.cmbSortierenNachFeld.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Feld"
        '
        'TabUmsatz
        '
        Me.TabUmsatz.Controls.Add(Me.chkUmsatzInclFremd)
        Me.TabUmsatz.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabUmsatz.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabUmsatz.Location = New System.Drawing.Point(4, 22)
        Me.TabUmsatz.Name = "TabUmsatz"
        Me.TabUmsatz.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUmsatz.Size = New System.Drawing.Size(577, 262)
        Me.TabUmsatz.TabIndex = 2
        Me.TabUmsatz.Text = "Umsatz"
        Me.TabUmsatz.UseVisualStyleBackColor = True
        '
        'chkUmsatzInclFremd
        '
        Me.chkUmsatzInclFremd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUmsatzInclFremd.Location = New System.Drawing.Point(16, 179)
        Me.chkUmsatzInclFremd.Name = "chkUmsatzInclFremd"
        Me.chkUmsatzInclFremd.Size = New System.Drawing.Size(207, 24)
        Me.chkUmsatzInclFremd.TabIndex = 63
        Me.chkUmsatzInclFremd.Text = "Umsatz inklusive Fremdrechnungen"
        Me.chkUmsatzInclFremd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUmsatzInclFremd.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.ctlEingRechDatum)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label13)
        Me.EvrovanGroupBox2.Controls.Add(Me.dtpRechDatumBis)
        Me.EvrovanGroupBox2.Controls.Add(Me.dtpRechDatumVon)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(23, 82)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(327, 79)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 62
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Datum"
        '
        'ctlEingRechDatum
        '
        Me.ctlEingRechDatum.CtlEingrenzDtpBis = Me.dtpRechDatumBis
        Me.ctlEingRechDatum.CtlEingrenzDtpVon = Me.dtpRechDatumVon
        Me.ctlEingRechDatum.FormattingEnabled = True
        Me.ctlEingRechDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingRechDatum.Location = New System.Drawing.Point(15, 19)
        Me.ctlEingRechDatum.Name = "ctlEingRechDatum"
        Me.ctlEingRechDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingRechDatum.TabIndex = 60
        '
        'dtpRechDatumBis
        '
        Me.dtpRechDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpRechDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRechDatumBis.Location = New System.Drawing.Point(158, 49)
        Me.dtpRechDatumBis.Name = "dtpRechDatumBis"
        Me.dtpRechDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpRechDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpRechDatumBis.TabIndex = 57
        Me.dtpRechDatumBis.Value = New Date(2015, 12, 21, 0, 0, 0, 0)
        Me.dtpRechDatumBis.ValueChangedCallback = Nothing
        '
        'dtpRechDatumVon
        '
        Me.dtpRechDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpRechDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRechDatumVon.Location = New System.Drawing.Point(15, 49)
        Me.dtpRechDatumVon.Name = "dtpRechDatumVon"
        Me.dtpRechDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpRechDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpRechDatumVon.TabIndex = 56
        Me.dtpRechDatumVon.Value = New Date(2015, 12, 21, 0, 0, 0, 0)
        Me.dtpRechDatumVon.ValueChangedCallback = Nothing
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(142, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "-"
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.txtUmsatzNettoVon)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtUmsatzNettoBis)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label9)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(23, 20)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(327, 56)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 61
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Netto"
        '
        'txtUmsatzNettoVon
        '
        Me.txtUmsatzNettoVon.Location = New System.Drawing.Point(15, 19)
        Me.txtUmsatzNettoVon.MaxLength = 14
        Me.txtUmsatzNettoVon.Name = "txtUmsatzNettoVon"
        Me.txtUmsatzNettoVon.Size = New System.Drawing.Size(121, 20)
        Me.txtUmsatzNettoVon.EvrovanDataBoundProzentBox = False
        Me.txtUmsatzNettoVon.EvrovanFormatEnabled = True
        Me.txtUmsatzNettoVon.EvrovanFormatString = "#,##0.00"
        Me.txtUmsatzNettoVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUmsatzNettoVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUmsatzNettoVon.EvrovanOnFocusTextSelected = False
        Me.txtUmsatzNettoVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtUmsatzNettoVon.EvrovanProzentText = "0,00000"
        Me.txtUmsatzNettoVon.EvrovanSetDefaultValue = True
        Me.txtUmsatzNettoVon.EvrovanWinContextMenuEnabled = True
        Me.txtUmsatzNettoVon.TabIndex = 0
        Me.txtUmsatzNettoVon.Text = "0,00"
        Me.txtUmsatzNettoVon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUmsatzNettoBis
        '
        Me.txtUmsatzNettoBis.Location = New System.Drawing.Point(158, 19)
        Me.txtUmsatzNettoBis.MaxLength = 14
        Me.txtUmsatzNettoBis.Name = "txtUmsatzNettoBis"
        Me.txtUmsatzNettoBis.Size = New System.Drawing.Size(121, 20)
        Me.txtUmsatzNettoBis.EvrovanDataBoundProzentBox = False
        Me.txtUmsatzNettoBis.EvrovanFormatEnabled = True
        Me.txtUmsatzNettoBis.EvrovanFormatString = "#,##0.00"
        Me.txtUmsatzNettoBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUmsatzNettoBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUmsatzNettoBis.EvrovanOnFocusTextSelected = False
        Me.txtUmsatzNettoBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtUmsatzNettoBis.EvrovanProzentText = "0,00000"
        Me.txtUmsatzNettoBis.EvrovanSetDefaultValue = True
        Me.txtUmsatzNettoBis.EvrovanWinContextMenuEnabled = True
        Me.txtUmsatzNettoBis.TabIndex = 1
        Me.txtUmsatzNettoBis.Text = "0,00"
        Me.txtUmsatzNettoBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(142, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "-"
        '
        'TabInteressen
        '
        Me.TabInteressen.Controls.Add(Me.grpInteressen)
        Me.TabInteressen.Location = New System.Drawing.Point(4, 22)
        Me.TabInteressen.Name = "TabInteressen"
        Me.TabInteressen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInteressen.Size = New System.Drawing.Size(577, 262)
        Me.TabInteressen.TabIndex = 3
        Me.TabInteressen.Text = "Interessen"
        Me.TabInteressen.UseVisualStyleBackColor = True
        '
        'grpInteressen
        '
        Me.grpInteressen.Controls.Add(Me.cmbInteresseVerknpf1)
        Me.grpInteressen.Controls.Add(Me.cmbInteresseVerknpf4)
        Me.grpInteressen.Controls.Add(Me.cmbInteresse4)
        Me.grpInteressen.Controls.Add(Me.cmbInteresseVerknpf3)
        Me.grpInteressen.Controls.Add(Me.cmbInteresseVerknpf2)
        Me.grpInteressen.Controls.Add(Me.cmbInteresse3)
        Me.grpInteressen.Controls.Add(Me.cmbInteresse2)
        Me.grpInteressen.Controls.Add(Me.cmbInteresse1)
        Me.grpInteressen.Location = New System.Drawing.Point(19, 19)
        Me.grpInteressen.Name = "grpInteressen"
        Me.grpInteressen.Size = New System.Drawing.Size(251, 149)
        Me.grpInteressen.EvrovanScalingEnabled = True
        Me.grpInteressen.TabIndex = 30
        Me.grpInteressen.TabStop = False
        Me.grpInteressen.Text = "Interessensgebiete"
        '
        'cmbInteresseVerknpf1
        '
        Me.cmbInteresseVerknpf1.BackColor = System.Drawing.Color.Red
        Me.cmbInteresseVerknpf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInteresseVerknpf1.FormattingEnabled = True
        Me.cmbInteresseVerknpf1.Location = New System.Drawing.Point(14, 23)
        Me.cmbInteresseVerknpf1.Name = "cmbInteresseVerknpf1"
        Me.cmbInteresseVerknpf1.Size = New System.Drawing.Size(63, 21)
        Me.cmbInteresseVerknpf1.TabIndex = 46
        Me.cmbInteresseVerknpf1.Visible = False
        '
        'cmbInteresseVerknpf4
        '
        Me.cmbInteresseVerknpf4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInteresseVerknpf4.FormattingEnabled = True
        Me.cmbInteresseVerknpf4.Location = New System.Drawing.Point(14, 104)
        Me.cmbInteresseVerknpf4.Name = "cmbInteresseVerknpf4"
        Me.cmbInteresseVerknpf4.Size = New System.Drawing.Size(63, 21)
        Me.cmbInteresseVerknpf4.TabIndex = 36
        '
        'cmbInteresse4
        '
        Me.cmbInteresse4.DropDownHeight = 250
        Me.cmbInteresse4.DropDownWidth = 250
        Me.cmbInteresse4.FormattingEnabled = True
        Me.cmbInteresse4.IntegralHeight = False
        Me.cmbInteresse4.Location = New System.Drawing.Point(83, 104)
        Me.cmbInteresse4.Name = "cmbInteresse4"
        Me.cmbInteresse4.Size = New System.Drawing.Size(147, 21)
        Me.cmbInteresse4.TabIndex = 35
        '
        'cmbInteresseVerknpf3
        '
        Me.cmbInteresseVerknpf3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInteresseVerknpf3.FormattingEnabled = True
        Me.cmbInteresseVerknpf3.Location = New System.Drawing.Point(14, 77)
        Me.cmbInteresseVerknpf3.Name = "cmbInteresseVerknpf3"
        Me.cmbInteresseVerknpf3.Size = New System.Drawing.Size(63, 21)
        Me.cmbInteresseVerknpf3.TabIndex = 34
        '
        'cmbInteresseVerknpf2
        '
        Me.cmbInteresseVerknpf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInteresseVerknpf2.FormattingEnabled = True
        Me.cmbInteresseVerknpf2.Location = New System.Drawing.Point(14, 50)
        Me.cmbInteresseVerknpf2.Name = "cmbInteresseVerknpf2"
        Me.cmbInteresseVerknpf2.Size = New System.Drawing.Size(63, 21)
        Me.cmbInteresseVerknpf2.TabIndex = 33
        '
        'cmbInteresse3
        '
        Me.cmbInteresse3.DropDownHeight = 250
        Me.cmbInteresse3.DropDownWidth = 250
        Me.cmbInteresse3.FormattingEnabled = True
        Me.cmbInteresse3.IntegralHeight = False
        Me.cmbInteresse3.Location = New System.Drawing.Point(83, 77)
        Me.cmbInteresse3.Name = "cmbInteresse3"
        Me.cmbInteresse3.Size = New System.Drawing.Size(147, 21)
        Me.cmbInteresse3.TabIndex = 32
        '
        'cmbInteresse2
        '
        Me.cmbInteresse2.DropDownHeight = 250
        Me.cmbInteresse2.DropDownWidth = 250
        Me.cmbInteresse2.FormattingEnabled = True
        Me.cmbInteresse2.IntegralHeight = False
        Me.cmbInteresse2.Location = New System.Drawing.Point(83, 50)
        Me.cmbInteresse2.Name = "cmbInteresse2"
        Me.cmbInteresse2.Size = New System.Drawing.Size(147, 21)
        Me.cmbInteresse2.TabIndex = 31
        '
        'cmbInteresse1
        '
        Me.cmbInteresse1.DropDownHeight = 250
        Me.cmbInteresse1.DropDownWidth = 250
        Me.cmbInteresse1.FormattingEnabled = True
        Me.cmbInteresse1.IntegralHeight = False
        Me.cmbInteresse1.Location = New System.Drawing.Point(83, 23)
        Me.cmbInteresse1.Name = "cmbInteresse1"
        Me.cmbInteresse1.Size = New System.Drawing.Size(147, 21)
        Me.cmbInteresse1.TabIndex = 30
        '
        'chkGlobal
        '
        Me.chkGlobal.Location = New System.Drawing.Point(410, 16)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkGlobal.Size = New System.Drawing.Size(69, 24)
        Me.chkGlobal.TabIndex = 46
        Me.chkGlobal.Text = "Global"
        Me.chkGlobal.UseVisualStyleBackColor = True
        '
        'btnFunktion
        '
        Me.btnFunktion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFunktion.Location = New System.Drawing.Point(375, 355)
        Me.btnFunktion.Name = "btnFunktion"
        Me.btnFunktion.Size = New System.Drawing.Size(108, 23)
        Me.btnFunktion.TabIndex = 15
        Me.btnFunktion.Text = "Funktiontext"
        Me.btnFunktion.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(489, 355)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(108, 23)
        Me.btnAbbrechen.TabIndex = 16
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnZurücksetzen
        '
        Me.btnZurücksetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnZurücksetzen.Location = New System.Drawing.Point(12, 355)
        Me.btnZurücksetzen.Name = "btnZurücksetzen"
        Me.btnZurücksetzen.Size = New System.Drawing.Size(108, 23)
        Me.btnZurücksetzen.TabIndex = 17
        Me.btnZurücksetzen.Text = "&Zurücksetzen"
        Me.btnZurücksetzen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkGlobal)
        Me.GroupBox1.Controls.Add(Me.btnSpeichern)
        Me.GroupBox1.Controls.Add(Me.btnLoeschen)
        Me.GroupBox1.Controls.Add(Me.btnNeu)
        Me.GroupBox1.Controls.Add(Me.cmbAuswahl)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 51)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung laden/speichern"
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Image = CType(resources.GetObject("btnSpeichern.Image"), System.Drawing.Image)
        Me.btnSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeichern.Location = New System.Drawing.Point(263, 16)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(109, 24)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = "Speichern"
        Me.btnSpeichern.TabIndex = 71
        Me.btnSpeichern.Text = "Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnLoeschen
        '
        Me.btnLoeschen.Image = CType(resources.GetObject("btnLoeschen.Image"), System.Drawing.Image)
        Me.btnLoeschen.Location = New System.Drawing.Point(231, 16)
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.Size = New System.Drawing.Size(26, 24)
        Me.btnLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLoeschen.EvrovanClickOnEnter = False
        Me.btnLoeschen.EvrovanImageKey = "Minus"
        Me.btnLoeschen.TabIndex = 70
        Me.btnLoeschen.UseVisualStyleBackColor = True
        '
        'btnNeu
        '
        Me.btnNeu.Image = CType(resources.GetObject("btnNeu.Image"), System.Drawing.Image)
        Me.btnNeu.Location = New System.Drawing.Point(201, 16)
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Size = New System.Drawing.Size(26, 24)
        Me.btnNeu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNeu.EvrovanClickOnEnter = False
        Me.btnNeu.EvrovanImageKey = "Plus"
        Me.btnNeu.TabIndex = 69
        Me.btnNeu.UseVisualStyleBackColor = True
        '
        'cmbAuswahl
        '
        Me.cmbAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuswahl.FormattingEnabled = True
        Me.cmbAuswahl.Location = New System.Drawing.Point(18, 19)
        Me.cmbAuswahl.Name = "cmbAuswahl"
        Me.cmbAuswahl.Size = New System.Drawing.Size(177, 21)
        Me.cmbAuswahl.TabIndex = 67
        Me.cmbAuswahl.TabStop = False
        '
        'AdrErweitertEingrenzung
        '
        Me.AcceptButton = Me.btnFunktion
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(609, 388)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnZurücksetzen)
        Me.Controls.Add(Me.btnFunktion)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrErweitertEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Adresse eingrenzen"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabFiltern.ResumeLayout(False)
        Me.TabFiltern.PerformLayout()
        Me.TabSortieren.ResumeLayout(False)
        Me.grpSortierenDannNach.ResumeLayout(False)
        Me.grpSortierenDannNach.PerformLayout()
        Me.grpSortierenNach.ResumeLayout(False)
        Me.grpSortierenNach.PerformLayout()
        Me.TabUmsatz.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.TabInteressen.ResumeLayout(False)
        Me.grpInteressen.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
