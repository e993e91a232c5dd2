' Windows form that filters creditor invoices, lets the user tick rows in a grid, and prints or
' exports them as one of four list kinds. The constructor or SetAnsicht fixes the list kind, and
' LoadFormular fills the combo boxes, embeds a KrediVerwEingrenzung subform and picks the form
' number that keys the print templates. ShowData merges the subform's KrediFilter with the combo
' and radio choices, queries KrediConnect and binds the result through bs into grdAuswahl, where
' rows are ticked in the Auswahl column. Export and printing first call AuswahlSpeichern to write
' those ticks back through SqlRe; Drucken then counts the ticked rows for this computer and passes
' the job to KrediDruckProvider or an Access procedure. The chosen template number is stored in
' the registry under a key per form number.
Option Explicit On

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Druckengine
Imports Quatero.Kreditoren.Allgemein
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports Quatero.Basis.Registry


Public Class KrediVerwDruckEingangsliste
    Inherits EvrovanForm

#Region "Member"
    ''' <summary>
    ''' Result of the last ShowData query; AuswahlSpeichern writes the edited grid table back
    ''' through it, so ShowData must have run at least once before saving.
    ''' </summary>
    Private SqlRe As Quatero.Basis.Datenbank.SqlConnectResult

    ''' <summary>
    ''' Form numbers per list kind. LoadFormular copies one into DrkAuswahlListe, which then keys
    ''' the template registry setting and is passed to the template control, the wizard and the
    ''' Access print procedure.
    ''' </summary>
    Const DrkRechEingangsliste As Integer = 6111
    Const DrkDetailbuchliste As Integer = 6112
    Const DrkZahlvorschlagsliste As Integer = 6113
    Const DrkStatistik As Integer = 6114
    Dim DrkAuswahlListe As Integer

    ''' <summary>
    ''' Set after the print wizard has run, so the next focus on cmbVorlage reloads the templates.
    ''' </summary>
    Dim InitVorlagen As Boolean = False

    Public Enum ListenArt
        Rechnungseingangsliste = 0
        Detailbuchungsliste = 2
        Zahlvorschlagsliste = 3
        Statistik = 4
    End Enum

    Dim m_Liste As ListenArt

    ''' <summary>
    ''' True while the form is being set up, so cmbVorlage_SelectedValueChanged does not write setup
    ''' values to the registry; it starts True to also cover events raised during
    ''' InitializeComponent.
    ''' </summary>
    Dim Init As Boolean = True
#End Region

#Region "Eigenschaften"
    Private _CurrentAnzeigeKrediForm As KrediVerw

#End Region

#Region "Konstruktoren"
    ''' <summary>
    ''' The list kind is fixed right after the designer controls exist, because LoadFormular fills
    ''' those controls.
    ''' </summary>
    Public Sub New(ByVal Liste As ListenArt)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        SetAnsicht(Liste)

    End Sub
    ''' <summary>
    ''' Can be called again on an open form to switch the list kind; Init brackets the reload so
    ''' template changes made during it are not persisted.
    ''' </summary>
    Public Sub SetAnsicht(ByVal Liste As ListenArt)

        Init = True

        m_Liste = Liste
        LoadFormular()

        Init = False
    End Sub

    ''' <summary>
    ''' Enabled and visible states are reset first, because an earlier list kind may have locked
    ''' some combos or shown the special options; each case below then locks only what its list
    ''' needs.
    ''' </summary>
    Public Sub LoadFormular()

        cmbRechtyp.Enabled = True
        cmbSortiertNach.Enabled = True
        cmbSortierrichtung.Enabled = True
        grpSpezOptionen.Visible = False

        'Reiter standartmäßig auf Eingrenzung setzen:
        If tabCtl.SelectedTab.Equals(TabDetailAuswahl) Then
            tabCtl.SelectedTab = TabEingrenzung
        End If

        ' The Eingrenzung subform is created only once, so its filter entries survive a later
        ' SetAnsicht call.
        If FormHolderEingrenzung.SubForm Is Nothing Then
            Dim Eingrenzung As New KrediVerwEingrenzung(True, True)
            Eingrenzung.EvrovanFormAutoBackColorEnabled = False
            Eingrenzung.SetBackColor(TabEingrenzung.BackColor, Color.White)
            FormHolderEingrenzung.SubForm = Eingrenzung
        End If

        ' Each string alternates value and display text, matching ValueMember and DisplayMember;
        ' e.g. sort value 12 shows LiefSuchname.
        cmbRechtyp.DataSource = ComboBoxWert.GetComboBoxDataTable("0;alle;1;offene;2;bezahlte;3;überzahlte")
        cmbRechtyp.DisplayMember = "Display"
        cmbRechtyp.ValueMember = "Value"
        cmbRechtyp.SelectedValue = 0

        cmbSortiertNach.DataSource = ComboBoxWert.GetComboBoxDataTable("1;RechDatum;2;RechNr;3;BelegNr;4;LiefNr;9;LiefName;12;LiefSuchname;5;Konto;6;GegenKonto;7;Kostenstelle;8;ValutaDatum;10;RechBetrag;11;ZahlDatum")
        cmbSortiertNach.DisplayMember = "Display"
        cmbSortiertNach.ValueMember = "Value"
        cmbSortiertNach.SelectedValue = 1

        cmbSortierrichtung.DataSource = ComboBoxWert.GetComboBoxDataTable("ASC;aufsteigend;DESC;absteigend")
        cmbSortierrichtung.DisplayMember = "Display"
        cmbSortierrichtung.ValueMember = "Value"
        cmbSortierrichtung.SelectedValue = "ASC"

        ' The UNION adds an empty first entry; ShowData turns that blank choice into "%" instead
        ' of passing an empty Sachbearbeiter.
        cmbSachbearbeiter.DataSource = KrediConnect.SqlConnector.GetData("SELECT '' As Sachbearbeiter UNION ALL SELECT DISTINCT Sachbearbeiter FROM KrediVerw_Rechnungen WHERE Sachbearbeiter<>'' ORDER BY Sachbearbeiter")
        cmbSachbearbeiter.DisplayMember = "Sachbearbeiter"
        cmbSachbearbeiter.ValueMember = "Sachbearbeiter"


        Select Case m_Liste
            Case ListenArt.Rechnungseingangsliste
                DrkAuswahlListe = DrkRechEingangsliste
            ' Detail bookings are always sorted by RechNr (value 2), so both sort combos are
            ' locked; ShowData forces Sortierung 2 as well.
            Case ListenArt.Detailbuchungsliste
                DrkAuswahlListe = DrkDetailbuchliste
                cmbSortiertNach.SelectedValue = 2
                cmbSortiertNach.Enabled = False
                cmbSortierrichtung.Enabled = False
            ' Payment proposals cover only invoices of type 1 (offene), and the special options
            ' group holding the due-date radios becomes visible.
            Case ListenArt.Zahlvorschlagsliste
                DrkAuswahlListe = DrkZahlvorschlagsliste
                cmbRechtyp.SelectedValue = 1
                cmbRechtyp.Enabled = False
                grpSpezOptionen.Visible = True
                'radSkontoAbzugfähige.Checked=true entspricht dem Startwert
            Case ListenArt.Statistik
                DrkAuswahlListe = DrkStatistik
        End Select

        'Vorlagen, Optionen laden
        LadeVorlagen()

    End Sub

