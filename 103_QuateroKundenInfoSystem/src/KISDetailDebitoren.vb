' Shows the debtor invoices of one address in a grid, with formatted date and amount columns,
' column totals in a footer, and a navigator bound to the same BindingSource. ShowKreditoren loads
' the list for an address and rebinds grid, footer and navigator. Right-clicks on the form or on a
' grid row build a context menu. The menu's own entry and the button both lead to DebitorAnzeigen,
' which opens the selected invoice by its RechNr. The tree provider passed to the constructor adds
' its own entries to every menu this form builds.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Controls

''' <summary>
''' Klasse zum Anzeigen der Debitoren einer Adresse
''' </summary>
Public Class KISDetailDebitoren
    Inherits EvrovanForm
    Implements IKISDetailForm

#Region "Eigenschaften"

    ''' <summary>
    ''' Holds the address last passed to ShowKreditoren, which uses it for the list query.
    ''' </summary>
    Private _Adresse As Adresse
    ''' <summary>
    ''' Adresse, die angezeigt werden soll
    ''' </summary>
    Public Property Adresse() As Adresse
        Get
            Return _Adresse
        End Get
        Set(ByVal value As Adresse)
            _Adresse = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used.
    ''' </summary>
    Private _MainForm As IBaumKISMainForm
    ''' <summary>
    ''' Eigenschaft für die Instanz des Hauptforms
    ''' </summary>
    Public Property MainForm() As IBaumKISMainForm
        Get
            Return _MainForm
        End Get
        Set(ByVal value As IBaumKISMainForm)
            _MainForm = value
        End Set
    End Property

    ''' <summary>
    ''' When Nothing, a right-click on the form opens no menu, because CreatePopUpMenue passes the
    ''' menu to this provider.
    ''' </summary>
    Private _KISBaum As KISBaumProvider
    ''' <summary>
    ''' Eigenschaft für die Instanz des KIS-Baums
    ''' </summary>
    Public Property KISBaum() As KISBaumProvider
        Get
            Return _KISBaum
        End Get
        Set(ByVal value As KISBaumProvider)
            _KISBaum = value
        End Set
    End Property

#End Region

#Region "New"

    ''' <summary>
    ''' Ohne Übergabe des Haupformfensters und des KIS-Baums
    ''' </summary>
    Public Sub New()
        ' Delegates with both references as Nothing, so the form works without a main form or
        ' tree, but without the form-level context menu.
        MyClass.New(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Mit Übergabe des Hauptformfensters und des KIS-Baums
    ''' </summary>
    ''' <param name="MainForm">Instanz des Formulars KISBaumUebersicht</param>
    ''' <param name="KISBaum">Instanz des Trägers der Baumstruktur KISBaum</param>
    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.MainForm = MainForm
        ' The help context is set on the main form, not on this form, and only when a main form
        ' was passed.
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        ' Enabling the mouse-down option and registering the handler makes right-clicks on the
        ' form itself reach Form_MouseDown, apart from the grid's own cell events.
        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = New MouseEventHandler(AddressOf Form_MouseDown)
    End Sub

#End Region

