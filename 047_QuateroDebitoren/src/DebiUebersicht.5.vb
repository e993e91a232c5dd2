' This partial form class runs the edit workflow of the debtor overview screen. It creates, edits,
' validates and saves invoice records and their bookings, and it deletes bookings or whole
' records. It also serves the context-menu actions. Everything is driven by m_Status, which moves
' between Ansehen, Anlegen, Bearbeiten and Zahlungseingang; each change is followed by
' SetControlsStatus. Buttons and menu items all route through AnlegenClick, FunktionenClick and
' Funktionen2Click. Saving runs in a fixed order: commit pending edits, validate, save the invoice
' table, save the bookings, then carry changed RechNr, KdNr and VorgNr over to the stored records
' using m_SelRechNr and the backup fields.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Registry
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Controls

Partial Public Class Debiuebersicht
    Inherits EvrovanForm

    ''' <summary>
    ''' Builds a Debitor from the current text boxes and combo boxes, passing numeric and date
    ''' fields through the NZ helpers. FiBuGebucht is set to False whatever the form shows.
    ''' </summary>
    Private Function GetDebitor() As Debitor
        Dim d As New Debitor
        d.RechNr = txtRechNr.Text
        d.KdNr = UtilInt.NZ(txtKdNr.Text)
        d.VorgNr = txtVorgNr.Text
        d.Bankeinzug = chkBankeinzug.Checked
        d.Druckwaehrung = cmbDruckWährung.Text
        d.ExtBemerkung = txtExtBemerkung.Text
        d.FiBuGebucht = False
        d.FiBuKonto = txtFiBuKonto.Text
        d.KST = cmbKST.Text
        d.MahngebührOffen = UtilDouble.NZ(txtMahngebühr.Text)
        d.MwSt = cmbMwStSatz.Text
        d.OPBetrag = UtilDouble.NZ(txtOPBetrag.Text)
        d.RechBetrag = UtilDouble.NZ(txtRechBetrag.Text)
        d.RechDatum = UtilDate.NZ(txtRechDatum.Text)
        d.Sachbearbeiter = cmbSachbearbeiter.Text
        d.Skontoziel = UtilInt.NZ(txtSkontoziel.Text)
        d.Zahlziel = UtilInt.NZ(txtZahlziel.Text)

        Return d
    End Function

#Region " Anlegen-Button "
    Private Sub AnlegenClick()
        ' Unsaved input is handled first; the new record is only started if the user did not
        ' cancel and any requested save succeeded.
        If CheckDatensatzLeave() = False Then Exit Sub

        Anlegen()
    End Sub
#End Region

