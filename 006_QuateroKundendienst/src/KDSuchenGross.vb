' Searches customer service data: the user enters a search word, may narrow it by where the match
' was found and by an entry from KD_MakrosKopf, and the results are bound to a grid through a
' binding source and navigator. Enter, the search button, or changing a filter while a word is
' present all lead to Suchen. Right-clicking a row selects it and opens a popup menu. The menu can
' show the customer's address, show the matching tree element, or export the results to Excel.
' Both show actions reuse one KDMain window kept in a field while it stays visible, and open a new
' one otherwise.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Kundendienst.Allgemein.KDConnect

Public Class KDSuchenGross
#Region "Variablendeklarationen"
    ''' <summary>
    ''' KDMain window opened from this search; reused while visible so repeated lookups go to the
    ''' same window instead of opening new ones.
    ''' </summary>
    Private _CurrentAnzeigeKDForm As KDMain
#End Region

#Region "allgemeines"

    ''' <summary>
    ''' LoadFormular runs after InitializeComponent because it fills combo boxes the designer
    ''' creates.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()
    End Sub

    Private Sub KDSuchenGross_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtSuchwort.Focus()
    End Sub

    Private Sub KDSuchenGross_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
#End Region

#Region "laden"
    ''' <summary>
    ''' Fills both filter combo boxes and starts each on -1, the blank entry, so a first search is
    ''' not narrowed by them.
    ''' </summary>
    Private Sub LoadFormular()
        'Suchwerte
        cmbInTyp.SetWerteliste("-1; ;1;Adresse;2;Anlage;21;Anlagebezeichnung;5;Vertrag;6;Positionen")
        cmbInTyp.SelectedValue = -1

        ' The UNION puts a blank row with Nr -1 in front of the real entries, matching the -1 that
        ' Suchen falls back to when nothing is selected.
        cmbAnlage.DataSource = Allgemein.KDConnect.SqlConnector.GetData("SELECT ' ' As Bezeichnung, -1 As Nr UNION ALL SELECT KD_MakrosKopf.Bezeichnung, KD_MakrosKopf.MakroID AS Nr FROM KD_MakrosKopf")
        cmbAnlage.DisplayMember = "Bezeichnung"
        cmbAnlage.ValueMember = "Nr"
        cmbAnlage.SelectedValue = -1

    End Sub

#End Region

#Region "eventhandler"

    Private Sub txtSuchwort_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuchwort.KeyDown
        If e.KeyCode = Keys.Enter Then
            Suchen()
        End If
    End Sub

    Private Sub btnSuche_Click(sender As System.Object, e As System.EventArgs) Handles btnSuche.Click
        Suchen()
    End Sub

    ''' <summary>
    ''' A filter change re-runs the search only if a word is already typed, so no empty-word message
    ''' box pops up.
    ''' </summary>
    Private Sub Combo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnlage.SelectionChangeCommitted, cmbInTyp.SelectionChangeCommitted
        If (UtilString.IsStringLeer(txtSuchwort.Text)) = False Then Suchen()
    End Sub

    Private Sub grdSuche_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdSuche.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks on the column header give a negative row index and are ignored.
            If e.RowIndex < 0 Then Exit Sub

            ' Selecting the row first makes it SelectedRows(0), which the popup entries and their
            ' handlers read.
            grdSuche.SelectRow(e.RowIndex)
            ShowPopUp()

        End If

    End Sub


#End Region

#Region "subs"

    Private Sub ShowPopUp()

        Dim _PopUp As New Quatero.Basis.Forms.PopUp(grdSuche)

        If grdSuche.SelectedRows.Count > 0 Then

            _PopUp.AddItem("Adresse " & grdSuche.SelectedRows(0).Cells("KdNr").Value & " anzeigen", "KD", AddressOf popUp_AdresseAnzeigen_Click)

            ' Hits found in an address get no second entry; other hits get one whose text reuses
            ' the "Gefunden in" value, e.g. "Vertrag anzeigen".
            If (UtilString.NZ(grdSuche.SelectedRows(0).Cells("Gefunden in").Value)) <> "Adresse" Then
                _PopUp.AddItem(grdSuche.SelectedRows(0).Cells("Gefunden in").Value & " anzeigen", AddressOf popUp_BaumElementAnzeigen_Click)
            End If
        End If

        ' The Excel entry is added even when no row is selected.
        _PopUp.AddItemSeperator()
        _PopUp.AddItem("Excel", "Excel", AddressOf popUp_ExportExcel_Click)

        _PopUp.Show()

    End Sub

    Private Sub Suchen()
        If UtilString.IsStringLeer(txtSuchwort.Text) Then
            MsgBox("Sie müssen ein Suchwort eingeben.", MsgBoxStyle.Exclamation, "Kundendienst Suchen")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' Empty combo values become -1, and the type value is cast to KDSucheDetailBaumTyp, so the
        ' values in the type list must match that enum.
        Me.bsErgebnis.DataSource = KDConnect.KD_SucheDetail(Me.txtSuchwort.Text, CType(UtilInt.NZ(Me.cmbInTyp.SelectedValue, -1), KDConnect.KDSucheDetailBaumTyp), UtilInt.NZ(Me.cmbAnlage.SelectedValue, -1))
        Me.bNavErgebnis.BindingSource = Me.bsErgebnis

        grdSuche.EvrovanDGVColsNotInvisible = New String() {"SortID", "AnlageID", "AnlageBaumID", "TypBaumID"}

        ' Clearing DataSource before rebinding makes the grid rebuild its columns for the new
        ' result before sorting by SortID.
        grdSuche.DataSource = Nothing
        grdSuche.DataSource = bsErgebnis
        grdSuche.Sort(grdSuche.Columns("SortID"), System.ComponentModel.ListSortDirection.Ascending)

        Cursor = Cursors.Default
    End Sub

    Private Sub SelektierteAdresseAnzeigen()
        If grdSuche.SelectedRows.Count > 0 Then
            Dim _KdNr As Integer = UtilInt.NZ(grdSuche.SelectedRows(0).Cells("KdNr").Value)
            ' A closed or hidden window counts as gone, so a new one is opened for the customer;
            ' otherwise the existing one switches to the address.
            If _CurrentAnzeigeKDForm Is Nothing OrElse _CurrentAnzeigeKDForm.Visible = False Then
                _CurrentAnzeigeKDForm = KDConnect.KundendienstNeuÖffnen(_KdNr)
            Else
                _CurrentAnzeigeKDForm.ShowAdresse(New Adresse(_KdNr, AdrGruppe.Kunde))
            End If
        End If
    End Sub

    Private Sub SelektiertesBaumElementAnzeigen()
        If grdSuche.SelectedRows.Count > 0 Then
            'KDNr holen
            Dim _KdNr As Integer = UtilInt.NZ(grdSuche.SelectedRows(0).Cells("KdNr").Value)

            'TypBaumID ermitteln
            Dim _TypBaumID As Integer = UtilInt.NZ(grdSuche.SelectedRows(0).Cells("TypBaumID").Value)

            If _CurrentAnzeigeKDForm Is Nothing OrElse _CurrentAnzeigeKDForm.Visible = False Then
                '1. Formular starten
                _CurrentAnzeigeKDForm = KDConnect.KundendienstNeuÖffnen(0)
                'Kunde und Element im Baum suchen
                _CurrentAnzeigeKDForm.ShowBaumElement(New Adresse(_KdNr, AdrGruppe.Kunde), _TypBaumID)
            Else
                'Kunde und Element im Baum suchen
                _CurrentAnzeigeKDForm.ShowBaumElement(New Adresse(_KdNr, AdrGruppe.Kunde), _TypBaumID)
            End If
        End If
    End Sub

    Private Sub ExportExcel()
        Dim ExcelCon As New Quatero.Basis.ExcelCon

        ' Export runs only if CheckExcel succeeds; otherwise nothing happens and no message is
        ' shown.
        If ExcelCon.CheckExcel Then
            ExcelCon.InvisibleColsColl = grdSuche.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.HeaderText)
            ExcelCon.NewWorkbook(Nothing)
            ' Exports from the binding source's table, the result Suchen bound, with the grid's
            ' hidden column header texts passed along.
            ExcelCon.Export(CType(Me.bsErgebnis.DataSource, System.Data.DataTable), True)
            ExcelCon.Show()
        End If
    End Sub

#End Region

#Region "popupHandler"

    ''' <summary>
    ''' Popup handlers registered in ShowPopUp; each calls the routine that reads the selected grid
    ''' row.
    ''' </summary>
    Protected Sub popUp_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektierteAdresseAnzeigen()
    End Sub

    Protected Sub popUp_BaumElementAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektiertesBaumElementAnzeigen()
    End Sub

    Protected Sub popUp_ExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ExportExcel()
    End Sub

#End Region

End Class
