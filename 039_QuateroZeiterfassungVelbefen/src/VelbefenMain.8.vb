' Runs the form's background synchronisation chain: each BackgroundWorker's DoWork handler does
' one step off the UI thread, and its RunWorkerCompleted handler, back on the UI thread, updates
' the shared objWaitDialog and starts the next worker. The order is Regie export, then project
' export if AutomProjektExport is set, then import if AutomImport is set, then site data, staff,
' cost centres, local cost centres, working-time models and week intervals. BaustellendatenOnly
' cuts the chain short after the site data step. Two helpers open the record of the selected
' GridBaustelle row through App.AccessApplication.Run and do nothing in test mode.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Partial Public Class VelbefenMain
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Properties"

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Opens the Regie record whose number is in the "Nummer" cell of the selected row. If
    ''' KleinteileVorgangVorhanden reports that the record no longer exists, the user can delete its
    ''' rows from Import_Baustellendaten, and the site data is then reloaded.
    ''' </summary>
    Private Sub InRegieOeffnen()
        ' Exactly one row must be selected; with no row or several rows the method returns at
        ' once.
        If GridBaustelle.SelectedRows.Count <> 1 Then
            Exit Sub
        End If

        Try
            Dim Row As DataGridViewRow = GridBaustelle.SelectedRows(0)
            Dim Regievorgang As String = CStr(Row.Cells("Nummer").Value)
            ' When App.CheckIsTest() returns True, nothing is opened, asked or deleted.
            If App.CheckIsTest() = False Then
                ' The Run result is converted by UtilBool.NZ. Only a True result opens the record,
                ' first by activating the Access window with ActivateAccess and then by calling
                ' KleinteileBearbeiten with the same number.
                If UtilBool.NZ(App.AccessApplication.Run("KleinteileVorgangVorhanden", Regievorgang)) Then
                    App.AccessApplication.Run("ActivateAccess")
                    App.AccessApplication.Run("KleinteileBearbeiten", Regievorgang)
                Else
                    ' Only the "löschen" button, which returns EvrovanYes, leads to the delete;
                    ' "behalten" leaves the stored rows untouched.
                    If EvrovanMsgBox.Show("Der ausgewählte Regievorgang ist nicht mehr vorhanden!" & vbNewLine & _
                     "Soll der Vorgang aus der Cloud gelöscht werden?", _
                     EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "behalten", "Regievorgang fehlt") = _
                     EvrovanMsgBoxResult.EvrovanYes _
                     Then
                        Dim connSQLServer As SqlConnection = VelbefenConnection.GetConnection
                        Cursor.Current = Cursors.WaitCursor
                        Try
                            connSQLServer.Open()
                            Dim Delete As New SqlCommand
                            Delete.Connection = connSQLServer
                            ' Only rows with VorgangsArt 'R' and the matching VorgangsNr are
                            ' removed. The number is bound as the @VorgangsNr parameter and is not
                            ' concatenated into the SQL text.
                            Delete.CommandText = "DELETE FROM " & _
                                   "Import_Baustellendaten" & _
                                   " WHERE VorgangsArt = 'R' AND VorgangsNr = @VorgangsNr"
                            Delete.Parameters.AddWithValue("@VorgangsNr", Regievorgang)
                            Delete.ExecuteNonQuery()
                            ' GetBaustellendaten runs synchronously on the UI thread here, after
                            ' the delete and before the Finally closes connSQLServer, so the
                            ' reloaded data already lacks the deleted rows.
                            GetBaustellendaten()
                        Catch objException As Exception
                        Finally
                            ' The cursor is reset and the connection closed whether the delete
                            ' succeeded or threw. Exceptions from the delete and from the outer
                            ' block are swallowed, and no message is shown.
                            Cursor.Current = Cursors.Default
                            connSQLServer.Close()
                        End Try
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected row's "Nummer", run through UtilString.NZ, to the Access procedure
    ''' ShowProjekt. The same single-selection and test-mode rules as InRegieOeffnen apply.
    ''' </summary>
    Private Sub InProjektOeffnen()
        If GridBaustelle.SelectedRows.Count <> 1 Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Try
            Dim Row As DataGridViewRow = GridBaustelle.SelectedRows(0)
            Dim Projektvorgang As String = CStr(Row.Cells("Nummer").Value)
            If App.CheckIsTest() = False Then
                App.AccessApplication.Run("ShowProjekt",
                                          UtilString.NZ(Projektvorgang))
            End If
        Catch ex As Exception

        Finally
            ' The wait cursor set before the Try is restored here even if the Access call throws;
            ' the exception itself is swallowed.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    '---- Async ----

#Region "Regie exportieren"

    ''' <summary>
    ''' DoWork runs on a worker thread, so AutmExportRegie executes off the UI thread.
    ''' </summary>
    Private Sub BWExportRegie_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWExportRegie.DoWork
        AutmExportRegie()
    End Sub

    ''' <summary>
    ''' Chooses the next step after the Regie export. Project export comes first if
    ''' AutomProjektExport is set, otherwise import if AutomImport is set, otherwise the site data
    ''' comparison. The dialog is created lazily if no step has made one yet.
    ''' </summary>
    Private Sub BWExportRegie_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWExportRegie.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
        End If
        ' Example: with AutomProjektExport False and AutomImport True, the import runs next, and
        ' BWImport's completion then starts the site data comparison.
        If AutomProjektExport Then
            objWaitDialog.AnzeigeText = "Automatisches Exportieren von Projektdaten wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudExport
            objWaitDialog.Show()
            ' DoEvents lets the dialog paint its new text and picture before the next worker is
            ' started.
            Application.DoEvents()
            BWExportProjekt_RunWorker()
        ElseIf AutomImport Then
            objWaitDialog.AnzeigeText = "Automatisches Importieren der Baustellendateien wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
            BWImport_RunWorker()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Baustellendaten ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
            BWGetBaustellendaten_RunWorker()
        End If
    End Sub

#End Region

#Region "Projekt exportieren"

    Private Sub BWExportProjekt_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWExportProjekt.DoWork
        AutmExportProjekt()
    End Sub

    ''' <summary>
    ''' Same branching as the Regie export completion, without the project-export branch, since that
    ''' step has just finished.
    ''' </summary>
    Private Sub BWExportProjekt_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWExportProjekt.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
        End If
        If AutomImport Then
            objWaitDialog.AnzeigeText = "Automatisches Importieren der Baustellendateien wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
            BWImport_RunWorker()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Baustellendaten ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
            BWGetBaustellendaten_RunWorker()
        End If
    End Sub

#End Region

#Region "Baustellen- und Zeitdaten importieren"

    Private Sub BWImport_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWImport.DoWork
        Import()
    End Sub

    ''' <summary>
    ''' Both branches end in the site data comparison. A newly created dialog is shown; an existing
    ''' one only gets its text and picture replaced.
    ''' </summary>
    Private Sub BWImport_RunWorkerComleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWImport.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Vergleiche Baustellendaten ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Baustellendaten ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            Application.DoEvents()
        End If
        BWGetBaustellendaten_RunWorker()
    End Sub

#End Region

#Region "Projektauftrag importieren"

    ''' <summary>
    ''' ImportierenClick runs outside the automatic chain. Its completion only closes the dialog and
    ''' does not start further steps.
    ''' </summary>
    Private Sub BWImportClick_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWImportClick.DoWork
        ImportierenClick()
    End Sub


    ''' <summary>
    ''' Clearing objWaitDialog makes the next chain step create and show a fresh dialog instead of
    ''' reusing a closed one.
    ''' </summary>
    Private Sub BWImportClick_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWImportClick.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.Close()
        End If
        objWaitDialog = Nothing
    End Sub

#End Region

#Region "Projektauftrag exportieren"

    Private Sub BWExportClick_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWExportClick.DoWork
        ' Runs StartExport(True) on the worker thread; completion closes and clears the dialog as
        ' for the manual import.
        StartExport(True)
    End Sub

    Private Sub BWExportClick_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWExportClick.RunWorkerCompleted
        If Not IsNothing(objWaitDialog) Then
            objWaitDialog.Close()
        End If
        objWaitDialog = Nothing
    End Sub
#End Region

#Region "Baustellendaten abgleichen"

    Private Sub BWGetBaustellendaten_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetBaustellendaten.DoWork
        GetBaustellendaten()
    End Sub

    ''' <summary>
    ''' When BaustellendatenOnly is set, the chain stops after this step. The dialog is closed, and
    ''' the flag is reset so that the next run goes through the full chain.
    ''' </summary>
    Private Sub BWGetBaustellendaten_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetBaustellendaten.RunWorkerCompleted
        If BaustellendatenOnly Then
            If Not IsNothing(objWaitDialog) Then
                objWaitDialog.Close()
            End If
            objWaitDialog = Nothing
            BaustellendatenOnly = False
        Else
            If IsNothing(objWaitDialog) Then
                objWaitDialog = New ImExportWarteFeld
                objWaitDialog.AnzeigeText = "Vergleiche Personal ..."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
                objWaitDialog.Show()
                Application.DoEvents()
            Else
                objWaitDialog.AnzeigeText = "Vergleiche Personal ..."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
                Application.DoEvents()
            End If

            ' Otherwise the chain continues with the staff comparison.
            BWGetPersonal_RunWorker()
        End If
    End Sub

#End Region

#Region "Personal abgleichen"

    Private Sub BWGetPersonal_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetPersonal.DoWork
        ' GetPersonal runs on the worker thread, so UI updates that belong to this step are made
        ' in the completion handler below.
        GetPersonal()
    End Sub

    Private Sub BWGetPersonal_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetPersonal.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Vergleiche Kostenstellen ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Kostenstellen ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            Application.DoEvents()
        End If
        ' The checkbox is set here on the UI thread rather than inside GetPersonal, which runs on
        ' the worker thread. Its value comes from the stored setting VelbefenÜbertragAnzeigen,
        ' with True passed as the fallback.
        CBÜbertragAnzeigen.Checked = VorgabeBool.GetVorgabewert("VelbefenÜbertragAnzeigen", True)
        ' The chain continues with the cost-centre comparison.
        BWGetKST_RunWorker()
    End Sub

#End Region

#Region "KST abgleichen"

    Private Sub BWGetKST_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetKST.DoWork
        GetKST()
    End Sub

    ''' <summary>
    ''' The picture switches to Status because the next step loads the local cost centres instead of
    ''' comparing cloud data.
    ''' </summary>
    Private Sub BWGetKST_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetKST.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Lade lokale Kostenstellen ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.Status
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Lade lokale Kostenstellen ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.Status
            Application.DoEvents()
        End If
        BWKSTAlle_RunWorker()
    End Sub

#End Region

#Region "lokale Kostenstellen laden"

    Private Sub BWKSTAlle_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWKSTAlle.DoWork
        ' loadDgvKst runs on the worker thread, between the cost-centre comparison and the
        ' working-time-model comparison.
        loadDgvKst()
    End Sub

    Private Sub BWKSTAlle_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWKSTAlle.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Vergleiche Arbeitszeitmodelle ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Arbeitszeitmodelle ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            Application.DoEvents()
        End If
        ' The chain continues with the working-time-model comparison.
        BWGetAZModelle_RunWorker()
    End Sub

#End Region

#Region "Arbeitszeitmodelle abgleichen"

    Private Sub BWGetAZModelle_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetAZModelle.DoWork
        GetAZModell()
    End Sub

    ''' <summary>
    ''' After the working-time models, the chain moves on to the week intervals with the same dialog
    ''' handling as the earlier steps.
    ''' </summary>
    Private Sub BWGetAZModelle_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetAZModelle.RunWorkerCompleted
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Vergleiche Wochenintervalle ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Vergleiche Wochenintervalle ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            Application.DoEvents()
        End If
        BWGetWochenint_RunWorker()
    End Sub

#End Region

#Region "Wochenintervalle abgleichen"

    ''' <summary>
    ''' GetWochenint is the last step in the chain and is started from the completion of the
    ''' working-time-model step.
    ''' </summary>
    Private Sub BWGetWochenint_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetWochenint.DoWork
        GetWochenint()
    End Sub
#End Region

#End Region

End Class