#End Region

#Region "Formularevents"

    ''' <summary>
    ''' The grid is reloaded and rebound every time the detail tab is opened, so its rows reflect
    ''' the current filter.
    ''' </summary>
    Private Sub tabCtl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCtl.SelectedIndexChanged
        If tabCtl.SelectedTab.Equals(TabDetailAuswahl) Then
            Me.ShowData(True)
        End If
    End Sub

    Private Sub grdAuswahl_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        ' RowIndex is -1 on the header row, which is excluded; the clicked row is selected first
        ' so the popup's "anzeigen" entry refers to it.
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 Then
            grdAuswahl.SelectRow(e.RowIndex)
            ShowPopUp()
        End If
    End Sub

    Private Sub grdAuswahl_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswahl.SelectionChanged
        ' Only follows the grid selection if a display window is already open and visible; it
        ' never opens one here.
        If _CurrentAnzeigeKrediForm IsNot Nothing AndAlso _CurrentAnzeigeKrediForm.Visible Then
            SelektiertenKreditorAnzeigen()
        End If
    End Sub

    Private Sub btnResetGridLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowData(True)
    End Sub

    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Ticks are saved first, so the exported table holds the same selection a print would use.
        Me.Cursor = Cursors.WaitCursor

        AuswahlSpeichern()

        Dim xlcon As New ExcelCon()
        Dim FeldFormatColl As New ExcelConFeldFormatCollection()
        ' If CheckExcel fails, nothing is exported, but the selection has already been saved and
        ' the cursor is still reset.
        If xlcon.CheckExcel Then
            Dim FeldFormat As ExcelConFeldFormat
            ' Formats are matched by column name; the dates get a day.month.year pattern and the
            ' amounts two decimals with grouping.
            FeldFormat = New ExcelConFeldFormat("RechDatum", "dd.MM.yyyy", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("ValutaDatum", "dd.MM.yyyy", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("ZahlDatum", "dd.MM.yyyy", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("ZahlungsZiel", "dd.MM.yyyy", Quatero.Basis.Datentypen.UtilDatentyp.TypDate)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("LiefNr", "#0", Quatero.Basis.Datentypen.UtilDatentyp.TypInteger)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("LiefName", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("RechNr", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("BelegNr", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Gegenkonto", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Konto", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Kostenstelle", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Kommission", "", Quatero.Basis.Datentypen.UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("RechBetrag", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("RechBetragNetto", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("UST", "#0", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("USTBetrag", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("ZahlungBisher", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Skonto", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Minderung", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("Gutschrift", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            FeldFormat = New ExcelConFeldFormat("OPBetrag", "#,##0.00", Quatero.Basis.Datentypen.UtilDatentyp.TypDouble)
            FeldFormatColl.Add(FeldFormat)
            xlcon.FeldFormatColl = FeldFormatColl

            'Ausgeblendete Spalten lesen
            xlcon.InvisibleColsColl = grdAuswahl.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)

            xlcon.NewWorkbook(Nothing)
            ' Exports the whole table behind bs, ticked and unticked rows alike, not only the
            ' visible selection.
            xlcon.Export(CType(bs.DataSource, DataTable), True)
            xlcon.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAssistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssistent.Click
        ' In test mode the Access wizard is not started; otherwise it receives the form number and
        ' the selected template, defaulting to 1.
        Dim TestApp As Boolean = Quatero.Basis.App.IsTest
        If TestApp Then
            MsgBox("KrediVerwDruckeingangsliste.btnAssistent_Click:MDE Aufruf im Testmodus nicht möglich!")
        Else
            Dim strMandantenDB As String = RegistryStr.RegistryFirma
            Quatero.Basis.App.AccessApplication.Run("OpenDruckenWizzard", DrkAuswahlListe, UtilString.NZ(cmbVorlage.SelectedValue, 1))
            ' Templates may have been changed in the wizard, so they are reloaded on the next
            ' focus of cmbVorlage.
            InitVorlagen = True
        End If
    End Sub

    Private Sub cmbVorlage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorlage.GotFocus
        ' Reloads once per wizard run; the flag is cleared so later focus changes do not reload
        ' again.
        If InitVorlagen Then
            LadeVorlagen()
            InitVorlagen = False
        End If
    End Sub
#End Region

#Region "Processing"
    ''' <summary>
    ''' GridViewLaden True rebinds and formats the grid; False only refreshes the data behind bs,
    ''' which AuswahlSpeichern uses to catch filter changes made on the Eingrenzung tab.
    ''' </summary>
    Private Sub ShowData(ByVal GridViewLaden As Boolean)
        Try
            'True=AusgabeGridViewLaden, da der akt Filter nur dort gesetzt wird
            tabCtl.Cursor = Cursors.WaitCursor
            Dim Eingrenzung As KrediVerwEingrenzung = DirectCast(FormHolderEingrenzung.SubForm, KrediVerwEingrenzung)
            Dim Filter As KrediFilter
            Filter = Eingrenzung.GetFilter()
            ' The combo values come from LoadFormular's value strings, e.g. rechtyp 1 becomes
            ' KrediRechArt 1 and sort value 4 becomes Sortierung 4.
            Filter.RechnungsArt = CType(CInt(cmbRechtyp.SelectedValue), KrediRechArt)
            Filter.Sortierung = CByte(cmbSortiertNach.SelectedValue)

            If cmbSachbearbeiter.SelectedValue IsNot Nothing Then
                ' A Nothing SelectedValue leaves Filter.Sachbearbeiter as the subform set it.
                If cmbSachbearbeiter.SelectedValue = "" Then Filter.Sachbearbeiter = "%" Else Filter.Sachbearbeiter = CStr(cmbSachbearbeiter.SelectedValue)
            End If

            If m_Liste = ListenArt.Detailbuchungsliste Then
                Filter.Detailbuchungen = True
                Filter.Sortierung = 2
            ElseIf m_Liste = ListenArt.Zahlvorschlagsliste Then
                'Filterung: Skonto übergangen, fällig bis
                Filter.Skontoabzugfähig = radSkontoAbzugfähige.Checked
                Filter.Fällig = radFälligBis.Checked
                If Filter.Fällig Then Filter.BisFälligDatum = dtpFälligBisDatum.Value
            End If
            SqlRe = KrediConnect.GetKreditoren_AllRechnungenGefiltert(Filter)
            bs.DataSource = SqlRe.DataTable
            If GridViewLaden Then
                bNavAuswahl.BindingSource = bs
                ' Clearing DataSource before rebinding makes the grid rebuild its columns for the
                ' new table, so the formats below apply to fresh columns.
                grdAuswahl.DataSource = Nothing
                grdAuswahl.DataSource = bs
                grdAuswahl.Columns.Item("ID").Visible = False
                ' ID stays hidden, and listing it here keeps it out of the columns the grid may
                ' show again.
                grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"ID"}
                grdAuswahl.Columns.Item("UST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                grdAuswahl.SetColumnFormat("RechDatum", EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("ValutaDatum", EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("ZahlDatum", EvrovanDataGridViewColumnFormat.Datum)

                grdAuswahl.SetColumnFormat("RechBetrag", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("RechBetragNetto", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("USTBetrag", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("ZahlungBisher", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Skonto", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Minderung", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("Gutschrift", EvrovanDataGridViewColumnFormat.Betrag)
                grdAuswahl.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)

                grdAuswahl.SetColumnFormat("Auswahl", EvrovanDataGridViewColumnFormat.AuswahlFeld)

                ' All columns become read-only, then Auswahl is reopened, so the tick box is the
                ' only cell the user can edit.
                grdAuswahl.SetColumnsReadOnly()
                grdAuswahl.Columns.Item("Auswahl").ReadOnly = False

                ' Footer sums use the same amount columns that get the Betrag format above.
                grdAuswahlFooter.SetFooterColumnBetragFormat("RechBetrag")
                grdAuswahlFooter.SetFooterColumnBetragFormat("RechBetragNetto")
                grdAuswahlFooter.SetFooterColumnBetragFormat("USTBetrag")
                grdAuswahlFooter.SetFooterColumnBetragFormat("ZahlungBisher")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Skonto")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Minderung")
                grdAuswahlFooter.SetFooterColumnBetragFormat("Gutschrift")
                grdAuswahlFooter.SetFooterColumnBetragFormat("OPBetrag")
                grdAuswahlFooter.Refresh()
            End If
            tabCtl.Cursor = Cursors.Default

        Catch ex As Exception
            ' On error the cursor is restored and the message with stack trace is shown instead of
            ' being thrown to the event caller.
            tabCtl.Cursor = Cursors.Default
            EvrovanErrorBox.Show("KrediVerwDruckEingangsliste", "ShowData", ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
        End Try
    End Sub

    Private Sub AuswahlSpeichern()
        ' On the Eingrenzung tab the filter may have changed since the grid was loaded, so the
        ' data is queried again without rebinding the grid.
        If tabCtl.SelectedTab.Equals(TabEingrenzung) Then
            ShowData(False) 'Änderung der Auswahl in der Suchmaske, deshalb Filter erneut setzen
        End If
        'Durch sortieren, kann values zwischen 2 Zeilen ausgetauscht werden, bei Cast value_cellchanged wird dies nicht abgefangen, deshalb:
        grdAuswahl.EndEdit()
        ' Pending cell and binding edits are committed before the table is handed back, otherwise
        ' the last tick could be lost from the save.
        bs.EndEdit()
        SqlRe.DataTable = DirectCast(bs.DataSource, DataTable)
        SqlRe.SaveChanges()
    End Sub

    Private Sub Drucken(ByVal Vorschau As Boolean)
        Me.Cursor = Cursors.WaitCursor

        'Auswahl speichern:
        AuswahlSpeichern()

        ' Counts ticked rows for this computer only, reading what AuswahlSpeichern has just saved;
        ' the count drives both the empty check and the confirmation.
        Dim AnzahlSätze As Integer = UtilInt.NZ(KrediConnect.SqlConnector.GetOneValue("SELECT count(*) FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId='" & KrediConnect.SqlConnector.GetSqlComputerId & "' AND Auswahl=1"))

        ' With no ticked row nothing is printed and the cursor is reset here, since this branch is
        ' outside the Try.
        If AnzahlSätze <= 0 Then
            MsgBox("Kein Datensatz in der Auswahl!", MsgBoxStyle.Information)
            Me.Cursor = Cursors.Default
        Else
            Dim FrmAnzeigeKreditoren As KrediVerw
            Try
                Dim Spezifizierung As String = ""
                Dim Filter As String = ""
                Dim EingrenzForm As KrediVerwEingrenzung = TryCast(FormHolderEingrenzung.SubForm, KrediVerwEingrenzung)
                Dim KrediListe As New KrediDruckProvider
                ' Each of the four list kinds leaves via Exit Sub; the Finally still restores the
                ' cursor, but the two lines after the Try run only for the Else branch or after a
                ' caught exception.
                If m_Liste = ListenArt.Rechnungseingangsliste Then
                    ' Declining the confirmation ends the method before anything is sent to the
                    ' printer.
                    If Not SicherheitsBestätigung(AnzahlSätze, Vorschau) Then Exit Sub
                    Spezifizierung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & EingrenzForm.GetEingrenzText
                    ' Printing uses the template number of ctlVorlageDrkeNet, the sort direction
                    ' defaulting to ASC, and the SQL type of the sort column.
                    KrediListe.Drucken_Rechnungseingangsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GetDatenbankTypZuGruppierung(CInt(cmbSortiertNach.SelectedValue)), Spezifizierung, Filter)
                    Exit Sub
                ElseIf m_Liste = ListenArt.Detailbuchungsliste Then
                    If Not SicherheitsBestätigung(AnzahlSätze, Vorschau) Then Exit Sub
                    Spezifizierung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & EingrenzForm.GetEingrenzText
                    KrediListe.Drucken_Detailbuchungsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GetDatenbankTypZuGruppierung(CInt(cmbSortiertNach.SelectedValue)), Spezifizierung, Filter)
                    Exit Sub
                ElseIf m_Liste = ListenArt.Zahlvorschlagsliste Then
                    If Not SicherheitsBestätigung(AnzahlSätze, Vorschau) Then Exit Sub
                    Spezifizierung = "Sortierung nach: " & cmbSortiertNach.Text & "  Eingrenzung: " & EingrenzForm.GetEingrenzText
                    ' Only this list fills Filter, with the text describing the chosen due-date
                    ' option.
                    Filter = GetZahlvorschlagsliste_RechnungenFilterString()
                    KrediListe.Drucken_Zahlvorschlagsliste(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GetDatenbankTypZuGruppierung(CInt(cmbSortiertNach.SelectedValue)), Spezifizierung, Filter)
                    Exit Sub
                ElseIf m_Liste = ListenArt.Statistik Then
                    ' The statistics list asks for no confirmation; the invoice type text goes in
                    ' Spezifizierung and the Eingrenzung text in Filter.
                    Spezifizierung = cmbRechtyp.Text
                    Filter = "Eingrenzung: " & EingrenzForm.GetEingrenzText
                    KrediListe.Drucken_Statistik(Vorschau, ctlVorlageDrkeNet.evrovanVorlageNr, UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GetDatenbankTypZuGruppierung(CInt(cmbSortiertNach.SelectedValue)), Spezifizierung, Filter)
                    Exit Sub
                Else
                    ' Fallback path that runs the Access procedure with the computer id and the
                    ' cmbVorlage template instead of KrediDruckProvider.
                    Dim TestApp As Boolean = Quatero.Basis.App.IsTest
                    If TestApp Then
                        MsgBox("KrediVerwDruckEingangsliste.Drucken:MDE Aufruf im Testmodus nicht möglich!")
                    Else
                        Quatero.Basis.App.AccessApplication.Run("KrediVerw_ListeDrucken", KrediConnect.SqlConnector.GetSqlComputerId(), Vorschau, DrkAuswahlListe, UtilString.NZ(cmbVorlage.SelectedValue, 1), UtilString.NZ(cmbSortierrichtung.SelectedValue, "ASC"), GetDatenbankTypZuGruppierung(CInt(cmbSortiertNach.SelectedValue)), Spezifizierung, Filter)
                    End If
                End If
            Catch ex As Exception
                MsgBox("#KrediVerwDruckEingangsliste.Drucken#" & Chr(13) & Chr(10) & ex.Message, MsgBoxStyle.Critical)
            Finally 'Execute always
                Me.Cursor = Cursors.Default
            End Try
            ' KrediVerw.Create is activated after printing, bringing that window forward.
            FrmAnzeigeKreditoren = KrediVerw.Create
            FrmAnzeigeKreditoren.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Asks only above 100 rows: 100 rows print without a prompt, 101 rows show the dialog. Befehl
    ''' ("Vorschau" or "Drucken") is passed with "Abbrechen", and any result other than EvrovanYes
    ''' stops the print.
    ''' </summary>
    Private Function SicherheitsBestätigung(ByVal AnzahlSätze As Integer, ByVal Vorschau As Boolean) As Boolean
        Dim Befehl As String = IIf(Vorschau, "Vorschau", "Drucken")
        If AnzahlSätze > 100 Then
            If EvrovanMsgBox.Show("Sie beabsichtigen " & AnzahlSätze & " Datensätze zu Drucken." & Chr(13) & Chr(10) & _
                                         "Dies kann einige Zeit in anspruch nehmen!", CType(2214, EvrovanMsgBoxStyle), Befehl, "Abbrechen", "KrediVerwDruck", "VieleSätze", "Hinweis") <> EvrovanMsgBoxResult.EvrovanYes Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds display text from the same radio choice that ShowData turns into filter flags; e.g.
    ''' with radFälligBis checked the result is "fällige bis " followed by the picker's date.
    ''' </summary>
    Private Function GetZahlvorschlagsliste_RechnungenFilterString() As String
        ' 0 is the EvrovanRadionButtonValue of radSkontoAbzugfähige and 1 that of radFälligBis.
        ' The date uses the current culture's short format.
        If grpSpezOptionen.GetSelectedValue = 0 Then
            Return "skontoabzugsfähige"
        Else
            Return "fällige bis " & dtpFälligBisDatum.Value.ToShortDateString
        End If
    End Function

    ''' <summary>
    ''' Maps a sort value from cmbSortiertNach to the SQL type of that column. Values without their
    ''' own case, such as 12 (LiefSuchname), fall through to NVARCHAR(50).
    ''' </summary>
    Private Function GetDatenbankTypZuGruppierung(ByVal id As Integer) As String
        Select Case id
            Case 1 : Return "DATETIME" ' 'RechDatum'
            Case 2 : Return "NVARCHAR(20)" '"RechNr'
            Case 3 : Return "NVARCHAR(20)" '"BelegNr'
            Case 4 : Return "INTEGER" '"LiefNr'
            Case 5 : Return "NVARCHAR(10)" '"Konto'
            Case 6 : Return "NVARCHAR(10)" '"GegenKonto'
            Case 7 : Return "NVARCHAR(10)" '"Kostenstelle'
            Case 8 : Return "DATETIME" '"ValutaDatum'
            Case 9 : Return "NVARCHAR(40)" '"LiefName'
            Case 10 : Return "DECIMAL(18,2)" '"RechBetrag'
            Case 11 : Return "DATETIME" '"ZahlDatum'
            Case Else : Return "NVARCHAR(50)"
        End Select
    End Function

    ''' <summary>
    ''' Points the template control at the data and local paths and at this list's form number, then
    ''' restores the last template saved for it, default 1; e.g. the Rechnungseingangsliste reads
    ''' key KrediVerwListendruckenVorlage6111.
    ''' </summary>
    Private Sub LadeVorlagen()

        ctlVorlageDrkeNet.evrovanDatenpfad = Quatero.Basis.App.ProgPfad.DatenPfad

        ctlVorlageDrkeNet.evrovanLokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad

        ' The older template fields are hidden and replaced by ctlVorlageDrkeNet.
        Me.FelderEinAusBlenden("DrkeAltFelder", False)

        ctlVorlageDrkeNet.Visible = True

        ctlVorlageDrkeNet.evrovanFormNummer = Me.DrkAuswahlListe
        ctlVorlageDrkeNet.evrovanVorlageNr = RegistryInt.GetSetting(RegistrySection.Kreditoren, "KrediVerwListendruckenVorlage" & Me.DrkAuswahlListe, 1)

    End Sub

    'RightClick
    Private Sub ShowPopUp()
        'Popup anzeigen/erstellen

        Dim popUp As New Quatero.Basis.Forms.PopUp(Me.grdAuswahl)
        popUp.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
        popUp.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)

        ' The "anzeigen" entry appears only when a row is selected, and its text shows that row's
        ' RechNr.
        If grdAuswahl.SelectedRows.Count > 0 Then
            popUp.AddItemSeperator()
            popUp.AddItem("Rechnung " & grdAuswahl.SelectedRows(0).Cells.Item("RechNr").Value & " anzeigen", "Kreditor", AddressOf popUp_RechnungAnzeigen_Click)
        End If
        popUp.Show()
    End Sub

    Private Sub cmbVorlage_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorlage.SelectedValueChanged
        ' Skipped while Init is True, so filling the combo during setup does not overwrite the
        ' stored template.
        If Not Init Then RegistryInt.SaveSetting(Quatero.Basis.Registry.RegistrySection.Kreditoren, "KrediVerwListendruckenVorlage" & Me.DrkAuswahlListe, UtilInt.NZ(cmbVorlage.SelectedValue, 1))
    End Sub

    Private Sub ctlVorlageDrkeNet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlVorlageDrkeNet.Leave
        ' Writes to the same registry key as cmbVorlage_SelectedValueChanged, so whichever control
        ' changed last sets the template loaded next time.
        RegistryInt.SaveSetting(Quatero.Basis.Registry.RegistrySection.Kreditoren, "KrediVerwListendruckenVorlage" & Me.DrkAuswahlListe, UtilInt.NZ(ctlVorlageDrkeNet.evrovanVorlageNr, 1))
    End Sub

    Private Sub SelektiertenKreditorAnzeigen()
        If Me.grdAuswahl.SelectedRows.Count > 0 Then
            ' RechNr and LiefNr are read as strings, with null cells passed through NZ.
            Dim RechNr As String = UtilString.NZ(Me.grdAuswahl.SelectedRows(0).Cells.Item("RechNr").Value)
            Dim LiefNr As String = UtilString.NZ(Me.grdAuswahl.SelectedRows(0).Cells.Item("LiefNr").Value)
            ' Reuses the open display window if it is visible; otherwise opens a new one and keeps
            ' it for later selection changes.
            If _CurrentAnzeigeKrediForm Is Nothing OrElse Not _CurrentAnzeigeKrediForm.Visible Then
                _CurrentAnzeigeKrediForm = KrediConnect.KreditorenNeuÖffnen(RechNr, LiefNr)
            Else
                _CurrentAnzeigeKrediForm.ShowKreditor(RechNr, LiefNr)
            End If
        End If
    End Sub

#End Region

#Region "Popup"
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sets or clears the Auswahl tick on the grid's rows; the change reaches the database only
        ' when AuswahlSpeichern runs on export or print.
        UtilControls.SetDatenAuswahl(grdAuswahl, True)
    End Sub

    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, False)
    End Sub

    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens the display for the row selected by the right click in grdAuswahl_CellMouseDown.
        SelektiertenKreditorAnzeigen()
    End Sub

#End Region

End Class
