Partial Class ArtikelDetailsHauptdaten
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents grp_Grunddaten As GroupBox
    Friend WithEvents grp_Preise As GroupBox
    Friend WithEvents grp_Lager As GroupBox
    Friend WithEvents labelWrGrIndex As Label
    Friend WithEvents labelWrGr As Label
    Friend WithEvents labelUntertitel As Label
    Friend WithEvents txt_Untertitel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelAutor As Label
    Friend WithEvents cmb_Autor As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txt_Titel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelTitel As Label
    Friend WithEvents cmb_MWST As Quatero.Controls.EvrovanComboBox
    Friend WithEvents labelMwSt As Label
    Friend WithEvents labelAbholfach As Label
    Friend WithEvents labelDispo As Label
    Friend WithEvents labelVerpl As Label
    Friend WithEvents cmb_Bestellt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txt_Bestand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelBestand As Label
    Friend WithEvents labelProz As Label
    Friend WithEvents labelVK As Label
    Friend WithEvents lblSpanne As Label
    Friend WithEvents txt_NettoEK As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblNettoEK As Label
    Friend WithEvents txt_VK_Anzeige As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_VK As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Spanne As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Abholfach As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Disponibel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Verplant As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_BestellAnzahl As Quatero.Controls.EvrovanTextBox
    Friend WithEvents pic_Cover As PictureBox
    Friend WithEvents cmd_CoverHolen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmd_CoverLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents check_EindeutigeZuweisung As CheckBox
    Friend WithEvents check_BratavanRegal As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chart_EKVK As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents bsWarGr As BindingSource
    Friend WithEvents bsWarGrIndex As BindingSource
    Friend WithEvents cmb_WarGrIndex As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmb_WarGr As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents labelWarGrDesc As Label
    Friend WithEvents labelWarGrIndexDesc As Label
    Friend WithEvents txt_AOAnzahl As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Bundle As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_BestandAnzeige As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpStatistik As GroupBox
    Friend WithEvents lbl_Artikelumsatz_Werte As Label
    Friend WithEvents lblArtikelumsatz_Info As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtArtikelNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblArtikelNummer As Label
    Friend WithEvents labelEKVK As Label
    Friend WithEvents txtVKDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtEKDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtErscheinungsjahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents labelErschJahr As Label
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.grp_Grunddaten = New System.Windows.Forms.GroupBox()
        Me.grp_Preise = New System.Windows.Forms.GroupBox()
        Me.grp_Lager = New System.Windows.Forms.GroupBox()
        Me.labelWrGrIndex = New System.Windows.Forms.Label()
        Me.labelWrGr = New System.Windows.Forms.Label()
        Me.labelUntertitel = New System.Windows.Forms.Label()
        Me.txt_Untertitel = New Quatero.Controls.EvrovanTextBox()
        Me.labelAutor = New System.Windows.Forms.Label()
        Me.cmb_Autor = New Quatero.Controls.EvrovanComboBox()
        Me.txt_Titel = New Quatero.Controls.EvrovanTextBox()
        Me.labelTitel = New System.Windows.Forms.Label()
        Me.cmb_MWST = New Quatero.Controls.EvrovanComboBox()
        Me.labelMwSt = New System.Windows.Forms.Label()
        Me.labelAbholfach = New System.Windows.Forms.Label()
        Me.labelDispo = New System.Windows.Forms.Label()
        Me.labelVerpl = New System.Windows.Forms.Label()
        Me.cmb_Bestellt = New Quatero.Controls.EvrovanComboBox()
        Me.txt_Bestand = New Quatero.Controls.EvrovanTextBox()
        Me.labelBestand = New System.Windows.Forms.Label()
        Me.labelProz = New System.Windows.Forms.Label()
        Me.labelVK = New System.Windows.Forms.Label()
        Me.lblSpanne = New System.Windows.Forms.Label()
        Me.txt_NettoEK = New Quatero.Controls.EvrovanTextBox()
        Me.lblNettoEK = New System.Windows.Forms.Label()
        Me.txt_VK_Anzeige = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_VK = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Spanne = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Abholfach = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Disponibel = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Verplant = New Quatero.Controls.EvrovanTextBox()
        Me.txt_BestellAnzahl = New Quatero.Controls.EvrovanTextBox()
        Me.pic_Cover = New System.Windows.Forms.PictureBox()
        Me.cmd_CoverHolen = New Quatero.Controls.EvrovanButton()
        Me.cmd_CoverLöschen = New Quatero.Controls.EvrovanButton()
        Me.check_EindeutigeZuweisung = New System.Windows.Forms.CheckBox()
        Me.check_BratavanRegal = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chart_EKVK = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.bsWarGr = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsWarGrIndex = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmb_WarGrIndex = New Quatero.Controls.EvrovanMCComboBox()
        Me.cmb_WarGr = New Quatero.Controls.EvrovanMCComboBox()
        Me.labelWarGrDesc = New System.Windows.Forms.Label()
        Me.labelWarGrIndexDesc = New System.Windows.Forms.Label()
        Me.txt_AOAnzahl = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Bundle = New Quatero.Controls.EvrovanTextBox()
        Me.txt_BestandAnzeige = New Quatero.Controls.EvrovanTextBox()
        Me.grpStatistik = New System.Windows.Forms.GroupBox()
        Me.lbl_Artikelumsatz_Werte = New System.Windows.Forms.Label()
        Me.lblArtikelumsatz_Info = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtArtikelNummer = New Quatero.Controls.EvrovanTextBox()
        Me.lblArtikelNummer = New System.Windows.Forms.Label()
        Me.labelEKVK = New System.Windows.Forms.Label()
        Me.txtVKDatum = New Quatero.Controls.EvrovanTextBox()
        Me.txtEKDatum = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtErscheinungsjahr = New Quatero.Controls.EvrovanTextBox()
        Me.labelErschJahr = New System.Windows.Forms.Label()
        Me.labelEinband = New System.Windows.Forms.Label()
        Me.txtEinband = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVerlagOrg = New Quatero.Controls.EvrovanComboBox()
        Me.lblVerlag = New System.Windows.Forms.Label()
        Me.cmd_VerlageBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.labelVerlag = New System.Windows.Forms.Label()
        Me.cmbVerlagszusammenschluss = New Quatero.Controls.EvrovanComboBox()
        Me.lblAuslieferung = New System.Windows.Forms.Label()
        Me.cmbAuslieferung = New Quatero.Controls.EvrovanComboBox()
        Me.imgVKBLockiert = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtArtikelident = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_ISBNFormatiert = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDispo_Bemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.cmbMengenEinheit = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_Verplant_Abo = New Quatero.Controls.EvrovanTextBox()
        Me.txt_Verplant_Normal = New Quatero.Controls.EvrovanTextBox()
        Dim Spalten As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Dim Kopf As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Top, .Height = 34}
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Text = "<"
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Text = ">"
        Me.pic_Cover.Name = "pic_Cover"
        Me.cmd_CoverHolen.Name = "cmd_CoverHolen"
        Me.cmd_CoverHolen.Text = "Cover holen"
        Me.cmd_CoverLöschen.Name = "cmd_CoverLöschen"
        Me.cmd_CoverLöschen.Text = "Cover löschen"
        Me.pic_Cover.Size = New System.Drawing.Size(60, 28)
        Me.pic_Cover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Kopf.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrev, Me.btnNext, Me.pic_Cover, Me.cmd_CoverHolen, Me.cmd_CoverLöschen})
        'grp_Grunddaten
        Me.grp_Grunddaten.Name = "grp_Grunddaten"
        Me.grp_Grunddaten.Text = "Grunddaten"
        Me.grp_Grunddaten.Size = New System.Drawing.Size(380, 618)
        Dim tblgrp_Grunddaten As New System.Windows.Forms.TableLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .ColumnCount = 2}
        Me.lblArtikelNummer.Name = "lblArtikelNummer"
        Me.lblArtikelNummer.Text = "Artikelnummer"
        Me.lblArtikelNummer.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.lblArtikelNummer)
        Me.txtArtikelNummer.Name = "txtArtikelNummer"
        Me.txtArtikelNummer.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txtArtikelNummer)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Ident"
        Me.Label3.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.Label3)
        Me.txtArtikelident.Name = "txtArtikelident"
        Me.txtArtikelident.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txtArtikelident)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "ISBN"
        Me.Label4.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.Label4)
        Me.txt_ISBNFormatiert.Name = "txt_ISBNFormatiert"
        Me.txt_ISBNFormatiert.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txt_ISBNFormatiert)
        Me.labelTitel.Name = "labelTitel"
        Me.labelTitel.Text = "Titel"
        Me.labelTitel.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelTitel)
        Me.txt_Titel.Name = "txt_Titel"
        Me.txt_Titel.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txt_Titel)
        Me.labelUntertitel.Name = "labelUntertitel"
        Me.labelUntertitel.Text = "Untertitel"
        Me.labelUntertitel.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelUntertitel)
        Me.txt_Untertitel.Name = "txt_Untertitel"
        Me.txt_Untertitel.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txt_Untertitel)
        Me.labelAutor.Name = "labelAutor"
        Me.labelAutor.Text = "Autor"
        Me.labelAutor.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelAutor)
        Me.cmb_Autor.Name = "cmb_Autor"
        Me.cmb_Autor.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmb_Autor)
        Me.lblVerlag.Name = "lblVerlag"
        Me.lblVerlag.Text = "Verlag (Original)"
        Me.lblVerlag.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.lblVerlag)
        Me.cmbVerlagOrg.Name = "cmbVerlagOrg"
        Me.cmbVerlagOrg.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmbVerlagOrg)
        tblgrp_Grunddaten.Controls.Add(New System.Windows.Forms.Label())
        Me.cmd_VerlageBearbeiten.Name = "cmd_VerlageBearbeiten"
        Me.cmd_VerlageBearbeiten.Text = "Verlage bearbeiten"
        tblgrp_Grunddaten.Controls.Add(Me.cmd_VerlageBearbeiten)
        Me.labelVerlag.Name = "labelVerlag"
        Me.labelVerlag.Text = "Verlagszusammenschluss"
        Me.labelVerlag.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelVerlag)
        Me.cmbVerlagszusammenschluss.Name = "cmbVerlagszusammenschluss"
        Me.cmbVerlagszusammenschluss.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmbVerlagszusammenschluss)
        Me.lblAuslieferung.Name = "lblAuslieferung"
        Me.lblAuslieferung.Text = "Auslieferung"
        Me.lblAuslieferung.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.lblAuslieferung)
        Me.cmbAuslieferung.Name = "cmbAuslieferung"
        Me.cmbAuslieferung.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmbAuslieferung)
        Me.labelEinband.Name = "labelEinband"
        Me.labelEinband.Text = "Einband"
        Me.labelEinband.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelEinband)
        Me.txtEinband.Name = "txtEinband"
        Me.txtEinband.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txtEinband)
        Me.labelErschJahr.Name = "labelErschJahr"
        Me.labelErschJahr.Text = "Erscheinungsjahr"
        Me.labelErschJahr.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelErschJahr)
        Me.txtErscheinungsjahr.Name = "txtErscheinungsjahr"
        Me.txtErscheinungsjahr.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txtErscheinungsjahr)
        Me.labelWrGr.Name = "labelWrGr"
        Me.labelWrGr.Text = "Warengruppe"
        Me.labelWrGr.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelWrGr)
        Me.cmb_WarGr.Name = "cmb_WarGr"
        Me.cmb_WarGr.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmb_WarGr)
        tblgrp_Grunddaten.Controls.Add(New System.Windows.Forms.Label())
        Me.labelWarGrDesc.Name = "labelWarGrDesc"
        tblgrp_Grunddaten.Controls.Add(Me.labelWarGrDesc)
        Me.labelWrGrIndex.Name = "labelWrGrIndex"
        Me.labelWrGrIndex.Text = "Warengruppen-Index"
        Me.labelWrGrIndex.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.labelWrGrIndex)
        Me.cmb_WarGrIndex.Name = "cmb_WarGrIndex"
        Me.cmb_WarGrIndex.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmb_WarGrIndex)
        tblgrp_Grunddaten.Controls.Add(New System.Windows.Forms.Label())
        Me.labelWarGrIndexDesc.Name = "labelWarGrIndexDesc"
        tblgrp_Grunddaten.Controls.Add(Me.labelWarGrIndexDesc)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Mengeneinheit"
        Me.Label6.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.Label6)
        Me.cmbMengenEinheit.Name = "cmbMengenEinheit"
        Me.cmbMengenEinheit.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.cmbMengenEinheit)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Dispo-Bemerkung"
        Me.Label5.AutoSize = True
        tblgrp_Grunddaten.Controls.Add(Me.Label5)
        Me.txtDispo_Bemerkung.Name = "txtDispo_Bemerkung"
        Me.txtDispo_Bemerkung.Width = 220
        tblgrp_Grunddaten.Controls.Add(Me.txtDispo_Bemerkung)
        tblgrp_Grunddaten.Controls.Add(New System.Windows.Forms.Label())
        Me.check_EindeutigeZuweisung.Name = "check_EindeutigeZuweisung"
        Me.check_EindeutigeZuweisung.Text = "Eindeutige Zuweisung"
        tblgrp_Grunddaten.Controls.Add(Me.check_EindeutigeZuweisung)
        tblgrp_Grunddaten.Controls.Add(New System.Windows.Forms.Label())
        Me.check_BratavanRegal.Name = "check_BratavanRegal"
        Me.check_BratavanRegal.Text = "Bratavan-Regal"
        tblgrp_Grunddaten.Controls.Add(Me.check_BratavanRegal)
        Me.grp_Grunddaten.Controls.Add(tblgrp_Grunddaten)
        Spalten.Controls.Add(Me.grp_Grunddaten)
        'grp_Preise
        Me.grp_Preise.Name = "grp_Preise"
        Me.grp_Preise.Text = "Preise"
        Me.grp_Preise.Size = New System.Drawing.Size(380, 338)
        Dim tblgrp_Preise As New System.Windows.Forms.TableLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .ColumnCount = 2}
        Me.lblNettoEK.Name = "lblNettoEK"
        Me.lblNettoEK.Text = "Netto-EK"
        Me.lblNettoEK.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.lblNettoEK)
        Me.txt_NettoEK.Name = "txt_NettoEK"
        Me.txt_NettoEK.Width = 220
        tblgrp_Preise.Controls.Add(Me.txt_NettoEK)
        Me.labelVK.Name = "labelVK"
        Me.labelVK.Text = "VK"
        Me.labelVK.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.labelVK)
        Me.txt_VK.Name = "txt_VK"
        Me.txt_VK.Width = 220
        tblgrp_Preise.Controls.Add(Me.txt_VK)
        tblgrp_Preise.Controls.Add(New System.Windows.Forms.Label())
        Me.imgVKBLockiert.Name = "imgVKBLockiert"
        Me.imgVKBLockiert.Text = "VK blockiert"
        tblgrp_Preise.Controls.Add(Me.imgVKBLockiert)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "VK (Anzeige)"
        Me.Label1.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.Label1)
        Me.txt_VK_Anzeige.Name = "txt_VK_Anzeige"
        Me.txt_VK_Anzeige.Width = 220
        tblgrp_Preise.Controls.Add(Me.txt_VK_Anzeige)
        Me.lblSpanne.Name = "lblSpanne"
        Me.lblSpanne.Text = "Spanne"
        Me.lblSpanne.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.lblSpanne)
        Me.txt_Spanne.Name = "txt_Spanne"
        Me.txt_Spanne.Width = 220
        tblgrp_Preise.Controls.Add(Me.txt_Spanne)
        tblgrp_Preise.Controls.Add(New System.Windows.Forms.Label())
        Me.labelProz.Name = "labelProz"
        Me.labelProz.Text = "%"
        tblgrp_Preise.Controls.Add(Me.labelProz)
        Me.labelMwSt.Name = "labelMwSt"
        Me.labelMwSt.Text = "MwSt"
        Me.labelMwSt.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.labelMwSt)
        Me.cmb_MWST.Name = "cmb_MWST"
        Me.cmb_MWST.Width = 220
        tblgrp_Preise.Controls.Add(Me.cmb_MWST)
        Me.labelEKVK.Name = "labelEKVK"
        Me.labelEKVK.Text = "Letzter EK"
        Me.labelEKVK.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.labelEKVK)
        Me.txtEKDatum.Name = "txtEKDatum"
        Me.txtEKDatum.Width = 220
        tblgrp_Preise.Controls.Add(Me.txtEKDatum)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Letzter VK"
        Me.Label2.AutoSize = True
        tblgrp_Preise.Controls.Add(Me.Label2)
        Me.txtVKDatum.Name = "txtVKDatum"
        Me.txtVKDatum.Width = 220
        tblgrp_Preise.Controls.Add(Me.txtVKDatum)
        tblgrp_Preise.Controls.Add(New System.Windows.Forms.Label())
        Me.txt_Bundle.Name = "txt_Bundle"
        Me.txt_Bundle.Width = 220
        tblgrp_Preise.Controls.Add(Me.txt_Bundle)
        Me.grp_Preise.Controls.Add(tblgrp_Preise)
        Spalten.Controls.Add(Me.grp_Preise)
        'grp_Lager
        Me.grp_Lager.Name = "grp_Lager"
        Me.grp_Lager.Text = "Lager"
        Me.grp_Lager.Size = New System.Drawing.Size(380, 338)
        Dim tblgrp_Lager As New System.Windows.Forms.TableLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .ColumnCount = 2}
        Me.labelBestand.Name = "labelBestand"
        Me.labelBestand.Text = "Bestand"
        Me.labelBestand.AutoSize = True
        tblgrp_Lager.Controls.Add(Me.labelBestand)
        Me.txt_Bestand.Name = "txt_Bestand"
        Me.txt_Bestand.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_Bestand)
        tblgrp_Lager.Controls.Add(New System.Windows.Forms.Label())
        Me.txt_BestandAnzeige.Name = "txt_BestandAnzeige"
        Me.txt_BestandAnzeige.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_BestandAnzeige)
        tblgrp_Lager.Controls.Add(New System.Windows.Forms.Label())
        Me.cmb_Bestellt.Name = "cmb_Bestellt"
        Me.cmb_Bestellt.Width = 220
        tblgrp_Lager.Controls.Add(Me.cmb_Bestellt)
        tblgrp_Lager.Controls.Add(New System.Windows.Forms.Label())
        Me.txt_BestellAnzahl.Name = "txt_BestellAnzahl"
        Me.txt_BestellAnzahl.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_BestellAnzahl)
        tblgrp_Lager.Controls.Add(New System.Windows.Forms.Label())
        Me.txt_AOAnzahl.Name = "txt_AOAnzahl"
        Me.txt_AOAnzahl.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_AOAnzahl)
        Me.labelVerpl.Name = "labelVerpl"
        Me.labelVerpl.Text = "Verplant"
        Me.labelVerpl.AutoSize = True
        tblgrp_Lager.Controls.Add(Me.labelVerpl)
        Me.txt_Verplant.Name = "txt_Verplant"
        Me.txt_Verplant.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_Verplant)
        tblgrp_Lager.Controls.Add(New System.Windows.Forms.Label())
        Me.txt_Verplant_Abo.Name = "txt_Verplant_Abo"
        Me.txt_Verplant_Abo.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_Verplant_Abo)
        tblgrp_Lager.Controls.Add(New System.Windows.Forms.Label())
        Me.txt_Verplant_Normal.Name = "txt_Verplant_Normal"
        Me.txt_Verplant_Normal.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_Verplant_Normal)
        Me.labelDispo.Name = "labelDispo"
        Me.labelDispo.Text = "Disponibel"
        Me.labelDispo.AutoSize = True
        tblgrp_Lager.Controls.Add(Me.labelDispo)
        Me.txt_Disponibel.Name = "txt_Disponibel"
        Me.txt_Disponibel.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_Disponibel)
        Me.labelAbholfach.Name = "labelAbholfach"
        Me.labelAbholfach.Text = "Abholfach"
        Me.labelAbholfach.AutoSize = True
        tblgrp_Lager.Controls.Add(Me.labelAbholfach)
        Me.txt_Abholfach.Name = "txt_Abholfach"
        Me.txt_Abholfach.Width = 220
        tblgrp_Lager.Controls.Add(Me.txt_Abholfach)
        Me.grp_Lager.Controls.Add(tblgrp_Lager)
        Spalten.Controls.Add(Me.grp_Lager)
        'GroupBox1
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "EK/VK"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 86)
        Dim tblGroupBox1 As New System.Windows.Forms.TableLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .ColumnCount = 2}
        tblGroupBox1.Controls.Add(New System.Windows.Forms.Label())
        Me.chart_EKVK.Name = "chart_EKVK"
        tblGroupBox1.Controls.Add(Me.chart_EKVK)
        Me.GroupBox1.Controls.Add(tblGroupBox1)
        Spalten.Controls.Add(Me.GroupBox1)
        'grpStatistik
        Me.grpStatistik.Name = "grpStatistik"
        Me.grpStatistik.Text = "Statistik"
        Me.grpStatistik.Size = New System.Drawing.Size(380, 142)
        Dim tblgrpStatistik As New System.Windows.Forms.TableLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .ColumnCount = 2}
        tblgrpStatistik.Controls.Add(New System.Windows.Forms.Label())
        Me.lblArtikelumsatz_Info.Name = "lblArtikelumsatz_Info"
        Me.lblArtikelumsatz_Info.Text = "Artikelumsatz"
        tblgrpStatistik.Controls.Add(Me.lblArtikelumsatz_Info)
        tblgrpStatistik.Controls.Add(New System.Windows.Forms.Label())
        Me.lbl_Artikelumsatz_Werte.Name = "lbl_Artikelumsatz_Werte"
        tblgrpStatistik.Controls.Add(Me.lbl_Artikelumsatz_Werte)
        tblgrpStatistik.Controls.Add(New System.Windows.Forms.Label())
        Me.PictureBox1.Name = "PictureBox1"
        tblgrpStatistik.Controls.Add(Me.PictureBox1)
        Me.grpStatistik.Controls.Add(tblgrpStatistik)
        Spalten.Controls.Add(Me.grpStatistik)
        Me.cmb_Bestellt.Items.AddRange(New Object() {"bestellt", "best. AO/BE"})
        Me.chart_EKVK.ChartAreas.Add(New System.Windows.Forms.DataVisualization.Charting.ChartArea("EKVK"))
        Me.chart_EKVK.Size = New System.Drawing.Size(360, 150)
        Me.GroupBox1.Size = New System.Drawing.Size(380, 190)
        Me.Controls.Add(Spalten)
        Me.Controls.Add(Kopf)
        Me.Name = "ArtikelDetailsHauptdaten"
        Me.Text = "Grunddaten"
        Me.ClientSize = New System.Drawing.Size(800, 600)
    End Sub

End Class
