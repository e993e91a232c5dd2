' Keeps a creditor invoice form consistent while the user edits it. It pairs payment-target and
' discount-target day counts with their dates, and the discount rate with the discount amount. It
' builds right-click menus whose items depend on the form state in m_Status (view, edit or
' create). It loads the lookup lists and fills the open-items grid through bs, using the filter
' stored in m_Filter. It loads one invoice into SqlRe and bsRech, and binds the detail controls to
' that source. ShowDetails relies on SetBindingSourceRech running first, and ends by returning the
' form to view mode and clearing Init.
Imports System.Data.SqlClient

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Daten
Imports Quatero.Basis.Util
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Controls
Imports Quatero.FiBu
Imports Quatero.Kreditoren.Allgemein


Partial Public Class Krediuebersicht
    Inherits EvrovanForm

#Region "Variablen"
    'Eingebuchten Rechnungsbetrag als Variable ablegen
    'da Losefocouserereignis von txtBetrag(mehrmals kommt)

#End Region


#Region "Abhängigkeitsfelder"

    ''' <summary>
    ''' Only in create mode is the typed valuta date normalised through DatumPrüfen and, if the
    ''' end-of-month flags are set, the day counts recomputed. The two due-date refreshes at the end
    ''' run in every mode.
    ''' </summary>
    Private Sub txtValutaDatum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValutaDatum.LostFocus
        If m_Status = KrediuebersichtStatus.Anlegen Then
            Dim Validtime As Date
            Validtime = DatumPrüfen(UtilDate.NZ(txtValutaDatum.Text))
            ' The text is rewritten only when the normalised date differs from what was typed, so
            ' an unchanged field is left alone.
            If Not txtValutaDatum.Text = Validtime.ToShortDateString Then
                txtValutaDatum.Text = Validtime.ToShortDateString
            End If

            If m_ZahlzielZuMonatsende Then : txtZahlziel.Text = GetBerechnetesZahlZiel() : End If
            If m_SkontozielZuMonatsende Then : txtSkontoziel.Text = GetBerechnetesSkontoZiel() : End If

        End If
        ' These run outside the status check, so in view and edit mode the due dates are still
        ' recalculated from the current day counts.
        SetZahlzielDatum()
        SetSkontozielDatum()
    End Sub

    ''' <summary>
    ''' The payment target is kept in step in both directions. Leaving the days field recomputes the
    ''' date, and leaving the date field recomputes the days.
    ''' </summary>
    Private Sub txtZahlziel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZahlziel.LostFocus
        SetZahlzielDatum()
    End Sub
    Private Sub txtZahlzielDatum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZahlzielDatum.LostFocus
        SetZahlZiel()
    End Sub

    ''' <summary>
    ''' Same two-way pairing for the discount target: days to date here, date to days in the handler
    ''' below.
    ''' </summary>
    Private Sub txtSkontoziel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkontoziel.LostFocus
        SetSkontozielDatum()
    End Sub

    Private Sub txtSkontozielDatum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkontozielDatum.LostFocus
        SetSkontoZiel()
    End Sub

    ''' <summary>
    ''' Derives the discount rate from the discount amount as amount * 100 / invoice amount. For
    ''' example, 20 on an invoice of 1000 gives 2. Edit mode takes the invoice amount from
    ''' txtRechBetrag. Create mode uses m_CurrentAnlegenRechBetrag and does nothing while that value
    ''' is Nothing.
    ''' </summary>
    Private Sub txtSkontoVorschlag_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkontoVorschlag.TextWurdeGeaendert
        If m_Status = KrediuebersichtStatus.Bearbeiten Then
            txtSkontosatz.EvrovanText = UtilDouble.NZ(txtSkontoVorschlag.Text) * 100 / UtilDouble.NZ(txtRechBetrag.Text)
        ElseIf m_Status = KrediuebersichtStatus.Anlegen Then
            If Not m_CurrentAnlegenRechBetrag = Nothing Then
                txtSkontosatz.EvrovanText = UtilDouble.NZ(txtSkontoVorschlag.Text) * 100 / m_CurrentAnlegenRechBetrag
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inverse of the handler above: amount = invoice amount * rate / 100. For example, 1000 at 2
    ''' gives 20. The choice between txtRechBetrag and m_CurrentAnlegenRechBetrag follows the same
    ''' mode split.
    ''' </summary>
    Private Sub txtSkontosatz_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkontosatz.TextWurdeGeaendert
        If m_Status = KrediuebersichtStatus.Bearbeiten Then
            txtSkontoVorschlag.EvrovanText = UtilDouble.NZ(txtRechBetrag.Text) * (UtilDouble.NZ(txtSkontosatz.Text) / 100)

        ElseIf m_Status = KrediuebersichtStatus.Anlegen Then
            If Not m_CurrentAnlegenRechBetrag = Nothing Then
                txtSkontoVorschlag.EvrovanText = m_CurrentAnlegenRechBetrag * (UtilDouble.NZ(txtSkontosatz.Text) / 100)
            End If
        End If
    End Sub

