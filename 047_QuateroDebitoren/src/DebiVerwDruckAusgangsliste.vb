' Builds a filter-and-print dialog for the list type passed to the constructor, with a filter tab
' that hosts a DebiVerwEingrenzung subform and a detail tab with a grid of matching invoices.
' LoadFormular fills the combos and picks the form number (DrkAuswahlListe) for the chosen list;
' LadeVorlagen then sets up template selection for it. Switching to the detail tab runs ShowData,
' which merges the subform filter with the combo values, queries the rows and binds them through
' bs. Print, preview and spreadsheet export all first call AuswahlSpeichern, which writes the
' grid's Auswahl checkboxes back through SqlRe. Drucken then sends the marked rows to either
' DebiDruckProvider or AccessApplication.Run.
Imports Quatero.Debitoren.Allgemein

Public Class DebiVerwDruckAusgangsliste


#Region "Drucknummern der Auswahllisten"
    ''' <summary>
    ''' Form numbers for each list type; LoadFormular copies one into DrkAuswahlListe, which feeds
    ''' the template control, the registry key suffix and the Run calls.
    ''' </summary>
    Const DrkRechAusgangsliste As Integer = 6011
    Const DrkRechSicherheitenliste As Integer = 6015
    Const DrkRechÜberweisungsträger As Integer = 6000
    Const DrkRechMahnvorschlagsliste As Integer = 6010
    Const DrkRechDetailbuchungsliste As Integer = 6012
    Const DrkRechStatistik As Integer = 6014
    Const DrkRechFälligkeitsliste As Integer = 6016
#End Region
    ''' <summary>
    ''' Set only in LoadFormular; for example the Fälligkeitsliste gives 6016, so its template
    ''' number is stored under the registry key "ListendruckenVorlage6016".
    ''' </summary>
    Private DrkAuswahlListe As Integer
    ''' <summary>
    ''' Holds the last result of ShowData; its DataTable is bound to bs, and AuswahlSpeichern saves
    ''' it back, so ShowData must have run before any print or export.
    ''' </summary>
    Private SqlRe As Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Set after the template assistant runs, so the next focus on cmbVorlage reloads the template
    ''' list once.
    ''' </summary>
    Private InitVorlagen As Boolean = False

    ''' <summary>
    ''' The list type in use; most branches in loading, filtering and printing test it.
    ''' </summary>
    Private m_Liste As DebiVerwDruckListe

    ''' <summary>
    ''' True while SetAnsicht is loading, so the SelectedValueChanged handlers don't write registry
    ''' values while the combos are being data-bound. It starts out True, so this also covers
    ''' binding done by InitializeComponent.
    ''' </summary>
    Private Init As Boolean = True

#Region "Properties"
    ''' <summary>
    ''' The form opened to show the selected grid row; it is reused while visible and replaced when
    ''' closed or hidden.
    ''' </summary>
    Private _CurrentAnzeigeDebiForm As DebiVerw
