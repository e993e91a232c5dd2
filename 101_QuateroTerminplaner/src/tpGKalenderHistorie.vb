' Shows the sync history as a master-detail view. Header rows from GKalenderHistorieProvider fill
' the upper grid, sorted newest date first, and the current header's ID loads its detail rows into
' the lower grid. Load first calls HistorieSätzeChecken, then binds both grids, and only then
' clears _InitForm. Detail rows are colored by their AbgleichStatusText.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls

Public Class tpGKalenderHistorie

    ''' <summary>
    ''' Stays True during Load so that CurrentChanged events raised while binding do not load
    ''' details; ShowData loads the first details itself.
    ''' </summary>
    Private _InitForm As Boolean = True

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Private Sub tpGKalenderHistorie_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        GKalenderHistorieProvider.HistorieSätzeChecken
        ShowData
        _InitForm = False
    End Sub

    Private Sub ShowData
        Me.bsKopf.DataSource  = GKalenderHistorieProvider.GetKopfSätzeView
        Me.bNavSyncsKopf.BindingSource = Me.bsKopf
        ' Clearing DataSource first makes the grid drop its old binding before it binds again.
        Me.grdSyncsKopf.DataSource = Nothing
        Me.grdSyncsKopf.DataSource = Me.bsKopf

        Me.grdSyncsKopf.EvrovanDGVColsNotInvisible = New String() {"ID"}
        Me.grdSyncsKopf.Columns("ID").Visible = False
        Me.grdSyncsKopf.Columns("Anzahl").HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdSyncsKopf.Columns("Anzahl").DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        ' Sorting after binding makes row 0 the newest header, which is the row selected below.
        grdSyncsKopf.Sort(Me.grdSyncsKopf.Columns("Datum"), System.ComponentModel.ListSortDirection.Descending)

        ' Stays 0 when the grid is empty or no row ends up selected, so ShowDetails(0) is called.
        Dim IDKopf As Int32
        If Me.grdSyncsKopf.RowCount > 0 Then
            Me.grdSyncsKopf.SelectRow(0)
            If Me.grdSyncsKopf.SelectedRows.Count > 0 Then
                IDKopf = UtilInt.NZ(Me.grdSyncsKopf.SelectedRows(0).Cells("ID").Value)
            End If
        End If
        ShowDetails(IDKopf)
    End Sub

    Private Sub ShowDetails (IDKopf As Int32)
        Me.bsDetailTermine.DataSource = GKalenderHistorieProvider.GetDetailSätzeView(IDKopf)
        Me.bNavSyncDetailTermine.BindingSource = Me.bsDetailTermine
        Me.grdSyncDetailsTermine.DataSource = Nothing
        Me.grdSyncDetailsTermine.DataSource = Me.bsDetailTermine

        grdSyncDetailsTermine.EvrovanDGVColsNotInvisible = New String() {"ID"}
        Me.grdSyncDetailsTermine.Columns("ID").Visible = False
    End Sub

    Private Sub bsKopf_CurrentChanged(sender As Object, e As System.EventArgs) Handles bsKopf.CurrentChanged
        If _InitForm Then Return
        ' After Load, each change of the current header row reloads the details for that row's ID.
        ShowDetails(UtilControlsCore.GetPropertyInt(bsKopf, "ID"))
    End Sub

    Private Sub grdSyncDetailsTermine_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdSyncDetailsTermine.CellPainting
        ' RowIndex is -1 for the column header row.
        If e.RowIndex < 0 Then Return ' Kopfzeile ... nix tun
        Dim dg As DataGridView
        dg = TryCast(sender, DataGridView)
        If dg Is Nothing Then Return
        Dim abgleichStatus As String
        ' The status comes from the row, not the cell, so every cell in a row gets the same
        ' colors. An empty status keeps the default style.
        abgleichStatus = UtilString.NZ(dg.Item("AbgleichStatusText", e.RowIndex).Value)
        If abgleichStatus <> "" Then
            e.CellStyle.SelectionForeColor = System.Drawing.Color.Black
            If abgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Neu.ToString Then
                ' RGB packs the color as a Win32 integer, which FromWin32 turns back into a Color.
                e.CellStyle.BackColor = Drawing.ColorTranslator.FromWin32(RGB(191, 242, 200))
                e.CellStyle.SelectionBackColor = Drawing.ColorTranslator.FromWin32(RGB(92, 205, 148))
            Else
                If abgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Bearbeitet.ToString Then
                    e.CellStyle.BackColor = Drawing.Color.LightBlue
                    e.CellStyle.SelectionBackColor = Drawing.ColorTranslator.FromWin32(RGB(116, 162, 181))
                Else
                    ' Any other status keeps the default back colors but still gets black
                    ' selection text.
                    If abgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Gelöscht.ToString Then
                        e.CellStyle.BackColor = Drawing.Color.LightCoral
                        e.CellStyle.SelectionBackColor = Drawing.Color.IndianRed
                    End If
                End If
            End If
        End If
    End Sub

End Class
