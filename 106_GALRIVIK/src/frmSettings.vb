Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        '
        'check_UseWhBookLagerAbgleich
        '
        Me.check_UseWhBookLagerAbgleich.UseVisualStyleBackColor = True
        '
        'check_LagerabgleichOnlyOnDetail
        '
        Me.check_LagerabgleichOnlyOnDetail.AutoSize = True
        Me.check_LagerabgleichOnlyOnDetail.Location = New System.Drawing.Point(34, 158)
        Me.check_LagerabgleichOnlyOnDetail.Name = "check_LagerabgleichOnlyOnDetail"
        Me.check_LagerabgleichOnlyOnDetail.Size = New System.Drawing.Size(235, 17)
        Me.check_LagerabgleichOnlyOnDetail.TabIndex = 6
        Me.check_LagerabgleichOnlyOnDetail.Text = "Lagerbestände nur bei Detailansicht abrufen"
        Me.check_LagerabgleichOnlyOnDetail.UseVisualStyleBackColor = True
        '
        'check_LagerServerNonThreaded
        '
        Me.check_LagerServerNonThreaded.AutoSize = True
        Me.check_LagerServerNonThreaded.Location = New System.Drawing.Point(34, 135)
        Me.check_LagerServerNonThreaded.Name = "check_LagerServerNonThreaded"
        Me.check_LagerServerNonThreaded.Size = New System.Drawing.Size(301, 17)
        Me.check_LagerServerNonThreaded.TabIndex = 5
        Me.check_LagerServerNonThreaded.Text = "Probleme beim Lagerabruf umgehen (nur wenn notwendig)"
        Me.check_LagerServerNonThreaded.UseVisualStyleBackColor = True
        '
        'check_LogLagerServer
        '
        Me.check_LogLagerServer.AutoSize = True
        Me.check_LogLagerServer.Enabled = False
        Me.check_LogLagerServer.Location = New System.Drawing.Point(34, 112)
        Me.check_LogLagerServer.Name = "check_LogLagerServer"
        Me.check_LogLagerServer.Size = New System.Drawing.Size(217, 17)
        Me.check_LogLagerServer.TabIndex = 4
        Me.check_LogLagerServer.Text = "Log-Funktion des ComServers aktivieren"
        Me.ToolTip1.SetToolTip(Me.check_LogLagerServer, "Diese Option sollte nur aktiviert werden wenn es zu Problemen mit dem Lagerserver" & _
                " gekommen ist. Sie wird nur für Problemlösungszwecke benötigt und sollte nur unt" & _
                "er Absprache mit Contoso aktiviert werden.")
        Me.check_LogLagerServer.UseVisualStyleBackColor = True
        '
        'check_UseLibrasLagerserver
        '
        Me.check_UseLibrasLagerserver.AutoSize = True
        Me.check_UseLibrasLagerserver.Location = New System.Drawing.Point(15, 18)
        Me.check_UseLibrasLagerserver.Name = "check_UseLibrasLagerserver"
        Me.check_UseLibrasLagerserver.Size = New System.Drawing.Size(256, 17)
        Me.check_UseLibrasLagerserver.TabIndex = 0
        Me.check_UseLibrasLagerserver.Text = "Lagerabgleich über LiBraS Datenbank aktivieren"
        Me.ToolTip1.SetToolTip(Me.check_UseLibrasLagerserver, "Aktiviert das Abrufen von Lagerinformationen aus der LiBraS Warenwirtschaft.")
        Me.check_UseLibrasLagerserver.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(31, 90)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(119, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Name des Lagerservers"
        '
        'txt_LagerServer_Name
        '
        Me.txt_LagerServer_Name.Location = New System.Drawing.Point(156, 87)
        Me.txt_LagerServer_Name.Name = "txt_LagerServer_Name"
        Me.txt_LagerServer_Name.Size = New System.Drawing.Size(253, 20)
        Me.txt_LagerServer_Name.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txt_LagerServer_Name, "Tragen Sie hier den Namen des Lagerservers ein, der Ihnen vom Hersteller des Ware" & _
                "nwirtschaftssystems mitgeteilt wurde. Achten Sie auf Groß- und Kleinschreibung.")
        '
        'check_UseComLagerServer
        '
        Me.check_UseComLagerServer.AutoSize = True
        Me.check_UseComLagerServer.Location = New System.Drawing.Point(15, 64)
        Me.check_UseComLagerServer.Name = "check_UseComLagerServer"
        Me.check_UseComLagerServer.Size = New System.Drawing.Size(227, 17)
        Me.check_UseComLagerServer.TabIndex = 1
        Me.check_UseComLagerServer.Text = "Lagerabgleich durch ComServer aktivieren"
        Me.ToolTip1.SetToolTip(Me.check_UseComLagerServer, "Aktiviert das Abrufen von Lagerinformationen aus den Warenwirtschaften Sort, Octo" & _
                "pus, Booksell und anderen.")
        Me.check_UseComLagerServer.UseVisualStyleBackColor = True
        '
        'tab_Zugang_FTP
        '
        Me.tab_Zugang_FTP.Controls.Add(Me.tabs_FTP)
        Me.tab_Zugang_FTP.Location = New System.Drawing.Point(4, 22)
        Me.tab_Zugang_FTP.Name = "tab_Zugang_FTP"
        Me.tab_Zugang_FTP.Size = New System.Drawing.Size(672, 336)
        Me.tab_Zugang_FTP.TabIndex = 10
        Me.tab_Zugang_FTP.Text = "FTP"
        Me.tab_Zugang_FTP.UseVisualStyleBackColor = True
        '
        'tabs_FTP
        '
        Me.tabs_FTP.Controls.Add(Me.tab_ftp_KOE)
        Me.tabs_FTP.Controls.Add(Me.tab_ftp_Bratavan)
        Me.tabs_FTP.Controls.Add(Me.tab_ftp_KNV)
        Me.tabs_FTP.Controls.Add(Me.tab_ftp_Umbreit)
        Me.tabs_FTP.Controls.Add(Me.tab_ftp_IBU)
        Me.tabs_FTP.Location = New System.Drawing.Point(-2, 0)
        Me.tabs_FTP.Name = "tabs_FTP"
        Me.tabs_FTP.SelectedIndex = 0
        Me.tabs_FTP.Size = New System.Drawing.Size(678, 224)
        Me.tabs_FTP.TabIndex = 8
        '
        'tab_ftp_KOE
        '
        Me.tab_ftp_KOE.Controls.Add(Me.check_KOE_FTPOLA)
        Me.tab_ftp_KOE.Controls.Add(Me.cmd_KOE_FTPTest)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_VerkehrsnummerVonKOE)
        Me.tab_ftp_KOE.Controls.Add(Me.Label76)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_KOE_FTP_SendFolder)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_KOE_FTP_Passwort)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_KOE_FTP_User)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_KOE_FTP_URL)
        Me.tab_ftp_KOE.Controls.Add(Me.Label59)
        Me.tab_ftp_KOE.Controls.Add(Me.Label61)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_KOE_FTP_ELSFolder)
        Me.tab_ftp_KOE.Controls.Add(Me.txt_KOE_FTP_ReceiveFolder)
        Me.tab_ftp_KOE.Controls.Add(Me.Label108)
        Me.tab_ftp_KOE.Controls.Add(Me.Label67)
        Me.tab_ftp_KOE.Controls.Add(Me.Label68)
        Me.tab_ftp_KOE.Controls.Add(Me.Label69)
        Me.tab_ftp_KOE.Controls.Add(Me.Label70)
        Me.tab_ftp_KOE.Location = New System.Drawing.Point(4, 22)
        Me.tab_ftp_KOE.Name = "tab_ftp_KOE"
        Me.tab_ftp_KOE.Size = New System.Drawing.Size(670, 198)
        Me.tab_ftp_KOE.TabIndex = 1
        Me.tab_ftp_KOE.Text = "Könemann"
        Me.tab_ftp_KOE.UseVisualStyleBackColor = True
        '
        'check_KOE_FTPOLA
        '
        Me.check_KOE_FTPOLA.AutoSize = True
        Me.check_KOE_FTPOLA.Location = New System.Drawing.Point(218, 31)
        Me.check_KOE_FTPOLA.Name = "check_KOE_FTPOLA"
        Me.check_KOE_FTPOLA.Size = New System.Drawing.Size(196, 17)
        Me.check_KOE_FTPOLA.TabIndex = 7
        Me.check_KOE_FTPOLA.Text = "Lieferbarkeitsbfrage (OLA) über FTP"
        Me.check_KOE_FTPOLA.UseVisualStyleBackColor = True
        '
        'cmd_KOE_FTPTest
        '
        Me.cmd_KOE_FTPTest.Location = New System.Drawing.Point(10, 133)
        Me.cmd_KOE_FTPTest.Name = "cmd_KOE_FTPTest"
        Me.cmd_KOE_FTPTest.Size = New System.Drawing.Size(182, 23)
        Me.cmd_KOE_FTPTest.TabIndex = 8
        Me.cmd_KOE_FTPTest.Text = "Zugangsdaten testen"
        Me.cmd_KOE_FTPTest.UseVisualStyleBackColor = True
        '
        'txt_VerkehrsnummerVonKOE
        '
        Me.txt_VerkehrsnummerVonKOE.Location = New System.Drawing.Point(92, 107)
        Me.txt_VerkehrsnummerVonKOE.MaxLength = 5
        Me.txt_VerkehrsnummerVonKOE.Name = "txt_VerkehrsnummerVonKOE"
        Me.txt_VerkehrsnummerVonKOE.Size = New System.Drawing.Size(100, 20)
        Me.txt_VerkehrsnummerVonKOE.TabIndex = 3
        Me.txt_VerkehrsnummerVonKOE.Text = "13993"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(7, 110)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(101, 13)
        Me.Label76.TabIndex = 27
        Me.Label76.Text = "Könemann VKN......"
        '
        'txt_KOE_FTP_SendFolder
        '
        Me.txt_KOE_FTP_SendFolder.Location = New System.Drawing.Point(332, 55)
        Me.txt_KOE_FTP_SendFolder.Name = "txt_KOE_FTP_SendFolder"
        Me.txt_KOE_FTP_SendFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_KOE_FTP_SendFolder.TabIndex = 4
        Me.txt_KOE_FTP_SendFolder.Text = "orders/?????/in"
        '
        'txt_KOE_FTP_Passwort
        '
        Me.txt_KOE_FTP_Passwort.Location = New System.Drawing.Point(92, 81)
        Me.txt_KOE_FTP_Passwort.Name = "txt_KOE_FTP_Passwort"
        Me.txt_KOE_FTP_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_FTP_Passwort.TabIndex = 2
        Me.txt_KOE_FTP_Passwort.UseSystemPasswordChar = True
        '
        'txt_KOE_FTP_User
        '
        Me.txt_KOE_FTP_User.Location = New System.Drawing.Point(92, 55)
        Me.txt_KOE_FTP_User.MaxLength = 20
        Me.txt_KOE_FTP_User.Name = "txt_KOE_FTP_User"
        Me.txt_KOE_FTP_User.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_FTP_User.TabIndex = 1
        '
        'txt_KOE_FTP_URL
        '
        Me.txt_KOE_FTP_URL.Location = New System.Drawing.Point(92, 29)
        Me.txt_KOE_FTP_URL.Name = "txt_KOE_FTP_URL"
        Me.txt_KOE_FTP_URL.Size = New System.Drawing.Size(100, 20)
        Me.txt_KOE_FTP_URL.TabIndex = 0
        Me.txt_KOE_FTP_URL.Text = "ftp.koenemann-bs.de"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(215, 58)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(128, 13)
        Me.Label59.TabIndex = 20
        Me.Label59.Text = "Sende Verzeichnis..........."
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(6, 84)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(92, 13)
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "Passwort.............."
        '
        'txt_KOE_FTP_ELSFolder
        '
        Me.txt_KOE_FTP_ELSFolder.Location = New System.Drawing.Point(332, 107)
        Me.txt_KOE_FTP_ELSFolder.Name = "txt_KOE_FTP_ELSFolder"
        Me.txt_KOE_FTP_ELSFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_KOE_FTP_ELSFolder.TabIndex = 6
        Me.txt_KOE_FTP_ELSFolder.Text = "orders/?????/els"
        '
        'txt_KOE_FTP_ReceiveFolder
        '
        Me.txt_KOE_FTP_ReceiveFolder.Location = New System.Drawing.Point(332, 81)
        Me.txt_KOE_FTP_ReceiveFolder.Name = "txt_KOE_FTP_ReceiveFolder"
        Me.txt_KOE_FTP_ReceiveFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_KOE_FTP_ReceiveFolder.TabIndex = 5
        Me.txt_KOE_FTP_ReceiveFolder.Text = "orders/?????/out"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(215, 110)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(129, 13)
        Me.Label108.TabIndex = 15
        Me.Label108.Text = "ELS-Verzeichnis..............."
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(7, 58)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 13)
        Me.Label67.TabIndex = 18
        Me.Label67.Text = "Benutzername..............."
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(215, 84)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(129, 13)
        Me.Label68.TabIndex = 15
        Me.Label68.Text = "Empfangs-Verzeichnis......"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(7, 32)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(91, 13)
        Me.Label69.TabIndex = 17
        Me.Label69.Text = "Hostname............"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(7, 9)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(148, 13)
        Me.Label70.TabIndex = 16
        Me.Label70.Text = "Könemann FTP Zugangdaten"
        '
        'tab_ftp_Bratavan
        '
        Me.tab_ftp_Bratavan.Controls.Add(Me.cmd_Bratavan_FTPTest)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_VerkehrsnummerVonBratavan)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_Bratavan_FTP_FeedbackFolder)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label80)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_Bratavan_FTP_ReceiveFolder)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_Bratavan_FTP_Passwort)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_Bratavan_FTP_User)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_Bratavan_FTP_URL)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label53)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label54)
        Me.tab_ftp_Bratavan.Controls.Add(Me.txt_Bratavan_FTP_SendFolder)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label55)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label93)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label56)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label57)
        Me.tab_ftp_Bratavan.Controls.Add(Me.Label58)
        Me.tab_ftp_Bratavan.Location = New System.Drawing.Point(4, 22)
        Me.tab_ftp_Bratavan.Name = "tab_ftp_Bratavan"
        Me.tab_ftp_Bratavan.Size = New System.Drawing.Size(670, 198)
        Me.tab_ftp_Bratavan.TabIndex = 0
        Me.tab_ftp_Bratavan.Text = "Bratavan"
        Me.tab_ftp_Bratavan.UseVisualStyleBackColor = True
        '
        'cmd_Bratavan_FTPTest
        '
        Me.cmd_Bratavan_FTPTest.Location = New System.Drawing.Point(10, 133)
        Me.cmd_Bratavan_FTPTest.Name = "cmd_Bratavan_FTPTest"
        Me.cmd_Bratavan_FTPTest.Size = New System.Drawing.Size(182, 23)
        Me.cmd_Bratavan_FTPTest.TabIndex = 7
        Me.cmd_Bratavan_FTPTest.Text = "Zugangsdaten testen"
        Me.cmd_Bratavan_FTPTest.UseVisualStyleBackColor = True
        '
        'txt_VerkehrsnummerVonBratavan
        '
        Me.txt_VerkehrsnummerVonBratavan.Location = New System.Drawing.Point(92, 107)
        Me.txt_VerkehrsnummerVonBratavan.Name = "txt_VerkehrsnummerVonBratavan"
        Me.txt_VerkehrsnummerVonBratavan.Size = New System.Drawing.Size(100, 20)
        Me.txt_VerkehrsnummerVonBratavan.TabIndex = 3
        Me.txt_VerkehrsnummerVonBratavan.Text = "13931"
        '
        'txt_Bratavan_FTP_FeedbackFolder
        '
        Me.txt_Bratavan_FTP_FeedbackFolder.Location = New System.Drawing.Point(335, 81)
        Me.txt_Bratavan_FTP_FeedbackFolder.Name = "txt_Bratavan_FTP_FeedbackFolder"
        Me.txt_Bratavan_FTP_FeedbackFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_Bratavan_FTP_FeedbackFolder.TabIndex = 6
        Me.txt_Bratavan_FTP_FeedbackFolder.Text = "/ERM/VXXXXX/BWA/"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(7, 110)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(96, 13)
        Me.Label80.TabIndex = 27
        Me.Label80.Text = "Bratavan VKN..............."
        '
        'txt_Bratavan_FTP_ReceiveFolder
        '
        Me.txt_Bratavan_FTP_ReceiveFolder.Location = New System.Drawing.Point(335, 29)
        Me.txt_Bratavan_FTP_ReceiveFolder.Name = "txt_Bratavan_FTP_ReceiveFolder"
        Me.txt_Bratavan_FTP_ReceiveFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_Bratavan_FTP_ReceiveFolder.TabIndex = 4
        Me.txt_Bratavan_FTP_ReceiveFolder.Text = "/ELS/VXXXXX/BWA/"
        '
        'txt_Bratavan_FTP_Passwort
        '
        Me.txt_Bratavan_FTP_Passwort.Location = New System.Drawing.Point(92, 81)
        Me.txt_Bratavan_FTP_Passwort.Name = "txt_Bratavan_FTP_Passwort"
        Me.txt_Bratavan_FTP_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_FTP_Passwort.TabIndex = 2
        Me.txt_Bratavan_FTP_Passwort.UseSystemPasswordChar = True
        '
        'txt_Bratavan_FTP_User
        '
        Me.txt_Bratavan_FTP_User.Location = New System.Drawing.Point(92, 55)
        Me.txt_Bratavan_FTP_User.Name = "txt_Bratavan_FTP_User"
        Me.txt_Bratavan_FTP_User.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_FTP_User.TabIndex = 1
        '
        'txt_Bratavan_FTP_URL
        '
        Me.txt_Bratavan_FTP_URL.Location = New System.Drawing.Point(92, 29)
        Me.txt_Bratavan_FTP_URL.Name = "txt_Bratavan_FTP_URL"
        Me.txt_Bratavan_FTP_URL.Size = New System.Drawing.Size(100, 20)
        Me.txt_Bratavan_FTP_URL.TabIndex = 0
        Me.txt_Bratavan_FTP_URL.Text = "ftp.librinet.de"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(218, 32)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(138, 13)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "ELS-Verzeichnis.................."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(7, 84)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 13)
        Me.Label54.TabIndex = 19
        Me.Label54.Text = "Passwort..............."
        '
        'txt_Bratavan_FTP_SendFolder
        '
        Me.txt_Bratavan_FTP_SendFolder.Location = New System.Drawing.Point(335, 55)
        Me.txt_Bratavan_FTP_SendFolder.Name = "txt_Bratavan_FTP_SendFolder"
        Me.txt_Bratavan_FTP_SendFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_Bratavan_FTP_SendFolder.TabIndex = 5
        Me.txt_Bratavan_FTP_SendFolder.Text = "/ORDER/VXXXXX/BWA/"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(7, 58)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(99, 13)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "Benutzername........"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(218, 84)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(126, 13)
        Me.Label93.TabIndex = 15
        Me.Label93.Text = "Rückmeldeverzeichnis...."
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(218, 58)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(119, 13)
        Me.Label56.TabIndex = 15
        Me.Label56.Text = "Sende-Verzeichnis........"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(7, 32)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(115, 13)
        Me.Label57.TabIndex = 17
        Me.Label57.Text = "Hostname...................."
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(7, 9)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(116, 13)
        Me.Label58.TabIndex = 16
        Me.Label58.Text = "Bratavan FTP Zugangdaten"
        '
        'tab_ftp_KNV
        '
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_SendFolder)
        Me.tab_ftp_KNV.Controls.Add(Me.cmd_KNV_FTPTest)
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_ReceiveFolder)
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_BestellanstaltVKN)
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_BSVerkehrsnummer)
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_Passwort)
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_User)
        Me.tab_ftp_KNV.Controls.Add(Me.Label84)
        Me.tab_ftp_KNV.Controls.Add(Me.txt_KNV_FTP_URL)
        Me.tab_ftp_KNV.Controls.Add(Me.Label83)
        Me.tab_ftp_KNV.Controls.Add(Me.Label60)
        Me.tab_ftp_KNV.Controls.Add(Me.Label63)
        Me.tab_ftp_KNV.Controls.Add(Me.Label64)
        Me.tab_ftp_KNV.Controls.Add(Me.Label62)
        Me.tab_ftp_KNV.Controls.Add(Me.Label65)
        Me.tab_ftp_KNV.Controls.Add(Me.Label66)
        Me.tab_ftp_KNV.Location = New System.Drawing.Point(4, 22)
        Me.tab_ftp_KNV.Name = "tab_ftp_KNV"
        Me.tab_ftp_KNV.Size = New System.Drawing.Size(670, 198)
        Me.tab_ftp_KNV.TabIndex = 3
        Me.tab_ftp_KNV.Text = "KNV"
        Me.tab_ftp_KNV.UseVisualStyleBackColor = True
        '
        'txt_KNV_FTP_SendFolder
        '
        Me.txt_KNV_FTP_SendFolder.Location = New System.Drawing.Point(391, 107)
        Me.txt_KNV_FTP_SendFolder.Name = "txt_KNV_FTP_SendFolder"
        Me.txt_KNV_FTP_SendFolder.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_SendFolder.TabIndex = 6
        Me.txt_KNV_FTP_SendFolder.Text = "~00?????/out"
        '
        'cmd_KNV_FTPTest
        '
        Me.cmd_KNV_FTPTest.Location = New System.Drawing.Point(10, 107)
        Me.cmd_KNV_FTPTest.Name = "cmd_KNV_FTPTest"
        Me.cmd_KNV_FTPTest.Size = New System.Drawing.Size(182, 23)
        Me.cmd_KNV_FTPTest.TabIndex = 7
        Me.cmd_KNV_FTPTest.Text = "Zugangsdaten testen"
        Me.cmd_KNV_FTPTest.UseVisualStyleBackColor = True
        '
        'txt_KNV_FTP_ReceiveFolder
        '
        Me.txt_KNV_FTP_ReceiveFolder.Location = New System.Drawing.Point(391, 81)
        Me.txt_KNV_FTP_ReceiveFolder.Name = "txt_KNV_FTP_ReceiveFolder"
        Me.txt_KNV_FTP_ReceiveFolder.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_ReceiveFolder.TabIndex = 5
        Me.txt_KNV_FTP_ReceiveFolder.Text = "~00?????/in"
        '
        'txt_KNV_FTP_BestellanstaltVKN
        '
        Me.txt_KNV_FTP_BestellanstaltVKN.Location = New System.Drawing.Point(391, 55)
        Me.txt_KNV_FTP_BestellanstaltVKN.Name = "txt_KNV_FTP_BestellanstaltVKN"
        Me.txt_KNV_FTP_BestellanstaltVKN.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_BestellanstaltVKN.TabIndex = 4
        Me.txt_KNV_FTP_BestellanstaltVKN.Text = "75269"
        '
        'txt_KNV_FTP_BSVerkehrsnummer
        '
        Me.txt_KNV_FTP_BSVerkehrsnummer.Location = New System.Drawing.Point(391, 29)
        Me.txt_KNV_FTP_BSVerkehrsnummer.Name = "txt_KNV_FTP_BSVerkehrsnummer"
        Me.txt_KNV_FTP_BSVerkehrsnummer.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_BSVerkehrsnummer.TabIndex = 3
        Me.txt_KNV_FTP_BSVerkehrsnummer.Text = "13540"
        '
        'txt_KNV_FTP_Passwort
        '
        Me.txt_KNV_FTP_Passwort.Location = New System.Drawing.Point(92, 81)
        Me.txt_KNV_FTP_Passwort.Name = "txt_KNV_FTP_Passwort"
        Me.txt_KNV_FTP_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_Passwort.TabIndex = 2
        Me.txt_KNV_FTP_Passwort.UseSystemPasswordChar = True
        '
        'txt_KNV_FTP_User
        '
        Me.txt_KNV_FTP_User.Location = New System.Drawing.Point(92, 55)
        Me.txt_KNV_FTP_User.Name = "txt_KNV_FTP_User"
        Me.txt_KNV_FTP_User.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_User.TabIndex = 1
        Me.txt_KNV_FTP_User.Text = "00?????"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(209, 58)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(185, 13)
        Me.Label84.TabIndex = 7
        Me.Label84.Text = "KNV-Bestellanstalt Verkehrsnummer..."
        '
        'txt_KNV_FTP_URL
        '
        Me.txt_KNV_FTP_URL.Location = New System.Drawing.Point(92, 29)
        Me.txt_KNV_FTP_URL.Name = "txt_KNV_FTP_URL"
        Me.txt_KNV_FTP_URL.Size = New System.Drawing.Size(100, 20)
        Me.txt_KNV_FTP_URL.TabIndex = 0
        Me.txt_KNV_FTP_URL.Text = "ftp.knv.de"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(209, 32)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(185, 13)
        Me.Label83.TabIndex = 7
        Me.Label83.Text = "KNV-BS-Verkehrsnummer..................."
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(209, 110)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(189, 13)
        Me.Label60.TabIndex = 8
        Me.Label60.Text = "Empfangs-Verzeichnis.........................."
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(7, 84)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(89, 13)
        Me.Label63.TabIndex = 7
        Me.Label63.Text = "Passwort............."
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(7, 58)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(90, 13)
        Me.Label64.TabIndex = 6
        Me.Label64.Text = "Benutzername....."
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(209, 84)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(194, 13)
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "Sende-Verzeichnis................................."
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(7, 32)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(103, 13)
        Me.Label65.TabIndex = 5
        Me.Label65.Text = "Hostname................"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(7, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(119, 13)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "KNV FTP Zugangdaten"
        '
        'tab_ftp_Umbreit
        '
        Me.tab_ftp_Umbreit.Controls.Add(Me.GroupBox37)
        Me.tab_ftp_Umbreit.Controls.Add(Me.GroupBox36)
        Me.tab_ftp_Umbreit.Location = New System.Drawing.Point(4, 22)
        Me.tab_ftp_Umbreit.Name = "tab_ftp_Umbreit"
        Me.tab_ftp_Umbreit.Size = New System.Drawing.Size(670, 198)
        Me.tab_ftp_Umbreit.TabIndex = 4
        Me.tab_ftp_Umbreit.Text = "Umbreit"
        Me.tab_ftp_Umbreit.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.txt_Umbreit_OLA_URL)
        Me.GroupBox37.Controls.Add(Me.txt_Umbreit_OLA_Passwort)
        Me.GroupBox37.Controls.Add(Me.Label72)
        Me.GroupBox37.Controls.Add(Me.txt_Umbreit_OLA_User)
        Me.GroupBox37.Controls.Add(Me.txt_Umbreit_OLA_Port)
        Me.GroupBox37.Controls.Add(Me.Label74)
        Me.GroupBox37.Controls.Add(Me.Label71)
        Me.GroupBox37.Controls.Add(Me.Label73)
        Me.GroupBox37.Location = New System.Drawing.Point(4, 132)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(516, 61)
        Me.GroupBox37.TabIndex = 26
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Sofortabfrage"
        Me.GroupBox37.Visible = False
        '
        'txt_Umbreit_OLA_URL
        '
        Me.txt_Umbreit_OLA_URL.Location = New System.Drawing.Point(91, 13)
        Me.txt_Umbreit_OLA_URL.Name = "txt_Umbreit_OLA_URL"
        Me.txt_Umbreit_OLA_URL.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_OLA_URL.TabIndex = 0
        Me.txt_Umbreit_OLA_URL.Text = "217.5.228.130"
        '
        'txt_Umbreit_OLA_Passwort
        '
        Me.txt_Umbreit_OLA_Passwort.Location = New System.Drawing.Point(334, 39)
        Me.txt_Umbreit_OLA_Passwort.Name = "txt_Umbreit_OLA_Passwort"
        Me.txt_Umbreit_OLA_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_OLA_Passwort.TabIndex = 3
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(106, 13)
        Me.Label72.TabIndex = 17
        Me.Label72.Text = "Hostname................."
        '
        'txt_Umbreit_OLA_User
        '
        Me.txt_Umbreit_OLA_User.Location = New System.Drawing.Point(334, 13)
        Me.txt_Umbreit_OLA_User.Name = "txt_Umbreit_OLA_User"
        Me.txt_Umbreit_OLA_User.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_OLA_User.TabIndex = 2
        '
        'txt_Umbreit_OLA_Port
        '
        Me.txt_Umbreit_OLA_Port.Location = New System.Drawing.Point(91, 39)
        Me.txt_Umbreit_OLA_Port.Name = "txt_Umbreit_OLA_Port"
        Me.txt_Umbreit_OLA_Port.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_OLA_Port.TabIndex = 1
        Me.txt_Umbreit_OLA_Port.Text = "5002"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(217, 39)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(131, 13)
        Me.Label74.TabIndex = 19
        Me.Label74.Text = "Passwort..........................."
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 42)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(113, 13)
        Me.Label71.TabIndex = 18
        Me.Label71.Text = "Port............................."
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(217, 16)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(123, 13)
        Me.Label73.TabIndex = 18
        Me.Label73.Text = "Benutzername................"
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.cmd_UMBREIT_FTPTest)
        Me.GroupBox36.Controls.Add(Me.txt_VerkehrsnummerVonUmbreit)
        Me.GroupBox36.Controls.Add(Me.Label82)
        Me.GroupBox36.Controls.Add(Me.txt_Umbreit_FTP_Passwort)
        Me.GroupBox36.Controls.Add(Me.txt_Umbreit_FTP_ReceiveFolder)
        Me.GroupBox36.Controls.Add(Me.txt_Umbreit_FTP_SendFolder)
        Me.GroupBox36.Controls.Add(Me.txt_Umbreit_FTP_User)
        Me.GroupBox36.Controls.Add(Me.Label78)
        Me.GroupBox36.Controls.Add(Me.Label81)
        Me.GroupBox36.Controls.Add(Me.Label75)
        Me.GroupBox36.Controls.Add(Me.Label79)
        Me.GroupBox36.Controls.Add(Me.Label77)
        Me.GroupBox36.Controls.Add(Me.txt_Umbreit_FTP_URL)
        Me.GroupBox36.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(516, 123)
        Me.GroupBox36.TabIndex = 25
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "FTP Zugangsdaten"
        '
        'cmd_UMBREIT_FTPTest
        '
        Me.cmd_UMBREIT_FTPTest.Location = New System.Drawing.Point(9, 94)
        Me.cmd_UMBREIT_FTPTest.Name = "cmd_UMBREIT_FTPTest"
        Me.cmd_UMBREIT_FTPTest.Size = New System.Drawing.Size(182, 23)
        Me.cmd_UMBREIT_FTPTest.TabIndex = 6
        Me.cmd_UMBREIT_FTPTest.Text = "Zugangsdaten testen"
        Me.cmd_UMBREIT_FTPTest.UseVisualStyleBackColor = True
        '
        'txt_VerkehrsnummerVonUmbreit
        '
        Me.txt_VerkehrsnummerVonUmbreit.Location = New System.Drawing.Point(334, 67)
        Me.txt_VerkehrsnummerVonUmbreit.Name = "txt_VerkehrsnummerVonUmbreit"
        Me.txt_VerkehrsnummerVonUmbreit.Size = New System.Drawing.Size(100, 20)
        Me.txt_VerkehrsnummerVonUmbreit.TabIndex = 5
        Me.txt_VerkehrsnummerVonUmbreit.Text = "24000"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(217, 70)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(134, 13)
        Me.Label82.TabIndex = 28
        Me.Label82.Text = "Umbreit VKN......................"
        '
        'txt_Umbreit_FTP_Passwort
        '
        Me.txt_Umbreit_FTP_Passwort.Location = New System.Drawing.Point(91, 67)
        Me.txt_Umbreit_FTP_Passwort.Name = "txt_Umbreit_FTP_Passwort"
        Me.txt_Umbreit_FTP_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_FTP_Passwort.TabIndex = 2
        Me.txt_Umbreit_FTP_Passwort.UseSystemPasswordChar = True
        '
        'txt_Umbreit_FTP_ReceiveFolder
        '
        Me.txt_Umbreit_FTP_ReceiveFolder.Location = New System.Drawing.Point(334, 41)
        Me.txt_Umbreit_FTP_ReceiveFolder.Name = "txt_Umbreit_FTP_ReceiveFolder"
        Me.txt_Umbreit_FTP_ReceiveFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_Umbreit_FTP_ReceiveFolder.TabIndex = 4
        '
        'txt_Umbreit_FTP_SendFolder
        '
        Me.txt_Umbreit_FTP_SendFolder.Location = New System.Drawing.Point(334, 15)
        Me.txt_Umbreit_FTP_SendFolder.Name = "txt_Umbreit_FTP_SendFolder"
        Me.txt_Umbreit_FTP_SendFolder.Size = New System.Drawing.Size(178, 20)
        Me.txt_Umbreit_FTP_SendFolder.TabIndex = 3
        '
        'txt_Umbreit_FTP_User
        '
        Me.txt_Umbreit_FTP_User.Location = New System.Drawing.Point(91, 41)
        Me.txt_Umbreit_FTP_User.Name = "txt_Umbreit_FTP_User"
        Me.txt_Umbreit_FTP_User.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_FTP_User.TabIndex = 1
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(6, 67)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(95, 13)
        Me.Label78.TabIndex = 19
        Me.Label78.Text = "Passwort..............."
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(6, 18)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(88, 13)
        Me.Label81.TabIndex = 17
        Me.Label81.Text = "Hostname..........."
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(217, 44)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(129, 13)
        Me.Label75.TabIndex = 20
        Me.Label75.Text = "Empfangs-Verzeichnis......"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(6, 44)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(93, 13)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "Benutzername......"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(217, 18)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(128, 13)
        Me.Label77.TabIndex = 20
        Me.Label77.Text = "Sende-Verzeichnis..........."
        '
        'txt_Umbreit_FTP_URL
        '
        Me.txt_Umbreit_FTP_URL.Location = New System.Drawing.Point(91, 15)
        Me.txt_Umbreit_FTP_URL.Name = "txt_Umbreit_FTP_URL"
        Me.txt_Umbreit_FTP_URL.Size = New System.Drawing.Size(100, 20)
        Me.txt_Umbreit_FTP_URL.TabIndex = 0
        Me.txt_Umbreit_FTP_URL.Text = "217.5.228.130"
        '
        'tab_ftp_IBU
        '
        Me.tab_ftp_IBU.Controls.Add(Me.check_IBU_FTP_BestellsatzOesterreich)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_IBUVerkehrsnummer)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_EigeneVerkehrsnummer)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_ClearingPasswort)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_SendFolder)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_Passwort)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_User)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_URL)
        Me.tab_ftp_IBU.Controls.Add(Me.txt_IBU_FTP_ELSFolder)
        Me.tab_ftp_IBU.Controls.Add(Me.check_FTP_IBU_Aktivate)
        Me.tab_ftp_IBU.Controls.Add(Me.Label114)
        Me.tab_ftp_IBU.Controls.Add(Me.Label113)
        Me.tab_ftp_IBU.Controls.Add(Me.cmd_IBU_FTPTest)
        Me.tab_ftp_IBU.Controls.Add(Me.lbl_ClearingPW)
        Me.tab_ftp_IBU.Controls.Add(Me.Label115)
        Me.tab_ftp_IBU.Controls.Add(Me.Label116)
        Me.tab_ftp_IBU.Controls.Add(Me.Label117)
        Me.tab_ftp_IBU.Controls.Add(Me.Label118)
        Me.tab_ftp_IBU.Controls.Add(Me.Label119)
        Me.tab_ftp_IBU.Location = New System.Drawing.Point(4, 22)
        Me.tab_ftp_IBU.Name = "tab_ftp_IBU"
        Me.tab_ftp_IBU.Size = New System.Drawing.Size(670, 198)
        Me.tab_ftp_IBU.TabIndex = 5
        Me.tab_ftp_IBU.Text = "IBU"
        Me.tab_ftp_IBU.UseVisualStyleBackColor = True
        '
        'check_IBU_FTP_BestellsatzOesterreich
        '
        Me.check_IBU_FTP_BestellsatzOesterreich.AutoSize = True
        Me.check_IBU_FTP_BestellsatzOesterreich.Location = New System.Drawing.Point(241, 132)
        Me.check_IBU_FTP_BestellsatzOesterreich.Name = "check_IBU_FTP_BestellsatzOesterreich"
        Me.check_IBU_FTP_BestellsatzOesterreich.Size = New System.Drawing.Size(189, 17)
        Me.check_IBU_FTP_BestellsatzOesterreich.TabIndex = 9
        Me.check_IBU_FTP_BestellsatzOesterreich.Text = "Bestellsatz für Österreich benutzen"
        Me.check_IBU_FTP_BestellsatzOesterreich.UseVisualStyleBackColor = True
        '
        'txt_IBU_FTP_IBUVerkehrsnummer
        '
        Me.txt_IBU_FTP_IBUVerkehrsnummer.Location = New System.Drawing.Point(420, 54)
        Me.txt_IBU_FTP_IBUVerkehrsnummer.Name = "txt_IBU_FTP_IBUVerkehrsnummer"
        Me.txt_IBU_FTP_IBUVerkehrsnummer.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_IBUVerkehrsnummer.TabIndex = 6
        Me.txt_IBU_FTP_IBUVerkehrsnummer.Text = "30800"
        '
        'txt_IBU_FTP_EigeneVerkehrsnummer
        '
        Me.txt_IBU_FTP_EigeneVerkehrsnummer.Location = New System.Drawing.Point(420, 28)
        Me.txt_IBU_FTP_EigeneVerkehrsnummer.Name = "txt_IBU_FTP_EigeneVerkehrsnummer"
        Me.txt_IBU_FTP_EigeneVerkehrsnummer.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_EigeneVerkehrsnummer.TabIndex = 5
        Me.txt_IBU_FTP_EigeneVerkehrsnummer.Text = "?????"
        '
        'txt_IBU_FTP_ClearingPasswort
        '
        Me.txt_IBU_FTP_ClearingPasswort.Location = New System.Drawing.Point(102, 106)
        Me.txt_IBU_FTP_ClearingPasswort.Name = "txt_IBU_FTP_ClearingPasswort"
        Me.txt_IBU_FTP_ClearingPasswort.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_ClearingPasswort.TabIndex = 4
        '
        'txt_IBU_FTP_SendFolder
        '
        Me.txt_IBU_FTP_SendFolder.Location = New System.Drawing.Point(420, 80)
        Me.txt_IBU_FTP_SendFolder.Name = "txt_IBU_FTP_SendFolder"
        Me.txt_IBU_FTP_SendFolder.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_SendFolder.TabIndex = 7
        Me.txt_IBU_FTP_SendFolder.Text = "/IBU/in"
        '
        'txt_IBU_FTP_Passwort
        '
        Me.txt_IBU_FTP_Passwort.Location = New System.Drawing.Point(102, 80)
        Me.txt_IBU_FTP_Passwort.Name = "txt_IBU_FTP_Passwort"
        Me.txt_IBU_FTP_Passwort.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_Passwort.TabIndex = 3
        Me.txt_IBU_FTP_Passwort.UseSystemPasswordChar = True
        '
        'txt_IBU_FTP_User
        '
        Me.txt_IBU_FTP_User.Location = New System.Drawing.Point(102, 54)
        Me.txt_IBU_FTP_User.Name = "txt_IBU_FTP_User"
        Me.txt_IBU_FTP_User.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_User.TabIndex = 2
        Me.txt_IBU_FTP_User.Text = "?????"
        '
        'txt_IBU_FTP_URL
        '
        Me.txt_IBU_FTP_URL.Location = New System.Drawing.Point(102, 28)
        Me.txt_IBU_FTP_URL.Name = "txt_IBU_FTP_URL"
        Me.txt_IBU_FTP_URL.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_URL.TabIndex = 1
        Me.txt_IBU_FTP_URL.Text = "ftp.ibunet.de"
        '
        'txt_IBU_FTP_ELSFolder
        '
        Me.txt_IBU_FTP_ELSFolder.Location = New System.Drawing.Point(420, 106)
        Me.txt_IBU_FTP_ELSFolder.Name = "txt_IBU_FTP_ELSFolder"
        Me.txt_IBU_FTP_ELSFolder.Size = New System.Drawing.Size(100, 20)
        Me.txt_IBU_FTP_ELSFolder.TabIndex = 8
        Me.txt_IBU_FTP_ELSFolder.Text = "/IBU/out"
        '
        'check_FTP_IBU_Aktivate
        '
        Me.check_FTP_IBU_Aktivate.AutoSize = True
        Me.check_FTP_IBU_Aktivate.Location = New System.Drawing.Point(10, 8)
        Me.check_FTP_IBU_Aktivate.Name = "check_FTP_IBU_Aktivate"
        Me.check_FTP_IBU_Aktivate.Size = New System.Drawing.Size(156, 17)
        Me.check_FTP_IBU_Aktivate.TabIndex = 0
        Me.check_FTP_IBU_Aktivate.Text = "IBU FTP Zugang aktivieren"
        Me.check_FTP_IBU_Aktivate.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(238, 57)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(206, 13)
        Me.Label114.TabIndex = 46
        Me.Label114.Text = "IBU Verkehrsnummer................................."
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(238, 31)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(221, 13)
        Me.Label113.TabIndex = 46
        Me.Label113.Text = "Eigene Verkehrsnummer................................."
        '
        'cmd_IBU_FTPTest
        '
        Me.cmd_IBU_FTPTest.Location = New System.Drawing.Point(10, 132)
        Me.cmd_IBU_FTPTest.Name = "cmd_IBU_FTPTest"
        Me.cmd_IBU_FTPTest.Size = New System.Drawing.Size(192, 23)
        Me.cmd_IBU_FTPTest.TabIndex = 10
        Me.cmd_IBU_FTPTest.Text = "Zugangsdaten testen"
        Me.cmd_IBU_FTPTest.UseVisualStyleBackColor = True
        '
        'lbl_ClearingPW
        '
        Me.lbl_ClearingPW.AutoSize = True
        Me.lbl_ClearingPW.Location = New System.Drawing.Point(7, 109)
        Me.lbl_ClearingPW.Name = "lbl_ClearingPW"
        Me.lbl_ClearingPW.Size = New System.Drawing.Size(115, 13)
        Me.lbl_ClearingPW.TabIndex = 36
        Me.lbl_ClearingPW.Text = "Clearing Passwort........"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(238, 109)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(186, 13)
        Me.Label115.TabIndex = 37
        Me.Label115.Text = "ELS-Verzeichnis.................................."
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(7, 83)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(98, 13)
        Me.Label116.TabIndex = 36
        Me.Label116.Text = "Passwort................"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(7, 57)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(102, 13)
        Me.Label117.TabIndex = 33
        Me.Label117.Text = "Benutzername........."
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(238, 83)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(194, 13)
        Me.Label118.TabIndex = 30
        Me.Label118.Text = "Sende-Verzeichnis................................."
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(7, 31)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(103, 13)
        Me.Label119.TabIndex = 32
        Me.Label119.Text = "Hostname................"
        '
        'tab_Export
        '
        Me.tab_Export.Controls.Add(Me.GroupBox11)
        Me.tab_Export.Location = New System.Drawing.Point(4, 40)
        Me.tab_Export.Name = "tab_Export"
        Me.tab_Export.Size = New System.Drawing.Size(674, 362)
        Me.tab_Export.TabIndex = 7
        Me.tab_Export.Text = "Export"
        Me.tab_Export.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.check_ExportBundleInfo)
        Me.GroupBox11.Controls.Add(Me.check_KeinAuflagenExport)
        Me.GroupBox11.Controls.Add(Me.check_ExportMitVerlagsadresse)
        Me.GroupBox11.Controls.Add(Me.check_ExportTXTDOS)
        Me.GroupBox11.Controls.Add(Me.txt_BestellmengeGroesserAls)
        Me.GroupBox11.Controls.Add(Me.check_BestellMengeGroesserAls)
        Me.GroupBox11.Controls.Add(Me.check_ExportViaF7)
        Me.GroupBox11.Controls.Add(Me.check_ArtikelInWarenkorbFreigeben)
        Me.GroupBox11.Controls.Add(Me.check_WarenkorbMengeAutomaitschSumieren)
        Me.GroupBox11.Controls.Add(Me.cmd_CoverExportPath)
        Me.GroupBox11.Controls.Add(Me.txt_CoverExportPath)
        Me.GroupBox11.Controls.Add(Me.Label30)
        Me.GroupBox11.Controls.Add(Me.check_CoverExport)
        Me.GroupBox11.Controls.Add(Me.check_SwitchToLibrasAfterExport)
        Me.GroupBox11.Controls.Add(Me.check_InstantExport)
        Me.GroupBox11.Controls.Add(Me.check_ExportTXT)
        Me.GroupBox11.Controls.Add(Me.check_ExportXML)
        Me.GroupBox11.Controls.Add(Me.txt_ExportPfad)
        Me.GroupBox11.Controls.Add(Me.Label2)
        Me.GroupBox11.Controls.Add(Me.btn_ExportPfad)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 13)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(662, 343)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Artikelexport"
        '
        'check_ExportBundleInfo
        '
        Me.check_ExportBundleInfo.AutoSize = True
        Me.check_ExportBundleInfo.Location = New System.Drawing.Point(181, 39)
        Me.check_ExportBundleInfo.Name = "check_ExportBundleInfo"
        Me.check_ExportBundleInfo.Size = New System.Drawing.Size(239, 17)
        Me.check_ExportBundleInfo.TabIndex = 21
        Me.check_ExportBundleInfo.Text = "Bundle-Artikel Informationen nicht exportieren"
        Me.check_ExportBundleInfo.UseVisualStyleBackColor = True
        '
        'check_KeinAuflagenExport
        '
        Me.check_KeinAuflagenExport.AutoSize = True
    End Sub

#End Region

End Class