#Region "Debitoren anzeigen"

    ''' <summary>
    ''' Anzeigen der Debitoren im Grid
    ''' </summary>
    ''' <param name="Adr">Adresse, zu der man die Debitoren anzeigen möchte</param>
    Public Sub ShowKreditoren(ByVal Adr As Adresse)
        ' With no address the previous list stays untouched and nothing is saved or rebound.
        If Adr Is Nothing Then
            Exit Sub
        End If

        ' die Adresse speichern
        Me.Adresse = Adr

        ' Optionen des Grid speichern, wenn die Anderung bereits vorgenommen wurde
        If grdDebitoren.ColumnCount > 0 Then
            ' On the first call the grid has no columns yet, so there is nothing to save; from the
            ' second address on, the current layout is saved before the rebind.
            grdDebitoren.SaveOptions()
        End If

        ' die Debitorenliste anzeigen
        Dim debitoren As DataTable = KISConnect.GetDebitorenListe(Me.Adresse)
        ' The grid and the navigator both bind through this BindingSource, so the row position is
        ' shared by grid, navigator and the right-click handling.
        bsDebitoren.DataSource = debitoren
        grdDebitoren.EvrovanDGVColsNotInvisible = New String() {"KdNr"}
        ' Clearing the source first makes the grid rebuild its columns from the new table; the
        ' column formats below are set by name and therefore need those columns to exist.
        grdDebitoren.DataSource = Nothing
        grdDebitoren.DataSource = bsDebitoren

        ' Formatierung der Spalten, die ein Datum und Beträge enthalten
        grdDebitoren.SetColumnFormat("RechDatum", EvrovanDataGridViewColumnFormat.Datum)
        ' Each format call addresses a column by its name in the returned table, so renaming a
        ' column in the query needs the same change here and in the footer list.
        grdDebitoren.SetColumnFormat("ZahlDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdDebitoren.SetColumnFormat("MahnDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdDebitoren.SetColumnFormat("Nettobetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("USTBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("Bruttobetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("ZahlungGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("SkontoGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("MinderungGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("SicherheitGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("MahngebührGebucht", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("OPBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("Material", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("Lohn", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("Wartung", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("Sonderwartung", EvrovanDataGridViewColumnFormat.Betrag)
        grdDebitoren.SetColumnFormat("Fremdleistung", EvrovanDataGridViewColumnFormat.Betrag)

        ' BindingSource an die Navigationsleiste binden
        bNavDebitoren.BindingSource = bsDebitoren

        ' Summen im Footer anzeigen
        grdDebitorenFooter.SetFooterColumnBetragFormat("Nettobetrag")
        ' The footer total columns match the amount columns formatted above; the date columns get
        ' no total.
        grdDebitorenFooter.SetFooterColumnBetragFormat("USTBetrag")
        grdDebitorenFooter.SetFooterColumnBetragFormat("Bruttobetrag")
        grdDebitorenFooter.SetFooterColumnBetragFormat("ZahlungGebucht")
        grdDebitorenFooter.SetFooterColumnBetragFormat("SkontoGebucht")
        grdDebitorenFooter.SetFooterColumnBetragFormat("MinderungGebucht")
        grdDebitorenFooter.SetFooterColumnBetragFormat("SicherheitGebucht")
        grdDebitorenFooter.SetFooterColumnBetragFormat("MahngebührGebucht")
        grdDebitorenFooter.SetFooterColumnBetragFormat("OPBetrag")
        grdDebitorenFooter.SetFooterColumnBetragFormat("Material")
        grdDebitorenFooter.SetFooterColumnBetragFormat("Lohn")
        grdDebitorenFooter.SetFooterColumnBetragFormat("Wartung")
        grdDebitorenFooter.SetFooterColumnBetragFormat("Sonderwartung")
        grdDebitorenFooter.SetFooterColumnBetragFormat("Fremdleistung")

        ' Footer aktualisieren
        grdDebitorenFooter.Refresh()

        ' Fokus auf das Grid setzen
        grdDebitoren.Focus()
    End Sub

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Only the right button counts, and only when a tree provider exists, because the menu is
    ''' completed by KISBaum.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not KISBaum Is Nothing Then
                CreatePopUpMenue()
            End If
        End If
    End Sub

    Private Sub grdDebitoren_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdDebitoren.CellMouseDown
        ' Row index -1 is the header row, which opens no menu.
        If e.RowIndex >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Moving the BindingSource makes the clicked row the current one before the menu
                ' reads the selected row for its entry text.
                bsDebitoren.Position = e.RowIndex
                CreatePopUpMenue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The invoice entry uses the first selected row's RechNr in its caption; without a selection
    ''' only the tree entries appear.
    ''' </summary>
    Private Sub CreatePopUpMenue()
        ' PopUpMenü erzeugen
        Dim popUpMenu As New PopUp(Me)

        If grdDebitoren.SelectedRows.Count > 0 Then
            popUpMenu.AddItem("Debitor " + NZ(grdDebitoren.SelectedRows(0).Cells("RechNr").Value) + " anzeigen", "Debitor", New EventHandler(AddressOf popUp_DebitorAnzeigen_Click))
        End If

        ' Menüeinträge hinzufügen
        KISBaum.CreatePopUpMenue(popUpMenu)
    End Sub

    ''' <summary>
    ''' Shared by the button and the context menu, so both keep the same selection and empty-number
    ''' checks.
    ''' </summary>
    Private Sub DebitorAnzeigen()

        ' Auswahl abfragen
        If grdDebitoren.SelectedRows.Count <= 0 Then Exit Sub

        Dim DebitorenNr As String = NZ(grdDebitoren.SelectedRows(0).Cells("RechNr").Value)
        ' An empty invoice number would give nothing to look up, so no invoice window is opened.
        If IsStringLeer(DebitorenNr) Then Exit Sub

        ' Mauszeiger als Wartesymbol anzeigen
        Me.Cursor = Cursors.WaitCursor

        ' ShowDebitor runs before the cursor is reset, so the wait cursor stays for as long as
        ' that call takes.
        Dim kisdebitor As New KISDebitor(DebitorenNr)
        kisdebitor.ShowDebitor()

        ' Mauszeiger wieder normal
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The button ignores the right-click menu and works on whatever row is currently selected.
    ''' </summary>
    Private Sub btnDebitorAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitorAnzeigen.Click
        DebitorAnzeigen()
    End Sub

#End Region

#Region "PopUp"

    ''' <summary>
    ''' Attached to the menu entry in CreatePopUpMenue; by then a right-click on a row has already
    ''' moved the current position to that row.
    ''' </summary>
    Protected Sub popUp_DebitorAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DebitorAnzeigen()
    End Sub

#End Region

End Class
