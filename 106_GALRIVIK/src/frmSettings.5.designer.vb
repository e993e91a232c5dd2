Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        lbl_KNV_UseDB_KNVBG.Size = New System.Drawing.Size(44, 13)
        lbl_KNV_UseDB_KNVBG.TabIndex = 2
        lbl_KNV_UseDB_KNVBG.Text = "KNVBG"
        cmb_KNV_UseDB_KNV.FormattingEnabled = True
        cmb_KNV_UseDB_KNV.Items.AddRange(New Object() {"Aktiv", "Manuell", "Deaktiviert"})
        cmb_KNV_UseDB_KNV.Location = New System.Drawing.Point(67, 16)
        cmb_KNV_UseDB_KNV.Name = "cmb_KNV_UseDB_KNV"
        cmb_KNV_UseDB_KNV.Size = New System.Drawing.Size(137, 21)
        cmb_KNV_UseDB_KNV.TabIndex = 1
        lbl_KNV_UseDB_KNV.AutoSize = True
        lbl_KNV_UseDB_KNV.Location = New System.Drawing.Point(6, 19)
        lbl_KNV_UseDB_KNV.Name = "lbl_KNV_UseDB_KNV"
        lbl_KNV_UseDB_KNV.Size = New System.Drawing.Size(29, 13)
        lbl_KNV_UseDB_KNV.TabIndex = 0
        lbl_KNV_UseDB_KNV.Text = "KNV"
        GroupBox8.Controls.Add(Me.check_KNV_AlteWarengruppensystematikAbrufen)
        GroupBox8.Controls.Add(Me.lbl_KNV_MaxHit)
        GroupBox8.Controls.Add(Me.lbl_KNV_RecordsPerRead)
        GroupBox8.Controls.Add(Me.txt_KNV_MaxHit)
        GroupBox8.Controls.Add(Me.txt_KNV_RecordsPerRead)
        GroupBox8.Location = New System.Drawing.Point(9, 141)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New System.Drawing.Size(227, 88)
        GroupBox8.TabIndex = 42
        GroupBox8.TabStop = False
        GroupBox8.Text = "Datensätze"
        check_KNV_AlteWarengruppensystematikAbrufen.AutoSize = True
        check_KNV_AlteWarengruppensystematikAbrufen.Location = New System.Drawing.Point(11, 65)
        check_KNV_AlteWarengruppensystematikAbrufen.Name = "check_KNV_AlteWarengruppensystematikAbrufen"
        check_KNV_AlteWarengruppensystematikAbrufen.Size = New System.Drawing.Size(206, 17)
        check_KNV_AlteWarengruppensystematikAbrufen.TabIndex = 49
        check_KNV_AlteWarengruppensystematikAbrufen.Text = "Alte Warengruppensystematik abrufen"
        check_KNV_AlteWarengruppensystematikAbrufen.UseVisualStyleBackColor = True
        lbl_KNV_MaxHit.AutoSize = True
        lbl_KNV_MaxHit.Location = New System.Drawing.Point(8, 45)
        lbl_KNV_MaxHit.Name = "lbl_KNV_MaxHit"
        lbl_KNV_MaxHit.Size = New System.Drawing.Size(64, 13)
        lbl_KNV_MaxHit.TabIndex = 25
        lbl_KNV_MaxHit.Text = "Max. Treffer"
        lbl_KNV_RecordsPerRead.AutoSize = True
        lbl_KNV_RecordsPerRead.Location = New System.Drawing.Point(8, 19)
        lbl_KNV_RecordsPerRead.Name = "lbl_KNV_RecordsPerRead"
        lbl_KNV_RecordsPerRead.Size = New System.Drawing.Size(87, 13)
        lbl_KNV_RecordsPerRead.TabIndex = 24
        lbl_KNV_RecordsPerRead.Text = "pro Lesevorgang"
        txt_KNV_MaxHit.Location = New System.Drawing.Point(104, 42)
        txt_KNV_MaxHit.Name = "txt_KNV_MaxHit"
        txt_KNV_MaxHit.Size = New System.Drawing.Size(100, 20)
        txt_KNV_MaxHit.TabIndex = 1
        txt_KNV_RecordsPerRead.Location = New System.Drawing.Point(104, 16)
        txt_KNV_RecordsPerRead.Name = "txt_KNV_RecordsPerRead"
        txt_KNV_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        txt_KNV_RecordsPerRead.TabIndex = 0
        check_KNV_StandardSuche.AutoSize = True
        check_KNV_StandardSuche.Location = New System.Drawing.Point(242, 65)
        check_KNV_StandardSuche.Name = "check_KNV_StandardSuche"
        check_KNV_StandardSuche.Size = New System.Drawing.Size(164, 17)
        check_KNV_StandardSuche.TabIndex = 41
        check_KNV_StandardSuche.Tag = "propertyBinding;KNVZugang;propIstStandardSuche"
        check_KNV_StandardSuche.Text = "Als Standardsuche markieren"
        check_KNV_StandardSuche.UseVisualStyleBackColor = True
        lbl_KNV_Passwort.AutoSize = True
        lbl_KNV_Passwort.Location = New System.Drawing.Point(6, 65)
        lbl_KNV_Passwort.Name = "lbl_KNV_Passwort"
        lbl_KNV_Passwort.Size = New System.Drawing.Size(125, 13)
        lbl_KNV_Passwort.TabIndex = 39
        lbl_KNV_Passwort.Text = "Passwort........................."
        lbl_KNV_Benutzername.AutoSize = True
        lbl_KNV_Benutzername.Location = New System.Drawing.Point(6, 39)
        lbl_KNV_Benutzername.Name = "lbl_KNV_Benutzername"
        lbl_KNV_Benutzername.Size = New System.Drawing.Size(120, 13)
        lbl_KNV_Benutzername.TabIndex = 38
        lbl_KNV_Benutzername.Text = "Benutzername..............."
        lbl_KNV_Verkehrsnummer.AutoSize = True
        lbl_KNV_Verkehrsnummer.Location = New System.Drawing.Point(6, 13)
        lbl_KNV_Verkehrsnummer.Name = "lbl_KNV_Verkehrsnummer"
        lbl_KNV_Verkehrsnummer.Size = New System.Drawing.Size(134, 13)
        lbl_KNV_Verkehrsnummer.TabIndex = 37
        lbl_KNV_Verkehrsnummer.Text = "Verkehrsnummer................"
        check_KNV_OnlineBenutzen.AutoSize = True
        check_KNV_OnlineBenutzen.Location = New System.Drawing.Point(242, 39)
        check_KNV_OnlineBenutzen.Name = "check_KNV_OnlineBenutzen"
        check_KNV_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        check_KNV_OnlineBenutzen.TabIndex = 36
        check_KNV_OnlineBenutzen.Tag = "propertyBinding;KNVZugang;propOnlineBenutzen"
        check_KNV_OnlineBenutzen.Text = "Onlinesuche verwenden"
        check_KNV_OnlineBenutzen.UseVisualStyleBackColor = True
        TabPage6.Controls.Add(GroupBox59)
        TabPage6.Controls.Add(GroupBox58)
        TabPage6.Controls.Add(check_Umbreit_OrderEbookFreigeschaltet)
        TabPage6.Controls.Add(GroupBox44)
        TabPage6.Controls.Add(txt_Umbreit_URL)
        TabPage6.Controls.Add(Label47)
        TabPage6.Controls.Add(btnUmbreitTest)
        TabPage6.Controls.Add(GroupBox9)
        TabPage6.Controls.Add(GroupBox10)
        TabPage6.Controls.Add(check_Umbreit_StandardSuche)
        TabPage6.Controls.Add(Label5)
        TabPage6.Controls.Add(Label7)
        TabPage6.Controls.Add(Label8)
        TabPage6.Controls.Add(check_Umbreit_OnlineBenutzen)
        TabPage6.Controls.Add(txt_Umbreit_Passwort)
        TabPage6.Controls.Add(txt_Umbreit_Benutzername)
        TabPage6.Controls.Add(txt_Umbreit_Verkehrsnummer)
        TabPage6.Location = New System.Drawing.Point(4, 22)
        TabPage6.Name = "TabPage6"
        TabPage6.Padding = New System.Windows.Forms.Padding(3)
        TabPage6.Size = New System.Drawing.Size(672, 336)
        TabPage6.TabIndex = 4
        TabPage6.Text = "Umbreit"
        TabPage6.UseVisualStyleBackColor = True
        GroupBox59.Controls.Add(txt_Umbreit_EbookEmailSignatur)
        GroupBox59.Location = New System.Drawing.Point(9, 221)
        GroupBox59.Name = "GroupBox59"
        GroupBox59.Size = New System.Drawing.Size(335, 109)
        GroupBox59.TabIndex = 56
        GroupBox59.TabStop = False
        GroupBox59.Text = "Emailsignatur für Ebook Käufe"
        txt_Umbreit_EbookEmailSignatur.Location = New System.Drawing.Point(11, 19)
        txt_Umbreit_EbookEmailSignatur.Multiline = True
        txt_Umbreit_EbookEmailSignatur.Name = "txt_Umbreit_EbookEmailSignatur"
        txt_Umbreit_EbookEmailSignatur.Size = New System.Drawing.Size(318, 84)
        txt_Umbreit_EbookEmailSignatur.TabIndex = 0
        GroupBox58.Controls.Add(check_Umbreit_DisableEbookExport)
        GroupBox58.Location = New System.Drawing.Point(350, 221)
        GroupBox58.Name = "GroupBox58"
        GroupBox58.Size = New System.Drawing.Size(316, 109)
        GroupBox58.TabIndex = 55
        GroupBox58.TabStop = False
        GroupBox58.Text = "Sonstiges"
        check_Umbreit_DisableEbookExport.AutoSize = True
        check_Umbreit_DisableEbookExport.Location = New System.Drawing.Point(11, 19)
        check_Umbreit_DisableEbookExport.Name = "check_Umbreit_DisableEbookExport"
        check_Umbreit_DisableEbookExport.Size = New System.Drawing.Size(265, 17)
        check_Umbreit_DisableEbookExport.TabIndex = 54
        check_Umbreit_DisableEbookExport.Text = "Exportieren und Bestellen von Ebooks unterbinden"
        check_Umbreit_DisableEbookExport.UseVisualStyleBackColor = True
        check_Umbreit_OrderEbookFreigeschaltet.AutoSize = True
        check_Umbreit_OrderEbookFreigeschaltet.Location = New System.Drawing.Point(242, 12)
        check_Umbreit_OrderEbookFreigeschaltet.Name = "check_Umbreit_OrderEbookFreigeschaltet"
        check_Umbreit_OrderEbookFreigeschaltet.Size = New System.Drawing.Size(270, 17)
        check_Umbreit_OrderEbookFreigeschaltet.TabIndex = 53
        check_Umbreit_OrderEbookFreigeschaltet.Text = "Bestellung von Ebooks durch Umbreit freigeschaltet"
        check_Umbreit_OrderEbookFreigeschaltet.UseVisualStyleBackColor = True
        GroupBox44.Controls.Add(txt_Umbreit_VerkehrsnummerLager)
        GroupBox44.Controls.Add(Label99)
        GroupBox44.Controls.Add(Label98)
        GroupBox44.Location = New System.Drawing.Point(458, 141)
        GroupBox44.Name = "GroupBox44"
        GroupBox44.Size = New System.Drawing.Size(208, 74)
        GroupBox44.TabIndex = 52
        GroupBox44.TabStop = False
        GroupBox44.Text = "Weitere Verkehrsnummern"
        txt_Umbreit_VerkehrsnummerLager.Location = New System.Drawing.Point(96, 19)
        txt_Umbreit_VerkehrsnummerLager.Name = "txt_Umbreit_VerkehrsnummerLager"
        txt_Umbreit_VerkehrsnummerLager.Size = New System.Drawing.Size(100, 20)
        txt_Umbreit_VerkehrsnummerLager.TabIndex = 53
        Label99.AutoSize = True
        Label99.Location = New System.Drawing.Point(6, 22)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(98, 13)
        Label99.TabIndex = 53
        Label99.Text = "Lager VKN............."
        Label98.AutoSize = True
        Label98.Location = New System.Drawing.Point(8, 22)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(0, 13)
        Label98.TabIndex = 53
        txt_Umbreit_URL.Location = New System.Drawing.Point(119, 88)
        txt_Umbreit_URL.Name = "txt_Umbreit_URL"
        txt_Umbreit_URL.Size = New System.Drawing.Size(333, 20)
        txt_Umbreit_URL.TabIndex = 51
        Label47.AutoSize = True
        Label47.Location = New System.Drawing.Point(6, 91)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(29, 13)
        Label47.TabIndex = 50
        Label47.Text = "URL"
        btnUmbreitTest.Location = New System.Drawing.Point(9, 114)
        btnUmbreitTest.Name = "btnUmbreitTest"
        btnUmbreitTest.Size = New System.Drawing.Size(227, 23)
        btnUmbreitTest.TabIndex = 49
        btnUmbreitTest.Text = "Zugangsdaten testen"
        btnUmbreitTest.UseVisualStyleBackColor = True
        GroupBox9.Controls.Add(cmb_Umbreit_UseDB_Umbreit)
        GroupBox9.Controls.Add(lbl_Umbreit_UseDB_Umbreit)
        GroupBox9.Location = New System.Drawing.Point(242, 141)
        GroupBox9.Name = "GroupBox9"
        GroupBox9.Size = New System.Drawing.Size(210, 74)
        GroupBox9.TabIndex = 48
        GroupBox9.TabStop = False
        GroupBox9.Text = "Datenbanken"
        cmb_Umbreit_UseDB_Umbreit.FormattingEnabled = True
        cmb_Umbreit_UseDB_Umbreit.Items.AddRange(New Object() {"Aktiv", "Manuell", "Deaktiviert"})
        cmb_Umbreit_UseDB_Umbreit.Location = New System.Drawing.Point(67, 16)
        cmb_Umbreit_UseDB_Umbreit.Name = "cmb_Umbreit_UseDB_Umbreit"
        cmb_Umbreit_UseDB_Umbreit.Size = New System.Drawing.Size(137, 21)
        cmb_Umbreit_UseDB_Umbreit.TabIndex = 1
        lbl_Umbreit_UseDB_Umbreit.AutoSize = True
        lbl_Umbreit_UseDB_Umbreit.Location = New System.Drawing.Point(6, 19)
        lbl_Umbreit_UseDB_Umbreit.Name = "lbl_Umbreit_UseDB_Umbreit"
        lbl_Umbreit_UseDB_Umbreit.Size = New System.Drawing.Size(43, 13)
        lbl_Umbreit_UseDB_Umbreit.TabIndex = 0
        lbl_Umbreit_UseDB_Umbreit.Text = "Umbreit"
        GroupBox10.Controls.Add(lbl_Umbreit_MaxHit)
        GroupBox10.Controls.Add(lbl_Umbreit_RecordsPerRead)
        GroupBox10.Controls.Add(txt_Umbreit_MaxHit)
        GroupBox10.Controls.Add(txt_Umbreit_RecordsPerRead)
        GroupBox10.Location = New System.Drawing.Point(9, 141)
        GroupBox10.Name = "GroupBox10"
        GroupBox10.Size = New System.Drawing.Size(227, 74)
        GroupBox10.TabIndex = 47
        GroupBox10.TabStop = False
        GroupBox10.Text = "Datensätze"
        lbl_Umbreit_MaxHit.AutoSize = True
        lbl_Umbreit_MaxHit.Location = New System.Drawing.Point(8, 47)
        lbl_Umbreit_MaxHit.Name = "lbl_Umbreit_MaxHit"
        lbl_Umbreit_MaxHit.Size = New System.Drawing.Size(64, 13)
        lbl_Umbreit_MaxHit.TabIndex = 25
        lbl_Umbreit_MaxHit.Text = "Max. Treffer"
        lbl_Umbreit_RecordsPerRead.AutoSize = True
        lbl_Umbreit_RecordsPerRead.Location = New System.Drawing.Point(8, 22)
        lbl_Umbreit_RecordsPerRead.Name = "lbl_Umbreit_RecordsPerRead"
        lbl_Umbreit_RecordsPerRead.Size = New System.Drawing.Size(87, 13)
        lbl_Umbreit_RecordsPerRead.TabIndex = 24
        lbl_Umbreit_RecordsPerRead.Text = "pro Lesevorgang"
        txt_Umbreit_MaxHit.Location = New System.Drawing.Point(104, 44)
        txt_Umbreit_MaxHit.Name = "txt_Umbreit_MaxHit"
        txt_Umbreit_MaxHit.Size = New System.Drawing.Size(100, 20)
        txt_Umbreit_MaxHit.TabIndex = 1
        txt_Umbreit_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        txt_Umbreit_RecordsPerRead.Name = "txt_Umbreit_RecordsPerRead"
        txt_Umbreit_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        txt_Umbreit_RecordsPerRead.TabIndex = 0
        check_Umbreit_StandardSuche.AutoSize = True
        check_Umbreit_StandardSuche.Location = New System.Drawing.Point(242, 65)
        check_Umbreit_StandardSuche.Name = "check_Umbreit_StandardSuche"
        check_Umbreit_StandardSuche.Size = New System.Drawing.Size(164, 17)
        check_Umbreit_StandardSuche.TabIndex = 46
        check_Umbreit_StandardSuche.Tag = "propertyBinding;KNVZugang;propIstStandardSuche"
        check_Umbreit_StandardSuche.Text = "Als Standardsuche markieren"
        check_Umbreit_StandardSuche.UseVisualStyleBackColor = True
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(6, 65)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(50, 13)
        Label5.TabIndex = 44
        Label5.Text = "Passwort"
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(6, 39)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(75, 13)
        Label7.TabIndex = 43
        Label7.Text = "Benutzername"
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(6, 13)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(86, 13)
        Label8.TabIndex = 42
        Label8.Text = "Verkehrsnummer"
        check_Umbreit_OnlineBenutzen.AutoSize = True
        check_Umbreit_OnlineBenutzen.Location = New System.Drawing.Point(242, 39)
        check_Umbreit_OnlineBenutzen.Name = "check_Umbreit_OnlineBenutzen"
        check_Umbreit_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        check_Umbreit_OnlineBenutzen.TabIndex = 41
        check_Umbreit_OnlineBenutzen.Tag = "propertyBinding;KNVZugang;propOnlineBenutzen"
        check_Umbreit_OnlineBenutzen.Text = "Onlinesuche verwenden"
        check_Umbreit_OnlineBenutzen.UseVisualStyleBackColor = True
        txt_Umbreit_Passwort.Location = New System.Drawing.Point(119, 62)
        txt_Umbreit_Passwort.Name = "txt_Umbreit_Passwort"
        txt_Umbreit_Passwort.Size = New System.Drawing.Size(117, 20)
        txt_Umbreit_Passwort.TabIndex = 38
        txt_Umbreit_Passwort.Tag = "propertyBinding;KNVZugang;propPassword"
        txt_Umbreit_Passwort.UseSystemPasswordChar = True
        txt_Umbreit_Benutzername.Location = New System.Drawing.Point(119, 36)
        txt_Umbreit_Benutzername.Name = "txt_Umbreit_Benutzername"
        txt_Umbreit_Benutzername.Size = New System.Drawing.Size(117, 20)
        txt_Umbreit_Benutzername.TabIndex = 37
        txt_Umbreit_Benutzername.Tag = "propertyBinding;KNVZugang;propBenutzer"
        txt_Umbreit_Verkehrsnummer.Location = New System.Drawing.Point(119, 10)
        txt_Umbreit_Verkehrsnummer.Name = "txt_Umbreit_Verkehrsnummer"
        txt_Umbreit_Verkehrsnummer.Size = New System.Drawing.Size(117, 20)
        txt_Umbreit_Verkehrsnummer.TabIndex = 36
        txt_Umbreit_Verkehrsnummer.Tag = "propertyBinding;KNVZugang;propVerkehrsnummer"
        TabPage7.Controls.Add(txt_ZVAB_URL)
        TabPage7.Controls.Add(Label48)
        TabPage7.Controls.Add(btn_AbeBooksTest)
        TabPage7.Controls.Add(GroupBox13)
        TabPage7.Controls.Add(GroupBox14)
        TabPage7.Controls.Add(check_ZVAB_StandardSuche)
        TabPage7.Controls.Add(Label15)
        TabPage7.Controls.Add(Label16)
        TabPage7.Controls.Add(Label17)
        TabPage7.Controls.Add(check_ZVAB_OnlineBenutzen)
        TabPage7.Controls.Add(txt_ZVAB_Passwort)
        TabPage7.Controls.Add(txt_ZVAB_Benutzername)
        TabPage7.Controls.Add(txt_ZVAB_Verkehrsnummer)
        TabPage7.Location = New System.Drawing.Point(4, 22)
        TabPage7.Name = "TabPage7"
        TabPage7.Padding = New System.Windows.Forms.Padding(3)
        TabPage7.Size = New System.Drawing.Size(672, 336)
        TabPage7.TabIndex = 5
        TabPage7.Text = "AbeBooks"
        TabPage7.UseVisualStyleBackColor = True
        txt_ZVAB_URL.Location = New System.Drawing.Point(119, 88)
        txt_ZVAB_URL.Name = "txt_ZVAB_URL"
        txt_ZVAB_URL.Size = New System.Drawing.Size(333, 20)
        txt_ZVAB_URL.TabIndex = 63
        Label48.AutoSize = True
        Label48.Location = New System.Drawing.Point(6, 91)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(29, 13)
        Label48.TabIndex = 62
        Label48.Text = "URL"
        btn_AbeBooksTest.Location = New System.Drawing.Point(9, 114)
        btn_AbeBooksTest.Name = "btn_AbeBooksTest"
        btn_AbeBooksTest.Size = New System.Drawing.Size(227, 23)
        btn_AbeBooksTest.TabIndex = 61
        btn_AbeBooksTest.Text = "Zugangsdaten testen"
        btn_AbeBooksTest.UseVisualStyleBackColor = True
        GroupBox13.Controls.Add(cmb_ZVAB_UseDB_ZVAB)
        GroupBox13.Controls.Add(Label10)
        GroupBox13.Location = New System.Drawing.Point(242, 141)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New System.Drawing.Size(210, 175)
        GroupBox13.TabIndex = 60
        GroupBox13.TabStop = False
        GroupBox13.Text = "Datenbanken"
        cmb_ZVAB_UseDB_ZVAB.FormattingEnabled = True
        cmb_ZVAB_UseDB_ZVAB.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        cmb_ZVAB_UseDB_ZVAB.Location = New System.Drawing.Point(67, 16)
        cmb_ZVAB_UseDB_ZVAB.Name = "cmb_ZVAB_UseDB_ZVAB"
        cmb_ZVAB_UseDB_ZVAB.Size = New System.Drawing.Size(137, 21)
        cmb_ZVAB_UseDB_ZVAB.TabIndex = 1
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(6, 19)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(56, 13)
        Label10.TabIndex = 0
        Label10.Text = "AbeBooks"
        GroupBox14.Controls.Add(Label12)
        GroupBox14.Controls.Add(Label14)
        GroupBox14.Controls.Add(txt_ZVAB_MaxHit)
        GroupBox14.Controls.Add(txt_ZVAB_RecordsPerRead)
        GroupBox14.Location = New System.Drawing.Point(9, 141)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(227, 175)
        GroupBox14.TabIndex = 59
        GroupBox14.TabStop = False
        GroupBox14.Text = "Datensätze"
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(8, 55)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(64, 13)
        Label12.TabIndex = 25
        Label12.Text = "Max. Treffer"
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(8, 22)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(87, 13)
        Label14.TabIndex = 24
        Label14.Text = "pro Lesevorgang"
        txt_ZVAB_MaxHit.Location = New System.Drawing.Point(104, 52)
        txt_ZVAB_MaxHit.Name = "txt_ZVAB_MaxHit"
        txt_ZVAB_MaxHit.Size = New System.Drawing.Size(100, 20)
        txt_ZVAB_MaxHit.TabIndex = 1
        txt_ZVAB_RecordsPerRead.Enabled = False
        txt_ZVAB_RecordsPerRead.Location = New System.Drawing.Point(104, 19)
        txt_ZVAB_RecordsPerRead.Name = "txt_ZVAB_RecordsPerRead"
        txt_ZVAB_RecordsPerRead.Size = New System.Drawing.Size(100, 20)
        txt_ZVAB_RecordsPerRead.TabIndex = 0
        check_ZVAB_StandardSuche.AutoSize = True
        check_ZVAB_StandardSuche.Location = New System.Drawing.Point(242, 65)
        check_ZVAB_StandardSuche.Name = "check_ZVAB_StandardSuche"
        check_ZVAB_StandardSuche.Size = New System.Drawing.Size(164, 17)
        check_ZVAB_StandardSuche.TabIndex = 58
        check_ZVAB_StandardSuche.Tag = "propertyBinding;KNVZugang;propIstStandardSuche"
        check_ZVAB_StandardSuche.Text = "Als Standardsuche markieren"
        check_ZVAB_StandardSuche.UseVisualStyleBackColor = True
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(6, 65)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(50, 13)
        Label15.TabIndex = 57
        Label15.Text = "Passwort"
        Label15.Visible = False
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(6, 39)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(75, 13)
        Label16.TabIndex = 56
        Label16.Text = "Benutzername"
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(6, 13)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(86, 13)
        Label17.TabIndex = 55
        Label17.Text = "Verkehrsnummer"
        Label17.Visible = False
        check_ZVAB_OnlineBenutzen.AutoSize = True
        check_ZVAB_OnlineBenutzen.Location = New System.Drawing.Point(242, 39)
        check_ZVAB_OnlineBenutzen.Name = "check_ZVAB_OnlineBenutzen"
        check_ZVAB_OnlineBenutzen.Size = New System.Drawing.Size(141, 17)
        check_ZVAB_OnlineBenutzen.TabIndex = 54
        check_ZVAB_OnlineBenutzen.Tag = "propertyBinding;KNVZugang;propOnlineBenutzen"
        check_ZVAB_OnlineBenutzen.Text = "Onlinesuche verwenden"
        check_ZVAB_OnlineBenutzen.UseVisualStyleBackColor = True
        txt_ZVAB_Passwort.Location = New System.Drawing.Point(119, 62)
        txt_ZVAB_Passwort.Name = "txt_ZVAB_Passwort"
        txt_ZVAB_Passwort.Size = New System.Drawing.Size(117, 20)
        txt_ZVAB_Passwort.TabIndex = 52
        txt_ZVAB_Passwort.Tag = "propertyBinding;KNVZugang;propPassword"
        txt_ZVAB_Passwort.UseSystemPasswordChar = True
        txt_ZVAB_Passwort.Visible = False
        txt_ZVAB_Benutzername.Location = New System.Drawing.Point(119, 36)
        txt_ZVAB_Benutzername.Name = "txt_ZVAB_Benutzername"
        txt_ZVAB_Benutzername.Size = New System.Drawing.Size(117, 20)
        txt_ZVAB_Benutzername.TabIndex = 51
        txt_ZVAB_Benutzername.Tag = "propertyBinding;KNVZugang;propBenutzer"
        txt_ZVAB_Verkehrsnummer.Location = New System.Drawing.Point(119, 10)
        txt_ZVAB_Verkehrsnummer.Name = "txt_ZVAB_Verkehrsnummer"
        txt_ZVAB_Verkehrsnummer.Size = New System.Drawing.Size(117, 20)
        txt_ZVAB_Verkehrsnummer.TabIndex = 50
        txt_ZVAB_Verkehrsnummer.Tag = "propertyBinding;KNVZugang;propVerkehrsnummer"
        txt_ZVAB_Verkehrsnummer.Visible = False
        LiBraS.Controls.Add(GroupBox30)
        LiBraS.Controls.Add(GroupBox20)
        LiBraS.Controls.Add(GroupBox17)
        LiBraS.Controls.Add(GroupBox16)
        LiBraS.Location = New System.Drawing.Point(4, 22)
        LiBraS.Name = "LiBraS"
        LiBraS.Padding = New System.Windows.Forms.Padding(3)
        LiBraS.Size = New System.Drawing.Size(672, 336)
        LiBraS.TabIndex = 6
        LiBraS.Text = "LiBraS"
        LiBraS.UseVisualStyleBackColor = True
        GroupBox30.Controls.Add(Label37)
        GroupBox30.Controls.Add(cmb_Libras_UseDB_Libras)
        GroupBox30.Location = New System.Drawing.Point(388, 86)
        GroupBox30.Name = "GroupBox30"
        GroupBox30.Size = New System.Drawing.Size(183, 62)
        GroupBox30.TabIndex = 65
        GroupBox30.TabStop = False
        GroupBox30.Text = "Datenbank"
        Label37.AutoSize = True
        Label37.Location = New System.Drawing.Point(8, 28)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(38, 13)
        Label37.TabIndex = 3
        Label37.Text = "LiBraS"
        cmb_Libras_UseDB_Libras.FormattingEnabled = True
        cmb_Libras_UseDB_Libras.Items.AddRange(New Object() {"Aktiv", "Manuell"})
        cmb_Libras_UseDB_Libras.Location = New System.Drawing.Point(62, 24)
        cmb_Libras_UseDB_Libras.Name = "cmb_Libras_UseDB_Libras"
        cmb_Libras_UseDB_Libras.Size = New System.Drawing.Size(113, 21)
        cmb_Libras_UseDB_Libras.TabIndex = 2
        GroupBox20.Controls.Add(Label88)
        GroupBox20.Controls.Add(cmb_LieferantNr_Standard)
        GroupBox20.Controls.Add(check_ImmerStandardlieferant)
        GroupBox20.Controls.Add(Label24)
        GroupBox20.Controls.Add(cmb_LieferantNr_KOE)
        GroupBox20.Controls.Add(Label22)
        GroupBox20.Controls.Add(Label23)
        GroupBox20.Controls.Add(cmb_LieferantNr_KNV)
        GroupBox20.Controls.Add(cmb_LieferantNr_Umbreit)
        GroupBox20.Controls.Add(Label26)
        GroupBox20.Controls.Add(cmb_LieferantNr_ZVAB)
        GroupBox20.Controls.Add(Label25)
        GroupBox20.Controls.Add(cmb_LieferantNr_VLB)
        GroupBox20.Controls.Add(Label21)
        GroupBox20.Controls.Add(cmb_LieferantNr_Bratavan)
        GroupBox20.Location = New System.Drawing.Point(9, 192)
        GroupBox20.Name = "GroupBox20"
        GroupBox20.Size = New System.Drawing.Size(562, 124)
        GroupBox20.TabIndex = 64
        GroupBox20.TabStop = False
        GroupBox20.Text = "Lieferanten"
        Label88.AutoSize = True
        Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label88.Location = New System.Drawing.Point(7, 18)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(104, 13)
        Label88.TabIndex = 68
        Label88.Text = "Standardlieferant"
        cmb_LieferantNr_Standard.FormattingEnabled = True
        cmb_LieferantNr_Standard.Location = New System.Drawing.Point(124, 15)
        cmb_LieferantNr_Standard.Name = "cmb_LieferantNr_Standard"
        cmb_LieferantNr_Standard.Size = New System.Drawing.Size(157, 21)
        cmb_LieferantNr_Standard.TabIndex = 67
        check_ImmerStandardlieferant.AutoSize = True
        check_ImmerStandardlieferant.Location = New System.Drawing.Point(287, 17)
        check_ImmerStandardlieferant.Name = "check_ImmerStandardlieferant"
        check_ImmerStandardlieferant.Size = New System.Drawing.Size(199, 17)
        check_ImmerStandardlieferant.TabIndex = 66
        check_ImmerStandardlieferant.Text = "Immer bei Standardlieferant bestellen"
        check_ImmerStandardlieferant.UseVisualStyleBackColor = True
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(7, 100)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(116, 13)
        Label24.TabIndex = 65
        Label24.Text = "Könemann LieferantNr:"
        cmb_LieferantNr_KOE.DropDownHeight = 300
        cmb_LieferantNr_KOE.DropDownWidth = 300
        cmb_LieferantNr_KOE.FormattingEnabled = True
        cmb_LieferantNr_KOE.IntegralHeight = False
        cmb_LieferantNr_KOE.Location = New System.Drawing.Point(124, 97)
        cmb_LieferantNr_KOE.MaxDropDownItems = 100
        cmb_LieferantNr_KOE.Name = "cmb_LieferantNr_KOE"
        cmb_LieferantNr_KOE.Size = New System.Drawing.Size(113, 21)
        cmb_LieferantNr_KOE.TabIndex = 65
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(7, 46)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(87, 13)
        Label22.TabIndex = 65
        Label22.Text = "KNV LieferantNr:"
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(284, 46)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(101, 13)
        Label23.TabIndex = 65
        Label23.Text = "Umbreit LieferantNr:"
        cmb_LieferantNr_KNV.DropDownHeight = 300
        cmb_LieferantNr_KNV.DropDownWidth = 300
        cmb_LieferantNr_KNV.FormattingEnabled = True
        cmb_LieferantNr_KNV.IntegralHeight = False
        cmb_LieferantNr_KNV.Location = New System.Drawing.Point(124, 43)
        cmb_LieferantNr_KNV.MaxDropDownItems = 100
        cmb_LieferantNr_KNV.Name = "cmb_LieferantNr_KNV"
        cmb_LieferantNr_KNV.Size = New System.Drawing.Size(113, 21)
        cmb_LieferantNr_KNV.TabIndex = 65
        cmb_LieferantNr_Umbreit.DropDownHeight = 300
        cmb_LieferantNr_Umbreit.DropDownWidth = 300
        cmb_LieferantNr_Umbreit.FormattingEnabled = True
        cmb_LieferantNr_Umbreit.IntegralHeight = False
        cmb_LieferantNr_Umbreit.Location = New System.Drawing.Point(401, 43)
        cmb_LieferantNr_Umbreit.MaxDropDownItems = 100
        cmb_LieferantNr_Umbreit.Name = "cmb_LieferantNr_Umbreit"
        cmb_LieferantNr_Umbreit.Size = New System.Drawing.Size(113, 21)
        cmb_LieferantNr_Umbreit.TabIndex = 65
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(284, 100)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(111, 13)
        Label26.TabIndex = 65
        Label26.Text = "AbeBooks LieferantNr"
        cmb_LieferantNr_ZVAB.DropDownHeight = 300
        cmb_LieferantNr_ZVAB.DropDownWidth = 300
        cmb_LieferantNr_ZVAB.FormattingEnabled = True
        cmb_LieferantNr_ZVAB.IntegralHeight = False
        cmb_LieferantNr_ZVAB.Location = New System.Drawing.Point(401, 97)
        cmb_LieferantNr_ZVAB.MaxDropDownItems = 100
        cmb_LieferantNr_ZVAB.Name = "cmb_LieferantNr_ZVAB"
        cmb_LieferantNr_ZVAB.Size = New System.Drawing.Size(113, 21)
        cmb_LieferantNr_ZVAB.TabIndex = 65
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(284, 73)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(85, 13)
        Label25.TabIndex = 65
        Label25.Text = "VLB LieferantNr:"
        cmb_LieferantNr_VLB.DropDownHeight = 300
        cmb_LieferantNr_VLB.DropDownWidth = 300
        cmb_LieferantNr_VLB.FormattingEnabled = True
        cmb_LieferantNr_VLB.IntegralHeight = False
        cmb_LieferantNr_VLB.Location = New System.Drawing.Point(401, 70)
        cmb_LieferantNr_VLB.MaxDropDownItems = 100
        cmb_LieferantNr_VLB.Name = "cmb_LieferantNr_VLB"
        cmb_LieferantNr_VLB.Size = New System.Drawing.Size(113, 21)
        cmb_LieferantNr_VLB.TabIndex = 0
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(7, 73)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(84, 13)
        Label21.TabIndex = 65
        Label21.Text = "Bratavan LieferantNr:"
        cmb_LieferantNr_Bratavan.DropDownHeight = 300
        cmb_LieferantNr_Bratavan.DropDownWidth = 300
        cmb_LieferantNr_Bratavan.FormattingEnabled = True
        cmb_LieferantNr_Bratavan.IntegralHeight = False
        cmb_LieferantNr_Bratavan.Location = New System.Drawing.Point(124, 70)
        cmb_LieferantNr_Bratavan.MaxDropDownItems = 100
        cmb_LieferantNr_Bratavan.Name = "cmb_LieferantNr_Bratavan"
        cmb_LieferantNr_Bratavan.Size = New System.Drawing.Size(113, 21)
        cmb_LieferantNr_Bratavan.TabIndex = 0
        GroupBox17.Controls.Add(Label4)
        GroupBox17.Controls.Add(txt_Libras_MaxHit)
        GroupBox17.Location = New System.Drawing.Point(388, 20)
        GroupBox17.Name = "GroupBox17"
        GroupBox17.Size = New System.Drawing.Size(183, 60)
        GroupBox17.TabIndex = 63
        GroupBox17.TabStop = False
        GroupBox17.Text = "Datenätze"
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(6, 19)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(64, 13)
        Label4.TabIndex = 25
        Label4.Text = "Max. Treffer"
        txt_Libras_MaxHit.Location = New System.Drawing.Point(102, 16)
        txt_Libras_MaxHit.Name = "txt_Libras_MaxHit"
        txt_Libras_MaxHit.Size = New System.Drawing.Size(73, 20)
        txt_Libras_MaxHit.TabIndex = 1
        GroupBox16.Controls.Add(btnLibrasTest)
        GroupBox16.Controls.Add(cmd_GetConnectionString)
        GroupBox16.Controls.Add(check_LiBraS_DBBenutzen)
        GroupBox16.Controls.Add(txt_LIBRAS_ConnectionString)
        GroupBox16.Controls.Add(Label3)
        GroupBox16.Controls.Add(check_Libras_StandardSuche)
        GroupBox16.Location = New System.Drawing.Point(9, 20)
        GroupBox16.Name = "GroupBox16"
        GroupBox16.Size = New System.Drawing.Size(373, 166)
        GroupBox16.TabIndex = 62
        GroupBox16.TabStop = False
        GroupBox16.Text = "LiBraS Anmeldung"
        btnLibrasTest.Location = New System.Drawing.Point(188, 137)
        btnLibrasTest.Name = "btnLibrasTest"
        btnLibrasTest.Size = New System.Drawing.Size(176, 23)
        btnLibrasTest.TabIndex = 62
        btnLibrasTest.Text = "Verbindung testen"
        btnLibrasTest.UseVisualStyleBackColor = True
        cmd_GetConnectionString.Location = New System.Drawing.Point(6, 137)
        cmd_GetConnectionString.Name = "cmd_GetConnectionString"
        cmd_GetConnectionString.Size = New System.Drawing.Size(176, 23)
        cmd_GetConnectionString.TabIndex = 61
        cmd_GetConnectionString.Text = "Automatisch ermittlen"
        cmd_GetConnectionString.UseVisualStyleBackColor = True
        check_LiBraS_DBBenutzen.AutoSize = True
        check_LiBraS_DBBenutzen.Location = New System.Drawing.Point(6, 19)
        check_LiBraS_DBBenutzen.Name = "check_LiBraS_DBBenutzen"
        check_LiBraS_DBBenutzen.Size = New System.Drawing.Size(150, 17)
        check_LiBraS_DBBenutzen.TabIndex = 0
        check_LiBraS_DBBenutzen.Text = "LiBraS Sortiment anzeigen"
        check_LiBraS_DBBenutzen.UseVisualStyleBackColor = True
        txt_LIBRAS_ConnectionString.Location = New System.Drawing.Point(6, 76)
        txt_LIBRAS_ConnectionString.Multiline = True
        txt_LIBRAS_ConnectionString.Name = "txt_LIBRAS_ConnectionString"
        txt_LIBRAS_ConnectionString.Size = New System.Drawing.Size(358, 61)
        txt_LIBRAS_ConnectionString.TabIndex = 1
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(6, 60)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(88, 13)
        Label3.TabIndex = 60
        Label3.Text = "ConnectionString"
        check_Libras_StandardSuche.AutoSize = True
        check_Libras_StandardSuche.Location = New System.Drawing.Point(6, 39)
        check_Libras_StandardSuche.Name = "check_Libras_StandardSuche"
        check_Libras_StandardSuche.Size = New System.Drawing.Size(164, 17)
        check_Libras_StandardSuche.TabIndex = 59
        check_Libras_StandardSuche.Tag = "propertyBinding;KNVZugang;propIstStandardSuche"
        check_Libras_StandardSuche.Text = "Als Standardsuche markieren"
        check_Libras_StandardSuche.UseVisualStyleBackColor = True
        tab_HWS.Controls.Add(GroupBox54)
        tab_HWS.Controls.Add(cmd_Belletra_RegisterAnbieter)
        tab_HWS.Controls.Add(check_BELLETRA_AngeboteGesucheEinstellenAktiv)
        tab_HWS.Controls.Add(GroupBox56)
        tab_HWS.Controls.Add(GroupBox57)
        tab_HWS.Controls.Add(Label154)
        tab_HWS.Controls.Add(check_BELLETRA_OnlineBenutzen)
        tab_HWS.Controls.Add(txt_BELLETRA_KundenNr)
        tab_HWS.Location = New System.Drawing.Point(4, 22)
        tab_HWS.Name = "tab_HWS"
        tab_HWS.Size = New System.Drawing.Size(672, 336)
        tab_HWS.TabIndex = 12
        tab_HWS.Text = "HWS"
        tab_HWS.UseVisualStyleBackColor = True
        GroupBox54.Controls.Add(txt_Anbieter_Telefon)
        GroupBox54.Controls.Add(Label160)
        GroupBox54.Controls.Add(txt_Anbierter_email)
        GroupBox54.Controls.Add(Label159)
        GroupBox54.Controls.Add(txt_Anbieter_Land)
        GroupBox54.Controls.Add(txt_Anbieter_Strasse)
        GroupBox54.Controls.Add(txt_Anbieter_Ort)
        GroupBox54.Controls.Add(txt_Anbieter_PLZ)
        GroupBox54.Controls.Add(txt_Anbieter_Name2)
        GroupBox54.Controls.Add(txt_Anbieter_Name1)
        GroupBox54.Controls.Add(txt_Anbieter_Firmenname)
        GroupBox54.Controls.Add(Label147)
        GroupBox54.Controls.Add(Label152)
        GroupBox54.Controls.Add(Label153)
        GroupBox54.Controls.Add(Label155)
        GroupBox54.Controls.Add(Label156)
        GroupBox54.Controls.Add(Label157)
        GroupBox54.Controls.Add(Label158)
        GroupBox54.Location = New System.Drawing.Point(4, 63)
        GroupBox54.Name = "GroupBox54"
        GroupBox54.Size = New System.Drawing.Size(662, 171)
        GroupBox54.TabIndex = 60
        GroupBox54.TabStop = False
        GroupBox54.Text = "Anbieterinformationen"
        txt_Anbieter_Telefon.Location = New System.Drawing.Point(386, 43)
        txt_Anbieter_Telefon.Name = "txt_Anbieter_Telefon"
        txt_Anbieter_Telefon.Size = New System.Drawing.Size(223, 20)
        txt_Anbieter_Telefon.TabIndex = 15
        Label160.AutoSize = True
        Label160.Location = New System.Drawing.Point(316, 46)
        Label160.Name = "Label160"
        Label160.Size = New System.Drawing.Size(55, 13)
        Label160.TabIndex = 14
        Label160.Text = "Telefon...."
        txt_Anbierter_email.Location = New System.Drawing.Point(386, 19)
        txt_Anbierter_email.Name = "txt_Anbierter_email"
        txt_Anbierter_email.Size = New System.Drawing.Size(223, 20)
        txt_Anbierter_email.TabIndex = 13
        Label159.AutoSize = True
        Label159.Location = New System.Drawing.Point(316, 22)
        Label159.Name = "Label159"
        Label159.Size = New System.Drawing.Size(44, 13)
        Label159.TabIndex = 12
        Label159.Text = "Email...."
        txt_Anbieter_Land.Location = New System.Drawing.Point(76, 139)
        txt_Anbieter_Land.Name = "txt_Anbieter_Land"
        txt_Anbieter_Land.Size = New System.Drawing.Size(223, 20)
        txt_Anbieter_Land.TabIndex = 11
        txt_Anbieter_Strasse.Location = New System.Drawing.Point(76, 91)
        txt_Anbieter_Strasse.Name = "txt_Anbieter_Strasse"
        txt_Anbieter_Strasse.Size = New System.Drawing.Size(223, 20)
        txt_Anbieter_Strasse.TabIndex = 7
        txt_Anbieter_Ort.Location = New System.Drawing.Point(164, 115)
        txt_Anbieter_Ort.Name = "txt_Anbieter_Ort"
        txt_Anbieter_Ort.Size = New System.Drawing.Size(135, 20)
        txt_Anbieter_Ort.TabIndex = 10
        txt_Anbieter_PLZ.Location = New System.Drawing.Point(76, 115)
        txt_Anbieter_PLZ.Name = "txt_Anbieter_PLZ"
        txt_Anbieter_PLZ.Size = New System.Drawing.Size(55, 20)
        txt_Anbieter_PLZ.TabIndex = 9
        txt_Anbieter_Name2.Location = New System.Drawing.Point(76, 67)
        txt_Anbieter_Name2.Name = "txt_Anbieter_Name2"
        txt_Anbieter_Name2.Size = New System.Drawing.Size(223, 20)
        txt_Anbieter_Name2.TabIndex = 6
        txt_Anbieter_Name1.Location = New System.Drawing.Point(76, 43)
        txt_Anbieter_Name1.Name = "txt_Anbieter_Name1"
    End Sub


End Class
