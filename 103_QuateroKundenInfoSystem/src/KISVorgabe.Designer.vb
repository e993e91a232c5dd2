<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISVorgabe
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
        Me.grpGlobal = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.grpLokal = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkAdrAnlegenKalkulation = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.CheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkProjektaufträge = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkProjektAlleStatus = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnStandardFarbe = New System.Windows.Forms.Button()
        Me.txtHintergrundFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnHintergrundFarbe = New System.Windows.Forms.Button()
        Me.txtHintergrundFarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.grpLokal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpGlobal
        '
        Me.grpGlobal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpGlobal.Location = New System.Drawing.Point(13, 368)
        Me.grpGlobal.Name = "grpGlobal"
        Me.grpGlobal.Size = New System.Drawing.Size(509, 82)
        Me.grpGlobal.TabIndex = 1
        Me.grpGlobal.TabStop = False
        Me.grpGlobal.Text = "Globale Einstellungen"
        Me.grpGlobal.VorgabeDefaultValue = Nothing
        Me.grpGlobal.VorgabeInfoText = Nothing
        Me.grpGlobal.VorgabeKey = ""
        Me.grpGlobal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Login
        Me.grpGlobal.VorgabeSelectedValue = -1
        Me.grpGlobal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'grpLokal
        '
        Me.grpLokal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLokal.Controls.Add(Me.GroupBox1)
        Me.grpLokal.Controls.Add(Me.Label7)
        Me.grpLokal.Controls.Add(Me.chkProjektAlleStatus)
        Me.grpLokal.Controls.Add(Me.btnStandardFarbe)
        Me.grpLokal.Controls.Add(Me.txtHintergrundFarbe)
        Me.grpLokal.Controls.Add(Me.Label4)
        Me.grpLokal.Controls.Add(Me.btnHintergrundFarbe)
        Me.grpLokal.Controls.Add(Me.txtHintergrundFarbeAuswahl)
        Me.grpLokal.Location = New System.Drawing.Point(12, 12)
        Me.grpLokal.Name = "grpLokal"
        Me.grpLokal.Size = New System.Drawing.Size(510, 350)
        Me.grpLokal.TabIndex = 2
        Me.grpLokal.TabStop = False
        Me.grpLokal.Text = "Lokale Einstellungen"
        Me.grpLokal.VorgabeDefaultValue = Nothing
        Me.grpLokal.VorgabeInfoText = Nothing
        Me.grpLokal.VorgabeKey = Nothing
        Me.grpLokal.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Login
        Me.grpLokal.VorgabeSelectedValue = -1
        Me.grpLokal.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.PictureBox7)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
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
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkProjektaufträge)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 212)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Folgende Unterelemente direkt laden..."
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.Brief
        Me.PictureBox9.Location = New System.Drawing.Point(171, 187)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.TabIndex = 72
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.Terminplaner_16
        Me.PictureBox8.Location = New System.Drawing.Point(171, 167)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.TabIndex = 71
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.Bestellwesen_16
        Me.PictureBox7.Location = New System.Drawing.Point(171, 147)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.TabIndex = 70
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Kreditor_16
        Me.PictureBox6.Location = New System.Drawing.Point(171, 127)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 69
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Debitor
        Me.PictureBox5.Location = New System.Drawing.Point(171, 107)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.TabIndex = 68
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Preisspiegel_16
        Me.PictureBox4.Location = New System.Drawing.Point(171, 87)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabIndex = 67
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.KasseModul
        Me.PictureBox3.Location = New System.Drawing.Point(171, 67)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 66
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Regie
        Me.PictureBox2.Location = New System.Drawing.Point(171, 48)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 65
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 189)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 14)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "Briefe"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(150, 189)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 63
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox5.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox5.VorgabeKey = "KISUnterelementeLaden_Briefe"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Projekt_16
        Me.PictureBox1.Location = New System.Drawing.Point(171, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 169)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 14)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "Termine"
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
        Me.chkAdrAnlegenKalkulation.VorgabeDefaultValue = "1"
        Me.chkAdrAnlegenKalkulation.VorgabeInfoText = Nothing
        Me.chkAdrAnlegenKalkulation.VorgabeKey = "KISUnterelementeLaden_Termine"
        Me.chkAdrAnlegenKalkulation.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.chkAdrAnlegenKalkulation.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 14)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Bestellungen"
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
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox4.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox4.VorgabeKey = "KISUnterelementeLaden_Bestellungen"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 14)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Kreditoren"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 14)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Debitoren"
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
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "KISUnterelementeLaden_Kreditoren"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(150, 109)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 54
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "KISUnterelementeLaden_Debitoren"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 14)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Preisspiegelvorgänge"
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
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox3.VorgabeInfoText = ""
        Me.VorgabeCheckBox3.VorgabeKey = "KISUnterelementeLaden_Preisspiegel"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 14)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Kassenbelege"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 14)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Regievorgänge"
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
        Me.CheckBox2.VorgabeDefaultValue = "1"
        Me.CheckBox2.VorgabeInfoText = Nothing
        Me.CheckBox2.VorgabeKey = "KISUnterelementeLaden_Kassenbelege"
        Me.CheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.CheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(150, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 48
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.VorgabeDefaultValue = "1"
        Me.CheckBox1.VorgabeInfoText = Nothing
        Me.CheckBox1.VorgabeKey = "KISUnterelementeLaden_Regievorgänge"
        Me.CheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.CheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 14)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Projektaufträge"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkProjektaufträge
        '
        Me.chkProjektaufträge.AutoSize = True
        Me.chkProjektaufträge.Location = New System.Drawing.Point(150, 29)
        Me.chkProjektaufträge.Name = "chkProjektaufträge"
        Me.chkProjektaufträge.Size = New System.Drawing.Size(15, 14)
        Me.chkProjektaufträge.TabIndex = 46
        Me.chkProjektaufträge.UseVisualStyleBackColor = True
        Me.chkProjektaufträge.VorgabeDefaultValue = "1"
        Me.chkProjektaufträge.VorgabeInfoText = ""
        Me.chkProjektaufträge.VorgabeKey = "KISUnterelementeLaden_Projektaufträge"
        Me.chkProjektaufträge.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.KundenInfoSystem
        Me.chkProjektaufträge.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 37)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "Projektauftrag alle Status anzeigen"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkProjektAlleStatus
        '
        Me.chkProjektAlleStatus.AutoSize = True
        Me.chkProjektAlleStatus.Location = New System.Drawing.Point(172, 67)
        Me.chkProjektAlleStatus.Name = "chkProjektAlleStatus"
        Me.chkProjektAlleStatus.Size = New System.Drawing.Size(15, 14)
        Me.chkProjektAlleStatus.TabIndex = 63
        Me.chkProjektAlleStatus.UseVisualStyleBackColor = True
        Me.chkProjektAlleStatus.VorgabeDefaultValue = "0"
        Me.chkProjektAlleStatus.VorgabeInfoText = "Soll im KIS Baum bei den Projektaufträgen alle Status geladen werden."
        Me.chkProjektAlleStatus.VorgabeKey = "KIS_AlleStatus"
        Me.chkProjektAlleStatus.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Allgemein_Infos
        Me.chkProjektAlleStatus.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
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
        Me.txtHintergrundFarbe.VorgabeKey = "KISHintergrundFarbe"
        Me.txtHintergrundFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserInformation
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
        Me.txtHintergrundFarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Login
        Me.txtHintergrundFarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'KISVorgabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(534, 462)
        Me.Controls.Add(Me.grpLokal)
        Me.Controls.Add(Me.grpGlobal)
        Me.Name = "KISVorgabe"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grpLokal.ResumeLayout(False)
        Me.grpLokal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGlobal As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents grpLokal As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents txtHintergrundFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnHintergrundFarbe As System.Windows.Forms.Button
    Friend WithEvents txtHintergrundFarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnStandardFarbe As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkProjektAlleStatus As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAdrAnlegenKalkulation As Quatero.Basis.Vorgaben.VorgabeCheckBox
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkProjektaufträge As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
