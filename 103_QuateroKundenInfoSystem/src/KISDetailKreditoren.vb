' Shows the supplier invoices for one address in a grid with a totals footer, and opens a single
' invoice from the selected row. ShowKreditoren loads the rows into bsKreditoren, which feeds the
' grid and the navigator. Right-clicks on the form or on a grid row build a popup that combines an
' invoice entry with the entries from KISBaum. Form-level right-clicks are ignored unless KISBaum
' is set. Both the button and the popup entry go through KreditorAnzeigen, which reads RechNr and
' LiefNr from the first selected row.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Controls
Imports Quatero.Basis.FormsCore
Public Class KISDetailKreditoren
    Inherits EvrovanForm
    Implements IKISDetailForm

#Region "Properties"
    ''' <summary>
    ''' Set only by ShowKreditoren, to the address whose invoices are listed.
    ''' </summary>
    Public Property Adresse As Adresse

    Public Property MainForm As IBaumKISMainForm
    Public Property KISBaum As KISBaumProvider
#End Region

#Region "Konstruktoren"
    ''' <summary>
    ''' Passes Nothing for both, so no help context is set and form-level right-clicks do nothing.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(MainForm As IBaumKISMainForm, KISBaum As KISBaumProvider)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        'Die zugehörige Eigenschaft auch setzen
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        Me.KISBaum = KISBaum

        EvrovanFormMouseDownEnabled = True
        ' Routes the form's mouse-down to Form_MouseDown, which opens the popup.
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown
    End Sub

#End Region

    Public Sub ShowKreditoren(Adr As Adresse)
        ' A Nothing address leaves the previous list and Adresse unchanged.
        If Adr Is Nothing Then Return

        Me.Adresse = Adr

        ' On the first call the grid has no columns yet, so there are no options to save.
        If grdKreditoren.ColumnCount > 0 Then grdKreditoren.SaveOptions()

        Dim dtKreditoren As DataTable = KISConnect.GetKreditorenListe(Me.Adresse)
        bsKreditoren.DataSource = dtKreditoren
        ' LiefNr is listed here because KreditorAnzeigen reads that cell from the selected row.
        grdKreditoren.EvrovanDGVColsNotInvisible = New String() {"LiefNr"}
        ' Clearing the data source first makes the grid rebind and rebuild its columns, even
        ' though the same binding source is assigned again.
        grdKreditoren.DataSource = Nothing
        grdKreditoren.DataSource = bsKreditoren

        ' The format calls below match columns by name, so the names must match the columns
        ' returned by GetKreditorenListe.
        grdKreditoren.SetColumnFormat("RechDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdKreditoren.SetColumnFormat("ValutaDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdKreditoren.SetColumnFormat("Nettobetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdKreditoren.SetColumnFormat("USTBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdKreditoren.SetColumnFormat("Bruttobetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdKreditoren.SetColumnFormat("ZahlungGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdKreditoren.SetColumnFormat("SkontoGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdKreditoren.SetColumnFormat("MinderungGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdKreditoren.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)

        ' The navigator shares the binding source, so its position moves with the grid.
        bNavKreditoren.BindingSource = bsKreditoren

        'Footer
        grdKreditorenFooter.SetFooterColumnBetragFormat("Nettobetrag")
        grdKreditorenFooter.SetFooterColumnBetragFormat("USTBetrag")
        grdKreditorenFooter.SetFooterColumnBetragFormat("Bruttobetrag")
        grdKreditorenFooter.SetFooterColumnBetragFormat("ZahlungGebucht")
        grdKreditorenFooter.SetFooterColumnBetragFormat("SkontoGebucht")
        grdKreditorenFooter.SetFooterColumnBetragFormat("MinderungGebucht")
        grdKreditorenFooter.SetFooterColumnBetragFormat("OPBetrag")
        grdKreditorenFooter.Refresh()

        'Setze Focus auf Liste, damit man bequemer mit den Pfeil-Tasten drin herumfahren kann.
        grdKreditoren.Focus()
    End Sub

#Region "PopupMenue"
    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Right OrElse KISBaum Is Nothing Then Exit Sub

        Me.CreatePopUpMenue()
    End Sub

    Private Sub grdKreditoren_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdKreditoren.CellMouseDown
        ' A negative row index is a header click and is ignored.
        If e.RowIndex < 0 Then Exit Sub

        If (e.Button = MouseButtons.Right) Then
            ' Makes the clicked row current before the popup reads the selected row for its label.
            bsKreditoren.Position = e.RowIndex
            Me.CreatePopUpMenue()
        End If
    End Sub

    Private Sub CreatePopUpMenue()
        Dim popupMenue As New PopUp(Me)

        ' The invoice entry is added only when a row is selected; the KISBaum entries are always
        ' appended.
        If grdKreditoren.SelectedRows.Count > 0 Then
            popupMenue.AddItem("Kreditor " & UtilString.NZ(grdKreditoren.SelectedRows(0).Cells("RechNr").Value) & " anzeigen",
                          "Kreditor",
                          AddressOf popUp_KreditorAnzeigen_Click)
        End If

        KISBaum.CreatePopUpMenue(popupMenue)
    End Sub
#End Region

    Private Sub KreditorAnzeigen()
        If grdKreditoren.SelectedRows.Count <= 0 Then Exit Sub

        Dim RechNummer As String = UtilString.NZ(grdKreditoren.SelectedRows(0).Cells("RechNr").Value)
        Dim LiefNr As Integer = CInt(UtilString.NZ(grdKreditoren.SelectedRows(0).Cells("LiefNr").Value))
        ' An empty invoice number or a supplier number of zero or less opens nothing.
        If UtilString.IsStringLeer(RechNummer) OrElse LiefNr <= 0 Then Exit Sub

        ' The wait cursor stays until ShowKreditor returns.
        Me.Cursor = Cursors.WaitCursor
        Dim Kreditor As New KISKreditor(RechNummer, LiefNr)

        Kreditor.ShowKreditor()
        Me.Cursor = Cursors.Default
    End Sub

#Region "Events"
    Private Sub btnKreditorAnzeigen_Click(sender As Object, e As EventArgs) Handles btnKreditorAnzeigen.Click
        KreditorAnzeigen()
    End Sub

    Protected Sub popUp_KreditorAnzeigen_Click(sender As Object, e As EventArgs)
        KreditorAnzeigen()
    End Sub
#End Region

End Class
