<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeDesign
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
        Me.txtHeuteFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAuswahlHeuteFarbe = New System.Windows.Forms.Button()
        Me.txtHeuteFarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtFeiertagFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnAuswahlFeiertagFarbe = New System.Windows.Forms.Button()
        Me.txtFeiertagFarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtRahmenfarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.btnRahmenfarbe = New System.Windows.Forms.Button()
        Me.txtRahmenfarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkSpezRahmenfarbe = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnStandard = New System.Windows.Forms.Button()
        Me.txtKalenderSchriftStyle = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtKalenderSchriftName = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtKalenderSchriftSize = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnKalenderSchrift = New System.Windows.Forms.Button()
        Me.txtKalenderSchrift = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAuswahlKalenderFarbe = New System.Windows.Forms.Button()
        Me.txtKalenderfarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtKalenderFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtJetztFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnAuswahlJetztFarbe = New System.Windows.Forms.Button()
        Me.txtJetztFarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtJetztFarbe)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlJetztFarbe)
        Me.GroupBox1.Controls.Add(Me.txtJetztFarbeAuswahl)
        Me.GroupBox1.Controls.Add(Me.txtHeuteFarbe)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlHeuteFarbe)
        Me.GroupBox1.Controls.Add(Me.txtHeuteFarbeAuswahl)
        Me.GroupBox1.Controls.Add(Me.txtFeiertagFarbe)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlFeiertagFarbe)
        Me.GroupBox1.Controls.Add(Me.txtFeiertagFarbeAuswahl)
        Me.GroupBox1.Controls.Add(Me.txtRahmenfarbe)
        Me.GroupBox1.Controls.Add(Me.btnRahmenfarbe)
        Me.GroupBox1.Controls.Add(Me.txtRahmenfarbeAuswahl)
        Me.GroupBox1.Controls.Add(Me.chkSpezRahmenfarbe)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnStandard)
        Me.GroupBox1.Controls.Add(Me.txtKalenderSchriftStyle)
        Me.GroupBox1.Controls.Add(Me.txtKalenderSchriftName)
        Me.GroupBox1.Controls.Add(Me.txtKalenderSchriftSize)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnKalenderSchrift)
        Me.GroupBox1.Controls.Add(Me.txtKalenderSchrift)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlKalenderFarbe)
        Me.GroupBox1.Controls.Add(Me.txtKalenderfarbeAuswahl)
        Me.GroupBox1.Controls.Add(Me.txtKalenderFarbe)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(397, 274)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lokale Einstellungen"
        '
        'txtHeuteFarbe
        '
        Me.txtHeuteFarbe.BackColor = System.Drawing.Color.Red
        Me.txtHeuteFarbe.Location = New System.Drawing.Point(234, 86)
        Me.txtHeuteFarbe.Name = "txtHeuteFarbe"
        Me.txtHeuteFarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtHeuteFarbe.TabIndex = 26
        Me.txtHeuteFarbe.Tag = ""
        Me.txtHeuteFarbe.Visible = False
        Me.txtHeuteFarbe.VorgabeDefaultValue = "11448063"
        Me.txtHeuteFarbe.VorgabeInfoText = Nothing
        Me.txtHeuteFarbe.VorgabeKey = "KalenderHeuteFarbe"
        Me.txtHeuteFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtHeuteFarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(39, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Heutefarbe"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAuswahlHeuteFarbe
        '
        Me.btnAuswahlHeuteFarbe.Location = New System.Drawing.Point(199, 86)
        Me.btnAuswahlHeuteFarbe.Name = "btnAuswahlHeuteFarbe"
        Me.btnAuswahlHeuteFarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlHeuteFarbe.TabIndex = 24
        Me.btnAuswahlHeuteFarbe.Text = "..."
        Me.btnAuswahlHeuteFarbe.UseVisualStyleBackColor = True
        '
        'txtHeuteFarbeAuswahl
        '
        Me.txtHeuteFarbeAuswahl.Location = New System.Drawing.Point(143, 88)
        Me.txtHeuteFarbeAuswahl.Name = "txtHeuteFarbeAuswahl"
        Me.txtHeuteFarbeAuswahl.ReadOnly = True
        Me.txtHeuteFarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtHeuteFarbeAuswahl.TabIndex = 23
        Me.txtHeuteFarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtHeuteFarbeAuswahl.VorgabeInfoText = ""
        Me.txtHeuteFarbeAuswahl.VorgabeKey = Nothing
        Me.txtHeuteFarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
        Me.txtHeuteFarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtFeiertagFarbe
        '
        Me.txtFeiertagFarbe.BackColor = System.Drawing.Color.Red
        Me.txtFeiertagFarbe.Location = New System.Drawing.Point(234, 57)
        Me.txtFeiertagFarbe.Name = "txtFeiertagFarbe"
        Me.txtFeiertagFarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtFeiertagFarbe.TabIndex = 22
        Me.txtFeiertagFarbe.Tag = ""
        Me.txtFeiertagFarbe.Visible = False
        Me.txtFeiertagFarbe.VorgabeDefaultValue = "14993865"
        Me.txtFeiertagFarbe.VorgabeInfoText = Nothing
        Me.txtFeiertagFarbe.VorgabeKey = "KalenderFeiertagFarbe"
        Me.txtFeiertagFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtFeiertagFarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(39, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Feiertagfarbe"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAuswahlFeiertagFarbe
        '
        Me.btnAuswahlFeiertagFarbe.Location = New System.Drawing.Point(199, 57)
        Me.btnAuswahlFeiertagFarbe.Name = "btnAuswahlFeiertagFarbe"
        Me.btnAuswahlFeiertagFarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlFeiertagFarbe.TabIndex = 20
        Me.btnAuswahlFeiertagFarbe.Text = "..."
        Me.btnAuswahlFeiertagFarbe.UseVisualStyleBackColor = True
        '
        'txtFeiertagFarbeAuswahl
        '
        Me.txtFeiertagFarbeAuswahl.Location = New System.Drawing.Point(143, 59)
        Me.txtFeiertagFarbeAuswahl.Name = "txtFeiertagFarbeAuswahl"
        Me.txtFeiertagFarbeAuswahl.ReadOnly = True
        Me.txtFeiertagFarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtFeiertagFarbeAuswahl.TabIndex = 19
        Me.txtFeiertagFarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtFeiertagFarbeAuswahl.VorgabeInfoText = ""
        Me.txtFeiertagFarbeAuswahl.VorgabeKey = Nothing
        Me.txtFeiertagFarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
        Me.txtFeiertagFarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtRahmenfarbe
        '
        Me.txtRahmenfarbe.BackColor = System.Drawing.Color.Red
        Me.txtRahmenfarbe.Location = New System.Drawing.Point(234, 204)
        Me.txtRahmenfarbe.Name = "txtRahmenfarbe"
        Me.txtRahmenfarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtRahmenfarbe.TabIndex = 18
        Me.txtRahmenfarbe.Tag = "TerminrahmenFelder"
        Me.txtRahmenfarbe.Visible = False
        Me.txtRahmenfarbe.VorgabeDefaultValue = "11534336"
        Me.txtRahmenfarbe.VorgabeInfoText = Nothing
        Me.txtRahmenfarbe.VorgabeKey = "TerminRahmenFarbe"
        Me.txtRahmenfarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtRahmenfarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnRahmenfarbe
        '
        Me.btnRahmenfarbe.Location = New System.Drawing.Point(199, 202)
        Me.btnRahmenfarbe.Name = "btnRahmenfarbe"
        Me.btnRahmenfarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnRahmenfarbe.TabIndex = 17
        Me.btnRahmenfarbe.Tag = "TerminrahmenFelder"
        Me.btnRahmenfarbe.Text = "..."
        Me.btnRahmenfarbe.UseVisualStyleBackColor = True
        '
        'txtRahmenfarbeAuswahl
        '
        Me.txtRahmenfarbeAuswahl.Location = New System.Drawing.Point(143, 204)
        Me.txtRahmenfarbeAuswahl.Name = "txtRahmenfarbeAuswahl"
        Me.txtRahmenfarbeAuswahl.ReadOnly = True
        Me.txtRahmenfarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtRahmenfarbeAuswahl.TabIndex = 16
        Me.txtRahmenfarbeAuswahl.Tag = "TerminrahmenFelder"
        Me.txtRahmenfarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtRahmenfarbeAuswahl.VorgabeInfoText = "Hintergrundfarbe des Navigationskalenders sowie des Überschriftlabels."
        Me.txtRahmenfarbeAuswahl.VorgabeKey = Nothing
        Me.txtRahmenfarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
        Me.txtRahmenfarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'chkSpezRahmenfarbe
        '
        Me.chkSpezRahmenfarbe.AutoSize = True
        Me.chkSpezRahmenfarbe.Location = New System.Drawing.Point(143, 184)
        Me.chkSpezRahmenfarbe.Name = "chkSpezRahmenfarbe"
        Me.chkSpezRahmenfarbe.Size = New System.Drawing.Size(15, 14)
        Me.chkSpezRahmenfarbe.TabIndex = 15
        Me.chkSpezRahmenfarbe.UseVisualStyleBackColor = True
        Me.chkSpezRahmenfarbe.VorgabeDefaultValue = "0"
        Me.chkSpezRahmenfarbe.VorgabeInfoText = Nothing
        Me.chkSpezRahmenfarbe.VorgabeKey = "RahmenFarbeAktiv"
        Me.chkSpezRahmenfarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.chkSpezRahmenfarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(25, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 39)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Spezielle Terminrahmenfarbe"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnStandard
        '
        Me.btnStandard.Location = New System.Drawing.Point(234, 29)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(157, 23)
        Me.btnStandard.TabIndex = 9
        Me.btnStandard.Text = "Standard wiederherstellen"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'txtKalenderSchriftStyle
        '
        Me.txtKalenderSchriftStyle.BackColor = System.Drawing.Color.Red
        Me.txtKalenderSchriftStyle.Location = New System.Drawing.Point(327, 146)
        Me.txtKalenderSchriftStyle.Name = "txtKalenderSchriftStyle"
        Me.txtKalenderSchriftStyle.Size = New System.Drawing.Size(39, 20)
        Me.txtKalenderSchriftStyle.TabIndex = 13
        Me.txtKalenderSchriftStyle.Visible = False
        Me.txtKalenderSchriftStyle.VorgabeDefaultValue = "0"
        Me.txtKalenderSchriftStyle.VorgabeInfoText = Nothing
        Me.txtKalenderSchriftStyle.VorgabeKey = "TerminkalenderSchriftStyle"
        Me.txtKalenderSchriftStyle.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtKalenderSchriftStyle.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'txtKalenderSchriftName
        '
        Me.txtKalenderSchriftName.BackColor = System.Drawing.Color.Red
        Me.txtKalenderSchriftName.Location = New System.Drawing.Point(282, 146)
        Me.txtKalenderSchriftName.Name = "txtKalenderSchriftName"
        Me.txtKalenderSchriftName.Size = New System.Drawing.Size(39, 20)
        Me.txtKalenderSchriftName.TabIndex = 12
        Me.txtKalenderSchriftName.Visible = False
        Me.txtKalenderSchriftName.VorgabeDefaultValue = "Arial"
        Me.txtKalenderSchriftName.VorgabeInfoText = Nothing
        Me.txtKalenderSchriftName.VorgabeKey = "TerminkalenderSchriftName"
        Me.txtKalenderSchriftName.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtKalenderSchriftName.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'txtKalenderSchriftSize
        '
        Me.txtKalenderSchriftSize.BackColor = System.Drawing.Color.Red
        Me.txtKalenderSchriftSize.Location = New System.Drawing.Point(237, 147)
        Me.txtKalenderSchriftSize.Name = "txtKalenderSchriftSize"
        Me.txtKalenderSchriftSize.Size = New System.Drawing.Size(39, 20)
        Me.txtKalenderSchriftSize.TabIndex = 11
        Me.txtKalenderSchriftSize.Visible = False
        Me.txtKalenderSchriftSize.VorgabeDefaultValue = "7"
        Me.txtKalenderSchriftSize.VorgabeInfoText = Nothing
        Me.txtKalenderSchriftSize.VorgabeKey = "TerminkalenderSchriftSize"
        Me.txtKalenderSchriftSize.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtKalenderSchriftSize.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Kalenderschrift"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnKalenderSchrift
        '
        Me.btnKalenderSchrift.Location = New System.Drawing.Point(199, 144)
        Me.btnKalenderSchrift.Name = "btnKalenderSchrift"
        Me.btnKalenderSchrift.Size = New System.Drawing.Size(29, 23)
        Me.btnKalenderSchrift.TabIndex = 9
        Me.btnKalenderSchrift.Text = "..."
        Me.btnKalenderSchrift.UseVisualStyleBackColor = True
        '
        'txtKalenderSchrift
        '
        Me.txtKalenderSchrift.Location = New System.Drawing.Point(143, 146)
        Me.txtKalenderSchrift.Name = "txtKalenderSchrift"
        Me.txtKalenderSchrift.ReadOnly = True
        Me.txtKalenderSchrift.Size = New System.Drawing.Size(50, 20)
        Me.txtKalenderSchrift.TabIndex = 8
        Me.txtKalenderSchrift.Text = "Abc"
        Me.txtKalenderSchrift.VorgabeDefaultValue = ""
        Me.txtKalenderSchrift.VorgabeInfoText = "Größe und Art der Schrift mit der die Termine angezeigt werden."
        Me.txtKalenderSchrift.VorgabeKey = Nothing
        Me.txtKalenderSchrift.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
        Me.txtKalenderSchrift.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(35, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Kalenderfarbe"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAuswahlKalenderFarbe
        '
        Me.btnAuswahlKalenderFarbe.Location = New System.Drawing.Point(199, 29)
        Me.btnAuswahlKalenderFarbe.Name = "btnAuswahlKalenderFarbe"
        Me.btnAuswahlKalenderFarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlKalenderFarbe.TabIndex = 6
        Me.btnAuswahlKalenderFarbe.Text = "..."
        Me.btnAuswahlKalenderFarbe.UseVisualStyleBackColor = True
        '
        'txtKalenderfarbeAuswahl
        '
        Me.txtKalenderfarbeAuswahl.Location = New System.Drawing.Point(143, 31)
        Me.txtKalenderfarbeAuswahl.Name = "txtKalenderfarbeAuswahl"
        Me.txtKalenderfarbeAuswahl.ReadOnly = True
        Me.txtKalenderfarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtKalenderfarbeAuswahl.TabIndex = 5
        Me.txtKalenderfarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtKalenderfarbeAuswahl.VorgabeInfoText = "Hintergrundfarbe des Navigationskalenders sowie des Überschriftlabels."
        Me.txtKalenderfarbeAuswahl.VorgabeKey = Nothing
        Me.txtKalenderfarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
        Me.txtKalenderfarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtKalenderFarbe
        '
        Me.txtKalenderFarbe.BackColor = System.Drawing.Color.Red
        Me.txtKalenderFarbe.Location = New System.Drawing.Point(237, 31)
        Me.txtKalenderFarbe.Name = "txtKalenderFarbe"
        Me.txtKalenderFarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtKalenderFarbe.TabIndex = 4
        Me.txtKalenderFarbe.Visible = False
        Me.txtKalenderFarbe.VorgabeDefaultValue = "16041896"
        Me.txtKalenderFarbe.VorgabeInfoText = Nothing
        Me.txtKalenderFarbe.VorgabeKey = "TerminkalenderFarbe"
        Me.txtKalenderFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtKalenderFarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'txtJetztFarbe
        '
        Me.txtJetztFarbe.BackColor = System.Drawing.Color.Red
        Me.txtJetztFarbe.Location = New System.Drawing.Point(234, 115)
        Me.txtJetztFarbe.Name = "txtJetztFarbe"
        Me.txtJetztFarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtJetztFarbe.TabIndex = 30
        Me.txtJetztFarbe.Tag = ""
        Me.txtJetztFarbe.Visible = False
        Me.txtJetztFarbe.VorgabeDefaultValue = "255"
        Me.txtJetztFarbe.VorgabeInfoText = Nothing
        Me.txtJetztFarbe.VorgabeKey = "KalenderJetztZeitLine"
        Me.txtJetztFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LokaleEinstellungen
        Me.txtJetztFarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(39, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Jetztzeitliniefarbe"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAuswahlJetztFarbe
        '
        Me.btnAuswahlJetztFarbe.Location = New System.Drawing.Point(199, 115)
        Me.btnAuswahlJetztFarbe.Name = "btnAuswahlJetztFarbe"
        Me.btnAuswahlJetztFarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlJetztFarbe.TabIndex = 28
        Me.btnAuswahlJetztFarbe.Text = "..."
        Me.btnAuswahlJetztFarbe.UseVisualStyleBackColor = True
        '
        'txtJetztFarbeAuswahl
        '
        Me.txtJetztFarbeAuswahl.Location = New System.Drawing.Point(143, 117)
        Me.txtJetztFarbeAuswahl.Name = "txtJetztFarbeAuswahl"
        Me.txtJetztFarbeAuswahl.ReadOnly = True
        Me.txtJetztFarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtJetztFarbeAuswahl.TabIndex = 27
        Me.txtJetztFarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtJetztFarbeAuswahl.VorgabeInfoText = ""
        Me.txtJetztFarbeAuswahl.VorgabeKey = Nothing
        Me.txtJetztFarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
        Me.txtJetztFarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'tpVorgabeDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(421, 298)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeDesign"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAuswahlKalenderFarbe As System.Windows.Forms.Button
    Friend WithEvents txtKalenderfarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtKalenderFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnKalenderSchrift As System.Windows.Forms.Button
    Friend WithEvents txtKalenderSchrift As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtKalenderSchriftSize As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtKalenderSchriftName As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtKalenderSchriftStyle As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnStandard As System.Windows.Forms.Button
    Friend WithEvents txtRahmenfarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnRahmenfarbe As System.Windows.Forms.Button
    Friend WithEvents txtRahmenfarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents chkSpezRahmenfarbe As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFeiertagFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnAuswahlFeiertagFarbe As System.Windows.Forms.Button
    Friend WithEvents txtFeiertagFarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtHeuteFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAuswahlHeuteFarbe As System.Windows.Forms.Button
    Friend WithEvents txtHeuteFarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtJetztFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnAuswahlJetztFarbe As System.Windows.Forms.Button
    Friend WithEvents txtJetztFarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
End Class
