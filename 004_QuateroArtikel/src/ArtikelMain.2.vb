Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben


Partial Public Class ArtikelMain

    Inherits EvrovanForm

    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ListenVk_Kupfer.Text = "0,00"
        Me.Label55.Location = New System.Drawing.Point(50, 247)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 13)
        Me.Label55.TabIndex = 26
        Me.Label55.Text = "Listen Verkauf"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EK_Kupfer.Enabled = False
        Me.EK_Kupfer.Location = New System.Drawing.Point(275, 221)
        Me.EK_Kupfer.Name = "EK_Kupfer"
        Me.EK_Kupfer.ReadOnly = True
        Me.EK_Kupfer.Size = New System.Drawing.Size(81, 20)
        Me.EK_Kupfer.EvrovanDataBoundProzentBox = False
        Me.EK_Kupfer.EvrovanFormatEnabled = True
        Me.EK_Kupfer.EvrovanFormatString = "#,##0.00"
        Me.EK_Kupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.EK_Kupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.EK_Kupfer.EvrovanOnFocusTextSelected = False
        Me.EK_Kupfer.EvrovanProzentAusgabeAktivieren = False
        Me.EK_Kupfer.EvrovanProzentText = "0,00000"
        Me.EK_Kupfer.EvrovanSetDefaultValue = True
        Me.EK_Kupfer.EvrovanWinContextMenuEnabled = True
        Me.EK_Kupfer.TabIndex = 1180
        Me.EK_Kupfer.Text = "0,00"
        Me.Label54.Location = New System.Drawing.Point(103, 221)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(66, 13)
        Me.Label54.TabIndex = 24
        Me.Label54.Text = "EK"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KupferZuschlag_100.Enabled = False
        Me.KupferZuschlag_100.Location = New System.Drawing.Point(251, 149)
        Me.KupferZuschlag_100.Name = "KupferZuschlag_100"
        Me.KupferZuschlag_100.ReadOnly = True
        Me.KupferZuschlag_100.Size = New System.Drawing.Size(105, 20)
        Me.KupferZuschlag_100.EvrovanDataBoundProzentBox = False
        Me.KupferZuschlag_100.EvrovanFormatEnabled = True
        Me.KupferZuschlag_100.EvrovanFormatString = "#,##0.00"
        Me.KupferZuschlag_100.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.KupferZuschlag_100.EvrovanOnFocusCursorOnTextEnd = False
        Me.KupferZuschlag_100.EvrovanOnFocusTextSelected = False
        Me.KupferZuschlag_100.EvrovanProzentAusgabeAktivieren = False
        Me.KupferZuschlag_100.EvrovanProzentText = "0,00000"
        Me.KupferZuschlag_100.EvrovanSetDefaultValue = True
        Me.KupferZuschlag_100.EvrovanWinContextMenuEnabled = True
        Me.KupferZuschlag_100.TabIndex = 1160
        Me.KupferZuschlag_100.Text = "0,00"
        Me.Label53.Location = New System.Drawing.Point(64, 152)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(181, 13)
        Me.Label53.TabIndex = 22
        Me.Label53.Text = "= Kupferzuschlag für 100 m"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CU_Gewicht.Location = New System.Drawing.Point(251, 123)
        Me.CU_Gewicht.Name = "CU_Gewicht"
        Me.CU_Gewicht.ReadOnly = True
        Me.CU_Gewicht.Size = New System.Drawing.Size(105, 20)
        Me.CU_Gewicht.EvrovanDataBoundProzentBox = False
        Me.CU_Gewicht.EvrovanFormatEnabled = True
        Me.CU_Gewicht.EvrovanFormatString = "#,##0.00"
        Me.CU_Gewicht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.CU_Gewicht.EvrovanOnFocusCursorOnTextEnd = False
        Me.CU_Gewicht.EvrovanOnFocusTextSelected = False
        Me.CU_Gewicht.EvrovanProzentAusgabeAktivieren = False
        Me.CU_Gewicht.EvrovanProzentText = "0,00000"
        Me.CU_Gewicht.EvrovanSetDefaultValue = True
        Me.CU_Gewicht.EvrovanWinContextMenuEnabled = True
        Me.CU_Gewicht.TabIndex = 1150
        Me.CU_Gewicht.Text = "0,00"
        Me.Label52.Location = New System.Drawing.Point(54, 126)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(116, 13)
        Me.Label52.TabIndex = 19
        Me.Label52.Text = "* CU Gewicht"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KupferZuschlag.Enabled = False
        Me.KupferZuschlag.Location = New System.Drawing.Point(251, 97)
        Me.KupferZuschlag.Name = "KupferZuschlag"
        Me.KupferZuschlag.ReadOnly = True
        Me.KupferZuschlag.Size = New System.Drawing.Size(105, 20)
        Me.KupferZuschlag.EvrovanDataBoundProzentBox = False
        Me.KupferZuschlag.EvrovanFormatEnabled = True
        Me.KupferZuschlag.EvrovanFormatString = "#,##0.00"
        Me.KupferZuschlag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.KupferZuschlag.EvrovanOnFocusCursorOnTextEnd = False
        Me.KupferZuschlag.EvrovanOnFocusTextSelected = False
        Me.KupferZuschlag.EvrovanProzentAusgabeAktivieren = False
        Me.KupferZuschlag.EvrovanProzentText = "0,00000"
        Me.KupferZuschlag.EvrovanSetDefaultValue = True
        Me.KupferZuschlag.EvrovanWinContextMenuEnabled = True
        Me.KupferZuschlag.TabIndex = 1130
        Me.KupferZuschlag.Text = "0,00"
        Me.Label51.Location = New System.Drawing.Point(112, 100)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(134, 13)
        Me.Label51.TabIndex = 16
        Me.Label51.Text = "= Kupferzuschlag"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CU_Kz.Location = New System.Drawing.Point(251, 71)
        Me.CU_Kz.Name = "CU_Kz"
        Me.CU_Kz.ReadOnly = True
        Me.CU_Kz.Size = New System.Drawing.Size(105, 20)
        Me.CU_Kz.EvrovanDataBoundProzentBox = False
        Me.CU_Kz.EvrovanFormatEnabled = True
        Me.CU_Kz.EvrovanFormatString = "#,##0.00"
        Me.CU_Kz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.CU_Kz.EvrovanOnFocusCursorOnTextEnd = False
        Me.CU_Kz.EvrovanOnFocusTextSelected = False
        Me.CU_Kz.EvrovanProzentAusgabeAktivieren = False
        Me.CU_Kz.EvrovanProzentText = "0,00000"
        Me.CU_Kz.EvrovanSetDefaultValue = True
        Me.CU_Kz.EvrovanWinContextMenuEnabled = True
        Me.CU_Kz.TabIndex = 1120
        Me.CU_Kz.Text = "0,00"
        Me.Label50.Location = New System.Drawing.Point(58, 74)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(187, 13)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "- abzüglich enthaltener Basis"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EffKupfer.Enabled = False
        Me.EffKupfer.Location = New System.Drawing.Point(251, 45)
        Me.EffKupfer.Name = "EffKupfer"
        Me.EffKupfer.ReadOnly = True
        Me.EffKupfer.Size = New System.Drawing.Size(105, 20)
        Me.EffKupfer.EvrovanDataBoundProzentBox = False
        Me.EffKupfer.EvrovanFormatEnabled = True
        Me.EffKupfer.EvrovanFormatString = "#,##0.00"
        Me.EffKupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.EffKupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.EffKupfer.EvrovanOnFocusTextSelected = False
        Me.EffKupfer.EvrovanProzentAusgabeAktivieren = False
        Me.EffKupfer.EvrovanProzentText = "0,00000"
        Me.EffKupfer.EvrovanSetDefaultValue = True
        Me.EffKupfer.EvrovanWinContextMenuEnabled = True
        Me.EffKupfer.TabIndex = 1110
        Me.EffKupfer.Text = "0,00"
        Me.Label48.Location = New System.Drawing.Point(53, 48)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(192, 13)
        Me.Label48.TabIndex = 12
        Me.Label48.Text = "+ zuzüglich 1% Bezugskosten"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AktKupfer.Location = New System.Drawing.Point(251, 19)
        Me.AktKupfer.Name = "AktKupfer"
        Me.AktKupfer.ReadOnly = True
        Me.AktKupfer.Size = New System.Drawing.Size(105, 20)
        Me.AktKupfer.EvrovanDataBoundProzentBox = False
        Me.AktKupfer.EvrovanFormatEnabled = True
        Me.AktKupfer.EvrovanFormatString = "#,##0.00"
        Me.AktKupfer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.AktKupfer.EvrovanOnFocusCursorOnTextEnd = False
        Me.AktKupfer.EvrovanOnFocusTextSelected = False
        Me.AktKupfer.EvrovanProzentAusgabeAktivieren = False
        Me.AktKupfer.EvrovanProzentText = "0,00000"
        Me.AktKupfer.EvrovanSetDefaultValue = True
        Me.AktKupfer.EvrovanWinContextMenuEnabled = True
        Me.AktKupfer.TabIndex = 1100
        Me.AktKupfer.Text = "0,00"
        Me.Label9.Location = New System.Drawing.Point(69, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(177, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Kupferpreis akt. € /100 Kg"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tabBilder.Controls.Add(Me.hldArtikel_Bilder)
        Me.tabBilder.Location = New System.Drawing.Point(4, 40)
        Me.tabBilder.Name = "tabBilder"
        Me.tabBilder.Size = New System.Drawing.Size(612, 632)
        Me.tabBilder.TabIndex = 6
        Me.tabBilder.Text = "Bilder/Dateien"
        Me.tabBilder.UseVisualStyleBackColor = True
        Me.hldArtikel_Bilder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.hldArtikel_Bilder.Location = New System.Drawing.Point(3, 3)
        Me.hldArtikel_Bilder.Name = "hldArtikel_Bilder"
        Me.hldArtikel_Bilder.Size = New System.Drawing.Size(606, 626)
        Me.hldArtikel_Bilder.SubForm = Nothing
        Me.hldArtikel_Bilder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.hldArtikel_Bilder.SubFormOhneClose = Nothing
        Me.hldArtikel_Bilder.TabIndex = 1000
        Me.tabPreisgruppen.Controls.Add(Me.grdPreisGruppen)
        Me.tabPreisgruppen.Location = New System.Drawing.Point(4, 40)
        Me.tabPreisgruppen.Name = "tabPreisgruppen"
        Me.tabPreisgruppen.Size = New System.Drawing.Size(612, 632)
        Me.tabPreisgruppen.TabIndex = 5
        Me.tabPreisgruppen.Text = "Preisgruppen"
        Me.tabPreisgruppen.UseVisualStyleBackColor = True
        Me.grdPreisGruppen.AllowUserToAddRows = False
        Me.grdPreisGruppen.AllowUserToDeleteRows = False
        Me.grdPreisGruppen.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdPreisGruppen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.grdPreisGruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdPreisGruppen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdPreisGruppen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPreisGruppen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdPreisGruppen.Location = New System.Drawing.Point(3, 3)
        Me.grdPreisGruppen.MultiSelect = False
        Me.grdPreisGruppen.Name = "grdPreisGruppen"
        Me.grdPreisGruppen.ReadOnly = True
        Me.grdPreisGruppen.RowHeadersVisible = False
        Me.grdPreisGruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPreisGruppen.Size = New System.Drawing.Size(606, 626)
        Me.grdPreisGruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPreisGruppen.EvrovanDGVEditColumns = Nothing
        Me.grdPreisGruppen.EvrovanDGVRegistryKey = ""
        Me.grdPreisGruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPreisGruppen.TabIndex = 900
        Me.grdPreisGruppen.TabStop = False
        Me.tabStatistik.Controls.Add(Me.sfhStatistik)
        Me.tabStatistik.Location = New System.Drawing.Point(4, 40)
        Me.tabStatistik.Name = "tabStatistik"
        Me.tabStatistik.Size = New System.Drawing.Size(612, 632)
        Me.tabStatistik.TabIndex = 4
        Me.tabStatistik.Text = "Statistik"
        Me.tabStatistik.UseVisualStyleBackColor = True
        Me.sfhStatistik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.sfhStatistik.AutoSize = True
        Me.sfhStatistik.Location = New System.Drawing.Point(0, 3)
        Me.sfhStatistik.Name = "sfhStatistik"
        Me.sfhStatistik.Size = New System.Drawing.Size(611, 626)
        Me.sfhStatistik.SubForm = Nothing
        Me.sfhStatistik.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.sfhStatistik.SubFormOhneClose = Nothing
        Me.sfhStatistik.TabIndex = 19
        Me.tabInfos.Controls.Add(Me.GroupBox7)
        Me.tabInfos.Location = New System.Drawing.Point(4, 40)
        Me.tabInfos.Name = "tabInfos"
        Me.tabInfos.Size = New System.Drawing.Size(612, 632)
        Me.tabInfos.TabIndex = 3
        Me.tabInfos.Text = "Infos"
        Me.tabInfos.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.EvrovanLabel5)
        Me.GroupBox7.Controls.Add(Me.RevNummer_Info)
        Me.GroupBox7.Controls.Add(Me.LetzterEK)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.LetztEkDatum)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Kostenstelle)
        Me.GroupBox7.Controls.Add(Me.BewegungsDatum)
        Me.GroupBox7.Controls.Add(Me.AenderungsDatum)
        Me.GroupBox7.Controls.Add(Me.PreisAenderungsDatum)
        Me.GroupBox7.Controls.Add(Me.KostenArt)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.AnlageDatum)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.VerpackungsMenge)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.AlternativeArtikelNr)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.HerstellerNr)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.EuroArtikelNr)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.AnbindungsNr)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.RevKürzel)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.KatalogSeite)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Location = New System.Drawing.Point(141, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(287, 502)
        Me.GroupBox7.TabIndex = 38
        Me.GroupBox7.TabStop = False
        Me.EvrovanLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(38, 263)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(87, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 80
        Me.EvrovanLabel5.Text = "Referenznummer"
        Me.RevNummer_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RevNummer_Info.Location = New System.Drawing.Point(131, 260)
        Me.RevNummer_Info.Name = "RevNummer_Info"
        Me.RevNummer_Info.ReadOnly = True
        Me.RevNummer_Info.Size = New System.Drawing.Size(128, 20)
        Me.RevNummer_Info.EvrovanDataBoundProzentBox = False
        Me.RevNummer_Info.EvrovanFormatEnabled = False
        Me.RevNummer_Info.EvrovanFormatString = "#,##0.00"
        Me.RevNummer_Info.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.RevNummer_Info.EvrovanOnFocusCursorOnTextEnd = False
        Me.RevNummer_Info.EvrovanOnFocusTextSelected = False
        Me.RevNummer_Info.EvrovanProzentAusgabeAktivieren = False
        Me.RevNummer_Info.EvrovanProzentText = "0,00000"
        Me.RevNummer_Info.EvrovanSetDefaultValue = True
        Me.RevNummer_Info.EvrovanWinContextMenuEnabled = True
        Me.RevNummer_Info.TabIndex = 680
        Me.ToolTip1.SetToolTip(Me.RevNummer_Info, "Wird automatisch vergeben. Sie können diesen Vorschlag aber überschreiben. Die Re" & _
                "ferenznummer verbindet die Artikel")
        Me.LetzterEK.Location = New System.Drawing.Point(131, 442)
        Me.LetzterEK.Name = "LetzterEK"
        Me.LetzterEK.ReadOnly = True
        Me.LetzterEK.Size = New System.Drawing.Size(128, 20)
        Me.LetzterEK.EvrovanDataBoundProzentBox = False
        Me.LetzterEK.EvrovanFormatEnabled = False
        Me.LetzterEK.EvrovanFormatString = "#,##0.00"
        Me.LetzterEK.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LetzterEK.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetzterEK.EvrovanOnFocusTextSelected = False
        Me.LetzterEK.EvrovanProzentAusgabeAktivieren = False
        Me.LetzterEK.EvrovanProzentText = "0,00000"
        Me.LetzterEK.EvrovanSetDefaultValue = True
        Me.LetzterEK.EvrovanWinContextMenuEnabled = True
        Me.LetzterEK.TabIndex = 750
        Me.Label14.Location = New System.Drawing.Point(18, 445)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 17)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "Letzter Einkauf"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LetztEkDatum.Location = New System.Drawing.Point(131, 416)
        Me.LetztEkDatum.Name = "LetztEkDatum"
        Me.LetztEkDatum.ReadOnly = True
        Me.LetztEkDatum.Size = New System.Drawing.Size(128, 20)
        Me.LetztEkDatum.EvrovanDataBoundProzentBox = False
        Me.LetztEkDatum.EvrovanFormatEnabled = False
        Me.LetztEkDatum.EvrovanFormatString = "#,##0.00"
        Me.LetztEkDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LetztEkDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetztEkDatum.EvrovanOnFocusTextSelected = False
        Me.LetztEkDatum.EvrovanProzentAusgabeAktivieren = False
        Me.LetztEkDatum.EvrovanProzentText = "0,00000"
        Me.LetztEkDatum.EvrovanSetDefaultValue = True
        Me.LetztEkDatum.EvrovanWinContextMenuEnabled = True
        Me.LetztEkDatum.TabIndex = 740
        Me.Label12.Location = New System.Drawing.Point(18, 419)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 17)
        Me.Label12.TabIndex = 75
        Me.Label12.Text = "Letzter Einkauf am"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Kostenstelle.FormattingEnabled = True
        Me.Kostenstelle.Location = New System.Drawing.Point(131, 364)
        Me.Kostenstelle.Name = "Kostenstelle"
        Me.Kostenstelle.Size = New System.Drawing.Size(128, 21)
        Me.Kostenstelle.TabIndex = 720
        Me.BewegungsDatum.Location = New System.Drawing.Point(131, 92)
        Me.BewegungsDatum.Name = "BewegungsDatum"
        Me.BewegungsDatum.ReadOnly = True
        Me.BewegungsDatum.Size = New System.Drawing.Size(128, 20)
        Me.BewegungsDatum.EvrovanDatumEingabe = True
        Me.BewegungsDatum.EvrovanLeerstringZulassen = True
        Me.BewegungsDatum.EvrovanUhrzeitEingabe = True
        Me.BewegungsDatum.TabIndex = 630
        Me.AenderungsDatum.Location = New System.Drawing.Point(131, 66)
        Me.AenderungsDatum.Name = "AenderungsDatum"
        Me.AenderungsDatum.ReadOnly = True
        Me.AenderungsDatum.Size = New System.Drawing.Size(128, 20)
        Me.AenderungsDatum.EvrovanDatumEingabe = True
        Me.AenderungsDatum.EvrovanLeerstringZulassen = True
        Me.AenderungsDatum.EvrovanUhrzeitEingabe = True
        Me.AenderungsDatum.TabIndex = 620
        Me.PreisAenderungsDatum.Location = New System.Drawing.Point(131, 40)
        Me.PreisAenderungsDatum.Name = "PreisAenderungsDatum"
        Me.PreisAenderungsDatum.ReadOnly = True
        Me.PreisAenderungsDatum.Size = New System.Drawing.Size(128, 20)
        Me.PreisAenderungsDatum.EvrovanDatumEingabe = True
        Me.PreisAenderungsDatum.EvrovanLeerstringZulassen = True
        Me.PreisAenderungsDatum.EvrovanUhrzeitEingabe = True
        Me.PreisAenderungsDatum.TabIndex = 610
        Me.KostenArt.Location = New System.Drawing.Point(131, 390)
        Me.KostenArt.Name = "KostenArt"
        Me.KostenArt.ReadOnly = True
        Me.KostenArt.Size = New System.Drawing.Size(128, 20)
        Me.KostenArt.EvrovanDataBoundProzentBox = False
        Me.KostenArt.EvrovanFormatEnabled = False
        Me.KostenArt.EvrovanFormatString = "#,##0.00"
        Me.KostenArt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.KostenArt.EvrovanOnFocusCursorOnTextEnd = False
        Me.KostenArt.EvrovanOnFocusTextSelected = False
        Me.KostenArt.EvrovanProzentAusgabeAktivieren = False
        Me.KostenArt.EvrovanProzentText = "0,00000"
        Me.KostenArt.EvrovanSetDefaultValue = True
        Me.KostenArt.EvrovanWinContextMenuEnabled = True
        Me.KostenArt.TabIndex = 730
        Me.Label47.Location = New System.Drawing.Point(28, 393)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(97, 17)
        Me.Label47.TabIndex = 36
        Me.Label47.Text = "Kostenart"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AnlageDatum.Location = New System.Drawing.Point(131, 14)
        Me.AnlageDatum.Name = "AnlageDatum"
        Me.AnlageDatum.ReadOnly = True
        Me.AnlageDatum.Size = New System.Drawing.Size(128, 20)
        Me.AnlageDatum.EvrovanDatumEingabe = True
        Me.AnlageDatum.EvrovanLeerstringZulassen = True
        Me.AnlageDatum.EvrovanUhrzeitEingabe = True
        Me.AnlageDatum.TabIndex = 600
        Me.Label46.Location = New System.Drawing.Point(18, 367)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(107, 18)
        Me.Label46.TabIndex = 34
        Me.Label46.Text = "Kostenstelle"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VerpackungsMenge.Location = New System.Drawing.Point(131, 338)
        Me.VerpackungsMenge.Name = "VerpackungsMenge"
        Me.VerpackungsMenge.ReadOnly = True
        Me.VerpackungsMenge.Size = New System.Drawing.Size(128, 20)
        Me.VerpackungsMenge.EvrovanDataBoundProzentBox = False
        Me.VerpackungsMenge.EvrovanFormatEnabled = False
        Me.VerpackungsMenge.EvrovanFormatString = "#,##0.00"
        Me.VerpackungsMenge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.VerpackungsMenge.EvrovanOnFocusCursorOnTextEnd = False
        Me.VerpackungsMenge.EvrovanOnFocusTextSelected = False
        Me.VerpackungsMenge.EvrovanProzentAusgabeAktivieren = False
        Me.VerpackungsMenge.EvrovanProzentText = "0,00000"
        Me.VerpackungsMenge.EvrovanSetDefaultValue = True
        Me.VerpackungsMenge.EvrovanWinContextMenuEnabled = True
        Me.VerpackungsMenge.TabIndex = 710
        Me.Label45.Location = New System.Drawing.Point(21, 341)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(104, 17)
        Me.Label45.TabIndex = 32
        Me.Label45.Text = "Verpackung"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label44.Location = New System.Drawing.Point(15, 43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(110, 17)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "Preisänderung"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label43.Location = New System.Drawing.Point(12, 69)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(113, 17)
        Me.Label43.TabIndex = 28
        Me.Label43.Text = "Änderung"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label42.Location = New System.Drawing.Point(9, 95)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(116, 17)
        Me.Label42.TabIndex = 26
        Me.Label42.Text = "Bewegung"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AlternativeArtikelNr.Location = New System.Drawing.Point(131, 118)
        Me.AlternativeArtikelNr.MaxLength = 15
        Me.AlternativeArtikelNr.Name = "AlternativeArtikelNr"
        Me.AlternativeArtikelNr.ReadOnly = True
        Me.AlternativeArtikelNr.Size = New System.Drawing.Size(128, 20)
        Me.AlternativeArtikelNr.EvrovanDataBoundProzentBox = False
        Me.AlternativeArtikelNr.EvrovanFormatEnabled = False
        Me.AlternativeArtikelNr.EvrovanFormatString = "#,##0.00"
        Me.AlternativeArtikelNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.AlternativeArtikelNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.AlternativeArtikelNr.EvrovanOnFocusTextSelected = False
        Me.AlternativeArtikelNr.EvrovanProzentAusgabeAktivieren = False
        Me.AlternativeArtikelNr.EvrovanProzentText = "0,00000"
        Me.AlternativeArtikelNr.EvrovanSetDefaultValue = True
        Me.AlternativeArtikelNr.EvrovanWinContextMenuEnabled = True
        Me.AlternativeArtikelNr.TabIndex = 640
        Me.Label41.Location = New System.Drawing.Point(9, 121)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(116, 17)
        Me.Label41.TabIndex = 24
        Me.Label41.Text = "Alternativnummer"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.HerstellerNr.Location = New System.Drawing.Point(131, 144)
        Me.HerstellerNr.MaxLength = 80
        Me.HerstellerNr.Name = "HerstellerNr"
        Me.HerstellerNr.ReadOnly = True
        Me.HerstellerNr.Size = New System.Drawing.Size(128, 20)
        Me.HerstellerNr.EvrovanDataBoundProzentBox = False
        Me.HerstellerNr.EvrovanFormatEnabled = False
        Me.HerstellerNr.EvrovanFormatString = "#,##0.00"
        Me.HerstellerNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.HerstellerNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.HerstellerNr.EvrovanOnFocusTextSelected = False
        Me.HerstellerNr.EvrovanProzentAusgabeAktivieren = False
        Me.HerstellerNr.EvrovanProzentText = "0,00000"
        Me.HerstellerNr.EvrovanSetDefaultValue = True
        Me.HerstellerNr.EvrovanWinContextMenuEnabled = True
        Me.HerstellerNr.TabIndex = 650
        Me.Label40.Location = New System.Drawing.Point(6, 147)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(119, 17)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "Herstellernummer"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.EuroArtikelNr.Location = New System.Drawing.Point(131, 170)
        Me.EuroArtikelNr.MaxLength = 13
        Me.EuroArtikelNr.Name = "EuroArtikelNr"
        Me.EuroArtikelNr.ReadOnly = True
        Me.EuroArtikelNr.Size = New System.Drawing.Size(128, 20)
        Me.EuroArtikelNr.EvrovanDataBoundProzentBox = False
        Me.EuroArtikelNr.EvrovanFormatEnabled = False
        Me.EuroArtikelNr.EvrovanFormatString = "#,##0.00"
        Me.EuroArtikelNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.EuroArtikelNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.EuroArtikelNr.EvrovanOnFocusTextSelected = False
        Me.EuroArtikelNr.EvrovanProzentAusgabeAktivieren = False
        Me.EuroArtikelNr.EvrovanProzentText = "0,00000"
        Me.EuroArtikelNr.EvrovanSetDefaultValue = True
        Me.EuroArtikelNr.EvrovanWinContextMenuEnabled = True
        Me.EuroArtikelNr.TabIndex = 660
        Me.Label39.Location = New System.Drawing.Point(31, 173)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(94, 17)
        Me.Label39.TabIndex = 20
        Me.Label39.Text = "Euronummer"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AnbindungsNr.Location = New System.Drawing.Point(131, 196)
        Me.AnbindungsNr.MaxLength = 12
        Me.AnbindungsNr.Name = "AnbindungsNr"
        Me.AnbindungsNr.ReadOnly = True
        Me.AnbindungsNr.Size = New System.Drawing.Size(128, 20)
        Me.AnbindungsNr.EvrovanDataBoundProzentBox = False
        Me.AnbindungsNr.EvrovanFormatEnabled = False
        Me.AnbindungsNr.EvrovanFormatString = "#,##0.00"
        Me.AnbindungsNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.AnbindungsNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.AnbindungsNr.EvrovanOnFocusTextSelected = False
        Me.AnbindungsNr.EvrovanProzentAusgabeAktivieren = False
        Me.AnbindungsNr.EvrovanProzentText = "0,00000"
        Me.AnbindungsNr.EvrovanSetDefaultValue = True
        Me.AnbindungsNr.EvrovanWinContextMenuEnabled = True
        Me.AnbindungsNr.TabIndex = 670
        Me.Label38.Location = New System.Drawing.Point(6, 199)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(119, 17)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "Anbindungsnummer"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.RevKürzel.Location = New System.Drawing.Point(131, 286)
        Me.RevKürzel.MaxLength = 4
        Me.RevKürzel.Name = "RevKürzel"
        Me.RevKürzel.ReadOnly = True
        Me.RevKürzel.Size = New System.Drawing.Size(128, 20)
        Me.RevKürzel.EvrovanDataBoundProzentBox = False
        Me.RevKürzel.EvrovanFormatEnabled = False
        Me.RevKürzel.EvrovanFormatString = "#,##0.00"
        Me.RevKürzel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.RevKürzel.EvrovanOnFocusCursorOnTextEnd = False
        Me.RevKürzel.EvrovanOnFocusTextSelected = False
        Me.RevKürzel.EvrovanProzentAusgabeAktivieren = False
        Me.RevKürzel.EvrovanProzentText = "0,00000"
        Me.RevKürzel.EvrovanSetDefaultValue = True
        Me.RevKürzel.EvrovanWinContextMenuEnabled = True
        Me.RevKürzel.TabIndex = 690
        Me.Label37.Location = New System.Drawing.Point(18, 289)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(107, 17)
        Me.Label37.TabIndex = 16
        Me.Label37.Text = "Referenz Kürzel"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.KatalogSeite.Location = New System.Drawing.Point(131, 312)
        Me.KatalogSeite.MaxLength = 6
        Me.KatalogSeite.Name = "KatalogSeite"
        Me.KatalogSeite.ReadOnly = True
        Me.KatalogSeite.Size = New System.Drawing.Size(128, 20)
        Me.KatalogSeite.EvrovanDataBoundProzentBox = False
        Me.KatalogSeite.EvrovanFormatEnabled = False
        Me.KatalogSeite.EvrovanFormatString = "#,##0.00"
        Me.KatalogSeite.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.KatalogSeite.EvrovanOnFocusCursorOnTextEnd = False
        Me.KatalogSeite.EvrovanOnFocusTextSelected = False
        Me.KatalogSeite.EvrovanProzentAusgabeAktivieren = False
        Me.KatalogSeite.EvrovanProzentText = "0,00000"
        Me.KatalogSeite.EvrovanSetDefaultValue = True
        Me.KatalogSeite.EvrovanWinContextMenuEnabled = True
        Me.KatalogSeite.TabIndex = 700
        Me.Label36.Location = New System.Drawing.Point(24, 315)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 17)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "Katalogseite"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label34.Location = New System.Drawing.Point(12, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(113, 17)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "Anlage"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.tabGrunddaten.Controls.Add(Me.GroupBox6)
        Me.tabGrunddaten.Controls.Add(Me.GroupBox5)
        Me.tabGrunddaten.Controls.Add(Me.GroupBox4)
        Me.tabGrunddaten.Location = New System.Drawing.Point(4, 40)
        Me.tabGrunddaten.Name = "tabGrunddaten"
        Me.tabGrunddaten.Size = New System.Drawing.Size(612, 632)
        Me.tabGrunddaten.TabIndex = 2
        Me.tabGrunddaten.Text = "Grunddaten"
        Me.tabGrunddaten.UseVisualStyleBackColor = True
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.EvrovanLabel9)
        Me.GroupBox6.Controls.Add(Me.chkNotiz_Anzeigen)
        Me.GroupBox6.Controls.Add(Me.ArtikelMemo)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 436)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(606, 193)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Notiz"
        Me.EvrovanLabel9.Location = New System.Drawing.Point(9, 16)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(241, 15)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 561
        Me.EvrovanLabel9.Text = "Notiz beim Aufruf des Artikels anzeigen"
        Me.EvrovanLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotiz_Anzeigen.AutoSize = True
        Me.chkNotiz_Anzeigen.Location = New System.Drawing.Point(256, 17)
        Me.chkNotiz_Anzeigen.Name = "chkNotiz_Anzeigen"
        Me.chkNotiz_Anzeigen.Size = New System.Drawing.Size(15, 14)
        Me.chkNotiz_Anzeigen.TabIndex = 562
        Me.chkNotiz_Anzeigen.UseVisualStyleBackColor = True
        Me.ArtikelMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ArtikelMemo.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Microsoft S" & _
            "ans Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ArtikelMemo.IsRTFText = False
        Me.ArtikelMemo.Location = New System.Drawing.Point(11, 34)
        Me.ArtikelMemo.Name = "ArtikelMemo"
        Me.ArtikelMemo.ReadOnly = True
        Me.ArtikelMemo.Size = New System.Drawing.Size(579, 153)
        Me.ArtikelMemo.TabIndex = 560
        Me.ArtikelMemo.TabStop = False
        Me.ArtikelMemo.Text = ""
        Me.ArtikelMemo.TextGeändert = True
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.LetztePreispflege)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Para35Anteil_Euro)
        Me.GroupBox5.Controls.Add(Me.Para35Anteil)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.LetzterEKMulti)
        Me.GroupBox5.Controls.Add(Me.LetzterWerks)
        Me.GroupBox5.Controls.Add(Me.LetzterNetto)
        Me.GroupBox5.Controls.Add(Me.LetzterBrutto)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 261)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(606, 169)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.LetztePreispflege.Location = New System.Drawing.Point(261, 35)
        Me.LetztePreispflege.Name = "LetztePreispflege"
        Me.LetztePreispflege.ReadOnly = True
        Me.LetztePreispflege.Size = New System.Drawing.Size(96, 20)
        Me.LetztePreispflege.EvrovanDatumEingabe = True
        Me.LetztePreispflege.EvrovanLeerstringZulassen = True
        Me.LetztePreispflege.EvrovanUhrzeitEingabe = True
        Me.LetztePreispflege.TabIndex = 510
        Me.Label10.Location = New System.Drawing.Point(344, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 19)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "%"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Para35Anteil_Euro.Location = New System.Drawing.Point(366, 8)
        Me.Para35Anteil_Euro.Name = "Para35Anteil_Euro"
        Me.Para35Anteil_Euro.ReadOnly = True
        Me.Para35Anteil_Euro.Size = New System.Drawing.Size(52, 20)
        Me.Para35Anteil_Euro.EvrovanDataBoundProzentBox = False
        Me.Para35Anteil_Euro.EvrovanFormatEnabled = True
        Me.Para35Anteil_Euro.EvrovanFormatString = "#,##0.00"
        Me.Para35Anteil_Euro.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Para35Anteil_Euro.EvrovanOnFocusCursorOnTextEnd = False
        Me.Para35Anteil_Euro.EvrovanOnFocusTextSelected = False
        Me.Para35Anteil_Euro.EvrovanProzentAusgabeAktivieren = False
        Me.Para35Anteil_Euro.EvrovanProzentText = "0,00000"
        Me.Para35Anteil_Euro.EvrovanSetDefaultValue = True
        Me.Para35Anteil_Euro.EvrovanWinContextMenuEnabled = True
        Me.Para35Anteil_Euro.TabIndex = 500
        Me.Para35Anteil_Euro.Text = "0,00"
        Me.Para35Anteil.Location = New System.Drawing.Point(261, 9)
        Me.Para35Anteil.Name = "Para35Anteil"
        Me.Para35Anteil.ReadOnly = True
        Me.Para35Anteil.Size = New System.Drawing.Size(76, 20)
        Me.Para35Anteil.EvrovanDataBoundProzentBox = False
        Me.Para35Anteil.EvrovanFormatEnabled = True
        Me.Para35Anteil.EvrovanFormatString = "#,##0.0000"
        Me.Para35Anteil.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Para35Anteil.EvrovanOnFocusCursorOnTextEnd = False
        Me.Para35Anteil.EvrovanOnFocusTextSelected = False
        Me.Para35Anteil.EvrovanProzentAusgabeAktivieren = True
        Me.Para35Anteil.EvrovanProzentText = "0,00000"
        Me.Para35Anteil.EvrovanSetDefaultValue = True
        Me.Para35Anteil.EvrovanWinContextMenuEnabled = True
        Me.Para35Anteil.TabIndex = 490
        Me.Para35Anteil.Text = "0,0000"
        Me.Label59.Location = New System.Drawing.Point(116, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(139, 13)
        Me.Label59.TabIndex = 18
        Me.Label59.Text = "Anteil §35"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LetzterEKMulti.Location = New System.Drawing.Point(261, 139)
        Me.LetzterEKMulti.Name = "LetzterEKMulti"
        Me.LetzterEKMulti.ReadOnly = True
        Me.LetzterEKMulti.Size = New System.Drawing.Size(96, 20)
        Me.LetzterEKMulti.EvrovanDataBoundProzentBox = False
        Me.LetzterEKMulti.EvrovanFormatEnabled = False
        Me.LetzterEKMulti.EvrovanFormatString = "#,##0.00"
        Me.LetzterEKMulti.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LetzterEKMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetzterEKMulti.EvrovanOnFocusTextSelected = False
        Me.LetzterEKMulti.EvrovanProzentAusgabeAktivieren = False
        Me.LetzterEKMulti.EvrovanProzentText = "0,00000"
        Me.LetzterEKMulti.EvrovanSetDefaultValue = True
        Me.LetzterEKMulti.EvrovanWinContextMenuEnabled = True
        Me.LetzterEKMulti.TabIndex = 550
        Me.LetzterEKMulti.Text = "0"
        Me.LetzterWerks.Location = New System.Drawing.Point(261, 113)
        Me.LetzterWerks.Name = "LetzterWerks"
        Me.LetzterWerks.ReadOnly = True
        Me.LetzterWerks.Size = New System.Drawing.Size(96, 20)
        Me.LetzterWerks.EvrovanDataBoundProzentBox = False
        Me.LetzterWerks.EvrovanFormatEnabled = True
        Me.LetzterWerks.EvrovanFormatString = "#,##0.00"
        Me.LetzterWerks.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LetzterWerks.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetzterWerks.EvrovanOnFocusTextSelected = False
        Me.LetzterWerks.EvrovanProzentAusgabeAktivieren = False
        Me.LetzterWerks.EvrovanProzentText = "0,00000"
        Me.LetzterWerks.EvrovanSetDefaultValue = True
        Me.LetzterWerks.EvrovanWinContextMenuEnabled = True
        Me.LetzterWerks.TabIndex = 540
        Me.LetzterWerks.Text = "0,00"
        Me.LetzterNetto.Location = New System.Drawing.Point(261, 87)
        Me.LetzterNetto.Name = "LetzterNetto"
        Me.LetzterNetto.ReadOnly = True
        Me.LetzterNetto.Size = New System.Drawing.Size(96, 20)
        Me.LetzterNetto.EvrovanDataBoundProzentBox = False
        Me.LetzterNetto.EvrovanFormatEnabled = True
        Me.LetzterNetto.EvrovanFormatString = "#,##0.00"
        Me.LetzterNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LetzterNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetzterNetto.EvrovanOnFocusTextSelected = False
        Me.LetzterNetto.EvrovanProzentAusgabeAktivieren = False
        Me.LetzterNetto.EvrovanProzentText = "0,00000"
        Me.LetzterNetto.EvrovanSetDefaultValue = True
        Me.LetzterNetto.EvrovanWinContextMenuEnabled = True
        Me.LetzterNetto.TabIndex = 530
        Me.LetzterNetto.Text = "0,00"
        Me.LetzterBrutto.Location = New System.Drawing.Point(261, 61)
        Me.LetzterBrutto.Name = "LetzterBrutto"
        Me.LetzterBrutto.ReadOnly = True
        Me.LetzterBrutto.Size = New System.Drawing.Size(96, 20)
        Me.LetzterBrutto.EvrovanDataBoundProzentBox = False
        Me.LetzterBrutto.EvrovanFormatEnabled = True
        Me.LetzterBrutto.EvrovanFormatString = "#,##0.00"
        Me.LetzterBrutto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.LetzterBrutto.EvrovanOnFocusCursorOnTextEnd = False
        Me.LetzterBrutto.EvrovanOnFocusTextSelected = False
        Me.LetzterBrutto.EvrovanProzentAusgabeAktivieren = False
        Me.LetzterBrutto.EvrovanProzentText = "0,00000"
        Me.LetzterBrutto.EvrovanSetDefaultValue = True
        Me.LetzterBrutto.EvrovanWinContextMenuEnabled = True
        Me.LetzterBrutto.TabIndex = 520
        Me.LetzterBrutto.Text = "0,00"
        Me.Label32.Location = New System.Drawing.Point(144, 68)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(111, 13)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Bruttopreis alt"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label31.Location = New System.Drawing.Point(146, 94)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(109, 13)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "Nettopreis alt"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label30.Location = New System.Drawing.Point(141, 120)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(114, 13)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Werkspreis alt"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Location = New System.Drawing.Point(159, 146)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "EkMulti alt"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(156, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(99, 13)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Preise vom"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.PreisPer)
        Me.GroupBox4.Controls.Add(Me.UnterWarenGruppe)
        Me.GroupBox4.Controls.Add(Me.HauptWarenGruppe)
        Me.GroupBox4.Controls.Add(Me.Mengeneinheit)
        Me.GroupBox4.Controls.Add(Me.Kennung)
        Me.GroupBox4.Controls.Add(Me.Mwst)
        Me.GroupBox4.Controls.Add(Me.Bestellen_BeiHkz)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.bezUnterWarenText)
        Me.GroupBox4.Controls.Add(Me.bezHauptWarenText)
        Me.GroupBox4.Controls.Add(Me.EigeneLohnminuten)
        Me.GroupBox4.Controls.Add(Me.LohnMinuten)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(606, 252)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.PreisPer.FormattingEnabled = True
        Me.PreisPer.Location = New System.Drawing.Point(261, 119)
        Me.PreisPer.Name = "PreisPer"
        Me.PreisPer.Size = New System.Drawing.Size(96, 21)
        Me.PreisPer.TabIndex = 440
        Me.UnterWarenGruppe.FormattingEnabled = True
        Me.UnterWarenGruppe.Location = New System.Drawing.Point(261, 42)
        Me.UnterWarenGruppe.Name = "UnterWarenGruppe"
        Me.UnterWarenGruppe.Size = New System.Drawing.Size(96, 21)
        Me.UnterWarenGruppe.TabIndex = 410
        Me.HauptWarenGruppe.FormattingEnabled = True
        Me.HauptWarenGruppe.Location = New System.Drawing.Point(261, 19)
        Me.HauptWarenGruppe.Name = "HauptWarenGruppe"
        Me.HauptWarenGruppe.Size = New System.Drawing.Size(96, 21)
        Me.HauptWarenGruppe.TabIndex = 400
        Me.Mengeneinheit.FormattingEnabled = True
        Me.Mengeneinheit.Location = New System.Drawing.Point(261, 145)
        Me.Mengeneinheit.Name = "Mengeneinheit"
        Me.Mengeneinheit.Size = New System.Drawing.Size(96, 21)
        Me.Mengeneinheit.TabIndex = 450
        Me.Kennung.FormattingEnabled = True
        Me.Kennung.Location = New System.Drawing.Point(261, 171)
        Me.Kennung.Name = "Kennung"
        Me.Kennung.Size = New System.Drawing.Size(96, 21)
        Me.Kennung.TabIndex = 460
        Me.Mwst.AccessibleDescription = ""
        Me.Mwst.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Mwst.ArrowColor = System.Drawing.Color.Black
        Me.Mwst.BindedControl = Nothing
        Me.Mwst.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Flat
        Me.Mwst.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
    End Sub

End Class
