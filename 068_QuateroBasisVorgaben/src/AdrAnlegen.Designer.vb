<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrAnlegen
    Inherits VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrAnlegen))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.chkAdrKalkulation = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.VorgabeCheckBox7 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox8 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox9 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.VorgabeCheckBox10 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox12 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkAdrAnlegenKalkulation = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.CheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkMehfachStart = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox11 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox13 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(563, 297)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.chkAdrKalkulation)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox7)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox8)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox9)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox10)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox12)
        Me.GroupBox4.Location = New System.Drawing.Point(269, 33)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 210)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sichtbare Formulare beim Ansehen"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 14)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "Kalkulation"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdrKalkulation
        '
        Me.chkAdrKalkulation.AutoSize = True
        Me.chkAdrKalkulation.Location = New System.Drawing.Point(150, 169)
        Me.chkAdrKalkulation.Name = "chkAdrKalkulation"
        Me.chkAdrKalkulation.Size = New System.Drawing.Size(15, 14)
        Me.chkAdrKalkulation.TabIndex = 62
        Me.chkAdrKalkulation.UseVisualStyleBackColor = True
        Me.chkAdrKalkulation.VorgabeDefaultValue = "0"
        Me.chkAdrKalkulation.VorgabeInfoText = Nothing
        Me.chkAdrKalkulation.VorgabeKey = "Adr_VisibleKalkulation"
        Me.chkAdrKalkulation.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.chkAdrKalkulation.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(16, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 14)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Lohn/Zeit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Checked = True
        Me.VorgabeCheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox5.Enabled = False
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(150, 149)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 58
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox5.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox5.VorgabeKey = ""
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(16, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 14)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Hyperlinks"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(16, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 14)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Interessen"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Checked = True
        Me.VorgabeCheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox6.Enabled = False
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(150, 129)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 55
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox6.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox6.VorgabeKey = ""
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.AutoSize = True
        Me.VorgabeCheckBox7.Checked = True
        Me.VorgabeCheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox7.Enabled = False
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(150, 109)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox7.TabIndex = 54
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox7.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox7.VorgabeKey = ""
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(16, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 14)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Selektion"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.AutoSize = True
        Me.VorgabeCheckBox8.Checked = True
        Me.VorgabeCheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox8.Enabled = False
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(150, 89)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox8.TabIndex = 52
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox8.VorgabeInfoText = ""
        Me.VorgabeCheckBox8.VorgabeKey = ""
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.VorgabeCheckBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(16, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 14)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Notizen"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(16, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 14)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Kontakt"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox9
        '
        Me.VorgabeCheckBox9.AutoSize = True
        Me.VorgabeCheckBox9.Checked = True
        Me.VorgabeCheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox9.Enabled = False
        Me.VorgabeCheckBox9.Location = New System.Drawing.Point(150, 69)
        Me.VorgabeCheckBox9.Name = "VorgabeCheckBox9"
        Me.VorgabeCheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox9.TabIndex = 49
        Me.VorgabeCheckBox9.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox9.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox9.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox9.VorgabeKey = ""
        Me.VorgabeCheckBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox9.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox10
        '
        Me.VorgabeCheckBox10.AutoSize = True
        Me.VorgabeCheckBox10.Checked = True
        Me.VorgabeCheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox10.Enabled = False
        Me.VorgabeCheckBox10.Location = New System.Drawing.Point(150, 49)
        Me.VorgabeCheckBox10.Name = "VorgabeCheckBox10"
        Me.VorgabeCheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox10.TabIndex = 48
        Me.VorgabeCheckBox10.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox10.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox10.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox10.VorgabeKey = ""
        Me.VorgabeCheckBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox10.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label15
        '
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(16, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 14)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "Konto/Vorgaben"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox12
        '
        Me.VorgabeCheckBox12.AutoSize = True
        Me.VorgabeCheckBox12.Checked = True
        Me.VorgabeCheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox12.Enabled = False
        Me.VorgabeCheckBox12.Location = New System.Drawing.Point(150, 29)
        Me.VorgabeCheckBox12.Name = "VorgabeCheckBox12"
        Me.VorgabeCheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox12.TabIndex = 46
        Me.VorgabeCheckBox12.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox12.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox12.VorgabeInfoText = ""
        Me.VorgabeCheckBox12.VorgabeKey = ""
        Me.VorgabeCheckBox12.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.VorgabeCheckBox12.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.chkAdrAnlegenKalkulation)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkMehfachStart)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 210)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sichtbare Formulare beim Anlegen"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 169)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 14)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "Kalkulation"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdrAnlegenKalkulation
        '
        Me.chkAdrAnlegenKalkulation.AutoSize = True
        Me.chkAdrAnlegenKalkulation.Location = New System.Drawing.Point(150, 169)
        Me.chkAdrAnlegenKalkulation.Name = "chkAdrAnlegenKalkulation"
        Me.chkAdrAnlegenKalkulation.Size = New System.Drawing.Size(15, 14)
        Me.chkAdrAnlegenKalkulation.TabIndex = 60
        Me.chkAdrAnlegenKalkulation.UseVisualStyleBackColor = True
        Me.chkAdrAnlegenKalkulation.VorgabeDefaultValue = "0"
        Me.chkAdrAnlegenKalkulation.VorgabeInfoText = Nothing
        Me.chkAdrAnlegenKalkulation.VorgabeKey = "AdrAnlegen_VisibleKalkulation"
        Me.chkAdrAnlegenKalkulation.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.chkAdrAnlegenKalkulation.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 14)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Lohn/Zeit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(150, 149)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 58
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox4.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox4.VorgabeKey = "AdrAnlegen_VisibleLohnZeit"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 14)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Hyperlinks"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 14)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Interessen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(150, 129)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 55
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "AdrAnlegen_VisibleHyperlinks"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(150, 109)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 54
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "AdrAnlegen_VisibleInteressen"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 14)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Selektion"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(150, 89)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 52
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox3.VorgabeInfoText = ""
        Me.VorgabeCheckBox3.VorgabeKey = "AdrAnlegen_VisibleSelektion"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 14)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Notizen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 14)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Kontakt"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(150, 69)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 49
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.VorgabeDefaultValue = "True"
        Me.CheckBox2.VorgabeInfoText = Nothing
        Me.CheckBox2.VorgabeKey = "AdrAnlegen_VisibleNotizen"
        Me.CheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.CheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(150, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 48
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.VorgabeDefaultValue = "True"
        Me.CheckBox1.VorgabeInfoText = Nothing
        Me.CheckBox1.VorgabeKey = "AdrAnlegen_VisibleKontakt"
        Me.CheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.CheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 14)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Konto/Vorgaben"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkMehfachStart
        '
        Me.chkMehfachStart.AutoSize = True
        Me.chkMehfachStart.Location = New System.Drawing.Point(150, 29)
        Me.chkMehfachStart.Name = "chkMehfachStart"
        Me.chkMehfachStart.Size = New System.Drawing.Size(15, 14)
        Me.chkMehfachStart.TabIndex = 46
        Me.chkMehfachStart.UseVisualStyleBackColor = True
        Me.chkMehfachStart.VorgabeDefaultValue = "True"
        Me.chkMehfachStart.VorgabeInfoText = ""
        Me.chkMehfachStart.VorgabeKey = "AdrAnlegen_VisibleKontoVorgaben"
        Me.chkMehfachStart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.chkMehfachStart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.VorgabeCheckBox11)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.VorgabeCheckBox13)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(563, 88)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lokale Einstellungen"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(203, 14)
        Me.Label19.TabIndex = 56
        Me.Label19.Text = "Adressbaum KIS anzeigen"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox11
        '
        Me.VorgabeCheckBox11.AutoSize = True
        Me.VorgabeCheckBox11.Location = New System.Drawing.Point(215, 54)
        Me.VorgabeCheckBox11.Name = "VorgabeCheckBox11"
        Me.VorgabeCheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox11.TabIndex = 55
        Me.VorgabeCheckBox11.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox11.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox11.VorgabeInfoText = "Im Adressbaum KundenInfoSystem-Baum anzeigen."
        Me.VorgabeCheckBox11.VorgabeKey = "KISBaumAktiv"
        Me.VorgabeCheckBox11.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.VorgabeCheckBox11.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(203, 14)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Adressbaum Kundendienst anzeigen"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox13
        '
        Me.VorgabeCheckBox13.AutoSize = True
        Me.VorgabeCheckBox13.Location = New System.Drawing.Point(215, 25)
        Me.VorgabeCheckBox13.Name = "VorgabeCheckBox13"
        Me.VorgabeCheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox13.TabIndex = 53
        Me.VorgabeCheckBox13.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox13.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox13.VorgabeInfoText = "Im Adressbaum Kundendienst-Baum anzeigen."
        Me.VorgabeCheckBox13.VorgabeKey = "KundendienstBaumAktiv"
        Me.VorgabeCheckBox13.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKCU
        Me.VorgabeCheckBox13.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(236, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(236, 52)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        '
        'AdrAnlegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(588, 415)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "AdrAnlegen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkMehfachStart As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox7 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox8 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox9 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox10 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox12 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAdrAnlegenKalkulation As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkAdrKalkulation As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox11 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox13 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
