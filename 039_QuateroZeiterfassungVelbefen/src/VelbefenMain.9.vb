' Chains the form's background workers and wires its buttons to them. Completing the week-interval
' worker shows or updates the wait dialog, then starts the day-deviation worker. When that worker
' finishes, the dialog closes and EndLoad runs. Each _RunWorker helper starts its worker only when
' it is idle, so a request made while it runs is dropped rather than queued.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls


Partial Public Class VelbefenMain
    Inherits EvrovanForm
    'Startet Refresh
    Private Sub BWGetWochenint_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetWochenint.RunWorkerCompleted

        ' An earlier step of the chain may already have opened the dialog; it is reused, and only
        ' its text and picture change. DoEvents lets the dialog repaint before the next worker
        ' starts.
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Vergleiche Tagesintervalle ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Tagesintervalle ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            Application.DoEvents()
        End If
        ' The next step of the chain starts only after the week-interval worker has finished.
        BWGetTagesabw_RunWorker()
    End Sub
    ' Holt die Tagesabwichungen und Wochenintervalle von der Cloud
    Private Sub BWGetTagesabw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetTagesint.DoWork
        ' Runs on the worker thread.
        GetTagesabw()
    End Sub
    Private Sub BWGetTagesabw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetTagesint.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.Close()
        End If
        ' Cleared so the next chain creates a new dialog instead of touching the closed one.
        objWaitDialog = Nothing
        EndLoad()
    End Sub

    Private Sub btnDatensätzeAkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatensätzeAkt.Click
        Dim AktDaten As New VelbefenDatensaetzeAkt
        AktDaten.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so the site data reloads only after the user
        ' is done there.
        GetBaustellendaten()
    End Sub

    Private Sub btnAktualisierenBSDaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktualisierenBSDaten.Click
        objWaitDialog = New ImExportWarteFeld
        objWaitDialog.AnzeigeText = "Vergleiche Baustellendaten ..."
        objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
        objWaitDialog.Show()
        Application.DoEvents()
        ' Set before the worker starts.
        BaustellendatenOnly = True
        BWGetBaustellendaten_RunWorker()
    End Sub
    Private Sub BWExportRegie_RunWorker()
        ' RunWorkerAsync throws when the worker is already busy, so each helper checks IsBusy
        ' first.
        If Not BWExportRegie.IsBusy Then
            BWExportRegie.RunWorkerAsync()
        End If

    End Sub
    ' Startet Export
    Private Sub BWExportProjekt_RunWorker()
        If Not BWExportProjekt.IsBusy Then
            BWExportProjekt.RunWorkerAsync()
        End If
    End Sub
    ' Startet Import Buchungen
    Private Sub BWImport_RunWorker()
        If Not BWImport.IsBusy Then
            BWImport.RunWorkerAsync()
        End If
    End Sub
    'Startet Bestellung holen
    Private Sub BWGetBaustellendaten_RunWorker()
        If Not BWGetBaustellendaten.IsBusy Then
            BWGetBaustellendaten.RunWorkerAsync()
        End If
    End Sub
    ' Startet Export Buchungen
    Private Sub BWExportClick_RunWorker()
        If Not BWExportClick.IsBusy Then
            BWExportClick.RunWorkerAsync()
        End If
    End Sub

    Private Sub BWImportClick_RunWorker()
        If Not BWImportClick.IsBusy Then
            BWImportClick.RunWorkerAsync()
        End If
    End Sub

    Private Sub BWGetPersonal_RunWorker()
        If Not BWGetPersonal.IsBusy Then
            BWGetPersonal.RunWorkerAsync()
        End If

    End Sub
    Private Sub BWGetKST_RunWorker()
        If Not BWGetKST.IsBusy Then
            BWGetKST.RunWorkerAsync()
        End If

    End Sub
    Private Sub BWKSTAlle_RunWorker()
        If Not BWKSTAlle.IsBusy Then
            BWKSTAlle.RunWorkerAsync()
        End If
    End Sub

    Private Sub BWGetAZModelle_RunWorker()
        If Not BWGetAZModelle.IsBusy Then
            BWGetAZModelle.RunWorkerAsync()
        End If
    End Sub
    Private Sub BWGetWochenint_RunWorker()
        If Not BWGetWochenint.IsBusy Then
            BWGetWochenint.RunWorkerAsync()
        End If

    End Sub
    Private Sub BWGetTagesabw_RunWorker()
        If Not BWGetTagesint.IsBusy Then
            BWGetTagesint.RunWorkerAsync()
        End If
    End Sub

    Private Sub AZModellRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AZModellRefresh.Click
        ' Each refresh button calls its export method with True.
        ExportAZModell(True)
    End Sub

    Private Sub WochenintRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WochenintRefresh.Click
        ExportWochenintervall(True)
    End Sub

    Private Sub TagesabwRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagesabwRefresh.Click
        ExportTagesintervall(True)
    End Sub

    Public Delegate Sub SetBaustellenData(ByVal dt As DataTable)
End Class
