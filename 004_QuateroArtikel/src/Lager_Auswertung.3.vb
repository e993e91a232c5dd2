' Exports stock-evaluation data to Excel and handles a few related controls on the form. The Excel
' button takes one of two paths: for list type 4 it builds a fresh Lager_Listen query from the
' filter controls and exports its goods-receipt table; otherwise it exports the DataTable already
' bound to the print grid. Both paths register column formats on an ExcelCon, create the workbook,
' hide the grid's invisible columns, export and show. Other handlers reset the sold counter for a
' range of warehouses after a confirmation, and show or hide the bin range filters depending on a
' radio button or tab. Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text

Imports Quatero.Controls
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

Partial Public Class Lager_Auswertung
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Sub WareneingangExportieren()
        Dim lagerbewegung As New Lager_Listen()
        ' eingrenz starts empty and is passed to EingrenzungBasteln and later to
        ' GetDruckDt_Wareneingang, so the receipt query receives whatever value it holds at that
        ' point.
        Dim eingrenz As String = ""

        lagerbewegung.WhereEingrenzung = EingrenzungBasteln(eingrenz, False, False, False)
        lagerbewegung.Parameter = EingrenzParameter

        lagerbewegung.EkArt = grpEkWahl.GetSelectedValue()

        ' With the checkbox off, the cutoff is the same 01.01.1990 that NZ falls back to. CDate
        ' parses that literal with the current culture, which gives 1 January under a German
        ' locale.
        If chkBestandZuDatum.Checked Then
            lagerbewegung.BestandzuDatum = UtilDate.NZ(tbx_Buchungsdatum.Text, CDate("01.01.1990"))
        Else
            lagerbewegung.BestandzuDatum = CDate("01.01.1990")
        End If

        lagerbewegung.NurLagerArtikel = True
        lagerbewegung.ListenArt = grpListenArt.GetSelectedValue()

        '--- Sortierung
        Dim iReihenfolge As Lager_Listen.DruckSortierung = CType(SortierenNach.SelectedValue, Lager_Listen.DruckSortierung)
        ' When UtilInt.NumLeer reports the selected sort value as empty, BestellNr is used
        ' instead.
        If UtilInt.NumLeer(iReihenfolge) Then
            iReihenfolge = Lager_Listen.DruckSortierung.BestellNr
        End If
        lagerbewegung.Sortierung = iReihenfolge
        lagerbewegung.Absteigend = Reihe_Absteigend.Checked

        ' put data in Excel
        Dim xls As New Quatero.Basis.ExcelCon
        ' Formats are matched to source columns by field name. "#,##0.00" shows two decimals with
        ' a thousands separator, so 1234.5 appears as 1,234.50.
        Dim exFeldFormatColl As Basis.ExcelConFeldFormatCollection = New Basis.ExcelConFeldFormatCollection

        If xls.CheckExcel() Then
            Dim exFeldFormat As Basis.ExcelConFeldFormat

            ' Field names must match the receipt table's columns exactly. They differ from the
            ' grid path, for example Lagerfach_Nr here versus [Lagerfach Nr] there.
            exFeldFormat = New Basis.ExcelConFeldFormat("[Lager.Bezeichnung]", "")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("HKZ")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Bestellnr")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("EK_Preis", "#,##0.00", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("LagerBestand", "", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Text1")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Text2")
            exFeldFormatColl.Add(exFeldFormat)


            exFeldFormat = New Basis.ExcelConFeldFormat("Text3")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Lagerfach_Nr")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("ArtikelNummer")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Matchcode")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Eingangsdatum", "", UtilDatentyp.TypDate)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Zugang", "#,##0.00", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Abgang", "#,##0.00", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("GesamtZugang", "#,##0.00", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("GesamtAbgang", "#,##0.00", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Kommission")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Gruppierung")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("GruppierungsBezeichnung")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Retoure")
            exFeldFormatColl.Add(exFeldFormat)

            exFeldFormat = New Basis.ExcelConFeldFormat("Retoure_Kosten", "#,##0.00", UtilDatentyp.TypDecimal)
            exFeldFormatColl.Add(exFeldFormat)

            ' Formats are attached before NewWorkbook, and invisible columns are set before
            ' Export. btnExcel_Click uses the same order.
            xls.FeldFormatColl = exFeldFormatColl
            xls.NewWorkbook()


            'dataTable das die Grids ausgeben sollen
            xls.InvisibleColsColl = grdDruckDaten.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)


            ' The sort is passed again alongside lagerbewegung.Sortierung. The third argument is
            ' True only when Reihenfolge's selected value equals 2.
            Dim dtbl = lagerbewegung.GetDruckDt_Wareneingang(eingrenz, iReihenfolge, Reihenfolge.GetSelectedValue() = 2, chkOhneDetails.Checked, chkZusammenfassenNachKommission.Checked)

            xls.Export(dtbl)

            xls.Show()

        End If
        ' Restores the default cursor whether or not CheckExcel succeeded.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' List type 4 queries its own data rather than reading the grid, so it runs even when the
        ' grid has no DataSource.
        If grpListenArt.GetSelectedValue = 4 Then
            WareneingangExportieren()
        Else

            ' The other list types export exactly what the grid is bound to. With nothing bound,
            ' the handler returns before changing the cursor.
            If grdDruckDaten.DataSource Is Nothing Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' put data in Excel
            Dim xls As New Quatero.Basis.ExcelCon
            Dim exFeldFormatColl As Basis.ExcelConFeldFormatCollection = New Basis.ExcelConFeldFormatCollection

            If xls.CheckExcel() Then
                Dim exFeldFormat As Basis.ExcelConFeldFormat

                exFeldFormat = New Basis.ExcelConFeldFormat("LagerNummer")
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("HKZ")
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("Bestellnr")
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("EK", "#,##0.00", UtilDatentyp.TypDecimal)
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("LagerBestand", "", UtilDatentyp.TypDecimal)
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("VK", "#,##0.00", UtilDatentyp.TypDecimal)
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("Text1")
                exFeldFormatColl.Add(exFeldFormat)


                exFeldFormat = New Basis.ExcelConFeldFormat("Text2")
                exFeldFormatColl.Add(exFeldFormat)


                exFeldFormat = New Basis.ExcelConFeldFormat("Text3")
                exFeldFormatColl.Add(exFeldFormat)


                exFeldFormat = New Basis.ExcelConFeldFormat("[Lagerfach Nr]")
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("ArtikelNummer")
                exFeldFormatColl.Add(exFeldFormat)

                exFeldFormat = New Basis.ExcelConFeldFormat("Matchcode")
                exFeldFormatColl.Add(exFeldFormat)

                xls.FeldFormatColl = exFeldFormatColl
                xls.NewWorkbook()


                'dataTable das die Grids ausgeben sollen
                xls.InvisibleColsColl = grdDruckDaten.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)


                ' DirectCast requires the grid's DataSource to be a DataTable; any other bound
                ' type throws InvalidCastException.
                xls.Export(DirectCast(grdDruckDaten.DataSource, DataTable))

                xls.Show()

            End If

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub EvrovanButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvrovanButton4.Click
        ' No is the default button, and only EvrovanYes continues to the update.
        If EvrovanMsgBox.Show("Den Verkauftzähler bei allen Lagerartikeln auf 0 setzen", EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.ButtonYesNo, "Auf Null setzen", "Nicht setzen", "Zähler zurücksetzen") = EvrovanMsgBoxResult.EvrovanYes Then
            Dim vonLager As Long
            Dim bisLager As Long
            ' Both combobox values must parse as Long, or nothing is updated and no message is
            ' shown. The range is inclusive: from 3 to 5 resets warehouses 3, 4 and 5. If from is
            ' greater than to, no rows match.
            If Long.TryParse(CStr(cbx_VonLager.SelectedValue), vonLager) AndAlso Long.TryParse(CStr(cbx_BisLager.SelectedValue), bisLager) Then
                SqlConnector.RunSql("UPDATE LagerKopf Set Verkauft=0 WHERE Lagernummer>=" & vonLager & " AND Lagernummer<=" & bisLager)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the "without details" option reapplies the template through VorlageSetzen.
    ''' </summary>
    Private Sub chkOhneDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOhneDetails.CheckedChanged
        VorlageSetzen()
    End Sub

    ''' <summary>
    ''' Hiding the bin comboboxes also clears their text, so no old bin values stay in hidden boxes.
    ''' </summary>
    Private Sub LagerFachAnzeigen(Anzeigen As Boolean)
        cbx_VonLagerFach.Visible = Anzeigen
        cbx_BisLagerFach.Visible = Anzeigen
        If Anzeigen = False Then
            cbx_VonLagerFach.Text = ""
            cbx_BisLagerFach.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Checking radio button 10 shows the bin filters.
    ''' </summary>
    Private Sub EvrovanRadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvrovanRadioButton10.CheckedChanged
        LagerFachAnzeigen(Me.EvrovanRadioButton10.Checked)
    End Sub

    ''' <summary>
    ''' Inverted logic: checking radio button 11 hides the bin filters. Both handlers fire on each
    ''' toggle, and their results agree.
    ''' </summary>
    Private Sub EvrovanRadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvrovanRadioButton11.CheckedChanged
        LagerFachAnzeigen(Not Me.EvrovanRadioButton11.Checked)

    End Sub

    Private Sub Tabs_Click(sender As Object, e As EventArgs) Handles Tabs.Click
        ' Case-insensitive because of Option Compare Text. Checking radio button 10 runs its
        ' CheckedChanged handler, which shows the bin filters whenever the list tab is clicked.
        If Tabs.SelectedTab.Name = "tabListen" Then
            EvrovanRadioButton10.Checked = True
            EvrovanRadioButton11.Checked = False
        End If
    End Sub
End Class
