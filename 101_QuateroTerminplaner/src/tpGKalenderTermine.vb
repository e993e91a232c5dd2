' Synchronises appointments between the local planner and a Google calendar through two grids: one
' for planner appointments and one for Google entries, both filled from the container held by
' GKalenderContainerTerminProvider. Each button calls a provider routine to load, transfer, import
' or fully reconcile, then rebuilds the affected grid with ShowTerminplanerTermine or
' ShowGoogleTermine and refreshes the last-sync labels through SetDatumStatus. The start date and
' filter flag come from tpGKalenderAbgleichProvider on Load and are written back on closing. Rows
' are coloured by their Status column while painting.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls

Public Class tpGKalenderTermine

    ''' <summary>
    ''' LoadFormular runs in the constructor, before Load, so the resource combobox already has data
    ''' and a selection when Load builds the button caption.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()
    End Sub

    Private Sub tpGKalenderTermine_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Restores the last start date and filter flag; the explicit caption call afterwards makes
        ' the button text match both restored values.
        dtpTermineVon.Value = tpGKalenderAbgleichProvider.Abgleich_TpTermineVon
        dtpTermineVon.Checked = tpGKalenderAbgleichProvider.Abgleich_TpTermineVonAktiv
        ShowTerminplanerTermine()
        ShowGoogleTermine()
        Call SetDatumStatus()
        SetButtonTpTermineLadenText()
        ' Import is only offered when the container already holds Google entries from an earlier
        ' fetch; otherwise the button keeps its designer state.
        If bsGTermine.Count > 0 Then
            btnGTermineImportieren.Enabled = True
        End If
    End Sub

    Private Sub tpGKalenderTermine_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only the date survives closing; the active flag is always reset, so the next opening
        ' starts with the date filter unchecked.
        tpGKalenderAbgleichProvider.Abgleich_TpTermineVon = dtpTermineVon.Value
        tpGKalenderAbgleichProvider.Abgleich_TpTermineVonAktiv = False
    End Sub

    Private Sub LoadFormular()
        ' RessourceID Combobox füllen und sinnvolles Default setzen
        cmbTpRessourceId.DataSource = tpConnect.SqlConnector.GetData("SELECT Bezeichnung, RessourceID FROM pm_Objekte WHERE Aktiviert=1 AND LEN(isnull(GKalenderID, '')) > 0 ")
        cmbTpRessourceId.DisplayMember = "Bezeichnung"
        cmbTpRessourceId.ValueMember = "RessourceID"

        ' With no matching objects the selection is left alone, so SelectedValue stays Nothing and
        ' reaches the loader only after UtilInt.NZ.
        If CType(cmbTpRessourceId.DataSource, DataTable).Rows.Count > 0 Then
            cmbTpRessourceId.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Full reconciliation in both directions, after which both grids and both status labels are
    ''' rebuilt.
    ''' </summary>
    Private Sub btnAlleAbgleichen_Click(sender As Object, e As EventArgs) Handles btnAlleAbgleichen.Click
        Me.Cursor = Cursors.WaitCursor
        tpGKalenderAbgleichProvider.AlleTermineAbgleichen()
        ShowTerminplanerTermine()
        ShowGoogleTermine()
        Call SetDatumStatus()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnGTermineImportieren_Click(sender As Object, e As EventArgs) Handles btnGTermineImportieren.Click
        Me.Cursor = Cursors.WaitCursor
        ' The history entry is written as a Google-side single sync before the import itself runs.
        GKalenderHistorieProvider.HistorieEintragAnlegen(GKalenderHistorieProvider.AbgleichAblauf.EinzelabgleichGoogle)
        tpGKalenderAbgleichProvider.GoogleTermineImportieren()
        ShowGoogleTermine()
        Call SetDatumStatus()
        ' Disabled after importing so the same container cannot be imported twice; only a new
        ' fetch with results enables it again.
        btnGTermineImportieren.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub btnErstübernahme_Click(sender As Object, e As EventArgs) Handles btnErstübernahme.Click
        ' The count comes from the binding source, so the prompt reflects exactly the rows
        ' currently shown in the planner grid; only Yes continues.
        If bsTpTermine.Count > 0 Then
            Dim antwort As EvrovanMsgBoxResult
            antwort = EvrovanMsgBox.Show(bsTpTermine.Count & " Termine in der Auswahl. Diese an Google übertragen?", EvrovanMsgBoxStyle.ButtonYesNo, "Übertragen", "Abbrechen", "Termine Erstübernahme")
            If antwort = EvrovanMsgBoxResult.EvrovanYes Then
                Me.Cursor = Cursors.WaitCursor
                ' Zeitpunkt des Abgleichs speichern
                GKalenderHistorieProvider.HistorieEintragAnlegen(GKalenderHistorieProvider.AbgleichAblauf.EinzelabgleichTerminplaner)
                If tpGKalenderAbgleichProvider.TpTermineAnGoogleÜbertragen() = True Then
                End If
                ' Reloads with the same date and resource filter so the grid shows the state after
                ' the transfer; the button stays disabled until the next load returns rows.
                TerminplanerTermineLaden()
                Me.btnErstübernahme.Enabled = False
                Me.Cursor = Cursors.Default
            End If
        Else
            MsgBox("Es wurden keine Termine zu Ihrer Auswahl gefunden." & vbCrLf & "Termine nicht übermittelt.", vbExclamation, "Termine Erstübernahme")
        End If
    End Sub

    Private Sub btnTerminplanerLaden_Click(sender As Object, e As EventArgs) Handles btnTerminplanerLaden.Click
        TerminplanerTermineLaden()
        ' Only enables the first transfer; an empty result does not disable a button that is
        ' already enabled.
        If bsTpTermine.Count > 0 Then
            btnErstübernahme.Enabled = True
        End If
    End Sub


    Private Sub btnGTermineAbrufen_Click(sender As Object, e As EventArgs) Handles btnGTermineAbrufen.Click
        Me.Cursor = Cursors.WaitCursor
        ' Fetches Google entries into the shared container; the import button is enabled only if
        ' the fetch produced rows.
        GKalenderContainerTerminProvider.LoadGoogleTermineToContainer()
        ShowGoogleTermine()
        Call SetDatumStatus()
        If bsGTermine.Count > 0 Then
            btnGTermineImportieren.Enabled = True
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TerminplanerTermineLaden()
        Me.Cursor = Cursors.WaitCursor
        ' The checkbox state decides whether the date is used as a filter; when unchecked the
        ' caption announces that changed appointments are loaded.
        GKalenderContainerTerminProvider.LoadTpTermineToContainer(dtpTermineVon.Checked, dtpTermineVon.Value, UtilInt.NZ(cmbTpRessourceId.SelectedValue))
        ShowTerminplanerTermine()
        Call SetDatumStatus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowGoogleTermine()
        Dim mydv As DataTable
        ' Both grids draw from the same container, distinguished by TerminAbleichArt. Resetting
        ' DataSource to Nothing forces a full rebind, and the table must contain the ID and
        ' Geändert columns or the column lookups below fail.
        mydv = GKalenderContainerTerminProvider.GetContainerDataView(tpGKalenderAbgleichProvider.TerminAbleichArt.GoogleTermin)
        bsGTermine.DataSource = mydv
        bNavGTermine.BindingSource = bsGTermine
        grdGTermine.DataSource = Nothing
        grdGTermine.DataSource = bsGTermine
        grdGTermine.EvrovanDGVColsNotInvisible = {"ID"}
        grdGTermine.Columns("ID").Visible = False '' Spalte nicht anzeigen
        grdGTermine.Columns("Geändert").DefaultCellStyle.Format = "dd.MM.yyyy HH:mm:ss"
    End Sub

    Private Sub ShowTerminplanerTermine()
        Dim mydv As DataTable
        ' Same binding steps as for the Google grid, using the planner entries of the container.
        mydv = GKalenderContainerTerminProvider.GetContainerDataView(tpGKalenderAbgleichProvider.TerminAbleichArt.TerminplanerTermin)
        bsTpTermine.DataSource = mydv
        bNavTpTermine.BindingSource = bsTpTermine
        grdTpTermine.DataSource = Nothing
        grdTpTermine.DataSource = bsTpTermine
        grdTpTermine.EvrovanDGVColsNotInvisible = {"ID"}
        grdTpTermine.Columns("ID").Visible = False '' Spalte nicht anzeigen
        grdTpTermine.Columns("Geändert").DefaultCellStyle.Format = "dd.MM.yyyy HH:mm:ss"
    End Sub

    Private Sub SetDatumStatus()
        Dim datumsstring As String
        Dim MyDate As DateTime

        ' tp Datum 
        MyDate = tpGKalenderAbgleichProvider.Abgleich_TpLastChanged
        ' The sentinel date compared here is shown as "Bisher nicht!"; any other value is printed
        ' as short date plus short time in the current culture.
        If MyDate = #12/31/1899# Then
            datumsstring = "Bisher nicht!"
        Else
            datumsstring = MyDate.ToShortDateString & " " & MyDate.ToShortTimeString
        End If
        lblDatumStatusTp.Text = "Letzter Abgleich: " & datumsstring

        ' GoogleKal Datum
        MyDate = tpGKalenderAbgleichProvider.Abgleich_GKalLastChanged
        If MyDate = #12/31/1899# Then
            datumsstring = "Bisher nicht!"
        Else
            datumsstring = MyDate.ToShortDateString & " " & MyDate.ToShortTimeString
        End If
        lblDatumStatusGKal.Text = "Letzter Abgleich: " & datumsstring
    End Sub

    ''' <summary>
    ''' Header cells (RowIndex -1) are skipped; Status is compared with the enum names, so a row
    ''' with Status "Neu" gets a light green background and a darker green selection. An empty
    ''' status keeps the default style, and an unrecognised one only gets black selection text.
    ''' </summary>
    Private Sub grdTermine_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdTpTermine.CellPainting, grdGTermine.CellPainting
        ' geändert oder gelöscht anfärben
        If e.RowIndex >= 0 Then
            Dim grdView As DataGridView = TryCast(sender, DataGridView)
            If grdView Is Nothing Then
                Return
            End If
            Dim myStatus As String = UtilString.NZ(grdView.Item("Status", e.RowIndex).Value)

            If myStatus = "" Then

            Else
                e.CellStyle.SelectionForeColor = Color.Black

                If myStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Neu.ToString Then
                    e.CellStyle.BackColor = ColorTranslator.FromWin32(RGB(191, 242, 200))
                    e.CellStyle.SelectionBackColor = ColorTranslator.FromWin32(RGB(92, 205, 148))

                ElseIf myStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Bearbeitet.ToString Then
                    e.CellStyle.BackColor = Color.LightBlue
                    e.CellStyle.SelectionBackColor = ColorTranslator.FromWin32(RGB(116, 162, 181))
                ElseIf myStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Gelöscht.ToString Then
                    e.CellStyle.BackColor = Color.LightCoral
                    e.CellStyle.SelectionBackColor = Color.IndianRed

                End If
            End If
        End If
    End Sub


    Private Sub dtpTermineVon_ValueChanged(sender As Object, e As EventArgs) Handles dtpTermineVon.ValueChanged
        SetButtonTpTermineLadenText()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user selection, not on the programmatic SelectedIndex
    ''' in LoadFormular, which is why Load sets the caption itself.
    ''' </summary>
    Private Sub cmbTpRessourceId_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTpRessourceId.SelectionChangeCommitted
        SetButtonTpTermineLadenText()
    End Sub


    ''' <summary>
    ''' With the filter checked the caption reads "&lt;resource&gt; Termine ab &lt;short date&gt;
    ''' laden", taken from the combobox text and the picker value.
    ''' </summary>
    Private Sub SetButtonTpTermineLadenText()
        If dtpTermineVon.Checked Then
            btnTerminplanerLaden.Text = cmbTpRessourceId.Text & " Termine ab " & dtpTermineVon.Value.ToShortDateString & " laden"
        Else
            btnTerminplanerLaden.Text = "Geänderte Termine laden"
        End If
    End Sub

End Class
