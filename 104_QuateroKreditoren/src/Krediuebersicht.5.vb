' Handles creating, copying, validating, saving and deleting supplier invoices and their bookings
' on the invoice overview form, plus the context-menu and sub-form handlers around them. Saving
' runs in a fixed order: pending edits are committed, FelderPrüfen validates, RechnungSpeichern
' writes the invoice row, and then bookings are written according to m_Status. After that the
' skonto suggestion is rebooked if configured, and the supplier and dates are remembered for the
' next Anlegen. The members share m_Status, the m_Last* values, the selected keys
' m_SelRechNr/m_SelLiefNr and the sub-form in FormHolderDetails.
Imports System.Windows.Forms
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Basis.Forms.EvrovanMsgBoxResult
Imports Quatero.Basis.Forms.EvrovanMsgBoxStyle
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports System.Linq
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Controls.UtilControls

Partial Public Class Krediuebersicht
    Inherits EvrovanForm

#Region "Status Anlegen"

    ''' <summary>
    ''' Puts the form into create mode and adds a new row to bsRech. It then prefills the supplier
    ''' number and both dates from the last successful save and blanks the address, bank and skonto
    ''' fields. The status is set before SetControlsStatus so the controls are switched for create
    ''' mode.
    ''' </summary>
    Private Sub Anlegen()
        m_Status = KrediuebersichtStatus.Anlegen
        Me.SetControlsStatus()
        Me.SetBindingSourceRech(True, Nothing, Nothing)
        Me.bsRech.AddNew()

        Dim bLieferantNrEingefüllt As Boolean
        ' m_LastLiefNr is only filled by Speichern, so before the first save no supplier is
        ' prefilled and SetLieferant is skipped.
        If Not IsStringLeer(m_LastLiefNr) Then
            Me.txtLiefNr.Text = m_LastLiefNr
            bLieferantNrEingefüllt = True
        End If
        Me.txtRechDatum.Text = CStr(m_LastRechDatum)
        Me.txtValutaDatum.Text = CStr(m_LastValutaDatum)
        Me.txtZahlzielDatum.Text = ""
        Me.txtSkontozielDatum.Text = ""

        Me.txtName1.Text = ""
        Me.txtName2.Text = ""
        Me.txtStraße.Text = ""
        Me.txtOrt.Text = ""

        Me.txtBank.Text = ""
        Me.txtBLZ.Text = ""
        Me.txtIBAN.Text = ""
        Me.txtBIC.Text = ""
        Me.txtBankKontoNr.Text = ""

        Me.txtSkontoVorschlag.EvrovanText = CStr(0)
        ' Resets the amount that SkontoSatzAktualisieren stores, so no value from the previous
        ' record carries over.
        m_CurrentAnlegenRechBetrag = 0
        chkZahlungGesperrt.Checked = _DefaultZahlungGesperrt

        ' Runs after the address and bank fields are blanked, so anything SetLieferant fills in is
        ' not cleared again.
        If bLieferantNrEingefüllt Then
            SetLieferant()
        End If

        Me.txtLiefNr.Focus()
    End Sub

    ''' <summary>
    ''' Builds a Kreditor from the shown invoice and supplier numbers, with NZ turning empty text
    ''' into defaults. Kopieren returns Nothing when the copy is cancelled; otherwise the copy is
    ''' displayed and FunktionenClick runs.
    ''' </summary>
    Private Sub Kopieren()
        Dim AktKreditor As New Kreditoren.Kreditor(UtilString.NZ(Me.txtRechNr.Text), UtilInt.NZ(Me.txtLiefNr.Text))
        Dim KreditorNeu As Kreditoren.Kreditor = AktKreditor.Kopieren()
        If KreditorNeu Is Nothing Then
            MsgBox("Kopieren wurde abgebrochen!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If
        ShowRechnung(KreditorNeu.RechNr, CStr(KreditorNeu.LiefNr))
        Me.FunktionenClick()
    End Sub

    ''' <summary>
    ''' Returns False on any failed step and leaves m_Status unchanged, so the user stays in create
    ''' or edit mode. EndEdit on the binding source and grid comes first so a cell or field still
    ''' being edited is committed before validation and saving.
    ''' </summary>
    Private Function Speichern() As Boolean
        Me.bsRech.EndEdit()
        Me.grdBuchungen.EndEdit()

        If Not Me.FelderPrüfen() Then
            Speichern = False
            Exit Function
        End If

        If Not Me.RechnungSpeichern() Then
            Speichern = False
            Exit Function
        End If

        ' In create mode the single initial booking comes from the SubFormBuchen panel and uses
        ' the valuta date, which FelderPrüfen has only checked for being non-empty.
        If m_Status = KrediuebersichtStatus.Anlegen Then
            If Not SubFormBuchen.BuchungSpeichern(Me.txtRechNr.Text, Me.txtLiefNr.Text, CDate(Me.txtValutaDatum.Text)) Then
                Speichern = False
                Exit Function
            End If

        ElseIf m_Status = KrediuebersichtStatus.Bearbeiten Then
            Me.BuchungenSpeichern()
            ' If the invoice number or supplier was changed while editing, the existing bookings
            ' are moved from the old key (m_SelRechNr, m_SelLiefNr) to the new one.
            If m_SelRechNr <> Me.txtRechNr.Text Or m_SelLiefNr <> Me.txtLiefNr.Text Then
                Dim KrediKosten As New Kreditoren.Kreditor(m_SelRechNr, CInt(m_SelLiefNr))
                KrediKosten.BuchungenAnpassen(Me.txtRechNr.Text, CInt(Me.txtLiefNr.Text))
            End If

        End If

        'Anpassungen am Skontosatz in Krediten durchführen (durch Rundung etc.)
        If KrediConfig.SkontoVorschlagInOPBerechnung Then
            ' Runs after all bookings are written, so the skonto rebooking sees the final amounts.
            KrediAllgemeinConnect.Kreditoren_SkontoVorschlagBuchen(Me.txtRechNr.Text, CInt(Me.txtLiefNr.Text), False)
        End If

        ' Remembered so the next Anlegen starts with the same supplier and dates.
        m_LastLiefNr = Me.txtLiefNr.Text
        m_LastRechDatum = CDate(Me.txtRechDatum.Text)
        m_LastValutaDatum = CDate(Me.txtValutaDatum.Text)


        If m_Status = KrediuebersichtStatus.Anlegen Then
            ' A registry option, which defaults to False, decides whether a new blank record is
            ' started right after creating one or the saved invoice is shown.
            Dim bNeuNachSpeichernStringState As Boolean =
                    RegistryBool.GetSetting(RegistrySection.KrediVerwUebersicht, "KrediVerwUebersicht_NeuNachSpeichern", False)
            If bNeuNachSpeichernStringState Then
                Anlegen()
            Else
                m_Status = KrediuebersichtStatus.Ansehen
                ShowRechnung(Me.txtRechNr.Text, Me.txtLiefNr.Text)
            End If
        Else
            ' After editing, the form returns to view mode and reloads the details of the saved
            ' invoice.
            m_Status = KrediuebersichtStatus.Ansehen
            SetControlsStatus()
            ShowDetails(Me.txtRechNr.Text, Me.txtLiefNr.Text, False)
        End If

        Speichern = True
    End Function

    ''' <summary>
    ''' Assigns a document number only when the field is empty. Outside test mode it comes from the
    ''' Access application routine; in test mode it comes from the Nummernkreise counter, with NZ
    ''' giving "" if no number is returned. The binding source's table is then handed to SqlRe, and
    ''' its SaveChanges result is the return value.
    ''' </summary>
    Private Function RechnungSpeichern() As Boolean
        If IsStringLeer(Me.txtBelegNr.Text) Then
            If Not IsTest Then
                SetPropertyBindingSource(Me.bsRech, "BelegNr",
                        AccessApplication.Run("KreditorenBelegNummer").ToString
                    )
            Else ' Noch kein vollständig funktionierendes BelegNummernsystem
                Dim Nummern As New Nummernkreise(Nummernkreise.Beleg.KreditorenBeleg)
                SetPropertyBindingSource(Me.bsRech, "BelegNr",
                                         UtilString.NZ(Nummern.NeueNummer(), ""))
            End If
        End If

        Me.SqlRe.DataTable = Me.bsRech.DataSource
        RechnungSpeichern = Me.SqlRe.SaveChanges()
    End Function

    ''' <summary>
    ''' Each grid row is loaded by its ID via Nachlesen, so fields not shown in the grid keep their
    ''' stored values, and the edited columns then overwrite it.
    ''' </summary>
    Private Sub BuchungenSpeichern()
        For Each rowBuchung As DataGridViewRow In Me.grdBuchungen.Rows
            Dim aktKreditorBuchung As New KreditorBuchung
            With aktKreditorBuchung
                .ID = CLng(rowBuchung.Cells("ID").Value)
                .Nachlesen()
                .Datum = CDate(rowBuchung.Cells("Datum").Value)
                .KontoFiBu = UtilString.NZ(rowBuchung.Cells("FiBu Konto").Value)
                .Bemerkung = UtilString.NZ(rowBuchung.Cells("Bemerkung").Value)
                .FiBuGebucht = CBool(rowBuchung.Cells("FiBuGebucht").Value)
                .KST = UtilString.NZ(rowBuchung.Cells("KST").Value)
                ' Cost bookings take their sign from the S/H column: amount 50 with "S" is saved
                ' as -50 and with "H" as 50. Either way the absolute value is taken first, so a
                ' sign typed into the amount is ignored.
                If .KontoEvrovan = KreditorEvrovanKonto.Kosten Then
                    'Vorzeichen:
                    If rowBuchung.Cells("S/H").Value = "S" Then
                        .Betrag = Math.Abs(rowBuchung.Cells("Betrag").Value) * -1
                        .Speichern(True)
                    Else
                        .Betrag = Math.Abs(rowBuchung.Cells("Betrag").Value)
                        .Speichern(True)
                    End If
                Else
                    ' Other accounts store the amount as entered (0 when empty) and are saved with
                    ' False instead of True.
                    .Betrag = UtilDouble.NZ(rowBuchung.Cells("Betrag").Value)
                    .Speichern(False)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Deletes all selected booking rows after one confirmation, and the message shows the count
    ''' when more than one row is selected.
    ''' </summary>
    Private Sub BuchungenLöschen()
        Dim sMsg As String
        If Me.grdBuchungen.SelectedRows.Count > 1 Then
            sMsg = "Sie beabsichtigen  " & Me.grdBuchungen.SelectedRows.Count & "  Buchungssätze zu löschen!"
        Else
            sMsg = "Sie beabsichtigen einen Buchungssatz zu löschen!"
        End If
        If EvrovanMsgBox.Show(sMsg, vbYesNo + vbMsgBoxSetForeground, "Löschen", "Nicht löschen", "KrediÜbersicht", "BuchLöschen") <> EvrovanMsgBoxResult.EvrovanYes Then
            Exit Sub
        End If

        For Each Buchungszeile As DataGridViewRow In Me.grdBuchungen.SelectedRows
            Kreditoren.KreditorBuchung.Löschen(Buchungszeile.Cells("ID").Value, True)
            ' The skonto suggestion is rebooked after every single deletion, not once at the end.
            If KrediConfig.SkontoVorschlagInOPBerechnung Then
                KrediAllgemeinConnect.Kreditoren_SkontoVorschlagBuchen(Me.txtRechNr.Text, CInt(Me.txtLiefNr.Text), False)
            End If
        Next

        ' Reloads the display after the deletions.
        ShowKreditor("", "")
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first problem: it shows a message,
    ''' focuses the control and returns False. Dates are tested through NZMaskedControl because the
    ''' masked boxes hold mask text rather than an empty string.
    ''' </summary>
    Private Function FelderPrüfen() As Boolean
        If IsStringLeer(Me.txtLiefNr.Text) Then
            MsgBox("Keinen Lieferanten angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtLiefNr.Focus()
            Return False
        End If

        If IsStringLeer(Me.txtRechNr.Text) Then
            MsgBox("Keine Rechnungsnummer angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtRechNr.Focus()
            Return False
        End If

        If NZMaskedControl(Me.txtRechDatum.Text, "") = "" Then
            MsgBox("Kein Rechnungsdatum angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtRechDatum.Focus()
            Return False
        End If

        If NZMaskedControl(Me.txtValutaDatum.Text, "") = "" Then
            MsgBox("Kein Valutadatum angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtValutaDatum.Focus()
            Return False
        End If

        ' Zahlziel, Skontoziel and Skontosatz must each be non-empty and numeric.
        If IsStringLeer(Me.txtZahlziel.Text) OrElse Not IsNumeric(Me.txtZahlziel.Text) Then
            MsgBox("Zahlziel falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtZahlziel.Focus()
            Return False
        End If

        If IsStringLeer(Me.txtSkontoziel.Text) OrElse Not IsNumeric(Me.txtSkontoziel.Text) Then
            MsgBox("Skontoziel falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtSkontoziel.Focus()
            Return False
        End If

        If IsStringLeer(Me.txtSkontosatz.Text) OrElse Not IsNumeric(Me.txtSkontosatz.Text) Then
            MsgBox("Skontosatz falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.txtSkontosatz.Focus()
            Return False
        End If

        If IsStringLeer(Me.cmbDruckWährung.Text) Then
            MsgBox("Keine Druckwährung angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Me.cmbDruckWährung.Focus()
            Return False
        End If

        'hier auf Anlegen prüfen, ob schon Kreditor existiert.
        If m_Status = KrediuebersichtStatus.Anlegen Then
            If KreditorBase.ExistsInDb(Me.txtRechNr.Text, CInt(Me.txtLiefNr.Text)) Then
                MsgBox("Es existiert bereits ein Kreditor mit der RechNr " & Me.txtRechNr.Text & " für den Lieferanten " & Me.txtLiefNr.Text & "!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                Me.txtRechNr.Focus()
                Return False
            End If

            If Not Me.SubFormBuchen Is Nothing Then
                If IsStringLeer(Me.SubFormBuchen.cmbKontoEvrovan.Text) Then
                    MsgBox("Kein EvrovanKonto angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                    Me.SubFormBuchen.cmbKontoEvrovan.Focus()    'cmbKontoEvrovan
                    Return False
                End If

                If IsStringLeer(Me.SubFormBuchen.txtBetrag.Text) OrElse Not IsNumeric(Me.SubFormBuchen.txtBetrag.Text) OrElse CDbl(Me.SubFormBuchen.txtBetrag.Text) <= 0 Then
                    MsgBox("Betrag falsches Format!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                    Me.SubFormBuchen.txtBetrag.Focus()  'txtBetrag
                    Return False
                End If
            End If

        End If


        Return True
    End Function

    ''' <summary>
    ''' Opens the supplier search. On a selection it fills the number, loads the supplier data and
    ''' moves focus to the FiBu account; on cancel, focus returns to the supplier number.
    ''' </summary>
    Private Sub LieferantSuchen()
        Dim Adr As Adresse = Adresse.Suchen(AdrGruppe.Lieferant)
        If Not Adr Is Nothing Then
            Me.txtLiefNr.Text = CStr(Adr.Nummer)
            SetLieferant()
            Me.txtFiBuKonto.Focus()
        Else
            Me.txtLiefNr.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns whether the current record may be left. In create or edit mode, Yes returns the
    ''' result of Speichern, so a failed validation keeps the user on the record. Cancel returns
    ''' False, and No returns True without saving. In other modes it returns True.
    ''' </summary>
    Public Function CheckDatensatzLeave() As Boolean
        If m_Status = KrediuebersichtStatus.Anlegen Or m_Status = KrediuebersichtStatus.Bearbeiten Then
            Dim ret As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Sie sind gerade beim anlegen/bearbeiten eines Kreditors!", vbYesNoCancel, "Speichern", "Nicht speichern", "KreditorÜbersicht", "Datensatzwechsel")
            If ret = EvrovanMsgBoxResult.EvrovanYes Then
                Return Speichern()
            ElseIf ret = EvrovanMsgBoxResult.EvrovanCancel Then
                Return False
            End If
        End If
        Return True
    End Function