#Region " Bearbeiten-Button "
    ''' <summary>
    ''' Works as a two-way button. From viewing or payment entry it only switches to edit mode.
    ''' While creating or editing it saves. The result of Speichern is ignored here: on failure
    ''' m_Status is unchanged, so the form stays editable and the user can correct the input.
    ''' </summary>
    Private Sub FunktionenClick()
        If m_Status = DebiuebersichtStatus.Ansehen Or _
            m_Status = DebiuebersichtStatus.Zahlungseingang Then
            m_Status = DebiuebersichtStatus.Bearbeiten
            SetControlsStatus()

        ElseIf m_Status = DebiuebersichtStatus.Anlegen Then
            Speichern()

        ElseIf m_Status = DebiuebersichtStatus.Bearbeiten Then
            Speichern()
        End If
    End Sub
#End Region

#Region " Beziehungweise-Button "
    Private Sub btnFunktionen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunktionen2.Click
        Funktionen2Click()
    End Sub
#End Region

#Region " Mahnung drucken-Button "
    Private Sub btnMahnungDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMahnungDrucken.Click
        MahnungDrucken()
    End Sub
#End Region

#Region " Anlegen "
    ''' <summary>
    ''' m_Status is set before SetControlsStatus so the controls are enabled for entry, and the
    ''' binding source is prepared before AddNew adds the blank row. The invoice date is prefilled
    ''' from m_LastRechDatum, which Speichern updates after each successful save. Consecutive new
    ''' invoices therefore reuse the last saved date.
    ''' </summary>
    Private Sub Anlegen()
        m_Status = DebiuebersichtStatus.Anlegen
        SetControlsStatus()
        SetBindingSourceRech(True, Nothing)

        bsRech.AddNew()
        txtRechDatum.Text = m_LastRechDatum
        txtZahlzielDatum.Text = ""
        txtSkontozielDatum.Text = ""
        ' The customer and bank text boxes are cleared by hand so that no values from the
        ' previously shown record stay visible.
        txtName1.Text = ""
        txtName2.Text = ""
        txtStraße.Text = ""
        txtOrt.Text = ""
        txtBank.Text = ""
        txtBLZ.Text = ""
        txtBankKontoNr.Text = ""
        txtIBAN.Text = ""
        txtBIC.Text = ""

        txtKdNr.Focus()
    End Sub
#End Region

#Region " Speichern "
    ''' <summary>
    ''' Returns False at the first failing step and leaves m_Status unchanged, so the user stays in
    ''' entry mode. The invoice row is saved before the bookings, so a failing booking save leaves
    ''' an already saved invoice behind.
    ''' </summary>
    Private Function Speichern() As Boolean
        ' EndEdit on the binding source and the grid commits the value still being typed; without
        ' it the last edited field or cell would not reach the data being checked and saved.
        bsRech.EndEdit()
        grdBuchungen.EndEdit()

        If FelderPrüfen() = False Then
            Return False
        End If

        If RechnungSpeichern() = False Then
            Return False
        End If

        If m_Status = DebiuebersichtStatus.Anlegen Then
            ' A new invoice gets its single initial booking from the booking sub form, keyed by
            ' the header values just validated.
            If SubFormBuchen.BuchungSpeichern(txtRechNr.Text, txtKdNr.Text, txtVorgNr.Text, txtRechDatum.Text, cmbDruckWährung.Text) = False Then
                Return False
            End If
        ElseIf m_Status = DebiuebersichtStatus.Bearbeiten Then
            ' When editing, every grid row is written back, which also applies changed header keys
            ' to each booking.
            Call BuchungenSpeichern()

            'Belege anpassen wenn RechNr geändert wurde
            If m_SelRechNr <> txtRechNr.Text Then
                ' m_SelRechNr still holds the number the record was loaded with, so the Debitor is
                ' built from the old number and its bookings are moved to the new one. The field
                ' is then updated so later steps use the new number.
                Dim Deb As New Debitor(m_SelRechNr)
                Deb.BuchungenAnpassen(txtRechNr.Text)
                m_SelRechNr = txtRechNr.Text
            End If

            'Prüfen ob die Kd-Nummer geändert wurde          
            If m_BackupKdNr <> UtilInt.NZ(txtKdNr.Text) Then
                ' The rename above must run first, because this Debitor is looked up by the
                ' current txtRechNr text.
                Dim Deb As New Debitor(txtRechNr.Text)
                Deb.KundenNrÄndern(UtilInt.NZ(txtKdNr.Text))
                m_BackupKdNr = txtKdNr.Text
            End If

            'Prüfen ob die Vorgangsnummer geändert wurde 
            If m_BackupVorgNr <> txtVorgNr.Text Then
                Dim Deb As New Debitor(txtRechNr.Text)
                Deb.VorgangsNrÄndern(txtVorgNr.Text)
                m_BackupVorgNr = txtVorgNr.Text
            End If
        End If

        ' Remembered for Anlegen, which prefills the next new invoice with this date.
        m_LastRechDatum = txtRechDatum.Text

        If m_Status = DebiuebersichtStatus.Anlegen Then
            ' The registry setting, defaulting to False, decides whether a fresh blank record
            ' follows directly after saving a new one.
            If RegistryBool.GetSetting(RegistrySection.DebiVerwaltung, "DebiVerwUebersicht_NeuNachSpeichern", False) Then
                Anlegen()
            Else
                m_Status = DebiuebersichtStatus.Ansehen
                ' A newly created invoice is shown through ShowRechnung, while an edited one is
                ' redisplayed with ShowDetails after its controls are reset.
                ShowRechnung(txtRechNr.Text)
            End If
        Else
            m_Status = DebiuebersichtStatus.Ansehen
            SetControlsStatus()
            ShowDetails(txtRechNr.Text, False)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Hands the binding source's table to SqlRe and returns whether SaveChanges succeeded; False
    ''' stops Speichern before any booking is written.
    ''' </summary>
    Private Function RechnungSpeichern() As Boolean
        SqlRe.DataTable = bsRech.DataSource
        Return SqlRe.SaveChanges
    End Function

    ''' <summary>
    ''' RechNr, KdNr and VorgNr come from the header text boxes rather than the grid, so header
    ''' changes reach every row.
    ''' </summary>
    Private Sub BuchungenSpeichern()
        Dim Row As DataGridViewRow
        For Each Row In grdBuchungen.Rows
            Dim DB As New DebitorBuchung
            ' Each booking is identified by the grid's ID column.
            DB.ID = Row.Cells("ID").Value
            ' The booking is reloaded first so that fields not set below, such as
            ' KontoEvrovan, keep their stored values. The sign rule below depends on that
            ' reloaded account.
            DB.Nachlesen()

            DB.RechNr = txtRechNr.Text
            DB.KdNr = txtKdNr.Text
            DB.VorgNr = txtVorgNr.Text
            DB.Datum = Row.Cells("Datum").Value
            DB.KontoFiBu = UtilString.NZ(Row.Cells("FiBu Konto").Value)
            DB.Bemerkung = UtilString.NZ(Row.Cells("Bemerkung").Value)
            DB.FiBuGebucht = Row.Cells("FiBuGebucht").Value
            DB.KST = UtilString.NZ(Row.Cells("KST").Value)

            'Soll/Haben ermitteln: Bei Gutschriften Betrag immer negativ übergeben!
            If DB.KontoEvrovan = DebitorEvrovanKonto.Zahlungseingang Or _
                DB.KontoEvrovan = DebitorEvrovanKonto.Skonto Or _
                DB.KontoEvrovan = DebitorEvrovanKonto.Zahlungseingang Or _
                DB.KontoEvrovan = DebitorEvrovanKonto.Skonto Or _
                DB.KontoEvrovan = DebitorEvrovanKonto.Zahlungseingang Or _
                DB.KontoEvrovan = DebitorEvrovanKonto.Zahlungseingang Then
                ' For payment-in and Skonto accounts the grid's S/H column sets the sign. "S"
                ' stores the negated absolute amount, and anything else stores the absolute
                ' amount. For example, a cell of 50 or -50 becomes -50 with "S" and 50 with "H".
                ' These rows are saved with Speichern(True). Other accounts keep the grid amount
                ' as entered and are saved with Speichern(False).
                If Row.Cells("S/H").Value = "S" Then
                    DB.Betrag = Math.Abs(Row.Cells("Betrag").Value) * (-1)
                    DB.Speichern(True)
                Else
                    DB.Betrag = Math.Abs(Row.Cells("Betrag").Value)
                    DB.Speichern(True)
                End If
            Else
                DB.Betrag = UtilDouble.NZ(Row.Cells("Betrag").Value)
                DB.Speichern(False)
            End If
        Next Row

        'check der DruckBeträge(Damit die Beträge in Bestand sind)
        Call Debitor.CheckDruckBetrag(m_SelRechNr)
    End Sub
