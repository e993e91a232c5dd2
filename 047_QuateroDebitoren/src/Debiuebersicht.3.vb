' Drives a debtor invoice overview form: a filtered grid of open items, a detail area bound to one
' invoice record, and a grid of that invoice's bookings. A search, a search macro or ShowRechnung
' sets m_Filter, and ShowData loads the open-item list into bs. Selecting a grid row calls
' ShowDetails, which reloads the invoice into bsRech, binds the detail controls on first use,
' fills derived fields and resets m_Status. Shared state ties the parts together: m_Status,
' m_Filter, m_SelRechNr, Init, and lblGoBD.Visible, which ShowDetails sets from the record's GoBD
' lock and the context menus read to disable deleting and splitting.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Adressen.Allgemein.AdressenMakros
Imports Quatero.FiBu.Suchmakros
Imports Quatero.Controls
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Debitoren.Allgemein.KundenDebitoren
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Dokumente.Docbox.Allgemein
Imports Quatero.Docbox.Allgemein
Imports Quatero.Dokumente.Daten
Imports Quatero.FiBu
Imports Quatero.Kostenueberwachung.Datenzugriff

Partial Public Class Debiuebersicht
    Inherits EvrovanForm


#Region "Events"

    ''' <summary>
    ''' Builds the list menu on each click; the "Auswahl" image on the fuzzy-search item marks that
    ''' m_UngenaueSuche is currently on.
    ''' </summary>
    Private Sub btnMenue_Click(sender As System.Object, e As System.EventArgs) Handles btnMenue.Click

        Dim popUp As New PopUp(Me)

        popUp.AddItem("Offene Rechnungen", AddressOf popUp_MenueOffeneRech_Click)
        popUp.AddItem("Bezahlte Rechnungen", AddressOf popUp_MenueBezahlteRech_Click)
        popUp.AddItem("Alle Rechnungen", AddressOf popUp_MenueAlleRech_Click)

        popUp.AddItemSeperator()

        If m_UngenaueSuche Then
            popUp.AddItem("Ungenaue Suche", "Auswahl", AddressOf popUp_UngenaueSuche_Click)
        Else
            popUp.AddItem("Ungenaue Suche", AddressOf popUp_UngenaueSuche_Click)
        End If

        popUp.Show()
    End Sub

    Private Sub btnSuchMakros_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchMakros.Click

        ' Hands the macro dialog a delegate to this form's ShowData, so the list can be reloaded
        ' from inside the modal dialog.
        Dim frm As New Suchmakros(SuchmakrosAnsicht.Debitoren, AddressOf Me.ShowData)
        frm.ShowDialog()

    End Sub

    Private Sub txtSuchBegriff_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuchBegriff.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Each Return press builds a fresh filter from the search text and the current fuzzy
            ' flag, replacing any earlier filter, including one set by ShowRechnung.
            m_Filter = New DebiGetOPFilter(Me.txtSuchBegriff.Text, m_UngenaueSuche)
            Me.ShowData()
        End If
    End Sub

    Private Sub grdOPs_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdOPs.SelectionChanged

        'Bei ersten laden ist grid leer
        If Me.grdOPs.SelectedRows Is Nothing Then
            'noch nie
        Else
            ' CheckDatensatzLeave must approve leaving the current record first; if it refuses,
            ' the grid selection still moves but the details keep showing the old invoice.
            If Me.grdOPs.SelectedRows.Count > 0 Then
                If Me.CheckDatensatzLeave() Then
                    ' m_SelRechNr is read later by Control_MouseDown to enable the invoice
                    ' document item, and the KdNr and VorgNr values are kept as backups of the
                    ' selected row.
                    m_SelRechNr = Me.grdOPs.SelectedRows(0).Cells("RechNr").Value
                    m_BackupKdNr = UtilInt.NZ(Me.grdOPs.SelectedRows(0).Cells("KdNr").Value)
                    m_BackupVorgNr = Me.grdOPs.SelectedRows(0).Cells("VorgNr").Value
                    Me.ShowDetails(m_SelRechNr, False)
                End If
            End If
        End If

    End Sub

    Private Sub txtKdNr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKdNr.KeyDown
        If e.KeyCode = Keys.F5 Then
            Me.KundeSuchen()
        End If
    End Sub

    Private Sub txtKdNr_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles txtKdNr.TextDurchEingabeGeaendert

        ' Reentrancy guard: SetKunde(True) may itself change txtKdNr, which would raise this event
        ' again; the flag makes the nested call return at once.
        If Me._KdNrGeändertRunning Then Return

        Me._KdNrGeändertRunning = True

        Me.SetKunde(True)

        Me._KdNrGeändertRunning = False

    End Sub

    ''' <summary>
    ''' Recalculates both target dates because each is derived from the invoice date.
    ''' </summary>
    Private Sub txtRechDatum_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtRechDatum.Leave

        'Zahlzieldatum setzen
        Me.SetZahlzielDatum()
        Me.SetSkontozielDatum()

    End Sub

    Private Sub txtZahlziel_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtZahlziel.LostFocus
        ' The days field and the date field are kept in step in both directions: leaving the days
        ' field recalculates the date, and the handler below turns a typed date back into days.
        Me.SetZahlzielDatum()
    End Sub

    Private Sub txtZahlzielDatum_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtZahlzielDatum.LostFocus
        Me.SetZahlZiel()
    End Sub

    Private Sub txtSkontoziel_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtSkontoziel.LostFocus
        ' Same two-way pairing as for the payment target, applied to the discount target.
        Me.SetSkontozielDatum()
    End Sub

    Private Sub txtSkontozielDatum_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtSkontozielDatum.LostFocus
        Me.SetSkontoZiel()
    End Sub

    Private Sub btnKunde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKunde.Click
        Me.KundeSuchen()
    End Sub

    ''' <summary>
    ''' Both the visible button and the key button share one creation path.
    ''' </summary>
    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click, btnAnlegenKey.Click
        Me.AnlegenClick()
    End Sub

    Private Sub btnFunktionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunktionen.Click
        Me.FunktionenClick()
    End Sub

    Private Sub cmbDruckWährung_Leave(sender As Object, e As System.EventArgs) Handles cmbDruckWährung.Leave

        'BuchungsViewachungssubform aktivieren
        If m_Status = DebiuebersichtStatus.Anlegen Then
            ' While creating an invoice, focus moves on into the booking subform's account combo;
            ' TryCast yields Nothing when the subform is another form type, and then focus stays
            ' put.
            Dim frm = TryCast(FormHolderBuchen.SubForm, DebiVerwBuchung)
            If frm IsNot Nothing Then
                frm.cmbKontoEvrovan.Focus()
            End If
        End If

    End Sub

    Private Sub grdOPs_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdOPs.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' A negative RowIndex is the header row, which gets no menu.
            If e.RowIndex < 0 Then
            Else
                ' The clicked row is selected first, so the menu items act on that row rather than
                ' on the earlier selection.
                grdOPs.SelectRow(e.RowIndex)

                Dim popUp As New PopUp(Me)
                popUp.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click)
                ' Deleting is disabled while lblGoBD is visible, i.e. while the loaded invoice
                ' carries a GoBD lock value.
                popUp.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click, Not Me.lblGoBD.Visible)
                popUp.Show()
            End If
        End If

    End Sub

    Private Sub grdBuchungen_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdBuchungen.CellPainting

        If e.ColumnIndex = Me.grdBuchungen.Columns("Betrag").Index OrElse e.ColumnIndex = Me.grdBuchungen.Columns("S/H").Index Then
            If e.RowIndex < 0 Then
                'Kopfzeile
            Else
                ' Colours only the amount and S/H columns; a null S/H counts as "H", so only rows
                ' explicitly marked "S" turn red.
                If UtilString.NZ(Me.grdBuchungen("S/H", e.RowIndex).Value, "H") = "S" Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If

                Dim KtoInt As String = UtilString.NZ(Me.grdBuchungen("Konto intern", e.RowIndex).Value, "")
                ' Runs after the red rule, so a row with S/H "S" and internal account D_LOHN ends
                ' up blue; blue wins whenever both rules match.
                If KtoInt = FiBuKonten.D_MATERIAL _
                    Or KtoInt = FiBuKonten.D_LOHN _
                    Or KtoInt = FiBuKonten.D_WARTUNG _
                    Or KtoInt = FiBuKonten.D_SONDERWARTUNG _
                    Or KtoInt = FiBuKonten.D_FREMDLEISTUNG Then
                    e.CellStyle.ForeColor = Color.Blue
                    e.CellStyle.SelectionForeColor = Color.Blue
                End If
            End If

        End If

        If e.ColumnIndex = Me.grdBuchungen.Columns("FiBu Konto").Index And e.RowIndex >= 0 Then
            ' Overwrites the cell value itself, not only its display, turning the NOKONTO
            ' placeholder into an empty string.
            If UtilString.NZ(Me.grdBuchungen("FiBu Konto", e.RowIndex).Value) = FiBuKonten.NOKONTO Then
                Me.grdBuchungen("FiBu Konto", e.RowIndex).Value = ""
            End If
        End If


    End Sub

    Private Sub grdBuchungen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdBuchungen.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex < 0 Then
            Else
                ' A right-click on a row that is already selected keeps a multi-row selection;
                ' otherwise only the clicked row is selected, so SelectedRows(0) below is never
                ' empty.
                If Not Me.grdBuchungen.SelectedRows.Contains(Me.grdBuchungen.Rows(e.RowIndex)) Then
                    grdBuchungen.SelectRow(e.RowIndex)
                End If

                Dim popUp As New PopUp(Me)

                If m_Status = DebiuebersichtStatus.Ansehen Then

                    'Nur Position löschen
                    popUp.AddItem("Buchung bearbeiten", "Bearbeiten", AddressOf popUp_Funktion_Click)

                    ' Without a GoBD lock every booking is deletable. With a lock, the Not(…all
                    ' different…) part is true when the account equals any of the seven listed
                    ' accounts, and D_FREMDLEISTUNG is added by OrElse; e.g. locked and D_LOHN
                    ' gives Not(False) = True, so Löschbar becomes False.
                    Dim Löschbar As Boolean = True
                    If Me.lblGoBD.Visible AndAlso (
                        Not (
                        Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_SCHLUSSRECHNUNG _
                    AndAlso Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_ABSCHLAGRECHNUNG _
                    AndAlso Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_GUTSCHRIFT _
                    AndAlso Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_MATERIAL _
                    AndAlso Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_LOHN _
                    AndAlso Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_WARTUNG _
                    AndAlso Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value <> FiBuKonten.D_SONDERWARTUNG) _
                OrElse Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.D_FREMDLEISTUNG _
                    ) Then

                        Löschbar = False
                    End If
                    popUp.AddItem("Buchung löschen", "Minus", AddressOf popUp_BuchungLoeschen_Click, Löschbar)

                    ' The internal account of the first selected row picks the extra items:
                    ' credit-note bookings offer viewing and writing off, invoice and credit
                    ' accounts offer splitting, and splitting is disabled under a GoBD lock.
                    If Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.K_VERBUCHTEGUTSCHRIFT Then
                        popUp.AddItemSeperator()
                        popUp.AddItem("Gutschrift anzeigen", AddressOf popUp_GutschriftAnzeigen_Click)
                        popUp.AddItem("Gutschrift ausbuchen", AddressOf popUp_GutschriftZuRechnung_Ausbuchen_Click)

                    ElseIf Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.K_GUTSCHRIFTVERBUCHUNG Then
                        popUp.AddItemSeperator()
                        popUp.AddItem("Rechnung anzeigen", AddressOf popUp_RechnungAnzeigen_Click)
                        popUp.AddItem("Gutschrift ausbuchen", AddressOf popUp_GutschriftVerrechnungBeiGutschrift_Ausbuchen_Click)
                    ElseIf Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.D_SCHLUSSRECHNUNG _
                OrElse Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.D_ABSCHLAGRECHNUNG Then
                        popUp.AddItemSeperator()
                        popUp.AddItem("Rechnung splitten", "Notizen", AddressOf popUp_Splitten_Click, Not Me.lblGoBD.Visible)

                    ElseIf Me.grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.D_GUTSCHRIFT Then
                        popUp.AddItemSeperator()
                        popUp.AddItem("Gutschrift splitten", "Notizen", AddressOf popUp_Splitten_Click, Not Me.lblGoBD.Visible)

                    End If

                    popUp.AddItemSeperator()

                    ' The "Auswahl" image marks that the statistics view is currently on.
                    If m_StatistikAnsicht Then
                        popUp.AddItem("Statistik Buchungen anzeigen", "Auswahl", AddressOf popUp_StatistikAnsicht_Click)
                    Else
                        popUp.AddItem("Statistik Buchungen anzeigen", AddressOf popUp_StatistikAnsicht_Click)
                    End If

                ElseIf m_Status = DebiuebersichtStatus.Bearbeiten Then
                    ' In edit mode only saving is offered; other states add no items here and show
                    ' an empty menu.
                    popUp.AddItem("Speichern", "Speichern", AddressOf popUp_Funktion_Click)
                End If

                popUp.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for controls it is attached to with AddHandler. The
    ''' menu content depends on m_Status.
    ''' </summary>
    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim popUp As New PopUp(Me)
            If m_Status = DebiuebersichtStatus.Ansehen Then

                popUp.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click)
                popUp.AddItem("Bearbeiten", AddressOf popUp_Funktion_Click)
                popUp.AddItem("Zahlungseingang", AddressOf popUp_Funktionen2_Click)
                popUp.AddItemSeperator()
                popUp.AddItem("Mahnung drucken", "Drucken", AddressOf popUp_MahnungDrucken_Click, Me.btnMahnungDrucken.Enabled)

                ' Raising the dunning level needs a level below 3 and an enabled print button; at
                ' level 3 or more the item is always disabled.
                If UtilInt.NZ(Me.txtMahnstufe.Text) < 3 Then
                    popUp.AddItem("Mahnstufe erhöhen", AddressOf Me.popUp_MahnstufeErhöhen_Click, Me.btnMahnungDrucken.Enabled)
                Else
                    popUp.AddItem("Mahnstufe erhöhen", AddressOf Me.popUp_MahnstufeErhöhen_Click, False)
                End If

                popUp.AddItemSeperator()
                popUp.AddItem("Adresse " & Me.txtKdNr.Text & " anzeigen", "Adressen", AddressOf popUp_AdresseAnzeigen_Click)
                popUp.AddItem("Vorgang " & Me.txtVorgNr.Text & " anzeigen", AddressOf popUp_VorgangAnzeigen_Click)

                Dim Enabled As Boolean = False

                Dim adr As Adresse = Me.GetCurrentAdresse
                ' The document item is enabled only when an address is loaded and an invoice is
                ' selected. A negative amount switches both the lookup and the label to the
                ' credit-note document.
                If adr IsNot Nothing AndAlso Not UtilString.IsStringLeer(m_SelRechNr) Then
                    'Rechnungsdokument
                    Enabled = adr.ExistsRechnungsDokument(m_SelRechNr, UtilInt.NZ(Me.txtRechBetrag.Text) < 0)
                End If

                Dim _text As String = "Rechnungsdokument"
                If UtilInt.NZ(Me.txtRechBetrag.Text) < 0 Then
                    _text = "Gutschriftsdokument"
                End If
                popUp.AddItem(_text, "PDF", AddressOf popUp_RechnungsDokumentAufrufen_Click, Enabled)

            ElseIf m_Status = DebiuebersichtStatus.Bearbeiten _
            Or m_Status = DebiuebersichtStatus.Anlegen Then

                popUp.AddItem("Speichern", "Speichern", AddressOf popUp_Funktion_Click)
                popUp.AddItem("Abbrechen", AddressOf popUp_Funktionen2_Click)

            ElseIf m_Status = DebiuebersichtStatus.Zahlungseingang Then

                popUp.AddItem("Abbrechen", AddressOf popUp_Funktionen2_Click)

            End If

            popUp.AddItemSeperator()

            ' The configuration flag chooses between the Docbox search item and the alternative
            ' pair of scan and search items; exactly one of the two sets appears.
            If DocboxConfigBase.DocboxButtonsSichtbar Then
                popUp.AddItem("Docbox suchen...", "Docbox", AddressOf popUp_DocboxSuchen_Click)
            Else
                popUp.AddItem("ELO scannen...", "EloScannen", AddressOf popUp_EloScannen_Click)
                popUp.AddItem("ELO suchen...", "EloSuchen", AddressOf popUp_EloSuchen_Click)

            End If

            popUp.AddItemSeperator()
            popUp.AddItem("Debitoren neu öffnen", "Debitor", AddressOf popUp_DebiVerwNeuÖffnen_Click)
            popUp.AddItem("Einstellungen", "Einstellungen", AddressOf popUp_Einstellungen_Click)
            popUp.Show()

        End If

    End Sub

