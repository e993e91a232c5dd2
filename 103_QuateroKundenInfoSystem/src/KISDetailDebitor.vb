' Shows the details of one debitor: its master fields, its amounts and its bookings. The caller
' passes a KISDebitor to ShowDebitor, which stores it in Debitor, fills the header and text
' fields, calls SetSummen for the amounts and binds the bookings grid. SetSummen reads Me.Debitor
' without checking it for Nothing, so it relies on ShowDebitor having set it first. CellPainting
' colours the booking rows. A right-click popup entry and a button both lead to DebitorAnzeigen,
' which only acts when both KISBaum and Debitor are set.
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.FiBu

Public Class KISDetailDebitor
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKISDetailForm

#Region " Properties "
    ''' <summary>
    ''' Set only by ShowDebitor after its guard passes. SetSummen and DebitorAnzeigen read it.
    ''' </summary>
    Property Debitor() As KISDebitor
    Public Property MainForm() As IBaumKISMainForm
    Public Property KISBaum() As KISBaumProvider

    ''' <summary>
    ''' With both arguments Nothing, no help context is set on a main form. Form_MouseDown and
    ''' DebitorAnzeigen then do nothing, because KISBaum is Nothing.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        ' Right-clicks reach Form_MouseDown through this base-form option, not through a Handles
        ' clause.
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

