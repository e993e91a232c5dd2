Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'txt_Anbieter_Name1
        '
        Me.txt_Anbieter_Name1.Size = New System.Drawing.Size(223, 20)
        Me.txt_Anbieter_Name1.TabIndex = 5
        '
        'txt_Anbieter_Firmenname
        '
        Me.txt_Anbieter_Firmenname.Location = New System.Drawing.Point(76, 19)
        Me.txt_Anbieter_Firmenname.Name = "txt_Anbieter_Firmenname"
        Me.txt_Anbieter_Firmenname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Anbieter_Firmenname.TabIndex = 4
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(6, 142)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(85, 13)
        Me.Label147.TabIndex = 1
        Me.Label147.Text = "Land.................."
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(6, 94)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(78, 13)
        Me.Label152.TabIndex = 1
        Me.Label152.Text = "Strasse............"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(137, 118)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(39, 13)
        Me.Label153.TabIndex = 1
        Me.Label153.Text = "Ort......"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(6, 118)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(81, 13)
        Me.Label155.TabIndex = 1
        Me.Label155.Text = "PLZ.................."
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(6, 70)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(80, 13)
        Me.Label156.TabIndex = 1
        Me.Label156.Text = "Nachname......."
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(6, 46)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(73, 13)
        Me.Label157.TabIndex = 1
        Me.Label157.Text = "Vorname........"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(6, 22)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(76, 13)
        Me.Label158.TabIndex = 1
        Me.Label158.Text = "Firmenname...."
        '
        'cmd_Belletra_RegisterAnbieter
        '
        Me.cmd_Belletra_RegisterAnbieter.Location = New System.Drawing.Point(119, 36)
        Me.cmd_Belletra_RegisterAnbieter.Name = "cmd_Belletra_RegisterAnbieter"
        Me.cmd_Belletra_RegisterAnbieter.Size = New System.Drawing.Size(117, 23)
        Me.cmd_Belletra_RegisterAnbieter.TabIndex = 59
        Me.cmd_Belletra_RegisterAnbieter.Text = "registrieren"
        Me.cmd_Belletra_RegisterAnbieter.UseVisualStyleBackColor = True
        '
        'check_BELLETRA_AngeboteGesucheEinstellenAktiv
        '
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.AutoSize = True
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.Enabled = False
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.Location = New System.Drawing.Point(242, 40)
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.Name = "check_BELLETRA_AngeboteGesucheEinstellenAktiv"
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.Size = New System.Drawing.Size(272, 17)
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.TabIndex = 58
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.Text = "Einstellen von Angeboten und Gesuchen ist möglich"
        Me.check_BELLETRA_AngeboteGesucheEinstellenAktiv.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.cmb_BELLETRA_UseDB_BELLETRA)
        Me.GroupBox56.Controls.Add(Me.Label148)
        Me.GroupBox56.Controls.Add(Me.cmb_BELLETRA_UseDB_Angebote)
        Me.GroupBox56.Controls.Add(Me.Label145)
        Me.GroupBox56.Controls.Add(Me.cmb_BELLETRA_UseDB_Gesuche)
        Me.GroupBox56.Controls.Add(Me.Label151)
        Me.GroupBox56.Location = New System.Drawing.Point(242, 236)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(237, 97)
        Me.GroupBox56.TabIndex = 57
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "Datenbanken"
        '
        'cmb_BELLETRA_UseDB_BELLETRA
        '
        Me.cmb_BELLETRA_UseDB_BELLETRA.FormattingEnabled = True
        Me.cmb_BELLETRA_UseDB_BELLETRA.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_BELLETRA_UseDB_BELLETRA.Location = New System.Drawing.Point(91, 16)
        Me.cmb_BELLETRA_UseDB_BELLETRA.Name = "cmb_BELLETRA_UseDB_BELLETRA"
        Me.cmb_BELLETRA_UseDB_BELLETRA.Size = New System.Drawing.Size(137, 21)
        Me.cmb_BELLETRA_UseDB_BELLETRA.TabIndex = 5
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(6, 19)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(79, 13)
        Me.Label148.TabIndex = 4
        Me.Label148.Text = "DORDEREL Angebote"
        '
        'cmb_BELLETRA_UseDB_Angebote
        '
        Me.cmb_BELLETRA_UseDB_Angebote.FormattingEnabled = True
        Me.cmb_BELLETRA_UseDB_Angebote.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_BELLETRA_UseDB_Angebote.Location = New System.Drawing.Point(91, 70)
        Me.cmb_BELLETRA_UseDB_Angebote.Name = "cmb_BELLETRA_UseDB_Angebote"
        Me.cmb_BELLETRA_UseDB_Angebote.Size = New System.Drawing.Size(137, 21)
        Me.cmb_BELLETRA_UseDB_Angebote.TabIndex = 3
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(5, 73)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(53, 13)
        Me.Label145.TabIndex = 2
        Me.Label145.Text = "Angebote"
        '
        'cmb_BELLETRA_UseDB_Gesuche
        '
        Me.cmb_BELLETRA_UseDB_Gesuche.FormattingEnabled = True
        Me.cmb_BELLETRA_UseDB_Gesuche.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_BELLETRA_UseDB_Gesuche.Location = New System.Drawing.Point(91, 43)
        Me.cmb_BELLETRA_UseDB_Gesuche.Name = "cmb_BELLETRA_UseDB_Gesuche"
        Me.cmb_BELLETRA_UseDB_Gesuche.Size = New System.Drawing.Size(137, 21)
        Me.cmb_BELLETRA_UseDB_Gesuche.TabIndex = 1
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(5, 46)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(50, 13)
        Me.Label151.TabIndex = 0
        Me.Label151.Text = "Gesuche"
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.Label149)
        Me.GroupBox57.Controls.Add(Me.Label150)
        Me.GroupBox57.Controls.Add(Me.txt_BELLETRA_MaxHit)
        Me.GroupBox57.Controls.Add(Me.txt_BELLETRA_RecordsPerRead)
        Me.GroupBox57.Location = New System.Drawing.Point(9, 236)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(227, 97)
        Me.GroupBox57.TabIndex = 56
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "Datensätze"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(8, 55)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(64, 13)
        Me.Label149.TabIndex = 25
        Me.Label149.Text = "Max. Treffer"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Enabled = False
        Me.Label150.Location = New System.Drawing.Point(8, 22)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(87, 13)
        Me.Label150.TabIndex = 24
        Me.Label150.Text = "pro Lesevorgang"
        '
        'txt_BELLETRA_MaxHit
        '
        Me.txt_BELLETRA_MaxHit.Enabled = False
        Me.txt_BELLETRA_MaxHit.Location = New System.Drawing.Point(104, 52)
        Me.txt_BELLETRA_MaxHit.Name = "txt_BELLETRA_MaxHit"
        Me.txt_BELLETRA_MaxHit.Size = New System.Drawing.Size(100, 20)
        Me.txt_BELLETRA_MaxHit.TabIndex = 1
        Me.txt_BELLETRA_MaxHit.Text = "100"
        '
        'txt_BELLETRA_RecordsPerRead
        '
        Me.txt_BELLETRA_RecordsPerRead.Enabled = False
        Me.txt_BELLETRA_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        Me.txt_BELLETRA_RecordsPerRead.Name = "txt_BELLETRA_RecordsPerRead"
        Me.txt_BELLETRA_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        Me.txt_BELLETRA_RecordsPerRead.TabIndex = 0
        Me.txt_BELLETRA_RecordsPerRead.Text = "100"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(6, 13)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(81, 13)
        Me.Label154.TabIndex = 51
        Me.Label154.Text = "Kundennummer"
        '
        'check_BELLETRA_OnlineBenutzen
        '
        Me.check_BELLETRA_OnlineBenutzen.AutoSize = True
        Me.check_BELLETRA_OnlineBenutzen.Location = New System.Drawing.Point(242, 12)
        Me.check_BELLETRA_OnlineBenutzen.Name = "check_BELLETRA_OnlineBenutzen"
        Me.check_BELLETRA_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        Me.check_BELLETRA_OnlineBenutzen.TabIndex = 50
        Me.check_BELLETRA_OnlineBenutzen.Tag = "propertyBinding;KOEZugang;propOnlineBenutzen"
        Me.check_BELLETRA_OnlineBenutzen.Text = "Onlinesuche verwenden"
        Me.check_BELLETRA_OnlineBenutzen.UseVisualStyleBackColor = True
        '
        'txt_BELLETRA_KundenNr
        '
        Me.txt_BELLETRA_KundenNr.Enabled = False
        Me.txt_BELLETRA_KundenNr.Location = New System.Drawing.Point(119, 10)
        Me.txt_BELLETRA_KundenNr.MaxLength = 5
        Me.txt_BELLETRA_KundenNr.Name = "txt_BELLETRA_KundenNr"
        Me.txt_BELLETRA_KundenNr.Size = New System.Drawing.Size(117, 20)
        Me.txt_BELLETRA_KundenNr.TabIndex = 47
        Me.txt_BELLETRA_KundenNr.Tag = "propertyBinding;KOEZugang;propVerkehrsnummer"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox28)
        Me.TabPage1.Controls.Add(Me.GroupBox24)
        Me.TabPage1.Controls.Add(Me.GroupBox23)
        Me.TabPage1.Controls.Add(Me.GroupBox21)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(672, 336)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "Amazon"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label89)
        Me.GroupBox28.Controls.Add(Me.Label35)
        Me.GroupBox28.Controls.Add(Me.cmb_Amazon_Region)
        Me.GroupBox28.Controls.Add(Me.cmb_Amazon_UseDB_Amazon)
        Me.GroupBox28.Location = New System.Drawing.Point(260, 141)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(256, 100)
        Me.GroupBox28.TabIndex = 3
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Datenbank"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(8, 55)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(31, 13)
        Me.Label89.TabIndex = 4
        Me.Label89.Text = "Land"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 28)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Amazon"
        '
        'cmb_Amazon_Region
        '
        Me.cmb_Amazon_Region.FormattingEnabled = True
        Me.cmb_Amazon_Region.Items.AddRange(New Object() {"Deutschland", "Italien", "Frankreich", "USA", "UK"})
        Me.cmb_Amazon_Region.Location = New System.Drawing.Point(59, 52)
        Me.cmb_Amazon_Region.Name = "cmb_Amazon_Region"
        Me.cmb_Amazon_Region.Size = New System.Drawing.Size(145, 21)
        Me.cmb_Amazon_Region.TabIndex = 4
        '
        'cmb_Amazon_UseDB_Amazon
        '
        Me.cmb_Amazon_UseDB_Amazon.FormattingEnabled = True
        Me.cmb_Amazon_UseDB_Amazon.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_Amazon_UseDB_Amazon.Location = New System.Drawing.Point(59, 25)
        Me.cmb_Amazon_UseDB_Amazon.Name = "cmb_Amazon_UseDB_Amazon"
        Me.cmb_Amazon_UseDB_Amazon.Size = New System.Drawing.Size(145, 21)
        Me.cmb_Amazon_UseDB_Amazon.TabIndex = 2
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.check_ReplaceAmazonLogo)
        Me.GroupBox24.Controls.Add(Me.txt_AmazonAnzeigename)
        Me.GroupBox24.Controls.Add(Me.Label33)
        Me.GroupBox24.Location = New System.Drawing.Point(9, 141)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(245, 100)
        Me.GroupBox24.TabIndex = 2
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Verschiedenes"
        '
        'check_ReplaceAmazonLogo
        '
        Me.check_ReplaceAmazonLogo.AutoSize = True
        Me.check_ReplaceAmazonLogo.Location = New System.Drawing.Point(9, 59)
        Me.check_ReplaceAmazonLogo.Name = "check_ReplaceAmazonLogo"
        Me.check_ReplaceAmazonLogo.Size = New System.Drawing.Size(225, 17)
        Me.check_ReplaceAmazonLogo.TabIndex = 3
        Me.check_ReplaceAmazonLogo.Text = "Amazonlogo durch anderes Logo ersetzen"
        Me.check_ReplaceAmazonLogo.UseVisualStyleBackColor = True
        '
        'txt_AmazonAnzeigename
        '
        Me.txt_AmazonAnzeigename.Location = New System.Drawing.Point(83, 22)
        Me.txt_AmazonAnzeigename.Name = "txt_AmazonAnzeigename"
        Me.txt_AmazonAnzeigename.Size = New System.Drawing.Size(153, 20)
        Me.txt_AmazonAnzeigename.TabIndex = 3
        Me.txt_AmazonAnzeigename.Text = "Amazon"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Anzeigename"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label32)
        Me.GroupBox23.Controls.Add(Me.TextBox1)
        Me.GroupBox23.Controls.Add(Me.txt_Amazon_MaxHit)
        Me.GroupBox23.Controls.Add(Me.Label31)
        Me.GroupBox23.Location = New System.Drawing.Point(260, 20)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(256, 115)
        Me.GroupBox23.TabIndex = 1
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Datansätze"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "pro Lesevorgang"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(104, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 2
        '
        'txt_Amazon_MaxHit
        '
        Me.txt_Amazon_MaxHit.Location = New System.Drawing.Point(104, 52)
        Me.txt_Amazon_MaxHit.Name = "txt_Amazon_MaxHit"
        Me.txt_Amazon_MaxHit.Size = New System.Drawing.Size(100, 20)
        Me.txt_Amazon_MaxHit.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Max. Treffer:"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.check_Amazon_StandardSuche)
        Me.GroupBox21.Controls.Add(Me.check_Amazon_DBBenutzen)
        Me.GroupBox21.Location = New System.Drawing.Point(9, 20)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(245, 115)
        Me.GroupBox21.TabIndex = 0
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Amazon Datenbank"
        '
        'check_Amazon_StandardSuche
        '
        Me.check_Amazon_StandardSuche.AutoSize = True
        Me.check_Amazon_StandardSuche.Location = New System.Drawing.Point(6, 42)
        Me.check_Amazon_StandardSuche.Name = "check_Amazon_StandardSuche"
        Me.check_Amazon_StandardSuche.Size = New System.Drawing.Size(164, 17)
        Me.check_Amazon_StandardSuche.TabIndex = 0
        Me.check_Amazon_StandardSuche.Text = "Als Standardsuche markieren"
        Me.check_Amazon_StandardSuche.UseVisualStyleBackColor = True
        '
        'check_Amazon_DBBenutzen
        '
        Me.check_Amazon_DBBenutzen.AutoSize = True
        Me.check_Amazon_DBBenutzen.Location = New System.Drawing.Point(6, 19)
        Me.check_Amazon_DBBenutzen.Name = "check_Amazon_DBBenutzen"
        Me.check_Amazon_DBBenutzen.Size = New System.Drawing.Size(157, 17)
        Me.check_Amazon_DBBenutzen.TabIndex = 0
        Me.check_Amazon_DBBenutzen.Text = "Amazon Sortiment anzeigen"
        Me.check_Amazon_DBBenutzen.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.GroupBox29)
        Me.TabPage10.Controls.Add(Me.GroupBox25)
        Me.TabPage10.Controls.Add(Me.btn_BookLookerTest)
        Me.TabPage10.Controls.Add(Me.GroupBox26)
        Me.TabPage10.Controls.Add(Me.Label40)
        Me.TabPage10.Controls.Add(Me.Label41)
        Me.TabPage10.Controls.Add(Me.Label42)
        Me.TabPage10.Controls.Add(Me.txt_Booklooker_Passwort)
        Me.TabPage10.Controls.Add(Me.txt_Booklooker_Benutzername)
        Me.TabPage10.Controls.Add(Me.txt_Booklooker_Verkehrsnummer)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(672, 336)
        Me.TabPage10.TabIndex = 8
        Me.TabPage10.Text = "Booklooker"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label36)
        Me.GroupBox29.Controls.Add(Me.cmb_Booklooker_UseDB_Booklooker)
        Me.GroupBox29.Location = New System.Drawing.Point(260, 141)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(245, 100)
        Me.GroupBox29.TabIndex = 63
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Datenbank"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Booklooker"
        '
        'cmb_Booklooker_UseDB_Booklooker
        '
        Me.cmb_Booklooker_UseDB_Booklooker.FormattingEnabled = True
        Me.cmb_Booklooker_UseDB_Booklooker.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_Booklooker_UseDB_Booklooker.Location = New System.Drawing.Point(75, 25)
        Me.cmb_Booklooker_UseDB_Booklooker.Name = "cmb_Booklooker_UseDB_Booklooker"
        Me.cmb_Booklooker_UseDB_Booklooker.Size = New System.Drawing.Size(129, 21)
        Me.cmb_Booklooker_UseDB_Booklooker.TabIndex = 2
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.check_Booklooker_OnlineBenutzen)
        Me.GroupBox25.Controls.Add(Me.check_Booklooker_StandardSuche)
        Me.GroupBox25.Location = New System.Drawing.Point(9, 20)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(245, 115)
        Me.GroupBox25.TabIndex = 62
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Booklooker Datenbank"
        '
        'check_Booklooker_OnlineBenutzen
        '
        Me.check_Booklooker_OnlineBenutzen.AutoSize = True
        Me.check_Booklooker_OnlineBenutzen.Location = New System.Drawing.Point(6, 19)
        Me.check_Booklooker_OnlineBenutzen.Name = "check_Booklooker_OnlineBenutzen"
        Me.check_Booklooker_OnlineBenutzen.Size = New System.Drawing.Size(182, 17)
        Me.check_Booklooker_OnlineBenutzen.TabIndex = 54
        Me.check_Booklooker_OnlineBenutzen.Tag = "propertyBinding;KNVZugang;propOnlineBenutzen"
        Me.check_Booklooker_OnlineBenutzen.Text = "Booklooker Datenbank anzeigen"
        Me.check_Booklooker_OnlineBenutzen.UseVisualStyleBackColor = True
        '
        'check_Booklooker_StandardSuche
        '
        Me.check_Booklooker_StandardSuche.AutoSize = True
        Me.check_Booklooker_StandardSuche.Location = New System.Drawing.Point(6, 42)
        Me.check_Booklooker_StandardSuche.Name = "check_Booklooker_StandardSuche"
        Me.check_Booklooker_StandardSuche.Size = New System.Drawing.Size(164, 17)
        Me.check_Booklooker_StandardSuche.TabIndex = 58
        Me.check_Booklooker_StandardSuche.Tag = "propertyBinding;KNVZugang;propIstStandardSuche"
        Me.check_Booklooker_StandardSuche.Text = "Als Standardsuche markieren"
        Me.check_Booklooker_StandardSuche.UseVisualStyleBackColor = True
        '
        'btn_BookLookerTest
        '
        Me.btn_BookLookerTest.Location = New System.Drawing.Point(9, 112)
        Me.btn_BookLookerTest.Name = "btn_BookLookerTest"
        Me.btn_BookLookerTest.Size = New System.Drawing.Size(210, 23)
        Me.btn_BookLookerTest.TabIndex = 61
        Me.btn_BookLookerTest.Text = "Verbindung testen"
        Me.btn_BookLookerTest.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label38)
        Me.GroupBox26.Controls.Add(Me.Label39)
        Me.GroupBox26.Controls.Add(Me.txt_Booklooker_MaxHit)
        Me.GroupBox26.Controls.Add(Me.txt_Booklooker_RecordsPerRead)
        Me.GroupBox26.Location = New System.Drawing.Point(260, 20)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(245, 115)
        Me.GroupBox26.TabIndex = 59
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Datensätze"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 13)
        Me.Label38.TabIndex = 25
        Me.Label38.Text = "Max. Treffer"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(87, 13)
        Me.Label39.TabIndex = 24
        Me.Label39.Text = "pro Lesevorgang"
        '
        'txt_Booklooker_MaxHit
        '
        Me.txt_Booklooker_MaxHit.Location = New System.Drawing.Point(104, 52)
        Me.txt_Booklooker_MaxHit.Name = "txt_Booklooker_MaxHit"
        Me.txt_Booklooker_MaxHit.Size = New System.Drawing.Size(100, 20)
        Me.txt_Booklooker_MaxHit.TabIndex = 1
        Me.txt_Booklooker_MaxHit.Text = "150"
        '
        'txt_Booklooker_RecordsPerRead
        '
        Me.txt_Booklooker_RecordsPerRead.Enabled = False
        Me.txt_Booklooker_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        Me.txt_Booklooker_RecordsPerRead.Name = "txt_Booklooker_RecordsPerRead"
        Me.txt_Booklooker_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        Me.txt_Booklooker_RecordsPerRead.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(23, 300)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(50, 13)
        Me.Label40.TabIndex = 57
        Me.Label40.Text = "Passwort"
        Me.Label40.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(23, 274)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(75, 13)
        Me.Label41.TabIndex = 56
        Me.Label41.Text = "Benutzername"
        Me.Label41.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(23, 248)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 13)
        Me.Label42.TabIndex = 55
        Me.Label42.Text = "Verkehrssnummer"
        Me.Label42.Visible = False
        '
        'txt_Booklooker_Passwort
        '
        Me.txt_Booklooker_Passwort.Enabled = False
        Me.txt_Booklooker_Passwort.Location = New System.Drawing.Point(136, 297)
        Me.txt_Booklooker_Passwort.Name = "txt_Booklooker_Passwort"
        Me.txt_Booklooker_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_Booklooker_Passwort.TabIndex = 52
        Me.txt_Booklooker_Passwort.Tag = "propertyBinding;KNVZugang;propPassword"
        Me.txt_Booklooker_Passwort.UseSystemPasswordChar = True
        Me.txt_Booklooker_Passwort.Visible = False
        '
        'txt_Booklooker_Benutzername
        '
        Me.txt_Booklooker_Benutzername.Enabled = False
        Me.txt_Booklooker_Benutzername.Location = New System.Drawing.Point(136, 271)
        Me.txt_Booklooker_Benutzername.Name = "txt_Booklooker_Benutzername"
        Me.txt_Booklooker_Benutzername.Size = New System.Drawing.Size(100, 20)
        Me.txt_Booklooker_Benutzername.TabIndex = 51
        Me.txt_Booklooker_Benutzername.Tag = "propertyBinding;KNVZugang;propBenutzer"
        Me.txt_Booklooker_Benutzername.Visible = False
        '
        'txt_Booklooker_Verkehrsnummer
        '
        Me.txt_Booklooker_Verkehrsnummer.Enabled = False
        Me.txt_Booklooker_Verkehrsnummer.Location = New System.Drawing.Point(136, 245)
        Me.txt_Booklooker_Verkehrsnummer.Name = "txt_Booklooker_Verkehrsnummer"
        Me.txt_Booklooker_Verkehrsnummer.Size = New System.Drawing.Size(100, 20)
        Me.txt_Booklooker_Verkehrsnummer.TabIndex = 50
        Me.txt_Booklooker_Verkehrsnummer.Tag = "propertyBinding;KNVZugang;propVerkehrsnummer"
        Me.txt_Booklooker_Verkehrsnummer.Visible = False
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.GroupBox53)
        Me.TabPage12.Controls.Add(Me.check_Buchfreund_AbweichendeLieferanschrift)
        Me.TabPage12.Controls.Add(Me.grp_Buchfreund_Lieferadresse)
        Me.TabPage12.Controls.Add(Me.grp_Buchfreund_Rechnungsadresse)
        Me.TabPage12.Controls.Add(Me.check_Buchfreund_OnlineBenutzen)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(672, 336)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Buchfreund"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.cmb_Buchfreund_UseDB_Buchfreund)
        Me.GroupBox53.Controls.Add(Me.txt_Buchfreund_EmailAdresse)
        Me.GroupBox53.Controls.Add(Me.Label143)
        Me.GroupBox53.Controls.Add(Me.Label141)
        Me.GroupBox53.Location = New System.Drawing.Point(6, 57)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(660, 48)
        Me.GroupBox53.TabIndex = 6
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Grunddaten"
        '
        'cmb_Buchfreund_UseDB_Buchfreund
        '
        Me.cmb_Buchfreund_UseDB_Buchfreund.FormattingEnabled = True
        Me.cmb_Buchfreund_UseDB_Buchfreund.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        Me.cmb_Buchfreund_UseDB_Buchfreund.Location = New System.Drawing.Point(414, 17)
        Me.cmb_Buchfreund_UseDB_Buchfreund.Name = "cmb_Buchfreund_UseDB_Buchfreund"
        Me.cmb_Buchfreund_UseDB_Buchfreund.Size = New System.Drawing.Size(129, 21)
        Me.cmb_Buchfreund_UseDB_Buchfreund.TabIndex = 3
        '
        'txt_Buchfreund_EmailAdresse
        '
        Me.txt_Buchfreund_EmailAdresse.Location = New System.Drawing.Point(151, 17)
        Me.txt_Buchfreund_EmailAdresse.Name = "txt_Buchfreund_EmailAdresse"
        Me.txt_Buchfreund_EmailAdresse.Size = New System.Drawing.Size(148, 20)
        Me.txt_Buchfreund_EmailAdresse.TabIndex = 2
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(344, 20)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(81, 13)
        Me.Label143.TabIndex = 8
        Me.Label143.Text = "Datenbank......."
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(7, 20)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(157, 13)
        Me.Label141.TabIndex = 1
        Me.Label141.Text = "Email für Bestellbestätigung......."
        '
        'check_Buchfreund_AbweichendeLieferanschrift
        '
        Me.check_Buchfreund_AbweichendeLieferanschrift.AutoSize = True
        Me.check_Buchfreund_AbweichendeLieferanschrift.Location = New System.Drawing.Point(6, 34)
        Me.check_Buchfreund_AbweichendeLieferanschrift.Name = "check_Buchfreund_AbweichendeLieferanschrift"
        Me.check_Buchfreund_AbweichendeLieferanschrift.Size = New System.Drawing.Size(216, 17)
        Me.check_Buchfreund_AbweichendeLieferanschrift.TabIndex = 1
        Me.check_Buchfreund_AbweichendeLieferanschrift.Text = "Abweichende Lieferanschrift verwenden"
        Me.check_Buchfreund_AbweichendeLieferanschrift.UseVisualStyleBackColor = True
        '
        'grp_Buchfreund_Lieferadresse
        '
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Firmenname)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Vorname)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Nachname)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_PLZ)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Ort)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Strasse)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.txt_Buchfreund_LIEFERADRESSE_Land)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label139)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label138)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label137)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label136)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label135)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label134)
        Me.grp_Buchfreund_Lieferadresse.Controls.Add(Me.Label132)
        Me.grp_Buchfreund_Lieferadresse.Location = New System.Drawing.Point(342, 111)
        Me.grp_Buchfreund_Lieferadresse.Name = "grp_Buchfreund_Lieferadresse"
        Me.grp_Buchfreund_Lieferadresse.Size = New System.Drawing.Size(324, 171)
        Me.grp_Buchfreund_Lieferadresse.TabIndex = 2
        Me.grp_Buchfreund_Lieferadresse.TabStop = False
        Me.grp_Buchfreund_Lieferadresse.Text = "Lieferanschrift"
        '
        'txt_Buchfreund_LIEFERADRESSE_Firmenname
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Location = New System.Drawing.Point(78, 19)
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Name = "txt_Buchfreund_LIEFERADRESSE_Firmenname"
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.TabIndex = 1
        '
        'txt_Buchfreund_LIEFERADRESSE_Vorname
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Location = New System.Drawing.Point(78, 43)
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Name = "txt_Buchfreund_LIEFERADRESSE_Vorname"
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.TabIndex = 2
        '
        'txt_Buchfreund_LIEFERADRESSE_Nachname
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Location = New System.Drawing.Point(78, 67)
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Name = "txt_Buchfreund_LIEFERADRESSE_Nachname"
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.TabIndex = 3
        '
        'txt_Buchfreund_LIEFERADRESSE_PLZ
        '
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Location = New System.Drawing.Point(78, 115)
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Name = "txt_Buchfreund_LIEFERADRESSE_PLZ"
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Size = New System.Drawing.Size(55, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.TabIndex = 6
        '
        'txt_Buchfreund_LIEFERADRESSE_Hausnummer
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Location = New System.Drawing.Point(268, 91)
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Name = "txt_Buchfreund_LIEFERADRESSE_Hausnummer"
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Size = New System.Drawing.Size(33, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.TabIndex = 5
        '
        'txt_Buchfreund_LIEFERADRESSE_Ort
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Location = New System.Drawing.Point(166, 115)
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Name = "txt_Buchfreund_LIEFERADRESSE_Ort"
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Size = New System.Drawing.Size(135, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.TabIndex = 7
        '
        'txt_Buchfreund_LIEFERADRESSE_Strasse
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Location = New System.Drawing.Point(78, 91)
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Name = "txt_Buchfreund_LIEFERADRESSE_Strasse"
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Size = New System.Drawing.Size(184, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.TabIndex = 4
        '
        'txt_Buchfreund_LIEFERADRESSE_Land
        '
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Location = New System.Drawing.Point(78, 139)
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Name = "txt_Buchfreund_LIEFERADRESSE_Land"
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_LIEFERADRESSE_Land.TabIndex = 8
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(8, 142)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(85, 13)
        Me.Label139.TabIndex = 1
        Me.Label139.Text = "Land.................."
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(8, 94)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 13)
        Me.Label138.TabIndex = 1
        Me.Label138.Text = "Strasse.................."
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(139, 118)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(36, 13)
        Me.Label137.TabIndex = 1
        Me.Label137.Text = "Ort....."
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(8, 118)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(81, 13)
        Me.Label136.TabIndex = 1
        Me.Label136.Text = "PLZ.................."
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(8, 70)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(113, 13)
        Me.Label135.TabIndex = 1
        Me.Label135.Text = "Nachname.................."
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(8, 46)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(103, 13)
        Me.Label134.TabIndex = 1
        Me.Label134.Text = "Vorname.................."
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(8, 22)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(118, 13)
        Me.Label132.TabIndex = 1
        Me.Label132.Text = "Firmenname.................."
        '
        'grp_Buchfreund_Rechnungsadresse
        '
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Land)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Strasse)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Ort)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Hausnummer)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_PLZ)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Nachname)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Vorname)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.txt_Buchfreund_RECHNUNG_Firmenname)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label130)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label129)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label131)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label128)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label127)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label126)
        Me.grp_Buchfreund_Rechnungsadresse.Controls.Add(Me.Label125)
        Me.grp_Buchfreund_Rechnungsadresse.Location = New System.Drawing.Point(6, 111)
        Me.grp_Buchfreund_Rechnungsadresse.Name = "grp_Buchfreund_Rechnungsadresse"
        Me.grp_Buchfreund_Rechnungsadresse.Size = New System.Drawing.Size(316, 171)
        Me.grp_Buchfreund_Rechnungsadresse.TabIndex = 1
        Me.grp_Buchfreund_Rechnungsadresse.TabStop = False
        Me.grp_Buchfreund_Rechnungsadresse.Text = "Rechnungsanschrift"
        '
        'txt_Buchfreund_RECHNUNG_Land
        '
        Me.txt_Buchfreund_RECHNUNG_Land.Location = New System.Drawing.Point(76, 139)
        Me.txt_Buchfreund_RECHNUNG_Land.Name = "txt_Buchfreund_RECHNUNG_Land"
        Me.txt_Buchfreund_RECHNUNG_Land.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Land.TabIndex = 11
        '
        'txt_Buchfreund_RECHNUNG_Strasse
        '
        Me.txt_Buchfreund_RECHNUNG_Strasse.Location = New System.Drawing.Point(76, 91)
        Me.txt_Buchfreund_RECHNUNG_Strasse.Name = "txt_Buchfreund_RECHNUNG_Strasse"
        Me.txt_Buchfreund_RECHNUNG_Strasse.Size = New System.Drawing.Size(184, 20)
        Me.txt_Buchfreund_RECHNUNG_Strasse.TabIndex = 7
        '
        'txt_Buchfreund_RECHNUNG_Ort
        '
        Me.txt_Buchfreund_RECHNUNG_Ort.Location = New System.Drawing.Point(164, 115)
        Me.txt_Buchfreund_RECHNUNG_Ort.Name = "txt_Buchfreund_RECHNUNG_Ort"
        Me.txt_Buchfreund_RECHNUNG_Ort.Size = New System.Drawing.Size(135, 20)
        Me.txt_Buchfreund_RECHNUNG_Ort.TabIndex = 10
        '
        'txt_Buchfreund_RECHNUNG_Hausnummer
        '
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Location = New System.Drawing.Point(266, 91)
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Name = "txt_Buchfreund_RECHNUNG_Hausnummer"
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Size = New System.Drawing.Size(33, 20)
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.TabIndex = 8
        '
        'txt_Buchfreund_RECHNUNG_PLZ
        '
        Me.txt_Buchfreund_RECHNUNG_PLZ.Location = New System.Drawing.Point(76, 115)
        Me.txt_Buchfreund_RECHNUNG_PLZ.Name = "txt_Buchfreund_RECHNUNG_PLZ"
        Me.txt_Buchfreund_RECHNUNG_PLZ.Size = New System.Drawing.Size(55, 20)
        Me.txt_Buchfreund_RECHNUNG_PLZ.TabIndex = 9
        '
        'txt_Buchfreund_RECHNUNG_Nachname
        '
        Me.txt_Buchfreund_RECHNUNG_Nachname.Location = New System.Drawing.Point(76, 67)
        Me.txt_Buchfreund_RECHNUNG_Nachname.Name = "txt_Buchfreund_RECHNUNG_Nachname"
        Me.txt_Buchfreund_RECHNUNG_Nachname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Nachname.TabIndex = 6
        '
        'txt_Buchfreund_RECHNUNG_Vorname
        '
        Me.txt_Buchfreund_RECHNUNG_Vorname.Location = New System.Drawing.Point(76, 43)
        Me.txt_Buchfreund_RECHNUNG_Vorname.Name = "txt_Buchfreund_RECHNUNG_Vorname"
        Me.txt_Buchfreund_RECHNUNG_Vorname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Vorname.TabIndex = 5
        '
        'txt_Buchfreund_RECHNUNG_Firmenname
        '
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Location = New System.Drawing.Point(76, 19)
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Name = "txt_Buchfreund_RECHNUNG_Firmenname"
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Size = New System.Drawing.Size(223, 20)
        Me.txt_Buchfreund_RECHNUNG_Firmenname.TabIndex = 4
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(6, 142)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(85, 13)
        Me.Label130.TabIndex = 1
        Me.Label130.Text = "Land.................."
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(6, 94)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(78, 13)
        Me.Label129.TabIndex = 1
        Me.Label129.Text = "Strasse............"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(137, 118)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(39, 13)
        Me.Label131.TabIndex = 1
        Me.Label131.Text = "Ort......"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(6, 118)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(81, 13)
        Me.Label128.TabIndex = 1
        Me.Label128.Text = "PLZ.................."
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(6, 70)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(80, 13)
        Me.Label127.TabIndex = 1
        Me.Label127.Text = "Nachname......."
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(6, 46)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(73, 13)
        Me.Label126.TabIndex = 1
        Me.Label126.Text = "Vorname........"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(6, 22)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(76, 13)
        Me.Label125.TabIndex = 1
        Me.Label125.Text = "Firmenname...."
        '
        'check_Buchfreund_OnlineBenutzen
        '
        Me.check_Buchfreund_OnlineBenutzen.AutoSize = True
        Me.check_Buchfreund_OnlineBenutzen.Location = New System.Drawing.Point(6, 14)
        Me.check_Buchfreund_OnlineBenutzen.Name = "check_Buchfreund_OnlineBenutzen"
        Me.check_Buchfreund_OnlineBenutzen.Size = New System.Drawing.Size(133, 17)
        Me.check_Buchfreund_OnlineBenutzen.TabIndex = 0
        Me.check_Buchfreund_OnlineBenutzen.Text = "Onlinesuche Benutzen"
        Me.check_Buchfreund_OnlineBenutzen.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.check_ForceLibrasFilialbestände)
        Me.TabPage11.Controls.Add(Me.Label169)
        Me.TabPage11.Controls.Add(Me.txt_WhBookApiKey)
        Me.TabPage11.Controls.Add(Me.check_UseWhBookLagerAbgleich)
        Me.TabPage11.Controls.Add(Me.check_LagerabgleichOnlyOnDetail)
        Me.TabPage11.Controls.Add(Me.check_LagerServerNonThreaded)
        Me.TabPage11.Controls.Add(Me.check_LogLagerServer)
        Me.TabPage11.Controls.Add(Me.check_UseLibrasLagerserver)
        Me.TabPage11.Controls.Add(Me.Label50)
        Me.TabPage11.Controls.Add(Me.txt_LagerServer_Name)
        Me.TabPage11.Controls.Add(Me.check_UseComLagerServer)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(672, 336)
        Me.TabPage11.TabIndex = 9
        Me.TabPage11.Text = "Lagerserver"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(31, 201)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(40, 13)
        Me.Label169.TabIndex = 9
        Me.Label169.Text = "ApiKey"
        '
        'txt_WhBookApiKey
        '
        Me.txt_WhBookApiKey.Location = New System.Drawing.Point(77, 198)
        Me.txt_WhBookApiKey.Name = "txt_WhBookApiKey"
        Me.txt_WhBookApiKey.Size = New System.Drawing.Size(332, 20)
        Me.txt_WhBookApiKey.TabIndex = 8
        '
        'check_UseWhBookLagerAbgleich
        '
        Me.check_UseWhBookLagerAbgleich.AutoSize = True
        Me.check_UseWhBookLagerAbgleich.Location = New System.Drawing.Point(15, 181)
        Me.check_UseWhBookLagerAbgleich.Name = "check_UseWhBookLagerAbgleich"
        Me.check_UseWhBookLagerAbgleich.Size = New System.Drawing.Size(179, 17)
        Me.check_UseWhBookLagerAbgleich.TabIndex = 7
        Me.check_UseWhBookLagerAbgleich.Text = "Lagerabgleich über whBook API"
    End Sub
End Class