#End Region

    Private Sub LoadFormular()

        Dim dt As DataTable

        ' Only program users are offered as clerks, and the catch-all 'Alle' resource is left out.
        dt = DebiConnect.SqlConnector.GetData("SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung " _
         & " FROM pm_Ressourcen " _
         & " WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle')) " _
         & " ORDER BY pm_Ressourcen.Bezeichnung")

        Me.cmbSachbearbeiter.DataSource = dt
        Me.cmbSachbearbeiter.DisplayMember = "Bezeichnung"
        Me.cmbSachbearbeiter.ValueMember = "RessourceID"

        ' Two-column cost-centre list with column widths 50 and 250; the cost centre code is the
        ' stored value.
        Me.cmbKST.MehrspaltigeComboBoxSetzen("SELECT Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung FROM Kostenstellen", 2, {"KostenStelle", "Bezeichnung"}, "50;250", False)
        Me.cmbKST.ValueMember = "KostenStelle"

        ' VAT rates are a fixed list, not read from the database.
        Me.cmbMwStSatz.Items.Add(19.0)
        Me.cmbMwStSatz.Items.Add(7.0)
        Me.cmbMwStSatz.Items.Add(0)

        dt = DebiConnect.SqlConnector.GetData("SELECT WKZID, WKZ FROM Währungen")
        Me.cmbDruckWährung.DataSource = dt
        Me.cmbDruckWährung.DisplayMember = "WKZ"
        Me.cmbDruckWährung.ValueMember = "WKZID"

        ' The preset picks which bank field group is shown: 0 (also the fallback) shows the
        ' classic fields, any other value the SEPA fields.
        If VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0) = 0 Then
            MyBase.FelderEinAusBlenden("KundeBank", True)
            MyBase.FelderEinAusBlenden("KundeBankSEPA", False)
        Else
            MyBase.FelderEinAusBlenden("KundeBank", False)
            MyBase.FelderEinAusBlenden("KundeBankSEPA", True)
        End If

    End Sub

    Public Sub ShowData(ByVal Filter As DebiGetOPFilter)

        ' Storing the filter lets later parameterless ShowData calls repeat the same query.
        m_Filter = Filter
        Me.ShowData()

    End Sub

    Public Sub ShowData()

        Try

            Me.Cursor = Cursors.WaitCursor


            ' With no filter yet, an empty open-item list is bound so the grid still has its
            ' shape.
            If m_Filter Is Nothing Then
                bs.DataSource = DebiConnect.GetDebitoren_OPListeLeer()
            Else
                bs.DataSource = DebiConnect.GetDebitoren_OPListe(m_Filter)
            End If

            bNavGrdOPs.BindingSource = bs
            ' Clearing DataSource before assigning bs again forces a full rebind even though bs is
            ' the same object each time.
            grdOPs.DataSource = Nothing
            grdOPs.DataSource = bs

            grdOPs.SetColumnFormat("RechBetrag", EvrovanDataGridViewColumnFormat.Betrag)
            grdOPs.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)
            grdOPsFooter.SetFooterColumnBetragFormat("RechBetrag")
            grdOPsFooter.SetFooterColumnBetragFormat("OPBetrag")
            grdOPsFooter.Refresh()

            ' On an empty result the form falls back to viewing mode; only during initial loading
            ' (Init still True) is a blank new invoice prepared via ShowDetails("", True).
            If Me.grdOPs.RowCount <= 0 Then

                m_Status = Debiuebersicht.DebiuebersichtStatus.Ansehen
                Me.SetControlsStatus()

                If Init Then
                    Me.ShowDetails("", True)

                End If

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The cursor is restored whether loading succeeded or threw.
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Public Sub ShowDebitor(ByVal Status As Debiuebersicht.DebiuebersichtStatus, Optional ByVal RechNr As String = "")

        ' ShowDetails later sets m_Status to Ansehen unless it is Zahlungseingang, so of the
        ' states passed in here only Zahlungseingang survives the call.
        m_Status = Status
        Me.SetControlsStatus()

        ' Without an explicit number the invoice currently shown in txtRechNr is reloaded.
        If UtilString.IsStringLeer(RechNr) Then
            Me.ShowDetails(Me.txtRechNr.Text)
        Else
            Me.ShowDetails(RechNr)
        End If

    End Sub

    Private Sub SetBindingSourceRech(ByVal Neu As Boolean, Optional ByVal RechNr As String = Nothing)

        If Neu Then
            ' WHERE 1=0 returns no rows but the full column schema, giving an empty editable table
            ' for a new invoice.
            SqlRe = DebiConnect.SqlConnector.GetDataEdit("SELECT * FROM DebiVerw_Rechnungen WHERE 1=0")
        Else
            ' Single quotes in the number are doubled before being placed in the SQL text, e.g.
            ' A'1 becomes A''1.
            SqlRe = DebiConnect.SqlConnector.GetDataEdit("SELECT * FROM DebiVerw_Rechnungen WHERE RechNr='" & Replace(RechNr, "'", "''") & "'")
        End If

        ' These defaults apply to rows added to the table later, i.e. to newly created invoices,
        ' not to the loaded row.
        SqlRe.DataTable.Columns("Sachbearbeiter").DefaultValue = ZugriffRecht.GetCurrentUserName()
        SqlRe.DataTable.Columns("UST").DefaultValue = App.Globals.MwstVollSatz
        SqlRe.DataTable.Columns("Hauswährung").DefaultValue = Waehrung.GetHauswaehrung().WKZ
        SqlRe.DataTable.Columns("Druckwährung").DefaultValue = Waehrung.GetHauswaehrung().WKZ
        SqlRe.DataTable.Columns("FiBuGebucht").DefaultValue = False
        SqlRe.DataTable.Columns("Kostenstelle").DefaultValue = ""
        SqlRe.DataTable.Columns("Bankeinzug").DefaultValue = False
        SqlRe.DataTable.Columns("Mahnen").DefaultValue = True
        SqlRe.DataTable.Columns("RechnungVon").DefaultValue = 0
        'Rechnungssteller
        SqlRe.DataTable.Columns("ExtBemerkung").DefaultValue = ""
        SqlRe.DataTable.Columns("DruckBetrag").DefaultValue = 0

        ' The table is replaced on every call while bsRech stays the same object, so the control
        ' bindings set up in ShowDetails keep working.
        bsRech.DataSource = SqlRe.DataTable

    End Sub

    ''' <summary>
    ''' Unter diesem Label wird verstanden. Dinge, welche in die Details noch geladen werden und wichtig sind zu füllen
    ''' </summary>
    Private Sub ShowDetails(ByVal RechNr As String, Optional ByVal Neu As Boolean = False)

        ' Order matters: the record is loaded first, bindings are added, and only then are derived
        ' fields computed from the bound controls.
        Me.SetBindingSourceRech(Neu, RechNr)

        ' All bindings are added together, so a binding on txtKdNr shows the whole set exists;
        ' adding them again would throw on duplicate bindings.
        If Me.txtKdNr.DataBindings.Count > 0 Then
            'Nichts tun
        Else
            Me.txtKdNr.DataBindings.Add("Text", bsRech, "KdNr")
            chkBankeinzug.DataBindings.Add("CheckState", bsRech, "Bankeinzug", True)
            chkMahnen.DataBindings.Add("CheckState", bsRech, "Mahnen", True)
            Me.txtFiBuKonto.DataBindings.Add("Text", bsRech, "Konto")
            Me.txtRechNr.DataBindings.Add("Text", bsRech, "RechNr")
            Me.txtVorgNr.DataBindings.Add("Text", bsRech, "VorgNr")
            Me.txtRechDatum.DataBindings.Add("Text", bsRech, "RechDatum")
            Me.txtZahlziel.DataBindings.Add("Text", bsRech, "ZahlungsZiel")
            Me.txtSkontoziel.DataBindings.Add("Text", bsRech, "SkontoZiel")
            Me.txtExtBemerkung.DataBindings.Add("Text", bsRech, "ExtBemerkung")
            Me.cmbSachbearbeiter.DataBindings.Add("Text", bsRech, "Sachbearbeiter")
            Me.cmbKST.DataBindings.Add("SelectedText", bsRech, "Kostenstelle")
            Me.cmbKST.DataBindings.Add("Text", bsRech, "Kostenstelle")
            ' VAT is shown with two decimals, null is displayed as 0, and the source updates as
            ' soon as the text changes rather than on leaving.
            Me.cmbMwStSatz.DataBindings.Add("Text", bsRech, "UST", True, DataSourceUpdateMode.OnPropertyChanged, 0, "N2")
            Me.cmbDruckWährung.DataBindings.Add("Text", bsRech, "Druckwährung")
        End If

        ' Runs after binding so that customer and date fields are derived from the newly loaded
        ' record.
        Me.SetKunde()
        Me.SetSkontozielDatum()
        Me.SetZahlzielDatum()

        ' The label is visible whenever GoBDGesperrt holds any non-null value; the context menus
        ' read this visibility to block deleting and splitting.
        Me.lblGoBD.Visible = Not IsDBNull(FormsCore.UtilControlsCore.GetPropertyObject(bsRech, "GoBDGesperrt"))

        Me.SetSummen()
        Me.SetBuchungen()

        'Zusatz daten wie Fällig am ermitteln
        Me.txtFälligAm.Text = DebitorBase.GetFälligkeitsDatum(Me.txtRechNr.Text)
        Me.txtMahnstufe.Text = DebitorBase.GetDebitorMahnstufe(Me.txtRechNr.Text) 'DebitorenMahnstufe



        ' A payment-entry state is kept; any other state returns to viewing.
        If m_Status <> DebiuebersichtStatus.Zahlungseingang Then
            m_Status = DebiuebersichtStatus.Ansehen
        End If

        ' Controls are enabled for the final state, and Init is then cleared so ShowData creates a
        ' blank record on an empty list only during the first load.
        Me.SetControlsStatus()

        'ShowDetails anzeige
        Init = False

    End Sub

    Public Sub ShowRechnung(ByVal RechNr As String)

        ' Keeps the requested number, then replaces the current filter with one that matches just
        ' this invoice number and reloads the list.
        m_RechNr = RechNr

        Dim Filter As New DebiGetOPFilter
        Filter.CreateSuchBegriffSpezRechNr(RechNr)

        Me.ShowData(Filter)

    End Sub

    Private Sub SetKunde()
        ' The parameterless overload passes False; the typing handler for txtKdNr passes True.
        Me.SetKunde(False)
    End Sub

End Class
