' Implements a batch screen for open debtor invoices. It loads a filtered table into the grid,
' lets the user mark rows and enter payment amounts and deductions, and starts batch actions from
' a popup menu: a DTAUS or SEPA file, posting payment receipts, printing dunning letters,
' resetting dunning levels and writing off dunning fees. SqlRe holds the loaded table that bs
' binds to the grid, and SaveData writes the grid's changes back through it. Each batch action
' runs in the same order: SaveData, then DatenAusgewählt, then the preparation and dialog steps,
' then ShowData(True) to reload. The chosen bank account is kept in m_Bankkonto and its ID is
' stored in the registry between sessions.
Option Explicit On
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls
Imports Quatero.FiBu

Public Class DebiVerwStapelverarbeitung

    ''' <summary>
    ''' Filter supplied by the caller and passed unchanged to every reload in LoadGridData.
    ''' </summary>
    Private m_dFilter As DebiFilter
    ''' <summary>
    ''' Bank account shown in the bank text boxes. Its ID is written to the registry on close and
    ''' read back in LoadFormular, so the last choice is restored next time. It stays Nothing when
    ''' no ID is stored and the user has chosen none.
    ''' </summary>
    Private m_Bankkonto As Quatero.Basis.Bankkonto
    ''' <summary>
    ''' Set from the print dialog's Gedruckt value in MahnungDrucken. The dunning action only offers
    ''' to raise dunning levels when this is True.
    ''' </summary>
    Private m_MahnungGedruckt As Boolean = False
    ''' <summary>
    ''' Debtor form opened from this screen. SelektiertenDebitorAnzeigen reuses it while it is
    ''' visible, and selection changes are forwarded to it only in that case.
    ''' </summary>
    Private _CurrentAnzeigeDebiForm As Quatero.Debitoren.DebiVerw
    ''' <summary>
    ''' Result of the last load. Its DataTable is what bs and the grid are bound to, and SaveData
    ''' saves through it, so LoadGridData must have run before any save.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    ''' <summary>
    ''' Reload flag from the constructor, used only for the first load in the Load event. Later
    ''' reloads pass True directly.
    ''' </summary>
    Private nNeuLaden As Boolean = True

    ''' <summary>
    ''' NeuLaden defaults to True. LoadFormular prepares the bank fields and account combos here,
    ''' while the grid itself is filled later in the Load event.
    ''' </summary>
    Public Sub New(ByVal dFilter As DebiFilter, Optional ByVal NeuLaden As Boolean = True)
        InitializeComponent()

        m_dFilter = dFilter
        nNeuLaden = NeuLaden
        LoadFormular()
    End Sub

    Private Sub DebiVerwStapelverarbeitung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowData(nNeuLaden)
    End Sub

    ''' <summary>
    ''' Grid options are restored only once the form is visible. Footer formats, which LoadGridData
    ''' already applied during Load, are applied again after the options are loaded.
    ''' </summary>
    Private Sub DebiVerwStapelverarbeitung_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        grdAuswahl.LoadOptions()
        Call LoadFooter()
    End Sub

    Private Sub DebiVerwStapelverarbeitung_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    ''' <summary>
    ''' Writes to the same registry section and key that LoadFormular reads. With no account chosen
    ''' nothing is written, so any previously stored ID stays in place.
    ''' </summary>
    Private Sub DebiVerwZahlungsausgang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not m_Bankkonto Is Nothing Then
            RegistryInt.SaveSetting(RegistrySection.DebitorenEin, "DebiZahlung_Bankverbindung", m_Bankkonto.ID)
        End If
    End Sub


    ''' <summary>
    ''' Sets up the screen state that does not depend on the grid data: the right-click handler for
    ''' the form surface, the saved bank account, today's payment date, and the three FiBu account
    ''' combos with their configured default accounts.
    ''' </summary>
    Private Sub LoadFormular()
        ' A right click on the form surface, outside the grid, reaches Control_MouseDown, which
        ' builds the popup without the grid-only entries.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = New System.Windows.Forms.MouseEventHandler(AddressOf Control_MouseDown)

        Dim iID As Integer
        ' -1 is the fallback when no ID is stored. In that case the bank fields stay empty until
        ' the user picks an account.
        iID = RegistryInt.GetSetting(RegistrySection.DebitorenEin, "DebiZahlung_Bankverbindung", -1)
        If Not iID = -1 Then
            m_Bankkonto = New Bankkonto(iID)
            ' Called on the new instance before SetBankverbindung copies its fields into the text
            ' boxes.
            m_Bankkonto.Nachlesen()
            SetBankverbindung()
        End If

        ' Default payment date. ZahlungsausgangBuchen also falls back to today through
        ' UtilDate.NZ.
        txtZahlDatum.Text = DateTime.Today
        FiBuConnect.FiBuComboSetzenDebiUndAllg(cmbmcSkontokonto)
        FiBuConnect.FiBuComboSetzenDebiUndAllg(cmbmcMindkonto)
        FiBuConnect.FiBuComboSetzenDebiUndAllg(cmbmcSichkonto)

        ' Each combo is preset with the debtor account configured for its kind: Skonto,
        ' Gewährleistung for the reduction combo, and Sicherheit. These are the accounts
        ' ZahlungsausgangBuchen later passes along for the deduction columns.
        cmbmcSkontokonto.Text = FiBuKonten.GetDebitorFiBuKonto(Quatero.Debitoren.Allgemein.DebitorEvrovanKonto.Skonto, "")
        cmbmcMindkonto.Text = FiBuKonten.GetDebitorFiBuKonto(Quatero.Debitoren.Allgemein.DebitorEvrovanKonto.Gewährleistung, "")
        cmbmcSichkonto.Text = FiBuKonten.GetDebitorFiBuKonto(Quatero.Debitoren.Allgemein.DebitorEvrovanKonto.Sicherheit, "")

    End Sub

    ''' <summary>
    ''' Single entry point for reloading. The Load event and every popup action that changes data
    ''' come through here.
    ''' </summary>
    Private Sub ShowData(ByVal NeuLaden As Boolean)
        LoadGridData(NeuLaden)
    End Sub

    Private Delegate Sub DelLoadGridData(ByVal NeuLaden As Boolean)
    ''' <summary>
    ''' Fetches the filtered table, binds it through bs to the navigator and the grid, and then
    ''' configures the columns. Column settings must come after the rebinding because the grid
    ''' builds its columns when DataSource is set.
    ''' </summary>
    Private Sub LoadGridData(ByVal NeuLaden As Boolean)

        SqlRe = DebiConnect.GetDebitoren_ZahlungGefiltert(m_dFilter, NeuLaden)
        ' DataColumn.DefaultValue makes rows added to the table start with a payment amount of 0
        ' instead of DBNull.
        SqlRe.DataTable.Columns.Item("Zahlbetrag").DefaultValue = 0

        Me.bs.DataSource = SqlRe.DataTable
        Me.bNavAuswahl.BindingSource = Me.bs

        ' Clearing DataSource first makes the grid rebuild its columns even though bs is the same
        ' binding source object as on the previous load.
        grdAuswahl.DataSource = Nothing
        grdAuswahl.DataSource = Me.bs

        ' ID and the three deduction input columns start hidden. Each deduction column is revealed
        ' by CellValueChanged once the user picks that kind of deduction.
        grdAuswahl.Columns.Item("ID").Visible = False
        grdAuswahl.Columns.Item("SkontoEingabe").Visible = False
        grdAuswahl.Columns.Item("MinderungEingabe").Visible = False
        grdAuswahl.Columns.Item("SicherheitEingabe").Visible = False
        grdAuswahl.Columns.Item("Mahnstufe").DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        grdAuswahl.Columns.Item("Mahnstufe").HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        ' Sorting by the amount column is turned off.
        grdAuswahl.Columns.Item("Zahlbetrag").SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        grdAuswahl.Columns.Item("SicherheitEingabe").HeaderText = "GewährlEingabe"

        ' Names the user-editable columns: the selection flag, the payment amount and the three
        ' deduction inputs.
        grdAuswahl.EvrovanDGVEditColumns = New String() {"Auswahl", "Zahlbetrag", "SkontoEingabe", "MinderungEingabe", "SicherheitEingabe"}
        grdAuswahl.SetColumnFormat("Auswahl", EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grdAuswahl.SetColumnFormat("Zahlbetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("SkontoEingabe", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("MinderungEingabe", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("SicherheitEingabe", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("Zahlbetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("RechBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("ZahlungBisher", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("Mahngebühr", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("RechDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdAuswahl.SetColumnFormat("MahnDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdAuswahl.SetColumnFormat("FälligAm", EvrovanDataGridViewColumnFormat.Datum)
        grdAuswahl.SetColumnFormat("ZahlDatum", EvrovanDataGridViewColumnFormat.Datum)

        Call LoadFooter()
    End Sub

    ''' <summary>
    ''' Applies amount formatting to the footer totals of four columns and repaints the footer. It
    ''' is called after each load and again when the form is shown.
    ''' </summary>
    Private Sub LoadFooter()
        grdAuswahlFooter.SetFooterColumnBetragFormat("Zahlbetrag")
        grdAuswahlFooter.SetFooterColumnBetragFormat("OPBetrag")
        grdAuswahlFooter.SetFooterColumnBetragFormat("Mahngebühr")
        grdAuswahlFooter.SetFooterColumnBetragFormat("RechBetrag")
        grdAuswahlFooter.Refresh()
    End Sub


    ''' <summary>
    ''' Whatever Bankkonto.Suchen returns replaces m_Bankkonto. If that is Nothing,
    ''' SetBankverbindung leaves the text boxes unchanged and the close handler stores no ID.
    ''' </summary>
    Private Sub btnBankverbindung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBankverbindung.Click
        m_Bankkonto = Quatero.Basis.Bankkonto.Suchen()
        SetBankverbindung()
    End Sub

    Private Sub grdAuswahl_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdAuswahl.DataError
        If (Not e.Exception Is Nothing AndAlso TypeOf e.Exception Is ArgumentException) Then

        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on the selection checkbox. The current value is inverted with UtilBool.Change
    ''' and handed to SetDatenAuswahl for that row, which then fills or clears the payment amount.
    ''' Header clicks (row -1) and other columns are ignored.
    ''' </summary>
    Private Sub grdAuswahl_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellContentClick

        If (e.RowIndex <> -1) AndAlso (e.ColumnIndex = grdAuswahl.Columns.Item("Auswahl").Index) Then
            If e.RowIndex = -1 Then
                Exit Sub
            Else
                SyncLock grdAuswahl
                    SetDatenAuswahl(UtilBool.Change(grdAuswahl.Item(e.ColumnIndex, e.RowIndex).Value), e.RowIndex)
                End SyncLock
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the payment amount and each deduction cell in bold when the row is selected and the
    ''' value is above 0, so entered amounts stand out in marked rows.
    ''' </summary>
    Private Sub grdAuswahl_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdAuswahl.CellPainting
        If e.RowIndex >= 0 AndAlso grdAuswahl.Item("Auswahl", e.RowIndex).Value = True Then
            If grdAuswahl.Columns.Item("Zahlbetrag").Index = e.ColumnIndex AndAlso _
                UtilDouble.NZ(grdAuswahl.Item("Zahlbetrag", e.RowIndex).Value) > 0 Then
                Dim fnt As System.Drawing.Font = New Drawing.Font(e.CellStyle.Font.FontFamily, _
                                       e.CellStyle.Font.Size, _
                                       System.Drawing.FontStyle.Bold, _
                                       e.CellStyle.Font.Unit)
                e.CellStyle.Font = fnt
            ElseIf grdAuswahl.Columns.Item("SkontoEingabe").Index = e.ColumnIndex AndAlso _
                UtilDouble.NZ(grdAuswahl.Item("SkontoEingabe", e.RowIndex).Value) > 0 Then
                Dim fnt As System.Drawing.Font = New Drawing.Font(e.CellStyle.Font.FontFamily, _
                                      e.CellStyle.Font.Size, _
                                      System.Drawing.FontStyle.Bold, _
                                      e.CellStyle.Font.Unit)
                e.CellStyle.Font = fnt

            ElseIf grdAuswahl.Columns.Item("MinderungEingabe").Index = e.ColumnIndex AndAlso _
                UtilDouble.NZ(grdAuswahl.Item("MinderungEingabe", e.RowIndex).Value) > 0 Then
                Dim fnt As System.Drawing.Font = New Drawing.Font(e.CellStyle.Font.FontFamily, _
                                      e.CellStyle.Font.Size, _
                                      System.Drawing.FontStyle.Bold, _
                                      e.CellStyle.Font.Unit)
                e.CellStyle.Font = fnt
            ElseIf grdAuswahl.Columns.Item("SicherheitEingabe").Index = e.ColumnIndex AndAlso _
                UtilDouble.NZ(grdAuswahl.Item("SicherheitEingabe", e.RowIndex).Value) > 0 Then
                Dim fnt As System.Drawing.Font = New Drawing.Font(e.CellStyle.Font.FontFamily, _
                                      e.CellStyle.Font.Size, _
                                      System.Drawing.FontStyle.Bold, _
                                      e.CellStyle.Font.Unit)
                e.CellStyle.Font = fnt
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking a cell selects its row first, so CreatePopUpMenue reads that row's RechNr for
    ''' the show-debtor entry.
    ''' </summary>
    Private Sub grdAuswahl_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                grdAuswahl.SelectRow(e.RowIndex)
                CreatePopUpMenue(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the payment amount is edited, the selection follows it: a value above 0 marks the row,
    ''' and 0 or a negative value unmarks it. For example, typing 150 sets Auswahl to True, and
    ''' typing 0 clears it.
    ''' </summary>
    Private Sub grdAuswahl_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellValidated
        If e.ColumnIndex = grdAuswahl.Columns.Item("Zahlbetrag").Index Then
            Dim dZahlbetrag As Double
            dZahlbetrag = UtilDouble.NZ(grdAuswahl.Item("Zahlbetrag", e.RowIndex).Value)

            If dZahlbetrag > 0 Then
                grdAuswahl.Item("Auswahl", e.RowIndex).Value = True
            Else

                grdAuswahl.Item("Auswahl", e.RowIndex).Value = False

            End If
        End If
    End Sub
    ''' <summary>
    ''' When a payment amount above 0 differs from the open amount and no deduction has been entered
    ''' yet, asks through DebiVerwZahlungAuswahl how to book the difference. The rounded difference
    ''' is then written into the chosen deduction column. Example: OPBetrag 1000 and Zahlbetrag 980
    ''' give dAbzuege 20, and choosing Skonto writes 20.00 into SkontoEingabe.
    ''' </summary>
    Private Sub grdAuswahl_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellValueChanged
        If e.ColumnIndex = grdAuswahl.Columns.Item("Zahlbetrag").Index Then
            Dim dZahlbetrag As Double
            dZahlbetrag = UtilDouble.NZ(grdAuswahl.Item("Zahlbetrag", e.RowIndex).Value)

            If dZahlbetrag > 0 Then
                Dim dOPBetrag As Double
                dOPBetrag = UtilDouble.NZ(grdAuswahl.Item("OPBetrag", e.RowIndex).Value)
                Dim dSkontoEingabe As Double
                dSkontoEingabe = UtilDouble.NZ(grdAuswahl.Item("SkontoEingabe", e.RowIndex).Value)
                Dim dMinderungEingabe As Double
                dMinderungEingabe = UtilDouble.NZ(grdAuswahl.Item("MinderungEingabe", e.RowIndex).Value)
                Dim dSicherheitEingabe As Double
                dSicherheitEingabe = UtilDouble.NZ(grdAuswahl.Item("SicherheitEingabe", e.RowIndex).Value)
                ' Only asks when all three deductions are 0, so changing the amount again after a
                ' deduction has been set does not ask a second time. An overpayment gives a
                ' negative difference, for example 1000 - 1010 = -10.
                If dZahlbetrag <> dOPBetrag AndAlso dSkontoEingabe = 0 AndAlso dMinderungEingabe = 0 AndAlso dSicherheitEingabe = 0 Then
                    Dim dAbzuege As Double = dOPBetrag - dZahlbetrag
                    Dim VertragAusDatum As Basis.Datentypen.DateRange = Nothing
                    ' The Debitor is built from the row's invoice number. VertragAusDatum is
                    ' filled by GetAuswahl and is used only in the warranty case.
                    Select Case DebiVerwZahlungAuswahl.GetAuswahl(New Debitor(UtilString.NZ(grdAuswahl.Item("RechNr", e.RowIndex).Value)), dAbzuege, True, VertragAusDatum)
                        Case DebiVerwZahlungAuswahl.AuswahlResult.SkontoEintragen
                            If grdAuswahl.Columns.Item("SkontoEingabe").Visible = False Then
                                grdAuswahl.Columns.Item("SkontoEingabe").Visible = True
                                ' Places the newly revealed column directly after the payment
                                ' amount column.
                                grdAuswahl.Columns.Item("SkontoEingabe").DisplayIndex = grdAuswahl.Columns.Item("Zahlbetrag").DisplayIndex + 1
                            End If
                            ' Rounds to two decimals so the cent amount is stored without
                            ' floating-point residue from the subtraction.
                            grdAuswahl.Item("SkontoEingabe", e.RowIndex).Value = Math.Round(dAbzuege, 2)
                        Case DebiVerwZahlungAuswahl.AuswahlResult.MinderungEintragen
                            If grdAuswahl.Columns.Item("MinderungEingabe").Visible = False Then
                                grdAuswahl.Columns.Item("MinderungEingabe").Visible = True
                                grdAuswahl.Columns.Item("MinderungEingabe").DisplayIndex = grdAuswahl.Columns.Item("Zahlbetrag").DisplayIndex + 1
                            End If
                            grdAuswahl.Item("MinderungEingabe", e.RowIndex).Value = Math.Round(dAbzuege, 2)
                        Case DebiVerwZahlungAuswahl.AuswahlResult.GewährleistungEintragen
                            If grdAuswahl.Columns.Item("SicherheitEingabe").Visible = False Then
                                grdAuswahl.Columns.Item("SicherheitEingabe").Visible = True
                                grdAuswahl.Columns.Item("SicherheitEingabe").DisplayIndex = grdAuswahl.Columns.Item("Zahlbetrag").DisplayIndex + 1
                            End If
                            grdAuswahl.Item("SicherheitEingabe", e.RowIndex).Value = Math.Round(dAbzuege, 2)
                            ' If the warranty choice returned a contract period, its start and end
                            ' are written to the row's VertragBeginn and VertragEnde.
                            If Not VertragAusDatum Is Nothing Then
                                grdAuswahl.Item("VertragBeginn", e.RowIndex).Value = VertragAusDatum.Von
                                grdAuswahl.Item("VertragEnde", e.RowIndex).Value = VertragAusDatum.Bis
                            End If
                    End Select
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Keeps an open, visible debtor form in step with the grid selection. Nothing is opened when
    ''' that form is closed or hidden.
    ''' </summary>
    Private Sub grdAuswahl_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswahl.SelectionChanged
        If Not _CurrentAnzeigeDebiForm Is Nothing AndAlso _CurrentAnzeigeDebiForm.Visible Then
            Call SelektiertenDebitorAnzeigen()
        End If
    End Sub


    ''' <summary>
    ''' Saves grid edits without starting any batch action.
    ''' </summary>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Exports the whole bound DataTable to a new Excel workbook, but only when CheckExcel
    ''' succeeds. Dates use day.month.year, identifiers are exported as text and amounts use two
    ''' decimals.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objExcel As ExcelCon = New ExcelCon()
        Dim excelFeldFormCol As ExcelConFeldFormatCollection = New ExcelConFeldFormatCollection()

        If objExcel.CheckExcel() = True Then
            Dim feldFormat As New ExcelConFeldFormat("RechDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("Mahndatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("FälligAm", "dd.MM.yyyy", UtilDatentyp.TypDate)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("ZahlDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("ZahlZiel", "dd.MM.yyyy", UtilDatentyp.TypDate)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("KdNr", "", UtilDatentyp.TypString)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("KdName", "", UtilDatentyp.TypString)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("RechNr", "", UtilDatentyp.TypString)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("VorgNr", "", UtilDatentyp.TypString)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("Zahlbetrag", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("SkontoEingabe", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("MinderungEingabe", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("SicherheitEingabe", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("OPBetrag", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("RechBetrag", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("ZahlungBisher", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)
            feldFormat = New ExcelConFeldFormat("Mahngebühr", "#,##0.00", UtilDatentyp.TypDouble)
            excelFeldFormCol.Add(feldFormat)

            objExcel.FeldFormatColl = excelFeldFormCol
            ' Columns hidden in the grid, such as ID and any deduction columns not yet revealed,
            ' are left out of the export.
            objExcel.InvisibleColsColl = Me.grdAuswahl.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
            objExcel.NewWorkbook(Nothing)
            objExcel.Export(DirectCast(bs.DataSource, DataTable), True)
            objExcel.Show()
        End If
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Registered in LoadFormular for the form surface. Passes False, so the popup omits select
    ''' all, deselect all and show debtor.
    ''' </summary>
    Private Sub Control_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CreatePopUpMenue(False)
        End If
    End Sub


    ''' <summary>
    ''' Builds and shows the context menu. DGVAuswahl True means the click came from a grid row and
    ''' adds the grid-only entries. The file entry reads "DTAUS erstellen" when BankAusgabeFormatTyp
    ''' is 0 and "SEPA-Datei erstellen" for any other value; both run popUp_DTAUS_Click.
    ''' </summary>
    Private Sub CreatePopUpMenue(ByVal DGVAuswahl As Boolean)
        Dim popUp As Quatero.Basis.Forms.PopUp = New Quatero.Basis.Forms.PopUp(Me)
        Dim strRechnungsNr As String = ""

        If grdAuswahl.SelectedRows.Count > 0 Then
            ' RechNr of the first selected row, used only in the show-debtor label. It stays empty
            ' when no row is selected.
            strRechnungsNr = grdAuswahl.SelectedRows(0).Cells.Item("RechNr").Value
        End If

        If DGVAuswahl Then
            popUp.AddItem("alle Markieren", "Haeckchen", New System.EventHandler(AddressOf popUp_AlleAuswählen_Click))
            popUp.AddItem("alle Abwählen", New System.EventHandler(AddressOf popUp_AlleAbwählen_Click))
            popUp.AddItemSeperator()
        End If
        If VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0) = 0 Then
            popUp.AddItem("DTAUS erstellen", "DTAUS", New System.EventHandler(AddressOf popUp_DTAUS_Click))
        Else
            popUp.AddItem("SEPA-Datei erstellen", "DTAUS", New System.EventHandler(AddressOf popUp_DTAUS_Click))
        End If
        popUp.AddItem("Zahlungseingänge buchen", "GeldStapel", New System.EventHandler(AddressOf popUp_ZahlungseingangBuchen_Click))
        popUp.AddItemSeperator()
        popUp.AddItem("Mahnungen drucken", "Drucken", New System.EventHandler(AddressOf popUp_MahnungenDrucken_Click))
        popUp.AddItem("Mahnstufe(n) zurücksetzen", New System.EventHandler(AddressOf popUp_MahnstufeZurücksetzen_Click))
        popUp.AddItem("Mahngebühren ausbuchen", New System.EventHandler(AddressOf popUp_MahngebührenAusbuchen_Click))

        popUp.AddItemSeperator()
        If DGVAuswahl Then
            popUp.AddItem("Debitor " & strRechnungsNr & " anzeigen", "Debitor", New System.EventHandler(AddressOf popUp_RechnungAnzeigen_Click))
            popUp.AddItemSeperator()
        End If
        popUp.AddItem("Letzte Buchungen...", "Legende", New System.EventHandler(AddressOf popUp_LetzteBuchungen_Click))

        popUp.Show()

    End Sub


    ''' <summary>
    ''' RowIdx -1 applies the selection to every row of the bound DataTable (select all or deselect
    ''' all); any other value applies it to that one grid row. Selecting sets Zahlbetrag to the open
    ''' amount minus the entered deductions, never below 0, and deselecting sets it to 0. Example:
    ''' OP 500, Skonto 10 and Sicherheit 25 give 465; deductions totalling more than 500 give 0.
    ''' </summary>
    Private Sub SetDatenAuswahl(ByVal Auswahl As Boolean, Optional ByVal RowIdx As Integer = -1)
        ' Commits a pending cell edit first, so a deduction typed but not yet committed is
        ' included in the subtraction.
        grdAuswahl.EndEdit()

        If RowIdx = -1 Then
            ' The grid's DataSource is bs, whose DataSource is the loaded DataTable. The
            ' select-all path writes to its DataRows directly instead of to the grid cells.
            Dim dtStapelZahl As System.Data.DataTable = TryCast(grdAuswahl.DataSource.DataSource, System.Data.DataTable)
            If Not dtStapelZahl Is Nothing Then
                For Each dr As System.Data.DataRow In dtStapelZahl.Rows
                    dr.Item("Auswahl") = Auswahl
                    If Auswahl = True Then
                        Dim dZahlbetrag As Double = UtilDouble.NZ(dr.Item("OPBetrag")) - UtilDouble.NZ(dr.Item("SkontoEingabe")) - UtilDouble.NZ(dr.Item("MinderungEingabe")) - UtilDouble.NZ(dr.Item("SicherheitEingabe"))

                        dr.Item("Zahlbetrag") = IIf(dZahlbetrag < 0, 0, dZahlbetrag)
                    Else
                        dr.Item("Zahlbetrag") = 0
                    End If
                Next
            End If
        Else
            ' Skips indexes at or beyond the grid's row count.
            If RowIdx < grdAuswahl.Rows.Count Then
                If Auswahl = True Then
                    ' Zahlbetrag als OP-Betrag übernehmen
                    Dim dZahlbetrag As Double = UtilDouble.NZ(grdAuswahl.Rows(RowIdx).Cells("OPBetrag").Value) - UtilDouble.NZ(grdAuswahl.Rows(RowIdx).Cells("SkontoEingabe").Value) - UtilDouble.NZ(grdAuswahl.Rows(RowIdx).Cells("MinderungEingabe").Value) - UtilDouble.NZ(grdAuswahl.Rows(RowIdx).Cells("SicherheitEingabe").Value)
                    grdAuswahl.Rows(RowIdx).Cells("Zahlbetrag").Value = IIf(dZahlbetrag < 0, 0, dZahlbetrag)
                    grdAuswahl.Rows(RowIdx).Cells("Auswahl").Value = True
                Else
                    ' Zahlbtrag auf 0 setzen
                    grdAuswahl.Rows(RowIdx).Cells("Zahlbetrag").Value = 0
                    grdAuswahl.Rows(RowIdx).Cells("Auswahl").Value = False
                End If

            End If
        End If
        ' Refreshes the edited cell, ends editing, and moves focus to the bank button and back to
        ' the grid. This closes any cell edit still open and repaints the grid, including the bold
        ' formatting, with the new amounts.
        grdAuswahl.RefreshEdit()

        grdAuswahl.EndEdit()
        btnBankverbindung.Focus()
        grdAuswahl.Refresh()
        grdAuswahl.Focus()
    End Sub

    ''' <summary>
    ''' Copies the bank account's fields into the text boxes. DatenAufbereiten and
    ''' ZahlungsausgangBuchen read the bank data from these boxes, not from m_Bankkonto. With no
    ''' account, the boxes keep their content.
    ''' </summary>
    Private Sub SetBankverbindung()
        If Not m_Bankkonto Is Nothing Then
            txtBankName.Text = m_Bankkonto.Kreditinstitut
            txtBLZ.Text = m_Bankkonto.BLZ
            txtBIC.Text = m_Bankkonto.BIC
            txtIBAN.Text = m_Bankkonto.IBAN
            txtBankkontoNr.Text = m_Bankkonto.Kontonummer
            txtBankKontoInhaber.Text = m_Bankkonto.Kontoinhaber
            txtBankGegenkonto.Text = m_Bankkonto.FibuKontoNr
        End If
    End Sub

    ''' <summary>
    ''' Commits the grid and then the binding source, so the last edited cell reaches the table
    ''' before saving. Callers abort their action when the save returns False.
    ''' </summary>
    Private Function SaveData() As Boolean
        grdAuswahl.EndEdit()
        bs.EndEdit()

        ' Reassigns the table bound in bs, which is the table LoadGridData took from SqlRe, before
        ' SaveChanges writes the changes.
        SqlRe.DataTable = DirectCast(bs.DataSource, DataTable)
        Return SqlRe.SaveChanges()
    End Function

    ''' <summary>
    ''' Posts the selected payments with the payment date, the bank counter account, the three
    ''' deduction accounts and ZahlTyp. The bank text is the account number, or the IBAN when the
    ''' number is empty, followed by a space and the bank name.
    ''' </summary>
    Private Function ZahlungsausgangBuchen(ByVal ZahlTyp As DebiConnect.DebiZahlTyp) As Boolean
        Dim strBankKontoNummer As String
        If UtilString.IsStringLeer(txtBankkontoNr.Text) Then
            strBankKontoNummer = UtilString.NZ(txtIBAN.Text)
        Else
            strBankKontoNummer = UtilString.NZ(txtBankkontoNr.Text)
        End If

        Return DebiConnect.Debitoren_ZahlungsausgangBuchen( _
        UtilDate.NZ(txtZahlDatum.Text, DateTime.Today), txtBankGegenkonto.Text, cmbmcSkontokonto.Text, cmbmcMindkonto.Text, cmbmcSichkonto.Text, ZahlTyp, strBankKontoNummer & " " & UtilString.NZ(txtBankName.Text))
    End Function

    ''' <summary>
    ''' Fills DebiVerw_DTAUS for this computer and opens the BankDTAUS dialog. For every selected
    ''' row whose address has Gruppe 1, one row is inserted with receiver and payer bank data, the
    ''' split amount, purpose lines and the Skonto rate. The chosen Vorlage is returned ByRef, and
    ''' the function returns True only when the dialog ends with OK.
    ''' </summary>
    Private Function DatenAufbereiten(ByVal Ansicht As Quatero.FiBu.BankDTAUS.Ansicht, Optional ByRef Vorlage As Integer = -1) As Boolean
        Dim dtZahlung As System.Data.DataTable
        Dim strZahlbetrag As String
        Dim strGläubigerID As String = VorgabeStr.GetVorgabewert("FIRMA_GläubigerID", "")
        Dim strComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

        ' Removes only this computer's earlier rows, so the dialog sees just this run, while other
        ' workstations' rows, scoped by RechnerId, stay untouched.
        DebiConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_DTAUS WHERE RechnerId='" & Replace(DebiConnect.SqlConnector.GetSqlComputerId, "'", "''") & "'")
        ' Lastschriftsequenz falls back to 'FRST' when the address has none or an empty one.
        dtZahlung = DebiConnect.SqlConnector.GetData("SELECT d.*, a.Name1 As AdrKdName1, a.BLZ, a.BankName, a.BankKontoNummer, a.KontoInhaber, a.IBAN, a.BIC, " & _
                                         " a.Mandatsnummer, a.MandatsDatum, (CASE WHEN (LEN(isnull(a.Lastschriftsequenz,'')) > 0) THEN a.Lastschriftsequenz ELSE 'FRST' END) As [Lastschriftsequenz], " & _
                                         " d.SkontoEingabe " & _
                                         " FROM DebiVerw_TempAuswahlErweitert As d INNER JOIN " & _
                                              " Adressen As a ON d.KdNr=a.Nummer AND (isnull(a.Gruppe,0)=1) AND Auswahl=1 AND RechnerID='" & Replace(DebiConnect.SqlConnector.GetSqlComputerId, "'", "''") & "'")

        ' Stays 0 when no bank account has been chosen.
        Dim lngFibuSachkontoBankID As Integer
        If Not (m_Bankkonto Is Nothing) Then
            lngFibuSachkontoBankID = m_Bankkonto.ID
        End If

        Dim rows As DataRow
        For Each rows In dtZahlung.Rows
            Dim strRechnungsNr As String = UtilString.NZ(rows.Item("RechNr"))
            Dim lngKDNr As Integer = UtilInt.NZ(rows.Item("KdNr"))

            Dim sqlParam As EvrovanSqlCommandBuilder = New EvrovanSqlCommandBuilder
            sqlParam.SetTable("DebiVerw_DTAUS")
            sqlParam.AddParameter("RechnerId", SqlDbType.VarChar, strComputerID)
            ' Text values are cut to fixed widths: BLZ 8, account number 10, IBAN 34 and BIC 11
            ' characters. The payer values come from the bank text boxes.
            sqlParam.AddParameter("EmpfBLZ", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(rows.Item("BLZ")), 8))
            sqlParam.AddParameter("EmpfKonto", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(rows.Item("BankKontoNummer")), 10))
            sqlParam.AddParameter("EmpfIBAN", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(rows.Item("IBAN")), 34))
            sqlParam.AddParameter("EmpfBIC", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(rows.Item("BIC")), 11))
            sqlParam.AddParameter("AuftrBLZ", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtBLZ.Text), 8))
            sqlParam.AddParameter("AuftrKonto", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtBankkontoNr.Text), 10))
            sqlParam.AddParameter("AuftrIBAN", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtIBAN.Text), 34))
            sqlParam.AddParameter("AuftrBIC", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(txtBIC.Text), 11))

            sqlParam.AddParameter("GläubigerID", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(strGläubigerID), 35))
            sqlParam.AddParameter("Mandatsnummer", SqlDbType.VarChar, UtilString.NZLeft(rows.Item("Mandatsnummer"), 35))
            sqlParam.AddParameter("MandatsDatum", SqlDbType.VarChar, UtilDate.NZ(rows.Item("MandatsDatum")))
            sqlParam.AddParameter("Lastschriftsequenz", SqlDbType.VarChar, UtilString.NZLeft(rows.Item("Lastschriftsequenz"), 10))

            sqlParam.AddParameter("AuftrKontoID", SqlDbType.Int, CStr(lngFibuSachkontoBankID))

            ' The amount is split into whole euros and cents. If GetNachkomma returns text such as
            ' "0,5", the part after the comma, "5", is kept and padded to "50". With 123.5,
            ' BetragEUR becomes Fix(123.5) = 123 and BetragEURCent becomes "50". Longer text is
            ' cut to two characters.
            strZahlbetrag = UtilDouble.GetNachkomma(rows.Item("Zahlbetrag"))
            If strZahlbetrag.Split(",").Count > 1 Then
                strZahlbetrag = strZahlbetrag.Split(",").ElementAt(1)
            End If

            strZahlbetrag = IIf( _
                DirectCast(strZahlbetrag, String).Length = 1, _
            DirectCast(strZahlbetrag, String) & "0", _
            UtilString.Left(strZahlbetrag, 2))
            sqlParam.AddParameter("BetragEURCent", SqlDbType.VarChar, strZahlbetrag)
            sqlParam.AddParameter("BetragEUR", SqlDbType.VarChar, Fix(rows.Item("Zahlbetrag")))
            ' The unsplit amount is stored as well, as a float.
            sqlParam.AddParameter("Betrag", SqlDbType.Float, UtilDouble.NZ(rows.Item("Zahlbetrag")))
            sqlParam.AddParameter("Empfänger", SqlDbType.VarChar, UtilString.Left(UtilString.NZ(rows.Item("AdrKdName1")), 27))
            sqlParam.AddParameter("Auftraggeber", SqlDbType.VarChar, UtilString.Left(txtBankKontoInhaber.Text, 27))

            ' Purpose lines come from Debitor.GetVerwendungszweck for the invoice and customer.
            ' The first two lines are cut to 27 characters and the third to 86.
            sqlParam.AddParameter("Verwendg1", SqlDbType.VarChar, UtilString.Left(Debitor.GetVerwendungszweck(Debitor.DebiVerwendungszweck.Verwendungszweck1, strRechnungsNr, lngKDNr, Debitor.DebiVerwendungszweck.Verwendungszweck2), 27))
            sqlParam.AddParameter("Verwendg2", SqlDbType.VarChar, UtilString.Left(Debitor.GetVerwendungszweck(Debitor.DebiVerwendungszweck.Verwendungszweck2, strRechnungsNr, lngKDNr, Debitor.DebiVerwendungszweck.Verwendungszweck3), 27))
            sqlParam.AddParameter("Verwendg3", SqlDbType.VarChar, UtilString.Left(Debitor.GetVerwendungszweck(Debitor.DebiVerwendungszweck.Verwendungszweck3, strRechnungsNr, lngKDNr, Debitor.DebiVerwendungszweck.Verwendungszweck3), 86))
            sqlParam.AddParameter("Währung", SqlDbType.VarChar, UtilString.Left(Waehrung.GetHauswaehrung.GetWKZID(1), 1))
            sqlParam.AddParameter("RechNr", SqlDbType.VarChar, UtilString.NZ(rows.Item("RechNr")))
            sqlParam.AddParameter("KundNummer", SqlDbType.Int, CStr(UtilInt.NZ(rows.Item("KdNr"))))
            ' Gruppe is fixed at 1, matching the address filter in the query above.
            sqlParam.AddParameter("Gruppe", SqlDbType.Int, "1")

            ' Skonto rate as a percentage of the invoice amount, rounded to two decimals. Example:
            ' 30 Skonto on 1000 gives 3.00. An invoice amount of 0 leaves the rate at 0 instead of
            ' dividing by zero.
            Dim dRechBetrag As Double = UtilDouble.NZ(rows.Item("RechBetrag"))
            Dim dSkontoSatz As Double = 0
            If dRechBetrag <> 0 Then
                dSkontoSatz = Math.Round(UtilDouble.NZ(rows.Item("SkontoEingabe")) * 100 / dRechBetrag, 2)
            End If
            sqlParam.AddParameter("SkontoSatz", SqlDbType.Float, dSkontoSatz)
            sqlParam.AddParameter("SkontoBetrag", SqlDbType.Float, UtilDouble.NZ(rows.Item("SkontoEingabe")))
            sqlParam.AddParameter("RechBetrag", SqlDbType.Float, UtilDouble.NZ(rows.Item("RechBetrag")))
            sqlParam.AddParameter("RechDatum", SqlDbType.VarChar, UtilDate.NZ(rows.Item("RechDatum")))
            sqlParam.GetInsertCommand.ExecuteNonQuery()

        Next

        Dim frmDTAUS As Quatero.FiBu.BankDTAUS = New BankDTAUS(Ansicht)
        Dim result As Windows.Forms.DialogResult = frmDTAUS.ShowDialog()
        ' Vorlage is taken from the dialog whatever button closed it.
        Vorlage = frmDTAUS.Vorlage
        If result = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Prepares the file data and, outside test mode, minimizes the main DebiVerw form and runs the
    ''' Access routine DebiVerw_DTSchreiben with this computer's ID. Returns False only when the
    ''' preparation dialog was not confirmed.
    ''' </summary>
    Private Function DTAUSschreiben() As Boolean
        Dim intVorlageID As Integer

        If DatenAufbereiten(Quatero.FiBu.BankDTAUS.Ansicht.Debitoren, intVorlageID) = False Then
            Return False
        End If

        If Not App.IsTest Then
            Dim objForm As DebiVerw = DebiVerw.Create()
            ' Stores the current window state before minimizing, so ActivateForm can restore it
            ' afterwards.
            objForm.EvrovanFormLastWindowState = objForm.WindowState
            objForm.WindowState = FormWindowState.Minimized
            App.AccessApplication.Run("DebiVerw_DTSchreiben", DebiConnect.SqlConnector.GetSqlComputerId)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills DebiVerw_MahnungDrucken_Auswahl for this computer from the selected rows joined with
    ''' their invoices, ordered by customer number. For each invoice it works out the dunning level
    ''' and fee, the deductions already booked and the print currency factor. Returns True once all
    ''' rows are written and the optional fee merge has run.
    ''' </summary>
    Private Function DatenAufbereiten_MahnungDrucken() As Boolean
        Dim dtZahlung As System.Data.DataTable
        Dim strHauswaehrung As String = Waehrung.GetHauswaehrung.WKZ
        Dim dMahnGebuehr As Double
        Dim iMahnStufe As Integer
        Dim dAbzüge As Double
        Dim DrkWährungFaktor As Double
        Dim AnwendeZinsNeuBerechnung As Boolean = VorgabeBool.GetVorgabewert("DebiMahn_VerzugszinsenNeuBerech", False)

        DebiConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_MahnungDrucken_Auswahl WHERE RechnerId='" & Replace(DebiConnect.SqlConnector.GetSqlComputerId, "'", "''") & "'")
        dtZahlung = DebiConnect.SqlConnector.GetData( _
            "SELECT d.*, r.ExtBemerkung, r.DruckBetrag FROM DebiVerw_TempAuswahlErweitert As d " & _
            " INNER JOIN DebiVerw_Rechnungen As r ON d.RechNr=r.RechNr WHERE d.Auswahl=1 AND d.RechnerID='" & Replace(DebiConnect.SqlConnector.GetSqlComputerId, "'", "''") & "' " & _
            " ORDER BY d.KdNr")

        Dim rows As DataRow
        For Each rows In dtZahlung.Rows

            Dim sqlParam As EvrovanSqlCommandBuilder = New EvrovanSqlCommandBuilder
            sqlParam.SetTable("DebiVerw_MahnungDrucken_Auswahl")
            sqlParam.AddParameter("RechnerId", SqlDbType.VarChar, DebiConnect.SqlConnector.GetSqlComputerId)
            sqlParam.AddParameter("KdNr", SqlDbType.Int, CStr(UtilInt.NZ(rows.Item("KdNr"))))
            sqlParam.AddParameter("KdName", SqlDbType.VarChar, UtilString.NZ(rows.Item("KdName")))
            sqlParam.AddParameter("RechNr", SqlDbType.VarChar, UtilString.NZ(rows.Item("RechNr")))
            sqlParam.AddParameter("VorgNr", SqlDbType.VarChar, UtilString.NZ(rows.Item("VorgNr")))
            sqlParam.AddParameter("RechDatum", SqlDbType.VarChar, UtilString.NZ(rows.Item("RechDatum")))
            sqlParam.AddParameter("RechBetrag", SqlDbType.Decimal, UtilString.NZ(rows.Item("RechBetrag")))

            Dim tempDebitor As DebitorMahnkosten = Debitor.GetNeueMahngebühr(UtilString.NZ(rows.Item("RechNr")))
            iMahnStufe = CInt(UtilDouble.NZ(rows.Item("Mahnstufe")))
            ' At level 3 or higher, with interest recalculation switched off, the stored fee is
            ' kept and broken down by AusMahngebührBerechnen, and the level stays as it is.
            ' Otherwise new costs come from GetMahnkosten and levels below 3 rise by one. Example:
            ' level 1 becomes 2, and level 3 with recalculation on stays 3 with recalculated
            ' costs.
            If iMahnStufe >= 3 AndAlso AnwendeZinsNeuBerechnung = False Then
                dMahnGebuehr = UtilDouble.NZ(rows.Item("Mahngebühr"))
                tempDebitor.AusMahngebührBerechnen(dMahnGebuehr)
            Else
                dMahnGebuehr = tempDebitor.GetMahnkosten()

                If iMahnStufe < 3 Then
                    iMahnStufe += 1
                End If
            End If
            sqlParam.AddParameter("Mahngebühren", SqlDbType.Decimal, UtilString.ReplaceKomma(dMahnGebuehr))
            sqlParam.AddParameter("Mahnstufe", SqlDbType.Int, CStr(iMahnStufe))
            sqlParam.AddParameter("Mahnkosten_Gebührbetrag", SqlDbType.Decimal, UtilString.ReplaceKomma(tempDebitor.Betrag_Gebühren))
            sqlParam.AddParameter("Mahnkosten_Verzugszinsbetrag", SqlDbType.Decimal, UtilString.ReplaceKomma(tempDebitor.Betrag_Verzugszins))
            sqlParam.AddParameter("MahnDatum", SqlDbType.VarChar, DateTime.Today)
            sqlParam.AddParameter("ZahlungBisher", SqlDbType.Decimal, UtilDouble.NZ(rows.Item("ZahlungBisher")))
            sqlParam.AddParameter("OPBetrag", SqlDbType.Decimal, UtilDouble.NZ(rows.Item("OPBetrag")))
            sqlParam.AddParameter("FälligAm", SqlDbType.VarChar, UtilString.NZ(rows.Item("FälligAm")))
            sqlParam.AddParameter("Sachbearbeiter", SqlDbType.VarChar, UtilString.NZ(rows.Item("Sachbearbeiter")))
            sqlParam.AddParameter("ZahlZiel", SqlDbType.VarChar, UtilString.NZ(rows.Item("ZahlZiel")))
            sqlParam.AddParameter("ZahlDatum", SqlDbType.VarChar, UtilString.NZ(rows.Item("ZahlDatum")))
            sqlParam.AddParameter("ExtBemerkung", SqlDbType.VarChar, UtilString.NZ(rows.Item("ExtBemerkung")))

            ' Sums the invoice's bookings with OPBerechnung=1 on the accounts for credit notes,
            ' Skonto, reduction, security and warranty. isnull yields 0 when there are none.
            dAbzüge = DebiConnect.SqlConnector.GetOneValue("SELECT isnull(SUM(Betrag), 0) As Abzüge FROM DebiVerw_Buchungen WHERE OPBerechnung=1 AND " & _
            " (KontoEvrovan='VerbuchteGutschrift' OR KontoEvrovan='Skonto' OR KontoEvrovan='Minderung' " & _
            " OR KontoEvrovan='Sicherheit' OR KontoEvrovan='Gewährleistung') AND RechNr='" & Replace(UtilString.NZ(rows.Item("RechNr")), "'", "''") & "'")
            sqlParam.AddParameter("Abzüge", SqlDbType.Decimal, UtilString.NZ(dAbzüge, 0))
            sqlParam.AddParameter("Druckwährung", SqlDbType.VarChar, UtilString.NZ(rows.Item("Druckwährung"), strHauswaehrung))
            sqlParam.AddParameter("Hauswährung", SqlDbType.VarChar, strHauswaehrung)
            ' The factor is 1 when the print currency is empty or equals the home currency.
            ' Otherwise it comes from GetUmrechnungskursHausZuDruck, using the invoice amount and
            ' the negated print amount.
            If strHauswaehrung = UtilString.NZ(rows.Item("Druckwährung"), strHauswaehrung) Then
                DrkWährungFaktor = 1
            Else
                DrkWährungFaktor = Waehrung.GetUmrechnungskursHausZuDruck(UtilDouble.NZ(rows.Item("RechBetrag")), UtilDouble.NZ(rows.Item("DruckBetrag") * (-1)))
            End If
            sqlParam.AddParameter("DrkWährungFaktor", SqlDbType.Float, DrkWährungFaktor)
            sqlParam.GetInsertCommand.ExecuteNonQuery()
        Next

        ' With fees charged per dunning letter, the per-invoice fees are merged afterwards by
        ' Debitoren_MahngebürenZusammenfassen.
        If MahnEinstellungen.MahgebürenBerechnung = MahnEinstellungen.MahgebürenBerechnungOption.MahngebührenProMahnung Then
            DebiConnect.Debitoren_MahngebürenZusammenfassen()
        End If
        Return True
    End Function


    ''' <summary>
    ''' Outside test mode, printing proceeds only if the Access function
    ''' DebiVerwFreigeschaltenMahnung returns True. After an OK from the print dialog, its Gedruckt
    ''' flag is stored for the follow-up question about raising dunning levels.
    ''' </summary>
    Private Function MahnungDrucken() As Boolean

        If Not App.IsTest Then
            If App.AccessApplication.Run("DebiVerwFreigeschaltenMahnung") = False Then
                Return False
            End If
        End If

        Dim frmDrucken As DebiVerwMahnungDrucken = New DebiVerwMahnungDrucken()
        Dim result As DialogResult = frmDrucken.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            m_MahnungGedruckt = frmDrucken.Gedruckt
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A selection count of 0 shows an error message and returns False. Any other count returns
    ''' True.
    ''' </summary>
    Private Function DatenAusgewählt() As Boolean
        Select Case Quatero.Controls.UtilControls.GetAuswahlCount(grdAuswahl)
            Case 0
                EvrovanMsgBox.Show("Keine Rechnung ausgewählt!", EvrovanMsgBoxStyle.PictureCritical + EvrovanMsgBoxStyle.ButtonOKOnly, vbNullString, vbNullString, "DebiVerwStapel", "KeineRechAusgewählt")
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Restores the main DebiVerw form to the window state saved before DTAUSschreiben minimized
    ''' it, and activates it.
    ''' </summary>
    Private Sub ActivateForm()
        Dim frm As DebiVerw
        frm = DebiVerw.Create()
        frm.WindowState = frm.EvrovanFormLastWindowState
        frm.Activate()
    End Sub

    ''' <summary>
    ''' Opens a new debtor form for the selected invoice when none exists or the existing one is
    ''' hidden. Otherwise the visible form is reused to show that invoice.
    ''' </summary>
    Private Sub SelektiertenDebitorAnzeigen()
        If grdAuswahl.SelectedRows.Count > 0 Then
            Dim strRechnungsNr As String = UtilString.NZ(grdAuswahl.SelectedRows(0).Cells.Item("RechNr").Value)
            If _CurrentAnzeigeDebiForm Is Nothing OrElse Not _CurrentAnzeigeDebiForm.Visible Then
                _CurrentAnzeigeDebiForm = DebiConnect.DebitorenNeuÖffnen(strRechnungsNr)
            Else
                _CurrentAnzeigeDebiForm.ShowDebitor(strRechnungsNr)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Marks every row through SetDatenAuswahl with a wait cursor; Finally restores the normal
    ''' cursor even on error.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Me.Cursor = Cursors.WaitCursor
            SetDatenAuswahl(True)

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Unmarks every row and sets each payment amount to 0.
    ''' </summary>
    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Me.Cursor = Cursors.WaitCursor
            SetDatenAuswahl(False)

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs the dunning steps in order: save, check the selection, prepare the data, print. Only
    ''' after a completed print does it ask whether to raise the levels. Yes books the dunning with
    ''' the Mahngebühr account and today's date, then reloads the grid.
    ''' </summary>
    Protected Sub popUp_MahnungenDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            If Not SaveData() Then Exit Sub
            If Not DatenAusgewählt() Then Exit Sub
            If Not DatenAufbereiten_MahnungDrucken() Then Exit Sub
            If Not MahnungDrucken() Then Exit Sub

            If m_MahnungGedruckt Then
                If EvrovanMsgBox.Show("Ausgewählte Rechnungen Mahnstufe", EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo, "Erhöhen", "Nicht erhöhen", "DebiMahnen", "MahnungBuchen") = EvrovanMsgBoxResult.EvrovanYes Then
                    DebiConnect.Debitoren_MahnungenBuchen(FiBuKonten.GetDebitorFiBuKonto(Allgemein.DebitorEvrovanKonto.Mahngebühr, ""), DateTime.Today)
                    ShowData(True) 'Nach dem Speichern die Daten neu laden
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After a confirmation that defaults to No, resets the dunning levels and reloads.
    ''' </summary>
    Protected Sub popUp_MahnstufeZurücksetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            If Not SaveData() Then Exit Sub
            If Not DatenAusgewählt() Then Exit Sub

            If EvrovanMsgBox.Show("Mahnstufe wirklich zurücksetzen?", EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo, "Zurücksetzen", "Nicht zurücksetzen", "DebiStapelver", "Mahnstufe", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
                DebiConnect.Debitoren_MahnstufeZurück()
                ShowData(True) 'Nach dem Speichern die Daten neu laden
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' After a confirmation that defaults to No, writes off the dunning fees and reloads.
    ''' </summary>
    Protected Sub popUp_MahngebührenAusbuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            If Not SaveData() Then Exit Sub
            If Not DatenAusgewählt() Then Exit Sub

            If EvrovanMsgBox.Show("Mahngebühr bei Auswahl wirklich ausbuchen?", EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo, "Ausbuchen", "Nicht ausbuchen", "DebiStapelver", "Mahnausbuchen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
                DebiConnect.Debitoren_MahngebührenAusbuchen()
                ShowData(True) 'Nach dem Speichern die Daten neu laden
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Saves, checks the selection, writes the file and restores the main form. With
    ''' BankAusgabeFormatTyp 1 it offers to print the collection list and, if first-debit (FRST)
    ''' sequences exist, to switch them to recurring. Other non-zero values show the SEPA label in
    ''' the menu but skip both questions. Finally it asks whether to post the receipts as
    ''' DTAUSErstellt.
    ''' </summary>
    Protected Sub popUp_DTAUS_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Me.Cursor = Cursors.WaitCursor

            If Not SaveData() Then Exit Sub
            If Not DatenAusgewählt() Then Exit Sub
            If Not DTAUSschreiben() Then Exit Sub
            ActivateForm()

            If VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0) = 1 Then
                If EvrovanMsgBox.Show("Möchten Sie eine Bankeinzugsliste drucken?", EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo, "Druckvorschau", "Nicht drucken", "DebiSEPA", "ListeDrucken", "Debitoren SEPA Lastschrift") = EvrovanMsgBoxResult.EvrovanYes Then
                    Dim DruckProvider As DebiDruckProvider = New DebiDruckProvider()
                    DruckProvider.Drucken_Bankeinzugsliste(True)
                End If
                If DebiConnect.GetDebiVerwDTAUS_FirstSequenzCount() > 0 Then
                    If EvrovanMsgBox.Show("Ersteinzug Lastschriftsätze auf Folgeeinzug setzen?", EvrovanMsgBoxStyle.ButtonYesNo, "Folgeinzug setzen", "Ersteinzug belassen", "DebiSEPA", "SequenzÄndern", "Debitoren SEPA Lastschrift") = EvrovanMsgBoxResult.EvrovanYes Then
                        DebiConnect.DebitorenDTAUSAdressen_SetFirstToRecurrent()
                    End If
                End If
            End If
            If EvrovanMsgBox.Show("Ausgewählte Rechnungen Zahlungseingang", EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo, "Buchen", "Nicht buchen", "DebiZahleingang", "DTAUS_ZEBuchen") = EvrovanMsgBoxResult.EvrovanYes Then
                ZahlungsausgangBuchen(DebiConnect.DebiZahlTyp.DTAUSErstellt)
                ' Reloads only after posting, so the grid shows the new open amounts.
                ShowData(True) 'Nach dem Speichern die Daten neu laden
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Saves, checks the selection, posts the selected payments as Stapelbuchung and reloads the
    ''' grid.
    ''' </summary>
    Protected Sub popUp_ZahlungseingangBuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            If Not SaveData() Then Exit Sub
            If Not DatenAusgewählt() Then Exit Sub
            ZahlungsausgangBuchen(DebiConnect.DebiZahlTyp.Stapelbuchung)
            ShowData(True) 'Nach dem Speichern die Daten neu laden
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dialog of recent debtor bookings and reloads the grid only when it closes with OK.
    ''' </summary>
    Protected Sub popUp_LetzteBuchungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm As Quatero.FiBu.LetzteBuchungen = New Quatero.FiBu.LetzteBuchungen(Quatero.FiBu.LetzteBuchungen.Ansicht.Debitorbuchungen)
        Dim Result As DialogResult
        Result = frm.ShowDialog
        If Result = Windows.Forms.DialogResult.OK Then
            ShowData(True)
        End If
    End Sub

    ''' <summary>
    ''' Shows the debtor for the selected row, if a row is selected.
    ''' </summary>
    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdAuswahl.SelectedRows.Count > 0 Then
            Call SelektiertenDebitorAnzeigen()
        End If
    End Sub

End Class
