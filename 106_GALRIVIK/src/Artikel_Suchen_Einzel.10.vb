' Handles the article grid and the detail pane of the single-article search form. Grid handlers
' set per-cell tooltips for the report code, stock and binding columns, sort the stock and Bdnr
' columns by their own rules, and order the selected article on a double click when the setting
' allows it. Four toolbar buttons switch the detail pane: each click recolours the buttons,
' empties FlowPanel_Detaill and refills it for m_CurShownArtikel. That field is the shared state:
' the detail views, the extra-images window and the offer and request handlers all act on whatever
' article it holds at the time.
Imports BaseClasses
Imports System.Threading.Thread
Imports GALRIVIK.ObjectHandler
Imports System.Web.Services.Protocols
Imports GALRIVIK.Enumerations

Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform

#Region "Extension Methods für Menüaufruf"

#Region "Functions_Artikelansicht_COMMAND"

    Private Sub grdArtikel_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellMouseEnter

        ' RowIndex is -1 for the header row, so header cells never get a tooltip.
        If e.RowIndex >= 0 Then

            If e.ColumnIndex = grdArtikel.Columns("Meldenr").Index Then
                Try
                    If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        Try
                            ' The DB cell names the source database. The first match wins, in the
                            ' order KNV, KOE, Umbreit, Bratavan. A report code that is not numeric or
                            ' not in that supplier's table throws, and the exception is swallowed,
                            ' so the tooltip state stays as it was.
                            If grdArtikel.Rows(e.RowIndex).Cells("DB").Value.contains(SuchArt.DB_KNV) Then
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = Meldenummern.KNV.Item(CInt(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
                                grdArtikel.ShowCellToolTips = True
                            ElseIf grdArtikel.Rows(e.RowIndex).Cells("DB").Value.contains(SuchArt.DB_KOE) Then
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = Meldenummern.KOE.Item(CInt(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
                                grdArtikel.ShowCellToolTips = True
                            ElseIf grdArtikel.Rows(e.RowIndex).Cells("DB").Value.contains(SuchArt.DB_UMBREIT) Then
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = Meldenummern.Umbreit.Item(CInt(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
                                grdArtikel.ShowCellToolTips = True
                            ElseIf grdArtikel.Rows(e.RowIndex).Cells("DB").Value.contains(SuchArt.DB_Bratavan) Then
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = Meldenummern.Bratavan.Item(CInt(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
                                grdArtikel.ShowCellToolTips = True
                            Else
                                ' ShowCellToolTips is a property of the whole grid, so a row with
                                ' no known DB switches tooltips off for every cell until another
                                ' hover turns them back on.
                                grdArtikel.ShowCellToolTips = False
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Catch ex As Exception
                End Try
            ElseIf e.ColumnIndex = grdArtikel.Columns("LagerBestand").Index Then
                ' The stock cell holds slash-separated parts: stock, ordered, pickup shelf and
                ' planned, with "-" meaning not available.
                Dim strToolTip As String = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

                If strToolTip <> "" Then
                    ' Example: "5/2/1/0" gives the lines Lagerbestand: 5, Bestellt: 2, Abholfach:
                    ' 1 and Verplant: 0. "-/-/-" gives three n.v. lines.
                    Dim strSplit() As String = Split(strToolTip, "/")

                    Dim strTooltiptext As String = ""
                    ' A value with too few parts throws an index error here, which is swallowed,
                    ' and the lines already built are kept. "7" alone yields just "Lagerbestand:
                    ' 7".
                    Try
                        If strSplit(0) <> "-" Then
                            strTooltiptext &= "Lagerbestand: " & strSplit(0) & vbCrLf
                        Else
                            strTooltiptext &= "Lagerbestand: n.v." & vbCrLf
                        End If

                        If strSplit(1) <> "-" Then
                            strTooltiptext &= "Bestellt: " & strSplit(1) & vbCrLf
                        Else
                            strTooltiptext &= "Bestellt: n.v." & vbCrLf
                        End If

                        If strSplit(2) <> "-" Then
                            strTooltiptext &= "Abholfach: " & strSplit(2) & vbCrLf
                            ' Verplant is shown only when the pickup part is not "-". The fourth
                            ' part is read without a check, so if it is missing the Abholfach line
                            ' stays and Verplant is dropped.
                            strTooltiptext &= "Verplant: " & strSplit(3) & vbCrLf
                        Else
                            strTooltiptext &= "Abholfach: n.v." & vbCrLf
                        End If

                    Catch ex As Exception
                    End Try

                    If strTooltiptext <> "" Then
                        grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = strTooltiptext
                        grdArtikel.ShowCellToolTips = True
                    Else
                        grdArtikel.ShowCellToolTips = False
                    End If
                Else
                    grdArtikel.ShowCellToolTips = False
                End If
            ElseIf e.ColumnIndex = grdArtikel.Columns("Einband").Index Then

                Try
                    If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        Try
                            ' The binding code is a key into Produktformen. An unknown key throws,
                            ' and the Catch turns grid tooltips off.
                            grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = Produktformen.Item(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            grdArtikel.ShowCellToolTips = True
                        Catch ex As Exception
                            grdArtikel.ShowCellToolTips = False
                        End Try
                    End If
                Catch ex As Exception
                End Try

            End If
        End If
    End Sub

    Private Sub cmd_weitereBilder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_weitereBilder.Click
        ' The third argument is True only when the article's source string contains the VLB
        ' marker. Show opens the window non-modally, so it stays open next to the form.
        Dim frm As New CoverOverview(m_CurShownArtikel.WeitereBilder, "Weitere Bilder", m_CurShownArtikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
        objUtil.setlocation(frm, MainForm)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The grid sorts itself on a header click; the current article stays in view afterwards.
    ''' </summary>
    Private Sub grdArtikel_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdArtikel.ColumnHeaderMouseClick
        ' Scrolls so the current row becomes the first visible row.
        If grdArtikel.CurrentRow IsNot Nothing Then grdArtikel.FirstDisplayedScrollingRowIndex = grdArtikel.CurrentRow.Index
    End Sub

    Private Sub grdArtikel_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles grdArtikel.SortCompare
        Try
            If e.Column.Name = "LagerBestand" Then
                ' Only the stock part before the first "/" counts. It is parsed, padded to four
                ' digits and compared as text. Example: 5 becomes "0005" and 12 becomes "0012", so
                ' 5 sorts first. A lone "-" becomes -9999, formatted "-9999", and because '-'
                ' sorts before '0' it comes before all zero-padded positive values when ascending.
                e.SortResult = String.CompareOrdinal(Format(CInt(e.CellValue1.ToString.Split("/")(0).Replace("-", "-9999")), "0000"), Format(CInt(e.CellValue2.ToString.Split("/")(0).Replace("-", "-9999")), "0000"))
                If e.SortResult = 0 AndAlso e.Column.Name <> "LfdIntern" Then
                    ' Rows with equal stock fall back to the internal running number in LfdIntern,
                    ' padded to five digits, so equal stocks keep a fixed order.
                    e.SortResult = String.CompareOrdinal(Format(CInt(grdArtikel.Rows(e.RowIndex1).Cells("LfdIntern").Value.ToString), "00000"), Format(CInt(grdArtikel.Rows(e.RowIndex2).Cells("LfdIntern").Value.ToString), "00000"))
                End If
                e.Handled = True
            ElseIf e.Column.Name = "Bdnr" Then
                ' Bdnr is compared as whole numbers rather than as text, so 9 sorts before 10.
                e.SortResult = If(CInt(e.CellValue1) < CInt(e.CellValue2), -1, 1)
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub cmd_weitereBilder_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_weitereBilder.VisibleChanged
        ' Keeps the label's visibility in step with the button, whoever changes it.
        lbl_WeitereBilder.Visible = DirectCast(sender, Button).Visible
    End Sub

    Private Sub cmd_Switch_Zusatzinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Switch_Zusatzinfo.Click
        ' All four switch handlers pass sender as the active button, and setDatenansicht picks the
        ' view from that button's Name.
        setDatenansicht(m_CurShownArtikel, sender)
    End Sub

    Private Sub cmd_Switch_Bundleinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Switch_BundleInfo.Click
        setDatenansicht(m_CurShownArtikel, sender)
    End Sub

    Private Sub cmd_Switch_Verlagsdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Switch_Verlagsdaten.Click
        setDatenansicht(m_CurShownArtikel, sender)
    End Sub

    Private Sub cmd_Switch_Artikeldaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Switch_Artikeldaten.Click
        setDatenansicht(m_CurShownArtikel, sender)
    End Sub

    ''' <summary>
    ''' Called only from the four switch handlers. It highlights the chosen button, then empties the
    ''' panel before filling it, so views never pile up.
    ''' </summary>
    Private Sub setDatenansicht(ByRef artikel As clsBaseArtikel, ByVal activeButton As ToolStripButton)

        activateDetailButton(activeButton)
        FlowPanel_Detaill.Controls.Clear()
        Select Case activeButton.Name
            Case cmd_Switch_Artikeldaten.Name
                showArtikel(artikel, Grunddaten.Allgemein.RabattImmerAnzeigen, True, True)
            Case cmd_Switch_Verlagsdaten.Name
                Try
                    ' The VLB publisher data is fetched first, then displayed. A failure in either
                    ' step is caught and shown as an error in the main form's info bar, and the
                    ' pane stays empty.
                    getPublisherDataVLB(artikel)
                    showPublisherData(artikel, False)
                Catch ex As Exception
                    MainForm.SetInfoLeiste.Invoke("Beim laden der Verlagsdaten ist ein Fehler aufgetreten. Bitte informieren Sie den dordeRel Support", HinweisTyp.Bad)
                End Try
            Case cmd_Switch_Zusatzinfo.Name
                ArtikelDetailsEintragenZusatzInfo(artikel)
            Case cmd_Switch_BundleInfo.Name
                InsertBundleData(artikel)
        End Select
    End Sub

    Private Sub activateDetailButton(ByVal activeButton As ToolStripButton)
        ' Every switch button is reset to the base colour first, so exactly one button, the active
        ' one, carries the darker highlight.
        cmd_Switch_Artikeldaten.BackColor = Color.FromArgb(237, 240, 224)
        cmd_Switch_Verlagsdaten.BackColor = Color.FromArgb(237, 240, 224)
        cmd_Switch_Zusatzinfo.BackColor = Color.FromArgb(237, 240, 224)
        cmd_Switch_BundleInfo.BackColor = Color.FromArgb(237, 240, 224)
        activeButton.BackColor = Color.FromArgb(218, 230, 208)
    End Sub

    ''' <summary>
    ''' FlowPanel_Detaill places controls in the order they are added, so this call order sets the
    ''' top-to-bottom order of the sections.
    ''' </summary>
    Private Sub ArtikelDetailsEintragenZusatzInfo(ByRef aArtikel As clsBaseArtikel)
        insertHinweise(aArtikel)
        insertWWSInfo(aArtikel)
        insertRabattTree(aArtikel, True)
        insertRabattFeld(aArtikel)
        insertZusatzInfo(aArtikel)
        insertZusatztext(aArtikel)
        insertLesermeinung(aArtikel)
    End Sub

    ''' <summary>
    ''' Only bundle articles add anything. For any other article the bundle view stays empty after
    ''' the panel is cleared.
    ''' </summary>
    Private Sub InsertBundleData(ByRef aArtikel As clsBaseArtikel)
        If aArtikel.isBundleArtikel Then
            For i As Integer = 0 To aArtikel.ContainedBundleArtikel.Count - 1
                ' Null entries are skipped, but the numbering still uses i. A null second entry
                ' means the next heading reads "Bundle Artikel 3".
                If Not aArtikel.ContainedBundleArtikel.Item(i) Is Nothing Then
                    With aArtikel.ContainedBundleArtikel.Item(i)
                        ' The heading is 30 pixels narrower than the panel and spans the row, so
                        ' each bundle item's fields start below it.
                        FlowPanel_Detaill.Controls.Add(getDetaillLable("Bundle Artikel " & (i + 1).ToString, _
                                                                          FlowPanel_Detaill.Width - 30, _
                                                                          ContentAlignment.MiddleCenter, _
                                                                          DetailColor.Hervorgehoben, _
                                                                          False))
                        ' Each field is added as a label and read-only text box pair, and only
                        ' when it has a value, so empty fields leave no blank rows.
                        If .ID <> "" Then
                            FlowPanel_Detaill.Controls.Add(getDetaillLable("ID", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.ID, False, "", False, FontStyle.Regular, True, False, False))
                        End If
                        If .Artikelnummer <> "" Then
                            FlowPanel_Detaill.Controls.Add(getDetaillLable("Artikelnummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Artikelnummer, False, "", False, FontStyle.Regular, True, False, False))
                        End If
                        If .Titel <> "" Then
                            FlowPanel_Detaill.Controls.Add(getDetaillLable("Titel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Titel, False, "", False, FontStyle.Regular, True, False, False))
                        End If
                        If .Anzahl <> "" Then
                            FlowPanel_Detaill.Controls.Add(getDetaillLable("Anzahl", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Anzahl, False, "", False, FontStyle.Regular, True, False, False))
                        End If
                        If .Zolltarifnummer <> "" Then
                            FlowPanel_Detaill.Controls.Add(getDetaillLable("Zolltarifnr.", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Zolltarifnummer, False, "", False, FontStyle.Regular, True, False, False))
                        End If
                        If Not .Preise Is Nothing Then
                            For j As Integer = 0 To .Preise.Count - 1
                                If Not .Preise.Item(j) Is Nothing Then
                                    ' The "Preis" label is added before the tax type is checked. A
                                    ' tax type not matched below leaves a label with no value next
                                    ' to it.
                                    FlowPanel_Detaill.Controls.Add(getDetaillLable("Preis", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                                    Select Case .Preise.Item(j).MWSTArt
                                        Case TypMWSTArt.Halb
                                            ' Example: VKBrutto 12,99 with WKZ EUR and half rate
                                            ' shows "12,99 EUR - 7%".
                                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Preise.Item(j).VKBrutto & " " & .Preise.Item(j).WKZ & " - 7%", False, "", False, FontStyle.Regular, True, False, False))
                                        Case TypMWSTArt.Ohne
                                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Preise.Item(j).VKBrutto & " " & .Preise.Item(j).WKZ & " - 0%", False, "", False, FontStyle.Regular, True, False, False))
                                        Case TypMWSTArt.Voll
                                            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(.Preise.Item(j).VKBrutto & " " & .Preise.Item(j).WKZ & " - 19%", False, "", False, FontStyle.Regular, True, False, False))
                                    End Select
                                End If
                            Next 'j
                        End If
                    End With
                End If
            Next 'i
        End If
    End Sub

    Private Sub Artikel_Suchen_Einzel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The column-order flag is switched on only once the form has loaded.
        fireColumnOrderEvent = True
    End Sub

    ''' <summary>
    ''' These offer and request handlers have no Handles clause, so they run only when attached with
    ''' AddHandler. Each acts on the article shown when the click happens.
    ''' </summary>
    Private Sub addAngebot(ByVal sender As System.Object, ByVal e As System.EventArgs)
        objUtil.addAngebot(m_CurShownArtikel)
    End Sub

    Private Sub alterAngebot(ByVal sender As System.Object, ByVal e As System.EventArgs)
        objUtil.alterAngebot(m_CurShownArtikel)
    End Sub

    Private Sub alterGesuch(ByVal sender As System.Object, ByVal e As System.EventArgs)
        objUtil.alterGesuch(m_CurShownArtikel)
    End Sub

    Private Sub DeleteAngebot(ByVal sender As System.Object, ByVal e As System.EventArgs)
        objUtil.deleteAngebot(m_CurShownArtikel)
    End Sub

    Private Sub DeleteGesuch(ByVal sender As System.Object, ByVal e As System.EventArgs)
        objUtil.deleteGesuch(m_CurShownArtikel)
    End Sub

    Private Sub grdArtikel_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDoubleClick
        ' A double click orders only when this setting is on. BestellenF7 runs in the mode that
        ' asks for confirmation first, and the export object is created anew on each double click.
        If Grunddaten.SettingsOrder.BestellenDurchDoppelklick Then
            Dim export As New clsExport
            export.BestellenF7(Bestellmodus.MitFrage, True)
            export = Nothing
        End If
    End Sub

#End Region

#End Region

End Class
