' Shows a read-only history of orders fetched from the web service in a grid, with sorting through
' a dropdown or a right-click menu and filtering through a separate filter window. On load, the
' sort dropdown is filled and grdWarenkorbSetzen fetches the orders, binds them through BSWaren
' and formats the grid. Sorting, filtering and refreshing all go through grdWEBSortieren or
' grdWarenkorbSetzen, which reapply the row formatting afterwards. Option Compare Text makes the
' string comparisons here case-insensitive, including the Select Case keys and the image key
' check.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.RegieDaten
Imports Quatero.RegieDaten.RegieAuftrag
Imports Quatero.RegieDaten.EvrovanWarenKorb

Public Class Warenkorb_Historie

    ''' <summary>
    ''' Parent form; grdWarenkorbSetzen writes progress text through its StatusAnzeigen, so it must
    ''' be set before Load.
    ''' </summary>
    Private m_Warenkorb As Warenkorb
    ''' <summary>
    ''' Result of the latest fetch; its DataTable is what the grid shows, and each refresh or filter
    ''' replaces it.
    ''' </summary>
    Private m_grdWarenkorbSQLRe As SqlConnectResult
    ''' <summary>
    ''' Shared helper that applies the row formatting after each load and after each sort.
    ''' </summary>
    Private m_ctrlsBesetzen As New ControlsBesetzen

    Sub New(ByVal frm As Warenkorb)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Warenkorb = frm
    End Sub


#Region "Controls Besetzen"

    Private Sub drpStatusBesetzen()
        ' grdWarenkorbSetzen calls this before binding the data, passing the column name
        ' col_WEB_Status and the open order type.
        Form_Funktionen.drpStatusBesetzen(grdWarenkorb, "col_WEB_Status", WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Offen)
    End Sub

    Private Sub drpSortierungSetzen()
        Dim CtrlsBesetzen As New ControlsBesetzen

        CtrlsBesetzen.SortierungWarenkorbWEBSetzen(drpSortierung_WEB)
    End Sub

    Private Sub grdWarenkorbFormatieren()

        ' Selecting row 0 is done only when rows exist, but the formatting below runs even for an
        ' empty result.
        If grdWarenkorb.Rows.Count > 0 Then

            grdWarenkorb.SetColumnsReadOnly()

            grdWarenkorb.Rows.Item(0).Selected = True

        End If

        m_ctrlsBesetzen.MakeWurstFingerGrid(grdWarenkorb, VorgabenVerwalten.globalVorgaben.Warenkorb_AnzWEB_DoppelteZeilen)

        grdWarenkorb.Refresh()

    End Sub

    Private Sub grdWarenkorb_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdWarenkorb.CellPainting
        ' Row colours are decided per cell at paint time by the shared helper, so they follow the
        ' rows through sorting.
        ControlsBesetzen.WarenkorbZeilenFarbeSetzen(grdWarenkorb, e)
    End Sub

#End Region

#Region "Sortieren"

    ''' <summary>
    ''' The button's image key "PfeilNachUnten" means ascending; any other key, including none,
    ''' gives descending.
    ''' </summary>
    Private Function getSortDirection_grdWEB() As System.ComponentModel.ListSortDirection

        If btnSortWEB.EvrovanImageKey = "PfeilNachUnten" Then
            Return System.ComponentModel.ListSortDirection.Ascending
        Else
            Return System.ComponentModel.ListSortDirection.Descending
        End If

    End Function

    ''' <summary>
    ''' Unknown keys leave the order unchanged, but the formatting is still reapplied; errors are
    ''' only shown in debug builds. Example: "termin" matches "Termin" under Option Compare Text and
    ''' sorts by col_WEB_AnlageDatum.
    ''' </summary>
    Private Sub grdWEBSortieren(ByVal SortierenNach As String)

        Try
            Select Case SortierenNach
                Case "Vorgang"
                    grdWarenkorb.Sort(grdWarenkorb.Columns("col_WEB_Vorgang"), getSortDirection_grdWEB)
                Case "Termin"
                    grdWarenkorb.Sort(grdWarenkorb.Columns("col_WEB_AnlageDatum"), getSortDirection_grdWEB)
                Case "Ort"
                    grdWarenkorb.Sort(grdWarenkorb.Columns("col_WEB_Arbeit_Ort"), getSortDirection_grdWEB)
                Case "Monteur"
                    grdWarenkorb.Sort(grdWarenkorb.Columns("col_WEB_FuerMitarbeiter"), getSortDirection_grdWEB)
                Case "Status"
                    grdWarenkorb.Sort(grdWarenkorb.Columns("col_WEB_Status"), getSortDirection_grdWEB)
            End Select

        Catch ex As System.Exception
            If App.IsDebug Then MsgBox(ex.ToString)
        End Try

        m_ctrlsBesetzen.MakeWurstFingerGrid(grdWarenkorb, VorgabenVerwalten.globalVorgaben.Warenkorb_AnzWEB_DoppelteZeilen)

    End Sub

    Private Sub popUp_Sort_WEB_Vorgang_click()
        grdWEBSortieren("Vorgang")
    End Sub
    Private Sub popUp_Sort_WEB_Mitarbeiter_click()
        grdWEBSortieren("Monteur")
    End Sub

    Private Sub popUp_Sort_WEB_Ort_click()
        grdWEBSortieren("Ort")
    End Sub

    Private Sub popUp_Sort_WEB_Termin_click()
        grdWEBSortieren("Termin")
    End Sub

    Private Sub popUp_Sort_click()

    End Sub

    Private Sub popUp_Sort_WEB_Status_click()
        grdWEBSortieren("Status")
    End Sub

    Private Sub popUp_Filter_WEB_click()
        ' The filter window gets grdWeb_Filtern as its callback, so applying a filter reloads this
        ' grid.
        Dim Filter As New Warenkorb_Filter(AddressOf grdWeb_Filtern, RegieDaten.RegieAuftrag.DatenStandOrt.WEB)

        Filter.StartusAnzeigenAb = WebService.TelbeNia.NotebookAbgleich.StatusTyp.LeistungErbracht

        ' Runs after the threshold is set and before the window is shown.
        Filter.StatusAnzeigeUpdate()

        Filter.Show()
    End Sub

    ''' <summary>
    ''' Reloads with the default filter, which drops any filter applied earlier.
    ''' </summary>
    Private Sub popUp_AufträgeWEB_Aktualisieren()
        grdWarenkorbSetzen()
    End Sub

#End Region

#Region "Grid(s) Setzen"

    ''' <summary>
    ''' Entry point for the filter window; strFilter is a condition that grdWarenkorbSetzen extends
    ''' and passes on.
    ''' </summary>
    Public Sub grdWeb_Filtern(ByVal strFilter As String)
        grdWarenkorbSetzen(strFilter)
    End Sub

    ''' <summary>
    ''' The default "1=1" is always true, so appending " AND Status &gt; ..." still gives a valid
    ''' condition, e.g. "1=1 AND Status &gt;" followed by the value of Neu.
    ''' </summary>
    Private Sub grdWarenkorbSetzen(Optional ByVal strFilter As String = "1=1")

        m_Warenkorb.StatusAnzeigen("Aufträge vom quatero Webservice abrufen", False)

        Dim wk As New EvrovanWarenKorb(WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Alle)

        Dim wkAufträge As New EvrovanWarenKorb.AuftragsListe(wk)

        grdWarenkorb.AutoGenerateColumns = False

        drpStatusBesetzen()

        ' wird in der Hist nur ausgelesen - deshalb immer alle Stati abrufen
        strFilter = strFilter & " AND Status >" & WebService.TelbeNia.NotebookAbgleich.StatusTyp.Neu

        Debug.Print("grdWarenkorbSetzen in Historie  -> dann AuftragsListeAbrufen")

        wkAufträge.StatusTyp = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Alle

        ' The resulting table keeps only orders whose status is above Neu, on top of any caller
        ' filter.
        m_grdWarenkorbSQLRe = wkAufträge.AuftragsListeAbrufen(strFilter, True, False, False)

        BSWaren.DataSource = m_grdWarenkorbSQLRe.DataTable

        bNavWarenkorb.BindingSource = BSWaren

        ' The grid is bound to the DataTable itself, while the navigator uses BSWaren.
        grdWarenkorb.DataSource = BSWaren.DataSource

        grdWarenkorbFormatieren()

        m_Warenkorb.StatusAnzeigen("Aufträge wurden abgerufen", False)


    End Sub

#End Region

    Private Sub grdWarenkorb_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWarenkorb.MouseClick

        Dim yColumnIndex = grdWarenkorb.HitTest(e.X, e.Y).ColumnIndex
        Dim yRowIndex = grdWarenkorb.HitTest(e.X, e.Y).RowIndex

        ' HitTest gives -1 on the header or empty space, so those clicks are ignored.
        If yRowIndex < 0 Then
            Exit Sub
        End If

        ' The clicked row is selected first, so a right-click also moves the selection before the
        ' menu opens.
        grdWarenkorb.Rows.Item(yRowIndex).Selected = True

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim popUpMenu As New PopUp(Me)

            ' This first entry's handler is empty, so clicking it does nothing.
            popUpMenu.AddItem("Sortieren...", AddressOf popUp_Sort_click)
            popUpMenu.AddItem("Vorgang", AddressOf popUp_Sort_WEB_Vorgang_click)
            popUpMenu.AddItem("Monteur", AddressOf popUp_Sort_WEB_Mitarbeiter_click)
            popUpMenu.AddItem("Termin", AddressOf popUp_Sort_WEB_Termin_click)
            popUpMenu.AddItem("Ort", AddressOf popUp_Sort_WEB_Ort_click)
            popUpMenu.AddItem("Status", AddressOf popUp_Sort_WEB_Status_click)
            popUpMenu.AddItemSeperator()
            popUpMenu.AddItem("Filter", "", AddressOf popUp_Filter_WEB_click)
            popUpMenu.AddItemSeperator()
            popUpMenu.AddItem("Ansicht aktualisieren", "", AddressOf popUp_AufträgeWEB_Aktualisieren)

            popUpMenu.Show()

        End If

    End Sub

    Private Sub drpSortierung_WEB_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpSortierung_WEB.SelectionChangeCommitted
        ' The dropdown text must equal one of the five keys in grdWEBSortieren to change the
        ' order.
        grdWEBSortieren(UtilString.NZ(drpSortierung_WEB.SelectedText))
    End Sub

    Private Sub Warenkorb_Historie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The dropdown is filled before the first fetch.
        drpSortierungSetzen()

        grdWarenkorbSetzen()
    End Sub

    Private Sub grdWarenkorb_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWarenkorb.CellContentClick

    End Sub
End Class
