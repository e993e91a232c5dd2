<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Vorgaben_Suchen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Vorgaben_Suchen))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox17 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnSuchWortNeu = New Quatero.Controls.EvrovanButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox7 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox8 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tbxWarteZeitBeiEingabe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.BeiEingabeSuchen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox18 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.cmbSortierung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MaxArtikelInBaum = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox9 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox11 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmbKalkulationsTyp = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbxKalkFaktorWarengrp = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox20 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.InPapierkorb = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox10 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.grpLangtext = New Quatero.Controls.EvrovanGroupBox()
        Me.ComboBoxColor = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.ComboBoxSize = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.ComboBoxFont = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chkInfoDesArtikelsAnzeigen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox14 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox13 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox16 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox15 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.StandardHKZ = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MareonHändler = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.EigenerHaendler = New Quatero.Basis.Vorgaben.VorgabeMCComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.AktuelleHKZ = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.StandardHKZ_label = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Aktivierung = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.VorgabeCheckBox24 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox23 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox22 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox21 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox19 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.PfadFuerBilder = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Festplatte_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ArtikelSucheAlt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.ArtikelAlt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox12 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.VorgabeComboBox1 = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.VorgabeRadGroup1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grpLangtext.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Aktivierung.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.Aktivierung)
        Me.TabControl1.Location = New System.Drawing.Point(1, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(531, 455)
        Me.TabControl1.TabIndex = 53
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(523, 429)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Suchverhalten"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.VorgabeCheckBox17)
        Me.GroupBox7.Location = New System.Drawing.Point(38, 296)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(453, 72)
        Me.GroupBox7.TabIndex = 55
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Sucheinstellungen global"
        '
        'Label25
        '
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Location = New System.Drawing.Point(0, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(189, 40)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "Eigenen Händler bei Artikelsuche immer einbeziehen"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox17
        '
        Me.VorgabeCheckBox17.AutoSize = True
        Me.VorgabeCheckBox17.Location = New System.Drawing.Point(198, 34)
        Me.VorgabeCheckBox17.Name = "VorgabeCheckBox17"
        Me.VorgabeCheckBox17.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox17.TabIndex = 53
        Me.VorgabeCheckBox17.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox17.UseWaitCursor = True
        Me.VorgabeCheckBox17.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox17.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox17.VorgabeKey = "Artikel_Eigene_HKZ_Einbeziehen"
        Me.VorgabeCheckBox17.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox17.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnSuchWortNeu)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox7)
        Me.GroupBox5.Controls.Add(Me.VorgabeCheckBox8)
        Me.GroupBox5.Location = New System.Drawing.Point(38, 167)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(453, 123)
        Me.GroupBox5.TabIndex = 54
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Suchen in ... "
        '
        'btnSuchWortNeu
        '
        Me.btnSuchWortNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuchWortNeu.Location = New System.Drawing.Point(191, 89)
        Me.btnSuchWortNeu.Name = "btnSuchWortNeu"
        Me.btnSuchWortNeu.Size = New System.Drawing.Size(256, 24)
        Me.btnSuchWortNeu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSuchWortNeu.EvrovanClickOnEnter = False
        Me.btnSuchWortNeu.EvrovanImageKey = ""
        Me.btnSuchWortNeu.TabIndex = 49
        Me.btnSuchWortNeu.Text = "Suchwortdatei neu aufbauen"
        Me.btnSuchWortNeu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSuchWortNeu.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(166, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 14)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Euro Artikelnummer"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 14)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Matchode"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(145, 19)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 30
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "Artikel_SuchenMitBestellNr"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(-6, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 14)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Kurztext 1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(283, 19)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 31
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "Artikel_SuchenMitArtikelNr"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(188, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 14)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Artikelnummer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(145, 39)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 32
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "Artikel_SuchenMitMatchcode"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(169, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 14)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Kurztext 2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(145, 59)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 33
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox4.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox4.VorgabeKey = "Artikel_SuchenMitKurz1"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(47, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 14)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Bestellnummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(283, 59)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 34
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox5.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox5.VorgabeKey = "Artikel_SuchenMitKurz2"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Kurztext 3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(145, 79)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 35
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox6.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox6.VorgabeKey = "Artikel_SuchenMitKurz3"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(-3, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 14)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Alternative Artikelnummer"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox7
        '
        Me.VorgabeCheckBox7.AutoSize = True
        Me.VorgabeCheckBox7.Location = New System.Drawing.Point(145, 99)
        Me.VorgabeCheckBox7.Name = "VorgabeCheckBox7"
        Me.VorgabeCheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox7.TabIndex = 36
        Me.VorgabeCheckBox7.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox7.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox7.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox7.VorgabeKey = "Artikel_SuchenMitAlternativNr"
        Me.VorgabeCheckBox7.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox7.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox8
        '
        Me.VorgabeCheckBox8.AutoSize = True
        Me.VorgabeCheckBox8.Location = New System.Drawing.Point(283, 39)
        Me.VorgabeCheckBox8.Name = "VorgabeCheckBox8"
        Me.VorgabeCheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox8.TabIndex = 37
        Me.VorgabeCheckBox8.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox8.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox8.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox8.VorgabeKey = "Artikel_SuchenMitEuroNr"
        Me.VorgabeCheckBox8.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox8.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.tbxWarteZeitBeiEingabe)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.BeiEingabeSuchen)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox18)
        Me.GroupBox1.Controls.Add(Me.cmbSortierung)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.MaxArtikelInBaum)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox9)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox11)
        Me.GroupBox1.Location = New System.Drawing.Point(38, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 155)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sucheinstellungen lokal"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(12, 149)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(180, 13)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "Wartezeit bei Textsuche"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.Visible = False
        '
        'tbxWarteZeitBeiEingabe
        '
        Me.tbxWarteZeitBeiEingabe.BackColor = System.Drawing.Color.Red
        Me.tbxWarteZeitBeiEingabe.Location = New System.Drawing.Point(198, 146)
        Me.tbxWarteZeitBeiEingabe.Name = "tbxWarteZeitBeiEingabe"
        Me.tbxWarteZeitBeiEingabe.Size = New System.Drawing.Size(100, 20)
        Me.tbxWarteZeitBeiEingabe.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxWarteZeitBeiEingabe.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.tbxWarteZeitBeiEingabe, "Legt die Zeit in Millisekunden fest die gewartet wird, bevor die Suche startet ")
        Me.tbxWarteZeitBeiEingabe.Visible = False
        Me.tbxWarteZeitBeiEingabe.VorgabeDefaultValue = "1000"
        Me.tbxWarteZeitBeiEingabe.VorgabeInfoText = Nothing
        Me.tbxWarteZeitBeiEingabe.VorgabeKey = "EingabeWarteZeitFürSuche"
        Me.tbxWarteZeitBeiEingabe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.tbxWarteZeitBeiEingabe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 127)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(186, 13)
        Me.Label30.TabIndex = 61
        Me.Label30.Tag = ""
        Me.Label30.Text = "Direkt bei Eingabe suchen"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BeiEingabeSuchen
        '
        Me.BeiEingabeSuchen.AutoSize = True
        Me.BeiEingabeSuchen.Location = New System.Drawing.Point(198, 126)
        Me.BeiEingabeSuchen.Name = "BeiEingabeSuchen"
        Me.BeiEingabeSuchen.Size = New System.Drawing.Size(15, 14)
        Me.BeiEingabeSuchen.TabIndex = 60
        Me.BeiEingabeSuchen.Tag = "Direkt bei Eingabe suchen"
        Me.BeiEingabeSuchen.UseVisualStyleBackColor = True
        Me.BeiEingabeSuchen.VorgabeDefaultValue = "0"
        Me.BeiEingabeSuchen.VorgabeInfoText = Nothing
        Me.BeiEingabeSuchen.VorgabeKey = "Artikel_Suche_DatenGleichAnzeigen"
        Me.BeiEingabeSuchen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.BeiEingabeSuchen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox18
        '
        Me.VorgabeCheckBox18.AutoSize = True
        Me.VorgabeCheckBox18.Location = New System.Drawing.Point(198, 66)
        Me.VorgabeCheckBox18.Name = "VorgabeCheckBox18"
        Me.VorgabeCheckBox18.Size = New System.Drawing.Size(78, 17)
        Me.VorgabeCheckBox18.TabIndex = 57
        Me.VorgabeCheckBox18.Text = "absteigend"
        Me.VorgabeCheckBox18.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox18.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox18.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox18.VorgabeKey = "Artikel_Finder_Sortierung_DESC"
        Me.VorgabeCheckBox18.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox18.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'cmbSortierung
        '
        Me.cmbSortierung.FormattingEnabled = True
        Me.cmbSortierung.Location = New System.Drawing.Point(198, 39)
        Me.cmbSortierung.Name = "cmbSortierung"
        Me.cmbSortierung.Size = New System.Drawing.Size(100, 21)
        Me.cmbSortierung.TabIndex = 56
        Me.cmbSortierung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbSortierung.VorgabeDefaultValue = "2"
        Me.cmbSortierung.VorgabeInfoText = "Bitte wählen Sie die gewünschte Sortierung bei der Artikelsuche"
        Me.cmbSortierung.VorgabeKey = "Artikel_Finder_Sortierung"
        Me.cmbSortierung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.cmbSortierung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(3, 42)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(186, 13)
        Me.Label26.TabIndex = 55
        Me.Label26.Text = "Sortierung Suche"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "maximal Artikel im Suchbaum"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaxArtikelInBaum
        '
        Me.MaxArtikelInBaum.Location = New System.Drawing.Point(198, 13)
        Me.MaxArtikelInBaum.Name = "MaxArtikelInBaum"
        Me.MaxArtikelInBaum.Size = New System.Drawing.Size(100, 20)
        Me.MaxArtikelInBaum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.MaxArtikelInBaum.TabIndex = 28
        Me.MaxArtikelInBaum.VorgabeDefaultValue = "50"
        Me.MaxArtikelInBaum.VorgabeInfoText = Nothing
        Me.MaxArtikelInBaum.VorgabeKey = "Artikel_MaxInSuchListe"
        Me.MaxArtikelInBaum.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.MaxArtikelInBaum.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(186, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Suchfenster öffnen wenn > 1 Treffer"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(180, 14)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "nur eigene Makros anzeigen"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox9
        '
        Me.VorgabeCheckBox9.AutoSize = True
        Me.VorgabeCheckBox9.Location = New System.Drawing.Point(198, 86)
        Me.VorgabeCheckBox9.Name = "VorgabeCheckBox9"
        Me.VorgabeCheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox9.TabIndex = 38
        Me.VorgabeCheckBox9.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox9.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox9.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox9.VorgabeKey = "Artikel_SuchenNurEigeneMakros"
        Me.VorgabeCheckBox9.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox9.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox11
        '
        Me.VorgabeCheckBox11.AutoSize = True
        Me.VorgabeCheckBox11.Location = New System.Drawing.Point(198, 106)
        Me.VorgabeCheckBox11.Name = "VorgabeCheckBox11"
        Me.VorgabeCheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox11.TabIndex = 40
        Me.VorgabeCheckBox11.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox11.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox11.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox11.VorgabeKey = "ArtikelSuchenFensterAuf"
        Me.VorgabeCheckBox11.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox11.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.VorgabeRadGroup1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(523, 429)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Artikelaufruf (lokal)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Controls.Add(Me.Label17)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label16)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label15)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton3)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton2)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton1)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(86, 6)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(259, 88)
        Me.VorgabeRadGroup1.TabIndex = 0
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Text = "Nummer ..."
        Me.VorgabeRadGroup1.VorgabeDefaultValue = "2"
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = "Artikel_Aufruf"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(180, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "automatisch nächste suchen"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(177, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Anfang muß übereinstimmen"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(174, 19)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "vollständig eingeben"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(192, 62)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton3.TabIndex = 2
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(192, 43)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton2.TabIndex = 1
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(192, 24)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton1.TabIndex = 0
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.grpLangtext)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(523, 429)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Optionen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmbKalkulationsTyp)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.tbxKalkFaktorWarengrp)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.VorgabeCheckBox20)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.InPapierkorb)
        Me.GroupBox8.Controls.Add(Me.VorgabeCheckBox10)
        Me.GroupBox8.Location = New System.Drawing.Point(44, 161)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(419, 147)
        Me.GroupBox8.TabIndex = 89
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Global"
        '
        'cmbKalkulationsTyp
        '
        Me.cmbKalkulationsTyp.FormattingEnabled = True
        Me.cmbKalkulationsTyp.Location = New System.Drawing.Point(247, 117)
        Me.cmbKalkulationsTyp.Name = "cmbKalkulationsTyp"
        Me.cmbKalkulationsTyp.Size = New System.Drawing.Size(155, 21)
        Me.cmbKalkulationsTyp.TabIndex = 57
        Me.cmbKalkulationsTyp.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbKalkulationsTyp.VorgabeDefaultValue = "0"
        Me.cmbKalkulationsTyp.VorgabeInfoText = "Bitte wählen Sie die gewünschte Kalkulationsart"
        Me.cmbKalkulationsTyp.VorgabeKey = "Artikel_VKFaktor_Warengruppen_Typ"
        Me.cmbKalkulationsTyp.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.cmbKalkulationsTyp.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(75, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(167, 13)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "Kalkulationsart"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbxKalkFaktorWarengrp
        '
        Me.tbxKalkFaktorWarengrp.Location = New System.Drawing.Point(247, 88)
        Me.tbxKalkFaktorWarengrp.Name = "tbxKalkFaktorWarengrp"
        Me.tbxKalkFaktorWarengrp.Size = New System.Drawing.Size(73, 20)
        Me.tbxKalkFaktorWarengrp.EvrovanDataBoundAutoReplaceBlanks = False
        Me.tbxKalkFaktorWarengrp.TabIndex = 19
        Me.tbxKalkFaktorWarengrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.tbxKalkFaktorWarengrp, "Tragen Sie hier den Faktor ein, der zur VK Berechnung herangezogen wird, wenn kein" & _
                " individueller Kunden-Faktor hinterlegt wurde")
        Me.tbxKalkFaktorWarengrp.VorgabeDefaultValue = "0"
        Me.tbxKalkFaktorWarengrp.VorgabeInfoText = Nothing
        Me.tbxKalkFaktorWarengrp.VorgabeKey = "Artikel_VKFaktor_Warengruppen"
        Me.tbxKalkFaktorWarengrp.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.tbxKalkFaktorWarengrp.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(7, 88)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(235, 17)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Kalkulationsfaktor für VK nach Warengruppen"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox20
        '
        Me.VorgabeCheckBox20.Location = New System.Drawing.Point(5, 63)
        Me.VorgabeCheckBox20.Name = "VorgabeCheckBox20"
        Me.VorgabeCheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox20.Size = New System.Drawing.Size(257, 19)
        Me.VorgabeCheckBox20.TabIndex = 36
        Me.VorgabeCheckBox20.Text = "EK-Änderungen von Hauptartikel übernehmen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox20, "Diese Option hat nur Auswirkung, falls Sie mit referenzierten Artikeln arbeiten. ")
        Me.VorgabeCheckBox20.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox20.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox20.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox20.VorgabeKey = "Ref_EK_ÄnderungInHauptArtikelSchreiben"
        Me.VorgabeCheckBox20.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeCheckBox20.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(235, 19)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "Bei Händlerwechsel Suchfeld löschen"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InPapierkorb
        '
        Me.InPapierkorb.Location = New System.Drawing.Point(5, 38)
        Me.InPapierkorb.Name = "InPapierkorb"
        Me.InPapierkorb.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.InPapierkorb.Size = New System.Drawing.Size(257, 19)
        Me.InPapierkorb.TabIndex = 34
        Me.InPapierkorb.Text = "Artikel beim Löschen erst in Papierkorb"
        Me.ToolTip1.SetToolTip(Me.InPapierkorb, "Artikel werden beim Löschen nicht ""wirklich"" gelöscht")
        Me.InPapierkorb.UseVisualStyleBackColor = True
        Me.InPapierkorb.VorgabeDefaultValue = "False"
        Me.InPapierkorb.VorgabeInfoText = Nothing
        Me.InPapierkorb.VorgabeKey = "ArtikelInPapierkorb"
        Me.InPapierkorb.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.InPapierkorb.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox10
        '
        Me.VorgabeCheckBox10.AutoSize = True
        Me.VorgabeCheckBox10.Location = New System.Drawing.Point(248, 18)
        Me.VorgabeCheckBox10.Name = "VorgabeCheckBox10"
        Me.VorgabeCheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox10.TabIndex = 16
        Me.VorgabeCheckBox10.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox10.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox10.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox10.VorgabeKey = "Artikel_HaendlerWechselSuchFeldLeer"
        Me.VorgabeCheckBox10.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox10.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'grpLangtext
        '
        Me.grpLangtext.Controls.Add(Me.ComboBoxColor)
        Me.grpLangtext.Controls.Add(Me.ComboBoxSize)
        Me.grpLangtext.Controls.Add(Me.ComboBoxFont)
        Me.grpLangtext.Location = New System.Drawing.Point(44, 314)
        Me.grpLangtext.Name = "grpLangtext"
        Me.grpLangtext.Size = New System.Drawing.Size(419, 66)
        Me.grpLangtext.EvrovanScalingEnabled = True
        Me.grpLangtext.TabIndex = 88
        Me.grpLangtext.TabStop = False
        Me.grpLangtext.Text = "Schriftart / Größe  / Farbe für eigene Langtexte global"
        '
        'ComboBoxColor
        '
        Me.ComboBoxColor.FormattingEnabled = True
        Me.ComboBoxColor.Location = New System.Drawing.Point(248, 29)
        Me.ComboBoxColor.Name = "ComboBoxColor"
        Me.ComboBoxColor.Size = New System.Drawing.Size(154, 21)
        Me.ComboBoxColor.TabIndex = 90
        Me.ComboBoxColor.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.ComboBoxColor.VorgabeDefaultValue = "Black"
        Me.ComboBoxColor.VorgabeInfoText = "Bitte wählen Sie die gewünschte Farbe Ihres Langtextes"
        Me.ComboBoxColor.VorgabeKey = "Artikel_LangText_Farbe"
        Me.ComboBoxColor.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.ComboBoxColor.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'ComboBoxSize
        '
        Me.ComboBoxSize.FormattingEnabled = True
        Me.ComboBoxSize.Location = New System.Drawing.Point(190, 29)
        Me.ComboBoxSize.Name = "ComboBoxSize"
        Me.ComboBoxSize.Size = New System.Drawing.Size(52, 21)
        Me.ComboBoxSize.TabIndex = 89
        Me.ComboBoxSize.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.ComboBoxSize.VorgabeDefaultValue = "10"
        Me.ComboBoxSize.VorgabeInfoText = "Bitte wählen Sie die gewünschte Schriftgröße Ihres Langtexte"
        Me.ComboBoxSize.VorgabeKey = "Artikel_LangText_Grösse"
        Me.ComboBoxSize.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.ComboBoxSize.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.FormattingEnabled = True
        Me.ComboBoxFont.Location = New System.Drawing.Point(37, 29)
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.Size = New System.Drawing.Size(147, 21)
        Me.ComboBoxFont.TabIndex = 88
        Me.ComboBoxFont.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.ComboBoxFont.VorgabeDefaultValue = "Arial"
        Me.ComboBoxFont.VorgabeInfoText = "Bitte wählen Sie die gewünschte Schriftart Ihres Langtexte"
        Me.ComboBoxFont.VorgabeKey = "Artikel_LangText_Font"
        Me.ComboBoxFont.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.ComboBoxFont.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.chkInfoDesArtikelsAnzeigen)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox14)
        Me.GroupBox4.Controls.Add(Me.VorgabeTextBox2)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox13)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox16)
        Me.GroupBox4.Controls.Add(Me.VorgabeCheckBox15)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Location = New System.Drawing.Point(44, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(419, 149)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lokal"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(5, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(235, 19)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Info des Artikels anzeigen"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkInfoDesArtikelsAnzeigen
        '
        Me.chkInfoDesArtikelsAnzeigen.AutoSize = True
        Me.chkInfoDesArtikelsAnzeigen.Location = New System.Drawing.Point(247, 75)
        Me.chkInfoDesArtikelsAnzeigen.Name = "chkInfoDesArtikelsAnzeigen"
        Me.chkInfoDesArtikelsAnzeigen.Size = New System.Drawing.Size(15, 14)
        Me.chkInfoDesArtikelsAnzeigen.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.chkInfoDesArtikelsAnzeigen, "Zeigt die Artikelinfo beim Aufruf eines Artikels im jeweiligen Programmmodul an")
        Me.chkInfoDesArtikelsAnzeigen.UseVisualStyleBackColor = True
        Me.chkInfoDesArtikelsAnzeigen.VorgabeDefaultValue = "0"
        Me.chkInfoDesArtikelsAnzeigen.VorgabeInfoText = Nothing
        Me.chkInfoDesArtikelsAnzeigen.VorgabeKey = "ArtikelInfoBeiAufrufAnzeigen"
        Me.chkInfoDesArtikelsAnzeigen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.chkInfoDesArtikelsAnzeigen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox14
        '
        Me.VorgabeCheckBox14.AutoSize = True
        Me.VorgabeCheckBox14.Location = New System.Drawing.Point(247, 17)
        Me.VorgabeCheckBox14.Name = "VorgabeCheckBox14"
        Me.VorgabeCheckBox14.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox14.TabIndex = 7
        Me.VorgabeCheckBox14.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox14.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox14.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox14.VorgabeKey = "Artikel_UnterArtikelAnzeigen"
        Me.VorgabeCheckBox14.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox14.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.BackColor = System.Drawing.Color.DarkRed
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(248, 105)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(73, 20)
        Me.VorgabeTextBox2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox2.TabIndex = 15
        Me.VorgabeTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.VorgabeTextBox2.Visible = False
        Me.VorgabeTextBox2.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox2.VorgabeInfoText = Nothing
        Me.VorgabeTextBox2.VorgabeKey = "Artikel_Kupferpreis"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.DarkRed
        Me.Label20.Location = New System.Drawing.Point(268, 44)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 26)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Preisberechnung mit Kupferzuschlag"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Visible = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkRed
        Me.Label24.Location = New System.Drawing.Point(6, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(235, 17)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Kupferpreis akt. €/100 kg (Del-Notiz)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Visible = False
        '
        'VorgabeCheckBox13
        '
        Me.VorgabeCheckBox13.AutoSize = True
        Me.VorgabeCheckBox13.Location = New System.Drawing.Point(349, 47)
        Me.VorgabeCheckBox13.Name = "VorgabeCheckBox13"
        Me.VorgabeCheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox13.TabIndex = 5
        Me.VorgabeCheckBox13.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox13.Visible = False
        Me.VorgabeCheckBox13.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox13.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox13.VorgabeKey = "Artikel_MitKupferzuschlag"
        Me.VorgabeCheckBox13.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox13.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(5, 54)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(235, 19)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "Artikelreferenzen in Maske anzeigen"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(235, 20)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Unterartikel in Maske anzeigen und suchen"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox16
        '
        Me.VorgabeCheckBox16.AutoSize = True
        Me.VorgabeCheckBox16.Location = New System.Drawing.Point(247, 56)
        Me.VorgabeCheckBox16.Name = "VorgabeCheckBox16"
        Me.VorgabeCheckBox16.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox16.TabIndex = 11
        Me.VorgabeCheckBox16.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox16.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox16.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox16.VorgabeKey = "Artikel_RefArtikelAnzeigen"
        Me.VorgabeCheckBox16.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox16.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox15
        '
        Me.VorgabeCheckBox15.AutoSize = True
        Me.VorgabeCheckBox15.Location = New System.Drawing.Point(247, 37)
        Me.VorgabeCheckBox15.Name = "VorgabeCheckBox15"
        Me.VorgabeCheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox15.TabIndex = 9
        Me.VorgabeCheckBox15.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox15.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox15.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox15.VorgabeKey = "Artikel_PreisHistorieAnzeigen"
        Me.VorgabeCheckBox15.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox15.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(5, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(236, 20)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Preishistorie in Maske anzeigen"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.StandardHKZ)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Controls.Add(Me.AktuelleHKZ)
        Me.TabPage5.Controls.Add(Me.StandardHKZ_label)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(523, 429)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Händler (global)"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'StandardHKZ
        '
        Me.StandardHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.StandardHKZ.ArrowColor = System.Drawing.Color.Black
        Me.StandardHKZ.BindedControl = Nothing
        Me.StandardHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.StandardHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.StandardHKZ.ColumnNum = 1
        Me.StandardHKZ.ColumnWidth = "121"
        Me.StandardHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.StandardHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.StandardHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.StandardHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.StandardHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.StandardHKZ.DisplayMember = "Text"
        Me.StandardHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.StandardHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.StandardHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.StandardHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.StandardHKZ.DropDownWidth = 141
        Me.StandardHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.StandardHKZ.GridLineHorizontal = False
        Me.StandardHKZ.GridLineVertical = False
        Me.StandardHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.StandardHKZ.Location = New System.Drawing.Point(205, 137)
        Me.StandardHKZ.ManagingFastMouseMoving = True
        Me.StandardHKZ.ManagingFastMouseMovingInterval = 30
        Me.StandardHKZ.Name = "StandardHKZ"
        Me.StandardHKZ.SelectedItem = Nothing
        Me.StandardHKZ.SelectedValue = Nothing
        Me.StandardHKZ.Size = New System.Drawing.Size(178, 21)
        Me.StandardHKZ.TabIndex = 31
        Me.StandardHKZ.Visible = False
        Me.StandardHKZ.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.StandardHKZ.VorgabeDefaultValue = "0001"
        Me.StandardHKZ.VorgabeInfoText = Nothing
        Me.StandardHKZ.VorgabeKey = "SuchHaendler"
        Me.StandardHKZ.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.StandardHKZ.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Crimson
        Me.Label14.Location = New System.Drawing.Point(65, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 14)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Aktueller Händler"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MareonHändler)
        Me.GroupBox3.Controls.Add(Me.EigenerHaendler)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Location = New System.Drawing.Point(43, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(377, 78)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        '
        'MareonHändler
        '
        Me.MareonHändler.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.MareonHändler.ArrowColor = System.Drawing.Color.Black
        Me.MareonHändler.BindedControl = Nothing
        Me.MareonHändler.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.MareonHändler.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.MareonHändler.ColumnNum = 1
        Me.MareonHändler.ColumnWidth = "121"
        Me.MareonHändler.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.MareonHändler.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.MareonHändler.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.MareonHändler.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.MareonHändler.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.MareonHändler.DisplayMember = "Text"
        Me.MareonHändler.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.MareonHändler.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.MareonHändler.DropDownForeColor = System.Drawing.Color.Black
        Me.MareonHändler.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.MareonHändler.DropDownWidth = 141
        Me.MareonHändler.GridLineColor = System.Drawing.Color.LightGray
        Me.MareonHändler.GridLineHorizontal = False
        Me.MareonHändler.GridLineVertical = False
        Me.MareonHändler.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.MareonHändler.Location = New System.Drawing.Point(162, 46)
        Me.MareonHändler.ManagingFastMouseMoving = True
        Me.MareonHändler.ManagingFastMouseMovingInterval = 30
        Me.MareonHändler.Name = "MareonHändler"
        Me.MareonHändler.SelectedItem = Nothing
        Me.MareonHändler.SelectedValue = Nothing
        Me.MareonHändler.Size = New System.Drawing.Size(178, 21)
        Me.MareonHändler.TabIndex = 25
        Me.MareonHändler.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.MareonHändler.VorgabeDefaultValue = "0001"
        Me.MareonHändler.VorgabeInfoText = Nothing
        Me.MareonHändler.VorgabeKey = "Artikel_Mareon_HKZ"
        Me.MareonHändler.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.MareonHändler.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EigenerHaendler
        '
        Me.EigenerHaendler.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.EigenerHaendler.ArrowColor = System.Drawing.Color.Black
        Me.EigenerHaendler.BindedControl = Nothing
        Me.EigenerHaendler.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.EigenerHaendler.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.EigenerHaendler.ColumnNum = 1
        Me.EigenerHaendler.ColumnWidth = "121"
        Me.EigenerHaendler.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.EigenerHaendler.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.EigenerHaendler.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.EigenerHaendler.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.EigenerHaendler.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.EigenerHaendler.DisplayMember = "Text"
        Me.EigenerHaendler.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.EigenerHaendler.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.EigenerHaendler.DropDownForeColor = System.Drawing.Color.Black
        Me.EigenerHaendler.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.EigenerHaendler.DropDownWidth = 141
        Me.EigenerHaendler.GridLineColor = System.Drawing.Color.LightGray
        Me.EigenerHaendler.GridLineHorizontal = False
        Me.EigenerHaendler.GridLineVertical = False
        Me.EigenerHaendler.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.EigenerHaendler.Location = New System.Drawing.Point(162, 19)
        Me.EigenerHaendler.ManagingFastMouseMoving = True
        Me.EigenerHaendler.ManagingFastMouseMovingInterval = 30
        Me.EigenerHaendler.Name = "EigenerHaendler"
        Me.EigenerHaendler.SelectedItem = Nothing
        Me.EigenerHaendler.SelectedValue = Nothing
        Me.EigenerHaendler.Size = New System.Drawing.Size(178, 21)
        Me.EigenerHaendler.TabIndex = 24
        Me.EigenerHaendler.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInText
        Me.EigenerHaendler.VorgabeDefaultValue = "0001"
        Me.EigenerHaendler.VorgabeInfoText = Nothing
        Me.EigenerHaendler.VorgabeKey = "Artikel_Eigene_HKZ"
        Me.EigenerHaendler.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.EigenerHaendler.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(18, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(138, 16)
        Me.Label27.TabIndex = 22
        Me.Label27.Text = "Mareon Händler"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(28, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(128, 16)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "Eigener Händler"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AktuelleHKZ
        '
        Me.AktuelleHKZ.AutoSize = True
        Me.AktuelleHKZ.Location = New System.Drawing.Point(205, 114)
        Me.AktuelleHKZ.Name = "AktuelleHKZ"
        Me.AktuelleHKZ.Size = New System.Drawing.Size(15, 14)
        Me.AktuelleHKZ.TabIndex = 28
        Me.AktuelleHKZ.UseVisualStyleBackColor = True
        Me.AktuelleHKZ.Visible = False
        Me.AktuelleHKZ.VorgabeDefaultValue = "0"
        Me.AktuelleHKZ.VorgabeInfoText = Nothing
        Me.AktuelleHKZ.VorgabeKey = "AktuellerHaendler"
        Me.AktuelleHKZ.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.AktuelleHKZ.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'StandardHKZ_label
        '
        Me.StandardHKZ_label.BackColor = System.Drawing.Color.Crimson
        Me.StandardHKZ_label.Location = New System.Drawing.Point(55, 137)
        Me.StandardHKZ_label.Name = "StandardHKZ_label"
        Me.StandardHKZ_label.Size = New System.Drawing.Size(141, 18)
        Me.StandardHKZ_label.TabIndex = 29
        Me.StandardHKZ_label.Text = "Standard Händler"
        Me.StandardHKZ_label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StandardHKZ_label.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(523, 429)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Parameter"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(62, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(278, 194)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Suchparameter Beispiele"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(264, 123)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'Aktivierung
        '
        Me.Aktivierung.Controls.Add(Me.GroupBox10)
        Me.Aktivierung.Controls.Add(Me.GroupBox9)
        Me.Aktivierung.Controls.Add(Me.GroupBox6)
        Me.Aktivierung.Location = New System.Drawing.Point(4, 22)
        Me.Aktivierung.Name = "Aktivierung"
        Me.Aktivierung.Padding = New System.Windows.Forms.Padding(3)
        Me.Aktivierung.Size = New System.Drawing.Size(523, 429)
        Me.Aktivierung.TabIndex = 5
        Me.Aktivierung.Text = "Bilder / Langtext"
        Me.Aktivierung.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.VorgabeCheckBox24)
        Me.GroupBox10.Controls.Add(Me.VorgabeCheckBox23)
        Me.GroupBox10.Controls.Add(Me.VorgabeCheckBox22)
        Me.GroupBox10.Controls.Add(Me.VorgabeCheckBox21)
        Me.GroupBox10.Controls.Add(Me.VorgabeCheckBox19)
        Me.GroupBox10.Location = New System.Drawing.Point(37, 72)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(439, 166)
        Me.GroupBox10.TabIndex = 35
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Aufbau Langtext"
        '
        'VorgabeCheckBox24
        '
        Me.VorgabeCheckBox24.Location = New System.Drawing.Point(94, 131)
        Me.VorgabeCheckBox24.Name = "VorgabeCheckBox24"
        Me.VorgabeCheckBox24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox24.Size = New System.Drawing.Size(257, 19)
        Me.VorgabeCheckBox24.TabIndex = 40
        Me.VorgabeCheckBox24.Text = "Langtext um Gewicht ergänzen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox24, "Der Langtext wird um das Gewicht ergänzt")
        Me.VorgabeCheckBox24.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox24.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox24.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox24.VorgabeKey = "Artikel_LangTextMitGewicht"
        Me.VorgabeCheckBox24.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeCheckBox24.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox23
        '
        Me.VorgabeCheckBox23.Location = New System.Drawing.Point(94, 106)
        Me.VorgabeCheckBox23.Name = "VorgabeCheckBox23"
        Me.VorgabeCheckBox23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox23.Size = New System.Drawing.Size(257, 19)
        Me.VorgabeCheckBox23.TabIndex = 39
        Me.VorgabeCheckBox23.Text = "Langtext um präferenzieller Ursprung ergänzen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox23, "Der Langtext wird um den präferenzieller Ursprung ergänzen")
        Me.VorgabeCheckBox23.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox23.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox23.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox23.VorgabeKey = "Artikel_LangTextMitpräferenziellerUrsprung"
        Me.VorgabeCheckBox23.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeCheckBox23.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox22
        '
        Me.VorgabeCheckBox22.Location = New System.Drawing.Point(94, 81)
        Me.VorgabeCheckBox22.Name = "VorgabeCheckBox22"
        Me.VorgabeCheckBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox22.Size = New System.Drawing.Size(257, 19)
        Me.VorgabeCheckBox22.TabIndex = 38
        Me.VorgabeCheckBox22.Text = "Langtext um eCl@ss ergänzen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox22, "Der Langtext wird um eCl@ss ergänzt")
        Me.VorgabeCheckBox22.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox22.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox22.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox22.VorgabeKey = "Artikel_LangTextMiteClATss"
        Me.VorgabeCheckBox22.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeCheckBox22.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox21
        '
        Me.VorgabeCheckBox21.Location = New System.Drawing.Point(94, 56)
        Me.VorgabeCheckBox21.Name = "VorgabeCheckBox21"
        Me.VorgabeCheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox21.Size = New System.Drawing.Size(257, 19)
        Me.VorgabeCheckBox21.TabIndex = 37
        Me.VorgabeCheckBox21.Text = "Langtext um Ursprungsland ergänzen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox21, "Der Langtext wird um das Ursprungsland ergänzt")
        Me.VorgabeCheckBox21.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox21.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox21.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox21.VorgabeKey = "Artikel_LangTextMitUrsprungsland"
        Me.VorgabeCheckBox21.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeCheckBox21.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox19
        '
        Me.VorgabeCheckBox19.Location = New System.Drawing.Point(94, 31)
        Me.VorgabeCheckBox19.Name = "VorgabeCheckBox19"
        Me.VorgabeCheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.VorgabeCheckBox19.Size = New System.Drawing.Size(257, 19)
        Me.VorgabeCheckBox19.TabIndex = 36
        Me.VorgabeCheckBox19.Text = "Langtext um Zollnummer ergänzen"
        Me.ToolTip1.SetToolTip(Me.VorgabeCheckBox19, "Der Langtext wird um die Zollnummer ergänzt")
        Me.VorgabeCheckBox19.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox19.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox19.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox19.VorgabeKey = "Artikel_LangTextMitZollNummer"
        Me.VorgabeCheckBox19.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.VorgabeCheckBox19.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.PfadFuerBilder)
        Me.GroupBox9.Controls.Add(Me.Festplatte_Pfad_Suchen)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Location = New System.Drawing.Point(37, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(439, 50)
        Me.GroupBox9.TabIndex = 34
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Global"
        '
        'PfadFuerBilder
        '
        Me.PfadFuerBilder.Location = New System.Drawing.Point(134, 19)
        Me.PfadFuerBilder.Name = "PfadFuerBilder"
        Me.PfadFuerBilder.Size = New System.Drawing.Size(217, 20)
        Me.PfadFuerBilder.EvrovanDataBoundAutoReplaceBlanks = False
        Me.PfadFuerBilder.TabIndex = 33
        Me.PfadFuerBilder.VorgabeDefaultValue = "C:\"
        Me.PfadFuerBilder.VorgabeInfoText = Nothing
        Me.PfadFuerBilder.VorgabeKey = "Artikel_PfadFuerBilder"
        Me.PfadFuerBilder.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.PfadFuerBilder.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Festplatte_Pfad_Suchen
        '
        Me.Festplatte_Pfad_Suchen.Image = CType(resources.GetObject("Festplatte_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Festplatte_Pfad_Suchen.Location = New System.Drawing.Point(357, 15)
        Me.Festplatte_Pfad_Suchen.Name = "Festplatte_Pfad_Suchen"
        Me.Festplatte_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Festplatte_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Festplatte_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Festplatte_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Festplatte_Pfad_Suchen.TabIndex = 32
        Me.Festplatte_Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(19, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(109, 13)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Pfad für Bilder"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.ArtikelSucheAlt)
        Me.GroupBox6.Controls.Add(Me.ArtikelAlt)
        Me.GroupBox6.Location = New System.Drawing.Point(37, 402)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(439, 19)
        Me.GroupBox6.TabIndex = 33
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Lokal"
        Me.GroupBox6.Visible = False
        '
        'ArtikelSucheAlt
        '
        Me.ArtikelSucheAlt.Location = New System.Drawing.Point(12, 30)
        Me.ArtikelSucheAlt.Name = "ArtikelSucheAlt"
        Me.ArtikelSucheAlt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ArtikelSucheAlt.Size = New System.Drawing.Size(212, 17)
        Me.ArtikelSucheAlt.TabIndex = 32
        Me.ArtikelSucheAlt.Text = "Neue Artikelsuche verwenden"
        Me.ToolTip1.SetToolTip(Me.ArtikelSucheAlt, "Entfernen Sie den Haken um mit der neuen Artikelsuche zu arbeiten")
        Me.ArtikelSucheAlt.UseVisualStyleBackColor = True
        Me.ArtikelSucheAlt.Visible = False
        Me.ArtikelSucheAlt.VorgabeDefaultValue = "0"
        Me.ArtikelSucheAlt.VorgabeInfoText = Nothing
        Me.ArtikelSucheAlt.VorgabeKey = "Artikel_NeueArtikelSuche"
        Me.ArtikelSucheAlt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Software
        Me.ArtikelSucheAlt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'ArtikelAlt
        '
        Me.ArtikelAlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ArtikelAlt.Location = New System.Drawing.Point(199, 0)
        Me.ArtikelAlt.Name = "ArtikelAlt"
        Me.ArtikelAlt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ArtikelAlt.Size = New System.Drawing.Size(212, 17)
        Me.ArtikelAlt.TabIndex = 0
        Me.ArtikelAlt.Text = "Artikelbearbeitung über altes Modul"
        Me.ToolTip1.SetToolTip(Me.ArtikelAlt, "Entfernen Sie den Haken um mit der neuen Artikelmaske zu arbeiten")
        Me.ArtikelAlt.UseVisualStyleBackColor = False
        Me.ArtikelAlt.Visible = False
        Me.ArtikelAlt.VorgabeDefaultValue = "0"
        Me.ArtikelAlt.VorgabeInfoText = Nothing
        Me.ArtikelAlt.VorgabeKey = "ArtikelAltStarten"
        Me.ArtikelAlt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.ArtikelAlt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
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
        Me.VorgabeCheckBox12.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox12.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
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
        'VorgabeComboBox1
        '
        Me.VorgabeComboBox1.FormattingEnabled = True
        Me.VorgabeComboBox1.Location = New System.Drawing.Point(183, 51)
        Me.VorgabeComboBox1.Name = "VorgabeComboBox1"
        Me.VorgabeComboBox1.Size = New System.Drawing.Size(178, 21)
        Me.VorgabeComboBox1.TabIndex = 1
        Me.VorgabeComboBox1.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.VorgabeComboBox1.VorgabeDefaultValue = "0001"
        Me.VorgabeComboBox1.VorgabeInfoText = Nothing
        Me.VorgabeComboBox1.VorgabeKey = "SuchHaendler"
        Me.VorgabeComboBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeComboBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Artikel_Vorgaben_Suchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(534, 457)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Artikel_Vorgaben_Suchen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -10
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.VorgabeRadGroup1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grpLangtext.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Aktivierung.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox11 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox9 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox8 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox7 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox6 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox5 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox4 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox3 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox2 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox1 As VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MaxArtikelInBaum As VorgabeTextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VorgabeRadGroup1 As VorgabeRadGroup
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox13 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox12 As VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents VorgabeComboBox1 As VorgabeComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox15 As VorgabeCheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox14 As VorgabeCheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox16 As VorgabeCheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox2 As VorgabeTextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents MareonHändler As VorgabeMCComboBox
    Friend WithEvents EigenerHaendler As VorgabeMCComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox17 As VorgabeCheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents StandardHKZ_label As System.Windows.Forms.Label
    Friend WithEvents AktuelleHKZ As VorgabeCheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbSortierung As VorgabeComboBox
    Friend WithEvents VorgabeCheckBox18 As VorgabeCheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents BeiEingabeSuchen As VorgabeCheckBox
    Friend WithEvents Aktivierung As System.Windows.Forms.TabPage
    Friend WithEvents ArtikelAlt As VorgabeCheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents grpLangtext As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents ComboBoxFont As VorgabeComboBox
    Friend WithEvents ComboBoxColor As VorgabeComboBox
    Friend WithEvents ComboBoxSize As VorgabeComboBox
    Friend WithEvents StandardHKZ As VorgabeMCComboBox
    Friend WithEvents ArtikelSucheAlt As VorgabeCheckBox
    Friend WithEvents InPapierkorb As VorgabeCheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox10 As VorgabeCheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tbxWarteZeitBeiEingabe As VorgabeTextBox
    Friend WithEvents btnSuchWortNeu As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox20 As VorgabeCheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chkInfoDesArtikelsAnzeigen As VorgabeCheckBox
    Friend WithEvents tbxKalkFaktorWarengrp As VorgabeTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmbKalkulationsTyp As VorgabeComboBox
    Friend WithEvents Festplatte_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PfadFuerBilder As VorgabeTextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox24 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox23 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox22 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox21 As VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox19 As VorgabeCheckBox
End Class
