' Splits one debtor booking (an invoice or a credit note) into up to four new bookings. Each row
' holds a gross and a net amount, a counter-account, a cost centre and a remark. Editing either
' amount recomputes the other through the VAT rate passed to the constructor, and both remaining
' amounts are then refreshed. The constructor must store the booking, the rate and the net total
' before the Load handler reads them. On confirm, each row with a positive gross amount becomes a
' new booking, and the original is deleted only if at least one row was booked.
Imports Quatero.Basis.Datentypen

Public Class DebiVerwSplittRechnung
    Private m_DebiBuch As DebitorBuchung
    Private m_DebiMwStSatz As Double
    Private m_DebiBuchNettoBetrag As Double
    Public Sub New(ByVal DebiBuch As DebitorBuchung, ByVal DebiMwStSatz As Double)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_DebiBuch = DebiBuch
        m_DebiMwStSatz = DebiMwStSatz
        ' The net total is taken from the absolute amount, so credit notes with negative amounts
        ' work too. For example, -119 at 19 % gives 119 * 100 / 119 = 100.
        m_DebiBuchNettoBetrag = GetNettoBetrag(Math.Abs(m_DebiBuch.Betrag))
        LoadFormular()
    End Sub
    Private Sub DebiVerwSplittRechnung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title depends on the account type: it shows "Gutschrift" for credit notes and
        ' "Rechnung" for everything else.
        Me.Text = If(m_DebiBuch.KontoEvrovan = Allgemein.DebitorEvrovanKonto.Gutschrift, "Gutschrift", "Rechnung") & " " & m_DebiBuch.RechNr & " splitten"

        ' Restbetrag
        Me.txtRestBetrag.EvrovanText = 0
        ' Both remaining amounts start at zero because row 1 below is prefilled with the whole
        ' amount, so the dialog opens in an unsplit state.
        Me.txtRestBetragNetto.EvrovanText = 0
        Me.txtBetrag1.EvrovanText = (Math.Abs(m_DebiBuch.Betrag))
        Me.txtBetragNetto1.EvrovanText = m_DebiBuchNettoBetrag
        ' Row 1 takes over the original account, cost centre and remark as defaults for the first
        ' part.
        Me.cmbmcGegenkonto1.Text = m_DebiBuch.KontoFiBu
        Me.cmbmcKST1.Text = m_DebiBuch.KST
        Me.txtBemerkung1.Text = m_DebiBuch.Bemerkung
    End Sub
    Private Sub DebiVerwSplittRechnung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' wenn DialogResult nicht OK -> Abbruch
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub LoadFormular()
        '========
        ' Combos laden
        '========
        If Me.cmbmcGegenkonto1.Items.Count <= 0 Then
            Quatero.FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbmcGegenkonto1)
            Quatero.FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbmcGegenkonto2)
            Quatero.FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbmcGegenkonto3)
            Quatero.FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbmcGegenkonto4)
        End If

        ' KST laden
        If Me.cmbmcKST1.Items.Count <= 0 Then
            LoadKSTCombo(Me.cmbmcKST1)
            LoadKSTCombo(Me.cmbmcKST2)
            LoadKSTCombo(Me.cmbmcKST3)
            LoadKSTCombo(Me.cmbmcKST4)
        End If

    End Sub
    Private Sub LoadKSTCombo(ByVal mcCombo As Quatero.Controls.EvrovanMCComboBox)
        ' Loads two columns, cost centre and description, shown 50 and 250 wide. ValueMember is
        ' set afterwards so the cost centre is used as the value.
        mcCombo.MehrspaltigeComboBoxSetzen( _
            "SELECT Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung " &
            "FROM Kostenstellen", 2, New String() {"KostenStelle", "Bezeichnung"}, _
             "50;250", False)
        mcCombo.ValueMember = "KostenStelle"
    End Sub

    Private Sub btnBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuchen.Click
        ' Set when at least one row created a new booking. If no row did, the original stays, but
        ' the print check still runs and the dialog still returns OK.
        Dim Umschliessend As Boolean = False
        ' The gross fields are booked. The net fields only help with entry and are never saved
        ' themselves.
        If BuchungAnlegen(NZ(Me.txtBetrag1.Text), Me.cmbmcGegenkonto1.Text, Me.cmbmcKST1.Text, Me.txtBemerkung1.Text) Then Umschliessend = True
        If BuchungAnlegen(NZ(Me.txtBetrag2.Text), Me.cmbmcGegenkonto2.Text, Me.cmbmcKST2.Text, Me.txtBemerkung2.Text) Then Umschliessend = True
        If BuchungAnlegen(NZ(Me.txtBetrag3.Text), Me.cmbmcGegenkonto3.Text, Me.cmbmcKST3.Text, Me.txtBemerkung3.Text) Then Umschliessend = True
        If BuchungAnlegen(NZ(Me.txtBetrag4.Text), Me.cmbmcGegenkonto4.Text, Me.cmbmcKST4.Text, Me.txtBemerkung4.Text) Then Umschliessend = True

        ' The original is deleted only after all new bookings have been saved.
        If Umschliessend Then m_DebiBuch.Löschen(False, False)
        Debitor.CheckDruckBetrag(m_DebiBuch.RechNr)

        Me.DialogResult = Windows.Forms.DialogResult.OK 'Damit man weiß das Formular wurde erfolgreich geschlossen
        Me.Close()
    End Sub
    Private Function BuchungAnlegen(ByVal Betrag As Double, ByVal Gegenkonto As String, ByVal KST As String, _
                                    ByVal Bemerkung As String)
        ' Rows with zero or negative amounts are skipped and report False.
        If Betrag > 0 Then
            ' The new booking copies date, FiBu flag, customer, account type, OP setting, invoice
            ' number and process number from the original. Only the amount, counter-account, cost
            ' centre and remark come from the row. The amount is positive even when the original
            ' was negative.
            Dim DebiBuchNeu As New DebitorBuchung
            DebiBuchNeu.Bemerkung = Bemerkung
            DebiBuchNeu.Betrag = Betrag
            DebiBuchNeu.Datum = m_DebiBuch.Datum
            DebiBuchNeu.FiBuGebucht = m_DebiBuch.FiBuGebucht
            DebiBuchNeu.KdNr = m_DebiBuch.KdNr
            DebiBuchNeu.KontoFiBu = Gegenkonto
            DebiBuchNeu.KontoEvrovan = m_DebiBuch.KontoEvrovan
            DebiBuchNeu.OPBerechnung = m_DebiBuch.OPBerechnung
            DebiBuchNeu.RechNr = m_DebiBuch.RechNr
            DebiBuchNeu.VorgNr = m_DebiBuch.VorgNr
            DebiBuchNeu.KST = KST
            DebiBuchNeu.Speichern(False)
            Return True
        Else : Return False

        End If

    End Function

    Private Sub RestbetragBerechnen()
        ' Remaining gross is the absolute original amount minus the four rows. For example, 119
        ' with rows of 50 and 30 leaves 39.
        Me.txtRestBetrag.EvrovanText = Math.Abs(m_DebiBuch.Betrag) - NZ(Me.txtBetrag1.Text) - NZ(Me.txtBetrag2.Text) - NZ(Me.txtBetrag3.Text) - NZ(Me.txtBetrag4.Text)

    End Sub
    Private Sub RestbetragNettoBerechnen()
        ' This is the same calculation as above, on the net side.
        Me.txtRestBetragNetto.EvrovanText = m_DebiBuchNettoBetrag - NZ(Me.txtBetragNetto1.Text) - NZ(Me.txtBetragNetto2.Text) - NZ(Me.txtBetragNetto3.Text) - NZ(Me.txtBetragNetto4.Text)

    End Sub

    Private Sub txtBetrag_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    txtBetrag1.TextWurdeGeaendert, txtBetrag2.TextWurdeGeaendert, _
                    txtBetrag3.TextWurdeGeaendert, txtBetrag4.TextWurdeGeaendert
        Dim AktText As Quatero.Controls.EvrovanTextBox = sender
        ' The sending box is matched by Name to find its row. Only that row's net value is
        ' recomputed.
        Select Case AktText.Name

            Case Me.txtBetrag1.Name : Me.txtBetragNetto1.EvrovanText = GetNettoBetrag(NZ(Me.txtBetrag1.Text))

            Case Me.txtBetrag2.Name : Me.txtBetragNetto2.EvrovanText = GetNettoBetrag(NZ(Me.txtBetrag2.Text))

            Case Me.txtBetrag3.Name : Me.txtBetragNetto3.EvrovanText = GetNettoBetrag(NZ(Me.txtBetrag3.Text))

            Case Me.txtBetrag4.Name : Me.txtBetragNetto4.EvrovanText = GetNettoBetrag(NZ(Me.txtBetrag4.Text))

        End Select
        RestbetragBerechnen()
        RestbetragNettoBerechnen()
    End Sub

    Private Sub txtBetragNetto_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    txtBetragNetto1.TextWurdeGeaendert, txtBetragNetto2.TextWurdeGeaendert, _
                    txtBetragNetto3.TextWurdeGeaendert, txtBetragNetto4.TextWurdeGeaendert
        Dim AktText As Quatero.Controls.EvrovanTextBox = sender
        Select Case AktText.Name

            ' This mirrors the gross handler: the row's gross value is recomputed from the net
            ' entry, then both remaining amounts are refreshed.
            Case Me.txtBetragNetto1.Name : Me.txtBetrag1.EvrovanText = GetBruttoBetrag(NZ(Me.txtBetragNetto1.Text))

            Case Me.txtBetragNetto2.Name : Me.txtBetrag2.EvrovanText = GetBruttoBetrag(NZ(Me.txtBetragNetto2.Text))

            Case Me.txtBetragNetto3.Name : Me.txtBetrag3.EvrovanText = GetBruttoBetrag(NZ(Me.txtBetragNetto3.Text))

            Case Me.txtBetragNetto4.Name : Me.txtBetrag4.EvrovanText = GetBruttoBetrag(NZ(Me.txtBetragNetto4.Text))

        End Select
        RestbetragBerechnen()
        RestbetragNettoBerechnen()
    End Sub
    Private Sub txtBetrag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            txtBetragNetto4.Enter, txtBetragNetto3.Enter, txtBetragNetto2.Enter, _
            txtBetragNetto1.Enter, txtBetrag4.Enter, txtBetrag3.Enter, txtBetrag2.Enter, _
            txtBetrag1.Enter

        Dim AktText As Quatero.Controls.EvrovanTextBox = sender
        ' Only an empty or zero box is prefilled, taking whatever amount is still open. With a
        ' total of 119 and row 1 at 80, entering row 2 fills it with 39.
        If NZ(AktText.Text) = 0 Then
            ' Net boxes are recognised by "Netto" in their name. Gross box names do not contain
            ' it.
            If AktText.Name.IndexOf("Netto") > 0 Then

                'Restbetrag übernehmen
                AktText.EvrovanText = Me.txtRestBetragNetto.Text

                ' Restbeträge berechnen ( nur zur Sicherheit)
                RestbetragNettoBerechnen()

            Else

                'Restbetrag übernehmen
                AktText.EvrovanText = Me.txtRestBetrag.Text

                ' Restbeträge berechnen ( nur zur Sicherheit)
                RestbetragBerechnen()
            End If
        End If
    End Sub

    Private Function GetNettoBetrag(ByVal Brutto As Double) As Double
        ' This removes VAT from a gross amount. For example, 119 at a rate of 19 gives 11900 / 119
        ' = 100.
        Return Brutto * 100 / (100 + m_DebiMwStSatz)

    End Function
    Private Function GetBruttoBetrag(ByVal Netto As Double) As Double
        ' This is the inverse of GetNettoBetrag. For example, 100 at 19 gives 1 * 119 = 119, so a
        ' round trip returns the start value apart from floating-point rounding.
        Return (Netto / 100) * (100 + m_DebiMwStSatz)

    End Function


End Class
