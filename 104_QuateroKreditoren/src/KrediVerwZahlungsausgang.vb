' A Windows form for paying supplier invoices: it loads open payables through KrediConnect into a
' grid, lets the user pick rows and amounts, and then writes a DTAUS or SEPA file, prints
' transfers or books the payments directly. ShowData binds a fresh SqlConnectResult table to the
' grid through the BindingSource bs, and SaveData writes grid edits back through that same result.
' Every pop-up action saves first, then checks that something is selected and asks about
' payment-blocked rows, and only then builds transfer data, books and reloads. The chosen bank
' account is kept in m_Bankkonto, restored from the registry when the form is built and written
' back when it closes.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.FiBu

Public Class KrediVerwZahlungsausgang
    ''' <summary>
    ''' Filter passed to every reload; ShowData overwrites its ZahlDatum with the date in
    ''' txtZahlDatum before each query.
    ''' </summary>
    Private m_kFilter As KrediFilter
    Private m_Bankkonto As Bankkonto
    ''' <summary>
    ''' Result of the latest load, holding the DataTable the grid is bound to; SaveData assigns the
    ''' edited table back and saves through it, and ZahlungGesperrt reads its rows.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    ''' <summary>
    ''' Reload flag handed to the first ShowData call from the Load handler; later reloads pass
    ''' their own value.
    ''' </summary>
    Private nNeuLaden As Boolean
    ''' <summary>
    ''' Kreditor window opened from this form; it is reused while visible so that changing the grid
    ''' selection updates it instead of opening more windows.
    ''' </summary>
    Private _CurrentAnzeigeKrediForm As KrediVerw
    ''' <summary>
    ''' Both rights are read once in LoadFormular; they enable the menu entries and are checked
    ''' again in the click handlers.
    ''' </summary>
    Private _Zugriffsrecht_ZahlungGesperrt_Setzen As Boolean
    Private _Zugriffsrecht_ZahlungGesperrt_Entfernen As Boolean

    ''' <summary>
    ''' NeuLaden only affects the first load in the Load handler, because LoadFormular runs here
    ''' before the form is shown and the data is loaded later.
    ''' </summary>
    Public Sub New(kFilter As KrediFilter, Optional NeuLaden As Boolean = True)
        nNeuLaden = True
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_kFilter = kFilter
        LoadFormular()
        nNeuLaden = NeuLaden
    End Sub

#Region "Formular Events"

    ''' <summary>
    ''' Data is loaded on Load, after the constructor has set the filter, the bank account and the
    ''' date field.
    ''' </summary>
    Private Sub KrediVerwZahlungsausgang_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ShowData(nNeuLaden)
    End Sub

    ''' <summary>
    ''' Grid options and footer formats are applied again once the form is visible, after the grid
    ''' has its columns.
    ''' </summary>
    Private Sub KrediVerwZahlungsausgang_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        grdAuswahl.LoadOptions()
        LoadFooter()
    End Sub


    Private Sub KrediVerwZahlungsausgang_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    ''' <summary>
    ''' Saves the chosen bank account so that LoadFormular can select it again next time; if no
    ''' account was chosen, the saved value stays as it was.
    ''' </summary>
    Private Sub KrediVerwZahlungsausgang_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If (m_Bankkonto IsNot Nothing) Then
            RegistryInt.SaveSetting(RegistrySection.KrediZahlung, "KrediZahlung_Bankverbindung", m_Bankkonto.ID)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Sets up the form before the first load: the mouse-down hook, the saved bank account, today's
    ''' payment date, the two FiBu account combos and the two access rights.
    ''' </summary>
    Private Sub LoadFormular()
        'Wird als Control_MouseDown_Event zwischengespeichert
        EvrovanFormMouseDownOption.MouseDownEvent = New MouseEventHandler(AddressOf Control_MouseDown)
        ' -1 is both the default and the marker for "no account saved", so in that case no
        ' Bankkonto is built and the bank fields stay empty.
        Dim BankID As Integer = RegistryInt.GetSetting(RegistrySection.KrediZahlung, "KrediZahlung_Bankverbindung", -1)
        If (BankID <> -1) Then
            m_Bankkonto = New Bankkonto(BankID)
            m_Bankkonto.Nachlesen()
            SetBankverbindung()
        End If

        ' ShowData and the booking calls fall back to today when this text cannot be read as a
        ' date.
        txtZahlDatum.Text = CStr(DateTime.Today)

        FiBuConnect.FiBuComboSetzenKrediUndAllg(cmbmcSkontokonto)
        FiBuConnect.FiBuComboSetzenKrediUndAllg(cmbmcMindkonto)

        ' Prefills the discount and reduction accounts that ZahlungsausgangBuchen passes on when
        ' the payments are booked.
        cmbmcSkontokonto.Text = FiBuKonten.GetKreditorFiBuKonto(Allgemein.KreditorEvrovanKonto.ZahlungsSkonto, "")
        cmbmcMindkonto.Text = FiBuKonten.GetKreditorFiBuKonto(Allgemein.KreditorEvrovanKonto.ZahlungsMinderung, "")

        ' False is passed as the second argument of both checks; the results decide whether the
        ' "Zahlung gesperrt" entries can be used.
        _Zugriffsrecht_ZahlungGesperrt_Setzen = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Kreditoren_ZahlungGesperrt_Setzen, False)
        _Zugriffsrecht_ZahlungGesperrt_Entfernen = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Kreditoren_ZahlungGesperrt_Entfernen, False)
    End Sub

    ''' <summary>
    ''' Reloads the payable list for the filter and payment date, rebinds grid, navigator and
    ''' footer, and reapplies the column layout; the layout has to be set again because rebinding
    ''' rebuilds the grid columns.
    ''' </summary>
    Private Sub ShowData(ByVal NeuLaden As Boolean)
        Me.Cursor = Cursors.WaitCursor
        ' When the date text is not a valid date, today's date is used, so the query always gets a
        ' date.
        m_kFilter.ZahlDatum = UtilDate.NZ(txtZahlDatum.Text, CDate(Date.Today))

        ' The NeuLaden flag is passed through to the query method; popUp_Gutschriften_Click
        ' reloads with False, while the other refreshes use True.
        SqlRe = KrediConnect.GetKreditoren_ZahlungGefiltert(m_kFilter, NeuLaden)

        ' WICHTIG: sehr wichtig da sonst die Leerzeile im Grid automatisch 0 einträgt und so die OPsaldiert werden.
        SqlRe.DataTable.Columns("Zahlbetrag").DefaultValue = 0
        SqlRe.DataTable.Columns("Minderung").DefaultValue = 0
        SqlRe.DataTable.Columns("Skonto").DefaultValue = 0

        ' The grid is detached before bs gets the new table, so the grid and the navigator are
        ' both bound to the same fresh source.
        grdAuswahl.DataSource = Nothing
        bs.DataSource = SqlRe.DataTable
        bNavAuswahl.BindingSource = bs
        grdAuswahl.DataSource = bs


        ' Amount columns cannot be sorted, while ZahlungGesperrt can, which lets blocked rows be
        ' grouped together.
        grdAuswahl.Columns("ID").Visible = False
        grdAuswahl.Columns("Zahlbetrag").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAuswahl.Columns("Minderung").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAuswahl.Columns("Skonto").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAuswahl.Columns("ZahlungGesperrt").SortMode = DataGridViewColumnSortMode.Automatic


        ' Only these columns can be edited; the rest of the row is read-only data from the query.
        grdAuswahl.EvrovanDGVEditColumns = {"Auswahl", "Zahlbetrag", "Skonto", "Minderung", "DrkWährung"}
        grdAuswahl.SetColumnFormat("Auswahl", EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grdAuswahl.SetColumnFormat("Zahlbetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("Minderung", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("Skonto", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("RechBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("ZahlungGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("MinderungGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("SkontoGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("GutschriftGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("OffeneGutschrift", EvrovanDataGridViewColumnFormat.Betrag)

        ' Footer totals are set again after every rebind so that they sum the new table.
        LoadFooter()


        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Sets the amount format on the footer sums for paid amount, reduction, discount and open
    ''' amount, then repaints the footer.
    ''' </summary>
    Private Sub LoadFooter()
        grdAuswahlFooter.SetFooterColumnBetragFormat("Zahlbetrag")
        grdAuswahlFooter.SetFooterColumnBetragFormat("Minderung")
        grdAuswahlFooter.SetFooterColumnBetragFormat("Skonto")
        grdAuswahlFooter.SetFooterColumnBetragFormat("OPBetrag")
        grdAuswahlFooter.Refresh()
    End Sub


#Region "Auswahldaten..."

    Private Sub btnBankverbindung_Click(sender As Object, e As System.EventArgs) Handles btnBankverbindung.Click
        m_Bankkonto = Bankkonto.Suchen()
        SetBankverbindung()
    End Sub

#End Region

#Region "Grid Events"

    ''' <summary>
    ''' A click on the selection checkbox toggles the row through SetDatenAuswahl, which also fills
    ''' or clears Zahlbetrag; clicks on header cells (RowIndex -1) are ignored.
    ''' </summary>
    Private Sub grdAuswahl_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellContentClick
        If (e.ColumnIndex = grdAuswahl.Columns("Auswahl").Index) AndAlso (e.RowIndex <> -1) Then
            SyncLock grdAuswahl
                SetDatenAuswahl(UtilBool.Change(CBool(grdAuswahl.Item(e.ColumnIndex, e.RowIndex).Value)), e.RowIndex)
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Colors are set per cell on every paint. A row with an open credit note turns green, a row
    ''' with a negative open amount turns pink, bold text marks non-zero amounts on selected rows,
    ''' and a blocked row gets a coral checkbox cell.
    ''' </summary>
    Private Sub grdAuswahl_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdAuswahl.CellPainting
        If (e.RowIndex >= 0) Then
            ' When a row has both an open credit note and a negative open amount, the pink check
            ' runs second and wins.
            If (grdAuswahl.Item("OffeneGutschrift", e.RowIndex).Value > 0) Then
                e.CellStyle.BackColor = Color.LightGreen
                e.CellStyle.SelectionBackColor = Color.MediumSeaGreen
            End If
            ' A negative OPBetrag marks a credit note, the same test SetDatenAuswahl and
            ' CellValidated use.
            If (grdAuswahl.Item("OPBetrag", e.RowIndex).Value < 0) Then
                e.CellStyle.BackColor = Color.LightPink
                e.CellStyle.SelectionBackColor = Color.LightCoral
            End If
        End If

        ' The three bold blocks have the same form; each one only acts on its own column, so other
        ' cells keep their normal font.
        If (e.RowIndex >= 0) AndAlso (grdAuswahl.Columns("Zahlbetrag").Index = e.ColumnIndex) Then
            If (grdAuswahl.Item("Auswahl", e.RowIndex).Value = True) AndAlso _
               (grdAuswahl.Item("Zahlbetrag", e.RowIndex).Value <> 0) Then
                Dim neweFont As New Font(e.CellStyle.Font.FontFamily, e.CellStyle.Font.Size, FontStyle.Bold, e.CellStyle.Font.Unit)
                e.CellStyle.Font = (neweFont)

            End If
        End If
        If (e.RowIndex >= 0) AndAlso (grdAuswahl.Columns("Skonto").Index = e.ColumnIndex) Then
            If (grdAuswahl.Item("Auswahl", e.RowIndex).Value = True) AndAlso _
               (grdAuswahl.Item("Skonto", e.RowIndex).Value <> 0) Then
                Dim neweFont As New Font(e.CellStyle.Font.FontFamily, e.CellStyle.Font.Size, FontStyle.Bold, e.CellStyle.Font.Unit)
                e.CellStyle.Font = (neweFont)

            End If
        End If
        If (e.RowIndex >= 0) AndAlso (grdAuswahl.Columns("Minderung").Index = e.ColumnIndex) Then
            If (grdAuswahl.Item("Auswahl", e.RowIndex).Value = True) AndAlso _
               (grdAuswahl.Item("Minderung", e.RowIndex).Value <> 0) Then
                Dim neweFont As New Font(e.CellStyle.Font.FontFamily, e.CellStyle.Font.Size, FontStyle.Bold, e.CellStyle.Font.Unit)
                e.CellStyle.Font = (neweFont)

            End If
        End If

        'ZahlungGesperrt
        If (e.RowIndex >= 0) AndAlso (grdAuswahl.Columns("Auswahl").Index = e.ColumnIndex) Then
            ' The coral color is only applied to the Auswahl cell, so a blocked row stays visible
            ' even when it is selected.
            If UtilBool.NZ(grdAuswahl.Item("ZahlungGesperrt", e.RowIndex).Value) Then
                e.CellStyle.BackColor = Color.Coral
                e.CellStyle.SelectionBackColor = Color.Coral

            End If
        End If
    End Sub

    ''' <summary>
    ''' A right click first selects the row under the mouse, so CreatePopUpMenue and the handlers
    ''' can rely on SelectedRows(0) being that row.
    ''' </summary>
    Private Sub grdAuswahl_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        If (e.Button = Windows.Forms.MouseButtons.Right) AndAlso (e.RowIndex >= 0) Then
            grdAuswahl.SelectRow(e.RowIndex)
            CreatePopUpMenue(True)
        End If
    End Sub

    ''' <summary>
    ''' Only an edit in Zahlbetrag changes the selection; edits in Skonto or Minderung alone leave
    ''' Auswahl as it is.
    ''' </summary>
    Private Sub grdAuswahl_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellValidated
        If (e.ColumnIndex = grdAuswahl.Columns("Zahlbetrag").Index) Then
            ' Selects the row when any of the three amounts is non-zero, for example Zahlbetrag 0,
            ' Skonto 2 gives True; all zeros clear it.
            If ((grdAuswahl.Item("Zahlbetrag", e.RowIndex).Value <> 0) Or _
               (grdAuswahl.Item("Minderung", e.RowIndex).Value <> 0) Or _
               (grdAuswahl.Item("Skonto", e.RowIndex).Value <> 0)) Then
                grdAuswahl.Item("Auswahl", e.RowIndex).Value = True
            Else
                grdAuswahl.Item("Auswahl", e.RowIndex).Value = False
            End If
        ElseIf (e.ColumnIndex = grdAuswahl.Columns("Minderung").Index) Then
            ' Credit notes (negative OPBetrag) may not have a reduction, so a non-zero Minderung
            ' entered on such a row is reset to 0 right away.
            If (grdAuswahl.Item("OPBetrag", e.RowIndex).Value < 0) AndAlso _
               (grdAuswahl.Item("Minderung", e.RowIndex).Value <> 0) Then
                grdAuswahl.Item("Minderung", e.RowIndex).Value = 0
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' The selection only follows into the Kreditor window while that window is open and visible;
    ''' otherwise nothing is opened.
    ''' </summary>
    Private Sub grdAuswahl_SelectionChanged(sender As Object, e As EventArgs) Handles grdAuswahl.SelectionChanged
        If (_CurrentAnzeigeKrediForm IsNot Nothing) AndAlso (_CurrentAnzeigeKrediForm.Visible) Then
            SelektiertenKreditorAnzeigen()
        End If

    End Sub


#Region "Button Events"


    Private Sub btnSpeichern_Click(sender As Object, e As System.EventArgs) Handles btnSpeichern.Click
        SaveData()
    End Sub


    ''' <summary>
    ''' Exports the bound table to a spreadsheet with fixed date, text and number formats per column
    ''' and leaves out the grid's hidden columns; if CheckExcel fails, nothing is exported.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As System.EventArgs) Handles btnExcel.Click
        Me.Cursor = Cursors.WaitCursor

        Dim ExCon = New ExcelCon
        Dim FeldFormatColl As New ExcelConFeldFormatCollection

        ' Dates use dd.MM.yyyy, ID and name fields are kept as text, and all amounts use two
        ' decimals with thousands separators.
        If ExCon.CheckExcel() Then

            Dim FeldFormatter = New ExcelConFeldFormat("RechDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("ValutaDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("ZahlDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("ZahlungsZiel", "dd.MM.yyyy", UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("SkontoZiel", "dd.MM.yyyy", UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormatter)

            FeldFormatter = New ExcelConFeldFormat("LiefNr", "", UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("LiefName", "", UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("RechNr", "", UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("BelegNr", "", UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("Kommission", "", UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormatter)


            FeldFormatter = New ExcelConFeldFormat("Zahlbetrag", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("Minderung", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("Skonto", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("OPBetrag", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("RechBetrag", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("ZahlungGebucht", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("MinderungGebucht", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("SkontoGebucht", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("GutschriftGebucht", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)
            FeldFormatter = New ExcelConFeldFormat("OffeneGutschrift", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)

            FeldFormatter = New ExcelConFeldFormat("OPBetragOhneSkontoV", "#,##0.00", UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormatter)

            ExCon.FeldFormatColl = FeldFormatColl
            ' Hidden grid columns, such as ID, are left out of the export, so the sheet matches
            ' what the grid shows.
            ExCon.InvisibleColsColl = grdAuswahl.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
            ExCon.NewWorkbook(Nothing)
            ' The whole DataTable behind bs is exported.
            ExCon.Export(CType(bs.DataSource, DataTable), True)

            ExCon.Show()

        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads with the payment date from the text field, because ShowData copies it into the
    ''' filter.
    ''' </summary>
    Private Sub btnZahlDatAnsichtAkt_Click(sender As Object, e As System.EventArgs) Handles btnZahlDatAnsichtAkt.Click
        ShowData(True)
    End Sub

    ''' <summary>
    ''' Registered in LoadFormular through EvrovanFormMouseDownOption; a right click outside the
    ''' grid opens the menu without the grid-specific entries.
    ''' </summary>
    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            CreatePopUpMenue(False)
        End If
    End Sub

    ''' <summary>
    ''' Builds the context menu. DGVAuswahl is True only when the menu is opened from a grid row and
    ''' adds select all/none and the invoice entries; the payment, booking, blocking and history
    ''' entries are always added.
    ''' </summary>
    Private Sub CreatePopUpMenue(DGVAuswahl As Boolean)
        Dim popUpMenu As New Forms.PopUp(Me)
        Dim strAuswahl As String = ""

        ' Auswahl zwischenspeichern
        If (grdAuswahl.SelectedRows.Count > 0) Then
            ' The invoice number is taken before the menu is built so it can appear in the entry
            ' text; without a selected row it stays empty.
            strAuswahl = CStr(grdAuswahl.SelectedRows(0).Cells("RechNr").Value)
        End If

        If (DGVAuswahl) = True Then
            popUpMenu.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
            popUpMenu.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)
            popUpMenu.AddItemSeperator()
        End If

        ' The setting decides only the label: 0 shows "DTAUS erstellen" and any other value shows
        ' the SEPA label, and both run popUp_DTAUS_Click.
        If (Vorgaben.VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0) = 0) Then
            popUpMenu.AddItem("DTAUS erstellen", "DTAUS", AddressOf popUp_DTAUS_Click)
        Else
            popUpMenu.AddItem("SEPA-Datei erstellen", "DTAUS", AddressOf popUp_DTAUS_Click)
        End If

        popUpMenu.AddItem("Überweisung drucken", "ListenDrucken", AddressOf popUp_UeberweisungDrucken_Click)
        popUpMenu.AddItem("Direkt buchen", "GeldPfeil", AddressOf popUp_DirektBuchen_Click)

        ' ZahlungGesperrt
        Dim NewMenuItem As New Forms.PopUpMenuItem("Zahlung gesperrt")
        ' The fourth argument passes the access right for each sub-entry; the click handlers check
        ' the same flags again.
        NewMenuItem.AddItem("Setzen", "", AddressOf popUp_ZahlungGesperrtSetzen_Click, _Zugriffsrecht_ZahlungGesperrt_Setzen)
        NewMenuItem.AddItem("Entfernen", "", AddressOf popUp_ZahlungGesperrtEntfernen_Click, _Zugriffsrecht_ZahlungGesperrt_Entfernen)
        popUpMenu.AddItemMenue(NewMenuItem)

        popUpMenu.AddItemSeperator()

        If (DGVAuswahl) Then
            ' Depends on the right click having selected a row. A positive open amount offers the
            ' invoice view and credit note booking; zero or negative offers only the credit note
            ' view.
            If UtilDouble.NZ(grdAuswahl.SelectedRows(0).Cells("OPBetrag").Value) > 0 Then
                popUpMenu.AddItem("Rechnung " & strAuswahl & " anzeigen", "Kreditor", AddressOf popUp_RechnungAnzeigen_Click)
                popUpMenu.AddItem("Gutschrift für " & strAuswahl & " buchen...", AddressOf popUp_Gutschriften_Click)
            Else
                popUpMenu.AddItem("Gutschrift " & strAuswahl & " anzeigen", "Kreditor", AddressOf popUp_RechnungAnzeigen_Click)
            End If
            popUpMenu.AddItemSeperator()
        End If

        popUpMenu.AddItem("Letzte Buchungen...", "Legende", AddressOf popUp_LetzteBuchungen_Click)

        popUpMenu.Show()
    End Sub

#End Region

#Region "Subs"


    ''' <summary>
    ''' Sets the selection and the suggested payment for one row or, with RowIdx -1, for every row.
    ''' The suggestion is OPBetragOhneSkontoV minus Minderung minus Skonto, limited to 0 on the side
    ''' that does not match the sign of OPBetrag; deselecting sets Zahlbetrag to 0.
    ''' </summary>
    Private Sub SetDatenAuswahl(Auswahl As Boolean, Optional RowIdx As Integer = -1)
        ' Commits any open cell edit first so that the values typed by the user are used in the
        ' calculation.
        grdAuswahl.EndEdit()
        Dim Betrag As Double
        If (RowIdx = -1) Then
            'Alle Rows selektieren
            Dim dt As DataTable = TryCast(grdAuswahl.DataSource.DataSource, DataTable)
            ' The all-rows path writes into the DataTable behind bs, so rows hidden by sorting or
            ' filtering are changed too.
            If (dt IsNot Nothing) Then
                For Each Row As DataRow In dt.Rows
                    Row("Auswahl") = Auswahl
                    If Auswahl Then 'Kopie des Zahlbetrages,ggf. Wert kleiner als die Rechnungshöhe vergeben
                        ' Example: OPBetragOhneSkontoV 100, Minderung 5, Skonto 2 gives 93, which
                        ' becomes Zahlbetrag; for a credit note with -50, 0, 0 the result -50 is
                        ' kept.
                        Betrag = Row("OPBetragOhneSkontoV") - Row("Minderung") - Row("Skonto")
                        ' With OPBetrag exactly 0, neither branch runs and the existing Zahlbetrag
                        ' stays unchanged.
                        If Row("OPBetrag") > 0 Then
                            Row("Zahlbetrag") = IIf(Betrag < 0, 0, Betrag)
                        ElseIf Row("OPBetrag") < 0 Then
                            Row("Zahlbetrag") = IIf(Betrag > 0, 0, Betrag)
                        End If
                    Else
                        Row("Zahlbetrag") = 0
                    End If
                Next
            End If
        Else
            ' A row index outside the grid is ignored; only the refresh below runs.
            If (RowIdx < grdAuswahl.Rows.Count) Then
                'den speziellen Row anzeigen
                If Auswahl Then 'Kopie des Zahlbetrages,ggf. Wert kleiner als die Rechnungshöhe vergeben
                    ' Same calculation as the all-rows path, but done through grid cells, so only
                    ' the visible row at this index changes.
                    Betrag = grdAuswahl.Rows(RowIdx).Cells("OPBetragOhneSkontoV").Value - grdAuswahl.Rows(RowIdx).Cells("Minderung").Value - grdAuswahl.Rows(RowIdx).Cells("Skonto").Value
                    If grdAuswahl.Rows(RowIdx).Cells("OPBetrag").Value > 0 Then
                        grdAuswahl.Rows(RowIdx).Cells("Zahlbetrag").Value = IIf(Betrag < 0, 0, Betrag)
                    ElseIf grdAuswahl.Rows(RowIdx).Cells("OPBetrag").Value < 0 Then
                        grdAuswahl.Rows(RowIdx).Cells("Zahlbetrag").Value = IIf(Betrag > 0, 0, Betrag)
                    End If
                    grdAuswahl.Rows(RowIdx).Cells("Auswahl").Value = True
                Else
                    grdAuswahl.Rows(RowIdx).Cells("Zahlbetrag").Value = 0
                    grdAuswahl.Rows(RowIdx).Cells("Auswahl").Value = False
                End If
            End If
        End If

        ' Moving the focus away and back commits the values set in code into the cells.
        grdAuswahl.RefreshEdit()
        grdAuswahl.EndEdit()
        'Damit es sofort sichtbar wird
        btnBankverbindung.Focus()
        grdAuswahl.Refresh()
        grdAuswahl.Focus()
    End Sub

    ''' <summary>
    ''' Copies the account's data into the read-only fields; DatenAufbereiten and
    ''' ZahlungsausgangBuchen later read the sender's data from these text boxes, not from
    ''' m_Bankkonto.
    ''' </summary>
    Private Sub SetBankverbindung()
        If (m_Bankkonto IsNot Nothing) Then
            txtBankName.Text = m_Bankkonto.Kreditinstitut
            txtBLZ.Text = m_Bankkonto.BLZ
            txtBankLimit.Text = CStr(m_Bankkonto.Limit)
            txtBankkontoNr.Text = m_Bankkonto.Kontonummer
            txtBankKontoInhaber.Text = m_Bankkonto.Kontoinhaber
            txtBankGegenkonto.Text = m_Bankkonto.FibuKontoNr
            txtIBAN.Text = m_Bankkonto.IBAN
            txtBIC.Text = m_Bankkonto.BIC
        End If
    End Sub

    ''' <summary>
    ''' Commits pending grid and BindingSource edits, then saves through SqlRe; every action first
    ''' calls this and stops when it returns False.
    ''' </summary>
    Private Function SaveData() As Boolean
        grdAuswahl.EndEdit()
        bs.EndEdit()
        ' bs.DataSource is the DataTable set in ShowData, so the table being saved is the one the
        ' user edited.
        SqlRe.DataTable = bs.DataSource
        Return SqlRe.SaveChanges()
    End Function

    ''' <summary>
    ''' Books the outgoing payments with the form's date, bank offset account, discount and
    ''' reduction accounts and the given payment type. The text passed last is the account number,
    ''' or the IBAN when that is empty, followed by the bank name.
    ''' </summary>
    Private Function ZahlungsausgangBuchen(ZahlTyp As KrediConnect.KrediZahlTyp) As Boolean
        Dim KontoNr As String
        ' An empty account number falls back to the IBAN so that the booking text always names the
        ' account.
        If UtilString.IsStringLeer(txtBankkontoNr.Text) Then
            KontoNr = UtilString.NZ(txtIBAN.Text)
        Else
            KontoNr = UtilString.NZ(txtBankkontoNr.Text)
        End If
        Return KrediConnect.Kreditoren_ZahlungsausgangBuchen(UtilDate.NZ(txtZahlDatum.Text, CDate(Date.Today)), txtBankGegenkonto.Text, cmbmcSkontokonto.Text, cmbmcMindkonto.Text, ZahlTyp, KontoNr & " " & UtilString.NZ(txtBankName.Text))
    End Function


    ''' <summary>
    ''' Rebuilds this computer's transfer data in Auftrag_Kreditoren_VarDTDaten from the selected
    ''' rows, one insert per invoice with receiver and sender data, amount, purpose lines and
    ''' discount, and then opens the BankDTAUS dialog. Vorlage and the print-engine flag come back
    ''' by reference; the result is True only when the dialog is closed with OK.
    ''' </summary>
    Private Function DatenAufbereiten(Ansicht As BankDTAUS.Ansicht, Optional ByRef Vorlage As Integer = -1, Optional ByVal GutschriftenAuch As Boolean = False,
                                      Optional ByRef ÜberweisungÜberDrke As Boolean = False) As Boolean

        Dim Row As DataRow
        Dim InDB As DataTable
        Dim strBetrag, strVerwend, strVerwend2, strSkontoProz As String
        Dim SkontoBetrag As Double
        'Kontrolle ob Skonti zu Beginn des Verwendungszweck ausgegeben werden sollen.
        Dim SkontoInVZ2 As Boolean = Vorgaben.VorgabeBool.GetVorgabewert("KrediDTAUS_SkontoInVZ2", True)
        ' GläubigerID (eindeutige Mandantennummer)
        Dim GläubigerID As String = Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_GläubigerID", "")

        'löscht nur aktuelle computerID
        Dim RechnerID As String = KrediConnect.SqlConnector.GetSqlComputerId()
        ' Only rows for this computer ID are deleted, so other workstations' data is left alone
        ' and each run starts from an empty set.
        KrediConnect.SqlConnector.RunSql("DELETE FROM Auftrag_Kreditoren_VarDTDaten WHERE RechnerId='" & RechnerID.Replace("'", "''") & "'")

        Dim AuftrKontoID As Integer

        Dim Zahlbetrag As Double
        Dim strWhere As String
        ' With GutschriftenAuch False only rows with a positive OPBetrag are read, so credit notes
        ' stay out of the file.
        If GutschriftenAuch Then
            strWhere = ""
        Else
            strWhere = " AND OPBetrag > 0 "
        End If

        ' Without a chosen bank account, AuftrKontoID stays 0.
        If m_Bankkonto IsNot Nothing Then
            AuftrKontoID = m_Bankkonto.ID
        End If
        ' Reads only rows marked in Auswahl for this computer, joined with the supplier addresses
        ' in group 1; an invoice whose supplier has no such address is skipped.
        InDB = KrediConnect.SqlConnector.GetData("SELECT k.*, a.Name1 As AdrLiefName1, a.BLZ, a.BankName, a.BankKontoNummer, a.KontoInhaber, a.IBAN, a.BIC FROM KrediVerw_Temp_RechnungAuswahlErweitert As k INNER JOIN " &
                                              " Adressen As a ON k.LiefNr=a.Nummer AND (isnull(a.Gruppe,0)=1) AND Auswahl=1 " & strWhere & " AND RechnerID='" & KrediConnect.SqlConnector.GetSqlComputerId().Replace("'", "''") & "'")

        ' The rows are processed even when none are found, and the dialog below opens in either
        ' case.
        For Each Row In InDB.Rows
            Dim strRechnrNr As String = UtilString.NZ(Row("RechNr"))
            Dim strLiefNr As Integer = CInt(UtilInt.NZ(Row("LiefNr")))

            Dim ssql As New EvrovanSqlCommandBuilder()
            ssql.SetTable("Auftrag_Kreditoren_VarDTDaten")

            ssql.AddParameter("RechnerId", SqlDbType.VarChar, RechnerID)
            ' Every text field is cut to a fixed maximum width before the insert; the purpose
            ' lines below are cut the same way.
            ssql.AddParameter("EmpfBLZ", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(Row("BLZ")), 8))
            ssql.AddParameter("EmpfKonto", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(Row("BankKontoNummer")), 10))
            ssql.AddParameter("EmpfIBAN", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(Row("IBAN")), 34))
            ssql.AddParameter("EmpfBIC", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(Row("BIC")), 11))
            ssql.AddParameter("AuftrBLZ", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtBLZ.Text), 8))
            ssql.AddParameter("AuftrKonto", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtBankkontoNr.Text), 10))
            ssql.AddParameter("AuftrIBAN", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtIBAN.Text), 34))
            ssql.AddParameter("AuftrBIC", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtBIC.Text), 11))
            ssql.AddParameter("GläubigerID", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(GläubigerID), 35))
            ' The sender's bank data comes from the form's text fields, so it follows the account
            ' shown in the form, not the supplier address.
            ssql.AddParameter("AuftrKontoID", SqlDbType.Int, CStr(AuftrKontoID))

            ' Rounded to cents first so that the euro and cent parts below agree with ZahlBetrag.
            Zahlbetrag = Math.Round(UtilDouble.NZ(Row("Zahlbetrag")), 2)

            ' The cent part is taken from the text after the decimal comma: for example a fraction
            ' text "0,4" gives "4", which is padded to "40", and "0,456" is cut to "45".
            strBetrag = UtilDouble.GetNachkomma(Zahlbetrag)

            'Die 0,00001 das Funktion die 2. Nachkommastelle abschneidet Sein kann 3, oder 4,...
            If strBetrag.Split(CChar(",")).Count() > 1 Then
                ' Without a comma the whole string is kept; if it is a single "0", the next step
                ' makes it "00".
                strBetrag = strBetrag.Split(CChar(","))(1)
            End If

            ' A one-digit result is padded with a trailing zero; anything longer is cut to two
            ' digits.
            strBetrag = CStr(IIf(strBetrag.Length = 1, strBetrag & "0", UtilString.Left(strBetrag, 2)))

            ssql.AddParameter("BetragEURCent", SqlDbType.VarChar, strBetrag)
            ' Fix drops the fraction, so 123.45 is stored as 123 euros plus the 45 cents from
            ' above.
            ssql.AddParameter("BetragEUR", SqlDbType.VarChar, Fix(Zahlbetrag))
            ssql.AddParameter("ZahlBetrag", SqlDbType.Float, Zahlbetrag)


            ssql.AddParameter("Empfänger", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(Row("AdrLiefName1")), 27))
            ssql.AddParameter("Auftraggeber", SqlDbType.VarChar, UtilString.Left(txtBankKontoInhaber.Text, 27))

            ssql.AddParameter("Verwendg1", SqlDbType.VarChar, Kreditor.GetVerwendungszweck(Kreditor.KrediVerwendungszweck.Verwendungszweck1, strRechnrNr, strLiefNr, Kreditor.KrediVerwendungszweck.Verwendungszweck2))
            ' The discount rate is SkontoVorschlag as a percentage of RechBetrag: for example 3 on
            ' 150 gives 2; an invoice amount of 0 gives 0 and avoids a division by zero.
            Dim SkontoProzentBetrag As Double = UtilDouble.NZ(Row("RechBetrag"))
            If (SkontoProzentBetrag <> 0) Then
                strSkontoProz = CStr(Math.Round(UtilDouble.NZ(Row("SkontoVorschlag")) * 100 / SkontoProzentBetrag, 2))
            Else
                strSkontoProz = CStr(0)
            End If

            ' The discount sent with the transfer is the suggested discount from the data, not the
            ' Skonto amount edited in the grid.
            SkontoBetrag = UtilDouble.NZ(Row("SkontoVorschlag"))

            If (Ansicht = BankDTAUS.Ansicht.KreditorenUeberweisung) Then
                Dim sSkontoProz As String = " (" & strSkontoProz & "% Sk.) "
                strVerwend2 = Kreditor.GetVerwendungszweck(Kreditor.KrediVerwendungszweck.Verwendungszweck2, strRechnrNr, strLiefNr, Kreditor.KrediVerwendungszweck.Verwendungszweck2)
                strVerwend = ""
                If (SkontoInVZ2) AndAlso (SkontoBetrag > 0) Then
                    strVerwend2 = UtilString.Left(strVerwend2 & sSkontoProz, 27)
                End If
            Else
                Dim sSkontoProz As String = " (" & strSkontoProz & "% Sk.=" & CStr(SkontoBetrag) & ") "
                strVerwend2 = Kreditor.GetVerwendungszweck(Kreditor.KrediVerwendungszweck.Verwendungszweck2, strRechnrNr, strLiefNr, Kreditor.KrediVerwendungszweck.Verwendungszweck3)
                strVerwend = Kreditor.GetVerwendungszweck(Kreditor.KrediVerwendungszweck.Verwendungszweck3, strRechnrNr, strLiefNr, Kreditor.KrediVerwendungszweck.Verwendungszweck3)
                'zweizeilig
                If (SkontoInVZ2) AndAlso (SkontoBetrag > 0) Then
                    If ((strVerwend2 & sSkontoProz).Length <= 27) Then
                        strVerwend2 = UtilString.Left(strVerwend2 & sSkontoProz, 27)
                    Else
                        strVerwend = UtilString.Left(strVerwend & sSkontoProz, 86)
                    End If
                End If
            End If

            ssql.AddParameter("Verwendg2", SqlDbType.VarChar, strVerwend2)
            ssql.AddParameter("Verwendg3", SqlDbType.VarChar, strVerwend)
            ' Stores only the first character of the currency code ID; when no print currency is
            ' given, EUR is used.
            ssql.AddParameter("Währung", SqlDbType.VarChar, UtilString.Left(CStr(Waehrung.GetWaehrung(UtilString.NZ(Row("Druckwährung"), "EUR")).GetWKZID(1)), 1))
            ssql.AddParameter("RechNr", SqlDbType.VarChar, UtilString.NZ(Row("RechNr")))
            ssql.AddParameter("LiefNummer", SqlDbType.Int, CStr(CInt(UtilInt.NZ(Row("LiefNr")))))
            ssql.AddParameter("Gruppe", SqlDbType.Int, "1")
            ssql.AddParameter("SkontoSatz", SqlDbType.Float, strSkontoProz)
            ssql.AddParameter("SkontoBetrag", SqlDbType.Float, SkontoBetrag)
            ssql.AddParameter("RechBetrag", SqlDbType.Float, UtilDouble.NZ(Row("RechBetrag")))

            ssql.GetInsertCommand.ExecuteNonQuery()

        Next


        ' The dialog is shown after all inserts, so it works on the complete data for this
        ' computer.
        Dim frmDTAUS As New BankDTAUS(Ansicht)
        Dim dlgres As DialogResult = frmDTAUS.ShowDialog()
        ' Both out values are copied even when the dialog is cancelled; callers only use them
        ' after a True result.
        Vorlage = frmDTAUS.Vorlage
        ÜberweisungÜberDrke = frmDTAUS.ÜberweisungÜberDruckengine
        If (dlgres <> System.Windows.Forms.DialogResult.OK) Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Builds the transfer data including credit notes, then prints either through
    ''' KrediDruckProvider with the chosen template or through the KrediVerw_UeberweisungenDrucken
    ''' routine. A cancelled dialog returns False, so no booking is offered afterwards.
    ''' </summary>
    Private Function ÜberweisungDrucken() As Boolean

        Dim Vorlage As Integer
        Dim ÜberweisungenÜberDruckengine As Boolean

        'Keine Buchung verlangt
        If (DatenAufbereiten(BankDTAUS.Ansicht.KreditorenUeberweisung, Vorlage, True, ÜberweisungenÜberDruckengine) = False) Then
            Return False
        End If

        ' Printing through the print engine ends here and does not run the routine below.
        If ÜberweisungenÜberDruckengine Then
            Dim Druck As New KrediDruckProvider
            Druck.Drucken_Überweisung(Vorlage)
            Return True
        End If

        ' Outside test mode the KrediVerw form is minimized, with its state saved, before the
        ' routine runs; ActivateForm restores it afterwards.
        If Not App.CheckIsTest Then
            Dim frm As KrediVerw = KrediVerw.Create()
            frm.EvrovanFormLastWindowState = frm.WindowState
            frm.WindowState = FormWindowState.Minimized
            App.AccessApplication.Run("KrediVerw_UeberweisungenDrucken", KrediConnect.SqlConnector.GetSqlComputerId(), Vorlage, ÜberweisungenÜberDruckengine)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the transfer data without credit notes and runs the KrediVerw_DTSchreiben routine
    ''' with this computer's ID and the bank account ID.
    ''' </summary>
    Private Function DTAUSschreiben() As Boolean
        Const DTAUSAnsicht As BankDTAUS.Ansicht = BankDTAUS.Ansicht.Kreditoren
        Const IsOneTime As Boolean = False
        Dim Vorlage As Integer = -1
        Dim ÜberweisungenÜberDruckengine As Boolean = False

        ' The third argument is False here, so only rows with a positive OPBetrag go into the
        ' file.
        If (DatenAufbereiten(DTAUSAnsicht, Vorlage, IsOneTime, ÜberweisungenÜberDruckengine) = False) Then
            Return False
        End If

        ' Reads m_Bankkonto.ID, so a bank account must have been chosen before the file can be
        ' written outside test mode.
        If (App.IsTest = False) Then
            Dim frm As KrediVerw = KrediVerw.Create()
            frm.EvrovanFormLastWindowState = frm.WindowState
            frm.WindowState = FormWindowState.Minimized
            App.AccessApplication.Run("KrediVerw_DTSchreiben", KrediConnect.SqlConnector.GetSqlComputerId(), m_Bankkonto.ID)

        End If

        Return True
    End Function

    ''' <summary>
    ''' Counts the selected rows through UtilControls; with none, it shows a message and returns
    ''' False so the action stops.
    ''' </summary>
    Private Function DatenAusgewählt() As Boolean
        Dim count As Integer

        count = UtilControls.GetAuswahlCount(grdAuswahl)

        If (count <= 0) Then
            EvrovanMsgBox.Show("Keine Rechnung ausgewählt!", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureInformation, "", "", "KrediVerwStapel", "KeineRechAusgewählt")

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Lists the invoice numbers of selected rows that are blocked for payment and asks whether to
    ''' go on; it returns True when there are none or when the user chooses Weiter.
    ''' </summary>
    Private Function ZahlungGesperrt() As Boolean
        Dim strList As String = ""
        ' Uses the in-memory table, so it reflects the edits that SaveData has just committed.
        For Each Row As DataRow In SqlRe.DataTable.Rows
            'Auswahl prüfen ZahlungGesperrt
            If UtilBool.NZ(Row("Auswahl")) Then
                If UtilBool.NZ(Row("ZahlungGesperrt")) Then
                    strList &= "," & UtilString.NZ(Row("RechNr"))
                End If
            End If
        Next
        If (Not UtilString.IsStringLeer(strList)) Then

            ' Drops the leading comma, for example ",R1,R2" becomes "R1,R2".
            strList = UtilString.Right(strList, strList.Length - 1)
            If (EvrovanMsgBox.Show("Kreditor(en) " & strList & " ist/sind gesperrt." & vbCrLf & "Aktion wirklich fortsetzen?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.PictureExclamation, "Weiter", "Abbrechen", "Hinweis") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes) Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Sets or clears the payment block for the selection through KrediConnect after saving, then
    ''' reloads; any failed step ends it without reloading.
    ''' </summary>
    Private Sub ZahlungGesperrtSetzen(ZahlungGesperrt As Boolean)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The Finally block still resets the cursor when one of these early Exit Sub lines is
            ' taken.
            If (Not SaveData()) Then Exit Sub
            If (Not DatenAusgewählt()) Then Exit Sub
            If (Not KrediConnect.ZahlungsausgangAuswahl_ZahlungGesperrtSetzen(ZahlungGesperrt)) Then Exit Sub
            ShowData(True)
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Restores the KrediVerw form to the window state saved before it was minimized and brings it
    ''' to the front.
    ''' </summary>
    Private Sub ActivateForm()
        Dim frm As KrediVerw = KrediVerw.Create()
        frm.WindowState = frm.EvrovanFormLastWindowState
        frm.Activate()
    End Sub

    ''' <summary>
    ''' Opens the invoice or credit note of the selected row, identified by invoice and supplier
    ''' number; a window that is already visible is reused.
    ''' </summary>
    Private Sub SelektiertenKreditorAnzeigen()
        If (grdAuswahl.SelectedRows.Count > 0) Then
            Dim rechNr As String = UtilString.NZ(grdAuswahl.SelectedRows(0).Cells("RechNr").Value)
            Dim LiefNr As String = UtilString.NZ(grdAuswahl.SelectedRows(0).Cells("LiefNr").Value)

            ' A new window is opened when none exists or when the earlier one was closed or
            ' hidden.
            If (_CurrentAnzeigeKrediForm Is Nothing) OrElse (Not _CurrentAnzeigeKrediForm.Visible) Then
                _CurrentAnzeigeKrediForm = KrediConnect.KreditorenNeuÖffnen(rechNr, LiefNr)
            Else
                _CurrentAnzeigeKrediForm.ShowKreditor(rechNr, LiefNr)
            End If

        End If
    End Sub

#End Region

#Region "Popupevents"

    ''' <summary>
    ''' Selects every row and fills in the suggested payments.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            SetDatenAuswahl(True, -1)
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears every row and sets all Zahlbetrag values to 0.
    ''' </summary>
    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            SetDatenAuswahl(False, -1)
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Saves, opens the credit note dialog for the selected invoice with its open amount, discount
    ''' and the payment date, and after OK reloads and selects the row again when it had been
    ''' selected.
    ''' </summary>
    Protected Sub popUp_Gutschriften_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not SaveData()) Then Exit Sub
        Dim selected As Boolean
        Dim dRowID As Integer
        If (grdAuswahl.SelectedRows.Count > 0) Then
            Dim sRechnrNr As String
            Dim sLiefNr As Integer
            Dim sOPBetrag, sSkontoBetrag As Double

            ' Selection state and row index are read before the reload, which replaces the table.
            selected = UtilBool.NZ(grdAuswahl.SelectedRows(0).Cells("Auswahl").Value)
            dRowID = grdAuswahl.SelectedRows(0).Index
            sRechnrNr = CStr(grdAuswahl.SelectedRows(0).Cells("RechNr").Value)
            sLiefNr = CInt(grdAuswahl.SelectedRows(0).Cells("LiefNr").Value)
            sOPBetrag = CDbl(grdAuswahl.SelectedRows(0).Cells("OPBetrag").Value)
            sSkontoBetrag = CDbl(grdAuswahl.SelectedRows(0).Cells("Skonto").Value)

            Dim KreZaGutschriftDialog As KrediVerwGutschriftAuswahl = New KrediVerwGutschriftAuswahl(sRechnrNr, sLiefNr, sOPBetrag, sSkontoBetrag, Datentypen.UtilDate.NZ(txtZahlDatum.Text, CDate(Date.Today)))
            If (KreZaGutschriftDialog.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
                Exit Sub
            End If
        End If
        ' Also runs when no row was selected; then selected is False and only the reload happens.
        ShowData(False)
        ' The row is selected again by its old index, which recalculates Zahlbetrag with the new
        ' values.
        If (selected = True) Then
            SetDatenAuswahl(True, dRowID)
        End If

    End Sub

    ''' <summary>
    ''' Order: save, check the selection, confirm blocked rows, write the file, restore the main
    ''' form, offer a transfer list in SEPA mode, then ask whether to book; a failed step stops the
    ''' chain.
    ''' </summary>
    Protected Sub popUp_DTAUS_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            If (Not SaveData()) Then Exit Sub
            If (Not DatenAusgewählt()) Then Exit Sub
            If (Not ZahlungGesperrt()) Then Exit Sub
            If (Not DTAUSschreiben()) Then Exit Sub
            ActivateForm()

            ' The transfer list is offered only when the output format setting is 1.
            If Vorgaben.VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0) = 1 Then
                If (EvrovanMsgBox.Show("Möchten Sie eine Überweisungsliste drucken?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation, "Druckvorschau", "Nicht drucken", "KrediSEPA", "ListeDrucken", "Kreditoren SEPA") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes) Then
                    Dim Druck As New KrediDruckProvider
                    Druck.Drucken_Überweisungsliste(True)
                End If
            End If

            ' Booking is optional; when chosen, the payments are booked as DTAUSErstellt and the
            ' list is reloaded, so paid invoices drop out or show their new open amount.
            If (EvrovanMsgBox.Show("Ausgewählte Rechnungen Zahlungsausgang", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation, "Buchen", "Nicht Buchen", "KrediZahlausgang", "DTAUS_ZABuchen") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes) Then
                ZahlungsausgangBuchen(KrediConnect.KrediZahlTyp.DTAUSErstellt)
                ShowData(True)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same chain as popUp_DTAUS_Click but prints transfers, including credit notes, and books them
    ''' as ÜberwGedruckt.
    ''' </summary>
    Protected Sub popUp_UeberweisungDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            If (Not SaveData()) Then Exit Sub
            If (Not DatenAusgewählt()) Then Exit Sub
            If (Not ZahlungGesperrt()) Then Exit Sub
            If (Not ÜberweisungDrucken()) Then Exit Sub
            ActivateForm()
            If (EvrovanMsgBox.Show("Ausgewählte Rechnungen Zahlungsausgang", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation, "Buchen", "Nicht Buchen", "KrediZahlausgang", "DTAUS_ZABuchen") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes) Then
                ZahlungsausgangBuchen(KrediConnect.KrediZahlTyp.ÜberwGedruckt)
                ShowData(True)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Books the selected payments as DirektGebucht without writing a file or printing and without
    ''' asking again, except about blocked rows.
    ''' </summary>
    Protected Sub popUp_DirektBuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            If (Not SaveData()) Then Exit Sub
            If (Not DatenAusgewählt()) Then Exit Sub
            If (Not ZahlungGesperrt()) Then Exit Sub

            ZahlungsausgangBuchen(KrediConnect.KrediZahlTyp.DirektGebucht)
            ShowData(True)
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The right is checked again here even though the menu entry already received it.
    ''' </summary>
    Protected Sub popUp_ZahlungGesperrtSetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not _Zugriffsrecht_ZahlungGesperrt_Setzen) Then Exit Sub
        ZahlungGesperrtSetzen(True)
    End Sub

    Protected Sub popUp_ZahlungGesperrtEntfernen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not _Zugriffsrecht_ZahlungGesperrt_Entfernen) Then Exit Sub
        ZahlungGesperrtSetzen(False)
    End Sub

    ''' <summary>
    ''' Shows the recent Kreditor bookings and reloads only when that dialog returns OK.
    ''' </summary>
    Protected Sub popUp_LetzteBuchungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim NewFblgAänderungAbfrage As New LetzteBuchungen(Quatero.FiBu.LetzteBuchungen.Ansicht.Kreditorbuchungen)
        Dim discard As DialogResult = NewFblgAänderungAbfrage.ShowDialog()
        If (discard = System.Windows.Forms.DialogResult.OK) Then
            ShowData(True)
        End If
    End Sub

    ''' <summary>
    ''' Used for both invoices and credit notes; the menu text is the only thing that differs.
    ''' </summary>
    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektiertenKreditorAnzeigen()

    End Sub
#End Region


End Class