#End Region

#Region "Klicks"
    Private Sub btnLieferant_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLieferant.Click
        LieferantSuchen()
    End Sub

    ''' <summary>
    ''' Both the main button and the shortcut button lead to the same create routine.
    ''' </summary>
    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click, btnAnlegenKey.Click
        AnlegenClick()
    End Sub

    Private Sub btnFunktionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunktionen.Click
        FunktionenClick()
    End Sub

    Private Sub btnFunktionen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunktionen2.Click
        Funktionen2Click()
    End Sub

    Private Sub btnKostenBuchen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKostenBuchen.Click
        KostenBuchen()
    End Sub

    ''' <summary>
    ''' In create mode, leaving the cost centre moves the cursor into the account field of the
    ''' booking subform. TryCast yields Nothing when another subform is hosted, and then focus is
    ''' left unchanged.
    ''' </summary>
    Private Sub cmbKST_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKST.Leave
        If m_Status = KrediuebersichtStatus.Anlegen Then
            Dim KV As KrediVerwBuchung = TryCast(FormHolderBuchen.SubForm, KrediVerwBuchung)
            If KV IsNot Nothing Then
                KV.cmbKontoEvrovan.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click on a data row selects that row first, so the menu actions work on it. Header
    ''' cells report RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub grdOPs_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdOPs.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not e.RowIndex < 0 Then
            grdOPs.SelectRow(e.RowIndex)

            Dim p As New PopUp(Me)
            p.AddItem("Anlegen", "Plus", AddressOf Me.popUp_Anlegen_Click)
            p.AddItem("Kopieren", "Kopieren", AddressOf Me.popUp_Kopieren_Click)
            p.AddItem("Löschen", "Minus", AddressOf Me.popUp_Löschen_Click)
            p.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the open-items grid, an existing multi-selection is kept when the clicked row is
    ''' already part of it. In view mode the menu offers edit and delete, plus extra items chosen by
    ''' the internal account of the first selected row. In edit mode it offers only save.
    ''' </summary>
    Private Sub grdBuchungen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdBuchungen.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not e.RowIndex < 0 Then
            If Not grdBuchungen.SelectedRows.Contains(grdBuchungen.Rows(e.RowIndex)) Then
                grdBuchungen.SelectRow(e.RowIndex)
            End If
            Dim p As New PopUp(Me)
            If m_Status = KrediuebersichtStatus.Ansehen Then
                p.AddItem("Buchung bearbeiten", "Bearbeiten", AddressOf Me.popUp_Funktion_Click)
                p.AddItem("Buchung löschen", "Minus", AddressOf Me.popUp_BuchungLoeschen_Click)

                ' The choice rests on SelectedRows(0), which with several rows selected need not
                ' be the row that was clicked. The comparison with the account constants is
                ' late-bound on the cell's Object value.
                If grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.K_VERBUCHTEGUTSCHRIFT Then
                    p.AddItemSeperator()
                    p.AddItem("Gutschrift anzeigen", AddressOf Me.popUp_GutschriftAnzeigen_Click)
                    p.AddItem("Gutschrift ausbuchen", AddressOf Me.popUp_GutschriftZuRechnung_Ausbuchen_Click)
                ElseIf grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.K_GUTSCHRIFTVERBUCHUNG Then
                    p.AddItemSeperator()
                    p.AddItem("Rechnung anzeigen", AddressOf Me.popUp_RechnungAnzeigen_Click)
                    p.AddItem("Gutschrift ausbuchen", AddressOf Me.popUp_GutschriftVerrechnungBeiGutschrift_Ausbuchen_Click)
                ElseIf grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.K_EINGANGSRECHUNG Then
                    p.AddItemSeperator()
                    p.AddItem("Rechnung splitten", "Notizen", AddressOf Me.popUp_Splitten_Click)
                ElseIf grdBuchungen.SelectedRows(0).Cells("Konto Intern").Value = FiBuKonten.K_GUTSCHRIFT Then
                    p.AddItemSeperator()
                    p.AddItem("Gutschrift splitten", "Notizen", AddressOf Me.popUp_Splitten_Click)
                End If


            ElseIf m_Status = KrediuebersichtStatus.Bearbeiten Then
                p.AddItem("Speichern", "Speichern", AddressOf Me.popUp_Funktion_Click)
            End If
            p.Show()
        End If
    End Sub

    ''' <summary>
    ''' Menu for the detail controls, built entirely from m_Status. Create and edit mode get save
    ''' and cancel, view mode gets the full set of invoice actions.
    ''' </summary>
    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'Rechtsklick bearbeiten
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As New PopUp(Me)

            If m_Status = KrediuebersichtStatus.Ansehen Then
                p.AddItem("Anlegen", "Plus", AddressOf Me.popUp_Anlegen_Click)
                p.AddItem("Kopieren", "Kopieren", AddressOf Me.popUp_Kopieren_Click)
                p.AddItem("Bearbeiten", AddressOf Me.popUp_Funktion_Click)
                ' Payment out is offered only when both the invoice amount and the open amount are
                ' positive. For example, 500 and 200 shows it, while a credit note of -500 or a
                ' fully paid invoice with open amount 0 does not.
                If (UtilDouble.NZ(txtRechBetrag.Text) > 0) And (UtilDouble.NZ(txtOPBetrag.Text) > 0) Then
                    p.AddItem("Zahlungsausgang", AddressOf Me.popUp_Funktion2_Click)
                End If
                p.AddItemSeperator()
                p.AddItem("Adresse " & txtLiefNr.Text & " anzeigen", "Adressen", AddressOf Me.popUp_AdresseAnzeigen_Click)
                Dim RechDokOK As Boolean = False
                Dim CurrentKred As Quatero.Adressen.Allgemein.Adresse
                CurrentKred = GetCurrentAdresse()
                ' The document item is enabled only when an address was found, a selected invoice
                ' number exists and that address reports a stored document for it.
                If Not CurrentKred Is Nothing AndAlso Not UtilString.IsStringLeer(m_SelRechNr) AndAlso CurrentKred.ExistsKreditorRechnungsDokument(m_SelRechNr) Then
                    RechDokOK = True
                End If
                Dim RechDokCaption As String = "Rechnungsdokument"
                ' A negative invoice amount marks a credit note, so the caption changes
                ' accordingly.
                If UtilInt.NZ(txtRechBetrag.Text) < 0 Then
                    RechDokCaption = "Gutschriftsdokument"
                End If
                p.AddItem(RechDokCaption, "PDF", AddressOf Me.popUp_RechnungsDokumentAufrufen_Click, RechDokOK)
                p.AddItemSeperator()
                p.AddItem("Positionen", AddressOf Me.popUp_Positionen_Click)

                p.AddItem("Lieferscheine", "Dokumente", AddressOf Me.popUp_Lieferscheine_Click)
                p.AddItem("Kosten buchen", "Buecher", AddressOf Me.popUp_Kostenbuchen_Click)
            ElseIf m_Status = KrediuebersichtStatus.Bearbeiten Or m_Status = KrediuebersichtStatus.Anlegen Then

                p.AddItem("Speichern", "Speichern", AddressOf Me.popUp_Funktion_Click)
                ' In view mode this handler serves payment out. Here the same handler is bound to
                ' cancel.
                p.AddItem("Abbrechen", AddressOf Me.popUp_Funktion2_Click)
            End If

