' Lets the user split one creditor posting into up to four new postings, each with its own gross
' or net amount, counter account, cost centre and remark. The constructor keeps the original
' posting and VAT rate and fills the combo boxes; the Load handler puts the whole amount into row
' 1. Gross and net fields are kept in step through the VAT rate, and the remaining gross and net
' amounts are recalculated after each edit. On booking, each row with a positive amount becomes a
' new posting that copies the original's other fields, and the original is deleted if at least one
' was saved.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.FiBu

Public Class KrediVerwSplittRechnung
    ''' <summary>
    ''' The posting being split, used as the source for every field the new postings copy.
    ''' </summary>
    Private _KrediBuch As KreditorBuchung
    Private _KrediUstSatz As Double
    ''' <summary>
    ''' Net value of the original's absolute amount, the starting point for the remaining net
    ''' amount.
    ''' </summary>
    Private _KrediBuchNettoBetrag As Double

    Public Sub New(ByVal KrediBuch As KreditorBuchung, ByVal KrediUstSatz As Double)
        InitializeComponent()
        _KrediBuch = KrediBuch
        _KrediUstSatz = KrediUstSatz
        ' Math.Abs strips the sign, so all split arithmetic runs on a positive amount whatever the
        ' original's sign.
        _KrediBuchNettoBetrag = GetNettoBetrag(Math.Abs(_KrediBuch.Betrag))
        LoadFormular()
    End Sub

    Private Sub KrediVerwSplittRechnung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The title says "Gutschrift" for the Ausgaenge account and "Rechnung" otherwise.
        Me.Text = If(_KrediBuch.KontoEvrovan = KreditorEvrovanKonto.Ausgaenge, "Gutschrift", "Rechnung") & " " & _KrediBuch.RechNr & " splitten"
        ' Row 1 starts with the full gross and net amount, so both remaining amounts start at
        ' zero.
        txtRestBetrag.EvrovanText = 0
        txtRestBetragNetto.EvrovanText = 0
        txtBetrag1.EvrovanText = Math.Abs(_KrediBuch.Betrag)
        txtBetragNetto1.EvrovanText = _KrediBuchNettoBetrag
        cmbmcGegenkonto1.Text = _KrediBuch.KontoFiBu
        cmbmcKST1.Text = _KrediBuch.KST
        txtBemerkung1.Text = _KrediBuch.Bemerkung
    End Sub
    Private Sub KrediVerwSplittRechnung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any close other than through btnBuchen reports Cancel, so the caller can tell whether a
        ' split was booked.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub LoadFormular()
        ' Only the first combo is checked; the four combos of each kind are filled together, so
        ' one empty first combo means all need loading.
        If cmbmcGegenkonto1.Items.Count <= 0 Then
            FiBuConnect.FiBuComboSetzenKrediUndAllg(cmbmcGegenkonto1)
            FiBuConnect.FiBuComboSetzenKrediUndAllg(cmbmcGegenkonto2)
            FiBuConnect.FiBuComboSetzenKrediUndAllg(cmbmcGegenkonto3)
            FiBuConnect.FiBuComboSetzenKrediUndAllg(cmbmcGegenkonto4)
        End If
        If cmbmcKST1.Items.Count <= 0 Then
            LoadKSTCombo(cmbmcKST1)
            LoadKSTCombo(cmbmcKST2)
            LoadKSTCombo(cmbmcKST3)
            LoadKSTCombo(cmbmcKST4)
        End If
    End Sub
    Private Sub LoadKSTCombo(ByVal mcCombo As Controls.EvrovanMCComboBox)
        ' Fills a two-column list of cost centre and description with widths 50 and 250; the cost
        ' centre column supplies the value.
        mcCombo.MehrspaltigeComboBoxSetzen("SELECT Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung FROM Kostenstellen", 2, _
                                      New String() {"KostenStelle", "Bezeichnung"}, "50;250", False)
        mcCombo.ValueMember = "KostenStelle"
    End Sub
    Private Sub btnBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuchen.Click
        Dim _RechSplitted As Boolean = False
        ' Each of the four rows is tried in turn; a row whose amount is zero, empty or negative
        ' creates nothing.
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag1.Text), cmbmcGegenkonto1.Text, cmbmcKST1.Text, txtBemerkung1.Text) Then _RechSplitted = True
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag2.Text), cmbmcGegenkonto2.Text, cmbmcKST2.Text, txtBemerkung2.Text) Then _RechSplitted = True
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag3.Text), cmbmcGegenkonto3.Text, cmbmcKST3.Text, txtBemerkung3.Text) Then _RechSplitted = True
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag4.Text), cmbmcGegenkonto4.Text, cmbmcKST4.Text, txtBemerkung4.Text) Then _RechSplitted = True
        ' The original is deleted only if at least one new posting was saved, so an all-empty
        ' split leaves it untouched while still closing with OK.
        If _RechSplitted Then
            _KrediBuch.Löschen(False, False)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Function BuchungAnlegen(ByVal Betrag As Double, ByVal Gegenkonto As String, ByVal KST As String, _
                                    ByVal Bemerkung As String)
        ' Date, booking flags, supplier, account type, open-item setting, invoice and process
        ' numbers come from the original; amount, counter account, cost centre and remark come
        ' from the row.
        If Betrag > 0 Then
            Dim NewBuch As New KreditorBuchung
            NewBuch.Bemerkung = Bemerkung
            NewBuch.Betrag = Betrag
            NewBuch.Datum = _KrediBuch.Datum
            NewBuch.FiBuGebucht = _KrediBuch.FiBuGebucht
            NewBuch.LiefNr = _KrediBuch.LiefNr
            NewBuch.KontoFiBu = Gegenkonto
            NewBuch.KontoEvrovan = _KrediBuch.KontoEvrovan
            NewBuch.OPBerechnung = _KrediBuch.OPBerechnung
            NewBuch.RechNr = _KrediBuch.RechNr
            NewBuch.VorgNr = _KrediBuch.VorgNr
            NewBuch.KST = KST
            NewBuch.Speichern(False)
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub RestbetragBerechnen()
        ' Example: original 119, row 1 holds 100 and the other rows are empty, so 19 remains to be
        ' split.
        txtRestBetrag.EvrovanText = Math.Abs(_KrediBuch.Betrag) - UtilDouble.NZ(txtBetrag1.Text) - _
                                UtilDouble.NZ(txtBetrag2.Text) - UtilDouble.NZ(txtBetrag3.Text) - _
                                UtilDouble.NZ(txtBetrag4.Text)
    End Sub
    Private Sub RestbetragNettoBerechnen()
        ' Same calculation on the net side, starting from the net value worked out in the
        ' constructor.
        txtRestBetragNetto.EvrovanText = _KrediBuchNettoBetrag - UtilDouble.NZ(txtBetragNetto1.Text) - _
                                UtilDouble.NZ(txtBetragNetto2.Text) - UtilDouble.NZ(txtBetragNetto3.Text) - _
                                UtilDouble.NZ(txtBetragNetto4.Text)
    End Sub
    Private Sub txtBetrag_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBetrag1.TextWurdeGeaendert, _
                                                                                txtBetrag2.TextWurdeGeaendert, txtBetrag3.TextWurdeGeaendert, txtBetrag4.TextWurdeGeaendert
        ' The sender's name selects which net box to update, so one handler serves all four gross
        ' boxes.
        Dim txtBox As Controls.EvrovanTextBox = sender
        Select Case txtBox.Name
            Case txtBetrag1.Name
                txtBetragNetto1.EvrovanText = GetNettoBetrag(UtilDouble.NZ(txtBetrag1.Text))
            Case txtBetrag2.Name
                txtBetragNetto2.EvrovanText = GetNettoBetrag(UtilDouble.NZ(txtBetrag2.Text))
            Case txtBetrag3.Name
                txtBetragNetto3.EvrovanText = GetNettoBetrag(UtilDouble.NZ(txtBetrag3.Text))
            Case txtBetrag4.Name
                txtBetragNetto4.EvrovanText = GetNettoBetrag(UtilDouble.NZ(txtBetrag4.Text))
        End Select
        ' Both remaining amounts are recalculated because the edit changes a gross field and its
        ' net partner.
        RestbetragBerechnen()
        RestbetragNettoBerechnen()
    End Sub
    Private Sub txtBetragNetto_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBetragNetto1.TextWurdeGeaendert, _
                                                                                                                txtBetragNetto2.TextWurdeGeaendert, txtBetragNetto3.TextWurdeGeaendert, txtBetragNetto4.TextWurdeGeaendert
        ' Mirror of the gross handler: a net edit recomputes the paired gross amount.
        Dim txtBox As Controls.EvrovanTextBox = sender
        Select Case txtBox.Name
            Case txtBetragNetto1.Name
                txtBetrag1.EvrovanText = GetBruttoBetrag(UtilDouble.NZ(txtBetragNetto1.Text))
            Case txtBetragNetto2.Name
                txtBetrag2.EvrovanText = GetBruttoBetrag(UtilDouble.NZ(txtBetragNetto2.Text))
            Case txtBetragNetto3.Name
                txtBetrag3.EvrovanText = GetBruttoBetrag(UtilDouble.NZ(txtBetragNetto3.Text))
            Case txtBetragNetto4.Name
                txtBetrag4.EvrovanText = GetBruttoBetrag(UtilDouble.NZ(txtBetragNetto4.Text))
        End Select
        RestbetragBerechnen()
        RestbetragNettoBerechnen()
    End Sub
    Private Sub txtBetrag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBetrag1.Enter, txtBetrag2.Enter, _
                                                                                            txtBetrag3.Enter, txtBetrag4.Enter, txtBetragNetto1.Enter, _
                                                                                            txtBetragNetto2.Enter, txtBetragNetto3.Enter, txtBetragNetto4.Enter
        Dim txtBox As Controls.EvrovanTextBox = sender
        ' Entering an empty or zero amount field fills it with the current remaining amount of its
        ' kind. Example: 19 remains and the user enters empty txtBetrag2, which then shows 19 and
        ' leaves a remainder of 0.
        If UtilDouble.NZ(txtBox.Text) = 0 Then
            ' Net boxes are recognised by "Netto" appearing after the start of the control name.
            If txtBox.Name.IndexOf("Netto") > 0 Then
                txtBox.EvrovanText = txtRestBetragNetto.Text
                RestbetragNettoBerechnen()
            Else
                txtBox.EvrovanText = txtRestBetrag.Text
                RestbetragBerechnen()
            End If
        End If
    End Sub
    Private Function GetNettoBetrag(ByVal Brutto As Double) As Double
        ' Example at 19 percent: gross 119 gives 119 × 100 / 119 = 100 net.
        Return (Brutto * 100) / (100 + _KrediUstSatz)
    End Function
    Private Function GetBruttoBetrag(ByVal Netto As Double) As Double
        ' Inverse of GetNettoBetrag: 100 net at 19 percent gives 100 / 100 × 119 = 119 gross.
        Return (Netto / 100) * (100 + _KrediUstSatz)
    End Function

End Class
