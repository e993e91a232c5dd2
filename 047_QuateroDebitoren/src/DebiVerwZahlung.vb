' Records a payment against one debtor invoice or credit note by splitting the open amount into
' payment, dunning fee, discount, reduction, security, selected credit notes, warranty and
' guarantee. SetRechnung loads the combos and default values and recalculates, and it runs from
' the constructor and again on every reset. After that, edits in amount or percentage fields keep
' the remainder, the percentages and the default offset accounts in step. btnBuchen_Click checks
' the fields, books each non-zero part through the debtor, and hands control back to the parent
' overview. The last payment date is kept in a shared field, so the next instance opens with it.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports System.Windows.Forms
Imports Quatero.Controls
Imports Quatero.FiBu
Imports Quatero.Basis.Registry
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.FormsCore

Public Class DebiVerwZahlung
    Inherits EvrovanForm

#Region " Memberfields und Initialisierung"
    Private m_Debitor As Debitor
    Private m_ParentForm As Debiuebersicht
    ''' <summary>
    ''' Cached from m_Debitor.IsGutschrift in SetRechnung; it disables fields and stops the
    ''' remainder transfers and the credit selection for credit notes.
    ''' </summary>
    Private nIsGutschrift As Boolean = False
    ''' <summary>
    ''' Makes the remainder dialog on leaving the payment field appear at most once per loaded
    ''' invoice; SetRechnung sets it back to False.
    ''' </summary>
    Private nBereitsAusgewählt As Boolean = False

    ''' <summary>
    ''' Shared by all instances in the process. It starts as today and is overwritten after each
    ''' booking, so the next form opens with the last date used for the payment date and both
    ''' contract date pickers.
    ''' </summary>
    Private Shared s_LastZahlDatum As Date = Date.Today

    Sub New(ParentForm As Debiuebersicht, Debitor As Debitor)
        Me.InitializeComponent()
        SetRechnung(ParentForm, Debitor)
    End Sub

    ''' <summary>
    ''' Reloads the form from the stored parent and debtor, discarding all entries; Reset uses it.
    ''' </summary>
    Private Sub SetRechnung()
        SetRechnung(m_ParentForm, m_Debitor)
    End Sub

    ''' <summary>
    ''' The order matters: LoadFormular fills the account combos before GegenKontenFestlegen sets
    ''' their text, and RestBetragBerechnen runs before ProzenteBerechnen, which reads
    ''' txtRestbetrag.
    ''' </summary>
    Public Sub SetRechnung(ParentForm As Debiuebersicht, Debitor As Debitor)
        m_Debitor = Debitor
        m_ParentForm = ParentForm

        nIsGutschrift = m_Debitor.IsGutschrift()
        nBereitsAusgewählt = False

        LoadFormular()
        Me.txtZahldatum.Text = s_LastZahlDatum
        ' The open dunning fee is split off into its own field, so the two defaults add up to
        ' OPBetrag. For example, OP 1,050 with 50 fee open gives payment 1,000, fee 50 and
        ' remainder 0.
        Me.txtZahlbetrag.EvrovanText = m_Debitor.OPBetrag - m_Debitor.MahngebührOffen
        Me.txtMahngebühr.EvrovanText = m_Debitor.MahngebührOffen
        Me.txtSkonto.EvrovanText = 0
        Me.txtMinderung.EvrovanText = 0
        Me.txtSicherheit.EvrovanText = 0
        Me.txtGutschrift.EvrovanText = 0
        Me.txtGewährl.EvrovanText = 0
        Me.txtBürgschaft.EvrovanText = 0
        Me.txtRestbetrag.EvrovanText = 0

        Me.dtpVertragBeginn.Value = s_LastZahlDatum
        Me.dtpVertragEnde.Value = s_LastZahlDatum

        RestBetragBerechnen()
        ProzenteBerechnen()
        GegenKontenFestlegen()
        ' GsVerfügbarkeitSetzen may enable the credit buttons, but the next call disables them
        ' again for credit notes, so for a credit note they always end up disabled.
        GsVerfügbarkeitSetzen()
        FelderEnableGutschriftRechnungSetzen()
    End Sub

    ''' <summary>
    ''' The eight ledger combos are filled only while cmbGkZahlbetrag is still empty, so repeated
    ''' SetRechnung calls add no duplicate items. The contract type source is rebound each time.
    ''' </summary>
    Private Sub LoadFormular()
        If Me.cmbGkZahlbetrag.Items.Count <= 0 Then
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkZahlbetrag)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkMahngebühr)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkSkonto)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkMinderung)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkSicherheit)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkGutschrift)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkGewährl)
            FiBu.FiBuConnect.FiBuComboSetzenDebiUndAllg(Me.cmbGkBürgschaft)
        End If
        ' ComboBoxWert builds a table from this string, and its Display and Value columns are
        ' bound below.
        Me.cmbVertragArt.DataSource = ComboBoxWert.GetComboBoxDataTable("0;VOB (2 Jahre);3;VOB (4 Jahre);1;BGB (5 Jahre);2;Freies Ende")
        Me.cmbVertragArt.DisplayMember = "Display"
        Me.cmbVertragArt.ValueMember = "Value"
    End Sub

#End Region

#Region " Neues Berechnen "

    ''' <summary>
    ''' The discount percentage refers to the gross amount before discount: payment 970 and discount
    ''' 30 give 30 / 1,000 * 100 = 3. All other percentages refer to RechBetrag, so security 500 on
    ''' 10,000 gives 5.
    ''' </summary>
    Private Sub ProzenteBerechnen()
        Me.txtSkontoProz.EvrovanText = UtilDouble.NZ(Me.txtSkonto.Text) / (UtilDouble.NZ(Me.txtZahlbetrag.Text) + UtilDouble.NZ(Me.txtSkonto.Text)) * 100
        Me.txtMinderungProz.EvrovanText = UtilDouble.NZ(Me.txtMinderung.Text) * 100 / m_Debitor.RechBetrag
        Me.txtSicherheitProz.EvrovanText = UtilDouble.NZ(Me.txtSicherheit.Text) * 100 / m_Debitor.RechBetrag
        Me.txtGewährlProz.EvrovanText = UtilDouble.NZ(Me.txtGewährl.Text) * 100 / m_Debitor.RechBetrag
        Me.txtBürgschaftProz.EvrovanText = UtilDouble.NZ(Me.txtBürgschaft.Text) * 100 / m_Debitor.RechBetrag
        Me.txtRestProz.EvrovanText = UtilDouble.NZ(Me.txtRestbetrag.Text) * 100 / m_Debitor.RechBetrag
    End Sub

    ''' <summary>
    ''' Preselects a default offset account for each non-zero amount and clears the combo text for
    ''' zero. Because it runs after every amount change, it overwrites an account the user picked by
    ''' hand.
    ''' </summary>
    Private Sub GegenKontenFestlegen()

        ' The sign of the payment decides the account: positive books as payment received,
        ' negative as booked credit.
        If UtilDouble.NZ(Me.txtZahlbetrag.Text) > 0 Then
            Me.cmbGkZahlbetrag.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Zahlungseingang, Nothing)
        ElseIf UtilDouble.NZ(Me.txtZahlbetrag.Text) < 0 Then
            Me.cmbGkZahlbetrag.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.VerbuchteGutschrift, Nothing)
        Else
            Me.cmbGkZahlbetrag.Text = Nothing
        End If

        If UtilDouble.NZ(Me.txtMahngebühr.Text) > 0 OrElse UtilDouble.NZ(Me.txtMahngebühr.Text) < 0 Then
            Me.cmbGkMahngebühr.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Mahngebühr, Nothing)
        Else
            Me.cmbGkMahngebühr.Text = Nothing
        End If

        If UtilDouble.NZ(Me.txtSkonto.Text) > 0 OrElse UtilDouble.NZ(Me.txtSkonto.Text) < 0 Then
            Me.cmbGkSkonto.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Skonto, Nothing)
        Else
            Me.cmbGkSkonto.Text = Nothing
        End If

        If UtilDouble.NZ(Me.txtMinderung.Text) > 0 OrElse UtilDouble.NZ(Me.txtMinderung.Text) < 0 Then
            Me.cmbGkMinderung.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Minderung, Nothing)
        Else
            Me.cmbGkMinderung.Text = Nothing
        End If

        ' Security, credit, warranty and guarantee only get an account for positive amounts, while
        ' fee, discount and reduction accept either sign.
        If UtilDouble.NZ(Me.txtSicherheit.Text) > 0 Then
            Me.cmbGkSicherheit.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Sicherheit, Nothing)
        Else
            Me.cmbGkSicherheit.Text = Nothing
        End If

        If UtilDouble.NZ(Me.txtGutschrift.Text) > 0 Then
            Me.cmbGkGutschrift.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Gutschrift, Nothing)
        Else
            Me.cmbGkGutschrift.Text = Nothing
        End If

        If UtilDouble.NZ(Me.txtGewährl.Text) > 0 Then
            Me.cmbGkGewährl.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Gewährleistung, Nothing)
        Else
            Me.cmbGkGewährl.Text = Nothing
        End If

        If UtilDouble.NZ(Me.txtBürgschaft.Text) > 0 Then
            Me.cmbGkBürgschaft.Text = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Bürgschaft, Nothing)
        Else
            Me.cmbGkBürgschaft.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Remainder = OPBetrag minus payment, fee, discount, reduction, security, credit and warranty;
    ''' the guarantee amount is not part of the sum. For example, OP 1,050 minus payment 970, fee 50
    ''' and discount 30 gives 0.
    ''' </summary>
    Private Sub RestBetragBerechnen()
        Dim Betrag As Double
        Betrag = UtilDouble.NZ(Me.txtZahlbetrag.Text) + UtilDouble.NZ(Me.txtMahngebühr.Text)
        Betrag = Betrag + UtilDouble.NZ(Me.txtSkonto.Text) + UtilDouble.NZ(Me.txtMinderung.Text)
        Betrag += UtilDouble.NZ(Me.txtSicherheit.Text) + UtilDouble.NZ(Me.txtGutschrift.Text) + UtilDouble.NZ(Me.txtGewährl.Text)
        Me.txtRestbetrag.EvrovanText = m_Debitor.OPBetrag - Betrag
        ' Updates the remainder percentage here as well, so callers that skip ProzenteBerechnen
        ' still show a current value.
        Me.txtRestProz.EvrovanText = UtilDouble.NZ(Me.txtRestbetrag.Text) * 100 / m_Debitor.RechBetrag
    End Sub

    Private Sub GsVerfügbarkeitSetzen()
        ' Shows the green marker and enables selection and reset only when the debtor has an open
        ' credit note.
        If m_Debitor.HatOffeneGutschrift() Then 'GS verfügbar
            Me.lblGsFarbe.Visible = True
            Me.lblGsText.Visible = True
            Me.txtGsAnzeige.BackColor = Color.LightGreen
            Me.btnGsAuswahl.Enabled = True
            Me.btnGsReset.Enabled = True
        Else
            Me.lblGsFarbe.Visible = False
            Me.lblGsText.Visible = False
            Me.txtGsAnzeige.BackColor = Control.DefaultBackColor
            Me.btnGsAuswahl.Enabled = False
            Me.btnGsReset.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For credit notes everything except payment, discount and reduction is locked, together with
    ''' contract start and type. The end date picker is handled only by the contract type handler.
    ''' </summary>
    Private Sub FelderEnableGutschriftRechnungSetzen()
        Me.txtMahngebühr.Enabled = Not nIsGutschrift
        Me.cmbGkMahngebühr.Enabled = Not nIsGutschrift
        Me.txtSicherheitProz.Enabled = Not nIsGutschrift
        Me.txtSicherheit.Enabled = Not nIsGutschrift
        Me.cmbGkSicherheit.Enabled = Not nIsGutschrift
        Me.btnGsAuswahl.Enabled = Not nIsGutschrift
        Me.btnGsReset.Enabled = Not nIsGutschrift
        Me.cmbGkGutschrift.Enabled = Not nIsGutschrift
        Me.txtGewährlProz.Enabled = Not nIsGutschrift
        Me.txtGewährl.Enabled = Not nIsGutschrift
        Me.cmbGkGewährl.Enabled = Not nIsGutschrift
        Me.txtBürgschaftProz.Enabled = Not nIsGutschrift
        Me.txtBürgschaft.Enabled = Not nIsGutschrift
        Me.cmbGkBürgschaft.Enabled = Not nIsGutschrift
        Me.dtpVertragBeginn.Enabled = Not nIsGutschrift
        Me.cmbVertragArt.Enabled = Not nIsGutschrift

    End Sub

