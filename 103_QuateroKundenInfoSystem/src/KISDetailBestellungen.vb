' Shows an address's orders, price requests and complaints, with totals and complaint rates for
' all time and the current year, plus a grid listing the orders. ShowBestellungen is the entry
' point: it stores the address, fills the summary boxes and binds the order list to a binding
' source that the grid and the navigator share. A right click builds a popup with an entry for the
' selected order, followed by the entries KISBaum supplies. Both that entry and the button end in
' BestellungAnzeigen, which opens the selected order by its number.
Imports Quatero.Basis.Forms.EvrovanForm
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Controls
Imports Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Basis.Forms

Public Class KISDetailBestellungen
    Inherits EvrovanForm
    Implements IKISDetailForm

    Public Property Adresse As Adresse
    Public Property MainForm() As IBaumKISMainForm
    Public Property KISBaum As KISBaumProvider

    ''' <summary>
    ''' Konstruktor ohne Parameter muß wegen Designer vorhanden sein.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Passes Nothing for both, so no help context is set and Form_MouseDown never builds a
        ' popup.
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(MainForm As IBaumKISMainForm, KISBaum As KISBaumProvider)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.MainForm = MainForm
        ' The help context is only set when a main form was passed in.
        If Me.MainForm IsNot Nothing Then Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        Me.KISBaum = KISBaum

        EvrovanFormMouseDownEnabled = True
        ' Hooks Form_MouseDown into the base form's mouse-down handling, which is switched on in
        ' the line above.
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

    End Sub

    Private Sub KISDetailBestellungen_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' A Font cannot be changed in place, so each heading gets a new font that keeps family,
        ' size, unit and charset but forces bold.
        lblBestellungen.Font = New Font(lblBestellungen.Font.FontFamily, lblBestellungen.Font.Size, FontStyle.Bold, lblBestellungen.Font.Unit, lblBestellungen.Font.GdiCharSet, lblBestellungen.Font.GdiVerticalFont)
        lblPreisanfragen.Font = New Font(lblPreisanfragen.Font.FontFamily, lblPreisanfragen.Font.Size, FontStyle.Bold, lblPreisanfragen.Font.Unit, lblPreisanfragen.Font.GdiCharSet, lblPreisanfragen.Font.GdiVerticalFont)
        lblReklamationen.Font = New Font(lblReklamationen.Font.FontFamily, lblReklamationen.Font.Size, FontStyle.Bold, lblReklamationen.Font.Unit, lblReklamationen.Font.GdiCharSet, lblReklamationen.Font.GdiVerticalFont)
        lblReklamationsquote.Font = New Font(lblReklamationsquote.Font.FontFamily, lblReklamationsquote.Font.Size, FontStyle.Bold, lblReklamationsquote.Font.Unit, lblReklamationsquote.Font.GdiCharSet, lblReklamationsquote.Font.GdiVerticalFont)

    End Sub

    Public Sub ShowBestellungen(Adr As Adresse, MitArtikelSucheFilter As Boolean, BArt As KISConnect.GetBestellungenOption)

        ' With no address the form keeps showing whatever it showed before.
        If Adr Is Nothing Then Return

        Adresse = Adr

        ' Immer zunächst die Optionen speichern, eventuell erneut ausgeblendete Spalten wieder einblenden
        If grdBestellungen.ColumnCount > 0 Then grdBestellungen.SaveOptions()

        ' Today's year is passed as the reference year, so the "AktJahr" boxes show figures for
        ' Date.Today.Year. BArt and the filter flag are the same values used for the list below.
        Dim BSum As KISConnect.BestellungenSummenResult = KISConnect.GetBestellungenSummen(Date.Today.Year, Adresse, BArt, MitArtikelSucheFilter)
        ' CStr writes the raw values into the boxes; no number formatting is applied here.
        txtBestellungenGesamt.EvrovanText = CStr(BSum.SummeBestellungen)
        txtBestellungenAktJahr.EvrovanText = CStr(BSum.SummeBestellungenJahr)
        txtPreisanfragenGesamt.EvrovanText = CStr(BSum.SummePreisanfragen)
        txtPreisanfragenAktJahr.EvrovanText = CStr(BSum.SummePreisanfragenJahr)
        txtReklamationenGesamt.EvrovanText = CStr(BSum.SummeReklamationen)
        txtReklamationenAktJahr.EvrovanText = CStr(BSum.SummeReklamationenJahr)
        txtReklamationsquoteGesamt.EvrovanText = CStr(BSum.ReklamationsQuote)
        txtReklamationsquoteAktJahr.EvrovanText = CStr(BSum.ReklamationsQuoteJahr)

        ' bsBestellungen is the single data source for both the grid and the navigator.
        bsBestellungen.DataSource = KISConnect.GetBestellungenListe(Adresse, BArt, MitArtikelSucheFilter)

        ' Trick aus Doku: Erst auf null setzen und dann erst auf bindingsource
        grdBestellungen.DataSource = Nothing
        grdBestellungen.DataSource = bsBestellungen

        ' Formats are set after rebinding because the columns named here only exist once the grid
        ' is bound.
        grdBestellungen.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        grdBestellungen.SetColumnFormat("BestellBetrag", EvrovanDataGridViewColumnFormat.Betrag)

        bNavBestellungen.BindingSource = bsBestellungen

        grdBestellungen.Focus()

    End Sub

    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs)

        ' Damit nun die Einträge auch mit Rechtsklick möglich ist
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso KISBaum IsNot Nothing Then
            CreatePopUpMenue()
        End If

    End Sub

    Private Sub grdBestellungen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            ' Makes the clicked row the current one before the menu is built, so the menu's order
            ' entry refers to it.
            bsBestellungen.Position = e.RowIndex
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub CreatePopUpMenue()

        ' Rechstklick
        Dim popUpMenu As New Basis.Forms.PopUp(Me)

        ' The order entry is only offered when a row is selected. Its caption includes that row's
        ' Nummer, with NZ guarding against a null cell.
        If grdBestellungen.SelectedRows.Count > 0 Then
            popUpMenu.AddItem("Bestellung " & NZ(Me.grdBestellungen.SelectedRows(0).Cells("Nummer").Value) & " anzeigen", "Bestellwesen", AddressOf popUp_BestellungAnzeigen_Click)
        End If

        ' Dann Baum einfügen, idR alle Punkte aus Linkem Baum
        KISBaum.CreatePopUpMenue(popUpMenu)

    End Sub

    Private Sub BestellungAnzeigen()

        If grdBestellungen.SelectedRows.Count = 0 Then Return

        Dim Nummer As String = NZ(grdBestellungen.SelectedRows(0).Cells("Nummer").Value)

        ' A row whose number is empty opens nothing.
        If Not IsStringLeer(Nummer) Then

            ' The wait cursor covers only the loading and display of the order and is reset
            ' afterwards.
            Cursor = Cursors.WaitCursor

            Dim Bestellung As New KISBestellung(Nummer)
            Bestellung.ShowBestellung()

            Cursor = Cursors.Default

        End If

    End Sub

    Private Sub btnBestellungAnzeigen_Click(sender As System.Object, e As System.EventArgs) Handles btnBestellungAnzeigen.Click
        BestellungAnzeigen()
    End Sub

    ''' <summary>
    ''' Called from the popup entry created in CreatePopUpMenue, so the menu and the button run the
    ''' same code.
    ''' </summary>
    Protected Sub popUp_BestellungAnzeigen_Click(sender As Object, e As EventArgs)
        BestellungAnzeigen()
    End Sub

End Class
