<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeFeiertage
    Inherits VorgabeForm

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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSylvester = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.chkSylvester = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtHeiligabend = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkHeiligabend = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtBußuBet = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkBußuBettag = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtAllerheil = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.chkAllerheiligen = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtReformationstag = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkReformationstag = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtMariaHimmel = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkMariaHimmel = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtFronleich = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkFonleich = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtFaschingsdie = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkFaschingsdie = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtRosenmontag = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkRosenmontag = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.txtHldreiKoenige = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkHldKoenige = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtSylvester)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.chkSylvester)
        Me.GroupBox2.Controls.Add(Me.txtHeiligabend)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.chkHeiligabend)
        Me.GroupBox2.Controls.Add(Me.txtBußuBet)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.chkBußuBettag)
        Me.GroupBox2.Controls.Add(Me.txtAllerheil)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.chkAllerheiligen)
        Me.GroupBox2.Controls.Add(Me.txtReformationstag)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.chkReformationstag)
        Me.GroupBox2.Controls.Add(Me.txtMariaHimmel)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.chkMariaHimmel)
        Me.GroupBox2.Controls.Add(Me.txtFronleich)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.chkFonleich)
        Me.GroupBox2.Controls.Add(Me.txtFaschingsdie)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.chkFaschingsdie)
        Me.GroupBox2.Controls.Add(Me.txtRosenmontag)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.chkRosenmontag)
        Me.GroupBox2.Controls.Add(Me.txtHldreiKoenige)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.chkHldKoenige)
        Me.GroupBox2.Location = New System.Drawing.Point(259, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 355)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Weitere Feiertage"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label3.Location = New System.Drawing.Point(181, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Arbeitszeit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label2.Location = New System.Drawing.Point(118, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Arbeitsfrei"
        '
        'txtSylvester
        '
        Me.txtSylvester.Location = New System.Drawing.Point(179, 283)
        Me.txtSylvester.Name = "txtSylvester"
        Me.txtSylvester.Size = New System.Drawing.Size(61, 20)
        Me.txtSylvester.TabIndex = 47
        Me.txtSylvester.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSylvester.VorgabeDefaultValue = "0"
        Me.txtSylvester.VorgabeKey = "txtSylvester"
        Me.txtSylvester.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtSylvester.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(70, 286)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 13)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "Sylvester"
        '
        'chkSylvester
        '
        Me.chkSylvester.AutoSize = True
        Me.chkSylvester.Location = New System.Drawing.Point(139, 286)
        Me.chkSylvester.Name = "chkSylvester"
        Me.chkSylvester.Size = New System.Drawing.Size(15, 14)
        Me.chkSylvester.TabIndex = 45
        Me.chkSylvester.UseVisualStyleBackColor = True
        Me.chkSylvester.VorgabeDefaultValue = "0"
        Me.chkSylvester.VorgabeKey = "chkSylvester"
        Me.chkSylvester.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkSylvester.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtHeiligabend
        '
        Me.txtHeiligabend.Location = New System.Drawing.Point(179, 257)
        Me.txtHeiligabend.Name = "txtHeiligabend"
        Me.txtHeiligabend.Size = New System.Drawing.Size(61, 20)
        Me.txtHeiligabend.TabIndex = 44
        Me.txtHeiligabend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHeiligabend.VorgabeDefaultValue = "0"
        Me.txtHeiligabend.VorgabeKey = "txtHeiligabend"
        Me.txtHeiligabend.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtHeiligabend.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(57, 260)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Heiligabend"
        '
        'chkHeiligabend
        '
        Me.chkHeiligabend.AutoSize = True
        Me.chkHeiligabend.Location = New System.Drawing.Point(139, 260)
        Me.chkHeiligabend.Name = "chkHeiligabend"
        Me.chkHeiligabend.Size = New System.Drawing.Size(15, 14)
        Me.chkHeiligabend.TabIndex = 42
        Me.chkHeiligabend.UseVisualStyleBackColor = True
        Me.chkHeiligabend.VorgabeDefaultValue = "0"
        Me.chkHeiligabend.VorgabeKey = "chkHeiligabend"
        Me.chkHeiligabend.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkHeiligabend.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtBußuBet
        '
        Me.txtBußuBet.Location = New System.Drawing.Point(179, 231)
        Me.txtBußuBet.Name = "txtBußuBet"
        Me.txtBußuBet.Size = New System.Drawing.Size(61, 20)
        Me.txtBußuBet.TabIndex = 41
        Me.txtBußuBet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBußuBet.VorgabeDefaultValue = "0"
        Me.txtBußuBet.VorgabeKey = "txtBußUndBettag"
        Me.txtBußuBet.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtBußuBet.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(36, 234)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Buß- und Bettag"
        '
        'chkBußuBettag
        '
        Me.chkBußuBettag.AutoSize = True
        Me.chkBußuBettag.Location = New System.Drawing.Point(139, 234)
        Me.chkBußuBettag.Name = "chkBußuBettag"
        Me.chkBußuBettag.Size = New System.Drawing.Size(15, 14)
        Me.chkBußuBettag.TabIndex = 39
        Me.chkBußuBettag.UseVisualStyleBackColor = True
        Me.chkBußuBettag.VorgabeDefaultValue = "0"
        Me.chkBußuBettag.VorgabeKey = "chkBußUndBettag"
        Me.chkBußuBettag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkBußuBettag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtAllerheil
        '
        Me.txtAllerheil.Location = New System.Drawing.Point(179, 205)
        Me.txtAllerheil.Name = "txtAllerheil"
        Me.txtAllerheil.Size = New System.Drawing.Size(61, 20)
        Me.txtAllerheil.TabIndex = 38
        Me.txtAllerheil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAllerheil.VorgabeDefaultValue = "0"
        Me.txtAllerheil.VorgabeKey = "txtAllerheiligen"
        Me.txtAllerheil.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtAllerheil.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(57, 208)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Allerheiligen"
        '
        'chkAllerheiligen
        '
        Me.chkAllerheiligen.AutoSize = True
        Me.chkAllerheiligen.Location = New System.Drawing.Point(139, 208)
        Me.chkAllerheiligen.Name = "chkAllerheiligen"
        Me.chkAllerheiligen.Size = New System.Drawing.Size(15, 14)
        Me.chkAllerheiligen.TabIndex = 36
        Me.chkAllerheiligen.UseVisualStyleBackColor = True
        Me.chkAllerheiligen.VorgabeDefaultValue = "0"
        Me.chkAllerheiligen.VorgabeKey = "chkAllerheiligen"
        Me.chkAllerheiligen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkAllerheiligen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtReformationstag
        '
        Me.txtReformationstag.Location = New System.Drawing.Point(179, 179)
        Me.txtReformationstag.Name = "txtReformationstag"
        Me.txtReformationstag.Size = New System.Drawing.Size(61, 20)
        Me.txtReformationstag.TabIndex = 35
        Me.txtReformationstag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtReformationstag.VorgabeDefaultValue = "0"
        Me.txtReformationstag.VorgabeKey = "txtReformationstag"
        Me.txtReformationstag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtReformationstag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(36, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Reformationstag"
        '
        'chkReformationstag
        '
        Me.chkReformationstag.AutoSize = True
        Me.chkReformationstag.Location = New System.Drawing.Point(139, 182)
        Me.chkReformationstag.Name = "chkReformationstag"
        Me.chkReformationstag.Size = New System.Drawing.Size(15, 14)
        Me.chkReformationstag.TabIndex = 33
        Me.chkReformationstag.UseVisualStyleBackColor = True
        Me.chkReformationstag.VorgabeDefaultValue = "0"
        Me.chkReformationstag.VorgabeKey = "chkReformationstag"
        Me.chkReformationstag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkReformationstag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtMariaHimmel
        '
        Me.txtMariaHimmel.Location = New System.Drawing.Point(179, 153)
        Me.txtMariaHimmel.Name = "txtMariaHimmel"
        Me.txtMariaHimmel.Size = New System.Drawing.Size(61, 20)
        Me.txtMariaHimmel.TabIndex = 32
        Me.txtMariaHimmel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMariaHimmel.VorgabeDefaultValue = "0"
        Me.txtMariaHimmel.VorgabeKey = "txtMariaHimmelfahrt"
        Me.txtMariaHimmel.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtMariaHimmel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(29, 156)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Maria Himmelfahrt"
        '
        'chkMariaHimmel
        '
        Me.chkMariaHimmel.AutoSize = True
        Me.chkMariaHimmel.Location = New System.Drawing.Point(139, 156)
        Me.chkMariaHimmel.Name = "chkMariaHimmel"
        Me.chkMariaHimmel.Size = New System.Drawing.Size(15, 14)
        Me.chkMariaHimmel.TabIndex = 30
        Me.chkMariaHimmel.UseVisualStyleBackColor = True
        Me.chkMariaHimmel.VorgabeDefaultValue = "0"
        Me.chkMariaHimmel.VorgabeKey = "chkMariaHimmelfahrt"
        Me.chkMariaHimmel.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkMariaHimmel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtFronleich
        '
        Me.txtFronleich.Location = New System.Drawing.Point(179, 127)
        Me.txtFronleich.Name = "txtFronleich"
        Me.txtFronleich.Size = New System.Drawing.Size(61, 20)
        Me.txtFronleich.TabIndex = 29
        Me.txtFronleich.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFronleich.VorgabeDefaultValue = "0"
        Me.txtFronleich.VorgabeKey = "txtFronleichnam"
        Me.txtFronleich.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtFronleich.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(50, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Fronleichnam"
        '
        'chkFonleich
        '
        Me.chkFonleich.AutoSize = True
        Me.chkFonleich.Location = New System.Drawing.Point(139, 130)
        Me.chkFonleich.Name = "chkFonleich"
        Me.chkFonleich.Size = New System.Drawing.Size(15, 14)
        Me.chkFonleich.TabIndex = 27
        Me.chkFonleich.UseVisualStyleBackColor = True
        Me.chkFonleich.VorgabeDefaultValue = "0"
        Me.chkFonleich.VorgabeKey = "chkFronleichnam"
        Me.chkFonleich.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkFonleich.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtFaschingsdie
        '
        Me.txtFaschingsdie.Location = New System.Drawing.Point(179, 101)
        Me.txtFaschingsdie.Name = "txtFaschingsdie"
        Me.txtFaschingsdie.Size = New System.Drawing.Size(61, 20)
        Me.txtFaschingsdie.TabIndex = 26
        Me.txtFaschingsdie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFaschingsdie.VorgabeDefaultValue = "0"
        Me.txtFaschingsdie.VorgabeKey = "txtFaschingsdienstag"
        Me.txtFaschingsdie.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtFaschingsdie.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Faschingsdienstag"
        '
        'chkFaschingsdie
        '
        Me.chkFaschingsdie.AutoSize = True
        Me.chkFaschingsdie.Location = New System.Drawing.Point(139, 104)
        Me.chkFaschingsdie.Name = "chkFaschingsdie"
        Me.chkFaschingsdie.Size = New System.Drawing.Size(15, 14)
        Me.chkFaschingsdie.TabIndex = 24
        Me.chkFaschingsdie.UseVisualStyleBackColor = True
        Me.chkFaschingsdie.VorgabeDefaultValue = "0"
        Me.chkFaschingsdie.VorgabeKey = "chkFaschingsdienstag"
        Me.chkFaschingsdie.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkFaschingsdie.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtRosenmontag
        '
        Me.txtRosenmontag.Location = New System.Drawing.Point(179, 75)
        Me.txtRosenmontag.Name = "txtRosenmontag"
        Me.txtRosenmontag.Size = New System.Drawing.Size(61, 20)
        Me.txtRosenmontag.TabIndex = 23
        Me.txtRosenmontag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRosenmontag.VorgabeDefaultValue = "0"
        Me.txtRosenmontag.VorgabeKey = "txtRosenmontag"
        Me.txtRosenmontag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtRosenmontag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(47, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Rosenmontag"
        '
        'chkRosenmontag
        '
        Me.chkRosenmontag.AutoSize = True
        Me.chkRosenmontag.Location = New System.Drawing.Point(139, 78)
        Me.chkRosenmontag.Name = "chkRosenmontag"
        Me.chkRosenmontag.Size = New System.Drawing.Size(15, 14)
        Me.chkRosenmontag.TabIndex = 21
        Me.chkRosenmontag.UseVisualStyleBackColor = True
        Me.chkRosenmontag.VorgabeDefaultValue = "0"
        Me.chkRosenmontag.VorgabeKey = "chkRosenmontag"
        Me.chkRosenmontag.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkRosenmontag.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtHldreiKoenige
        '
        Me.txtHldreiKoenige.Location = New System.Drawing.Point(179, 49)
        Me.txtHldreiKoenige.Name = "txtHldreiKoenige"
        Me.txtHldreiKoenige.Size = New System.Drawing.Size(61, 20)
        Me.txtHldreiKoenige.TabIndex = 20
        Me.txtHldreiKoenige.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHldreiKoenige.VorgabeDefaultValue = "0"
        Me.txtHldreiKoenige.VorgabeKey = "txtHl3Könige"
        Me.txtHldreiKoenige.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.txtHldreiKoenige.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Hl. drei Könige"
        '
        'chkHldKoenige
        '
        Me.chkHldKoenige.AutoSize = True
        Me.chkHldKoenige.Location = New System.Drawing.Point(139, 52)
        Me.chkHldKoenige.Name = "chkHldKoenige"
        Me.chkHldKoenige.Size = New System.Drawing.Size(15, 14)
        Me.chkHldKoenige.TabIndex = 0
        Me.chkHldKoenige.UseVisualStyleBackColor = True
        Me.chkHldKoenige.VorgabeDefaultValue = "0"
        Me.chkHldKoenige.VorgabeKey = "chkHl3Könige"
        Me.chkHldKoenige.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.BasisTerminplanung
        Me.chkHldKoenige.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 355)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gesetzliche Feiertage"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(26, 260)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "2. Weihnachtstag"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Enabled = False
        Me.CheckBox9.Location = New System.Drawing.Point(135, 260)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 62
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(26, 234)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 13)
        Me.Label21.TabIndex = 61
        Me.Label21.Text = "1. Weihnachtstag"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Enabled = False
        Me.CheckBox8.Location = New System.Drawing.Point(135, 234)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 60
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(23, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 13)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "Tag der dt. Einheit"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Enabled = False
        Me.CheckBox7.Location = New System.Drawing.Point(135, 208)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 58
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 182)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Pfingstmontag"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.Location = New System.Drawing.Point(135, 182)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 56
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Christi Himmelfahrt"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.Location = New System.Drawing.Point(135, 156)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 54
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(58, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Maifeiertag"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.Location = New System.Drawing.Point(135, 130)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 52
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(50, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Ostermontag"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.Location = New System.Drawing.Point(135, 104)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 50
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label6.Location = New System.Drawing.Point(116, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Arbeitsfrei"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(65, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Karfreitag"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(135, 78)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(73, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Neujahr"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(135, 52)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'tpVorgabeFeiertage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(558, 378)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeFeiertage"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHldKoenige As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtHldreiKoenige As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSylvester As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkSylvester As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtHeiligabend As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkHeiligabend As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtBußuBet As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkBußuBettag As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtAllerheil As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkAllerheiligen As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtReformationstag As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkReformationstag As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtMariaHimmel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkMariaHimmel As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtFronleich As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkFonleich As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtFaschingsdie As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkFaschingsdie As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents txtRosenmontag As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkRosenmontag As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
End Class