#End Region

#Region " VertragsArt "
    Private Sub cmbVertragArt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVertragArt.SelectedIndexChanged
        ' While the data source is being bound, SelectedValue can still be a DataRowView; that
        ' state is skipped. Only the free end type shows the end date picker, and GetEndeDatum
        ' reads it only in that case.
        If Not TypeOf Me.cmbVertragArt.SelectedValue Is DataRowView Then
            Select Case Me.cmbVertragArt.SelectedValue
                Case DebiVerwVertragsart.FeiesEnde
                    Me.dtpVertragEnde.Visible = True
                Case Else
                    Me.dtpVertragEnde.Visible = False
            End Select
        End If
    End Sub
#End Region

#Region " Textfeld Datum leaving"

    Private Sub txtZahlbetrag_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZahlbetrag.LostFocus
        ' The flag is set before the dialog opens, so the focus change it causes cannot open it a
        ' second time. Results other than the three listed leave the remainder as it is.
        If UtilDouble.NZ(txtRestbetrag.Text) <> 0 AndAlso Not nBereitsAusgewählt Then
            nBereitsAusgewählt = True
            Select Case DebiVerwZahlungAuswahl.GetAuswahl(m_Debitor, UtilDouble.NZ(txtRestbetrag.Text), False, Nothing)
                Case DebiVerwZahlungAuswahl.AuswahlResult.SkontoEintragen
                    RestBetragAufSkonto()
                Case DebiVerwZahlungAuswahl.AuswahlResult.MinderungEintragen
                    RestBetragAufMinderung()
                Case DebiVerwZahlungAuswahl.AuswahlResult.GewährleistungEintragen
                    RestBetragAufGewährleistung()
            End Select
        End If
    End Sub