#End Region

#Region " Löschen "
    ''' <summary>
    ''' The prompt text depends on the selection count, for example "3 Buchungssätze" versus a
    ''' single one, and the default answer is No.
    ''' </summary>
    Private Sub BuchungenLöschen()
        Dim Row As DataGridViewRow
        Dim strMsg As String

        If grdBuchungen.SelectedRows.Count > 1 Then
            strMsg = "Sie beabsichtigen  " & grdBuchungen.SelectedRows.Count & "  Buchungssätze zu löschen!"
        Else
            strMsg = "Sie beabsichtigen einen Buchungssatz zu löschen!"
        End If
        If EvrovanMsgBox.Show(strMsg, EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, _
                "Löschen", "Nicht löschen", "DebiÜbersicht", "BuchLöschen") = MsgBoxResult.Yes Then

            ' Each selected row is deleted by its ID; afterwards the print amounts are rechecked
            ' and the record is reloaded in view mode.
            For Each Row In grdBuchungen.SelectedRows
                DebitorBuchung.Löschen(Row.Cells("ID").Value, True)
            Next Row
            'check der DruckBeträge(Damit die Beträge in Bestand sind)
            Call Debitor.CheckDruckBetrag(m_SelRechNr)
            ShowDebitor(DebiuebersichtStatus.Ansehen, "")
        End If
    End Sub

