<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Datanorm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Datanorm))
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxDataAutozeit = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.chkData_AutomatikModus = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Matchcode_ersetzen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LagerLöschen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.LohnFaktor = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.TextÄndern = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.MitHistorie = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ZipZielLw = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.ZipLW = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.OrdnerLW = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.CDLW = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnPfadtesten = New Quatero.Controls.EvrovanButton()
        Me.ClientServerPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.ServerPfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.ClientServerPfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ServerPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Laufwerke = New Quatero.Controls.EvrovanGroupBox()
        Me.Zip_Ziel_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ZIP_Ziel_Pfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Zip_Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Festplatte_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ZIP_Quell_Pfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Festplatte_Pfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnZuruecksetzen = New Quatero.Controls.EvrovanButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.Laufwerke.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(2, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(565, 473)
        Me.TabControl1.TabIndex = 34
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(557, 447)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Optionen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.btnZuruecksetzen)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox2.Controls.Add(Me.tbxDataAutozeit)
        Me.EvrovanGroupBox2.Controls.Add(Me.chkData_AutomatikModus)
        Me.EvrovanGroupBox2.Controls.Add(Me.Matchcode_ersetzen)
        Me.EvrovanGroupBox2.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox2.Controls.Add(Me.LagerLöschen)
        Me.EvrovanGroupBox2.Controls.Add(Me.LohnFaktor)
        Me.EvrovanGroupBox2.Controls.Add(Me.TextÄndern)
        Me.EvrovanGroupBox2.Controls.Add(Me.MitHistorie)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeCheckBox3)
        Me.EvrovanGroupBox2.Controls.Add(Me.VorgabeCheckBox5)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(116, 48)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(361, 239)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 8
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Beim Einspielen"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(258, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 21)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Uhr"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxDataAutozeit
        '
        Me.tbxDataAutozeit.Location = New System.Drawing.Point(204, 213)
        Me.tbxDataAutozeit.Name = "tbxDataAutozeit"
        Me.tbxDataAutozeit.Size = New System.Drawing.Size(48, 20)
        Me.tbxDataAutozeit.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxDataAutozeit.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbxDataAutozeit, "Hier legen Sie die Uhrzeit fest, wann die Datanormdateien automatisch eingespielt " & _
                "werden sollen")
        Me.tbxDataAutozeit.VorgabeDefaultValue = "00:00"
        Me.tbxDataAutozeit.VorgabeInfoText = Nothing
        Me.tbxDataAutozeit.VorgabeKey = "Data_AutoZeit"
        Me.tbxDataAutozeit.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.tbxDataAutozeit.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'chkData_AutomatikModus
        '
        Me.chkData_AutomatikModus.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkData_AutomatikModus.Location = New System.Drawing.Point(22, 216)
        Me.chkData_AutomatikModus.Name = "chkData_AutomatikModus"
        Me.chkData_AutomatikModus.Size = New System.Drawing.Size(176, 17)
        Me.chkData_AutomatikModus.TabIndex = 8
        Me.chkData_AutomatikModus.Text = "Automatisches Einspielen"
        Me.chkData_AutomatikModus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkData_AutomatikModus, "Ist diese Option aktiviert, können Sie die markierten Datanormdateien zur angegeb" & _
                "enen Uhrzeit einspielen lassen")
        Me.chkData_AutomatikModus.UseVisualStyleBackColor = True
        Me.chkData_AutomatikModus.VorgabeDefaultValue = "0"
        Me.chkData_AutomatikModus.VorgabeInfoText = Nothing
        Me.chkData_AutomatikModus.VorgabeKey = "Data_AutomatikModus"
        Me.chkData_AutomatikModus.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.chkData_AutomatikModus.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Matchcode_ersetzen
        '
        Me.Matchcode_ersetzen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Matchcode_ersetzen.Location = New System.Drawing.Point(48, 82)
        Me.Matchcode_ersetzen.Name = "Matchcode_ersetzen"
        Me.Matchcode_ersetzen.Size = New System.Drawing.Size(150, 17)
        Me.Matchcode_ersetzen.TabIndex = 3
        Me.Matchcode_ersetzen.Text = "Matchcode ersetzen"
        Me.Matchcode_ersetzen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Matchcode_ersetzen.UseVisualStyleBackColor = True
        Me.Matchcode_ersetzen.VorgabeDefaultValue = "-1"
        Me.Matchcode_ersetzen.VorgabeInfoText = Nothing
        Me.Matchcode_ersetzen.VorgabeKey = "Data_AuchMatchcode"
        Me.Matchcode_ersetzen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.Matchcode_ersetzen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(22, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(157, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Faktor für Lohnminuten"
        '
        'LagerLöschen
        '
        Me.LagerLöschen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LagerLöschen.Location = New System.Drawing.Point(32, 36)
        Me.LagerLöschen.Name = "LagerLöschen"
        Me.LagerLöschen.Size = New System.Drawing.Size(166, 17)
        Me.LagerLöschen.TabIndex = 0
        Me.LagerLöschen.Text = "auch Lagerartikel löschen"
        Me.LagerLöschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LagerLöschen.UseVisualStyleBackColor = True
        Me.LagerLöschen.VorgabeDefaultValue = "-1"
        Me.LagerLöschen.VorgabeInfoText = Nothing
        Me.LagerLöschen.VorgabeKey = "Data_MitLagerLöschen"
        Me.LagerLöschen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.LagerLöschen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'LohnFaktor
        '
        Me.LohnFaktor.Location = New System.Drawing.Point(185, 151)
        Me.LohnFaktor.Name = "LohnFaktor"
        Me.LohnFaktor.Size = New System.Drawing.Size(100, 20)
        Me.LohnFaktor.EvrovanDataBoundAutoReplaceBlanks = False
        Me.LohnFaktor.TabIndex = 6
        Me.LohnFaktor.VorgabeDefaultValue = "1"
        Me.LohnFaktor.VorgabeInfoText = Nothing
        Me.LohnFaktor.VorgabeKey = "Data_FaktorLohn"
        Me.LohnFaktor.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.LohnFaktor.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TextÄndern
        '
        Me.TextÄndern.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TextÄndern.Location = New System.Drawing.Point(32, 59)
        Me.TextÄndern.Name = "TextÄndern"
        Me.TextÄndern.Size = New System.Drawing.Size(166, 17)
        Me.TextÄndern.TabIndex = 1
        Me.TextÄndern.Text = "Artikelkurztext ändern"
        Me.TextÄndern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TextÄndern.UseVisualStyleBackColor = True
        Me.TextÄndern.VorgabeDefaultValue = "-1"
        Me.TextÄndern.VorgabeInfoText = Nothing
        Me.TextÄndern.VorgabeKey = "Data_AuchKurzText"
        Me.TextÄndern.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.TextÄndern.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'MitHistorie
        '
        Me.MitHistorie.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MitHistorie.Location = New System.Drawing.Point(22, 184)
        Me.MitHistorie.Name = "MitHistorie"
        Me.MitHistorie.Size = New System.Drawing.Size(176, 17)
        Me.MitHistorie.TabIndex = 5
        Me.MitHistorie.Text = "Artikelpreishistorie verwenden"
        Me.MitHistorie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MitHistorie.UseVisualStyleBackColor = True
        Me.MitHistorie.VorgabeDefaultValue = "0"
        Me.MitHistorie.VorgabeInfoText = Nothing
        Me.MitHistorie.VorgabeKey = "Data_MitHistorie"
        Me.MitHistorie.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.MitHistorie.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(6, 105)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(192, 17)
        Me.VorgabeCheckBox3.TabIndex = 2
        Me.VorgabeCheckBox3.Text = "Gesperrte Preise nicht ändern"
        Me.VorgabeCheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "-1"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "Data_GesperrteNichtÄndern"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(22, 128)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(176, 17)
        Me.VorgabeCheckBox5.TabIndex = 4
        Me.VorgabeCheckBox5.Text = "Alle Lohnminuten ersetzen"
        Me.VorgabeCheckBox5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "-1"
        Me.VorgabeCheckBox5.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox5.VorgabeKey = "Data_AllLohnErsetzen"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ZipZielLw)
        Me.TabPage1.Controls.Add(Me.ZipLW)
        Me.TabPage1.Controls.Add(Me.OrdnerLW)
        Me.TabPage1.Controls.Add(Me.CDLW)
        Me.TabPage1.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabPage1.Controls.Add(Me.Laufwerke)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(557, 447)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Pfade"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ZipZielLw
        '
        Me.ZipZielLw.BackColor = System.Drawing.Color.Red
        Me.ZipZielLw.Location = New System.Drawing.Point(367, 290)
        Me.ZipZielLw.Name = "ZipZielLw"
        Me.ZipZielLw.Size = New System.Drawing.Size(30, 20)
        Me.ZipZielLw.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ZipZielLw.TabIndex = 38
        Me.ZipZielLw.Visible = False
        Me.ZipZielLw.VorgabeDefaultValue = ""
        Me.ZipZielLw.VorgabeInfoText = Nothing
        Me.ZipZielLw.VorgabeKey = "ZipZielLaufwerk"
        Me.ZipZielLw.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.ZipZielLw.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ZipLW
        '
        Me.ZipLW.BackColor = System.Drawing.Color.Red
        Me.ZipLW.Location = New System.Drawing.Point(316, 290)
        Me.ZipLW.Name = "ZipLW"
        Me.ZipLW.Size = New System.Drawing.Size(30, 20)
        Me.ZipLW.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ZipLW.TabIndex = 37
        Me.ZipLW.Visible = False
        Me.ZipLW.VorgabeDefaultValue = ""
        Me.ZipLW.VorgabeInfoText = Nothing
        Me.ZipLW.VorgabeKey = "ZipLaufwerk"
        Me.ZipLW.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.ZipLW.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'OrdnerLW
        '
        Me.OrdnerLW.BackColor = System.Drawing.Color.Red
        Me.OrdnerLW.Location = New System.Drawing.Point(245, 290)
        Me.OrdnerLW.Name = "OrdnerLW"
        Me.OrdnerLW.Size = New System.Drawing.Size(30, 20)
        Me.OrdnerLW.EvrovanDataBoundAutoReplaceBlanks = False
        Me.OrdnerLW.TabIndex = 36
        Me.OrdnerLW.Visible = False
        Me.OrdnerLW.VorgabeDefaultValue = ""
        Me.OrdnerLW.VorgabeInfoText = Nothing
        Me.OrdnerLW.VorgabeKey = "OrdnerLaufwerk"
        Me.OrdnerLW.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.OrdnerLW.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'CDLW
        '
        Me.CDLW.BackColor = System.Drawing.Color.Red
        Me.CDLW.Location = New System.Drawing.Point(164, 290)
        Me.CDLW.Name = "CDLW"
        Me.CDLW.Size = New System.Drawing.Size(30, 20)
        Me.CDLW.EvrovanDataBoundAutoReplaceBlanks = False
        Me.CDLW.TabIndex = 26
        Me.CDLW.Visible = False
        Me.CDLW.VorgabeDefaultValue = ""
        Me.CDLW.VorgabeInfoText = Nothing
        Me.CDLW.VorgabeKey = "CDLaufwerk"
        Me.CDLW.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.CDLW.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.btnPfadtesten)
        Me.EvrovanGroupBox1.Controls.Add(Me.ClientServerPfad)
        Me.EvrovanGroupBox1.Controls.Add(Me.ServerPfad_Suchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.ClientServerPfad_Suchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox1.Controls.Add(Me.ServerPfad)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(33, 141)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(492, 82)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 35
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Zwischenpfad auf dem Server"
        '
        'btnPfadtesten
        '
        Me.btnPfadtesten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPfadtesten.Location = New System.Drawing.Point(402, 15)
        Me.btnPfadtesten.Name = "btnPfadtesten"
        Me.btnPfadtesten.Size = New System.Drawing.Size(65, 50)
        Me.btnPfadtesten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPfadtesten.EvrovanClickOnEnter = False
        Me.btnPfadtesten.EvrovanImageKey = ""
        Me.btnPfadtesten.TabIndex = 33
        Me.btnPfadtesten.Text = "Testen"
        Me.btnPfadtesten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPfadtesten.UseVisualStyleBackColor = True
        '
        'ClientServerPfad
        '
        Me.ClientServerPfad.Location = New System.Drawing.Point(131, 19)
        Me.ClientServerPfad.Name = "ClientServerPfad"
        Me.ClientServerPfad.Size = New System.Drawing.Size(233, 20)
        Me.ClientServerPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ClientServerPfad.TabIndex = 27
        Me.ClientServerPfad.VorgabeDefaultValue = "C:\Quatero"
        Me.ClientServerPfad.VorgabeInfoText = Nothing
        Me.ClientServerPfad.VorgabeKey = "Datanorm_PfadClientServer"
        Me.ClientServerPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.EvrovanRegistry
        Me.ClientServerPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'ServerPfad_Suchen
        '
        Me.ServerPfad_Suchen.Image = CType(resources.GetObject("ServerPfad_Suchen.Image"), System.Drawing.Image)
        Me.ServerPfad_Suchen.Location = New System.Drawing.Point(370, 41)
        Me.ServerPfad_Suchen.Name = "ServerPfad_Suchen"
        Me.ServerPfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.ServerPfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ServerPfad_Suchen.EvrovanClickOnEnter = False
        Me.ServerPfad_Suchen.EvrovanImageKey = "Suchen"
        Me.ServerPfad_Suchen.TabIndex = 32
        Me.ServerPfad_Suchen.UseVisualStyleBackColor = True
        '
        'ClientServerPfad_Suchen
        '
        Me.ClientServerPfad_Suchen.Image = CType(resources.GetObject("ClientServerPfad_Suchen.Image"), System.Drawing.Image)
        Me.ClientServerPfad_Suchen.Location = New System.Drawing.Point(370, 15)
        Me.ClientServerPfad_Suchen.Name = "ClientServerPfad_Suchen"
        Me.ClientServerPfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.ClientServerPfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ClientServerPfad_Suchen.EvrovanClickOnEnter = False
        Me.ClientServerPfad_Suchen.EvrovanImageKey = "Suchen"
        Me.ClientServerPfad_Suchen.TabIndex = 29
        Me.ClientServerPfad_Suchen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(12, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "vom Arbeitsplatz"
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(35, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "vom Server"
        '
        'ServerPfad
        '
        Me.ServerPfad.Location = New System.Drawing.Point(131, 45)
        Me.ServerPfad.Name = "ServerPfad"
        Me.ServerPfad.Size = New System.Drawing.Size(233, 20)
        Me.ServerPfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ServerPfad.TabIndex = 30
        Me.ServerPfad.VorgabeDefaultValue = "C:\Quatero"
        Me.ServerPfad.VorgabeInfoText = Nothing
        Me.ServerPfad.VorgabeKey = "Datanorm_PfadServer"
        Me.ServerPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LocalMaschineRegistry
        Me.ServerPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Laufwerke
        '
        Me.Laufwerke.Controls.Add(Me.Zip_Ziel_Pfad_Suchen)
        Me.Laufwerke.Controls.Add(Me.Label1)
        Me.Laufwerke.Controls.Add(Me.ZIP_Ziel_Pfad)
        Me.Laufwerke.Controls.Add(Me.Zip_Quell_Pfad_Suchen)
        Me.Laufwerke.Controls.Add(Me.Festplatte_Pfad_Suchen)
        Me.Laufwerke.Controls.Add(Me.Label6)
        Me.Laufwerke.Controls.Add(Me.ZIP_Quell_Pfad)
        Me.Laufwerke.Controls.Add(Me.Label4)
        Me.Laufwerke.Controls.Add(Me.Festplatte_Pfad)
        Me.Laufwerke.Location = New System.Drawing.Point(33, 33)
        Me.Laufwerke.Name = "Laufwerke"
        Me.Laufwerke.Size = New System.Drawing.Size(492, 54)
        Me.Laufwerke.EvrovanScalingEnabled = True
        Me.Laufwerke.TabIndex = 34
        Me.Laufwerke.TabStop = False
        Me.Laufwerke.Text = "Datanormdateien"
        '
        'Zip_Ziel_Pfad_Suchen
        '
        Me.Zip_Ziel_Pfad_Suchen.Image = CType(resources.GetObject("Zip_Ziel_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Zip_Ziel_Pfad_Suchen.Location = New System.Drawing.Point(394, 45)
        Me.Zip_Ziel_Pfad_Suchen.Name = "Zip_Ziel_Pfad_Suchen"
        Me.Zip_Ziel_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Zip_Ziel_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Zip_Ziel_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Zip_Ziel_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Zip_Ziel_Pfad_Suchen.TabIndex = 25
        Me.Zip_Ziel_Pfad_Suchen.UseVisualStyleBackColor = True
        Me.Zip_Ziel_Pfad_Suchen.Visible = False
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(298, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "ZIP Ziel-Pfad"
        Me.Label1.Visible = False
        '
        'ZIP_Ziel_Pfad
        '
        Me.ZIP_Ziel_Pfad.Location = New System.Drawing.Point(212, 45)
        Me.ZIP_Ziel_Pfad.Name = "ZIP_Ziel_Pfad"
        Me.ZIP_Ziel_Pfad.Size = New System.Drawing.Size(71, 20)
        Me.ZIP_Ziel_Pfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ZIP_Ziel_Pfad.TabIndex = 23
        Me.ZIP_Ziel_Pfad.Visible = False
        Me.ZIP_Ziel_Pfad.VorgabeDefaultValue = "C:\Quatero"
        Me.ZIP_Ziel_Pfad.VorgabeInfoText = Nothing
        Me.ZIP_Ziel_Pfad.VorgabeKey = "ZipZielPfad"
        Me.ZIP_Ziel_Pfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.ZIP_Ziel_Pfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Zip_Quell_Pfad_Suchen
        '
        Me.Zip_Quell_Pfad_Suchen.Image = CType(resources.GetObject("Zip_Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Zip_Quell_Pfad_Suchen.Location = New System.Drawing.Point(394, 41)
        Me.Zip_Quell_Pfad_Suchen.Name = "Zip_Quell_Pfad_Suchen"
        Me.Zip_Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Zip_Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Zip_Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Zip_Quell_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Zip_Quell_Pfad_Suchen.TabIndex = 22
        Me.Zip_Quell_Pfad_Suchen.UseVisualStyleBackColor = True
        Me.Zip_Quell_Pfad_Suchen.Visible = False
        '
        'Festplatte_Pfad_Suchen
        '
        Me.Festplatte_Pfad_Suchen.Image = CType(resources.GetObject("Festplatte_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Festplatte_Pfad_Suchen.Location = New System.Drawing.Point(370, 15)
        Me.Festplatte_Pfad_Suchen.Name = "Festplatte_Pfad_Suchen"
        Me.Festplatte_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Festplatte_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Festplatte_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Festplatte_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Festplatte_Pfad_Suchen.TabIndex = 20
        Me.Festplatte_Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(25, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "ZIP Quell- Pfad"
        Me.Label6.Visible = False
        '
        'ZIP_Quell_Pfad
        '
        Me.ZIP_Quell_Pfad.Location = New System.Drawing.Point(131, 45)
        Me.ZIP_Quell_Pfad.Name = "ZIP_Quell_Pfad"
        Me.ZIP_Quell_Pfad.Size = New System.Drawing.Size(71, 20)
        Me.ZIP_Quell_Pfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.ZIP_Quell_Pfad.TabIndex = 11
        Me.ZIP_Quell_Pfad.Visible = False
        Me.ZIP_Quell_Pfad.VorgabeDefaultValue = "C:\Quatero"
        Me.ZIP_Quell_Pfad.VorgabeInfoText = Nothing
        Me.ZIP_Quell_Pfad.VorgabeKey = "ZipPfad"
        Me.ZIP_Quell_Pfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.ZIP_Quell_Pfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(51, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Festplatte"
        '
        'Festplatte_Pfad
        '
        Me.Festplatte_Pfad.Location = New System.Drawing.Point(131, 19)
        Me.Festplatte_Pfad.Name = "Festplatte_Pfad"
        Me.Festplatte_Pfad.Size = New System.Drawing.Size(233, 20)
        Me.Festplatte_Pfad.EvrovanDataBoundAutoReplaceBlanks = False
        Me.Festplatte_Pfad.TabIndex = 8
        Me.Festplatte_Pfad.VorgabeDefaultValue = "C:\Datanorm"
        Me.Festplatte_Pfad.VorgabeInfoText = Nothing
        Me.Festplatte_Pfad.VorgabeKey = "OrdnerPfad"
        Me.Festplatte_Pfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UserRegistry
        Me.Festplatte_Pfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnZuruecksetzen
        '
        Me.btnZuruecksetzen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZuruecksetzen.Location = New System.Drawing.Point(204, 177)
        Me.btnZuruecksetzen.Name = "btnZuruecksetzen"
        Me.btnZuruecksetzen.Size = New System.Drawing.Size(81, 28)
        Me.btnZuruecksetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnZuruecksetzen.EvrovanClickOnEnter = False
        Me.btnZuruecksetzen.EvrovanImageKey = ""
        Me.btnZuruecksetzen.TabIndex = 34
        Me.btnZuruecksetzen.Text = "Zurücksetzen"
        Me.btnZuruecksetzen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnZuruecksetzen, "Löscht die Artikelpreishistorie - Daten aller Händler")
        Me.btnZuruecksetzen.UseVisualStyleBackColor = True
        '
        'Artikel_Datanorm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(579, 507)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Artikel_Datanorm"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.Laufwerke.ResumeLayout(False)
        Me.Laufwerke.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents ClientServerPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents ServerPfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents ClientServerPfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ServerPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Laufwerke As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Zip_Ziel_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ZIP_Ziel_Pfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Zip_Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Festplatte_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ZIP_Quell_Pfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Festplatte_Pfad As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MitHistorie As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Matchcode_ersetzen As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents TextÄndern As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents LagerLöschen As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LohnFaktor As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents OrdnerLW As VorgabeTextBox
    Friend WithEvents CDLW As VorgabeTextBox
    Friend WithEvents ZipZielLw As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents ZipLW As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnPfadtesten As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxDataAutozeit As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents chkData_AutomatikModus As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnZuruecksetzen As Quatero.Controls.EvrovanButton
End Class