#End Region

    ''' <summary>
    ''' The controls must exist before SetAnsicht, so InitializeComponent has to come first.
    ''' </summary>
    Sub New(ByVal Liste As DebiVerwDruckListe)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        '------------------------------------------------------------------------------------------------
        InitializeComponent()
        '------------------------------------------------------------------------------------------------


        SetAnsicht(Liste)
    End Sub

    ''' <summary>
    ''' Public, so the same instance can be switched to another list type; Init is cleared only
    ''' after LoadFormular has finished binding.
    ''' </summary>
    Sub SetAnsicht(ByVal Liste As DebiVerwDruckListe)
        Init = True

        m_Liste = Liste

        LoadFormular()

        Init = False


    End Sub


#Region "Daten laden"
    ''' <summary>
    ''' Resets every list-specific control to its default before the Select Case enables the ones
    ''' the current list needs, so calling it again for another list type leaves no controls from
    ''' the previous type showing.
    ''' </summary>
    Sub LoadFormular()

        grpÜberw.Visible = False
        lblSicherheiten.Visible = False
        cmbSicherheiten.Visible = False
        lblMwSt.Visible = False
        cmbMwst.Visible = False
        cmbRechtyp.Enabled = True
        cmbSortiertNach.Enabled = True
        cmbSortierrichtung.Enabled = True

        ' Moving off the detail tab means that returning to it raises SelectedIndexChanged, which
        ' reloads the grid with the new settings.
        If tabCtl.SelectedTab.Equals(TabDetailAuswahl) Then
            tabCtl.SelectedTab = TabEingrenzung
        End If

        ' The filter subform is created only once and survives later SetAnsicht calls, so its
        ' filter entries are kept.
        If FormHolderEingrenzung.SubForm Is Nothing Then
            Dim eingFrm As New DebiVerwEingrenzung(True, True)
            eingFrm.EvrovanFormAutoBackColorEnabled = False
            eingFrm.SetBackColor(TabEingrenzung.BackColor, Color.White)
            FormHolderEingrenzung.SubForm = eingFrm
        End If
        ' The string lists value and display text in turn, so "0;alle" gives value 0 shown as
        ' "alle"; the code later reads the value (5 means "fällige").
        cmbRechtyp.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;alle;1;offene;2;bezahlte;3;überzahlte;5;fällige")
        cmbRechtyp.DisplayMember = "Display"
        cmbRechtyp.ValueMember = "Value"
        cmbRechtyp.SelectedValue = 0

        cmbSortiertNach.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("1;RechDatum;2;RechNr;3;VorgNr;4;KdNr;9;KdName;10;KdSuchName;5;Konto;6;GegenKonto;7;Kostenstelle;8;Mahnstufe")
        cmbSortiertNach.DisplayMember = "Display"
        cmbSortiertNach.ValueMember = "Value"
        cmbSortiertNach.SelectedValue = 1

        cmbSortierrichtung.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("ASC;aufsteigend;DESC;absteigend")
        cmbSortierrichtung.DisplayMember = "Display"
        cmbSortierrichtung.ValueMember = "Value"
        cmbSortierrichtung.SelectedValue = "ASC"

        cmbMahnstufe.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("%;alle;0;Mahnstufe 0;1;Mahnstufe 1;2;Mahnstufe 2;3;Mahnstufe 3")
        cmbMahnstufe.DisplayMember = "Display"
        cmbMahnstufe.ValueMember = "Value"
        cmbMahnstufe.SelectedValue = "%"

        ' The leading empty row from UNION ALL lets the user pick no clerk; ShowData turns that
        ' empty value into the wildcard "%".
        cmbSachbearbeiter.DataSource = DebiConnect.SqlConnector.GetData("SELECT '' As Sachbearbeiter " & _
                                                                        "UNION ALL SELECT DISTINCT Sachbearbeiter " & _
                                                                        "FROM DebiVerw_Rechnungen WHERE Sachbearbeiter<>'' " & _
                                                                        "ORDER BY Sachbearbeiter")
        cmbSachbearbeiter.DisplayMember = "Sachbearbeiter"
        cmbSachbearbeiter.ValueMember = "Sachbearbeiter"

        ' Grid layout is stored under this key; the detail booking list switches to its own key
        ' below, so its column layout is kept apart.
        grdAuswahl.EvrovanDGVRegistryKey = "DebiVerwDruckAusgangsliste_grdAuswahl"
        Select Case m_Liste
            Case DebiVerwDruckListe.Rechnungsausgangsliste
                DrkAuswahlListe = DrkRechAusgangsliste
                lblMwSt.Visible = True
                cmbMwst.Visible = True
                cmbMwst.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;alle;1;mit MwSt;2;ohne MwSt")
                cmbMwst.DisplayMember = "Display"
                cmbMwst.ValueMember = "Value"
            ' Sorting is fixed to 2 (RechNr) and locked; ShowData forces the same value into the
            ' filter.
            Case DebiVerwDruckListe.Detailbuchungsliste
                DrkAuswahlListe = DrkRechDetailbuchungsliste
                lblMwSt.Visible = True
                cmbMwst.Visible = True
                cmbMwst.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;alle;1;mit MwSt;2;ohne MwSt")
                cmbMwst.DisplayMember = "Display"
                cmbMwst.ValueMember = "Value"

                cmbSortiertNach.SelectedValue = 2
                cmbSortiertNach.Enabled = False
                cmbSortierrichtung.Enabled = False
                grdAuswahl.EvrovanDGVRegistryKey = "DebiVerwDruckDetailbuchungsliste_grdAuswahl"

            ' This list and the Fälligkeitsliste lock the invoice type to 5, the "fällige" entry.
            Case DebiVerwDruckListe.Mahnvorschlagsliste
                DrkAuswahlListe = DrkRechMahnvorschlagsliste

                cmbRechtyp.SelectedValue = 5
                cmbRechtyp.Enabled = False

            Case DebiVerwDruckListe.Fälligkeitsliste
                DrkAuswahlListe = DrkRechFälligkeitsliste
                lblMwSt.Visible = True
                cmbMwst.Visible = True
                cmbMwst.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;alle;1;mit MwSt;2;ohne MwSt")
                cmbMwst.DisplayMember = "Display"
                cmbMwst.ValueMember = "Value"

                cmbRechtyp.SelectedValue = 5
                cmbRechtyp.Enabled = False

            Case DebiVerwDruckListe.Sicherheitenliste
                DrkAuswahlListe = DrkRechSicherheitenliste
                lblSicherheiten.Visible = True
                cmbSicherheiten.Visible = True
                cmbSicherheiten.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("1;alle Sicherheiten;2;Bürgschaften;3;Gewährleistungen")
                cmbSicherheiten.DisplayMember = "Display"
                cmbSicherheiten.ValueMember = "Value"
                cmbSicherheiten.SelectedValue = 1

            Case DebiVerwDruckListe.Statistik
                DrkAuswahlListe = DrkRechStatistik
            ' Only the transfer-form type shows the transfer group; the bank list leaves out
            ' accounts flagged IstKassenkonto.
            Case DebiVerwDruckListe.Überweisungsträger
                DrkAuswahlListe = DrkRechÜberweisungsträger
                grpÜberw.Visible = True

                cmbÜberwBetrag.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;OPBetrag;1;ohne Mahnkosten;2;kein Betrag")
                cmbÜberwBetrag.DisplayMember = "Display"
                cmbÜberwBetrag.ValueMember = "Value"
                cmbÜberwBetrag.SelectedValue = 0

                cmbÜberwBank.DataSource = DebiConnect.SqlConnector.GetData("SELECT DISTINCT Auftrag_Kreditoren_KtoStammdaten.Kontoname, Auftrag_Kreditoren_KtoStammdaten.ID FROM Auftrag_Kreditoren_KtoStammdaten WHERE IstKassenkonto=0")
                cmbÜberwBank.DisplayMember = "Kontoname"
                cmbÜberwBank.ValueMember = "ID"
                ' Restores the last chosen bank; Init is still True here, so
                ' cmbÜberwBank_SelectedValueChanged does not write it straight back.
                cmbÜberwBank.SelectedValue = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.Debitoren, "ListenDrucken_ÜberwAuswahl")
        End Select

        ' Runs last, because the template setup reads DrkAuswahlListe, which the Select Case above
        ' has just set.
        LadeVorlagen()

    End Sub