#End Region

#Region " Felder prüfen "
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a message and focuses
    ''' the offending control, so the user sees one problem at a time. The duplicate-number and
    ''' booking checks apply only while creating.
    ''' </summary>
    Private Function FelderPrüfen() As Boolean
        If UtilString.IsStringLeer(txtKdNr.Text) Then
            MsgBox("Keinen Kunden angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtKdNr.Focus()
            Return False
        End If

        If UtilString.IsStringLeer(txtRechNr.Text) Then
            MsgBox("Keine Rechnungsnummer angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtRechNr.Focus()
            Return False
        End If

        If UtilString.IsStringLeer(txtVorgNr.Text) Then
            MsgBox("Keine Vorgangsnummer angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtVorgNr.Focus()
            Return False
        End If

        ' The date is read through NZMaskedControl with an empty fallback, so a mask containing no
        ' digits counts as missing.
        If UtilControls.NZMaskedControl(txtRechDatum.Text, "") = "" Then
            MsgBox("Kein Rechnungsdatum angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtRechDatum.Focus()
            Return False
        End If

        ' Zahlziel and Skontoziel must be present and numeric; OrElse skips IsNumeric for empty
        ' text.
        If UtilString.IsStringLeer(txtZahlziel.Text) OrElse Not IsNumeric(txtZahlziel.Text) Then
            MsgBox("Zahlziel falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtZahlziel.Focus()
            Return False
        End If

        If UtilString.IsStringLeer(txtSkontoziel.Text) OrElse Not IsNumeric(txtSkontoziel.Text) Then
            MsgBox("Skontoziel falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtSkontoziel.Focus()
            Return False
        End If

        If UtilString.IsStringLeer(cmbDruckWährung.Text) Then
            MsgBox("Keine Druckwährung angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            cmbDruckWährung.Focus()
            Return False
        End If

        If m_Status = DebiuebersichtStatus.Anlegen Then
            ' Only a new record is checked against the database, since an edited record already
            ' exists under its own number.
            If DebitorBase.ExistsInDb(txtRechNr.Text) Then
                MsgBox("Es existiert bereits ein Debitor mit der RechNr " & txtRechNr.Text & "!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                txtRechNr.Focus()
                Return False
            Else
                ' Without a booking sub form the booking checks are skipped and validation passes
                ' on the header alone.
                If Not Me.SubFormBuchen Is Nothing Then
                    If UtilString.IsStringLeer(SubFormBuchen.cmbKontoEvrovan.Text) Then
                        MsgBox("Kein EvrovanKonto angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                        SubFormBuchen.cmbKontoEvrovan.Focus()
                        Return False
                    End If

                    If UtilString.IsStringLeer(SubFormBuchen.cmbGegenKonto.Text) Then
                        MsgBox("Kein GegenKonto angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                        SubFormBuchen.cmbGegenKonto.Focus()
                        Return False
                    End If

                    ' OrElse matters here: the text is only compared with zero after IsNumeric
                    ' passed, because converting non-numeric text for the comparison would throw.
                    ' "0" and "-5" are both rejected, since the amount must be greater than zero.
                    If UtilString.IsStringLeer(SubFormBuchen.txtBetrag.Text) OrElse Not IsNumeric(SubFormBuchen.txtBetrag.Text) OrElse SubFormBuchen.txtBetrag.Text <= 0 Then
                        MsgBox("Betrag falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                        SubFormBuchen.txtBetrag.Focus()
                        Return False
                    End If
                End If
            End If
        End If

        Return True
    End Function

#End Region

#Region " Kundeninfo "
    ''' <summary>
    ''' On a selected address the customer number is filled and SetKunde loads the customer data,
    ''' with focus moving on to the FiBu account. Cancelling the search returns focus to the
    ''' customer number.
    ''' </summary>
    Private Sub KundeSuchen()
        Dim Adr As Adresse

        Adr = Adresse.Suchen(AdrGruppe.Kunde)

        If Not Adr Is Nothing Then
            txtKdNr.Text = Adr.Nummer
            SetKunde()
            txtFiBuKonto.Focus()
        Else
            txtKdNr.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Prompts only while creating or editing. Yes returns the result of Speichern, so a failed
    ''' save blocks the record change. Cancel returns False. Any other answer falls through to True
    ''' and the unsaved input is given up.
    ''' </summary>
    Public Function CheckDatensatzLeave() As Boolean
        If m_Status = DebiuebersichtStatus.Anlegen Or m_Status = DebiuebersichtStatus.Bearbeiten Then
            Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Sie sind gerade beim anlegen/bearbeiten eines Debitors!", _
                    EvrovanMsgBoxStyle.ButtonYesNoCustum, "Speichern", "Nicht speichern", "DebitorÜbersicht", "Datensatzwechsel")

            If result = EvrovanMsgBoxResult.EvrovanYes Then
                Return Speichern()
            ElseIf result = EvrovanMsgBoxResult.EvrovanCancel Then
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Toggles between viewing and payment entry. While creating or editing it acts as cancel: it
    ''' reloads the selected record in view mode and discards the input.
    ''' </summary>
    Private Sub Funktionen2Click()
        If m_Status = DebiuebersichtStatus.Zahlungseingang Then
            m_Status = DebiuebersichtStatus.Ansehen
            SetControlsStatus()
        ElseIf m_Status = DebiuebersichtStatus.Ansehen Then
            m_Status = DebiuebersichtStatus.Zahlungseingang
            SetControlsStatus()

            ' TryCast yields Nothing when the booking holder shows a different sub form, in which
            ' case no focus is set.
            Dim ZV As DebiVerwZahlung = TryCast(FormHolderBuchen.SubForm, DebiVerwZahlung)
            If Not ZV Is Nothing Then
                ZV.txtZahldatum.Focus()
            End If
        ElseIf m_Status = DebiuebersichtStatus.Anlegen OrElse m_Status = DebiuebersichtStatus.Bearbeiten Then
            ShowDebitor(DebiuebersichtStatus.Ansehen, m_SelRechNr)
        End If
    End Sub

    Private Sub btnRefreshData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshData.Click
        ShowData()
    End Sub

    ''' <summary>
    ''' Removes single quotes from invoice and transaction numbers, but only when the box is
    ''' editable. For example, "R-12'3" becomes "R-123".
    ''' </summary>
    Private Sub txtEingabe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRechNr.Leave, _
        txtVorgNr.Leave

        Dim tb As TextBox = TryCast(sender, TextBox)
        If Not tb Is Nothing Then
            If Not tb.ReadOnly AndAlso tb.Enabled Then
                tb.Text = UtilString.NZ(tb.Text).Replace("'", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Credit notes are refused. Otherwise the record is reloaded before printing, and the view is
    ''' refreshed only when MahnungDrucken reports success.
    ''' </summary>
    Private Sub MahnungDrucken()
        Dim Deb As New Debitor(m_SelRechNr)
        If Deb.IsGutschrift Then
            MsgBox(m_SelRechNr & " ist eine Gutschrift." & vbNewLine & "Gutschriften können nicht gemahnt werden!", MsgBoxStyle.Exclamation, "Mahnung drucken")

        Else
            Deb.Nachlesen()
            If Deb.MahnungDrucken() Then
                ShowDebitor(DebiuebersichtStatus.Ansehen, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the converted customer number is zero or negative, so callers must
    ''' handle a missing address.
    ''' </summary>
    Private Function GetCurrentAdresse() As Adresse
        Dim KdNr As Integer = UtilInt.NZ(txtKdNr.Text)

        If KdNr <= 0 Then Return Nothing

        Return New Adresse(KdNr, AdrGruppe.Kunde)
    End Function

    Protected Sub popUp_MenueOffeneRech_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each filter item replaces m_Filter and reloads the list through ShowData.
        m_Filter = New DebiGetOPFilter(DebiRechArt.Offen)
        ShowData()
    End Sub

    Protected Sub popUp_MenueBezahlteRech_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_Filter = New DebiGetOPFilter(DebiRechArt.Bezahlt)
        ShowData()
    End Sub

    Protected Sub popUp_MenueAlleRech_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_Filter = New DebiGetOPFilter(DebiRechArt.Alle)
        ShowData()
    End Sub

    Protected Sub popUp_UngenaueSuche_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flips the flag and stores it in the registry immediately so the choice persists.
        m_UngenaueSuche = IIf(m_UngenaueSuche, False, True)
        RegistryBool.SaveSetting(RegistrySection.DebiVerwaltung, "DebiUebersicht_UngenaueSuche", m_UngenaueSuche)
    End Sub

    Protected Sub popUp_Anlegen_Click(ByVal sender As Object, ByVal e As EventArgs)
        AnlegenClick()
    End Sub

    Protected Sub popUp_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Confirmation defaults to No; on Yes the selected record is deleted and the list
        ' reloaded.
        If EvrovanMsgBox.Show("Debitor " & m_SelRechNr & " wirklich löschen?", _
                EvrovanMsgBoxStyle.DefaultButtonNo Or EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", _
                "Nicht löschen", "Bestätigung") = MsgBoxResult.Yes Then
            DebitorBase.Löschen(m_SelRechNr)
            ShowData()
        End If

    End Sub

    Protected Sub popUp_VorgangAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Debitor.OpenProjektVorgang(m_SelRechNr)
    End Sub

    Protected Sub popUp_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Debitor.OpenAdresse(m_SelRechNr)
    End Sub

    Protected Sub popUp_Funktion_Click(ByVal sender As Object, ByVal e As EventArgs)
        FunktionenClick()
    End Sub

    Protected Sub popUp_Funktionen2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Funktionen2Click()
    End Sub

    Protected Sub popUp_BuchungLoeschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BuchungenLöschen()
    End Sub

    Protected Sub popUp_DebiVerwNeuÖffnen_Click(ByVal sender As Object, ByVal e As EventArgs)
        DebiConnect.DebitorenNeuÖffnen()
    End Sub

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As EventArgs)
        DebiConnect.OpenEinstellungen()
    End Sub

    Protected Sub popUp_GutschriftAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the first selected row is used. Its RechNr and signed Betrag locate the matching
        ' booked credit note, which opens in a new DebiVerw instance.
        If grdBuchungen.SelectedRows.Count > 0 Then
            Dim RechNr As String = grdBuchungen.SelectedRows(0).Cells("RechNr").Value
            Dim BetragS As Double = grdBuchungen.SelectedRows(0).Cells("Betrag").Value
            Dim DebiVerwaltung As DebiVerw = DebiVerw.Create
            DebiVerwaltung.ShowDebitor(DebitorBuchung.GetVerbuchteGutschrift(RechNr, BetragS).RechNr)
        End If
    End Sub

    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The same lookup as above, here for the invoice booked against the selected row.
        If grdBuchungen.SelectedRows.Count > 0 Then
            Dim RechNr As String = grdBuchungen.SelectedRows(0).Cells("RechNr").Value
            Dim BetragS As Double = grdBuchungen.SelectedRows(0).Cells("Betrag").Value
            Dim DebiVerwaltung As DebiVerw = DebiVerw.Create
            DebiVerwaltung.ShowDebitor(DebitorBuchung.GetVerbuchteRechnung(RechNr, BetragS).RechNr)
        End If
    End Sub


    Protected Sub popUp_GutschriftZuRechnung_Ausbuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If grdBuchungen.SelectedRows.Count > 0 Then
            If EvrovanMsgBox.Show("Ausgewählte Gutschrift", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, _
                    "Ausbuchen", "Nicht ausbuchen", "DebiÜbersicht", "GutschriftAusbuchen") <> MsgBoxResult.Yes Then Return

            Dim GutschriftRechNr As String = grdBuchungen.SelectedRows(0).Cells("RechNr").Value
            ' The amount is made positive before lookup and posting, for example -80 becomes 80,
            ' unlike the display actions above that pass the grid value unchanged.
            Dim BetragS As Double = Math.Abs(grdBuchungen.SelectedRows(0).Cells("Betrag").Value)

            Dim RechnungRechNr As String = DebitorBuchung.GetVerbuchteGutschrift(GutschriftRechNr, BetragS).RechNr

            ' Posts the credit note against the found invoice, then refreshes the details of the
            ' record currently shown.
            DebiConnect.Debitoren_GutschriftAusbuchen(GutschriftRechNr, RechnungRechNr, BetragS)
            ShowDetails(txtRechNr.Text, False)
        End If
    End Sub

End Class
