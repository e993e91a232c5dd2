Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das 
    'Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.check_KeinAuflagenExport.Location = New System.Drawing.Point(9, 281)
        Me.check_KeinAuflagenExport.Name = "check_KeinAuflagenExport"
        Me.check_KeinAuflagenExport.Size = New System.Drawing.Size(313, 17)
        Me.check_KeinAuflagenExport.TabIndex = 20
        Me.check_KeinAuflagenExport.Text = "Auflagen ISBN nicht exportieren (für alle WWS außer LiBraS)"
        Me.check_KeinAuflagenExport.UseVisualStyleBackColor = True
        Me.check_ExportMitVerlagsadresse.AutoSize = True
        Me.check_ExportMitVerlagsadresse.Location = New System.Drawing.Point(27, 101)
        Me.check_ExportMitVerlagsadresse.Name = "check_ExportMitVerlagsadresse"
        Me.check_ExportMitVerlagsadresse.Size = New System.Drawing.Size(246, 17)
        Me.check_ExportMitVerlagsadresse.TabIndex = 19
        Me.check_ExportMitVerlagsadresse.Text = "Verlagsadresse wenn verfügbar mit exportieren"
        Me.check_ExportMitVerlagsadresse.UseVisualStyleBackColor = True
        Me.check_ExportTXTDOS.AutoSize = True
        Me.check_ExportTXTDOS.Location = New System.Drawing.Point(27, 78)
        Me.check_ExportTXTDOS.Name = "check_ExportTXTDOS"
        Me.check_ExportTXTDOS.Size = New System.Drawing.Size(209, 17)
        Me.check_ExportTXTDOS.TabIndex = 18
        Me.check_ExportTXTDOS.Text = "Titelexport im DOS kompatiblen Format"
        ToolTip1.SetToolTip(Me.check_ExportTXTDOS, resources.GetString("check_ExportTXTDOS.ToolTip"))
        Me.check_ExportTXTDOS.UseVisualStyleBackColor = True
        Me.txt_BestellmengeGroesserAls.Location = New System.Drawing.Point(270, 260)
        Me.txt_BestellmengeGroesserAls.Mask = "00"
        Me.txt_BestellmengeGroesserAls.Name = "txt_BestellmengeGroesserAls"
        Me.txt_BestellmengeGroesserAls.Size = New System.Drawing.Size(20, 20)
        Me.txt_BestellmengeGroesserAls.TabIndex = 17
        Me.check_BestellMengeGroesserAls.AutoSize = True
        Me.check_BestellMengeGroesserAls.Location = New System.Drawing.Point(9, 262)
        Me.check_BestellMengeGroesserAls.Name = "check_BestellMengeGroesserAls"
        Me.check_BestellMengeGroesserAls.Size = New System.Drawing.Size(249, 17)
        Me.check_BestellMengeGroesserAls.TabIndex = 16
        Me.check_BestellMengeGroesserAls.Text = "Warnen wenn eingetragende Menge größer als"
        ToolTip1.SetToolTip(Me.check_BestellMengeGroesserAls, resources.GetString("check_BestellMengeGroesserAls.ToolTip"))
        Me.check_BestellMengeGroesserAls.UseVisualStyleBackColor = True
        Me.check_ExportViaF7.AutoSize = True
        Me.check_ExportViaF7.Location = New System.Drawing.Point(9, 242)
        Me.check_ExportViaF7.Name = "check_ExportViaF7"
        Me.check_ExportViaF7.Size = New System.Drawing.Size(215, 17)
        Me.check_ExportViaF7.TabIndex = 15
        Me.check_ExportViaF7.Text = "Export durch Drücken von F7 aktivieren"
        ToolTip1.SetToolTip(Me.check_ExportViaF7, "Diese Funktion sollte nur aktiviert werden, wenn man das GALRIVIK eigene Bestellmo" & _
                "dul nicht benutzt. Diese Funktion wird speziell für Oktopus- und Sort Kunden bere" & _
                "itgestellt.")
        Me.check_ExportViaF7.UseVisualStyleBackColor = True
        Me.check_ArtikelInWarenkorbFreigeben.AutoSize = True
        Me.check_ArtikelInWarenkorbFreigeben.Location = New System.Drawing.Point(9, 222)
        Me.check_ArtikelInWarenkorbFreigeben.Name = "check_ArtikelInWarenkorbFreigeben"
        Me.check_ArtikelInWarenkorbFreigeben.Size = New System.Drawing.Size(363, 17)
        Me.check_ArtikelInWarenkorbFreigeben.TabIndex = 14
        Me.check_ArtikelInWarenkorbFreigeben.Text = "im Warenkorb schon vorhandene Artikel aus dem Warenkorb entfernen"
        Me.check_ArtikelInWarenkorbFreigeben.UseVisualStyleBackColor = True
        Me.check_WarenkorbMengeAutomaitschSumieren.AutoSize = True
        Me.check_WarenkorbMengeAutomaitschSumieren.Location = New System.Drawing.Point(9, 203)
        Me.check_WarenkorbMengeAutomaitschSumieren.Name = "check_WarenkorbMengeAutomaitschSumieren"
        Me.check_WarenkorbMengeAutomaitschSumieren.Size = New System.Drawing.Size(480, 17)
        Me.check_WarenkorbMengeAutomaitschSumieren.TabIndex = 13
        Me.check_WarenkorbMengeAutomaitschSumieren.Text = "im Warenkorb schon vorhandene Artikel in der Menge summieren wenn die Datenbank g" & _
            "leich ist"
        Me.check_WarenkorbMengeAutomaitschSumieren.UseVisualStyleBackColor = True
        Me.cmd_CoverExportPath.Location = New System.Drawing.Point(296, 180)
        Me.cmd_CoverExportPath.Name = "cmd_CoverExportPath"
        Me.cmd_CoverExportPath.Size = New System.Drawing.Size(28, 22)
        Me.cmd_CoverExportPath.TabIndex = 12
        Me.cmd_CoverExportPath.Text = "..."
        Me.cmd_CoverExportPath.UseVisualStyleBackColor = True
        Me.txt_CoverExportPath.Location = New System.Drawing.Point(128, 181)
        Me.txt_CoverExportPath.Name = "txt_CoverExportPath"
        Me.txt_CoverExportPath.Size = New System.Drawing.Size(162, 20)
        Me.txt_CoverExportPath.TabIndex = 11
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(29, 184)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 13)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "Speicherpfad"
        Me.check_CoverExport.AutoSize = True
        Me.check_CoverExport.Location = New System.Drawing.Point(9, 164)
        Me.check_CoverExport.Name = "check_CoverExport"
        Me.check_CoverExport.Size = New System.Drawing.Size(184, 17)
        Me.check_CoverExport.TabIndex = 9
        Me.check_CoverExport.Text = "Cover beim Exportieren speichern"
        Me.check_CoverExport.UseVisualStyleBackColor = True
        Me.check_SwitchToLibrasAfterExport.AutoSize = True
        Me.check_SwitchToLibrasAfterExport.Location = New System.Drawing.Point(9, 145)
        Me.check_SwitchToLibrasAfterExport.Name = "check_SwitchToLibrasAfterExport"
        Me.check_SwitchToLibrasAfterExport.Size = New System.Drawing.Size(356, 17)
        Me.check_SwitchToLibrasAfterExport.TabIndex = 8
        Me.check_SwitchToLibrasAfterExport.Text = "Nach erfolgreichem Export automatisch zur Warenwirtschaft wechseln"
        Me.check_SwitchToLibrasAfterExport.UseVisualStyleBackColor = True
        Me.check_InstantExport.AutoSize = True
        Me.check_InstantExport.Location = New System.Drawing.Point(9, 126)
        Me.check_InstantExport.Name = "check_InstantExport"
        Me.check_InstantExport.Size = New System.Drawing.Size(302, 17)
        Me.check_InstantExport.TabIndex = 7
        Me.check_InstantExport.Text = "Artikel bei Übernahme in den Warenkorb sofort exportieren"
        ToolTip1.SetToolTip(Me.check_InstantExport, "Diese Funktion deaktiviert den Warenkorb. Sobald Sie einen Artikel in den Warenko" & _
                "rb legen beginnt der Export in die Warenwirtschaft.")
        Me.check_InstantExport.UseVisualStyleBackColor = True
        Me.check_ExportTXT.AutoSize = True
        Me.check_ExportTXT.Location = New System.Drawing.Point(9, 58)
        Me.check_ExportTXT.Name = "check_ExportTXT"
        Me.check_ExportTXT.Size = New System.Drawing.Size(241, 17)
        Me.check_ExportTXT.TabIndex = 6
        Me.check_ExportTXT.Text = "... als Textdatei speichern (Bibwin kompatibel)"
        ToolTip1.SetToolTip(Me.check_ExportTXT, "Die Exportdatei wird im VLB Format geschrieben und kann von gängigen Warenwirtsch" & _
                "aftssystem eingelesen werden.")
        Me.check_ExportTXT.UseVisualStyleBackColor = True
        Me.check_ExportXML.AutoSize = True
        Me.check_ExportXML.Location = New System.Drawing.Point(9, 39)
        Me.check_ExportXML.Name = "check_ExportXML"
        Me.check_ExportXML.Size = New System.Drawing.Size(171, 17)
        Me.check_ExportXML.TabIndex = 5
        Me.check_ExportXML.Text = "... als XML-Datei speichern  -->"
        ToolTip1.SetToolTip(Me.check_ExportXML, "Die Exportdatei wird im XML-Standardkompatiblen Format abgespeichert. Die verarbe" & _
                "itung muss von der jeweiligen Warenwirtschaft unterstützt werden.")
        Me.check_ExportXML.UseVisualStyleBackColor = True
        Me.txt_ExportPfad.Location = New System.Drawing.Point(128, 16)
        Me.txt_ExportPfad.Name = "txt_ExportPfad"
        Me.txt_ExportPfad.Size = New System.Drawing.Size(162, 20)
        Me.txt_ExportPfad.TabIndex = 1
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Speichern unter"
        Me.btn_ExportPfad.Location = New System.Drawing.Point(296, 15)
        Me.btn_ExportPfad.Name = "btn_ExportPfad"
        Me.btn_ExportPfad.Size = New System.Drawing.Size(28, 22)
        Me.btn_ExportPfad.TabIndex = 0
        Me.btn_ExportPfad.Text = "..."
        Me.btn_ExportPfad.UseVisualStyleBackColor = True
        Me.tab_Ansicht.Controls.Add(Me.FlowLayoutPanel2)
        Me.tab_Ansicht.Controls.Add(Me.GroupBox22)
        Me.tab_Ansicht.Location = New System.Drawing.Point(4, 40)
        Me.tab_Ansicht.Name = "tab_Ansicht"
        Me.tab_Ansicht.Size = New System.Drawing.Size(674, 362)
        Me.tab_Ansicht.TabIndex = 12
        Me.tab_Ansicht.Text = "Ansicht"
        Me.tab_Ansicht.UseVisualStyleBackColor = True
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel2.Controls.Add(Me.cmd_setStandardColors)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 316)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(667, 32)
        Me.FlowLayoutPanel2.TabIndex = 9
        Me.cmd_setStandardColors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_setStandardColors.Location = New System.Drawing.Point(3, 3)
        Me.cmd_setStandardColors.Name = "cmd_setStandardColors"
        Me.cmd_setStandardColors.Size = New System.Drawing.Size(185, 23)
        Me.cmd_setStandardColors.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_setStandardColors.EvrovanClickOnEnter = False
        Me.cmd_setStandardColors.EvrovanImageKey = "Speichern"
        Me.cmd_setStandardColors.TabIndex = 4
        Me.cmd_setStandardColors.Text = "Standardfarben wiederherstellen"
        ToolTip1.SetToolTip(Me.cmd_setStandardColors, "Setzt die Farbwerte auf den Standardzustand zurück.")
        Me.cmd_setStandardColors.UseVisualStyleBackColor = True
        Me.GroupBox22.Controls.Add(Me.GroupBox64)
        Me.GroupBox22.Controls.Add(Me.check_Hervorheben_Lagerartikel)
        Me.GroupBox22.Controls.Add(Me.check_DisableEbooks)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_GesucheAmLager)
        Me.GroupBox22.Controls.Add(Me.check_Hervorheben_CDDVD)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_CDDVD)
        Me.GroupBox22.Controls.Add(Me.GroupBox48)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_FilterFocus)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_WarenkorbArtikel)
        Me.GroupBox22.Controls.Add(Me.Label109)
        Me.GroupBox22.Controls.Add(Me.Label52)
        Me.GroupBox22.Controls.Add(Me.Label29)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_Table2)
        Me.GroupBox22.Controls.Add(Me.Label28)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_Table1)
        Me.GroupBox22.Controls.Add(Me.cmd_choseColor_Ebook)
        Me.GroupBox22.Controls.Add(Me.lbl_choseColor)
        Me.GroupBox22.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(662, 278)
        Me.GroupBox22.TabIndex = 8
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Farbliche Darstellung"
        Me.GroupBox64.Controls.Add(Me.check_FontBold)
        Me.GroupBox64.Controls.Add(Me.cmb_FontSize)
        Me.GroupBox64.Controls.Add(Me.cmb_FontType)
        Me.GroupBox64.Controls.Add(Me.Label163)
        Me.GroupBox64.Controls.Add(Me.Label162)
        Me.GroupBox64.Location = New System.Drawing.Point(402, 164)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(254, 108)
        Me.GroupBox64.TabIndex = 21
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "Schriftgröße im Listen- und Detailbereich"
        Me.check_FontBold.AutoSize = True
        Me.check_FontBold.Location = New System.Drawing.Point(71, 80)
        Me.check_FontBold.Name = "check_FontBold"
        Me.check_FontBold.Size = New System.Drawing.Size(44, 17)
        Me.check_FontBold.TabIndex = 5
        Me.check_FontBold.Text = "Fett"
        Me.check_FontBold.UseVisualStyleBackColor = True
        Me.cmb_FontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_FontSize.FormattingEnabled = True
        Me.cmb_FontSize.Location = New System.Drawing.Point(71, 53)
        Me.cmb_FontSize.Name = "cmb_FontSize"
        Me.cmb_FontSize.Size = New System.Drawing.Size(89, 21)
        Me.cmb_FontSize.TabIndex = 4
        Me.cmb_FontType.FormattingEnabled = True
        Me.cmb_FontType.Location = New System.Drawing.Point(71, 26)
        Me.cmb_FontType.Name = "cmb_FontType"
        Me.cmb_FontType.Size = New System.Drawing.Size(176, 21)
        Me.cmb_FontType.TabIndex = 3
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(14, 58)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(36, 13)
        Me.Label163.TabIndex = 2
        Me.Label163.Text = "Größe"
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(14, 29)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(49, 13)
        Me.Label162.TabIndex = 1
        Me.Label162.Text = "Schriftart"
        Me.check_Hervorheben_Lagerartikel.AutoSize = True
        Me.check_Hervorheben_Lagerartikel.Location = New System.Drawing.Point(13, 226)
        Me.check_Hervorheben_Lagerartikel.Name = "check_Hervorheben_Lagerartikel"
        Me.check_Hervorheben_Lagerartikel.Size = New System.Drawing.Size(257, 17)
        Me.check_Hervorheben_Lagerartikel.TabIndex = 20
        Me.check_Hervorheben_Lagerartikel.Text = "Farbe von am Lager befindlichen Artikeln (WWS)"
        Me.check_Hervorheben_Lagerartikel.UseVisualStyleBackColor = True
        Me.check_DisableEbooks.AutoSize = True
        Me.check_DisableEbooks.Location = New System.Drawing.Point(13, 168)
        Me.check_DisableEbooks.Name = "check_DisableEbooks"
        Me.check_DisableEbooks.Size = New System.Drawing.Size(179, 17)
        Me.check_DisableEbooks.TabIndex = 18
        Me.check_DisableEbooks.Text = "gefundene Ebooks hervorheben"
        ToolTip1.SetToolTip(Me.check_DisableEbooks, "Wird ein gefundener Artikel als Ebook identifiziert, wird er in der unter Ansicht" & _
                " hinterlegten Farbe hervorgehoben")
        Me.check_DisableEbooks.UseVisualStyleBackColor = True
        Me.cmd_choseColor_GesucheAmLager.Location = New System.Drawing.Point(273, 222)
        Me.cmd_choseColor_GesucheAmLager.Name = "cmd_choseColor_GesucheAmLager"
        Me.cmd_choseColor_GesucheAmLager.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_GesucheAmLager.TabIndex = 16
        Me.cmd_choseColor_GesucheAmLager.UseVisualStyleBackColor = True
        Me.check_Hervorheben_CDDVD.AutoSize = True
        Me.check_Hervorheben_CDDVD.Location = New System.Drawing.Point(13, 197)
        Me.check_Hervorheben_CDDVD.Name = "check_Hervorheben_CDDVD"
        Me.check_Hervorheben_CDDVD.Size = New System.Drawing.Size(189, 17)
        Me.check_Hervorheben_CDDVD.TabIndex = 15
        Me.check_Hervorheben_CDDVD.Text = "Hervorheben von CD/DVD/Bluray"
        Me.check_Hervorheben_CDDVD.UseVisualStyleBackColor = True
        Me.cmd_choseColor_CDDVD.Location = New System.Drawing.Point(273, 193)
        Me.cmd_choseColor_CDDVD.Name = "cmd_choseColor_CDDVD"
        Me.cmd_choseColor_CDDVD.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_CDDVD.TabIndex = 14
        Me.cmd_choseColor_CDDVD.UseVisualStyleBackColor = True
        Me.GroupBox48.Controls.Add(Me.check_ShowFilialBox)
        Me.GroupBox48.Controls.Add(Me.check_PreiseDrittanbieterAusblenden)
        Me.GroupBox48.Controls.Add(Me.check_DetailbereichGruppieren)
        Me.GroupBox48.Controls.Add(Me.check_RankingAusblenden)
        Me.GroupBox48.Location = New System.Drawing.Point(402, 27)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(254, 131)
        Me.GroupBox48.TabIndex = 12
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "Allgemeine Ansichtoptionen"
        Me.check_ShowFilialBox.AutoSize = True
        Me.check_ShowFilialBox.Location = New System.Drawing.Point(17, 88)
        Me.check_ShowFilialBox.Name = "check_ShowFilialBox"
        Me.check_ShowFilialBox.Size = New System.Drawing.Size(190, 17)
        Me.check_ShowFilialBox.TabIndex = 14
        Me.check_ShowFilialBox.Text = "Filialbestände als Infobox anzeigen"
        Me.check_ShowFilialBox.UseVisualStyleBackColor = True
        Me.check_PreiseDrittanbieterAusblenden.AutoSize = True
        Me.check_PreiseDrittanbieterAusblenden.Location = New System.Drawing.Point(17, 65)
        Me.check_PreiseDrittanbieterAusblenden.Name = "check_PreiseDrittanbieterAusblenden"
        Me.check_PreiseDrittanbieterAusblenden.Size = New System.Drawing.Size(230, 17)
        Me.check_PreiseDrittanbieterAusblenden.TabIndex = 13
        Me.check_PreiseDrittanbieterAusblenden.Text = "Preise von Drittanbietern immer ausblenden"
        Me.check_PreiseDrittanbieterAusblenden.UseVisualStyleBackColor = True
        Me.check_DetailbereichGruppieren.AutoSize = True
        Me.check_DetailbereichGruppieren.Location = New System.Drawing.Point(17, 42)
        Me.check_DetailbereichGruppieren.Name = "check_DetailbereichGruppieren"
        Me.check_DetailbereichGruppieren.Size = New System.Drawing.Size(143, 17)
        Me.check_DetailbereichGruppieren.TabIndex = 12
        Me.check_DetailbereichGruppieren.Text = "Detailbereich Gruppieren"
        ToolTip1.SetToolTip(Me.check_DetailbereichGruppieren, resources.GetString("check_DetailbereichGruppieren.ToolTip"))
        Me.check_DetailbereichGruppieren.UseVisualStyleBackColor = True
        Me.check_RankingAusblenden.AutoSize = True
        Me.check_RankingAusblenden.Location = New System.Drawing.Point(17, 19)
        Me.check_RankingAusblenden.Name = "check_RankingAusblenden"
        Me.check_RankingAusblenden.Size = New System.Drawing.Size(124, 17)
        Me.check_RankingAusblenden.TabIndex = 11
        Me.check_RankingAusblenden.Text = "Ranking ausblenden"
        ToolTip1.SetToolTip(Me.check_RankingAusblenden, "Deaktiviert die Anzeige der Ranking-Anzeige bei Bratavan, Könemann und KNV.")
        Me.check_RankingAusblenden.UseVisualStyleBackColor = True
        Me.cmd_choseColor_FilterFocus.Location = New System.Drawing.Point(273, 135)
        Me.cmd_choseColor_FilterFocus.Name = "cmd_choseColor_FilterFocus"
        Me.cmd_choseColor_FilterFocus.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_FilterFocus.TabIndex = 10
        Me.cmd_choseColor_FilterFocus.UseVisualStyleBackColor = True
        Me.cmd_choseColor_WarenkorbArtikel.Location = New System.Drawing.Point(273, 106)
        Me.cmd_choseColor_WarenkorbArtikel.Name = "cmd_choseColor_WarenkorbArtikel"
        Me.cmd_choseColor_WarenkorbArtikel.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_WarenkorbArtikel.TabIndex = 10
        Me.cmd_choseColor_WarenkorbArtikel.UseVisualStyleBackColor = True
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(10, 140)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(186, 13)
        Me.Label109.TabIndex = 9
        Me.Label109.Text = "- Farbe wenn Feld im Filter fokusiert ist"
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 111)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(209, 13)
        Me.Label52.TabIndex = 9
        Me.Label52.Text = "- Farbe für im Warenkorb enthaltene Artikel"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 81)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 13)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "- Tabellenansicht: Zweite Farbe"
        Me.cmd_choseColor_Table2.Location = New System.Drawing.Point(273, 76)
        Me.cmd_choseColor_Table2.Name = "cmd_choseColor_Table2"
        Me.cmd_choseColor_Table2.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_Table2.TabIndex = 6
        Me.cmd_choseColor_Table2.UseVisualStyleBackColor = True
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(147, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "- Tabellenansicht: erste Farbe"
        Me.cmd_choseColor_Table1.Location = New System.Drawing.Point(273, 46)
        Me.cmd_choseColor_Table1.Name = "cmd_choseColor_Table1"
        Me.cmd_choseColor_Table1.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_Table1.TabIndex = 6
        Me.cmd_choseColor_Table1.UseVisualStyleBackColor = True
        Me.cmd_choseColor_Ebook.Location = New System.Drawing.Point(273, 164)
        Me.cmd_choseColor_Ebook.Name = "cmd_choseColor_Ebook"
        Me.cmd_choseColor_Ebook.Size = New System.Drawing.Size(32, 23)
        Me.cmd_choseColor_Ebook.TabIndex = 6
        Me.cmd_choseColor_Ebook.UseVisualStyleBackColor = True
        Me.lbl_choseColor.AutoSize = True
        Me.lbl_choseColor.Location = New System.Drawing.Point(6, 27)
        Me.lbl_choseColor.Name = "lbl_choseColor"
        Me.lbl_choseColor.Size = New System.Drawing.Size(343, 13)
        Me.lbl_choseColor.TabIndex = 7
        Me.lbl_choseColor.Text = "Zum ändern der Farbe, klicken Sie bitte auf den entsprechenden Knopf"
        Me.tab_Sicherung.Controls.Add(Me.GroupBox47)
        Me.tab_Sicherung.Controls.Add(Me.GroupBox46)
        Me.tab_Sicherung.Location = New System.Drawing.Point(4, 40)
        Me.tab_Sicherung.Name = "tab_Sicherung"
        Me.tab_Sicherung.Size = New System.Drawing.Size(674, 362)
        Me.tab_Sicherung.TabIndex = 13
        Me.tab_Sicherung.Text = "Pfade"
        Me.tab_Sicherung.UseVisualStyleBackColor = True
        Me.GroupBox47.Controls.Add(Me.check_GlobalerNotizzettelBeimStart)
        Me.GroupBox47.Controls.Add(Me.cmd_SpeicherpfadModule)
        Me.GroupBox47.Controls.Add(Me.Label140)
        Me.GroupBox47.Controls.Add(Me.txt_SpeicherpfadModule)
        Me.GroupBox47.Controls.Add(Me.cmd_SpeicherpfadGlobalerNotizzettel)
        Me.GroupBox47.Controls.Add(Me.txt_SpeicherpfadGlobalerNotizzettel)
        Me.GroupBox47.Controls.Add(Me.lbl_SpeicherpfadGlobalerNotizzettel)
        Me.GroupBox47.Controls.Add(Me.cmd_SpeicherpfadLokalerNotizzettel)
        Me.GroupBox47.Controls.Add(Me.txt_SpeicherpfadLokalerNotizzettel)
        Me.GroupBox47.Controls.Add(Me.lbl_SpeicherpfadLokalerNotizzettel)
        Me.GroupBox47.Controls.Add(Me.cmd_SpeicherpfadISBNStapel)
        Me.GroupBox47.Controls.Add(Me.txt_SpeicherpfadISBNStapel)
        Me.GroupBox47.Controls.Add(Me.lbl_SpeicherpfadISBNStapel)
        Me.GroupBox47.Controls.Add(Me.cmd_SpeicherpfadWarenkorbWaehlen)
        Me.GroupBox47.Controls.Add(Me.txt_SpeicherpfadWarenkorb)
        Me.GroupBox47.Controls.Add(Me.lbl_SpeicherpfadWarenkorb)
        Me.GroupBox47.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(660, 202)
        Me.GroupBox47.TabIndex = 7
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Allgemeine Speicherpfade"
        Me.check_GlobalerNotizzettelBeimStart.AutoSize = True
        Me.check_GlobalerNotizzettelBeimStart.Location = New System.Drawing.Point(417, 142)
        Me.check_GlobalerNotizzettelBeimStart.Name = "check_GlobalerNotizzettelBeimStart"
        Me.check_GlobalerNotizzettelBeimStart.Size = New System.Drawing.Size(147, 17)
        Me.check_GlobalerNotizzettelBeimStart.TabIndex = 15
        Me.check_GlobalerNotizzettelBeimStart.Text = "beim Programmstart laden"
        Me.check_GlobalerNotizzettelBeimStart.UseVisualStyleBackColor = True
        Me.cmd_SpeicherpfadModule.Location = New System.Drawing.Point(387, 177)
        Me.cmd_SpeicherpfadModule.Name = "cmd_SpeicherpfadModule"
        Me.cmd_SpeicherpfadModule.Size = New System.Drawing.Size(24, 21)
        Me.cmd_SpeicherpfadModule.TabIndex = 14
        Me.cmd_SpeicherpfadModule.Text = "..."
        Me.cmd_SpeicherpfadModule.UseVisualStyleBackColor = True
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(6, 162)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(122, 13)
        Me.Label140.TabIndex = 12
        Me.Label140.Text = "Arbeitsordner für Module"
        Me.txt_SpeicherpfadModule.Location = New System.Drawing.Point(9, 178)
        Me.txt_SpeicherpfadModule.Name = "txt_SpeicherpfadModule"
        Me.txt_SpeicherpfadModule.Size = New System.Drawing.Size(379, 20)
        Me.txt_SpeicherpfadModule.TabIndex = 13
        Me.cmd_SpeicherpfadGlobalerNotizzettel.Location = New System.Drawing.Point(387, 139)
        Me.cmd_SpeicherpfadGlobalerNotizzettel.Name = "cmd_SpeicherpfadGlobalerNotizzettel"
        Me.cmd_SpeicherpfadGlobalerNotizzettel.Size = New System.Drawing.Size(24, 21)
        Me.cmd_SpeicherpfadGlobalerNotizzettel.TabIndex = 11
        Me.cmd_SpeicherpfadGlobalerNotizzettel.Text = "..."
        Me.cmd_SpeicherpfadGlobalerNotizzettel.UseVisualStyleBackColor = True
        Me.txt_SpeicherpfadGlobalerNotizzettel.Location = New System.Drawing.Point(9, 140)
        Me.txt_SpeicherpfadGlobalerNotizzettel.Name = "txt_SpeicherpfadGlobalerNotizzettel"
        Me.txt_SpeicherpfadGlobalerNotizzettel.Size = New System.Drawing.Size(379, 20)
        Me.txt_SpeicherpfadGlobalerNotizzettel.TabIndex = 10
        Me.lbl_SpeicherpfadGlobalerNotizzettel.AutoSize = True
        Me.lbl_SpeicherpfadGlobalerNotizzettel.Location = New System.Drawing.Point(6, 126)
        Me.lbl_SpeicherpfadGlobalerNotizzettel.Name = "lbl_SpeicherpfadGlobalerNotizzettel"
        Me.lbl_SpeicherpfadGlobalerNotizzettel.Size = New System.Drawing.Size(177, 13)
        Me.lbl_SpeicherpfadGlobalerNotizzettel.TabIndex = 9
        Me.lbl_SpeicherpfadGlobalerNotizzettel.Text = "Globalen Notizzettel speichern unter"
        Me.cmd_SpeicherpfadLokalerNotizzettel.Location = New System.Drawing.Point(387, 103)
        Me.cmd_SpeicherpfadLokalerNotizzettel.Name = "cmd_SpeicherpfadLokalerNotizzettel"
        Me.cmd_SpeicherpfadLokalerNotizzettel.Size = New System.Drawing.Size(24, 21)
        Me.cmd_SpeicherpfadLokalerNotizzettel.TabIndex = 8
        Me.cmd_SpeicherpfadLokalerNotizzettel.Text = "..."
        Me.cmd_SpeicherpfadLokalerNotizzettel.UseVisualStyleBackColor = True
        Me.txt_SpeicherpfadLokalerNotizzettel.Location = New System.Drawing.Point(9, 104)
        Me.txt_SpeicherpfadLokalerNotizzettel.Name = "txt_SpeicherpfadLokalerNotizzettel"
        Me.txt_SpeicherpfadLokalerNotizzettel.Size = New System.Drawing.Size(379, 20)
        Me.txt_SpeicherpfadLokalerNotizzettel.TabIndex = 7
        Me.lbl_SpeicherpfadLokalerNotizzettel.AutoSize = True
        Me.lbl_SpeicherpfadLokalerNotizzettel.Location = New System.Drawing.Point(6, 90)
        Me.lbl_SpeicherpfadLokalerNotizzettel.Name = "lbl_SpeicherpfadLokalerNotizzettel"
        Me.lbl_SpeicherpfadLokalerNotizzettel.Size = New System.Drawing.Size(173, 13)
        Me.lbl_SpeicherpfadLokalerNotizzettel.TabIndex = 6
        Me.lbl_SpeicherpfadLokalerNotizzettel.Text = "Lokalen Notizzettel speichern unter"
        Me.cmd_SpeicherpfadISBNStapel.Location = New System.Drawing.Point(387, 67)
        Me.cmd_SpeicherpfadISBNStapel.Name = "cmd_SpeicherpfadISBNStapel"
        Me.cmd_SpeicherpfadISBNStapel.Size = New System.Drawing.Size(24, 21)
        Me.cmd_SpeicherpfadISBNStapel.TabIndex = 5
        Me.cmd_SpeicherpfadISBNStapel.Text = "..."
        Me.cmd_SpeicherpfadISBNStapel.UseVisualStyleBackColor = True
        Me.txt_SpeicherpfadISBNStapel.Location = New System.Drawing.Point(9, 68)
        Me.txt_SpeicherpfadISBNStapel.Name = "txt_SpeicherpfadISBNStapel"
        Me.txt_SpeicherpfadISBNStapel.Size = New System.Drawing.Size(379, 20)
        Me.txt_SpeicherpfadISBNStapel.TabIndex = 4
        Me.lbl_SpeicherpfadISBNStapel.AutoSize = True
        Me.lbl_SpeicherpfadISBNStapel.Location = New System.Drawing.Point(6, 54)
        Me.lbl_SpeicherpfadISBNStapel.Name = "lbl_SpeicherpfadISBNStapel"
        Me.lbl_SpeicherpfadISBNStapel.Size = New System.Drawing.Size(141, 13)
        Me.lbl_SpeicherpfadISBNStapel.TabIndex = 3
        Me.lbl_SpeicherpfadISBNStapel.Text = "ISBN Stapel speichern unter"
        Me.cmd_SpeicherpfadWarenkorbWaehlen.Location = New System.Drawing.Point(387, 32)
        Me.cmd_SpeicherpfadWarenkorbWaehlen.Name = "cmd_SpeicherpfadWarenkorbWaehlen"
        Me.cmd_SpeicherpfadWarenkorbWaehlen.Size = New System.Drawing.Size(24, 21)
        Me.cmd_SpeicherpfadWarenkorbWaehlen.TabIndex = 2
        Me.cmd_SpeicherpfadWarenkorbWaehlen.Text = "..."
        Me.cmd_SpeicherpfadWarenkorbWaehlen.UseVisualStyleBackColor = True
        Me.txt_SpeicherpfadWarenkorb.Location = New System.Drawing.Point(9, 32)
        Me.txt_SpeicherpfadWarenkorb.Name = "txt_SpeicherpfadWarenkorb"
        Me.txt_SpeicherpfadWarenkorb.Size = New System.Drawing.Size(379, 20)
        Me.txt_SpeicherpfadWarenkorb.TabIndex = 1
        Me.lbl_SpeicherpfadWarenkorb.AutoSize = True
        Me.lbl_SpeicherpfadWarenkorb.Location = New System.Drawing.Point(6, 18)
        Me.lbl_SpeicherpfadWarenkorb.Name = "lbl_SpeicherpfadWarenkorb"
        Me.lbl_SpeicherpfadWarenkorb.Size = New System.Drawing.Size(136, 13)
        Me.lbl_SpeicherpfadWarenkorb.TabIndex = 0
        Me.lbl_SpeicherpfadWarenkorb.Text = "Warenkorb speichern unter"
        Me.GroupBox46.Controls.Add(Me.cmd_PfadReset)
        Me.GroupBox46.Controls.Add(Me.Label90)
        Me.GroupBox46.Controls.Add(Me.txt_BackUpPath)
        Me.GroupBox46.Controls.Add(Me.txt_GlobalSettingsPath)
        Me.GroupBox46.Controls.Add(Me.Label34)
        Me.GroupBox46.Controls.Add(Me.cmd_RestoreBackup)
        Me.GroupBox46.Controls.Add(Me.cmd_ChoseBackupPath)
        Me.GroupBox46.Controls.Add(Me.cmd_DoBackupSettings)
        Me.GroupBox46.Controls.Add(Me.cmd_GlobalSettingsPath)
        Me.GroupBox46.Location = New System.Drawing.Point(11, 215)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(659, 129)
        Me.GroupBox46.TabIndex = 6
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Einstellungen"
        Me.cmd_PfadReset.Location = New System.Drawing.Point(417, 98)
        Me.cmd_PfadReset.Name = "cmd_PfadReset"
        Me.cmd_PfadReset.Size = New System.Drawing.Size(236, 23)
        Me.cmd_PfadReset.TabIndex = 6
        Me.cmd_PfadReset.Text = "Pfad Konfiguration neu schreiben"
        Me.cmd_PfadReset.UseVisualStyleBackColor = True
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(6, 16)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(134, 13)
        Me.Label90.TabIndex = 5
        Me.Label90.Text = "Einstellung speichern unter"
        Me.txt_BackUpPath.Location = New System.Drawing.Point(9, 72)
        Me.txt_BackUpPath.Name = "txt_BackUpPath"
        Me.txt_BackUpPath.Size = New System.Drawing.Size(379, 20)
        Me.txt_BackUpPath.TabIndex = 0
        Me.txt_GlobalSettingsPath.Location = New System.Drawing.Point(9, 31)
        Me.txt_GlobalSettingsPath.Name = "txt_GlobalSettingsPath"
        Me.txt_GlobalSettingsPath.Size = New System.Drawing.Size(379, 20)
        Me.txt_GlobalSettingsPath.TabIndex = 4
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 54)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(196, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Pfad für die Sicherung der Einstellungen"
        Me.cmd_RestoreBackup.Location = New System.Drawing.Point(257, 98)
        Me.cmd_RestoreBackup.Name = "cmd_RestoreBackup"
        Me.cmd_RestoreBackup.Size = New System.Drawing.Size(154, 23)
        Me.cmd_RestoreBackup.TabIndex = 3
        Me.cmd_RestoreBackup.Text = "Sicherung wiederherstellen"
        Me.cmd_RestoreBackup.UseVisualStyleBackColor = True
        Me.cmd_ChoseBackupPath.Location = New System.Drawing.Point(387, 71)
        Me.cmd_ChoseBackupPath.Name = "cmd_ChoseBackupPath"
        Me.cmd_ChoseBackupPath.Size = New System.Drawing.Size(24, 21)
        Me.cmd_ChoseBackupPath.TabIndex = 2
        Me.cmd_ChoseBackupPath.Text = "..."
        Me.cmd_ChoseBackupPath.UseVisualStyleBackColor = True
        Me.cmd_DoBackupSettings.Location = New System.Drawing.Point(9, 98)
        Me.cmd_DoBackupSettings.Name = "cmd_DoBackupSettings"
        Me.cmd_DoBackupSettings.Size = New System.Drawing.Size(242, 23)
        Me.cmd_DoBackupSettings.TabIndex = 3
        Me.cmd_DoBackupSettings.Text = "Sicherungskopie der Einstellungen erstellen"
        Me.cmd_DoBackupSettings.UseVisualStyleBackColor = True
        Me.cmd_GlobalSettingsPath.Location = New System.Drawing.Point(387, 30)
        Me.cmd_GlobalSettingsPath.Name = "cmd_GlobalSettingsPath"
        Me.cmd_GlobalSettingsPath.Size = New System.Drawing.Size(24, 21)
        Me.cmd_GlobalSettingsPath.TabIndex = 2
        Me.cmd_GlobalSettingsPath.Text = "..."
        Me.cmd_GlobalSettingsPath.UseVisualStyleBackColor = True
        Me.tab_Bestellen.Controls.Add(Me.group_IntelligentesBestellen)
        Me.tab_Bestellen.Controls.Add(Me.GroupBox35)
        Me.tab_Bestellen.Location = New System.Drawing.Point(4, 40)
        Me.tab_Bestellen.Name = "tab_Bestellen"
        Me.tab_Bestellen.Size = New System.Drawing.Size(674, 362)
        Me.tab_Bestellen.TabIndex = 14
        Me.tab_Bestellen.Text = "Bestellen"
        Me.tab_Bestellen.UseVisualStyleBackColor = True
        Me.group_IntelligentesBestellen.Controls.Add(Me.check_checkPreis)
        Me.group_IntelligentesBestellen.Controls.Add(Me.check_checkRabatt)
        Me.group_IntelligentesBestellen.Controls.Add(Me.Label20)
        Me.group_IntelligentesBestellen.Controls.Add(Me.Label19)
        Me.group_IntelligentesBestellen.Controls.Add(Me.Label18)
        Me.group_IntelligentesBestellen.Controls.Add(Me.txt_GeringeMengeLieferbar_MehrAls)
        Me.group_IntelligentesBestellen.Controls.Add(Me.txt_GeringeMengeLieferbar_WenigerAls)
        Me.group_IntelligentesBestellen.Controls.Add(Me.check_GeringeMengeLieferbar)
        Me.group_IntelligentesBestellen.Location = New System.Drawing.Point(3, 259)
        Me.group_IntelligentesBestellen.Name = "group_IntelligentesBestellen"
        Me.group_IntelligentesBestellen.Size = New System.Drawing.Size(667, 100)
        Me.group_IntelligentesBestellen.TabIndex = 4
        Me.group_IntelligentesBestellen.TabStop = False
        Me.group_IntelligentesBestellen.Text = "Intelligentes Bestellen"
        Me.check_checkPreis.AutoSize = True
        Me.check_checkPreis.Location = New System.Drawing.Point(6, 77)
        Me.check_checkPreis.Name = "check_checkPreis"
        Me.check_checkPreis.Size = New System.Drawing.Size(419, 17)
        Me.check_checkPreis.TabIndex = 13
        Me.check_checkPreis.Text = "Prüfen ob bei identischen Artikeln ohne Preisbindung ein besserer Preis erhältlic" & _
            "h ist"
        Me.check_checkPreis.UseVisualStyleBackColor = True
        Me.check_checkRabatt.AutoSize = True
        Me.check_checkRabatt.Location = New System.Drawing.Point(6, 57)
        Me.check_checkRabatt.Name = "check_checkRabatt"
        Me.check_checkRabatt.Size = New System.Drawing.Size(356, 17)
        Me.check_checkRabatt.TabIndex = 12
        Me.check_checkRabatt.Text = "Prüfen ob bei identischen Artikeln ein besserer Rabattsatz erhältlich ist"
        Me.check_checkRabatt.UseVisualStyleBackColor = True
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(21, 37)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(293, 13)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Exemplare mehr besitzt, dann bei Ausweichlieferant bestellen"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(325, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 13)
        Me.Label19.TabIndex = 11
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label18.Location = New System.Drawing.Point(197, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(229, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Exemplare auf Lager hat und Ausweichlieferant"
        Me.txt_GeringeMengeLieferbar_MehrAls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_GeringeMengeLieferbar_MehrAls.Location = New System.Drawing.Point(432, 15)
        Me.txt_GeringeMengeLieferbar_MehrAls.Name = "txt_GeringeMengeLieferbar_MehrAls"
        Me.txt_GeringeMengeLieferbar_MehrAls.Size = New System.Drawing.Size(23, 20)
        Me.txt_GeringeMengeLieferbar_MehrAls.TabIndex = 9
        Me.txt_GeringeMengeLieferbar_WenigerAls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_GeringeMengeLieferbar_WenigerAls.Location = New System.Drawing.Point(169, 14)
        Me.txt_GeringeMengeLieferbar_WenigerAls.Name = "txt_GeringeMengeLieferbar_WenigerAls"
        Me.txt_GeringeMengeLieferbar_WenigerAls.Size = New System.Drawing.Size(23, 20)
        Me.txt_GeringeMengeLieferbar_WenigerAls.TabIndex = 9
        Me.check_GeringeMengeLieferbar.AutoSize = True
        Me.check_GeringeMengeLieferbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.check_GeringeMengeLieferbar.Location = New System.Drawing.Point(6, 17)
        Me.check_GeringeMengeLieferbar.Name = "check_GeringeMengeLieferbar"
        Me.check_GeringeMengeLieferbar.Size = New System.Drawing.Size(168, 17)
        Me.check_GeringeMengeLieferbar.TabIndex = 8
        Me.check_GeringeMengeLieferbar.Text = "Wenn Ziellieferant weniger als"
        Me.check_GeringeMengeLieferbar.UseVisualStyleBackColor = True
        Me.GroupBox35.Controls.Add(Me.check_ArchivierenOhneFrage)
        Me.GroupBox35.Controls.Add(Me.GroupBox62)
        Me.GroupBox35.Controls.Add(Me.GroupBox61)
        Me.GroupBox35.Controls.Add(Me.check_OrderOnDoubleclick)
        Me.GroupBox35.Controls.Add(Me.check_GroupAbholzettel)
        Me.GroupBox35.Controls.Add(Me.check_SchnellerBestellweg)
        Me.GroupBox35.Controls.Add(Me.check_AutoArchivieren)
        Me.GroupBox35.Controls.Add(Me.chk_ListenDruckenAktivieren)
        Me.GroupBox35.Controls.Add(Me.chk_ListendruckFrageStellen)
        Me.GroupBox35.Controls.Add(Me.check_BestellungenLoeschenErlauben)
        Me.GroupBox35.Controls.Add(Me.check_ExportArtikelNachBestellung)
        Me.GroupBox35.Controls.Add(Me.check_clearWarenkorbAfterOrder)
        Me.GroupBox35.Controls.Add(Me.check_ActivateOrders)
        Me.GroupBox35.Controls.Add(Me.check_externesBestellprogrammBenutzen)
        Me.GroupBox35.Controls.Add(Me.txt_BestellungenPfad)
        Me.GroupBox35.Controls.Add(Me.Label49)
        Me.GroupBox35.Controls.Add(Me.lbl_DatenpfadBestellungenGALRIVIK)
        Me.GroupBox35.Controls.Add(Me.txt_ExternesBestellprogrammPfad)
        Me.GroupBox35.Controls.Add(Me.cmd_OpenFileExternesBestellprogramm)
        Me.GroupBox35.Controls.Add(Me.check_GALRIVIKBestellmodulBenutzen)
        Me.GroupBox35.Controls.Add(Me.cmd_SetDatenpfadBestellungen)
        Me.GroupBox35.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(667, 247)
        Me.GroupBox35.TabIndex = 9
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Allgemein"
        Me.check_ArchivierenOhneFrage.AutoSize = True
        Me.check_ArchivierenOhneFrage.Location = New System.Drawing.Point(290, 170)
        Me.check_ArchivierenOhneFrage.Name = "check_ArchivierenOhneFrage"
        Me.check_ArchivierenOhneFrage.Size = New System.Drawing.Size(116, 17)
        Me.check_ArchivierenOhneFrage.TabIndex = 22
        Me.check_ArchivierenOhneFrage.Text = "Keine Frage stellen"
        Me.check_ArchivierenOhneFrage.UseVisualStyleBackColor = True
        Me.GroupBox62.Controls.Add(Me.check_SofortBestAktiv)
        Me.GroupBox62.Location = New System.Drawing.Point(460, 120)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(206, 52)
        Me.GroupBox62.TabIndex = 21
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "Sofort Bestellung"
        Me.check_SofortBestAktiv.AutoSize = True
        Me.check_SofortBestAktiv.Location = New System.Drawing.Point(6, 16)
        Me.check_SofortBestAktiv.Name = "check_SofortBestAktiv"
        Me.check_SofortBestAktiv.Size = New System.Drawing.Size(155, 17)
        Me.check_SofortBestAktiv.TabIndex = 0
        Me.check_SofortBestAktiv.Text = "Sofort Bestellung aktivieren"
        ToolTip1.SetToolTip(Me.check_SofortBestAktiv, "Bei jeder Übertragung in der Bestellbuch wird automatisch die Bestellung gestartet" & _
                ".")
        Me.check_SofortBestAktiv.UseVisualStyleBackColor = True
        Me.GroupBox61.Controls.Add(Me.check_NichtAutomatischUmbestellen)
        Me.GroupBox61.Controls.Add(Me.check_AutomatischUmbestellen)
        Me.GroupBox61.Location = New System.Drawing.Point(460, 178)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(206, 66)
        Me.GroupBox61.TabIndex = 18
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "Nicht lieferbare Titel"
        Me.check_NichtAutomatischUmbestellen.AutoSize = True
        Me.check_NichtAutomatischUmbestellen.Location = New System.Drawing.Point(6, 42)
        Me.check_NichtAutomatischUmbestellen.Name = "check_NichtAutomatischUmbestellen"
        Me.check_NichtAutomatischUmbestellen.Size = New System.Drawing.Size(171, 17)
        Me.check_NichtAutomatischUmbestellen.TabIndex = 1
        Me.check_NichtAutomatischUmbestellen.Text = "nicht umbestellen/verschieben"
        Me.check_NichtAutomatischUmbestellen.UseVisualStyleBackColor = True
        Me.check_AutomatischUmbestellen.AutoSize = True
        Me.check_AutomatischUmbestellen.Location = New System.Drawing.Point(6, 19)
        Me.check_AutomatischUmbestellen.Name = "check_AutomatischUmbestellen"
        Me.check_AutomatischUmbestellen.Size = New System.Drawing.Size(205, 17)
        Me.check_AutomatischUmbestellen.TabIndex = 0
        Me.check_AutomatischUmbestellen.Text = "automatisch umbestellen/verschieben"
        Me.check_AutomatischUmbestellen.UseVisualStyleBackColor = True
        Me.check_OrderOnDoubleclick.AutoSize = True
        Me.check_OrderOnDoubleclick.Location = New System.Drawing.Point(328, 16)
        Me.check_OrderOnDoubleclick.Name = "check_OrderOnDoubleclick"
        Me.check_OrderOnDoubleclick.Size = New System.Drawing.Size(248, 17)
        Me.check_OrderOnDoubleclick.TabIndex = 17
        Me.check_OrderOnDoubleclick.Text = "Doppelklick in Detailansicht löst Bestellung aus"
        Me.check_OrderOnDoubleclick.UseVisualStyleBackColor = True
        Me.check_GroupAbholzettel.AutoSize = True
        Me.check_GroupAbholzettel.Location = New System.Drawing.Point(251, 208)
        Me.check_GroupAbholzettel.Name = "check_GroupAbholzettel"
    End Sub

End Class
