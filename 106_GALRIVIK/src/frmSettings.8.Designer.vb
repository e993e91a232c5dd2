Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.check_GroupAbholzettel.Size = New System.Drawing.Size(203, 17)
        Me.check_GroupAbholzettel.TabIndex = 16
        Me.check_GroupAbholzettel.Text = "Liste nach Kunde gruppiert ausgeben"
        Me.check_GroupAbholzettel.UseVisualStyleBackColor = True
        '
        'check_SchnellerBestellweg
        '
        Me.check_SchnellerBestellweg.AutoSize = True
        Me.check_SchnellerBestellweg.Location = New System.Drawing.Point(6, 228)
        Me.check_SchnellerBestellweg.Name = "check_SchnellerBestellweg"
        Me.check_SchnellerBestellweg.Size = New System.Drawing.Size(352, 17)
        Me.check_SchnellerBestellweg.TabIndex = 15
        Me.check_SchnellerBestellweg.Text = "schnellen Bestellweg benutzen (nicht jedes Mal nach Kunden fragen)"
        Me.check_SchnellerBestellweg.UseVisualStyleBackColor = True
        '
        'check_AutoArchivieren
        '
        Me.check_AutoArchivieren.AutoSize = True
        Me.check_AutoArchivieren.Location = New System.Drawing.Point(6, 170)
        Me.check_AutoArchivieren.Name = "check_AutoArchivieren"
        Me.check_AutoArchivieren.Size = New System.Drawing.Size(278, 17)
        Me.check_AutoArchivieren.TabIndex = 14
        Me.check_AutoArchivieren.Text = "Nach erfolgreicher Bestellung Vorgang archivieren -->"
        Me.check_AutoArchivieren.UseVisualStyleBackColor = True
        '
        'chk_ListenDruckenAktivieren
        '
        Me.chk_ListenDruckenAktivieren.AutoSize = True
        Me.chk_ListenDruckenAktivieren.Location = New System.Drawing.Point(6, 188)
        Me.chk_ListenDruckenAktivieren.Name = "chk_ListenDruckenAktivieren"
        Me.chk_ListenDruckenAktivieren.Size = New System.Drawing.Size(359, 17)
        Me.chk_ListenDruckenAktivieren.TabIndex = 13
        Me.chk_ListenDruckenAktivieren.Text = "Listendruck beim Übertragen von Artikeln in das Bestellbuch aktivieren"
        Me.ToolTip1.SetToolTip(Me.chk_ListenDruckenAktivieren, "Aktivieren Sie diese Option wenn Sie einen Bestellvorgang nach erfolreichem Verse" & _
                "nden archivieren wollen.")
        Me.chk_ListenDruckenAktivieren.UseVisualStyleBackColor = True
        '
        'chk_ListendruckFrageStellen
        '
        Me.chk_ListendruckFrageStellen.AutoSize = True
        Me.chk_ListendruckFrageStellen.Location = New System.Drawing.Point(26, 208)
        Me.chk_ListendruckFrageStellen.Name = "chk_ListendruckFrageStellen"
        Me.chk_ListendruckFrageStellen.Size = New System.Drawing.Size(217, 17)
        Me.chk_ListendruckFrageStellen.TabIndex = 12
        Me.chk_ListendruckFrageStellen.Text = "Fragen ob die Liste gedruckt werden soll"
        Me.ToolTip1.SetToolTip(Me.chk_ListendruckFrageStellen, resources.GetString("chk_ListendruckFrageStellen.ToolTip"))
        Me.chk_ListendruckFrageStellen.UseVisualStyleBackColor = True
        '
        'check_BestellungenLoeschenErlauben
        '
        Me.check_BestellungenLoeschenErlauben.AutoSize = True
        Me.check_BestellungenLoeschenErlauben.Location = New System.Drawing.Point(6, 152)
        Me.check_BestellungenLoeschenErlauben.Name = "check_BestellungenLoeschenErlauben"
        Me.check_BestellungenLoeschenErlauben.Size = New System.Drawing.Size(280, 17)
        Me.check_BestellungenLoeschenErlauben.TabIndex = 11
        Me.check_BestellungenLoeschenErlauben.Text = "Das Löschen abgeschlossener Bestellungen erlauben"
        Me.ToolTip1.SetToolTip(Me.check_BestellungenLoeschenErlauben, resources.GetString("check_BestellungenLoeschenErlauben.ToolTip"))
        Me.check_BestellungenLoeschenErlauben.UseVisualStyleBackColor = True
        '
        'check_ExportArtikelNachBestellung
        '
        Me.check_ExportArtikelNachBestellung.AutoSize = True
        Me.check_ExportArtikelNachBestellung.Location = New System.Drawing.Point(46, 113)
        Me.check_ExportArtikelNachBestellung.Name = "check_ExportArtikelNachBestellung"
        Me.check_ExportArtikelNachBestellung.Size = New System.Drawing.Size(260, 17)
        Me.check_ExportArtikelNachBestellung.TabIndex = 10
        Me.check_ExportArtikelNachBestellung.Text = "Nach erfolgreichem Bestellen Artikelexport starten"
        Me.ToolTip1.SetToolTip(Me.check_ExportArtikelNachBestellung, "Aktivieren Sie diese Funktion wenn nach einer erfolgreichen Bestellung über das " & _
                "GALRIVIK Bestellmodul alle bestellten Artikel in die Warenwirtschaft exportiert w" & _
                "erden sollen.")
        Me.check_ExportArtikelNachBestellung.UseVisualStyleBackColor = True
        '
        'check_clearWarenkorbAfterOrder
        '
        Me.check_clearWarenkorbAfterOrder.AutoSize = True
        Me.check_clearWarenkorbAfterOrder.Location = New System.Drawing.Point(6, 133)
        Me.check_clearWarenkorbAfterOrder.Name = "check_clearWarenkorbAfterOrder"
        Me.check_clearWarenkorbAfterOrder.Size = New System.Drawing.Size(423, 17)
        Me.check_clearWarenkorbAfterOrder.TabIndex = 8
        Me.check_clearWarenkorbAfterOrder.Text = "Warenkorb immer löschen wenn Artikel in das Bestellprogramm übernommen werden"
        Me.ToolTip1.SetToolTip(Me.check_clearWarenkorbAfterOrder, "Diese Funktion sollte immer aktiviert sein um sicherzustellen, dass bereits in da" & _
                "s Bestellmodul übertragene Artikel nicht nochmal bestellt werden.")
        Me.check_clearWarenkorbAfterOrder.UseVisualStyleBackColor = True
        '
        'check_ActivateOrders
        '
        Me.check_ActivateOrders.AutoSize = True
        Me.check_ActivateOrders.Location = New System.Drawing.Point(6, 16)
        Me.check_ActivateOrders.Name = "check_ActivateOrders"
        Me.check_ActivateOrders.Size = New System.Drawing.Size(292, 17)
        Me.check_ActivateOrders.TabIndex = 5
        Me.check_ActivateOrders.Text = "Bestellschnittstelle aktivieren (zum Bestellen F7 drücken)"
        Me.check_ActivateOrders.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.check_ActivateOrders.UseVisualStyleBackColor = True
        '
        'check_externesBestellprogrammBenutzen
        '
        Me.check_externesBestellprogrammBenutzen.AutoSize = True
        Me.check_externesBestellprogrammBenutzen.Location = New System.Drawing.Point(27, 34)
        Me.check_externesBestellprogrammBenutzen.Name = "check_externesBestellprogrammBenutzen"
        Me.check_externesBestellprogrammBenutzen.Size = New System.Drawing.Size(258, 17)
        Me.check_externesBestellprogrammBenutzen.TabIndex = 0
        Me.check_externesBestellprogrammBenutzen.Text = "Zum Bestellen externes Bestellprogramm aufrufen"
        Me.check_externesBestellprogrammBenutzen.UseVisualStyleBackColor = True
        '
        'txt_BestellungenPfad
        '
        Me.txt_BestellungenPfad.Location = New System.Drawing.Point(189, 90)
        Me.txt_BestellungenPfad.Name = "txt_BestellungenPfad"
        Me.txt_BestellungenPfad.Size = New System.Drawing.Size(256, 20)
        Me.txt_BestellungenPfad.TabIndex = 7
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(43, 55)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(131, 13)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Pfad zum Bestellprogramm"
        '
        'lbl_DatenpfadBestellungenGALRIVIK
        '
        Me.lbl_DatenpfadBestellungenGALRIVIK.AutoSize = True
        Me.lbl_DatenpfadBestellungenGALRIVIK.Enabled = False
        Me.lbl_DatenpfadBestellungenGALRIVIK.Location = New System.Drawing.Point(43, 93)
        Me.lbl_DatenpfadBestellungenGALRIVIK.Name = "lbl_DatenpfadBestellungenGALRIVIK"
        Me.lbl_DatenpfadBestellungenGALRIVIK.Size = New System.Drawing.Size(136, 13)
        Me.lbl_DatenpfadBestellungenGALRIVIK.TabIndex = 6
        Me.lbl_DatenpfadBestellungenGALRIVIK.Text = "Datenpfad für Bestellungen"
        '
        'txt_ExternesBestellprogrammPfad
        '
        Me.txt_ExternesBestellprogrammPfad.Location = New System.Drawing.Point(189, 52)
        Me.txt_ExternesBestellprogrammPfad.Name = "txt_ExternesBestellprogrammPfad"
        Me.txt_ExternesBestellprogrammPfad.Size = New System.Drawing.Size(256, 20)
        Me.txt_ExternesBestellprogrammPfad.TabIndex = 2
        '
        'cmd_OpenFileExternesBestellprogramm
        '
        Me.cmd_OpenFileExternesBestellprogramm.Enabled = False
        Me.cmd_OpenFileExternesBestellprogramm.Location = New System.Drawing.Point(445, 51)
        Me.cmd_OpenFileExternesBestellprogramm.Name = "cmd_OpenFileExternesBestellprogramm"
        Me.cmd_OpenFileExternesBestellprogramm.Size = New System.Drawing.Size(24, 22)
        Me.cmd_OpenFileExternesBestellprogramm.TabIndex = 3
        Me.cmd_OpenFileExternesBestellprogramm.Text = "..."
        Me.cmd_OpenFileExternesBestellprogramm.UseVisualStyleBackColor = True
        '
        'check_GALRIVIKBestellmodulBenutzen
        '
        Me.check_GALRIVIKBestellmodulBenutzen.AutoSize = True
        Me.check_GALRIVIKBestellmodulBenutzen.Enabled = False
        Me.check_GALRIVIKBestellmodulBenutzen.Location = New System.Drawing.Point(27, 74)
        Me.check_GALRIVIKBestellmodulBenutzen.Name = "check_GALRIVIKBestellmodulBenutzen"
        Me.check_GALRIVIKBestellmodulBenutzen.Size = New System.Drawing.Size(208, 17)
        Me.check_GALRIVIKBestellmodulBenutzen.TabIndex = 4
        Me.check_GALRIVIKBestellmodulBenutzen.Text = "Bestellmodul von GALRIVIK benutzen"
        Me.check_GALRIVIKBestellmodulBenutzen.UseVisualStyleBackColor = True
        '
        'cmd_SetDatenpfadBestellungen
        '
        Me.cmd_SetDatenpfadBestellungen.Enabled = False
        Me.cmd_SetDatenpfadBestellungen.Location = New System.Drawing.Point(445, 89)
        Me.cmd_SetDatenpfadBestellungen.Name = "cmd_SetDatenpfadBestellungen"
        Me.cmd_SetDatenpfadBestellungen.Size = New System.Drawing.Size(24, 22)
        Me.cmd_SetDatenpfadBestellungen.TabIndex = 3
        Me.cmd_SetDatenpfadBestellungen.Text = "..."
        Me.cmd_SetDatenpfadBestellungen.UseVisualStyleBackColor = True
        '
        'tab_Preise
        '
        Me.tab_Preise.Controls.Add(Me.Label164)
        Me.tab_Preise.Controls.Add(Me.txt_Preiskalkulation_Sockelbetrag)
        Me.tab_Preise.Controls.Add(Me.GroupBox51)
        Me.tab_Preise.Controls.Add(Me.GroupBox19)
        Me.tab_Preise.Controls.Add(Me.GroupBox41)
        Me.tab_Preise.Controls.Add(Me.GroupBox40)
        Me.tab_Preise.Controls.Add(Me.GroupBox39)
        Me.tab_Preise.Controls.Add(Me.GroupBox27)
        Me.tab_Preise.Controls.Add(Me.group_Preise)
        Me.tab_Preise.Location = New System.Drawing.Point(4, 40)
        Me.tab_Preise.Name = "tab_Preise"
        Me.tab_Preise.Size = New System.Drawing.Size(674, 362)
        Me.tab_Preise.TabIndex = 16
        Me.tab_Preise.Text = "Preiskalkulation"
        Me.tab_Preise.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(14, 9)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(164, 13)
        Me.Label164.TabIndex = 71
        Me.Label164.Text = "Sockelbetrag (Preis unter X Euro)"
        '
        'txt_Preiskalkulation_Sockelbetrag
        '
        Me.txt_Preiskalkulation_Sockelbetrag.Location = New System.Drawing.Point(184, 6)
        Me.txt_Preiskalkulation_Sockelbetrag.Name = "txt_Preiskalkulation_Sockelbetrag"
        Me.txt_Preiskalkulation_Sockelbetrag.Size = New System.Drawing.Size(79, 20)
        Me.txt_Preiskalkulation_Sockelbetrag.TabIndex = 70
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.Label168)
        Me.GroupBox51.Controls.Add(Me.txt_BUCHFREUND_PortoaufschlagÜber)
        Me.GroupBox51.Controls.Add(Me.txt_BUCHFREUND_PreisFixÜber)
        Me.GroupBox51.Controls.Add(Me.txt_BUCHFREUND_PreisProzentÜber)
        Me.GroupBox51.Controls.Add(Me.txt_BUCHFREUND_Portoaufschlag)
        Me.GroupBox51.Controls.Add(Me.check_Buchfreund_Portoaufschlag)
        Me.GroupBox51.Controls.Add(Me.txt_BUCHFREUND_PreisProzent)
        Me.GroupBox51.Controls.Add(Me.txt_BUCHFREUND_PreisFix)
        Me.GroupBox51.Controls.Add(Me.check_Buchfreund_Preis_Fix)
        Me.GroupBox51.Controls.Add(Me.check_Buchfreund_preis_Percent)
        Me.GroupBox51.Location = New System.Drawing.Point(8, 274)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(367, 82)
        Me.GroupBox51.TabIndex = 68
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "Buchfreund Preise"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(141, 62)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(12, 13)
        Me.Label168.TabIndex = 11
        Me.Label168.Text = "/"
        '
        'txt_BUCHFREUND_PortoaufschlagÜber
        '
        Me.txt_BUCHFREUND_PortoaufschlagÜber.Location = New System.Drawing.Point(153, 59)
        Me.txt_BUCHFREUND_PortoaufschlagÜber.Name = "txt_BUCHFREUND_PortoaufschlagÜber"
        Me.txt_BUCHFREUND_PortoaufschlagÜber.Size = New System.Drawing.Size(32, 20)
        Me.txt_BUCHFREUND_PortoaufschlagÜber.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txt_BUCHFREUND_PortoaufschlagÜber, "Portozuschlag über Sockelbetrag")
        '
        'txt_BUCHFREUND_PreisFixÜber
        '
        Me.txt_BUCHFREUND_PreisFixÜber.Location = New System.Drawing.Point(266, 37)
        Me.txt_BUCHFREUND_PreisFixÜber.Name = "txt_BUCHFREUND_PreisFixÜber"
        Me.txt_BUCHFREUND_PreisFixÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_BUCHFREUND_PreisFixÜber.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txt_BUCHFREUND_PreisFixÜber, "Zuschlag über Sockelbetrag")
        '
        'txt_BUCHFREUND_PreisProzentÜber
        '
        Me.txt_BUCHFREUND_PreisProzentÜber.Location = New System.Drawing.Point(266, 16)
        Me.txt_BUCHFREUND_PreisProzentÜber.Name = "txt_BUCHFREUND_PreisProzentÜber"
        Me.txt_BUCHFREUND_PreisProzentÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_BUCHFREUND_PreisProzentÜber.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txt_BUCHFREUND_PreisProzentÜber, "Prozentwert über Sockelbetrag")
        '
        'txt_BUCHFREUND_Portoaufschlag
        '
        Me.txt_BUCHFREUND_Portoaufschlag.Location = New System.Drawing.Point(108, 59)
        Me.txt_BUCHFREUND_Portoaufschlag.Name = "txt_BUCHFREUND_Portoaufschlag"
        Me.txt_BUCHFREUND_Portoaufschlag.Size = New System.Drawing.Size(32, 20)
        Me.txt_BUCHFREUND_Portoaufschlag.TabIndex = 3
        '
        'check_Buchfreund_Portoaufschlag
        '
        Me.check_Buchfreund_Portoaufschlag.AutoSize = True
        Me.check_Buchfreund_Portoaufschlag.Location = New System.Drawing.Point(9, 61)
        Me.check_Buchfreund_Portoaufschlag.Name = "check_Buchfreund_Portoaufschlag"
        Me.check_Buchfreund_Portoaufschlag.Size = New System.Drawing.Size(93, 17)
        Me.check_Buchfreund_Portoaufschlag.TabIndex = 2
        Me.check_Buchfreund_Portoaufschlag.Text = "Portozuschlag"
        Me.check_Buchfreund_Portoaufschlag.UseVisualStyleBackColor = True
        '
        'txt_BUCHFREUND_PreisProzent
        '
        Me.txt_BUCHFREUND_PreisProzent.Location = New System.Drawing.Point(221, 15)
        Me.txt_BUCHFREUND_PreisProzent.Name = "txt_BUCHFREUND_PreisProzent"
        Me.txt_BUCHFREUND_PreisProzent.Size = New System.Drawing.Size(34, 20)
        Me.txt_BUCHFREUND_PreisProzent.TabIndex = 1
        '
        'txt_BUCHFREUND_PreisFix
        '
        Me.txt_BUCHFREUND_PreisFix.Location = New System.Drawing.Point(221, 37)
        Me.txt_BUCHFREUND_PreisFix.Name = "txt_BUCHFREUND_PreisFix"
        Me.txt_BUCHFREUND_PreisFix.Size = New System.Drawing.Size(34, 20)
        Me.txt_BUCHFREUND_PreisFix.TabIndex = 1
        '
        'check_Buchfreund_Preis_Fix
        '
        Me.check_Buchfreund_Preis_Fix.AutoSize = True
        Me.check_Buchfreund_Preis_Fix.Location = New System.Drawing.Point(9, 39)
        Me.check_Buchfreund_Preis_Fix.Name = "check_Buchfreund_Preis_Fix"
        Me.check_Buchfreund_Preis_Fix.Size = New System.Drawing.Size(356, 17)
        Me.check_Buchfreund_Preis_Fix.TabIndex = 0
        Me.check_Buchfreund_Preis_Fix.Text = "gelieferte Preise in der Artikelanzeige um             /                € erhöhen"
        Me.check_Buchfreund_Preis_Fix.UseVisualStyleBackColor = True
        '
        'check_Buchfreund_preis_Percent
        '
        Me.check_Buchfreund_preis_Percent.AutoSize = True
        Me.check_Buchfreund_preis_Percent.Location = New System.Drawing.Point(9, 17)
        Me.check_Buchfreund_preis_Percent.Name = "check_Buchfreund_preis_Percent"
        Me.check_Buchfreund_preis_Percent.Size = New System.Drawing.Size(358, 17)
        Me.check_Buchfreund_preis_Percent.TabIndex = 0
        Me.check_Buchfreund_preis_Percent.Text = "gelieferte Preise in der Artikelanzeige um             /                % erhöhen"
        Me.check_Buchfreund_preis_Percent.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.check_KNV_PreiskalkBeiInaktiverPreisbindung)
        Me.GroupBox19.Controls.Add(Me.txt_KNVBG_PreisFixÜber)
        Me.GroupBox19.Controls.Add(Me.txt_KNVBG_PreisProzentÜber)
        Me.GroupBox19.Controls.Add(Me.txt_KNVBG_PreisFix)
        Me.GroupBox19.Controls.Add(Me.txt_KNVBG_PreisProzent)
        Me.GroupBox19.Controls.Add(Me.check_KNVBG_Preis_Fix)
        Me.GroupBox19.Controls.Add(Me.check_KNVBG_Preis_Percent)
        Me.GroupBox19.Location = New System.Drawing.Point(381, 274)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(289, 82)
        Me.GroupBox19.TabIndex = 69
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "KNVBG Preise"
        '
        'check_KNV_PreiskalkBeiInaktiverPreisbindung
        '
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.AutoSize = True
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.Location = New System.Drawing.Point(9, 61)
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.Name = "check_KNV_PreiskalkBeiInaktiverPreisbindung"
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.Size = New System.Drawing.Size(274, 17)
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.TabIndex = 6
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.Text = "Kalkulation auch bei KNV wenn Preisbindung inaktiv"
        Me.check_KNV_PreiskalkBeiInaktiverPreisbindung.UseVisualStyleBackColor = True
        '
        'txt_KNVBG_PreisFixÜber
        '
        Me.txt_KNVBG_PreisFixÜber.Location = New System.Drawing.Point(171, 37)
        Me.txt_KNVBG_PreisFixÜber.Name = "txt_KNVBG_PreisFixÜber"
        Me.txt_KNVBG_PreisFixÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_KNVBG_PreisFixÜber.TabIndex = 5
        '
        'txt_KNVBG_PreisProzentÜber
        '
        Me.txt_KNVBG_PreisProzentÜber.Location = New System.Drawing.Point(171, 15)
        Me.txt_KNVBG_PreisProzentÜber.Name = "txt_KNVBG_PreisProzentÜber"
        Me.txt_KNVBG_PreisProzentÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_KNVBG_PreisProzentÜber.TabIndex = 4
        '
        'txt_KNVBG_PreisFix
        '
        Me.txt_KNVBG_PreisFix.Location = New System.Drawing.Point(126, 37)
        Me.txt_KNVBG_PreisFix.Name = "txt_KNVBG_PreisFix"
        Me.txt_KNVBG_PreisFix.Size = New System.Drawing.Size(34, 20)
        Me.txt_KNVBG_PreisFix.TabIndex = 3
        '
        'txt_KNVBG_PreisProzent
        '
        Me.txt_KNVBG_PreisProzent.Location = New System.Drawing.Point(126, 15)
        Me.txt_KNVBG_PreisProzent.Name = "txt_KNVBG_PreisProzent"
        Me.txt_KNVBG_PreisProzent.Size = New System.Drawing.Size(34, 20)
        Me.txt_KNVBG_PreisProzent.TabIndex = 2
        '
        'check_KNVBG_Preis_Fix
        '
        Me.check_KNVBG_Preis_Fix.AutoSize = True
        Me.check_KNVBG_Preis_Fix.Location = New System.Drawing.Point(9, 39)
        Me.check_KNVBG_Preis_Fix.Name = "check_KNVBG_Preis_Fix"
        Me.check_KNVBG_Preis_Fix.Size = New System.Drawing.Size(255, 17)
        Me.check_KNVBG_Preis_Fix.TabIndex = 1
        Me.check_KNVBG_Preis_Fix.Text = "gelieferte Preise um              /              € erhöhen"
        Me.check_KNVBG_Preis_Fix.UseVisualStyleBackColor = True
        '
        'check_KNVBG_Preis_Percent
        '
        Me.check_KNVBG_Preis_Percent.AutoSize = True
        Me.check_KNVBG_Preis_Percent.Location = New System.Drawing.Point(9, 17)
        Me.check_KNVBG_Preis_Percent.Name = "check_KNVBG_Preis_Percent"
        Me.check_KNVBG_Preis_Percent.Size = New System.Drawing.Size(257, 17)
        Me.check_KNVBG_Preis_Percent.TabIndex = 0
        Me.check_KNVBG_Preis_Percent.Text = "gelieferte Preise um              /              % erhöhen"
        Me.check_KNVBG_Preis_Percent.UseVisualStyleBackColor = True
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.check_RabattImmerAnzeigen)
        Me.GroupBox41.Location = New System.Drawing.Point(381, 192)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(289, 83)
        Me.GroupBox41.TabIndex = 68
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Rabattsätze"
        '
        'check_RabattImmerAnzeigen
        '
        Me.check_RabattImmerAnzeigen.AutoSize = True
        Me.check_RabattImmerAnzeigen.Location = New System.Drawing.Point(6, 19)
        Me.check_RabattImmerAnzeigen.Name = "check_RabattImmerAnzeigen"
        Me.check_RabattImmerAnzeigen.Size = New System.Drawing.Size(159, 17)
        Me.check_RabattImmerAnzeigen.TabIndex = 0
        Me.check_RabattImmerAnzeigen.Text = "Rabattsätze immer anzeigen"
        Me.ToolTip1.SetToolTip(Me.check_RabattImmerAnzeigen, resources.GetString("check_RabattImmerAnzeigen.ToolTip"))
        Me.check_RabattImmerAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Label167)
        Me.GroupBox40.Controls.Add(Me.txt_Booklooker_PortoaufschlagÜber)
        Me.GroupBox40.Controls.Add(Me.txt_BOOKLOOKER_PreisFixÜber)
        Me.GroupBox40.Controls.Add(Me.txt_BOOKLOOKER_PreisProzentÜber)
        Me.GroupBox40.Controls.Add(Me.txt_Booklooker_Portoaufschlag)
        Me.GroupBox40.Controls.Add(Me.check_Booklooker_Portoaufschlag)
        Me.GroupBox40.Controls.Add(Me.txt_BOOKLOOKER_PreisProzent)
        Me.GroupBox40.Controls.Add(Me.txt_BOOKLOOKER_PreisFix)
        Me.GroupBox40.Controls.Add(Me.check_Booklooker_Preis_Fix)
        Me.GroupBox40.Controls.Add(Me.check_Booklooker_Preis_Percent)
        Me.GroupBox40.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(367, 83)
        Me.GroupBox40.TabIndex = 67
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Booklooker Preise"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(141, 62)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(12, 13)
        Me.Label167.TabIndex = 11
        Me.Label167.Text = "/"
        '
        'txt_Booklooker_PortoaufschlagÜber
        '
        Me.txt_Booklooker_PortoaufschlagÜber.Location = New System.Drawing.Point(153, 59)
        Me.txt_Booklooker_PortoaufschlagÜber.Name = "txt_Booklooker_PortoaufschlagÜber"
        Me.txt_Booklooker_PortoaufschlagÜber.Size = New System.Drawing.Size(32, 20)
        Me.txt_Booklooker_PortoaufschlagÜber.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txt_Booklooker_PortoaufschlagÜber, "Portozuschlag über Sockelbetrag")
        '
        'txt_BOOKLOOKER_PreisFixÜber
        '
        Me.txt_BOOKLOOKER_PreisFixÜber.Location = New System.Drawing.Point(266, 37)
        Me.txt_BOOKLOOKER_PreisFixÜber.Name = "txt_BOOKLOOKER_PreisFixÜber"
        Me.txt_BOOKLOOKER_PreisFixÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_BOOKLOOKER_PreisFixÜber.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txt_BOOKLOOKER_PreisFixÜber, "Zuschlag über Sockelbetrag")
        '
        'txt_BOOKLOOKER_PreisProzentÜber
        '
        Me.txt_BOOKLOOKER_PreisProzentÜber.Location = New System.Drawing.Point(266, 16)
        Me.txt_BOOKLOOKER_PreisProzentÜber.Name = "txt_BOOKLOOKER_PreisProzentÜber"
        Me.txt_BOOKLOOKER_PreisProzentÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_BOOKLOOKER_PreisProzentÜber.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txt_BOOKLOOKER_PreisProzentÜber, "Prozentwert über Sockelbetrag")
        '
        'txt_Booklooker_Portoaufschlag
        '
        Me.txt_Booklooker_Portoaufschlag.Location = New System.Drawing.Point(108, 59)
        Me.txt_Booklooker_Portoaufschlag.Name = "txt_Booklooker_Portoaufschlag"
        Me.txt_Booklooker_Portoaufschlag.Size = New System.Drawing.Size(32, 20)
        Me.txt_Booklooker_Portoaufschlag.TabIndex = 3
        '
        'check_Booklooker_Portoaufschlag
        '
        Me.check_Booklooker_Portoaufschlag.AutoSize = True
        Me.check_Booklooker_Portoaufschlag.Location = New System.Drawing.Point(9, 61)
        Me.check_Booklooker_Portoaufschlag.Name = "check_Booklooker_Portoaufschlag"
        Me.check_Booklooker_Portoaufschlag.Size = New System.Drawing.Size(93, 17)
        Me.check_Booklooker_Portoaufschlag.TabIndex = 2
        Me.check_Booklooker_Portoaufschlag.Text = "Portozuschlag"
        Me.check_Booklooker_Portoaufschlag.UseVisualStyleBackColor = True
        '
        'txt_BOOKLOOKER_PreisProzent
        '
        Me.txt_BOOKLOOKER_PreisProzent.Location = New System.Drawing.Point(221, 15)
        Me.txt_BOOKLOOKER_PreisProzent.Name = "txt_BOOKLOOKER_PreisProzent"
        Me.txt_BOOKLOOKER_PreisProzent.Size = New System.Drawing.Size(34, 20)
        Me.txt_BOOKLOOKER_PreisProzent.TabIndex = 1
        '
        'txt_BOOKLOOKER_PreisFix
        '
        Me.txt_BOOKLOOKER_PreisFix.Location = New System.Drawing.Point(221, 37)
        Me.txt_BOOKLOOKER_PreisFix.Name = "txt_BOOKLOOKER_PreisFix"
        Me.txt_BOOKLOOKER_PreisFix.Size = New System.Drawing.Size(34, 20)
        Me.txt_BOOKLOOKER_PreisFix.TabIndex = 1
        '
        'check_Booklooker_Preis_Fix
        '
        Me.check_Booklooker_Preis_Fix.AutoSize = True
        Me.check_Booklooker_Preis_Fix.Location = New System.Drawing.Point(9, 39)
        Me.check_Booklooker_Preis_Fix.Name = "check_Booklooker_Preis_Fix"
        Me.check_Booklooker_Preis_Fix.Size = New System.Drawing.Size(356, 17)
        Me.check_Booklooker_Preis_Fix.TabIndex = 0
        Me.check_Booklooker_Preis_Fix.Text = "gelieferte Preise in der Artikelanzeige um             /                € erhöhen"
        Me.check_Booklooker_Preis_Fix.UseVisualStyleBackColor = True
        '
        'check_Booklooker_Preis_Percent
        '
        Me.check_Booklooker_Preis_Percent.AutoSize = True
        Me.check_Booklooker_Preis_Percent.Location = New System.Drawing.Point(9, 17)
        Me.check_Booklooker_Preis_Percent.Name = "check_Booklooker_Preis_Percent"
        Me.check_Booklooker_Preis_Percent.Size = New System.Drawing.Size(358, 17)
        Me.check_Booklooker_Preis_Percent.TabIndex = 0
        Me.check_Booklooker_Preis_Percent.Text = "gelieferte Preise in der Artikelanzeige um             /                % erhöhen"
        Me.check_Booklooker_Preis_Percent.UseVisualStyleBackColor = True
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.Label166)
        Me.GroupBox39.Controls.Add(Me.txt_Amazon_PortoaufschlagÜber)
        Me.GroupBox39.Controls.Add(Me.txt_AMAZON_PreisFixÜber)
        Me.GroupBox39.Controls.Add(Me.txt_AMAZON_PreisProzentÜber)
        Me.GroupBox39.Controls.Add(Me.txt_Amazon_Portoaufschlag)
        Me.GroupBox39.Controls.Add(Me.check_Amazon_Portoaufschlag)
        Me.GroupBox39.Controls.Add(Me.txt_AMAZON_PreisProzent)
        Me.GroupBox39.Controls.Add(Me.txt_AMAZON_PreisFix)
        Me.GroupBox39.Controls.Add(Me.check_AMAZON_Preis_Fix)
        Me.GroupBox39.Controls.Add(Me.check_AMAZON_Preis_Percent)
        Me.GroupBox39.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(367, 80)
        Me.GroupBox39.TabIndex = 67
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Amazon Preise"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(141, 60)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(12, 13)
        Me.Label166.TabIndex = 11
        Me.Label166.Text = "/"
        '
        'txt_Amazon_PortoaufschlagÜber
        '
        Me.txt_Amazon_PortoaufschlagÜber.Location = New System.Drawing.Point(153, 57)
        Me.txt_Amazon_PortoaufschlagÜber.Name = "txt_Amazon_PortoaufschlagÜber"
        Me.txt_Amazon_PortoaufschlagÜber.Size = New System.Drawing.Size(32, 20)
        Me.txt_Amazon_PortoaufschlagÜber.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txt_Amazon_PortoaufschlagÜber, "Portozuschlag über Sockelbetrag")
        '
        'txt_AMAZON_PreisFixÜber
        '
        Me.txt_AMAZON_PreisFixÜber.Location = New System.Drawing.Point(266, 36)
        Me.txt_AMAZON_PreisFixÜber.Name = "txt_AMAZON_PreisFixÜber"
        Me.txt_AMAZON_PreisFixÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_AMAZON_PreisFixÜber.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txt_AMAZON_PreisFixÜber, "Zuschlag über Sockelbetrag")
        '
        'txt_AMAZON_PreisProzentÜber
        '
        Me.txt_AMAZON_PreisProzentÜber.Location = New System.Drawing.Point(266, 15)
        Me.txt_AMAZON_PreisProzentÜber.Name = "txt_AMAZON_PreisProzentÜber"
        Me.txt_AMAZON_PreisProzentÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_AMAZON_PreisProzentÜber.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txt_AMAZON_PreisProzentÜber, "Prozentwert über Sockelbetrag")
        '
        'txt_Amazon_Portoaufschlag
        '
        Me.txt_Amazon_Portoaufschlag.Location = New System.Drawing.Point(108, 57)
        Me.txt_Amazon_Portoaufschlag.Name = "txt_Amazon_Portoaufschlag"
        Me.txt_Amazon_Portoaufschlag.Size = New System.Drawing.Size(32, 20)
        Me.txt_Amazon_Portoaufschlag.TabIndex = 3
        '
        'check_Amazon_Portoaufschlag
        '
        Me.check_Amazon_Portoaufschlag.AutoSize = True
        Me.check_Amazon_Portoaufschlag.Location = New System.Drawing.Point(9, 59)
        Me.check_Amazon_Portoaufschlag.Name = "check_Amazon_Portoaufschlag"
        Me.check_Amazon_Portoaufschlag.Size = New System.Drawing.Size(93, 17)
        Me.check_Amazon_Portoaufschlag.TabIndex = 2
        Me.check_Amazon_Portoaufschlag.Text = "Portozuschlag"
        Me.check_Amazon_Portoaufschlag.UseVisualStyleBackColor = True
        '
        'txt_AMAZON_PreisProzent
        '
        Me.txt_AMAZON_PreisProzent.Location = New System.Drawing.Point(221, 15)
        Me.txt_AMAZON_PreisProzent.Name = "txt_AMAZON_PreisProzent"
        Me.txt_AMAZON_PreisProzent.Size = New System.Drawing.Size(34, 20)
        Me.txt_AMAZON_PreisProzent.TabIndex = 1
        '
        'txt_AMAZON_PreisFix
        '
        Me.txt_AMAZON_PreisFix.Location = New System.Drawing.Point(221, 36)
        Me.txt_AMAZON_PreisFix.Name = "txt_AMAZON_PreisFix"
        Me.txt_AMAZON_PreisFix.Size = New System.Drawing.Size(34, 20)
        Me.txt_AMAZON_PreisFix.TabIndex = 1
        '
        'check_AMAZON_Preis_Fix
        '
        Me.check_AMAZON_Preis_Fix.AutoSize = True
        Me.check_AMAZON_Preis_Fix.Location = New System.Drawing.Point(9, 38)
        Me.check_AMAZON_Preis_Fix.Name = "check_AMAZON_Preis_Fix"
        Me.check_AMAZON_Preis_Fix.Size = New System.Drawing.Size(356, 17)
        Me.check_AMAZON_Preis_Fix.TabIndex = 0
        Me.check_AMAZON_Preis_Fix.Text = "gelieferte Preise in der Artikelanzeige um             /                € erhöhen"
        Me.check_AMAZON_Preis_Fix.UseVisualStyleBackColor = True
        '
        'check_AMAZON_Preis_Percent
        '
        Me.check_AMAZON_Preis_Percent.AutoSize = True
        Me.check_AMAZON_Preis_Percent.Location = New System.Drawing.Point(9, 17)
        Me.check_AMAZON_Preis_Percent.Name = "check_AMAZON_Preis_Percent"
        Me.check_AMAZON_Preis_Percent.Size = New System.Drawing.Size(358, 17)
        Me.check_AMAZON_Preis_Percent.TabIndex = 0
        Me.check_AMAZON_Preis_Percent.Text = "gelieferte Preise in der Artikelanzeige um             /                % erhöhen"
        Me.check_AMAZON_Preis_Percent.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.cmd_UpdateCurrencies)
        Me.GroupBox27.Controls.Add(Me.check_UpdateCurrenciesOnStartup)
        Me.GroupBox27.Controls.Add(Me.txt_PfundInEuro)
        Me.GroupBox27.Controls.Add(Me.txt_FrankenInEuro)
        Me.GroupBox27.Controls.Add(Me.txt_DollarInEuro)
        Me.GroupBox27.Controls.Add(Me.Label95)
        Me.GroupBox27.Controls.Add(Me.Label94)
        Me.GroupBox27.Controls.Add(Me.Label91)
        Me.GroupBox27.Controls.Add(Me.check_WaehrungUmrechnen)
        Me.GroupBox27.Location = New System.Drawing.Point(381, 32)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(289, 160)
        Me.GroupBox27.TabIndex = 66
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Preise"
        '
        'cmd_UpdateCurrencies
        '
        Me.cmd_UpdateCurrencies.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_UpdateCurrencies.Image = My.Resources.Resources.Search
        Me.cmd_UpdateCurrencies.Location = New System.Drawing.Point(166, 40)
        Me.cmd_UpdateCurrencies.Name = "cmd_UpdateCurrencies"
        Me.cmd_UpdateCurrencies.Size = New System.Drawing.Size(34, 72)
        Me.cmd_UpdateCurrencies.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.cmd_UpdateCurrencies, "Umrechnungskurse aktualisieren")
        Me.cmd_UpdateCurrencies.UseVisualStyleBackColor = True
        '
        'check_UpdateCurrenciesOnStartup
        '
        Me.check_UpdateCurrenciesOnStartup.AutoSize = True
        Me.check_UpdateCurrenciesOnStartup.Location = New System.Drawing.Point(6, 119)
        Me.check_UpdateCurrenciesOnStartup.Name = "check_UpdateCurrenciesOnStartup"
        Me.check_UpdateCurrenciesOnStartup.Size = New System.Drawing.Size(240, 17)
        Me.check_UpdateCurrenciesOnStartup.TabIndex = 72
        Me.check_UpdateCurrenciesOnStartup.Text = "Umrechnungskurse automatisch aktualisieren"
        Me.check_UpdateCurrenciesOnStartup.UseVisualStyleBackColor = True
        '
        'txt_PfundInEuro
        '
        Me.txt_PfundInEuro.Location = New System.Drawing.Point(74, 66)
        Me.txt_PfundInEuro.Name = "txt_PfundInEuro"
        Me.txt_PfundInEuro.Size = New System.Drawing.Size(86, 20)
        Me.txt_PfundInEuro.TabIndex = 69
        '
        'txt_FrankenInEuro
        '
        Me.txt_FrankenInEuro.Location = New System.Drawing.Point(74, 92)
        Me.txt_FrankenInEuro.Name = "txt_FrankenInEuro"
        Me.txt_FrankenInEuro.Size = New System.Drawing.Size(86, 20)
        Me.txt_FrankenInEuro.TabIndex = 69
        '
        'txt_DollarInEuro
        '
        Me.txt_DollarInEuro.Location = New System.Drawing.Point(74, 40)
        Me.txt_DollarInEuro.Name = "txt_DollarInEuro"
        Me.txt_DollarInEuro.Size = New System.Drawing.Size(86, 20)
        Me.txt_DollarInEuro.TabIndex = 69
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(8, 95)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(60, 13)
        Me.Label95.TabIndex = 69
        Me.Label95.Text = "SFR->EUR"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(6, 69)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(61, 13)
        Me.Label94.TabIndex = 69
        Me.Label94.Text = "GBP->EUR"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(6, 43)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(62, 13)
        Me.Label91.TabIndex = 69
        Me.Label91.Text = "USD->EUR"
        '
        'check_WaehrungUmrechnen
        '
        Me.check_WaehrungUmrechnen.AutoSize = True
        Me.check_WaehrungUmrechnen.Location = New System.Drawing.Point(6, 19)
        Me.check_WaehrungUmrechnen.Name = "check_WaehrungUmrechnen"
        Me.check_WaehrungUmrechnen.Size = New System.Drawing.Size(208, 17)
        Me.check_WaehrungUmrechnen.TabIndex = 0
        Me.check_WaehrungUmrechnen.Text = "Preise Automatisch in Euro umrechnen"
        Me.check_WaehrungUmrechnen.UseVisualStyleBackColor = True
        '
        'group_Preise
        '
        Me.group_Preise.Controls.Add(Me.Label165)
        Me.group_Preise.Controls.Add(Me.txt_ZVAB_PortoaufschlagÜber)
        Me.group_Preise.Controls.Add(Me.txt_ZVAB_PreisFixÜber)
        Me.group_Preise.Controls.Add(Me.txt_ZVAB_PreisProzentÜber)
        Me.group_Preise.Controls.Add(Me.txt_ZVAB_Portoaufschlag)
        Me.group_Preise.Controls.Add(Me.check_ZVAB_Portoaufschlag)
        Me.group_Preise.Controls.Add(Me.txt_ZVAB_PreisFix)
        Me.group_Preise.Controls.Add(Me.check_ZVAB_Preis_Fix)
        Me.group_Preise.Controls.Add(Me.txt_ZVAB_PreisProzent)
        Me.group_Preise.Controls.Add(Me.check_ZVAB_Preis_Percent)
        Me.group_Preise.Location = New System.Drawing.Point(8, 32)
        Me.group_Preise.Name = "group_Preise"
        Me.group_Preise.Size = New System.Drawing.Size(367, 78)
        Me.group_Preise.TabIndex = 63
        Me.group_Preise.TabStop = False
        Me.group_Preise.Text = "AbeBooks Einstellungen"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(141, 58)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(12, 13)
        Me.Label165.TabIndex = 9
        Me.Label165.Text = "/"
        '
        'txt_ZVAB_PortoaufschlagÜber
        '
        Me.txt_ZVAB_PortoaufschlagÜber.Location = New System.Drawing.Point(153, 55)
        Me.txt_ZVAB_PortoaufschlagÜber.Name = "txt_ZVAB_PortoaufschlagÜber"
        Me.txt_ZVAB_PortoaufschlagÜber.Size = New System.Drawing.Size(32, 20)
        Me.txt_ZVAB_PortoaufschlagÜber.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txt_ZVAB_PortoaufschlagÜber, "Portozuschlag über Sockelbetrag")
        '
        'txt_ZVAB_PreisFixÜber
        '
        Me.txt_ZVAB_PreisFixÜber.Location = New System.Drawing.Point(266, 36)
        Me.txt_ZVAB_PreisFixÜber.Name = "txt_ZVAB_PreisFixÜber"
        Me.txt_ZVAB_PreisFixÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_ZVAB_PreisFixÜber.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txt_ZVAB_PreisFixÜber, "Zuschlag über Sockelbetrag")
        '
        'txt_ZVAB_PreisProzentÜber
        '
        Me.txt_ZVAB_PreisProzentÜber.Location = New System.Drawing.Point(266, 15)
        Me.txt_ZVAB_PreisProzentÜber.Name = "txt_ZVAB_PreisProzentÜber"
        Me.txt_ZVAB_PreisProzentÜber.Size = New System.Drawing.Size(34, 20)
        Me.txt_ZVAB_PreisProzentÜber.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txt_ZVAB_PreisProzentÜber, "Prozentwert über Sockelbetrag")
        '
        'txt_ZVAB_Portoaufschlag
        '
        Me.txt_ZVAB_Portoaufschlag.Location = New System.Drawing.Point(108, 55)
        Me.txt_ZVAB_Portoaufschlag.Name = "txt_ZVAB_Portoaufschlag"
        Me.txt_ZVAB_Portoaufschlag.Size = New System.Drawing.Size(32, 20)
        Me.txt_ZVAB_Portoaufschlag.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txt_ZVAB_Portoaufschlag, "Portozuschlag unter Sockelbetrag")
        '
        'check_ZVAB_Portoaufschlag
        '
        Me.check_ZVAB_Portoaufschlag.AutoSize = True
        Me.check_ZVAB_Portoaufschlag.Location = New System.Drawing.Point(9, 58)
        Me.check_ZVAB_Portoaufschlag.Name = "check_ZVAB_Portoaufschlag"
        Me.check_ZVAB_Portoaufschlag.Size = New System.Drawing.Size(93, 17)
        Me.check_ZVAB_Portoaufschlag.TabIndex = 4
        Me.check_ZVAB_Portoaufschlag.Text = "Portozuschlag"
        Me.check_ZVAB_Portoaufschlag.UseVisualStyleBackColor = True
        '
        'txt_ZVAB_PreisFix
        '
        Me.txt_ZVAB_PreisFix.Location = New System.Drawing.Point(221, 35)
        Me.txt_ZVAB_PreisFix.Name = "txt_ZVAB_PreisFix"
        Me.txt_ZVAB_PreisFix.Size = New System.Drawing.Size(34, 20)
        Me.txt_ZVAB_PreisFix.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txt_ZVAB_PreisFix, "Zuschlag unter Sockelbetrag")
        '
        'check_ZVAB_Preis_Fix
        '
        Me.check_ZVAB_Preis_Fix.AutoSize = True
        Me.check_ZVAB_Preis_Fix.Location = New System.Drawing.Point(9, 37)
        Me.check_ZVAB_Preis_Fix.Name = "check_ZVAB_Preis_Fix"
        Me.check_ZVAB_Preis_Fix.Size = New System.Drawing.Size(356, 17)
        Me.check_ZVAB_Preis_Fix.TabIndex = 2
        Me.check_ZVAB_Preis_Fix.Text = "gelieferte Preise in der Artikelanzeige um             /                € erhöhen"
        Me.check_ZVAB_Preis_Fix.UseVisualStyleBackColor = True
        '
        'txt_ZVAB_PreisProzent
        '
        Me.txt_ZVAB_PreisProzent.Location = New System.Drawing.Point(221, 15)
        Me.txt_ZVAB_PreisProzent.Name = "txt_ZVAB_PreisProzent"
        Me.txt_ZVAB_PreisProzent.Size = New System.Drawing.Size(34, 20)
        Me.txt_ZVAB_PreisProzent.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txt_ZVAB_PreisProzent, "Prozentwert unter Sockelbetrag")
        '
        'check_ZVAB_Preis_Percent
        '
        Me.check_ZVAB_Preis_Percent.AutoSize = True
        Me.check_ZVAB_Preis_Percent.Location = New System.Drawing.Point(9, 17)
        Me.check_ZVAB_Preis_Percent.Name = "check_ZVAB_Preis_Percent"
        Me.check_ZVAB_Preis_Percent.Size = New System.Drawing.Size(358, 17)
        Me.check_ZVAB_Preis_Percent.TabIndex = 0
        Me.check_ZVAB_Preis_Percent.Text = "gelieferte Preise in der Artikelanzeige um             /                % erhöhen"
        Me.check_ZVAB_Preis_Percent.UseVisualStyleBackColor = True
        '
        'tab_Warengruppen
        '
        Me.tab_Warengruppen.Controls.Add(Me.GroupBox38)
        Me.tab_Warengruppen.Location = New System.Drawing.Point(4, 40)
        Me.tab_Warengruppen.Name = "tab_Warengruppen"
        Me.tab_Warengruppen.Size = New System.Drawing.Size(674, 362)
        Me.tab_Warengruppen.TabIndex = 15
        Me.tab_Warengruppen.Text = "Warengruppen"
        Me.tab_Warengruppen.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.txt_StandardWarengruppe_Booklooker)
        Me.GroupBox38.Controls.Add(Me.txt_StandardWarengruppe_Amazon)
        Me.GroupBox38.Controls.Add(Me.txt_StandardWarengruppe_ZVAB)
        Me.GroupBox38.Controls.Add(Me.txt_StandardWarengruppe)
        Me.GroupBox38.Controls.Add(Me.Label112)
        Me.GroupBox38.Controls.Add(Me.Label111)
        Me.GroupBox38.Controls.Add(Me.Label110)
        Me.GroupBox38.Controls.Add(Me.Label85)
        Me.GroupBox38.Controls.Add(Me.check_StandardWarengruppeEintragen)
        Me.GroupBox38.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(663, 333)
        Me.GroupBox38.TabIndex = 0
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Einstellungen für Warengruppen"
        '
        'txt_StandardWarengruppe_Booklooker
        '
        Me.txt_StandardWarengruppe_Booklooker.Location = New System.Drawing.Point(337, 120)
        Me.txt_StandardWarengruppe_Booklooker.Name = "txt_StandardWarengruppe_Booklooker"
        Me.txt_StandardWarengruppe_Booklooker.Size = New System.Drawing.Size(58, 20)
        Me.txt_StandardWarengruppe_Booklooker.TabIndex = 4
        '
        'txt_StandardWarengruppe_Amazon
        '
        Me.txt_StandardWarengruppe_Amazon.Location = New System.Drawing.Point(337, 94)
        Me.txt_StandardWarengruppe_Amazon.Name = "txt_StandardWarengruppe_Amazon"
        Me.txt_StandardWarengruppe_Amazon.Size = New System.Drawing.Size(58, 20)
        Me.txt_StandardWarengruppe_Amazon.TabIndex = 4
        '
        'txt_StandardWarengruppe_ZVAB
        '
        Me.txt_StandardWarengruppe_ZVAB.Location = New System.Drawing.Point(337, 68)
        Me.txt_StandardWarengruppe_ZVAB.Name = "txt_StandardWarengruppe_ZVAB"
        Me.txt_StandardWarengruppe_ZVAB.Size = New System.Drawing.Size(58, 20)
        Me.txt_StandardWarengruppe_ZVAB.TabIndex = 4
        '
        'txt_StandardWarengruppe
        '
        Me.txt_StandardWarengruppe.Location = New System.Drawing.Point(337, 42)
        Me.txt_StandardWarengruppe.Name = "txt_StandardWarengruppe"
        Me.txt_StandardWarengruppe.Size = New System.Drawing.Size(58, 20)
        Me.txt_StandardWarengruppe.TabIndex = 2
        Me.txt_StandardWarengruppe.Text = "1001"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(40, 123)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(320, 13)
        Me.Label112.TabIndex = 7
        Me.Label112.Text = "abweichende Standardwarengruppe für Booklooker......................."
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(40, 97)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(310, 13)
        Me.Label111.TabIndex = 7
        Me.Label111.Text = "abweichende Standardwarengruppe für Amazon........................."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(40, 71)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(303, 13)
        Me.Label110.TabIndex = 7
        Me.Label110.Text = "abweichende Standardwarengruppe für ZVAB.........................."
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(24, 45)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(316, 13)
        Me.Label85.TabIndex = 1
        Me.Label85.Text = "Standard Warengruppe für alle Lieferanten...................................."
        '
        'check_StandardWarengruppeEintragen
        '
        Me.check_StandardWarengruppeEintragen.AutoSize = True
        Me.check_StandardWarengruppeEintragen.Location = New System.Drawing.Point(6, 19)
        Me.check_StandardWarengruppeEintragen.Name = "check_StandardWarengruppeEintragen"
        Me.check_StandardWarengruppeEintragen.Size = New System.Drawing.Size(448, 17)
        Me.check_StandardWarengruppeEintragen.TabIndex = 0
        Me.check_StandardWarengruppeEintragen.Text = "Standardwarengruppe eintragen, wenn vom Lieferanten keine Warengruppe geliefert w" & _
            "ird"
        Me.check_StandardWarengruppeEintragen.UseVisualStyleBackColor = True
        '
        'tab_Drucken
        '
        Me.tab_Drucken.Controls.Add(Me.radio_Schnelldruck_Normal)
        Me.tab_Drucken.Controls.Add(Me.radio_SchnellDruck_Volltext)
        Me.tab_Drucken.Controls.Add(Me.cmd_EinfacheArtikellisteBearbeiten)
        Me.tab_Drucken.Controls.Add(Me.cmd_PfadVorlageEinfacheArtikelliste)
        Me.tab_Drucken.Controls.Add(Me.Label101)
        Me.tab_Drucken.Controls.Add(Me.txt_PfadEinfacheArtikelliste)
        Me.tab_Drucken.Controls.Add(Me.cmd_PfadVorlageArtikeldetails)
        Me.tab_Drucken.Controls.Add(Me.cmd_PfadVorlageBestellliste)
        Me.tab_Drucken.Controls.Add(Me.cmd_PfadVorlageArtikellisteVolltext)
        Me.tab_Drucken.Controls.Add(Me.cmd_PfadVorlageArtikelliste)
        Me.tab_Drucken.Controls.Add(Me.txt_PfadArtikelDetails)
        Me.tab_Drucken.Controls.Add(Me.txt_PfadBestellliste)
        Me.tab_Drucken.Controls.Add(Me.txt_PfadArtikellisteVolltext)
        Me.tab_Drucken.Controls.Add(Me.txt_PfadArtikelliste)
        Me.tab_Drucken.Controls.Add(Me.cmd_ArtikeldetailsBearbeiten)
        Me.tab_Drucken.Controls.Add(Me.cmd_BestelllisteBearbeiten)
        Me.tab_Drucken.Controls.Add(Me.cmd_ArtiellisteVolltextBearbeiten)
        Me.tab_Drucken.Controls.Add(Me.cmd_ArtiellisteBearbeiten)
        Me.tab_Drucken.Controls.Add(Me.Label87)
        Me.tab_Drucken.Controls.Add(Me.Label92)
        Me.tab_Drucken.Controls.Add(Me.Label120)
        Me.tab_Drucken.Controls.Add(Me.Label86)
        Me.tab_Drucken.Location = New System.Drawing.Point(4, 40)
        Me.tab_Drucken.Name = "tab_Drucken"
    End Sub

End Class
