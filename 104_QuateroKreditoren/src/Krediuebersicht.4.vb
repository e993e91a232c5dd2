' Private helpers of the creditor invoice overview form: they fill supplier data into the fields,
' turn payment and discount terms between day counts and dates, load totals and bookings through
' stored procedures, and switch the form's controls by the status in m_Status (Ansehen, Anlegen,
' Bearbeiten, Zahlungsausgang). The methods share state through fields: m_Status, the supplier
' terms m_Zahlziel and m_Skontoziel with their month-end flags, and the selected record keys
' m_SelRechNr and m_SelLiefNr. Order matters: SetLieferant sets the term fields before it calls
' the Get…Ziel functions, and it writes the day fields before the Set…Datum methods turn them into
' dates.
Imports Quatero.Dokumente.Daten
Imports Quatero.ZUGFeRD.Basis
Imports System.Data.SqlClient
Imports quatero.Druckengine
Imports Quatero.FiBu
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Docbox.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls.UtilControls
Imports Quatero.Basis.App

Partial Public Class Krediuebersicht
    Inherits EvrovanForm

#Region " Private Methods "
    ''' <summary>
    ''' Looks up the supplier named in txtLiefNr and copies its address, bank data and terms into
    ''' the form. MeldungAusgeben controls whether the address's own message is shown after a lookup
    ''' by number.
    ''' </summary>
    Private Sub SetLieferant(ByVal MeldungAusgeben As Boolean)
        ' Runs only when the field is not blank and holds either non-numeric text or a number
        ' other than zero, so "0" or an empty field changes nothing.
        If Not UtilString.IsStringLeer(txtLiefNr.Text) And (Not IsNumeric(txtLiefNr.Text) OrElse UtilString.NZ(txtLiefNr.Text, 0) <> 0) Then
            Dim tmpAdr As Adresse = Nothing

            ' In the edit states a nonzero number loads that supplier directly, and any other text
            ' is passed to Adresse.Suchen as a search term. In Ansehen the number is always read
            ' directly.
            If m_Status = KrediuebersichtStatus.Anlegen Or _
               m_Status = KrediuebersichtStatus.Bearbeiten Then
                If UtilInt.NZ(txtLiefNr.Text) <> 0 Then
                    tmpAdr = New Adresse(CInt(txtLiefNr.Text), AdrGruppe.Lieferant)
                    tmpAdr.Nachlesen()

                    If MeldungAusgeben Then
                        tmpAdr.MeldungAusgeben()
                    End If
                Else
                    tmpAdr = Adresse.Suchen(AdrGruppe.Lieferant, txtLiefNr.Text)
                End If
            ElseIf m_Status = KrediuebersichtStatus.Ansehen Then
                tmpAdr = New Adresse(CInt(txtLiefNr.Text), AdrGruppe.Lieferant)
                tmpAdr.Nachlesen()
            End If

            If Not tmpAdr Is Nothing Then
                ' Writing back the found number replaces a search term with the real supplier
                ' number, and LoadKommissionsCombo below reads that number.
                txtLiefNr.Text = tmpAdr.Nummer
                txtName1.Text = tmpAdr.Name1
                txtName2.Text = tmpAdr.Name2
                txtStraße.Text = tmpAdr.Strasse
                txtOrt.Text = tmpAdr.PLZ & " " & tmpAdr.Ort
                txtBank.Text = tmpAdr.Bankname
                txtBLZ.Text = tmpAdr.BLZ
                txtIBAN.Text = tmpAdr.IBAN
                txtBIC.Text = tmpAdr.BIC
                txtBankKontoNr.Text = tmpAdr.BankKontoNummer
                m_Zahlziel = tmpAdr.Zahlungsfrist
                m_Skontoziel = tmpAdr.Skontofrist
                m_ZahlzielZuMonatsende = tmpAdr.ZahlzielZuMonatsende
                m_SkontozielZuMonatsende = tmpAdr.SkontozielZuMonatsende

                ' In Anlegen only the address and bank fields and the stored term values are taken
                ' over. The booking-related fields below are filled only in Bearbeiten and
                ' Ansehen.
                If Not m_Status = KrediuebersichtStatus.Anlegen Then
                    chkBankeinzug.Checked = tmpAdr.Bankeinzug
                    txtFiBuKonto.Text = tmpAdr.FiBuKontonummer

                    ' With a month-end term the day count is extended to the end of the valuta
                    ' month. Otherwise the supplier's stored days are used unchanged.
                    If m_ZahlzielZuMonatsende Then
                        txtZahlziel.Text = GetBerechnetesZahlZiel()
                    Else
                        txtZahlziel.Text = m_Zahlziel
                    End If

                    If m_SkontozielZuMonatsende Then
                        txtSkontoziel.Text = GetBerechnetesSkontoZiel()
                    Else
                        txtSkontoziel.Text = m_Skontoziel
                    End If

                    ' The supplier's discount is a fraction and is shown as a percentage: 0.02
                    ' becomes 2.
                    txtSkontosatz.Text = tmpAdr.Skonto * 100
                    SetZahlzielDatum()
                    SetSkontozielDatum()

                    ' VAT rate choice: no VAT or the Para13b option gives 0, a positive supplier
                    ' rate is used as is, and anything else falls back to the global full rate.
                    If tmpAdr.GetMwstOption = AdrMwSt.OhneMwSt OrElse _
                       tmpAdr.GetMwstOption = AdrMwSt.Para13b Then
                        cmbUstSatz.Text = 0
                    ElseIf tmpAdr.MwStSatz > 0 Then
                        cmbUstSatz.Text = tmpAdr.MwStSatz
                    Else
                        cmbUstSatz.Text = App.Globals.MwstVollSatz
                    End If

                    If m_Status = KrediuebersichtStatus.Anlegen Then
                        Dim Verwaltung As KrediVerwBuchung = TryCast(FormHolderBuchen.SubForm, KrediVerwBuchung)

                        If Not Verwaltung Is Nothing Then
                            If UtilString.IsStringLeer(tmpAdr.GegenKonto) Then
                                Verwaltung.SetDefaultGegenkonto()
                                Verwaltung.GegenKontoVonLieferant = False
                            Else
                                Verwaltung.GegenKonto = tmpAdr.GegenKonto
                                Verwaltung.GegenKontoVonLieferant = True
                            End If
                        End If
                    End If
                End If

                LoadKommissionsCombo(UtilInt.NZ(txtLiefNr.Text, 0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the commission combo for the given supplier. A default commission is requested only in
    ''' the two edit states, so viewing a record never changes its selection.
    ''' </summary>
    Private Sub LoadKommissionsCombo(ByVal LiefNr As Integer)
        Dim SetDefaultKommission As Boolean = (m_Status = KrediuebersichtStatus.Anlegen OrElse m_Status = KrediuebersichtStatus.Bearbeiten)
        KrediConnect.LoadKommissionsCombo(cmbKommission, LiefNr, SetDefaultKommission)
    End Sub

    ''' <summary>
    ''' Day count from valuta to month end plus the supplier's payment days. For example, if
    ''' GetTageBisMonatsEnde returns 20 and m_Zahlziel is 30, the result is 50.
    ''' </summary>
    Private Function GetBerechnetesZahlZiel() As Integer
        Return GetTageBisMonatsEnde() + m_Zahlziel
    End Function

    Private Function GetBerechnetesSkontoZiel() As Integer
        Return GetTageBisMonatsEnde() + m_Skontoziel
    End Function

    ''' <summary>
    ''' Day difference between the valuta date (today when the field is empty) and the date
    ''' UtilDate.GetMonatsende returns for it.
    ''' </summary>
    Private Function GetTageBisMonatsEnde() As Integer
        Dim tmpValuta As DateTime = CDate(NZMaskedControl(txtValutaDatum.Text, CStr(DateTime.Today)))
        Return CInt(DateDiff(DateInterval.Day, tmpValuta, UtilDate.GetMonatsende(tmpValuta)))
    End Function

    ''' <summary>
    ''' Turns the discount day count into a date counted from the valuta date, for example valuta
    ''' plus 14 days.
    ''' </summary>
    Private Sub SetSkontozielDatum()
        Try
            ' Values above 3700 or below 0 are rejected with a message and reset to 0, so the next
            ' line then sets the date to the valuta date itself.
            If UtilDouble.NZ(txtSkontoziel.Text) > 3700 OrElse UtilDouble.NZ(txtSkontoziel.Text) < 0 Then
                MsgBox("Sontoziel Eingabe hat ungültigen wert!" & vbCrLf & "Skontoziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
                txtSkontozielDatum.Text = txtValutaDatum.Text
                txtSkontoziel.Text = "0"
            End If

            txtSkontozielDatum.Text = CDate(NZMaskedControl(txtValutaDatum.Text, CStr(DateTime.Today))).AddDays(UtilString.NZ(txtSkontoziel.Text, 0))
        Catch ex As InvalidCastException
            txtSkontozielDatum.Text = txtValutaDatum.Text
        End Try
    End Sub

    ''' <summary>
    ''' Inverse of SetSkontozielDatum: it derives the discount day count from the entered date. A
    ''' valuta date of the 1st and a discount date of the 15th of the same month give 14. The same 0
    ''' to 3700 range applies, and a date before valuta is reset.
    ''' </summary>
    Private Sub SetSkontoZiel()
        Dim SkontoZielTage As Long = DateDiff(DateInterval.Day, _
                                              CDate(NZMaskedControl(txtValutaDatum.Text, CStr(DateTime.Today))), _
                                              CDate(NZMaskedControl(txtSkontozielDatum.Text, CStr(DateTime.Today))))

        If SkontoZielTage > 3700 OrElse SkontoZielTage < 0 Then
            MsgBox("Sontoziel Eingabe hat ungültigen wert!" & vbCrLf & "Skontoziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
            txtSkontozielDatum.Text = txtValutaDatum.Text
            txtSkontoziel.Text = "0"
        Else
            txtSkontoziel.Text = SkontoZielTage
        End If
    End Sub

    ''' <summary>
    ''' Same conversion as SetSkontozielDatum, applied to the payment term: valuta date plus the
    ''' entered days, with the same range check and fallback.
    ''' </summary>
    Private Sub SetZahlzielDatum()
        Try
            If UtilDouble.NZ(txtZahlziel.Text) > 3700 OrElse UtilDouble.NZ(txtZahlziel.Text) < 0 Then
                MsgBox("Zahlungsziel Eingabe hat ungültigen wert!" & vbCrLf & "Zahlungsziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
                txtZahlzielDatum.Text = txtValutaDatum.Text
                txtZahlziel.Text = "0"
            End If

            txtZahlzielDatum.Text = CDate(NZMaskedControl(txtValutaDatum.Text, CStr(DateTime.Today))).AddDays(UtilString.NZ(txtZahlziel.Text, 0))
        Catch ex As InvalidCastException
            txtZahlzielDatum.Text = txtValutaDatum.Text
        End Try
    End Sub

    ''' <summary>
    ''' Derives the payment day count from the entered payment date, using the same range check as
    ''' SetSkontoZiel.
    ''' </summary>
    Private Sub SetZahlZiel()
        Dim ZahlzielTage As Long = DateDiff(DateInterval.Day, _
                                            CDate(NZMaskedControl(txtValutaDatum.Text, CStr(DateTime.Today))), _
                                            CDate(NZMaskedControl(txtZahlzielDatum.Text, CStr(DateTime.Today))))

        If ZahlzielTage > 3700 OrElse ZahlzielTage < 0 Then
            MsgBox("Zahlungsziel Eingabe hat ungültigen wert!" & vbCrLf & "Zahlungsziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
            txtZahlzielDatum.Text = txtValutaDatum.Text
            txtZahlziel.Text = "0"
        Else
            txtZahlziel.Text = ZahlzielTage
        End If
    End Sub

    Private Function GetGrpNummer() As String
        Return UtilString.NZ(txtRechNr.Text)
    End Function

    ''' <summary>
    ''' Loads the invoice totals for the current invoice and supplier number and shows them. Only
    ''' the first result row is read, and the fields stay unchanged when no row comes back.
    ''' </summary>
    Private Sub SetSummen()
        Dim c As New SqlCommand
        c.Connection = KrediConnect.SQLConnector.GetSqlCon()
        c.CommandType = CommandType.StoredProcedure
        c.CommandText = "GetKreditoren_Uebersicht"
        c.Parameters.AddWithValue("@Grp", 2)
        c.Parameters.AddWithValue("@Nr", GetGrpNummer)
        c.Parameters.AddWithValue("@LiefNr", UtilInt.NZ(txtLiefNr.Text, 0))
        Dim tmpDt As DataTable = KrediConnect.SQLConnector.GetData(c)

        If tmpDt.Rows.Count > 0 Then
            txtSkonto.EvrovanText = UtilDouble.NZ(tmpDt.Rows(0).Item("Skonto"))
            txtMinderung.EvrovanText = UtilDouble.NZ(tmpDt.Rows(0).Item("Minderung"))
            txtGutschrift.EvrovanText = UtilDouble.NZ(tmpDt.Rows(0).Item("VerbuchteGutschrift"))

            Dim BetragBrutto As Double = UtilDouble.NZ(tmpDt.Rows(0).Item("RechBetrag_SR"))

            ' A positive gross amount is treated as an invoice. Otherwise the credit note amount
            ' is shown negated, with its booked amount as the payment. Net is gross times 100
            ' divided by (100 + VAT rate): 119 at 19 gives 100, and a credit note of 59.5 at 19
            ' gives -50.
            If BetragBrutto > 0 Then
                txtRechBetrag.EvrovanText = BetragBrutto
                txtZahlbetrag.EvrovanText = UtilDouble.NZ(tmpDt.Rows(0).Item("Zahlung"))
                Dim BetragNetto As Double = BetragBrutto * 100 / (100 + UtilDouble.NZ(cmbUstSatz.Text))
                txtRechBetragNetto.EvrovanText = BetragNetto
            Else
                txtRechBetrag.EvrovanText = UtilDouble.NZ(tmpDt.Rows(0).Item("Gutschrift")) * -1
                txtZahlbetrag.EvrovanText = UtilDouble.NZ(tmpDt.Rows(0).Item("Gutschriftverbuchung"))
                Dim BetragNetto As Double = UtilDouble.NZ(tmpDt.Rows(0).Item("Gutschrift")) * -1 * 100 / (100 + UtilDouble.NZ(cmbUstSatz.Text))
                txtRechBetragNetto.EvrovanText = BetragNetto
            End If

            ' The open amount is computed from the selected record keys m_SelRechNr and
            ' m_SelLiefNr, not from the text fields.
            Dim BetragOffen As Double = New Kreditor(m_SelRechNr, CInt(m_SelLiefNr)).GetOPBetrag()
            txtOPBetrag.EvrovanText = BetragOffen
        End If
    End Sub

    ''' <summary>
    ''' Binds the booking grid to an editable result kept in SQLReBuch. The column names used below
    ''' must match the columns that GetKreditoren_Buchungen returns.
    ''' </summary>
    Private Sub SetBuchungen()
        Dim CmdBu As New SqlCommand
        CmdBu.Connection = KrediConnect.SQLConnector.GetSqlCon()
        CmdBu.CommandType = CommandType.StoredProcedure
        CmdBu.CommandText = "GetKreditoren_Buchungen"
        CmdBu.Parameters.AddWithValue("@Grp", 2)
        CmdBu.Parameters.AddWithValue("@Nr", GetGrpNummer)
        CmdBu.Parameters.AddWithValue("@LiefNr", UtilInt.NZ(txtLiefNr.Text, 0))
        SQLReBuch = KrediConnect.SQLConnector.GetDataEdit(CmdBu)
        grdBuchungen.DataSource = SQLReBuch.DataTable

        grdBuchungen.Columns("ID").Visible = False
        grdBuchungen.Columns("VorgNr").Visible = False
        grdBuchungen.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdBuchungen.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)

        grdBuchungen.Columns("FiBu Konto").HeaderText = "GegenKonto"
        grdBuchungen.Columns("S/H").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdBuchungen.Sort(grdBuchungen.Columns("Datum"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Used in Bearbeiten, where the grid is editable: the key and posting-side columns stay locked
    ''' while the other columns can be changed.
    ''' </summary>
    Private Sub SetGrdBuchungenSpaltenReadOnly()
        grdBuchungen.Columns("RechNr").ReadOnly = True
        grdBuchungen.Columns("LiefNr").ReadOnly = True
        grdBuchungen.Columns("S/H").ReadOnly = True
        grdBuchungen.Columns("Konto Intern").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Applies the layout for the current m_Status: it sets which controls are enabled, which panel
    ''' is visible, which sub form the booking holder shows, and the captions and tooltips of the
    ''' two function buttons.
    ''' </summary>
    Private Sub SetControlsStatus()
        If m_Status = KrediuebersichtStatus.Ansehen Then
            EvrovanFormContorlsEnabledOption.ControlsEnabled = False
            grpBetraege.Visible = True
            SplitContainer2.Visible = True
            FormHolderBuchen.SubForm = Nothing
            FormHolderBuchen.Visible = False
            btnFunktionen.Text = "&Bearbeiten"
            ToolTip1.SetToolTip(btnFunktionen, "Aktuellen Kreditor bearbeiten")
            btnLieferant.Visible = False
            btnFunktionen2.Text = "&Zahlungsausgang"

            ' The payment button is enabled only when invoice and open amount have the same
            ' nonzero sign. For example, 100 and 40 enable it, 100 and 0 disable it, and -50 and
            ' -50 enable it.
            If (UtilDouble.NZ(txtRechBetrag.Text) > 0 And UtilDouble.NZ(txtOPBetrag.Text) > 0) Or (UtilDouble.NZ(txtRechBetrag.Text) < 0 And UtilDouble.NZ(txtOPBetrag.Text) < 0) Then
                btnFunktionen2.Enabled = True
            Else
                btnFunktionen2.Enabled = False
            End If

            If UtilString.IsStringLeer(txtRechNr.Text) Then
                btnFunktionen.Enabled = False
                btnKostenBuchen.Visible = False
            Else
                btnFunktionen.Enabled = True
                btnKostenBuchen.Visible = True
            End If
        ElseIf m_Status = KrediuebersichtStatus.Anlegen Then
            EvrovanFormContorlsEnabledOption.ControlsEnabled = True
            grpBetraege.Visible = False
            SplitContainer2.Visible = False
            ' A new record gets a fresh booking sub form bound to this form. SetLieferant later
            ' reads the counter account from it and sets the account there.
            FormHolderBuchen.SubForm = New KrediVerwBuchung(Me)
            FormHolderBuchen.Visible = True
            btnFunktionen.Text = "&Speichern"
            ToolTip1.SetToolTip(btnFunktionen, "Kreditor speichern")
            btnLieferant.Visible = True
            btnFunktionen2.Enabled = True
            btnFunktionen2.Text = "&Abbrechen"
            btnFunktionen.Enabled = True
            btnKostenBuchen.Visible = False
            SetZahlungGesperrtZugriffStatus()
        ElseIf m_Status = KrediuebersichtStatus.Bearbeiten Then
            EvrovanFormContorlsEnabledOption.ControlsEnabled = True
            SetGrdBuchungenSpaltenReadOnly()
            grpBetraege.Visible = True
            SplitContainer2.Visible = True
            FormHolderBuchen.SubForm = Nothing
            FormHolderBuchen.Visible = False
            btnFunktionen.Text = "&Speichern"
            ToolTip1.SetToolTip(btnFunktionen, "Kreditor speichern und in Ansichtstatus wechseln")
            btnLieferant.Visible = True
            btnFunktionen2.Enabled = True
            btnFunktionen2.Text = "&Abbrechen"
            btnFunktionen.Enabled = True
            btnKostenBuchen.Visible = False
            SetZahlungGesperrtZugriffStatus()
        ElseIf m_Status = KrediuebersichtStatus.Zahlungsausgang Then
            EvrovanFormContorlsEnabledOption.ControlsEnabled = False
            grpBetraege.Visible = True
            SplitContainer2.Visible = False

            ' An existing payment sub form is reused and given the current creditor snapshot.
            ' Otherwise a new one is created and wired to this form's mouse-down handler, and the
            ' holder is cleared before the new form is assigned.
            If Not FormHolderBuchen.SubForm Is Nothing AndAlso TypeOf FormHolderBuchen.SubForm Is KrediVerwZahlung Then
                Dim Zahlung As KrediVerwZahlung = CType(FormHolderBuchen.SubForm, KrediVerwZahlung)
                Zahlung.SetRechnung(Me, GetKreditor())
            Else
                Dim newForm As New KrediVerwZahlung(Me, GetKreditor())
                newForm.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Control_MouseDown
                FormHolderBuchen.SubForm = Nothing
                FormHolderBuchen.SubForm = newForm
            End If

            FormHolderBuchen.Visible = True
            btnFunktionen.Text = "&Bearbeiten"
            ToolTip1.SetToolTip(btnFunktionen, "Aktuellen Kreditor bearbeiten")
            btnLieferant.Visible = False
            btnFunktionen2.Enabled = True
            btnFunktionen2.Text = "Abbrechen"
            btnFunktionen.Enabled = True
            btnKostenBuchen.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only disables the payment-block checkbox, never enables it. In Anlegen the right to set the
    ''' block is needed. In Bearbeiten, a checked box needs the right to remove the block and an
    ''' unchecked box needs the right to set it.
    ''' </summary>
    Private Sub SetZahlungGesperrtZugriffStatus()
        If m_Status = KrediuebersichtStatus.Anlegen Then
            If Not _Zugriffsrecht_ZahlungGesperrt_Setzen Then
                chkZahlungGesperrt.Enabled = False
            End If
        ElseIf m_Status = KrediuebersichtStatus.Bearbeiten Then
            If chkZahlungGesperrt.Checked Then
                If Not _Zugriffsrecht_ZahlungGesperrt_Entfernen Then
                    chkZahlungGesperrt.Enabled = False
                End If
            Else
                If Not _Zugriffsrecht_ZahlungGesperrt_Setzen Then
                    chkZahlungGesperrt.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a Kreditor snapshot from the current field values for the payment sub form.
    ''' cmbUstSatz must hold a number, because CDbl throws on other text.
    ''' </summary>
    Private Function GetKreditor() As Kreditor
        Dim Kred As New Kreditor
        Kred.RechNr = txtRechNr.Text
        Kred.LiefNr = UtilInt.NZ(txtLiefNr.Text)
        Kred.BelegNr = txtBelegNr.Text
        Kred.Bankeinzug = chkBankeinzug.Checked
        Kred.Druckwaehrung = cmbDruckWährung.Text
        Kred.FiBuGebucht = False
        Kred.FiBuKonto = txtFiBuKonto.Text
        Kred.KST = cmbKST.Text
        Kred.UST = CDbl(cmbUstSatz.Text)
        Kred.OPBetrag = UtilDouble.NZ(txtOPBetrag.Text)
        Kred.RechBetrag = UtilDouble.NZ(txtRechBetrag.Text)
        Kred.Druckwaehrung = UtilString.NZ(cmbDruckWährung.Text)
        Kred.RechDatum = UtilDate.NZ(txtRechDatum.Text)
        Kred.ValutaDatum = UtilDate.NZ(txtValutaDatum.Text)
        Kred.Sachbearbeiter = cmbSachbearbeiter.Text
        Kred.Skontoziel = UtilInt.NZ(txtSkontoziel.Text)
        Kred.Zahlziel = UtilInt.NZ(txtZahlziel.Text)
        Return (Kred)
    End Function

    ''' <summary>
    ''' CheckDatensatzLeave must approve leaving the current record before a new one is started.
    ''' KopierenClick uses the same check before copying.
    ''' </summary>
    Private Sub AnlegenClick()
        If Not CheckDatensatzLeave() Then Exit Sub
        Anlegen()
    End Sub

    Private Sub KopierenClick()
        If Not CheckDatensatzLeave() Then Exit Sub
        Kopieren()
    End Sub

    ''' <summary>
    ''' The main function button moves Ansehen into Bearbeiten and reloads the commission combo so a
    ''' default can now apply. In the two edit states it saves the record.
    ''' </summary>
    Private Sub FunktionenClick()
        If m_Status = KrediuebersichtStatus.Ansehen Then
            m_Status = KrediuebersichtStatus.Bearbeiten
            SetControlsStatus()
            LoadKommissionsCombo(UtilInt.NZ(txtLiefNr.Text, 0))
        ElseIf m_Status = KrediuebersichtStatus.Anlegen Then
            Speichern()
        ElseIf m_Status = KrediuebersichtStatus.Bearbeiten Then
            Speichern()
        End If
    End Sub

    ''' <summary>
    ''' In the edit and payment states the second button reloads the selected record through
    ''' ShowKreditor, which abandons the pending state. In Ansehen it opens the parent window's
    ''' payment view, filtered to exactly the selected invoice and supplier number.
    ''' </summary>
    Private Sub Funktionen2Click()
        If m_Status = KrediuebersichtStatus.Anlegen OrElse _
           m_Status = KrediuebersichtStatus.Bearbeiten OrElse _
           m_Status = KrediuebersichtStatus.Zahlungsausgang Then
            ShowKreditor(m_SelRechNr, m_SelLiefNr)
        ElseIf m_Status = KrediuebersichtStatus.Ansehen Then
            Dim FilterKredi As New KrediFilter
            FilterKredi.VonRechNr = m_SelRechNr
            FilterKredi.BisRechNr = m_SelRechNr
            FilterKredi.VonLiefNr = CInt(m_SelLiefNr)
            FilterKredi.BisLiefNr = CInt(m_SelLiefNr)
            Dim KrediVerwaltung As KrediVerw = TryCast(Me.ParentForm, KrediVerw)

            ' Nothing happens when the form is not hosted inside a KrediVerw parent.
            If Not KrediVerwaltung Is Nothing Then
                KrediVerwaltung.LoadAnsicht(KrediVerwAnsicht.Zahlungsausgang, Nothing, Nothing, True, FilterKredi)
            End If
        End If
    End Sub

#End Region

End Class