#If Not Nexus Then
            ' These items exist only when the Nexus symbol is not defined at compile time.
            ' DocboxButtonsSichtbar chooses between one search item and a pair of scan and search
            ' items.
            p.AddItemSeperator()
            If Docbox.Allgemein.DocboxConfigBase.DocboxButtonsSichtbar Then
                p.AddItem("Docbox suchen...", "Docbox", AddressOf Me.popUp_DocboxSuchen_Click)
            Else
                p.AddItem("ELO scannen...", "EloScannen", AddressOf Me.popUp_EloScannen_Click)
                p.AddItem("ELO suchen...", "EloSuchen", AddressOf Me.popUp_EloSuchen_Click)
            End If
#End If

            ' These closing items are added in every state.
            p.AddItemSeperator()
            p.AddItem("Kreditoren neu öffnen", "Kreditor", AddressOf Me.popUp_KrediVerwNeuÖffnen_Click)
            p.AddItem("Einstellungen", "Einstellungen", AddressOf Me.popUp_Einstellungen_Click)

            p.Show()
        End If
    End Sub
#End Region

#Region "Allgemeine Funktionen"
    ''' <summary>
    ''' Fills the lookup lists before any record is bound. Users are limited to program users other
    ''' than 'Alle' and shown by name with RessourceID as value. Cost centres use a two-column list,
    ''' VAT offers the fixed rates 19, 7 and 0, and currencies are shown by code with WKZID as
    ''' value.
    ''' </summary>
    Private Sub LoadFormular()
        'Sachbearbeiter laden
        Dim dt As DataTable = KrediConnect.SqlConnector.GetData("SELECT pm_Ressourcen.RessourceID, pm_Ressourcen.Bezeichnung " _
                                                                             & " FROM pm_Ressourcen " _
                                                                             & " WHERE ((pm_Ressourcen.IstProgBenutzer <> 0) AND (pm_Ressourcen.Bezeichnung <> 'Alle')) " _
                                                                             & " ORDER BY pm_Ressourcen.Bezeichnung")
        cmbSachbearbeiter.DataSource = dt
        cmbSachbearbeiter.DisplayMember = "Bezeichnung" : cmbSachbearbeiter.ValueMember = "RessourceID"
        cmbKST.MehrspaltigeComboBoxSetzen("SELECT Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung FROM Kostenstellen", 2, {"KostenStelle", "Bezeichnung"}, "50;250", False)
        cmbKST.DisplayMember = "KostenStelle" : cmbKST.ValueMember = "KostenStelle"
        cmbUstSatz.Items.Add(19.0) : cmbUstSatz.Items.Add(7.0) : cmbUstSatz.Items.Add(0.0)


        'Währungen einfügen
        dt = KrediConnect.SqlConnector.GetData("SELECT WKZID, WKZ FROM Währungen")
        cmbDruckWährung.DataSource = dt
        cmbDruckWährung.DisplayMember = "WKZ" : cmbDruckWährung.ValueMember = "WKZID"

        'nur als sepa anzeigen, wenn es sich um eine .de-Version handelt ======>
        If VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0) = 0 Then
            MyBase.FelderEinAusBlenden("KundeBank", True)
            MyBase.FelderEinAusBlenden("KundeBankSEPA", False)
        Else
            MyBase.FelderEinAusBlenden("KundeBank", False)
            MyBase.FelderEinAusBlenden("KundeBankSEPA", True)
        End If

        ' Permission results and the default lock setting are cached in fields, so later code
        ' reads them without asking again.
        Me._Zugriffsrecht_ZahlungGesperrt_Setzen = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Kreditoren_ZahlungGesperrt_Setzen, False)
        Me._Zugriffsrecht_ZahlungGesperrt_Entfernen = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Kreditoren_ZahlungGesperrt_Entfernen, False)
        Me._DefaultZahlungGesperrt = VorgabeBool.GetVorgabewert("KrediDefault_ZahlungGesperrt", False)

    End Sub

    ''' <summary>
    ''' Stores the filter so that the parameterless overload can refresh the grid later with the
    ''' same criteria.
    ''' </summary>
    Public Sub ShowData(ByVal Filter As KrediGetOPFilter)
        m_Filter = Filter
        ShowData()

    End Sub

    ''' <summary>
    ''' Without a stored filter, an empty open-items list is bound. The grid's DataSource is set to
    ''' Nothing before rebinding, so it takes up the new list afresh. Column formatting and the
    ''' footer totals are applied after every reload.
    ''' </summary>
    Public Sub ShowData()
        Try
            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            If m_Filter Is Nothing Then
                bs.DataSource = KrediConnect.GetKreditoren_OPListeLeer()
            Else
                bs.DataSource = KrediConnect.GetKreditoren_OPListe(m_Filter)
            End If
            bNavGrdOPs.BindingSource = bs
            grdOPs.DataSource = Nothing
            grdOPs.DataSource = bs

            grdOPs.Columns("ZuordNr").Visible = False

            grdOPs.Columns("RechBetrag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdOPs.Columns("OPBetrag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdOPsFooter.SetFooterColumnBetragFormat("RechBetrag")
            grdOPsFooter.SetFooterColumnBetragFormat("OPBetrag")
            grdOPsFooter.Refresh()
            ' When the list is empty, the form switches to view mode. Only on the first load,
            ' while Init is set, it also binds an empty new record.
            If Not grdOPs.RowCount > 0 Then
                m_Status = KrediuebersichtStatus.Ansehen
                SetControlsStatus()
                If Init Then
                    ShowDetails("", "", True)

                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' If either key is missing, the record currently shown is reloaded from the bound text fields.
    ''' An empty or non-numeric supplier number becomes 0.
    ''' </summary>
    Public Sub ShowKreditor(Optional ByVal RechNr As String = "", Optional ByVal LiefNr As String = "")
        'Wechseln in Anzeigen Modus
        m_Status = KrediuebersichtStatus.Ansehen
        SetControlsStatus()
        If UtilString.IsStringLeer(RechNr) OrElse UtilString.IsStringLeer(LiefNr) Then
            Dim strLiefnr As String = IIf(UtilInt.NumLeer(txtLiefNr.Text), 0, txtLiefNr.Text)
            ShowDetails(txtRechNr.Text, strLiefnr, False)
        Else
            ShowDetails(RechNr, LiefNr, False)
        End If

    End Sub

    ''' <summary>
    ''' With Neu, the query WHERE 1=0 returns only the table schema. This gives an editable, empty
    ''' table whose columns can carry defaults and bindings. Otherwise the row is selected by
    ''' invoice number and supplier number.
    ''' </summary>
    Private Sub SetBindingSourceRech(ByVal Neu As Boolean, Optional ByVal RechNr As String = Nothing, Optional ByVal LiefNr As String = Nothing)
        If Neu Then
            SqlRe = KrediConnect.SqlConnector.GetDataEdit("SELECT * FROM KrediVerw_Rechnungen WHERE 1=0")
        Else
            ' Single quotes in the invoice number are doubled, so O'Neil becomes 'O''Neil'. The
            ' supplier number passes through Val and CLng, so non-numeric text becomes 0.
            SqlRe = KrediConnect.SqlConnector.GetDataEdit("SELECT * FROM KrediVerw_Rechnungen WHERE RechNr='" & Replace(RechNr, "'", "''") & "' AND LiefNr=" & CLng(Val(LiefNr)))
        End If

        '*** Default Mwst-Satz festlegen ***
        SqlRe.DataTable.Columns("Sachbearbeiter").DefaultValue = ZugriffRecht.GetCurrentUserName()
        SqlRe.DataTable.Columns("UST").DefaultValue() = App.Globals.MwstVollSatz
        SqlRe.DataTable.Columns("Hauswährung").DefaultValue() = Waehrung.GetHauswaehrung.WKZ()
        SqlRe.DataTable.Columns("Druckwährung").DefaultValue() = Waehrung.GetHauswaehrung.WKZ()
        '*** Festlegen das es als nicht verbucht anzeigen ***
        SqlRe.DataTable.Columns("FiBuGebucht").DefaultValue() = False
        '*** Festlegen das Kostenstelle leer ist ***
        SqlRe.DataTable.Columns("Kostenstelle").DefaultValue() = ""
        '*** Festlegen das es nicht per Bankeinzug bezahlt werden soll ***
        SqlRe.DataTable.Columns("Bankeinzug").DefaultValue() = False


        ' The payment-lock default comes from the same setting that LoadFormular caches in
        ' _DefaultZahlungGesperrt.
        If VorgabeBool.GetVorgabewert("KrediDefault_ZahlungGesperrt", False) Then
            SqlRe.DataTable.Columns("ZahlungGesperrt").DefaultValue() = True
        Else
            SqlRe.DataTable.Columns("ZahlungGesperrt").DefaultValue() = False
        End If

        '*** Verknüpfen mit Daten ***
        bsRech.DataSource = SqlRe.DataTable

    End Sub
    ''' <summary>
    ''' Loads one invoice and refreshes everything derived from it, in this order: data source,
    ''' bindings, supplier, due dates, totals, discount amount, bookings, subform, cost button. It
    ''' ends in view mode, and clearing Init stops ShowData from creating an empty record again.
    ''' </summary>
    Private Sub ShowDetails(ByVal RechNr As String, ByVal LiefNr As String, Optional ByVal Neu As Boolean = False)
        SetBindingSourceRech(Neu, RechNr, LiefNr)
        ' Bindings are added only on the first call, checked through txtLiefNr. Later calls only
        ' swap bsRech's data source, and the existing bindings follow it.
        If Not txtLiefNr.DataBindings.Count > 0 Then
            txtLiefNr.DataBindings.Add("Text", bsRech, "LiefNr")
            chkBankeinzug.DataBindings.Add("CheckState", bsRech, "Bankeinzug", True)
            txtFiBuKonto.DataBindings.Add("Text", bsRech, "Konto")
            txtRechNr.DataBindings.Add("Text", bsRech, "RechNr")
            txtBelegNr.DataBindings.Add("Text", bsRech, "BelegNr")
            txtRechDatum.DataBindings.Add("Text", bsRech, "RechDatum")
            txtValutaDatum.DataBindings.Add("Text", bsRech, "ValutaDatum")
            txtZahlziel.DataBindings.Add("Text", bsRech, "ZahlZiel")
            txtSkontoziel.DataBindings.Add("Text", bsRech, "SkontoZiel")
            ' Rate fields are bound with formatting enabled. A null value shows as 0, the display
            ' has two decimals, and every property change is written back at once.
            txtSkontosatz.DataBindings.Add("Text", bsRech, "SkontoSatz", True, DataSourceUpdateMode.OnPropertyChanged, 0, "N2")

            ' Kommission and Kostenstelle are each bound through both SelectedText and Text to the
            ' same column.
            cmbKommission.DataBindings.Add("SelectedText", bsRech, "Kommission")
            cmbKommission.DataBindings.Add("Text", bsRech, "Kommission")
            cmbSachbearbeiter.DataBindings.Add("Text", bsRech, "Sachbearbeiter")
            cmbKST.DataBindings.Add("SelectedText", bsRech, "Kostenstelle")
            cmbKST.DataBindings.Add("Text", bsRech, "Kostenstelle")
            chkZahlungGesperrt.DataBindings.Add("CheckState", bsRech, "ZahlungGesperrt", True)
            cmbUstSatz.DataBindings.Add("Text", bsRech, "UST", True, DataSourceUpdateMode.OnPropertyChanged, 0, "N2")

            cmbDruckWährung.DataBindings.Add("Text", bsRech, "Druckwährung")

        End If
        SetLieferant()
        SetSkontozielDatum()
        SetZahlzielDatum()
        SetSummen()
        ' The discount amount is not stored in a bound column. It is recalculated from the loaded
        ' invoice amount and rate.
        txtSkontoVorschlag.EvrovanText = UtilDouble.NZ(txtRechBetrag.Text) * (UtilDouble.NZ(txtSkontosatz.Text) / 100)
        SetBuchungen()
        ' With no subform loaded yet, the positions view is created. Otherwise whichever of the
        ' three known subform types is hosted is reloaded for the new invoice, and any other type
        ' is left as it is.
        If FormHolderDetails.SubForm Is Nothing Then
            'Positionen laden
            PositionenSubFormLaden()
        Else
            If TypeOf FormHolderDetails.SubForm Is KrediVerwPositionen Then
                Dim frm As KrediVerwPositionen = CType(FormHolderDetails.SubForm, KrediVerwPositionen)
                frm.ShowPositionen(txtRechNr.Text, UtilInt.NZ(txtLiefNr.Text, 0))
            End If
            If TypeOf FormHolderDetails.SubForm Is KrediVerwLieferscheine Then
                Dim frm As KrediVerwLieferscheine = CType(FormHolderDetails.SubForm, KrediVerwLieferscheine)
                frm.ShowLieferscheine(txtRechNr.Text, UtilInt.NZ(txtLiefNr.Text, 0))
            End If
            If TypeOf FormHolderDetails.SubForm Is KrediVerwKosten Then
                Dim frm As KrediVerwKosten = CType(FormHolderDetails.SubForm, KrediVerwKosten)
                frm.ShowData(New Kreditor(txtRechNr.Text, UtilInt.NZ(txtLiefNr.Text, 0)), UtilDouble.NZ(txtRechBetrag.Text))
            End If
        End If
        SetKostenBuchenButtonAnzahl()
        m_Status = KrediuebersichtStatus.Ansehen
        SetControlsStatus()
        Init = False
    End Sub

    ''' <summary>
    ''' Filters the list to one invoice number, then selects the row of the given supplier. Invoices
    ''' are keyed by both numbers, so the number alone can match several rows.
    ''' </summary>
    Public Sub ShowRechnung(ByVal RechNr As String, ByVal LiefNr As String)
        Dim Filter As New KrediGetOPFilter
        Filter.CreateSuchBegriffSpezRech(RechNr)

        ShowData(Filter)
        SelectSpezLiefNrInGrid(LiefNr)
    End Sub

    ''' <summary>
    ''' Selects the first matching row that is not yet selected, then stops. A matching row that is
    ''' already selected is passed over and the search continues. The cell value is compared
    ''' late-bound with the string.
    ''' </summary>
    Private Sub SelectSpezLiefNrInGrid(ByVal LiefNr As String)
        For Each row As DataGridViewRow In grdOPs.Rows
            If row.Cells("LiefNr").Value = LiefNr And Not row.Selected Then
                row.Selected = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The parameterless overload passes False to the main routine.
    ''' </summary>
    Private Sub SetLieferant()
        SetLieferant(False)
    End Sub

#End Region

End Class
