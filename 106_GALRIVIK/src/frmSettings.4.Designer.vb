Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage5)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage6)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage7)
        Me.Tab_Zugangsdaten.Controls.Add(Me.LiBraS)
        Me.Tab_Zugangsdaten.Controls.Add(Me.tab_HWS)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage1)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage10)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage12)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage11)
        Me.Tab_Zugangsdaten.Controls.Add(Me.tab_Zugang_FTP)
        Me.Tab_Zugangsdaten.Location = New System.Drawing.Point(-2, 0)
        Me.Tab_Zugangsdaten.Name = "Tab_Zugangsdaten"
        Me.Tab_Zugangsdaten.SelectedIndex = 0
        Me.Tab_Zugangsdaten.Size = New System.Drawing.Size(680, 362)
        Me.Tab_Zugangsdaten.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.check_KOE_AuchInaktiveAbrufen)
        Me.TabPage3.Controls.Add(Me.GroupBox49)
        Me.TabPage3.Controls.Add(Me.GroupBox42)
        Me.TabPage3.Controls.Add(Me.txt_KOE_URL)
        Me.TabPage3.Controls.Add(Me.btn_KOETest)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.check_KOE_StandardSuche)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.lbl_KOE_Passwort)
        Me.TabPage3.Controls.Add(Me.lbl_KOE_Benutzername)
        Me.TabPage3.Controls.Add(Me.lbl_KOE_Verkehrsnummer)
        Me.TabPage3.Controls.Add(Me.check_KOE_OnlineBenutzen)
        Me.TabPage3.Controls.Add(Me.txt_KOE_Passwort)
        Me.TabPage3.Controls.Add(Me.txt_KOE_Benutzername)
        Me.TabPage3.Controls.Add(Me.txt_KOE_Verkehrsnummer)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(672, 336)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Könemann"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'check_KOE_AuchInaktiveAbrufen
        '
        Me.check_KOE_AuchInaktiveAbrufen.AutoSize = True
        Me.check_KOE_AuchInaktiveAbrufen.Location = New System.Drawing.Point(242, 64)
        Me.check_KOE_AuchInaktiveAbrufen.Name = "check_KOE_AuchInaktiveAbrufen"
        Me.check_KOE_AuchInaktiveAbrufen.Size = New System.Drawing.Size(172, 17)
        Me.check_KOE_AuchInaktiveAbrufen.TabIndex = 50
        Me.check_KOE_AuchInaktiveAbrufen.Text = "Inaktive Titel immer mit abrufen"
        Me.check_KOE_AuchInaktiveAbrufen.UseVisualStyleBackColor = True
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.txt_KOE_Connect_VKN)
        Me.GroupBox49.Controls.Add(Me.Label122)
        Me.GroupBox49.Controls.Add(Me.txt_KOE_Connect_Benutzer)
        Me.GroupBox49.Controls.Add(Me.Label121)
        Me.GroupBox49.Location = New System.Drawing.Point(244, 236)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(208, 80)
        Me.GroupBox49.TabIndex = 46
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "Könemann Connect Zugang"
        '
        'txt_KOE_Connect_VKN
        '
        Me.txt_KOE_Connect_VKN.Location = New System.Drawing.Point(98, 45)
        Me.txt_KOE_Connect_VKN.Name = "txt_KOE_Connect_VKN"
        Me.txt_KOE_Connect_VKN.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_Connect_VKN.TabIndex = 0
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(6, 48)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(101, 13)
        Me.Label122.TabIndex = 1
        Me.Label122.Text = "Verkehrsnummer....."
        '
        'txt_KOE_Connect_Benutzer
        '
        Me.txt_KOE_Connect_Benutzer.Location = New System.Drawing.Point(98, 19)
        Me.txt_KOE_Connect_Benutzer.Name = "txt_KOE_Connect_Benutzer"
        Me.txt_KOE_Connect_Benutzer.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_Connect_Benutzer.TabIndex = 0
        Me.txt_KOE_Connect_Benutzer.Text = "Koene"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(6, 22)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(118, 13)
        Me.Label121.TabIndex = 1
        Me.Label121.Text = "Benutzer......................."
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.txt_KOE_Verkehrsnummer_Lager)
        Me.GroupBox42.Controls.Add(Me.Label97)
        Me.GroupBox42.Location = New System.Drawing.Point(9, 236)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(227, 80)
        Me.GroupBox42.TabIndex = 45
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Weitere Verkehrsnummern"
        '
        'txt_KOE_Verkehrsnummer_Lager
        '
        Me.txt_KOE_Verkehrsnummer_Lager.Location = New System.Drawing.Point(104, 22)
        Me.txt_KOE_Verkehrsnummer_Lager.MaxLength = 5
        Me.txt_KOE_Verkehrsnummer_Lager.Name = "txt_KOE_Verkehrsnummer_Lager"
        Me.txt_KOE_Verkehrsnummer_Lager.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_Verkehrsnummer_Lager.TabIndex = 46
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(8, 25)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(107, 13)
        Me.Label97.TabIndex = 46
        Me.Label97.Text = "Lager VKN................"
        '
        'txt_KOE_URL
        '
        Me.txt_KOE_URL.Location = New System.Drawing.Point(119, 88)
        Me.txt_KOE_URL.Name = "txt_KOE_URL"
        Me.txt_KOE_URL.Size = New System.Drawing.Size(333, 20)
        Me.txt_KOE_URL.TabIndex = 44
        '
        'btn_KOETest
        '
        Me.btn_KOETest.Location = New System.Drawing.Point(9, 114)
        Me.btn_KOETest.Name = "btn_KOETest"
        Me.btn_KOETest.Size = New System.Drawing.Size(227, 23)
        Me.btn_KOETest.TabIndex = 43
        Me.btn_KOETest.Text = "Zugangsdaten testen"
        Me.btn_KOETest.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmb_KOE_UseDB_KOE)
        Me.GroupBox2.Controls.Add(Me.lbl_KOE_DBKoenemann_KOE)
        Me.GroupBox2.Location = New System.Drawing.Point(242, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(210, 89)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Datenbanken"
        '
        'cmb_KOE_UseDB_KOE
        '
        Me.cmb_KOE_UseDB_KOE.FormattingEnabled = True
        Me.cmb_KOE_UseDB_KOE.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_KOE_UseDB_KOE.Location = New System.Drawing.Point(67, 16)
        Me.cmb_KOE_UseDB_KOE.Name = "cmb_KOE_UseDB_KOE"
        Me.cmb_KOE_UseDB_KOE.Size = New System.Drawing.Size(137, 21)
        Me.cmb_KOE_UseDB_KOE.TabIndex = 1
        '
        'lbl_KOE_DBKoenemann_KOE
        '
        Me.lbl_KOE_DBKoenemann_KOE.AutoSize = True
        Me.lbl_KOE_DBKoenemann_KOE.Location = New System.Drawing.Point(6, 19)
        Me.lbl_KOE_DBKoenemann_KOE.Name = "lbl_KOE_DBKoenemann_KOE"
        Me.lbl_KOE_DBKoenemann_KOE.Size = New System.Drawing.Size(58, 13)
        Me.lbl_KOE_DBKoenemann_KOE.TabIndex = 0
        Me.lbl_KOE_DBKoenemann_KOE.Text = "Könemann"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_KOE_MaxHit)
        Me.GroupBox1.Controls.Add(Me.lbl_KOE_RecordsPerRead)
        Me.GroupBox1.Controls.Add(Me.txt_KOE_MaxHit)
        Me.GroupBox1.Controls.Add(Me.txt_KOE_RecordsPerRead)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(227, 89)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datensätze"
        '
        'lbl_KOE_MaxHit
        '
        Me.lbl_KOE_MaxHit.AutoSize = True
        Me.lbl_KOE_MaxHit.Location = New System.Drawing.Point(8, 55)
        Me.lbl_KOE_MaxHit.Name = "lbl_KOE_MaxHit"
        Me.lbl_KOE_MaxHit.Size = New System.Drawing.Size(64, 13)
        Me.lbl_KOE_MaxHit.TabIndex = 25
        Me.lbl_KOE_MaxHit.Text = "Max. Treffer"
        '
        'lbl_KOE_RecordsPerRead
        '
        Me.lbl_KOE_RecordsPerRead.AutoSize = True
        Me.lbl_KOE_RecordsPerRead.Location = New System.Drawing.Point(8, 22)
        Me.lbl_KOE_RecordsPerRead.Name = "lbl_KOE_RecordsPerRead"
        Me.lbl_KOE_RecordsPerRead.Size = New System.Drawing.Size(87, 13)
        Me.lbl_KOE_RecordsPerRead.TabIndex = 24
        Me.lbl_KOE_RecordsPerRead.Text = "pro Lesevorgang"
        '
        'txt_KOE_MaxHit
        '
        Me.txt_KOE_MaxHit.Location = New System.Drawing.Point(104, 52)
        Me.txt_KOE_MaxHit.Name = "txt_KOE_MaxHit"
        Me.txt_KOE_MaxHit.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_MaxHit.TabIndex = 1
        '
        'txt_KOE_RecordsPerRead
        '
        Me.txt_KOE_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        Me.txt_KOE_RecordsPerRead.Name = "txt_KOE_RecordsPerRead"
        Me.txt_KOE_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_RecordsPerRead.TabIndex = 0
        '
        'check_KOE_StandardSuche
        '
        Me.check_KOE_StandardSuche.AutoSize = True
        Me.check_KOE_StandardSuche.Location = New System.Drawing.Point(242, 38)
        Me.check_KOE_StandardSuche.Name = "check_KOE_StandardSuche"
        Me.check_KOE_StandardSuche.Size = New System.Drawing.Size(164, 17)
        Me.check_KOE_StandardSuche.TabIndex = 40
        Me.check_KOE_StandardSuche.Tag = "propertyBinding;KOEZugang;propIstStandardSuche"
        Me.check_KOE_StandardSuche.Text = "Als Standardsuche markieren"
        Me.check_KOE_StandardSuche.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 13)
        Me.Label43.TabIndex = 38
        Me.Label43.Text = "URL"
        '
        'lbl_KOE_Passwort
        '
        Me.lbl_KOE_Passwort.AutoSize = True
        Me.lbl_KOE_Passwort.Location = New System.Drawing.Point(6, 65)
        Me.lbl_KOE_Passwort.Name = "lbl_KOE_Passwort"
        Me.lbl_KOE_Passwort.Size = New System.Drawing.Size(50, 13)
        Me.lbl_KOE_Passwort.TabIndex = 38
        Me.lbl_KOE_Passwort.Text = "Passwort"
        '
        'lbl_KOE_Benutzername
        '
        Me.lbl_KOE_Benutzername.AutoSize = True
        Me.lbl_KOE_Benutzername.Location = New System.Drawing.Point(6, 39)
        Me.lbl_KOE_Benutzername.Name = "lbl_KOE_Benutzername"
        Me.lbl_KOE_Benutzername.Size = New System.Drawing.Size(75, 13)
        Me.lbl_KOE_Benutzername.TabIndex = 37
        Me.lbl_KOE_Benutzername.Text = "Benutzername"
        '
        'lbl_KOE_Verkehrsnummer
        '
        Me.lbl_KOE_Verkehrsnummer.AutoSize = True
        Me.lbl_KOE_Verkehrsnummer.Location = New System.Drawing.Point(6, 13)
        Me.lbl_KOE_Verkehrsnummer.Name = "lbl_KOE_Verkehrsnummer"
        Me.lbl_KOE_Verkehrsnummer.Size = New System.Drawing.Size(86, 13)
        Me.lbl_KOE_Verkehrsnummer.TabIndex = 36
        Me.lbl_KOE_Verkehrsnummer.Text = "Verkehrsnummer"
        '
        'check_KOE_OnlineBenutzen
        '
        Me.check_KOE_OnlineBenutzen.AutoSize = True
        Me.check_KOE_OnlineBenutzen.Location = New System.Drawing.Point(242, 12)
        Me.check_KOE_OnlineBenutzen.Name = "check_KOE_OnlineBenutzen"
        Me.check_KOE_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        Me.check_KOE_OnlineBenutzen.TabIndex = 35
        Me.check_KOE_OnlineBenutzen.Tag = "propertyBinding;KOEZugang;propOnlineBenutzen"
        Me.check_KOE_OnlineBenutzen.Text = "Onlinesuche verwenden"
        Me.check_KOE_OnlineBenutzen.UseVisualStyleBackColor = True
        '
        'txt_KOE_Passwort
        '
        Me.txt_KOE_Passwort.Location = New System.Drawing.Point(119, 62)
        Me.txt_KOE_Passwort.Name = "txt_KOE_Passwort"
        Me.txt_KOE_Passwort.Size = New System.Drawing.Size(117, 20)
        Me.txt_KOE_Passwort.TabIndex = 32
        Me.txt_KOE_Passwort.Tag = "propertyBinding;KOEZugang;propPassword"
        Me.txt_KOE_Passwort.UseSystemPasswordChar = True
        '
        'txt_KOE_Benutzername
        '
        Me.txt_KOE_Benutzername.Location = New System.Drawing.Point(119, 36)
        Me.txt_KOE_Benutzername.Name = "txt_KOE_Benutzername"
        Me.txt_KOE_Benutzername.Size = New System.Drawing.Size(117, 20)
        Me.txt_KOE_Benutzername.TabIndex = 31
        Me.txt_KOE_Benutzername.Tag = "propertyBinding;KOEZugang;propBenutzer"
        '
        'txt_KOE_Verkehrsnummer
        '
        Me.txt_KOE_Verkehrsnummer.Location = New System.Drawing.Point(119, 10)
        Me.txt_KOE_Verkehrsnummer.MaxLength = 5
        Me.txt_KOE_Verkehrsnummer.Name = "txt_KOE_Verkehrsnummer"
        Me.txt_KOE_Verkehrsnummer.Size = New System.Drawing.Size(117, 20)
        Me.txt_KOE_Verkehrsnummer.TabIndex = 30
        Me.txt_KOE_Verkehrsnummer.Tag = "propertyBinding;KOEZugang;propVerkehrsnummer"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.check_Bratavan_AuchInaktiveSuchen)
        Me.TabPage2.Controls.Add(Me.GroupBox50)
        Me.TabPage2.Controls.Add(Me.GroupBox43)
        Me.TabPage2.Controls.Add(Me.txt_Bratavan_URL)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.btn_BratavanTest)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.check_Bratavan_StandardSuche)
        Me.TabPage2.Controls.Add(Me.lbl_Bratavan_Passwort)
        Me.TabPage2.Controls.Add(Me.lbl_Bratavan_Benutzername)
        Me.TabPage2.Controls.Add(Me.lbl_Bratavan_Verkehrsnummer)
        Me.TabPage2.Controls.Add(Me.check_Bratavan_OnlineBenutzen)
        Me.TabPage2.Controls.Add(Me.txt_Bratavan_Passwort)
        Me.TabPage2.Controls.Add(Me.txt_Bratavan_Benutzername)
        Me.TabPage2.Controls.Add(Me.txt_Bratavan_Verkehrsnummer)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(672, 336)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Bratavan"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'check_Bratavan_AuchInaktiveSuchen
        '
        Me.check_Bratavan_AuchInaktiveSuchen.AutoSize = True
        Me.check_Bratavan_AuchInaktiveSuchen.Location = New System.Drawing.Point(242, 64)
        Me.check_Bratavan_AuchInaktiveSuchen.Name = "check_Bratavan_AuchInaktiveSuchen"
        Me.check_Bratavan_AuchInaktiveSuchen.Size = New System.Drawing.Size(172, 17)
        Me.check_Bratavan_AuchInaktiveSuchen.TabIndex = 49
        Me.check_Bratavan_AuchInaktiveSuchen.Text = "Inaktive Titel immer mit abrufen"
        Me.check_Bratavan_AuchInaktiveSuchen.UseVisualStyleBackColor = True
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.txt_Bratavan_Connect_VKN)
        Me.GroupBox50.Controls.Add(Me.Label124)
        Me.GroupBox50.Controls.Add(Me.txt_Bratavan_Connect_Benutzer)
        Me.GroupBox50.Controls.Add(Me.Label123)
        Me.GroupBox50.Location = New System.Drawing.Point(242, 233)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(210, 83)
        Me.GroupBox50.TabIndex = 48
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Bratavan Connect Zugang"
        '
        'txt_Bratavan_Connect_VKN
        '
        Me.txt_Bratavan_Connect_VKN.Location = New System.Drawing.Point(104, 45)
        Me.txt_Bratavan_Connect_VKN.Name = "txt_Bratavan_Connect_VKN"
        Me.txt_Bratavan_Connect_VKN.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_Connect_VKN.TabIndex = 1
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(6, 48)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(107, 13)
        Me.Label124.TabIndex = 0
        Me.Label124.Text = "Verkehrsnummer......."
        '
        'txt_Bratavan_Connect_Benutzer
        '
        Me.txt_Bratavan_Connect_Benutzer.Location = New System.Drawing.Point(104, 19)
        Me.txt_Bratavan_Connect_Benutzer.Name = "txt_Bratavan_Connect_Benutzer"
        Me.txt_Bratavan_Connect_Benutzer.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_Connect_Benutzer.TabIndex = 1
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(6, 22)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(121, 13)
        Me.Label123.TabIndex = 0
        Me.Label123.Text = "Benutzer........................"
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.txt_Bratavan_VerkehrsnummerLager)
        Me.GroupBox43.Controls.Add(Me.Label96)
        Me.GroupBox43.Location = New System.Drawing.Point(9, 230)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(227, 86)
        Me.GroupBox43.TabIndex = 47
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "weitere Verkehrsnummern"
        '
        'txt_Bratavan_VerkehrsnummerLager
        '
        Me.txt_Bratavan_VerkehrsnummerLager.Location = New System.Drawing.Point(104, 22)
        Me.txt_Bratavan_VerkehrsnummerLager.Name = "txt_Bratavan_VerkehrsnummerLager"
        Me.txt_Bratavan_VerkehrsnummerLager.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_VerkehrsnummerLager.TabIndex = 48
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(8, 25)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(107, 13)
        Me.Label96.TabIndex = 47
        Me.Label96.Text = "Lager VKN................"
        '
        'txt_Bratavan_URL
        '
        Me.txt_Bratavan_URL.Location = New System.Drawing.Point(119, 88)
        Me.txt_Bratavan_URL.Name = "txt_Bratavan_URL"
        Me.txt_Bratavan_URL.Size = New System.Drawing.Size(333, 20)
        Me.txt_Bratavan_URL.TabIndex = 46
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 91)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(29, 13)
        Me.Label44.TabIndex = 45
        Me.Label44.Text = "URL"
        '
        'btn_BratavanTest
        '
        Me.btn_BratavanTest.Location = New System.Drawing.Point(9, 114)
        Me.btn_BratavanTest.Name = "btn_BratavanTest"
        Me.btn_BratavanTest.Size = New System.Drawing.Size(227, 23)
        Me.btn_BratavanTest.TabIndex = 43
        Me.btn_BratavanTest.Text = "Zugangsdaten testen"
        Me.btn_BratavanTest.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmb_Bratavan_UseDB_Bratavan)
        Me.GroupBox3.Controls.Add(Me.lbl_Bratavan_UseDB_Bratavan)
        Me.GroupBox3.Location = New System.Drawing.Point(242, 141)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 86)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Datenbanken"
        '
        'cmb_Bratavan_UseDB_Bratavan
        '
        Me.cmb_Bratavan_UseDB_Bratavan.FormattingEnabled = True
        Me.cmb_Bratavan_UseDB_Bratavan.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_Bratavan_UseDB_Bratavan.Location = New System.Drawing.Point(67, 16)
        Me.cmb_Bratavan_UseDB_Bratavan.Name = "cmb_Bratavan_UseDB_Bratavan"
        Me.cmb_Bratavan_UseDB_Bratavan.Size = New System.Drawing.Size(137, 21)
        Me.cmb_Bratavan_UseDB_Bratavan.TabIndex = 1
        '
        'lbl_Bratavan_UseDB_Bratavan
        '
        Me.lbl_Bratavan_UseDB_Bratavan.AutoSize = True
        Me.lbl_Bratavan_UseDB_Bratavan.Location = New System.Drawing.Point(6, 19)
        Me.lbl_Bratavan_UseDB_Bratavan.Name = "lbl_Bratavan_UseDB_Bratavan"
        Me.lbl_Bratavan_UseDB_Bratavan.Size = New System.Drawing.Size(26, 13)
        Me.lbl_Bratavan_UseDB_Bratavan.TabIndex = 0
        Me.lbl_Bratavan_UseDB_Bratavan.Text = "Bratavan"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbl_Bratavan_MaxHit)
        Me.GroupBox4.Controls.Add(Me.lbl_Bratavan_RecordsPerRead)
        Me.GroupBox4.Controls.Add(Me.txt_Bratavan_MaxHit)
        Me.GroupBox4.Controls.Add(Me.txt_Bratavan_RecordsPerRead)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 141)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(227, 86)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Datensätze"
        '
        'lbl_Bratavan_MaxHit
        '
        Me.lbl_Bratavan_MaxHit.AutoSize = True
        Me.lbl_Bratavan_MaxHit.Location = New System.Drawing.Point(8, 55)
        Me.lbl_Bratavan_MaxHit.Name = "lbl_Bratavan_MaxHit"
        Me.lbl_Bratavan_MaxHit.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Bratavan_MaxHit.TabIndex = 25
        Me.lbl_Bratavan_MaxHit.Text = "Max. Treffer"
        '
        'lbl_Bratavan_RecordsPerRead
        '
        Me.lbl_Bratavan_RecordsPerRead.AutoSize = True
        Me.lbl_Bratavan_RecordsPerRead.Location = New System.Drawing.Point(8, 22)
        Me.lbl_Bratavan_RecordsPerRead.Name = "lbl_Bratavan_RecordsPerRead"
        Me.lbl_Bratavan_RecordsPerRead.Size = New System.Drawing.Size(87, 13)
        Me.lbl_Bratavan_RecordsPerRead.TabIndex = 24
        Me.lbl_Bratavan_RecordsPerRead.Text = "pro Lesevorgang"
        '
        'txt_Bratavan_MaxHit
        '
        Me.txt_Bratavan_MaxHit.Location = New System.Drawing.Point(104, 52)
        Me.txt_Bratavan_MaxHit.Name = "txt_Bratavan_MaxHit"
        Me.txt_Bratavan_MaxHit.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_MaxHit.TabIndex = 1
        '
        'txt_Bratavan_RecordsPerRead
        '
        Me.txt_Bratavan_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        Me.txt_Bratavan_RecordsPerRead.Name = "txt_Bratavan_RecordsPerRead"
        Me.txt_Bratavan_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_RecordsPerRead.TabIndex = 0
        '
        'check_Bratavan_StandardSuche
        '
        Me.check_Bratavan_StandardSuche.AutoSize = True
        Me.check_Bratavan_StandardSuche.Location = New System.Drawing.Point(242, 38)
        Me.check_Bratavan_StandardSuche.Name = "check_Bratavan_StandardSuche"
        Me.check_Bratavan_StandardSuche.Size = New System.Drawing.Size(164, 17)
        Me.check_Bratavan_StandardSuche.TabIndex = 40
        Me.check_Bratavan_StandardSuche.Tag = "propertyBinding;BratavanZugang;propIstStandardSuche"
        Me.check_Bratavan_StandardSuche.Text = "Als Standardsuche markieren"
        Me.check_Bratavan_StandardSuche.UseVisualStyleBackColor = True
        '
        'lbl_Bratavan_Passwort
        '
        Me.lbl_Bratavan_Passwort.AutoSize = True
        Me.lbl_Bratavan_Passwort.Location = New System.Drawing.Point(6, 65)
        Me.lbl_Bratavan_Passwort.Name = "lbl_Bratavan_Passwort"
        Me.lbl_Bratavan_Passwort.Size = New System.Drawing.Size(50, 13)
        Me.lbl_Bratavan_Passwort.TabIndex = 38
        Me.lbl_Bratavan_Passwort.Text = "Passwort"
        '
        'lbl_Bratavan_Benutzername
        '
        Me.lbl_Bratavan_Benutzername.AutoSize = True
        Me.lbl_Bratavan_Benutzername.Location = New System.Drawing.Point(6, 39)
        Me.lbl_Bratavan_Benutzername.Name = "lbl_Bratavan_Benutzername"
        Me.lbl_Bratavan_Benutzername.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Bratavan_Benutzername.TabIndex = 37
        Me.lbl_Bratavan_Benutzername.Text = "Benutzername"
        '
        'lbl_Bratavan_Verkehrsnummer
        '
        Me.lbl_Bratavan_Verkehrsnummer.AutoSize = True
        Me.lbl_Bratavan_Verkehrsnummer.Location = New System.Drawing.Point(6, 13)
        Me.lbl_Bratavan_Verkehrsnummer.Name = "lbl_Bratavan_Verkehrsnummer"
        Me.lbl_Bratavan_Verkehrsnummer.Size = New System.Drawing.Size(86, 13)
        Me.lbl_Bratavan_Verkehrsnummer.TabIndex = 36
        Me.lbl_Bratavan_Verkehrsnummer.Text = "Verkehrsnummer"
        '
        'check_Bratavan_OnlineBenutzen
        '
        Me.check_Bratavan_OnlineBenutzen.AutoSize = True
        Me.check_Bratavan_OnlineBenutzen.Location = New System.Drawing.Point(242, 12)
        Me.check_Bratavan_OnlineBenutzen.Name = "check_Bratavan_OnlineBenutzen"
        Me.check_Bratavan_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        Me.check_Bratavan_OnlineBenutzen.TabIndex = 35
        Me.check_Bratavan_OnlineBenutzen.Tag = "propertyBinding;BratavanZugang;propOnlineBenutzen"
        Me.check_Bratavan_OnlineBenutzen.Text = "Onlinesuche verwenden"
        Me.check_Bratavan_OnlineBenutzen.UseVisualStyleBackColor = True
        '
        'txt_Bratavan_Passwort
        '
        Me.txt_Bratavan_Passwort.Location = New System.Drawing.Point(119, 62)
        Me.txt_Bratavan_Passwort.Name = "txt_Bratavan_Passwort"
        Me.txt_Bratavan_Passwort.Size = New System.Drawing.Size(117, 20)
        Me.txt_Bratavan_Passwort.TabIndex = 32
        Me.txt_Bratavan_Passwort.Tag = "propertyBinding;BratavanZugang;propPassword"
        Me.txt_Bratavan_Passwort.UseSystemPasswordChar = True
        '
        'txt_Bratavan_Benutzername
        '
        Me.txt_Bratavan_Benutzername.Location = New System.Drawing.Point(119, 36)
        Me.txt_Bratavan_Benutzername.Name = "txt_Bratavan_Benutzername"
        Me.txt_Bratavan_Benutzername.Size = New System.Drawing.Size(117, 20)
        Me.txt_Bratavan_Benutzername.TabIndex = 31
        Me.txt_Bratavan_Benutzername.Tag = "propertyBinding;BratavanZugang;propBenutzer"
        '
        'txt_Bratavan_Verkehrsnummer
        '
        Me.txt_Bratavan_Verkehrsnummer.Location = New System.Drawing.Point(119, 10)
        Me.txt_Bratavan_Verkehrsnummer.Name = "txt_Bratavan_Verkehrsnummer"
        Me.txt_Bratavan_Verkehrsnummer.Size = New System.Drawing.Size(117, 20)
        Me.txt_Bratavan_Verkehrsnummer.TabIndex = 30
        Me.txt_Bratavan_Verkehrsnummer.Tag = "propertyBinding;BratavanZugang;propVerkehrsnummer"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.check_VLB_AutoLogoff)
        Me.TabPage4.Controls.Add(Me.GroupBox33)
        Me.TabPage4.Controls.Add(Me.txt_VLB_URL)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.btnVLBTest)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.check_VLB_StandardSuche)
        Me.TabPage4.Controls.Add(Me.lbl_VLB_Passwort)
        Me.TabPage4.Controls.Add(Me.lbl_VLB_Benutzername)
        Me.TabPage4.Controls.Add(Me.lbl_VLB_Verkehrsnummer)
        Me.TabPage4.Controls.Add(Me.check_VLB_OnlineBenutzen)
        Me.TabPage4.Controls.Add(Me.txt_VLB_Passwort)
        Me.TabPage4.Controls.Add(Me.txt_VLB_Benutzername)
        Me.TabPage4.Controls.Add(Me.txt_VLB_Verkehrsnummer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(672, 336)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "VLB"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'check_VLB_AutoLogoff
        '
        Me.check_VLB_AutoLogoff.AutoSize = True
        Me.check_VLB_AutoLogoff.Location = New System.Drawing.Point(242, 13)
        Me.check_VLB_AutoLogoff.Name = "check_VLB_AutoLogoff"
        Me.check_VLB_AutoLogoff.Size = New System.Drawing.Size(283, 17)
        Me.check_VLB_AutoLogoff.TabIndex = 48
        Me.check_VLB_AutoLogoff.Text = "Automatisch abmelden wenn Suche abgeschlossen ist"
        Me.check_VLB_AutoLogoff.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.check_VLB_VerlagsdatenOnDetail)
        Me.GroupBox33.Controls.Add(Me.check_VLB_MedienOnDetail)
        Me.GroupBox33.Location = New System.Drawing.Point(9, 235)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(227, 81)
        Me.GroupBox33.TabIndex = 47
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Performance verbessern"
        '
        'check_VLB_VerlagsdatenOnDetail
        '
        Me.check_VLB_VerlagsdatenOnDetail.AutoSize = True
        Me.check_VLB_VerlagsdatenOnDetail.Location = New System.Drawing.Point(6, 42)
        Me.check_VLB_VerlagsdatenOnDetail.Name = "check_VLB_VerlagsdatenOnDetail"
        Me.check_VLB_VerlagsdatenOnDetail.Size = New System.Drawing.Size(184, 17)
        Me.check_VLB_VerlagsdatenOnDetail.TabIndex = 48
        Me.check_VLB_VerlagsdatenOnDetail.Text = "Verlagsdaten nur manuell abrufen"
        Me.check_VLB_VerlagsdatenOnDetail.UseVisualStyleBackColor = True
        '
        'check_VLB_MedienOnDetail
        '
        Me.check_VLB_MedienOnDetail.AutoSize = True
        Me.check_VLB_MedienOnDetail.Location = New System.Drawing.Point(6, 19)
        Me.check_VLB_MedienOnDetail.Name = "check_VLB_MedienOnDetail"
        Me.check_VLB_MedienOnDetail.Size = New System.Drawing.Size(203, 17)
        Me.check_VLB_MedienOnDetail.TabIndex = 48
        Me.check_VLB_MedienOnDetail.Text = "Medien erst bei Detaillansicht abrufen"
        Me.check_VLB_MedienOnDetail.UseVisualStyleBackColor = True
        '
        'txt_VLB_URL
        '
        Me.txt_VLB_URL.Location = New System.Drawing.Point(119, 88)
        Me.txt_VLB_URL.Name = "txt_VLB_URL"
        Me.txt_VLB_URL.Size = New System.Drawing.Size(333, 20)
        Me.txt_VLB_URL.TabIndex = 46
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 91)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(29, 13)
        Me.Label45.TabIndex = 45
        Me.Label45.Text = "URL"
        '
        'btnVLBTest
        '
        Me.btnVLBTest.Location = New System.Drawing.Point(9, 114)
        Me.btnVLBTest.Name = "btnVLBTest"
        Me.btnVLBTest.Size = New System.Drawing.Size(227, 23)
        Me.btnVLBTest.TabIndex = 40
        Me.btnVLBTest.Text = "Zugangsdaten testen"
        Me.btnVLBTest.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmb_VLB_UseDB_Schulbuch)
        Me.GroupBox5.Controls.Add(Me.lbl_VLB_UseDB_Schulbuch)
        Me.GroupBox5.Controls.Add(Me.cmb_VLB_UseDB_VLB)
        Me.GroupBox5.Controls.Add(Me.lbl_VLB_UseDB_VLB)
        Me.GroupBox5.Location = New System.Drawing.Point(242, 141)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(210, 175)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datenbanken"
        '
        'cmb_VLB_UseDB_Schulbuch
        '
        Me.cmb_VLB_UseDB_Schulbuch.FormattingEnabled = True
        Me.cmb_VLB_UseDB_Schulbuch.Items.AddRange(New Object() {"Aktiv", "Manuell", "Deaktiviert"})
        Me.cmb_VLB_UseDB_Schulbuch.Location = New System.Drawing.Point(67, 40)
        Me.cmb_VLB_UseDB_Schulbuch.Name = "cmb_VLB_UseDB_Schulbuch"
        Me.cmb_VLB_UseDB_Schulbuch.Size = New System.Drawing.Size(137, 21)
        Me.cmb_VLB_UseDB_Schulbuch.TabIndex = 3
        '
        'lbl_VLB_UseDB_Schulbuch
        '
        Me.lbl_VLB_UseDB_Schulbuch.AutoSize = True
        Me.lbl_VLB_UseDB_Schulbuch.Location = New System.Drawing.Point(6, 43)
        Me.lbl_VLB_UseDB_Schulbuch.Name = "lbl_VLB_UseDB_Schulbuch"
        Me.lbl_VLB_UseDB_Schulbuch.Size = New System.Drawing.Size(29, 13)
        Me.lbl_VLB_UseDB_Schulbuch.TabIndex = 2
        Me.lbl_VLB_UseDB_Schulbuch.Text = "OSB"
        '
        'cmb_VLB_UseDB_VLB
        '
        Me.cmb_VLB_UseDB_VLB.FormattingEnabled = True
        Me.cmb_VLB_UseDB_VLB.Items.AddRange(New Object() {"Aktiv", "Manuell", "Deaktiviert"})
        Me.cmb_VLB_UseDB_VLB.Location = New System.Drawing.Point(67, 16)
        Me.cmb_VLB_UseDB_VLB.Name = "cmb_VLB_UseDB_VLB"
        Me.cmb_VLB_UseDB_VLB.Size = New System.Drawing.Size(137, 21)
        Me.cmb_VLB_UseDB_VLB.TabIndex = 1
        '
        'lbl_VLB_UseDB_VLB
        '
        Me.lbl_VLB_UseDB_VLB.AutoSize = True
        Me.lbl_VLB_UseDB_VLB.Location = New System.Drawing.Point(6, 19)
        Me.lbl_VLB_UseDB_VLB.Name = "lbl_VLB_UseDB_VLB"
        Me.lbl_VLB_UseDB_VLB.Size = New System.Drawing.Size(27, 13)
        Me.lbl_VLB_UseDB_VLB.TabIndex = 0
        Me.lbl_VLB_UseDB_VLB.Text = "VLB"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lbl_VLB_MaxHit)
        Me.GroupBox6.Controls.Add(Me.lblVLB_RecordsPerRead)
        Me.GroupBox6.Controls.Add(Me.txt_VLB_MaxHit)
        Me.GroupBox6.Controls.Add(Me.txt_VLB_RecordsPerRead)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 141)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(227, 88)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Datensätze"
        '
        'lbl_VLB_MaxHit
        '
        Me.lbl_VLB_MaxHit.AutoSize = True
        Me.lbl_VLB_MaxHit.Location = New System.Drawing.Point(8, 55)
        Me.lbl_VLB_MaxHit.Name = "lbl_VLB_MaxHit"
        Me.lbl_VLB_MaxHit.Size = New System.Drawing.Size(64, 13)
        Me.lbl_VLB_MaxHit.TabIndex = 25
        Me.lbl_VLB_MaxHit.Text = "Max. Treffer"
        '
        'lblVLB_RecordsPerRead
        '
        Me.lblVLB_RecordsPerRead.AutoSize = True
        Me.lblVLB_RecordsPerRead.Location = New System.Drawing.Point(8, 22)
        Me.lblVLB_RecordsPerRead.Name = "lblVLB_RecordsPerRead"
        Me.lblVLB_RecordsPerRead.Size = New System.Drawing.Size(87, 13)
        Me.lblVLB_RecordsPerRead.TabIndex = 24
        Me.lblVLB_RecordsPerRead.Text = "pro Lesevorgang"
        '
        'txt_VLB_MaxHit
        '
        Me.txt_VLB_MaxHit.Location = New System.Drawing.Point(104, 52)
        Me.txt_VLB_MaxHit.Name = "txt_VLB_MaxHit"
        Me.txt_VLB_MaxHit.Size = New System.Drawing.Size(100, 20)
        Me.txt_VLB_MaxHit.TabIndex = 1
        '
        'txt_VLB_RecordsPerRead
        '
        Me.txt_VLB_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        Me.txt_VLB_RecordsPerRead.Name = "txt_VLB_RecordsPerRead"
        Me.txt_VLB_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        Me.txt_VLB_RecordsPerRead.TabIndex = 0
        '
        'check_VLB_StandardSuche
        '
        Me.check_VLB_StandardSuche.AutoSize = True
        Me.check_VLB_StandardSuche.Location = New System.Drawing.Point(242, 65)
        Me.check_VLB_StandardSuche.Name = "check_VLB_StandardSuche"
        Me.check_VLB_StandardSuche.Size = New System.Drawing.Size(164, 17)
        Me.check_VLB_StandardSuche.TabIndex = 37
        Me.check_VLB_StandardSuche.Tag = "propertyBinding;VLBZugang;propIstStandardSuche"
        Me.check_VLB_StandardSuche.Text = "Als Standardsuche markieren"
        Me.check_VLB_StandardSuche.UseVisualStyleBackColor = True
        '
        'lbl_VLB_Passwort
        '
        Me.lbl_VLB_Passwort.AutoSize = True
        Me.lbl_VLB_Passwort.Location = New System.Drawing.Point(6, 65)
        Me.lbl_VLB_Passwort.Name = "lbl_VLB_Passwort"
        Me.lbl_VLB_Passwort.Size = New System.Drawing.Size(50, 13)
        Me.lbl_VLB_Passwort.TabIndex = 36
        Me.lbl_VLB_Passwort.Text = "Passwort"
        '
        'lbl_VLB_Benutzername
        '
        Me.lbl_VLB_Benutzername.AutoSize = True
        Me.lbl_VLB_Benutzername.Location = New System.Drawing.Point(6, 39)
        Me.lbl_VLB_Benutzername.Name = "lbl_VLB_Benutzername"
        Me.lbl_VLB_Benutzername.Size = New System.Drawing.Size(75, 13)
        Me.lbl_VLB_Benutzername.TabIndex = 35
        Me.lbl_VLB_Benutzername.Text = "Benutzername"
        '
        'lbl_VLB_Verkehrsnummer
        '
        Me.lbl_VLB_Verkehrsnummer.AutoSize = True
        Me.lbl_VLB_Verkehrsnummer.Location = New System.Drawing.Point(6, 13)
        Me.lbl_VLB_Verkehrsnummer.Name = "lbl_VLB_Verkehrsnummer"
        Me.lbl_VLB_Verkehrsnummer.Size = New System.Drawing.Size(86, 13)
        Me.lbl_VLB_Verkehrsnummer.TabIndex = 34
        Me.lbl_VLB_Verkehrsnummer.Text = "Verkehrsnummer"
        '
        'check_VLB_OnlineBenutzen
        '
        Me.check_VLB_OnlineBenutzen.AutoSize = True
        Me.check_VLB_OnlineBenutzen.Location = New System.Drawing.Point(242, 39)
        Me.check_VLB_OnlineBenutzen.Name = "check_VLB_OnlineBenutzen"
        Me.check_VLB_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        Me.check_VLB_OnlineBenutzen.TabIndex = 33
        Me.check_VLB_OnlineBenutzen.Tag = "propertyBinding;VLBZugang;propOnlineBenutzen"
        Me.check_VLB_OnlineBenutzen.Text = "Onlinesuche verwenden"
        Me.check_VLB_OnlineBenutzen.UseVisualStyleBackColor = True
        '
        'txt_VLB_Passwort
        '
        Me.txt_VLB_Passwort.Location = New System.Drawing.Point(119, 62)
        Me.txt_VLB_Passwort.Name = "txt_VLB_Passwort"
        Me.txt_VLB_Passwort.Size = New System.Drawing.Size(117, 20)
        Me.txt_VLB_Passwort.TabIndex = 31
        Me.txt_VLB_Passwort.Tag = ""
        Me.txt_VLB_Passwort.UseSystemPasswordChar = True
        '
        'txt_VLB_Benutzername
        '
        Me.txt_VLB_Benutzername.Location = New System.Drawing.Point(119, 36)
        Me.txt_VLB_Benutzername.Name = "txt_VLB_Benutzername"
        Me.txt_VLB_Benutzername.Size = New System.Drawing.Size(117, 20)
        Me.txt_VLB_Benutzername.TabIndex = 30
        Me.txt_VLB_Benutzername.Tag = ""
        '
        'txt_VLB_Verkehrsnummer
        '
        Me.txt_VLB_Verkehrsnummer.Location = New System.Drawing.Point(119, 10)
        Me.txt_VLB_Verkehrsnummer.Name = "txt_VLB_Verkehrsnummer"
        Me.txt_VLB_Verkehrsnummer.Size = New System.Drawing.Size(117, 20)
        Me.txt_VLB_Verkehrsnummer.TabIndex = 29
        Me.txt_VLB_Verkehrsnummer.Tag = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox60)
        Me.TabPage5.Controls.Add(Me.check_KNV_OrderEbookFreigeschaltet)
        Me.TabPage5.Controls.Add(Me.txt_KNV_Passwort)
        Me.TabPage5.Controls.Add(Me.txt_KNV_Benutzername)
        Me.TabPage5.Controls.Add(Me.txt_KNV_Verkehrsnummer)
        Me.TabPage5.Controls.Add(Me.GroupBox32)
        Me.TabPage5.Controls.Add(Me.txt_KNV_URL)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.btn_KNVTest)
        Me.TabPage5.Controls.Add(Me.GroupBox7)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.check_KNV_StandardSuche)
        Me.TabPage5.Controls.Add(Me.lbl_KNV_Passwort)
        Me.TabPage5.Controls.Add(Me.lbl_KNV_Benutzername)
        Me.TabPage5.Controls.Add(Me.lbl_KNV_Verkehrsnummer)
        Me.TabPage5.Controls.Add(Me.check_KNV_OnlineBenutzen)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(672, 336)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "KNV"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.txt_KNV_VerkehrsnummerLager)
        Me.GroupBox60.Controls.Add(Me.Label27)
        Me.GroupBox60.Controls.Add(Me.Label161)
        Me.GroupBox60.Location = New System.Drawing.Point(458, 141)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(208, 88)
        Me.GroupBox60.TabIndex = 55
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "Weitere Verkehrsnummern"
        '
        'txt_KNV_VerkehrsnummerLager
        '
        Me.txt_KNV_VerkehrsnummerLager.Location = New System.Drawing.Point(96, 19)
        Me.txt_KNV_VerkehrsnummerLager.Name = "txt_KNV_VerkehrsnummerLager"
        Me.txt_KNV_VerkehrsnummerLager.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_VerkehrsnummerLager.TabIndex = 53
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "Lager VKN............."
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(8, 22)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(0, 13)
        Me.Label161.TabIndex = 53
        '
        'check_KNV_OrderEbookFreigeschaltet
        '
        Me.check_KNV_OrderEbookFreigeschaltet.AutoSize = True
        Me.check_KNV_OrderEbookFreigeschaltet.Location = New System.Drawing.Point(242, 12)
        Me.check_KNV_OrderEbookFreigeschaltet.Name = "check_KNV_OrderEbookFreigeschaltet"
        Me.check_KNV_OrderEbookFreigeschaltet.Size = New System.Drawing.Size(256, 17)
        Me.check_KNV_OrderEbookFreigeschaltet.TabIndex = 54
        Me.check_KNV_OrderEbookFreigeschaltet.Text = "Bestellung von Ebooks durch KNV freigeschaltet"
        Me.check_KNV_OrderEbookFreigeschaltet.UseVisualStyleBackColor = True
        '
        'txt_KNV_Passwort
        '
        Me.txt_KNV_Passwort.Location = New System.Drawing.Point(119, 62)
        Me.txt_KNV_Passwort.Name = "txt_KNV_Passwort"
        Me.txt_KNV_Passwort.Size = New System.Drawing.Size(117, 20)
        Me.txt_KNV_Passwort.TabIndex = 33
        Me.txt_KNV_Passwort.Tag = "propertyBinding;KNVZugang;propPassword"
        Me.txt_KNV_Passwort.UseSystemPasswordChar = True
        '
        'txt_KNV_Benutzername
        '
        Me.txt_KNV_Benutzername.Location = New System.Drawing.Point(119, 36)
        Me.txt_KNV_Benutzername.Name = "txt_KNV_Benutzername"
        Me.txt_KNV_Benutzername.Size = New System.Drawing.Size(117, 20)
        Me.txt_KNV_Benutzername.TabIndex = 32
        Me.txt_KNV_Benutzername.Tag = "propertyBinding;KNVZugang;propBenutzer"
        '
        'txt_KNV_Verkehrsnummer
        '
        Me.txt_KNV_Verkehrsnummer.Location = New System.Drawing.Point(119, 10)
        Me.txt_KNV_Verkehrsnummer.Name = "txt_KNV_Verkehrsnummer"
        Me.txt_KNV_Verkehrsnummer.Size = New System.Drawing.Size(117, 20)
        Me.txt_KNV_Verkehrsnummer.TabIndex = 31
        Me.txt_KNV_Verkehrsnummer.Tag = "propertyBinding;KNVZugang;propVerkehrsnummer"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.check_KNV_LagerbestandManuell)
        Me.GroupBox32.Controls.Add(Me.check_KNV_CoverDownloadOnDetail)
        Me.GroupBox32.Location = New System.Drawing.Point(9, 238)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(227, 78)
        Me.GroupBox32.TabIndex = 48
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Performance verbessern"
        '
        'check_KNV_LagerbestandManuell
        '
        Me.check_KNV_LagerbestandManuell.AutoSize = True
        Me.check_KNV_LagerbestandManuell.Location = New System.Drawing.Point(6, 19)
        Me.check_KNV_LagerbestandManuell.Name = "check_KNV_LagerbestandManuell"
        Me.check_KNV_LagerbestandManuell.Size = New System.Drawing.Size(169, 17)
        Me.check_KNV_LagerbestandManuell.TabIndex = 49
        Me.check_KNV_LagerbestandManuell.Text = "Lagerbestand manuell abrufen"
        Me.check_KNV_LagerbestandManuell.UseVisualStyleBackColor = True
        '
        'check_KNV_CoverDownloadOnDetail
        '
        Me.check_KNV_CoverDownloadOnDetail.AutoSize = True
        Me.check_KNV_CoverDownloadOnDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.check_KNV_CoverDownloadOnDetail.Location = New System.Drawing.Point(6, 42)
        Me.check_KNV_CoverDownloadOnDetail.Name = "check_KNV_CoverDownloadOnDetail"
        Me.check_KNV_CoverDownloadOnDetail.Size = New System.Drawing.Size(194, 17)
        Me.check_KNV_CoverDownloadOnDetail.TabIndex = 47
        Me.check_KNV_CoverDownloadOnDetail.Text = "Cover erst bei Detailansicht abrufen"
        Me.check_KNV_CoverDownloadOnDetail.UseVisualStyleBackColor = False
        Me.check_KNV_CoverDownloadOnDetail.Visible = False
        '
        'txt_KNV_URL
        '
        Me.txt_KNV_URL.Location = New System.Drawing.Point(119, 88)
        Me.txt_KNV_URL.Name = "txt_KNV_URL"
        Me.txt_KNV_URL.Size = New System.Drawing.Size(333, 20)
        Me.txt_KNV_URL.TabIndex = 46
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 91)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(143, 13)
        Me.Label46.TabIndex = 45
        Me.Label46.Text = "URL......................................"
        '
        'btn_KNVTest
        '
        Me.btn_KNVTest.Location = New System.Drawing.Point(9, 114)
        Me.btn_KNVTest.Name = "btn_KNVTest"
        Me.btn_KNVTest.Size = New System.Drawing.Size(227, 23)
        Me.btn_KNVTest.TabIndex = 44
        Me.btn_KNVTest.Text = "Zugangsdaten testen"
        Me.btn_KNVTest.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmb_KNV_UseDB_KNVBG)
        Me.GroupBox7.Controls.Add(Me.lbl_KNV_UseDB_KNVBG)
        Me.GroupBox7.Controls.Add(Me.cmb_KNV_UseDB_KNV)
        Me.GroupBox7.Controls.Add(Me.lbl_KNV_UseDB_KNV)
        Me.GroupBox7.Location = New System.Drawing.Point(242, 141)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(210, 88)
        Me.GroupBox7.TabIndex = 43
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Datenbanken"
        '
        'cmb_KNV_UseDB_KNVBG
        '
        Me.cmb_KNV_UseDB_KNVBG.FormattingEnabled = True
        Me.cmb_KNV_UseDB_KNVBG.Items.AddRange(New Object() {"Aktiv", "Manuell", "Deaktiviert"})
        Me.cmb_KNV_UseDB_KNVBG.Location = New System.Drawing.Point(67, 40)
        Me.cmb_KNV_UseDB_KNVBG.Name = "cmb_KNV_UseDB_KNVBG"
        Me.cmb_KNV_UseDB_KNVBG.Size = New System.Drawing.Size(137, 21)
        Me.cmb_KNV_UseDB_KNVBG.TabIndex = 3
        '
        'lbl_KNV_UseDB_KNVBG
        '
        Me.lbl_KNV_UseDB_KNVBG.AutoSize = True
        Me.lbl_KNV_UseDB_KNVBG.Location = New System.Drawing.Point(6, 43)
        Me.lbl_KNV_UseDB_KNVBG.Name = "lbl_KNV_UseDB_KNVBG"
    End Sub

End Class
