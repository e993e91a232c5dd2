Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()

        '
        'tab_Drucken
        '
        Me.tab_Drucken.Size = New System.Drawing.Size(674, 362)
        Me.tab_Drucken.TabIndex = 17
        Me.tab_Drucken.Text = "Druckvorlagen"
        Me.tab_Drucken.UseVisualStyleBackColor = True
        '
        'radio_Schnelldruck_Normal
        '
        Me.radio_Schnelldruck_Normal.AutoSize = True
        Me.radio_Schnelldruck_Normal.Location = New System.Drawing.Point(574, 99)
        Me.radio_Schnelldruck_Normal.Name = "radio_Schnelldruck_Normal"
        Me.radio_Schnelldruck_Normal.Size = New System.Drawing.Size(87, 17)
        Me.radio_Schnelldruck_Normal.TabIndex = 9
        Me.radio_Schnelldruck_Normal.TabStop = True
        Me.radio_Schnelldruck_Normal.Text = "Schnelldruck"
        Me.radio_Schnelldruck_Normal.UseVisualStyleBackColor = True
        '
        'radio_SchnellDruck_Volltext
        '
        Me.radio_SchnellDruck_Volltext.AutoSize = True
        Me.radio_SchnellDruck_Volltext.Location = New System.Drawing.Point(574, 147)
        Me.radio_SchnellDruck_Volltext.Name = "radio_SchnellDruck_Volltext"
        Me.radio_SchnellDruck_Volltext.Size = New System.Drawing.Size(87, 17)
        Me.radio_SchnellDruck_Volltext.TabIndex = 9
        Me.radio_SchnellDruck_Volltext.TabStop = True
        Me.radio_SchnellDruck_Volltext.Text = "Schnelldruck"
        Me.radio_SchnellDruck_Volltext.UseVisualStyleBackColor = True
        '
        'cmd_EinfacheArtikellisteBearbeiten
        '
        Me.cmd_EinfacheArtikellisteBearbeiten.Location = New System.Drawing.Point(417, 241)
        Me.cmd_EinfacheArtikellisteBearbeiten.Name = "cmd_EinfacheArtikellisteBearbeiten"
        Me.cmd_EinfacheArtikellisteBearbeiten.Size = New System.Drawing.Size(151, 21)
        Me.cmd_EinfacheArtikellisteBearbeiten.TabIndex = 8
        Me.cmd_EinfacheArtikellisteBearbeiten.Text = "Vorlage bearbeiten"
        Me.cmd_EinfacheArtikellisteBearbeiten.UseVisualStyleBackColor = True
        '
        'cmd_PfadVorlageEinfacheArtikelliste
        '
        Me.cmd_PfadVorlageEinfacheArtikelliste.Location = New System.Drawing.Point(384, 241)
        Me.cmd_PfadVorlageEinfacheArtikelliste.Name = "cmd_PfadVorlageEinfacheArtikelliste"
        Me.cmd_PfadVorlageEinfacheArtikelliste.Size = New System.Drawing.Size(27, 21)
        Me.cmd_PfadVorlageEinfacheArtikelliste.TabIndex = 7
        Me.cmd_PfadVorlageEinfacheArtikelliste.Text = "..."
        Me.cmd_PfadVorlageEinfacheArtikelliste.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(18, 226)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(195, 13)
        Me.Label101.TabIndex = 6
        Me.Label101.Text = "Pfad zur Vorlage ""einfachen Artikelliste"""
        '
        'txt_PfadEinfacheArtikelliste
        '
        Me.txt_PfadEinfacheArtikelliste.Location = New System.Drawing.Point(21, 242)
        Me.txt_PfadEinfacheArtikelliste.Name = "txt_PfadEinfacheArtikelliste"
        Me.txt_PfadEinfacheArtikelliste.Size = New System.Drawing.Size(362, 20)
        Me.txt_PfadEinfacheArtikelliste.TabIndex = 5
        '
        'cmd_PfadVorlageArtikeldetails
        '
        Me.cmd_PfadVorlageArtikeldetails.Location = New System.Drawing.Point(384, 49)
        Me.cmd_PfadVorlageArtikeldetails.Name = "cmd_PfadVorlageArtikeldetails"
        Me.cmd_PfadVorlageArtikeldetails.Size = New System.Drawing.Size(27, 21)
        Me.cmd_PfadVorlageArtikeldetails.TabIndex = 4
        Me.cmd_PfadVorlageArtikeldetails.Text = "..."
        Me.cmd_PfadVorlageArtikeldetails.UseVisualStyleBackColor = True
        '
        'cmd_PfadVorlageBestellliste
        '
        Me.cmd_PfadVorlageBestellliste.Location = New System.Drawing.Point(384, 193)
        Me.cmd_PfadVorlageBestellliste.Name = "cmd_PfadVorlageBestellliste"
        Me.cmd_PfadVorlageBestellliste.Size = New System.Drawing.Size(27, 21)
        Me.cmd_PfadVorlageBestellliste.TabIndex = 4
        Me.cmd_PfadVorlageBestellliste.Text = "..."
        Me.cmd_PfadVorlageBestellliste.UseVisualStyleBackColor = True
        '
        'cmd_PfadVorlageArtikellisteVolltext
        '
        Me.cmd_PfadVorlageArtikellisteVolltext.Location = New System.Drawing.Point(384, 145)
        Me.cmd_PfadVorlageArtikellisteVolltext.Name = "cmd_PfadVorlageArtikellisteVolltext"
        Me.cmd_PfadVorlageArtikellisteVolltext.Size = New System.Drawing.Size(27, 21)
        Me.cmd_PfadVorlageArtikellisteVolltext.TabIndex = 4
        Me.cmd_PfadVorlageArtikellisteVolltext.Text = "..."
        Me.cmd_PfadVorlageArtikellisteVolltext.UseVisualStyleBackColor = True
        '
        'cmd_PfadVorlageArtikelliste
        '
        Me.cmd_PfadVorlageArtikelliste.Location = New System.Drawing.Point(384, 97)
        Me.cmd_PfadVorlageArtikelliste.Name = "cmd_PfadVorlageArtikelliste"
        Me.cmd_PfadVorlageArtikelliste.Size = New System.Drawing.Size(27, 21)
        Me.cmd_PfadVorlageArtikelliste.TabIndex = 4
        Me.cmd_PfadVorlageArtikelliste.Text = "..."
        Me.cmd_PfadVorlageArtikelliste.UseVisualStyleBackColor = True
        '
        'txt_PfadArtikelDetails
        '
        Me.txt_PfadArtikelDetails.Location = New System.Drawing.Point(21, 50)
        Me.txt_PfadArtikelDetails.Name = "txt_PfadArtikelDetails"
        Me.txt_PfadArtikelDetails.Size = New System.Drawing.Size(362, 20)
        Me.txt_PfadArtikelDetails.TabIndex = 3
        '
        'txt_PfadBestellliste
        '
        Me.txt_PfadBestellliste.Location = New System.Drawing.Point(21, 194)
        Me.txt_PfadBestellliste.Name = "txt_PfadBestellliste"
        Me.txt_PfadBestellliste.Size = New System.Drawing.Size(362, 20)
        Me.txt_PfadBestellliste.TabIndex = 3
        '
        'txt_PfadArtikellisteVolltext
        '
        Me.txt_PfadArtikellisteVolltext.Location = New System.Drawing.Point(21, 146)
        Me.txt_PfadArtikellisteVolltext.Name = "txt_PfadArtikellisteVolltext"
        Me.txt_PfadArtikellisteVolltext.Size = New System.Drawing.Size(362, 20)
        Me.txt_PfadArtikellisteVolltext.TabIndex = 3
        '
        'txt_PfadArtikelliste
        '
        Me.txt_PfadArtikelliste.Location = New System.Drawing.Point(21, 98)
        Me.txt_PfadArtikelliste.Name = "txt_PfadArtikelliste"
        Me.txt_PfadArtikelliste.Size = New System.Drawing.Size(362, 20)
        Me.txt_PfadArtikelliste.TabIndex = 3
        '
        'cmd_ArtikeldetailsBearbeiten
        '
        Me.cmd_ArtikeldetailsBearbeiten.Location = New System.Drawing.Point(417, 49)
        Me.cmd_ArtikeldetailsBearbeiten.Name = "cmd_ArtikeldetailsBearbeiten"
        Me.cmd_ArtikeldetailsBearbeiten.Size = New System.Drawing.Size(151, 21)
        Me.cmd_ArtikeldetailsBearbeiten.TabIndex = 2
        Me.cmd_ArtikeldetailsBearbeiten.Text = "Vorlage bearbeiten"
        Me.cmd_ArtikeldetailsBearbeiten.UseVisualStyleBackColor = True
        '
        'cmd_BestelllisteBearbeiten
        '
        Me.cmd_BestelllisteBearbeiten.Location = New System.Drawing.Point(417, 193)
        Me.cmd_BestelllisteBearbeiten.Name = "cmd_BestelllisteBearbeiten"
        Me.cmd_BestelllisteBearbeiten.Size = New System.Drawing.Size(151, 21)
        Me.cmd_BestelllisteBearbeiten.TabIndex = 2
        Me.cmd_BestelllisteBearbeiten.Text = "Vorlage bearbeiten"
        Me.cmd_BestelllisteBearbeiten.UseVisualStyleBackColor = True
        '
        'cmd_ArtiellisteVolltextBearbeiten
        '
        Me.cmd_ArtiellisteVolltextBearbeiten.Location = New System.Drawing.Point(417, 145)
        Me.cmd_ArtiellisteVolltextBearbeiten.Name = "cmd_ArtiellisteVolltextBearbeiten"
        Me.cmd_ArtiellisteVolltextBearbeiten.Size = New System.Drawing.Size(151, 21)
        Me.cmd_ArtiellisteVolltextBearbeiten.TabIndex = 2
        Me.cmd_ArtiellisteVolltextBearbeiten.Text = "Vorlage bearbeiten"
        Me.cmd_ArtiellisteVolltextBearbeiten.UseVisualStyleBackColor = True
        '
        'cmd_ArtiellisteBearbeiten
        '
        Me.cmd_ArtiellisteBearbeiten.Location = New System.Drawing.Point(417, 97)
        Me.cmd_ArtiellisteBearbeiten.Name = "cmd_ArtiellisteBearbeiten"
        Me.cmd_ArtiellisteBearbeiten.Size = New System.Drawing.Size(151, 21)
        Me.cmd_ArtiellisteBearbeiten.TabIndex = 2
        Me.cmd_ArtiellisteBearbeiten.Text = "Vorlage bearbeiten"
        Me.cmd_ArtiellisteBearbeiten.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(18, 34)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(157, 13)
        Me.Label87.TabIndex = 1
        Me.Label87.Text = "Pfad zur Vorlage ""Artikeldetails"""
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(18, 178)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(147, 13)
        Me.Label92.TabIndex = 0
        Me.Label92.Text = "Pfad zur Vorlage ""Bestellliste"""
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(18, 130)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(182, 13)
        Me.Label120.TabIndex = 0
        Me.Label120.Text = "Pfad zur Vorlage ""Volltext Artikelliste"""
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(18, 82)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(145, 13)
        Me.Label86.TabIndex = 0
        Me.Label86.Text = "Pfad zur Vorlage ""Artikelliste"""
        '
        'tab_kontextmenu
        '
        Me.tab_kontextmenu.Controls.Add(Me.GroupBox45)
        Me.tab_kontextmenu.Controls.Add(Me.group_PopUp)
        Me.tab_kontextmenu.Location = New System.Drawing.Point(4, 40)
        Me.tab_kontextmenu.Name = "tab_kontextmenu"
        Me.tab_kontextmenu.Size = New System.Drawing.Size(674, 362)
        Me.tab_kontextmenu.TabIndex = 18
        Me.tab_kontextmenu.Text = "Kontextmenü"
        Me.tab_kontextmenu.UseVisualStyleBackColor = True
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.cmd_ClearNewPage)
        Me.GroupBox45.Controls.Add(Me.cmd_DeleteCustomPage)
        Me.GroupBox45.Controls.Add(Me.cmd_SaveCustomPage)
        Me.GroupBox45.Controls.Add(Me.cmd_TestPage)
        Me.GroupBox45.Controls.Add(Me.Label107)
        Me.GroupBox45.Controls.Add(Me.txt_CustomPageURL)
        Me.GroupBox45.Controls.Add(Me.txt_CustomPageBezeichnung)
        Me.GroupBox45.Controls.Add(Me.Label106)
        Me.GroupBox45.Controls.Add(Me.Label105)
        Me.GroupBox45.Controls.Add(Me.cmb_CustomPages)
        Me.GroupBox45.Controls.Add(Me.cmd_CustomPagesFilePath)
        Me.GroupBox45.Controls.Add(Me.txt_CustomPagesFilepath)
        Me.GroupBox45.Controls.Add(Me.Label104)
        Me.GroupBox45.Location = New System.Drawing.Point(8, 129)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(576, 189)
        Me.GroupBox45.TabIndex = 65
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "Schnellzugriff auf Internetseiten"
        '
        'cmd_ClearNewPage
        '
        Me.cmd_ClearNewPage.Image = Global.GALRIVIK.My.Resources.Resources.Loeschen
        Me.cmd_ClearNewPage.Location = New System.Drawing.Point(369, 108)
        Me.cmd_ClearNewPage.Name = "cmd_ClearNewPage"
        Me.cmd_ClearNewPage.Size = New System.Drawing.Size(24, 21)
        Me.cmd_ClearNewPage.TabIndex = 78
        ToolTip1.SetToolTip(Me.cmd_ClearNewPage, "Inhalt der neuen Internetseite leeren")
        Me.cmd_ClearNewPage.UseVisualStyleBackColor = True
        '
        'cmd_DeleteCustomPage
        '
        Me.cmd_DeleteCustomPage.Image = Global.GALRIVIK.My.Resources.Resources.Loeschen
        Me.cmd_DeleteCustomPage.Location = New System.Drawing.Point(369, 69)
        Me.cmd_DeleteCustomPage.Name = "cmd_DeleteCustomPage"
        Me.cmd_DeleteCustomPage.Size = New System.Drawing.Size(24, 21)
        Me.cmd_DeleteCustomPage.TabIndex = 77
        ToolTip1.SetToolTip(Me.cmd_DeleteCustomPage, "Diese Internetseite entfernen")
        Me.cmd_DeleteCustomPage.UseVisualStyleBackColor = True
        '
        'cmd_SaveCustomPage
        '
        Me.cmd_SaveCustomPage.Image = Global.GALRIVIK.My.Resources.Resources.check
        Me.cmd_SaveCustomPage.Location = New System.Drawing.Point(345, 108)
        Me.cmd_SaveCustomPage.Name = "cmd_SaveCustomPage"
        Me.cmd_SaveCustomPage.Size = New System.Drawing.Size(24, 21)
        Me.cmd_SaveCustomPage.TabIndex = 76
        ToolTip1.SetToolTip(Me.cmd_SaveCustomPage, "Diese Internetseite speichern")
        Me.cmd_SaveCustomPage.UseVisualStyleBackColor = True
        '
        'cmd_TestPage
        '
        Me.cmd_TestPage.Image = Global.GALRIVIK.My.Resources.Resources.database
        Me.cmd_TestPage.Location = New System.Drawing.Point(345, 68)
        Me.cmd_TestPage.Name = "cmd_TestPage"
        Me.cmd_TestPage.Size = New System.Drawing.Size(24, 22)
        Me.cmd_TestPage.TabIndex = 75
        ToolTip1.SetToolTip(Me.cmd_TestPage, "Internetseite testen")
        Me.cmd_TestPage.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(6, 53)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(91, 13)
        Me.Label107.TabIndex = 74
        Me.Label107.Text = "Alle Internetseiten"
        '
        'txt_CustomPageURL
        '
        Me.txt_CustomPageURL.Location = New System.Drawing.Point(150, 109)
        Me.txt_CustomPageURL.Name = "txt_CustomPageURL"
        Me.txt_CustomPageURL.Size = New System.Drawing.Size(195, 20)
        Me.txt_CustomPageURL.TabIndex = 73
        '
        'txt_CustomPageBezeichnung
        '
        Me.txt_CustomPageBezeichnung.Location = New System.Drawing.Point(7, 109)
        Me.txt_CustomPageBezeichnung.Name = "txt_CustomPageBezeichnung"
        Me.txt_CustomPageBezeichnung.Size = New System.Drawing.Size(137, 20)
        Me.txt_CustomPageBezeichnung.TabIndex = 72
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(147, 93)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(80, 13)
        Me.Label106.TabIndex = 71
        Me.Label106.Text = "Internetadresse"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(6, 93)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(69, 13)
        Me.Label105.TabIndex = 70
        Me.Label105.Text = "Bezeichnung"
        '
        'cmb_CustomPages
        '
        Me.cmb_CustomPages.FormattingEnabled = True
        Me.cmb_CustomPages.Location = New System.Drawing.Point(7, 69)
        Me.cmb_CustomPages.Name = "cmb_CustomPages"
        Me.cmb_CustomPages.Size = New System.Drawing.Size(338, 21)
        Me.cmb_CustomPages.TabIndex = 69
        '
        'cmd_CustomPagesFilePath
        '
        Me.cmd_CustomPagesFilePath.Location = New System.Drawing.Point(345, 29)
        Me.cmd_CustomPagesFilePath.Name = "cmd_CustomPagesFilePath"
        Me.cmd_CustomPagesFilePath.Size = New System.Drawing.Size(24, 22)
        Me.cmd_CustomPagesFilePath.TabIndex = 68
        Me.cmd_CustomPagesFilePath.Text = "..."
        Me.cmd_CustomPagesFilePath.UseVisualStyleBackColor = True
        '
        'txt_CustomPagesFilepath
        '
        Me.txt_CustomPagesFilepath.Location = New System.Drawing.Point(9, 30)
        Me.txt_CustomPagesFilepath.Name = "txt_CustomPagesFilepath"
        Me.txt_CustomPagesFilepath.Size = New System.Drawing.Size(336, 20)
        Me.txt_CustomPagesFilepath.TabIndex = 67
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(6, 16)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(183, 13)
        Me.Label104.TabIndex = 66
        Me.Label104.Text = "Eigene Internetseiten speichern unter"
        '
        'group_PopUp
        '
        Me.group_PopUp.Controls.Add(Me.check_PopUpPerlentaucher)
        Me.group_PopUp.Controls.Add(Me.check_PopUpPhantastikCouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpKochbuchCouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpKinderbuchCouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpJugendbuchCouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpHistoCouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpBelletristikCouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpKrimicouch)
        Me.group_PopUp.Controls.Add(Me.check_PopUpEbay)
        Me.group_PopUp.Controls.Add(Me.check_PopUpWikipedia)
        Me.group_PopUp.Controls.Add(Me.check_PopUpGoogle)
        Me.group_PopUp.Controls.Add(Me.check_PopUpAmazon)
        Me.group_PopUp.Location = New System.Drawing.Point(8, 6)
        Me.group_PopUp.Name = "group_PopUp"
        Me.group_PopUp.Size = New System.Drawing.Size(577, 117)
        Me.group_PopUp.TabIndex = 64
        Me.group_PopUp.TabStop = False
        Me.group_PopUp.Text = "PopUp zeigen"
        '
        'check_PopUpPerlentaucher
        '
        Me.check_PopUpPerlentaucher.AutoSize = True
        Me.check_PopUpPerlentaucher.Location = New System.Drawing.Point(369, 19)
        Me.check_PopUpPerlentaucher.Name = "check_PopUpPerlentaucher"
        Me.check_PopUpPerlentaucher.Size = New System.Drawing.Size(92, 17)
        Me.check_PopUpPerlentaucher.TabIndex = 67
        Me.check_PopUpPerlentaucher.Text = "Perlentaucher"
        Me.check_PopUpPerlentaucher.UseVisualStyleBackColor = True
        '
        'check_PopUpPhantastikCouch
        '
        Me.check_PopUpPhantastikCouch.AutoSize = True
        Me.check_PopUpPhantastikCouch.Location = New System.Drawing.Point(236, 65)
        Me.check_PopUpPhantastikCouch.Name = "check_PopUpPhantastikCouch"
        Me.check_PopUpPhantastikCouch.Size = New System.Drawing.Size(110, 17)
        Me.check_PopUpPhantastikCouch.TabIndex = 66
        Me.check_PopUpPhantastikCouch.Text = "Phantastik-Couch"
        Me.check_PopUpPhantastikCouch.UseVisualStyleBackColor = True
        '
        'check_PopUpKochbuchCouch
        '
        Me.check_PopUpKochbuchCouch.AutoSize = True
        Me.check_PopUpKochbuchCouch.Location = New System.Drawing.Point(236, 42)
        Me.check_PopUpKochbuchCouch.Name = "check_PopUpKochbuchCouch"
        Me.check_PopUpKochbuchCouch.Size = New System.Drawing.Size(109, 17)
        Me.check_PopUpKochbuchCouch.TabIndex = 66
        Me.check_PopUpKochbuchCouch.Text = "Kochbuch-Couch"
        Me.check_PopUpKochbuchCouch.UseVisualStyleBackColor = True
        '
        'check_PopUpKinderbuchCouch
        '
        Me.check_PopUpKinderbuchCouch.AutoSize = True
        Me.check_PopUpKinderbuchCouch.Location = New System.Drawing.Point(236, 19)
        Me.check_PopUpKinderbuchCouch.Name = "check_PopUpKinderbuchCouch"
        Me.check_PopUpKinderbuchCouch.Size = New System.Drawing.Size(114, 17)
        Me.check_PopUpKinderbuchCouch.TabIndex = 66
        Me.check_PopUpKinderbuchCouch.Text = "Kinderbuch-Couch"
        Me.check_PopUpKinderbuchCouch.UseVisualStyleBackColor = True
        '
        'check_PopUpJugendbuchCouch
        '
        Me.check_PopUpJugendbuchCouch.AutoSize = True
        Me.check_PopUpJugendbuchCouch.Location = New System.Drawing.Point(104, 88)
        Me.check_PopUpJugendbuchCouch.Name = "check_PopUpJugendbuchCouch"
        Me.check_PopUpJugendbuchCouch.Size = New System.Drawing.Size(119, 17)
        Me.check_PopUpJugendbuchCouch.TabIndex = 66
        Me.check_PopUpJugendbuchCouch.Text = "Jugendbuch-Couch"
        Me.check_PopUpJugendbuchCouch.UseVisualStyleBackColor = True
        '
        'check_PopUpHistoCouch
        '
        Me.check_PopUpHistoCouch.AutoSize = True
        Me.check_PopUpHistoCouch.Location = New System.Drawing.Point(104, 65)
        Me.check_PopUpHistoCouch.Name = "check_PopUpHistoCouch"
        Me.check_PopUpHistoCouch.Size = New System.Drawing.Size(84, 17)
        Me.check_PopUpHistoCouch.TabIndex = 66
        Me.check_PopUpHistoCouch.Text = "Histo-Couch"
        Me.check_PopUpHistoCouch.UseVisualStyleBackColor = True
        '
        'check_PopUpBelletristikCouch
        '
        Me.check_PopUpBelletristikCouch.AutoSize = True
        Me.check_PopUpBelletristikCouch.Location = New System.Drawing.Point(104, 42)
        Me.check_PopUpBelletristikCouch.Name = "check_PopUpBelletristikCouch"
        Me.check_PopUpBelletristikCouch.Size = New System.Drawing.Size(107, 17)
        Me.check_PopUpBelletristikCouch.TabIndex = 66
        Me.check_PopUpBelletristikCouch.Text = "Belletristik-Couch"
        Me.check_PopUpBelletristikCouch.UseVisualStyleBackColor = True
        '
        'check_PopUpKrimicouch
        '
        Me.check_PopUpKrimicouch.AutoSize = True
        Me.check_PopUpKrimicouch.Location = New System.Drawing.Point(104, 19)
        Me.check_PopUpKrimicouch.Name = "check_PopUpKrimicouch"
        Me.check_PopUpKrimicouch.Size = New System.Drawing.Size(82, 17)
        Me.check_PopUpKrimicouch.TabIndex = 66
        Me.check_PopUpKrimicouch.Text = "Krimi-Couch"
        Me.check_PopUpKrimicouch.UseVisualStyleBackColor = True
        '
        'check_PopUpEbay
        '
        Me.check_PopUpEbay.AutoSize = True
        Me.check_PopUpEbay.Location = New System.Drawing.Point(9, 88)
        Me.check_PopUpEbay.Name = "check_PopUpEbay"
        Me.check_PopUpEbay.Size = New System.Drawing.Size(50, 17)
        Me.check_PopUpEbay.TabIndex = 65
        Me.check_PopUpEbay.Text = "Ebay"
        Me.check_PopUpEbay.UseVisualStyleBackColor = True
        '
        'check_PopUpWikipedia
        '
        Me.check_PopUpWikipedia.AutoSize = True
        Me.check_PopUpWikipedia.Location = New System.Drawing.Point(9, 65)
        Me.check_PopUpWikipedia.Name = "check_PopUpWikipedia"
        Me.check_PopUpWikipedia.Size = New System.Drawing.Size(73, 17)
        Me.check_PopUpWikipedia.TabIndex = 65
        Me.check_PopUpWikipedia.Text = "Wikipedia"
        Me.check_PopUpWikipedia.UseVisualStyleBackColor = True
        '
        'check_PopUpGoogle
        '
        Me.check_PopUpGoogle.AutoSize = True
        Me.check_PopUpGoogle.Location = New System.Drawing.Point(9, 42)
        Me.check_PopUpGoogle.Name = "check_PopUpGoogle"
        Me.check_PopUpGoogle.Size = New System.Drawing.Size(60, 17)
        Me.check_PopUpGoogle.TabIndex = 65
        Me.check_PopUpGoogle.Text = "Google"
        Me.check_PopUpGoogle.UseVisualStyleBackColor = True
        '
        'check_PopUpAmazon
        '
        Me.check_PopUpAmazon.AutoSize = True
        Me.check_PopUpAmazon.Location = New System.Drawing.Point(9, 19)
        Me.check_PopUpAmazon.Name = "check_PopUpAmazon"
        Me.check_PopUpAmazon.Size = New System.Drawing.Size(64, 17)
        Me.check_PopUpAmazon.TabIndex = 65
        Me.check_PopUpAmazon.Text = "Amazon"
        Me.check_PopUpAmazon.UseVisualStyleBackColor = True
        '
        'tab_benutzergruppen
        '
        Me.tab_benutzergruppen.Controls.Add(Me.groupbox_kennwortVerwaltung)
        Me.tab_benutzergruppen.Controls.Add(Me.txt_neuesAdminKennwort)
        Me.tab_benutzergruppen.Location = New System.Drawing.Point(4, 40)
        Me.tab_benutzergruppen.Name = "tab_benutzergruppen"
        Me.tab_benutzergruppen.Size = New System.Drawing.Size(674, 362)
        Me.tab_benutzergruppen.TabIndex = 19
        Me.tab_benutzergruppen.Text = "Benutzergruppen"
        Me.tab_benutzergruppen.UseVisualStyleBackColor = True
        '
        'groupbox_kennwortVerwaltung
        '
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.check_AllowOrderForRestrictedUsers)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.txt_kennwort)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.Label102)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.chbox_benutzergruppenmodusAktivieren)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.cmb_benutzergruppe)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.lbl_neuesAdminKennwort)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.btn_kennwortAendern)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.Label103)
        Me.groupbox_kennwortVerwaltung.Controls.Add(Me.txt_kennwortWiederholen)
        Me.groupbox_kennwortVerwaltung.Location = New System.Drawing.Point(14, 13)
        Me.groupbox_kennwortVerwaltung.Name = "groupbox_kennwortVerwaltung"
        Me.groupbox_kennwortVerwaltung.Size = New System.Drawing.Size(563, 181)
        Me.groupbox_kennwortVerwaltung.TabIndex = 8
        Me.groupbox_kennwortVerwaltung.TabStop = False
        Me.groupbox_kennwortVerwaltung.Text = "Benutzerverwaltung"
        '
        'check_AllowOrderForRestrictedUsers
        '
        Me.check_AllowOrderForRestrictedUsers.AutoSize = True
        Me.check_AllowOrderForRestrictedUsers.Location = New System.Drawing.Point(6, 146)
        Me.check_AllowOrderForRestrictedUsers.Name = "check_AllowOrderForRestrictedUsers"
        Me.check_AllowOrderForRestrictedUsers.Size = New System.Drawing.Size(277, 17)
        Me.check_AllowOrderForRestrictedUsers.TabIndex = 10
        Me.check_AllowOrderForRestrictedUsers.Text = "Eingeschränkte Benutzer dürfen Bestellungen tätigen"
        Me.check_AllowOrderForRestrictedUsers.UseVisualStyleBackColor = True
        '
        'txt_kennwort
        '
        Me.txt_kennwort.Location = New System.Drawing.Point(215, 65)
        Me.txt_kennwort.Name = "txt_kennwort"
        Me.txt_kennwort.Size = New System.Drawing.Size(205, 20)
        Me.txt_kennwort.TabIndex = 0
        Me.txt_kennwort.UseSystemPasswordChar = True
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(23, 46)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(85, 13)
        Me.Label102.TabIndex = 9
        Me.Label102.Text = "Benutzergruppe:"
        '
        'chbox_benutzergruppenmodusAktivieren
        '
        Me.chbox_benutzergruppenmodusAktivieren.AutoSize = True
        Me.chbox_benutzergruppenmodusAktivieren.Location = New System.Drawing.Point(6, 16)
        Me.chbox_benutzergruppenmodusAktivieren.Name = "chbox_benutzergruppenmodusAktivieren"
        Me.chbox_benutzergruppenmodusAktivieren.Size = New System.Drawing.Size(187, 17)
        Me.chbox_benutzergruppenmodusAktivieren.TabIndex = 3
        Me.chbox_benutzergruppenmodusAktivieren.Text = "Benutzergruppenmodus aktivieren"
        Me.chbox_benutzergruppenmodusAktivieren.UseVisualStyleBackColor = True
        '
        'cmb_benutzergruppe
        '
        Me.cmb_benutzergruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_benutzergruppe.FormattingEnabled = True
        Me.cmb_benutzergruppe.Items.AddRange(New Object() {"Administrator", "Eingeschränkter Modus"})
        Me.cmb_benutzergruppe.Location = New System.Drawing.Point(215, 38)
        Me.cmb_benutzergruppe.Name = "cmb_benutzergruppe"
        Me.cmb_benutzergruppe.Size = New System.Drawing.Size(205, 21)
        Me.cmb_benutzergruppe.TabIndex = 8
        '
        'lbl_neuesAdminKennwort
        '
        Me.lbl_neuesAdminKennwort.AutoSize = True
        Me.lbl_neuesAdminKennwort.Location = New System.Drawing.Point(23, 68)
        Me.lbl_neuesAdminKennwort.Name = "lbl_neuesAdminKennwort"
        Me.lbl_neuesAdminKennwort.Size = New System.Drawing.Size(89, 13)
        Me.lbl_neuesAdminKennwort.TabIndex = 5
        Me.lbl_neuesAdminKennwort.Text = "Neues Kennwort:"
        '
        'btn_kennwortAendern
        '
        Me.btn_kennwortAendern.Enabled = False
        Me.btn_kennwortAendern.Location = New System.Drawing.Point(215, 117)
        Me.btn_kennwortAendern.Name = "btn_kennwortAendern"
        Me.btn_kennwortAendern.Size = New System.Drawing.Size(205, 23)
        Me.btn_kennwortAendern.TabIndex = 2
        Me.btn_kennwortAendern.Text = "Kennwort ändern"
        Me.btn_kennwortAendern.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(23, 91)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(149, 13)
        Me.Label103.TabIndex = 3
        Me.Label103.Text = "Neues Kennwort wiederholen:"
        '
        'txt_kennwortWiederholen
        '
        Me.txt_kennwortWiederholen.Location = New System.Drawing.Point(215, 91)
        Me.txt_kennwortWiederholen.Name = "txt_kennwortWiederholen"
        Me.txt_kennwortWiederholen.Size = New System.Drawing.Size(205, 20)
        Me.txt_kennwortWiederholen.TabIndex = 1
        Me.txt_kennwortWiederholen.UseSystemPasswordChar = True
        '
        'txt_neuesAdminKennwort
        '
        Me.txt_neuesAdminKennwort.Location = New System.Drawing.Point(14, -22)
        Me.txt_neuesAdminKennwort.Name = "txt_neuesAdminKennwort"
        Me.txt_neuesAdminKennwort.Size = New System.Drawing.Size(205, 20)
        Me.txt_neuesAdminKennwort.TabIndex = 5
        Me.txt_neuesAdminKennwort.UseSystemPasswordChar = True
        '
        'tab_Import
        '
        Me.tab_Import.Controls.Add(Me.GroupBox52)
        Me.tab_Import.Controls.Add(Me.grp_KNV_Import_Importtyp)
        Me.tab_Import.Controls.Add(Me.grp_Import_ImportArt)
        Me.tab_Import.Location = New System.Drawing.Point(4, 40)
        Me.tab_Import.Name = "tab_Import"
        Me.tab_Import.Size = New System.Drawing.Size(674, 362)
        Me.tab_Import.TabIndex = 20
        Me.tab_Import.Text = "Import"
        Me.tab_Import.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.check_Import_Log)
        Me.GroupBox52.Controls.Add(Me.Label144)
        Me.GroupBox52.Controls.Add(Me.txt_Import_Intervall)
        Me.GroupBox52.Controls.Add(Me.Label142)
        Me.GroupBox52.Controls.Add(Me.check_Import_ActivateImport)
        Me.GroupBox52.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(359, 81)
        Me.GroupBox52.TabIndex = 2
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "Allgemein"
        '
        'check_Import_Log
        '
        Me.check_Import_Log.AutoSize = True
        Me.check_Import_Log.Location = New System.Drawing.Point(181, 19)
        Me.check_Import_Log.Name = "check_Import_Log"
        Me.check_Import_Log.Size = New System.Drawing.Size(93, 17)
        Me.check_Import_Log.TabIndex = 6
        Me.check_Import_Log.Text = "Log aktivieren"
        Me.check_Import_Log.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(118, 52)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(56, 13)
        Me.Label144.TabIndex = 5
        Me.Label144.Text = "Sekunden"
        '
        'txt_Import_Intervall
        '
        Me.txt_Import_Intervall.Location = New System.Drawing.Point(87, 49)
        Me.txt_Import_Intervall.MaxLength = 1
        Me.txt_Import_Intervall.Name = "txt_Import_Intervall"
        Me.txt_Import_Intervall.Size = New System.Drawing.Size(25, 20)
        Me.txt_Import_Intervall.TabIndex = 4
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(6, 52)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(75, 13)
        Me.Label142.TabIndex = 3
        Me.Label142.Text = "Importintervall:"
        '
        'check_Import_ActivateImport
        '
        Me.check_Import_ActivateImport.AutoSize = True
        Me.check_Import_ActivateImport.Location = New System.Drawing.Point(7, 19)
        Me.check_Import_ActivateImport.Name = "check_Import_ActivateImport"
        Me.check_Import_ActivateImport.Size = New System.Drawing.Size(105, 17)
        Me.check_Import_ActivateImport.TabIndex = 0
        Me.check_Import_ActivateImport.Text = "Import Aktivieren"
        Me.check_Import_ActivateImport.UseVisualStyleBackColor = True
        '
        'grp_KNV_Import_Importtyp
        '
        Me.grp_KNV_Import_Importtyp.Controls.Add(Me.radio_KNV_Import_ImportFormat_CSV)
        Me.grp_KNV_Import_Importtyp.Controls.Add(Me.radio_KNV_Import_ImportFormat_BWA)
        Me.grp_KNV_Import_Importtyp.Controls.Add(Me.radio_KNV_Import_ImportFormat_KNV)
        Me.grp_KNV_Import_Importtyp.Location = New System.Drawing.Point(8, 251)
        Me.grp_KNV_Import_Importtyp.Name = "grp_KNV_Import_Importtyp"
        Me.grp_KNV_Import_Importtyp.Size = New System.Drawing.Size(359, 49)
        Me.grp_KNV_Import_Importtyp.TabIndex = 1
        Me.grp_KNV_Import_Importtyp.TabStop = False
        Me.grp_KNV_Import_Importtyp.Text = "Importtyp für KNV wählen"
        '
        'radio_KNV_Import_ImportFormat_CSV
        '
        Me.radio_KNV_Import_ImportFormat_CSV.AutoSize = True
        Me.radio_KNV_Import_ImportFormat_CSV.Location = New System.Drawing.Point(302, 21)
        Me.radio_KNV_Import_ImportFormat_CSV.Name = "radio_KNV_Import_ImportFormat_CSV"
        Me.radio_KNV_Import_ImportFormat_CSV.Size = New System.Drawing.Size(46, 17)
        Me.radio_KNV_Import_ImportFormat_CSV.TabIndex = 0
        Me.radio_KNV_Import_ImportFormat_CSV.TabStop = True
        Me.radio_KNV_Import_ImportFormat_CSV.Text = "CSV"
        Me.radio_KNV_Import_ImportFormat_CSV.UseVisualStyleBackColor = True
        '
        'radio_KNV_Import_ImportFormat_BWA
        '
        Me.radio_KNV_Import_ImportFormat_BWA.AutoSize = True
        Me.radio_KNV_Import_ImportFormat_BWA.Location = New System.Drawing.Point(143, 21)
        Me.radio_KNV_Import_ImportFormat_BWA.Name = "radio_KNV_Import_ImportFormat_BWA"
        Me.radio_KNV_Import_ImportFormat_BWA.Size = New System.Drawing.Size(50, 17)
        Me.radio_KNV_Import_ImportFormat_BWA.TabIndex = 0
        Me.radio_KNV_Import_ImportFormat_BWA.TabStop = True
        Me.radio_KNV_Import_ImportFormat_BWA.Text = "BWA"
        Me.radio_KNV_Import_ImportFormat_BWA.UseVisualStyleBackColor = True
        '
        'radio_KNV_Import_ImportFormat_KNV
        '
        Me.radio_KNV_Import_ImportFormat_KNV.AutoSize = True
        Me.radio_KNV_Import_ImportFormat_KNV.Location = New System.Drawing.Point(6, 21)
        Me.radio_KNV_Import_ImportFormat_KNV.Name = "radio_KNV_Import_ImportFormat_KNV"
        Me.radio_KNV_Import_ImportFormat_KNV.Size = New System.Drawing.Size(47, 17)
        Me.radio_KNV_Import_ImportFormat_KNV.TabIndex = 0
        Me.radio_KNV_Import_ImportFormat_KNV.TabStop = True
        Me.radio_KNV_Import_ImportFormat_KNV.Text = "KNV"
        Me.radio_KNV_Import_ImportFormat_KNV.UseVisualStyleBackColor = True
        '
        'grp_Import_ImportArt
        '
        Me.grp_Import_ImportArt.Controls.Add(Me.check_Import_DeleteFileAfterImport)
        Me.grp_Import_ImportArt.Controls.Add(Me.Label133)
        Me.grp_Import_ImportArt.Controls.Add(Me.cmd_KNV_Import_PfadImportDatei)
        Me.grp_Import_ImportArt.Controls.Add(Me.txt_KNV_Import_PfadImportDatei)
        Me.grp_Import_ImportArt.Controls.Add(Me.radio_KNV_Importart_ImportFile)
        Me.grp_Import_ImportArt.Controls.Add(Me.radio_KNV_ImportArt_Zwischenablage)
        Me.grp_Import_ImportArt.Location = New System.Drawing.Point(8, 90)
        Me.grp_Import_ImportArt.Name = "grp_Import_ImportArt"
        Me.grp_Import_ImportArt.Size = New System.Drawing.Size(359, 141)
        Me.grp_Import_ImportArt.TabIndex = 0
        Me.grp_Import_ImportArt.TabStop = False
        Me.grp_Import_ImportArt.Text = "Importart für KNV wählen"
        '
        'check_Import_DeleteFileAfterImport
        '
        Me.check_Import_DeleteFileAfterImport.AutoSize = True
        Me.check_Import_DeleteFileAfterImport.Location = New System.Drawing.Point(25, 110)
        Me.check_Import_DeleteFileAfterImport.Name = "check_Import_DeleteFileAfterImport"
        Me.check_Import_DeleteFileAfterImport.Size = New System.Drawing.Size(173, 17)
        Me.check_Import_DeleteFileAfterImport.TabIndex = 4
        Me.check_Import_DeleteFileAfterImport.Text = "Datei nach dem Import löschen"
        Me.check_Import_DeleteFileAfterImport.UseVisualStyleBackColor = True
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(22, 68)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(131, 13)
        Me.Label133.TabIndex = 3
        Me.Label133.Text = "Speicherpfad Importddatei"
        '
        'cmd_KNV_Import_PfadImportDatei
        '
        Me.cmd_KNV_Import_PfadImportDatei.Location = New System.Drawing.Point(321, 83)
        Me.cmd_KNV_Import_PfadImportDatei.Name = "cmd_KNV_Import_PfadImportDatei"
        Me.cmd_KNV_Import_PfadImportDatei.Size = New System.Drawing.Size(27, 21)
        Me.cmd_KNV_Import_PfadImportDatei.TabIndex = 2
        Me.cmd_KNV_Import_PfadImportDatei.Text = "..."
        Me.cmd_KNV_Import_PfadImportDatei.UseVisualStyleBackColor = True
        '
        'txt_KNV_Import_PfadImportDatei
        '
        Me.txt_KNV_Import_PfadImportDatei.Location = New System.Drawing.Point(25, 84)
        Me.txt_KNV_Import_PfadImportDatei.Name = "txt_KNV_Import_PfadImportDatei"
        Me.txt_KNV_Import_PfadImportDatei.Size = New System.Drawing.Size(296, 20)
        Me.txt_KNV_Import_PfadImportDatei.TabIndex = 1
        '
        'radio_KNV_Importart_ImportFile
        '
        Me.radio_KNV_Importart_ImportFile.AutoSize = True
        Me.radio_KNV_Importart_ImportFile.Location = New System.Drawing.Point(6, 41)
        Me.radio_KNV_Importart_ImportFile.Name = "radio_KNV_Importart_ImportFile"
        Me.radio_KNV_Importart_ImportFile.Size = New System.Drawing.Size(106, 17)
        Me.radio_KNV_Importart_ImportFile.TabIndex = 0
        Me.radio_KNV_Importart_ImportFile.TabStop = True
        Me.radio_KNV_Importart_ImportFile.Text = "Import über Datei"
        Me.radio_KNV_Importart_ImportFile.UseVisualStyleBackColor = True
        '
        'radio_KNV_ImportArt_Zwischenablage
        '
        Me.radio_KNV_ImportArt_Zwischenablage.AutoSize = True
        Me.radio_KNV_ImportArt_Zwischenablage.Location = New System.Drawing.Point(6, 18)
        Me.radio_KNV_ImportArt_Zwischenablage.Name = "radio_KNV_ImportArt_Zwischenablage"
        Me.radio_KNV_ImportArt_Zwischenablage.Size = New System.Drawing.Size(159, 17)
        Me.radio_KNV_ImportArt_Zwischenablage.TabIndex = 0
    End Sub

End Class
