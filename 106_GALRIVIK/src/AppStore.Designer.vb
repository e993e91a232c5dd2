<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AppStore
    Inherits LightForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppStore))
        Me.pic_App = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_AppKaufen = New System.Windows.Forms.Button()
        Me.lbl_AppName = New System.Windows.Forms.Label()
        Me.bn_Modules = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.lbl_PreisJahr_Beschreibung = New System.Windows.Forms.Label()
        Me.lbl_Preis = New System.Windows.Forms.Label()
        Me.lbl_Aktionsrabatt_Beschreibung = New System.Windows.Forms.Label()
        Me.lbl_Aktionsrabatt = New System.Windows.Forms.Label()
        Me.txt_APPID = New System.Windows.Forms.TextBox()
        Me.linesSeperator = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmd_KaufAbschliessen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Firmenname = New System.Windows.Forms.TextBox()
        Me.txt_Vorname = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_MinVersion = New System.Windows.Forms.Label()
        Me.check_VersionOK = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_Nachname = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_Strasse = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_PLZ = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_Ort = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_Land = New System.Windows.Forms.TextBox()
        Me.cmd_KaufAbbrechen = New System.Windows.Forms.Button()
        Me.cmd_VorlageBearbeiten = New System.Windows.Forms.Button()
        Me.lbl_AB_Beschreibung = New System.Windows.Forms.Label()
        Me.txt_MODNAME = New System.Windows.Forms.TextBox()
        Me.tabControl_Buy = New System.Windows.Forms.TabControl()
        Me.tab_Daten = New System.Windows.Forms.TabPage()
        Me.cmd_weiter_Daten = New System.Windows.Forms.Button()
        Me.cmd_Abbrechen_daten = New System.Windows.Forms.Button()
        Me.tab_AB = New System.Windows.Forms.TabPage()
        Me.pic_AB_CreatePDF = New System.Windows.Forms.PictureBox()
        Me.pic_AB_Print = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmd_AB_CreatePDf = New System.Windows.Forms.Button()
        Me.cmd_AB_Print = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmd_weiter_AB = New System.Windows.Forms.Button()
        Me.cmd_Abbrechen_AB = New System.Windows.Forms.Button()
        Me.tab_Buy = New System.Windows.Forms.TabPage()
        Me.pic_Inform4BIT = New System.Windows.Forms.PictureBox()
        Me.pic_AGB = New System.Windows.Forms.PictureBox()
        Me.cmd_AGB = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmd_inform4BIT = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_Kurzbeschreibung = New System.Windows.Forms.Label()
        Me.lbl_Beschreibung = New System.Windows.Forms.Label()
        Me.cmd_getDemo = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        CType(Me.pic_App, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bn_Modules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.linesSeperator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControl_Buy.SuspendLayout()
        Me.tab_Daten.SuspendLayout()
        Me.tab_AB.SuspendLayout()
        CType(Me.pic_AB_CreatePDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_AB_Print, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Buy.SuspendLayout()
        CType(Me.pic_Inform4BIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_AGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_App
        '
        Me.pic_App.Location = New System.Drawing.Point(12, 69)
        Me.pic_App.Name = "pic_App"
        Me.pic_App.Size = New System.Drawing.Size(100, 100)
        Me.pic_App.TabIndex = 3
        Me.pic_App.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(0, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(671, 1)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Willkommen im GALRIVIK App Portal"
        '
        'cmd_AppKaufen
        '
        Me.cmd_AppKaufen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_AppKaufen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AppKaufen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_AppKaufen.Location = New System.Drawing.Point(453, 335)
        Me.cmd_AppKaufen.Name = "cmd_AppKaufen"
        Me.cmd_AppKaufen.Size = New System.Drawing.Size(202, 27)
        Me.cmd_AppKaufen.TabIndex = 0
        Me.cmd_AppKaufen.Text = "Diese App kaufen"
        Me.cmd_AppKaufen.UseVisualStyleBackColor = True
        '
        'lbl_AppName
        '
        Me.lbl_AppName.AutoSize = True
        Me.lbl_AppName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AppName.Location = New System.Drawing.Point(118, 69)
        Me.lbl_AppName.Name = "lbl_AppName"
        Me.lbl_AppName.Size = New System.Drawing.Size(106, 16)
        Me.lbl_AppName.TabIndex = 7
        Me.lbl_AppName.Text = "<<APPNAME>>"
        '
        'bn_Modules
        '
        Me.bn_Modules.AddNewItem = Nothing
        Me.bn_Modules.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bn_Modules.AutoSize = False
        Me.bn_Modules.BackColor = System.Drawing.Color.Transparent
        Me.bn_Modules.CountItem = Nothing
        Me.bn_Modules.DeleteItem = Nothing
        Me.bn_Modules.Dock = System.Windows.Forms.DockStyle.None
        Me.bn_Modules.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bn_Modules.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bn_Modules.Location = New System.Drawing.Point(2, 29)
        Me.bn_Modules.MoveFirstItem = Nothing
        Me.bn_Modules.MoveLastItem = Nothing
        Me.bn_Modules.MoveNextItem = Nothing
        Me.bn_Modules.MovePreviousItem = Nothing
        Me.bn_Modules.Name = "bn_Modules"
        Me.bn_Modules.PositionItem = Nothing
        Me.bn_Modules.Size = New System.Drawing.Size(709, 28)
        Me.bn_Modules.TabIndex = 8
        Me.bn_Modules.Text = "BindingNavigator1"
        '
        'lbl_PreisJahr_Beschreibung
        '
        Me.lbl_PreisJahr_Beschreibung.AutoSize = True
        Me.lbl_PreisJahr_Beschreibung.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PreisJahr_Beschreibung.Location = New System.Drawing.Point(9, 284)
        Me.lbl_PreisJahr_Beschreibung.Name = "lbl_PreisJahr_Beschreibung"
        Me.lbl_PreisJahr_Beschreibung.Size = New System.Drawing.Size(160, 16)
        Me.lbl_PreisJahr_Beschreibung.TabIndex = 10
        Me.lbl_PreisJahr_Beschreibung.Text = "Preis für alle Plätze:...."
        '
        'lbl_Preis
        '
        Me.lbl_Preis.AutoSize = True
        Me.lbl_Preis.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Preis.Location = New System.Drawing.Point(155, 284)
        Me.lbl_Preis.Name = "lbl_Preis"
        Me.lbl_Preis.Size = New System.Drawing.Size(50, 16)
        Me.lbl_Preis.TabIndex = 10
        Me.lbl_Preis.Text = "Label2"
        '
        'lbl_Aktionsrabatt_Beschreibung
        '
        Me.lbl_Aktionsrabatt_Beschreibung.AutoSize = True
        Me.lbl_Aktionsrabatt_Beschreibung.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Aktionsrabatt_Beschreibung.Location = New System.Drawing.Point(9, 309)
        Me.lbl_Aktionsrabatt_Beschreibung.Name = "lbl_Aktionsrabatt_Beschreibung"
        Me.lbl_Aktionsrabatt_Beschreibung.Size = New System.Drawing.Size(168, 16)
        Me.lbl_Aktionsrabatt_Beschreibung.TabIndex = 10
        Me.lbl_Aktionsrabatt_Beschreibung.Text = "Aktionsrabatt:............."
        '
        'lbl_Aktionsrabatt
        '
        Me.lbl_Aktionsrabatt.AutoSize = True
        Me.lbl_Aktionsrabatt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Aktionsrabatt.Location = New System.Drawing.Point(155, 309)
        Me.lbl_Aktionsrabatt.Name = "lbl_Aktionsrabatt"
        Me.lbl_Aktionsrabatt.Size = New System.Drawing.Size(50, 16)
        Me.lbl_Aktionsrabatt.TabIndex = 10
        Me.lbl_Aktionsrabatt.Text = "Label2"
        '
        'txt_APPID
        '
        Me.txt_APPID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_APPID.BackColor = System.Drawing.Color.LightCoral
        Me.txt_APPID.Location = New System.Drawing.Point(555, 71)
        Me.txt_APPID.Name = "txt_APPID"
        Me.txt_APPID.Size = New System.Drawing.Size(100, 20)
        Me.txt_APPID.TabIndex = 11
        Me.txt_APPID.Visible = False
        '
        'linesSeperator
        '
        Me.linesSeperator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linesSeperator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.linesSeperator.Location = New System.Drawing.Point(-2, 367)
        Me.linesSeperator.Name = "linesSeperator"
        Me.linesSeperator.Size = New System.Drawing.Size(671, 1)
        Me.linesSeperator.TabIndex = 12
        Me.linesSeperator.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "1. Rechnungsadresse eintragen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Firmenname......"
        '
        'cmd_KaufAbschliessen
        '
        Me.cmd_KaufAbschliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_KaufAbschliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_KaufAbschliessen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_KaufAbschliessen.Location = New System.Drawing.Point(448, 165)
        Me.cmd_KaufAbschliessen.Name = "cmd_KaufAbschliessen"
        Me.cmd_KaufAbschliessen.Size = New System.Drawing.Size(202, 27)
        Me.cmd_KaufAbschliessen.TabIndex = 9
        Me.cmd_KaufAbschliessen.Text = "Kauf abschließen"
        Me.cmd_KaufAbschliessen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Vorname............."
        '
        'txt_Firmenname
        '
        Me.txt_Firmenname.Location = New System.Drawing.Point(118, 43)
        Me.txt_Firmenname.Name = "txt_Firmenname"
        Me.txt_Firmenname.Size = New System.Drawing.Size(250, 23)
        Me.txt_Firmenname.TabIndex = 0
        '
        'txt_Vorname
        '
        Me.txt_Vorname.Location = New System.Drawing.Point(118, 69)
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.Size = New System.Drawing.Size(250, 23)
        Me.txt_Vorname.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 334)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(169, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "erforderliche Version:...."
        '
        'lbl_MinVersion
        '
        Me.lbl_MinVersion.AutoSize = True
        Me.lbl_MinVersion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MinVersion.Location = New System.Drawing.Point(155, 334)
        Me.lbl_MinVersion.Name = "lbl_MinVersion"
        Me.lbl_MinVersion.Size = New System.Drawing.Size(50, 16)
        Me.lbl_MinVersion.TabIndex = 10
        Me.lbl_MinVersion.Text = "Label2"
        '
        'check_VersionOK
        '
        Me.check_VersionOK.AutoSize = True
        Me.check_VersionOK.BackColor = System.Drawing.Color.LightCoral
        Me.check_VersionOK.Location = New System.Drawing.Point(211, 335)
        Me.check_VersionOK.Name = "check_VersionOK"
        Me.check_VersionOK.Size = New System.Drawing.Size(79, 17)
        Me.check_VersionOK.TabIndex = 15
        Me.check_VersionOK.Text = "Version OK"
        Me.check_VersionOK.UseVisualStyleBackColor = False
        Me.check_VersionOK.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Nachname..........."
        '
        'txt_Nachname
        '
        Me.txt_Nachname.Location = New System.Drawing.Point(118, 95)
        Me.txt_Nachname.Name = "txt_Nachname"
        Me.txt_Nachname.Size = New System.Drawing.Size(250, 23)
        Me.txt_Nachname.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Strasse/Hausnr..........."
        '
        'txt_Strasse
        '
        Me.txt_Strasse.Location = New System.Drawing.Point(118, 120)
        Me.txt_Strasse.Name = "txt_Strasse"
        Me.txt_Strasse.Size = New System.Drawing.Size(250, 23)
        Me.txt_Strasse.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "PLZ..................."
        '
        'txt_PLZ
        '
        Me.txt_PLZ.Location = New System.Drawing.Point(118, 146)
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(58, 23)
        Me.txt_PLZ.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(187, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Ort....."
        '
        'txt_Ort
        '
        Me.txt_Ort.Location = New System.Drawing.Point(228, 146)
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(140, 23)
        Me.txt_Ort.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 173)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Land.................."
        '
        'txt_Land
        '
        Me.txt_Land.Location = New System.Drawing.Point(118, 172)
        Me.txt_Land.Name = "txt_Land"
        Me.txt_Land.Size = New System.Drawing.Size(250, 23)
        Me.txt_Land.TabIndex = 6
        '
        'cmd_KaufAbbrechen
        '
        Me.cmd_KaufAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_KaufAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_KaufAbbrechen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_KaufAbbrechen.Location = New System.Drawing.Point(448, 132)
        Me.cmd_KaufAbbrechen.Name = "cmd_KaufAbbrechen"
        Me.cmd_KaufAbbrechen.Size = New System.Drawing.Size(202, 27)
        Me.cmd_KaufAbbrechen.TabIndex = 8
        Me.cmd_KaufAbbrechen.Text = "Kauf abbrechen"
        Me.cmd_KaufAbbrechen.UseVisualStyleBackColor = True
        '
        'cmd_VorlageBearbeiten
        '
        Me.cmd_VorlageBearbeiten.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_VorlageBearbeiten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_VorlageBearbeiten.Location = New System.Drawing.Point(448, 99)
        Me.cmd_VorlageBearbeiten.Name = "cmd_VorlageBearbeiten"
        Me.cmd_VorlageBearbeiten.Size = New System.Drawing.Size(202, 27)
        Me.cmd_VorlageBearbeiten.TabIndex = 16
        Me.cmd_VorlageBearbeiten.Text = "Vorlage bearbeiten"
        Me.cmd_VorlageBearbeiten.UseVisualStyleBackColor = False
        Me.cmd_VorlageBearbeiten.Visible = False
        '
        'lbl_AB_Beschreibung
        '
        Me.lbl_AB_Beschreibung.AutoSize = True
        Me.lbl_AB_Beschreibung.BackColor = System.Drawing.Color.LightCoral
        Me.lbl_AB_Beschreibung.Location = New System.Drawing.Point(311, 316)
        Me.lbl_AB_Beschreibung.Name = "lbl_AB_Beschreibung"
        Me.lbl_AB_Beschreibung.Size = New System.Drawing.Size(136, 13)
        Me.lbl_AB_Beschreibung.TabIndex = 17
        Me.lbl_AB_Beschreibung.Text = "<<AB_BESCHREIBUNG>>"
        Me.lbl_AB_Beschreibung.Visible = False
        '
        'txt_MODNAME
        '
        Me.txt_MODNAME.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_MODNAME.BackColor = System.Drawing.Color.LightCoral
        Me.txt_MODNAME.Location = New System.Drawing.Point(449, 71)
        Me.txt_MODNAME.Name = "txt_MODNAME"
        Me.txt_MODNAME.Size = New System.Drawing.Size(100, 20)
        Me.txt_MODNAME.TabIndex = 11
        Me.txt_MODNAME.Visible = False
        '
        'tabControl_Buy
        '
        Me.tabControl_Buy.Controls.Add(Me.tab_Daten)
        Me.tabControl_Buy.Controls.Add(Me.tab_AB)
        Me.tabControl_Buy.Controls.Add(Me.tab_Buy)
        Me.tabControl_Buy.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabControl_Buy.Location = New System.Drawing.Point(3, 372)
        Me.tabControl_Buy.Name = "tabControl_Buy"
        Me.tabControl_Buy.SelectedIndex = 0
        Me.tabControl_Buy.Size = New System.Drawing.Size(661, 231)
        Me.tabControl_Buy.TabIndex = 18
        '
        'tab_Daten
        '
        Me.tab_Daten.Controls.Add(Me.txt_Firmenname)
        Me.tab_Daten.Controls.Add(Me.txt_Ort)
        Me.tab_Daten.Controls.Add(Me.txt_PLZ)
        Me.tab_Daten.Controls.Add(Me.txt_Vorname)
        Me.tab_Daten.Controls.Add(Me.txt_Strasse)
        Me.tab_Daten.Controls.Add(Me.txt_Nachname)
        Me.tab_Daten.Controls.Add(Me.txt_Land)
        Me.tab_Daten.Controls.Add(Me.cmd_weiter_Daten)
        Me.tab_Daten.Controls.Add(Me.Label2)
        Me.tab_Daten.Controls.Add(Me.cmd_Abbrechen_daten)
        Me.tab_Daten.Controls.Add(Me.Label3)
        Me.tab_Daten.Controls.Add(Me.Label4)
        Me.tab_Daten.Controls.Add(Me.Label6)
        Me.tab_Daten.Controls.Add(Me.Label9)
        Me.tab_Daten.Controls.Add(Me.Label10)
        Me.tab_Daten.Controls.Add(Me.Label7)
        Me.tab_Daten.Controls.Add(Me.Label8)
        Me.tab_Daten.Location = New System.Drawing.Point(4, 25)
        Me.tab_Daten.Name = "tab_Daten"
        Me.tab_Daten.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Daten.Size = New System.Drawing.Size(653, 202)
        Me.tab_Daten.TabIndex = 0
        Me.tab_Daten.Text = "Daten eintragen"
        Me.tab_Daten.UseVisualStyleBackColor = True
        '
        'cmd_weiter_Daten
        '
        Me.cmd_weiter_Daten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_weiter_Daten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_weiter_Daten.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_weiter_Daten.Location = New System.Drawing.Point(448, 165)
        Me.cmd_weiter_Daten.Name = "cmd_weiter_Daten"
        Me.cmd_weiter_Daten.Size = New System.Drawing.Size(202, 27)
        Me.cmd_weiter_Daten.TabIndex = 14
        Me.cmd_weiter_Daten.Text = "Weiter"
        Me.cmd_weiter_Daten.UseVisualStyleBackColor = True
        '
        'cmd_Abbrechen_daten
        '
        Me.cmd_Abbrechen_daten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Abbrechen_daten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Abbrechen_daten.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Abbrechen_daten.Location = New System.Drawing.Point(448, 132)
        Me.cmd_Abbrechen_daten.Name = "cmd_Abbrechen_daten"
        Me.cmd_Abbrechen_daten.Size = New System.Drawing.Size(202, 27)
        Me.cmd_Abbrechen_daten.TabIndex = 8
        Me.cmd_Abbrechen_daten.Text = "Kauf abbrechen"
        Me.cmd_Abbrechen_daten.UseVisualStyleBackColor = True
        '
        'tab_AB
        '
        Me.tab_AB.Controls.Add(Me.pic_AB_CreatePDF)
        Me.tab_AB.Controls.Add(Me.pic_AB_Print)
        Me.tab_AB.Controls.Add(Me.Label13)
        Me.tab_AB.Controls.Add(Me.Label12)
        Me.tab_AB.Controls.Add(Me.cmd_AB_CreatePDf)
        Me.tab_AB.Controls.Add(Me.cmd_AB_Print)
        Me.tab_AB.Controls.Add(Me.Label11)
        Me.tab_AB.Controls.Add(Me.cmd_weiter_AB)
        Me.tab_AB.Controls.Add(Me.cmd_VorlageBearbeiten)
        Me.tab_AB.Controls.Add(Me.cmd_Abbrechen_AB)
        Me.tab_AB.Location = New System.Drawing.Point(4, 25)
        Me.tab_AB.Name = "tab_AB"
        Me.tab_AB.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_AB.Size = New System.Drawing.Size(653, 202)
        Me.tab_AB.TabIndex = 1
        Me.tab_AB.Text = "Auftragsbestätigung Drucken"
        Me.tab_AB.UseVisualStyleBackColor = True
        '
        'pic_AB_CreatePDF
        '
        Me.pic_AB_CreatePDF.Image = My.Resources.Resources.check
        Me.pic_AB_CreatePDF.Location = New System.Drawing.Point(317, 140)
        Me.pic_AB_CreatePDF.Name = "pic_AB_CreatePDF"
        Me.pic_AB_CreatePDF.Size = New System.Drawing.Size(21, 19)
        Me.pic_AB_CreatePDF.TabIndex = 25
        Me.pic_AB_CreatePDF.TabStop = False
        '
        'pic_AB_Print
        '
        Me.pic_AB_Print.Image = My.Resources.Resources.check
        Me.pic_AB_Print.Location = New System.Drawing.Point(317, 55)
        Me.pic_AB_Print.Name = "pic_AB_Print"
        Me.pic_AB_Print.Size = New System.Drawing.Size(21, 19)
        Me.pic_AB_Print.TabIndex = 24
        Me.pic_AB_Print.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(137, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 16)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "ODER"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(379, 16)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "PDF Datei erzeugen und an support@nordsoft.example versenden."
        '
        'cmd_AB_CreatePDf
        '
        Me.cmd_AB_CreatePDf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_AB_CreatePDf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AB_CreatePDf.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_AB_CreatePDf.Location = New System.Drawing.Point(18, 132)
        Me.cmd_AB_CreatePDf.Name = "cmd_AB_CreatePDf"
        Me.cmd_AB_CreatePDf.Size = New System.Drawing.Size(293, 27)
        Me.cmd_AB_CreatePDf.TabIndex = 20
        Me.cmd_AB_CreatePDf.Text = "Auftragsbestätigung versenden"
        Me.cmd_AB_CreatePDf.UseVisualStyleBackColor = True
        '
        'cmd_AB_Print
        '
        Me.cmd_AB_Print.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_AB_Print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AB_Print.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_AB_Print.Location = New System.Drawing.Point(18, 47)
        Me.cmd_AB_Print.Name = "cmd_AB_Print"
        Me.cmd_AB_Print.Size = New System.Drawing.Size(293, 27)
        Me.cmd_AB_Print.TabIndex = 19
        Me.cmd_AB_Print.Text = "Auftragsbestätigung drucken"
        Me.cmd_AB_Print.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(576, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "2. Auftragsbestätigung ausdrucken und Fax versenden (Fax-Nr. Nordsoft: 01234/567891)"
        '
        'cmd_weiter_AB
        '
        Me.cmd_weiter_AB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_weiter_AB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_weiter_AB.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_weiter_AB.Location = New System.Drawing.Point(448, 165)
        Me.cmd_weiter_AB.Name = "cmd_weiter_AB"
        Me.cmd_weiter_AB.Size = New System.Drawing.Size(202, 27)
        Me.cmd_weiter_AB.TabIndex = 17
        Me.cmd_weiter_AB.Text = "weiter"
        Me.cmd_weiter_AB.UseVisualStyleBackColor = True
        '
        'cmd_Abbrechen_AB
        '
        Me.cmd_Abbrechen_AB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Abbrechen_AB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Abbrechen_AB.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Abbrechen_AB.Location = New System.Drawing.Point(448, 132)
        Me.cmd_Abbrechen_AB.Name = "cmd_Abbrechen_AB"
        Me.cmd_Abbrechen_AB.Size = New System.Drawing.Size(202, 27)
        Me.cmd_Abbrechen_AB.TabIndex = 8
        Me.cmd_Abbrechen_AB.Text = "Kauf abbrechen"
        Me.cmd_Abbrechen_AB.UseVisualStyleBackColor = True
        '
        'tab_Buy
        '
        Me.tab_Buy.Controls.Add(Me.pic_Inform4BIT)
        Me.tab_Buy.Controls.Add(Me.pic_AGB)
        Me.tab_Buy.Controls.Add(Me.cmd_AGB)
        Me.tab_Buy.Controls.Add(Me.Label15)
        Me.tab_Buy.Controls.Add(Me.cmd_inform4BIT)
        Me.tab_Buy.Controls.Add(Me.Label14)
        Me.tab_Buy.Controls.Add(Me.cmd_KaufAbschliessen)
        Me.tab_Buy.Controls.Add(Me.cmd_KaufAbbrechen)
        Me.tab_Buy.Location = New System.Drawing.Point(4, 25)
        Me.tab_Buy.Name = "tab_Buy"
        Me.tab_Buy.Size = New System.Drawing.Size(653, 202)
        Me.tab_Buy.TabIndex = 2
        Me.tab_Buy.Text = "Kauf abschließen"
        Me.tab_Buy.UseVisualStyleBackColor = True
        '
        'pic_Inform4BIT
        '
        Me.pic_Inform4BIT.Image = My.Resources.Resources.check
        Me.pic_Inform4BIT.Location = New System.Drawing.Point(317, 126)
        Me.pic_Inform4BIT.Name = "pic_Inform4BIT"
        Me.pic_Inform4BIT.Size = New System.Drawing.Size(21, 19)
        Me.pic_Inform4BIT.TabIndex = 26
        Me.pic_Inform4BIT.TabStop = False
        '
        'pic_AGB
        '
        Me.pic_AGB.Image = My.Resources.Resources.check
        Me.pic_AGB.Location = New System.Drawing.Point(317, 55)
        Me.pic_AGB.Name = "pic_AGB"
        Me.pic_AGB.Size = New System.Drawing.Size(21, 19)
        Me.pic_AGB.TabIndex = 25
        Me.pic_AGB.TabStop = False
        '
        'cmd_AGB
        '
        Me.cmd_AGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_AGB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AGB.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_AGB.Location = New System.Drawing.Point(18, 47)
        Me.cmd_AGB.Name = "cmd_AGB"
        Me.cmd_AGB.Size = New System.Drawing.Size(293, 27)
        Me.cmd_AGB.TabIndex = 22
        Me.cmd_AGB.Text = "AGB anzeigen"
        Me.cmd_AGB.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(238, 16)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "4. AGB durchlesen und akzeptieren"
        '
        'cmd_inform4BIT
        '
        Me.cmd_inform4BIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_inform4BIT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_inform4BIT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_inform4BIT.Location = New System.Drawing.Point(18, 118)
        Me.cmd_inform4BIT.Name = "cmd_inform4BIT"
        Me.cmd_inform4BIT.Size = New System.Drawing.Size(293, 27)
        Me.cmd_inform4BIT.TabIndex = 20
        Me.cmd_inform4BIT.Text = "Nordsoft digital über den Kauf informieren"
        Me.cmd_inform4BIT.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(137, 16)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "3. Kauf abschließen"
        '
        'lbl_Kurzbeschreibung
        '
        Me.lbl_Kurzbeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Kurzbeschreibung.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kurzbeschreibung.Location = New System.Drawing.Point(118, 97)
        Me.lbl_Kurzbeschreibung.Name = "lbl_Kurzbeschreibung"
        Me.lbl_Kurzbeschreibung.Size = New System.Drawing.Size(537, 72)
        Me.lbl_Kurzbeschreibung.TabIndex = 19
        Me.lbl_Kurzbeschreibung.Text = "<<APPCONTEXT>>"
        '
        'lbl_Beschreibung
        '
        Me.lbl_Beschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Beschreibung.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Beschreibung.Location = New System.Drawing.Point(12, 175)
        Me.lbl_Beschreibung.Name = "lbl_Beschreibung"
        Me.lbl_Beschreibung.Size = New System.Drawing.Size(643, 97)
        Me.lbl_Beschreibung.TabIndex = 20
        Me.lbl_Beschreibung.Text = "<<APP>>"
        '
        'cmd_getDemo
        '
        Me.cmd_getDemo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_getDemo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_getDemo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_getDemo.Location = New System.Drawing.Point(453, 284)
        Me.cmd_getDemo.Name = "cmd_getDemo"
        Me.cmd_getDemo.Size = New System.Drawing.Size(202, 45)
        Me.cmd_getDemo.TabIndex = 21
        Me.cmd_getDemo.Text = "Demoversion kostenfrei anfordern (kein Abo)"
        Me.cmd_getDemo.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(232, 284)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 16)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "/ Jahr"
        '
        'AppStore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(667, 606)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmd_getDemo)
        Me.Controls.Add(Me.lbl_Beschreibung)
        Me.Controls.Add(Me.lbl_Kurzbeschreibung)
        Me.Controls.Add(Me.tabControl_Buy)
        Me.Controls.Add(Me.lbl_AB_Beschreibung)
        Me.Controls.Add(Me.check_VersionOK)
        Me.Controls.Add(Me.linesSeperator)
        Me.Controls.Add(Me.txt_MODNAME)
        Me.Controls.Add(Me.txt_APPID)
        Me.Controls.Add(Me.lbl_Aktionsrabatt)
        Me.Controls.Add(Me.lbl_Aktionsrabatt_Beschreibung)
        Me.Controls.Add(Me.lbl_MinVersion)
        Me.Controls.Add(Me.lbl_Preis)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_PreisJahr_Beschreibung)
        Me.Controls.Add(Me.bn_Modules)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_App)
        Me.Controls.Add(Me.cmd_AppKaufen)
        Me.Controls.Add(Me.lbl_AppName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AppStore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Applikationsportal"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.lbl_AppName, 0)
        Me.Controls.SetChildIndex(Me.cmd_AppKaufen, 0)
        Me.Controls.SetChildIndex(Me.pic_App, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.PictureBox1, 0)
        Me.Controls.SetChildIndex(Me.bn_Modules, 0)
        Me.Controls.SetChildIndex(Me.lbl_PreisJahr_Beschreibung, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.lbl_Preis, 0)
        Me.Controls.SetChildIndex(Me.lbl_MinVersion, 0)
        Me.Controls.SetChildIndex(Me.lbl_Aktionsrabatt_Beschreibung, 0)
        Me.Controls.SetChildIndex(Me.lbl_Aktionsrabatt, 0)
        Me.Controls.SetChildIndex(Me.txt_APPID, 0)
        Me.Controls.SetChildIndex(Me.txt_MODNAME, 0)
        Me.Controls.SetChildIndex(Me.linesSeperator, 0)
        Me.Controls.SetChildIndex(Me.check_VersionOK, 0)
        Me.Controls.SetChildIndex(Me.lbl_AB_Beschreibung, 0)
        Me.Controls.SetChildIndex(Me.tabControl_Buy, 0)
        Me.Controls.SetChildIndex(Me.lbl_Kurzbeschreibung, 0)
        Me.Controls.SetChildIndex(Me.lbl_Beschreibung, 0)
        Me.Controls.SetChildIndex(Me.cmd_getDemo, 0)
        Me.Controls.SetChildIndex(Me.Label16, 0)
        CType(Me.pic_App, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bn_Modules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.linesSeperator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControl_Buy.ResumeLayout(False)
        Me.tab_Daten.ResumeLayout(False)
        Me.tab_Daten.PerformLayout()
        Me.tab_AB.ResumeLayout(False)
        Me.tab_AB.PerformLayout()
        CType(Me.pic_AB_CreatePDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_AB_Print, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Buy.ResumeLayout(False)
        Me.tab_Buy.PerformLayout()
        CType(Me.pic_Inform4BIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_AGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pic_App As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_AppKaufen As System.Windows.Forms.Button
    Friend WithEvents lbl_AppName As System.Windows.Forms.Label
    Friend WithEvents bn_Modules As System.Windows.Forms.BindingNavigator
    Friend WithEvents lbl_PreisJahr_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents lbl_Preis As System.Windows.Forms.Label
    Friend WithEvents lbl_Aktionsrabatt_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents lbl_Aktionsrabatt As System.Windows.Forms.Label
    Friend WithEvents txt_APPID As System.Windows.Forms.TextBox
    Friend WithEvents linesSeperator As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmd_KaufAbschliessen As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Firmenname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Vorname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_MinVersion As System.Windows.Forms.Label
    Friend WithEvents check_VersionOK As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Nachname As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Land As System.Windows.Forms.TextBox
    Friend WithEvents cmd_KaufAbbrechen As System.Windows.Forms.Button
    Friend WithEvents cmd_VorlageBearbeiten As System.Windows.Forms.Button
    Friend WithEvents lbl_AB_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents txt_MODNAME As System.Windows.Forms.TextBox
    Friend WithEvents tabControl_Buy As System.Windows.Forms.TabControl
    Friend WithEvents tab_Daten As System.Windows.Forms.TabPage
    Friend WithEvents cmd_Abbrechen_daten As System.Windows.Forms.Button
    Friend WithEvents tab_AB As System.Windows.Forms.TabPage
    Friend WithEvents cmd_Abbrechen_AB As System.Windows.Forms.Button
    Friend WithEvents tab_Buy As System.Windows.Forms.TabPage
    Friend WithEvents cmd_weiter_Daten As System.Windows.Forms.Button
    Friend WithEvents cmd_weiter_AB As System.Windows.Forms.Button
    Friend WithEvents cmd_AB_CreatePDf As System.Windows.Forms.Button
    Friend WithEvents cmd_AB_Print As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmd_inform4BIT As System.Windows.Forms.Button
    Friend WithEvents pic_AB_CreatePDF As System.Windows.Forms.PictureBox
    Friend WithEvents pic_AB_Print As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Inform4BIT As System.Windows.Forms.PictureBox
    Friend WithEvents pic_AGB As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_AGB As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_Kurzbeschreibung As System.Windows.Forms.Label
    Friend WithEvents lbl_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents cmd_getDemo As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
