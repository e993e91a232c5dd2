Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Wichtig: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tab_Allgemein.Size = New System.Drawing.Size(674, 362)
        Me.tab_Allgemein.TabIndex = 9
        Me.tab_Allgemein.Text = "Allgemein"
        Me.tab_Allgemein.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.check_EnableLog)
        Me.GroupBox55.Location = New System.Drawing.Point(572, 130)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(98, 103)
        Me.GroupBox55.TabIndex = 9
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "Log Funktion"
        '
        'check_EnableLog
        '
        Me.check_EnableLog.AutoSize = True
        Me.check_EnableLog.Location = New System.Drawing.Point(5, 19)
        Me.check_EnableLog.Name = "check_EnableLog"
        Me.check_EnableLog.Size = New System.Drawing.Size(93, 17)
        Me.check_EnableLog.TabIndex = 2
        Me.check_EnableLog.Text = "Log aktivieren"
        Me.check_EnableLog.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.cmb_AutomatischesUpdate)
        Me.GroupBox34.Controls.Add(Me.Label51)
        Me.GroupBox34.Location = New System.Drawing.Point(8, 239)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(558, 53)
        Me.GroupBox34.TabIndex = 8
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Automatisches Update"
        '
        'cmb_AutomatischesUpdate
        '
        Me.cmb_AutomatischesUpdate.FormattingEnabled = True
        Me.cmb_AutomatischesUpdate.Items.AddRange(New Object() {"1 Tag", "1 Woche", "1 Monat", "niemals"})
        Me.cmb_AutomatischesUpdate.Location = New System.Drawing.Point(224, 23)
        Me.cmb_AutomatischesUpdate.Name = "cmb_AutomatischesUpdate"
        Me.cmb_AutomatischesUpdate.Size = New System.Drawing.Size(121, 21)
        Me.cmb_AutomatischesUpdate.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 26)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(212, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Automatisch nach Updates suchen nach ..."
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.radio_Coveransicht)
        Me.GroupBox31.Controls.Add(Me.radio_SpaltenAnsicht)
        Me.GroupBox31.Controls.Add(Me.radio_ListenAnsicht)
        Me.GroupBox31.Controls.Add(Me.radio_EinzelAnsicht)
        Me.GroupBox31.Location = New System.Drawing.Point(572, 12)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(98, 112)
        Me.GroupBox31.TabIndex = 3
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Standardansicht"
        '
        'radio_Coveransicht
        '
        Me.radio_Coveransicht.AutoSize = True
        Me.radio_Coveransicht.Location = New System.Drawing.Point(6, 75)
        Me.radio_Coveransicht.Name = "radio_Coveransicht"
        Me.radio_Coveransicht.Size = New System.Drawing.Size(53, 17)
        Me.radio_Coveransicht.TabIndex = 1
        Me.radio_Coveransicht.TabStop = True
        Me.radio_Coveransicht.Text = "Cover"
        Me.radio_Coveransicht.UseVisualStyleBackColor = True
        '
        'radio_SpaltenAnsicht
        '
        Me.radio_SpaltenAnsicht.AutoSize = True
        Me.radio_SpaltenAnsicht.Location = New System.Drawing.Point(6, 56)
        Me.radio_SpaltenAnsicht.Name = "radio_SpaltenAnsicht"
        Me.radio_SpaltenAnsicht.Size = New System.Drawing.Size(61, 17)
        Me.radio_SpaltenAnsicht.TabIndex = 0
        Me.radio_SpaltenAnsicht.TabStop = True
        Me.radio_SpaltenAnsicht.Text = "Spalten"
        Me.radio_SpaltenAnsicht.UseVisualStyleBackColor = True
        '
        'radio_ListenAnsicht
        '
        Me.radio_ListenAnsicht.AutoSize = True
        Me.radio_ListenAnsicht.Location = New System.Drawing.Point(6, 37)
        Me.radio_ListenAnsicht.Name = "radio_ListenAnsicht"
        Me.radio_ListenAnsicht.Size = New System.Drawing.Size(47, 17)
        Me.radio_ListenAnsicht.TabIndex = 0
        Me.radio_ListenAnsicht.TabStop = True
        Me.radio_ListenAnsicht.Text = "Liste"
        Me.radio_ListenAnsicht.UseVisualStyleBackColor = True
        '
        'radio_EinzelAnsicht
        '
        Me.radio_EinzelAnsicht.AutoSize = True
        Me.radio_EinzelAnsicht.Location = New System.Drawing.Point(6, 19)
        Me.radio_EinzelAnsicht.Name = "radio_EinzelAnsicht"
        Me.radio_EinzelAnsicht.Size = New System.Drawing.Size(52, 17)
        Me.radio_EinzelAnsicht.TabIndex = 0
        Me.radio_EinzelAnsicht.TabStop = True
        Me.radio_EinzelAnsicht.Text = "Detail"
        Me.radio_EinzelAnsicht.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.cmd_getBibWinConfig)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmd_getKOEWEBConfig)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmd_DeleteAllNotizzettel)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmd_ResetPreferences)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmd_Save)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 298)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(671, 61)
        Me.FlowLayoutPanel1.TabIndex = 7
        '
        'cmd_getBibWinConfig
        '
        Me.cmd_getBibWinConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_getBibWinConfig.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_getBibWinConfig.Location = New System.Drawing.Point(3, 3)
        Me.cmd_getBibWinConfig.Name = "cmd_getBibWinConfig"
        Me.cmd_getBibWinConfig.Size = New System.Drawing.Size(226, 23)
        Me.cmd_getBibWinConfig.TabIndex = 4
        Me.cmd_getBibWinConfig.Text = "BibWin Einstellungen übernehmen"
        Me.cmd_getBibWinConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.cmd_getBibWinConfig, "Versucht - wenn vorhanden - die Einstellungen einer früheren BibWin Installation a" & _
        "uszulesen. Einige Zugangsdaten und Einstellung müssen dadurch nicht mehr per Han" & _
        "d ausgefüllt werden.")
        Me.cmd_getBibWinConfig.UseVisualStyleBackColor = True
        '
        'cmd_getKOEWEBConfig
        '
        Me.cmd_getKOEWEBConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_getKOEWEBConfig.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_getKOEWEBConfig.Location = New System.Drawing.Point(235, 3)
        Me.cmd_getKOEWEBConfig.Name = "cmd_getKOEWEBConfig"
        Me.cmd_getKOEWEBConfig.Size = New System.Drawing.Size(230, 23)
        Me.cmd_getKOEWEBConfig.TabIndex = 5
        Me.cmd_getKOEWEBConfig.Text = "KOEWEB Einstellungen übernehmen"
        Me.cmd_getKOEWEBConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_getKOEWEBConfig.UseVisualStyleBackColor = True
        '
        'cmd_DeleteAllNotizzettel
        '
        Me.cmd_DeleteAllNotizzettel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_DeleteAllNotizzettel.Location = New System.Drawing.Point(471, 3)
        Me.cmd_DeleteAllNotizzettel.Name = "cmd_DeleteAllNotizzettel"
        Me.cmd_DeleteAllNotizzettel.Size = New System.Drawing.Size(189, 23)
        Me.cmd_DeleteAllNotizzettel.TabIndex = 4
        Me.cmd_DeleteAllNotizzettel.Text = "Notizzettel löschen"
        Me.ToolTip1.SetToolTip(Me.cmd_DeleteAllNotizzettel, "Löscht sämtliche jemals angelegten lokalen Notizzettel von der Festplatte und ver" & _
        "schiebt Sie in den Papierkorb.")
        Me.cmd_DeleteAllNotizzettel.UseVisualStyleBackColor = True
        '
        'cmd_ResetPreferences
        '
        Me.cmd_ResetPreferences.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ResetPreferences.Location = New System.Drawing.Point(3, 32)
        Me.cmd_ResetPreferences.Name = "cmd_ResetPreferences"
        Me.cmd_ResetPreferences.Size = New System.Drawing.Size(226, 23)
        Me.cmd_ResetPreferences.TabIndex = 4
        Me.cmd_ResetPreferences.Text = "Einstellungen zurücksetzen"
        Me.ToolTip1.SetToolTip(Me.cmd_ResetPreferences, "Löscht sämtliche Einstellungen von GALRIVIK und setzt die Software somit auf den W" & _
        "erkszustand zurück. Diese Funktion kann nicht mehr Rückgägnig gemacht werden.")
        Me.cmd_ResetPreferences.UseVisualStyleBackColor = True
        '
        'cmd_Save
        '
        Me.cmd_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Save.Location = New System.Drawing.Point(235, 32)
        Me.cmd_Save.Name = "cmd_Save"
        Me.cmd_Save.Size = New System.Drawing.Size(230, 23)
        Me.cmd_Save.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_Save.EvrovanClickOnEnter = False
        Me.cmd_Save.EvrovanImageKey = "Speichern"
        Me.cmd_Save.TabIndex = 4
        Me.cmd_Save.Text = "Einstellungen speichern"
        Me.ToolTip1.SetToolTip(Me.cmd_Save, "Speichert die Einstellung manuell ab. Diese Funktion wird im Regelfall nicht benö" & _
        "tigt, da die Einstellungen automatisch beim Schließen des Fensters abgespeichert" & _
        " werden.")
        Me.cmd_Save.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.check_ShowWelcomeScreen)
        Me.GroupBox15.Controls.Add(Me.check_StartMaximized)
        Me.GroupBox15.Controls.Add(Me.check_MinimizeOnClose)
        Me.GroupBox15.Controls.Add(Me.check_ShowInfoOnStartup)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(558, 89)
        Me.GroupBox15.TabIndex = 3
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Sonstiges"
        '
        'check_ShowWelcomeScreen
        '
        Me.check_ShowWelcomeScreen.AutoSize = True
        Me.check_ShowWelcomeScreen.Location = New System.Drawing.Point(6, 19)
        Me.check_ShowWelcomeScreen.Name = "check_ShowWelcomeScreen"
        Me.check_ShowWelcomeScreen.Size = New System.Drawing.Size(230, 17)
        Me.check_ShowWelcomeScreen.TabIndex = 1
        Me.check_ShowWelcomeScreen.Text = "Willkommensbildschirm beim Start anzeigen"
        Me.check_ShowWelcomeScreen.UseVisualStyleBackColor = True
        '
        'check_StartMaximized
        '
        Me.check_StartMaximized.AutoSize = True
        Me.check_StartMaximized.Location = New System.Drawing.Point(6, 68)
        Me.check_StartMaximized.Name = "check_StartMaximized"
        Me.check_StartMaximized.Size = New System.Drawing.Size(159, 17)
        Me.check_StartMaximized.TabIndex = 0
        Me.check_StartMaximized.Text = "GALRIVIK maximiert starten"
        Me.check_StartMaximized.UseVisualStyleBackColor = True
        '
        'check_MinimizeOnClose
        '
        Me.check_MinimizeOnClose.AutoSize = True
        Me.check_MinimizeOnClose.Location = New System.Drawing.Point(6, 51)
        Me.check_MinimizeOnClose.Name = "check_MinimizeOnClose"
        Me.check_MinimizeOnClose.Size = New System.Drawing.Size(317, 17)
        Me.check_MinimizeOnClose.TabIndex = 0
        Me.check_MinimizeOnClose.Text = "GALRIVIK beim Schließen nur minimieren anstatt zu beenden"
        Me.ToolTip1.SetToolTip(Me.check_MinimizeOnClose, "Aktivieren Sie diese Funktion wenn GALRIVIK nicht direkt geschlossen werden soll." & _
        " Stattdessen wird GALRIVIK nur in die Tastkleiste minimiert und kann von dortaus " & _
        "wieder aufgerufen werden.")
        Me.check_MinimizeOnClose.UseVisualStyleBackColor = True
        '
        'check_ShowInfoOnStartup
        '
        Me.check_ShowInfoOnStartup.AutoSize = True
        Me.check_ShowInfoOnStartup.Location = New System.Drawing.Point(6, 35)
        Me.check_ShowInfoOnStartup.Name = "check_ShowInfoOnStartup"
        Me.check_ShowInfoOnStartup.Size = New System.Drawing.Size(165, 17)
        Me.check_ShowInfoOnStartup.TabIndex = 0
        Me.check_ShowInfoOnStartup.Text = "Hinweise beim Start anzeigen"
        Me.check_ShowInfoOnStartup.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.check_DisableArtikelStartpage)
        Me.GroupBox12.Controls.Add(Me.check_ErgebnisseLoeschenBeiFilterLeeren)
        Me.GroupBox12.Controls.Add(Me.Label1)
        Me.GroupBox12.Controls.Add(Me.txtShowAutoRegisterAfterSeconds)
        Me.GroupBox12.Controls.Add(Me.chkDisposeTempArtikelOnStart)
        Me.GroupBox12.Controls.Add(Me.check_ShowAutoRegister)
        Me.GroupBox12.Controls.Add(Me.chkDiposeFilterOnSearch)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(558, 126)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Ansicht"
        '
        'check_DisableArtikelStartpage
        '
        Me.check_DisableArtikelStartpage.AutoSize = True
        Me.check_DisableArtikelStartpage.Location = New System.Drawing.Point(6, 92)
        Me.check_DisableArtikelStartpage.Name = "check_DisableArtikelStartpage"
        Me.check_DisableArtikelStartpage.Size = New System.Drawing.Size(142, 17)
        Me.check_DisableArtikelStartpage.TabIndex = 4
        Me.check_DisableArtikelStartpage.Text = "Startseite nicht anzeigen"
        Me.check_DisableArtikelStartpage.UseVisualStyleBackColor = True
        '
        'check_ErgebnisseLoeschenBeiFilterLeeren
        '
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.AutoSize = True
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.Location = New System.Drawing.Point(6, 73)
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.Name = "check_ErgebnisseLoeschenBeiFilterLeeren"
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.Size = New System.Drawing.Size(302, 17)
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.TabIndex = 3
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.TabStop = False
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.Text = "Beim Löschen der Suchleiste auch die Ergebnisse löschen"
        Me.ToolTip1.SetToolTip(Me.check_ErgebnisseLoeschenBeiFilterLeeren, "Wenn Sie die Suchleiste leeren (Knopf oder ESC-Taste) werden auch die bisherigen" & _
        " Suchergebnisse aus der ansicht gelöscht.")
        Me.check_ErgebnisseLoeschenBeiFilterLeeren.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(272, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sekunde(n) anzeigen"
        '
        'txtShowAutoRegisterAfterSeconds
        '
        Me.txtShowAutoRegisterAfterSeconds.Location = New System.Drawing.Point(241, 53)
        Me.txtShowAutoRegisterAfterSeconds.Name = "txtShowAutoRegisterAfterSeconds"
        Me.txtShowAutoRegisterAfterSeconds.Size = New System.Drawing.Size(25, 20)
        Me.txtShowAutoRegisterAfterSeconds.TabIndex = 1
        '
        'chkDisposeTempArtikelOnStart
        '
        Me.chkDisposeTempArtikelOnStart.AutoSize = True
        Me.chkDisposeTempArtikelOnStart.Location = New System.Drawing.Point(6, 19)
        Me.chkDisposeTempArtikelOnStart.Name = "chkDisposeTempArtikelOnStart"
        Me.chkDisposeTempArtikelOnStart.Size = New System.Drawing.Size(260, 17)
        Me.chkDisposeTempArtikelOnStart.TabIndex = 0
        Me.chkDisposeTempArtikelOnStart.Text = "Notizzettel und Warenkorb beim Start ausblenden"
        Me.ToolTip1.SetToolTip(Me.chkDisposeTempArtikelOnStart, resources.GetString("chkDisposeTempArtikelOnStart.ToolTip"))
        Me.chkDisposeTempArtikelOnStart.UseVisualStyleBackColor = True
        '
        'check_ShowAutoRegister
        '
        Me.check_ShowAutoRegister.AutoSize = True
        Me.check_ShowAutoRegister.Location = New System.Drawing.Point(6, 55)
        Me.check_ShowAutoRegister.Name = "check_ShowAutoRegister"
        Me.check_ShowAutoRegister.Size = New System.Drawing.Size(229, 17)
        Me.check_ShowAutoRegister.TabIndex = 0
        Me.check_ShowAutoRegister.Text = "Register wenn verfügbar automatisch nach"
        Me.ToolTip1.SetToolTip(Me.check_ShowAutoRegister, "Das Register (F2 in der Filterleiste) wird nach X Sekunden automatisch aufgerufen" & _
        ".")
        Me.check_ShowAutoRegister.UseVisualStyleBackColor = True
        '
        'chkDiposeFilterOnSearch
        '
        Me.chkDiposeFilterOnSearch.AutoSize = True
        Me.chkDiposeFilterOnSearch.Location = New System.Drawing.Point(6, 37)
        Me.chkDiposeFilterOnSearch.Name = "chkDiposeFilterOnSearch"
        Me.chkDiposeFilterOnSearch.Size = New System.Drawing.Size(244, 17)
        Me.chkDiposeFilterOnSearch.TabIndex = 0
        Me.chkDiposeFilterOnSearch.Text = "Filterleiste beim Starten der Suche ausblenden"
        Me.ToolTip1.SetToolTip(Me.chkDiposeFilterOnSearch, resources.GetString("chkDiposeFilterOnSearch.ToolTip"))
        Me.chkDiposeFilterOnSearch.UseVisualStyleBackColor = True
        '
        'tab_Sucheinstellungen
        '
        Me.tab_Sucheinstellungen.Controls.Add(Me.GroupBox63)
        Me.tab_Sucheinstellungen.Controls.Add(Me.GroupBox18)
        Me.tab_Sucheinstellungen.Location = New System.Drawing.Point(4, 40)
        Me.tab_Sucheinstellungen.Name = "tab_Sucheinstellungen"
        Me.tab_Sucheinstellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Sucheinstellungen.Size = New System.Drawing.Size(674, 362)
        Me.tab_Sucheinstellungen.TabIndex = 11
        Me.tab_Sucheinstellungen.Text = "Sucheinstellungen"
        Me.tab_Sucheinstellungen.UseVisualStyleBackColor = True
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.cmd_BlacklistFilePath)
        Me.GroupBox63.Controls.Add(Me.txt_BlacklistFilePath)
        Me.GroupBox63.Controls.Add(Me.Label146)
        Me.GroupBox63.Controls.Add(Me.cmd_RemoveFromBlacklist)
        Me.GroupBox63.Controls.Add(Me.cmd_AddToBlacklist)
        Me.GroupBox63.Controls.Add(Me.Label100)
        Me.GroupBox63.Controls.Add(Me.txt_BlacklistAdd)
        Me.GroupBox63.Controls.Add(Me.cmb_Blacklist)
        Me.GroupBox63.Controls.Add(Me.check_BlackListingActive)
        Me.GroupBox63.Location = New System.Drawing.Point(8, 290)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(660, 66)
        Me.GroupBox63.TabIndex = 3
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "Verlag / ISBN Black-Listing"
        '
        'cmd_BlacklistFilePath
        '
        Me.cmd_BlacklistFilePath.Location = New System.Drawing.Point(629, 15)
        Me.cmd_BlacklistFilePath.Name = "cmd_BlacklistFilePath"
        Me.cmd_BlacklistFilePath.Size = New System.Drawing.Size(24, 22)
        Me.cmd_BlacklistFilePath.TabIndex = 83
        Me.cmd_BlacklistFilePath.Text = "..."
        Me.cmd_BlacklistFilePath.UseVisualStyleBackColor = True
        '
        'txt_BlacklistFilePath
        '
        Me.txt_BlacklistFilePath.Location = New System.Drawing.Point(293, 16)
        Me.txt_BlacklistFilePath.Name = "txt_BlacklistFilePath"
        Me.txt_BlacklistFilePath.Size = New System.Drawing.Size(336, 20)
        Me.txt_BlacklistFilePath.TabIndex = 82
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(165, 19)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(122, 13)
        Me.Label146.TabIndex = 81
        Me.Label146.Text = "Blacklist speichern unter"
        '
        'cmd_RemoveFromBlacklist
        '
        Me.cmd_RemoveFromBlacklist.Image = My.Resources.Resources.Loeschen
        Me.cmd_RemoveFromBlacklist.Location = New System.Drawing.Point(629, 38)
        Me.cmd_RemoveFromBlacklist.Name = "cmd_RemoveFromBlacklist"
        Me.cmd_RemoveFromBlacklist.Size = New System.Drawing.Size(24, 23)
        Me.cmd_RemoveFromBlacklist.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.cmd_RemoveFromBlacklist, "Aktuell ausgewählten Eintrag aus der Blacklist entfernen")
        Me.cmd_RemoveFromBlacklist.UseVisualStyleBackColor = True
        '
        'cmd_AddToBlacklist
        '
        Me.cmd_AddToBlacklist.Image = My.Resources.Resources.check
        Me.cmd_AddToBlacklist.Location = New System.Drawing.Point(421, 39)
        Me.cmd_AddToBlacklist.Name = "cmd_AddToBlacklist"
        Me.cmd_AddToBlacklist.Size = New System.Drawing.Size(24, 21)
        Me.cmd_AddToBlacklist.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.cmd_AddToBlacklist, "Diese(n) ISBN / Präfix zur Blacklist hinzufügen")
        Me.cmd_AddToBlacklist.UseVisualStyleBackColor = True
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(164, 43)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(125, 13)
        Me.Label100.TabIndex = 3
        Me.Label100.Text = "ISBN (-Präfix) hinzufügen"
        '
        'txt_BlacklistAdd
        '
        Me.txt_BlacklistAdd.Location = New System.Drawing.Point(293, 40)
        Me.txt_BlacklistAdd.Name = "txt_BlacklistAdd"
        Me.txt_BlacklistAdd.Size = New System.Drawing.Size(127, 20)
        Me.txt_BlacklistAdd.TabIndex = 2
        '
        'cmb_Blacklist
        '
        Me.cmb_Blacklist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Blacklist.FormattingEnabled = True
        Me.cmb_Blacklist.Location = New System.Drawing.Point(470, 39)
        Me.cmb_Blacklist.Name = "cmb_Blacklist"
        Me.cmb_Blacklist.Size = New System.Drawing.Size(159, 21)
        Me.cmb_Blacklist.TabIndex = 1
        '
        'check_BlackListingActive
        '
        Me.check_BlackListingActive.AutoSize = True
        Me.check_BlackListingActive.Location = New System.Drawing.Point(6, 19)
        Me.check_BlackListingActive.Name = "check_BlackListingActive"
        Me.check_BlackListingActive.Size = New System.Drawing.Size(135, 17)
        Me.check_BlackListingActive.TabIndex = 0
        Me.check_BlackListingActive.Text = "Black-Listing aktivieren"
        Me.ToolTip1.SetToolTip(Me.check_BlackListingActive, "Blacklisten bewirken, dass Artikel die dem Kriterium entsprechen bei der Suche ig" & _
        "noriert werden.")
        Me.check_BlackListingActive.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.check_KNV_UseGeneralSearch)
        Me.GroupBox18.Controls.Add(Me.check_UseISBNStapelErweitert)
        Me.GroupBox18.Controls.Add(Me.check_AngehangenAlsStichwort)
        Me.GroupBox18.Controls.Add(Me.check_NeueSucheBeiAlleWennKeineTreffer)
        Me.GroupBox18.Controls.Add(Me.check_ScharfeSucheUnterbindenBratavanKoe)
        Me.GroupBox18.Controls.Add(Me.check_RegisterImmerAlleAbrufen)
        Me.GroupBox18.Controls.Add(Me.check_VolltextSucheWennKeineTreffer)
        Me.GroupBox18.Controls.Add(Me.check_SucheStartenBeiAlle)
        Me.GroupBox18.Controls.Add(Me.check_ClearResultsOnStop)
        Me.GroupBox18.Controls.Add(Me.check_DoppelteISBNZusammenfassen)
        Me.GroupBox18.Controls.Add(Me.check_DisableMaxHits)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(660, 277)
        Me.GroupBox18.TabIndex = 2
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Allgemeine Einstellungen"
        '
        'check_KNV_UseGeneralSearch
        '
        Me.check_KNV_UseGeneralSearch.AutoSize = True
        Me.check_KNV_UseGeneralSearch.Location = New System.Drawing.Point(6, 249)
        Me.check_KNV_UseGeneralSearch.Name = "check_KNV_UseGeneralSearch"
        Me.check_KNV_UseGeneralSearch.Size = New System.Drawing.Size(393, 17)
        Me.check_KNV_UseGeneralSearch.TabIndex = 53
        Me.check_KNV_UseGeneralSearch.Text = "Bei KNV standardmäßig Allgemeine Suche anstatt Stichwortsuche verwenden"
        Me.check_KNV_UseGeneralSearch.UseVisualStyleBackColor = True
        '
        'check_UseISBNStapelErweitert
        '
        Me.check_UseISBNStapelErweitert.AutoSize = True
        Me.check_UseISBNStapelErweitert.Location = New System.Drawing.Point(6, 226)
        Me.check_UseISBNStapelErweitert.Name = "check_UseISBNStapelErweitert"
        Me.check_UseISBNStapelErweitert.Size = New System.Drawing.Size(384, 17)
        Me.check_UseISBNStapelErweitert.TabIndex = 51
        Me.check_UseISBNStapelErweitert.Text = "Erweiterte Stapelverarbeitung benutzen (mehr Informationen auf einen Blick)"
        Me.check_UseISBNStapelErweitert.UseVisualStyleBackColor = True
        '
        'check_AngehangenAlsStichwort
        '
        Me.check_AngehangenAlsStichwort.AutoSize = True
        Me.check_AngehangenAlsStichwort.Location = New System.Drawing.Point(6, 203)
        Me.check_AngehangenAlsStichwort.Name = "check_AngehangenAlsStichwort"
        Me.check_AngehangenAlsStichwort.Size = New System.Drawing.Size(523, 17)
        Me.check_AngehangenAlsStichwort.TabIndex = 50
        Me.check_AngehangenAlsStichwort.Text = "Wenn kein Präfix bei manueller Eingabe angegeben wurde, diese Eingrenzung als Sti" & _
    "chwort interpretieren"
        Me.check_AngehangenAlsStichwort.UseVisualStyleBackColor = True
        '
        'check_NeueSucheBeiAlleWennKeineTreffer
        '
        Me.check_NeueSucheBeiAlleWennKeineTreffer.AutoSize = True
        Me.check_NeueSucheBeiAlleWennKeineTreffer.Location = New System.Drawing.Point(6, 111)
        Me.check_NeueSucheBeiAlleWennKeineTreffer.Name = "check_NeueSucheBeiAlleWennKeineTreffer"
        Me.check_NeueSucheBeiAlleWennKeineTreffer.Size = New System.Drawing.Size(395, 17)
        Me.check_NeueSucheBeiAlleWennKeineTreffer.TabIndex = 49
        Me.check_NeueSucheBeiAlleWennKeineTreffer.Text = "Suche bei ""Alle"" starten wenn eine spezifizierte Datenbank keine Treffer liefert"
        Me.check_NeueSucheBeiAlleWennKeineTreffer.UseVisualStyleBackColor = True
        '
        'check_ScharfeSucheUnterbindenBratavanKoe
        '
        Me.check_ScharfeSucheUnterbindenBratavanKoe.AutoSize = True
        Me.check_ScharfeSucheUnterbindenBratavanKoe.Location = New System.Drawing.Point(6, 157)
        Me.check_ScharfeSucheUnterbindenBratavanKoe.Name = "check_ScharfeSucheUnterbindenBratavanKoe"
        Me.check_ScharfeSucheUnterbindenBratavanKoe.Size = New System.Drawing.Size(357, 17)
        Me.check_ScharfeSucheUnterbindenBratavanKoe.TabIndex = 48
        Me.check_ScharfeSucheUnterbindenBratavanKoe.Text = "Scharfe Suche bei Könemann und Bratavan unterbinden (mehr Ergebnisse)"
        Me.check_ScharfeSucheUnterbindenBratavanKoe.UseVisualStyleBackColor = True
        '
        'check_RegisterImmerAlleAbrufen
        '
        Me.check_RegisterImmerAlleAbrufen.AutoSize = True
        Me.check_RegisterImmerAlleAbrufen.Location = New System.Drawing.Point(6, 180)
        Me.check_RegisterImmerAlleAbrufen.Name = "check_RegisterImmerAlleAbrufen"
        Me.check_RegisterImmerAlleAbrufen.Size = New System.Drawing.Size(290, 17)
        Me.check_RegisterImmerAlleAbrufen.TabIndex = 8
        Me.check_RegisterImmerAlleAbrufen.Text = "Beim Aufruf des Registers immer alle Ergebnisse abrufen"
        Me.ToolTip1.SetToolTip(Me.check_RegisterImmerAlleAbrufen, resources.GetString("check_RegisterImmerAlleAbrufen.ToolTip"))
        Me.check_RegisterImmerAlleAbrufen.UseVisualStyleBackColor = True
        '
        'check_VolltextSucheWennKeineTreffer
        '
        Me.check_VolltextSucheWennKeineTreffer.AutoSize = True
        Me.check_VolltextSucheWennKeineTreffer.Location = New System.Drawing.Point(6, 134)
        Me.check_VolltextSucheWennKeineTreffer.Name = "check_VolltextSucheWennKeineTreffer"
        Me.check_VolltextSucheWennKeineTreffer.Size = New System.Drawing.Size(356, 17)
        Me.check_VolltextSucheWennKeineTreffer.TabIndex = 7
        Me.check_VolltextSucheWennKeineTreffer.Text = "Nach erfolgloser Standardsuche automatisch die Volltextsuche starten"
        Me.ToolTip1.SetToolTip(Me.check_VolltextSucheWennKeineTreffer, "Diese Funktion startet bei erfolgloser Suche einen erweiterten Suchvorgang der Di" & _
        "e eingegebenen Kriterien als Volltextsuche interpretiert.")
        Me.check_VolltextSucheWennKeineTreffer.UseVisualStyleBackColor = True
        '
        'check_SucheStartenBeiAlle
        '
        Me.check_SucheStartenBeiAlle.AutoSize = True
        Me.check_SucheStartenBeiAlle.Location = New System.Drawing.Point(6, 88)
        Me.check_SucheStartenBeiAlle.Name = "check_SucheStartenBeiAlle"
        Me.check_SucheStartenBeiAlle.Size = New System.Drawing.Size(250, 17)
        Me.check_SucheStartenBeiAlle.TabIndex = 5
        Me.check_SucheStartenBeiAlle.Text = "Beim Klicken auf ""Alle"" die Suche sofort starten"
        Me.check_SucheStartenBeiAlle.UseVisualStyleBackColor = True
        '
        'check_ClearResultsOnStop
        '
        Me.check_ClearResultsOnStop.AutoSize = True
        Me.check_ClearResultsOnStop.Location = New System.Drawing.Point(6, 65)
        Me.check_ClearResultsOnStop.Name = "check_ClearResultsOnStop"
        Me.check_ClearResultsOnStop.Size = New System.Drawing.Size(240, 17)
        Me.check_ClearResultsOnStop.TabIndex = 4
        Me.check_ClearResultsOnStop.Text = "Ergebnisse beim Anhalten der Suche löschen"
        Me.check_ClearResultsOnStop.UseVisualStyleBackColor = True
        '
        'check_DoppelteISBNZusammenfassen
        '
        Me.check_DoppelteISBNZusammenfassen.AutoSize = True
        Me.check_DoppelteISBNZusammenfassen.Location = New System.Drawing.Point(6, 19)
        Me.check_DoppelteISBNZusammenfassen.Name = "check_DoppelteISBNZusammenfassen"
        Me.check_DoppelteISBNZusammenfassen.Size = New System.Drawing.Size(242, 17)
        Me.check_DoppelteISBNZusammenfassen.TabIndex = 0
        Me.check_DoppelteISBNZusammenfassen.Text = "Doppelt gefundene ISBN nur einmal anzeigen"
        Me.ToolTip1.SetToolTip(Me.check_DoppelteISBNZusammenfassen, resources.GetString("check_DoppelteISBNZusammenfassen.ToolTip"))
        Me.check_DoppelteISBNZusammenfassen.UseVisualStyleBackColor = True
        '
        'check_DisableMaxHits
        '
        Me.check_DisableMaxHits.AutoSize = True
        Me.check_DisableMaxHits.Location = New System.Drawing.Point(6, 42)
        Me.check_DisableMaxHits.Name = "check_DisableMaxHits"
        Me.check_DisableMaxHits.Size = New System.Drawing.Size(312, 17)
        Me.check_DisableMaxHits.TabIndex = 1
        Me.check_DisableMaxHits.Text = "Maximale Trefferanzahl deaktivieren (Immer 1000 Titel laden)"
        Me.ToolTip1.SetToolTip(Me.check_DisableMaxHits, "Deaktiviert die bei den Zugangsdaten hinterlegte Maximale abrufmenge von X Titeln" & _
        " und ruft stattdessen immer 1000 Artikel beim Lieferanten ab (Amazon ausgeschlos" & _
        "sen)")
        Me.check_DisableMaxHits.UseVisualStyleBackColor = True
        '
        'tab_Firmendaten
        '
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_UstID)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Internet)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Email)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Fax)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Telefon)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Ort)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_PLZ)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Strasse)
        Me.tab_Firmendaten.Controls.Add(Me.txt_Firma_Name)
        Me.tab_Firmendaten.Controls.Add(Me.lbl_UstID)
        Me.tab_Firmendaten.Controls.Add(Me.Label11)
        Me.tab_Firmendaten.Controls.Add(Me.Label9)
        Me.tab_Firmendaten.Controls.Add(Me.Label6)
        Me.tab_Firmendaten.Controls.Add(Me.Label13)
        Me.tab_Firmendaten.Controls.Add(Me.lbl_PLZ_Ort)
        Me.tab_Firmendaten.Controls.Add(Me.lbl_Strasse)
        Me.tab_Firmendaten.Controls.Add(Me.lbl_Name)
        Me.tab_Firmendaten.Location = New System.Drawing.Point(4, 40)
        Me.tab_Firmendaten.Name = "tab_Firmendaten"
        Me.tab_Firmendaten.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Firmendaten.Size = New System.Drawing.Size(674, 362)
        Me.tab_Firmendaten.TabIndex = 8
        Me.tab_Firmendaten.Text = "Firmendaten"
        Me.tab_Firmendaten.UseVisualStyleBackColor = True
        '
        'txt_Firma_UstID
        '
        Me.txt_Firma_UstID.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_UstID.Location = New System.Drawing.Point(107, 228)
        Me.txt_Firma_UstID.Name = "txt_Firma_UstID"
        Me.txt_Firma_UstID.Size = New System.Drawing.Size(233, 20)
        Me.txt_Firma_UstID.EvrovanBeschreibung = "<<Umsatzsteuer>>"
        Me.txt_Firma_UstID.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_UstID.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_UstID.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_UstID.EvrovanFormatEnabled = False
        Me.txt_Firma_UstID.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_UstID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_UstID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_UstID.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_UstID.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_UstID.EvrovanProzentText = "0,00000"
        Me.txt_Firma_UstID.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_UstID.TabIndex = 10
        Me.txt_Firma_UstID.Text = "<<Umsatzsteuer>>"
        '
        'txt_Firma_Internet
        '
        Me.txt_Firma_Internet.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_Internet.Location = New System.Drawing.Point(107, 202)
        Me.txt_Firma_Internet.Name = "txt_Firma_Internet"
        Me.txt_Firma_Internet.Size = New System.Drawing.Size(233, 20)
        Me.txt_Firma_Internet.EvrovanBeschreibung = "<<Internet>>"
        Me.txt_Firma_Internet.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Internet.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Internet.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Internet.EvrovanFormatEnabled = False
        Me.txt_Firma_Internet.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Internet.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Internet.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Internet.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Internet.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Internet.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Internet.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Internet.TabIndex = 9
        Me.txt_Firma_Internet.Text = "<<Internet>>"
        '
        'txt_Firma_Email
        '
        Me.txt_Firma_Email.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_Email.Location = New System.Drawing.Point(107, 176)
        Me.txt_Firma_Email.Name = "txt_Firma_Email"
        Me.txt_Firma_Email.Size = New System.Drawing.Size(233, 20)
        Me.txt_Firma_Email.EvrovanBeschreibung = "<<Email>>"
        Me.txt_Firma_Email.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Email.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Email.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Email.EvrovanFormatEnabled = False
        Me.txt_Firma_Email.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Email.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Email.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Email.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Email.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Email.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Email.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Email.TabIndex = 8
        Me.txt_Firma_Email.Text = "<<Email>>"
        '
        'txt_Firma_Fax
        '
        Me.txt_Firma_Fax.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_Fax.Location = New System.Drawing.Point(107, 150)
        Me.txt_Firma_Fax.Name = "txt_Firma_Fax"
        Me.txt_Firma_Fax.Size = New System.Drawing.Size(233, 20)
        Me.txt_Firma_Fax.EvrovanBeschreibung = "<<Fax>>"
        Me.txt_Firma_Fax.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Fax.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Fax.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Fax.EvrovanFormatEnabled = False
        Me.txt_Firma_Fax.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Fax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Fax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Fax.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Fax.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Fax.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Fax.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Fax.TabIndex = 6
        Me.txt_Firma_Fax.Text = "<<Fax>>"
        '
        'txt_Firma_Telefon
        '
        Me.txt_Firma_Telefon.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_Telefon.Location = New System.Drawing.Point(107, 124)
        Me.txt_Firma_Telefon.Name = "txt_Firma_Telefon"
        Me.txt_Firma_Telefon.Size = New System.Drawing.Size(233, 20)
        Me.txt_Firma_Telefon.EvrovanBeschreibung = "<<Telefon>>"
        Me.txt_Firma_Telefon.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Telefon.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Telefon.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Telefon.EvrovanFormatEnabled = False
        Me.txt_Firma_Telefon.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Telefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Telefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Telefon.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Telefon.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Telefon.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Telefon.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Telefon.TabIndex = 5
        Me.txt_Firma_Telefon.Text = "<<Telefon>>"
        '
        'txt_Firma_Ort
        '
        Me.txt_Firma_Ort.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_Ort.Location = New System.Drawing.Point(176, 98)
        Me.txt_Firma_Ort.Name = "txt_Firma_Ort"
        Me.txt_Firma_Ort.Size = New System.Drawing.Size(164, 20)
        Me.txt_Firma_Ort.EvrovanBeschreibung = "<<Ort>>"
        Me.txt_Firma_Ort.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Ort.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Ort.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Ort.EvrovanFormatEnabled = False
        Me.txt_Firma_Ort.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Ort.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Ort.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Ort.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Ort.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Ort.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Ort.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Ort.TabIndex = 4
        Me.txt_Firma_Ort.Text = "<<Ort>>"
        '
        'txt_Firma_PLZ
        '
        Me.txt_Firma_PLZ.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_PLZ.Location = New System.Drawing.Point(107, 98)
        Me.txt_Firma_PLZ.Name = "txt_Firma_PLZ"
        Me.txt_Firma_PLZ.Size = New System.Drawing.Size(63, 20)
        Me.txt_Firma_PLZ.EvrovanBeschreibung = "<<PLZ>>"
        Me.txt_Firma_PLZ.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_PLZ.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_PLZ.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_PLZ.EvrovanFormatEnabled = False
        Me.txt_Firma_PLZ.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_PLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_PLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_PLZ.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_PLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_PLZ.EvrovanProzentText = "0,00000"
        Me.txt_Firma_PLZ.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_PLZ.TabIndex = 3
        Me.txt_Firma_PLZ.Text = "<<PLZ>>"
        '
        'txt_Firma_Strasse
        '
        Me.txt_Firma_Strasse.ForeColor = System.Drawing.Color.Silver
        Me.txt_Firma_Strasse.Location = New System.Drawing.Point(107, 72)
        Me.txt_Firma_Strasse.Name = "txt_Firma_Strasse"
        Me.txt_Firma_Strasse.Size = New System.Drawing.Size(233, 20)
        Me.txt_Firma_Strasse.EvrovanBeschreibung = "<<Strasse>>"
        Me.txt_Firma_Strasse.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Strasse.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Strasse.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Strasse.EvrovanFormatEnabled = False
        Me.txt_Firma_Strasse.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Strasse.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Strasse.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Strasse.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Strasse.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Strasse.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Strasse.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Strasse.TabIndex = 2
        Me.txt_Firma_Strasse.Text = "<<Strasse>>"
        '
        'txt_Firma_Name
        '
        Me.txt_Firma_Name.ForeColor = System.Drawing.Color.Black
        Me.txt_Firma_Name.Location = New System.Drawing.Point(107, 27)
        Me.txt_Firma_Name.Multiline = True
        Me.txt_Firma_Name.Name = "txt_Firma_Name"
        Me.txt_Firma_Name.Size = New System.Drawing.Size(233, 39)
        Me.txt_Firma_Name.EvrovanBeschreibung = "<<Firmenname>>"
        Me.txt_Firma_Name.EvrovanBeschreibungAnzeigen = True
        Me.txt_Firma_Name.EvrovanBeschreibungFarbe = System.Drawing.Color.Black
        Me.txt_Firma_Name.EvrovanDataBoundProzentBox = False
        Me.txt_Firma_Name.EvrovanFormatEnabled = False
        Me.txt_Firma_Name.EvrovanFormatString = "#,##0.00"
        Me.txt_Firma_Name.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txt_Firma_Name.EvrovanOnFocusCursorOnTextEnd = False
        Me.txt_Firma_Name.EvrovanOnFocusTextSelected = False
        Me.txt_Firma_Name.EvrovanProzentAusgabeAktivieren = False
        Me.txt_Firma_Name.EvrovanProzentText = "0,00000"
        Me.txt_Firma_Name.EvrovanWinContextMenuEnabled = True
        Me.txt_Firma_Name.TabIndex = 1
        Me.txt_Firma_Name.Text = "<<Firmenname>>"
        '
        'lbl_UstID
        '
        Me.lbl_UstID.AutoSize = True
        Me.lbl_UstID.Location = New System.Drawing.Point(8, 231)
        Me.lbl_UstID.Name = "lbl_UstID"
        Me.lbl_UstID.Size = New System.Drawing.Size(34, 13)
        Me.lbl_UstID.TabIndex = 0
        Me.lbl_UstID.Text = "UstID"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Internet"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Email"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 153)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Fax"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Telefon"
        '
        'lbl_PLZ_Ort
        '
        Me.lbl_PLZ_Ort.AutoSize = True
        Me.lbl_PLZ_Ort.Location = New System.Drawing.Point(8, 101)
        Me.lbl_PLZ_Ort.Name = "lbl_PLZ_Ort"
        Me.lbl_PLZ_Ort.Size = New System.Drawing.Size(46, 13)
        Me.lbl_PLZ_Ort.TabIndex = 0
        Me.lbl_PLZ_Ort.Text = "PLZ/Ort"
        '
        'lbl_Strasse
        '
        Me.lbl_Strasse.AutoSize = True
        Me.lbl_Strasse.Location = New System.Drawing.Point(8, 75)
        Me.lbl_Strasse.Name = "lbl_Strasse"
        Me.lbl_Strasse.Size = New System.Drawing.Size(42, 13)
        Me.lbl_Strasse.TabIndex = 0
        Me.lbl_Strasse.Text = "Strasse"
        '
        'lbl_Name
        '
        Me.lbl_Name.AutoSize = True
        Me.lbl_Name.Location = New System.Drawing.Point(8, 30)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Name.TabIndex = 0
        Me.lbl_Name.Text = "Name"
        '
        'tab_Anmeldung
        '
        Me.tab_Anmeldung.Controls.Add(Me.Tab_Zugangsdaten)
        Me.tab_Anmeldung.Location = New System.Drawing.Point(4, 40)
        Me.tab_Anmeldung.Name = "tab_Anmeldung"
        Me.tab_Anmeldung.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Anmeldung.Size = New System.Drawing.Size(674, 362)
        Me.tab_Anmeldung.TabIndex = 10
        Me.tab_Anmeldung.Text = "Zugangsdaten"
        Me.tab_Anmeldung.UseVisualStyleBackColor = True
        '
        'Tab_Zugangsdaten
        '
        Me.Tab_Zugangsdaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage3)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage2)
        Me.Tab_Zugangsdaten.Controls.Add(Me.TabPage4)
    End Sub

End Class
