<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrVorgaben
    Inherits Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrVorgaben))
        Me.GroupBox1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox10 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btneTelKonfiguration = New Quatero.Controls.EvrovanButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkAdrBaumSuchergebnisse = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAdressbaumeigenschaften = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkAdressenZählen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbVorgSuchFelder = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.VorgabeTextBox4 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox8 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox9 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnRoutAdrSuchen = New Quatero.Controls.EvrovanButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtRoutAdrNummer = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox7 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbAdrBaumSortierung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox10)
        Me.GroupBox1.Controls.Add(Me.btneTelKonfiguration)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.chkAdrBaumSuchergebnisse)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbAdressbaumeigenschaften)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.chkAdressenZählen)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbVorgSuchFelder)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(636, 286)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lokale Einstellungen"
        Me.GroupBox1.VorgabeDefaultValue = Nothing
        Me.GroupBox1.VorgabeInfoText = Nothing
        Me.GroupBox1.VorgabeKey = Nothing
        Me.GroupBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.GroupBox1.VorgabeSelectedValue = -1
        Me.GroupBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(14, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(203, 14)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Wiedervorlage Zeilenhöhe automatisch"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox10
        '
        Me.VorgabeCheckBox10.AutoSize = True
        Me.VorgabeCheckBox10.Location = New System.Drawing.Point(223, 194)
        Me.VorgabeCheckBox10.Name = "VorgabeCheckBox10"
        Me.VorgabeCheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox10.TabIndex = 49
        Me.VorgabeCheckBox10.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox10.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox10.VorgabeInfoText = "Soll in der Wiedervorlage die Zeilenhöhe automatisch auf den Inhaltstext angepass" & _
            "t werden."
        Me.VorgabeCheckBox10.VorgabeKey = "Adr_Wiedervorlage_AutoSize"
        Me.VorgabeCheckBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.VorgabeCheckBox10.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btneTelKonfiguration
        '
        Me.btneTelKonfiguration.Image = CType(resources.GetObject("btneTelKonfiguration.Image"), System.Drawing.Image)
        Me.btneTelKonfiguration.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btneTelKonfiguration.Location = New System.Drawing.Point(223, 245)
        Me.btneTelKonfiguration.Name = "btneTelKonfiguration"
        Me.btneTelKonfiguration.Size = New System.Drawing.Size(144, 24)
        Me.btneTelKonfiguration.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btneTelKonfiguration.EvrovanClickOnEnter = False
        Me.btneTelKonfiguration.EvrovanImageKey = "eTel"
        Me.btneTelKonfiguration.TabIndex = 47
        Me.btneTelKonfiguration.Text = "eTel Konfiguration..."
        Me.btneTelKonfiguration.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(14, 174)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(203, 20)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Adressbaum alle Suchergebnisse"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(18, 214)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(199, 31)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Adressgruppe Auswahldialog ausgeblendet"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdrBaumSuchergebnisse
        '
        Me.chkAdrBaumSuchergebnisse.AutoSize = True
        Me.chkAdrBaumSuchergebnisse.Location = New System.Drawing.Point(223, 174)
        Me.chkAdrBaumSuchergebnisse.Name = "chkAdrBaumSuchergebnisse"
        Me.chkAdrBaumSuchergebnisse.Size = New System.Drawing.Size(15, 14)
        Me.chkAdrBaumSuchergebnisse.TabIndex = 42
        Me.chkAdrBaumSuchergebnisse.UseVisualStyleBackColor = True
        Me.chkAdrBaumSuchergebnisse.VorgabeDefaultValue = "0"
        Me.chkAdrBaumSuchergebnisse.VorgabeInfoText = "Bei Auswahl werden direkt alle Suchergebnisse im Adressbaum angezeigt, auch wenn " & _
            "mehr als eine Adresse gefunden wird. "
        Me.chkAdrBaumSuchergebnisse.VorgabeKey = "AdrBaumSuchergebnisse"
        Me.chkAdrBaumSuchergebnisse.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.chkAdrBaumSuchergebnisse.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(223, 214)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 36
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox6.VorgabeInfoText = "Ob beim Anlegen einer Adresse der Adressgruppen Auswahldialog angezeigt werden so" & _
            "ll. Gilt nur wenn Eigener Nummernkreis für Adressgruppen aktiv. "
        Me.VorgabeCheckBox6.VorgabeKey = "AdrUnterGruppeAuswahl_NichtMehrAnzeigen"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(18, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(199, 14)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Personal ungenaue Suche"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(223, 94)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 34
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Bei Auswahl wird bei der Personalsuche auch nach Wortteilen gesucht."
        Me.VorgabeCheckBox5.VorgabeKey = "BaumUngenaueSuche"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Finanzbuchhaltung
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(18, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(199, 14)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Adressen ungenaue Suche"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(223, 74)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 32
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Bei Auswahl wird bei der Adresssuche auch nach Wortteilen gesucht."
        Me.VorgabeCheckBox4.VorgabeKey = "BaumUngenaueSuche"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(199, 14)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Personal - Alle laden"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(223, 154)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 30
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Das komplette Personal beim öffnen der Personalverwaltung öffnen."
        Me.VorgabeCheckBox2.VorgabeKey = "PersonalAlleLaden"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(199, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Interessenbaum aufgeklappt"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(223, 134)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 28
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Interessenbaum ist komplett aufgeklappt beim öffnen des Formulars."
        Me.VorgabeCheckBox1.VorgabeKey = "InteressenBaumAufgeklappt"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 21)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Adressbaumeigenschaften"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAdressbaumeigenschaften
        '
        Me.cmbAdressbaumeigenschaften.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdressbaumeigenschaften.FormattingEnabled = True
        Me.cmbAdressbaumeigenschaften.Location = New System.Drawing.Point(223, 46)
        Me.cmbAdressbaumeigenschaften.Name = "cmbAdressbaumeigenschaften"
        Me.cmbAdressbaumeigenschaften.Size = New System.Drawing.Size(176, 21)
        Me.cmbAdressbaumeigenschaften.TabIndex = 26
        Me.cmbAdressbaumeigenschaften.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAdressbaumeigenschaften.VorgabeDefaultValue = "0"
        Me.cmbAdressbaumeigenschaften.VorgabeInfoText = "Auswahl ob alle Baumäste zu einer Adresse angezeigt werden sollen oder nur verwen" & _
            "dete Äste."
        Me.cmbAdressbaumeigenschaften.VorgabeKey = "Suche_DetailsBaumAnsicht"
        Me.cmbAdressbaumeigenschaften.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.cmbAdressbaumeigenschaften.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(11, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(206, 14)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Adressen hochzählen bei Baumaufbau"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdressenZählen
        '
        Me.chkAdressenZählen.AutoSize = True
        Me.chkAdressenZählen.Location = New System.Drawing.Point(223, 114)
        Me.chkAdressenZählen.Name = "chkAdressenZählen"
        Me.chkAdressenZählen.Size = New System.Drawing.Size(15, 14)
        Me.chkAdressenZählen.TabIndex = 24
        Me.chkAdressenZählen.UseVisualStyleBackColor = True
        Me.chkAdressenZählen.VorgabeDefaultValue = "1"
        Me.chkAdressenZählen.VorgabeInfoText = "Beim Aufbau des Adressbaumes die bereits verarbeiteten Adressen hochzählen."
        Me.chkAdressenZählen.VorgabeKey = "SucheBaum_AdressenHochzaehlen"
        Me.chkAdressenZählen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.chkAdressenZählen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(103, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Suchen in"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbVorgSuchFelder
        '
        Me.cmbVorgSuchFelder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVorgSuchFelder.FormattingEnabled = True
        Me.cmbVorgSuchFelder.Location = New System.Drawing.Point(223, 19)
        Me.cmbVorgSuchFelder.Name = "cmbVorgSuchFelder"
        Me.cmbVorgSuchFelder.Size = New System.Drawing.Size(176, 21)
        Me.cmbVorgSuchFelder.TabIndex = 8
        Me.cmbVorgSuchFelder.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbVorgSuchFelder.VorgabeDefaultValue = "0"
        Me.cmbVorgSuchFelder.VorgabeInfoText = "Auswahl welche Felder bei der Baum und Erweitertensuche durchsucht werden sollen." & _
            ""
        Me.cmbVorgSuchFelder.VorgabeKey = "Suche_FelderOption"
        Me.cmbVorgSuchFelder.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.cmbVorgSuchFelder.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeTextBox4
        '
        Me.VorgabeTextBox4.Location = New System.Drawing.Point(223, 55)
        Me.VorgabeTextBox4.Mask = "00/00/0000"
        Me.VorgabeTextBox4.Name = "VorgabeTextBox4"
        Me.VorgabeTextBox4.Size = New System.Drawing.Size(100, 20)
        Me.VorgabeTextBox4.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox4.TabIndex = 10
        Me.VorgabeTextBox4.ValidatingType = GetType(Date)
        Me.VorgabeTextBox4.VorgabeDefaultValue = Nothing
        Me.VorgabeTextBox4.VorgabeInfoText = Nothing
        Me.VorgabeTextBox4.VorgabeKey = "AdressenStatistikAbDatum"
        Me.VorgabeTextBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeTextBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Adressen Statistik ab Datum"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox8)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox9)
        Me.GroupBox2.Controls.Add(Me.btnRoutAdrSuchen)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtRoutAdrNummer)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox7)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbAdrBaumSortierung)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 304)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(636, 275)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 167)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(211, 20)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "E-Mail Client verwenden"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.AutoSize = True
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(223, 167)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox8.TabIndex = 49
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox8.VorgabeInfoText = resources.GetString("VorgabeCheckBox8.VorgabeInfoText")
        Me.VorgabeCheckBox8.VorgabeKey = "AdressenEMailÜberEMailClient"
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 21)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Programm-Benutzer als Sachbearbeiter"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox9
        '
        Me.VorgabeCheckBox9.AutoSize = True
        Me.VorgabeCheckBox9.Location = New System.Drawing.Point(223, 147)
        Me.VorgabeCheckBox9.Name = "VorgabeCheckBox9"
        Me.VorgabeCheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox9.TabIndex = 47
        Me.VorgabeCheckBox9.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox9.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox9.VorgabeInfoText = "Soll der angemeldete Programm-Benutzer beim Anlegen als Sachbearbeiter eingetrage" & _
            "n werden."
        Me.VorgabeCheckBox9.VorgabeKey = "Adr_ProgBenutzerAlsSachbearb"
        Me.VorgabeCheckBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox9.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnRoutAdrSuchen
        '
        Me.btnRoutAdrSuchen.Image = CType(resources.GetObject("btnRoutAdrSuchen.Image"), System.Drawing.Image)
        Me.btnRoutAdrSuchen.Location = New System.Drawing.Point(297, 79)
        Me.btnRoutAdrSuchen.Name = "btnRoutAdrSuchen"
        Me.btnRoutAdrSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnRoutAdrSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnRoutAdrSuchen.EvrovanClickOnEnter = False
        Me.btnRoutAdrSuchen.EvrovanImageKey = "Suchen"
        Me.btnRoutAdrSuchen.TabIndex = 46
        Me.btnRoutAdrSuchen.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(62, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(155, 14)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Routenplanung Startadresse"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRoutAdrNummer
        '
        Me.txtRoutAdrNummer.Location = New System.Drawing.Point(223, 81)
        Me.txtRoutAdrNummer.Name = "txtRoutAdrNummer"
        Me.txtRoutAdrNummer.Size = New System.Drawing.Size(69, 20)
        Me.txtRoutAdrNummer.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtRoutAdrNummer.TabIndex = 44
        Me.txtRoutAdrNummer.VorgabeDefaultValue = ""
        Me.txtRoutAdrNummer.VorgabeInfoText = "Eigene Firmenadresse welche als Startpunkt für die Routenplanung verwendet werden" & _
            " soll."
        Me.txtRoutAdrNummer.VorgabeKey = "AdrStartRoutAdressNummer"
        Me.txtRoutAdrNummer.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtRoutAdrNummer.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(18, 127)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(199, 14)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "Namensänderung mit ELO abgleichen"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.AutoSize = True
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(223, 127)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox7.TabIndex = 42
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox7.VorgabeInfoText = "Wenn der für die ELO Schnittstelle eingestellte Name verändert wird, soll auch d" & _
            "ie ELO Datenbank abgeändert werden."
        Me.VorgabeCheckBox7.VorgabeKey = "AdrELONamenAbleichAktiv"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(59, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(158, 15)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Adressbaumsortierung"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAdrBaumSortierung
        '
        Me.cmbAdrBaumSortierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdrBaumSortierung.FormattingEnabled = True
        Me.cmbAdrBaumSortierung.Location = New System.Drawing.Point(223, 28)
        Me.cmbAdrBaumSortierung.Name = "cmbAdrBaumSortierung"
        Me.cmbAdrBaumSortierung.Size = New System.Drawing.Size(176, 21)
        Me.cmbAdrBaumSortierung.TabIndex = 40
        Me.cmbAdrBaumSortierung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAdrBaumSortierung.VorgabeDefaultValue = "0"
        Me.cmbAdrBaumSortierung.VorgabeInfoText = "Auswahl nach was das Suchergebnis im Baum sortiert werden soll."
        Me.cmbAdrBaumSortierung.VorgabeKey = "AdrSucheBaumSort"
        Me.cmbAdrBaumSortierung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer_Personal
        Me.cmbAdrBaumSortierung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 33)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Eigener Nummerkreis für jede Adressgruppe"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(223, 187)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 38
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "Adr_NeueNummerUntergruppenSpez"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(18, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(199, 14)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Adressanlage - Fax-Vorwahl vorgeben"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(223, 107)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 35
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.VorgabeDefaultValue = "0"
        Me.CheckBox2.VorgabeInfoText = "Soll beim Anlegen einer Adresse, wie bei der Telefonnumer, die durch die PLZ erm" & _
            "ittelte Vorwahl, auch im Feld Fax eingetragen werden."
        Me.CheckBox2.VorgabeKey = "blnAdressenFaxvorwahlVorgeben"
        Me.CheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.CheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'AdrVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(661, 591)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label1 As Label
    Friend WithEvents VorgabeTextBox4 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmbVorgSuchFelder As Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents chkAdressenZählen As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbAdressbaumeigenschaften As Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents VorgabeCheckBox1 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents VorgabeCheckBox2 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents CheckBox2 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents VorgabeCheckBox3 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbAdrBaumSortierung As Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents VorgabeCheckBox4 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents VorgabeCheckBox5 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents VorgabeCheckBox6 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents VorgabeCheckBox7 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtRoutAdrNummer As Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnRoutAdrSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents btneTelKonfiguration As Quatero.Controls.EvrovanButton
    Friend WithEvents Label5 As Label
    Friend WithEvents VorgabeCheckBox9 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents VorgabeCheckBox10 As Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents chkAdrBaumSuchergebnisse As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox8 As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
