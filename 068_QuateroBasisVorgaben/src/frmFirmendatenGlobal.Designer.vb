<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmendatenGlobal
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
        Me.VorgabeTextBox4 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.VorgabeTextBox11 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox10 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox9 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox8 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox7 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox6 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox5 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox3 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox12 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox13 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'VorgabeTextBox4
        '
        Me.VorgabeTextBox4.Location = New System.Drawing.Point(188, 25)
        Me.VorgabeTextBox4.Name = "VorgabeTextBox4"
        Me.VorgabeTextBox4.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox4.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox4.TabIndex = 10
        Me.VorgabeTextBox4.ValidatingType = GetType(Date)
        Me.VorgabeTextBox4.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox4.VorgabeInfoText = Nothing
        Me.VorgabeTextBox4.VorgabeKey = "FIRMA_Bez1"
        Me.VorgabeTextBox4.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Bezeichnung 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox13)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox12)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(557, 388)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'VorgabeTextBox11
        '
        Me.VorgabeTextBox11.Location = New System.Drawing.Point(188, 285)
        Me.VorgabeTextBox11.Name = "VorgabeTextBox11"
        Me.VorgabeTextBox11.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox11.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox11.TabIndex = 59
        Me.VorgabeTextBox11.ValidatingType = GetType(Date)
        Me.VorgabeTextBox11.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox11.VorgabeInfoText = "Firmen eigene Gläubiger-ID für SEPA Bankeinzug bei Kunden."
        Me.VorgabeTextBox11.VorgabeKey = "FIRMA_GläubigerID"
        Me.VorgabeTextBox11.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox11.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(170, 20)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Gläubiger-ID"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox10
        '
        Me.VorgabeTextBox10.Location = New System.Drawing.Point(188, 259)
        Me.VorgabeTextBox10.Name = "VorgabeTextBox10"
        Me.VorgabeTextBox10.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox10.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox10.TabIndex = 57
        Me.VorgabeTextBox10.ValidatingType = GetType(Date)
        Me.VorgabeTextBox10.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox10.VorgabeInfoText = Nothing
        Me.VorgabeTextBox10.VorgabeKey = "FIRMA_ILN"
        Me.VorgabeTextBox10.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox10.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 262)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 20)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "ILN"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox9
        '
        Me.VorgabeTextBox9.Location = New System.Drawing.Point(188, 233)
        Me.VorgabeTextBox9.Name = "VorgabeTextBox9"
        Me.VorgabeTextBox9.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox9.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox9.TabIndex = 55
        Me.VorgabeTextBox9.ValidatingType = GetType(Date)
        Me.VorgabeTextBox9.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox9.VorgabeInfoText = Nothing
        Me.VorgabeTextBox9.VorgabeKey = "FIRMA_eMail"
        Me.VorgabeTextBox9.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox9.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 236)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 20)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "E-Mail"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox8
        '
        Me.VorgabeTextBox8.Location = New System.Drawing.Point(188, 207)
        Me.VorgabeTextBox8.Name = "VorgabeTextBox8"
        Me.VorgabeTextBox8.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox8.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox8.TabIndex = 53
        Me.VorgabeTextBox8.ValidatingType = GetType(Date)
        Me.VorgabeTextBox8.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox8.VorgabeInfoText = Nothing
        Me.VorgabeTextBox8.VorgabeKey = "FIRMA_Fax"
        Me.VorgabeTextBox8.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 20)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Fax"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox7
        '
        Me.VorgabeTextBox7.Location = New System.Drawing.Point(188, 181)
        Me.VorgabeTextBox7.Name = "VorgabeTextBox7"
        Me.VorgabeTextBox7.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox7.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox7.TabIndex = 51
        Me.VorgabeTextBox7.ValidatingType = GetType(Date)
        Me.VorgabeTextBox7.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox7.VorgabeInfoText = Nothing
        Me.VorgabeTextBox7.VorgabeKey = "FIRMA_Telefon"
        Me.VorgabeTextBox7.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 20)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Telefon"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox6
        '
        Me.VorgabeTextBox6.Location = New System.Drawing.Point(188, 155)
        Me.VorgabeTextBox6.Name = "VorgabeTextBox6"
        Me.VorgabeTextBox6.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox6.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox6.TabIndex = 49
        Me.VorgabeTextBox6.ValidatingType = GetType(Date)
        Me.VorgabeTextBox6.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox6.VorgabeInfoText = Nothing
        Me.VorgabeTextBox6.VorgabeKey = "FIRMA_Ort"
        Me.VorgabeTextBox6.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Ort"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox5
        '
        Me.VorgabeTextBox5.Location = New System.Drawing.Point(188, 129)
        Me.VorgabeTextBox5.Name = "VorgabeTextBox5"
        Me.VorgabeTextBox5.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox5.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox5.TabIndex = 47
        Me.VorgabeTextBox5.ValidatingType = GetType(Date)
        Me.VorgabeTextBox5.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox5.VorgabeInfoText = Nothing
        Me.VorgabeTextBox5.VorgabeKey = "FIRMA_PLZ"
        Me.VorgabeTextBox5.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 20)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "PLZ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox3
        '
        Me.VorgabeTextBox3.Location = New System.Drawing.Point(188, 103)
        Me.VorgabeTextBox3.Name = "VorgabeTextBox3"
        Me.VorgabeTextBox3.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox3.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox3.TabIndex = 45
        Me.VorgabeTextBox3.ValidatingType = GetType(Date)
        Me.VorgabeTextBox3.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox3.VorgabeInfoText = Nothing
        Me.VorgabeTextBox3.VorgabeKey = "FIRMA_Straße"
        Me.VorgabeTextBox3.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 20)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Straße"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(188, 77)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox2.TabIndex = 43
        Me.VorgabeTextBox2.ValidatingType = GetType(Date)
        Me.VorgabeTextBox2.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox2.VorgabeInfoText = Nothing
        Me.VorgabeTextBox2.VorgabeKey = "FIRMA_Name"
        Me.VorgabeTextBox2.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(188, 51)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 41
        Me.VorgabeTextBox1.ValidatingType = GetType(Date)
        Me.VorgabeTextBox1.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox1.VorgabeInfoText = Nothing
        Me.VorgabeTextBox1.VorgabeKey = "FIRMA_Bez2"
        Me.VorgabeTextBox1.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 20)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Bezeichnung 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox12
        '
        Me.VorgabeTextBox12.Location = New System.Drawing.Point(188, 311)
        Me.VorgabeTextBox12.Name = "VorgabeTextBox12"
        Me.VorgabeTextBox12.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox12.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox12.TabIndex = 61
        Me.VorgabeTextBox12.ValidatingType = GetType(Date)
        Me.VorgabeTextBox12.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox12.VorgabeInfoText = "Firmen eigene USt-IdNr. Wird beim ZUGFeRD Rechnungen/Gutschriften Export mit übe" & _
            "rgeben."
        Me.VorgabeTextBox12.VorgabeKey = "FIRMA_UStIdNr"
        Me.VorgabeTextBox12.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox12.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 314)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 20)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "USt-IdNr."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeTextBox13
        '
        Me.VorgabeTextBox13.Location = New System.Drawing.Point(188, 337)
        Me.VorgabeTextBox13.Name = "VorgabeTextBox13"
        Me.VorgabeTextBox13.Size = New System.Drawing.Size(200, 20)
        Me.VorgabeTextBox13.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox13.TabIndex = 63
        Me.VorgabeTextBox13.ValidatingType = GetType(Date)
        Me.VorgabeTextBox13.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox13.VorgabeInfoText = "Firmen eigene Steuernummer. Wird beim ZUGFeRD Rechnungen/Gutschriften Export mit " & _
            "übergeben."
        Me.VorgabeTextBox13.VorgabeKey = "FIRMA_Steuernummer"
        Me.VorgabeTextBox13.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.VorgabeTextBox13.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 340)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(170, 20)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Steuernummer"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmFirmendatenGlobal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(582, 412)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frmFirmendatenGlobal"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox4 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeTextBox10 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox9 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox8 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox7 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox6 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox5 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox3 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox11 As VorgabeTextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents VorgabeTextBox13 As VorgabeTextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents VorgabeTextBox12 As VorgabeTextBox
    Friend WithEvents Label4 As Label
End Class