#End Region

#Region " Allgemeine Felder Textwurde geändert Ereignis "

    ''' <summary>
    ''' One handler for all eight amount fields. ProzenteBerechnen sees the old remainder, but
    ''' RestBetragBerechnen then recomputes the remainder percentage.
    ''' </summary>
    Private Sub BetragFeld_TextWurdeGeendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZahlbetrag.TextWurdeGeaendert, txtSkonto.TextWurdeGeaendert, txtMinderung.TextWurdeGeaendert, txtSicherheit.TextWurdeGeaendert, txtGutschrift.TextWurdeGeaendert, txtGewährl.TextWurdeGeaendert, txtMahngebühr.TextWurdeGeaendert, txtBürgschaft.TextWurdeGeaendert
        GegenKontenFestlegen()
        ProzenteBerechnen()
        RestBetragBerechnen()
    End Sub

#End Region

#Region " Skonto Textwurdegeändert EreignisWrapups "

    ''' <summary>
    ''' Turns the percentage into an amount so that it is that share of payment plus discount, which
    ''' is the reverse of ProzenteBerechnen. For example, payment 970 at 3 gives 970 * 0.03 / 0.97 =
    ''' 30, and 30 / 1,000 = 3%.
    ''' </summary>
    Private Sub txtSkontoProz_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSkontoProz.TextWurdeGeaendert
        '        Skonto = ZahlBetrag  * (SkontoAbzug / 100) / ((100 - SkontoAbzug) / 100)
        Me.txtSkonto.EvrovanText = UtilDouble.NZ(Me.txtZahlbetrag.Text) * (UtilDouble.NZ(Me.txtSkontoProz.Text) / 100) / ((100 - UtilDouble.NZ(Me.txtSkontoProz.Text)) / 100)
        RestBetragBerechnen()
    End Sub

#End Region

#Region " Minderung Textwurde geändert Ereignisse"
    ''' <summary>
    ''' Percentage of the invoice amount: RechBetrag 10,000 at 5 gives 500. The security, warranty
    ''' and guarantee handlers below work the same way.
    ''' </summary>
    Private Sub txtMinderungProz_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinderungProz.TextWurdeGeaendert
        Me.txtMinderung.EvrovanText = m_Debitor.RechBetrag / 100 * UtilDouble.NZ(Me.txtMinderungProz.Text)
        RestBetragBerechnen()

    End Sub

#End Region

#Region " Sicherheit Textwurde geändert Eregnisse"

    Private Sub txtSicherheitProz_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSicherheitProz.TextWurdeGeaendert
        Me.txtSicherheit.EvrovanText = m_Debitor.RechBetrag / 100 * UtilDouble.NZ(Me.txtSicherheitProz.Text)
        RestBetragBerechnen()
    End Sub

#End Region

#Region " Gewährleistung Textwurde geändert Ereignisse"

    Private Sub txtGewährlProz_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGewährlProz.TextWurdeGeaendert
        Me.txtGewährl.EvrovanText = m_Debitor.RechBetrag / 100 * UtilDouble.NZ(Me.txtGewährlProz.Text)
        RestBetragBerechnen()
    End Sub

#End Region

#Region " Bürgschaft Textwurde geändert Ereignisse"

    Private Sub txtBürgschaftProz_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBürgschaftProz.TextWurdeGeaendert
        Me.txtBürgschaft.EvrovanText = m_Debitor.RechBetrag / 100 * UtilDouble.NZ(Me.txtBürgschaftProz.Text)
        RestBetragBerechnen()
    End Sub


#End Region

#Region " KeyDown Handler"
    Private Sub DebiVerwZahlung_EvrovanKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.EvrovanKeyDown
        If e.Alt AndAlso e.KeyCode = Keys.R Then
            Reset()
        ElseIf e.Alt AndAlso e.KeyCode = Keys.K Then
            RestBetragAufSkonto()
        ElseIf e.Alt AndAlso e.KeyCode = Keys.M Then
            RestBetragAufMinderung()
        ElseIf e.Alt AndAlso e.KeyCode = Keys.I Then
            RestBetragAufSicherheit()
        ElseIf e.Alt AndAlso e.KeyCode = Keys.G Then
            btnGsAuswahl_Click(Me.btnGsAuswahl, EventArgs.Empty)
        End If
    End Sub

#End Region

#Region " Restbetrag Verteilen und Reset "
    ''' <summary>
    ''' Recalculates after a remainder transfer. The order differs from SetRechnung, but
    ''' RestBetragBerechnen still refreshes the remainder percentage last.
    ''' </summary>
    Private Sub RefreshWerte()
        ProzenteBerechnen()
        RestBetragBerechnen()
        GegenKontenFestlegen()
    End Sub

#Region " Menu erzeugen "

    Private Sub btnBuchenMenue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuchenMenue.Click
        ' Builds a context menu with four remainder transfers and a reset.
        Dim nPopUp As New PopUp(Me)

        nPopUp.AddItem("Restbetrag auf Skonto", "BuchenAuf", AddressOf popUp_RestbetragAufSkonto_Click)
        nPopUp.AddItem("Restbetrag auf Minderung", "BuchenAuf", AddressOf popUp_RestbetragAufMinderung_Click)
        nPopUp.AddItem("Restbetrag auf Sicherheit", "BuchenAuf", AddressOf popUp_RestbetragAufSicherheit_Click)
        nPopUp.AddItem("Restbetrag auf Gewährleistung", "BuchenAuf", AddressOf popUp_RestbetragAufGewährleistung_Click)
        nPopUp.AddItemSeperator()
        nPopUp.AddItem("Felder Zurücksetzen", "BuchenRueck", AddressOf popUp_FelderZurücksetzen_Click)

        nPopUp.Show()
    End Sub

#End Region

#Region " Buchen "

    ''' <summary>
    ''' Books each non-zero part in a fixed order on the date from txtZahldatum. For credit notes,
    ''' payment, reduction and discount are forced negative through Math.Abs * -1, so 200 and -200
    ''' are both booked as -200.
    ''' </summary>
    Private Sub btnBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuchen.Click
        Dim blnGutschrift As Boolean = m_Debitor.IsGutschrift
        ' FelderPrüfen returning False stops the method before anything is booked.
        If Not FelderPrüfen(blnGutschrift) Then Exit Sub
        Dim ret As Boolean = True


        If UtilDouble.NZ(Me.txtZahlbetrag.Text) > 0 Or UtilDouble.NZ(Me.txtZahlbetrag.Text) < 0 Then
            If blnGutschrift Then
                m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.VerbuchteGutschrift, Math.Abs(UtilDouble.NZ(Me.txtZahlbetrag.Text)) * -1, UtilString.NZ(Me.cmbGkZahlbetrag.Text), Me.txtZahldatum.Text, "")
            Else
                'DEBITOR AUSGLEICH / ZAHLUNG EINTRAGEN 
                Dim oldGutschriftsumme As Double = m_Debitor.GetSummeZahlbetragGutschriftVerbucht()
                m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Zahlungseingang, Math.Abs(UtilDouble.NZ(Me.txtZahlbetrag.Text)), UtilString.NZ(Me.cmbGkZahlbetrag.Text), Me.txtZahldatum.Text, UtilString.NZ(Me.txtZahlBemerkung.Text))
                ' With this default switched on, gross = payment + selected credit + previously
                ' booked credit, and net = gross * 100 / (100 + MwSt) rounded to two places. For
                ' example, gross 1,190 at MwSt 19 gives 1,000.
                If VorgabeBool.GetVorgabewert("DebitorZahlungAutomatischInOÜ", False) Then
                    Dim rechBrutto As Double = UtilDouble.NZ(txtZahlbetrag.Text) + UtilDouble.NZ(txtGutschrift.Text) + oldGutschriftsumme
                    Dim rechNetto As Double = Math.Round(rechBrutto * 100 / (100 + m_Debitor.MwSt), 2)
                    KostenüberwachungAufrufStoredProcs.CheckDebitorenZahlungseingang(DebiConnect.SqlConnector.GetSqlCon, m_Debitor.RechNr, rechNetto, rechBrutto)
                End If
            End If

        End If

        ' The dunning fee is booked only for invoices, with either sign.
        If (UtilDouble.NZ(Me.txtMahngebühr.Text) > 0 Or UtilDouble.NZ(Me.txtMahngebühr.Text) < 0) And Not blnGutschrift Then _
            m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Mahngebühr, UtilDouble.NZ(Me.txtMahngebühr.Text), UtilString.NZ(Me.cmbGkMahngebühr.Text), Me.txtZahldatum.Text, "", True, False, True)

        If UtilDouble.NZ(Me.txtMinderung.Text) > 0 Or UtilDouble.NZ(Me.txtMinderung.Text) < 0 Then
            If blnGutschrift Then
                m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Minderung, Math.Abs(UtilDouble.NZ(Me.txtMinderung.Text)) * -1, UtilString.NZ(Me.cmbGkMinderung.Text), Me.txtZahldatum.Text, "", True, False, True)
            Else
                m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Minderung, UtilDouble.NZ(Me.txtMinderung.Text), UtilString.NZ(Me.cmbGkMinderung.Text), Me.txtZahldatum.Text, "", True, False, True)
            End If
        End If

        If UtilDouble.NZ(Me.txtSkonto.Text) > 0 Or UtilDouble.NZ(Me.txtSkonto.Text) < 0 Then
            If blnGutschrift Then
                m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Skonto, Math.Abs(UtilDouble.NZ(Me.txtSkonto.Text)) * -1, UtilString.NZ(Me.cmbGkSkonto.Text), Me.txtZahldatum.Text, Me.txtSkontoProz.Text & "% aus " & Format(UtilDouble.NZ(Me.txtZahlbetrag.Text) + UtilDouble.NZ(Me.txtSkonto.Text), "#,##0.00"), True, False, True)
            Else
                m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Skonto, Math.Abs(UtilDouble.NZ(Me.txtSkonto.Text)), UtilString.NZ(Me.cmbGkSkonto.Text), Me.txtZahldatum.Text, Me.txtSkontoProz.Text & "% aus " & Format(UtilDouble.NZ(Me.txtZahlbetrag.Text) + UtilDouble.NZ(Me.txtSkonto.Text), "#,##0.00"))
            End If
        End If

        ' Security is booked only when positive; its note gives the percentage and the invoice
        ' amount.
        If UtilDouble.NZ(Me.txtSicherheit.Text) > 0 Then _
            m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Sicherheit, UtilDouble.NZ(Me.txtSicherheit.Text), UtilString.NZ(Me.cmbGkSicherheit.Text), Me.txtZahldatum.Text, Me.txtSicherheitProz.Text & "% aus " & Format(m_Debitor.RechBetrag, "#,##0.00"))


        ' The security period from the contract start to GetEndeDatum is recorded first, and the
        ' warranty booking happens only if that succeeded.
        If UtilDouble.NZ(Me.txtGewährl.Text) > 0 Then
            ret = m_Debitor.SicherheitEintragen(Me.dtpVertragBeginn.Value, GetEndeDatum)

            If ret Then m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Gewährleistung, UtilDouble.NZ(Me.txtGewährl.Text), UtilString.NZ(Me.cmbGkGewährl.Text), Me.txtZahldatum.Text, Me.txtGewährlProz.Text & "% aus " & Format(m_Debitor.RechBetrag, "#,##0.00"))
        End If

        If UtilDouble.NZ(Me.txtBürgschaft.Text) > 0 Then
            ' Overwrites ret, so the success message depends on the last of the warranty and
            ' guarantee steps that ran.
            ret = m_Debitor.SicherheitEintragen(Me.dtpVertragBeginn.Value, GetEndeDatum)
            If ret Then m_Debitor.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Bürgschaft, UtilDouble.NZ(Me.txtBürgschaft.Text), UtilString.NZ(Me.cmbGkBürgschaft.Text), Me.txtZahldatum.Text, Me.txtBürgschaftProz.Text & "% aus " & Format(m_Debitor.RechBetrag, "#,##0.00"), False, False, False)
        End If

        ' Selected credit notes are booked through DebiConnect and not through m_Debitor.
        If UtilDouble.NZ(Me.txtGutschrift.Text) > 0 Then DebiConnect.Debitoren_GutschriftenAuswahl_Verbuchen()

        ' Remembers the payment date for the next form; an unreadable text falls back to today
        ' through the default given to UtilDate.NZ.
        s_LastZahlDatum = UtilDate.NZ(Me.txtZahldatum.Text, Date.Today)

        If ret Then
            EvrovanMsgBox.Show("Buchung erfolgreich!", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "DebitorZahlung", "BuchungErfolgreich", "Debitoren")
        End If

        ' A registry setting decides whether the parent shows the debtor in view mode or stays in
        ' payment entry. In both cases focus moves to the parent's search field.
        If RegistryBool.GetSetting(RegistrySection.Debitoren, "DebiVerwUebersicht_AnzeigenNachBuchung", True) Then
            Me.m_ParentForm.ShowDebitor(Debiuebersicht.DebiuebersichtStatus.Ansehen, "")
        Else
            Me.m_ParentForm.ShowDebitor(Debiuebersicht.DebiuebersichtStatus.Zahlungseingang, "")
        End If
        Me.m_ParentForm.txtSuchBegriff.Focus()
    End Sub

    ''' <summary>
    ''' Overbooking means a negative remainder on an invoice or a positive one on a credit note, and
    ''' it needs explicit confirmation. An invalid payment date also cancels the booking and puts
    ''' the focus back on the date field.
    ''' </summary>
    Private Function FelderPrüfen(ByVal blnGutschrift As Boolean) As Boolean
        If (UtilDouble.NZ(Me.txtRestbetrag.Text) < 0 And Not blnGutschrift) OrElse (UtilDouble.NZ(Me.txtRestbetrag.Text) > 0 And blnGutschrift) Then
            If EvrovanMsgBox.Show("Sie beabsichtigen die Rechnung zu überbuchen!", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Überbuchen", "Abbrechen") <> EvrovanMsgBoxResult.EvrovanYes Then
                Return False
            End If
        End If
        If Not IsDate(UtilString.NZ(Me.txtZahldatum.Text)) Then
            MsgBox("Zahldatum falsches Format!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Me.txtZahldatum.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Start date plus 2, 4 or 5 years, or the picked end date for a free end. Any other value
    ''' falls through and returns the default Date value.
    ''' </summary>
    Private Function GetEndeDatum() As Date
        Dim Value = Me.cmbVertragArt.SelectedValue
        Select Case Value
            Case DebiVerwVertragsart.VOB
                Return Me.dtpVertragBeginn.Value.AddYears(2)
            Case DebiVerwVertragsart.VOB4
                Return Me.dtpVertragBeginn.Value.AddYears(4)
            Case DebiVerwVertragsart.BGB
                Return Me.dtpVertragBeginn.Value.AddYears(5)
            Case DebiVerwVertragsart.FeiesEnde
                Return Me.dtpVertragEnde.Value
        End Select
    End Function

#End Region

#Region " Restbetrag verteilen an..."

    ''' <summary>
    ''' Adds the remainder to the existing discount, so the remainder becomes zero: discount 10 with
    ''' remainder 20 gives 30.
    ''' </summary>
    Private Sub RestBetragAufSkonto()
        Me.txtSkonto.EvrovanText = UtilDouble.NZ(Me.txtSkonto.Text) + UtilDouble.NZ(Me.txtRestbetrag.Text)
        Me.txtSkonto.Focus()
        RefreshWerte()
    End Sub

    Private Sub RestBetragAufMinderung()
        Me.txtMinderung.EvrovanText = UtilDouble.NZ(Me.txtMinderung.Text) + UtilDouble.NZ(Me.txtRestbetrag.Text)
        Me.txtMinderung.Focus()
        RefreshWerte()
    End Sub

    Private Sub RestBetragAufSicherheit()
        ' Security, warranty and guarantee transfers do nothing for credit notes, because those
        ' fields are locked.
        If nIsGutschrift Then Exit Sub
        Me.txtSicherheit.EvrovanText = UtilDouble.NZ(Me.txtSicherheit.Text) + UtilDouble.NZ(Me.txtRestbetrag.Text)
        Me.txtSicherheit.Focus()
        RefreshWerte()
    End Sub

    Private Sub RestBetragAufGewährleistung()
        If nIsGutschrift Then Exit Sub
        Me.txtGewährl.EvrovanText = UtilDouble.NZ(Me.txtGewährl.Text) + UtilDouble.NZ(Me.txtRestbetrag.Text)
        Me.txtGewährl.Focus()
        RefreshWerte()
    End Sub

    Private Sub RestBetragAufBürgschaft()
        If nIsGutschrift Then Exit Sub
        Me.txtBürgschaft.EvrovanText = UtilDouble.NZ(Me.txtBürgschaft.Text) + UtilDouble.NZ(Me.txtRestbetrag.Text)
        Me.txtBürgschaft.Focus()
        RefreshWerte()
    End Sub

#End Region

#End Region

#Region " Gutschriftenauswahl on Click"

    ''' <summary>
    ''' Discards all entries and reloads the debtor's defaults. This also clears nBereitsAusgewählt,
    ''' so the remainder dialog can appear again.
    ''' </summary>
    Private Sub Reset()
        SetRechnung()
        Me.txtZahldatum.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing for credit notes. The current remainder is passed to the selection dialog, and
    ''' on any result except Cancel the selected total becomes the credit amount.
    ''' </summary>
    Private Sub btnGsAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGsAuswahl.Click
        If nIsGutschrift Then Exit Sub
        'Gutschriften aufrufen und Summe ermitteln und weitergeben
        Dim frmGs As DebiVerwGutschriftAuswahl
        ' A remainder of zero or less leaves nothing to cover with credit. The user can clear the
        ' payment so the full open amount becomes the remainder, or cancel.
        If UtilDouble.NZ(txtRestbetrag.Text) <= 0 Then
            If EvrovanMsgBox.Show("Kein Restbetrag für Gutschrift!", EvrovanMsgBoxStyle.ButtonYesNo, "Zahlbetrag leeren", "Abbrechen", "DebiVerwZA", "ZahlbetragLeeren") = EvrovanMsgBoxResult.EvrovanYes Then
                txtZahlbetrag.EvrovanText = 0
                RestBetragBerechnen()
            Else
                Exit Sub
            End If
        End If
        frmGs = New DebiVerwGutschriftAuswahl(m_Debitor.RechNr, m_Debitor.KdNr, UtilDouble.NZ(txtRestbetrag.Text), DebiVerwGutschriftAuswahl.AufrufAnsicht.VonÜbersicht)
        If frmGs.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Me.txtGutschrift.EvrovanText = frmGs.GutschriftSumme
            GegenKontenFestlegen()
            RestBetragBerechnen()
        End If
    End Sub

#End Region

#Region " ResetGutschriftAuswahl Click "

    ''' <summary>
    ''' Only clears the credit field; GegenKontenFestlegen and RestBetragBerechnen are not called
    ''' here.
    ''' </summary>
    Private Sub btnGsReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGsReset.Click
        Me.txtGutschrift.EvrovanText = 0
    End Sub

#End Region

#Region " PopUp ClickEventHandler"

    ''' <summary>
    ''' The popup handlers only delegate, so popup, shortcut and dialog transfers share the same
    ''' logic.
    ''' </summary>
    Private Sub popUp_RestbetragAufSkonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RestBetragAufSkonto()
    End Sub

    Private Sub popUp_RestbetragAufMinderung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RestBetragAufMinderung()
    End Sub

    Private Sub popUp_RestbetragAufSicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RestBetragAufSicherheit()
    End Sub

    Private Sub popUp_RestbetragAufGewährleistung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RestBetragAufGewährleistung()
    End Sub

    Private Sub popUp_RestbetragAufBürgschaft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RestBetragAufBürgschaft()
    End Sub

    Private Sub popUp_FelderZurücksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Reset()
    End Sub


#End Region

End Class