#End Region

    Private Sub KISDetailDebitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Sub ShowDebitor(ByVal Debitor As KISDebitor)
        ' If the debitor is Nothing or has an empty RechNr, the form and the previously stored
        ' Debitor stay unchanged.
        If Debitor Is Nothing OrElse UtilString.IsStringLeer(Debitor.RechNr) Then Exit Sub

        Me.Debitor = Debitor

        KisHeaderLabel1.Text = "          Debitor - " & Me.Debitor.GetArtBezeichnung & " " & Me.Debitor.RechNr
        ' The header is built from values read before Nachlesen runs. All the fields below are
        ' read after it.
        Me.Debitor.Nachlesen()

        txtRechNr.Text = Me.Debitor.RechNr
        txtVorgNr.Text = Me.Debitor.VorgNr
        txtRechDatum.Text = Me.Debitor.RechDatum.ToShortDateString
        txtZahlziel.Text = CStr(Me.Debitor.ZahlungsZiel)
        txtZahlzielDatum.Text = Me.Debitor.GetZahlZielDatum.ToShortDateString
        txtSkontoziel.Text = CStr(Me.Debitor.SkontoZiel)
        txtSkontozielDatum.Text = Me.Debitor.GetSkontoZielDatum.ToShortDateString
        txtFälligAm.Text = Me.Debitor.GetFälligkeitsDatum.ToShortDateString
        txtMahnstufe.Text = CStr(Me.Debitor.GetDebitorMahnstufe)
        txtSachbearbeiter.Text = Me.Debitor.Sachbearbeiter
        txtKST.Text = Me.Debitor.Kostenstelle
        txtMwStSatz.Text = CStr(Me.Debitor.UST)
        txtDruckwährung.Text = Me.Debitor.Druckwährung
        txtFiBuKonto.Text = Me.Debitor.Konto
        chkBankeinzug.Checked = Me.Debitor.Bankeinzug
        chkMahnen.Checked = Me.Debitor.Mahnen
        txtExtBemerkung.Text = Me.Debitor.ExtBemerkung

        ' Beträge aktualisieren
        SetSummen()

        ' Buchungen
        grdBuchungen.EvrovanDGVColsNotInvisible = New String() {"ID"}
        ' The grid code from here on needs columns named ID, Betrag, Datum, FiBu Konto and S/H in
        ' the bookings table. For a missing name, Columns returns Nothing and the property access
        ' throws.
        grdBuchungen.DataSource = Me.Debitor.GetBuchungen
        grdBuchungen.Columns("ID").Visible = False
        grdBuchungen.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdBuchungen.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)

        grdBuchungen.Columns("FiBu Konto").HeaderText = "GegenKonto"
        grdBuchungen.Columns("S/H").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Sortieren nach Datum
        grdBuchungen.Sort(grdBuchungen.Columns("Datum"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub SetSummen()

        ' Only the first row is used. If the table is empty, every amount field keeps its previous
        ' text.
        Dim TblSummen As DataTable = Me.Debitor.GetSummen
        If TblSummen.Rows.Count > 0 Then

            ' Rechnungsbetrag
            Dim Betrag As Double = UtilDouble.NZ(TblSummen.Rows(0)("RechBetrag_SR")) + UtilDouble.NZ(TblSummen.Rows(0)("RechBetrag_AR"))
            Dim Netto As Double

            ' A positive sum of RechBetrag_SR and RechBetrag_AR is treated as an invoice; zero or
            ' less takes the credit-note path. Net is the gross amount with VAT removed, e.g. 119
            ' gross at UST 19 gives 119*100/119 = 100.
            If Betrag > 0 Then
                txtRechBetrag.EvrovanText = CStr(Betrag)
                'ZAHLBETRAG
                txtZahlbetrag.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Zahlung")))
                ' Gutschrift
                txtGutschrift.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("VerbuchteGutschrift")) - UtilDouble.NZ(TblSummen.Rows(0)("Gutschriftverbuchung")))
                ' Nettobetrag
                Netto = Betrag * 100 / (100 + Me.Debitor.UST)
                txtRechBetragNetto.EvrovanText = CStr(Netto)
            Else
                ' Credit-note path: the sign of Gutschrift is flipped for display. For example,
                ' Gutschrift -238 shows 238, and with UST 19 the net is 238*100/119 = 200.
                txtRechBetrag.EvrovanText = CStr((UtilDouble.NZ(TblSummen.Rows(0)("Gutschrift"))) * -1)
                txtZahlbetrag.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Gutschriftverbuchung")))
                txtGutschrift.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("VerbuchteGutschrift")))
                ' Nettobetrag
                Netto = (UtilDouble.NZ(TblSummen.Rows(0)("Gutschrift")) * -1) * 100 / (100 + Me.Debitor.UST)
                txtRechBetragNetto.EvrovanText = CStr(Netto)
            End If

            'MAHNGEBUEHR
            txtMahngebühr.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("MahngebSoll")) - UtilDouble.NZ(TblSummen.Rows(0)("MahngebIst")))
            txtSkonto.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Skonto")))
            txtMinderung.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Minderung")))
            txtSicherheit.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Sicherheit")))

            ' The same Gewaehrleistung value fills two fields.
            txtGewährleist.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Gewaehrleistung")))
            txtGewährleistung.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Gewaehrleistung")))
            txtBürgschaft.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Buergschaft")))

            Dim Zeiten As DateRange = Me.Debitor.GetVertragsZeiten
            ' With no contract period, both date fields are cleared, so values from a previously
            ' shown debitor do not remain.
            If Zeiten IsNot Nothing Then
                txtVertragbeginn.Text = CStr(Zeiten.Von)
                txtVertragende.Text = CStr(Zeiten.Bis)
            Else
                txtVertragbeginn.Text = ""
                txtVertragende.Text = ""
            End If

            ' Statistik
            txtMaterial.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Material")))
            txtLohn.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Lohn")))
            txtWartung.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Wartung")))
            txtSonderwartung.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Sonderwartung")))
            txtFremdleistung.EvrovanText = CStr(UtilDouble.NZ(TblSummen.Rows(0)("Fremdleistung")))

            ' Betrag Offene Position
            txtOPBetrag.EvrovanText = CStr(Me.Debitor.GetOPBetrag())

        End If

    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The menu is built only for the right button and only when KISBaum is set. KISBaum
        ' receives the menu after the Debitor item has been added.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not KISBaum Is Nothing Then
            Dim Menue As New PopUp(Me)

            Menue.AddItem("Debitor anzeigen", "Debitor", AddressOf popUp_DebitorAnzeigen_Click)

            KISBaum.CreatePopUpMenue(Menue)
        End If
    End Sub

    Private Sub btnDebitorAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebitorAnzeigen.Click
        DebitorAnzeigen()
    End Sub

    Private Sub grdBuchungen_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdBuchungen.CellPainting
        ' Applies only to the Betrag and S/H columns. RowIndex below 0 is the header row and is
        ' skipped.
        If (e.ColumnIndex = grdBuchungen.Columns("Betrag").Index OrElse _
           e.ColumnIndex = grdBuchungen.Columns("S/H").Index) AndAlso Not e.RowIndex < 0 Then

            ' An empty S/H value counts as "H", so only rows explicitly marked "S" turn red.
            If UtilString.NZ(grdBuchungen("S/H", e.RowIndex).Value, "H") = "S" Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If

            Dim konto As String = UtilString.NZ(grdBuchungen("Konto intern", e.RowIndex).Value, "")
            ' Checked after the red rule, so rows booked to one of these five accounts are shown
            ' blue even when marked "S".
            If konto = FiBuKonten.D_MATERIAL _
            Or konto = FiBuKonten.D_LOHN _
            Or konto = FiBuKonten.D_WARTUNG _
            Or konto = FiBuKonten.D_SONDERWARTUNG _
            Or konto = FiBuKonten.D_FREMDLEISTUNG Then
                e.CellStyle.ForeColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.Blue
            End If

        End If

        ' The NOKONTO marker is replaced with an empty string in the cell value itself, not only
        ' in the drawn text.
        If e.ColumnIndex = grdBuchungen.Columns("FiBu Konto").Index And _
            e.RowIndex >= 0 Then
            If UtilString.NZ(grdBuchungen("FiBu Konto", e.RowIndex).Value) = FiBuKonten.NOKONTO Then
                grdBuchungen("FiBu Konto", e.RowIndex).Value = ""
            End If
        End If

    End Sub

    Private Sub DebitorAnzeigen()
        ' KISBaum must be set here even though only Debitor is called. This matches the popup
        ' condition in Form_MouseDown.
        If Not KISBaum Is Nothing AndAlso Not Debitor Is Nothing Then
            ' The wait cursor stays visible for as long as Debitor.ShowDebitor runs.
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Debitor.ShowDebitor()
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
    End Sub

    ' Popup, KontextMenü, Kontext, Shortcut - Funktionen
    Protected Sub popUp_DebitorAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The popup entry and btnDebitorAnzeigen take the same path through DebitorAnzeigen.
        DebitorAnzeigen()
    End Sub
End Class
