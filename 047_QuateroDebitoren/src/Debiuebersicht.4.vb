' Loads customer data, payment terms and invoice totals into the receivables overview and sets
' which controls can be used in each mode held in m_Status. SetKunde fills the customer fields
' and, outside view mode, calls SetZahlzielDatum and SetSkontozielDatum to turn day counts into
' dates from the invoice date. SetZahlZiel and SetSkontoZiel do the reverse, turning a date back
' into a day count. SetSummen and SetBuchungen query stored procedures keyed by the invoice number
' in txtRechNr. SetControlsStatus reads txtOPBetrag, which SetSummen writes, so the totals should
' be loaded before the status is applied.
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Dokumente
Imports Quatero.Adressen.Allgemein
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.FiBu
Imports Quatero.Debitoren.Allgemein
Imports System.ComponentModel
Imports Quatero.Basis.Vorgaben

Partial Public Class Debiuebersicht
    Inherits EvrovanForm

    ''' <summary>
    ''' Copies the customer address, bank details and, outside view mode, the payment terms into the
    ''' form; MeldungAusgeben only matters in create and edit mode, where it lets the loaded address
    ''' show its message.
    ''' </summary>
    Private Sub SetKunde(ByVal MeldungAusgeben As Boolean)

        ' Runs only for a non-empty customer entry that is either non-numeric (a search text) or a
        ' non-zero number, so "0" and blank input leave every field untouched.
        If Not UtilString.IsStringLeer(txtKdNr.Text) And (Not IsNumeric(txtKdNr.Text) OrElse UtilString.NZ(txtKdNr.Text, 0) <> 0) Then

            Dim objAdr As Adresse = Nothing

            If (m_Status = DebiuebersichtStatus.Anlegen) Or (m_Status = DebiuebersichtStatus.Bearbeiten) Then
                ' A non-zero number loads that customer directly; any other text goes to
                ' Adresse.Suchen, whose result may be Nothing, in which case no field is changed.
                If UtilInt.NZ(txtKdNr.Text) <> 0 Then
                    objAdr = New Adresse(CInt(txtKdNr.Text), AdrGruppe.Kunde)
                    objAdr.Nachlesen()
                    If MeldungAusgeben Then objAdr.MeldungAusgeben()
                Else
                    objAdr = Adresse.Suchen(AdrGruppe.Kunde, txtKdNr.Text)
                End If
            ElseIf m_Status = DebiuebersichtStatus.Ansehen OrElse m_Status = DebiuebersichtStatus.Zahlungseingang Then
                ' View and payment modes take the entry as a customer number with no search step.
                objAdr = New Adresse(CInt(txtKdNr.Text), AdrGruppe.Kunde)
                objAdr.Nachlesen()
            End If

            If Not objAdr Is Nothing Then
                ' Writes the number back from the loaded address, so a search text typed into
                ' txtKdNr is replaced by the number of the customer that was found.
                txtKdNr.Text = CStr(objAdr.Nummer)
                txtName1.Text = objAdr.Name1
                txtName2.Text = objAdr.Name2
                txtStraße.Text = objAdr.Strasse
                txtOrt.Text = objAdr.PLZ & " " & objAdr.Ort
                txtBank.Text = objAdr.Bankname
                txtBLZ.Text = CStr(objAdr.BLZ)
                txtIBAN.Text = objAdr.IBAN
                txtBIC.Text = objAdr.BIC
                txtBankKontoNr.Text = objAdr.BankKontoNummer

                ' Bank collection, FiBu account and payment terms are only refreshed when the form
                ' is not in plain view mode; in view mode they keep their current values.
                If m_Status <> DebiuebersichtStatus.Ansehen Then
                    chkBankeinzug.Checked = objAdr.Bankeinzug
                    txtFiBuKonto.Text = objAdr.FiBuKontonummer
                    txtZahlziel.Text = CStr(objAdr.Zahlungsfrist)
                    txtSkontoziel.Text = CStr(objAdr.Skontofrist)
                    ' The date fields are computed from the day counts just written, so these
                    ' calls must come after the two assignments above.
                    SetZahlzielDatum()
                    SetSkontozielDatum()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets the discount date to the invoice date plus the day count in txtSkontoziel, using today
    ''' when the invoice date is empty.
    ''' </summary>
    Private Sub SetSkontozielDatum()
        Try
            ' Allowed range is 0 to 3700 days; a value outside it shows a warning and resets the
            ' count to 0, so the line below then yields the invoice date itself.
            If UtilDouble.NZ(txtSkontoziel.Text) > 3700 OrElse UtilDouble.NZ(txtSkontoziel.Text) < 0 Then
                MsgBox("Sontoziel Eingabe hat ungültigen wert!" & vbCrLf & _
                    "Skontoziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
                txtSkontozielDatum.Text = txtRechDatum.Text
                txtSkontoziel.Text = "0"
            End If
            ' Example: invoice date plus a count of 14 gives a discount date 14 days after the
            ' invoice date; an empty count counts as 0.
            txtSkontozielDatum.Text = CDate(UtilControls.NZMaskedControl(txtRechDatum.Text, CStr(Date.Today))).AddDays(CDbl(UtilString.NZ(txtSkontoziel.Text, 0)))
        Catch ex As InvalidCastException
            ' A date or count that cannot be converted leaves the discount date equal to the
            ' invoice date text.
            txtSkontozielDatum.Text = txtRechDatum.Text
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of SetSkontozielDatum: derives the day count from the entered discount date,
    ''' measured in whole days from the invoice date, with today used for either empty date.
    ''' </summary>
    Private Sub SetSkontoZiel()
        Dim DiffTage As Long = DateDiff(DateInterval.Day, CDate(UtilControls.NZMaskedControl(txtRechDatum.Text, CStr(Date.Today))), CDate(UtilControls.NZMaskedControl(txtSkontozielDatum.Text, CStr(Date.Today))))
        ' A date before the invoice date or more than 3700 days after it is rejected, and both
        ' fields are reset as in SetSkontozielDatum; for example, a date 10 days before the
        ' invoice gives -10 and is reset.
        If DiffTage > 3700 OrElse DiffTage < 0 Then
            MsgBox("Sontoziel Eingabe hat ungültigen wert!" & vbCrLf & _
                "Skontoziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
            txtSkontozielDatum.Text = txtRechDatum.Text
            txtSkontoziel.Text = "0"
        Else
            txtSkontoziel.Text = CStr(DiffTage)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme as SetSkontozielDatum for the payment term: invoice date (or today) plus the
    ''' days in txtZahlziel, limited to 0 to 3700 days.
    ''' </summary>
    Private Sub SetZahlzielDatum()
        Try
            If UtilDouble.NZ(txtZahlziel.Text) > 3700 OrElse UtilDouble.NZ(txtZahlziel.Text) < 0 Then
                MsgBox("Zahlungsziel Eingabe hat ungültigen wert!" & vbCrLf & _
                    "Zahlungsziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
                txtZahlzielDatum.Text = txtRechDatum.Text
                txtZahlziel.Text = "0"
            End If
            txtZahlzielDatum.Text = CDate(UtilControls.NZMaskedControl(txtRechDatum.Text, CStr(Date.Today))).AddDays(CDbl(UtilString.NZ(txtZahlziel.Text, 0)))
        Catch ex As InvalidCastException
            txtZahlzielDatum.Text = txtRechDatum.Text
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of SetZahlzielDatum: derives the payment-term days from the entered due date and
    ''' resets both fields when the difference is negative or above 3700.
    ''' </summary>
    Private Sub SetZahlZiel()
        Dim DiffTage As Long = DateDiff(DateInterval.Day, CDate(UtilControls.NZMaskedControl(txtRechDatum.Text, CStr(Date.Today))), CDate(UtilControls.NZMaskedControl(txtZahlzielDatum.Text, CStr(Date.Today))))
        If DiffTage > 3700 OrElse DiffTage < 0 Then
            MsgBox("Zahlungsziel Eingabe hat ungültigen wert!" & vbCrLf & _
                "Zahlungsziel wird zurückgesetzt.", MsgBoxStyle.Exclamation, "Achtung")
            txtZahlzielDatum.Text = txtRechDatum.Text
            txtZahlziel.Text = "0"
        Else
            txtZahlziel.Text = CStr(DiffTage)
        End If
    End Sub

    Private Function GetGrpNummer() As String
        Return UtilString.NZ(txtRechNr.Text, "")
    End Function

    ''' <summary>
    ''' Fills the amount fields from the first row returned by GetDebitoren_Uebersicht; an empty
    ''' result leaves every field as it was.
    ''' </summary>
    Private Sub SetSummen()

        Dim Sql As New SqlCommand
        Sql.Connection = DebiConnect.SqlConnector.GetSqlCon
        Sql.CommandType = CommandType.StoredProcedure
        Sql.CommandText = "GetDebitoren_Uebersicht"
        Sql.Parameters.AddWithValue("@Grp", 2)
        Sql.Parameters.AddWithValue("@Nr", GetGrpNummer())

        Dim dtSumme As DataTable = DebiConnect.SqlConnector.GetData(Sql)
        If dtSumme.Rows.Count > 0 Then
            ' VAT rate read from the bound record, used below to convert gross to net.
            Dim USTProz As Double = UtilControlsCore.GetPropertyDouble(bsRech, "UST") 'steht unter dem Feldnamen der im Dataset enthalten ist
            ' The gross invoice amount is the sum of the final and partial invoice columns; a
            ' positive sum is shown as an invoice, zero or less as a credit note.
            Dim RechBetr As Double = UtilDouble.NZ(dtSumme.Rows(0).Item("RechBetrag_SR")) + UtilDouble.NZ(dtSumme.Rows(0).Item("RechBetrag_AR"))
            If RechBetr > 0 Then
                txtRechBetrag.EvrovanText = CStr(RechBetr)
                txtZahlbetrag.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Zahlung")))
                ' Shown credit is the booked credit less the credit postings.
                txtGutschrift.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("VerbuchteGutschrift")) - UtilDouble.NZ(dtSumme.Rows(0).Item("Gutschriftverbuchung")))
                ' Net = gross * 100 / (100 + VAT); for example 119 gross at 19 percent gives 119 *
                ' 100 / 119 = 100.
                Dim RechBetrNetto As Double = (RechBetr * 100) / (100 + USTProz)
                txtRechBetragNetto.EvrovanText = CStr(RechBetrNetto)

            Else
                ' In the credit-note case the Gutschrift column is sign-flipped for display, and
                ' the net value uses the same VAT formula on that flipped amount.
                txtRechBetrag.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Gutschrift")) * -1)
                txtZahlbetrag.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Gutschriftverbuchung")))
                txtGutschrift.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("VerbuchteGutschrift")))
                Dim RechBetrNetto As Double = (UtilDouble.NZ(dtSumme.Rows(0).Item("Gutschrift")) * -1 * 100) / (100 + USTProz)
                txtRechBetragNetto.EvrovanText = CStr(RechBetrNetto)
            End If

            ' Open dunning fee is the charged fee (Soll) minus the fee paid (Ist).
            txtMahngebühr.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("MahngebSoll")) - UtilDouble.NZ(dtSumme.Rows(0).Item("MahngebIst")))
            txtSkonto.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Skonto")))
            txtMinderung.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Minderung")))
            txtSicherheit.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Sicherheit")))
            ' The Gewaehrleistung column fills two separate text boxes.
            txtGewährleist.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Gewaehrleistung")))
            txtGewährleistung.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Gewaehrleistung")))
            txtBürgschaft.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Buergschaft")))

            ' Contract start and end come from a separate lookup by invoice number; when none is
            ' found, both fields are cleared.
            Dim vertrag As DateRange = DebitorBase.GetVertragsZeiten(txtRechNr.Text)

            If Not vertrag Is Nothing Then
                txtVertragbeginn.Text = CStr(vertrag.Von)
                txtVertragende.Text = CStr(vertrag.Bis)
            Else
                txtVertragbeginn.Text = ""
                txtVertragende.Text = ""
            End If

            txtMaterial.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Material")))
            txtLohn.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Lohn")))
            txtWartung.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Wartung")))
            txtSonderwartung.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Sonderwartung")))
            txtFremdleistung.EvrovanText = CStr(UtilDouble.NZ(dtSumme.Rows(0).Item("Fremdleistung")))
            ' The open amount comes from a Debitor built from m_SelRechNr rather than from the
            ' query row; SetControlsStatus later reads this field to enable or disable buttons.
            txtOPBetrag.EvrovanText = CStr(New Debitor(m_SelRechNr).GetOPBetrag)
        End If

    End Sub

    ''' <summary>
    ''' Loads the booking lines for the current invoice into grdBuchungen through an editable result
    ''' kept in SqlReBuch, so later edits in the grid can be written back through that object.
    ''' </summary>
    Private Sub SetBuchungen()

        Dim Sql As New SqlCommand
        Sql.Connection = DebiConnect.SqlConnector.GetSqlCon
        Sql.CommandType = CommandType.StoredProcedure
        Sql.CommandText = "GetDebitoren_Buchungen" 'beim Insert = Rechzeile beim SaveDataSet später oder beim Select= Aktuelle Rechzeile je nach Parameter 
        Sql.Parameters.AddWithValue("@Grp", 2)
        Sql.Parameters.AddWithValue("@Nr", GetGrpNummer())
        ' m_StatistikAnsicht is passed through as the @Statistik parameter of the procedure.
        Sql.Parameters.AddWithValue("@Statistik", m_StatistikAnsicht)

        SqlReBuch = DebiConnect.SqlConnector.GetDataEdit(Sql)

        ' The formatting below addresses columns by name, so the procedure result must contain ID,
        ' Betrag, Datum, FiBu Konto and S/H.
        grdBuchungen.DataSource = SqlReBuch.DataTable
        grdBuchungen.Columns("ID").Visible = False
        grdBuchungen.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdBuchungen.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.DatumZeit)

        grdBuchungen.Columns("FiBu Konto").HeaderText = "GegenKonto"
        grdBuchungen.Columns("S/H").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Sorts by booking date, oldest first.
        grdBuchungen.Sort(grdBuchungen.Columns("Datum"), ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Locks the key and account columns; the ColumnCount check makes the call harmless before the
    ''' grid is bound.
    ''' </summary>
    Private Sub SetGrdBuchungenSpaltenReadOnly()
        If grdBuchungen.ColumnCount > 0 Then
            grdBuchungen.Columns("RechNr").ReadOnly = True
            grdBuchungen.Columns("KdNr").ReadOnly = True
            grdBuchungen.Columns("VorgNr").ReadOnly = True

            grdBuchungen.Columns("S/H").ReadOnly = True
            grdBuchungen.Columns("Konto Intern").ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Locks whole booking rows whose internal account is one of the invoice, credit, material,
    ''' labour, maintenance, special-maintenance or external-service accounts, leaving only their
    ''' remark editable.
    ''' </summary>
    Private Sub SetGrdBuchungenRechOrGsReadOnly()
        'Zugriff über die Enumeration im Dataset auf die Spalten ist nicht mehr möglich durch get und set Eigeschaft der Spalte
        'Werte kommen aus der Eigeschaft in der zugrundeliegenden Query
        For Each row As DataGridViewRow In grdBuchungen.Rows
            ' The negated chain of inequalities is true exactly when the account equals one of the
            ' seven accounts listed; the OrElse adds the external-service account, so eight
            ' account values in total lock a row.
            If Not (row.Cells("Konto Intern").Value <> FiBuKonten.D_SCHLUSSRECHNUNG AndAlso _
                row.Cells("Konto Intern").Value <> FiBuKonten.D_ABSCHLAGRECHNUNG AndAlso _
                row.Cells("Konto Intern").Value <> FiBuKonten.D_GUTSCHRIFT AndAlso
                row.Cells("Konto Intern").Value <> FiBuKonten.D_MATERIAL AndAlso
                row.Cells("Konto Intern").Value <> FiBuKonten.D_LOHN AndAlso
                row.Cells("Konto Intern").Value <> FiBuKonten.D_WARTUNG AndAlso
                row.Cells("Konto Intern").Value <> FiBuKonten.D_SONDERWARTUNG) OrElse row.Cells("Konto Intern").Value = FiBuKonten.D_FREMDLEISTUNG Then
                ' Unlocking the remark cell after locking the row keeps Bemerkung as the only
                ' editable cell on such rows.
                row.ReadOnly = True
                row.Cells("Bemerkung").ReadOnly = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Switches controls, captions and the embedded subform according to m_Status; each of the four
    ''' branches sets visibility, texts and enabled states for its mode.
    ''' </summary>
    Private Sub SetControlsStatus()
        If m_Status = DebiuebersichtStatus.Ansehen Then
            MyBase.EvrovanFormContorlsEnabledOption.ControlsEnabled = False

            grpBetraege.Visible = True
            PanelDebitorDetails.Visible = True

            FormHolderBuchen.SubForm = Nothing
            FormHolderBuchen.Visible = False

            btnFunktionen.Text = "&Bearbeiten"
            ToolTip1.SetToolTip(btnFunktionen, "Aktuellen Debitor bearbeiten")
            btnKunde.Visible = False

            txtFälligAm.Visible = True
            txtMahnstufe.Visible = True
            lblMS.Visible = True

            btnFunktionen2.Visible = True
            btnFunktionen2.Text = "&Zahlungseingang"

            btnMahnungDrucken.Visible = True

            'Zahlungseingang und Mahndruck Buttons sperren, wenn kein OP-Betrag Offen ist
            If UtilDouble.NZ(txtOPBetrag.Text, 0) = 0 Then
                ' Zero open amount disables both buttons; a positive amount enables both; a
                ' negative amount (overpayment) still allows a payment entry but no reminder.
                btnFunktionen2.Enabled = False
                btnMahnungDrucken.Enabled = False
            ElseIf UtilDouble.NZ(txtOPBetrag.Text, 0) > 0 Then
                btnFunktionen2.Enabled = True
                btnMahnungDrucken.Enabled = True
            ElseIf UtilDouble.NZ(txtOPBetrag.Text, 0) < 0 Then
                btnFunktionen2.Enabled = True
                btnMahnungDrucken.Enabled = False
            End If

            If UtilString.IsStringLeer(txtRechNr.Text) Then 'Nicht vorhandenen Debitor sperren/entsperren
                btnFunktionen.Enabled = False
            Else
                btnFunktionen.Enabled = True
            End If

        ElseIf m_Status = DebiuebersichtStatus.Anlegen Then
            ' Create mode enables all form controls and hides the amount group and the detail
            ' panel.
            MyBase.EvrovanFormContorlsEnabledOption.ControlsEnabled = True
            grpBetraege.Visible = False
            PanelDebitorDetails.Visible = False

            ' The holder is cleared before a new booking subform is assigned, so the previous
            ' subform is detached first.
            FormHolderBuchen.SubForm = Nothing
            FormHolderBuchen.SubForm = New DebiVerwBuchung(Me)
            FormHolderBuchen.Visible = True

            btnFunktionen.Text = "&Speichern"
            ToolTip1.SetToolTip(btnFunktionen, "Debitor speichern")
            btnKunde.Visible = True

            txtFälligAm.Visible = False
            txtMahnstufe.Visible = False
            lblMS.Visible = False

            btnFunktionen2.Visible = True
            btnFunktionen2.Text = "Abbrechen"
            btnFunktionen2.Enabled = True

            btnMahnungDrucken.Visible = False

            btnFunktionen.Enabled = True

        ElseIf m_Status = DebiuebersichtStatus.Bearbeiten Then
            grpBetraege.Visible = True
            PanelDebitorDetails.Visible = True


            FormHolderBuchen.SubForm = Nothing
            FormHolderBuchen.Visible = False

            btnFunktionen.Text = "&Speichern"
            ToolTip1.SetToolTip(btnFunktionen, "Debitor speichern und in Ansichtstatus wechseln")
            btnKunde.Visible = True

            txtFälligAm.Visible = False
            txtMahnstufe.Visible = False
            lblMS.Visible = False

            btnFunktionen2.Visible = True
            btnFunktionen2.Text = "Abbrechen"

            btnMahnungDrucken.Visible = False

            btnFunktionen.Enabled = True


            ' When lblGoBD is shown, only the remark, bank-collection and dunning controls and the
            ' unlocked grid rows become editable; the form-wide enabled switch keeps the value it
            ' had before.
            If lblGoBD.Visible Then
                txtExtBemerkung.ReadOnly = False
                chkBankeinzug.Enabled = True
                chkMahnen.Enabled = True
                grdBuchungen.ReadOnly = False
                SetGrdBuchungenRechOrGsReadOnly()
                grdBuchungen.CurrentCell = Nothing
            Else
                ' Without the GoBD label, every form control becomes editable.
                MyBase.EvrovanFormContorlsEnabledOption.ControlsEnabled = True
            End If
            ' The key and account columns are locked in both branches, after any row-level locking
            ' above.
            SetGrdBuchungenSpaltenReadOnly()

        ElseIf m_Status = DebiuebersichtStatus.Zahlungseingang Then
            MyBase.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
            grpBetraege.Visible = True
            PanelDebitorDetails.Visible = False

            ' An existing payment subform is reused and only handed the current debtor; otherwise
            ' a new one is created, wired to Control_MouseDown and installed.
            If Not FormHolderBuchen.SubForm Is Nothing AndAlso TypeOf FormHolderBuchen.SubForm Is DebiVerwZahlung Then
                Dim Zahlungsform As DebiVerwZahlung = DirectCast(FormHolderBuchen.SubForm, DebiVerwZahlung)
                Zahlungsform.SetRechnung(Me, GetDebitor)
            Else
                Dim Zahlungsform As New DebiVerwZahlung(Me, GetDebitor)
                Zahlungsform.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Control_MouseDown
                FormHolderBuchen.SubForm = Nothing
                FormHolderBuchen.SubForm = Zahlungsform
            End If
            FormHolderBuchen.Visible = True

            btnFunktionen.Text = "&Bearbeiten"
            ToolTip1.SetToolTip(btnFunktionen, "Aktuellen Debitor bearbeiten")
            btnKunde.Visible = False

            txtFälligAm.Visible = True
            txtMahnstufe.Visible = True
            lblMS.Visible = True

            btnFunktionen2.Visible = True
            btnFunktionen2.Text = "Abbrechen"

            btnMahnungDrucken.Visible = False

            btnFunktionen.Enabled = True
        End If

    End Sub

End Class
