' Shows the statistics records of one address in a grid, with totals for its own and for the
' other-address records, and lets the user edit, delete, print and open the documents behind each
' record. The constructor stores the address and the main form and reads a start date from the
' settings. The Load handler then calls ShowAdresse, the single routine that queries
' AdressenStatistikView, binds the grid and fills the total boxes. Every later change (date
' choice, edit, delete) goes back through ShowAdresse. Moving the grid selection fills the address
' preview, and the right-click menu's actions read the selected row's hidden and visible columns.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Dokumente.Daten
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports Quatero.Adressen.Allgemein
Imports Quatero.Docbox.Allgemein.StrukturBase
Imports Quatero.Docbox.Allgemein


Public Class AdrDetailsStatistik
    Inherits EvrovanForm
    Implements IAdrDetailForm

    ''' <summary>
    ''' Stays True until the first ShowAdresse in Load has finished, so
    ''' ctlDatum_SelectedValueChanged does not trigger a second reload while the form is still
    ''' starting.
    ''' </summary>
    Private m_IsFormLoad As Boolean = True

    Private m_Adresse As Adresse

    Private m_MainForm As AdrMain
    ''' <summary>
    ''' Lower date bound for the grid query, read from the settings in the constructor; it stays at
    ''' Date.MinValue only until then.
    ''' </summary>
    Private m_StatistikAbDat As Date = Date.MinValue
    Private m_UmsatzJahre As Double

    ''' <summary>
    ''' Totals from the last ShowAdresse call, kept so the print dialog gets the same figures that
    ''' are on screen.
    ''' </summary>
    Private m_AdrStatistikSummen As AdrStatistikSummen

    Public Property Adresse() As Adresse
        Get
            Return m_Adresse
        End Get
        Set(ByVal value As Adresse)
            m_Adresse = value
        End Set
    End Property


#Region " Eigenschaften für IAdrDetailForm "
    Public Property SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
#End Region

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        InitializeComponent()

        ' Switches on the base form's automatic enabling of controls; the controls added below are
        ' listed so that this automatic switching leaves them out.
        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtAnzahlEigen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtAnzahlFremd)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtJährlUmsatz)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtMahnstufeDs)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeBruttoEigen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeBruttoFremd)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeFälligEigen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeFälligFremd)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeNettoEigen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeNettoFremd)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeOffenEigen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSummeOffenFremd)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtUmsatzJahre)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnVorschauAdrÖffnen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnEingrenzStatistikAktualisieren)


        EvrovanFormMouseDownEnabled = True
        ' A right-click on the form background is passed to Form_MouseDown, which opens the popup
        ' of the main form's address tree.
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown
        BackColor = Color.Transparent

        m_Adresse = nAdresse
        m_MainForm = nMainForm
        ' Sets the main form's help context, so help shows the statistics topic while this page is
        ' shown.
        m_MainForm.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.AdressenStatistik

        ' If the setting cannot be read as a date, UtilDate.NZ falls back to the default string
        ' given here.
        m_StatistikAbDat = UtilDate.NZ(VorgabeStr.GetVorgabewert("AdressenStatistikAbDatum ", "01.01.1900"))
    End Sub

    Private Sub AdrDetailsStatistik_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ShowAdresse()
        m_IsFormLoad = False
    End Sub


    Private Sub AdrDetailsStatistik_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub ShowAdresse()
        ShowAdresse(m_Adresse)
    End Sub

    ''' <summary>
    ''' A Nothing argument keeps the current m_Adresse, so the parameterless overload simply reloads
    ''' the same address.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse)
        If nAdresse IsNot Nothing Then
            m_Adresse = nAdresse
        End If

        Me.Cursor = Cursors.WaitCursor

        Debug.Print("AdrDetailsStatistik.ShowAdresse()")

        ' Resets the preview with a number-0 address. Because 0 is not greater than 0, the number
        ' box is emptied and the open button disabled, and the heading switches to Arbeitsstelle.
        AdresseAnzeigen(New Adresse(0, AdrGruppe.Kunde), True)

        ' Called before the query is built, so the view is read only after this call has run for
        ' the address number.
        AdrConnect.LoadAdressenStatistik(m_Adresse.Nummer)

        Dim rStatistikDaten As DataTable
        Dim SqlBefehl As SqlClient.SqlCommand

        SqlBefehl = Allgemein.AdrConnect.SqlConnector.CreateSqlCommand

        ' CommandTimeout is in seconds; the view query gets three minutes.
        SqlBefehl.CommandTimeout = 180

        SqlBefehl.CommandText = "SELECT AdrGruppe, AdrNummer, Datum, RechnungsNr As RechNr, Brutto, Bezeichnung As Bemerkung, Netto," & _
                                "  Offen1 As Offen, Fällig,  Mahnstufe, dbo.AB_GetStringFromStatus(VorgangsTyp) AS Art, " & _
                                " VorgangsNr, VerrechnungMit_AdrNummer As FremdNr, Zahlziel As Ziel, Überfällig, StatistID, Quelle " & _
                                " FROM AdressenStatistikView WHERE AdrGruppe=@Gruppe " & _
                                " AND AdrNummer=@Nummer "

        ' Values are passed as parameters, never concatenated into the SQL text. Each optional
        ' filter below appends its own AND clause and parameters.
        SqlBefehl.Parameters.AddWithValue("@Gruppe", m_Adresse.Gruppe)  'Nur Kundennummern möglich
        SqlBefehl.Parameters.AddWithValue("@Nummer", m_Adresse.Nummer)  'Nur Kundennummern möglich

        ' The Datum filter is appended only when the configured start date differs from the date
        ' literal tested here.
        If m_StatistikAbDat <> #12/30/1899# Then
            SqlBefehl.CommandText &= " AND Datum >= @Datum "
            SqlBefehl.Parameters.AddWithValue("@Datum", m_StatistikAbDat)
        End If

        ' GetEingrenzung returns Nothing when no range is chosen. When both this range and the
        ' start date apply, a row must satisfy both.
        Dim vZeitraumEingrenzung As DateRange = ctlDatum.GetEingrenzung()

        If vZeitraumEingrenzung IsNot Nothing Then
            SqlBefehl.CommandText &= " AND (Datum >= @DatumVon AND Datum <= @DatumBis) "
            SqlBefehl.Parameters.AddWithValue("@DatumVon", vZeitraumEingrenzung.Von)
            SqlBefehl.Parameters.AddWithValue("@DatumBis", vZeitraumEingrenzung.Bis)
        End If

        ' ORDER BY must be appended last, after every optional WHERE condition, or the SQL text
        ' would be invalid.
        SqlBefehl.CommandText &= " ORDER BY Datum DESC"
        rStatistikDaten = Allgemein.AdrConnect.SqlConnector.GetData(SqlBefehl)

        bsStatistik.DataSource = rStatistikDaten
        bNavStatistik.BindingSource = bsStatistik
        grdStatistik.DataSource = bsStatistik

        ' Column lookups use the SELECT aliases (RechNr, Offen, FremdNr, Ziel…), so renaming an
        ' alias in the query means changing every name used in this form as well.
        grdStatistik.Columns.Item("AdrGruppe").Visible = False
        grdStatistik.Columns.Item("AdrNummer").Visible = False
        grdStatistik.Columns.Item("StatistID").Visible = False
        grdStatistik.Columns.Item("Quelle").Visible = False

        grdStatistik.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        grdStatistik.SetColumnFormat("Brutto", EvrovanDataGridViewColumnFormat.Betrag)
        grdStatistik.SetColumnFormat("Netto", EvrovanDataGridViewColumnFormat.Betrag)
        grdStatistik.SetColumnFormat("Offen", EvrovanDataGridViewColumnFormat.Betrag)
        grdStatistik.SetColumnFormat("Fällig", EvrovanDataGridViewColumnFormat.Datum)
        grdStatistik.Columns("Mahnstufe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdStatistik.Columns("Ziel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        grdStatistik.DefaultCellStyle.SelectionBackColor = Color.LightGray
        grdStatistik.DefaultCellStyle.SelectionForeColor = Color.Black

        ' Moves the binding source to the first row, the newest record given the descending date
        ' order.
        bsStatistik.MoveFirst()

        ' All total boxes are zeroed first, so values from a previously shown address never remain
        ' while the new totals are computed.
        txtSummeNettoEigen.EvrovanText = 0
        txtSummeBruttoEigen.EvrovanText = 0
        txtSummeOffenEigen.EvrovanText = 0
        txtSummeFälligEigen.EvrovanText = 0
        txtAnzahlEigen.EvrovanText = 0

        txtSummeNettoFremd.EvrovanText = 0
        txtSummeBruttoFremd.EvrovanText = 0
        txtSummeOffenFremd.EvrovanText = 0
        txtSummeFälligFremd.EvrovanText = 0
        txtAnzahlFremd.EvrovanText = 0

        txtJährlUmsatz.EvrovanText = 0
        txtUmsatzJahre.Text = ""
        txtMahnstufeDs.EvrovanText = 0

        Dim vSummen As AdrStatistikSummen


        ' The totals come from the address object itself, limited to the same date range as the
        ' grid when one is chosen.
        If vZeitraumEingrenzung IsNot Nothing Then
            vSummen = m_Adresse.GetAdrStatistikSummen(vZeitraumEingrenzung)
        Else
            vSummen = m_Adresse.GetAdrStatistikSummen()
        End If

        txtSummeNettoEigen.EvrovanText = vSummen.SummeNettoEigen
        txtSummeBruttoEigen.EvrovanText = vSummen.SummeBruttoEigen
        txtSummeOffenEigen.EvrovanText = vSummen.SummeOffenEigen
        txtSummeFälligEigen.EvrovanText = vSummen.SummeFälligEigen
        txtAnzahlEigen.EvrovanText = vSummen.AnzahlEigen

        txtSummeNettoFremd.EvrovanText = vSummen.SummeNettoFremd
        txtSummeBruttoFremd.EvrovanText = vSummen.SummeBruttoFremd
        txtSummeOffenFremd.EvrovanText = vSummen.SummeOffenFremd
        txtSummeFälligFremd.EvrovanText = vSummen.SummeFälligFremd
        txtAnzahlFremd.EvrovanText = vSummen.AnzahlFremd

        m_UmsatzJahre = vSummen.UmsatzJahre

        txtJährlUmsatz.EvrovanText = vSummen.DGV_JahresUmsatz
        ' Builds the label from the year count, e.g. 3 gives "über 3 Jahre" and 1 gives "über 1
        ' Jahr"; 0 or less leaves the box empty.
        If vSummen.UmsatzJahre > 0 Then
            txtUmsatzJahre.Text = "über " & vSummen.UmsatzJahre & IIf(vSummen.UmsatzJahre > 1, " Jahre", " Jahr")
        Else
            txtUmsatzJahre.Text = ""
        End If

        txtMahnstufeDs.EvrovanText = vSummen.DGV_Mahnstufe

        m_AdrStatistikSummen = vSummen

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' A right-click on a data row first moves the binding source to that row, so the row-dependent
    ''' menu items act on the clicked record. Header clicks (row index -1) open no menu here.
    ''' </summary>
    Private Sub grdStatistik_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdStatistik.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                bsStatistik.Position = e.RowIndex
                CreatePopUpMenue(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click anywhere in the grid opens the menu with the row-dependent items disabled.
    ''' </summary>
    Private Sub grdStatistik_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdStatistik.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CreatePopUpMenue(False)
        End If
    End Sub

    Private Sub grdStatistik_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStatistik.SelectionChanged
        If grdStatistik.SelectedRows.Count > 0 Then

            Dim VorgangsNummer As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("VorgangsNr").Value)
            ' A record with no FremdNr counts as a work-site address. The same empty test decides
            ' the light-blue painting in grdStatistik_CellPainting.
            Dim IsArbeitstellenAdresse As Boolean = UtilString.IsStringLeer(UtilString.NZ(grdStatistik.SelectedRows(0).Cells("FremdNr").Value))
            Dim Quelle As Integer = UtilInt.NZ(grdStatistik.SelectedRows(0).Cells("Quelle").Value)


            ' Records without a VorgangsNr leave the preview unchanged.
            If UtilString.IsStringLeer(VorgangsNummer) = False Then
                Dim vSearchResult As AdrConnect.AdrGetVorgangsAdresseResult = AdrConnect.AdrGetVorgangsAdresse(Quelle, VorgangsNummer, IsArbeitstellenAdresse)
                AdresseAnzeigen(vSearchResult.ResultAdresse, vSearchResult.IsArbeitsstellenAdresse)
            End If

        End If

    End Sub


    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If m_MainForm IsNot Nothing Then
                If m_MainForm.AdrBaum IsNot Nothing Then
                    m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last argument of AddItem is the enabled state. Anlegen and Löschen additionally need the
    ''' main form to be in Bearbeiten mode.
    ''' </summary>
    Private Sub CreatePopUpMenue(ByVal ZeileAusgewählt As Boolean)
        Dim vPopUp As New PopUp(Me)

        vPopUp.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click, m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten)
        vPopUp.AddItem("Bearbeiten", AddressOf popUp_Bearbeiten_Click, ZeileAusgewählt)
        vPopUp.AddItem("Löschen", "Minus", AddressOf popUp_Loeschen_Click, ZeileAusgewählt AndAlso m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten)
        vPopUp.AddItemSeperator()
        vPopUp.AddItem("Rechnung aufrufen", "Regie", AddressOf popUp_RechnungAufrufen_Click, ZeileAusgewählt)
        vPopUp.AddItem("Kostenüberwachung", "Kostenueberw", AddressOf popUp_Kostenüberwachung_Click, ZeileAusgewählt)
        vPopUp.AddItem("Debitor aufrufen", "Debitor", AddressOf popUp_DebitorAufrufen_Click, ZeileAusgewählt)
        ' The Docbox search item is only added outside server mode and when the Docbox buttons are
        ' configured to be visible.
        If App.ProgrammModus.ProgrammModulModus <> ProgrammModulModusTyp.Serveranwendung Then
            If DocboxConfigBase.DocboxButtonsSichtbar = True Then
                vPopUp.AddItem("Docbox suchen...", "Docbox", AddressOf popUp_DocboxSuchen_Click)
            End If
        End If
        Dim ItemEnabled As Boolean = False
        ' The document item is enabled only when a row was right-clicked, it has a RechNr, and the
        ' address reports an existing document. The flag passed is true for zero or negative gross
        ' amounts, the same test that selects Gutschrift in popUp_DocboxSuchen_Click.
        If m_Adresse IsNot Nothing AndAlso grdStatistik.SelectedRows.Count > 0 AndAlso ZeileAusgewählt Then
            Dim vRechNr As String
            vRechNr = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("RechNr").Value)
            If Not UtilString.IsStringLeer(vRechNr) Then
                If (m_Adresse.ExistsRechnungsDokument(vRechNr, (UtilDouble.NZ(grdStatistik.SelectedRows(0).Cells("Brutto").Value) <= 0))) Then
                    ItemEnabled = True
                End If
            End If
        End If
        vPopUp.AddItem("Rechnungsdokument", "PDF", AddressOf popUp_RechnungsDokumentAufrufen_Click, ItemEnabled)
        vPopUp.AddItemSeperator()
        vPopUp.AddItem("Statistik drucken", "Drucken", AddressOf popUp_StatistikDrucken_Click)
        vPopUp.Show()
    End Sub

    Private Sub grdStatistik_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdStatistik.CellPainting
        ' Header cells have row index -1 and are left with their default style.
        If e.RowIndex < 0 Then Exit Sub

        ' Rows booked against another address (FremdNr filled) get a light-blue background,
        ' overdue rows red text. The two styles can combine on one row.
        If UtilString.IsStringLeer(grdStatistik("FremdNr", e.RowIndex).Value) = False Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.SelectionBackColor = Color.SkyBlue
        End If

        If UtilBool.NZ(grdStatistik("Überfällig", e.RowIndex).Value) = True Then
            e.CellStyle.ForeColor = Color.Red
            e.CellStyle.SelectionForeColor = Color.Red
        End If
    End Sub

    Private Sub ctlDatum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ctlDatum.KeyDown
        If e.KeyCode = Keys.Enter Then
            ShowAdresse()
        End If
    End Sub

    Private Sub ctlDatum_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlDatum.SelectedValueChanged
        If m_IsFormLoad Then Exit Sub
        ' Choosing the custom range only shows the refresh button, so the user can enter the dates
        ' before reloading. Any other choice hides the button and reloads at once.
        If (ctlDatum.SelectedItem IsNot Nothing AndAlso ctlDatum.SelectedItem.ToString().ToLower() = "eingrenzung") _
        OrElse (ctlDatum.Text IsNot Nothing AndAlso ctlDatum.Text.ToLower() = "eingrenzung") Then
            btnEingrenzStatistikAktualisieren.Visible = True
        Else
            btnEingrenzStatistikAktualisieren.Visible = False
            ShowAdresse()
        End If
    End Sub

    Private Sub btnEingrenzStatistikAktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEingrenzStatistikAktualisieren.Click
        ShowAdresse()
    End Sub

    ''' <summary>
    ''' The heading is set even when the address is Nothing, in which case the other preview fields
    ''' keep their previous values.
    ''' </summary>
    Private Sub AdresseAnzeigen(ByVal AnzeigeAdressse As Adresse, ByVal IsVorschauArbeitstellenAdresse As Boolean)
        If IsVorschauArbeitstellenAdresse Then
            grpAdressVorschau.Text = "Arbeitsstelle"
        Else
            grpAdressVorschau.Text = "Rechnungsadresse"
        End If
        If AnzeigeAdressse IsNot Nothing Then
            txtAdrVorschau_Nummer.Text = UtilString.NZ(AnzeigeAdressse.Nummer)
            ' The open button is enabled only for a positive number that differs from the address
            ' already shown in this form.
            If UtilInt.NZ(txtAdrVorschau_Nummer.Text) > 0 Then
                If m_Adresse IsNot Nothing AndAlso UtilInt.NZ(txtAdrVorschau_Nummer.Text) <> m_Adresse.Nummer Then
                    btnVorschauAdrÖffnen.Enabled = True
                Else
                    btnVorschauAdrÖffnen.Enabled = False
                End If
            Else
                txtAdrVorschau_Nummer.Text = ""
                btnVorschauAdrÖffnen.Enabled = False
            End If
            txtAdrVorschau_Name1.Text = UtilString.NZ(AnzeigeAdressse.Name1)
            txtAdrVorschau_Name2.Text = UtilString.NZ(AnzeigeAdressse.Name2)
            txtAdrVorschau_Straße.Text = UtilString.NZ(AnzeigeAdressse.Strasse)
            txtAdrVorschau_Land.Text = UtilString.NZ(AnzeigeAdressse.Land)
            txtAdrVorschau_PLZ.Text = UtilString.NZ(AnzeigeAdressse.PLZ)
            txtAdrVorschau_Ort.Text = UtilString.NZ(AnzeigeAdressse.Ort)
        End If
    End Sub

    ''' <summary>
    ''' Address window opened from the preview. It is reused while it is still visible, otherwise a
    ''' new one is opened.
    ''' </summary>
    Dim m_CurrentAnzeigeAdressForm As AdrMain

    Private Sub btnVorschauAdrÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschauAdrÖffnen.Click
        Dim eNummer As Integer = UtilInt.NZ(txtAdrVorschau_Nummer.Text)
        If eNummer > 0 Then
            If m_CurrentAnzeigeAdressForm Is Nothing OrElse m_CurrentAnzeigeAdressForm.Visible = False Then
                m_CurrentAnzeigeAdressForm = AdrConnect.AdressenNeuÖffnen(AdrGruppe.Kunde, eNummer)
            Else
                Dim show_adresse As New Adresse(eNummer, AdrGruppe.Kunde)
                m_CurrentAnzeigeAdressForm.ShowAdresse(show_adresse)
            End If
        End If
    End Sub

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain

    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel

    End Sub

#Region " Popup Menue aktionen "

    ''' <summary>
    ''' An ID of -1 asks the edit dialog for a new record (see popUp_Anlegen_Click). The grid is
    ''' reloaded only when the dialog closes with OK.
    ''' </summary>
    Private Sub EditAdrStatistik(ByVal nStatistikID As Integer)
        Dim frmEdit As New AdrStatistikEdit(m_Adresse, nStatistikID)
        If frmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ShowAdresse()
        End If
    End Sub

    Protected Sub popUp_Anlegen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditAdrStatistik(-1)
    End Sub

    Protected Sub popUp_Bearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            Dim StatistID As Integer = UtilInt.NZ(grdStatistik.SelectedRows(0).Cells("StatistID").Value)
            EditAdrStatistik(StatistID)
        End If
    End Sub

    Protected Sub popUp_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            Dim Rechnungsnummer As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("RechNr").Value)
            Dim StatistID As Integer = UtilInt.NZ(grdStatistik.SelectedRows(0).Cells("StatistID").Value)
            ' Deletes only after the custom Yes/No box returns EvrovanYes, then reloads so the
            ' grid and the totals drop the record.
            If EvrovanMsgBox.Show("Statistik Datensatz Rechnung '" & Rechnungsnummer & "' wirklich löschen?", _
                               EvrovanMsgBoxStyle.ButtonYesNoCustum, "Löschen", "Nicht löschen", "Adressen", "Datensatz_löschen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
                AdrConnect.AdressStatistikSatzLöschen(StatistID)
                ShowAdresse()
            End If
        End If
    End Sub

    Protected Sub popUp_StatistikDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The address is read again before printing, and it is handed to the dialog with the
        ' totals kept from the last ShowAdresse call.
        m_Adresse.Nachlesen()
        Dim drucken_dlg = New AdrStatistikDrucken(m_Adresse, m_AdrStatistikSummen)
        drucken_dlg.ShowDialog()
    End Sub

    Protected Sub popUp_RechnungAufrufen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            ' Returns without doing anything when App.CheckIsTest() is true.
            If App.CheckIsTest() Then Return

            Dim nQuelle As Integer = UtilInt.NZ(grdStatistik.SelectedRows(0).Cells("Quelle").Value)
            Dim Auftragsnummer As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("VorgangsNr").Value)

            ' A Quelle value of 2 opens the record as a project in the Access application; any
            ' other value opens it as a Regie order, using the VorgangsNr in both cases.
            If nQuelle = 2 Then
                App.AccessApplication.Run("ShowProjekt", Auftragsnummer)
            Else
                App.AccessApplication.Run("ShowRegieauftrag", Auftragsnummer)
            End If
        End If
    End Sub

    Protected Sub popUp_Kostenüberwachung_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            If App.CheckIsTest() Then Return

            Dim nQuelle As Integer = UtilInt.NZ(grdStatistik.SelectedRows(0).Cells("Quelle").Value)
            Dim Auftragsnummer As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("VorgangsNr").Value)

            ' The same Quelle test as in popUp_RechnungAufrufen_Click chooses the "Projekt" or
            ' "Regie" argument. The raw Quelle value is passed along too.
            If nQuelle = 2 Then
                App.AccessApplication.Run("KrediVerw_OpenNachkalkulation", nQuelle, Auftragsnummer, "Projekt")
            Else
                App.AccessApplication.Run("KrediVerw_OpenNachkalkulation", nQuelle, Auftragsnummer, "Regie")

            End If
        End If
    End Sub

    Protected Sub popUp_DebitorAufrufen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            ' Exits unless at least one of the two modules is registered, and then also requires
            ' the FIBU access right. The record's RechNr is used as the debtor number.
            If Registrierung.ModulFreigeschalten(Registrierung.Modul.DebitorenMitMahnwesen, False) = False AndAlso _
                Registrierung.ModulFreigeschalten(Registrierung.Modul.FIBU, True) = False Then Exit Sub
            If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.FIBU, True) Then
                Dim vDebitorNummer As String
                vDebitorNummer = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("RechNr").Value)

                Dim inAccess As New Quatero.FiBu.Access.InteropStart
                inAccess.ShowDebitor(vDebitorNummer)
            End If
        End If
    End Sub

    Protected Sub popUp_RechnungsDokumentAufrufen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            If m_Adresse IsNot Nothing Then
                Dim newLink As String
                Dim RechNr As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("RechNr").Value)
                Dim Brutto As Double = UtilDouble.NZ(grdStatistik.SelectedRows(0).Cells("Brutto").Value)
                ' A Nothing result means no document was found, and nothing happens. The returned
                ' path is resolved first and then opened with the program registered for it.
                newLink = m_Adresse.GetRechnungsDokument(RechNr, (Brutto <= 0))
                If newLink IsNot Nothing Then
                    Try
                        newLink = Tools.GetPfad_FromDollarDaten(newLink)
                        Process.Start(newLink)
                    Catch ex As Exception
                        MsgBox("Datei: " & UtilString.NZ(newLink) & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Problem beim aufrufen einer Datei")
                        Exit Sub
                    End Try
                End If
            End If
        End If
    End Sub

    Protected Sub popUp_DocboxSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grdStatistik.SelectedRows.Count > 0 Then
            If m_Adresse IsNot Nothing Then
                Dim RechNr As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("RechNr").Value)
                Dim Vorgang As String = UtilString.NZ(grdStatistik.SelectedRows(0).Cells("VorgangsNr").Value)
                Dim nQuelle As Integer = UtilInt.NZ(grdStatistik.SelectedRows(0).Cells("Quelle").Value)
                Dim Brutto As Double = UtilDouble.NZ(grdStatistik.SelectedRows(0).Cells("Brutto").Value)
                Dim DocTyp As StrukturBase.DebitorDokumentenTyp
                ' Zero or negative gross amounts are searched as Gutschrift, positive ones as
                ' Rechnung.
                If Brutto <= 0 Then
                    DocTyp = StrukturBase.DebitorDokumentenTyp.Gutschrift
                Else
                    DocTyp = StrukturBase.DebitorDokumentenTyp.Rechnung
                End If
                Dim AuftragsNr As String
                Dim ProjektNr As String
                ' For Quelle 1 the VorgangsNr is passed as the project number, for every other
                ' value as the order number. The other number is passed empty.
                If nQuelle = 1 Then 'Regie
                    AuftragsNr = ""
                    ProjektNr = Vorgang
                Else
                    AuftragsNr = Vorgang
                    ProjektNr = ""
                End If
                ' The search is tied to the current address number.
                DocboxAufrufProvider.ShowSuche(0, DocTyp, RechNr, AuftragsNr, ProjektNr, "", m_Adresse.Nummer, 0)
            End If
        End If
    End Sub
#End Region

End Class