#End Region


#Region "Auswahl Control events"
    ''' <summary>
    ''' Grid data loads only when the detail tab is shown, so filter changes made on the other tab
    ''' apply on the next switch.
    ''' </summary>
    Private Sub tabCtl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCtl.SelectedIndexChanged
        If tabCtl.SelectedTab.Equals(TabDetailAuswahl) Then
            ShowData(True)
        End If
    End Sub

    ''' <summary>
    ''' A row index below zero is the header row, so right-clicks there open no menu.
    ''' </summary>
    Private Sub grdAuswahl_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        If (e.Button = MouseButtons.Right) Then
            If Not e.RowIndex < 0 Then
                grdAuswahl.SelectRow(e.RowIndex)
                ShowPopUp()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The display form follows the grid selection only while it is visible; a closed form is
    ''' reopened only through the popup menu.
    ''' </summary>
    Private Sub grdAuswahl_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswahl.SelectionChanged
        If Not _CurrentAnzeigeDebiForm Is Nothing Then
            If _CurrentAnzeigeDebiForm.Visible Then
                SelektiertenDebitorAnzeigen()
            End If
        End If
    End Sub


    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    ''' <summary>
    ''' Exports the current rows as a spreadsheet. AuswahlSpeichern runs first so that the rows are
    ''' re-queried for the current filter when the filter tab is active.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Me.Cursor = Cursors.WaitCursor
        AuswahlSpeichern()
        Dim xlCon As New Basis.ExcelCon
        Dim feldColl As New Basis.ExcelConFeldFormatCollection
        ' When CheckExcel fails nothing is exported; only the cursor is reset.
        If xlCon.CheckExcel Then
            'FeldFormat anlegen
            Dim xlFF As Basis.ExcelConFeldFormat
            ' Column formats are looked up by column name; names that are not in the exported
            ' table are simply not used.
            xlFF = New Basis.ExcelConFeldFormat("RechDatum", "dd.MM.yyyy", Basis.Datentypen.UtilDatentyp.TypDate)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Mahndatum", "dd.MM.yyyy", Basis.Datentypen.UtilDatentyp.TypDate)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("ZahlDatum", "dd.MM.yyyy", Basis.Datentypen.UtilDatentyp.TypDate)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("FälligAm", "dd.MM.yyyy", Basis.Datentypen.UtilDatentyp.TypDate)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Kostenstelle", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("KST_Buchung", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("KdNr", "#0", Basis.Datentypen.UtilDatentyp.TypInteger)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("KdName", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("RechNr", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("VorgNr", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("GegenKonto", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Konto", "", Basis.Datentypen.UtilDatentyp.TypString)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("RechBetrag", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("RechBetragNetto", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("UST", "#0", Basis.Datentypen.UtilDatentyp.TypByte)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("USTBetrag", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Mahngebühr", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("ZahlungBisher", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Skonto", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Minderung", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Sicherheit/Gew", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Gutschrift", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Bürgschaft", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Fremdleistung", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Lohn", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Material", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Sonderwartung", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Wartung", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("OPBetrag", "#,##0.00", Basis.Datentypen.UtilDatentyp.TypDouble)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Mahnstufe", "#0", Basis.Datentypen.UtilDatentyp.TypInteger)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Zahlungsziel", "#0", Basis.Datentypen.UtilDatentyp.TypInteger)
            feldColl.Add(xlFF)
            xlFF = New Basis.ExcelConFeldFormat("Skontoziel", "#0", Basis.Datentypen.UtilDatentyp.TypInteger)
            feldColl.Add(xlFF)
            xlCon.FeldFormatColl = feldColl
            'Spalten ausblenden 
            xlCon.InvisibleColsColl = grdAuswahl.GetInVisibleColumnNames(Quatero.Controls.EvrovanDataGridViewGetColumnNamesResult.Name)
            xlCon.NewWorkbook(Nothing)
            ' Exports the DataTable behind bs, i.e. all queried rows, not only the marked ones.
            xlCon.Export(CType(bs.DataSource, DataTable), True)
            xlCon.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For transfer forms this opens the default-values editor and reloads templates at once; for
    ''' other lists it opens the print wizard for the form number and the selected template, and the
    ''' reload waits for the next focus on cmbVorlage.
    ''' </summary>
    Private Sub btnAssistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssistent.Click
        If m_Liste = DebiVerwDruckListe.Überweisungsträger Then
            Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Debitoren, "Überweisung/Bankdatei", True)
            Me.LadeVorlagen()
            InitVorlagen = True
        Else
            ' The wizard is run through AccessApplication.Run, which the test mode does not allow,
            ' so a message is shown instead.
            If Basis.App.IsTest Then
                MsgBox("DebiVerwDruckausgangsliste.btnAssistent_Click:MDE Aufruf im Testmodus nicht möglich!")
            Else
                Dim strFirma As String = Basis.Registry.RegistryStr.RegistryFirma

                Basis.App.AccessApplication.Run("OpenDruckenWizzard", DrkAuswahlListe, cmbVorlage.SelectedValue)
                InitVorlagen = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads templates only once after the assistant ran, then clears the flag so later focus
    ''' changes cost nothing.
    ''' </summary>
    Private Sub cmbVorlage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorlage.GotFocus
        If InitVorlagen Then
            LadeVorlagen()
            InitVorlagen = False
        End If
    End Sub
#End Region

#Region "Subs"
    ''' <summary>
    ''' With GridViewLaden False only bs gets new data; the column setup, formats and footers are
    ''' applied only when it is True.
    ''' </summary>
    Private Sub ShowData(ByVal GridViewLaden As Boolean)
        Try
            tabCtl.Cursor = Cursors.WaitCursor
            ' The subform's filter is taken as the base, and the combo values on this form
            ' override its sort, invoice type and dunning level.
            Dim eingF As DebiVerwEingrenzung = CType(FormHolderEingrenzung.SubForm, DebiVerwEingrenzung)
            Dim filter As DebiFilter = eingF.GetFilter()

            filter.RechnungsArt = cmbRechtyp.SelectedValue
            filter.Sortierung = cmbSortiertNach.SelectedValue
            filter.Mahnstufe = cmbMahnstufe.SelectedValue

            ' When nothing is selected, the clerk stays as GetFilter returned it; an empty
            ' selection means all clerks through "%".
            If Not cmbSachbearbeiter.SelectedValue Is Nothing Then
                If cmbSachbearbeiter.SelectedValue = "" Then
                    filter.Sachbearbeiter = "%"
                Else
                    filter.Sachbearbeiter = cmbSachbearbeiter.SelectedValue
                End If
            End If

            'Mit/Ohne MwSt
            If m_Liste = DebiVerwDruckListe.Rechnungsausgangsliste Or m_Liste = DebiVerwDruckListe.Fälligkeitsliste Then
                filter.MwStOption = cmbMwst.SelectedValue
            ElseIf m_Liste = DebiVerwDruckListe.Detailbuchungsliste Then
                ' Matches the locked sort combo set in LoadFormular; the filter is also told to
                ' return detail bookings.
                filter.Detailbuchungen = True
                filter.Sortierung = 2
                filter.MwStOption = cmbMwst.SelectedValue
            ElseIf m_Liste = DebiVerwDruckListe.Sicherheitenliste Then
                filter.Sicherheit = cmbSicherheiten.SelectedValue
            End If

            ' The query result replaces bs.DataSource every time; SqlRe keeps it so that
            ' AuswahlSpeichern can save the checkbox edits.
            SqlRe = DebiConnect.GetDebitoren_AllRechnungenGefiltert(filter)
            bs.DataSource = SqlRe.DataTable
            ' The navigator is bound only here, so a call with False keeps the earlier binding.
            If GridViewLaden Then

                bNavAuswahl.BindingSource = bs

                ' Clearing the DataSource first makes the grid rebind and rebuild its columns even
                ' when bs is already its source.
                grdAuswahl.DataSource = Nothing
                grdAuswahl.DataSource = bs

                ' The ID column stays in the data for saving but is hidden from the user.
                grdAuswahl.Columns("ID").Visible = False
                grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"ID"}
                grdAuswahl.Columns("Mahnstufe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                grdAuswahl.Columns("UST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdAuswahl.Columns("Zahlungsziel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                grdAuswahl.Columns("Skontoziel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                'sonstige Format
                grdAuswahl.SetColumnFormat("RechDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("ZahlDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("RechBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("RechBetragNetto", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("USTBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Mahngebühr", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("MahnDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("ZahlungBisher", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Skonto", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Minderung", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Sicherheit/Gew", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Gutschrift", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Bürgschaft", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Fremdleistung", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Lohn", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Material", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Sonderwartung", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Wartung", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("OPBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("FälligAm", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("Auswahl", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)


                ' Every column becomes read-only apart from Auswahl, so the checkbox is the only
                ' thing the user can change, and it is what Drucken later counts.
                grdAuswahl.SetColumnsReadOnly()
                grdAuswahl.Columns("Auswahl").ReadOnly = False
                ' Footer formats are set per amount column before Refresh, so the footer totals
                ' show as amounts.
                grdAuswahlFooter.SetFooterColumnBetragFormat("RechBetrag")
                grdAuswahlFooter.SetFooterColumnBetragFormat("RechBetragNetto")
                grdAuswahlFooter.SetFooterColumnBetragFormat("USTBetrag")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Mahngebühr")
                grdAuswahlFooter.SetFooterColumnBetragFormat("ZahlungBisher")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Skonto")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Minderung")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Sicherheit/Gew")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Gutschrift")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Bürgschaft")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Fremdleistung")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Lohn")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Material")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Sonderwartung")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Wartung")
                grdAuswahlFooter.SetFooterColumnBetragFormat("OPBetrag")
                grdAuswahlFooter.Refresh()
            End If

            tabCtl.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on both paths because an error leaves the Try before the normal
            ' reset.
            tabCtl.Cursor = Cursors.Default
            Basis.Forms.EvrovanErrorBox.Show("DebiVerwDruckAusgangsliste", "ShowData", ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the checkbox marks before printing or export; on the filter tab the data is
    ''' re-queried first so that the current filter applies.
    ''' </summary>
    Private Sub AuswahlSpeichern()
        ' On the detail tab the grid already holds ShowData(True) results, so no re-query is
        ' needed.
        If tabCtl.SelectedTab.Equals(TabEingrenzung) Then
            ShowData(False)
        End If
        ' Ending the edit on both grid and bs pushes a checkbox that is still being edited into
        ' the DataTable; without this the last click would be lost.
        grdAuswahl.EndEdit()
        bs.EndEdit()
        ' The table is handed back to SqlRe before SaveChanges so the save uses the rows that bs
        ' now holds.
        SqlRe.DataTable = CType(bs.DataSource, DataTable)
        SqlRe.SaveChanges()
    End Sub

    ''' <summary>
    ''' Saves the marks, counts the marked rows for this computer, then dispatches by list type;
    ''' most branches leave through Exit Sub inside the Try, where Finally resets the cursor.
    ''' </summary>
    Private Sub Drucken(ByVal Vorschau As Boolean)
        Me.Cursor = Cursors.WaitCursor
        AuswahlSpeichern()
        ' This count runs after AuswahlSpeichern has saved, so it sees the marks just set in the
        ' grid; rows are matched by this computer's SQL id and Auswahl=1.
        Dim Anzahl As Integer = Basis.Datentypen.UtilInt.NZ(DebiConnect.SqlConnector.GetOneValue("SELECT count(*) FROM DebiVerw_TempAuswahl WHERE RechnerId='" & DebiConnect.SqlConnector.GetSqlComputerId & "' AND Auswahl=1"))
        ' This check is outside the Try, so the cursor has to be reset here by hand.
        If Anzahl <= 0 Then
            MsgBox("Kein Datensatz in der Auswahl!", MsgBoxStyle.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Titel and Eingrenzung start empty; only some branches fill them before passing them on.
        Try
            Dim Titel As String = ""
            Dim Eingrenzung As String = ""
            ' The SQL type matches the chosen sort column; for example sorting by KdNr (4) passes
            ' "INTEGER".
            Dim GruppierungTyp As String = GetDatenbankTypZuGruppierung(cmbSortiertNach.SelectedValue)

            Dim eingrenzFrm As DebiVerwEingrenzung = TryCast(FormHolderEingrenzung.SubForm, DebiVerwEingrenzung)
            Dim DrkProvider As New DebiDruckProvider

            ' Each provider branch builds the restriction text as "Sortierung nach: <sort>
            ' Eingrenzung: <filter text>" and passes the template number from ctlVorlageDrkeNet,
            ' with "ASC" when no sort direction is selected.
            If m_Liste = DebiVerwDruckListe.Rechnungsausgangsliste Then
                ' A declined confirmation leaves through Exit Sub; Finally still resets the
                ' cursor.
                If SicherheitsBestätigung(Anzahl, Vorschau) = False Then Exit Sub
                Eingrenzung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & eingrenzFrm.GetEingrenzText
                DrkProvider.Drucken_Rechnungsausgangsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                Exit Sub
            ElseIf m_Liste = DebiVerwDruckListe.Fälligkeitsliste Then
                If SicherheitsBestätigung(Anzahl, Vorschau) = False Then Exit Sub
                Eingrenzung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & eingrenzFrm.GetEingrenzText
                DrkProvider.Drucken_Fälligkeitsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                Exit Sub
            ElseIf m_Liste = DebiVerwDruckListe.Detailbuchungsliste Then
                If SicherheitsBestätigung(Anzahl, Vorschau) = False Then Exit Sub
                Eingrenzung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & eingrenzFrm.GetEingrenzText
                DrkProvider.Drucken_Detailbuchungsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                Exit Sub
            ElseIf m_Liste = DebiVerwDruckListe.Sicherheitenliste Then
                If SicherheitsBestätigung(Anzahl, Vorschau) = False Then Exit Sub
                Titel = cmbSicherheiten.Text
                Eingrenzung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & eingrenzFrm.GetEingrenzText
                DrkProvider.Drucken_Sicherheitenliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                Exit Sub
            ElseIf m_Liste = DebiVerwDruckListe.Mahnvorschlagsliste Then
                If SicherheitsBestätigung(Anzahl, Vorschau) = False Then Exit Sub
                Titel = cmbMahnstufe.Text
                Eingrenzung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & eingrenzFrm.GetEingrenzText
                DrkProvider.Drucken_Mahnvorschlagsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                Exit Sub
            ElseIf m_Liste = DebiVerwDruckListe.Statistik Then
                ' The statistics print skips the confirmation and leaves the sort part out of its
                ' restriction text; the title is the invoice type text.
                Titel = cmbRechtyp.Text
                Eingrenzung = "Eingrenzung: " & eingrenzFrm.GetEingrenzText
                DrkProvider.Drucken_Statistik(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                Exit Sub
            End If

            ' When ÜberweisungenDruckengine on the transfer print provider is off, transfer forms
            ' fall through to the AccessApplication.Run path below.
            If m_Liste = DebiVerwDruckListe.Überweisungsträger Then
                If FiBu.ÜberweisungDruckProvider.ÜberweisungenDruckengine Then
                    DrkProvider.Drucken_Überweisung(Vorschau, Basis.Datentypen.UtilInt.NZ(cmbÜberwBank.SelectedValue), Basis.Datentypen.UtilInt.NZ(cmbÜberwBetrag.SelectedValue), ctlVorlageDrkeNet.evrovanVorlageNr)
                    Exit Sub
                End If
            End If

            ' Only transfer forms without that print path, or list types not handled above, get
            ' this far; in test mode they print nothing.
            If Basis.App.IsTest = True Then
                MsgBox("DebiVerwDruckAusgangsliste.Drucken:MDE Aufruf im Testmodus nicht möglich!")
            Else

                If m_Liste = DebiVerwDruckListe.Überweisungsträger Then
                    If SicherheitsBestätigung(Anzahl, Vorschau) = False Then Exit Sub
                    ' The template value is passed twice, each time with 1 as default, and the
                    ' amount option defaults to 0 (OPBetrag).
                    Basis.App.AccessApplication.Run("DebiVerw_DruckeÜberweisung", DebiConnect.SqlConnector.GetSqlComputerId, Vorschau, Basis.Datentypen.UtilInt.NZ(cmbVorlage.SelectedValue, 1), Basis.Datentypen.UtilInt.NZ(cmbÜberwBank.SelectedValue), Basis.Datentypen.UtilInt.NZ(cmbÜberwBetrag.SelectedValue, 0), Basis.Datentypen.UtilInt.NZ(cmbVorlage.SelectedValue, 1))
                Else
                    ' For any list type not handled above, Titel and Eingrenzung are still empty
                    ' here.
                    Basis.App.AccessApplication.Run("DebiVerw_ListeDrucken", DebiConnect.SqlConnector.GetSqlComputerId, Vorschau, DrkAuswahlListe, _
                        Basis.Datentypen.UtilString.NZ(cmbVorlage.SelectedValue, 1), Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GruppierungTyp, Titel, Eingrenzung)
                End If

            End If
        Catch ex As Exception
            ' An error shows a message and falls through to the code after the Try.
            MsgBox("#DebiVerwDruckAusgangsliste.Drucken#" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on every exit from the Try, including each Exit Sub, so the wait cursor never
            ' stays after a normal return.
            Me.Cursor = Cursors.Default

        End Try
        ' This is reached only when no branch above returned early, i.e. after the Run paths, test
        ' mode or an error; the main form is then created or fetched and activated.
        If m_Liste <> DebiVerwDruckListe.Überweisungsträger OrElse Basis.Vorgaben.VorgabeBool.GetVorgabewert("ÜberweisungenDruckengine", False) Then
            Dim frmdebivErw As DebiVerw = DebiVerw.Create
            frmdebivErw.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Returns True without asking up to 100 rows; at 101 or more the user must confirm, and only
    ''' the yes result continues. The yes button is labeled "Vorschau" or "Drucken".
    ''' </summary>
    Private Function SicherheitsBestätigung(ByVal AnzahlSätze As Integer, ByVal Vorschau As Boolean) As Boolean
        Dim Funk As String = CType(IIf(Vorschau, "Vorschau", "Drucken"), String)
        ' The limit is strict: exactly 100 rows print without a prompt.
        If AnzahlSätze > 100 Then
            If Basis.Forms.EvrovanMsgBox.Show("Sie beabsichtigen " & AnzahlSätze & " Datensätze zu Drucken." & vbCrLf & "Dies kann einige Zeit in anspruch nehmen!", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation, Funk, "Abbrechen", "DebiVerwDruck", "VieleSätze", "Hinweis") <> Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps the sort ids of cmbSortiertNach to an SQL type string, which the print paths pass on as
    ''' the grouping type.
    ''' </summary>
    Private Function GetDatenbankTypZuGruppierung(ByVal id As Integer) As String
        Select Case id
            Case 1 'RechDatum
                Return "DATETIME"
            Case 2 'RechNr
                Return "NVARCHAR(10)"
            Case 3 'VorgNr
                Return "NVARCHAR(10)"
            Case 4 'KdNr
                Return "INTEGER"
            Case 5 'Konto
                Return "NVARCHAR(10)"
            Case 6 'Gegenkonto
                Return "NVARCHAR(10)"
            Case 7 'Kostenstelle
                Return "NVARCHAR(50)"
            Case 8 'Mahnstufe
                Return "INTEGER"
            ' Ids 9 (KdName) and 10 (KdSuchName) and any unknown id end up here.
            Case Else ' KdName und weitere Text
                Return "NVARCHAR(50)"
        End Select
    End Function

    ''' <summary>
    ''' Picks one of two template modes: for transfer forms with the ÜberweisungenDruckengine
    ''' default off, a plain combo of stored transfer layouts; otherwise the template control, keyed
    ''' by DrkAuswahlListe.
    ''' </summary>
    Private Sub LadeVorlagen()
        ctlVorlageDrkeNet.evrovanDatenpfad = Basis.App.ProgPfad.DatenPfad
        ctlVorlageDrkeNet.evrovanLokalerPfad = Basis.App.ProgPfad.LokalerPfad

        ' This tests the default value ÜberweisungenDruckengine, while Drucken tests the provider
        ' property of the same name; the two decide the template mode and the print path
        ' separately.
        If m_Liste = DebiVerwDruckListe.Überweisungsträger AndAlso Basis.Vorgaben.VorgabeBool.GetVorgabewert("ÜberweisungenDruckengine", False) = False Then
            Me.FelderEinAusBlenden("DrkeAltFelder", True)
            ctlVorlageDrkeNet.Visible = False
            cmbVorlage.Enabled = True
            cmbVorlage.DataSource = DebiConnect.SqlConnector.GetData("SELECT DISTINCT ÜberweisungsAusdrucke.Beschreibung, ÜberweisungsAusdrucke.FormID " & _
                                                                       "FROM ÜberweisungsAusdrucke")
            cmbVorlage.DisplayMember = "Beschreibung"
            cmbVorlage.ValueMember = "FormID"
            ' Restores the last transfer layout from the registry; cmbVorlage_SelectedValueChanged
            ' writes it back under the same key.
            cmbVorlage.SelectedValue = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.Debitoren, "ListendruckenÜberwVorlage")
        Else
            Me.FelderEinAusBlenden("DrkeAltFelder", False)
            ctlVorlageDrkeNet.Visible = True
            ' The form number tells the template control which list's templates to offer.
            ctlVorlageDrkeNet.evrovanFormNummer = DrkAuswahlListe
            If m_Liste = DebiVerwDruckListe.Überweisungsträger Then
                ctlVorlageDrkeNet.evrovanVorlageNr = Basis.Vorgaben.VorgabeInt.GetVorgabewert("ueberwVorlageNummer", 1)
            Else
                ' Each list type keeps its own template number, with 1 as default;
                ' ctlVorlageDrkeNet_Leave writes the same key.
                ctlVorlageDrkeNet.evrovanVorlageNr = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.Debitoren, "ListendruckenVorlage" & DrkAuswahlListe, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the right-click menu; the display entry is added only when a row is selected, and its
    ''' text uses the RechNr cell of the first selected row.
    ''' </summary>
    Private Sub ShowPopUp()
        Dim popup As New Basis.Forms.PopUp(grdAuswahl)
        popUp.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
        popUp.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)
        ' CellMouseDown selects the clicked row before this runs, so normally one row is selected
        ' here.
        If grdAuswahl.SelectedRows.Count > 0 Then
            popUp.AddItemSeperator()
            popUp.AddItem("Debitor " & grdAuswahl.SelectedRows(0).Cells("RechNr").Value & " anzeigen", "Debitor", AddressOf popUp_RechnungAnzeigen_Click)
        End If
        popUp.Show()
    End Sub

    ''' <summary>
    ''' Skipped while Init is True, so only user changes are stored; an empty selection is stored
    ''' through NZ.
    ''' </summary>
    Private Sub cmbÜberwBank_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbÜberwBank.SelectedValueChanged
        If Not Init Then
            Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.Debitoren, "ListenDrucken_ÜberwAuswahl", Basis.Datentypen.UtilInt.NZ(cmbÜberwBank.SelectedValue))
        End If
    End Sub

    ''' <summary>
    ''' Stores the template choice under the transfer key or the per-list key, using the same
    ''' condition LadeVorlagen uses to pick the mode.
    ''' </summary>
    Private Sub cmbVorlage_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorlage.SelectedValueChanged
        If Not Init Then
            ' In this mode cmbVorlage is the visible template choice; otherwise the template
            ' control holds the choice.
            If m_Liste = DebiVerwDruckListe.Überweisungsträger AndAlso Basis.Vorgaben.VorgabeBool.GetVorgabewert("ÜberweisungenDruckengine", False) = False Then
                Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.Debitoren, "ListendruckenÜberwVorlage", Basis.Datentypen.UtilInt.NZ(cmbVorlage.SelectedValue, 1))
            Else
                Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.Debitoren, "ListendruckenVorlage" & DrkAuswahlListe, Basis.Datentypen.UtilInt.NZ(cmbVorlage.SelectedValue, 1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves whenever the template control loses focus, even during loading; LadeVorlagen reads
    ''' this key back for every list except transfer forms.
    ''' </summary>
    Private Sub ctlVorlageDrkeNet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlVorlageDrkeNet.Leave
        Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.Debitoren, "ListendruckenVorlage" & DrkAuswahlListe, Basis.Datentypen.UtilInt.NZ(ctlVorlageDrkeNet.evrovanVorlageNr, 1))
    End Sub

    ''' <summary>
    ''' The RechNr cell of the first selected row is passed on to open or update the display form.
    ''' </summary>
    Private Sub SelektiertenDebitorAnzeigen()
        If grdAuswahl.SelectedRows.Count > 0 Then
            Dim strDebitorNr As String = Basis.Datentypen.UtilString.NZ(grdAuswahl.SelectedRows(0).Cells("RechNr").Value)
            ' A new form is opened only when none exists or the last one is hidden; otherwise the
            ' open one is switched to the new number.
            If (_CurrentAnzeigeDebiForm Is Nothing) OrElse (_CurrentAnzeigeDebiForm.Visible = False) Then
                _CurrentAnzeigeDebiForm = DebiConnect.DebitorenNeuÖffnen(strDebitorNr)
            Else
                _CurrentAnzeigeDebiForm.ShowDebitor(strDebitorNr)
            End If
        End If
    End Sub
#End Region

#Region "PopUp"
    ''' <summary>
    ''' Marks every row in the grid; the change reaches the database only at the next
    ''' AuswahlSpeichern.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Quatero.Controls.UtilControls.SetDatenAuswahl(grdAuswahl, True)
    End Sub

    ''' <summary>
    ''' Clears every mark; as with marking all, nothing is saved until the next print, preview or
    ''' export.
    ''' </summary>
    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Quatero.Controls.UtilControls.SetDatenAuswahl(grdAuswahl, False)
    End Sub

    ''' <summary>
    ''' Opens the display form even if it is closed, unlike the selection handler, which only
    ''' updates a visible one.
    ''' </summary>
    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektiertenDebitorAnzeigen()
    End Sub
#End Region
End Class