#End Region

    Private Sub btnRefreshData_Click(sender As Object, e As EventArgs) Handles btnRefreshData.Click
        Me.ShowData()
    End Sub

    ''' <summary>
    ''' Stores the amount, then derives one skonto field from the other. A non-zero rate wins:
    ''' amount 1000 at rate 2 gives a suggestion of 20. Otherwise a non-zero suggestion gives the
    ''' rate: 30 on 1000 gives 3. Amounts of 0 or less stop after the amount is stored, which also
    ''' avoids dividing by zero.
    ''' </summary>
    Public Sub SkontoSatzAktualisieren(ByVal RechBetrag As Double)
        m_CurrentAnlegenRechBetrag = RechBetrag
        If Not RechBetrag > 0 Then Exit Sub

        If Not UtilDouble.NZ(Me.txtSkontosatz.Text) = 0 Then
            Me.txtSkontoVorschlag.EvrovanText = CStr(RechBetrag * (UtilDouble.NZ(Me.txtSkontosatz.Text) / 100))
        ElseIf Not UtilDouble.NZ(Me.txtSkontoVorschlag.Text) = 0 Then
            Me.txtSkontosatz.EvrovanText = CStr(UtilDouble.NZ(Me.txtSkontoVorschlag.Text) * 100 / RechBetrag)
        End If
    End Sub

    ''' <summary>
    ''' Removes apostrophes from the invoice number when the box is left, but only when it is
    ''' editable.
    ''' </summary>
    Private Sub txtEingabe_Leave(sender As Object, e As EventArgs) Handles txtRechNr.Leave
        Dim tb As TextBox = TryCast(sender, TextBox)
        If tb Is Nothing Then Exit Sub
        If tb.ReadOnly Or Not tb.Enabled Then Exit Sub
        tb.Text = UtilString.NZ(tb.Text).Replace("'", "")
    End Sub

    ''' <summary>
    ''' Acts as a toggle. When the cost sub-form is shown, it is replaced by the positions sub-form.
    ''' Otherwise a cost sub-form is created for the current invoice and amount. The button caption
    ''' is refreshed afterwards.
    ''' </summary>
    Private Sub KostenBuchen()
        If FormHolderDetails.SubForm IsNot Nothing AndAlso TypeOf FormHolderDetails.SubForm Is KrediVerwKosten Then
            Me.PositionenSubFormLaden()
        Else
            FormHolderDetails.SubForm = Nothing
            FormHolderDetails.SubForm = New KrediVerwKosten(New Kreditor(Me.txtRechNr.Text, UtilInt.NZ(Me.txtLiefNr.Text)), UtilDouble.NZ(Me.txtRechBetrag.Text))
        End If
        Me.SetKostenBuchenButtonAnzahl()
    End Sub

    ''' <summary>
    ''' The caption shows "hide" while the cost sub-form is open, and otherwise the number of cost
    ''' bookings, e.g. 3 gives "&amp;Kosten buchen (3)"; the &amp; marks the access key.
    ''' </summary>
    Private Sub SetKostenBuchenButtonAnzahl()
        If FormHolderDetails.SubForm IsNot Nothing AndAlso TypeOf FormHolderDetails.SubForm Is KrediVerwKosten Then
            Me.btnKostenBuchen.Text = "&Kosten ausblenden"
        Else
            Dim AktKreditor As New Kreditoren.Kreditor(UtilString.NZ(Me.txtRechNr.Text), UtilInt.NZ(Me.txtLiefNr.Text))
            Dim iAnzahlKostenBuchungen As Integer = AktKreditor.GetAnzahlKostenBuchungen()
            If iAnzahlKostenBuchungen > 0 Then
                Me.btnKostenBuchen.Text = String.Format("&Kosten buchen ({0})", iAnzahlKostenBuchungen)
            Else
                Me.btnKostenBuchen.Text = "&Kosten buchen"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing unless the supplier number converts to a value above 0.
    ''' </summary>
    Private Function GetCurrentAdresse() As Adresse
        Dim iLiefNr As Integer = UtilInt.NZ(Me.txtLiefNr.Text)
        If iLiefNr <= 0 Then Return Nothing
        Return New Adresse(iLiefNr, AdrGruppe.Lieferant)
    End Function

    ''' <summary>
    ''' Creates a new positions sub-form only when it is not already shown, so the existing one is
    ''' kept.
    ''' </summary>
    Private Sub PositionenSubFormLaden()
        If FormHolderDetails.SubForm Is Nothing OrElse Not (TypeOf FormHolderDetails.SubForm Is KrediVerwPositionen) Then
            FormHolderDetails.SubForm = Nothing
            FormHolderDetails.SubForm = New KrediVerwPositionen(Me.txtRechNr.Text, UtilInt.NZ(Me.txtLiefNr.Text))
        End If
    End Sub

    Protected Sub popUp_MenueOffeneRech_Click(sender As Object, e As EventArgs)
        ' Each filter entry replaces m_Filter and reloads the list with it.
        Me.m_Filter = New KrediGetOPFilter(KrediRechArt.offen)
        Me.ShowData()
    End Sub

    Protected Sub popUp_MenueBezahlteRech_Click(sender As Object, e As EventArgs)
        Me.m_Filter = New KrediGetOPFilter(KrediRechArt.bezahlt)
        Me.ShowData()
    End Sub

    Protected Sub popUp_MenueAlleRech_Click(sender As Object, e As EventArgs)
        Me.m_Filter = New KrediGetOPFilter(KrediRechArt.Alle)
        Me.ShowData()
    End Sub

    Protected Sub popUp_UngenaueSuche_Click(sender As Object, e As EventArgs)
        ' Flips inexact search and saves the new value to the registry so it persists.
        m_UngenaueSuche = CBool(IIf(m_UngenaueSuche, False, True))
        RegistryBool.SaveSetting(RegistrySection.KrediVerwUebersicht, "KrediUebersicht_UngenaueSuche", m_UngenaueSuche)
    End Sub

    Protected Sub popUp_Anlegen_Click(sender As Object, e As EventArgs)
        AnlegenClick()
    End Sub

    Protected Sub popUp_Kopieren_Click(sender As Object, e As EventArgs)
        KopierenClick()
    End Sub

    Protected Sub popUp_Löschen_Click(sender As Object, e As EventArgs)
        ' Deletes by the selected row's keys m_SelRechNr/m_SelLiefNr, not by the text boxes, and
        ' then reloads the list.
        If EvrovanMsgBox.Show("Kreditor " & m_SelRechNr & " wirklich löschen?", vbYesNo + vbMsgBoxSetForeground, "Löschen", "Nicht löschen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
            Kreditoren.Kreditor.Löschen(m_SelRechNr, CInt(m_SelLiefNr))
            Me.ShowData()
        End If
    End Sub

End Class
